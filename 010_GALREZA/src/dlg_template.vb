' Implements a dialog that lists top-level project templates in a plain grid, lets the user tick
' exactly one, previews that template's whole hierarchy in a C1FlexGrid outline, and hands the
' chosen template id back through the inherited return object. On Load, FormatDgv builds the grid
' columns and dlg_Load binds the templates whose parent is '0'. Dgv_CellClick keeps at most one
' row ticked. btnLoad_Click reloads every template, then format_DgvTree,
' uiTrnMaster_Project_NodeLoad and recursive write rows depth-first using the shared row cursor.
' mChannel_id has to be set through dlgSetChannelid before the form loads, because both loads read
' it.
Imports C1.Win.C1FlexGrid
Imports System.io
Imports System.Data.SqlClient

Public Class dlg_template
    Inherits GALREZA.dlgBase
    Const ConstEnableAccruedButton = False

    ''' <summary>
    ''' The setters in the dlgSet region store these values on the instance; the loading code in
    ''' this class reads only mChannel_id.
    ''' </summary>
    Private mDSN As String
    Private mDataFiller As clsDataFiller
    Private myOwner As IWin32Window
    Private mChannel_id As String
    Private Criteria As String
    Private objError As New ErrorProvider
    Private SOURCE As String
    Private mFrmUi As uiBase
    Private retObj As Object
    ''' <summary>
    ''' Data source of the picker grid Dgv; dlg_Load clears it and refills it on every load.
    ''' </summary>
    Private tbl As New DataTable
    Private FormatString As String
    Private StoreProcedure As String
    ''' <summary>
    ''' Holds every template row for the channel; btnLoad_Click re-filters its DefaultView to find
    ''' the chosen root, and recursive filters it to find children.
    ''' </summary>
    Private tbl_MstProject As New DataTable
    ''' <summary>
    ''' Insertion cursor into DgvMstProject that is shared across calls. Row 0 is the header, so
    ''' btnLoad_Click restarts it at 1, and each node written advances it by one.
    ''' </summary>
    Dim row As Integer
    ''' <summary>
    ''' Column indices in DgvMstProject are not in declaration order. Name is column 0 because it is
    ''' the tree column, and the highest index, 40, fits the 41 columns set in format_DgvTree.
    ''' </summary>
    Friend Const col_ID As Integer = 1
    Friend Const col_IDExt As Integer = 3
    Friend Const col_project_date As Integer = 2
    Friend Const col_Name As Integer = 0
    Friend Const col_project_descr As Integer = 4
    Friend Const col_project_createdate As Integer = 5
    Friend Const col_project_createby As Integer = 6
    Friend Const col_project_modifydate As Integer = 7
    Friend Const col_project_modifyby As Integer = 8
    Friend Const col_project_isclosed As Integer = 9
    Friend Const col_project_isgroup As Integer = 10
    Friend Const col_Start As Integer = 11
    Friend Const col_Duration As Integer = 12
    Friend Const col_Finish As Integer = 13
    Friend Const col_project_idr As Integer = 14
    Friend Const col_project_foreign As Integer = 15
    Friend Const col_project_foreignrate As Integer = 16
    Friend Const col_IdrRev1 As Integer = 17
    Friend Const col_ForeignRev1 As Integer = 18
    Friend Const col_RateRev1 As Integer = 19
    Friend Const col_IdrRev2 As Integer = 20
    Friend Const col_ForeignRev2 As Integer = 21
    Friend Const col_RateRev2 As Integer = 22
    Friend Const col_project_path As Integer = 23
    Friend Const col_project_parent As Integer = 24
    Friend Const col_Requirement As Integer = 25
    Friend Const col_project_type As Integer = 26
    Friend Const col_currency_id As Integer = 27
    Friend Const col_region_id As Integer = 28
    Friend Const col_strukturunit_id As Integer = 29
    Friend Const col_channel_id As Integer = 30
    Friend Const col_level As Integer = 31
    Friend Const col_flag As Integer = 32
    Friend Const col_LeadTime As Integer = 33
    Friend Const col_Qty As Integer = 34
    Friend Const col_Price As Integer = 35
    Friend Const col_Unit As Integer = 36
    Friend Const col_Progress As Integer = 37
    Friend Const col_ProgressDate As Integer = 38
    Friend Const col_ProgressDescription As Integer = 40
    Friend Const col_Approved As Integer = 39
    ''' <summary>
    ''' Builds an empty four-column table. Its column defaults mean new rows start with "" in the
    ''' text columns and 0 in conv_value, not DBNull.
    ''' </summary>
    Shared Function CreateTblMstUom() As DataTable
        Dim dt As New DataTable
        dt.Columns.Clear()
        dt.Columns.Add(New System.Data.DataColumn("iteminventory_id", GetType(System.String)))
        dt.Columns.Add(New System.Data.DataColumn("iteminventoryunit_id", GetType(System.String)))
        dt.Columns.Add(New System.Data.DataColumn("iteminventoryunit_iduser", GetType(System.String)))
        dt.Columns.Add(New System.Data.DataColumn("conv_value", GetType(System.Decimal)))

        dt.Columns("iteminventory_id").DefaultValue = ""
        dt.Columns("iteminventoryunit_id").DefaultValue = ""
        dt.Columns("iteminventoryunit_iduser").DefaultValue = ""
        dt.Columns("conv_value").DefaultValue = 0
        Return dt
    End Function

    ''' <summary>
    ''' Replaces any existing columns with a check column and two text columns. AutoGenerateColumns
    ''' is switched off before dlg_Load assigns DataSource, so binding adds no extra columns for the
    ''' other fields in the result.
    ''' </summary>
    Private Function FormatDgv(ByRef objDgv As DataGridView) As Boolean
        objDgv.Columns.Clear()
        With objDgv.Columns
            .AddRange(New DataGridViewColumn() _
            {CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "cpilih", "Check", "cpilih", 35), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "projecttemplate_id", "Project ID", "projecttemplate_id", 119), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "projecttemplate_name", "Name", "projecttemplate_name", 441)})

        End With

        objDgv.AutoGenerateColumns = False
        objDgv.AllowUserToAddRows = False
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        objDgv.ReadOnly = True
        objDgv.DefaultCellStyle.BackColor = Color.Silver


    End Function

