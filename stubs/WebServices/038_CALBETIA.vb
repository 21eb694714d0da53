' Stand-in server side of part 038_CALBETIA (uiMstEmployeepremi): the employee header and the
' premium lines (master_itempajak) of an employee. EmployeeHeader and MonthRows are 002's.
Imports System.Web.Services

Partial Public Class ws
    <WebMethod()>
    Public Function uiMstPremi_OpenRowHeader(ByRef dataset As DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = EmployeeHeader(Employee_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstPremi_OpenRowDetil(ByRef dataset As DataSet, ByVal Employee_id As String) As Boolean
        dataset = MonthRows("master_itempajak", "employee_id", Employee_id, "tbl_MstItempajak")
        Return True
    End Function

    ''' <summary>Applies the rows of table tbl_MstItempajak_Temp (keyed by employee, year, month, item).</summary>
    <WebMethod()>
    Public Function uiMstPremi_Save(ByRef objdst As DataSet, ByVal Employee_id As String, ByVal username As String) As Boolean
        Dim table As DataTable = objdst.Tables("tbl_MstItempajak_Temp")
        If table Is Nothing Then Return True
        StampAudit(table, "itempajak", username)
        objdst = New DataSet
        objdst.Tables.Add(SaveTable(table, "master_itempajak", "employee_id", "tahun", "bulan", "item"))
        Return True
    End Function
End Class
