' Lets the user pick an inventory subgroup under a chosen type, subtype and group, and returns the
' pick to the caller. The caller first hands over the lookup tables and the starting type and
' subtype through InitData; Load then binds the three cascading combo boxes to a one-row table and
' fills them. Changing a parent combo filters the next combo's lookup view and resets it to "0".
' Load button queries subgroups into the grid, which indents and colours each row by depth. OK or
' a double-click copies the chosen subgroup and region into the one-row table, stores it in
' myRetObj under "ITEM_NEW" and closes the dialog.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.IO

Public Class dlgMstIteminventoryNew
    Inherits dlgBase

    '// ---------------------------------
    '// TABLES : HEADER
    '// ---------------------------------

#Region "--TABLES--"
    ''' <summary>
    ''' One-row table that holds the user's selection; Load adds its only row, and Accept writes to
    ''' Rows(0) and returns the table to the caller.
    ''' </summary>
    Friend tbl_IteminventoryNew As DataTable = dlgMstIteminventoryNew.CreateTblMstIteminventoryNew
    ''' <summary>
    ''' Grid source, refilled on each Load click; its iteminventorysubgroup_isgroup and
    ''' iteminventorysubgroup_path columns drive the row styling in CellFormatting.
    ''' </summary>
    Friend tbl_MstIteminventorysubgroup As DataTable = dlgMstIteminventoryNew.CreateTblMstIteminventorysubgroup
#End Region


    '// --------------------------------
    '// LOOKUP TABLES
    '// --------------------------------
