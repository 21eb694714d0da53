Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace td03bd
    ''' <summary>SOAP client of the vendor proposal (bidder) service, with the methods the part calls.</summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     WebServiceBindingAttribute(Name:="wsTD03BDSoap", [Namespace]:="http://tempuri.org/")> _
    Partial Public Class wsTD03BD
        Inherits SoapHttpClientProtocol

        ''' <summary>
        ''' Each new proxy starts at the address in MySettings, and assigning Url afterwards
        ''' redirects every later call.
        ''' </summary>
        Public Sub New()
            Me.Url = My.MySettings.Default.DALROLOR_td03bd_wsTD03BD
        End Sub

        ''' <summary>
        ''' The action URI, namespaces and Wrapped literal style must match the service's
        ''' description, and the name given to Invoke must be this method's own name.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://tempuri.org/DataFill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function DataFill(ByRef dataset As DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The argument array follows the declared parameter order exactly, so reordering it
            ' sends values under the wrong request elements.
            Dim results() As Object = Me.Invoke("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password})
            ' Invoke returns the Boolean result first and then each ByRef parameter in declared
            ' order, so results(1) is the dataset the service sent back. It replaces the caller's
            ' object rather than being merged into it.
            dataset = CType(results(1), DataSet)
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/DataFillLimit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function DataFillLimit(ByRef dataset As DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' limit sits between criteria and channel_id, as in the signature, and is sent as an
            ' integer element.
            Dim results() As Object = Me.Invoke("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id, username, usernameweb, user_password})
            dataset = CType(results(1), DataSet)
            ' The result has the same layout as DataFill: index 0 is the Boolean and index 1 the
            ' returned dataset.
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/DataFillPage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function DataFillPage(ByRef dataset As DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' currpage and page both come before channel_id, and swapping them here would send
            ' each value under the other's element.
            Dim results() As Object = Me.Invoke("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password})
            dataset = CType(results(1), DataSet)
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/uiTrnBidder_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiTrnBidder_Save(ByVal bidder_id As String, ByRef dataset As DataSet, ByVal username As String) As Boolean
            ' dataset is the second argument but the only ByRef one, so the returned copy is still
            ' results(1). bidder_id is ByVal and is not sent back.
            Dim results() As Object = Me.Invoke("uiTrnBidder_Save", New Object() {bidder_id, dataset, username})
            dataset = CType(results(1), DataSet)
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/uiTrnBidder_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiTrnBidder_DeleteRow(ByVal bidder_id As String, ByVal username As String) As Boolean
            ' With no ByRef parameters the response holds only the Boolean, so index 0 is read
            ' straight off Invoke's result.
            Return CType(Me.Invoke("uiTrnBidder_DeleteRow", New Object() {bidder_id, username})(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/uiTrnBidder_OpenRowMaster", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiTrnBidder_OpenRowMaster(ByRef dataset As DataSet, ByVal bidder_id As String) As Boolean
            ' The passed dataset goes out in the request and is then swapped for the reply.
            ' Callers must read the ByRef variable again, because earlier references still point
            ' at the old object.
            Dim results() As Object = Me.Invoke("uiTrnBidder_OpenRowMaster", New Object() {dataset, bidder_id})
            dataset = CType(results(1), DataSet)
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/uiTrnBidder_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiTrnBidder_OpenRowDetil(ByRef dataset As DataSet, ByVal bidder_id As String) As Boolean
            ' Detail rows come back through the same ByRef swap as the master call, so anything
            ' bound to the old DataSet before the call stays bound to it.
            Dim results() As Object = Me.Invoke("uiTrnBidder_OpenRowDetil", New Object() {dataset, bidder_id})
            dataset = CType(results(1), DataSet)
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/uiTrnBidder_OpenRowApproval", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiTrnBidder_OpenRowApproval(ByRef dataset As DataSet, ByVal bidder_id As String) As Boolean
            ' The same swap applies here: the reply's dataset replaces the caller's one at
            ' results(1).
            Dim results() As Object = Me.Invoke("uiTrnBidder_OpenRowApproval", New Object() {dataset, bidder_id})
            dataset = CType(results(1), DataSet)
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/Approved", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function Approved(ByVal bidder_id As String, ByVal username As String, ByVal approve As Boolean) As Boolean
            ' The approve flag goes as a Boolean element, and nothing is written back to the
            ' caller beyond the call's Boolean result.
            Return CType(Me.Invoke("Approved", New Object() {bidder_id, username, approve})(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/Winnering", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function Winnering(ByVal bidder_id As String, ByVal winner As Boolean) As Boolean
            ' winner is sent as a Boolean beside bidder_id, and only the Boolean at index 0 comes
            ' back.
            Return CType(Me.Invoke("Winnering", New Object() {bidder_id, winner})(0), Boolean)
        End Function
    End Class
End Namespace
