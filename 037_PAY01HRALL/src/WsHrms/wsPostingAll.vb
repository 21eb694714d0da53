Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WsHrms

    ''' <summary>
    ''' SOAP client for the wsPostingAll service: the period checks and the posting of all employees
    ''' of a month that uiTrnPayrollPostingAll calls. Url starts from the part's settings.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsPostingAllSoap", [Namespace]:="http://tempuri.org/")> _
    Public Class wsPostingAll
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' The base SoapHttpClientProtocol is built first, and then Url is set from the part's
        ''' settings. A caller can overwrite Url afterwards, and the screens do so with ServiceUrl.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.Url = Global.PAY01HRALL.My.MySettings.Default.PAY01HRALL_WsHrms_wsPostingAll
        End Sub

        ''' <summary>
        ''' Each method below sends a document/literal, wrapped SOAP request with the named action
        ''' under the tempuri namespace. Invoke sends the arguments in the order of the object
        ''' array, so that order must match the service's parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Getposting", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function Getposting(ByVal tahun As String, ByVal bulan As String) As Integer
            ' Invoke returns the response parts as an array, and element 0 is the return value,
            ' cast here to Integer. A SOAP fault arrives as an exception thrown by Invoke, not as
            ' a value.
            Dim results() As Object = Me.Invoke("Getposting", New Object() {tahun, bulan})
            Return CType(results(0), Integer)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Getpayroll", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function Getpayroll(ByVal tahun As String, ByVal bulan As String) As Integer
            ' Same pattern as Getposting: tahun then bulan, with the Integer result taken from
            ' element 0.
            Dim results() As Object = Me.Invoke("Getpayroll", New Object() {tahun, bulan})
            Return CType(results(0), Integer)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Getclosing", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function Getclosing(ByVal tahun As String, ByVal bulan As String) As Integer
            ' Same shape again; a failed call throws rather than returning a default.
            Dim results() As Object = Me.Invoke("Getclosing", New Object() {tahun, bulan})
            Return CType(results(0), Integer)
        End Function

        ''' <summary>
        ''' ds is ByRef. It is sent with the request, and afterwards the caller's variable refers to
        ''' the DataSet the service returned.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrn03Payroll_PostingAll", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiTrn03Payroll_PostingAll(ByRef ds As System.Data.DataSet, ByVal payroll_month As String, ByVal payroll_year As String) As Boolean
            Dim results() As Object = Me.Invoke("uiTrn03Payroll_PostingAll", New Object() {ds, payroll_month, payroll_year})
            ' For a wrapped call, results(1) carries the returned value of the ByRef ds parameter
            ' and results(0) the Boolean return. Changing the parameter list would shift these
            ' positions.
            ds = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnPayroll_PostingInsert", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiTrnPayroll_PostingInsert(ByVal payroll_month As String, ByVal payroll_year As String, ByVal employee_id As String) As Boolean
            ' Posts a single employee. The argument order here is payroll_month, payroll_year,
            ' employee_id, unlike the checks above, which take tahun first.
            Dim results() As Object = Me.Invoke("uiTrnPayroll_PostingInsert", New Object() {payroll_month, payroll_year, employee_id})
            Return CType(results(0), Boolean)
        End Function
    End Class

End Namespace
