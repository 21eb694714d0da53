Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace wsHRMS
    ''' <summary>
    ''' SOAP client for the employee transfer and contract methods uiMstEmpUpdate calls (synchronous,
    ''' written like the parts' generated proxies; the screen sets Url from ServiceUrl on Load).
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     WebServiceBindingAttribute(Name:="wsMUTASISoap", [Namespace]:="http://tempuri.org/")> _
    Public Class wsMUTASI
        Inherits SoapHttpClientProtocol

        ''' <summary>
        ''' Invoke looks this method up by the name passed to it, so the string must stay equal to
        ''' the method's own name, and the attribute supplies the SOAPAction and the wrapped,
        ''' literal message shape the service expects.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiMstEmployee_Save(ByRef objdst As DataSet, ByVal Employee_id As String, ByVal username As String, ByVal ext As String) As Boolean
            ' Invoke sends the arguments in this order and blocks until the response arrives; the
            ' array it returns holds the return value first, then each ByRef parameter in
            ' declaration order.
            Dim results() As Object = Me.Invoke("uiMstEmployee_Save", New Object() {objdst, Employee_id, username, ext})
            ' The caller's variable is replaced by the DataSet read from the response, so
            ' references to the DataSet passed in no longer see the service's changes.
            objdst = CType(results(1), DataSet)
            ' A SOAP fault comes out of Invoke as an exception, so a False here is the service's
            ' own answer rather than a transport failure.
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiMstEmployee_DeleteRow(ByVal Employee_id As String) As Boolean
            ' With no ByRef parameter, the returned array holds only the Boolean at index 0.
            Dim results() As Object = Me.Invoke("uiMstEmployee_DeleteRow", New Object() {Employee_id})
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiMstEmployee_OpenRowHeader(ByRef dataset As DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Credentials travel in the same request as the id, in the five-argument order the
            ' service reads them.
            Dim results() As Object = Me.Invoke("uiMstEmployee_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password})
            dataset = CType(results(1), DataSet)
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_OpenRowMutation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiMstEmployee_OpenRowMutation(ByRef dataset As DataSet, ByVal employee_id As String) As Boolean
            ' Same round trip as the header call, with only the employee id sent; the filled
            ' DataSet comes back at index 1.
            Dim results() As Object = Me.Invoke("uiMstEmployee_OpenRowMutation", New Object() {dataset, employee_id})
            dataset = CType(results(1), DataSet)
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_OpenRowContract", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiMstEmployee_OpenRowContract(ByRef dataset As DataSet, ByVal employee_id As String) As Boolean
            ' Same shape as the mutation call: the id goes out, and the DataSet is swapped for the
            ' one in the response.
            Dim results() As Object = Me.Invoke("uiMstEmployee_OpenRowContract", New Object() {dataset, employee_id})
            dataset = CType(results(1), DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' The XmlElement attribute sends f as base64 text inside a single request body, so each 3
        ''' bytes become 4 characters; a 300 KB file travels as about 400 KB.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://tempuri.org/UploadFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function UploadFile(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal f() As Byte, ByVal fileName As String, ByVal employee_id As String) As String
            ' Nothing is passed ByRef, so the string answer is the only element read back.
            Dim results() As Object = Me.Invoke("UploadFile", New Object() {f, fileName, employee_id})
            Return CType(results(0), String)
        End Function
    End Class
End Namespace
