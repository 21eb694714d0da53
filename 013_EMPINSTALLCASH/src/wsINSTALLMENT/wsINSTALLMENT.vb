Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsINSTALLMENT
    
    ''' <summary>
    ''' SOAP client for the installment service. Each operation has a blocking method, two
    ''' background overloads and a completed event. Every message uses the namespace and binding
    ''' named in this attribute, and both must match the service description or calls fail to
    ''' deserialize.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8670"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsINSTALLMENTSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class wsINSTALLMENT
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' This field and the ones below start as Nothing and hold the completion callback for one
        ''' operation each, created on that operation's first background call.
        ''' </summary>
        Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' DataFill's delegate. The eight-argument DataFillAsync fills it and aims it at
        ''' OnDataFillOperationCompleted, and no other member reads it, so both DataFillAsync
        ''' overloads share this one delegate per client instance.
        ''' </summary>
        Private DataFillOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This field is kept apart from DataFill's. A paged request therefore finishes in
        ''' OnDataFillPageOperationCompleted and raises only DataFillPageCompleted, even while a
        ''' plain DataFill call is running on the same client.
        ''' </summary>
        Private DataFillPageOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for DataFillLimitAsync, pointed at OnDataFillLimitOperationCompleted. Only the
        ''' six-argument DataFillLimitAsync reads or writes it.
        ''' </summary>
        Private DataFillLimitOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for DataFillUserParamAsync. The handler it leads to passes on a results array
        ''' with three entries: the Boolean, the DataSet and the returned slength.
        ''' </summary>
        Private DataFillUserParamOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for the Employee_personalid lookup. Each employee header variant keeps its own
        ''' field, so completions of the two lookups never share a handler or an event.
        ''' </summary>
        Private uiMstEmployee_OpenRowHeader1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for the Employee_id lookup. It is set by the six-argument
        ''' uiMstEmployee_OpenRowHeaderAsync and pointed at
        ''' OnuiMstEmployee_OpenRowHeaderOperationCompleted.
        ''' </summary>
        Private uiMstEmployee_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for the first training header variant. The "1" variant below keeps its own
        ''' field, even though both take the same parameters.
        ''' </summary>
        Private uiMstEmployeeTraining_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for the "1" training header variant, pointed at its own handler and so at its
        ''' own completed event.
        ''' </summary>
        Private uiMstEmployeeTraining_OpenRowHeader1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for the installment header lookup keyed by transaction_installmentid.
        ''' </summary>
        Private uiMstInstallment_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for the header lookup keyed by payment_id. It leads to
        ''' uiMstcashInstallment_OpenRowHeaderCompleted and not to the installment header event
        ''' above.
        ''' </summary>
        Private uiMstcashInstallment_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for the detail lookup keyed by payment_id, whose request carries no user
        ''' credentials.
        ''' </summary>
        Private uiMstcashinstallment_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for the detail lookup keyed by transaction_installmentid.
        ''' </summary>
        Private uiMstinstallment_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for the absence header lookup keyed by employee_id.
        ''' </summary>
        Private uiTrnAbsence_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for uiMstinstallment_GeschemaMonthNewAsync, the one operation here whose
        ''' request carries a Date.
        ''' </summary>
        Private uiMstinstallment_GeschemaMonthNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for uiMstinstallment_cashnewAsync, whose request carries both the payment and
        ''' the installment identifiers.
        ''' </summary>
        Private uiMstinstallment_cashnewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for RetrieveAbsensiPOSAsync.
        ''' </summary>
        Private RetrieveAbsensiPOSOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for the installment save. Each save operation keeps its own field, so saves
        ''' keyed by different identifiers raise different events.
        ''' </summary>
        Private uiMstinstallment_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for the save keyed by payment_id.
        ''' </summary>
        Private uiMstcashinstallment_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for the location save keyed by Location_id.
        ''' </summary>
        Private uiMstLocation_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for the delete keyed by payment_id. The results it leads to hold a single
        ''' Boolean and no DataSet.
        ''' </summary>
        Private uiMstEmployeecashinstallment_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for the delete keyed by both transaction_installmentid and Employee_id.
        ''' </summary>
        Private uiMstEmployeeinstallment_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the credential setting counts as chosen, either by the caller or by the
        ''' constructor for a non-local endpoint. The Url setter only changes credentials while this
        ''' is false.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The endpoint is read from application settings when the client is built. Changing that
        ''' setting redirects new instances without rebuilding.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs first, so the properties touched below already hold their
            ' base values when the shadowing setters read them.
            MyBase.New
            ' This assignment goes through the shadowing Url setter, so the credential rule there
            ' already applies here.
            Me.Url = My.MySettings.Default.EMP01EXIT_wsINSTALLMENT_wsINSTALLMENT
            ' A local endpoint gets the Windows identity of the running process by default.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Worked case: when the setting names host localhost on port 8080, the test above
                ' is true. This line makes requests carry the process's default credentials and,
                ' through the shadowing setter, leaves the flag true only until the next line
                ' clears it.
                Me.UseDefaultCredentials = true
                ' This line must come after the one above. Setting UseDefaultCredentials through
                ' the shadowing property also marks the flag as explicitly set. Clearing the flag
                ' here records that the choice came from the constructor, so a later Url change to
                ' a non-local endpoint may still switch default credentials off.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other endpoint the constructor leaves UseDefaultCredentials at the base
                ' value and treats that as a settled choice, so later Url changes leave it alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Url is shadowed so that changing the endpoint can reset default credentials that only
        ''' the constructor turned on.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' The getter passes the base value straight through. Because this member shadows
                ' rather than overrides, an assignment made through a SoapHttpClientProtocol
                ' reference calls the base setter and skips the credential check below.
                Return MyBase.Url
            End Get
            Set
                ' Worked case: the constructor has chosen default credentials for localhost on
                ' port 8080, and the Url is then set to another host on port 80. All three tests
                ' are true, so default credentials are turned off. Had the caller assigned
                ' UseDefaultCredentials first, the second test fails and nothing changes. AndAlso
                ' stops at the first false test, so the new value is parsed only when the first
                ' two pass. Only then can a malformed value throw here, and it throws before the
                ' base Url changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly so the explicit flag stays unchanged.
                    ' Going through the shadowing setter would mark the value as caller-chosen.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The old URL is checked before the assignment. Swapping these two lines would
                ' make the check look at the new URL twice.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' UseDefaultCredentials is shadowed to record that the caller, not the constructor, chose
        ''' the value.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reading returns the base value; the explicit flag has no effect on what is
                ' returned.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is written before the flag. After construction, this setter is
                ' the only place that sets the flag to true. An assignment through a base-class
                ' reference reaches the base property instead, which leaves the flag alone, so a
                ' later Url change may still switch default credentials off.
                MyBase.UseDefaultCredentials = value
                ' Any assignment here, even of the current value, stops later Url changes from
                ' touching this setting.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' This and the events below fire only for calls started with the matching Async method.
        ''' Blocking calls never raise them.
        ''' </summary>
        Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnDataFillOperationCompleted. The results array behind its arguments follows
        ''' the blocking layout: the Boolean at index 0 and the returned DataSet at index 1.
        ''' </summary>
        Public Event DataFillCompleted As DataFillCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnDataFillPageOperationCompleted with the same two-entry layout as DataFill.
        ''' currpage and page are ByVal, so they are not in the results.
        ''' </summary>
        Public Event DataFillPageCompleted As DataFillPageCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnDataFillLimitOperationCompleted. limit is ByVal and does not appear among
        ''' the results.
        ''' </summary>
        Public Event DataFillLimitCompleted As DataFillLimitCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnDataFillUserParamOperationCompleted. It is the only event in this class
        ''' whose results carry three entries, the third being slength as a Double.
        ''' </summary>
        Public Event DataFillUserParamCompleted As DataFillUserParamCompletedEventHandler
        
        ''' <summary>
        ''' Raised when the Employee_personalid lookup ends. A handler attached only here misses
        ''' completions of the Employee_id lookup declared next.
        ''' </summary>
        Public Event uiMstEmployee_OpenRowHeader1Completed As uiMstEmployee_OpenRowHeader1CompletedEventHandler
        
        ''' <summary>
        ''' Raised when the Employee_id lookup ends, with the Boolean and the DataSet in its
        ''' results.
        ''' </summary>
        Public Event uiMstEmployee_OpenRowHeaderCompleted As uiMstEmployee_OpenRowHeaderCompletedEventHandler
        
        ''' <summary>
        ''' Raised for the first training header variant only.
        ''' </summary>
        Public Event uiMstEmployeeTraining_OpenRowHeaderCompleted As uiMstEmployeeTraining_OpenRowHeaderCompletedEventHandler
        
        ''' <summary>
        ''' Raised for the "1" training header variant only. A form that uses both variants needs a
        ''' handler on each event.
        ''' </summary>
        Public Event uiMstEmployeeTraining_OpenRowHeader1Completed As uiMstEmployeeTraining_OpenRowHeader1CompletedEventHandler
        
        ''' <summary>
        ''' Raised when the header lookup keyed by transaction_installmentid ends.
        ''' </summary>
        Public Event uiMstInstallment_OpenRowHeaderCompleted As uiMstInstallment_OpenRowHeaderCompletedEventHandler
        
        ''' <summary>
        ''' Raised when the header lookup keyed by payment_id ends.
        ''' </summary>
        Public Event uiMstcashInstallment_OpenRowHeaderCompleted As uiMstcashInstallment_OpenRowHeaderCompletedEventHandler
        
        ''' <summary>
        ''' Raised when the detail lookup keyed by payment_id ends.
        ''' </summary>
        Public Event uiMstcashinstallment_OpenRowDetilCompleted As uiMstcashinstallment_OpenRowDetilCompletedEventHandler
        
        ''' <summary>
        ''' Raised when the detail lookup keyed by transaction_installmentid ends.
        ''' </summary>
        Public Event uiMstinstallment_OpenRowDetilCompleted As uiMstinstallment_OpenRowDetilCompletedEventHandler
        
        ''' <summary>
        ''' Raised when the absence header lookup ends.
        ''' </summary>
        Public Event uiTrnAbsence_OpenRowHeaderCompleted As uiTrnAbsence_OpenRowHeaderCompletedEventHandler
        
        ''' <summary>
        ''' Raised when uiMstinstallment_GeschemaMonthNew ends. The date and installment_number are
        ''' ByVal, so only the Boolean and the DataSet come back.
        ''' </summary>
        Public Event uiMstinstallment_GeschemaMonthNewCompleted As uiMstinstallment_GeschemaMonthNewCompletedEventHandler
        
        ''' <summary>
        ''' Raised when uiMstinstallment_cashnew ends, with the usual Boolean and DataSet.
        ''' </summary>
        Public Event uiMstinstallment_cashnewCompleted As uiMstinstallment_cashnewCompletedEventHandler
        
        ''' <summary>
        ''' Raised when RetrieveAbsensiPOS ends.
        ''' </summary>
        Public Event RetrieveAbsensiPOSCompleted As RetrieveAbsensiPOSCompletedEventHandler
        
        ''' <summary>
        ''' Raised when the installment save ends. The background form never writes back to the
        ''' caller's variable, so the DataSet the service returns is reachable only at index 1 of
        ''' these results.
        ''' </summary>
        Public Event uiMstinstallment_SaveCompleted As uiMstinstallment_SaveCompletedEventHandler
        
        ''' <summary>
        ''' Raised when the save keyed by payment_id ends, with the same layout as the installment
        ''' save.
        ''' </summary>
        Public Event uiMstcashinstallment_SaveCompleted As uiMstcashinstallment_SaveCompletedEventHandler
        
        ''' <summary>
        ''' Raised when the location save ends.
        ''' </summary>
        Public Event uiMstLocation_SaveCompleted As uiMstLocation_SaveCompletedEventHandler
        
        ''' <summary>
        ''' Raised when the delete keyed by payment_id ends. Its results hold only the Boolean at
        ''' index 0.
        ''' </summary>
        Public Event uiMstEmployeecashinstallment_DeleteRowCompleted As uiMstEmployeecashinstallment_DeleteRowCompletedEventHandler
        
        ''' <summary>
        ''' Raised when the two-key delete ends. As with the other delete, no DataSet comes back.
        ''' </summary>
        Public Event uiMstEmployeeinstallment_DeleteRowCompleted As uiMstEmployeeinstallment_DeleteRowCompletedEventHandler
        
        ''' <summary>
        ''' Invoke and InvokeAsync look up the method named in their first argument to find this
        ''' attribute, so that string must stay equal to this method's name. The attribute then
        ''' supplies the SOAP action and wraps the request in an element named after the operation.
        ''' Every operation below carries the same kind of attribute.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HelloWorld", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            ' An empty argument array is sent because the operation takes no parameters. New
            ' Object(-1) {} has upper bound -1, which means zero elements.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            ' The single return value sits at index 0. If it is Nothing, CType to String yields
            ' Nothing without throwing, so a caller testing the result should allow for Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub HelloWorldAsync()
            ' Delegates to the overload below with Nothing as userState, so a handler that sees
            ' Nothing cannot tell which HelloWorld call finished.
            Me.HelloWorldAsync(Nothing)
        End Sub
        
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            If (Me.HelloWorldOperationCompleted Is Nothing) Then
                ' The callback delegate is created once per client instance and reused by every
                ' later call of this operation. Each other operation keeps its own field the same
                ' way.
                Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
            End If
            ' InvokeAsync returns at once, and the completion callback is posted through the
            ' synchronization context captured at this call. A call started from a Windows Forms
            ' UI thread therefore raises its completed event on that thread. The userState must
            ' differ from that of every call still running on this instance, or the base class
            ' refuses the new call.
            Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs through the synchronization context captured when the call began. arg is the
        ''' completion data that InvokeAsync hands to the callback.
        ''' </summary>
        Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
            ' HelloWorldCompletedEvent is the hidden field Visual Basic creates for the event.
            ' When no handler is attached, the response is discarded without building event
            ' arguments, and any error in it goes unreported.
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                ' The base class passes InvokeCompletedEventArgs as the callback's argument, which
                ' is why this cast holds. The specific arguments built below copy its four members
                ' unchanged.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors and cancellation are not thrown in the background form. They arrive in
                ' the Error and Cancelled members of the event arguments, and a handler should
                ' check them before reading any result.
                RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' With document/literal wrapped style, each parameter name becomes the XML element name in
        ''' the request. Renaming a parameter here breaks the match with the service even though
        ''' Visual Basic callers still compile.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFill(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' A SOAP fault or transport error makes Invoke throw, so the dataset variable is only
            ' reassigned on success.
            Dim results() As Object = Me.Invoke("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password})
            ' Invoke returns the return value at index 0, followed by the ByRef parameters in
            ' declaration order. The caller's variable is reassigned to the DataSet read from the
            ' response.
            dataset = CType(results(1),System.Data.DataSet)
            ' CType of a missing result to Boolean yields False rather than throwing. An empty
            ' result reads the same as a service-reported failure.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Same as the overload below with a userState of Nothing, so a call started here cannot be
        ''' told apart from others in a handler or cancelled by state.
        ''' </summary>
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Forwards every argument unchanged and adds Nothing as the eighth, the userState.
            Me.DataFillAsync(dataset, procedure, criteria, channel_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.DataFillOperationCompleted Is Nothing) Then
                Me.DataFillOperationCompleted = AddressOf Me.OnDataFillOperationCompleted
            End If
            ' The dataset is sent as part of the request but is not reassigned in the background
            ' form. The returned DataSet is read from the event arguments.
            Me.InvokeAsync("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password}, Me.DataFillOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same shape as the HelloWorld handler: nothing happens unless a handler is attached to
        ''' DataFillCompleted.
        ''' </summary>
        Private Sub OnDataFillOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The new arguments carry the whole results array. The DataSet that went out with
                ' the request is not touched here.
                RaiseEvent DataFillCompleted(Me, New DataFillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' currpage and page are sent as integers exactly as given. This client neither checks nor
        ''' adjusts them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillPage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillPage(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Worked case: with currpage 2 and page 20, the request carries elements currpage and
            ' page holding 2 and 20. They sit after criteria and before channel_id, as in the
            ' signature.
            Dim results() As Object = Me.Invoke("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password})
            ' Only the DataSet is read back. The two Integer arguments are ByVal and are not
            ' returned.
            dataset = CType(results(1),System.Data.DataSet)
            ' Index 0 holds the service's Boolean for the page request. It is returned after the
            ' DataSet has already been stored in the caller's variable.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Forwards with Nothing as userState; the page numbers pass through unchanged.
            Me.DataFillPageAsync(dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.DataFillPageOperationCompleted Is Nothing) Then
                Me.DataFillPageOperationCompleted = AddressOf Me.OnDataFillPageOperationCompleted
            End If
            ' The argument array repeats the blocking call's order, so the background request
            ' matches what DataFillPage sends.
            Me.InvokeAsync("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password}, Me.DataFillPageOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillPageOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillPageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Reached only when at least one handler is attached, as the test just above
                ' decides.
                RaiseEvent DataFillPageCompleted(Me, New DataFillPageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike DataFill, this operation sends no username or password, only the channel
        ''' identifier.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillLimit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillLimit(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String) As Boolean
            ' limit is passed through without a range check; zero or negative values reach the
            ' service as they are.
            Dim results() As Object = Me.Invoke("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id})
            ' As in DataFill, the caller's variable now holds the DataSet read from the reply.
            dataset = CType(results(1),System.Data.DataSet)
            ' Only indexes 0 and 1 are read; limit never comes back.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String)
            ' Forwards with Nothing as userState.
            Me.DataFillLimitAsync(dataset, procedure, criteria, limit, channel_id, Nothing)
        End Sub
        
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String, ByVal userState As Object)
            If (Me.DataFillLimitOperationCompleted Is Nothing) Then
                Me.DataFillLimitOperationCompleted = AddressOf Me.OnDataFillLimitOperationCompleted
            End If
            ' The five values go in signature order, so the service sees the same element names
            ' and order as in the blocking call.
            Me.InvokeAsync("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id}, Me.DataFillLimitOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillLimitOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillLimitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The arguments carry the Boolean and the DataSet; a handler should read them only
                ' after checking Error and Cancelled.
                RaiseEvent DataFillLimitCompleted(Me, New DataFillLimitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two ByRef parameters make the reply carry three values instead of the usual two.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillUserParam", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillUserParam(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByRef slength As Double) As Boolean
            ' slength travels both ways: its current value is sent and the value returned by the
            ' service replaces it at index 2, after the DataSet at index 1.
            Dim results() As Object = Me.Invoke("DataFillUserParam", New Object() {dataset, procedure, user, criteria, slength})
            ' The DataSet is read first because it is the first ByRef parameter in the signature.
            dataset = CType(results(1),System.Data.DataSet)
            ' The order of these two assignments follows the ByRef order in the signature: dataset
            ' first, then slength.
            slength = CType(results(2),Double)
            ' Worked case: slength 0 goes out, and the service replies True, a DataSet and 12.5.
            ' results is then {True, DataSet, 12.5}, so dataset and slength take indexes 1 and 2
            ' and True is returned.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' In the background form, dataset and slength are passed ByVal. The values the service
        ''' returns reach the completed handler through the event arguments and never the caller's
        ''' variables.
        ''' </summary>
        Public Overloads Sub DataFillUserParamAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal slength As Double)
            ' Forwards with Nothing as userState. slength is passed by value, so the caller's
            ' variable keeps its value whatever the service returns.
            Me.DataFillUserParamAsync(dataset, procedure, user, criteria, slength, Nothing)
        End Sub
        
        Public Overloads Sub DataFillUserParamAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal slength As Double, ByVal userState As Object)
            If (Me.DataFillUserParamOperationCompleted Is Nothing) Then
                Me.DataFillUserParamOperationCompleted = AddressOf Me.OnDataFillUserParamOperationCompleted
            End If
            ' slength enters the array as a boxed Double. The value sent back arrives only in the
            ' completed event's results, at index 2.
            Me.InvokeAsync("DataFillUserParam", New Object() {dataset, procedure, user, criteria, slength}, Me.DataFillUserParamOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillUserParamOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillUserParamCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler must read slength from these results; no caller variable receives it.
                RaiseEvent DataFillUserParamCompleted(Me, New DataFillUserParamCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up by Employee_personalid, whereas uiMstEmployee_OpenRowHeader below takes
        ''' Employee_id. The two are separate operations with different element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_OpenRowHeader1", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployee_OpenRowHeader1(ByRef dataset As System.Data.DataSet, ByVal Employee_personalid As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The array order is dataset, Employee_personalid, username, usernameweb,
            ' user_password. It matches the signature and thus the element order in the request.
            Dim results() As Object = Me.Invoke("uiMstEmployee_OpenRowHeader1", New Object() {dataset, Employee_personalid, username, usernameweb, user_password})
            ' The caller's DataSet variable takes the reply's DataSet.
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean is returned after the DataSet assignment, so a False result still leaves
            ' the caller holding the reply's DataSet.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstEmployee_OpenRowHeader1Async(ByVal dataset As System.Data.DataSet, ByVal Employee_personalid As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Forwards with Nothing as userState.
            Me.uiMstEmployee_OpenRowHeader1Async(dataset, Employee_personalid, username, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub uiMstEmployee_OpenRowHeader1Async(ByVal dataset As System.Data.DataSet, ByVal Employee_personalid As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstEmployee_OpenRowHeader1OperationCompleted Is Nothing) Then
                Me.uiMstEmployee_OpenRowHeader1OperationCompleted = AddressOf Me.OnuiMstEmployee_OpenRowHeader1OperationCompleted
            End If
            ' Sends the same five values as the blocking form, in the same order.
            Me.InvokeAsync("uiMstEmployee_OpenRowHeader1", New Object() {dataset, Employee_personalid, username, usernameweb, user_password}, Me.uiMstEmployee_OpenRowHeader1OperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployee_OpenRowHeader1OperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployee_OpenRowHeader1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the Employee_personalid variant's event. The Employee_id lookup never
                ' reaches this line.
                RaiseEvent uiMstEmployee_OpenRowHeader1Completed(Me, New uiMstEmployee_OpenRowHeader1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is its own SOAP action. Its request differs from the "1" variant only in the key
        ''' element's name, Employee_id instead of Employee_personalid.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployee_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Employee_id occupies the second slot, just as Employee_personalid does in the
            ' variant above.
            Dim results() As Object = Me.Invoke("uiMstEmployee_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            ' As elsewhere, the DataSet is stored before the Boolean is returned.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstEmployee_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Forwards with Nothing as userState.
            Me.uiMstEmployee_OpenRowHeaderAsync(dataset, Employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub uiMstEmployee_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstEmployee_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstEmployee_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstEmployee_OpenRowHeaderOperationCompleted
            End If
            ' Uses the Employee_id delegate, so completion goes to
            ' uiMstEmployee_OpenRowHeaderCompleted.
            Me.InvokeAsync("uiMstEmployee_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password}, Me.uiMstEmployee_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployee_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployee_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event fires on the context captured at the call, carrying the base class's
                ' results, error, cancel flag and state.
                RaiseEvent uiMstEmployee_OpenRowHeaderCompleted(Me, New uiMstEmployee_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same parameters as the "1" variant below, but each variant is a separate SOAP
        ''' action, so the two cannot be swapped for each other.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeTraining_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeTraining_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Sends Employee_id and the three credential values under this operation's own action.
            ' The service tells it apart from the "1" variant by action and wrapper name alone.
            Dim results() As Object = Me.Invoke("uiMstEmployeeTraining_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password})
            ' The reply's DataSet replaces the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean is returned only after the DataSet assignment has run.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstEmployeeTraining_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Forwards with Nothing as userState.
            Me.uiMstEmployeeTraining_OpenRowHeaderAsync(dataset, Employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub uiMstEmployeeTraining_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstEmployeeTraining_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeTraining_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstEmployeeTraining_OpenRowHeaderOperationCompleted
            End If
            ' Passes the first training variant's delegate, so its completion never raises the "1"
            ' variant's event.
            Me.InvokeAsync("uiMstEmployeeTraining_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password}, Me.uiMstEmployeeTraining_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeTraining_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeTraining_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only for this training variant's background calls.
                RaiseEvent uiMstEmployeeTraining_OpenRowHeaderCompleted(Me, New uiMstEmployeeTraining_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeTraining_OpenRowHeader1", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeTraining_OpenRowHeader1(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The same five values in the same order as the training variant above, sent under the
            ' "1" action and wrapper element.
            Dim results() As Object = Me.Invoke("uiMstEmployeeTraining_OpenRowHeader1", New Object() {dataset, Employee_id, username, usernameweb, user_password})
            ' The reply's DataSet replaces the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean at index 0 is this variant's own result.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstEmployeeTraining_OpenRowHeader1Async(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Forwards with Nothing as userState.
            Me.uiMstEmployeeTraining_OpenRowHeader1Async(dataset, Employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub uiMstEmployeeTraining_OpenRowHeader1Async(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstEmployeeTraining_OpenRowHeader1OperationCompleted Is Nothing) Then
                Me.uiMstEmployeeTraining_OpenRowHeader1OperationCompleted = AddressOf Me.OnuiMstEmployeeTraining_OpenRowHeader1OperationCompleted
            End If
            ' Passes the "1" variant's delegate, keeping its completions separate from the variant
            ' above.
            Me.InvokeAsync("uiMstEmployeeTraining_OpenRowHeader1", New Object() {dataset, Employee_id, username, usernameweb, user_password}, Me.uiMstEmployeeTraining_OpenRowHeader1OperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeTraining_OpenRowHeader1OperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeTraining_OpenRowHeader1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only for the "1" training variant's background calls.
                RaiseEvent uiMstEmployeeTraining_OpenRowHeader1Completed(Me, New uiMstEmployeeTraining_OpenRowHeader1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstInstallment_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstInstallment_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal transaction_installmentid As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' transaction_installmentid sits in the second slot, followed by the three credential
            ' values.
            Dim results() As Object = Me.Invoke("uiMstInstallment_OpenRowHeader", New Object() {dataset, transaction_installmentid, username, usernameweb, user_password})
            ' The reply's DataSet replaces the caller's before the result is returned.
            dataset = CType(results(1),System.Data.DataSet)
            ' Index 0 is the service's Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstInstallment_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal transaction_installmentid As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Forwards with Nothing as userState.
            Me.uiMstInstallment_OpenRowHeaderAsync(dataset, transaction_installmentid, username, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub uiMstInstallment_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal transaction_installmentid As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstInstallment_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstInstallment_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstInstallment_OpenRowHeaderOperationCompleted
            End If
            ' Same five values and order as the blocking form.
            Me.InvokeAsync("uiMstInstallment_OpenRowHeader", New Object() {dataset, transaction_installmentid, username, usernameweb, user_password}, Me.uiMstInstallment_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstInstallment_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstInstallment_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only for background installment header lookups.
                RaiseEvent uiMstInstallment_OpenRowHeaderCompleted(Me, New uiMstInstallment_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes payment_id, while the installment header above takes transaction_installmentid.
        ''' Both return a DataSet in the ByRef parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstcashInstallment_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstcashInstallment_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal payment_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' payment_id takes the key slot here; the credentials follow it in the same order as
            ' in the other header lookups.
            Dim results() As Object = Me.Invoke("uiMstcashInstallment_OpenRowHeader", New Object() {dataset, payment_id, username, usernameweb, user_password})
            ' The reply's DataSet replaces the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            ' As in the other lookups, False still leaves the caller holding the reply's DataSet.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstcashInstallment_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal payment_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Forwards with Nothing as userState.
            Me.uiMstcashInstallment_OpenRowHeaderAsync(dataset, payment_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub uiMstcashInstallment_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal payment_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstcashInstallment_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstcashInstallment_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstcashInstallment_OpenRowHeaderOperationCompleted
            End If
            ' Sends the same five values as the blocking form.
            Me.InvokeAsync("uiMstcashInstallment_OpenRowHeader", New Object() {dataset, payment_id, username, usernameweb, user_password}, Me.uiMstcashInstallment_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstcashInstallment_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstcashInstallment_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only for background payment_id header lookups.
                RaiseEvent uiMstcashInstallment_OpenRowHeaderCompleted(Me, New uiMstcashInstallment_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This detail lookup sends only the DataSet and payment_id, with no user credentials.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstcashinstallment_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstcashinstallment_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal payment_id As String) As Boolean
            ' Only two values are sent, yet the reply still has the Boolean at index 0 and the
            ' DataSet at index 1.
            Dim results() As Object = Me.Invoke("uiMstcashinstallment_OpenRowDetil", New Object() {dataset, payment_id})
            ' The reply's DataSet replaces the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            ' Index 0 is the service's Boolean for the detail lookup.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstcashinstallment_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal payment_id As String)
            ' Forwards with Nothing as userState.
            Me.uiMstcashinstallment_OpenRowDetilAsync(dataset, payment_id, Nothing)
        End Sub
        
        Public Overloads Sub uiMstcashinstallment_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal payment_id As String, ByVal userState As Object)
            If (Me.uiMstcashinstallment_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstcashinstallment_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstcashinstallment_OpenRowDetilOperationCompleted
            End If
            ' The array holds just the DataSet and payment_id, in signature order.
            Me.InvokeAsync("uiMstcashinstallment_OpenRowDetil", New Object() {dataset, payment_id}, Me.uiMstcashinstallment_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstcashinstallment_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstcashinstallment_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only for background payment_id detail lookups.
                RaiseEvent uiMstcashinstallment_OpenRowDetilCompleted(Me, New uiMstcashinstallment_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This detail lookup also sends no user credentials, only the installment identifier.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstinstallment_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstinstallment_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal transaction_installmentid As String) As Boolean
            ' The two values sent are the DataSet and transaction_installmentid; the reply layout
            ' matches the other lookups.
            Dim results() As Object = Me.Invoke("uiMstinstallment_OpenRowDetil", New Object() {dataset, transaction_installmentid})
            ' The reply's DataSet replaces the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean is returned after the DataSet has been stored.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstinstallment_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal transaction_installmentid As String)
            ' Forwards with Nothing as userState.
            Me.uiMstinstallment_OpenRowDetilAsync(dataset, transaction_installmentid, Nothing)
        End Sub
        
        Public Overloads Sub uiMstinstallment_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal transaction_installmentid As String, ByVal userState As Object)
            If (Me.uiMstinstallment_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstinstallment_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstinstallment_OpenRowDetilOperationCompleted
            End If
            ' Same two values and order as the blocking form.
            Me.InvokeAsync("uiMstinstallment_OpenRowDetil", New Object() {dataset, transaction_installmentid}, Me.uiMstinstallment_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstinstallment_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstinstallment_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only for background installment detail lookups.
                RaiseEvent uiMstinstallment_OpenRowDetilCompleted(Me, New uiMstinstallment_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends employee_id, and its element name is spelled in lower case. Because element names
        ''' must match, the casing of this parameter matters on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnAbsence_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnAbsence_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Follows the same five-value layout as the employee header lookups, with employee_id
            ' in the key slot.
            Dim results() As Object = Me.Invoke("uiTrnAbsence_OpenRowHeader", New Object() {dataset, employee_id, username, usernameweb, user_password})
            ' The reply's DataSet replaces the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            ' Index 0 is the service's Boolean for the absence lookup.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiTrnAbsence_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Forwards with Nothing as userState.
            Me.uiTrnAbsence_OpenRowHeaderAsync(dataset, employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub uiTrnAbsence_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiTrnAbsence_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiTrnAbsence_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiTrnAbsence_OpenRowHeaderOperationCompleted
            End If
            ' Same five values and order as the blocking form.
            Me.InvokeAsync("uiTrnAbsence_OpenRowHeader", New Object() {dataset, employee_id, username, usernameweb, user_password}, Me.uiTrnAbsence_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnAbsence_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnAbsence_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only for background absence header lookups.
                RaiseEvent uiTrnAbsence_OpenRowHeaderCompleted(Me, New uiTrnAbsence_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' transaction_installmentdate is serialized as an XML dateTime. installment_number is sent
        ''' as text, not as a number, so the client applies no numeric check.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstinstallment_GeschemaMonthNew", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstinstallment_GeschemaMonthNew(ByRef dataset As System.Data.DataSet, ByVal transaction_installmentid As String, ByVal transaction_installmentdate As Date, ByVal installment_number As String) As Boolean
            ' The four values go in signature order: dataset, identifier, date, then
            ' installment_number. The Date travels as a boxed value in the array.
            Dim results() As Object = Me.Invoke("uiMstinstallment_GeschemaMonthNew", New Object() {dataset, transaction_installmentid, transaction_installmentdate, installment_number})
            ' The reply's DataSet replaces the caller's. The date and installment_number are ByVal
            ' and are not read back.
            dataset = CType(results(1),System.Data.DataSet)
            ' Index 0 is the service's Boolean for this request.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstinstallment_GeschemaMonthNewAsync(ByVal dataset As System.Data.DataSet, ByVal transaction_installmentid As String, ByVal transaction_installmentdate As Date, ByVal installment_number As String)
            ' Forwards with Nothing as userState; the Date passes through by value.
            Me.uiMstinstallment_GeschemaMonthNewAsync(dataset, transaction_installmentid, transaction_installmentdate, installment_number, Nothing)
        End Sub
        
        Public Overloads Sub uiMstinstallment_GeschemaMonthNewAsync(ByVal dataset As System.Data.DataSet, ByVal transaction_installmentid As String, ByVal transaction_installmentdate As Date, ByVal installment_number As String, ByVal userState As Object)
            If (Me.uiMstinstallment_GeschemaMonthNewOperationCompleted Is Nothing) Then
                Me.uiMstinstallment_GeschemaMonthNewOperationCompleted = AddressOf Me.OnuiMstinstallment_GeschemaMonthNewOperationCompleted
            End If
            ' Same four values and order as the blocking form.
            Me.InvokeAsync("uiMstinstallment_GeschemaMonthNew", New Object() {dataset, transaction_installmentid, transaction_installmentdate, installment_number}, Me.uiMstinstallment_GeschemaMonthNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstinstallment_GeschemaMonthNewOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstinstallment_GeschemaMonthNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only for background GeschemaMonthNew calls.
                RaiseEvent uiMstinstallment_GeschemaMonthNewCompleted(Me, New uiMstinstallment_GeschemaMonthNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends both the payment and the installment identifiers. Their order in the argument
        ''' array must follow the signature.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstinstallment_cashnew", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstinstallment_cashnew(ByRef dataset As System.Data.DataSet, ByVal payment_id As String, ByVal transaction_installmentid As String) As Boolean
            ' Worked case: with payment_id P1 and transaction_installmentid T1, the array holds
            ' the DataSet, P1, T1. Swapping the two entries would send T1 under the payment_id
            ' element.
            Dim results() As Object = Me.Invoke("uiMstinstallment_cashnew", New Object() {dataset, payment_id, transaction_installmentid})
            ' The reply's DataSet replaces the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean is returned after the DataSet assignment.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstinstallment_cashnewAsync(ByVal dataset As System.Data.DataSet, ByVal payment_id As String, ByVal transaction_installmentid As String)
            ' Forwards with Nothing as userState.
            Me.uiMstinstallment_cashnewAsync(dataset, payment_id, transaction_installmentid, Nothing)
        End Sub
        
        Public Overloads Sub uiMstinstallment_cashnewAsync(ByVal dataset As System.Data.DataSet, ByVal payment_id As String, ByVal transaction_installmentid As String, ByVal userState As Object)
            If (Me.uiMstinstallment_cashnewOperationCompleted Is Nothing) Then
                Me.uiMstinstallment_cashnewOperationCompleted = AddressOf Me.OnuiMstinstallment_cashnewOperationCompleted
            End If
            ' Same three values and order as the blocking form.
            Me.InvokeAsync("uiMstinstallment_cashnew", New Object() {dataset, payment_id, transaction_installmentid}, Me.uiMstinstallment_cashnewOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstinstallment_cashnewOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstinstallment_cashnewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only for background cashnew calls.
                RaiseEvent uiMstinstallment_cashnewCompleted(Me, New uiMstinstallment_cashnewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends criteria and web credentials but no username parameter, unlike the DataFill calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveAbsensiPOS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveAbsensiPOS(ByRef dataset As System.Data.DataSet, ByVal criteria As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' criteria comes right after the DataSet, then usernameweb and user_password.
            Dim results() As Object = Me.Invoke("RetrieveAbsensiPOS", New Object() {dataset, criteria, usernameweb, user_password})
            ' The reply's DataSet replaces the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            ' Index 0 is the service's Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub RetrieveAbsensiPOSAsync(ByVal dataset As System.Data.DataSet, ByVal criteria As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Forwards with Nothing as userState.
            Me.RetrieveAbsensiPOSAsync(dataset, criteria, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub RetrieveAbsensiPOSAsync(ByVal dataset As System.Data.DataSet, ByVal criteria As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.RetrieveAbsensiPOSOperationCompleted Is Nothing) Then
                Me.RetrieveAbsensiPOSOperationCompleted = AddressOf Me.OnRetrieveAbsensiPOSOperationCompleted
            End If
            ' Same four values and order as the blocking form.
            Me.InvokeAsync("RetrieveAbsensiPOS", New Object() {dataset, criteria, usernameweb, user_password}, Me.RetrieveAbsensiPOSOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveAbsensiPOSOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveAbsensiPOSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only for background RetrieveAbsensiPOS calls.
                RaiseEvent RetrieveAbsensiPOSCompleted(Me, New RetrieveAbsensiPOSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The DataSet to save is sent in full and the service's version of it replaces objdst. On
        ''' a fault, Invoke throws and objdst keeps its value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstinstallment_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstinstallment_Save(ByRef objdst As System.Data.DataSet, ByVal transaction_installmentid As String, ByVal username As String) As Boolean
            ' objdst is the first element of the request and the first ByRef value of the reply,
            ' which puts it at index 1.
            Dim results() As Object = Me.Invoke("uiMstinstallment_Save", New Object() {objdst, transaction_installmentid, username})
            ' objdst is reassigned before the Boolean is read, so even a False result leaves the
            ' caller holding the reply's DataSet.
            objdst = CType(results(1),System.Data.DataSet)
            ' Index 0 is the service's Boolean for the save.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstinstallment_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal transaction_installmentid As String, ByVal username As String)
            ' Forwards with Nothing as userState.
            Me.uiMstinstallment_SaveAsync(objdst, transaction_installmentid, username, Nothing)
        End Sub
        
        Public Overloads Sub uiMstinstallment_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal transaction_installmentid As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstinstallment_SaveOperationCompleted Is Nothing) Then
                Me.uiMstinstallment_SaveOperationCompleted = AddressOf Me.OnuiMstinstallment_SaveOperationCompleted
            End If
            ' The DataSet goes out by value here, so the caller's objdst is never updated; the
            ' saved DataSet appears only in the completed event's results.
            Me.InvokeAsync("uiMstinstallment_Save", New Object() {objdst, transaction_installmentid, username}, Me.uiMstinstallment_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstinstallment_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstinstallment_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only for background installment saves.
                RaiseEvent uiMstinstallment_SaveCompleted(Me, New uiMstinstallment_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same contract as uiMstinstallment_Save, keyed by payment_id instead.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstcashinstallment_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstcashinstallment_Save(ByRef objdst As System.Data.DataSet, ByVal payment_id As String, ByVal username As String) As Boolean
            ' Same layout as the installment save, with payment_id in the key slot.
            Dim results() As Object = Me.Invoke("uiMstcashinstallment_Save", New Object() {objdst, payment_id, username})
            ' The reply's DataSet replaces the caller's, whatever the Boolean says.
            objdst = CType(results(1),System.Data.DataSet)
            ' Index 0 is the service's Boolean for the save.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstcashinstallment_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal payment_id As String, ByVal username As String)
            ' Forwards with Nothing as userState.
            Me.uiMstcashinstallment_SaveAsync(objdst, payment_id, username, Nothing)
        End Sub
        
        Public Overloads Sub uiMstcashinstallment_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal payment_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstcashinstallment_SaveOperationCompleted Is Nothing) Then
                Me.uiMstcashinstallment_SaveOperationCompleted = AddressOf Me.OnuiMstcashinstallment_SaveOperationCompleted
            End If
            ' The caller's objdst is not updated in this form; read the saved DataSet from the
            ' event.
            Me.InvokeAsync("uiMstcashinstallment_Save", New Object() {objdst, payment_id, username}, Me.uiMstcashinstallment_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstcashinstallment_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstcashinstallment_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only for background payment_id saves.
                RaiseEvent uiMstcashinstallment_SaveCompleted(Me, New uiMstcashinstallment_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same contract as the other Save operations, keyed by Location_id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstLocation_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstLocation_Save(ByRef objdst As System.Data.DataSet, ByVal Location_id As String, ByVal username As String) As Boolean
            ' Same layout as the other saves, with Location_id in the key slot.
            Dim results() As Object = Me.Invoke("uiMstLocation_Save", New Object() {objdst, Location_id, username})
            ' The reply's DataSet replaces the caller's, even when the service returns False.
            objdst = CType(results(1),System.Data.DataSet)
            ' Index 0 is the service's Boolean for the save.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstLocation_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Location_id As String, ByVal username As String)
            ' Forwards with Nothing as userState.
            Me.uiMstLocation_SaveAsync(objdst, Location_id, username, Nothing)
        End Sub
        
        Public Overloads Sub uiMstLocation_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Location_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstLocation_SaveOperationCompleted Is Nothing) Then
                Me.uiMstLocation_SaveOperationCompleted = AddressOf Me.OnuiMstLocation_SaveOperationCompleted
            End If
            ' The caller's objdst is not updated in this form; the returned DataSet is in the
            ' event's results.
            Me.InvokeAsync("uiMstLocation_Save", New Object() {objdst, Location_id, username}, Me.uiMstLocation_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstLocation_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstLocation_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only for background location saves.
                RaiseEvent uiMstLocation_SaveCompleted(Me, New uiMstLocation_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns only the Boolean result and sends no DataSet, so the caller must refresh any
        ''' local copy itself.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeecashinstallment_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeecashinstallment_DeleteRow(ByVal payment_id As String) As Boolean
            ' Only index 0 exists in the result, because this operation has no ByRef parameters.
            Dim results() As Object = Me.Invoke("uiMstEmployeecashinstallment_DeleteRow", New Object() {payment_id})
            ' The Boolean is the whole answer; payment_id is ByVal and is not returned.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstEmployeecashinstallment_DeleteRowAsync(ByVal payment_id As String)
            ' Forwards with Nothing as userState.
            Me.uiMstEmployeecashinstallment_DeleteRowAsync(payment_id, Nothing)
        End Sub
        
        Public Overloads Sub uiMstEmployeecashinstallment_DeleteRowAsync(ByVal payment_id As String, ByVal userState As Object)
            If (Me.uiMstEmployeecashinstallment_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstEmployeecashinstallment_DeleteRowOperationCompleted = AddressOf Me.OnuiMstEmployeecashinstallment_DeleteRowOperationCompleted
            End If
            ' Only payment_id goes out. The completed event's results hold one Boolean and nothing
            ' else.
            Me.InvokeAsync("uiMstEmployeecashinstallment_DeleteRow", New Object() {payment_id}, Me.uiMstEmployeecashinstallment_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeecashinstallment_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeecashinstallment_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only for background deletes keyed by payment_id.
                RaiseEvent uiMstEmployeecashinstallment_DeleteRowCompleted(Me, New uiMstEmployeecashinstallment_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Both identifiers are sent. Their order in the argument array must follow the signature,
        ''' since wrapped style matches by element name and order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeinstallment_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeinstallment_DeleteRow(ByVal transaction_installmentid As String, ByVal Employee_id As String) As Boolean
            ' Worked case: with transaction_installmentid T1 and Employee_id E1, the request
            ' carries T1 then E1, and the reply carries only the Boolean.
            Dim results() As Object = Me.Invoke("uiMstEmployeeinstallment_DeleteRow", New Object() {transaction_installmentid, Employee_id})
            ' The single result at index 0 is returned; neither key comes back.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstEmployeeinstallment_DeleteRowAsync(ByVal transaction_installmentid As String, ByVal Employee_id As String)
            ' Forwards with Nothing as userState.
            Me.uiMstEmployeeinstallment_DeleteRowAsync(transaction_installmentid, Employee_id, Nothing)
        End Sub
        
        Public Overloads Sub uiMstEmployeeinstallment_DeleteRowAsync(ByVal transaction_installmentid As String, ByVal Employee_id As String, ByVal userState As Object)
            If (Me.uiMstEmployeeinstallment_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeinstallment_DeleteRowOperationCompleted = AddressOf Me.OnuiMstEmployeeinstallment_DeleteRowOperationCompleted
            End If
            ' Same two keys, in the same order as the blocking form.
            Me.InvokeAsync("uiMstEmployeeinstallment_DeleteRow", New Object() {transaction_installmentid, Employee_id}, Me.uiMstEmployeeinstallment_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeinstallment_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeinstallment_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Event arguments are built from the base class's completion data, so Results,
                ' Error, Cancelled and UserState all come from the finished call.
                RaiseEvent uiMstEmployeeinstallment_DeleteRowCompleted(Me, New uiMstEmployeeinstallment_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Only a call started with the same userState object is cancelled. A call started through
        ''' an overload without userState has nothing the caller can pass here to name it.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' The base method is protected, so this public member is how code outside the class
            ' reaches it on this client.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides locality only from the port and the host name. It is true when the port is 1024
        ''' or more and the host equals localhost in any casing. For a localhost URL, port 8080
        ''' gives true and port 80 gives false; any other host gives false at any port.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A null URL counts as not local, so the first Url assignment in the constructor
            ' leaves credentials untouched whenever the base URL is null.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Returning False here keeps the Url setter and the constructor from parsing a
                ' missing URL.
                Return false
            End If
            ' A string that is not an absolute URI makes the System.Uri constructor throw
            ' UriFormatException. That exception surfaces from the constructor or from the Url
            ' setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Uri.Port supplies the scheme's default port when the URL names none. An http URL
            ' without a port therefore reads as 80 and fails the first test.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Only this branch yields True, and only the constructor and the Url setter act on
                ' it.
                Return true
            End If
            ' Every other parsed URL returns False here, including one whose host is written as an
            ' IP address.
            Return false
        End Function
    End Class
    
End Namespace
