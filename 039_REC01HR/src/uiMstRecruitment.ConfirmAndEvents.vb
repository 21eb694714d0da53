' Provides the recruitment form's save-on-leave prompt, header validation, form startup, tab and
' toolbar switching, cascading lookup dropdowns, and photo handling. Before leaving a record,
' uiMstRecruitment_ConfirmSaveBeforeMove pushes pending edits into the header table and five
' detail tables, then asks the user whether to save. On Yes, it writes the header and then each
' changed detail table inside one OleDb transaction. FormBeforeSave and FormAfterSave are raised
' around that save, and the FormAfterSave handler here uploads a newly chosen photo once the save
' has succeeded. The Load handler fills the lookup tables and sets the toolbar for the list tab.
' Switching to the second tab opens the current grid row, or starts a new record when no row is
' current.
#Region " Imports " 

Imports System
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic

#End Region

Partial Public Class uiMstRecruitment
    Inherits REC01HR.uiBase

#Region "Standard Template for transaction with only one table"

#Region " Adjustable "

    ''' <summary>
    ''' Returns True when the caller may move on: saving is switched off, nothing changed, the user
    ''' chose No, or the save committed. Returns False when the user cancels or the save fails. A
    ''' False result lets the caller keep the user on the record.
    ''' </summary>
    Private Function uiMstRecruitment_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean

        '----- Fungsi ini dipanggil dalam kondisi ada perubahan dan user akan meninggalkan data (pindah ke baris lain, pindah tab ,
        '      tutup form dengan mengklik silang di kanan atas, tutup aplikasi). User akan ditanya apakah data akan disimpan atau tidak.
        '      True jika user menjawab YES dan proses simpan berhasil atau jika user menjawab NO
        '      False jika user menjawab YES dan proses simpan gagal atau jika user menjawab CANCEL

        If Not bolConfirmSaveBeforeMove Then
            ' When the bolConfirmSaveBeforeMove flag is off, the user is never prompted and
            ' unsaved edits are left as they are.
            Return True
        End If

        Dim Conn As New OleDbConnection(DSN)
        Dim Trans As OleDbTransaction
        Dim row As Integer = 0
        Dim rowState As DataRowState

        Dim masterStatus As Boolean
        Dim masterID As New Object
        Dim result As Boolean = True
        Dim isInputValid As Boolean = False
        Dim FormSaveState As FormSaveResult

        ' Ending the current edit on every binding pushes values still held in bound controls into
        ' their DataTables. The size and GetChanges checks below would miss those values
        ' otherwise.
        Me.BindingContext(tbl_MstRecruitment_Temp).EndCurrentEdit()
        Me.BindingContext(tbl_MstRecruitmenteducation).EndCurrentEdit()
        Me.BindingContext(tbl_MstRecruitmenttrainingexp).EndCurrentEdit()
        Me.BindingContext(tbl_MstRecruitmentfamily).EndCurrentEdit()
        Me.BindingContext(tbl_MstRecruitmentworkexp).EndCurrentEdit()
        Me.BindingContext(tbl_MstRecruitmentrelation).EndCurrentEdit()


        ' When every table's size still matches its stored size and no row is modified, nothing
        ' counts as changed and the user is not asked at all.
        If clsUtil.GetDataTableSize(tbl_MstRecruitment_Temp) = tbl_MstRecruitment_Temp_Size And tbl_MstRecruitment_Temp.GetChanges(DataRowState.Modified) Is Nothing And _
            clsUtil.GetDataTableSize(tbl_MstRecruitmenteducation) = tbl_MstRecruitmenteducation_Size And tbl_MstRecruitmenteducation.GetChanges(DataRowState.Modified) Is Nothing And _
            clsUtil.GetDataTableSize(tbl_MstRecruitmenttrainingexp) = tbl_MstRecruitmenttrainingexp_Size And tbl_MstRecruitmenttrainingexp.GetChanges(DataRowState.Modified) Is Nothing And _
            clsUtil.GetDataTableSize(tbl_MstRecruitmentfamily) = tbl_MstRecruitmentfamily_Size And tbl_MstRecruitmentfamily.GetChanges(DataRowState.Modified) Is Nothing And _
            clsUtil.GetDataTableSize(tbl_MstRecruitmentworkexp) = tbl_MstRecruitmentworkexp_Size And tbl_MstRecruitmentworkexp.GetChanges(DataRowState.Modified) Is Nothing And _
            clsUtil.GetDataTableSize(tbl_MstRecruitmentrelation) = tbl_MstRecruitmentrelation_Size And tbl_MstRecruitmentrelation.GetChanges(DataRowState.Modified) Is Nothing Then

            isInputValid = False

            Return True

        End If

        ' isInputValid is set True here, so the following block runs whenever the early return
        ' above was not taken.
        isInputValid = True


        '----- Cek tabel detil untuk melihat apakah user mengubah data pada row baru
        '      Yaitu mengisi data pada row detil yang belum tersimpan pada record header
        If Me.DgvMstRecruitment.CurrentCell IsNot Nothing Or isInputValid Then

            ' Each grid's EndEdit runs before its binding's EndCurrentEdit, so a cell still in
            ' edit mode is committed to its row before GetChanges takes the snapshot of changed
            ' rows.
            Me.BindingContext(tbl_MstRecruitment_Temp).EndCurrentEdit()
            Dim Changes_tbl_MstRecruitment_Temp As DataTable = tbl_MstRecruitment_Temp.GetChanges


            DgvMstRecruitmenteducation.EndEdit()
            Me.BindingContext(tbl_MstRecruitmenteducation).EndCurrentEdit()
            Dim Changes_tbl_MstRecruitmenteducation As DataTable = tbl_MstRecruitmenteducation.GetChanges

            DgvMstRecruitmenttrainingexp.EndEdit()
            Me.BindingContext(tbl_MstRecruitmenttrainingexp).EndCurrentEdit()
            Dim Changes_tbl_MstRecruitmenttrainingexp As DataTable = tbl_MstRecruitmenttrainingexp.GetChanges

            DgvMstRecruitmentfamily.EndEdit()
            Me.BindingContext(tbl_MstRecruitmentfamily).EndCurrentEdit()
            Dim Changes_tbl_MstRecruitmentfamily As DataTable = tbl_MstRecruitmentfamily.GetChanges

            DgvMstRecruitmentworkexp.EndEdit()
            Me.BindingContext(tbl_MstRecruitmentworkexp).EndCurrentEdit()
            Dim Changes_tbl_MstRecruitmentworkexp As DataTable = tbl_MstRecruitmentworkexp.GetChanges

            DgvMstRecruitmentrelation.EndEdit()
            Me.BindingContext(tbl_MstRecruitmentrelation).EndCurrentEdit()
            Dim Changes_tbl_MstRecruitmentrelation As DataTable = tbl_MstRecruitmentrelation.GetChanges


            ' The user is prompted if any of the six tables reports changes. If every snapshot is
            ' Nothing, the result is True with no prompt.
            If Not Changes_tbl_MstRecruitment_Temp Is Nothing Or _
                Not Changes_tbl_MstRecruitmenteducation Is Nothing Or _
                Not Changes_tbl_MstRecruitmenttrainingexp Is Nothing Or _
                Not Changes_tbl_MstRecruitmentfamily Is Nothing Or _
                Not Changes_tbl_MstRecruitmentworkexp Is Nothing Or _
                Not Changes_tbl_MstRecruitmentrelation Is Nothing Then


                ' A YesNoCancel box closed with its window close button returns Cancel, so that
                ' path also keeps the user on the record.
                Select Case MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                    Case System.Windows.Forms.DialogResult.Yes

                        '----- Raise BeforeSave Event
                        RaiseEvent FormBeforeSave(masterID)

                        '----- User mengklik Yes, simpan data
                        Conn.Open()
                        Trans = Conn.BeginTransaction()

                        Try

                            ' The header row's state is read before AcceptChanges resets it to
                            ' Unchanged, so every detail save below receives the header's original
                            ' state (for example Added for a new record). An empty header table
                            ' throws here, which is caught below and rolls the transaction back.
                            rowState = tbl_MstRecruitment_Temp.Rows(0).RowState

                            ' The id is taken from the first header row. The detail loops below
                            ' stamp it onto each of their Added rows.
                            masterID = tbl_MstRecruitment_Temp.Rows(0).Item("Recruitment_id")

                            If Not Changes_tbl_MstRecruitment_Temp Is Nothing Then

                                masterStatus = uiMstRecruitment_SaveMaster(Conn, Trans, masterID, Changes_tbl_MstRecruitment_Temp, rowState)

                                If Not (masterStatus) Then

                                    Throw New Exception("Cannot Save Master Data")

                                End If

                                ' AcceptChanges runs only after SaveMaster has returned True.
                                ' Otherwise the Throw above skips it and the rows keep their
                                ' changed state.
                                tbl_MstRecruitment_Temp.AcceptChanges()

                            End If

                            If Not Changes_tbl_MstRecruitmenteducation Is Nothing Then
                                ' Example: if masterID is 42, every education row in state Added
                                ' gets Recruitment_id 42. Rows that were already saved keep their
                                ' existing id.
                                For row = 0 To tbl_MstRecruitmenteducation.Rows.Count - 1
                                    If tbl_MstRecruitmenteducation.Rows(row).RowState = DataRowState.Added Then
                                        tbl_MstRecruitmenteducation.Rows(row).Item("Recruitment_id") = masterID
                                    End If
                                Next

                                ' A False return from any detail save is turned into an exception,
                                ' so one Catch handles every failure and rolls back the whole
                                ' transaction.
                                masterStatus = uiMstRecruitment_SaveDetil(Conn, Trans, masterID, Changes_tbl_MstRecruitmenteducation, rowState)

                                If Not (masterStatus) Then

                                    Throw New Exception("Cannot Save Detil Data")

                                End If

                                tbl_MstRecruitmenteducation.AcceptChanges()

                            End If

                            ' Training experience follows the same steps as education: stamp Added
                            ' rows, save in the shared transaction, then accept changes.
                            If Not Changes_tbl_MstRecruitmenttrainingexp Is Nothing Then
                                For row = 0 To tbl_MstRecruitmenttrainingexp.Rows.Count - 1
                                    If tbl_MstRecruitmenttrainingexp.Rows(row).RowState = DataRowState.Added Then
                                        tbl_MstRecruitmenttrainingexp.Rows(row).Item("Recruitment_id") = masterID
                                    End If
                                Next

                                masterStatus = uiMstRecruitment_SaveTrainingExp(Conn, Trans, masterID, Changes_tbl_MstRecruitmenttrainingexp, rowState)

                                If Not (masterStatus) Then

                                    Throw New Exception("Cannot Save Training Exp Data")

                                End If

                                tbl_MstRecruitmenttrainingexp.AcceptChanges()

                            End If
                            ' Family rows use the same stamp, save and accept sequence as the
                            ' tables above.
                            If Not Changes_tbl_MstRecruitmentfamily Is Nothing Then
                                For row = 0 To tbl_MstRecruitmentfamily.Rows.Count - 1
                                    If tbl_MstRecruitmentfamily.Rows(row).RowState = DataRowState.Added Then
                                        tbl_MstRecruitmentfamily.Rows(row).Item("Recruitment_id") = masterID
                                    End If
                                Next

                                masterStatus = uiMstRecruitment_SaveFamily(Conn, Trans, masterID, Changes_tbl_MstRecruitmentfamily, rowState)

                                If Not (masterStatus) Then

                                    Throw New Exception("Cannot Save Family Data")

                                End If

                                tbl_MstRecruitmentfamily.AcceptChanges()

                            End If
                            ' Work experience rows use the same stamp, save and accept sequence.
                            If Not Changes_tbl_MstRecruitmentworkexp Is Nothing Then
                                For row = 0 To tbl_MstRecruitmentworkexp.Rows.Count - 1
                                    If tbl_MstRecruitmentworkexp.Rows(row).RowState = DataRowState.Added Then
                                        tbl_MstRecruitmentworkexp.Rows(row).Item("Recruitment_id") = masterID
                                    End If
                                Next

                                masterStatus = uiMstRecruitment_SaveWorkExp(Conn, Trans, masterID, Changes_tbl_MstRecruitmentworkexp, rowState)

                                If Not (masterStatus) Then

                                    Throw New Exception("Cannot Save Work Exp Data")

                                End If

                                tbl_MstRecruitmentworkexp.AcceptChanges()

                            End If
                            ' Relation rows are the last table written before commit. A failure
                            ' here reports the generic detail message.
                            If Not Changes_tbl_MstRecruitmentrelation Is Nothing Then
                                For row = 0 To tbl_MstRecruitmentrelation.Rows.Count - 1
                                    If tbl_MstRecruitmentrelation.Rows(row).RowState = DataRowState.Added Then
                                        tbl_MstRecruitmentrelation.Rows(row).Item("Recruitment_id") = masterID
                                    End If
                                Next

                                masterStatus = uiMstRecruitment_SaveRelation(Conn, Trans, masterID, Changes_tbl_MstRecruitmentrelation, rowState)

                                If Not (masterStatus) Then

                                    Throw New Exception("Cannot Save Detil Data")

                                End If

                                tbl_MstRecruitmentrelation.AcceptChanges()

                            End If

                            ' The commit is reached only if every save that ran returned True.
                            Trans.Commit()

                            FormSaveState = FormSaveResult.SaveSuccess

                            If True Then
                                ' The success message is shown on every committed save.
                                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If

                            result = True

                        Catch ex As Exception

                            ' Rollback undoes all database writes made in this transaction,
                            ' including the header write.
                            Trans.Rollback()

                            FormSaveState = FormSaveResult.SaveError

                            MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            result = False

                        Finally

                            ' The connection is closed in Finally, so it is released on both
                            ' success and failure.
                            Conn.Close()

                        End Try

                        ' FormAfterSave is raised after the connection is closed, with SaveSuccess
                        ' or SaveError. The photo upload handler below therefore runs outside the
                        ' transaction.
                        RaiseEvent FormAfterSave(masterID, FormSaveState)


                    Case System.Windows.Forms.DialogResult.No
                        ' On No, the edits stay in the tables unsaved, and the caller is allowed
                        ' to move on.
                        result = True
                        'do nothing and Continue 


                    Case System.Windows.Forms.DialogResult.Cancel
                        '------ Users cancels the action
                        result = False
                End Select

            Else

                result = True '--- no changes 

            End If

        End If

        Return result
    End Function


    ''' <summary>
    ''' Returns True when a header check fails and False when all checks pass. False is the default
    ''' value of the Boolean result. The checks run in order and stop at the first failure, because
    ''' each failure throws.
    ''' </summary>
    Private Function uiMstRecruitment_FormError() As Boolean
        '----- Fungsi ini digunakan untuk memastikan data pada Form telah cukup valid untuk disimpan.
        '----- Kondisi yang tidak disarankan.
        '      Jika Key berupa kombinasi beberapa field seperti periode, department, kode account, dsb
        '      Jika field header NOT NULL

        Dim result As Boolean

        Try

            Dim ErrText As String = ""
            Dim ErrFound As Boolean = False

            ' Contoh Pengecekan Field yang tidak boleh berisi string kosong 
            '----- Jika text field NOT NULL
            If obj_Recruitment_name.Text = "" Then
                ErrText = "Recruitment Name Can't be Empty!!!"
                objFormError.SetError(obj_Recruitment_name, ErrText)
                Throw New Exception(ErrText)
            Else
                objFormError.SetError(obj_Recruitment_name, "")
            End If

            ' A SelectedValue of "0" counts as no selection. The same rule applies to office,
            ' division and department.
            If obj_Company_id.SelectedValue = "0" Then
                ErrText = "Please Select Company!!!"
                objFormError.SetError(obj_Company_id, ErrText)
                Throw New Exception(ErrText)
            Else
                objFormError.SetError(obj_Company_id, "")
            End If
            If obj_Office_id.SelectedValue = "0" Then
                ErrText = "Please Select Office!!!"
                objFormError.SetError(obj_Office_id, ErrText)
                Throw New Exception(ErrText)
            Else
                objFormError.SetError(obj_Office_id, "")
            End If

            If obj_Division_id.SelectedValue = "0" Then
                ErrText = "Please Select Division!!!"
                objFormError.SetError(obj_Division_id, ErrText)
                Throw New Exception(ErrText)
            Else
                objFormError.SetError(obj_Division_id, "")
            End If

            If obj_Department_id.SelectedValue = "0" Then
                ErrText = "Please Select Department!!!"
                objFormError.SetError(obj_Department_id, ErrText)
                Throw New Exception(ErrText)
            Else
                objFormError.SetError(obj_Department_id, "")
            End If

        Catch ex As Exception

            ' Only the first failure's text is shown, and the error icon stays beside that
            ' control.
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            result = True

        End Try

        Return result

    End Function