#Region "dlgSet"

    ''' <summary>
    ''' Must be called before the form loads to scope the template queries to one channel; an empty
    ''' value loads without the channel argument.
    ''' </summary>
    Function dlgSetChannelid(ByVal Channel_id As String) As Boolean
        Me.mChannel_id = Channel_id
    End Function

    Function dlgSetFormatString(ByVal mFormatString As String) As Boolean
        Me.FormatString = mFormatString
    End Function

    Function dlgSetStoreProcedure(ByVal mStoreProcedure As String) As Boolean
        Me.StoreProcedure = mStoreProcedure
    End Function

    Function dlgSetCriteria(ByVal mCriteria As String) As Boolean
        Me.Criteria = mCriteria
    End Function

#End Region

    ''' <summary>
    ''' Fills tbl with templates whose projectTemplate_parent is '0', so only top-level templates
    ''' appear in the picker. The channel is passed only when one was set. A failure is shown in a
    ''' message box, and the grid keeps its previous binding.
    ''' </summary>
    Private Function dlg_Load() As Boolean


        Call Me.tbl.Clear()

        Try

            If mChannel_id <> "" Then
                Call Me.frmUI.DataFill(Me.tbl, "bgt03_MstProjectTemplate_Select", " projectTemplate_parent='0'", Me.mChannel_id)
            Else
                Call Me.frmUI.DataFill(Me.tbl, "bgt03_MstProjectTemplate_Select", " projectTemplate_parent='0'")
            End If

            Dgv.DataSource = Me.tbl
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' FormatDgv has to run before dlg_Load so the bound columns exist when DataSource is assigned.
    ''' </summary>
    Private Sub dlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Call Me.FormatDgv(Dgv)
        Call dlg_Load()
    End Sub
    ''' <summary>
    ''' Empties the target table before filling it through mDataFiller, so rows from an earlier call
    ''' never mix with new ones. The channel defaults to "" when omitted.
    ''' </summary>
    Private Function DataFill(ByRef dt As DataTable, ByVal procedure As String, ByVal criteria As String, Optional ByVal channel_id As String = "") As Boolean
        Call dt.Clear()
        Return mDataFiller.DataFill(dt, procedure, criteria, channel_id, "")
    End Function

    ''' <summary>
    ''' Scans rows top to bottom and takes the first one whose check cell is True. Because
    ''' Dgv_CellClick leaves at most one ticked, that is the user's pick. The id goes into a
    ''' Collection under the key "projecttemplate_id", with "" when nothing is ticked, and it is
    ''' stored in myRetObj before the form closes.
    ''' </summary>
    Private Sub btnclose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Try
            Dim i As Integer
            Dim mbrowid As String = ""
            Dim Col2 As New Collection
            Dim Col As New Collection
            If Not Me.Dgv.SelectedRows Is Nothing Then
                For i = 0 To Dgv.Rows.Count - 1
                    If Me.Dgv.Rows(i).Cells.Item("cpilih").Value = True Then
                        mbrowid = Me.Dgv.Rows(i).Cells.Item("projecttemplate_id").Value
                        Exit For
                    End If
                Next
            End If
            Col.Add(mbrowid, "projecttemplate_id")
            Me.myRetObj = Col
            Me.Close()
        Catch ex As Exception
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Sets or clears the cell's error glyph text. A non-empty message is also shown in a modal box
    ''' and gives True, while "" clears the marker and gives False. This lets a caller use the
    ''' result as a "has error" flag.
    ''' </summary>
    Private Function dlgTrn_RowError(ByRef dgv As DataGridView, _
      ByVal row_number As Integer, _
      ByVal column_name As String, _
      ByVal error_message As String) As Boolean
        Dim cell As DataGridViewCell = dgv.Rows(row_number).Cells(column_name)
        cell.ErrorText = error_message
        If error_message <> "" Then
            MessageBox.Show(error_message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return True
        Else
            Return False
        End If
    End Function
    Private Sub DgvTrnOrder_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)

    End Sub

    Private Sub DgvTrnOrderdetil_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)

    End Sub

    ''' <summary>
    ''' Closes without assigning myRetObj, so no template id is handed back on cancel.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the preview tree. It loads every template for the channel, because mcriteria is "",
    ''' and filters to the ticked template id. Each match is written as a level-0 node, and
    ''' recursive then writes its descendants. If nothing is ticked, the filter matches only rows
    ''' whose id is empty.
    ''' </summary>
    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        Dim mcriteria As String = ""
        Dim dt As DataRow
        Dim dtView As New DataView
        Dim mbrowid As String = ""

        ' Clearing the table, the grid contents and then resetting the grid to its header row lets
        ' repeated presses start from a blank outline.
        tbl_MstProject.Clear()
        Me.DgvMstProject.Clear()
        Call format_DgvTree()
        Try
            Call Me.frmUI.DataFill(tbl_MstProject, "bgt03_MstProjectTemplate_Select", mcriteria, mChannel_id)


            If Not Me.Dgv.SelectedRows Is Nothing Then
                For i = 0 To Dgv.Rows.Count - 1
                    If Me.Dgv.Rows(i).Cells.Item("cpilih").Value = True Then
                        mbrowid = Me.Dgv.Rows(i).Cells.Item("projecttemplate_id").Value
                        Exit For
                    End If
                Next
            End If
            ' The id is concatenated into the filter expression, so the quotes around it are part
            ' of the expression syntax.
            Me.tbl_MstProject.DefaultView.RowFilter = " projecttemplate_id='" & mbrowid & "'"
            dtView = Me.tbl_MstProject.DefaultView
            ' Restarts the cursor just below the header row, at row 1.
            row = 1
            For i As Integer = 0 To dtView.Count - 1
                dt = dtView.Item(i).Row

                uiTrnMaster_Project_NodeLoad(dt, 0)
                ' Height is set after NodeLoad, because the row at this index exists only once
                ' InsertNode has run.
                Me.DgvMstProject.Rows(row).Height = 30
                row = row + 1
                ' Children are found by matching their projecttemplate_parent to this root's id,
                ' and they are written directly under it.
                Call recursive(dtView.Item(i).Item("projecttemplate_id"), tbl_MstProject, 0)
                Me.DgvMstProject.Tree.Show(0)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Inserts a node at the current row cursor and outline level, then copies the template fields
    ''' into the matching columns. col_level records the depth, and col_flag is set to "". The
    ''' Progress, ProgressDate and ProgressDescription columns are not written here. The method does
    ''' not advance row; its callers do that.
    ''' </summary>
    Function uiTrnMaster_Project_NodeLoad(ByVal drow As DataRow, ByVal level As Integer) As Boolean
        With Me.DgvMstProject
            .Rows.InsertNode(row, level)
            .Item(row, col_ID) = drow.Item("projecttemplate_id")
            .Item(row, col_IDExt) = drow.Item("projecttemplate_idext")
            .Item(row, col_project_date) = drow.Item("projecttemplate_date")
            .Item(row, col_Name) = drow.Item("projecttemplate_name")
            .Item(row, col_project_descr) = drow.Item("projecttemplate_descr")
            .Item(row, col_project_createdate) = drow.Item("projecttemplate_createdate")
            .Item(row, col_project_createby) = drow.Item("projecttemplate_createby")
            .Item(row, col_project_modifydate) = drow.Item("projecttemplate_modifydate")
            .Item(row, col_project_modifyby) = drow.Item("projecttemplate_modifyby")
            .Item(row, col_project_isclosed) = drow.Item("projecttemplate_isclosed")
            .Item(row, col_project_isgroup) = drow.Item("projecttemplate_isgroup")
            .Item(row, col_Start) = drow.Item("projecttemplate_datestart")
            .Item(row, col_Duration) = drow.Item("projecttemplate_duration")
            .Item(row, col_Finish) = drow.Item("projecttemplate_datefinish")
            .Item(row, col_project_idr) = drow.Item("projecttemplate_idr")
            .Item(row, col_project_foreign) = drow.Item("projecttemplate_foreign")
            .Item(row, col_project_foreignrate) = drow.Item("projecttemplate_foreignrate")
            .Item(row, col_project_path) = drow.Item("projecttemplate_path")
            .Item(row, col_project_parent) = drow.Item("projecttemplate_parent")
            .Item(row, col_Requirement) = drow.Item("projecttemplate_requirement")
            .Item(row, col_project_type) = drow.Item("projecttemplate_type")
            .Item(row, col_currency_id) = drow.Item("currency_id")
            .Item(row, col_region_id) = drow.Item("region_id")
            .Item(row, col_strukturunit_id) = drow.Item("strukturunit_id")
            .Item(row, col_channel_id) = drow.Item("channel_id")
            .Item(row, col_level) = level
            .Item(row, col_flag) = ""
            .Item(row, col_LeadTime) = drow.Item("projecttemplate_interval")
            .Item(row, col_Qty) = drow.Item("projecttemplate_qty")
            .Item(row, col_Price) = drow.Item("projecttemplate_unitprice")
            .Item(row, col_Unit) = drow.Item("projecttemplate_unitid")
            .Item(row, col_IdrRev1) = drow.Item("projecttemplate_idr_rev1")
            .Item(row, col_ForeignRev1) = drow.Item("projecttemplate_foreign_rev1")
            .Item(row, col_RateRev1) = drow.Item("projecttemplate_foreignrate_rev1")
            .Item(row, col_IdrRev2) = drow.Item("projecttemplate_idr_rev2")
            .Item(row, col_ForeignRev2) = drow.Item("projecttemplate_foreign_rev2")
            .Item(row, col_RateRev2) = drow.Item("projecttemplate_foreignrate_rev2")
            .Item(row, col_Approved) = drow.Item("projecttemplate_isapproved")

        End With
    End Function
    ''' <summary>
    ''' Writes the children of one parent in depth-first pre-order. Each child is inserted at the
    ''' cursor, and its own subtree follows before the next sibling. For example, with root A at row
    ''' 1, children B and C, and B's child D, the rows are A=1, B=2, D=3 and C=4.
    ''' </summary>
    Function recursive(ByVal parent As String, ByVal tbl As DataTable, ByVal level As Integer) As Boolean

        Dim mcriteria As String = ""
        Dim dt As DataRow
        Dim dtView As DataView

        Dim lev As Integer = 0
        Dim node As New TreeNode
        ' This filter replaces whatever filter the view had. The filtered view becomes the list
        ' this call iterates.
        tbl.DefaultView.RowFilter = "projecttemplate_parent='" & parent & "' "
        dtView = tbl.DefaultView
        For i As Integer = 0 To dtView.Count - 1

            ' Children sit one outline level below the given parent level, so the first call from
            ' a level-0 root writes level-1 nodes.
            lev = level + 1


            dt = dtView.Item(i).Row
            Me.uiTrnMaster_Project_NodeLoad(dt, lev)

            Me.DgvMstProject.Rows(row).Height = 30
            row = row + 1
            ' The deeper call gets a copy of the table, so its RowFilter changes the copy's view
            ' and not the view this loop is walking.
            recursive(dtView.Item(i).Item("projecttemplate_id"), tbl.Copy, lev)
            ' Opens the outline down to this level after each child's subtree has been written.
            Me.DgvMstProject.Tree.Show(lev)
        Next


        Return True
    End Function
    ''' <summary>
    ''' Resets the tree grid to just the header row and 41 columns, names them, and gives typed
    ''' columns their data type. A width of 0 hides a column. Only Name (450) and Duration (150) get
    ''' a non-zero width, so the preview shows just the tree of names and durations.
    ''' </summary>
    Private Sub format_DgvTree()
        With Me.DgvMstProject
            .Tree.Column = col_Name
            .Rows.Count = 1
            .Cols.Count = 41
            .Rows(0).Height = 30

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
            .Cols(col_project_foreign).Caption = "project_foreign"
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

            .Cols(col_project_isgroup).DataType = GetType(Boolean)
            .Cols(col_Approved).DataType = GetType(Boolean)
            .Cols(col_Start).DataType = GetType(Date)
            .Cols(col_Finish).DataType = GetType(Date)
            .Cols(col_Qty).DataType = GetType(Decimal)
            .Cols(col_Price).DataType = GetType(Decimal)
            .Cols(col_Progress).DataType = GetType(Decimal)
            .Cols(col_ProgressDate).DataType = GetType(Date)
            .Cols(col_Approved).DataType = GetType(Boolean)
            ' Qty, Price and Progress are formatted "#,##0.00", so 1234.5 is shown as 1,234.50.
            .Cols(col_Qty).Format = "#,##0.00"
            .Cols(col_Price).Format = "#,##0.00"
            .Cols(col_Progress).Format = "#,##0.00"
            .Cols(col_Name).ComboList = "|..."
            .Cols(col_Requirement).ComboList = "|..."
            .Cols(col_Progress).ComboList = "|..."

            .Cols(col_ID).Width = 0
            .Cols(col_Name).Width = 450
            .Cols(col_IDExt).Width = 0
            .Cols(col_Start).Width = 0
            .Cols(col_LeadTime).Width = 0
            .Cols(col_Progress).Width = 0
            .Cols(col_ProgressDate).Width = 0
            .Cols(col_Finish).Width = 0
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
            .Cols(col_project_foreign).Width = 0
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

            .Cols(col_ProgressDate).Width = 0

            .Cols(col_IdrRev1).Width = 0
            .Cols(col_ForeignRev1).Width = 0
            .Cols(col_RateRev1).Width = 0
            .Cols(col_IdrRev2).Width = 0
            .Cols(col_ForeignRev2).Width = 0
            .Cols(col_RateRev2).Width = 0
            .Cols(col_Approved).Width = 0
            .Cols(col_Requirement).Width = 0

            .Cols(col_ProgressDescription).Width = 0
            .Cols(col_Unit).Width = 0
            .Cols(col_Duration).Width = 150
            .Tree.Style = TreeStyleFlags.CompleteLeaf
            .Tree.LineStyle = Drawing2D.DashStyle.Solid
            .Tree.LineColor = Color.DarkGray
            .BackColor = Color.Silver
            ' Editing is turned off because the tree is only a preview of the selected template.
            .AllowEditing = False
        End With
    End Sub

    ''' <summary>
    ''' Clears every tick and then ticks only the clicked row, which makes the check column act as a
    ''' single choice. A click on the header row gives RowIndex -1 and leaves all rows unticked.
    ''' </summary>
    Private Sub Dgv_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgv.CellClick
        For i = 0 To Dgv.Rows.Count - 1
            Dgv.Rows(i).Cells("cPilih").Value = False
        Next
        If e.RowIndex <> -1 Then
            Dgv.Rows(e.RowIndex).Cells("cPilih").Value = True
        End If

    End Sub

    Private Sub Dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgv.CellContentClick
    End Sub
End Class
