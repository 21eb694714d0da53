' Stand-in server side of part 006_ADM03MSTPKWT (the twenty master screens on wsHRMSdtl): each
' screen's save, delete, open-header and open-detail methods on its master table (and detail table).
Imports System.Web.Services
Imports Npgsql

Partial Public Class ws
    <WebMethod()>
    Public Function uiMstAbsencePeriod_Save(ByRef objdst As System.Data.DataSet, ByVal AbsencePeriod_id As String, ByVal username As String) As Boolean
        Return SaveMaster(objdst, AbsencePeriod_id, username, "tbl_AbsencePeriod_Temp|master_absenceperiod|absenceperiod_id")
    End Function

    <WebMethod()>
    Public Function uiMstAbsencePeriod_DeleteRow(ByVal AbsencePeriod_id As String) As Boolean
        Return DeleteMaster("master_absenceperiod|absenceperiod_id", AbsencePeriod_id)
    End Function

    <WebMethod()>
    Public Function uiMstAbsencePeriod_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal AbsencePeriod_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Return OpenRows(dataset, "tbl_AbsencePeriod_Temp", "master_absenceperiod", "absenceperiod_id", AbsencePeriod_id)
    End Function

    <WebMethod()>
    Public Function uiMstAllowance_Save(ByRef objdst As System.Data.DataSet, ByVal allowance_id As String, ByVal username As String) As Boolean
        Return SaveMaster(objdst, allowance_id, username, "tbl_MstAllowance_Temp|master_allowance|allowance_id")
    End Function

    <WebMethod()>
    Public Function uiMstAllowance_DeleteRow(ByVal allowance_id As String) As Boolean
        Return DeleteMaster("master_allowance|allowance_id", allowance_id)
    End Function

    <WebMethod()>
    Public Function uiMstAllowance_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal allowance_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Return OpenRows(dataset, "tbl_MstAllowance_Temp", "master_allowance", "allowance_id", allowance_id)
    End Function

    <WebMethod()>
    Public Function uiMstArea_Save(ByRef objdst As System.Data.DataSet, ByVal area_id As String, ByVal username As String) As Boolean
        Return SaveMaster(objdst, area_id, username, "tbl_MstArea_Temp|master_area|area_id")
    End Function

    <WebMethod()>
    Public Function uiMstArea_DeleteRow(ByVal area_id As String) As Boolean
        Return DeleteMaster("master_area|area_id", area_id)
    End Function

    <WebMethod()>
    Public Function uiMstArea_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal area_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Return OpenRows(dataset, "tbl_MstArea_Temp", "master_area", "area_id", area_id)
    End Function

    <WebMethod()>
    Public Function uiMstDepartement_Save(ByRef objdst As System.Data.DataSet, ByVal Departement_id As String, ByVal username As String) As Boolean
        Return SaveMaster(objdst, Departement_id, username, "tbl_Departement_Temp|master_department|department_id", "tbl_MstUnit|master_unit|unit_id|department_id")
    End Function

    <WebMethod()>
    Public Function uiMstDepartement_DeleteRow(ByVal Departement_id As String) As Boolean
        Return DeleteMaster("master_department|department_id", Departement_id, "master_unit|department_id")
    End Function

    <WebMethod()>
    Public Function uiMstDepartement_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal departement_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Return OpenRows(dataset, "tbl_Departement_Temp", "master_department", "department_id", departement_id)
    End Function

    <WebMethod()>
    Public Function uiMstDepartement_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal departement_id As String) As Boolean
        Return OpenRows(dataset, "tbl_MstUnit", "master_unit", "department_id", departement_id)
    End Function

    <WebMethod()>
    Public Function uiMstDivision_Save(ByRef objdst As System.Data.DataSet, ByVal Division_id As String, ByVal username As String) As Boolean
        Return SaveMaster(objdst, Division_id, username, "tbl_MstDivision_Temp|master_division|division_id", "tbl_Departement_Temp|master_department|department_id|division_id")
    End Function

    <WebMethod()>
    Public Function uiMstDivision_DeleteRow(ByVal Division_id As String) As Boolean
        Return DeleteMaster("master_division|division_id", Division_id, "master_department|division_id")
    End Function

    <WebMethod()>
    Public Function uiMstDivision_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Division_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Return OpenRows(dataset, "tbl_MstDivision_Temp", "master_division", "division_id", Division_id)
    End Function

    <WebMethod()>
    Public Function uiMstDivision_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Division_id As String) As Boolean
        Return OpenRows(dataset, "tbl_MstDepartment", "master_department", "division_id", Division_id)
    End Function

    <WebMethod()>
    Public Function uiMstEmployeeType_Save(ByRef objdst As System.Data.DataSet, ByVal EmployeeType_id As String, ByVal username As String) As Boolean
        Return SaveMaster(objdst, EmployeeType_id, username, "tbl_Employeetype_Temp|master_employeetype|employeetype_id", "tbl_EmployeetypeDetil_Temp|master_employeetypedetail|employeetypedetail_id|employeetype_id")
    End Function

    <WebMethod()>
    Public Function uiMstEmployeeType_DeleteRow(ByVal EmployeeType_id As String) As Boolean
        Return DeleteMaster("master_employeetype|employeetype_id", EmployeeType_id, "master_employeetypedetail|employeetype_id")
    End Function

    <WebMethod()>
    Public Function uiMstEmployeeType_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal EmployeeType_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Return OpenRows(dataset, "tbl_Employeetype_Temp", "master_employeetype", "employeetype_id", EmployeeType_id)
    End Function

    <WebMethod()>
    Public Function uiMstEmployeeType_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal EmployeeType_id As String) As Boolean
        Return OpenRows(dataset, "tbl_MstEmployeetypedetail", "master_employeetypedetail", "employeetype_id", EmployeeType_id)
    End Function

    <WebMethod()>
    Public Function uiMstGrade_Save(ByRef objdst As System.Data.DataSet, ByVal Grade_id As String, ByVal username As String) As Boolean
        Return SaveMaster(objdst, Grade_id, username, "tbl_grade_Temp|master_grade|grade_id", "tbl_position_Temp|master_position|position_id|grade_id")
    End Function

    <WebMethod()>
    Public Function uiMstGrade_DeleteRow(ByVal Grade_id As String) As Boolean
        Return DeleteMaster("master_grade|grade_id", Grade_id, "master_position|grade_id")
    End Function

    <WebMethod()>
    Public Function uiMstGrade_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Grade_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Return OpenRows(dataset, "tbl_grade_Temp", "master_grade", "grade_id", Grade_id)
    End Function

    <WebMethod()>
    Public Function uiMstGrade_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Grade_id As String) As Boolean
        Return OpenRows(dataset, "tbl_MstPosition", "master_position", "grade_id", Grade_id)
    End Function

    <WebMethod()>
    Public Function uiMstLocation_Save(ByRef objdst As System.Data.DataSet, ByVal Location_id As String, ByVal username As String) As Boolean
        Return SaveMaster(objdst, Location_id, username, "tbl_location_Temp|master_location|location_id")
    End Function

    <WebMethod()>
    Public Function uiMstLocation_DeleteRow(ByVal Location_id As String) As Boolean
        Return DeleteMaster("master_location|location_id", Location_id)
    End Function

    <WebMethod()>
    Public Function uiMstLocation_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Location_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Return OpenRows(dataset, "tbl_location_Temp", "master_location", "location_id", Location_id)
    End Function

    <WebMethod()>
    Public Function uiMstOvertime_Save(ByRef objdst As System.Data.DataSet, ByVal Overtime_id As String, ByVal username As String) As Boolean
        Return SaveMaster(objdst, Overtime_id, username, "tbl_overtime_Temp|master_overtime|overtime_id", "tbl_overtimedetil_Temp|master_overtimedetail|overtimedetail_id|overtime_id")
    End Function

    <WebMethod()>
    Public Function uiMstOvertime_DeleteRow(ByVal Overtime_id As String) As Boolean
        Return DeleteMaster("master_overtime|overtime_id", Overtime_id, "master_overtimedetail|overtime_id")
    End Function

    <WebMethod()>
    Public Function uiMstOvertime_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Overtime_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Return OpenRows(dataset, "tbl_overtime_Temp", "master_overtime", "overtime_id", Overtime_id)
    End Function

    <WebMethod()>
    Public Function uiMstOvertime_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Overtime_id As String) As Boolean
        Return OpenRows(dataset, "tbl_MstOvertimedetail", "master_overtimedetail", "overtime_id", Overtime_id)
    End Function

    <WebMethod()>
    Public Function uiMstPKP_Save(ByRef objdst As System.Data.DataSet, ByVal PKP_id As String, ByVal username As String) As Boolean
        Return SaveMaster(objdst, PKP_id, username, "tbl_pkp_Temp|master_pkp|pkp_id")
    End Function

    <WebMethod()>
    Public Function uiMstPKP_DeleteRow(ByVal PKP_id As String) As Boolean
        Return DeleteMaster("master_pkp|pkp_id", PKP_id)
    End Function

    <WebMethod()>
    Public Function uiMstPKP_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal PKP_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Return OpenRows(dataset, "tbl_pkp_Temp", "master_pkp", "pkp_id", PKP_id)
    End Function

    <WebMethod()>
    Public Function uiMstplaceofbirth_Save(ByRef objdst As System.Data.DataSet, ByVal placeofbirth_id As String, ByVal username As String) As Boolean
        Return SaveMaster(objdst, placeofbirth_id, username, "tbl_placeofbirth_Temp|master_placeofbirth|placeofbirth_id")
    End Function

    <WebMethod()>
    Public Function uiMstplaceofbirth_DeleteRow(ByVal placeofbirth_id As String) As Boolean
        Return DeleteMaster("master_placeofbirth|placeofbirth_id", placeofbirth_id)
    End Function

    <WebMethod()>
    Public Function uiMstplaceofbirth_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal placeofbirth_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Return OpenRows(dataset, "tbl_placeofbirth_Temp", "master_placeofbirth", "placeofbirth_id", placeofbirth_id)
    End Function

    <WebMethod()>
    Public Function uiMstPTKP_Save(ByRef objdst As System.Data.DataSet, ByVal PTKP_id As String, ByVal username As String) As Boolean
        Return SaveMaster(objdst, PTKP_id, username, "tbl_ptkp_Temp|master_ptkp|ptkp_id")
    End Function

    <WebMethod()>
    Public Function uiMstPTKP_DeleteRow(ByVal PTKP_id As String) As Boolean
        Return DeleteMaster("master_ptkp|ptkp_id", PTKP_id)
    End Function

    <WebMethod()>
    Public Function uiMstPTKP_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal PTKP_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Return OpenRows(dataset, "tbl_ptkp_Temp", "master_ptkp", "ptkp_id", PTKP_id)
    End Function

    <WebMethod()>
    Public Function uiMstRace_Save(ByRef objdst As System.Data.DataSet, ByVal Race_id As String, ByVal username As String) As Boolean
        Return SaveMaster(objdst, Race_id, username, "tbl_race_Temp|master_race|race_id")
    End Function

    <WebMethod()>
    Public Function uiMstRace_DeleteRow(ByVal Race_id As String) As Boolean
        Return DeleteMaster("master_race|race_id", Race_id)
    End Function

    <WebMethod()>
    Public Function uiMstRace_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Race_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Return OpenRows(dataset, "tbl_race_Temp", "master_race", "race_id", Race_id)
    End Function

    <WebMethod()>
    Public Function uiMstSalaryPeriod_Save(ByRef objdst As System.Data.DataSet, ByVal SalaryPeriod_id As String, ByVal username As String) As Boolean
        Return SaveMaster(objdst, SalaryPeriod_id, username, "tbl_salaryperiod_Temp|master_salaryperiod|salaryperiod_id")
    End Function

    <WebMethod()>
    Public Function uiMstSalaryPeriod_DeleteRow(ByVal SalaryPeriod_id As String) As Boolean
        Return DeleteMaster("master_salaryperiod|salaryperiod_id", SalaryPeriod_id)
    End Function

    <WebMethod()>
    Public Function uiMstSalaryPeriod_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal SalaryPeriod_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Return OpenRows(dataset, "tbl_salaryperiod_Temp", "master_salaryperiod", "salaryperiod_id", SalaryPeriod_id)
    End Function

    <WebMethod()>
    Public Function uiMstShift_Save(ByRef objdst As System.Data.DataSet, ByVal Shift_id As String, ByVal username As String) As Boolean
        Return SaveMaster(objdst, Shift_id, username, "tbl_Shift_Temp|master_shift|shift_id")
    End Function

    <WebMethod()>
    Public Function uiMstShift_DeleteRow(ByVal Shift_id As String) As Boolean
        Return DeleteMaster("master_shift|shift_id", Shift_id)
    End Function

    <WebMethod()>
    Public Function uiMstShift_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Shift_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        OpenRows(dataset, "tbl_Shift_Temp", "master_shift", "shift_id", Shift_id)
        ' The screen's table spells the audit columns Shift_createby ... (ClsDataset.CreateTblMstShift).
        Spell(dataset.Tables(0), "Shift_create", "Shift_modify")
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstTHR_Save(ByRef objdst As System.Data.DataSet, ByVal THR_id As String, ByVal username As String) As Boolean
        Return SaveMaster(objdst, THR_id, username, "tbl_THR_Temp|master_thr|thr_id")
    End Function

    <WebMethod()>
    Public Function uiMstTHR_DeleteRow(ByVal THR_id As String) As Boolean
        Return DeleteMaster("master_thr|thr_id", THR_id)
    End Function

    <WebMethod()>
    Public Function uiMstTHR_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal THR_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Return OpenRows(dataset, "tbl_THR_Temp", "master_thr", "thr_id", THR_id)
    End Function

    ' uiMstTrainingType_Save and _DeleteRow are 007's (stubs/WebServices/007_ADM03MSTTRAINING.vb).

    <WebMethod()>
    Public Function uiMstTrainingType_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal trainingtype_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Return OpenRows(dataset, "tbl_TrainingType_Temp", "master_trainingtype", "trainingtype_id", trainingtype_id)
    End Function

    <WebMethod()>
    Public Function uiMstUMR_Save(ByRef objdst As System.Data.DataSet, ByVal UMR_id As String, ByVal username As String) As Boolean
        Return SaveMaster(objdst, UMR_id, username, "tbl_UMR_Temp|master_umr|umr_id")
    End Function

    <WebMethod()>
    Public Function uiMstUMR_DeleteRow(ByVal UMR_id As String) As Boolean
        Return DeleteMaster("master_umr|umr_id", UMR_id)
    End Function

    <WebMethod()>
    Public Function uiMstUMR_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal UMR_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Return OpenRows(dataset, "tbl_UMR_Temp", "master_umr", "umr_id", UMR_id)
    End Function

    <WebMethod()>
    Public Function uiMstworkschemamonth_Save(ByRef objdst As System.Data.DataSet, ByVal workschemamonth_id As String) As Boolean
        Return SaveMaster(objdst, workschemamonth_id, "", "tbl_MstWorkschemamonth_Temp|master_workschemamonth|workschemamonth_id", "tbl_MstWorkschemamonthdetail_Temp|master_workschemamonthdetail|workschemamonthdetail_id|workschemamonth_id")
    End Function

    <WebMethod()>
    Public Function uiMstworkschemamonth_DeleteRow(ByVal workschemamonth_id As String) As Boolean
        Return DeleteMaster("master_workschemamonth|workschemamonth_id", workschemamonth_id, "master_workschemamonthdetail|workschemamonth_id")
    End Function

    <WebMethod()>
    Public Function uiMstworkschemamonth_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal workschemamonth_month As String, ByVal workschemamonth_year As String, ByVal workschemamonth_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Return OpenRows(dataset, "tbl_MstWorkschemamonth_Temp", "master_workschemamonth", "workschemamonth_id", workschemamonth_id)
    End Function

    <WebMethod()>
    Public Function uiMstworkschemamonth_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal workschemamonth_month As String, ByVal workschemamonth_year As String, ByVal workschemamonth_id As String) As Boolean
        Return OpenRows(dataset, "tbl_MstWorkschemamonthdetail", "master_workschemamonthdetail", "workschemamonth_id", workschemamonth_id, "workschemamonthdetail_date")
    End Function
    <WebMethod()>
    Public Function uiMstEmployeepkwt_Save(ByRef objdst As System.Data.DataSet, ByVal id As String, ByVal username As String) As Boolean
        Return SaveMaster(objdst, id, username, "tbl_MstEmployeepkwt_Temp|master_employeepkwt|employee_id")
    End Function

    <WebMethod()>
    Public Function uiMstPkwt_DeleteRow(ByVal id As String) As Boolean
        Return DeleteMaster("master_employeepkwt|employee_id", id)
    End Function

    <WebMethod()>
    Public Function uiMstEmployeePkwt_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Return OpenRows(dataset, "tbl_MstEmployeepkwt_Temp", "empMstEmployeepkwt_Select", "employee_id", id)
    End Function

    ''' <summary>
    ''' Adds to the work schema a day row for each date of the month that it lacks (Saturday and
    ''' Sunday "Libur", other days "Kerja") and returns the month's rows.
    ''' </summary>
    <WebMethod()>
    Public Function uiMstworkschemamonth_GetWorkschemaMonthNew(ByRef dataset As System.Data.DataSet, ByVal workschemamonth_month As String, ByVal workschemamonth_year As String, ByVal workschemamonth_id As String) As Boolean
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand( _
            "INSERT INTO master_workschemamonthdetail (workschemamonth_id, workschemamonthdetail_date, workschemamonthdetail_code, workschemamonthdetail_createdate) " & _
            "SELECT @id, d, CASE WHEN extract(isodow FROM d) >= 6 THEN 'Libur' ELSE 'Kerja' END, now() " & _
            "FROM generate_series(make_date(@year, @month, 1), make_date(@year, @month, 1) + interval '1 month' - interval '1 day', interval '1 day') AS d " & _
            "WHERE NOT EXISTS (SELECT 1 FROM master_workschemamonthdetail x WHERE x.workschemamonth_id = @id AND x.workschemamonthdetail_date = d)", connection)
            command.Parameters.AddWithValue("@id", workschemamonth_id)
            command.Parameters.AddWithValue("@year", CInt(workschemamonth_year))
            command.Parameters.AddWithValue("@month", CInt(workschemamonth_month))
            command.ExecuteNonQuery()
        End Using
        Return OpenRows(dataset, "tbl_MstWorkschemamonthdetail", "master_workschemamonthdetail", "workschemamonth_id", workschemamonth_id, "workschemamonthdetail_date")
    End Function

    ''' <summary>
    ''' Saves the master table named by master ("sent name|database table|key") and then each detail
    ''' ("sent name|database table|key|parent key"), stamping the audit columns; Added detail rows get
    ''' the saved master's id (the client writes it into its rows only after it copied them), or id
    ''' when no master was sent, and their own id from the database (the client numbers them 10, 20 ...
    ''' locally). objdst comes back with the saved rows under the names sent.
    ''' </summary>
    Private Shared Function SaveMaster(ByRef objdst As DataSet, ByVal id As String, ByVal username As String, ByVal master As String, ByVal ParamArray details() As String) As Boolean
        Dim result As New DataSet
        Dim parentId As String = id
        Dim m() As String = master.Split("|"c)
        If objdst.Tables.Contains(m(0)) Then
            Stamp(objdst.Tables(m(0)), username)
            Dim saved As DataTable = SaveTable(objdst.Tables(m(0)), m(1), m(2))
            result.Tables.Add(saved)
            If saved.Rows.Count > 0 Then parentId = Convert.ToString(saved.Rows(0)(m(2))).Trim()
        End If
        For Each detail As String In details
            Dim d() As String = detail.Split("|"c)
            If Not objdst.Tables.Contains(d(0)) Then Continue For
            For Each row As DataRow In objdst.Tables(d(0)).Rows
                If row.RowState = DataRowState.Added AndAlso parentId <> "" AndAlso parentId <> "0" Then row(d(3)) = parentId
                If row.RowState = DataRowState.Added Then row(d(2)) = DBNull.Value
            Next
            Stamp(objdst.Tables(d(0)), username)
            result.Tables.Add(SaveTable(objdst.Tables(d(0)), d(1), d(2)))
        Next
        objdst = result
        Return True
    End Function

    ''' <summary>Sets *createby/*createdate on added rows and *modifyby/*modifydate on modified ones.</summary>
    Private Shared Sub Stamp(ByVal table As DataTable, ByVal username As String)
        For Each row As DataRow In table.Rows
            Dim prefix As String = If(row.RowState = DataRowState.Added, "create", If(row.RowState = DataRowState.Modified, "modify", Nothing))
            If prefix Is Nothing Then Continue For
            For Each column As DataColumn In table.Columns
                Dim name As String = column.ColumnName.ToLowerInvariant()
                If name.EndsWith(prefix & "date") Then row(column) = Now
                If name.EndsWith(prefix & "by") AndAlso Not String.IsNullOrEmpty(username) Then row(column) = username
            Next
        Next
    End Sub

    ''' <summary>Deletes the rows of each child ("table|parent key") of the record, then the record ("table|key").</summary>
    Private Shared Function DeleteMaster(ByVal master As String, ByVal id As String, ByVal ParamArray children() As String) As Boolean
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("", connection)
            command.Parameters.AddWithValue("@id", id)
            For Each child As String In children
                command.CommandText = "DELETE FROM " & child.Split("|"c)(0) & " WHERE " & child.Split("|"c)(1) & " = @id"
                command.ExecuteNonQuery()
            Next
            command.CommandText = "DELETE FROM " & master.Split("|"c)(0) & " WHERE " & master.Split("|"c)(1) & " = @id"
            Return command.ExecuteNonQuery() > 0
        End Using
    End Function

    ''' <summary>Returns in dataset, as table name, the rows of source whose column equals id, in order when one is given (texts default to blank).</summary>
    Private Shared Function OpenRows(ByRef dataset As DataSet, ByVal name As String, ByVal source As String, ByVal column As String, ByVal id As String, Optional ByVal order As String = "") As Boolean
        dataset = New DataSet
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("SELECT * FROM " & source & " WHERE " & column & " = @id" & If(order = "", "", " ORDER BY " & order), connection)
            command.Parameters.AddWithValue("@id", If(id, ""))
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(dataset, name)
            End Using
        End Using
        ' As in the screens' own tables, a text the user leaves out of a new row is blank, not null.
        For Each c As DataColumn In dataset.Tables(name).Columns
            If c.DataType Is GetType(String) Then c.DefaultValue = ""
        Next
        Return True
    End Function
End Class
