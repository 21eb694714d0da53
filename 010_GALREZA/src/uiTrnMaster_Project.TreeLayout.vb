' Configures the C1FlexGrid DgvMstProject as a tree of project rows and reacts to tab changes on
' ftabMain. format_DgvTree and format_DgvTree1 both rebuild the grid layout from scratch: they cut
' it to the header row, then set captions, data types, number formats, editor buttons, widths and
' tree drawing for every column, indexed by the col_ constants. The two routines differ in two
' ways: how the column count is set, and whether the weight column gets a caption. Either one must
' run before rows are added, because it removes every data row. The tab Selecting handler chooses
' a case from the current SelectedIndex.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports C1.Win.C1FlexGrid
Partial Public Class uiTrnMaster_Project
    Inherits uiBase
#Region "Windows Form Designer generated code "
#End Region

    ''' <summary>
    ''' Rebuilds the grid layout with a fixed column count of 43. It is Overridable, so a derived
    ''' form can replace the whole layout, and calling it again wipes the loaded rows.
    ''' </summary>
    Public Overridable Sub format_DgvTree()
        With DgvMstProject
            ' Makes the Name column hold the outline, so indentation and expand/collapse symbols
            ' are drawn there.
            .Tree.Column = col_Name
            ' Cuts the grid to one row, leaving only row 0 (the header formatted below) and
            ' dropping every data row.
            .Rows.Count = 1
            ' Every col_ index and the literal 16 used below must be less than 43, or the Cols
            ' indexer throws.
            .Cols.Count = 43
            .Rows(0).Height = col_region_id
            .Cols(col_ID).Caption = "ID"
            .Cols(col_IDExt).Caption = "ID Ext"
            .Cols(col_project_date).Caption = "project_date"
            .Cols(col_Name).Caption = "Name"
            .Cols(col_project_descr).Caption = "project_descr"
            .Cols(col_project_createdate).Caption = "project_createdate"
            .Cols(col_project_createby).Caption = "project_createby"
            .Cols(col_project_modifydate).Caption = "project_modifydate"
            .Cols(col_project_modifyby).Caption = "project_modifyby"
            .Cols(col_project_isclosed).Caption = "project_isclosed"
            .Cols(col_project_isgroup).Caption = "project_isgroup"
            ' The "Weight" caption set two lines below replaces this one, so the header shows
            ' "Weight".
            .Cols(col_project_weight).Caption = "project_weight"
            .Cols(col_Start).Caption = "Start"
            .Cols(col_project_weight).Caption = "Weight"
            .Cols(col_Duration).Caption = "Duration"
            .Cols(col_Finish).Caption = "Finish"
            .Cols(col_project_idr).Caption = "project_idr"
            ' Column 16 is addressed by a literal index rather than a named constant, so it stays
            ' at 16 even if the col_ constants change.
            .Cols(16).Caption = "project_foreign"
            .Cols(col_project_foreignrate).Caption = "project_foreignrate"
            .Cols(col_project_path).Caption = "project_path"
            .Cols(col_project_parent).Caption = "project_parent"
            .Cols(col_Requirement).Caption = "Requirement"
            .Cols(col_project_type).Caption = "project_type"
            .Cols(col_currency_id).Caption = "currency_id"
            .Cols(col_region_id).Caption = "region_id"
            .Cols(col_strukturunit_id).Caption = "strukturunit_id"
            .Cols(col_channel_id).Caption = "channel_id"
            .Cols(col_level).Caption = "level"
            .Cols(col_flag).Caption = "flag"
            .Cols(col_LeadTime).Caption = "Lead Time"
            .Cols(col_Qty).Caption = "Qty"
            .Cols(col_Price).Caption = "Price"
            .Cols(col_Unit).Caption = "Unit"
            .Cols(col_Progress).Caption = "Progress(%)"
            .Cols(col_ProgressDate).Caption = "Progress Date"
            .Cols(col_ProgressDescription).Caption = "Prog Descr"
            .Cols(col_IdrRev1).Caption = "Idr Rev1"
            .Cols(col_ForeignRev1).Caption = "Foreign Rev1"
            .Cols(col_RateRev1).Caption = "Rate Rev1"
            .Cols(col_IdrRev2).Caption = "Idr Rev2"
            .Cols(col_ForeignRev2).Caption = "Foreign Rev2"
            .Cols(col_RateRev2).Caption = "Rate Rev2"
            .Cols(col_Approved).Caption = "Approved"
            .Cols(col_RequirementName).Caption = "Requirement Name"
            ' In C1FlexGrid a Boolean column is shown and edited as a checkbox rather than as
            ' text.
            .Cols(col_project_isgroup).DataType = GetType(System.Boolean)
            .Cols(col_Approved).DataType = GetType(System.Boolean)

            ' DateTime columns parse input and show values as dates. Start, Finish and
            ' ProgressDate all take this type.
            .Cols(col_Start).DataType = GetType(System.DateTime)
            .Cols(col_Finish).DataType = GetType(System.DateTime)
            .Cols(col_Qty).DataType = GetType(System.Decimal)
            .Cols(col_Price).DataType = GetType(System.Decimal)
            .Cols(col_Progress).DataType = GetType(System.Decimal)
            .Cols(col_ProgressDate).DataType = GetType(System.DateTime)
            .Cols(col_Approved).DataType = GetType(System.Boolean)
            ' Shows thousands separators and two decimals, so 1234.5 is displayed as 1,234.50.
            ' Only the display changes; the stored Decimal stays as it is.
            .Cols(col_Qty).Format = "#,##0.00"
            .Cols(col_Price).Format = "#,##0.00"
            .Cols(col_Progress).Format = "#,##0.00"
            ' A ComboList of "|..." keeps the cell editable and adds an ellipsis button that
            ' raises the grid's CellButtonClick event. Name, RequirementName and Progress get this
            ' button.
            .Cols(col_Name).ComboList = "|..."
            .Cols(col_RequirementName).ComboList = "|..."
            .Cols(col_Progress).ComboList = "|..."

            ' A width of 0 hides the column while its cell values remain readable and writable
            ' from code. Most of the data columns below are hidden this way.
            .Cols(col_ID).Width = 0
            .Cols(col_Name).Width = 300
            .Cols(col_Finish).Width = 80
            .Cols(col_IDExt).Width = 0
            .Cols(col_Start).Width = 80
            .Cols(col_LeadTime).Width = 60
            .Cols(col_Progress).Width = 70

            ' The later assignment to 80 further down replaces this width of 70, so Progress Date
            ' ends up 80 wide.
            .Cols(col_ProgressDate).Width = 70
            .Cols(col_flag).Width = 0
            .Cols(col_project_type).Width = 0

            .Cols(col_project_descr).Width = 0
            .Cols(col_project_date).Width = 0
            .Cols(col_project_createby).Width = 0

            .Cols(col_project_createdate).Width = 0
            .Cols(col_project_modifydate).Width = 0
            .Cols(col_project_modifyby).Width = 0

            .Cols(col_project_isclosed).Width = 0
            .Cols(col_project_isgroup).Width = 0
            .Cols(col_project_idr).Width = 0

            .Cols(16).Width = 0
            .Cols(col_project_foreignrate).Width = 0
            .Cols(col_project_path).Width = 0

            .Cols(col_project_parent).Width = 0
            .Cols(col_currency_id).Width = 0
            .Cols(col_region_id).Width = 0

            .Cols(col_strukturunit_id).Width = 0
            .Cols(col_channel_id).Width = 0
            .Cols(col_level).Width = 0

            ' Qty and Price are hidden even though they were given a Decimal type and a number
            ' format above.
            .Cols(col_Qty).Width = 0
            .Cols(col_Price).Width = 0
            .Cols(col_ProgressDate).Width = 80

            .Cols(col_IdrRev1).Width = 0
            .Cols(col_ForeignRev1).Width = 0
            .Cols(col_RateRev1).Width = 0
            .Cols(col_IdrRev2).Width = 0
            .Cols(col_ForeignRev2).Width = 0
            .Cols(col_RateRev2).Width = 0
            .Cols(col_Approved).Width = 0
            .Cols(col_Requirement).Width = 0
            .Cols(col_RequirementName).Width = 200

            ' Uses the complete tree style, which draws the connecting lines together with the
            ' expand/collapse symbols and leaf nodes.
            .Tree.Style = TreeStyleFlags.CompleteLeaf
            ' The tree connectors are drawn as solid dark-grey lines on the white grid background
            ' set next.
            .Tree.LineStyle = System.Drawing.Drawing2D.DashStyle.Solid
            .Tree.LineColor = Color.DarkGray
            .BackColor = Color.White
            ' StyleNew creates a style owned by this one column, so the grey background affects
            ' only the ID column and not the shared grid style.
            .Cols(col_ID).StyleNew.BackColor = Color.Gainsboro

        End With
    End Sub
    ''' <summary>
    ''' Same layout as format_DgvTree, with two differences. The column count comes from
    ''' col_Approved instead of a fixed 43, and no caption is set for col_project_weight.
    ''' </summary>
    Public Overridable Sub format_DgvTree1()
        With DgvMstProject
            .Tree.Column = col_Name
            .Rows.Count = 1
            ' If col_Approved is n, the grid gets n + 1 columns, indices 0 through n. Any col_
            ' constant or literal index above n would then be out of range for the Cols indexer.
            .Cols.Count = col_Approved + 1
            .Rows(0).Height = col_region_id
            .Cols(col_ID).Caption = "ID"
            .Cols(col_IDExt).Caption = "ID Ext"
            .Cols(col_project_date).Caption = "project_date"
            .Cols(col_Name).Caption = "Name"
            .Cols(col_project_descr).Caption = "project_descr"
            .Cols(col_project_createdate).Caption = "project_createdate"
            .Cols(col_project_createby).Caption = "project_createby"
            .Cols(col_project_modifydate).Caption = "project_modifydate"
            .Cols(col_project_modifyby).Caption = "project_modifyby"
            .Cols(col_project_isclosed).Caption = "project_isclosed"
            .Cols(col_project_isgroup).Caption = "project_isgroup"
            .Cols(col_Start).Caption = "Start"
            .Cols(col_Duration).Caption = "Duration"
            .Cols(col_Finish).Caption = "Finish"
            .Cols(col_project_idr).Caption = "project_idr"
            ' The literal index 16 is used here as in format_DgvTree, so it must also be no
            ' greater than col_Approved.
            .Cols(16).Caption = "project_foreign"
            .Cols(col_project_foreignrate).Caption = "project_foreignrate"
            .Cols(col_project_path).Caption = "project_path"
            .Cols(col_project_parent).Caption = "project_parent"
            .Cols(col_Requirement).Caption = "Requirement"
            .Cols(col_project_type).Caption = "project_type"
            .Cols(col_currency_id).Caption = "currency_id"
            .Cols(col_region_id).Caption = "region_id"
            .Cols(col_strukturunit_id).Caption = "strukturunit_id"
            .Cols(col_channel_id).Caption = "channel_id"
            .Cols(col_level).Caption = "level"
            .Cols(col_flag).Caption = "flag"
            .Cols(col_LeadTime).Caption = "Lead Time"
            .Cols(col_Qty).Caption = "Qty"
            .Cols(col_Price).Caption = "Price"
            .Cols(col_Unit).Caption = "Unit"
            .Cols(col_Progress).Caption = "Progress(%)"
            .Cols(col_ProgressDate).Caption = "Progress Date"
            .Cols(col_ProgressDescription).Caption = "Prog Descr"
            .Cols(col_IdrRev1).Caption = "Idr Rev1"
            .Cols(col_ForeignRev1).Caption = "Foreign Rev1"
            .Cols(col_RateRev1).Caption = "Rate Rev1"
            .Cols(col_IdrRev2).Caption = "Idr Rev2"
            .Cols(col_ForeignRev2).Caption = "Foreign Rev2"
            .Cols(col_RateRev2).Caption = "Rate Rev2"
            .Cols(col_Approved).Caption = "Approved"
            .Cols(col_RequirementName).Caption = "Requirement Name"
            ' The types, formats, editor buttons and widths below repeat those of format_DgvTree,
            ' so the two grids behave alike once set up.
            .Cols(col_project_isgroup).DataType = GetType(System.Boolean)
            .Cols(col_Approved).DataType = GetType(System.Boolean)

            .Cols(col_Start).DataType = GetType(System.DateTime)
            .Cols(col_Finish).DataType = GetType(System.DateTime)
            .Cols(col_Qty).DataType = GetType(System.Decimal)
            .Cols(col_Price).DataType = GetType(System.Decimal)
            .Cols(col_Progress).DataType = GetType(System.Decimal)
            .Cols(col_ProgressDate).DataType = GetType(System.DateTime)
            .Cols(col_Approved).DataType = GetType(System.Boolean)
            .Cols(col_Qty).Format = "#,##0.00"
            .Cols(col_Price).Format = "#,##0.00"
            .Cols(col_Progress).Format = "#,##0.00"
            .Cols(col_Name).ComboList = "|..."
            .Cols(col_RequirementName).ComboList = "|..."
            .Cols(col_Progress).ComboList = "|..."

            .Cols(col_ID).Width = 0
            .Cols(col_Name).Width = 300
            .Cols(col_Finish).Width = 80
            .Cols(col_IDExt).Width = 0
            .Cols(col_Start).Width = 80
            .Cols(col_LeadTime).Width = 60
            .Cols(col_Progress).Width = 70

            ' As in format_DgvTree, this width of 70 is later replaced by 80.
            .Cols(col_ProgressDate).Width = 70
            .Cols(col_flag).Width = 0
            .Cols(col_project_type).Width = 0

            .Cols(col_project_descr).Width = 0
            .Cols(col_project_date).Width = 0
            .Cols(col_project_createby).Width = 0

            .Cols(col_project_createdate).Width = 0
            .Cols(col_project_modifydate).Width = 0
            .Cols(col_project_modifyby).Width = 0

            .Cols(col_project_isclosed).Width = 0
            .Cols(col_project_isgroup).Width = 0
            .Cols(col_project_idr).Width = 0

            .Cols(16).Width = 0
            .Cols(col_project_foreignrate).Width = 0
            .Cols(col_project_path).Width = 0

            .Cols(col_project_parent).Width = 0
            .Cols(col_currency_id).Width = 0
            .Cols(col_region_id).Width = 0

            .Cols(col_strukturunit_id).Width = 0
            .Cols(col_channel_id).Width = 0
            .Cols(col_level).Width = 0

            .Cols(col_Qty).Width = 0
            .Cols(col_Price).Width = 0
            .Cols(col_ProgressDate).Width = 80

            .Cols(col_IdrRev1).Width = 0
            .Cols(col_ForeignRev1).Width = 0
            .Cols(col_RateRev1).Width = 0
            .Cols(col_IdrRev2).Width = 0
            .Cols(col_ForeignRev2).Width = 0
            .Cols(col_RateRev2).Width = 0
            .Cols(col_Approved).Width = 0
            .Cols(col_Requirement).Width = 0
            .Cols(col_RequirementName).Width = 200

            ' Tree styling and the ID column colour match format_DgvTree, so either routine gives
            ' the same look.
            .Tree.Style = TreeStyleFlags.CompleteLeaf
            .Tree.LineStyle = System.Drawing.Drawing2D.DashStyle.Solid
            .Tree.LineColor = Color.DarkGray
            .BackColor = Color.White
            .Cols(col_ID).StyleNew.BackColor = Color.Gainsboro

        End With
    End Sub
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Runs while ftabMain is switching tabs. e.Cancel is never set, so the switch always goes
    ''' ahead.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        ' Chooses a case from ftabMain's current SelectedIndex: 0 builds a prompt text, and 1 does
        ' nothing.
        Select Case ftabMain.SelectedIndex()
            Case 0
                ' vbCrLf breaks the text into two lines: the change notice and the save question.
                Dim varMessage As String = "Data has been changed. " + vbCrLf + "Save data changes ?"
            Case 1

        End Select
    End Sub

End Class
