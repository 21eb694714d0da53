Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsHRMS

    ''' <summary>
    ''' SOAP client for the wsHRMS02 service: the blocking payroll operations the uiTrnPayroll,
    ''' uiTrnPayrollPosting, uiTrnPayrollUnposting and uiTrnPayrollClosing screens call. Url starts
    ''' from the part's settings.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsHRMS02Soap", [Namespace]:="http://tempuri.org/")> _
    Public Class wsHRMS02
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Each instance keeps its own Url and other SoapHttpClientProtocol settings. Every method
        ''' below sends one blocking HTTP request on the calling thread and returns only when the
        ''' reply has been read or an exception is thrown.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            ' The address is read once here, so a caller that needs a different server must assign
            ' Url after construction and before the first call.
            Me.Url = Global.PAY01HR.My.MySettings.Default.PAY01HR_wsHRMS_wsHRMS02
        End Sub

        ''' <summary>
        ''' With literal, wrapped style, the request element takes the method's name and each child
        ''' element takes a parameter's name. The parameter names, casing included, are therefore
        ''' part of the wire format: renaming Payroll_Year to payroll_year would send a different
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnPayroll_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiTrnPayroll_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Payroll_Year As String, ByVal Payroll_Month As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Invoke locates this method by the name string, so the string must match the method
            ' name exactly. Values in the array are paired with parameters by position, so their
            ' order must follow the signature.
            Dim results() As Object = Me.Invoke("uiTrnPayroll_OpenRowHeader", New Object() {dataset, Payroll_Year, Payroll_Month, username, usernameweb, user_password})
            ' The reply array holds the return value at index 0, followed by the ByRef parameters
            ' in declaration order. Index 1 is the dataset the service sent back, and it replaces
            ' the caller's reference.
            dataset = CType(results(1), System.Data.DataSet)
            ' SOAP faults and transport errors surface as exceptions from Invoke. Reaching this
            ' line means a reply arrived, and the Boolean is whatever the service returned.
            Return CType(results(0), Boolean)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnPayroll_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiTrnPayroll_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Payroll_Year As String, ByVal Payroll_Month As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' This call has the same shape as the header call: the dataset goes out in the
            ' request, and the reference is then overwritten with results(1).
            Dim results() As Object = Me.Invoke("uiTrnPayroll_OpenRowDetil", New Object() {dataset, Payroll_Year, Payroll_Month, username, usernameweb, user_password})
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Year comes before month here, as in the open calls. After the call the caller's objdst
        ''' points to the dataset from the reply, not the one it passed in.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnPayroll_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiTrnPayroll_Save(ByRef objdst As System.Data.DataSet, ByVal payroll_Year As String, ByVal payroll_month As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiTrnPayroll_Save", New Object() {objdst, payroll_Year, payroll_month, username})
            objdst = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Month comes before year here, the reverse of the open and save calls. Both are strings,
        ''' so positional arguments given in the other order swap the two values with no compile
        ''' error.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnPayroll_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiTrnPayroll_DeleteRow(ByVal payroll_month As String, ByVal payroll_year As String) As Boolean
            ' There are no ByRef parameters, so the reply array carries only the return value at
            ' index 0.
            Dim results() As Object = Me.Invoke("uiTrnPayroll_DeleteRow", New Object() {payroll_month, payroll_year})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Posting is declared as a string, so whatever text the caller passes goes to the service
        ''' unchanged, with no Boolean conversion.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnPayroll_Closing", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiTrnPayroll_Closing(ByVal payroll_month As String, ByVal payroll_year As String, ByVal department_id As String, ByVal Posting As String) As Boolean
            Dim results() As Object = Me.Invoke("uiTrnPayroll_Closing", New Object() {payroll_month, payroll_year, department_id, Posting})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' This has the same signature as the closing call but a different SOAP action. Calling the
        ''' wrong one of the two sends identical data to a different operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnPayroll_Posting", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiTrnPayroll_Posting(ByVal payroll_month As String, ByVal payroll_year As String, ByVal department_id As String, ByVal Posting As String) As Boolean
            Dim results() As Object = Me.Invoke("uiTrnPayroll_Posting", New Object() {payroll_month, payroll_year, department_id, Posting})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Among the posting calls, this is the only one with a ByRef dataset, so it both sends ds
        ''' and replaces it from the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrn03Payroll_Posting", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiTrn03Payroll_Posting(ByRef ds As System.Data.DataSet, ByVal payroll_month As String, ByVal payroll_year As String, ByVal department_id As String) As Boolean
            ' ds is first in the array because it is the first parameter. The month, year and
            ' department values follow in the signature's order.
            Dim results() As Object = Me.Invoke("uiTrn03Payroll_Posting", New Object() {ds, payroll_month, payroll_year, department_id})
            ' The reply has the return value at index 0 and ds at index 1, the only ByRef
            ' parameter.
            ds = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' The third argument is employee_id, not department_id, so this call targets one employee
        ''' rather than a department.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnPayroll_PostingInsert", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiTrnPayroll_PostingInsert(ByVal payroll_month As String, ByVal payroll_year As String, ByVal employee_id As String) As Boolean
            ' Only the Boolean comes back, so any rows created by the service are not visible to
            ' the caller from this reply.
            Dim results() As Object = Me.Invoke("uiTrnPayroll_PostingInsert", New Object() {payroll_month, payroll_year, employee_id})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' This takes the same month, year and department values as the posting call but sends no
        ''' Posting flag.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnPayroll_PostingResult", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiTrnPayroll_PostingResult(ByVal payroll_month As String, ByVal payroll_year As String, ByVal department_id As String) As Boolean
            ' Only a Boolean is returned; any result data has to be fetched through a call that
            ' returns a dataset.
            Dim results() As Object = Me.Invoke("uiTrnPayroll_PostingResult", New Object() {payroll_month, payroll_year, department_id})
            Return CType(results(0), Boolean)
        End Function
    End Class

End Namespace
