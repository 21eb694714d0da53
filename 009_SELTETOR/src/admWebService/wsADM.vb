Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace admWebService

    ''' <summary>
    ''' SOAP client for the administration web methods the part's screens call (sync methods only),
    ''' written like the parts' generated proxies.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     WebServiceBindingAttribute(Name:="wsADMSoap", [Namespace]:="http://tempuri.org/")> _
    Public Class wsADM
        Inherits SoapHttpClientProtocol

        ''' <summary>
        ''' Sends blocking SOAP document/literal requests for partner (rekanan), group and user
        ''' records: opening related rows, saving edits and deleting by key. Each method puts its
        ''' arguments, in signature order, into an array for the inherited Invoke. It then unpacks
        ''' the reply, where index 0 is the Boolean result and the following indexes are the ByRef
        ''' parameters in declaration order. The open and save methods send a DataSet and hand the
        ''' caller the one from the reply in its place, while the delete methods send only a key.
        ''' Url starts from the settings default and can be changed on an instance before any call.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            ' This sets the starting address only. Each call uses whatever Url holds when it runs.
            Me.Url = Global.SELTETOR.My.MySettings.Default.SELTETOR_admWebService_wsADM
        End Sub

        ''' <summary>
        ''' The attribute supplies the SOAPAction header and the namespaces. Literal with Wrapped
        ''' sends the parameters as child elements of one element named after the method, so the
        ''' parameter names below become XML element names and must match the service's.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://tempuri.org/uiMstRekanan_OpenRowMaster", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiMstRekanan_OpenRowMaster(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal rekanan_id As String) As Boolean
            ' The name string must equal this method's name, because Invoke looks up the
            ' attributes by it. The array order must also follow the signature: dataset, then
            ' channel_id, then rekanan_id.
            Dim results() As Object = Me.Invoke("uiMstRekanan_OpenRowMaster", New Object() {dataset, channel_id, rekanan_id})
            ' If the reply has no DataSet, CType yields Nothing and the caller's variable becomes
            ' Nothing.
            dataset = CType(results(1), System.Data.DataSet)
            ' A reply with no result converts to False rather than raising an error.
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/uiMstRekanan_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiMstRekanan_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal rekanan_id As String) As Boolean
            ' This sends the same three values as the master open, but to a different remote
            ' operation, so only the SOAPAction and element name differ.
            Dim results() As Object = Me.Invoke("uiMstRekanan_OpenRowDetil", New Object() {dataset, channel_id, rekanan_id})
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/uiMstRekanan_OpenRowBank", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiMstRekanan_OpenRowBank(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal rekanan_id As String) As Boolean
            ' This has the same shape as the master and detail opens. Only the operation name
            ' changes.
            Dim results() As Object = Me.Invoke("uiMstRekanan_OpenRowBank", New Object() {dataset, channel_id, rekanan_id})
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/uiMstRekanan_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiMstRekanan_Save(ByRef rekanan_id As Object, ByRef objdst As System.Data.DataSet) As Boolean
            ' A new partner's id is DBNull, which the XML serializer refuses: it goes as none.
            Dim results() As Object = Me.Invoke("uiMstRekanan_Save", New Object() {If(IsDBNull(rekanan_id), Nothing, rekanan_id), objdst})
            ' There is no cast here, so the caller gets whatever type the reply deserialized to.
            ' For example, a new partner passed as DBNull goes out with no value, and afterwards
            ' rekanan_id holds the reply's value instead of DBNull.
            rekanan_id = results(1)
            ' This is index 2, not 1, because rekanan_id is declared before objdst. The reply
            ' returns the ByRef values in that same order.
            objdst = CType(results(2), System.Data.DataSet)
            ' The result is read last, but it stays at index 0 whatever the number of ByRef
            ' values.
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/uiMstRekanan_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiMstRekanan_DeleteRow(ByVal rekanan_id As String) As Boolean
            ' Only the partner key is sent, so the reply carries just the result.
            Dim results() As Object = Me.Invoke("uiMstRekanan_DeleteRow", New Object() {rekanan_id})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' group_id is an Integer here but a String in the group program save and the group delete.
        ''' The declared type decides the XML type sent, so each must match the matching service
        ''' parameter.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://tempuri.org/uiMstGroup_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiMstGroup_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal group_id As Integer) As Boolean
            ' The array order is dataset, then group_id, as in the signature.
            Dim results() As Object = Me.Invoke("uiMstGroup_OpenRowHeader", New Object() {dataset, group_id})
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/uiMstGroup_OpenRowUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiMstGroup_OpenRowUser(ByRef dataset As System.Data.DataSet, ByVal group_id As Integer) As Boolean
            ' This has the same exchange as the header open, with a different remote operation.
            Dim results() As Object = Me.Invoke("uiMstGroup_OpenRowUser", New Object() {dataset, group_id})
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/uiMstGroup_OpenRowProgram", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiMstGroup_OpenRowProgram(ByRef dataset As System.Data.DataSet, ByVal group_id As Integer) As Boolean
            ' The DataSet goes out and is replaced by the reply's DataSet at index 1.
            Dim results() As Object = Me.Invoke("uiMstGroup_OpenRowProgram", New Object() {dataset, group_id})
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/uiMstGroup_Program_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiMstGroup_Program_Save(ByRef objdst As System.Data.DataSet, ByVal group_id As String) As Boolean
            ' The group id is sent as a string here, while the open methods send an Integer.
            Dim results() As Object = Me.Invoke("uiMstGroup_Program_Save", New Object() {objdst, group_id})
            ' The edited DataSet is sent, and the caller's reference is then swapped for the one
            ' in the reply.
            objdst = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/uiMstGroup_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiMstGroup_DeleteRow(ByVal group_id As String) As Boolean
            ' Only the group id, as a string, is sent.
            Dim results() As Object = Me.Invoke("uiMstGroup_DeleteRow", New Object() {group_id})
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/uiMstUser_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiMstUser_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal username As String) As Boolean
            ' The user methods are keyed by username rather than a numeric id.
            Dim results() As Object = Me.Invoke("uiMstUser_OpenRowHeader", New Object() {dataset, username})
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/uiMstUser_OpenRowGroup", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiMstUser_OpenRowGroup(ByRef dataset As System.Data.DataSet, ByVal username As String) As Boolean
            ' This has the same exchange as the user header open: a DataSet plus username out, and
            ' a DataSet plus result back.
            Dim results() As Object = Me.Invoke("uiMstUser_OpenRowGroup", New Object() {dataset, username})
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/uiMstUser_OpenRowRegion", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiMstUser_OpenRowRegion(ByRef dataset As System.Data.DataSet, ByVal username As String) As Boolean
            ' Index 1 of the reply replaces the caller's DataSet.
            Dim results() As Object = Me.Invoke("uiMstUser_OpenRowRegion", New Object() {dataset, username})
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/uiMstUser_OpenRowBranch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiMstUser_OpenRowBranch(ByRef dataset As System.Data.DataSet, ByVal username As String) As Boolean
            ' This has the same shape as the other user opens. Only the operation name differs.
            Dim results() As Object = Me.Invoke("uiMstUser_OpenRowBranch", New Object() {dataset, username})
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/uiMstUser_OpenRowStrukturunit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiMstUser_OpenRowStrukturunit(ByRef dataset As System.Data.DataSet, ByVal username As String) As Boolean
            ' A missing DataSet in the reply leaves the caller holding Nothing.
            Dim results() As Object = Me.Invoke("uiMstUser_OpenRowStrukturunit", New Object() {dataset, username})
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/uiMstUser_OpenRowProgram", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiMstUser_OpenRowProgram(ByRef dataset As System.Data.DataSet, ByVal username As String, ByVal group_id As Integer) As Boolean
            ' This is the only user open that needs two keys. The order must stay dataset,
            ' username, then group_id.
            Dim results() As Object = Me.Invoke("uiMstUser_OpenRowProgram", New Object() {dataset, username, group_id})
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/uiMstUser_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiMstUser_Save(ByRef objdst As System.Data.DataSet, ByVal username As String) As Boolean
            ' The edited user DataSet and the username are sent, and the DataSet from the reply
            ' comes back in place of the one sent.
            Dim results() As Object = Me.Invoke("uiMstUser_Save", New Object() {objdst, username})
            objdst = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/uiMstUserProgram_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiMstUserProgram_Save(ByRef objdst As System.Data.DataSet, ByVal username As String, ByVal group_id As Integer) As Boolean
            ' This sends the DataSet with both keys, in the same order as the user program open.
            Dim results() As Object = Me.Invoke("uiMstUserProgram_Save", New Object() {objdst, username, group_id})
            ' objdst is the only ByRef parameter, so its reply value is at index 1.
            objdst = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/uiMstUser_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function uiMstUser_DeleteRow(ByVal username As String) As Boolean
            ' Only the username is sent. The Boolean result is the only value returned.
            Dim results() As Object = Me.Invoke("uiMstUser_DeleteRow", New Object() {username})
            Return CType(results(0), Boolean)
        End Function
    End Class
End Namespace