#Region "--TABLES LOOKUP--"

    Private objFormError As New ErrorProvider
    ''' <summary>
    ''' These empty tables are replaced by the caller's tables in InitData, so the combos and the
    ''' region column show the caller's data and the cascade filters act on the caller's
    ''' DefaultViews.
    ''' </summary>
    Private tbl_MstIteminventorytype As New DataTable
    Private tbl_MstIteminventorysubtype As New DataTable
    Private tbl_MstIteminventorygroup As New DataTable
    Private tbl_MstRegion As New DataTable

#End Region

    ''' <summary>
    ''' Used as the caption of the validation message box.
    ''' </summary>
    Const mUiName As String = "dlgMstIteminventoryNew"

    ''' <summary>
    ''' Shared fonts reused by CellFormatting for every cell, so no new Font is made each time a
    ''' cell is painted.
    ''' </summary>
    Private Shared ReadOnly mFontNormal As New Font("Microsoft Sans Serif", 8)
    Private Shared ReadOnly mFontBold As New Font("Microsoft Sans Serif", 8, FontStyle.Bold)

    ''' <summary>
    ''' Set from frmUI on Load and passed to DataFill with every query.
    ''' </summary>
    Public _CHANNEL As String
    ''' <summary>
    ''' Starting type and subtype from InitData, pushed into the combos at the end of Load.
    ''' </summary>
    Public _ITEMINVENTORYTYPE As String
    Public _ITEMINVENTORYSUBTYPE As String

    ''' <summary>
    ''' Defines the selection row's columns; "0" is the value that means "not chosen", the same
    ''' value FormError rejects and the cascade handlers reset to.
    ''' </summary>
    Public Shared Function CreateTblMstIteminventoryNew() As DataTable
        Dim objTbl As New DataTable
        With objTbl
            .Columns.Clear()
            .Columns.Add(New DataColumn("channel_id", GetType(String)))
            .Columns.Add(New DataColumn("iteminventorytype_id", GetType(String)))
            .Columns.Add(New DataColumn("iteminventorysubtype_id", GetType(String)))
            .Columns.Add(New DataColumn("iteminventorygroup_id", GetType(String)))
            .Columns.Add(New DataColumn("iteminventorysubgroup_id", GetType(String)))
            .Columns.Add(New DataColumn("region_id", GetType(String)))

            .Columns("channel_id").DefaultValue = ""
            .Columns("iteminventorytype_id").DefaultValue = "0"
            .Columns("iteminventorysubtype_id").DefaultValue = "0"
            .Columns("iteminventorygroup_id").DefaultValue = "0"
            .Columns("region_id").DefaultValue = "0"
        End With

        Return objTbl
    End Function


    ''' <summary>
    ''' Defines the subgroup grid's columns; DataFill fills rows into this shape.
    ''' </summary>
    Public Shared Function CreateTblMstIteminventorysubgroup() As DataTable
        Dim objTbl As New DataTable
        With objTbl
            .Columns.Clear()
            .Columns.Add(New DataColumn("region_id", GetType(String)))
            .Columns.Add(New DataColumn("iteminventorytype_id", GetType(String)))
            .Columns.Add(New DataColumn("iteminventorysubtype_id", GetType(String)))
            .Columns.Add(New DataColumn("iteminventorygroup_id", GetType(String)))
            .Columns.Add(New DataColumn("iteminventorysubgroup_id", GetType(String)))
            .Columns.Add(New DataColumn("iteminventorysubgroup_line", GetType(Int64)))
            .Columns.Add(New DataColumn("iteminventorysubgroup_name", GetType(String)))
            .Columns.Add(New DataColumn("iteminventorysubgroup_isgroup", GetType(String)))
            .Columns.Add(New DataColumn("iteminventorysubgroup_path", GetType(String)))
            .Columns.Add(New DataColumn("iteminventorysubgroup_descr", GetType(String)))
            .Columns.Add(New DataColumn("iteminventorysubgroup_isdisabled", GetType(Boolean)))
            .Columns.Add(New DataColumn("iteminventorysubgroup_createby", GetType(String)))
            .Columns.Add(New DataColumn("iteminventorysubgroup_createdate", GetType(Date)))
            .Columns.Add(New DataColumn("iteminventorysubgroup_modifyby", GetType(String)))
            .Columns.Add(New DataColumn("iteminventorysubgroup_modifydate", GetType(Date)))
            .Columns.Add(New DataColumn("budgetacc_id", GetType(String)))
            .Columns.Add(New DataColumn("acc_id_buy", GetType(String)))
            .Columns.Add(New DataColumn("acc_id_sale", GetType(String)))
            .Columns.Add(New DataColumn("acc_id_saledisc", GetType(String)))

            .Columns.Add(New DataColumn("rowid", GetType(String)))

            .Columns("region_id").DefaultValue = "0"
            .Columns("iteminventorytype_id").DefaultValue = "0"
            .Columns("iteminventorysubtype_id").DefaultValue = "0"
            .Columns("iteminventorygroup_id").DefaultValue = ""
            .Columns("iteminventorysubgroup_id").DefaultValue = ""
            .Columns("iteminventorysubgroup_line").DefaultValue = 0
            .Columns("iteminventorysubgroup_name").DefaultValue = ""
            ' This column holds strings, so the default 0 is stored as "0"; CellFormatting later
            ' compares the value with 0 and reads it as Boolean.
            .Columns("iteminventorysubgroup_isgroup").DefaultValue = 0
            .Columns("iteminventorysubgroup_path").DefaultValue = ""
            .Columns("iteminventorysubgroup_descr").DefaultValue = ""
            .Columns("iteminventorysubgroup_isdisabled").DefaultValue = 0
            .Columns("iteminventorysubgroup_createby").DefaultValue = ""
            ' Now is read once, when the table is built, so every new row gets that same timestamp
            ' and not its own creation time.
            .Columns("iteminventorysubgroup_createdate").DefaultValue = Now
            .Columns("iteminventorysubgroup_modifyby").DefaultValue = ""
            .Columns("iteminventorysubgroup_modifydate").DefaultValue = Now
            .Columns("budgetacc_id").DefaultValue = "0"
            .Columns("acc_id_buy").DefaultValue = "0"
            .Columns("acc_id_sale").DefaultValue = "0"
            .Columns("acc_id_saledisc").DefaultValue = "0"

            .Columns("rowid").DefaultValue = ""
        End With

        Return objTbl
    End Function

#Region "Class Function"

    ''' <summary>
    ''' Builds the grid's columns by hand, then makes it read-only with one full-row selection, so
    ''' the current row always names a single subgroup for Accept.
    ''' </summary>
    Private Function FormatDgvMstIteminventorysubgroup(ByRef objDgv As DataGridView) As Boolean
        With objDgv
            .Columns.Clear()
            .Columns.AddRange(New DataGridViewColumn() _
            {CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "iteminventorytype_id", "Type", "iteminventorytype_id", 35) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "iteminventorysubtype_id", "SubType", "iteminventorysubtype_id", 60) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "iteminventorygroup_id", "Group", "iteminventorygroup_id", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "iteminventorysubgroup_id", "SubGroup ID", "iteminventorysubgroup_id", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "iteminventorysubgroup_name", "SubGroup Name", "iteminventorysubgroup_name", 100) _
            , CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "iteminventorysubgroup_isgroup", "Grouped", "iteminventorysubgroup_isgroup", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "iteminventorysubgroup_path", "Path", "iteminventorysubgroup_path", 100) _
            , CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "region_id", "Region", "region_id", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "iteminventorysubgroup_descr", "Descr", "iteminventorysubgroup_descr", 300) _
            , CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "iteminventorysubgroup_isdisabled", "Dis", "iteminventorysubgroup_isdisabled", 30) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "iteminventorysubgroup_createby", "iteminventorysubgroup_createby", "iteminventorysubgroup_createby", 100) _
            , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "iteminventorysubgroup_createdate", "iteminventorysubgroup_createdate", "iteminventorysubgroup_createdate", 100) _
            , CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "budgetacc_id", "BudgetAcc", "budgetacc_id", 100) _
            , CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "acc_id_buy", "CostAcc", "acc_id_buy", 100) _
            , CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "acc_id_sale", "SalesAcc", "acc_id_sale", 100) _
            , CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "acc_id_saledisc", "SalesDiscAcc", "acc_id_saledisc", 100)})


            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AutoGenerateColumns = False
            .MultiSelect = False
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect

            ' Hidden columns stay in the grid because CellFormatting reads
            ' iteminventorysubgroup_isgroup and iteminventorysubgroup_path from its cells to work
            ' out font, indent and colour.
            .Columns("iteminventorytype_id").Visible = False
            .Columns("iteminventorysubtype_id").Visible = False
            .Columns("iteminventorygroup_id").Visible = False
            .Columns("iteminventorysubgroup_isgroup").Visible = False
            .Columns("iteminventorysubgroup_path").Visible = False

        End With
    End Function

    ''' <summary>
    ''' Called from Load after the combos are linked; the grid columns must exist before Load binds
    ''' the region combo column.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean

        '// Grid
        '//---------------------------
        FormatDgvMstIteminventorysubgroup(DgvMstIteminventorysubgroup)



    End Function

    ''' <summary>
    ''' Must run before the form loads, because Load links the combos to these tables and selects
    ''' Type and SubType. The tables are shared by reference, so the row filters set here also
    ''' change the caller's DefaultViews.
    ''' </summary>
    Public Sub InitData(ByRef channel_id As String, _
                        ByVal Type As String, _
                        ByVal SubType As String, _
                        ByRef tblMstIteminventorytype As DataTable, _
                        ByRef tblMstIteminventorysubtype As DataTable, _
                        ByRef tblMstIteminventorygroup As DataTable, _
                        ByRef tblMstRegion As DataTable)

        _ITEMINVENTORYTYPE = Type
        _ITEMINVENTORYSUBTYPE = SubType

        tbl_MstIteminventorytype = tblMstIteminventorytype
        tbl_MstIteminventorysubtype = tblMstIteminventorysubtype
        tbl_MstIteminventorygroup = tblMstIteminventorygroup
        tbl_MstRegion = tblMstRegion

    End Sub

    ''' <summary>
    ''' Returns True without querying when validation fails. Otherwise each chosen id becomes an
    ''' equality filter, single quotes are doubled, and the filters are joined with AND. Type "A"
    ''' and subtype "B" give "iteminventorytype_id='A' AND iteminventorysubtype_id='B'", with the
    ''' group filter appended the same way.
    ''' </summary>
    Private Function dlgMstIteminventoryNew_Retrieve() As Boolean

        ' All three combos must be set before any query runs; FormError marks the first empty one.
        If dlgMstIteminventoryNew_FormError() Then
            Return True
        End If

        Dim ls_where As String = ""
        dlgMstIteminventoryNew_Retrieve = False
        Dim ls_sql As String = ""
        Dim whereClause As String = ""

        If obj_Iteminventorytype_id.SelectedValue <> "0" Then
            If whereClause <> "" Then
                whereClause = whereClause & " AND " & String.Format("iteminventorytype_id='{0}'", Replace(CStr(obj_Iteminventorytype_id.SelectedValue), "'", "''"))
            Else
                whereClause = String.Format("iteminventorytype_id='{0}'", Replace(CStr(obj_Iteminventorytype_id.SelectedValue), "'", "''"))
            End If
        End If

        If obj_Iteminventorysubtype_id.SelectedValue <> "0" Then
            If whereClause <> "" Then
                whereClause = whereClause & " AND " & String.Format("iteminventorysubtype_id='{0}'", Replace(CStr(obj_Iteminventorysubtype_id.SelectedValue), "'", "''"))
            Else
                whereClause = String.Format("iteminventorysubtype_id='{0}'", Replace(CStr(obj_Iteminventorysubtype_id.SelectedValue), "'", "''"))
            End If
        End If

        If obj_Iteminventorygroup_id.SelectedValue <> "0" Then
            If whereClause <> "" Then
                whereClause = whereClause & " AND " & String.Format("iteminventorygroup_id='{0}'", Replace(CStr(obj_Iteminventorygroup_id.SelectedValue), "'", "''"))
            Else
                whereClause = String.Format("iteminventorygroup_id='{0}'", Replace(CStr(obj_Iteminventorygroup_id.SelectedValue), "'", "''"))
            End If
        End If


        ls_where = whereClause
        ' Clearing first stops rows from an earlier Load from piling up with the new ones.
        tbl_MstIteminventorysubgroup.Clear()
        Try
            ' Passes the built condition, and the channel from Load, to the stored procedure; any
            ' failure is shown in a message box and the grid keeps its old source.
            DataFill(tbl_MstIteminventorysubgroup, "adm03_MstIteminventorysubgroup_Select", ls_where, _CHANNEL)
            DgvMstIteminventorysubgroup.DataSource = tbl_MstIteminventorysubgroup
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Shared by the OK button and a grid double-click. An empty grid leaves the dialog open with
    ''' nothing returned.
    ''' </summary>
    Private Function dlgMstIteminventoryNew_Accept() As Boolean
        Dim retObj As New Collection

        If DgvMstIteminventorysubgroup.Rows.Count = 0 Then
            Exit Function
        End If


        ' CurrentRow is the single full-row selection allowed by the grid settings.
        Dim idx As Integer = DgvMstIteminventorysubgroup.CurrentRow.Index()

        ' Rows(0) exists because Load always adds exactly one row; DBNull cells become "".
        tbl_IteminventoryNew.Rows(0)("iteminventorysubgroup_id") = clsUtil.IsDbNull(DgvMstIteminventorysubgroup.Rows(idx).Cells("iteminventorysubgroup_id").Value, "")
        tbl_IteminventoryNew.Rows(0)("region_id") = clsUtil.IsDbNull(DgvMstIteminventorysubgroup.Rows(idx).Cells("region_id").Value, "")

        ' Commits any pending combo edit through the binding, so the row holds the current type,
        ' subtype and group before AcceptChanges.
        Me.BindingContext(tbl_IteminventoryNew).EndCurrentEdit()

        tbl_IteminventoryNew.AcceptChanges()

        ' The caller finds the result under the key "ITEM_NEW".
        retObj.Add(tbl_IteminventoryNew, "ITEM_NEW")

        myRetObj = retObj

        Me.Close()


    End Function

    ''' <summary>
    ''' Checks type, then subtype, then group, and stops at the first still at "0". That combo gets
    ''' an error icon, earlier ones are cleared, and later ones keep their old marks. Returns True
    ''' when a check fails, after showing the message.
    ''' </summary>
    Private Function dlgMstIteminventoryNew_FormError() As Boolean

        Dim ls_msg As String

        Try

            If obj_Iteminventorytype_id.SelectedValue = "0" Then
                ls_msg = "Type Belum dipilih"
                objFormError.SetError(obj_Iteminventorytype_id, ls_msg)
                ' Throwing jumps straight to the Catch, which shows the message and skips the
                ' checks that follow.
                Throw New Exception(ls_msg)
            Else
                objFormError.SetError(obj_Iteminventorytype_id, "")
            End If

            If obj_Iteminventorysubtype_id.SelectedValue = "0" Then
                ls_msg = "SubType Belum dipilih"
                objFormError.SetError(obj_Iteminventorysubtype_id, ls_msg)
                Throw New Exception(ls_msg)
            Else
                objFormError.SetError(obj_Iteminventorysubtype_id, "")
            End If

            If obj_Iteminventorygroup_id.SelectedValue = "0" Then
                ls_msg = "Group Belum dipilih"
                objFormError.SetError(obj_Iteminventorygroup_id, ls_msg)
                Throw New Exception(ls_msg)
            Else
                objFormError.SetError(obj_Iteminventorygroup_id, "")
            End If

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, mUiName, Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End Try

        Return False

    End Function

