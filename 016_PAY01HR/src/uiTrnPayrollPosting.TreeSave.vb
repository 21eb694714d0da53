' Builds a payroll-posting tree in the DgvMstProject grid and saves the payroll posting data that
' the form edits. recursive lists the months of a year, recursiveDept lists the departments of
' each month, and recursiveEmployee lists employees under the one department picked by DepID,
' BlnID and ThnID. Each level is inserted at the shared row counter Me.row, so rows appear in
' depth-first order: a month, then its departments, then the chosen department's employees. Saving
' gathers pending master and detail changes, copies the master's year and month onto new detail
' rows, and raises FormBeforeSave and FormAfterSave around the attempt.
Imports System.Data.OleDb

Partial Public Class uiTrnPayrollPosting
    Inherits uiBase


#Region "Event"
    ' Event for clients
#End Region

    ' Master

    Public Function recursive(ByVal parent As String, ByVal tbl As DataTable, ByVal level As Integer) As Boolean
        ' Adds one month node per posting month of the given year at level + 1, and after each
        ' month adds its department nodes. Me.row must point at the next free grid row on entry.
        ' The result is always True.
        Dim FormId As String = ""

        Dim rnode As TreeNode
        Dim filter As String
        Dim dRow As DataRow
        Dim View As DataView
        Dim mLevel As Integer = 0
        rnode = New TreeNode

        'Filter parent node
        'Attach the list of child nodes to the parent node
        'Call this method recursive to create the child nodes of each child

        filter = "payroll_year='" & Replace(parent, "'", "''") & "' "
        ' Single quotes in the year are doubled so the value cannot end the quoted literal early;
        ' for example 20'24 becomes '20''24'.
        DataFill(tbl_TrnPayrollPostingBulan, "TrnPayrollPostingBulan_SelectWS", filter, _CHANNEL)
        ' The loaded table is bound to DgvTrnPayrollPosting, while the tree rows themselves go
        ' into DgvMstProject.
        DgvTrnPayrollPosting.DataSource = tbl_TrnPayrollPostingBulan
        View = tbl_TrnPayrollPostingBulan.DefaultView
        Dim i As Integer
        For i = 0 To View.Count - 1
            mLevel = level + 1
            dRow = View(i).Row
            ' Inserts the month node at Me.row; the height is then set on that same row before the
            ' counter moves past it, so the order of these three steps must be kept.
            Me.uiTrnMaster_Project_NodeLoadMonth(dRow, mLevel)

            DgvMstProject.Rows(Me.row).Height = 30
            Me.row = Me.row + 1


            ' Department nodes for this month go in straight after the month node, and their level
            ' is one deeper.
            recursiveDept(View(i)("payroll_month"), View(i)("payroll_year"), tbl.Copy, mLevel)

        Next
        Return True
    End Function

    ''' <summary>
    ''' Adds a department node for each posting row of the given month and year, and bolds
    ''' departments already posted. It expands employees only for the department that DepID, BlnID
    ''' and ThnID select. The result is always True.
    ''' </summary>
    Public Function recursiveDept(ByVal parent As String, ByVal Year As String, ByVal tbl As DataTable, ByVal level As Integer) As Boolean
        Dim FormId As String = ""

        Dim rnode As TreeNode
        Dim filter As String
        Dim dRow As DataRow
        Dim View As DataView
        Dim mLevel As Integer = 0
        rnode = New TreeNode

        'Filter parent node
        'Attach the list of child nodes to the parent node
        'Call this method recursive to create the child nodes of each child

        filter = "payroll_month='" & Replace(parent, "'", "''") & "' and payroll_year='" & Replace(Year, "'", "''") & "' "
        ' This refill replaces the department rows loaded for the previous month, so the view only
        ' ever holds the current month.
        DataFill(tbl_TrnPayrollPosting, "TrnPayrollPosting_SelectWS", filter, _CHANNEL)
        DgvTrnPayrollPosting.DataSource = tbl_TrnPayrollPosting
        ' The row filter narrows the view by month only; the year is already limited by the fill
        ' filter above.
        tbl_TrnPayrollPosting.DefaultView.RowFilter = "payroll_month='" & parent & "' "
        View = tbl_TrnPayrollPosting.DefaultView
        Dim i As Integer
        For i = 0 To View.Count - 1
            mLevel = level + 1
            dRow = View(i).Row
            Me.uiTrnMaster_Project_NodeLoad(dRow, mLevel)
            DgvMstProject.Rows(Me.row).Height = 30
            ' Colouring runs after the insert and before the increment, because it reads column 5
            ' of the row just filled.
            SetColorGroup(Me.row)
            Me.row = Me.row + 1


            ' Only a department whose id, month and year all equal the stored selection gets its
            ' employees listed under it.
            If DepID = (View(i)("department_id")) And BlnID = (View(i)("payroll_month")) And ThnID = (View(i)("payroll_year")) Then

                recursiveEmployee(View(i)("department_id"), tbl.Copy, mLevel, 0, View(i)("payroll_month"), View(i)("payroll_year"))
                ' Clearing the selection afterwards means later months in the same pass do not
                ' expand again.
                DepID = ""
                BlnID = ""
                ThnID = ""
            End If

        Next
        Return True
    End Function

    ''' <summary>
    ''' Adds one employee node per salary row, and each row carries the employee's component
    ''' amounts. The month and year values come in as Object values from the view and are converted
    ''' to Integer. The result is always True.
    ''' </summary>
    Public Function recursiveEmployee(ByVal parent As String, ByVal tbl As DataTable, ByVal level As Integer, ByVal row1 As Integer, ByVal month As Integer, ByVal year As Integer) As Boolean
        Dim FormId As String = ""

        Dim rnode As TreeNode
        Dim filter As String
        Dim dRow As DataRow
        Dim View As DataView
        Dim mLevel As Integer = 0
        rnode = New TreeNode

        filter = ""
        ' The filter is built from the DepID field, not from parent. The two match here because
        ' recursiveDept clears DepID only after this call returns.
        filter = " department_id = '" + DepID + "'"
        ' Month and year are put inside quotes in the filter, so the comparison is made on their
        ' text form.
        DataFill(tbl_TrnPayrollEmployee, "payemployeesalary_load", filter & " and payroll_month = '" & month & "' and payroll_year = '" & year & "'", _CHANNEL)
        DgvTrnPayrollPosting.DataSource = tbl_TrnPayrollEmployee
        View = tbl_TrnPayrollEmployee.DefaultView
        Dim i As Integer
        For i = 0 To View.Count - 1
            mLevel = level + 1
            dRow = View(i).Row
            ' Each employee row is inserted at Me.row and its component columns are filled there.
            Me.uiTrnMaster_Project_NodeLoadEmployee(dRow, mLevel)
            DgvMstProject.Rows(Me.row).Height = 30
            Me.row = Me.row + 1
            ' Expands the tree down to the employee level after each insert, so the new rows are
            ' visible.
            DgvMstProject.Tree.Show(mLevel)

        Next

        Return True
    End Function

    ''' <summary>
    ''' Bolds the row when column 5, the isposted value set by uiTrnMaster_Project_NodeLoad, is
    ''' True. Otherwise the font is regular, and the background is white in both cases.
    ''' </summary>
    Public Overridable Sub SetColorGroup(ByVal mrow As Integer)
        If (DgvMstProject.Item(mrow, 5) = True) Then
            DgvMstProject.Rows(mrow).StyleNew.BackColor = Color.White
            DgvMstProject.Rows(mrow).Style.Font = New Font("Tahoma", 8, FontStyle.Bold)
        Else
            DgvMstProject.Rows(mrow).StyleNew.BackColor = Color.White
            DgvMstProject.Rows(mrow).Style.Font = New Font("Tahoma", 8, FontStyle.Regular)

        End If

    End Sub

    ''' <summary>
    ''' Inserts a department node at Me.row and sets year in column 7, month in column 8, department
    ''' id in 3, name in 4 and the posted flag in 5. Columns 1 and 2 stay free for the year and
    ''' month node loaders.
    ''' </summary>
    Function uiTrnMaster_Project_NodeLoad(ByVal drow As DataRow, ByVal level As Integer) As Boolean
        DgvMstProject.Rows.InsertNode(row, level)
        DgvMstProject.Item(row, 7) = drow("payroll_year")
        DgvMstProject.Item(row, 8) = drow("payroll_month")
        DgvMstProject.Item(row, 3) = drow("department_id")
        DgvMstProject.Item(row, 4) = drow("department_name")
        DgvMstProject.Item(row, 5) = drow("isposted")

    End Function

    ''' <summary>
    ''' Inserts an employee node with id in column 10 and name in column 11. It then gives each
    ''' salary component its own column, in component-name order, taking the values from the
    ''' employee row by position.
    ''' </summary>
    Function uiTrnMaster_Project_NodeLoadEmployee(ByVal drow As DataRow, ByVal level As Integer) As Boolean
        DgvMstProject.Rows.InsertNode(row, level)
        DgvMstProject.Item(row, 10) = drow("employee_id")
        DgvMstProject.Item(row, 11) = drow("employee_name")

        DgvMstProject.Cols(10).Caption = "Employee ID"
        DgvMstProject.Cols(11).Caption = "Employee Name"


        Dim colIndex As Integer = 11
        Dim fieldIndex As Integer = 2

        Dim mView As DataView

        ' The component list is cleared and reloaded for every employee row, so captions follow
        ' the current component set.
        tbl_Component.Clear()
        DataFill(tbl_Component, "gcMstComponent_select", "component_name !='' order by component_name asc", "")
        mView = tbl_Component.DefaultView
        colIndex = 11
        fieldIndex = 2
        ' Component i goes to column 12 + i and takes field 3 + i of the employee row. With three
        ' components, columns 12, 13 and 14 show fields 3, 4 and 5. The employee row's component
        ' values must therefore start at field 3, in the same name order.
        For i As Integer = 0 To mView.Count - 1
            colIndex = colIndex + 1
            fieldIndex = fieldIndex + 1
            DgvMstProject.Cols(colIndex).Caption = mView(i).Item("Component_name")
            DgvMstProject.Item(row, colIndex) = drow(fieldIndex)
        Next

    End Function


    ''' <summary>
    ''' Year nodes put the year in column 1.
    ''' </summary>
    Function uiTrnMaster_Project_NodeLoadYear(ByVal drow As DataRow, ByVal level As Integer) As Boolean
        DgvMstProject.Rows.InsertNode(row, level)
        DgvMstProject.Item(row, 1) = drow("payroll_year")


    End Function
    ''' <summary>
    ''' Month nodes put the month in column 2, which is the only cell recursive fills for a month.
    ''' </summary>
    Function uiTrnMaster_Project_NodeLoadMonth(ByVal drow As DataRow, ByVal level As Integer) As Boolean
        DgvMstProject.Rows.InsertNode(row, level)
        DgvMstProject.Item(row, 2) = drow("payroll_month")


    End Function