#End Region

    Private Sub uiMstRecruitment_GiveFeedback(ByVal sender As System.Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles Me.GiveFeedback

    End Sub

    ''' <summary>
    ''' Startup order matters here. Lookup tables are filled before BindingStart and before the grid
    ''' combo columns are created, so bound combos find their lists.
    ''' </summary>
    Private Sub uiMstRecruitment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Remove Disabled Page : ftabMain_Disabled
        '---------------------------------------------
        Me.ftabMain.TabPages.Remove(ftabMain_Disabled)


        ' Getting Parameter from Menu
        '-----------------------------

        Dim colParam As New Collection

        ' Menu parameters are read only when the form is hosted by a browser. Standalone runs keep
        ' the default values of the fields.
        If Not Browser Is Nothing Then
            colParam = GetParameterCollection(Parameter)

            _PROGID = GetValueFromParameter(colParam, "PROGID")
            _SESSIONID = GetValueFromParameter(colParam, "SESSIONID")

            '----- Headers

            _company = GetValueFromParameter(colParam, "company")
            _company_CANBE_CHANGED = GetBolValueFromParameter(colParam, "company_CANBE_CHANGED")
            _company_CANBE_BROWSED = GetBolValueFromParameter(colParam, "company_CANBE_BROWSED")

        End If


        ' Settings and lookup tables are loaded when this is the browser's main control, or when
        ' the form runs without a browser in an application other than TransBrowser. The same test
        ' guards the paging and grid-combo steps below.
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then
            '----- Ini baru buka Browser
            '----- Atau Buka Window dan tanpa browser 

            '----- Get Setting Value 

            MergeProgramSetting(_PROGID)


            DataFillFromCache(tbl_MstRecruitment_position, "gc_Mstposition_SelectComboDefault", "", "")

            Me.ComboLink(obj_Position_id, "position_id", "position_name", tbl_MstRecruitment_position, True)

            DataFillFromCache(tbl_MstRecruitment_position2, "gc_Mstposition_SelectComboDefault", "", "")

            Me.ComboLink(obj_Position_id2, "position_id", "position_name", tbl_MstRecruitment_position2, True)

            ' The education, family, gender and relation lists are all read through
            ' gcMstGeneral_Select, each filtered by its own general_type value.
            DataFillFromCache(tbl_MstRecruitment_education, "gcMstGeneral_Select", "general_type = 'Education_level'", "")

            DataFillFromCache(tbl_MstRecruitment_family, "gcMstGeneral_Select", "general_type = 'Family'", "")

            DataFillFromCache(tbl_MstRecruitment_gender, "gcMstGeneral_Select", "general_type = 'Gender'", "")

            DataFillFromCache(tbl_MstRecruitment_relation, "gcMstGeneral_Select", "general_type = 'Relation'", "")

        End If

        wsDataset.Url = ServiceUrl

        ' The page size comes from the "page" setting and is shown in bnrow. In the other hosting
        ' case the existing Page value is shown instead.
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then
            'OPEN DATAGRID PAGING 
            Page = GetSetting("page")

        End If
        bnrow.Text = Page

        '----- Set Datasource 
        DgvMstRecruitment.DataSource = tbl_MstRecruitment

        '----- Me Init
        InitLayoutUI()

        ' Binding Textbox ke Datasource
        BindingStop()

        ' The toolbar is set to match tab 0, the list view, where only Load and Query are enabled.
        BindingStart()

        ' Standarisasi : setiap form, tidak ada yang bisa save atau delete pada tahap primaini
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True     ' Tombol disable hanya untuk master (transaksi MTF selalu bisa browse )
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True


        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then

            '----- Datagrid link untuk tampilan
            Me.CreateDataGridViewComboBinding(DgvMstRecruitmenteducation, "Recruitmenteducation_level", "general_name", "general_name", tbl_MstRecruitment_education)
            ' Grid combo columns store and display general_name itself, so detail rows hold the
            ' name text rather than an id.
            Me.CreateDataGridViewComboBinding(DgvMstRecruitmentfamily, "Recruitmentfamily_type", "general_name", "general_name", tbl_MstRecruitment_family)
            Me.CreateDataGridViewComboBinding(DgvMstRecruitmentfamily, "Recruitmentfamily_gender", "general_name", "general_name", tbl_MstRecruitment_gender)
            Me.CreateDataGridViewComboBinding(DgvMstRecruitmentrelation, "Recruitmentrelation_relation", "general_name", "general_name", tbl_MstRecruitment_relation)

        End If
        FormatToolbarList()

    End Sub

#Region "Toolbar and TabMain Control "

    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        ' Tab 0 is list mode and tab 1 is edit mode. For example, double-clicking a list row
        ' selects tab 1, which enables Save, Delete and row editing and opens that row.
        Select Case CType(Me.ftabMain, TabControl).SelectedIndex
            Case 0
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True     ' Tombol disable hanya untuk master (transaksi MTF selalu bisa browse )
                tbtnQuery.Enabled = True
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False
                ftabMain.TabPages.Item(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages.Item(1).BackColor = Color.Gainsboro

            Case 1
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = True
                tbtnRowDel.Enabled = True
                ftabMain.TabPages.Item(0).BackColor = Color.Gainsboro
                ftabMain.TabPages.Item(1).BackColor = Color.WhiteSmoke

                ' With no current row in the list, entering tab 1 starts a new record instead of
                ' opening one.
                If Me.DgvMstRecruitment.CurrentRow IsNot Nothing Then
                    uiMstRecruitment_OpenRow(Me.DgvMstRecruitment.CurrentRow.Index)
                Else
                    uiMstRecruitment_NewData()
                End If

        End Select

    End Sub

    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case CType(Me.ftabMain, TabControl).SelectedIndex

            Case 0

            Case 1

        End Select
    End Sub

    Private Sub DgvMstRecruitment_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstRecruitment.CellDoubleClick
        ' Header cells report negative indexes, so double-clicking a header does not open a
        ' record.
        If e.ColumnIndex < 0 Or _
          e.RowIndex < 0 Then Exit Sub

        If Me.DgvMstRecruitment.CurrentRow IsNot Nothing Then

            ' Opening is done indirectly: changing the tab raises SelectedIndexChanged, which
            ' calls uiMstRecruitment_OpenRow.
            CType(Me.ftabMain, TabControl).SelectedIndex = 1
        End If

    End Sub

#End Region

#Region " Dropdown "

    ''' <summary>
    ''' The lookup table is refilled and relinked each time the list opens, so the choices reflect
    ''' the cache at that moment.
    ''' </summary>
    Private Sub obj_Company_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Company_id.DropDown
        ''  company_id
        obj_Company_id.Enabled = True
        DataFillFromCache(tbl_MstRecruitment_company, "gc_Mstcompany_SelectComboDefault", "", "")

        Me.ComboLink(obj_Company_id, "company_id", "company_name", tbl_MstRecruitment_company, True)
    End Sub

    Private Sub obj_Office_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Office_id.DropDown
        obj_Office_id.Enabled = True
        ' Offices are filtered by the selected company. For example, company value 7 gives the
        ' filter company_id='7'. The same pattern chains division to office, department to
        ' division, and unit to department.
        DataFillFromCache(tbl_MstRecruitment_office, "gc_MstOffice_SelectComboDefault", String.Format("company_id='{0}'", obj_Company_id.SelectedValue), "")

        Me.ComboLink(obj_Office_id, "office_id", "office_name", tbl_MstRecruitment_office, True)

    End Sub

    Private Sub obj_Division_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Division_id.DropDown
        obj_Division_id.Enabled = True
        DataFillFromCache(tbl_MstRecruitment_division, "gc_Mstdivision_SelectComboDefault", String.Format("office_id='{0}'", obj_Office_id.SelectedValue), "")

        Me.ComboLink(obj_Division_id, "division_id", "division_name", tbl_MstRecruitment_division, True)


    End Sub

    Private Sub obj_department_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Department_id.DropDown
        obj_Department_id.Enabled = True
        DataFillFromCache(tbl_MstRecruitment_department, "gc_Mstdepartment_SelectComboDefault", String.Format("division_id='{0}'", obj_Division_id.SelectedValue), "")

        Me.ComboLink(obj_Department_id, "department_id", "department_name", tbl_MstRecruitment_department, True)


    End Sub

    Private Sub obj_unit_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Unit_id.DropDown
        obj_Unit_id.Enabled = True

        DataFillFromCache(tbl_MstRecruitment_unit, "gc_Mstunit_SelectComboDefault", String.Format("department_id='{0}'", obj_Department_id.SelectedValue), "")

        Me.ComboLink(obj_Unit_id, "unit_id", "unit_name", tbl_MstRecruitment_unit, True)

    End Sub

    Private Sub obj_grade_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Grade_id.DropDown
        obj_Grade_id.Enabled = True
        DataFillFromCache(tbl_MstRecruitment_grade, "gc_Mstgrade_SelectComboDefault", "", "")

        Me.ComboLink(obj_Grade_id, "grade_id", "grade_name", tbl_MstRecruitment_grade, True)

    End Sub

    Private Sub obj_position_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Position_id.DropDown

    End Sub

    Private Sub obj_Recruitmenttype_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Recruitmenttype_id.DropDown
        ''Recruitmenttype_id
        obj_Recruitmenttype_id.Enabled = True

        DataFillFromCache(tbl_MstRecruitment_Recruitmenttype, "gc_MstRecruitmenttype_SelectComboDefault", "", "")

        Me.ComboLink(obj_Recruitmenttype_id, "Recruitmenttype_id", "Recruitmenttype_name", tbl_MstRecruitment_Recruitmenttype, True)

    End Sub

    Private Sub obj_Recruitmenttypedetail_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Recruitmenttypedetail_id.DropDown
        obj_Recruitmenttypedetail_id.Enabled = True

        ' Type details are filtered by the selected recruitment type, in the same way as the
        ' company chain above.
        DataFillFromCache(tbl_MstRecruitment_Recruitmenttypedetail, "gc_MstRecruitmenttypedetail_SelectComboDefault", String.Format("Recruitmenttype_id='{0}'", obj_Recruitmenttype_id.SelectedValue), "")

        Me.ComboLink(obj_Recruitmenttypedetail_id, "Recruitmenttypedetail_id", "Recruitmenttypedetail_name", tbl_MstRecruitment_Recruitmenttypedetail, True)
    End Sub

    Private Sub obj_ptkp_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Ptkp_id.DropDown
        obj_Ptkp_id.Enabled = True

        DataFillFromCache(tbl_MstRecruitment_ptkp, "gc_Mstptkp_SelectComboDefault", "", "")

        Me.ComboLink(obj_Ptkp_id, "ptkp_id", "ptkp_name", tbl_MstRecruitment_ptkp, True)

    End Sub

#End Region

#Region " Custom"

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk

    End Sub

    ''' <summary>
    ''' The chosen path is kept in obj_Recruitment_photo, and the FormAfterSave handler uploads it
    ''' after a successful save. Choosing a file only previews it.
    ''' </summary>
    Private Sub btnPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPhoto.Click
        Me.Cursor = Cursors.WaitCursor
        With OpenFileDialog1
            ' FilterIndex is 1-based, so 3 selects the third pair in Filter, the JPEG entry.
            .FilterIndex = 3
            .InitialDirectory = "C:\"
            .Filter = "24-bit Bitmap(*.bmp)|*.bmp|GIF (*.gif)|*.gif|JPEG (*.jpeg;*.jpg;*.jpe)|*.jpeg;*.jpg;*.jpe"
            .Title = "Browse"

            If .ShowDialog() = DialogResult.OK Then

                obj_Recruitment_photo.Text = .FileName()
                ImageForm(PictureBox1, OpenFileDialog1.FileName)


                PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage

                PictureBox1.Load(OpenFileDialog1.FileName())
            End If
        End With

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Runs after every save attempt and uploads only after a successful save when a path is present,
    ''' keyed by the record id. A failed upload is reported in a message box.
    ''' </summary>
    Private Sub uiMstRecruitment_FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult) Handles Me.FormAfterSave
        Me.Cursor = Cursors.WaitCursor
        Try
            If result = uiBase.FormSaveResult.SaveSuccess AndAlso obj_Recruitment_photo.Text <> "" Then

                My.Computer.Network.UploadFile( _
                obj_Recruitment_photo.Text, _
                 "http://localhost/Image/imagesupload.php?id=" & id)

                ' Clearing the path after a successful upload stops a later save of the same
                ' record from uploading the file again.
                obj_Recruitment_photo.Text = ""

            End If
        Catch ex As Exception

            MessageBox.Show("Photo Cannot Be Uploaded" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
        ' The cursor is restored whether or not the upload succeeded.
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub uiMstRecruitment_FormAfterOpenRow(ByRef id As Object) Handles Me.FormAfterOpenRow

        ' Clearing the pending path stops a file picked for the previous record from being
        ' uploaded under this record's id.
        obj_Recruitment_photo.Text = ""

        Try


            PictureBox1.Image = Nothing

            ' The image is loaded by the trimmed id plus ".JPG" from the same image location the
            ' upload posts to. Any failure, such as a record with no image, is ignored and leaves
            ' the picture box empty.
            PictureBox1.Load("http://localhost/Image/" & Trim(id) & ".JPG")


        Catch ex As Exception

        End Try
    End Sub

    Public Sub ImageForm(ByVal pictureBox As PictureBox, ByVal fileToDisplay As String)

        ' The file is drawn into a 96 by 100 bitmap using high-quality bicubic interpolation. Both
        ' bitmaps are disposed in Finally, even if drawing throws.
        Dim bm As New Bitmap(fileToDisplay)

        Dim bm_out As New Bitmap(96, 100)
        Try
            Using grphx As Graphics = Graphics.FromImage(bm_out)
                grphx.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                grphx.DrawImage(bm, 0, 0, 96, 100)
            End Using
        Finally
            ' Dispose of the Bitmap objects.
            bm.Dispose()
            bm_out.Dispose()
        End Try
    End Sub

    Private Sub btn_placeofbirth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_placeofbirth.Click
        Load_PlaceofBirth()
    End Sub

    ''' <summary>
    ''' Opens the place-of-birth picker seeded with the current id. A Nothing result, meaning no
    ''' selection, leaves both fields unchanged. The function returns True on every path that does
    ''' not throw.
    ''' </summary>
    Public Overridable Function Load_PlaceofBirth() As Boolean
        Dim id As String
        Dim name As String

        Dim result As Object = Open_PlaceofBirth(Me.obj_Recruitment_placeofbirthid.Text)

        If Not result Is Nothing Then
            Dim oRow As Collection = CType(result, Collection)

            ' The picker returns a Collection keyed by column name. Its id and name fill the
            ' hidden id box and the visible name box together.
            id = CType(oRow.Item("placeofbirth_id"), String)
            name = CType(oRow.Item("placeofbirth_name"), String)

            obj_Recruitment_placeofbirthid.Text = id
            obj_Recruitment_placeofbirthname.Text = name

        End If
        Return True
    End Function

#End Region

#End Region

End Class