#End Region

    ''' <summary>
    ''' Order matters here: the data row must exist before the bindings, and the combos need their
    ''' lookup sources before their values are set.
    ''' </summary>
    Private Sub dlgMstIteminventoryNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        _CHANNEL = frmUI._CHANNEL

        ' Clear followed by AddNew leaves exactly one row, which is the row Accept writes to.
        tbl_IteminventoryNew.Clear()

        With tbl_IteminventoryNew
            Me.BindingContext(tbl_IteminventoryNew).EndCurrentEdit()
            Me.BindingContext(tbl_IteminventoryNew).AddNew()
            Me.BindingContext(tbl_IteminventoryNew).EndCurrentEdit()
        End With

        ' Each combo's SelectedValue is two-way bound to a column of the single row, so a choice
        ' in the UI lands in the table returned by Accept.
        obj_Channel_id.DataBindings.Add(New Binding("Text", tbl_IteminventoryNew, "channel_id"))
        obj_Iteminventorytype_id.DataBindings.Add(New Binding("SelectedValue", tbl_IteminventoryNew, "iteminventorytype_id"))
        obj_Iteminventorysubtype_id.DataBindings.Add(New Binding("SelectedValue", tbl_IteminventoryNew, "iteminventorysubtype_id"))
        obj_Iteminventorygroup_id.DataBindings.Add(New Binding("SelectedValue", tbl_IteminventoryNew, "iteminventorygroup_id"))

        ComboLink(obj_Iteminventorytype_id, "iteminventorytype_id", "iteminventorytype_name", tbl_MstIteminventorytype, False)
        ComboLink(obj_Iteminventorysubtype_id, "iteminventorysubtype_id", "iteminventorysubtype_name", tbl_MstIteminventorysubtype, False)
        ComboLink(obj_Iteminventorygroup_id, "iteminventorygroup_id", "iteminventorygroup_name", tbl_MstIteminventorygroup, False)

        InitLayoutUI()

        obj_Channel_id.Text = _CHANNEL
        ' Type is set before subtype on purpose: the type change handler filters the subtypes and
        ' resets subtype to "0", so setting subtype first would lose it. Setting subtype then
        ' filters groups and resets group in turn.
        obj_Iteminventorytype_id.SelectedValue = _ITEMINVENTORYTYPE
        obj_Iteminventorysubtype_id.SelectedValue = _ITEMINVENTORYSUBTYPE

        ' Gives the region combo column its lookup list so region ids show as names; it runs after
        ' InitLayoutUI has created the column.
        CreateDataGridViewComboBinding(DgvMstIteminventorysubgroup, "region_id", "region_id", "region_name", tbl_MstRegion)

    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        dlgMstIteminventoryNew_Retrieve()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        dlgMstIteminventoryNew_Accept()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Double-clicking a data row accepts it at once, the same as pressing OK.
    ''' </summary>
    Private Sub DgvMstIteminventorysubtype_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstIteminventorysubgroup.CellDoubleClick

        ' Header cells report index -1; clicks on them are ignored.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Exit Sub
        End If

        If Not DgvMstIteminventorysubgroup.CurrentRow Is Nothing Then
            dlgMstIteminventoryNew_Accept()
        End If

    End Sub

    ''' <summary>
    ''' Runs only for the subgroup id column, but it sets styles for the whole row: bold for group
    ''' rows, a left indent by depth, a back colour by group and depth, and grey text for disabled
    ''' rows.
    ''' </summary>
    Private Sub DgvMstIteminventorysubgroup_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DgvMstIteminventorysubgroup.CellFormatting

        Dim objDgv As DataGridView = CType(sender, DataGridView)
        Dim irow As Integer = e.RowIndex
        Dim iCol As Integer = e.ColumnIndex
        Dim sColumnName As String = objDgv.Columns(iCol).Name
        Dim ofont As Font = mFontNormal
        Dim boolIsGroup As Boolean = objDgv.Item("iteminventorysubgroup_isgroup", irow).Value

        If boolIsGroup Then
            ofont = mFontBold
        End If

        If (sColumnName = "iteminventorysubgroup_id") Then
            Dim objCell As DataGridViewCell = objDgv.Item("iteminventorysubgroup_id", irow)

            ' A missing path counts as "0", one character long, so such a row gets depth 0 or 1.
            Dim strPath As String = clsUtil.IsDbNull(objDgv.Item("iteminventorysubgroup_path", irow).Value, "0")
            Dim strId As String = objDgv.Item("iteminventorysubgroup_id", irow).Value
            ' Depth is the path length over the id length. Id "01" with path "0102" gives 4/2 = 2.
            ' Math.Round rounds halves to even, so 5/2 = 2.5 becomes 2.
            Dim lLength As Integer = Math.Round(strPath.Length / strId.Length)
            Dim lLeftMargin As Integer
            lLeftMargin = lLength
            ' The indent is 2 pixels plus 15 for each level beyond the first. Depth 2 gives 2 + 15
            ' = 17; depths 0 and 1 both give 2.
            Dim lrow As Integer = 2 + (IIf(lLeftMargin > 0, lLeftMargin - 1, lLeftMargin) * 15)

            objCell.Style.Font = ofont
            objCell.Style.Padding = New Padding(lrow, 2, 2, 2)


            Dim oRow As DataGridViewRow = objDgv.Rows(irow)
            ' Rows that are not groups get one flat colour. Group rows get a darker shade the
            ' nearer they sit to the top: depth 1 DarkKhaki, depth 2 Khaki, deeper PaleGoldenrod.
            If objDgv.Item("iteminventorysubgroup_isgroup", irow).Value = 0 Then
                oRow.DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            Else
                Select Case lLeftMargin
                Case 1
                    oRow.DefaultCellStyle.BackColor = Color.DarkKhaki
                Case 2
                    oRow.DefaultCellStyle.BackColor = Color.Khaki
                Case Else
                    oRow.DefaultCellStyle.BackColor = Color.PaleGoldenrod
                End Select
            End If

            ' Disabled subgroups are shown with light grey text but can still be picked.
            If objDgv.Item("iteminventorysubgroup_isdisabled", irow).Value = 0 Then
                oRow.DefaultCellStyle.ForeColor = Color.Black
            Else
                oRow.DefaultCellStyle.ForeColor = Color.LightGray
            End If

        End If


        If (sColumnName = "iteminventorysubgroup_id") Then

            Dim objCell As DataGridViewCell = objDgv.Item("iteminventorysubgroup_id", irow)
            objCell.Style.Font = ofont

        End If

    End Sub

    ''' <summary>
    ''' Handling the event with no code stops the grid from showing its default error dialog. That
    ''' dialog would appear when a cell value cannot be shown, such as a region id missing from the
    ''' region list.
    ''' </summary>
    Private Sub DgvMstIteminventorysubgroup_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvMstIteminventorysubgroup.DataError

    End Sub

    ''' <summary>
    ''' Cascade from type to subtype: the subtype view keeps its "0" row plus rows of the chosen
    ''' type, or every row when no type is chosen.
    ''' </summary>
    Private Sub obj_Iteminventorytype_id_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Iteminventorytype_id.SelectedIndexChanged
        Dim ocbo As ComboBox = CType(sender, ComboBox)

        Try

            If Not ocbo.SelectedValue Is Nothing Then
                Dim selValue As String = ocbo.SelectedValue.ToString
                ' While a combo is being bound, SelectedValue can be the DataRowView itself, whose
                ' text is its type name; that transient value is skipped.
                If selValue <> "System.Data.DataRowView" Then
                    If selValue = "0" Or selValue = "" Then
                        tbl_MstIteminventorysubtype.DefaultView.RowFilter = ""
                    Else
                        tbl_MstIteminventorysubtype.DefaultView.RowFilter = String.Format("iteminventorysubtype_id='0' or iteminventorytype_id='{0}'", selValue)
                    End If
                    ' Resetting subtype to "0" drops a subtype from a different type. The change
                    ' also fires the subtype handler, which resets the group in the same way.
                    obj_Iteminventorysubtype_id.SelectedValue = "0"
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Cascade from subtype to group, working the same way as the type handler.
    ''' </summary>
    Private Sub obj_Iteminventorysubtype_id_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Iteminventorysubtype_id.SelectedIndexChanged
        Dim ocbo As ComboBox = CType(sender, ComboBox)

        Try
            If Not ocbo.SelectedValue Is Nothing Then
                Dim selValue As String = ocbo.SelectedValue.ToString()
                If selValue <> "System.Data.DataRowView" Then
                    If selValue = "0" Or selValue = "" Then
                        tbl_MstIteminventorygroup.DefaultView.RowFilter = ""
                    Else
                        ' The '0' row stays in the filter so the reset to "0" below still finds an
                        ' item to select.
                        tbl_MstIteminventorygroup.DefaultView.RowFilter = String.Format("iteminventorygroup_id='0' or iteminventorysubtype_id='{0}'", selValue)
                    End If
                    ' Any exception in the filter or reset is swallowed; the combos keep whatever
                    ' state they reached.
                    obj_Iteminventorygroup_id.SelectedValue = "0"
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
