' Wraps a set of remote SOAP operations so callers can use them as ordinary methods, each one
' either blocking or asynchronous with a completion event. Every blocking method hands its
' arguments to the base class Invoke and unpacks the returned object array: slot 0 is the return
' value and the following slots are the ByRef arguments, in declaration order. Every asynchronous
' method creates its completion callback on first use and caches it in a field. It then calls
' InvokeAsync, and the callback turns the raw completion data into a typed event. The endpoint
' address and the default-credentials choice share state through a flag that the constructor and
' the shadowed Url and UseDefaultCredentials properties keep in step.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSServices
    
    ''' <summary>
    ''' The binding attribute ties the proxy to the named SOAP binding and namespace, and each
    ''' method's SOAP attribute is read from here. DebuggerStepThrough makes the debugger step over
    ''' this class's code instead of into it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsADMORGSoap", [Namespace]:="http://tempuri.org/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class wsADMORG
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Cached completion delegate for the asynchronous HelloWorld call. It stays Nothing until
        ''' the first asynchronous call, which creates it once; each later call reuses it. The
        ''' fields below follow the same rule, one per remote operation.
        ''' </summary>
        Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstStrukturunit_OpenRowMasterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstStrukturunit_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstStrukturunit_OpenRowApprovalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstBranch_OpenRowMasterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstBranch_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstBranch_OpenRowBranchRegionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstStrukturunit_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstBranch_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstStrukturunit_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstBranch_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The four data-fill callbacks follow the same lazy, create-once rule as the fields above.
        ''' Each is bound only to its own OnXxxOperationCompleted handler, so mixing them up would
        ''' raise the wrong completion event.
        ''' </summary>
        Private DataFillByteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillLimitByteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillLimitOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has chosen the credential setting, or when the start address is not a
        ''' local high-port service. While it is False, the Url setter may switch default
        ''' credentials off by itself when the address moves away from the local machine.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from application settings and turns on the current user's credentials
        ''' only for a local high-port address, leaving that choice open to later automatic change.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowed Url setter below, not straight to the base
            ' class. It runs before the flag is given its final value in either branch.
            Me.Url = My.MySettings.Default.ADM03ORGWS_WSServices_wsADMORG
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Using the shadowed property here also sets the explicit flag to True as a side
                ' effect. That is why the next line has to come after this one.
                Me.UseDefaultCredentials = true
                ' Resets the flag the setter just raised, so the credentials count as automatic.
                ' Without this reset, a later move to a remote address would keep sending default
                ' credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local start address the credential setting is treated as fixed. Later
                ' Url changes then never touch UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the address can also undo credentials that were
        ''' switched on only because the old address was local.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, so the explicit flag stays False. A later
                    ' move back to a local address still does not switch credentials on again,
                    ' because only the constructor does that.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base address is updated only after the check above, because the check has to
                ' compare the old base address with the new value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that the caller made an explicit choice.
        ''' Reading it returns the base value unchanged.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' From here on the Url setter will never change the credential setting on its own.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised when an asynchronous HelloWorld call finishes, fails or is cancelled. InvokeAsync
        ''' posts the completion through the synchronization context captured when the call started,
        ''' so in a UI application handlers usually run on the starting thread. The other events
        ''' below follow the same pattern for their operations.
        ''' </summary>
        Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
        
        Public Event uiMstStrukturunit_OpenRowMasterCompleted As uiMstStrukturunit_OpenRowMasterCompletedEventHandler
        
        Public Event uiMstStrukturunit_OpenRowDetilCompleted As uiMstStrukturunit_OpenRowDetilCompletedEventHandler
        
        Public Event uiMstStrukturunit_OpenRowApprovalCompleted As uiMstStrukturunit_OpenRowApprovalCompletedEventHandler
        
        Public Event uiMstBranch_OpenRowMasterCompleted As uiMstBranch_OpenRowMasterCompletedEventHandler
        
        Public Event uiMstBranch_OpenRowDetilCompleted As uiMstBranch_OpenRowDetilCompletedEventHandler
        
        Public Event uiMstBranch_OpenRowBranchRegionCompleted As uiMstBranch_OpenRowBranchRegionCompletedEventHandler
        
        Public Event uiMstStrukturunit_SaveCompleted As uiMstStrukturunit_SaveCompletedEventHandler
        
        Public Event uiMstBranch_SaveCompleted As uiMstBranch_SaveCompletedEventHandler
        
        Public Event uiMstStrukturunit_DeleteRowCompleted As uiMstStrukturunit_DeleteRowCompletedEventHandler
        
        Public Event uiMstBranch_DeleteRowCompleted As uiMstBranch_DeleteRowCompletedEventHandler
        
        Public Event DataFillByteCompleted As DataFillByteCompletedEventHandler
        
        Public Event DataFillCompleted As DataFillCompletedEventHandler
        
        Public Event DataFillLimitByteCompleted As DataFillLimitByteCompletedEventHandler
        
        Public Event DataFillLimitCompleted As DataFillLimitCompletedEventHandler
        
        ''' <summary>
        ''' The SOAP attribute gives the SOAPAction header and the document/literal, wrapped message
        ''' shape. Invoke finds this attribute from the method name passed to it, so the string in
        ''' Invoke must match this method's name exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HelloWorld", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            ' New Object(-1) {} is a zero-length array, because the operation takes no parameters.
            ' The result array still holds the return value in slot 0.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            ' A failed call throws, for example as a SoapException, before this line runs, so a
            ' cast here only ever sees a successful reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload with no user state. That means a cancel targeted at a specific
        ''' state cannot pick this call out from others.
        ''' </summary>
        Public Overloads Sub HelloWorldAsync()
            Me.HelloWorldAsync(Nothing)
        End Sub
        
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            ' Creates the callback delegate once and caches it, so repeated calls do not allocate
            ' a new delegate every time.
            If (Me.HelloWorldOperationCompleted Is Nothing) Then
                Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
            End If
            ' Returns at once. The reply, an error or a cancellation later arrives through the
            ' cached callback with the same userState.
            Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs from the base class as an Object and converts it
        ''' to the operation's typed event arguments.
        ''' </summary>
        Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
            ' HelloWorldCompletedEvent is the hidden delegate field behind the event. If nobody
            ' has subscribed, the result is simply dropped and no argument object is built.
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands over the raw Results array, the Error, the Cancelled flag and the caller's
                ' state unchanged. On failure Results may not hold a value, so handlers should
                ' check Error first.
                RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the DataSet together with two string keys. The Boolean return and a possibly
        ''' replaced DataSet come back in one reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstStrukturunit_OpenRowMaster", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstStrukturunit_OpenRowMaster(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal strukturunit_id As String) As Boolean
            ' The DataSet is sent as input as well as returned, so its current contents travel to
            ' the server.
            Dim results() As Object = Me.Invoke("uiMstStrukturunit_OpenRowMaster", New Object() {dataset, channel_id, strukturunit_id})
            ' Slot 1 holds the first ByRef argument. The caller's variable is replaced with the
            ' DataSet the server sent back, not filled in place.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' In the asynchronous form the DataSet is ByVal, so the caller's variable is never
        ''' replaced. The returned DataSet is available only in the Results handed to the completed
        ''' event.
        ''' </summary>
        Public Overloads Sub uiMstStrukturunit_OpenRowMasterAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal strukturunit_id As String)
            Me.uiMstStrukturunit_OpenRowMasterAsync(dataset, channel_id, strukturunit_id, Nothing)
        End Sub
        
        Public Overloads Sub uiMstStrukturunit_OpenRowMasterAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal strukturunit_id As String, ByVal userState As Object)
            If (Me.uiMstStrukturunit_OpenRowMasterOperationCompleted Is Nothing) Then
                Me.uiMstStrukturunit_OpenRowMasterOperationCompleted = AddressOf Me.OnuiMstStrukturunit_OpenRowMasterOperationCompleted
            End If
            ' The argument order must match the blocking method's parameters, because the same
            ' SOAP method description is used to serialize both.
            Me.InvokeAsync("uiMstStrukturunit_OpenRowMaster", New Object() {dataset, channel_id, strukturunit_id}, Me.uiMstStrukturunit_OpenRowMasterOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same dispatch as the HelloWorld handler, with typed arguments for this operation.
        ''' </summary>
        Private Sub OnuiMstStrukturunit_OpenRowMasterOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstStrukturunit_OpenRowMasterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstStrukturunit_OpenRowMasterCompleted(Me, New uiMstStrukturunit_OpenRowMasterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same call shape as OpenRowMaster: one DataSet in and out plus two string keys, with the
        ''' Boolean in slot 0 and the DataSet in slot 1.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstStrukturunit_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstStrukturunit_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal strukturunit_id As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstStrukturunit_OpenRowDetil", New Object() {dataset, channel_id, strukturunit_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstStrukturunit_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal strukturunit_id As String)
            Me.uiMstStrukturunit_OpenRowDetilAsync(dataset, channel_id, strukturunit_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates its own callback, as the other operations do, so completions of different
        ''' operations never cross.
        ''' </summary>
        Public Overloads Sub uiMstStrukturunit_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal strukturunit_id As String, ByVal userState As Object)
            If (Me.uiMstStrukturunit_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstStrukturunit_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstStrukturunit_OpenRowDetilOperationCompleted
            End If
            Me.InvokeAsync("uiMstStrukturunit_OpenRowDetil", New Object() {dataset, channel_id, strukturunit_id}, Me.uiMstStrukturunit_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstStrukturunit_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstStrukturunit_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstStrukturunit_OpenRowDetilCompleted(Me, New uiMstStrukturunit_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape again, with its own SOAPAction. Renaming this method would break the name
        ''' lookup that Invoke performs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstStrukturunit_OpenRowApproval", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstStrukturunit_OpenRowApproval(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal strukturunit_id As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstStrukturunit_OpenRowApproval", New Object() {dataset, channel_id, strukturunit_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstStrukturunit_OpenRowApprovalAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal strukturunit_id As String)
            Me.uiMstStrukturunit_OpenRowApprovalAsync(dataset, channel_id, strukturunit_id, Nothing)
        End Sub
        
        Public Overloads Sub uiMstStrukturunit_OpenRowApprovalAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal strukturunit_id As String, ByVal userState As Object)
            If (Me.uiMstStrukturunit_OpenRowApprovalOperationCompleted Is Nothing) Then
                Me.uiMstStrukturunit_OpenRowApprovalOperationCompleted = AddressOf Me.OnuiMstStrukturunit_OpenRowApprovalOperationCompleted
            End If
            Me.InvokeAsync("uiMstStrukturunit_OpenRowApproval", New Object() {dataset, channel_id, strukturunit_id}, Me.uiMstStrukturunit_OpenRowApprovalOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstStrukturunit_OpenRowApprovalOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstStrukturunit_OpenRowApprovalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstStrukturunit_OpenRowApprovalCompleted(Me, New uiMstStrukturunit_OpenRowApprovalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Branch counterpart of the master lookup, keyed by channel_id and branch_id. The results
        ''' layout is the same: Boolean in slot 0, DataSet in slot 1.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstBranch_OpenRowMaster", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstBranch_OpenRowMaster(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal branch_id As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstBranch_OpenRowMaster", New Object() {dataset, channel_id, branch_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstBranch_OpenRowMasterAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal branch_id As String)
            Me.uiMstBranch_OpenRowMasterAsync(dataset, channel_id, branch_id, Nothing)
        End Sub
        
        Public Overloads Sub uiMstBranch_OpenRowMasterAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal branch_id As String, ByVal userState As Object)
            If (Me.uiMstBranch_OpenRowMasterOperationCompleted Is Nothing) Then
                Me.uiMstBranch_OpenRowMasterOperationCompleted = AddressOf Me.OnuiMstBranch_OpenRowMasterOperationCompleted
            End If
            Me.InvokeAsync("uiMstBranch_OpenRowMaster", New Object() {dataset, channel_id, branch_id}, Me.uiMstBranch_OpenRowMasterOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstBranch_OpenRowMasterOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstBranch_OpenRowMasterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstBranch_OpenRowMasterCompleted(Me, New uiMstBranch_OpenRowMasterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same layout as the branch master lookup, sent under a different SOAP operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstBranch_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstBranch_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal branch_id As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstBranch_OpenRowDetil", New Object() {dataset, channel_id, branch_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstBranch_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal branch_id As String)
            Me.uiMstBranch_OpenRowDetilAsync(dataset, channel_id, branch_id, Nothing)
        End Sub
        
        Public Overloads Sub uiMstBranch_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal branch_id As String, ByVal userState As Object)
            If (Me.uiMstBranch_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstBranch_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstBranch_OpenRowDetilOperationCompleted
            End If
            Me.InvokeAsync("uiMstBranch_OpenRowDetil", New Object() {dataset, channel_id, branch_id}, Me.uiMstBranch_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstBranch_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstBranch_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstBranch_OpenRowDetilCompleted(Me, New uiMstBranch_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only branch_id besides the DataSet. The DataSet is still the first ByRef argument,
        ''' so it is still read from slot 1.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstBranch_OpenRowBranchRegion", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstBranch_OpenRowBranchRegion(ByRef dataset As System.Data.DataSet, ByVal branch_id As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstBranch_OpenRowBranchRegion", New Object() {dataset, branch_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstBranch_OpenRowBranchRegionAsync(ByVal dataset As System.Data.DataSet, ByVal branch_id As String)
            Me.uiMstBranch_OpenRowBranchRegionAsync(dataset, branch_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' The async state is passed as the last argument here, just as in the longer signatures.
        ''' </summary>
        Public Overloads Sub uiMstBranch_OpenRowBranchRegionAsync(ByVal dataset As System.Data.DataSet, ByVal branch_id As String, ByVal userState As Object)
            If (Me.uiMstBranch_OpenRowBranchRegionOperationCompleted Is Nothing) Then
                Me.uiMstBranch_OpenRowBranchRegionOperationCompleted = AddressOf Me.OnuiMstBranch_OpenRowBranchRegionOperationCompleted
            End If
            Me.InvokeAsync("uiMstBranch_OpenRowBranchRegion", New Object() {dataset, branch_id}, Me.uiMstBranch_OpenRowBranchRegionOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstBranch_OpenRowBranchRegionOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstBranch_OpenRowBranchRegionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstBranch_OpenRowBranchRegionCompleted(Me, New uiMstBranch_OpenRowBranchRegionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two ByRef arguments: the id is typed Object, so the server may send back a value of a
        ''' different type, such as a newly assigned key. The DataSet is also replaced. Slots are 0
        ''' for the Boolean, 1 for the id and 2 for the DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstStrukturunit_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstStrukturunit_Save(ByRef strukturunit_id As Object, ByRef objdst As System.Data.DataSet, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstStrukturunit_Save", New Object() {strukturunit_id, objdst, username})
            ' No cast is applied because the parameter is Object. Callers must convert the
            ' returned id themselves.
            strukturunit_id = results(1)
            ' The returned DataSet replaces the caller's reference, so any changes the server made
            ' to it reach the caller.
            objdst = CType(results(2),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstStrukturunit_SaveAsync(ByVal strukturunit_id As Object, ByVal objdst As System.Data.DataSet, ByVal username As String)
            Me.uiMstStrukturunit_SaveAsync(strukturunit_id, objdst, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both ByRef values are ByVal here. The new id and DataSet reach the caller only through
        ''' the completed event's Results.
        ''' </summary>
        Public Overloads Sub uiMstStrukturunit_SaveAsync(ByVal strukturunit_id As Object, ByVal objdst As System.Data.DataSet, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstStrukturunit_SaveOperationCompleted Is Nothing) Then
                Me.uiMstStrukturunit_SaveOperationCompleted = AddressOf Me.OnuiMstStrukturunit_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstStrukturunit_Save", New Object() {strukturunit_id, objdst, username}, Me.uiMstStrukturunit_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstStrukturunit_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstStrukturunit_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstStrukturunit_SaveCompleted(Me, New uiMstStrukturunit_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mirrors the strukturunit save for branches, with the same slot layout: Boolean, then
        ''' branch_id, then the DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstBranch_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstBranch_Save(ByRef branch_id As Object, ByRef objdst As System.Data.DataSet, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstBranch_Save", New Object() {branch_id, objdst, username})
            branch_id = results(1)
            objdst = CType(results(2),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstBranch_SaveAsync(ByVal branch_id As Object, ByVal objdst As System.Data.DataSet, ByVal username As String)
            Me.uiMstBranch_SaveAsync(branch_id, objdst, username, Nothing)
        End Sub
        
        Public Overloads Sub uiMstBranch_SaveAsync(ByVal branch_id As Object, ByVal objdst As System.Data.DataSet, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstBranch_SaveOperationCompleted Is Nothing) Then
                Me.uiMstBranch_SaveOperationCompleted = AddressOf Me.OnuiMstBranch_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstBranch_Save", New Object() {branch_id, objdst, username}, Me.uiMstBranch_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstBranch_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstBranch_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstBranch_SaveCompleted(Me, New uiMstBranch_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the id as an Integer, unlike the branch delete, which takes a String. There are no
        ''' ByRef arguments, so only slot 0 is read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstStrukturunit_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstStrukturunit_DeleteRow(ByVal strukturunit_id As Integer) As Boolean
            Dim results() As Object = Me.Invoke("uiMstStrukturunit_DeleteRow", New Object() {strukturunit_id})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstStrukturunit_DeleteRowAsync(ByVal strukturunit_id As Integer)
            Me.uiMstStrukturunit_DeleteRowAsync(strukturunit_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Integer is boxed into the argument array. Its type must match this method's
        ''' signature, or serialization of the request fails.
        ''' </summary>
        Public Overloads Sub uiMstStrukturunit_DeleteRowAsync(ByVal strukturunit_id As Integer, ByVal userState As Object)
            If (Me.uiMstStrukturunit_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstStrukturunit_DeleteRowOperationCompleted = AddressOf Me.OnuiMstStrukturunit_DeleteRowOperationCompleted
            End If
            Me.InvokeAsync("uiMstStrukturunit_DeleteRow", New Object() {strukturunit_id}, Me.uiMstStrukturunit_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstStrukturunit_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstStrukturunit_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstStrukturunit_DeleteRowCompleted(Me, New uiMstStrukturunit_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Branch delete sends its key as a String. Only the Boolean in slot 0 is returned.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstBranch_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstBranch_DeleteRow(ByVal branch_id As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstBranch_DeleteRow", New Object() {branch_id})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstBranch_DeleteRowAsync(ByVal branch_id As String)
            Me.uiMstBranch_DeleteRowAsync(branch_id, Nothing)
        End Sub
        
        Public Overloads Sub uiMstBranch_DeleteRowAsync(ByVal branch_id As String, ByVal userState As Object)
            If (Me.uiMstBranch_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstBranch_DeleteRowOperationCompleted = AddressOf Me.OnuiMstBranch_DeleteRowOperationCompleted
            End If
            Me.InvokeAsync("uiMstBranch_DeleteRow", New Object() {branch_id}, Me.uiMstBranch_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstBranch_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstBranch_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstBranch_DeleteRowCompleted(Me, New uiMstBranch_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The DataSet is ByVal here, so it is only sent and never read back. The first ByRef
        ''' argument is slength, which lands in slot 1. The byte array result is carried in the XML
        ''' as base64 text, per the return attribute.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillByte", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillByte(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByRef slength As Double) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("DataFillByte", New Object() {dataset, procedure, criteria, channel_id, slength})
            ' slength is overwritten with the value the server returns, whatever the caller passed
            ' in.
            slength = CType(results(1),Double)
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub DataFillByteAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal slength As Double)
            Me.DataFillByteAsync(dataset, procedure, criteria, channel_id, slength, Nothing)
        End Sub
        
        ''' <summary>
        ''' Sends slength by value. The server's updated slength is not copied back to the caller
        ''' here and appears only in the event's Results.
        ''' </summary>
        Public Overloads Sub DataFillByteAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal slength As Double, ByVal userState As Object)
            If (Me.DataFillByteOperationCompleted Is Nothing) Then
                Me.DataFillByteOperationCompleted = AddressOf Me.OnDataFillByteOperationCompleted
            End If
            Me.InvokeAsync("DataFillByte", New Object() {dataset, procedure, criteria, channel_id, slength}, Me.DataFillByteOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillByteOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillByteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DataFillByteCompleted(Me, New DataFillByteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Both the DataSet and slength are ByRef, so the reply carries three values: the Boolean
        ''' in slot 0, the DataSet in slot 1 and slength in slot 2.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFill(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByRef slength As Double) As Boolean
            Dim results() As Object = Me.Invoke("DataFill", New Object() {dataset, procedure, criteria, channel_id, slength})
            ' The order of these reads must follow the order of the ByRef parameters. Swapping
            ' them would make the casts fail at run time.
            dataset = CType(results(1),System.Data.DataSet)
            slength = CType(results(2),Double)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal slength As Double)
            Me.DataFillAsync(dataset, procedure, criteria, channel_id, slength, Nothing)
        End Sub
        
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal slength As Double, ByVal userState As Object)
            If (Me.DataFillOperationCompleted Is Nothing) Then
                Me.DataFillOperationCompleted = AddressOf Me.OnDataFillOperationCompleted
            End If
            Me.InvokeAsync("DataFill", New Object() {dataset, procedure, criteria, channel_id, slength}, Me.DataFillOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DataFillCompleted(Me, New DataFillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has no ByRef arguments, so the reply holds only the base64-decoded byte array in slot 0.
        ''' The Integer limit is sent as is, between criteria and channel_id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillLimitByte", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillLimitByte(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("DataFillLimitByte", New Object() {dataset, procedure, criteria, limit, channel_id})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub DataFillLimitByteAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String)
            Me.DataFillLimitByteAsync(dataset, procedure, criteria, limit, channel_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' The argument array must keep limit in fourth position, matching the blocking signature,
        ''' which differs from DataFillByte's order.
        ''' </summary>
        Public Overloads Sub DataFillLimitByteAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String, ByVal userState As Object)
            If (Me.DataFillLimitByteOperationCompleted Is Nothing) Then
                Me.DataFillLimitByteOperationCompleted = AddressOf Me.OnDataFillLimitByteOperationCompleted
            End If
            Me.InvokeAsync("DataFillLimitByte", New Object() {dataset, procedure, criteria, limit, channel_id}, Me.DataFillLimitByteOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillLimitByteOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillLimitByteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DataFillLimitByteCompleted(Me, New DataFillLimitByteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like DataFill, but with an Integer limit in place of slength. The only ByRef argument is
        ''' the DataSet, read from slot 1.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillLimit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillLimit(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String) As Boolean
            Dim results() As Object = Me.Invoke("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String)
            Me.DataFillLimitAsync(dataset, procedure, criteria, limit, channel_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy-callback and InvokeAsync pattern, and the returned DataSet reaches
        ''' the caller only through the event.
        ''' </summary>
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String, ByVal userState As Object)
            If (Me.DataFillLimitOperationCompleted Is Nothing) Then
                Me.DataFillLimitOperationCompleted = AddressOf Me.OnDataFillLimitOperationCompleted
            End If
            Me.InvokeAsync("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id}, Me.DataFillLimitOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillLimitOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillLimitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DataFillLimitCompleted(Me, New DataFillLimitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which cancels the pending asynchronous call started with
        ''' this userState. Its completed event then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Reports whether an address points at a service on this machine on a non-privileged port.
        ''' The constructor and the Url setter use it to decide on automatic default credentials.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing address counts as not local. The second test compares references against
            ' String.Empty, not the string's contents.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws for a relative or malformed address, so a bad setting
            ' value makes construction or the Url setter fail here.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
