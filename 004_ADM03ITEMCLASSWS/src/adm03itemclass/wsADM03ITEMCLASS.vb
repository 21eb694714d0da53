' Client-side proxy that sends SOAP requests to a remote item-inventory web service and hands back
' its replies as DataSets, Booleans and output values. Each remote operation has three entry
' points. A blocking function calls Invoke and copies ByRef outputs back out of the result array.
' A short Async overload forwards with a Nothing user state. A full Async overload starts
' InvokeAsync with a lazily created callback field, and that callback wraps the
' InvokeCompletedEventArgs in an operation-specific args object and raises the matching Completed
' event only when a handler is attached. The constructor takes the endpoint from application
' settings, and the Url and UseDefaultCredentials properties share one flag: default credentials
' switched on automatically for a localhost endpoint are dropped when the URL moves elsewhere,
' unless the caller set them explicitly.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace adm03itemclass
    
    ''' <summary>
    ''' Derives from SoapHttpClientProtocol, which does the HTTP transport and XML serialization, so
    ''' this class only names the remote operations and maps their parameters and results.
    ''' DebuggerStepThrough makes the debugger step over its members. DesignerCategory("code") keeps
    ''' it out of the component designer. WebServiceBinding names the SOAP binding and namespace
    ''' that every SoapDocumentMethod attribute below repeats. One instance carries one Url, one
    ''' credential setting and its own set of callback fields, so callers that need different
    ''' endpoints need separate instances.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsADM03ITEMCLASSSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class wsADM03ITEMCLASS
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Delegate handed to InvokeAsync for HelloWorld. It stays Nothing until the first
        ''' HelloWorldAsync call creates it and is reused for every later call on this instance.
        ''' Every operation below has its own field of this kind, so a completion is always routed
        ''' to the handler of the operation that started it.
        ''' </summary>
        Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for DataFillAsync, created lazily the same way. Its handler wraps a raw result
        ''' array that holds the Boolean reply, the DataSet and slength, in that order.
        ''' </summary>
        Private DataFillOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for DataFillPageAsync. Its result array carries only the Boolean and the
        ''' DataSet, because the paging arguments are all sent by value.
        ''' </summary>
        Private DataFillPageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillLimitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillUserParamOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The callback fields from here to the DeleteRow ones follow the same lazy pattern, one
        ''' per remote operation. Sharing a field between two operations would make one operation's
        ''' completion raise the other's event.
        ''' </summary>
        Private uiMstIteminventory_OpenRowMasterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstIteminventory_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstIteminventory_OpenRowPriceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstIteminventory_OpenRowDiscOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstIteminventory_OpenRowBufferOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstIteminventory_OpenRowSaldoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstIteminventory_OpenRowCompOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstIteminventory_OpenRowCostOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstIteminventorygroup_OpenRowMasterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstIteminventorygroup_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstIteminventorygroup_OpenRowRegionUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstIteminventorygroup_OpenRowTransaksiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstIteminventorysubgroup_OpenRowMasterOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for the item Save operation. Its result array has three entries: the Boolean,
        ''' the possibly changed id and the returned DataSet.
        ''' </summary>
        Private uiMstIteminventory_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstIteminventorygroup_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstIteminventorysubgroup_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for the item DeleteRow operation. The result array for delete operations holds
        ''' only the Boolean reply.
        ''' </summary>
        Private uiMstIteminventory_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstIteminventorygroup_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstIteminventorysubgroup_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller assigns UseDefaultCredentials, or when the constructor found a
        ''' non-local URL. False only while default credentials were switched on automatically for a
        ''' localhost endpoint. The Url setter reads it to decide whether leaving localhost should
        ''' switch those credentials off again, so code that changes credentials on purpose must go
        ''' through the shadowed property, which sets this flag.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from the application setting and picks the initial credential mode
        ''' from it. The URL must be stored before IsLocalFileSystemWebService inspects Me.Url, so
        ''' the two steps cannot be swapped.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The assignment goes through the shadowed Url setter below, not straight to the base
            ' property. A relative or malformed value in this setting makes the next line throw
            ' UriFormatException, because IsLocalFileSystemWebService builds a System.Uri from it.
            Me.Url = My.MySettings.Default.ADM03ITEMCLASSWS_adm03itemclass_wsADM03ITEMCLASS
            ' For example, a setting pointing at localhost on port 1501 gives True here, so
            ' requests carry the credentials of the current security context. The same host on
            ' port 80 gives False and leaves the base default.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Marks the credential choice as automatic, which is what later allows the Url
                ' setter to undo it.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the credentials keep the base default. Because the flag
                ' is True, later Url changes never touch UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can also reset credentials that were
        ''' only turned on because the old endpoint was localhost. Code that reaches the object
        ''' through a SoapHttpClientProtocol reference calls the base property instead and skips
        ''' this logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current URL is local, credentials were set
                ' automatically, and the new URL is not local. For example, moving from
                ' localhost:1501 to a remote host clears default credentials. Moving from
                ' localhost:1501 to localhost:1502 keeps them, and any change after an explicit
                ' UseDefaultCredentials assignment keeps whatever the caller chose.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly rather than the shadowed one, so
                    ' useDefaultCredentialsSetExplicitly stays False and the reset still counts as
                    ' automatic.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the check, because the check needs the previous endpoint still
                ' in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that every assignment made through this class is remembered
        ''' as an explicit choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base property controls whether the request sends the current security
                ' context's credentials.
                MyBase.UseDefaultCredentials = value
                ' Once this is True, the Url setter leaves credentials alone for the rest of this
                ' instance's life.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised when HelloWorldAsync finishes, including after a failure or cancellation. Visual
        ''' Basic backs the event with a hidden HelloWorldCompletedEvent delegate field, which the
        ''' completion handler tests before raising.
        ''' </summary>
        Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
        
        ''' <summary>
        ''' Raised when DataFillAsync finishes. Handlers get the whole result array, so the
        ''' refreshed DataSet and slength are reachable only through the args object, not through
        ''' the arguments passed to DataFillAsync.
        ''' </summary>
        Public Event DataFillCompleted As DataFillCompletedEventHandler
        
        Public Event DataFillPageCompleted As DataFillPageCompletedEventHandler
        
        Public Event DataFillLimitCompleted As DataFillLimitCompletedEventHandler
        
        Public Event DataFillUserParamCompleted As DataFillUserParamCompletedEventHandler
        
        Public Event uiMstIteminventory_OpenRowMasterCompleted As uiMstIteminventory_OpenRowMasterCompletedEventHandler
        
        Public Event uiMstIteminventory_OpenRowDetilCompleted As uiMstIteminventory_OpenRowDetilCompletedEventHandler
        
        Public Event uiMstIteminventory_OpenRowPriceCompleted As uiMstIteminventory_OpenRowPriceCompletedEventHandler
        
        Public Event uiMstIteminventory_OpenRowDiscCompleted As uiMstIteminventory_OpenRowDiscCompletedEventHandler
        
        Public Event uiMstIteminventory_OpenRowBufferCompleted As uiMstIteminventory_OpenRowBufferCompletedEventHandler
        
        Public Event uiMstIteminventory_OpenRowSaldoCompleted As uiMstIteminventory_OpenRowSaldoCompletedEventHandler
        
        Public Event uiMstIteminventory_OpenRowCompCompleted As uiMstIteminventory_OpenRowCompCompletedEventHandler
        
        Public Event uiMstIteminventory_OpenRowCostCompleted As uiMstIteminventory_OpenRowCostCompletedEventHandler
        
        Public Event uiMstIteminventorygroup_OpenRowMasterCompleted As uiMstIteminventorygroup_OpenRowMasterCompletedEventHandler
        
        Public Event uiMstIteminventorygroup_OpenRowDetilCompleted As uiMstIteminventorygroup_OpenRowDetilCompletedEventHandler
        
        Public Event uiMstIteminventorygroup_OpenRowRegionUserCompleted As uiMstIteminventorygroup_OpenRowRegionUserCompletedEventHandler
        
        Public Event uiMstIteminventorygroup_OpenRowTransaksiCompleted As uiMstIteminventorygroup_OpenRowTransaksiCompletedEventHandler
        
        Public Event uiMstIteminventorysubgroup_OpenRowMasterCompleted As uiMstIteminventorysubgroup_OpenRowMasterCompletedEventHandler
        
        ''' <summary>
        ''' Raised when the item Save call finishes. Any id or DataSet changes the server sends back
        ''' reach the caller only through this event's args, because the Async overloads take their
        ''' arguments by value.
        ''' </summary>
        Public Event uiMstIteminventory_SaveCompleted As uiMstIteminventory_SaveCompletedEventHandler
        
        Public Event uiMstIteminventorygroup_SaveCompleted As uiMstIteminventorygroup_SaveCompletedEventHandler
        
        Public Event uiMstIteminventorysubgroup_SaveCompleted As uiMstIteminventorysubgroup_SaveCompletedEventHandler
        
        ''' <summary>
        ''' Raised when the item DeleteRow call finishes. Its args wrap a result array whose only
        ''' entry is the Boolean reply.
        ''' </summary>
        Public Event uiMstIteminventory_DeleteRowCompleted As uiMstIteminventory_DeleteRowCompletedEventHandler
        
        Public Event uiMstIteminventorygroup_DeleteRowCompleted As uiMstIteminventorygroup_DeleteRowCompletedEventHandler
        
        Public Event uiMstIteminventorysubgroup_DeleteRowCompleted As uiMstIteminventorysubgroup_DeleteRowCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal SOAP binding: the first argument is the SOAPAction header value.
        ''' Wrapped means the parameters travel as child elements of one element named after the
        ''' operation, in declaration order and under their parameter names. Renaming or reordering
        ''' parameters here therefore changes what the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HelloWorld", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            ' New Object(-1) {} is an empty argument array (upper bound -1) because the operation
            ' takes no input. Invoke blocks the calling thread until the HTTP response arrives or
            ' times out.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            ' The reply string is the first and only result entry. A SOAP fault from the server
            ' surfaces as an exception from Invoke, so this line is never reached in that case.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as user state. Calls started this way cannot be
        ''' told apart from each other by their user state, either in the Completed event or when
        ''' cancelling.
        ''' </summary>
        Public Overloads Sub HelloWorldAsync()
            Me.HelloWorldAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking and returns at once. The result comes later through
        ''' HelloWorldCompleted, delivered by the base class through the synchronization context
        ''' captured when the call was started.
        ''' </summary>
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            ' Creates the callback only once. Later calls reuse the same delegate instead of
            ' allocating a new one per request.
            If (Me.HelloWorldOperationCompleted Is Nothing) Then
                Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
            End If
            ' userState is stored with the pending call and handed back unchanged in the
            ' completion args. It is also the key CancelAsync uses to find the call.
            Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a HelloWorld request ends in success, error or cancellation. arg is always the
        ''' InvokeCompletedEventArgs the base class built for that request.
        ''' </summary>
        Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
            ' Skips all work when no handler is attached. The call still completes, but its result
            ' is simply dropped.
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw Results array, the Error, the Cancelled flag and the UserState
                ' unchanged. Typed access to the string reply is left to
                ' HelloWorldCompletedEventArgs.
                RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Generic fill call in which the server runs the named procedure with the given criteria
        ''' for a channel. dataset and slength are ByRef because the server sends both back. The
        ''' reply's first element is a Boolean success indicator, and the other two follow it in the
        ''' result array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFill(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByRef slength As Double) As Boolean
            ' The current dataset and slength go out as inputs too. Whatever the DataSet already
            ' holds is serialized into the request, so a large DataSet makes the request large.
            Dim results() As Object = Me.Invoke("DataFill", New Object() {dataset, procedure, criteria, channel_id, slength})
            ' The caller's variable is pointed at the DataSet read from the response, not filled
            ' in place. Other references to the DataSet that was passed in do not see the new
            ' rows.
            dataset = CType(results(1),System.Data.DataSet)
            ' CType of Nothing to Double yields 0, so a missing value comes back as 0 rather than
            ' raising an error.
            slength = CType(results(2),Double)
            ' Index 0 is always the return value and ByRef outputs follow in parameter order. For
            ' example, for this call results(0) is the Boolean, results(1) the DataSet and
            ' results(2) slength.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Takes everything by value, so the caller's dataset and slength variables are never
        ''' updated by the async path. Read the updated values from DataFillCompletedEventArgs
        ''' instead.
        ''' </summary>
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal slength As Double)
            Me.DataFillAsync(dataset, procedure, criteria, channel_id, slength, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same argument order as the blocking DataFill. Changing the order in only one of the two
        ''' would send mismatched elements to the server.
        ''' </summary>
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal slength As Double, ByVal userState As Object)
            ' The callback is created on first use and then shared by every DataFill call on this
            ' instance. A second pending call therefore reports through the same event, and its
            ' userState is what tells the two calls apart.
            If (Me.DataFillOperationCompleted Is Nothing) Then
                Me.DataFillOperationCompleted = AddressOf Me.OnDataFillOperationCompleted
            End If
            Me.InvokeAsync("DataFill", New Object() {dataset, procedure, criteria, channel_id, slength}, Me.DataFillOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's generic completion args into DataFillCompletedEventArgs. On error
        ''' or cancellation the Results array passed along may hold no usable data, so handlers
        ''' should look at Error and Cancelled first.
        ''' </summary>
        Private Sub OnDataFillOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DataFillCompleted(Me, New DataFillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Paged variant of DataFill. currpage and page are sent as plain integers without any
        ''' range check here, so zero or negative values reach the server unchanged. The three user
        ''' fields are ordinary SOAP parameters and are independent of the HTTP credentials
        ''' controlled by UseDefaultCredentials.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillPage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillPage(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Nine arguments in declaration order. Only dataset is ByRef, so the reply has two
            ' entries: the Boolean and the DataSet.
            Dim results() As Object = Me.Invoke("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password})
            ' Replaces the caller's DataSet reference with the page the server returned.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as user state. All nine paging and user arguments are passed
        ''' through unchanged.
        ''' </summary>
        Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.DataFillPageAsync(dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking form of DataFillPage. The returned page is available only in
        ''' DataFillPageCompletedEventArgs, since the DataSet is taken by value here.
        ''' </summary>
        Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.DataFillPageOperationCompleted Is Nothing) Then
                Me.DataFillPageOperationCompleted = AddressOf Me.OnDataFillPageOperationCompleted
            End If
            Me.InvokeAsync("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password}, Me.DataFillPageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises DataFillPageCompleted only when a handler is attached. Paging calls that finish
        ''' with nobody listening are discarded.
        ''' </summary>
        Private Sub OnDataFillPageOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillPageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DataFillPageCompleted(Me, New DataFillPageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like DataFill, but with an integer limit and no slength output. The limit is sent as
        ''' given, and any meaning of zero or negative values is decided by the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillLimit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillLimit(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String) As Boolean
            ' limit sits between criteria and channel_id. The order matters because wrapped
            ' literal parameters are serialized as an ordered sequence.
            Dim results() As Object = Me.Invoke("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id})
            ' The returned DataSet replaces the one passed in.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Short overload with no user state. Its calls cannot be singled out later with
        ''' CancelAsync.
        ''' </summary>
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String)
            Me.DataFillLimitAsync(dataset, procedure, criteria, limit, channel_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' The limit and channel are sent by value, and the filled DataSet comes back only through
        ''' DataFillLimitCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String, ByVal userState As Object)
            If (Me.DataFillLimitOperationCompleted Is Nothing) Then
                Me.DataFillLimitOperationCompleted = AddressOf Me.OnDataFillLimitOperationCompleted
            End If
            Me.InvokeAsync("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id}, Me.DataFillLimitOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the completion data for DataFillLimit and raises the event when anyone listens.
        ''' </summary>
        Private Sub OnDataFillLimitOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillLimitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DataFillLimitCompleted(Me, New DataFillLimitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Variant of DataFill that sends a user value instead of a channel id. Note the order:
        ''' user comes before criteria, unlike DataFill where criteria comes before channel_id. Both
        ''' the DataSet and slength come back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillUserParam", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillUserParam(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByRef slength As Double) As Boolean
            ' slength is sent as an input and comes back as an output, so the value passed in can
            ' differ from the one returned.
            Dim results() As Object = Me.Invoke("DataFillUserParam", New Object() {dataset, procedure, user, criteria, slength})
            dataset = CType(results(1),System.Data.DataSet)
            ' Same layout as DataFill: results(2) is slength, and a missing value becomes 0
            ' through CType.
            slength = CType(results(2),Double)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards all five values and a Nothing user state.
        ''' </summary>
        Public Overloads Sub DataFillUserParamAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal slength As Double)
            Me.DataFillUserParamAsync(dataset, procedure, user, criteria, slength, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts DataFillUserParam without blocking. Neither the DataSet nor slength in the
        ''' caller's variables is updated when it finishes.
        ''' </summary>
        Public Overloads Sub DataFillUserParamAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal slength As Double, ByVal userState As Object)
            If (Me.DataFillUserParamOperationCompleted Is Nothing) Then
                Me.DataFillUserParamOperationCompleted = AddressOf Me.OnDataFillUserParamOperationCompleted
            End If
            Me.InvokeAsync("DataFillUserParam", New Object() {dataset, procedure, user, criteria, slength}, Me.DataFillUserParamOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises DataFillUserParamCompleted with the untouched three-entry result array.
        ''' </summary>
        Private Sub OnDataFillUserParamOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillUserParamCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DataFillUserParamCompleted(Me, New DataFillUserParamCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Loads one item's master data for a channel into the DataSet. This and the other item
        ''' OpenRow operations below share the same three-parameter shape: DataSet in and out, then
        ''' channel_id and iteminventory_id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstIteminventory_OpenRowMaster", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstIteminventory_OpenRowMaster(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventory_id As String) As Boolean
            ' The DataSet goes out with the request and a new one comes back. Passing an empty
            ' DataSet keeps the request small.
            Dim results() As Object = Me.Invoke("uiMstIteminventory_OpenRowMaster", New Object() {dataset, channel_id, iteminventory_id})
            ' A Boolean False from the server still returns normally here, so callers must check
            ' the return value as well as catching exceptions.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Convenience form with no user state.
        ''' </summary>
        Public Overloads Sub uiMstIteminventory_OpenRowMasterAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventory_id As String)
            Me.uiMstIteminventory_OpenRowMasterAsync(dataset, channel_id, iteminventory_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking master load. The result arrives in
        ''' uiMstIteminventory_OpenRowMasterCompleted rather than in the DataSet passed here.
        ''' </summary>
        Public Overloads Sub uiMstIteminventory_OpenRowMasterAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventory_id As String, ByVal userState As Object)
            If (Me.uiMstIteminventory_OpenRowMasterOperationCompleted Is Nothing) Then
                Me.uiMstIteminventory_OpenRowMasterOperationCompleted = AddressOf Me.OnuiMstIteminventory_OpenRowMasterOperationCompleted
            End If
            Me.InvokeAsync("uiMstIteminventory_OpenRowMaster", New Object() {dataset, channel_id, iteminventory_id}, Me.uiMstIteminventory_OpenRowMasterOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the item master load. It does nothing when no handler is
        ''' attached.
        ''' </summary>
        Private Sub OnuiMstIteminventory_OpenRowMasterOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstIteminventory_OpenRowMasterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstIteminventory_OpenRowMasterCompleted(Me, New uiMstIteminventory_OpenRowMasterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Loads the item's detail rows. The signature matches OpenRowMaster, so the caller tells
        ''' the two apart only by the operation name in the SOAPAction and wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstIteminventory_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstIteminventory_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventory_id As String) As Boolean
            ' Same argument order as the other item OpenRow calls: DataSet, channel, item id.
            Dim results() As Object = Me.Invoke("uiMstIteminventory_OpenRowDetil", New Object() {dataset, channel_id, iteminventory_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Short overload that passes Nothing as user state.
        ''' </summary>
        Public Overloads Sub uiMstIteminventory_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventory_id As String)
            Me.uiMstIteminventory_OpenRowDetilAsync(dataset, channel_id, iteminventory_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking form of OpenRowDetil. It reuses its own callback field, created on the
        ''' first call.
        ''' </summary>
        Public Overloads Sub uiMstIteminventory_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventory_id As String, ByVal userState As Object)
            If (Me.uiMstIteminventory_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstIteminventory_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstIteminventory_OpenRowDetilOperationCompleted
            End If
            Me.InvokeAsync("uiMstIteminventory_OpenRowDetil", New Object() {dataset, channel_id, iteminventory_id}, Me.uiMstIteminventory_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the detail-completed event with the raw result array.
        ''' </summary>
        Private Sub OnuiMstIteminventory_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstIteminventory_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstIteminventory_OpenRowDetilCompleted(Me, New uiMstIteminventory_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Loads the item's price rows, again keyed by channel and item id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstIteminventory_OpenRowPrice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstIteminventory_OpenRowPrice(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventory_id As String) As Boolean
            ' Both ids are sent as strings exactly as given; the proxy does no trimming or
            ' validation.
            Dim results() As Object = Me.Invoke("uiMstIteminventory_OpenRowPrice", New Object() {dataset, channel_id, iteminventory_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with Nothing as user state.
        ''' </summary>
        Public Overloads Sub uiMstIteminventory_OpenRowPriceAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventory_id As String)
            Me.uiMstIteminventory_OpenRowPriceAsync(dataset, channel_id, iteminventory_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking price load.
        ''' </summary>
        Public Overloads Sub uiMstIteminventory_OpenRowPriceAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventory_id As String, ByVal userState As Object)
            If (Me.uiMstIteminventory_OpenRowPriceOperationCompleted Is Nothing) Then
                Me.uiMstIteminventory_OpenRowPriceOperationCompleted = AddressOf Me.OnuiMstIteminventory_OpenRowPriceOperationCompleted
            End If
            Me.InvokeAsync("uiMstIteminventory_OpenRowPrice", New Object() {dataset, channel_id, iteminventory_id}, Me.uiMstIteminventory_OpenRowPriceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Hands the price result to uiMstIteminventory_OpenRowPriceCompleted subscribers, if any.
        ''' </summary>
        Private Sub OnuiMstIteminventory_OpenRowPriceOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstIteminventory_OpenRowPriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstIteminventory_OpenRowPriceCompleted(Me, New uiMstIteminventory_OpenRowPriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Loads the item's discount rows into the returned DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstIteminventory_OpenRowDisc", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstIteminventory_OpenRowDisc(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventory_id As String) As Boolean
            ' Request contents follow the same three-element sequence as the other item loaders.
            Dim results() As Object = Me.Invoke("uiMstIteminventory_OpenRowDisc", New Object() {dataset, channel_id, iteminventory_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Short form without user state.
        ''' </summary>
        Public Overloads Sub uiMstIteminventory_OpenRowDiscAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventory_id As String)
            Me.uiMstIteminventory_OpenRowDiscAsync(dataset, channel_id, iteminventory_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking discount load. Results come back only through the Completed event.
        ''' </summary>
        Public Overloads Sub uiMstIteminventory_OpenRowDiscAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventory_id As String, ByVal userState As Object)
            If (Me.uiMstIteminventory_OpenRowDiscOperationCompleted Is Nothing) Then
                Me.uiMstIteminventory_OpenRowDiscOperationCompleted = AddressOf Me.OnuiMstIteminventory_OpenRowDiscOperationCompleted
            End If
            Me.InvokeAsync("uiMstIteminventory_OpenRowDisc", New Object() {dataset, channel_id, iteminventory_id}, Me.uiMstIteminventory_OpenRowDiscOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the discount load.
        ''' </summary>
        Private Sub OnuiMstIteminventory_OpenRowDiscOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstIteminventory_OpenRowDiscCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstIteminventory_OpenRowDiscCompleted(Me, New uiMstIteminventory_OpenRowDiscCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Loads the item's buffer data for the channel.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstIteminventory_OpenRowBuffer", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstIteminventory_OpenRowBuffer(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventory_id As String) As Boolean
            ' The reply's first entry is the Boolean, and the second is the DataSet that replaces
            ' the caller's reference.
            Dim results() As Object = Me.Invoke("uiMstIteminventory_OpenRowBuffer", New Object() {dataset, channel_id, iteminventory_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Short form without user state.
        ''' </summary>
        Public Overloads Sub uiMstIteminventory_OpenRowBufferAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventory_id As String)
            Me.uiMstIteminventory_OpenRowBufferAsync(dataset, channel_id, iteminventory_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking buffer load.
        ''' </summary>
        Public Overloads Sub uiMstIteminventory_OpenRowBufferAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventory_id As String, ByVal userState As Object)
            If (Me.uiMstIteminventory_OpenRowBufferOperationCompleted Is Nothing) Then
                Me.uiMstIteminventory_OpenRowBufferOperationCompleted = AddressOf Me.OnuiMstIteminventory_OpenRowBufferOperationCompleted
            End If
            Me.InvokeAsync("uiMstIteminventory_OpenRowBuffer", New Object() {dataset, channel_id, iteminventory_id}, Me.uiMstIteminventory_OpenRowBufferOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises uiMstIteminventory_OpenRowBufferCompleted when a handler exists.
        ''' </summary>
        Private Sub OnuiMstIteminventory_OpenRowBufferOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstIteminventory_OpenRowBufferCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstIteminventory_OpenRowBufferCompleted(Me, New uiMstIteminventory_OpenRowBufferCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Loads the item's balance (saldo) rows for the channel.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstIteminventory_OpenRowSaldo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstIteminventory_OpenRowSaldo(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventory_id As String) As Boolean
            ' Same layout as the other item loaders.
            Dim results() As Object = Me.Invoke("uiMstIteminventory_OpenRowSaldo", New Object() {dataset, channel_id, iteminventory_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Short form without user state.
        ''' </summary>
        Public Overloads Sub uiMstIteminventory_OpenRowSaldoAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventory_id As String)
            Me.uiMstIteminventory_OpenRowSaldoAsync(dataset, channel_id, iteminventory_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking balance load.
        ''' </summary>
        Public Overloads Sub uiMstIteminventory_OpenRowSaldoAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventory_id As String, ByVal userState As Object)
            If (Me.uiMstIteminventory_OpenRowSaldoOperationCompleted Is Nothing) Then
                Me.uiMstIteminventory_OpenRowSaldoOperationCompleted = AddressOf Me.OnuiMstIteminventory_OpenRowSaldoOperationCompleted
            End If
            Me.InvokeAsync("uiMstIteminventory_OpenRowSaldo", New Object() {dataset, channel_id, iteminventory_id}, Me.uiMstIteminventory_OpenRowSaldoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the balance load.
        ''' </summary>
        Private Sub OnuiMstIteminventory_OpenRowSaldoOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstIteminventory_OpenRowSaldoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstIteminventory_OpenRowSaldoCompleted(Me, New uiMstIteminventory_OpenRowSaldoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Loads the item's component rows.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstIteminventory_OpenRowComp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstIteminventory_OpenRowComp(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventory_id As String) As Boolean
            ' Channel and item id are the only filters sent.
            Dim results() As Object = Me.Invoke("uiMstIteminventory_OpenRowComp", New Object() {dataset, channel_id, iteminventory_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Short form without user state.
        ''' </summary>
        Public Overloads Sub uiMstIteminventory_OpenRowCompAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventory_id As String)
            Me.uiMstIteminventory_OpenRowCompAsync(dataset, channel_id, iteminventory_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking component load.
        ''' </summary>
        Public Overloads Sub uiMstIteminventory_OpenRowCompAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventory_id As String, ByVal userState As Object)
            If (Me.uiMstIteminventory_OpenRowCompOperationCompleted Is Nothing) Then
                Me.uiMstIteminventory_OpenRowCompOperationCompleted = AddressOf Me.OnuiMstIteminventory_OpenRowCompOperationCompleted
            End If
            Me.InvokeAsync("uiMstIteminventory_OpenRowComp", New Object() {dataset, channel_id, iteminventory_id}, Me.uiMstIteminventory_OpenRowCompOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the component load.
        ''' </summary>
        Private Sub OnuiMstIteminventory_OpenRowCompOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstIteminventory_OpenRowCompCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstIteminventory_OpenRowCompCompleted(Me, New uiMstIteminventory_OpenRowCompCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Loads the item's cost rows; this is the last of the item OpenRow loaders.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstIteminventory_OpenRowCost", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstIteminventory_OpenRowCost(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventory_id As String) As Boolean
            ' Sends the DataSet, channel and item id and reads back the Boolean and DataSet.
            Dim results() As Object = Me.Invoke("uiMstIteminventory_OpenRowCost", New Object() {dataset, channel_id, iteminventory_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Short form without user state.
        ''' </summary>
        Public Overloads Sub uiMstIteminventory_OpenRowCostAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventory_id As String)
            Me.uiMstIteminventory_OpenRowCostAsync(dataset, channel_id, iteminventory_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking cost load.
        ''' </summary>
        Public Overloads Sub uiMstIteminventory_OpenRowCostAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventory_id As String, ByVal userState As Object)
            If (Me.uiMstIteminventory_OpenRowCostOperationCompleted Is Nothing) Then
                Me.uiMstIteminventory_OpenRowCostOperationCompleted = AddressOf Me.OnuiMstIteminventory_OpenRowCostOperationCompleted
            End If
            Me.InvokeAsync("uiMstIteminventory_OpenRowCost", New Object() {dataset, channel_id, iteminventory_id}, Me.uiMstIteminventory_OpenRowCostOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the cost load.
        ''' </summary>
        Private Sub OnuiMstIteminventory_OpenRowCostOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstIteminventory_OpenRowCostCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstIteminventory_OpenRowCostCompleted(Me, New uiMstIteminventory_OpenRowCostCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Group-level counterpart of the item master load. It is keyed by iteminventorygroup_id,
        ''' and that parameter name is what the request element is called.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstIteminventorygroup_OpenRowMaster", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstIteminventorygroup_OpenRowMaster(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventorygroup_id As String) As Boolean
            ' Same three-element shape as the item loaders, with the group id in third place.
            Dim results() As Object = Me.Invoke("uiMstIteminventorygroup_OpenRowMaster", New Object() {dataset, channel_id, iteminventorygroup_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Short form without user state.
        ''' </summary>
        Public Overloads Sub uiMstIteminventorygroup_OpenRowMasterAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventorygroup_id As String)
            Me.uiMstIteminventorygroup_OpenRowMasterAsync(dataset, channel_id, iteminventorygroup_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking group master load.
        ''' </summary>
        Public Overloads Sub uiMstIteminventorygroup_OpenRowMasterAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventorygroup_id As String, ByVal userState As Object)
            If (Me.uiMstIteminventorygroup_OpenRowMasterOperationCompleted Is Nothing) Then
                Me.uiMstIteminventorygroup_OpenRowMasterOperationCompleted = AddressOf Me.OnuiMstIteminventorygroup_OpenRowMasterOperationCompleted
            End If
            Me.InvokeAsync("uiMstIteminventorygroup_OpenRowMaster", New Object() {dataset, channel_id, iteminventorygroup_id}, Me.uiMstIteminventorygroup_OpenRowMasterOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the group master load.
        ''' </summary>
        Private Sub OnuiMstIteminventorygroup_OpenRowMasterOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstIteminventorygroup_OpenRowMasterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstIteminventorygroup_OpenRowMasterCompleted(Me, New uiMstIteminventorygroup_OpenRowMasterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Loads the group's detail rows, keyed by channel and group id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstIteminventorygroup_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstIteminventorygroup_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventorygroup_id As String) As Boolean
            ' The DataSet sent and the one returned follow the same replace-not-fill rule as the
            ' other loaders.
            Dim results() As Object = Me.Invoke("uiMstIteminventorygroup_OpenRowDetil", New Object() {dataset, channel_id, iteminventorygroup_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Short form without user state.
        ''' </summary>
        Public Overloads Sub uiMstIteminventorygroup_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventorygroup_id As String)
            Me.uiMstIteminventorygroup_OpenRowDetilAsync(dataset, channel_id, iteminventorygroup_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking group detail load.
        ''' </summary>
        Public Overloads Sub uiMstIteminventorygroup_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventorygroup_id As String, ByVal userState As Object)
            If (Me.uiMstIteminventorygroup_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstIteminventorygroup_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstIteminventorygroup_OpenRowDetilOperationCompleted
            End If
            Me.InvokeAsync("uiMstIteminventorygroup_OpenRowDetil", New Object() {dataset, channel_id, iteminventorygroup_id}, Me.uiMstIteminventorygroup_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the group detail load.
        ''' </summary>
        Private Sub OnuiMstIteminventorygroup_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstIteminventorygroup_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstIteminventorygroup_OpenRowDetilCompleted(Me, New uiMstIteminventorygroup_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Group loader with two extra inputs, criteria and UserName, sent after the group id in
        ''' that order. Only the DataSet comes back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstIteminventorygroup_OpenRowRegionUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstIteminventorygroup_OpenRowRegionUser(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventorygroup_id As String, ByVal criteria As String, ByVal UserName As String) As Boolean
            ' Five arguments; UserName is passed as a plain SOAP parameter, not as HTTP
            ' credentials.
            Dim results() As Object = Me.Invoke("uiMstIteminventorygroup_OpenRowRegionUser", New Object() {dataset, channel_id, iteminventorygroup_id, criteria, UserName})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Short form without user state.
        ''' </summary>
        Public Overloads Sub uiMstIteminventorygroup_OpenRowRegionUserAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventorygroup_id As String, ByVal criteria As String, ByVal UserName As String)
            Me.uiMstIteminventorygroup_OpenRowRegionUserAsync(dataset, channel_id, iteminventorygroup_id, criteria, UserName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking form of the region/user loader.
        ''' </summary>
        Public Overloads Sub uiMstIteminventorygroup_OpenRowRegionUserAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventorygroup_id As String, ByVal criteria As String, ByVal UserName As String, ByVal userState As Object)
            If (Me.uiMstIteminventorygroup_OpenRowRegionUserOperationCompleted Is Nothing) Then
                Me.uiMstIteminventorygroup_OpenRowRegionUserOperationCompleted = AddressOf Me.OnuiMstIteminventorygroup_OpenRowRegionUserOperationCompleted
            End If
            Me.InvokeAsync("uiMstIteminventorygroup_OpenRowRegionUser", New Object() {dataset, channel_id, iteminventorygroup_id, criteria, UserName}, Me.uiMstIteminventorygroup_OpenRowRegionUserOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the region/user loader.
        ''' </summary>
        Private Sub OnuiMstIteminventorygroup_OpenRowRegionUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstIteminventorygroup_OpenRowRegionUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstIteminventorygroup_OpenRowRegionUserCompleted(Me, New uiMstIteminventorygroup_OpenRowRegionUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Group loader with a criteria filter after the group id. It has the same shape as
        ''' OpenRowRegionUser minus the user name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstIteminventorygroup_OpenRowTransaksi", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstIteminventorygroup_OpenRowTransaksi(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventorygroup_id As String, ByVal criteria As String) As Boolean
            ' Four arguments; the reply again holds the Boolean and the DataSet.
            Dim results() As Object = Me.Invoke("uiMstIteminventorygroup_OpenRowTransaksi", New Object() {dataset, channel_id, iteminventorygroup_id, criteria})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Short form without user state.
        ''' </summary>
        Public Overloads Sub uiMstIteminventorygroup_OpenRowTransaksiAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventorygroup_id As String, ByVal criteria As String)
            Me.uiMstIteminventorygroup_OpenRowTransaksiAsync(dataset, channel_id, iteminventorygroup_id, criteria, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking form of OpenRowTransaksi.
        ''' </summary>
        Public Overloads Sub uiMstIteminventorygroup_OpenRowTransaksiAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventorygroup_id As String, ByVal criteria As String, ByVal userState As Object)
            If (Me.uiMstIteminventorygroup_OpenRowTransaksiOperationCompleted Is Nothing) Then
                Me.uiMstIteminventorygroup_OpenRowTransaksiOperationCompleted = AddressOf Me.OnuiMstIteminventorygroup_OpenRowTransaksiOperationCompleted
            End If
            Me.InvokeAsync("uiMstIteminventorygroup_OpenRowTransaksi", New Object() {dataset, channel_id, iteminventorygroup_id, criteria}, Me.uiMstIteminventorygroup_OpenRowTransaksiOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for OpenRowTransaksi.
        ''' </summary>
        Private Sub OnuiMstIteminventorygroup_OpenRowTransaksiOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstIteminventorygroup_OpenRowTransaksiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstIteminventorygroup_OpenRowTransaksiCompleted(Me, New uiMstIteminventorygroup_OpenRowTransaksiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Subgroup-level master load, keyed by iteminventorysubgroup_id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstIteminventorysubgroup_OpenRowMaster", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstIteminventorysubgroup_OpenRowMaster(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventorysubgroup_id As String) As Boolean
            ' Same three-element request as the other master loaders.
            Dim results() As Object = Me.Invoke("uiMstIteminventorysubgroup_OpenRowMaster", New Object() {dataset, channel_id, iteminventorysubgroup_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Short form without user state.
        ''' </summary>
        Public Overloads Sub uiMstIteminventorysubgroup_OpenRowMasterAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventorysubgroup_id As String)
            Me.uiMstIteminventorysubgroup_OpenRowMasterAsync(dataset, channel_id, iteminventorysubgroup_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking subgroup master load.
        ''' </summary>
        Public Overloads Sub uiMstIteminventorysubgroup_OpenRowMasterAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal iteminventorysubgroup_id As String, ByVal userState As Object)
            If (Me.uiMstIteminventorysubgroup_OpenRowMasterOperationCompleted Is Nothing) Then
                Me.uiMstIteminventorysubgroup_OpenRowMasterOperationCompleted = AddressOf Me.OnuiMstIteminventorysubgroup_OpenRowMasterOperationCompleted
            End If
            Me.InvokeAsync("uiMstIteminventorysubgroup_OpenRowMaster", New Object() {dataset, channel_id, iteminventorysubgroup_id}, Me.uiMstIteminventorysubgroup_OpenRowMasterOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the subgroup master load.
        ''' </summary>
        Private Sub OnuiMstIteminventorysubgroup_OpenRowMasterOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstIteminventorysubgroup_OpenRowMasterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstIteminventorysubgroup_OpenRowMasterCompleted(Me, New uiMstIteminventorysubgroup_OpenRowMasterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends an item's DataSet to be stored. The id is ByRef and typed Object, so the server
        ''' can send back an id different from the one given. The DataSet is ByRef too, so the
        ''' server's version replaces the caller's.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstIteminventory_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstIteminventory_Save(ByRef iteminventory_id As Object, ByRef objdst As System.Data.DataSet, ByVal channel_id As String, ByVal username As String) As Boolean
            ' The id goes first in the request, ahead of the DataSet, matching the declared
            ' parameter order.
            Dim results() As Object = Me.Invoke("uiMstIteminventory_Save", New Object() {iteminventory_id, objdst, channel_id, username})
            ' Assigned without a cast, so the id's runtime type is whatever the serializer
            ' produced for the Object element. Callers should not assume it keeps the type they
            ' passed in.
            iteminventory_id = results(1)
            ' The DataSet sits at index 2 here, not 1, because the id occupies index 1.
            objdst = CType(results(2),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Takes the id and DataSet by value, so neither the new id nor the server's DataSet
        ''' reaches the caller's variables. Both must be read from
        ''' uiMstIteminventory_SaveCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub uiMstIteminventory_SaveAsync(ByVal iteminventory_id As Object, ByVal objdst As System.Data.DataSet, ByVal channel_id As String, ByVal username As String)
            Me.uiMstIteminventory_SaveAsync(iteminventory_id, objdst, channel_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking save. The argument order must stay the same as in the blocking save.
        ''' </summary>
        Public Overloads Sub uiMstIteminventory_SaveAsync(ByVal iteminventory_id As Object, ByVal objdst As System.Data.DataSet, ByVal channel_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstIteminventory_SaveOperationCompleted Is Nothing) Then
                Me.uiMstIteminventory_SaveOperationCompleted = AddressOf Me.OnuiMstIteminventory_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstIteminventory_Save", New Object() {iteminventory_id, objdst, channel_id, username}, Me.uiMstIteminventory_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the save-completed event. A handler that ignores Error will miss a failed save.
        ''' </summary>
        Private Sub OnuiMstIteminventory_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstIteminventory_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstIteminventory_SaveCompleted(Me, New uiMstIteminventory_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Group counterpart of the item save, with the same id-then-DataSet layout and ByRef
        ''' Object id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstIteminventorygroup_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstIteminventorygroup_Save(ByRef iteminventorygroup_id As Object, ByRef objdst As System.Data.DataSet, ByVal channel_id As String, ByVal UserName As String) As Boolean
            ' The user name here is spelled UserName. Under wrapped literal binding the parameter
            ' name becomes the element name, so it must match what the server expects.
            Dim results() As Object = Me.Invoke("uiMstIteminventorygroup_Save", New Object() {iteminventorygroup_id, objdst, channel_id, UserName})
            ' The returned group id is taken uncast, exactly like the item save.
            iteminventorygroup_id = results(1)
            ' The DataSet is read from index 2, after the id.
            objdst = CType(results(2),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Short form without user state.
        ''' </summary>
        Public Overloads Sub uiMstIteminventorygroup_SaveAsync(ByVal iteminventorygroup_id As Object, ByVal objdst As System.Data.DataSet, ByVal channel_id As String, ByVal UserName As String)
            Me.uiMstIteminventorygroup_SaveAsync(iteminventorygroup_id, objdst, channel_id, UserName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking group save; the changed id comes back only through the event args.
        ''' </summary>
        Public Overloads Sub uiMstIteminventorygroup_SaveAsync(ByVal iteminventorygroup_id As Object, ByVal objdst As System.Data.DataSet, ByVal channel_id As String, ByVal UserName As String, ByVal userState As Object)
            If (Me.uiMstIteminventorygroup_SaveOperationCompleted Is Nothing) Then
                Me.uiMstIteminventorygroup_SaveOperationCompleted = AddressOf Me.OnuiMstIteminventorygroup_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstIteminventorygroup_Save", New Object() {iteminventorygroup_id, objdst, channel_id, UserName}, Me.uiMstIteminventorygroup_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the group save.
        ''' </summary>
        Private Sub OnuiMstIteminventorygroup_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstIteminventorygroup_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstIteminventorygroup_SaveCompleted(Me, New uiMstIteminventorygroup_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Subgroup counterpart of the save, with the same result layout: Boolean, id, DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstIteminventorysubgroup_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstIteminventorysubgroup_Save(ByRef iteminventorysubgroup_id As Object, ByRef objdst As System.Data.DataSet, ByVal channel_id As String, ByVal UserName As String) As Boolean
            ' Four arguments in the order id, DataSet, channel, user name.
            Dim results() As Object = Me.Invoke("uiMstIteminventorysubgroup_Save", New Object() {iteminventorysubgroup_id, objdst, channel_id, UserName})
            ' The returned subgroup id replaces the caller's value without a cast.
            iteminventorysubgroup_id = results(1)
            ' The server's DataSet replaces the one passed in.
            objdst = CType(results(2),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Short form without user state.
        ''' </summary>
        Public Overloads Sub uiMstIteminventorysubgroup_SaveAsync(ByVal iteminventorysubgroup_id As Object, ByVal objdst As System.Data.DataSet, ByVal channel_id As String, ByVal UserName As String)
            Me.uiMstIteminventorysubgroup_SaveAsync(iteminventorysubgroup_id, objdst, channel_id, UserName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking subgroup save.
        ''' </summary>
        Public Overloads Sub uiMstIteminventorysubgroup_SaveAsync(ByVal iteminventorysubgroup_id As Object, ByVal objdst As System.Data.DataSet, ByVal channel_id As String, ByVal UserName As String, ByVal userState As Object)
            If (Me.uiMstIteminventorysubgroup_SaveOperationCompleted Is Nothing) Then
                Me.uiMstIteminventorysubgroup_SaveOperationCompleted = AddressOf Me.OnuiMstIteminventorysubgroup_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstIteminventorysubgroup_Save", New Object() {iteminventorysubgroup_id, objdst, channel_id, UserName}, Me.uiMstIteminventorysubgroup_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the subgroup save.
        ''' </summary>
        Private Sub OnuiMstIteminventorysubgroup_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstIteminventorysubgroup_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstIteminventorysubgroup_SaveCompleted(Me, New uiMstIteminventorysubgroup_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Deletes by item id alone. Unlike the loaders and saves, it sends no channel and no
        ''' DataSet, and it returns only the Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstIteminventory_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstIteminventory_DeleteRow(ByVal iteminventory_id As String) As Boolean
            ' A one-element argument array. Nothing comes back but results(0).
            Dim results() As Object = Me.Invoke("uiMstIteminventory_DeleteRow", New Object() {iteminventory_id})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Short form without user state.
        ''' </summary>
        Public Overloads Sub uiMstIteminventory_DeleteRowAsync(ByVal iteminventory_id As String)
            Me.uiMstIteminventory_DeleteRowAsync(iteminventory_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking item delete. The outcome is the Boolean inside the completion args.
        ''' </summary>
        Public Overloads Sub uiMstIteminventory_DeleteRowAsync(ByVal iteminventory_id As String, ByVal userState As Object)
            If (Me.uiMstIteminventory_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstIteminventory_DeleteRowOperationCompleted = AddressOf Me.OnuiMstIteminventory_DeleteRowOperationCompleted
            End If
            Me.InvokeAsync("uiMstIteminventory_DeleteRow", New Object() {iteminventory_id}, Me.uiMstIteminventory_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the item delete.
        ''' </summary>
        Private Sub OnuiMstIteminventory_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstIteminventory_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstIteminventory_DeleteRowCompleted(Me, New uiMstIteminventory_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Deletes a group by its id alone, with the same one-argument shape as the item delete.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstIteminventorygroup_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstIteminventorygroup_DeleteRow(ByVal iteminventorygroup_id As String) As Boolean
            ' Sends only the group id.
            Dim results() As Object = Me.Invoke("uiMstIteminventorygroup_DeleteRow", New Object() {iteminventorygroup_id})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Short form without user state.
        ''' </summary>
        Public Overloads Sub uiMstIteminventorygroup_DeleteRowAsync(ByVal iteminventorygroup_id As String)
            Me.uiMstIteminventorygroup_DeleteRowAsync(iteminventorygroup_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking group delete.
        ''' </summary>
        Public Overloads Sub uiMstIteminventorygroup_DeleteRowAsync(ByVal iteminventorygroup_id As String, ByVal userState As Object)
            If (Me.uiMstIteminventorygroup_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstIteminventorygroup_DeleteRowOperationCompleted = AddressOf Me.OnuiMstIteminventorygroup_DeleteRowOperationCompleted
            End If
            Me.InvokeAsync("uiMstIteminventorygroup_DeleteRow", New Object() {iteminventorygroup_id}, Me.uiMstIteminventorygroup_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the group delete.
        ''' </summary>
        Private Sub OnuiMstIteminventorygroup_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstIteminventorygroup_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstIteminventorygroup_DeleteRowCompleted(Me, New uiMstIteminventorygroup_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Subgroup delete that takes six key values: id, line number, region, type, sub-type and
        ''' group. The parameter iteimnventortysubtype_id keeps its spelling because, under wrapped
        ''' literal binding, that name is sent as the element name, and renaming it would change the
        ''' request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstIteminventorysubgroup_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstIteminventorysubgroup_DeleteRow(ByVal iteminventorysubgroup_id As String, ByVal iteminventorysubgroup_line As Integer, ByVal region_id As String, ByVal iteminventorytype_id As String, ByVal iteimnventortysubtype_id As String, ByVal iteminventorygroup_id As String) As Boolean
            ' Six arguments in declaration order, with the Integer line number second. Only the
            ' Boolean result is read back.
            Dim results() As Object = Me.Invoke("uiMstIteminventorysubgroup_DeleteRow", New Object() {iteminventorysubgroup_id, iteminventorysubgroup_line, region_id, iteminventorytype_id, iteimnventortysubtype_id, iteminventorygroup_id})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards all six keys with Nothing as user state.
        ''' </summary>
        Public Overloads Sub uiMstIteminventorysubgroup_DeleteRowAsync(ByVal iteminventorysubgroup_id As String, ByVal iteminventorysubgroup_line As Integer, ByVal region_id As String, ByVal iteminventorytype_id As String, ByVal iteimnventortysubtype_id As String, ByVal iteminventorygroup_id As String)
            Me.uiMstIteminventorysubgroup_DeleteRowAsync(iteminventorysubgroup_id, iteminventorysubgroup_line, region_id, iteminventorytype_id, iteimnventortysubtype_id, iteminventorygroup_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking subgroup delete. The key order must match the blocking version.
        ''' </summary>
        Public Overloads Sub uiMstIteminventorysubgroup_DeleteRowAsync(ByVal iteminventorysubgroup_id As String, ByVal iteminventorysubgroup_line As Integer, ByVal region_id As String, ByVal iteminventorytype_id As String, ByVal iteimnventortysubtype_id As String, ByVal iteminventorygroup_id As String, ByVal userState As Object)
            If (Me.uiMstIteminventorysubgroup_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstIteminventorysubgroup_DeleteRowOperationCompleted = AddressOf Me.OnuiMstIteminventorysubgroup_DeleteRowOperationCompleted
            End If
            Me.InvokeAsync("uiMstIteminventorysubgroup_DeleteRow", New Object() {iteminventorysubgroup_id, iteminventorysubgroup_line, region_id, iteminventorytype_id, iteimnventortysubtype_id, iteminventorygroup_id}, Me.uiMstIteminventorysubgroup_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the subgroup delete.
        ''' </summary>
        Private Sub OnuiMstIteminventorysubgroup_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstIteminventorysubgroup_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstIteminventorysubgroup_DeleteRowCompleted(Me, New uiMstIteminventorysubgroup_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending async call that was started with this userState. Its Completed event
        ''' then arrives with Cancelled set. Calls started through the short overloads all carry
        ''' Nothing as their state.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL counts as a local development endpoint: host localhost, compared
        ''' without regard to case, on a port of 1024 or higher. The constructor and the Url setter
        ''' both use it for the credential logic.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing, or a string that is the String.Empty reference (compared with Is, not by
            ' value), returns False before any Uri is built.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Throws UriFormatException for relative or malformed text, so both the constructor
            ' and the Url setter propagate that exception for such values.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Any other host or port counts as a normal remote endpoint.
            Return false
        End Function
    End Class
    
End Namespace
