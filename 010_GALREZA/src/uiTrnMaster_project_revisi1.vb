' Configures the project tree grid for a revision view and supplies the rules for editing, styling
' and totals that the base project form calls through its overridable members. Both layout methods
' reset DgvMstProject to a header row and 43 index-based columns, hiding most of them with zero
' widths. Editable, SetColorGroup and calculate_subtotal then read fixed columns: 10 as the group
' flag, 29 as the currency, 1 and 25 as the keys linking rows, and 18 as the IDR amount. Because
' all of them address cells by position, the column layout and these methods must change together.
Imports C1.Win.C1FlexGrid

Public Class uiTrnMaster_project_revisi1
    Inherits GALREZA.uiTrnMaster_Project

    ''' <summary>
    ''' On load the template-saving button is hidden, so this form offers no way to save a template.
    ''' </summary>
    Private Sub uiTrnMaster_project_revisi1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnsavetemplate.Visible = False
    End Sub

    ''' <summary>
    ''' Rebuilds the grid layout from scratch: captions, data types, formats and widths for all 43
    ''' columns. A width of 0 hides a column but keeps its cells readable by index, so hidden keys
    ''' and flags still drive the other methods.
    ''' </summary>
    Public Overrides Sub format_DgvTree()
        With DgvMstProject
            .Tree.Column = 0
            ' Cutting the row count to 1 keeps only the header row, so any data rows loaded before
            ' this call are discarded.
            .Rows.Count = 1
            ' Column positions set here are the indexes Editable, SetColorGroup and
            ' calculate_subtotal use; inserting or reordering columns shifts every one of those
            ' lookups.
            .Cols.Count = 43
            .Rows(0).Height = 30
            .Cols(1).Caption = "ID" ' id 
            .Cols(3).Caption = "ID Ext" ' id extention
            .Cols(2).Caption = "project_date"
            .Cols(0).Caption = "Name" 'name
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
            .Cols(28).Caption = "project_type" ' type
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
            '==== panel 2
            .Cols(18).Caption = "IDR"
            .Cols(19).Caption = "Foreign"
            .Cols(20).Caption = "Rate"
            .Cols(21).Caption = "Idr Rev2"
            .Cols(22).Caption = "Foreign Rev2"
            .Cols(23).Caption = "Rate Rev2"
            .Cols(42).Caption = "Approved"

            .Cols(26).Caption = "Requirement Name"
            ' Start and Finish are typed as DateTime so the grid edits and compares them as dates
            ' rather than text.
            .Cols(12).DataType = GetType(System.DateTime)
            .Cols(14).DataType = GetType(System.DateTime)
            ' A ComboList of "..." gives the cell an ellipsis button instead of a drop-down list;
            ' column 27 is later hidden while column 26 shows its name.
            .Cols(27).ComboList = "..."

            ' Only the visible amounts 18 to 20 get a Decimal type, while the hidden 15 to 17 keep
            ' the default type and format.
            .Cols(18).DataType = GetType(Decimal)
            .Cols(19).DataType = GetType(Decimal)
            .Cols(20).DataType = GetType(Decimal)

            .Cols(36).DataType = GetType(Decimal)
            .Cols(37).DataType = GetType(Decimal)
            .Cols(39).DataType = GetType(Decimal)

            ' With the #,##0.00 format, 1234.5 is displayed as 1,234.50.
            .Cols(36).Format = "#,##0.00"
            .Cols(37).Format = "#,##0.00"
            .Cols(39).Format = "#,##0.00"

            .Cols(18).Format = "#,##0.00"
            .Cols(19).Format = "#,##0.00"
            .Cols(20).Format = "#,##0.00"
            .Cols(29).ComboList = "..."


            .Cols(1).Width = 0 ' id 
            .Cols(0).Width = 300 'name
            .Cols(14).Width = 80 ' Finish
            .Cols(3).Width = 150 ' id extention
            ' Start is set to 50 here, but the assignment further down sets it to 80, and the
            ' later value is the one that stays.
            .Cols(12).Width = 50 ' Start
            .Cols(35).Width = 60 ' Lead Time
            .Cols(39).Width = 70 ' Progress
            .Cols(40).Width = 80 ' Progress
            .Cols(34).Width = 0

            .Cols(28).Width = 0 'Type
            .Cols(4).Width = 0 'Name Description
            .Cols(2).Width = 0 ' Date
            .Cols(6).Width = 0 'Created By
            .Cols(7).Width = 0 'Modify Date
            .Cols(8).Width = 0 'Modify By
            .Cols(9).Width = 0 ' is closed
            .Cols(10).Width = 0 'isGroup
            .Cols(41).Width = 0
            .Cols(24).Width = 0
            .Cols(25).Width = 0
            .Cols(29).Width = 50 'Currency
            .Cols(30).Width = 0
            .Cols(31).Width = 0
            .Cols(32).Width = 0
            .Cols(33).Width = 0
            .Cols(36).Width = 0
            .Cols(37).Width = 0
            .Cols(5).Width = 0

            ' Overrides the 50 set earlier for Start.
            .Cols(12).Width = 80
            .Cols(42).Width = 0 ' approved
            'hidden foreign currency column
            .Cols(15).Width = 0
            .Cols(16).Width = 0
            .Cols(17).Width = 0

            .Cols(18).Width = 100
            .Cols(19).Width = 100
            .Cols(20).Width = 100

            ' hidden second part
            .Cols(21).Width = 0
            .Cols(22).Width = 0
            .Cols(23).Width = 0


            .Cols(27).Width = 0 'Requirement
            .Cols(26).Width = 200 'Requirement

            ' Tree connector lines are drawn solid and dark gray on a white grid background.
            .Tree.Style = 15
            .Tree.LineStyle = Drawing2D.DashStyle.Solid
            .Tree.LineColor = Color.DarkGray
            .BackColor = Color.White
            .Tree.Style = 15
            .Tree.LineStyle = Drawing2D.DashStyle.Solid
            .Tree.LineColor = Color.DarkGray
            .BackColor = Color.White
            ' StyleNew gives column 1 its own style, so the gray background stays on that column
            ' only.
            .Cols(1).StyleNew.BackColor = Color.Gainsboro
        End With
    End Sub
    ''' <summary>
    ''' Applies the same layout as format_DgvTree column for column, except that column 11 gets no
    ''' caption; to keep both views alike, a change to one must be copied to the other.
    ''' </summary>
    Public Overrides Sub format_DgvTree1()
        With DgvMstProject
            .Tree.Column = 0
            .Rows.Count = 1
            .Cols.Count = 43
            .Rows(0).Height = 30

            .Cols(1).Caption = "ID" ' id 
            .Cols(3).Caption = "ID Ext" ' id extention
            .Cols(2).Caption = "project_date"
            .Cols(0).Caption = "Name" 'name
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
            .Cols(28).Caption = "project_type" ' type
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
            '==== panel 2
            .Cols(18).Caption = "IDR"
            .Cols(19).Caption = "Foreign"
            .Cols(20).Caption = "Rate"
            .Cols(21).Caption = "Idr Rev2"
            .Cols(22).Caption = "Foreign Rev2"
            .Cols(23).Caption = "Rate Rev2"
            .Cols(42).Caption = "Approved"

            .Cols(26).Caption = "Requirement Name"
            .Cols(12).DataType = GetType(System.DateTime)
            .Cols(14).DataType = GetType(System.DateTime)
            .Cols(27).ComboList = "..."

            .Cols(18).DataType = GetType(Decimal)
            .Cols(19).DataType = GetType(Decimal)
            .Cols(20).DataType = GetType(Decimal)

            .Cols(36).DataType = GetType(Decimal)
            .Cols(37).DataType = GetType(Decimal)
            .Cols(39).DataType = GetType(Decimal)

            .Cols(36).Format = "#,##0.00"
            .Cols(37).Format = "#,##0.00"
            .Cols(39).Format = "#,##0.00"

            .Cols(18).Format = "#,##0.00"
            .Cols(19).Format = "#,##0.00"
            .Cols(20).Format = "#,##0.00"
            .Cols(29).ComboList = "..."


            .Cols(1).Width = 0 ' id 
            .Cols(0).Width = 300 'name
            .Cols(14).Width = 80 ' Finish
            .Cols(3).Width = 150 ' id extention
            .Cols(12).Width = 50 ' Start
            .Cols(35).Width = 60 ' Lead Time
            .Cols(39).Width = 70 ' Progress
            .Cols(40).Width = 80 ' Progress
            .Cols(34).Width = 0

            .Cols(28).Width = 0 'Type
            .Cols(4).Width = 0 'Name Description
            .Cols(2).Width = 0 ' Date
            .Cols(6).Width = 0 'Created By
            .Cols(7).Width = 0 'Modify Date
            .Cols(8).Width = 0 'Modify By
            .Cols(9).Width = 0 ' is closed
            .Cols(10).Width = 0 'isGroup
            .Cols(41).Width = 0
            .Cols(24).Width = 0
            .Cols(25).Width = 0
            .Cols(29).Width = 50 'Currency
            .Cols(30).Width = 0
            .Cols(31).Width = 0
            .Cols(32).Width = 0
            .Cols(33).Width = 0
            .Cols(36).Width = 0
            .Cols(37).Width = 0
            .Cols(5).Width = 0

            .Cols(12).Width = 80
            .Cols(42).Width = 0 ' approved
            'hidden foreign currency column
            .Cols(15).Width = 0
            .Cols(16).Width = 0
            .Cols(17).Width = 0

            .Cols(18).Width = 100
            .Cols(19).Width = 100
            .Cols(20).Width = 100

            ' hidden second part
            .Cols(21).Width = 0
            .Cols(22).Width = 0
            .Cols(23).Width = 0


            .Cols(27).Width = 0 'Requirement
            .Cols(26).Width = 200 'Requirement

            .Tree.Style = 15
            .Tree.LineStyle = Drawing2D.DashStyle.Solid
            .Tree.LineColor = Color.DarkGray
            .BackColor = Color.White
            .Tree.Style = 15
            .Tree.LineStyle = Drawing2D.DashStyle.Solid
            .Tree.LineColor = Color.DarkGray
            .BackColor = Color.White
            .Cols(1).StyleNew.BackColor = Color.Gainsboro
        End With
    End Sub
    ''' <summary>
    ''' Decides, for the column about to be edited, whether the grid and the amount columns accept
    ''' input. It sets both the grid-wide AllowEditing flag and per-column flags, and each setting
    ''' persists until the next call changes it.
    ''' </summary>
    Public Overrides Sub Editable(ByVal col As Integer)
        Select Case col
            Case 1
                ' Only the ID column is locked here; the grid-wide flag keeps whatever value the
                ' previous call left.
                DgvMstProject.Cols(1).AllowEditing = False
            ' This branch checks the group flag in column 10 and the project status.
            Case 18, 19, 20
                ' Editing is on only for a row that is not a group, while Project_Status is 1 and
                ' the project is not approved. For example, a leaf row in status 1 that is
                ' unapproved is editable, and a group row is not, whatever the status.
                DgvMstProject.AllowEditing = Not (DgvMstProject(DgvMstProject.Row, 10) = True) And Project_Status = 1 And Not Project_isapproved
                ' The row's currency picks which amount can be typed: a foreign-currency row opens
                ' Foreign and Rate and locks IDR, and a domestic row opens IDR and locks the other
                ' two.
                If DgvMstProject(DgvMstProject.Row, 29) <> Domestic_Currency Then
                    DgvMstProject.Cols(18).AllowEditing = False
                    DgvMstProject.Cols(19).AllowEditing = True
                    DgvMstProject.Cols(20).AllowEditing = True
                Else
                    DgvMstProject.Cols(18).AllowEditing = True
                    DgvMstProject.Cols(19).AllowEditing = False
                    DgvMstProject.Cols(20).AllowEditing = False
                End If
            Case Else
                ' Group rows are never editable in the remaining columns.
                If DgvMstProject(DgvMstProject.Row, 10) = True Then
                    DgvMstProject.AllowEditing = False
                Else
                    ' Among the remaining columns only currency column 29 becomes editable, and
                    ' only in status 1 before approval; every other column is locked.
                    If Project_Status = 1 And Not Project_isapproved Then
                        Select Case col
                            Case 18, 19, 20, 29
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
    ''' Marks group rows, flagged by column 10, with a gray bold font and resets every other row to
    ''' plain white, so calling it again after a flag changes restores the correct look.
    ''' </summary>
    Public Overrides Sub SetColorGroup(ByVal mrow As Integer)
        If DgvMstProject(mrow, 10) = True Then
            DgvMstProject.Rows(mrow).StyleNew.BackColor = Color.Gainsboro
            ' Style is used here rather than StyleNew because the line above has already given
            ' this row its own style, so the font applies to this row only.
            DgvMstProject.Rows(mrow).Style.Font = New Font("Tahoma", 8, FontStyle.Bold)

        Else
            DgvMstProject.Rows(mrow).StyleNew.BackColor = Color.White
            DgvMstProject.Rows(mrow).Style.Font = New Font("Tahoma", 8, FontStyle.Regular)

        End If
    End Sub
    ''' <summary>
    ''' Runs the IDR roll-up for an edit in column 18 of the grid passed as sender, and does nothing
    ''' for any other column. No path assigns the result, so callers receive False. An exception
    ''' raised during the roll-up is caught and discarded, so the method returns normally even when
    ''' totals are only partly updated.
    ''' </summary>
    Public Overrides Function calculate_subtotal(ByVal mcol As Integer, ByVal mrow As Integer, ByVal sender As Object) As Boolean
        Try
            ' Only the IDR column triggers a roll-up. A Foreign or Rate edit passes the IDR column it
            ' recomputes.
            If mcol = 18 Then
                Dim myparentPath As String = ""
                Dim DgvTree1 As C1.Win.C1FlexGrid.C1FlexGrid = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
                Dim mColIDR As Integer = 18 ' idr
                Dim mColPath As Integer = 25
                Dim mColParent As Integer = 1
                ' Column 25 of the edited row is the key used to find the related row, whose
                ' column 1 holds the same value.
                myparentPath = DgvTree1.Rows(mrow)(mColPath)
                ' The sum returned by uiTrnMaster_Project_SumChild for this key is passed on to
                ' uiTrnMaster_Project_SumParent for the same key.
                Dim total As Decimal = uiTrnMaster_Project_SumChild(DgvTree1, myparentPath, mColPath, mColIDR)
                uiTrnMaster_Project_SumParent(DgvTree1, myparentPath, mColParent, mColIDR, total)
                ' A key of "0" stops the roll-up, so nothing above that row is processed.
                If myparentPath = "0" Then
                    Exit Function
                End If
                ' Scans the rows downward for a row whose column 1 equals the current key, moves
                ' the key to that row's column 25, and runs the recursive helper for the new key
                ' unless it is "0". Example: if the edited row holds "7" in column 25, row "7"
                ' holds "3", and row "3" holds "0", the helper runs once for "3" and the method
                ' then exits on "0".
                For j As Integer = DgvTree1.Rows.Fixed To DgvTree1.Rows.Count - 1
                    If CStr(DgvTree1.Rows(j)(mColParent)) = myparentPath Then
                        myparentPath = DgvTree1.Rows(j)(mColPath)
                        If myparentPath = "0" Then
                            Exit Function
                        End If
                        uiTrnMaster_Project_SumRecursive(DgvTree1, myparentPath, mColParent, mColIDR, mColPath)
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
    End Function

End Class
