' A dialog that lists unit records for the key in mitem, lets the user add and delete rows in an
' in-memory table, and sends the changes to a web service. The caller sets the item key and
' service URL through the dlgSet functions before the form loads. On Load, the grid columns are
' built, the service URL is applied and tbl_MstUnit is filled and bound. Save collects only the
' changed rows and sends them to wsDataset, then reloads. Close puts a keyed Collection into
' myRetObj for the caller.
Imports System.Data
Imports System.Data.OleDb
Imports System.Collections.ObjectModel
Imports ADM03MSTPKWT.clsUtil
Imports C1.C1Zip
Public Class dlgTrnuom
    Inherits dlgBase
    Private Const ConstEnableAccruedButton As Boolean = False 'Control disableing the Tools Accrued Button for Event Calculation, True=enable the button, False=disable the button
    Private mDSN As String

    Private myOwner As IWin32Window
    Private mChannel_id As String
    Private mURL As String
    ''' <summary>
    ''' Key passed to the select on load; it is also written into department_id of every newly added
    ''' row when saving.
    ''' </summary>
    Private mitem As String
    Private objError As New ErrorProvider
    Private SOURCE As String
    Private mFrmUi As uiBase
    ''' <summary>
    ''' Web service proxy used for saving; its Url is taken from mURL when the form loads.
    ''' </summary>
    Friend wsDataset As New wsHRMSdtl.wsHRMSdtl
    Private retObj As Object

    ''' <summary>
    ''' Single table bound to DgvMstUnit and shared by load, add, delete and save. Its column names
    ''' must match the DataPropertyName values set in FormatDgvMstUnit.
    ''' </summary>
    Private tbl_MstUnit As DataTable = CreateTblMstUnit()
    Private sURL As String

    ''' <summary>
    ''' Builds an empty four-column schema. Its defaults make a row added without values start with
    ''' "" and 0 instead of DBNull.
    ''' </summary>
    Public Shared Function CreateTblMstUom() As DataTable
        Dim tblMstUom As New DataTable
        tblMstUom.Columns.Clear()
        tblMstUom.Columns.Add(New DataColumn("iteminventory_id", GetType(String)))
        tblMstUom.Columns.Add(New DataColumn("iteminventoryunit_id", GetType(String)))
        tblMstUom.Columns.Add(New DataColumn("iteminventoryunit_iduser", GetType(String)))
        tblMstUom.Columns.Add(New DataColumn("conv_value", GetType(Decimal)))
        tblMstUom.Columns("iteminventory_id").DefaultValue = ""
        tblMstUom.Columns("iteminventoryunit_id").DefaultValue = ""
        tblMstUom.Columns("iteminventoryunit_iduser").DefaultValue = ""
        tblMstUom.Columns("conv_value").DefaultValue = 0
        Return tblMstUom
    End Function

    ''' <summary>
    ''' Builds the unit schema used by tbl_MstUnit. Every text column defaults to "" so a row added
    ''' with Rows.Add() has no DBNull text cells.
    ''' </summary>
    Public Shared Function CreateTblMstUnit() As DataTable
        Dim tblMstUnit As New DataTable
        tblMstUnit.Columns.Clear()
        tblMstUnit.Columns.Add(New DataColumn("unit_id", GetType(String)))
        tblMstUnit.Columns.Add(New DataColumn("company_id", GetType(String)))
        tblMstUnit.Columns.Add(New DataColumn("division_id", GetType(String)))
        tblMstUnit.Columns.Add(New DataColumn("department_id", GetType(String)))
        tblMstUnit.Columns.Add(New DataColumn("area_id", GetType(String)))
        tblMstUnit.Columns.Add(New DataColumn("unit_name", GetType(String)))
        tblMstUnit.Columns.Add(New DataColumn("unit_description", GetType(String)))
        tblMstUnit.Columns.Add(New DataColumn("unit_city", GetType(String)))
        tblMstUnit.Columns.Add(New DataColumn("unit_ext", GetType(String)))
        tblMstUnit.Columns.Add(New DataColumn("unit_createby", GetType(String)))
        tblMstUnit.Columns.Add(New DataColumn("unit_createdate", GetType(Date)))
        tblMstUnit.Columns.Add(New DataColumn("unit_modifyby", GetType(String)))
        tblMstUnit.Columns.Add(New DataColumn("unit_modifydate", GetType(Date)))
        tblMstUnit.Columns("unit_id").DefaultValue = ""
        tblMstUnit.Columns("company_id").DefaultValue = ""
        tblMstUnit.Columns("division_id").DefaultValue = ""
        tblMstUnit.Columns("department_id").DefaultValue = ""
        tblMstUnit.Columns("area_id").DefaultValue = ""
        tblMstUnit.Columns("unit_name").DefaultValue = ""
        tblMstUnit.Columns("unit_description").DefaultValue = ""
        tblMstUnit.Columns("unit_city").DefaultValue = ""
        tblMstUnit.Columns("unit_ext").DefaultValue = ""
        tblMstUnit.Columns("unit_createby").DefaultValue = ""
        ' Now() is evaluated once, when the table is created; the dialog refreshes these defaults
        ' before each row it adds.
        tblMstUnit.Columns("unit_createdate").DefaultValue = Now()
        tblMstUnit.Columns("unit_modifyby").DefaultValue = ""
        tblMstUnit.Columns("unit_modifydate").DefaultValue = Now()
        Return tblMstUnit
    End Function

    ''' <summary>
    ''' Rebuilds the grid's columns by hand, binding each one through its DataPropertyName. Display
    ''' order therefore need not follow the table's column order; here unit_name comes before
    ''' area_id.
    ''' </summary>
    Private Function FormatDgvMstUnit(ByRef objDgv As DataGridView) As Boolean

        Dim modifydate As DataGridViewTextBoxColumn

        'unit_modifydate
        modifydate = CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "unit_modifydate", "modify Date", "unit_modifydate", 100)


        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "unit_id", "Unit ID", "unit_id", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "company_id", "Company ID", "company_id", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "division_id", "Division ID", "division_id", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "department_id", "Department ID", "department_id", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "unit_name", "Unit Name", "unit_name", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "area_id", "Area ID", "area_id", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "unit_description", "Description", "unit_description", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "unit_city", "Location", "unit_city", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "unit_ext", "Telp/Ext", "unit_ext", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "unit_createby", "Create By", "unit_createby", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "unit_createdate", "Create Date", "unit_createdate", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "unit_modifyby", "Modify By", "unit_modifyby", 100), _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "unit_modifydate", "Modify Date", "unit_modifydate", 100))

        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


        ' Hidden columns stay in the grid, so their values remain bound and are saved even though
        ' the user cannot see them.
        objDgv.Columns("department_id").Visible = False
        objDgv.Columns("area_id").Visible = False
        objDgv.Columns("company_id").Visible = False
        objDgv.Columns("division_id").Visible = False
        objDgv.Columns("unit_createby").Visible = False
        objDgv.Columns("unit_createdate").Visible = False
        objDgv.Columns("unit_modifyby").Visible = False
        objDgv.Columns("unit_modifydate").Visible = False

        ' unit_id is read-only and greyed, because the grid offers no way to assign it; added rows
        ' keep the default "".
        objDgv.Columns("unit_id").ReadOnly = True
        objDgv.Columns("unit_id").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("unit_name").DefaultCellStyle.BackColor = Color.White
        objDgv.Columns("unit_description").DefaultCellStyle.BackColor = Color.White
        objDgv.Columns("unit_city").DefaultCellStyle.BackColor = Color.White
        objDgv.Columns("unit_ext").DefaultCellStyle.BackColor = Color.White
        objDgv.Columns("unit_createby").DefaultCellStyle.BackColor = Color.White
        objDgv.Columns("unit_createdate").DefaultCellStyle.BackColor = Color.White
        objDgv.Columns("unit_modifyby").DefaultCellStyle.BackColor = Color.White
        objDgv.Columns("unit_modifydate").DefaultCellStyle.BackColor = Color.White
        ' Nothing converts to False for a Boolean return, so this gives no success signal. The
        ' same holds for the dlgSet functions below.
        Return Nothing
    End Function

    ''' <summary>
    ''' Must be called before the form is shown, because the Load handler reads mitem straight away.
    ''' </summary>
    Public Function dlgSetDataitemid(ByVal iteminventory_id As String) As Boolean
        mitem = iteminventory_id
        Return Nothing
    End Function
    Public Function dlgSetChannelid(ByVal Channel_id As String) As Boolean
        mChannel_id = Channel_id
        Return Nothing
    End Function
    Public Function dlgSetURL(ByVal URL As String) As Boolean
        mURL = URL
        Return Nothing
    End Function


    Private Function dlgTrnUom_Load() As Boolean
        Dim msg As String = ""
        msg = ""
        ' Clearing first stops a reload, such as the one after a save, from appending duplicate
        ' rows.
        tbl_MstUnit.Clear()
        Try
            frmUI.DataFill(tbl_MstUnit, "gcMstUnit_Select", mitem)
            DgvMstUnit.DataSource = tbl_MstUnit

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' The columns are built before DataSource is assigned, so binding reuses them. Formatting
    ''' afterwards would clear the bound columns. The Url is set here so that it is in place before
    ''' any save.
    ''' </summary>
    Private Sub dlgTrnUom_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormatDgvMstUnit(DgvMstUnit)
        wsDataset.Url = mURL
        dlgTrnUom_Load()
    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dlgTrnUom_Load()
        DgvMstUnit.DataSource = tbl_MstUnit
    End Sub


    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click

        Try
            Dim mColl As New Collection

            Dim strTmp As String = ""

            ' If several rows are checked, the last one wins; if none is (the unit grid has no
            ' cPilih column), an empty string is still returned.
            For i As Integer = 0 To DgvMstUnit.Rows.Count - 1
                If DgvMstUnit.Columns.Contains("cPilih") AndAlso DgvMstUnit.Rows(i).Cells("cPilih").Value = True Then

                    strTmp = DgvMstUnit.Rows(i).Cells("iteminventoryunit_id").Value
                End If
            Next
            ' Stored under the key "iteminventoryunit_id" so the caller can read the value by name
            ' from myRetObj.
            mColl.Add(strTmp, "iteminventoryunit_id")
            retObj = mColl
            myRetObj = retObj
            Me.Close()

        Catch ex As Exception
            ' Rethrows the original exception with its stack trace intact, leaving it to the
            ' caller of the event.
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Sets or clears the error icon on one cell. An empty message clears it and returns False. Any
    ''' other text, for example "Name required", also shows an error box and returns True, so a
    ''' caller can test the result to stop processing.
    ''' </summary>
    Private Function dlgTrn_RowError(ByRef dgv As DataGridView, ByVal row_number As Integer, ByVal column_name As String, ByVal error_message As String) As Boolean
        Dim errCell As DataGridViewCell
        errCell = dgv.Rows(row_number).Cells(column_name)
        errCell.ErrorText = error_message
        If error_message = "" Then
            'Error message can be clear
            Return False
        Else 

            MessageBox.Show(error_message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return True
        End If
    End Function

    Private Sub DgvMstUnit_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstUnit.CellClick
    End Sub

    Private Function uiMstDepartment_OpenRowDetil(ByVal company_id As String, ByVal department_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        Dim dbDA As OleDbDataAdapter
        Dim dbDS As New DataSet
        Dim dbCmd As OleDbCommand
        tbl_MstUnit.Clear()
        Try

            tbl_MstUnit = dbDS.Tables("tbl_MstUnit")
            DgvMstUnit.DataSource = tbl_MstUnit

        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Closes without assigning myRetObj, unlike the close button.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Me.Close()
    End Sub

    Private Sub tbtnRowAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbtnRowAdd.Click
        ' The defaults are refreshed to the current time just before adding, so each new row gets
        ' the moment it was added rather than when the table was created.
        tbl_MstUnit.Columns("unit_createdate").DefaultValue = Now()
        tbl_MstUnit.Columns("unit_modifydate").DefaultValue = Now()
        ' Rows.Add() with no arguments builds the row entirely from column defaults, and the bound
        ' grid shows it at once.
        tbl_MstUnit.Rows.Add()
    End Sub

    Private Sub tbtnRowDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbtnRowDel.Click
        Try
            ' Indexing an empty selection throws, so the catch leaves the handler when no cell is
            ' selected.
            If DgvMstUnit.SelectedCells(0) Is Nothing Then
            End If
        Catch ex As Exception
            Exit Sub
        End Try

        If Not DgvMstUnit.CurrentRow Is Nothing Then
            ' The new-row placeholder has no committed record behind it, so there is nothing to
            ' delete.
            If Not DgvMstUnit.CurrentRow.IsNewRow Then
                ' Deleting the row's record: a loaded row becomes Deleted and is sent on save, while
                ' an unsaved added row simply disappears (Mono's Rows.Remove only drops a grid row).
                CType(DgvMstUnit.CurrentRow.DataBoundItem, DataRowView).Delete()
            End If
        End If
    End Sub

    Private Function uiMstUnit_Save() As Boolean
        Dim dbTrans As OleDbTransaction
        Dim myDBConn As New OleDbConnection(DSN)


        Dim idMstUnitheader As Object = New Object
        Dim i As Integer = 0
        Dim HeaderDataAda As DataTable
        Dim IsSave As Boolean
        Dim wsDS As New DataSet


        Me.Cursor = Cursors.WaitCursor

        ' Both calls push a cell that is still being edited into tbl_MstUnit. Without them,
        ' GetChanges would miss the last value typed.
        Me.DgvMstUnit.EndEdit()
        Me.BindingContext(tbl_MstUnit).EndCurrentEdit()

        Dim tblMstgantiunit As DataRowState
        Dim tbltmp As DataTable

        ' GetChanges returns a copy holding only Added, Modified and Deleted rows, or Nothing when
        ' none are pending. In that case nothing is sent. Example: three loaded rows, one added
        ' and one deleted, give a two-row table.
        Dim tblMstUnit As DataTable = tbl_MstUnit.GetChanges()

        If Not tbltmp Is Nothing Or Not tblMstUnit Is Nothing Then

            Try

                idMstUnitheader = mitem
                If Not tblMstUnit Is Nothing Then
                    For i = 0 To tblMstUnit.Rows.Count - 1
                        ' Only Added rows receive the key. Modified rows keep their loaded
                        ' department_id, and Deleted rows cannot be written to.
                        If tblMstUnit.Rows(i).RowState = DataRowState.Added Then
                            tblMstUnit.Rows(i)("department_id") = idMstUnitheader
                        End If
                    Next

                    ' The copy from GetChanges belongs to no DataSet, so it can be added here. It
                    ' is renamed tbl_MstUnit so it has that name inside the DataSet sent to the
                    ' service.
                    wsDS.Tables.Add(tblMstUnit)
                    wsDS.Tables(wsDS.Tables.Count - 1).TableName = "tbl_MstUnit"
                End If

                IsSave = wsDataset.uiMstDepartement_Save(wsDS, idMstUnitheader, "")
                ' A False result is turned into an exception so it reaches the same error message
                ' as any other failure.
                If Not IsSave Then
                    Throw New Exception("Cannot Save Data")
                Else

                    For i = 0 To tbl_MstUnit.Rows.Count - 1
                        If tbl_MstUnit.Rows(i).RowState = DataRowState.Added Then
                            tbl_MstUnit.Rows(i)("department_id") = idMstUnitheader
                        End If
                    Next

                    MessageBox.Show("Data Saved", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Reloading clears and refills the table from the source, which replaces the
                    ' local Added and Deleted row states.
                    dlgTrnUom_Load()
                End If

            Catch ex As Exception
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally

            End Try
        End If
        ' The catch handles every exception, so the cursor is restored on success, on failure and
        ' when there was nothing to save.
        Me.Cursor = Cursors.Arrow
    End Function

    Private Sub tbtnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbtnSave.Click
        uiMstUnit_Save()
    End Sub
 
End Class
