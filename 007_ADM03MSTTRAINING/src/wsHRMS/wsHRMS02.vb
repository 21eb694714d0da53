Option Strict Off
Option Explicit On


Namespace wsHRMS
    
    ''' <summary>
    ''' The wsHRMS02 service proxy: only the synchronous methods this part's screens call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsHRMS02Soap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class wsHRMS02
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Sends blocking SOAP document/literal requests to the service at Url to save, delete and
        ''' open component, group schema and training type records. Every method packs its
        ''' arguments, in signature order, into an object array for the inherited Invoke. It then
        ''' reads the reply array, where index 0 holds the Boolean result and later indexes hold the
        ''' ByRef parameters in declaration order. A DataSet passed ByRef is sent, and the caller's
        ''' reference is then replaced with the DataSet from the reply.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This is only the starting address: every call goes to whatever Url holds at the
            ' moment it runs, so a caller that assigns Url after construction redirects all later
            ' calls.
            Me.Url = Global.ADM03MSTTRAINING.My.MySettings.Default.ADM03MSTTRAINING_wsHRMS_wsHRMS02
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstComponent_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstComponent_Save(ByRef objdst As DataSet, ByVal Component_id As String, ByVal username As String) As Boolean
            ' Invoke finds this method's SOAP attributes by the name string, so the string must
            ' equal the method's own name. The array must follow the parameter list, because the
            ' serializer maps values by position.
            Dim results() As Object = Me.Invoke("uiMstComponent_Save", New Object() {objdst, Component_id, username})
            ' This is the first ByRef value in the reply. If the reply omits it, CType gives
            ' Nothing and the caller's DataSet becomes Nothing.
            objdst = CType(results(1),DataSet)
            ' This is the web method's return value. A missing value converts to False rather than
            ' throwing.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstComponent_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstComponent_DeleteRow(ByVal component_id As String) As Boolean
            ' Only the key is sent, and there is no ByRef parameter, so the reply array carries
            ' just the Boolean at index 0.
            Dim results() As Object = Me.Invoke("uiMstComponent_DeleteRow", New Object() {component_id})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGroupSchema_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstGroupSchema_Save(ByRef objdst As System.Data.DataSet, ByVal GroupSchema_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstGroupSchema_Save", New Object() {objdst, GroupSchema_id, username})
            ' The caller's DataSet is replaced by the reply's DataSet, the same way as in the
            ' component save.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGroupSchema_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstGroupSchema_DeleteRow(ByVal groupschema_id As String) As Boolean
            ' The delete is keyed by the group schema id alone, and nothing but the result comes
            ' back.
            Dim results() As Object = Me.Invoke("uiMstGroupSchema_DeleteRow", New Object() {groupschema_id})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstgroupschema_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstgroupschema_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal groupschema_id As String) As Boolean
            ' The DataSet goes both ways: the caller passes one in and gets back the DataSet the
            ' reply holds at index 1.
            Dim results() As Object = Me.Invoke("uiMstgroupschema_OpenRowDetil", New Object() {dataset, groupschema_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstTrainingType_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstTrainingType_Save(ByRef objdst As System.Data.DataSet, ByVal trainingtype_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstTrainingType_Save", New Object() {objdst, trainingtype_id, username})
            ' Index 1 is used because objdst is the only ByRef parameter. The other two arguments
            ' are inputs only.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstTrainingType_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstTrainingType_DeleteRow(ByVal trainingtype_id As String) As Boolean
            ' The only argument is the training type id, so nothing besides the Boolean needs
            ' unpacking.
            Dim results() As Object = Me.Invoke("uiMstTrainingType_DeleteRow", New Object() {trainingtype_id})
            Return CType(results(0),Boolean)
        End Function
    End Class
End Namespace
