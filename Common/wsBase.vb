Imports System.Web.Services
Imports System.Web.Services.Protocols

''' <summary>
''' SOAP client for the generic methods of the service that uiBase's data helpers call (written
''' like the parts' generated proxies, with just those methods).
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 WebServiceBindingAttribute(Name:="wsSoap", [Namespace]:="http://tempuri.org/")> _
Public Class wsBase
    Inherits SoapHttpClientProtocol

    ''' <summary>
    ''' The action name and the wrapped literal style make each argument travel as an element named
    ''' after its parameter, so these names must match the service's.
    ''' </summary>
    <SoapDocumentMethodAttribute("http://tempuri.org/DataFill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
    Public Function DataFill(ByRef dataset As DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' Invoke sends the array in parameter order and returns the return value first, then each
        ' ByRef argument in declared order.
        Dim results() As Object = Me.Invoke("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password})
        ' The caller's dataset is replaced by the one the service sent back, so rows filled on the
        ' server reach the caller.
        dataset = CType(results(1), DataSet)
        ' The service's own success flag is returned.
        Return CType(results(0), Boolean)
    End Function

    <SoapDocumentMethodAttribute("http://tempuri.org/DataFillPage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
    Public Function DataFillPage(ByRef dataset As DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' Like DataFill, but currpage and page travel between criteria and channel_id, so the
        ' array must keep that order.
        Dim results() As Object = Me.Invoke("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password})
        ' The dataset is again at index 1, being the only ByRef parameter.
        dataset = CType(results(1), DataSet)
        Return CType(results(0), Boolean)
    End Function

    <SoapDocumentMethodAttribute("http://tempuri.org/DataFillUserParam", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
    Public Function DataFillUserParam(ByRef dataset As DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByRef slength As Double) As Boolean
        ' With dataset and slength both ByRef, the response carries three values: the flag, the
        ' dataset and slength.
        Dim results() As Object = Me.Invoke("DataFillUserParam", New Object() {dataset, procedure, user, criteria, slength})
        dataset = CType(results(1), DataSet)
        ' Slength is the second ByRef parameter, hence index 2; the caller's variable receives the
        ' service's value.
        slength = CType(results(2), Double)
        Return CType(results(0), Boolean)
    End Function
End Class
