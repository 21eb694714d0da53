' Sets up and drives a C1FlexGrid tree, DgvMstProject, for project rows, overriding layout,
' editability, row styling and amount roll-up of its base class. The two layout methods rebuild
' the 43-column header from scratch and hide internal columns by giving them zero width. Column 10
' marks group rows: it locks editing in Editable and picks the bold grey style in SetColorGroup.
' Column 1 holds a row's ID and column 25 its parent ID, and calculate_subtotal uses that pair to
' carry a change in column 21 up through the parents. Editable also reads Project_Status,
' Project_isapproved and Domestic_Currency to decide which amount cells open.
Imports C1.Win.C1FlexGrid

Public Class uiTrnMaster_project_revisi2

    ''' <summary>
    ''' Lays out the grid with the name column as the tree column, and sets captions, types, formats
    ''' and widths by fixed column index, which the other methods rely on.
    ''' </summary>
    Overrides Sub format_DgvTree()
        With DgvMstProject
            ' specify what column expands the tree
            .Tree.Column = 0

            ' A count of 1 keeps only the header row (row 0), so any data rows already in the grid
            ' are dropped and must be added after this runs.
            .Rows.Count = 1
            ' Columns run from 0 to 42, so every index used below and in the other methods must
            ' stay under 43.
            .Cols.Count = 43
            .Rows(0).Height = 30

            ' Column 1 (ID) and column 25 (parent) are matched against each other in
            ' calculate_subtotal, and column 10 (group flag) is read by Editable and
            ' SetColorGroup.
            .Cols(1).Caption = "ID"
            .Cols(3).Caption = "ID Ext"
            .Cols(2).Caption = "project_date"
            .Cols(0).Caption = "Name"
            .Cols(4).Caption = "project_descr"
            .Cols(5).Caption = "project_createdate"
            .Cols(6).Caption = "project_createby"
            .Cols(7).Caption = "project_modifydate"
            .Cols(8).Caption = "project_modifyby"
            .Cols(9).Caption = "project_isclosed"
            .Cols(10).Caption = "project_isgroup"
            .Cols(11).Caption = "project_weight"
            .Cols(12).Caption = "Start"
            .Cols(13).Caption = "Duration"
            .Cols(14).Caption = "Finish"
            .Cols(15).Caption = "IDR"
            .Cols(16).Caption = "Foreign"
            .Cols(17).Caption = "Rate"
            .Cols(24).Caption = "project_path"
            .Cols(25).Caption = "project_parent"
            .Cols(27).Caption = "Requirement"
            .Cols(28).Caption = "project_type"
            .Cols(29).Caption = "Currency"
            .Cols(30).Caption = "region_id"
            .Cols(31).Caption = "strukturunit_id"
            .Cols(32).Caption = "channel_id"
            .Cols(33).Caption = "level"
            .Cols(34).Caption = "flag"
            .Cols(35).Caption = "Lead Time"
            .Cols(36).Caption = "Qty"
            .Cols(37).Caption = "Price"
            .Cols(38).Caption = "Unit"
            .Cols(39).Caption = "Progress(%)"
            .Cols(40).Caption = "Progress Date"
            .Cols(41).Caption = "Prog Descr"
            ' Three IDR/Foreign/Rate groups share captions: 15 to 17, 18 to 20 and 21 to 23. Only
            ' 21 to 23 get a width below, and only they are handled by Editable and
            ' calculate_subtotal.
            .Cols(18).Caption = "IDR"
            .Cols(19).Caption = "Foreign"
            .Cols(20).Caption = "Rate"
            .Cols(21).Caption = "IDR"
            .Cols(22).Caption = "Foreign"
            .Cols(23).Caption = "Rate"
            .Cols(42).Caption = "Approved"
            .Cols(26).Caption = "Requirement Name"

            ' Date and Decimal types make the grid parse and edit these cells as dates and numbers
            ' rather than text.
            .Cols(12).DataType = GetType(Date)
            .Cols(14).DataType = GetType(Date)
            ' A ComboList of "..." gives the cell an ellipsis button instead of a drop-down list.
            .Cols(27).ComboList = "..."
            .Cols(15).DataType = GetType(Decimal)
            .Cols(16).DataType = GetType(Decimal)
            .Cols(17).DataType = GetType(Decimal)
            .Cols(29).ComboList = "..."
            .Cols(18).DataType = GetType(Decimal)
            .Cols(19).DataType = GetType(Decimal)
            .Cols(20).DataType = GetType(Decimal)
            .Cols(21).DataType = GetType(Decimal)
            .Cols(22).DataType = GetType(Decimal)
            .Cols(23).DataType = GetType(Decimal)
            .Cols(36).DataType = GetType(Decimal)
            .Cols(37).DataType = GetType(Decimal)
            .Cols(39).DataType = GetType(Decimal)

            ' With comma grouping and a period decimal point, 1234567.5 shows as 1,234,567.50.
            .Cols(36).Format = "#,##0.00"
            .Cols(37).Format = "#,##0.00"
            .Cols(39).Format = "#,##0.00"

            .Cols(15).Format = "#,##0.00"
            .Cols(16).Format = "#,##0.00"
            .Cols(17).Format = "#,##0.00"
            .Cols(18).Format = "#,##0.00"
            .Cols(19).Format = "#,##0.00"
            .Cols(20).Format = "#,##0.00"
            .Cols(21).Format = "#,##0.00"
            .Cols(22).Format = "#,##0.00"
            .Cols(23).Format = "#,##0.00"

            ' Zero width hides a column from the user while its values stay readable by code, as
            ' with the ID in column 1 and the parent ID in column 25.
            .Cols(1).Width = 0
            .Cols(0).Width = 300
            .Cols(14).Width = 80
            .Cols(3).Width = 150
            .Cols(12).Width = 50
            .Cols(35).Width = 60
            .Cols(39).Width = 70
            .Cols(40).Width = 80
            .Cols(34).Width = 0
            .Cols(28).Width = 0
            .Cols(4).Width = 0
            .Cols(2).Width = 0
            .Cols(6).Width = 0
            .Cols(7).Width = 0
            .Cols(8).Width = 0
            .Cols(9).Width = 0
            .Cols(10).Width = 0
            .Cols(41).Width = 0
            .Cols(24).Width = 0
            .Cols(25).Width = 0
            .Cols(29).Width = 50
            .Cols(30).Width = 0
            .Cols(31).Width = 0
            .Cols(32).Width = 0
            .Cols(33).Width = 0
            .Cols(36).Width = 0
            .Cols(37).Width = 0
            .Cols(5).Width = 0
            ' This later assignment replaces the 50 set above, so Start ends up 80 wide.
            .Cols(12).Width = 80
            .Cols(42).Width = 0

            ' The first two IDR/Foreign/Rate groups are hidden; only 21 to 23 are shown, at 100
            ' each.
            .Cols(15).Width = 0
            .Cols(16).Width = 0
            .Cols(17).Width = 0
            .Cols(18).Width = 0
            .Cols(19).Width = 0
            .Cols(20).Width = 0

            .Cols(21).Width = 100
            .Cols(22).Width = 100
            .Cols(23).Width = 100

            .Cols(27).Width = 0
            .Cols(26).Width = 200

            .Tree.Style = TreeStyleFlags.CompleteLeaf
            .Tree.LineStyle = System.Drawing.Drawing2D.DashStyle.Solid
            .Tree.LineColor = Color.DarkGray
            .BackColor = Color.White
            ' StyleNew gives column 1 its own style, so the grey background affects only that
            ' column.
            .Cols(1).StyleNew.BackColor = Color.Gainsboro
        End With
    End Sub

    ''' <summary>
    ''' This uses the same layout as format_DgvTree, except that column 11 gets
    ''' no caption.
    ''' </summary>
    Overrides Sub format_DgvTree1()
        ' Each layout method builds the grid on its own, so a change to columns made in one must
        ' also be made in the other to keep them alike.
        With DgvMstProject
            ' specify what column expands the tree
            .Tree.Column = 0

            .Rows.Count = 1
            .Cols.Count = 43
            .Rows(0).Height = 30

            .Cols(1).Caption = "ID"
            .Cols(3).Caption = "ID Ext"
            .Cols(2).Caption = "project_date"
            .Cols(0).Caption = "Name"
            .Cols(4).Caption = "project_descr"
            .Cols(5).Caption = "project_createdate"
            .Cols(6).Caption = "project_createby"
            .Cols(7).Caption = "project_modifydate"
            .Cols(8).Caption = "project_modifyby"
            .Cols(9).Caption = "project_isclosed"
            .Cols(10).Caption = "project_isgroup"
            .Cols(12).Caption = "Start"
            .Cols(13).Caption = "Duration"
            .Cols(14).Caption = "Finish"
            .Cols(15).Caption = "IDR"
            .Cols(16).Caption = "Foreign"
            .Cols(17).Caption = "Rate"
            .Cols(24).Caption = "project_path"
            .Cols(25).Caption = "project_parent"
            .Cols(27).Caption = "Requirement"
            .Cols(28).Caption = "project_type"
            .Cols(29).Caption = "Currency"
            .Cols(30).Caption = "region_id"
            .Cols(31).Caption = "strukturunit_id"
            .Cols(32).Caption = "channel_id"
            .Cols(33).Caption = "level"
            .Cols(34).Caption = "flag"
            .Cols(35).Caption = "Lead Time"
            .Cols(36).Caption = "Qty"
            .Cols(37).Caption = "Price"
            .Cols(38).Caption = "Unit"
            .Cols(39).Caption = "Progress(%)"
            .Cols(40).Caption = "Progress Date"
            .Cols(41).Caption = "Prog Descr"
            .Cols(18).Caption = "IDR"
            .Cols(19).Caption = "Foreign"
            .Cols(20).Caption = "Rate"
            .Cols(21).Caption = "IDR"
            .Cols(22).Caption = "Foreign"
            .Cols(23).Caption = "Rate"
            .Cols(42).Caption = "Approved"
            .Cols(26).Caption = "Requirement Name"
            .Cols(12).DataType = GetType(Date)
            .Cols(14).DataType = GetType(Date)
            .Cols(27).ComboList = "..."
            .Cols(15).DataType = GetType(Decimal)
            .Cols(16).DataType = GetType(Decimal)
            .Cols(17).DataType = GetType(Decimal)
            .Cols(29).ComboList = "..."
            .Cols(18).DataType = GetType(Decimal)
            .Cols(19).DataType = GetType(Decimal)
            .Cols(20).DataType = GetType(Decimal)
            .Cols(21).DataType = GetType(Decimal)
            .Cols(22).DataType = GetType(Decimal)
            .Cols(23).DataType = GetType(Decimal)
            .Cols(36).DataType = GetType(Decimal)
            .Cols(37).DataType = GetType(Decimal)
            .Cols(39).DataType = GetType(Decimal)

            .Cols(36).Format = "#,##0.00"
            .Cols(37).Format = "#,##0.00"
            .Cols(39).Format = "#,##0.00"

            .Cols(15).Format = "#,##0.00"
            .Cols(16).Format = "#,##0.00"
            .Cols(17).Format = "#,##0.00"
            .Cols(18).Format = "#,##0.00"
            .Cols(19).Format = "#,##0.00"
            .Cols(20).Format = "#,##0.00"
            .Cols(21).Format = "#,##0.00"
            .Cols(22).Format = "#,##0.00"
            .Cols(23).Format = "#,##0.00"

            .Cols(1).Width = 0
            .Cols(0).Width = 300
            .Cols(14).Width = 80
            .Cols(3).Width = 150
            .Cols(12).Width = 50
            .Cols(35).Width = 60
            .Cols(39).Width = 70
            .Cols(40).Width = 80
            .Cols(34).Width = 0
            .Cols(28).Width = 0
            .Cols(4).Width = 0
            .Cols(2).Width = 0

            .Cols(6).Width = 0
            .Cols(7).Width = 0
            .Cols(8).Width = 0
            .Cols(9).Width = 0
            .Cols(10).Width = 0
            .Cols(41).Width = 0
            .Cols(24).Width = 0
            .Cols(25).Width = 0
            .Cols(29).Width = 50
            .Cols(30).Width = 0
            .Cols(31).Width = 0
            .Cols(32).Width = 0
            .Cols(33).Width = 0
            .Cols(36).Width = 0
            .Cols(37).Width = 0
            .Cols(5).Width = 0

            .Cols(12).Width = 80
            .Cols(42).Width = 0


            .Cols(15).Width = 0
            .Cols(16).Width = 0
            .Cols(17).Width = 0
            .Cols(18).Width = 0
            .Cols(19).Width = 0
            .Cols(20).Width = 0

            .Cols(21).Width = 100
            .Cols(22).Width = 100
            .Cols(23).Width = 100

            .Cols(27).Width = 0
            .Cols(26).Width = 200

            .Tree.Style = TreeStyleFlags.CompleteLeaf
            .Tree.LineStyle = Drawing2D.DashStyle.Solid
            .Tree.LineColor = Color.DarkGray
            .BackColor = Color.White
            .Cols(1).StyleNew.BackColor = Color.Gainsboro
        End With
    End Sub

    ''' <summary>
    ''' Runs for the column about to be edited and reads the current row through DgvMstProject.Row.
    ''' It sets both the grid-wide AllowEditing flag and per-column flags. Case 1 changes only
    ''' column 1's flag and leaves the grid-wide flag as it was.
    ''' </summary>
    Overrides Sub Editable(ByVal col As Integer)
        Select Case col
            'colom yang tidak diubah
            Case 1 'id
                DgvMstProject.Cols(1).AllowEditing = False
            ' Amount columns apply the same group and approval checks as below. Column 29 on the current
            ' row decides the split. Domestic currency opens only IDR. Any other currency opens
            ' Foreign and Rate and locks IDR, since IDR is derived there.
            Case 21, 22, 23
                If DgvMstProject(DgvMstProject.Row, 10) = True Or Not (Project_Status = 2 And Project_isapproved = False) Then
                    DgvMstProject.AllowEditing = False
                    Return
                End If
                ' A cell opens only when both the grid flag and its column flag are True, so the
                ' grid is opened first and the column flags below then narrow which amount cell
                ' can be typed into.
                DgvMstProject.AllowEditing = True
                If DgvMstProject(DgvMstProject.Row, 29) <> Domestic_Currency Then 'kalo bukan rupiah
                    DgvMstProject.Cols(21).AllowEditing = False
                    DgvMstProject.Cols(22).AllowEditing = True
                    DgvMstProject.Cols(23).AllowEditing = True
                Else
                    DgvMstProject.Cols(21).AllowEditing = True
                    DgvMstProject.Cols(22).AllowEditing = False
                    DgvMstProject.Cols(23).AllowEditing = False
                End If
                Return
            Case Else
                ' A group row (column 10 True) is locked for every column.
                If DgvMstProject(DgvMstProject.Row, 10) = True Then
                    DgvMstProject.AllowEditing = False
                    Exit Sub
                Else
                    ' Only status 2 with no approval lets a column open; every other state locks
                    ' the grid.
                    If Project_Status = 2 And Project_isapproved = False Then
                        Select Case col
                            ' Column 29 (Currency) is the other column that can open in this
                            ' branch, and every other column is locked.
                            Case 21, 22, 23, 29
                                DgvMstProject.AllowEditing = True
                            Case Else
                                DgvMstProject.AllowEditing = False
                        End Select
                    Else
                        DgvMstProject.AllowEditing = False
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Marks group rows (column 10 True) with a grey background and bold 8-point Tahoma, and all
    ''' other rows with white and regular text. The else branch resets the look when a row stops
    ''' being a group.
    ''' </summary>
    Overrides Sub SetColorGroup(ByVal mrow As Integer)
        If DgvMstProject.Item(mrow, 10) = True Then
            ' StyleNew runs first so the row has its own style object before Style.Font is set on
            ' it.
            DgvMstProject.Rows(mrow).StyleNew.BackColor = Color.Gainsboro
            DgvMstProject.Rows(mrow).Style.Font = New Font("Tahoma", 8, FontStyle.Bold)
        Else
            DgvMstProject.Rows(mrow).StyleNew.BackColor = Color.White
            DgvMstProject.Rows(mrow).Style.Font = New Font("Tahoma", 8, FontStyle.Regular)
        End If
    End Sub

    ''' <summary>
    ''' Only the visible IDR column 21 triggers a roll-up (a Foreign or Rate edit passes it after
    ''' recomputing it). The result is never assigned, so
    ''' callers always get False. Any exception is caught and dropped, and sums already written by
    ''' then stay in the grid.
    ''' </summary>
    Overrides Function calculate_subtotal(ByVal mcol As Integer, ByVal mrow As Integer, ByVal sender As Object) As Boolean
        Try
            Dim cmb As C1.Win.C1FlexGrid.C1FlexGrid
            Dim Proj_childID, Proj_parentID As String
            Dim Proj_Total_idr As Decimal
            Dim Childcolom, Parentcolom, tag_col As Integer
            Dim cari As Integer
            ' Any other column returns at once, without a roll-up.
            If mcol = 21 Then


                Proj_parentID = ""

                ' The grid comes from sender rather than DgvMstProject, so the method works on
                ' whichever C1FlexGrid raised the change.
                cmb = sender

                ' The amount in column 21 is summed; children are found through their parent ID in
                ' column 25, and a parent through its own ID in column 1.
                tag_col = 21

                Parentcolom = 25
                Childcolom = 1


                ' Two steps: first a total is taken from uiTrnMaster_Project_SumChild for the
                ' edited row's parent ID, then that total is handed to
                ' uiTrnMaster_Project_SumParent with the same parent ID.
                Proj_parentID = cmb.Rows(mrow)(Parentcolom)
                Proj_Total_idr = uiTrnMaster_Project_SumChild(cmb, Proj_parentID, Parentcolom, tag_col)
                uiTrnMaster_Project_SumParent(cmb, Proj_parentID, Childcolom, tag_col, Proj_Total_idr)

                ' A parent ID of "0" means the edited row's parent is top level, so there are no
                ' further ancestors to update.
                If Proj_parentID = "0" Then Exit Function

                ' A single forward pass from the first non-fixed row climbs one level per match.
                ' For example, if the parent is 5 and the row with ID 5 has parent 2, SumRecursive
                ' runs for 2. When the row with ID 2 is met later in the pass, its parent "0" ends
                ' the loop.
                For cari = cmb.Rows.Fixed To cmb.Rows.Count - 1
                    If cmb.Rows(cari)(Childcolom) = Proj_parentID Then
                        Proj_parentID = cmb.Rows(cari)(Parentcolom)
                        ' A "0" parent stops the climb before SumRecursive is called with it.
                        If Proj_parentID = "0" Then Exit For
                        uiTrnMaster_Project_SumRecursive(cmb, Proj_parentID, Childcolom, tag_col, Parentcolom)
                    End If
                Next
            End If

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Hides the save-template button whenever this form loads.
    ''' </summary>
    Private Sub uiTrnMaster_project_revisi2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnsavetemplate.Visible = False
    End Sub
End Class
