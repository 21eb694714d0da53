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
        ''' A new proxy starts at the settings address; callers that need another server must set
        ''' Url after construction and before the first call.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The Global prefix resolves from the root namespace, so the enclosing wsHRMS
            ' namespace cannot shadow the My settings class.
            Me.Url = Global.ZALDAREL.My.MySettings.Default.ZALDAREL_wsHRMS_wsHRMS02
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstComponent_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstComponent_Save(ByRef objdst As DataSet, ByVal Component_id As String, ByVal username As String) As Boolean
            ' The DataSet and both strings go out in this order; the response array carries the
            ' Boolean at 0 and the updated DataSet at 1.
            Dim results() As Object = Me.Invoke("uiMstComponent_Save", New Object() {objdst, Component_id, username})
            ' objdst now refers to the DataSet from the response, not the one the caller sent.
            objdst = CType(results(1),DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstComponent_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstComponent_DeleteRow(ByVal component_id As String) As Boolean
            ' The only argument is the id, and only the Boolean comes back.
            Dim results() As Object = Me.Invoke("uiMstComponent_DeleteRow", New Object() {component_id})
            Return CType(results(0),Boolean)
        End Function
    End Class
End Namespace
