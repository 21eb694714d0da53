Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace wsRekapSal
    ''' <summary>
    ''' SOAP client for the salary recap service, with the methods the recap workers call.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     WebServiceBindingAttribute(Name:="wsRekapSalSoap", [Namespace]:="http://tempuri.org/")> _
    Public Class wsRekapSal
        Inherits SoapHttpClientProtocol

        ''' <summary>
        ''' Starts from the address in MySettings. The recap workers replace Url right after
        ''' constructing.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.Url = My.MySettings.Default.HRDSALRPT_wsRekapSal_wsRekapSal
        End Sub

        ''' <summary>
        ''' Document/literal, wrapped. The action URI and namespace must match what the service
        ''' declares, or the call fails.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportRekapAll", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function RetrieveReportRekapAll(ByRef dataset As System.Data.DataSet, ByVal department_id As String, ByVal unit_id As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Invoke serialises this array in order, so it must keep the order of the service's
            ' parameters. The dataset also goes out as input because it is ByRef.
            Dim results() As Object = Me.Invoke("RetrieveReportRekapAll", New Object() {dataset, department_id, unit_id, tahun, bulan, username, usernameweb, user_password})
            ' results(0) is the return value and results(1) is the returned dataset. It replaces
            ' the caller's DataSet reference rather than filling the old object.
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportRekapDiv", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function RetrieveReportRekapDiv(ByRef dataset As System.Data.DataSet, ByVal division_id As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The same pattern as RetrieveReportRekapAll, with a single division id in place of
            ' department and unit.
            Dim results() As Object = Me.Invoke("RetrieveReportRekapDiv", New Object() {dataset, division_id, tahun, bulan, username, usernameweb, user_password})
            dataset = CType(results(1), System.Data.DataSet)
            ' The recap workers shown ignore this Boolean and look only at the dataset.
            Return CType(results(0), Boolean)
        End Function
    End Class
End Namespace
