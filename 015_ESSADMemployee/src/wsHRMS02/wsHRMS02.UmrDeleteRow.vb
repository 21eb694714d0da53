' Calls the remote uiMstUMR_DeleteRow SOAP operation for one UMR_id, either blocking and returning
' its Boolean result or asynchronously raising uiMstUMR_DeleteRowCompleted. The async overloads
' share one completion delegate field, created on first use and handed to InvokeAsync, which calls
' it back when the call finishes.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsHRMS02
    
    Partial Public Class wsHRMS02
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The action URI and namespaces must match the service's WSDL; Wrapped puts UMR_id inside
        ''' a request element named after the method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUMR_DeleteRow", RequestNamespace:="http://tempuri.org/", _
         ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstUMR_DeleteRow(ByVal UMR_id As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstUMR_DeleteRow", New Object() {UMR_id})
            ' The reply carries a single value, so results(0) is the service's Boolean.
            Return CType(results(0), Boolean)
        End Function
        
        Public Overloads Sub uiMstUMR_DeleteRowAsync(ByVal UMR_id As String)
            Me.uiMstUMR_DeleteRowAsync(UMR_id, Nothing)
        End Sub
        
        Public Overloads Sub uiMstUMR_DeleteRowAsync(ByVal UMR_id As String, ByVal userState As Object)
            ' Creating the delegate once lets every later async call reuse it.
            If (Me.uiMstUMR_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstUMR_DeleteRowOperationCompleted = AddressOf Me.OnuiMstUMR_DeleteRowOperationCompleted
            End If
            Me.InvokeAsync("uiMstUMR_DeleteRow", New Object() {UMR_id}, Me.uiMstUMR_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstUMR_DeleteRowOperationCompleted(ByVal arg As Object)
            ' With no subscribed handler, the completed result is discarded.
            If (Not (Me.uiMstUMR_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState pass through unchanged, so handlers must check
                ' them before using Results.
                RaiseEvent uiMstUMR_DeleteRowCompleted(Me, New uiMstUMR_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
