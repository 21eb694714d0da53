' Stand-in server side of part 021_EMP01HRINFO (uiMstEmployee, the employee master): its web
' methods on master_employee and the employee's line tables.
Imports System.Web.Services
Imports Npgsql

Partial Public Class ws
    ''' <summary>The line tables: name the screen sends ("…_Temp") and opens, database table, key.</summary>
    Private Shared ReadOnly Emp021Details As String()() = {
        New String() {"tbl_MstEmployeeeducation", "master_employeeeducation", "employeeeducation_id", "emp021_Education"},
        New String() {"tbl_MstEmployeeTrainingExp", "master_employeetrainingexp", "employeetrainingexp_id", "emp021_TrainingExp"},
        New String() {"tbl_MstEmployeefamily", "master_employeefamily", "employeefamily_id", "emp021_Family"},
        New String() {"tbl_MstEmployeeWorkExp", "master_employeeworkexp", "employeeworkexp_id", "emp021_WorkExp"},
        New String() {"tbl_MstEmployeeRelation", "master_employeerelation", "employeerelation_id", "emp021_Relation"},
        New String() {"tbl_MstEmployeeContract", "master_employeecontract", "employeecontract_id", "emp021_Contract"},
        New String() {"tbl_MstEmployeemutation", "master_employeemutation", "employeemutation_id", "emp021_Mutation"},
        New String() {"tbl_MstEmployeerekening", "master_employeerekening", "employeerekening_id", "emp021_Rekening"}}

    Private Shared Function Emp021Lines(ByVal index As Integer, ByVal employee_id As String) As DataSet
        Return EmployeeRows(Emp021Details(index)(3), Emp021Details(index)(0), employee_id)
    End Function

    <WebMethod()>
    Public Function uiMstEmployee_OpenRowHeader(ByRef dataset As DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = EmployeeRows("empMstEmployee_Select", "tbl_MstEmployee_Temp", Employee_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstEmployee_OpenRowDetil(ByRef dataset As DataSet, ByVal employee_id As String) As Boolean
        dataset = Emp021Lines(0, employee_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstEmployee_OpenRowTrainingExp(ByRef dataset As DataSet, ByVal employee_id As String) As Boolean
        dataset = Emp021Lines(1, employee_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstEmployee_OpenRowFamily(ByRef dataset As DataSet, ByVal employee_id As String) As Boolean
        dataset = Emp021Lines(2, employee_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstEmployee_OpenRowWorkExp(ByRef dataset As DataSet, ByVal employee_id As String) As Boolean
        dataset = Emp021Lines(3, employee_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstEmployee_OpenRowRelation(ByRef dataset As DataSet, ByVal employee_id As String) As Boolean
        dataset = Emp021Lines(4, employee_id)
        Return True
    End Function

    ' uiMstEmployee_OpenRowContract and _OpenRowMutation are 027's (the same screen's methods).

    <WebMethod()>
    Public Function uiMstEmployee_OpenRowrekening(ByRef dataset As DataSet, ByVal employee_id As String) As Boolean
        dataset = Emp021Lines(7, employee_id)
        Return True
    End Function

    ''' <summary>
    ''' Saves the record ("tbl_MstEmployee_Temp"; a new one without an id takes the next from
    ''' emp021_employee_seq; 027's proxy also sends ext) and the line tables ("tbl_MstEmployee…_Temp") by their RowState; added
    ''' lines belong to the record and take new ids. Sends the record back as saved.
    ''' </summary>
    <WebMethod()>
    Public Function uiMstEmployee_Save(ByRef objdst As DataSet, ByVal Employee_id As String, ByVal username As String, ByVal ext As String) As Boolean
        Dim result As New DataSet
        Dim master As DataTable = objdst.Tables("tbl_MstEmployee_Temp")
        If master IsNot Nothing Then
            For Each row As DataRow In master.Rows
                If row.RowState = DataRowState.Added Then
                    If String.IsNullOrWhiteSpace(If(TryCast(row("employee_id"), String), "")) Then
                        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand("SELECT 'E' || lpad(nextval('emp021_employee_seq')::text, 4, '0')", connection)
                            row("employee_id") = CStr(command.ExecuteScalar())
                        End Using
                    End If
                    row("employee_createby") = username
                    row("employee_createdate") = Now
                ElseIf row.RowState = DataRowState.Modified Then
                    row("employee_modifyby") = username
                    row("employee_modifydate") = Now
                End If
                If row.RowState <> DataRowState.Deleted Then Employee_id = CStr(row("employee_id"))
            Next
            Dim saved As DataTable = SaveTable(master, "master_employee", "employee_id")
            saved.TableName = "tbl_MstEmployee_Temp"
            result.Tables.Add(saved)
        End If
        For Each detail As String() In Emp021Details
            Dim table As DataTable = Nothing
            For Each t As DataTable In objdst.Tables
                If String.Equals(t.TableName, detail(0) & "_Temp", StringComparison.OrdinalIgnoreCase) Then table = t
            Next
            If table Is Nothing Then Continue For
            Dim audit As String = detail(2).Replace("_id", "")
            For Each row As DataRow In table.Rows
                If row.RowState = DataRowState.Added Then
                    row("employee_id") = Employee_id
                    row(detail(2)) = DBNull.Value
                    If table.Columns.Contains(audit & "_createby") Then row(audit & "_createby") = username : row(audit & "_createdate") = Now
                ElseIf row.RowState = DataRowState.Modified AndAlso table.Columns.Contains(audit & "_modifyby") Then
                    row(audit & "_modifyby") = username : row(audit & "_modifydate") = Now
                End If
            Next
            SaveTable(table, detail(1), detail(2))
        Next
        objdst = result
        Return True
    End Function
End Class

''' <summary>
''' The photo upload of uiMstEmployee (imagesupload.ashx?id=employee_id, a multipart form with
''' one file): the employee's photo is stored and named on his record as 027's UploadFile does,
''' where the screens and the print load it (TransientStorage/). The image server's page
''' (imagesupload.php, web.config) stores the file as Image/&lt;id&gt;&lt;extension&gt; under the host's folder.
''' </summary>
Public Class ImageUpload
    Implements System.Web.IHttpHandler

    Public ReadOnly Property IsReusable As Boolean Implements System.Web.IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As System.Web.HttpContext) Implements System.Web.IHttpHandler.ProcessRequest
        Dim id As String = System.IO.Path.GetFileName(If(context.Request.QueryString("id"), "").Trim)
        If id = "" OrElse context.Request.Files.Count = 0 Then
            context.Response.StatusCode = 400
            Return
        End If
        Dim file As System.Web.HttpPostedFile = context.Request.Files(0)
        If context.Request.FilePath.EndsWith("imagesupload.ashx", StringComparison.OrdinalIgnoreCase) Then
            Call New ws().UploadFile(New System.IO.BinaryReader(file.InputStream).ReadBytes(file.ContentLength), file.FileName, id)
            Return
        End If
        Dim folder As String = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Image")
        System.IO.Directory.CreateDirectory(folder)
        file.SaveAs(System.IO.Path.Combine(folder, id & System.IO.Path.GetExtension(file.FileName)))
    End Sub
End Class