#Region "Save Data"
    ''' <summary>
    ''' Collects pending changes from the master temp table and the detail table, and stamps new
    ''' detail rows with the master's year and month. It reports the outcome through a message box
    ''' and FormAfterSave. The wait cursor stays on until the very end.
    ''' </summary>
    Private Function uiTrnPayrollPosting_Save() As Boolean

        Dim mBlnBeginTrans As Boolean
        Dim Result As uiBase.FormSaveResult
        Dim PayrollPostingID As Object = New Object

        Dim Payroll_year As Object = New Object


        Dim i As Integer = 0
        Dim DsData As DataSet = New DataSet

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' PayrollPostingID is still an empty object here; it is later set to the master's
        ' payroll_month.
        RaiseEvent FormBeforeSave(PayrollPostingID)
        ' Ending the current edit commits values still held by bound controls, so GetChanges can
        ' see them.
        Me.BindingContext(tbl_TrnPayrollPosting_Temp).EndCurrentEdit()
        Dim tblMaster As DataTable = tbl_TrnPayrollPosting_Temp.GetChanges
        Me.DgvTrnPayrollPostingDetil.EndEdit()
        Me.BindingContext(tbl_TrnPayrollPostingDetil).EndCurrentEdit()
        Dim tblDetail As DataTable = tbl_TrnPayrollPostingDetil.GetChanges

        ' Work goes ahead when either table has changes. When neither has any, the result is
        ' Nochanges.
        If Not tblMaster Is Nothing Or Not tblDetail Is Nothing Then
            Try

                ' Reads the first master row; if the temp table is empty this throws, and the
                ' Catch reports a save error.
                Dim rowState As DataRowState = tbl_TrnPayrollPosting_Temp.Rows(0).RowState
                Payroll_year = tbl_TrnPayrollPosting_Temp.Rows(0)("Payroll_year")
                PayrollPostingID = tbl_TrnPayrollPosting_Temp.Rows(0)("Payroll_month")

                If Not tblDetail Is Nothing Then
                    For i = 0 To tbl_TrnPayrollPostingDetil.Rows.Count - 1

                        ' Only rows added in this session get the master's year and month; rows
                        ' that already exist keep their own.
                        If tbl_TrnPayrollPostingDetil.Rows(i).RowState = DataRowState.Added Then

                            tbl_TrnPayrollPostingDetil.Rows(i)("Payroll_year") = Payroll_year
                            tbl_TrnPayrollPostingDetil.Rows(i)("Payroll_month") = PayrollPostingID


                        End If
                    Next i
                    ' Changes are taken again after stamping, so the copy placed in DsData holds
                    ' the stamped year and month.
                    tblDetail = tbl_TrnPayrollPostingDetil.GetChanges
                    DsData.Tables.Add(tblDetail)
                    DsData.Tables(DsData.Tables.Count - 1).TableName = "tbl_TrnPayrollPostingdetil_Temp"
                End If

                If Not mBlnBeginTrans Then Throw New Exception("Cannot Save Data")

                Result = FormSaveResult.SaveSuccess

                If True Then
                    MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Catch objError As Exception
                ' Any failure in the Try block sets SaveError and shows the exception message.
                Result = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbNewLine & objError.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
            End Try
        Else
            ' Reached when neither table had pending changes.
            Result = FormSaveResult.Nochanges

            If True Then
                MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        End If

        ' Raised on every path, so listeners always get the month value and the result.
        RaiseEvent FormAfterSave(PayrollPostingID, Result)
        Me.Cursor = System.Windows.Forms.Cursors.Arrow

    End Function

    ''' <summary>
    ''' Writes objTbl through an adapter inside the caller's transaction and returns False on any
    ''' exception. Committing or rolling back is left to the caller. On success it passes back the
    ''' first row's employee_id through the ByRef argument and reloads the temp table from objTbl.
    ''' </summary>
    Private Function uiTrnPayrollPosting_SaveMaster(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef employee_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean

        Dim objCmd As OleDbCommand

        ' OLE DB binds stored-procedure parameters by position, so these 38 must stay in the
        ' procedure's declared order. Each parameter takes its value from the column named last.
        objCmd = New OleDbCommand("empMstEmployee_Insert", dbConn)

        With objCmd
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100, "employee_id"))
            .Parameters.Add(New OleDbParameter("@employee_name", OleDbType.VarWChar, 50, "employee_name"))
            .Parameters.Add(New OleDbParameter("@employee_personalid", OleDbType.VarWChar, 50, "employee_personalid"))
            .Parameters.Add(New OleDbParameter("@employee_entrydate", OleDbType.DBTimeStamp, 8, "employee_entrydate"))
            .Parameters.Add(New OleDbParameter("@employee_outdate", OleDbType.DBTimeStamp, 8, "employee_outdate"))
            .Parameters.Add(New OleDbParameter("@employee_placeofbirthid", OleDbType.VarWChar, 100, "employee_placeofbirthid"))
            .Parameters.Add(New OleDbParameter("@employee_dateofbirth", OleDbType.DBTimeStamp, 8, "employee_dateofbirth"))
            .Parameters.Add(New OleDbParameter("@employee_gender", OleDbType.VarWChar, 15, "employee_gender"))
            .Parameters.Add(New OleDbParameter("@employee_religion", OleDbType.VarWChar, 25, "employee_religion"))
            .Parameters.Add(New OleDbParameter("@employee_maritalstatus", OleDbType.VarWChar, 25, "employee_maritalstatus"))
            .Parameters.Add(New OleDbParameter("@employee_bloodtype", OleDbType.VarWChar, 5, "employee_bloodtype"))
            .Parameters.Add(New OleDbParameter("@employee_citizenship", OleDbType.VarWChar, 50, "employee_citizenship"))
            ' Decimal parameters use precision 18 and scale 2 and read the Current version of the
            ' row.
            .Parameters.Add(New OleDbParameter("@employee_height", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "employee_height", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@employee_weight", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "employee_weight", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@employee_jamsostek", OleDbType.VarWChar, 15, "employee_jamsostek"))
            .Parameters.Add(New OleDbParameter("@employee_address1", OleDbType.VarWChar, 400, "employee_address1"))
            .Parameters.Add(New OleDbParameter("@employee_address2", OleDbType.VarWChar, 400, "employee_address2"))
            .Parameters.Add(New OleDbParameter("@employee_notelp1", OleDbType.VarWChar, 40, "employee_notelp1"))
            .Parameters.Add(New OleDbParameter("@employee_notelp2", OleDbType.VarWChar, 40, "employee_notelp2"))
            .Parameters.Add(New OleDbParameter("@employee_npwp", OleDbType.VarWChar, 15, "employee_npwp"))
            .Parameters.Add(New OleDbParameter("@division_id", OleDbType.VarWChar, 100, "division_id"))
            .Parameters.Add(New OleDbParameter("@department_id", OleDbType.VarWChar, 100, "department_id"))
            .Parameters.Add(New OleDbParameter("@unit_id", OleDbType.VarWChar, 100, "unit_id"))
            .Parameters.Add(New OleDbParameter("@grade_id", OleDbType.VarWChar, 100, "grade_id"))
            .Parameters.Add(New OleDbParameter("@race_id", OleDbType.VarWChar, 100, "race_id"))
            .Parameters.Add(New OleDbParameter("@employee_photo", OleDbType.VarWChar, 50, "employee_photo"))
            .Parameters.Add(New OleDbParameter("@position_id", OleDbType.VarWChar, 100, "position_id"))
            .Parameters.Add(New OleDbParameter("@employee_deleted", OleDbType.Boolean, 1, "employee_deleted"))
            .Parameters.Add(New OleDbParameter("@employeetype_id", OleDbType.VarWChar, 100, "employeetype_id"))
            .Parameters.Add(New OleDbParameter("@employeetypedetail_id", OleDbType.VarWChar, 100, "employeetypedetail_id"))
            .Parameters.Add(New OleDbParameter("@ptkp_id", OleDbType.VarWChar, 100, "ptkp_id"))
            .Parameters.Add(New OleDbParameter("@office_id", OleDbType.VarWChar, 100, "office_id"))
            .Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 20, "company_id"))
            .Parameters.Add(New OleDbParameter("@employee_jamsostekflag", OleDbType.Integer, 4, "employee_jamsostekflag"))
            .Parameters.Add(New OleDbParameter("@employee_createdate", OleDbType.DBTimeStamp, 8, "employee_createdate"))
            .Parameters.Add(New OleDbParameter("@employee_modifyby", OleDbType.VarWChar, 40, "employee_modifyby"))
            .Parameters.Add(New OleDbParameter("@employee_modifydate", OleDbType.DBTimeStamp, 8, "employee_modifydate"))
            .Parameters.Add(New OleDbParameter("@employee_createby", OleDbType.VarWChar, 40, "employee_createby"))
        End With

        Dim objCmd2 As OleDbCommand

        objCmd2 = New OleDbCommand("empMstEmployee_Update", dbConn)

        With objCmd2
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add(New OleDbParameter("@employee_id", OleDbType.VarWChar, 100, "employee_id"))
            .Parameters.Add(New OleDbParameter("@employee_name", OleDbType.VarWChar, 50, "employee_name"))
            .Parameters.Add(New OleDbParameter("@employee_personalid", OleDbType.VarWChar, 50, "employee_personalid"))
            .Parameters.Add(New OleDbParameter("@employee_entrydate", OleDbType.DBTimeStamp, 8, "employee_entrydate"))
            .Parameters.Add(New OleDbParameter("@employee_outdate", OleDbType.DBTimeStamp, 8, "employee_outdate"))
            .Parameters.Add(New OleDbParameter("@employee_placeofbirthid", OleDbType.VarWChar, 100, "employee_placeofbirthid"))
            .Parameters.Add(New OleDbParameter("@employee_dateofbirth", OleDbType.DBTimeStamp, 8, "employee_dateofbirth"))
            .Parameters.Add(New OleDbParameter("@employee_gender", OleDbType.VarWChar, 15, "employee_gender"))
            .Parameters.Add(New OleDbParameter("@employee_religion", OleDbType.VarWChar, 25, "employee_religion"))
            .Parameters.Add(New OleDbParameter("@employee_maritalstatus", OleDbType.VarWChar, 25, "employee_maritalstatus"))
            .Parameters.Add(New OleDbParameter("@employee_bloodtype", OleDbType.VarWChar, 5, "employee_bloodtype"))
            .Parameters.Add(New OleDbParameter("@employee_citizenship", OleDbType.VarWChar, 50, "employee_citizenship"))
            .Parameters.Add(New OleDbParameter("@employee_height", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "employee_height", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@employee_weight", OleDbType.Decimal, 9, ParameterDirection.Input, False, 18, 2, "employee_weight", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@employee_jamsostek", OleDbType.VarWChar, 15, "employee_jamsostek"))
            .Parameters.Add(New OleDbParameter("@employee_address1", OleDbType.VarWChar, 400, "employee_address1"))
            .Parameters.Add(New OleDbParameter("@employee_address2", OleDbType.VarWChar, 400, "employee_address2"))
            .Parameters.Add(New OleDbParameter("@employee_notelp1", OleDbType.VarWChar, 40, "employee_notelp1"))
            .Parameters.Add(New OleDbParameter("@employee_notelp2", OleDbType.VarWChar, 40, "employee_notelp2"))
            .Parameters.Add(New OleDbParameter("@employee_npwp", OleDbType.VarWChar, 15, "employee_npwp"))
            .Parameters.Add(New OleDbParameter("@division_id", OleDbType.VarWChar, 100, "division_id"))
            .Parameters.Add(New OleDbParameter("@department_id", OleDbType.VarWChar, 100, "department_id"))
            .Parameters.Add(New OleDbParameter("@unit_id", OleDbType.VarWChar, 100, "unit_id"))
            .Parameters.Add(New OleDbParameter("@grade_id", OleDbType.VarWChar, 100, "grade_id"))
            .Parameters.Add(New OleDbParameter("@race_id", OleDbType.VarWChar, 100, "race_id"))
            .Parameters.Add(New OleDbParameter("@employee_photo", OleDbType.VarWChar, 50, "employee_photo"))
            .Parameters.Add(New OleDbParameter("@position_id", OleDbType.VarWChar, 100, "position_id"))
            .Parameters.Add(New OleDbParameter("@employee_deleted", OleDbType.Boolean, 1, "employee_deleted"))
            .Parameters.Add(New OleDbParameter("@employeetype_id", OleDbType.VarWChar, 100, "employeetype_id"))
            .Parameters.Add(New OleDbParameter("@employeetypedetail_id", OleDbType.VarWChar, 100, "employeetypedetail_id"))
            .Parameters.Add(New OleDbParameter("@ptkp_id", OleDbType.VarWChar, 100, "ptkp_id"))
            .Parameters.Add(New OleDbParameter("@office_id", OleDbType.VarWChar, 100, "office_id"))
            .Parameters.Add(New OleDbParameter("@company_id", OleDbType.VarWChar, 20, "company_id"))
            .Parameters.Add(New OleDbParameter("@employee_jamsostekflag", OleDbType.Integer, 4, "employee_jamsostekflag"))
            .Parameters.Add(New OleDbParameter("@employee_createdate", OleDbType.DBTimeStamp, 8, "employee_createdate"))
            .Parameters.Add(New OleDbParameter("@employee_modifyby", OleDbType.VarWChar, 40, "employee_modifyby"))
            .Parameters.Add(New OleDbParameter("@employee_modifydate", OleDbType.DBTimeStamp, 8, "employee_modifydate"))
            .Parameters.Add(New OleDbParameter("@employee_createby", OleDbType.VarWChar, 40, "employee_createby"))
        End With

        ' Both commands must join the caller's transaction, or the adapter's commands fail on a
        ' connection that has an open transaction.
        objCmd.Transaction = dbTrans
        objCmd2.Transaction = dbTrans

        ' The adapter sends Added rows to the insert procedure and Modified rows to the update
        ' procedure. No delete command is set, so objTbl must not hold deleted rows.
        Dim objDa As OleDbDataAdapter = New OleDbDataAdapter
        objDa.UpdateCommand = objCmd2
        objDa.InsertCommand = objCmd

        'update data
        Try
            objDa.Update(objTbl)
            ' Row 0 gives the id after Update, so any value the insert procedure changes in that
            ' row shows here.
            employee_id = objTbl.Rows(0)("employee_id")
            ' The temp table is replaced by the saved rows rather than merged on top of the stale
            ' ones.
            tbl_TrnPayrollPosting_Temp.Clear()
            tbl_TrnPayrollPosting_Temp.Merge(objTbl)
        Catch objErrDb As OleDbException
            ' Database errors and other errors alike just return False, so the caller decides
            ' whether to roll back.
            Return False
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function
#End Region

End Class
