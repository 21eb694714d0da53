' Acts as a typed SOAP client for one remote web service. Each remote operation gets three pieces:
' a blocking function that calls Invoke and unpacks the reply array, a pair of Async overloads
' that start the same call through InvokeAsync, and a private handler that turns the base class's
' completion data into a typed Completed event. Most operations send a DataSet with further
' arguments and get back a Boolean plus that DataSet by reference. HelloWorld returns a String,
' Retrieve_log_login returns bytes, and the delete calls and Getumrdtl send one id and get only a
' Boolean. The endpoint comes from application settings, and the shadowed Url and
' UseDefaultCredentials properties share one flag, so default credentials are switched on
' automatically only for a localhost endpoint.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsUmr
    
    ''' <summary>
    ''' Inherits SoapHttpClientProtocol, which does the HTTP transport and the XML serialization.
    ''' Every operation below is declared document/literal with wrapped parameters under the binding
    ''' named here. Because of that, the VB parameter names and their order become the element names
    ''' and order inside the request body. Renaming or reordering a parameter changes the message on
    ''' the wire, not just the VB signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsUmrSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class wsUmr
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One SendOrPostCallback per operation, left Nothing until that operation's first async
        ''' call assigns it. The same delegate is then handed to InvokeAsync on every later call, so
        ''' no delegate is built per request. Each field down to GetumrdtlOperationCompleted is
        ''' paired with exactly one On...OperationCompleted method of the matching name.
        ''' </summary>
        Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillLimitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillPageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillUserParamOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Unlike most of its neighbours, this operation's async results carry a byte array rather
        ''' than a DataSet.
        ''' </summary>
        Private Retrieve_log_loginOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstlocation_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstnpwp_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstImplant_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstkoperasi_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstumr_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstunit_location_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstimplant_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstumr_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveReportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveReportRekapDeptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveReportRekapDeptOutletOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveReportRekapDeptOfficeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstinstallment_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstSection_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeekop_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstemployeekop_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeekop_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstinstallment_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstSection_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstnpwp_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstlocation_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstimplant_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstumr_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstimplant_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstumr_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstLocation_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstinstallment_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstSection_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetumrdtlOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Becomes True when the caller assigns UseDefaultCredentials through the shadowed
        ''' property, or when the constructor finds a non-local endpoint. While it stays False, the
        ''' Url setter may switch default credentials back off when the address moves away from
        ''' localhost.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' Base initialisation runs first, because both shadowed properties used below read and
            ' write MyBase state.
            MyBase.New
            ' Goes through the shadowed Url setter, not straight to the base. Unless the base
            ' already held a localhost address, that setter only stores the configured value here.
            ' The address comes from the application's settings entry, so changing the endpoint is
            ' a configuration edit.
            Me.Url = Global.ADM03LOC.My.MySettings.Default.ADM03UMR_wsUmr_wsUmr
            ' Only an endpoint whose host is localhost and whose port is 1024 or higher counts as
            ' local. Such an endpoint gets default credentials from the start.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigned through the shadowed property, whose setter also marks the choice as
                ' explicit.
                Me.UseDefaultCredentials = true
                ' Must follow the assignment above, which set the flag to True. Resetting it
                ' records that this choice was automatic, so a later move of Url to a non-local
                ' address may still turn default credentials off.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the credential setting is left as the base class has it
                ' and treated as fixed. Later Url changes then never touch it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so every address change, including the constructor's, passes
        ''' through the credential rule in the setter. Code holding this object typed as the base
        ''' class bypasses that rule, because Shadows hides the member rather than overriding it.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Turns default credentials off only when all three conditions hold: the current
                ' address is local, the caller never set UseDefaultCredentials, and the new
                ' address is not local. Example: moving from localhost port 8080 to a remote host
                ' clears the automatically chosen credentials, while moving from port 8080 to port
                ' 9090 on localhost keeps them. AndAlso stops early, so the new value is parsed as
                ' a Uri only when the first two tests pass.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, not the shadowed one, so the flag stays
                    ' False and the state still counts as automatic.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored after the credential decision, because the test above needs the old
                ' address still sitting in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so any caller assignment, True or False, is remembered as
        ''' explicit. From then on the Url setter no longer changes it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Set first and flagged second. The constructor relies on this order when it
                ' resets the flag immediately after choosing the value itself.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
        
        '''<remarks/>
        Public Event DataFillCompleted As DataFillCompletedEventHandler
        
        '''<remarks/>
        Public Event DataFillLimitCompleted As DataFillLimitCompletedEventHandler
        
        '''<remarks/>
        Public Event DataFillPageCompleted As DataFillPageCompletedEventHandler
        
        '''<remarks/>
        Public Event DataFillUserParamCompleted As DataFillUserParamCompletedEventHandler
        
        '''<remarks/>
        Public Event Retrieve_log_loginCompleted As Retrieve_log_loginCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstlocation_OpenRowHeaderCompleted As uiMstlocation_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstnpwp_OpenRowHeaderCompleted As uiMstnpwp_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstImplant_OpenRowHeaderCompleted As uiMstImplant_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstkoperasi_OpenRowHeaderCompleted As uiMstkoperasi_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstumr_OpenRowHeaderCompleted As uiMstumr_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstunit_location_OpenRowDetilCompleted As uiMstunit_location_OpenRowDetilCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstimplant_OpenRowDetilCompleted As uiMstimplant_OpenRowDetilCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstumr_OpenRowDetilCompleted As uiMstumr_OpenRowDetilCompletedEventHandler
        
        '''<remarks/>
        Public Event RetrieveReportCompleted As RetrieveReportCompletedEventHandler
        
        '''<remarks/>
        Public Event RetrieveReportRekapDeptCompleted As RetrieveReportRekapDeptCompletedEventHandler
        
        '''<remarks/>
        Public Event RetrieveReportRekapDeptOutletCompleted As RetrieveReportRekapDeptOutletCompletedEventHandler
        
        '''<remarks/>
        Public Event RetrieveReportRekapDeptOfficeCompleted As RetrieveReportRekapDeptOfficeCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstinstallment_OpenRowHeaderCompleted As uiMstinstallment_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstSection_OpenRowHeaderCompleted As uiMstSection_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstEmployeekop_DeleteRowCompleted As uiMstEmployeekop_DeleteRowCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstemployeekop_OpenRowHeaderCompleted As uiMstemployeekop_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstEmployeekop_SaveCompleted As uiMstEmployeekop_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstinstallment_SaveCompleted As uiMstinstallment_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstSection_SaveCompleted As uiMstSection_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstnpwp_SaveCompleted As uiMstnpwp_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstlocation_SaveCompleted As uiMstlocation_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstimplant_SaveCompleted As uiMstimplant_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstumr_SaveCompleted As uiMstumr_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstimplant_DeleteRowCompleted As uiMstimplant_DeleteRowCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstumr_DeleteRowCompleted As uiMstumr_DeleteRowCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstLocation_DeleteRowCompleted As uiMstLocation_DeleteRowCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstinstallment_DeleteRowCompleted As uiMstinstallment_DeleteRowCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstSection_DeleteRowCompleted As uiMstSection_DeleteRowCompletedEventHandler
        
        '''<remarks/>
        Public Event GetumrdtlCompleted As GetumrdtlCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HelloWorld", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            ' New Object(-1) {} declares an array with upper bound -1, which has zero elements, so
            ' the request carries no parameters. Invoke finds the serialization metadata by this
            ' name string, so the string must keep matching this function's name. The blocking
            ' call throws rather than returning when the transport or the service fails.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            ' Index 0 of the reply array holds the operation's return value, converted here to
            ' String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HelloWorldAsync()
            ' Forwards with a Nothing user state. Callers that need to tell overlapping calls
            ' apart in the Completed event, or cancel one of them, must use the overload that
            ' takes their own state object.
            Me.HelloWorldAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            ' Binds the completion handler the first time this operation runs asynchronously; the
            ' field then keeps it for every later call.
            If (Me.HelloWorldOperationCompleted Is Nothing) Then
                Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
            End If
            ' Returns at once while the base class performs the request in the background. The
            ' callback is posted back through the synchronization context captured at this call,
            ' so with a UI thread the handler runs on that thread. A userState still in use by
            ' another pending call is rejected by the base class.
            Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's InvokeCompletedEventArgs typed as Object, because a
        ''' SendOrPostCallback takes a single Object argument.
        ''' </summary>
        Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
            ' HelloWorldCompletedEvent is the hidden delegate field VB creates for the
            ' HelloWorldCompleted event. When nobody has subscribed, the result, any error and the
            ' cancellation flag are all dropped.
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                ' The cast expects the argument type the base class hands to InvokeAsync
                ' callbacks.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Failures arrive here in invokeArgs.Error instead of being thrown, so a handler
                ' must check Error and Cancelled before reading the result. The user state given
                ' to HelloWorldAsync is passed back unchanged.
                RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFill(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Seven values go out in the order of the function's parameters, and that order must
            ' match the service's wrapped request element. The DataSet is serialized with the
            ' other arguments even though it is also an output.
            Dim results() As Object = Me.Invoke("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password})
            ' Index 1 holds the DataSet the reply carried for the ByRef parameter. The caller's
            ' variable is pointed at that object; no rows are merged into the DataSet that was
            ' passed in.
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean is read last but sits at index 0; by-reference outputs follow it from
            ' index 1 in parameter order.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Because this overload takes the DataSet ByVal, the caller's variable is never
            ' replaced. The returned DataSet travels only in the Results array handed to
            ' DataFillCompleted.
            Me.DataFillAsync(dataset, procedure, criteria, channel_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' DataFill keeps its own callback field, so handlers for different operations never
            ' get each other's completions.
            If (Me.DataFillOperationCompleted Is Nothing) Then
                Me.DataFillOperationCompleted = AddressOf Me.OnDataFillOperationCompleted
            End If
            ' The array lists the values in the same order as the blocking DataFill call, because
            ' both calls are serialized against DataFill's signature.
            Me.InvokeAsync("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password}, Me.DataFillOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a DataFill started by DataFillAsync ends, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnDataFillOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is handed over, so the Boolean stays at index 0 and the
                ' returned DataSet at index 1 for the event arguments to unpack.
                RaiseEvent DataFillCompleted(Me, New DataFillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillLimit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillLimit(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String) As Boolean
            ' limit is sent as an Integer exactly as given; zero or a negative number is not
            ' checked here. Besides the DataSet, this call sends only procedure, criteria, limit
            ' and channel_id, with no user name or password values.
            Dim results() As Object = Me.Invoke("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id})
            ' The service's changes reach the caller only through this reassignment, since the
            ' DataSet sent out was serialized into the request.
            dataset = CType(results(1),System.Data.DataSet)
            ' Success flag from index 0 of the reply.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String)
            ' Forwards to the overload below with Nothing as the state object.
            Me.DataFillLimitAsync(dataset, procedure, criteria, limit, channel_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String, ByVal userState As Object)
            ' Created on the first DataFillLimitAsync call and reused afterwards.
            If (Me.DataFillLimitOperationCompleted Is Nothing) Then
                Me.DataFillLimitOperationCompleted = AddressOf Me.OnDataFillLimitOperationCompleted
            End If
            ' Five values, in DataFillLimit's parameter order. Changing the blocking function's
            ' signature changes what this call sends too, because the name string selects that
            ' function's metadata.
            Me.InvokeAsync("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id}, Me.DataFillLimitOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillLimitOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no handler is attached to DataFillLimitCompleted.
            If (Not (Me.DataFillLimitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are copied through unchanged alongside the reply
                ' array.
                RaiseEvent DataFillLimitCompleted(Me, New DataFillLimitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillPage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillPage(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Nine values are sent. currpage and page are Integers passed through without any
            ' range check, so a caller's 0 or -1 reaches the service as is. procedure, criteria
            ' and channel_id precede them, and the three login strings come last.
            Dim results() As Object = Me.Invoke("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password})
            ' Replaces the caller's DataSet reference with the one from index 1 of the reply.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' The ByVal DataSet here means the caller's own variable is left alone; results
            ' surface in DataFillPageCompleted.
            Me.DataFillPageAsync(dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' Binds OnDataFillPageOperationCompleted once per client instance.
            If (Me.DataFillPageOperationCompleted Is Nothing) Then
                Me.DataFillPageOperationCompleted = AddressOf Me.OnDataFillPageOperationCompleted
            End If
            ' The positional array must stay aligned with DataFillPage's parameter list. Swapping
            ' currpage and page here would swap them on the wire with no error raised.
            Me.InvokeAsync("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password}, Me.DataFillPageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion point for DataFillPageAsync, reached on the synchronization context captured
        ''' when the call began.
        ''' </summary>
        Private Sub OnDataFillPageOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillPageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the raw reply array to the typed event arguments, together with the error,
                ' cancel flag and caller state.
                RaiseEvent DataFillPageCompleted(Me, New DataFillPageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillUserParam", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillUserParam(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Seven values. Here user sits between procedure and criteria, a different position
            ' from DataFill, where criteria directly follows procedure. Callers moving between the
            ' two must keep that order straight.
            Dim results() As Object = Me.Invoke("DataFillUserParam", New Object() {dataset, procedure, user, criteria, username, usernameweb, user_password})
            ' Returned DataSet from reply index 1 overwrites the caller's reference.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DataFillUserParamAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Forwards with a Nothing state object, keeping the same argument order as the
            ' blocking call.
            Me.DataFillUserParamAsync(dataset, procedure, user, criteria, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DataFillUserParamAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' Lazily assigns this operation's private completion callback.
            If (Me.DataFillUserParamOperationCompleted Is Nothing) Then
                Me.DataFillUserParamOperationCompleted = AddressOf Me.OnDataFillUserParamOperationCompleted
            End If
            ' Same seven values in the same positions as the blocking DataFillUserParam.
            Me.InvokeAsync("DataFillUserParam", New Object() {dataset, procedure, user, criteria, username, usernameweb, user_password}, Me.DataFillUserParamOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Invoked once per DataFillUserParamAsync call when the request finishes.
        ''' </summary>
        Private Sub OnDataFillUserParamOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillUserParamCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only if DataFillUserParamCompleted has subscribers; otherwise the
                ' completion is discarded.
                RaiseEvent DataFillUserParamCompleted(Me, New DataFillUserParamCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Retrieve_log_login", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Retrieve_log_login(ByVal startdate As Date, ByVal enddate As Date) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' The two Date values are serialized as XML dateTime elements in the order startdate,
            ' enddate. Nothing is sent by reference, so the reply array carries only the return
            ' value.
            Dim results() As Object = Me.Invoke("Retrieve_log_login", New Object() {startdate, enddate})
            ' The return element is declared base64Binary, so the serializer decodes the text into
            ' this Byte array before it reaches results(0).
            Return CType(results(0),Byte())
        End Function
        
        '''<remarks/>
        Public Overloads Sub Retrieve_log_loginAsync(ByVal startdate As Date, ByVal enddate As Date)
            ' Forwards both dates with a Nothing state object.
            Me.Retrieve_log_loginAsync(startdate, enddate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Retrieve_log_loginAsync(ByVal startdate As Date, ByVal enddate As Date, ByVal userState As Object)
            ' The first asynchronous call creates this callback; later ones reuse it.
            If (Me.Retrieve_log_loginOperationCompleted Is Nothing) Then
                Me.Retrieve_log_loginOperationCompleted = AddressOf Me.OnRetrieve_log_loginOperationCompleted
            End If
            ' Two-element argument array in the same order as the blocking Retrieve_log_login.
            Me.InvokeAsync("Retrieve_log_login", New Object() {startdate, enddate}, Me.Retrieve_log_loginOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for Retrieve_log_loginAsync.
        ''' </summary>
        Private Sub OnRetrieve_log_loginOperationCompleted(ByVal arg As Object)
            If (Not (Me.Retrieve_log_loginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply array carries just the byte array at index 0, which the typed event
                ' arguments expose to the handler.
                RaiseEvent Retrieve_log_loginCompleted(Me, New Retrieve_log_loginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstlocation_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstlocation_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal location_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Five values: the DataSet, location_id, then username, usernameweb and user_password.
            ' The same three trailing login strings recur in the other OpenRowHeader and report
            ' calls.
            Dim results() As Object = Me.Invoke("uiMstlocation_OpenRowHeader", New Object() {dataset, location_id, username, usernameweb, user_password})
            ' The DataSet filled by the service replaces the caller's reference.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstlocation_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal location_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Forwards to the state-taking overload with Nothing.
            Me.uiMstlocation_OpenRowHeaderAsync(dataset, location_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstlocation_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal location_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' Callback bound on first use for the location header operation.
            If (Me.uiMstlocation_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstlocation_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstlocation_OpenRowHeaderOperationCompleted
            End If
            ' Argument order mirrors uiMstlocation_OpenRowHeader exactly.
            Me.InvokeAsync("uiMstlocation_OpenRowHeader", New Object() {dataset, location_id, username, usernameweb, user_password}, Me.uiMstlocation_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a uiMstlocation_OpenRowHeaderAsync request completes.
        ''' </summary>
        Private Sub OnuiMstlocation_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstlocation_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the outcome to uiMstlocation_OpenRowHeaderCompleted subscribers, if there
                ' are any.
                RaiseEvent uiMstlocation_OpenRowHeaderCompleted(Me, New uiMstlocation_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstnpwp_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstnpwp_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal npwp_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Five values, with npwp_id second; its shape matches the location header call apart
            ' from the id name.
            Dim results() As Object = Me.Invoke("uiMstnpwp_OpenRowHeader", New Object() {dataset, npwp_id, username, usernameweb, user_password})
            ' The caller's variable now refers to the DataSet returned at reply index 1.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstnpwp_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal npwp_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Supplies Nothing as the user state.
            Me.uiMstnpwp_OpenRowHeaderAsync(dataset, npwp_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstnpwp_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal npwp_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' Bound once and kept for later npwp header requests.
            If (Me.uiMstnpwp_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstnpwp_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstnpwp_OpenRowHeaderOperationCompleted
            End If
            ' Must list the values in the blocking function's parameter order.
            Me.InvokeAsync("uiMstnpwp_OpenRowHeader", New Object() {dataset, npwp_id, username, usernameweb, user_password}, Me.uiMstnpwp_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion of uiMstnpwp_OpenRowHeaderAsync.
        ''' </summary>
        Private Sub OnuiMstnpwp_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstnpwp_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No subscribers means nothing is raised and the outcome is lost.
                RaiseEvent uiMstnpwp_OpenRowHeaderCompleted(Me, New uiMstnpwp_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstImplant_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstImplant_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal implant_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The operation name here begins uiMstImplant with a capital I, while the detail, save
            ' and delete operations use uiMstimplant. XML names are case-sensitive, so the two
            ' spellings must stay exactly as the service defines them.
            Dim results() As Object = Me.Invoke("uiMstImplant_OpenRowHeader", New Object() {dataset, implant_id, username, usernameweb, user_password})
            ' Returned DataSet assigned back to the caller's ByRef argument.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstImplant_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal implant_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Forwards with Nothing as the state object.
            Me.uiMstImplant_OpenRowHeaderAsync(dataset, implant_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstImplant_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal implant_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The capital-I operation keeps its own field, separate from
            ' uiMstimplant_OpenRowDetilOperationCompleted.
            If (Me.uiMstImplant_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstImplant_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstImplant_OpenRowHeaderOperationCompleted
            End If
            ' Uses the same capital-I name string as the blocking call.
            Me.InvokeAsync("uiMstImplant_OpenRowHeader", New Object() {dataset, implant_id, username, usernameweb, user_password}, Me.uiMstImplant_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handler for the capital-I header operation.
        ''' </summary>
        Private Sub OnuiMstImplant_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstImplant_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, error, cancel flag and state go to uiMstImplant_OpenRowHeaderCompleted.
                RaiseEvent uiMstImplant_OpenRowHeaderCompleted(Me, New uiMstImplant_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstkoperasi_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstkoperasi_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal koperasi_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' koperasi_id goes second, followed by the three login strings.
            Dim results() As Object = Me.Invoke("uiMstkoperasi_OpenRowHeader", New Object() {dataset, koperasi_id, username, usernameweb, user_password})
            ' Replaces the caller's reference with the DataSet from the reply.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstkoperasi_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal koperasi_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Forwards with a Nothing user state.
            Me.uiMstkoperasi_OpenRowHeaderAsync(dataset, koperasi_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstkoperasi_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal koperasi_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' Created on first use of uiMstkoperasi_OpenRowHeaderAsync.
            If (Me.uiMstkoperasi_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstkoperasi_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstkoperasi_OpenRowHeaderOperationCompleted
            End If
            ' Five positional values in the blocking function's order.
            Me.InvokeAsync("uiMstkoperasi_OpenRowHeader", New Object() {dataset, koperasi_id, username, usernameweb, user_password}, Me.uiMstkoperasi_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the koperasi header request.
        ''' </summary>
        Private Sub OnuiMstkoperasi_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstkoperasi_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when uiMstkoperasi_OpenRowHeaderCompleted has a handler.
                RaiseEvent uiMstkoperasi_OpenRowHeaderCompleted(Me, New uiMstkoperasi_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstumr_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstumr_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal umr_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Sends the DataSet, umr_id and the three login strings.
            Dim results() As Object = Me.Invoke("uiMstumr_OpenRowHeader", New Object() {dataset, umr_id, username, usernameweb, user_password})
            ' Reply index 1 holds the returned DataSet.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstumr_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal umr_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Delegates with Nothing for userState.
            Me.uiMstumr_OpenRowHeaderAsync(dataset, umr_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstumr_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal umr_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' Bound lazily for the umr header operation.
            If (Me.uiMstumr_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstumr_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstumr_OpenRowHeaderOperationCompleted
            End If
            ' Same five values in the same order as uiMstumr_OpenRowHeader.
            Me.InvokeAsync("uiMstumr_OpenRowHeader", New Object() {dataset, umr_id, username, usernameweb, user_password}, Me.uiMstumr_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a uiMstumr_OpenRowHeaderAsync request ends.
        ''' </summary>
        Private Sub OnuiMstumr_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstumr_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the complete reply array to the typed event arguments.
                RaiseEvent uiMstumr_OpenRowHeaderCompleted(Me, New uiMstumr_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstunit_location_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstunit_location_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal location_id As String) As Boolean
            ' Only two values go out, the DataSet and location_id; this detail call sends no user
            ' name or password strings, unlike the header calls.
            Dim results() As Object = Me.Invoke("uiMstunit_location_OpenRowDetil", New Object() {dataset, location_id})
            ' The caller's DataSet reference is replaced by the one in the reply.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstunit_location_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal location_id As String)
            ' Forwards both arguments plus a Nothing state object.
            Me.uiMstunit_location_OpenRowDetilAsync(dataset, location_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstunit_location_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal location_id As String, ByVal userState As Object)
            ' Bound on first asynchronous use.
            If (Me.uiMstunit_location_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstunit_location_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstunit_location_OpenRowDetilOperationCompleted
            End If
            ' Two-element array matching the blocking signature.
            Me.InvokeAsync("uiMstunit_location_OpenRowDetil", New Object() {dataset, location_id}, Me.uiMstunit_location_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for uiMstunit_location_OpenRowDetilAsync.
        ''' </summary>
        Private Sub OnuiMstunit_location_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstunit_location_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only if uiMstunit_location_OpenRowDetilCompleted has subscribers.
                RaiseEvent uiMstunit_location_OpenRowDetilCompleted(Me, New uiMstunit_location_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstimplant_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstimplant_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal implant_id As String) As Boolean
            ' Lower-case implant name, distinct from the uiMstImplant header operation. Only the
            ' DataSet and implant_id are sent.
            Dim results() As Object = Me.Invoke("uiMstimplant_OpenRowDetil", New Object() {dataset, implant_id})
            ' Returned DataSet written back through the ByRef argument.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstimplant_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal implant_id As String)
            ' Nothing as the state object.
            Me.uiMstimplant_OpenRowDetilAsync(dataset, implant_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstimplant_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal implant_id As String, ByVal userState As Object)
            ' Separate field from the capital-I header callback, so the two operations never share
            ' a handler.
            If (Me.uiMstimplant_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstimplant_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstimplant_OpenRowDetilOperationCompleted
            End If
            ' Must use the same lower-case name string as the blocking function.
            Me.InvokeAsync("uiMstimplant_OpenRowDetil", New Object() {dataset, implant_id}, Me.uiMstimplant_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the lower-case implant detail request finishes.
        ''' </summary>
        Private Sub OnuiMstimplant_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstimplant_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands off to uiMstimplant_OpenRowDetilCompleted handlers.
                RaiseEvent uiMstimplant_OpenRowDetilCompleted(Me, New uiMstimplant_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstumr_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstumr_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal umr_id As String) As Boolean
            ' Two values, the DataSet and umr_id, with no login strings.
            Dim results() As Object = Me.Invoke("uiMstumr_OpenRowDetil", New Object() {dataset, umr_id})
            ' Caller's variable is repointed at the DataSet from reply index 1.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstumr_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal umr_id As String)
            ' Forwards with Nothing.
            Me.uiMstumr_OpenRowDetilAsync(dataset, umr_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstumr_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal umr_id As String, ByVal userState As Object)
            ' Created on the first uiMstumr_OpenRowDetilAsync call.
            If (Me.uiMstumr_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstumr_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstumr_OpenRowDetilOperationCompleted
            End If
            ' Argument order follows uiMstumr_OpenRowDetil.
            Me.InvokeAsync("uiMstumr_OpenRowDetil", New Object() {dataset, umr_id}, Me.uiMstumr_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the umr detail request.
        ''' </summary>
        Private Sub OnuiMstumr_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstumr_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when someone has subscribed to uiMstumr_OpenRowDetilCompleted.
                RaiseEvent uiMstumr_OpenRowDetilCompleted(Me, New uiMstumr_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReport", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReport(ByRef dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' tahun is an Integer and bulan a Date here, so bulan is serialized as an XML
            ' dateTime. The three RetrieveReportRekap calls below send bulan as an Integer
            ' instead.
            Dim results() As Object = Me.Invoke("RetrieveReport", New Object() {dataset, tahun, bulan, username, usernameweb, user_password})
            ' The report DataSet from the reply replaces the caller's reference.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RetrieveReportAsync(ByVal dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Forwards with a Nothing state object, keeping bulan as a Date.
            Me.RetrieveReportAsync(dataset, tahun, bulan, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RetrieveReportAsync(ByVal dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' Lazily bound callback for RetrieveReport.
            If (Me.RetrieveReportOperationCompleted Is Nothing) Then
                Me.RetrieveReportOperationCompleted = AddressOf Me.OnRetrieveReportOperationCompleted
            End If
            ' Six values in RetrieveReport's parameter order.
            Me.InvokeAsync("RetrieveReport", New Object() {dataset, tahun, bulan, username, usernameweb, user_password}, Me.RetrieveReportOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a RetrieveReportAsync request completes.
        ''' </summary>
        Private Sub OnRetrieveReportOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveReportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments receive the raw reply array with the Boolean at index
                ' 0.
                RaiseEvent RetrieveReportCompleted(Me, New RetrieveReportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportRekapDept", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReportRekapDept(ByRef dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Both tahun and bulan are Integers passed through without checks, so any number,
            ' including 0 or 13, reaches the service as given.
            Dim results() As Object = Me.Invoke("RetrieveReportRekapDept", New Object() {dataset, tahun, bulan, username, usernameweb, user_password})
            ' The returned DataSet is assigned back to the caller.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RetrieveReportRekapDeptAsync(ByVal dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Forwards with Nothing as the user state.
            Me.RetrieveReportRekapDeptAsync(dataset, tahun, bulan, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RetrieveReportRekapDeptAsync(ByVal dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' Bound once for RetrieveReportRekapDept.
            If (Me.RetrieveReportRekapDeptOperationCompleted Is Nothing) Then
                Me.RetrieveReportRekapDeptOperationCompleted = AddressOf Me.OnRetrieveReportRekapDeptOperationCompleted
            End If
            ' The order tahun then bulan must match the blocking call, since both are Integers and
            ' a swap would not be caught.
            Me.InvokeAsync("RetrieveReportRekapDept", New Object() {dataset, tahun, bulan, username, usernameweb, user_password}, Me.RetrieveReportRekapDeptOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for RetrieveReportRekapDeptAsync.
        ''' </summary>
        Private Sub OnRetrieveReportRekapDeptOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveReportRekapDeptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only if RetrieveReportRekapDeptCompleted has handlers.
                RaiseEvent RetrieveReportRekapDeptCompleted(Me, New RetrieveReportRekapDeptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportRekapDeptOutlet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReportRekapDeptOutlet(ByRef dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Same six-argument shape as RetrieveReportRekapDept, sent under its own operation
            ' name.
            Dim results() As Object = Me.Invoke("RetrieveReportRekapDeptOutlet", New Object() {dataset, tahun, bulan, username, usernameweb, user_password})
            ' Caller's DataSet reference replaced by the reply's.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RetrieveReportRekapDeptOutletAsync(ByVal dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Nothing supplied as the state object.
            Me.RetrieveReportRekapDeptOutletAsync(dataset, tahun, bulan, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RetrieveReportRekapDeptOutletAsync(ByVal dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' Own callback field, separate from the other report operations.
            If (Me.RetrieveReportRekapDeptOutletOperationCompleted Is Nothing) Then
                Me.RetrieveReportRekapDeptOutletOperationCompleted = AddressOf Me.OnRetrieveReportRekapDeptOutletOperationCompleted
            End If
            ' The operation name string alone selects this report; the arguments match the other
            ' Rekap calls.
            Me.InvokeAsync("RetrieveReportRekapDeptOutlet", New Object() {dataset, tahun, bulan, username, usernameweb, user_password}, Me.RetrieveReportRekapDeptOutletOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the outlet report request finishes.
        ''' </summary>
        Private Sub OnRetrieveReportRekapDeptOutletOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveReportRekapDeptOutletCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the outcome to RetrieveReportRekapDeptOutletCompleted.
                RaiseEvent RetrieveReportRekapDeptOutletCompleted(Me, New RetrieveReportRekapDeptOutletCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportRekapDeptOffice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReportRekapDeptOffice(ByRef dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Third report with the same tahun and bulan Integer pair, dispatched by its own name.
            Dim results() As Object = Me.Invoke("RetrieveReportRekapDeptOffice", New Object() {dataset, tahun, bulan, username, usernameweb, user_password})
            ' Returned DataSet written back through ByRef.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RetrieveReportRekapDeptOfficeAsync(ByVal dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Forwards with Nothing.
            Me.RetrieveReportRekapDeptOfficeAsync(dataset, tahun, bulan, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RetrieveReportRekapDeptOfficeAsync(ByVal dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' Bound on first use of RetrieveReportRekapDeptOfficeAsync.
            If (Me.RetrieveReportRekapDeptOfficeOperationCompleted Is Nothing) Then
                Me.RetrieveReportRekapDeptOfficeOperationCompleted = AddressOf Me.OnRetrieveReportRekapDeptOfficeOperationCompleted
            End If
            ' Six values in the blocking function's order.
            Me.InvokeAsync("RetrieveReportRekapDeptOffice", New Object() {dataset, tahun, bulan, username, usernameweb, user_password}, Me.RetrieveReportRekapDeptOfficeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the office report request.
        ''' </summary>
        Private Sub OnRetrieveReportRekapDeptOfficeOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveReportRekapDeptOfficeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No subscriber means the report result is discarded.
                RaiseEvent RetrieveReportRekapDeptOfficeCompleted(Me, New RetrieveReportRekapDeptOfficeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstinstallment_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstinstallment_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal installment_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' installment_id is an Integer in this header call, while the installment save and
            ' delete calls below take a String id. Callers converting between them must supply the
            ' matching type.
            Dim results() As Object = Me.Invoke("uiMstinstallment_OpenRowHeader", New Object() {dataset, installment_id, username, usernameweb, user_password})
            ' Reply index 1 holds the returned DataSet.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstinstallment_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal installment_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Forwards the Integer id with a Nothing state object.
            Me.uiMstinstallment_OpenRowHeaderAsync(dataset, installment_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstinstallment_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal installment_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' Bound once for the installment header operation.
            If (Me.uiMstinstallment_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstinstallment_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstinstallment_OpenRowHeaderOperationCompleted
            End If
            ' Five values, with the Integer id second.
            Me.InvokeAsync("uiMstinstallment_OpenRowHeader", New Object() {dataset, installment_id, username, usernameweb, user_password}, Me.uiMstinstallment_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a uiMstinstallment_OpenRowHeaderAsync request finishes.
        ''' </summary>
        Private Sub OnuiMstinstallment_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstinstallment_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only if uiMstinstallment_OpenRowHeaderCompleted has handlers.
                RaiseEvent uiMstinstallment_OpenRowHeaderCompleted(Me, New uiMstinstallment_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstSection_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstSection_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal section_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' section_id is an Integer here, as with the installment header, while the section
            ' save and delete calls take a String.
            Dim results() As Object = Me.Invoke("uiMstSection_OpenRowHeader", New Object() {dataset, section_id, username, usernameweb, user_password})
            ' The DataSet from the reply replaces the caller's reference.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstSection_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal section_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Forwards with Nothing.
            Me.uiMstSection_OpenRowHeaderAsync(dataset, section_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstSection_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal section_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' Lazily bound section header callback.
            If (Me.uiMstSection_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstSection_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstSection_OpenRowHeaderOperationCompleted
            End If
            ' Argument order matches uiMstSection_OpenRowHeader.
            Me.InvokeAsync("uiMstSection_OpenRowHeader", New Object() {dataset, section_id, username, usernameweb, user_password}, Me.uiMstSection_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the section header request.
        ''' </summary>
        Private Sub OnuiMstSection_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstSection_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the reply to uiMstSection_OpenRowHeaderCompleted subscribers.
                RaiseEvent uiMstSection_OpenRowHeaderCompleted(Me, New uiMstSection_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeekop_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeekop_DeleteRow(ByVal koperasi_id As String) As Boolean
            ' Sends only koperasi_id, with no DataSet and no login strings. The reply array
            ' therefore holds just the Boolean.
            Dim results() As Object = Me.Invoke("uiMstEmployeekop_DeleteRow", New Object() {koperasi_id})
            ' The success flag at index 0 is the only output.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeekop_DeleteRowAsync(ByVal koperasi_id As String)
            ' Forwards the id with a Nothing state object.
            Me.uiMstEmployeekop_DeleteRowAsync(koperasi_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeekop_DeleteRowAsync(ByVal koperasi_id As String, ByVal userState As Object)
            ' Bound once for this delete operation.
            If (Me.uiMstEmployeekop_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstEmployeekop_DeleteRowOperationCompleted = AddressOf Me.OnuiMstEmployeekop_DeleteRowOperationCompleted
            End If
            ' One-element argument array.
            Me.InvokeAsync("uiMstEmployeekop_DeleteRow", New Object() {koperasi_id}, Me.uiMstEmployeekop_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a uiMstEmployeekop_DeleteRowAsync request completes.
        ''' </summary>
        Private Sub OnuiMstEmployeekop_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeekop_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed delete surfaces as invokeArgs.Error in the event rather than as an
                ' exception.
                RaiseEvent uiMstEmployeekop_DeleteRowCompleted(Me, New uiMstEmployeekop_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstemployeekop_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstemployeekop_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal koperasi_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Lower-case employeekop in this header name, while the save and delete operations use
            ' Employeekop. Both spellings must match the service exactly. Five values are sent,
            ' with koperasi_id second.
            Dim results() As Object = Me.Invoke("uiMstemployeekop_OpenRowHeader", New Object() {dataset, koperasi_id, username, usernameweb, user_password})
            ' Returned DataSet assigned back to the caller.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstemployeekop_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal koperasi_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Forwards with Nothing.
            Me.uiMstemployeekop_OpenRowHeaderAsync(dataset, koperasi_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstemployeekop_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal koperasi_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' Separate callback field from the capital-E operations.
            If (Me.uiMstemployeekop_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstemployeekop_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstemployeekop_OpenRowHeaderOperationCompleted
            End If
            ' Must use the same lower-case name string as the blocking function.
            Me.InvokeAsync("uiMstemployeekop_OpenRowHeader", New Object() {dataset, koperasi_id, username, usernameweb, user_password}, Me.uiMstemployeekop_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the lower-case employeekop header request.
        ''' </summary>
        Private Sub OnuiMstemployeekop_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstemployeekop_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only if uiMstemployeekop_OpenRowHeaderCompleted has subscribers.
                RaiseEvent uiMstemployeekop_OpenRowHeaderCompleted(Me, New uiMstemployeekop_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeekop_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeekop_Save(ByRef objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String) As Boolean
            ' Sends three values: the DataSet under the parameter name objdst, Employee_id and
            ' username. The wrapped style uses objdst as the element name, so that VB name is part
            ' of the message.
            Dim results() As Object = Me.Invoke("uiMstEmployeekop_Save", New Object() {objdst, Employee_id, username})
            ' The DataSet the service returns after saving replaces the caller's objdst reference.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeekop_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String)
            ' Forwards with a Nothing user state.
            Me.uiMstEmployeekop_SaveAsync(objdst, Employee_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeekop_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal userState As Object)
            ' Bound on first use of uiMstEmployeekop_SaveAsync.
            If (Me.uiMstEmployeekop_SaveOperationCompleted Is Nothing) Then
                Me.uiMstEmployeekop_SaveOperationCompleted = AddressOf Me.OnuiMstEmployeekop_SaveOperationCompleted
            End If
            ' Three values in the blocking function's order.
            Me.InvokeAsync("uiMstEmployeekop_Save", New Object() {objdst, Employee_id, username}, Me.uiMstEmployeekop_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the employee save request finishes.
        ''' </summary>
        Private Sub OnuiMstEmployeekop_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeekop_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Save outcome, error and cancel flag are delivered to
                ' uiMstEmployeekop_SaveCompleted.
                RaiseEvent uiMstEmployeekop_SaveCompleted(Me, New uiMstEmployeekop_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstinstallment_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstinstallment_Save(ByRef objdst As System.Data.DataSet, ByVal installment_id As String, ByVal username As String) As Boolean
            ' installment_id is a String for the save, and only username accompanies it.
            Dim results() As Object = Me.Invoke("uiMstinstallment_Save", New Object() {objdst, installment_id, username})
            ' Caller's objdst is repointed at the DataSet from the reply.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstinstallment_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal installment_id As String, ByVal username As String)
            ' Forwards with Nothing.
            Me.uiMstinstallment_SaveAsync(objdst, installment_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstinstallment_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal installment_id As String, ByVal username As String, ByVal userState As Object)
            ' Lazily bound installment save callback.
            If (Me.uiMstinstallment_SaveOperationCompleted Is Nothing) Then
                Me.uiMstinstallment_SaveOperationCompleted = AddressOf Me.OnuiMstinstallment_SaveOperationCompleted
            End If
            ' Three positional values matching uiMstinstallment_Save.
            Me.InvokeAsync("uiMstinstallment_Save", New Object() {objdst, installment_id, username}, Me.uiMstinstallment_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the installment save.
        ''' </summary>
        Private Sub OnuiMstinstallment_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstinstallment_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when uiMstinstallment_SaveCompleted has a handler.
                RaiseEvent uiMstinstallment_SaveCompleted(Me, New uiMstinstallment_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstSection_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstSection_Save(ByRef objdst As System.Data.DataSet, ByVal section_id As String, ByVal username As String) As Boolean
            ' section_id is a String here, paired with objdst and username.
            Dim results() As Object = Me.Invoke("uiMstSection_Save", New Object() {objdst, section_id, username})
            ' Returned DataSet written back into objdst.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstSection_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal section_id As String, ByVal username As String)
            ' Forwards with Nothing as the state.
            Me.uiMstSection_SaveAsync(objdst, section_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstSection_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal section_id As String, ByVal username As String, ByVal userState As Object)
            ' Bound once for the section save.
            If (Me.uiMstSection_SaveOperationCompleted Is Nothing) Then
                Me.uiMstSection_SaveOperationCompleted = AddressOf Me.OnuiMstSection_SaveOperationCompleted
            End If
            ' Same three values in the same order as the blocking call.
            Me.InvokeAsync("uiMstSection_Save", New Object() {objdst, section_id, username}, Me.uiMstSection_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a uiMstSection_SaveAsync request ends.
        ''' </summary>
        Private Sub OnuiMstSection_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstSection_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands off to uiMstSection_SaveCompleted subscribers.
                RaiseEvent uiMstSection_SaveCompleted(Me, New uiMstSection_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstnpwp_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstnpwp_Save(ByRef objdst As System.Data.DataSet, ByVal npwp_id As String, ByVal username As String) As Boolean
            ' Three values: objdst, npwp_id and username.
            Dim results() As Object = Me.Invoke("uiMstnpwp_Save", New Object() {objdst, npwp_id, username})
            ' The saved DataSet from the reply replaces the caller's reference.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstnpwp_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal npwp_id As String, ByVal username As String)
            ' Forwards with Nothing.
            Me.uiMstnpwp_SaveAsync(objdst, npwp_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstnpwp_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal npwp_id As String, ByVal username As String, ByVal userState As Object)
            ' Created on the first uiMstnpwp_SaveAsync call.
            If (Me.uiMstnpwp_SaveOperationCompleted Is Nothing) Then
                Me.uiMstnpwp_SaveOperationCompleted = AddressOf Me.OnuiMstnpwp_SaveOperationCompleted
            End If
            ' Argument order follows uiMstnpwp_Save.
            Me.InvokeAsync("uiMstnpwp_Save", New Object() {objdst, npwp_id, username}, Me.uiMstnpwp_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the npwp save.
        ''' </summary>
        Private Sub OnuiMstnpwp_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstnpwp_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Without subscribers the save result is dropped.
                RaiseEvent uiMstnpwp_SaveCompleted(Me, New uiMstnpwp_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstlocation_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstlocation_Save(ByRef objdst As System.Data.DataSet, ByVal location_id As String, ByVal username As String) As Boolean
            ' Three values: objdst, location_id and username.
            Dim results() As Object = Me.Invoke("uiMstlocation_Save", New Object() {objdst, location_id, username})
            ' Caller's objdst replaced by the returned DataSet.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstlocation_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal location_id As String, ByVal username As String)
            ' Forwards with a Nothing user state.
            Me.uiMstlocation_SaveAsync(objdst, location_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstlocation_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal location_id As String, ByVal username As String, ByVal userState As Object)
            ' Bound once for the location save.
            If (Me.uiMstlocation_SaveOperationCompleted Is Nothing) Then
                Me.uiMstlocation_SaveOperationCompleted = AddressOf Me.OnuiMstlocation_SaveOperationCompleted
            End If
            ' Must list values in the blocking function's order.
            Me.InvokeAsync("uiMstlocation_Save", New Object() {objdst, location_id, username}, Me.uiMstlocation_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the location save request finishes.
        ''' </summary>
        Private Sub OnuiMstlocation_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstlocation_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only if uiMstlocation_SaveCompleted has handlers.
                RaiseEvent uiMstlocation_SaveCompleted(Me, New uiMstlocation_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstimplant_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstimplant_Save(ByRef objdst As System.Data.DataSet, ByVal implant_id As String, ByVal username As String) As Boolean
            ' Lower-case implant name again, sending objdst, implant_id and username.
            Dim results() As Object = Me.Invoke("uiMstimplant_Save", New Object() {objdst, implant_id, username})
            ' Returned DataSet assigned into objdst.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstimplant_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal implant_id As String, ByVal username As String)
            ' Forwards with Nothing.
            Me.uiMstimplant_SaveAsync(objdst, implant_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstimplant_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal implant_id As String, ByVal username As String, ByVal userState As Object)
            ' Bound on first use of uiMstimplant_SaveAsync.
            If (Me.uiMstimplant_SaveOperationCompleted Is Nothing) Then
                Me.uiMstimplant_SaveOperationCompleted = AddressOf Me.OnuiMstimplant_SaveOperationCompleted
            End If
            ' Three values in uiMstimplant_Save's order.
            Me.InvokeAsync("uiMstimplant_Save", New Object() {objdst, implant_id, username}, Me.uiMstimplant_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the implant save.
        ''' </summary>
        Private Sub OnuiMstimplant_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstimplant_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the outcome to uiMstimplant_SaveCompleted.
                RaiseEvent uiMstimplant_SaveCompleted(Me, New uiMstimplant_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstumr_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstumr_Save(ByRef objdst As System.Data.DataSet, ByVal umr_id As String, ByVal username As String) As Boolean
            ' Three values: objdst, umr_id and username.
            Dim results() As Object = Me.Invoke("uiMstumr_Save", New Object() {objdst, umr_id, username})
            ' The reply's DataSet replaces the caller's objdst.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstumr_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal umr_id As String, ByVal username As String)
            ' Forwards with Nothing as the state object.
            Me.uiMstumr_SaveAsync(objdst, umr_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstumr_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal umr_id As String, ByVal username As String, ByVal userState As Object)
            ' Lazily bound umr save callback.
            If (Me.uiMstumr_SaveOperationCompleted Is Nothing) Then
                Me.uiMstumr_SaveOperationCompleted = AddressOf Me.OnuiMstumr_SaveOperationCompleted
            End If
            ' Argument order mirrors uiMstumr_Save.
            Me.InvokeAsync("uiMstumr_Save", New Object() {objdst, umr_id, username}, Me.uiMstumr_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a uiMstumr_SaveAsync request completes.
        ''' </summary>
        Private Sub OnuiMstumr_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstumr_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only if uiMstumr_SaveCompleted has subscribers.
                RaiseEvent uiMstumr_SaveCompleted(Me, New uiMstumr_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstimplant_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstimplant_DeleteRow(ByVal implant_id As String) As Boolean
            ' Only implant_id is sent. The Boolean at index 0 is the whole reply, as for the other
            ' deletes.
            Dim results() As Object = Me.Invoke("uiMstimplant_DeleteRow", New Object() {implant_id})
            ' Success flag of the delete.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstimplant_DeleteRowAsync(ByVal implant_id As String)
            ' Forwards with Nothing.
            Me.uiMstimplant_DeleteRowAsync(implant_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstimplant_DeleteRowAsync(ByVal implant_id As String, ByVal userState As Object)
            ' Bound once for the implant delete.
            If (Me.uiMstimplant_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstimplant_DeleteRowOperationCompleted = AddressOf Me.OnuiMstimplant_DeleteRowOperationCompleted
            End If
            ' One-element array holding the id.
            Me.InvokeAsync("uiMstimplant_DeleteRow", New Object() {implant_id}, Me.uiMstimplant_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for uiMstimplant_DeleteRowAsync.
        ''' </summary>
        Private Sub OnuiMstimplant_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstimplant_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors from the delete reach the handler through invokeArgs.Error.
                RaiseEvent uiMstimplant_DeleteRowCompleted(Me, New uiMstimplant_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstumr_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstumr_DeleteRow(ByVal umr_id As String) As Boolean
            ' Sends umr_id alone and reads back a single Boolean.
            Dim results() As Object = Me.Invoke("uiMstumr_DeleteRow", New Object() {umr_id})
            ' Index 0 is the delete result.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstumr_DeleteRowAsync(ByVal umr_id As String)
            ' Forwards with a Nothing state object.
            Me.uiMstumr_DeleteRowAsync(umr_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstumr_DeleteRowAsync(ByVal umr_id As String, ByVal userState As Object)
            ' Created on first asynchronous use.
            If (Me.uiMstumr_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstumr_DeleteRowOperationCompleted = AddressOf Me.OnuiMstumr_DeleteRowOperationCompleted
            End If
            ' Single-value argument array.
            Me.InvokeAsync("uiMstumr_DeleteRow", New Object() {umr_id}, Me.uiMstumr_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the umr delete request finishes.
        ''' </summary>
        Private Sub OnuiMstumr_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstumr_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only if uiMstumr_DeleteRowCompleted has handlers.
                RaiseEvent uiMstumr_DeleteRowCompleted(Me, New uiMstumr_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstLocation_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstLocation_DeleteRow(ByVal location_id As String) As Boolean
            ' Capital-L Location in this delete name, unlike the lower-case location header and
            ' save operations. The exact spelling must match the service. Only location_id is
            ' sent.
            Dim results() As Object = Me.Invoke("uiMstLocation_DeleteRow", New Object() {location_id})
            ' Boolean result of the delete.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstLocation_DeleteRowAsync(ByVal location_id As String)
            ' Forwards with Nothing.
            Me.uiMstLocation_DeleteRowAsync(location_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstLocation_DeleteRowAsync(ByVal location_id As String, ByVal userState As Object)
            ' Bound once for the Location delete.
            If (Me.uiMstLocation_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstLocation_DeleteRowOperationCompleted = AddressOf Me.OnuiMstLocation_DeleteRowOperationCompleted
            End If
            ' Uses the same capital-L name string as the blocking call.
            Me.InvokeAsync("uiMstLocation_DeleteRow", New Object() {location_id}, Me.uiMstLocation_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the Location delete.
        ''' </summary>
        Private Sub OnuiMstLocation_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstLocation_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Delivers the result to uiMstLocation_DeleteRowCompleted.
                RaiseEvent uiMstLocation_DeleteRowCompleted(Me, New uiMstLocation_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstinstallment_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstinstallment_DeleteRow(ByVal installment_id As String) As Boolean
            ' installment_id is a String here, matching the save call but not the Integer used by
            ' the header call.
            Dim results() As Object = Me.Invoke("uiMstinstallment_DeleteRow", New Object() {installment_id})
            ' Delete success flag from index 0.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstinstallment_DeleteRowAsync(ByVal installment_id As String)
            ' Forwards with Nothing.
            Me.uiMstinstallment_DeleteRowAsync(installment_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstinstallment_DeleteRowAsync(ByVal installment_id As String, ByVal userState As Object)
            ' Lazily bound installment delete callback.
            If (Me.uiMstinstallment_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstinstallment_DeleteRowOperationCompleted = AddressOf Me.OnuiMstinstallment_DeleteRowOperationCompleted
            End If
            ' One-element array with the String id.
            Me.InvokeAsync("uiMstinstallment_DeleteRow", New Object() {installment_id}, Me.uiMstinstallment_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an installment delete request completes.
        ''' </summary>
        Private Sub OnuiMstinstallment_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstinstallment_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only if uiMstinstallment_DeleteRowCompleted has subscribers.
                RaiseEvent uiMstinstallment_DeleteRowCompleted(Me, New uiMstinstallment_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstSection_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstSection_DeleteRow(ByVal section_id As String) As Boolean
            ' section_id is a String here, as in the section save.
            Dim results() As Object = Me.Invoke("uiMstSection_DeleteRow", New Object() {section_id})
            ' Boolean outcome of the delete.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstSection_DeleteRowAsync(ByVal section_id As String)
            ' Forwards with a Nothing user state.
            Me.uiMstSection_DeleteRowAsync(section_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstSection_DeleteRowAsync(ByVal section_id As String, ByVal userState As Object)
            ' Bound once for the section delete.
            If (Me.uiMstSection_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstSection_DeleteRowOperationCompleted = AddressOf Me.OnuiMstSection_DeleteRowOperationCompleted
            End If
            ' Single-value argument array.
            Me.InvokeAsync("uiMstSection_DeleteRow", New Object() {section_id}, Me.uiMstSection_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the section delete.
        ''' </summary>
        Private Sub OnuiMstSection_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstSection_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Without subscribers the delete outcome is discarded.
                RaiseEvent uiMstSection_DeleteRowCompleted(Me, New uiMstSection_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Getumrdtl", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Getumrdtl(ByVal location_id As String) As Boolean
            ' Sends location_id alone and returns only a Boolean. No DataSet is exchanged, so any
            ' data the service looks up does not come back through this call.
            Dim results() As Object = Me.Invoke("Getumrdtl", New Object() {location_id})
            ' Index 0 holds the Boolean reply.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetumrdtlAsync(ByVal location_id As String)
            ' Forwards with Nothing as the state object.
            Me.GetumrdtlAsync(location_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetumrdtlAsync(ByVal location_id As String, ByVal userState As Object)
            ' Bound on the first GetumrdtlAsync call.
            If (Me.GetumrdtlOperationCompleted Is Nothing) Then
                Me.GetumrdtlOperationCompleted = AddressOf Me.OnGetumrdtlOperationCompleted
            End If
            ' One-element argument array.
            Me.InvokeAsync("Getumrdtl", New Object() {location_id}, Me.GetumrdtlOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a GetumrdtlAsync request finishes.
        ''' </summary>
        Private Sub OnGetumrdtlOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetumrdtlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only if GetumrdtlCompleted has handlers.
                RaiseEvent GetumrdtlCompleted(Me, New GetumrdtlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards the state object unchanged, so it targets the pending call that was started
            ' with that same object. The outcome arrives through that operation's own completion
            ' handler, with invokeArgs.Cancelled carrying what the base class reports.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint counts as local for the credential rule: the host must be
        ''' localhost, compared without regard to case, and the port must be 1024 or above.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and String.Empty are answered before System.Uri is built, because the Uri
            ' constructor accepts neither.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address makes the Uri constructor throw UriFormatException.
            ' That exception propagates to the constructor or the Url setter that called this
            ' check.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Worked cases: localhost on port 8080 gives true, and port 1024 is the lowest
            ' accepted. localhost with no port uses the scheme's default, 80 for http, and gives
            ' false. A numeric loopback address on port 8080 also gives false, because only the
            ' host name is compared.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
