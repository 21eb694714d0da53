Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace WSServices
    ''' <summary>SOAP client of the project budget service, with the methods the part calls.</summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     WebServiceBindingAttribute(Name:="wsBGT03Soap", [Namespace]:="http://tempuri.org/")> _
    Partial Public Class wsBGT03
        Inherits SoapHttpClientProtocol

        ''' <summary>
        ''' The endpoint comes from application settings when the object is built, so changing that
        ''' setting affects new instances only, without touching this class.
        ''' </summary>
        Public Sub New()
            Me.Url = My.MySettings.Default.GALREZA_WSServices_wsBGT03
        End Sub

        ''' <summary>
        ''' This is a document/literal wrapped binding. The action URI and the two namespaces must
        ''' match what the service expects, or the request cannot be read on the server.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://tempuri.org/DataFill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function DataFill(ByRef dataset As DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Invoke maps this array by position onto the parameter list above, so the order here
            ' must match the signature. Adding a parameter means changing both.
            Dim results() As Object = Me.Invoke("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password})
            ' The response holds the return value first and then the ByRef dataset, so the
            ' caller's variable is reassigned to the DataSet read from the reply rather than
            ' filled in place.
            dataset = CType(results(1), DataSet)
            ' Index 0 is the service's Boolean result, passed back unchanged.
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' This is the same exchange as DataFill with one extra Integer, limit, sent between
        ''' criteria and channel_id. The proxy passes it through as given.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://tempuri.org/DataFillLimit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function DataFillLimit(ByRef dataset As DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            Dim results() As Object = Me.Invoke("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id, username, usernameweb, user_password})
            ' As in DataFill, index 1 holds the returned dataset.
            dataset = CType(results(1), DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' This works like DataFill, with currpage and page sent as two Integers after criteria.
        ''' The proxy passes them through without checking their range.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://tempuri.org/DataFillPage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function DataFillPage(ByRef dataset As DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            Dim results() As Object = Me.Invoke("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password})
            dataset = CType(results(1), DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' The dataset goes out ByVal and only the Boolean at index 0 is read, so nothing from the
        ''' reply changes the caller's DataSet.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://tempuri.org/uiTrnMaster_Project_SaveMaster", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiTrnMaster_Project_SaveMaster(ByVal projectid As String, ByVal dataset As DataSet, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            Return CType(Me.Invoke("uiTrnMaster_Project_SaveMaster", New Object() {projectid, dataset, username, usernameweb, user_password})(0), Boolean)
        End Function

        ''' <summary>
        ''' This and the calls below send only identifiers plus the three credential strings, and
        ''' read back just the Boolean at index 0.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://tempuri.org/uiTrnMaster_Project_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiTrnMaster_Project_DeleteRow(ByVal project_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            Return CType(Me.Invoke("uiTrnMaster_Project_DeleteRow", New Object() {project_id, username, usernameweb, user_password})(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/Propose_Approved", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function Propose_Approved(ByVal project_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            Return CType(Me.Invoke("Propose_Approved", New Object() {project_id, username, usernameweb, user_password})(0), Boolean)
        End Function

        ''' <summary>
        ''' closed_id is sent as an Integer after project_id, and the proxy does not validate it.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://tempuri.org/uiTrnMaster_Closed", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiTrnMaster_Closed(ByVal project_id As String, ByVal closed_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            Return CType(Me.Invoke("uiTrnMaster_Closed", New Object() {project_id, closed_id, username, usernameweb, user_password})(0), Boolean)
        End Function
    End Class
End Namespace
