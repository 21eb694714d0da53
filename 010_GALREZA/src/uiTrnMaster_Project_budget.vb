' Sets up a tree grid of project budget lines, decides which cells can be edited, and lets the
' user propose the project for approval. The two format routines rebuild the grid's 43 columns,
' setting captions, data types, formats and widths, and they drop every data row. SetColorGroup
' styles one row by the group flag in column 10. Editable works from the current column and reads
' the current row's group flag and its currency in column 29, checking them against the
' project-level status and approval values. Load adds the approval button to the toolbar and runs
' Editable once for the starting column, and the button's click sends the project id to a
' web-service dataset call and reports the result.
Imports System.Data.OleDb
Public Class uiTrnMaster_Project_budget

#Region "Overriding"
    ''' <summary>
    ''' Rebuilds the grid layout from scratch. Setting Rows.Count to 1 keeps only the header row, so
    ''' any loaded data rows are dropped and must be loaded again after this call.
    ''' </summary>
    Public Overrides Sub format_DgvTree()
        With Me.DgvMstProject

            ' Column 0 (Name) carries the tree outline, so indentation and the expand and collapse
            ' glyphs appear there.
            .Tree.Column = 0
            .Rows.Count = 1
            ' 43 columns give indices 0 to 42, and every Cols(...) index used below must stay
            ' under 43.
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

            .Cols(18).Caption = "Idr Rev1"
            .Cols(19).Caption = "Foreign Rev1"
            .Cols(20).Caption = "Rate Rev1"
            .Cols(21).Caption = "Idr Rev2"
            .Cols(22).Caption = "Foreign Rev2"
            .Cols(23).Caption = "Rate Rev2"
            .Cols(42).Caption = "Approved"
            .Cols(26).Caption = "Requirement Name"

            ' Typing Start and Finish as DateTime makes the grid treat their values as dates
            ' rather than text when editing and displaying.
            .Cols(12).DataType = GetType(System.DateTime)
            .Cols(14).DataType = GetType(System.DateTime)

            ' A ComboList of "..." shows an ellipsis button in the Requirement and Currency cells
            ' instead of a drop-down list. Clicking it raises the grid's CellButtonClick event.
            .Cols(27).ComboList = "..."
            .Cols(29).ComboList = "..."

            .Cols(15).DataType = GetType(Decimal)
            .Cols(16).DataType = GetType(Decimal)
            .Cols(17).DataType = GetType(Decimal)


            .Cols(36).DataType = GetType(Decimal)
            .Cols(37).DataType = GetType(Decimal)

            .Cols(39).DataType = GetType(Decimal)

            ' The #,##0.00 format groups thousands and fixes two decimals, so 1234.5 displays as
            ' 1,234.50.
            .Cols(36).Format = "#,##0.00"
            .Cols(37).Format = "#,##0.00"

            .Cols(39).Format = "#,##0.00"


            .Cols(15).Format = "#,##0.00"
            .Cols(16).Format = "#,##0.00"
            .Cols(17).Format = "#,##0.00"


            'BEGIN format_DgvTree
            .Cols(1).Width = 0
            .Cols(0).Width = 300

            .Cols(14).Width = 80
            .Cols(3).Width = 150
            .Cols(12).Width = 50

            .Cols(35).Width = 60
            .Cols(39).Width = 70
            .Cols(40).Width = 80

            ' A width of 0 hides a column but keeps its values, so the id, path, parent, flag,
            ' audit, revision and approval columns stay readable from code while out of view.
            .Cols(34).Width = 0
            .Cols(28).Width = 0
            .Cols(4).Width = 0
            .Cols(2).Width = 0
            .Cols(6).Width = 0
            .Cols(7).Width = 0
            .Cols(8).Width = 0
            .Cols(9).Width = 0
            .Cols(10).Width = 0

            .Cols(15).Width = 100
            .Cols(16).Width = 100
            .Cols(17).Width = 100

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
            ' Start is set a second time here, and this later width of 80 is the one that takes
            ' effect over the earlier 50.
            .Cols(12).Width = 80
            .Cols(41).Width = 0

            .Cols(18).Width = 0
            .Cols(19).Width = 0
            .Cols(20).Width = 0
            .Cols(21).Width = 0
            .Cols(22).Width = 0
            .Cols(23).Width = 0
            .Cols(42).Width = 0

            .Cols(27).Width = 0
            .Cols(26).Width = 200

            'END format_DgvTree

            .Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.CompleteLeaf

            .Tree.LineStyle = Drawing2D.DashStyle.Solid
            .Tree.LineColor = Color.DarkGray
            .BackColor = Color.White

            .Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.CompleteLeaf

            .Tree.LineStyle = Drawing2D.DashStyle.Solid
            .Tree.LineColor = Color.DarkGray
            .BackColor = Color.White

            ' The ID column gets a gray cell style. Because its width is 0, the color only shows
            ' if that width is changed.
            .Cols(1).StyleNew.BackColor = Color.Gainsboro

        End With
    End Sub

    ''' <summary>
    ''' Same layout as format_DgvTree, with Cols.Count set to 43.
    ''' </summary>
    Public Overrides Sub format_DgvTree1()
        ' As in format_DgvTree, this clears every data row, so the grid has to be filled again
        ' afterwards.
        With Me.DgvMstProject
            'BEGIN format_DgvTree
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

            .Cols(18).Caption = "Idr Rev1"
            .Cols(19).Caption = "Foreign Rev1"
            .Cols(20).Caption = "Rate Rev1"
            .Cols(21).Caption = "Idr Rev2"
            .Cols(22).Caption = "Foreign Rev2"
            .Cols(23).Caption = "Rate Rev2"
            .Cols(42).Caption = "Approved"
            .Cols(26).Caption = "Requirement Name"

            .Cols(12).DataType = GetType(System.DateTime)
            .Cols(14).DataType = GetType(System.DateTime)

            .Cols(27).ComboList = "..."
            .Cols(29).ComboList = "..."

            .Cols(15).DataType = GetType(Decimal)
            .Cols(16).DataType = GetType(Decimal)
            .Cols(17).DataType = GetType(Decimal)


            .Cols(36).DataType = GetType(Decimal)
            .Cols(37).DataType = GetType(Decimal)

            .Cols(39).DataType = GetType(Decimal)

            .Cols(36).Format = "#,##0.00"
            .Cols(37).Format = "#,##0.00"

            .Cols(39).Format = "#,##0.00"


            .Cols(15).Format = "#,##0.00"
            .Cols(16).Format = "#,##0.00"
            .Cols(17).Format = "#,##0.00"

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

            .Cols(15).Width = 100
            .Cols(16).Width = 100
            .Cols(17).Width = 100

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
            .Cols(41).Width = 0

            .Cols(18).Width = 0
            .Cols(19).Width = 0
            .Cols(20).Width = 0
            .Cols(21).Width = 0
            .Cols(22).Width = 0
            .Cols(23).Width = 0
            .Cols(42).Width = 0

            .Cols(27).Width = 0
            .Cols(26).Width = 200

            'END format_DgvTree

            .Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.CompleteLeaf

            .Tree.LineStyle = Drawing2D.DashStyle.Solid
            .Tree.LineColor = Color.DarkGray
            .BackColor = Color.White

            .Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.CompleteLeaf

            .Tree.LineStyle = Drawing2D.DashStyle.Solid
            .Tree.LineColor = Color.DarkGray
            .BackColor = Color.White

            .Cols(1).StyleNew.BackColor = Color.Gainsboro

        End With
    End Sub

    ''' <summary>
    ''' Styles one row by its project_isgroup value in column 10. Group rows get a gray background
    ''' and bold Tahoma 8, and other rows get white and regular. mrow must be a valid row index.
    ''' </summary>
    Public Overrides Sub SetColorGroup(ByVal mrow As Integer)
        With Me.DgvMstProject
            If .Item(mrow, 10) = True Then
                .Rows(mrow).StyleNew.BackColor = Color.Gainsboro
                ' StyleNew on the previous line gives the row its own style, so Style here refers
                ' to that style when the font is set.
                .Rows(mrow).Style.Font = New Font("Tahoma", 8, FontStyle.Bold)
            Else
                .Rows(mrow).StyleNew.BackColor = Color.White
                .Rows(mrow).Style.Font = New Font("Tahoma", 8, FontStyle.Regular)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets grid-wide and per-column editing for the given column. It uses the grid's current row
    ''' (.Row) for the group flag and currency, so the outcome holds only for the cell that is
    ''' current at call time.
    ''' </summary>
    Public Overrides Sub Editable(ByVal col As Integer)
        Try
            With Me.DgvMstProject
                Select Case col
                    ' ID (1) and Currency (29) are locked at column level, and the grid-wide
                    ' AllowEditing is left as it was.
                    Case 1
                        .Cols(1).AllowEditing = False
                        .Cols(29).AllowEditing = False
                    Case 15, 16, 17
                        ' Amount cells are editable only while Project_Status is 0, the project is
                        ' not approved and the current row is not a group. And evaluates all three
                        ' parts, so a column 10 value that CBool cannot convert throws here and
                        ' ends in the Catch.
                        Me.DgvMstProject.AllowEditing = (Project_Status = 0 And Project_isapproved = False And Not CBool(.Item(.Row, 10)))
                        ' Rows whose currency differs from Domestic_Currency can edit Foreign and
                        ' Rate but not IDR, and domestic rows can edit only IDR. For example, on a
                        ' domestic row with the user in column 16, IDR is opened and Foreign is
                        ' locked, so the cell the user is on becomes read-only.
                        If Me.DgvMstProject.Item(Me.DgvMstProject.Row, 29) <> Domestic_Currency Then
                            .Cols(15).AllowEditing = False
                            .Cols(16).AllowEditing = True
                            .Cols(17).AllowEditing = True
                        Else
                            .Cols(15).AllowEditing = True
                            .Cols(16).AllowEditing = False
                            .Cols(17).AllowEditing = False
                        End If
                    Case Else

                        ' For any other column, group rows are never editable.
                        If DgvMstProject.Item(DgvMstProject.Row, 10) = True Then
                            Me.DgvMstProject.AllowEditing = False
                        ElseIf Project_Status = 0 And Project_isapproved = False Then
                            Select Case col
                                Case 15, 16, 17, 36, 37
                                    Me.DgvMstProject.AllowEditing = True
                                Case Else
                                    Me.DgvMstProject.AllowEditing = False
                            End Select
                        Else
                            Me.DgvMstProject.AllowEditing = False
                        End If

                End Select
            End With
        Catch ex As Exception
            ' Any failure, such as having no current row, leaves the whole grid read-only.
            Me.DgvMstProject.AllowEditing = False
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Row add and delete stay disabled on this budget view. The approval button is placed on the
    ''' toolbar at run time, and Editable sets the starting edit state for the grid's current
    ''' column.
    ''' </summary>
    Private Sub uiTrnMaster_Project_budget_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me.DgvMstProject
            Me.tbtnRowAdd.Enabled = False
            Me.tbtnRowDel.Enabled = False
            Me.btnApprovalPropose.Text = "Approval Propose"
            Me.btnApprovalPropose.Name = "btnApprovalPropose"
            Me.ToolStrip1.Items.Add(Me.btnApprovalPropose)
            Me.Editable(.Col)
        End With

    End Sub

    ''' <summary>
    ''' "Success" is shown only when Propose_Approved returns without throwing. Any error, including
    ''' the wrapped OLE DB one, is shown as its message text.
    ''' </summary>
    Private Sub btnApprovalPropose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApprovalPropose.Click
        Try
            Propose_Approved(obj_Project_id.Text)
            MessageBox.Show("Success")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the project id together with UserName, UserNameweb and UserPassword to
    ''' wsDataset.Propose_Approved. An OleDbException is rethrown as a plain Exception whose message
    ''' begins with "OLE DB Error" and a line break, and other exceptions pass on. The function
    ''' returns True whenever nothing is thrown, so a caller learns of failure only through the
    ''' exception.
    ''' </summary>
    Private Function Propose_Approved(ByVal project_id As String) As Boolean
        Try
            wsDataset.Propose_Approved(project_id, UserName, UserNameweb, UserPassword)
        Catch ex1 As OleDb.OleDbException
            Throw New Exception("OLE DB Error" & vbCrLf & ex1.Message)
        Catch exp As Exception
            Throw exp
        Finally

        End Try
        Return True
    End Function


End Class
