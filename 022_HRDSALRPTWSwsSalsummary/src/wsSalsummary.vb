' Acts as a SOAP client for a remote salary-report web service. Each remote operation has a
' blocking method, two asynchronous overloads and a private completion handler that turns the
' framework's completion into a typed event. Blocking calls pass their arguments to the base class
' Invoke, which serializes them in array order, and they read the return value from element 0 of
' the reply array and the ByRef DataSet from element 1. Asynchronous calls go through InvokeAsync
' with a callback delegate cached per operation, and the handler raises the matching Completed
' event carrying the results, error, cancellation flag and caller state. The endpoint comes from
' application settings, and the Url and UseDefaultCredentials properties share a flag so that
' default credentials switched on for a localhost endpoint are dropped when the proxy is pointed
' elsewhere, unless the caller set them explicitly.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' The binding attribute names the SOAP binding and namespace the requests are built for. Every
''' operation attribute below uses that same namespace for request and response, with literal use
''' and wrapped parameters, so each call sends one element named after the operation holding one
''' child per argument. SoapHttpClientProtocol supplies Invoke, InvokeAsync, CancelAsync, Url,
''' timeouts and credentials, and DebuggerStepThrough makes the debugger step over these members.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8670"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="wsSalsummarySoap", [Namespace]:="http://tempuri.org/")>  _
Public Class wsSalsummary
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' This is one of many cached completion callbacks, one per operation, and all follow the same
    ''' rule. Each stays Nothing until the first asynchronous call of its operation creates it, and
    ''' that delegate is then reused for every later call on this proxy instance. This one is handed
    ''' to InvokeAsync by HelloWorldAsync and points at OnHelloWorldOperationCompleted.
    ''' </summary>
    Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' A single delegate serves both DataFillAsync overloads, because the shorter overload forwards
    ''' to the longer one, which is the only place the field is read.
    ''' </summary>
    Private DataFillOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DataFillLimitOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DataFillPageOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DataFillUserParamOperationCompleted As System.Threading.SendOrPostCallback
    
    Private Retrieve_log_loginOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RetrieveReportLoanOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RetrieveReportRekapBPJSOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RetrieveReportOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RetrieveReportSlipGajiOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RetrieveReportRekapGajiOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RetrieveReportRekapOfficeOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RetrieveReportRekapOutletOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RetrieveReportRekapDeptOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RetrieveReportRekapDivOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RetrieveReportRekaprekOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RetrieveReportRekapJmsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RetrieveReportRekapPasalOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RetrieveReportRekapAllOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RetrieveReportLemburAllOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RetrieveReportMppAllOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RetrieveLaporanGajiKaryawanOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RetrieveReportJamsostekOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RetrieveReportRekapCompleteOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' True once the caller has assigned UseDefaultCredentials through this class, or when the
    ''' constructor found a non-local endpoint. It is False only when the constructor itself
    ''' switched default credentials on for a localhost endpoint. The Url setter reads it to decide
    ''' whether it may turn those credentials off again.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    ''' <summary>
    ''' Builds a proxy aimed at the endpoint stored in the application settings; no request is sent
    ''' here, only by the call methods below.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' Assigning through Me.Url runs the shadowing setter below. If the base Url is still empty
        ' at this point, that setter's localhost check returns False and it simply stores the
        ' configured address.
        Me.Url = My.MySettings.Default.HRDSALRPTWS_wsSalsummary_wsSalsummary
        ' The automatic credential decision is made only here, from the configured address. Later
        ' address changes can only withdraw those credentials, never grant them.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            ' For a localhost endpoint on a port of 1024 or more, requests carry the current
            ' user's default credentials.
            Me.UseDefaultCredentials = true
            ' This line must follow the one above. The UseDefaultCredentials setter marks the
            ' credentials as explicitly chosen, so this resets the flag to record that the choice
            ' was automatic and may be undone by the Url setter.
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' For any other endpoint the flag is True from the start. The Url setter will then
            ' never touch UseDefaultCredentials on this proxy, even if it is later pointed at a
            ' localhost address and away again.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows rather than Overrides: the extra logic runs only when the proxy is used through a
    ''' variable typed as this class. Code holding it as SoapHttpClientProtocol reaches the base Url
    ''' directly and skips the credential check.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' Default credentials are withdrawn only when three conditions hold: the current
            ' address is local, the constructor (not the caller) turned the credentials on, and
            ' the new address is not local. Example: a proxy built for localhost on port 8080 and
            ' then set to a remote host passes the first test, has the flag False, and fails the
            ' local test for the new value, so the credentials go off. AndAlso stops early, so the
            ' new value is parsed as a Uri only when the first two conditions hold.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' MyBase is used instead of Me so the flag stays False. Going through the
                ' shadowing property would mark the choice as explicit and block every later
                ' automatic change.
                MyBase.UseDefaultCredentials = false
            End If
            ' The address changes only after the credential decision, because that decision
            ' compares the old address still in MyBase.Url with the new value.
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shadows the base property so that every assignment made through this class counts as an
    ''' explicit choice, which the Url setter then respects.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            ' Set after the base assignment. Once True, the flag is never set back to False
            ' anywhere in this class, so automatic credential handling stays off for the life of
            ' the proxy.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    ''' <summary>
    ''' There is one Completed event per operation, each raised by its private
    ''' On...OperationCompleted handler. The handler runs through the synchronization context that
    ''' was current when the asynchronous call started, such as a forms UI thread. Handlers must be
    ''' attached before the call completes, because a completion that finds no handler is dropped.
    ''' </summary>
    Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
    
    Public Event DataFillCompleted As DataFillCompletedEventHandler
    
    Public Event DataFillLimitCompleted As DataFillLimitCompletedEventHandler
    
    Public Event DataFillPageCompleted As DataFillPageCompletedEventHandler
    
    Public Event DataFillUserParamCompleted As DataFillUserParamCompletedEventHandler
    
    Public Event Retrieve_log_loginCompleted As Retrieve_log_loginCompletedEventHandler
    
    Public Event RetrieveReportLoanCompleted As RetrieveReportLoanCompletedEventHandler
    
    Public Event RetrieveReportRekapBPJSCompleted As RetrieveReportRekapBPJSCompletedEventHandler
    
    Public Event RetrieveReportCompleted As RetrieveReportCompletedEventHandler
    
    Public Event RetrieveReportSlipGajiCompleted As RetrieveReportSlipGajiCompletedEventHandler
    
    Public Event RetrieveReportRekapGajiCompleted As RetrieveReportRekapGajiCompletedEventHandler
    
    Public Event RetrieveReportRekapOfficeCompleted As RetrieveReportRekapOfficeCompletedEventHandler
    
    Public Event RetrieveReportRekapOutletCompleted As RetrieveReportRekapOutletCompletedEventHandler
    
    Public Event RetrieveReportRekapDeptCompleted As RetrieveReportRekapDeptCompletedEventHandler
    
    Public Event RetrieveReportRekapDivCompleted As RetrieveReportRekapDivCompletedEventHandler
    
    Public Event RetrieveReportRekaprekCompleted As RetrieveReportRekaprekCompletedEventHandler
    
    Public Event RetrieveReportRekapJmsCompleted As RetrieveReportRekapJmsCompletedEventHandler
    
    Public Event RetrieveReportRekapPasalCompleted As RetrieveReportRekapPasalCompletedEventHandler
    
    Public Event RetrieveReportRekapAllCompleted As RetrieveReportRekapAllCompletedEventHandler
    
    Public Event RetrieveReportLemburAllCompleted As RetrieveReportLemburAllCompletedEventHandler
    
    Public Event RetrieveReportMppAllCompleted As RetrieveReportMppAllCompletedEventHandler
    
    Public Event RetrieveLaporanGajiKaryawanCompleted As RetrieveLaporanGajiKaryawanCompletedEventHandler
    
    Public Event RetrieveReportJamsostekCompleted As RetrieveReportJamsostekCompletedEventHandler
    
    Public Event RetrieveReportRekapCompleteCompleted As RetrieveReportRekapCompleteCompletedEventHandler
    
    ''' <summary>
    ''' A call with no arguments. The action string in the attribute is sent as the SOAPAction
    ''' header, and the reply's single value is read as a String.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HelloWorld", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function HelloWorld() As String
        ' Invoke finds this method by the name string and reads its attributes to build the
        ' request, so the string must stay identical to the method name. New Object(-1) {} is a
        ' zero-length array because the operation takes no arguments.
        Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
        ' A failed call never reaches this line: SOAP faults come out of Invoke as SoapException
        ' and transport failures as WebException.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Starts the call without waiting and with Nothing as the caller state, so two calls started
    ''' this way cannot be told apart in the Completed handler.
    ''' </summary>
    Public Overloads Sub HelloWorldAsync()
        Me.HelloWorldAsync(Nothing)
    End Sub
    
    ''' <summary>
    ''' userState comes back unchanged in the event args and is also the key CancelAsync uses. The
    ''' base class refuses to start a call while another with the same state is still pending, so
    ''' overlapping calls need distinct state objects.
    ''' </summary>
    Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
        ' The delegate is built lazily on the first call and then cached, so repeated calls reuse
        ' it instead of creating a new one each time.
        If (Me.HelloWorldOperationCompleted Is Nothing) Then
            Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
        End If
        ' Returns as soon as the request is queued. The reply, an error or a cancellation all
        ' arrive later through the cached callback.
        Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Runs when the framework completes the call. arg is the InvokeCompletedEventArgs that the
    ''' base class builds for its callback, which is why the cast below does not test the type
    ''' first.
    ''' </summary>
    Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
        ' HelloWorldCompletedEvent is the hidden delegate field VB declares for the
        ' HelloWorldCompleted event. It is Nothing when no handler is attached, and then the
        ' outcome is discarded, errors included.
        If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are passed through unchanged. Results is
            ' laid out like the array Invoke returns, with the String at index 0.
            RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Generic fill call. The procedure, criteria and channel_id strings are sent in that order
    ''' between the DataSet and the three identity strings. Those identity strings (username,
    ''' usernameweb, user_password) close the argument list on every operation here except
    ''' HelloWorld and Retrieve_log_login.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DataFill(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' The array order must match this method's parameter order, because the serializer maps
        ' elements to parameters by position. Because dataset is ByRef, it is also written into
        ' the request, so a large DataSet passed in makes the request larger.
        Dim results() As Object = Me.Invoke("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password})
        ' results(0) is the return value and results(1) the first and only out value, the DataSet.
        ' The caller's variable is replaced by whatever the response carried, which is Nothing if
        ' the service sent none.
        dataset = CType(results(1),System.Data.DataSet)
        ' The DataSet is read first, so the ByRef argument is updated even when the service
        ' answers False.
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Takes dataset ByVal, so the returned DataSet cannot flow back into the caller's variable. It
    ''' is reachable only through the Completed event's Results array, at index 1.
    ''' </summary>
    Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.DataFillAsync(dataset, procedure, criteria, channel_id, username, usernameweb, user_password, Nothing)
    End Sub
    
    ''' <summary>
    ''' Builds the argument array in the same order as DataFill, because both calls are serialized
    ''' from the same method metadata found by the name string.
    ''' </summary>
    Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.DataFillOperationCompleted Is Nothing) Then
            Me.DataFillOperationCompleted = AddressOf Me.OnDataFillOperationCompleted
        End If
        Me.InvokeAsync("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password}, Me.DataFillOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' When the call failed, invokeArgs.Error holds the exception that the blocking DataFill would
    ''' have thrown; otherwise it is Nothing and the results are present.
    ''' </summary>
    Private Sub OnDataFillOperationCompleted(ByVal arg As Object)
        If (Not (Me.DataFillCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DataFillCompleted(Me, New DataFillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same as DataFill, plus an Integer limit sent right after criteria and before channel_id. The
    ''' value is passed through as given, so zero or negative values reach the service unchanged.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillLimit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DataFillLimit(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' limit sits at index 3, which places channel_id and the identity strings one slot later
        ' than in DataFill. The array must mirror the signature exactly.
        Dim results() As Object = Me.Invoke("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id, username, usernameweb, user_password})
        ' The DataSet is still at results(1): only ByRef parameters are returned after the return
        ' value, and dataset is the only one.
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.DataFillLimitAsync(dataset, procedure, criteria, limit, channel_id, username, usernameweb, user_password, Nothing)
    End Sub
    
    ''' <summary>
    ''' Uses its own cached callback and event, so DataFill and DataFillLimit completions never
    ''' reach each other's handlers.
    ''' </summary>
    Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.DataFillLimitOperationCompleted Is Nothing) Then
            Me.DataFillLimitOperationCompleted = AddressOf Me.OnDataFillLimitOperationCompleted
        End If
        Me.InvokeAsync("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id, username, usernameweb, user_password}, Me.DataFillLimitOperationCompleted, userState)
    End Sub
    
    Private Sub OnDataFillLimitOperationCompleted(ByVal arg As Object)
        If (Not (Me.DataFillLimitCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DataFillLimitCompleted(Me, New DataFillLimitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Adds two Integers after criteria, currpage and then page. Both are passed through untouched,
    ''' so any range check on them happens on the service.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillPage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DataFillPage(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' Nine arguments in signature order: dataset, procedure, criteria, currpage, page,
        ' channel_id, then the identity strings.
        Dim results() As Object = Me.Invoke("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password})
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Swapping currpage and page here would still compile and be sent, because both are Integer,
    ''' so the order must stay identical to DataFillPage.
    ''' </summary>
    Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.DataFillPageAsync(dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password, Nothing)
    End Sub
    
    Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.DataFillPageOperationCompleted Is Nothing) Then
            Me.DataFillPageOperationCompleted = AddressOf Me.OnDataFillPageOperationCompleted
        End If
        Me.InvokeAsync("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password}, Me.DataFillPageOperationCompleted, userState)
    End Sub
    
    Private Sub OnDataFillPageOperationCompleted(ByVal arg As Object)
        If (Not (Me.DataFillPageCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DataFillPageCompleted(Me, New DataFillPageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Differs from DataFill in shape: user comes between procedure and criteria, and there is no
    ''' channel_id. An argument list built for DataFill therefore cannot be reused here as it
    ''' stands.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillUserParam", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DataFillUserParam(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' Seven arguments, the same count as DataFill, but user sits in the slot DataFill uses for
        ' criteria. A mix-up still compiles because every one of them is a String.
        Dim results() As Object = Me.Invoke("DataFillUserParam", New Object() {dataset, procedure, user, criteria, username, usernameweb, user_password})
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub DataFillUserParamAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.DataFillUserParamAsync(dataset, procedure, user, criteria, username, usernameweb, user_password, Nothing)
    End Sub
    
    Public Overloads Sub DataFillUserParamAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.DataFillUserParamOperationCompleted Is Nothing) Then
            Me.DataFillUserParamOperationCompleted = AddressOf Me.OnDataFillUserParamOperationCompleted
        End If
        Me.InvokeAsync("DataFillUserParam", New Object() {dataset, procedure, user, criteria, username, usernameweb, user_password}, Me.DataFillUserParamOperationCompleted, userState)
    End Sub
    
    Private Sub OnDataFillUserParamOperationCompleted(ByVal arg As Object)
        If (Not (Me.DataFillUserParamCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DataFillUserParamCompleted(Me, New DataFillUserParamCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The only operation that returns raw bytes and sends neither a DataSet nor identity strings,
    ''' just a date range. The XmlElement attribute on the return type declares the value as
    ''' base64Binary, so the bytes travel base64-encoded and come back as a Byte array.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Retrieve_log_login", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function Retrieve_log_login(ByVal startdate As Date, ByVal enddate As Date) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
        ' startdate and enddate are Date values serialized as xs:dateTime, so any time part they
        ' carry is sent as well.
        Dim results() As Object = Me.Invoke("Retrieve_log_login", New Object() {startdate, enddate})
        ' With no ByRef parameters the reply array holds only the return value, so index 0 is the
        ' whole result. If the reply carries no value the cast yields Nothing, which callers must
        ' handle before reading a length.
        Return CType(results(0),Byte())
    End Function
    
    Public Overloads Sub Retrieve_log_loginAsync(ByVal startdate As Date, ByVal enddate As Date)
        Me.Retrieve_log_loginAsync(startdate, enddate, Nothing)
    End Sub
    
    ''' <summary>
    ''' The Completed event for this operation gets a Results array with a single element, the byte
    ''' array, instead of the two elements the DataSet operations produce.
    ''' </summary>
    Public Overloads Sub Retrieve_log_loginAsync(ByVal startdate As Date, ByVal enddate As Date, ByVal userState As Object)
        If (Me.Retrieve_log_loginOperationCompleted Is Nothing) Then
            Me.Retrieve_log_loginOperationCompleted = AddressOf Me.OnRetrieve_log_loginOperationCompleted
        End If
        Me.InvokeAsync("Retrieve_log_login", New Object() {startdate, enddate}, Me.Retrieve_log_loginOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' This handler has the same shape as the others, but the event args it builds wrap a byte
    ''' result rather than a Boolean and a DataSet.
    ''' </summary>
    Private Sub OnRetrieve_log_loginOperationCompleted(ByVal arg As Object)
        If (Not (Me.Retrieve_log_loginCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent Retrieve_log_loginCompleted(Me, New Retrieve_log_loginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' company_id and installment are both strings, sent in that order after the DataSet. No period
    ''' values are passed, unlike most report calls.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportLoan", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RetrieveReportLoan(ByRef dataset As System.Data.DataSet, ByVal company_id As String, ByVal installment As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' Six arguments. The DataSet is echoed at results(1) and the Boolean is at results(0), as
        ' in every DataSet operation in this class.
        Dim results() As Object = Me.Invoke("RetrieveReportLoan", New Object() {dataset, company_id, installment, username, usernameweb, user_password})
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub RetrieveReportLoanAsync(ByVal dataset As System.Data.DataSet, ByVal company_id As String, ByVal installment As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.RetrieveReportLoanAsync(dataset, company_id, installment, username, usernameweb, user_password, Nothing)
    End Sub
    
    Public Overloads Sub RetrieveReportLoanAsync(ByVal dataset As System.Data.DataSet, ByVal company_id As String, ByVal installment As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.RetrieveReportLoanOperationCompleted Is Nothing) Then
            Me.RetrieveReportLoanOperationCompleted = AddressOf Me.OnRetrieveReportLoanOperationCompleted
        End If
        Me.InvokeAsync("RetrieveReportLoan", New Object() {dataset, company_id, installment, username, usernameweb, user_password}, Me.RetrieveReportLoanOperationCompleted, userState)
    End Sub
    
    Private Sub OnRetrieveReportLoanOperationCompleted(ByVal arg As Object)
        If (Not (Me.RetrieveReportLoanCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RetrieveReportLoanCompleted(Me, New RetrieveReportLoanCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' department_id is sent first, then tahun and bulan as Integers. This is the same shape as
    ''' RetrieveReportRekapGaji, RetrieveReportRekapJms and RetrieveReportMppAll, so only the
    ''' operation name chooses which report comes back.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportRekapBPJS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RetrieveReportRekapBPJS(ByRef dataset As System.Data.DataSet, ByVal department_id As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' The array order department_id, tahun, bulan must match the signature, because tahun and
        ' bulan are both Integer and a swap would not be caught.
        Dim results() As Object = Me.Invoke("RetrieveReportRekapBPJS", New Object() {dataset, department_id, tahun, bulan, username, usernameweb, user_password})
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub RetrieveReportRekapBPJSAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.RetrieveReportRekapBPJSAsync(dataset, department_id, tahun, bulan, username, usernameweb, user_password, Nothing)
    End Sub
    
    Public Overloads Sub RetrieveReportRekapBPJSAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.RetrieveReportRekapBPJSOperationCompleted Is Nothing) Then
            Me.RetrieveReportRekapBPJSOperationCompleted = AddressOf Me.OnRetrieveReportRekapBPJSOperationCompleted
        End If
        Me.InvokeAsync("RetrieveReportRekapBPJS", New Object() {dataset, department_id, tahun, bulan, username, usernameweb, user_password}, Me.RetrieveReportRekapBPJSOperationCompleted, userState)
    End Sub
    
    Private Sub OnRetrieveReportRekapBPJSOperationCompleted(ByVal arg As Object)
        If (Not (Me.RetrieveReportRekapBPJSCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RetrieveReportRekapBPJSCompleted(Me, New RetrieveReportRekapBPJSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Unlike the other report calls, bulan is a Date here while tahun stays an Integer. The Date
    ''' is serialized as a full date-time, so callers must build a Date for it rather than pass a
    ''' month number.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReport", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RetrieveReport(ByRef dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' Six arguments: tahun at index 1 and the Date bulan at index 2, then the identity
        ' strings.
        Dim results() As Object = Me.Invoke("RetrieveReport", New Object() {dataset, tahun, bulan, username, usernameweb, user_password})
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' The async overloads keep bulan As Date as well, so callers need the same conversion before
    ''' starting an asynchronous call.
    ''' </summary>
    Public Overloads Sub RetrieveReportAsync(ByVal dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.RetrieveReportAsync(dataset, tahun, bulan, username, usernameweb, user_password, Nothing)
    End Sub
    
    Public Overloads Sub RetrieveReportAsync(ByVal dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.RetrieveReportOperationCompleted Is Nothing) Then
            Me.RetrieveReportOperationCompleted = AddressOf Me.OnRetrieveReportOperationCompleted
        End If
        Me.InvokeAsync("RetrieveReport", New Object() {dataset, tahun, bulan, username, usernameweb, user_password}, Me.RetrieveReportOperationCompleted, userState)
    End Sub
    
    Private Sub OnRetrieveReportOperationCompleted(ByVal arg As Object)
        If (Not (Me.RetrieveReportCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RetrieveReportCompleted(Me, New RetrieveReportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The criteria (a condition on the employee's division, department, unit or NIK) comes
    ''' before tahun and bulan, as the pay-slip screens pass it.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportSlipGaji", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RetrieveReportSlipGaji(ByRef dataset As System.Data.DataSet, ByVal criteria As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' Seven values in signature order. tahun and bulan are Integers here, unlike
        ' RetrieveReport, and the DataSet comes back at index 1.
        Dim results() As Object = Me.Invoke("RetrieveReportSlipGaji", New Object() {dataset, criteria, tahun, bulan, username, usernameweb, user_password})
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub RetrieveReportSlipGajiAsync(ByVal dataset As System.Data.DataSet, ByVal criteria As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.RetrieveReportSlipGajiAsync(dataset, criteria, tahun, bulan, username, usernameweb, user_password, Nothing)
    End Sub
    
    ''' <summary>
    ''' Uses the same argument order as the blocking call, so the Results array in the Completed
    ''' event has the same layout as the one Invoke returns.
    ''' </summary>
    Public Overloads Sub RetrieveReportSlipGajiAsync(ByVal dataset As System.Data.DataSet, ByVal criteria As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.RetrieveReportSlipGajiOperationCompleted Is Nothing) Then
            Me.RetrieveReportSlipGajiOperationCompleted = AddressOf Me.OnRetrieveReportSlipGajiOperationCompleted
        End If
        Me.InvokeAsync("RetrieveReportSlipGaji", New Object() {dataset, criteria, tahun, bulan, username, usernameweb, user_password}, Me.RetrieveReportSlipGajiOperationCompleted, userState)
    End Sub
    
    Private Sub OnRetrieveReportSlipGajiOperationCompleted(ByVal arg As Object)
        If (Not (Me.RetrieveReportSlipGajiCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RetrieveReportSlipGajiCompleted(Me, New RetrieveReportSlipGajiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same signature shape as RetrieveReportRekapBPJS; a caller switching between the two changes
    ''' only the method name.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportRekapGaji", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RetrieveReportRekapGaji(ByRef dataset As System.Data.DataSet, ByVal department_id As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' Seven arguments. department_id at index 1 is the only filter besides the period values.
        Dim results() As Object = Me.Invoke("RetrieveReportRekapGaji", New Object() {dataset, department_id, tahun, bulan, username, usernameweb, user_password})
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub RetrieveReportRekapGajiAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.RetrieveReportRekapGajiAsync(dataset, department_id, tahun, bulan, username, usernameweb, user_password, Nothing)
    End Sub
    
    Public Overloads Sub RetrieveReportRekapGajiAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.RetrieveReportRekapGajiOperationCompleted Is Nothing) Then
            Me.RetrieveReportRekapGajiOperationCompleted = AddressOf Me.OnRetrieveReportRekapGajiOperationCompleted
        End If
        Me.InvokeAsync("RetrieveReportRekapGaji", New Object() {dataset, department_id, tahun, bulan, username, usernameweb, user_password}, Me.RetrieveReportRekapGajiOperationCompleted, userState)
    End Sub
    
    Private Sub OnRetrieveReportRekapGajiOperationCompleted(ByVal arg As Object)
        If (Not (Me.RetrieveReportRekapGajiCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RetrieveReportRekapGajiCompleted(Me, New RetrieveReportRekapGajiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes only tahun, bulan and the identity strings, with no id filter.
    ''' RetrieveReportRekapOutlet and RetrieveReportRekapDept have exactly this signature, so which
    ''' data comes back depends only on the operation name in the attribute.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportRekapOffice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RetrieveReportRekapOffice(ByRef dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' Six arguments, with tahun before bulan. Most report calls use this order, but
        ' RetrieveReportLemburAll sends bulan first, and RetrieveReportJamsostek and
        ' RetrieveReportRekapComplete use other parameter names.
        Dim results() As Object = Me.Invoke("RetrieveReportRekapOffice", New Object() {dataset, tahun, bulan, username, usernameweb, user_password})
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub RetrieveReportRekapOfficeAsync(ByVal dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.RetrieveReportRekapOfficeAsync(dataset, tahun, bulan, username, usernameweb, user_password, Nothing)
    End Sub
    
    ''' <summary>
    ''' The callback is cached per operation, so overlapping RekapOffice and RekapOutlet calls each
    ''' complete through their own event even though their arguments look alike.
    ''' </summary>
    Public Overloads Sub RetrieveReportRekapOfficeAsync(ByVal dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.RetrieveReportRekapOfficeOperationCompleted Is Nothing) Then
            Me.RetrieveReportRekapOfficeOperationCompleted = AddressOf Me.OnRetrieveReportRekapOfficeOperationCompleted
        End If
        Me.InvokeAsync("RetrieveReportRekapOffice", New Object() {dataset, tahun, bulan, username, usernameweb, user_password}, Me.RetrieveReportRekapOfficeOperationCompleted, userState)
    End Sub
    
    Private Sub OnRetrieveReportRekapOfficeOperationCompleted(ByVal arg As Object)
        If (Not (Me.RetrieveReportRekapOfficeCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RetrieveReportRekapOfficeCompleted(Me, New RetrieveReportRekapOfficeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Identical in shape to RetrieveReportRekapOffice. On the wire, the SOAPAction header and the
    ''' wrapper element name are the only differences.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportRekapOutlet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RetrieveReportRekapOutlet(ByRef dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Dim results() As Object = Me.Invoke("RetrieveReportRekapOutlet", New Object() {dataset, tahun, bulan, username, usernameweb, user_password})
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub RetrieveReportRekapOutletAsync(ByVal dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.RetrieveReportRekapOutletAsync(dataset, tahun, bulan, username, usernameweb, user_password, Nothing)
    End Sub
    
    Public Overloads Sub RetrieveReportRekapOutletAsync(ByVal dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.RetrieveReportRekapOutletOperationCompleted Is Nothing) Then
            Me.RetrieveReportRekapOutletOperationCompleted = AddressOf Me.OnRetrieveReportRekapOutletOperationCompleted
        End If
        Me.InvokeAsync("RetrieveReportRekapOutlet", New Object() {dataset, tahun, bulan, username, usernameweb, user_password}, Me.RetrieveReportRekapOutletOperationCompleted, userState)
    End Sub
    
    Private Sub OnRetrieveReportRekapOutletOperationCompleted(ByVal arg As Object)
        If (Not (Me.RetrieveReportRekapOutletCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RetrieveReportRekapOutletCompleted(Me, New RetrieveReportRekapOutletCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' No department or other id is sent here, only tahun, bulan and the identity strings.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportRekapDept", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RetrieveReportRekapDept(ByRef dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Dim results() As Object = Me.Invoke("RetrieveReportRekapDept", New Object() {dataset, tahun, bulan, username, usernameweb, user_password})
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub RetrieveReportRekapDeptAsync(ByVal dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.RetrieveReportRekapDeptAsync(dataset, tahun, bulan, username, usernameweb, user_password, Nothing)
    End Sub
    
    Public Overloads Sub RetrieveReportRekapDeptAsync(ByVal dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.RetrieveReportRekapDeptOperationCompleted Is Nothing) Then
            Me.RetrieveReportRekapDeptOperationCompleted = AddressOf Me.OnRetrieveReportRekapDeptOperationCompleted
        End If
        Me.InvokeAsync("RetrieveReportRekapDept", New Object() {dataset, tahun, bulan, username, usernameweb, user_password}, Me.RetrieveReportRekapDeptOperationCompleted, userState)
    End Sub
    
    Private Sub OnRetrieveReportRekapDeptOperationCompleted(ByVal arg As Object)
        If (Not (Me.RetrieveReportRekapDeptCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RetrieveReportRekapDeptCompleted(Me, New RetrieveReportRekapDeptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' division_id comes first, as in RetrieveReportRekaprek, whose signature is the same.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportRekapDiv", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RetrieveReportRekapDiv(ByRef dataset As System.Data.DataSet, ByVal division_id As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' Seven arguments. The division_id string at index 1 precedes the two Integer period
        ' values.
        Dim results() As Object = Me.Invoke("RetrieveReportRekapDiv", New Object() {dataset, division_id, tahun, bulan, username, usernameweb, user_password})
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub RetrieveReportRekapDivAsync(ByVal dataset As System.Data.DataSet, ByVal division_id As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.RetrieveReportRekapDivAsync(dataset, division_id, tahun, bulan, username, usernameweb, user_password, Nothing)
    End Sub
    
    Public Overloads Sub RetrieveReportRekapDivAsync(ByVal dataset As System.Data.DataSet, ByVal division_id As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.RetrieveReportRekapDivOperationCompleted Is Nothing) Then
            Me.RetrieveReportRekapDivOperationCompleted = AddressOf Me.OnRetrieveReportRekapDivOperationCompleted
        End If
        Me.InvokeAsync("RetrieveReportRekapDiv", New Object() {dataset, division_id, tahun, bulan, username, usernameweb, user_password}, Me.RetrieveReportRekapDivOperationCompleted, userState)
    End Sub
    
    Private Sub OnRetrieveReportRekapDivOperationCompleted(ByVal arg As Object)
        If (Not (Me.RetrieveReportRekapDivCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RetrieveReportRekapDivCompleted(Me, New RetrieveReportRekapDivCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same arguments as RetrieveReportRekapDiv. The operation names must stay distinct, because
    ''' Invoke picks the SOAP action from the method named by its first argument.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportRekaprek", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RetrieveReportRekaprek(ByRef dataset As System.Data.DataSet, ByVal division_id As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Dim results() As Object = Me.Invoke("RetrieveReportRekaprek", New Object() {dataset, division_id, tahun, bulan, username, usernameweb, user_password})
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub RetrieveReportRekaprekAsync(ByVal dataset As System.Data.DataSet, ByVal division_id As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.RetrieveReportRekaprekAsync(dataset, division_id, tahun, bulan, username, usernameweb, user_password, Nothing)
    End Sub
    
    Public Overloads Sub RetrieveReportRekaprekAsync(ByVal dataset As System.Data.DataSet, ByVal division_id As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.RetrieveReportRekaprekOperationCompleted Is Nothing) Then
            Me.RetrieveReportRekaprekOperationCompleted = AddressOf Me.OnRetrieveReportRekaprekOperationCompleted
        End If
        Me.InvokeAsync("RetrieveReportRekaprek", New Object() {dataset, division_id, tahun, bulan, username, usernameweb, user_password}, Me.RetrieveReportRekaprekOperationCompleted, userState)
    End Sub
    
    Private Sub OnRetrieveReportRekaprekOperationCompleted(ByVal arg As Object)
        If (Not (Me.RetrieveReportRekaprekCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RetrieveReportRekaprekCompleted(Me, New RetrieveReportRekaprekCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Shares the department_id, tahun, bulan shape of RetrieveReportRekapBPJS, again with Integer
    ''' period values.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportRekapJms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RetrieveReportRekapJms(ByRef dataset As System.Data.DataSet, ByVal department_id As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Dim results() As Object = Me.Invoke("RetrieveReportRekapJms", New Object() {dataset, department_id, tahun, bulan, username, usernameweb, user_password})
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub RetrieveReportRekapJmsAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.RetrieveReportRekapJmsAsync(dataset, department_id, tahun, bulan, username, usernameweb, user_password, Nothing)
    End Sub
    
    Public Overloads Sub RetrieveReportRekapJmsAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.RetrieveReportRekapJmsOperationCompleted Is Nothing) Then
            Me.RetrieveReportRekapJmsOperationCompleted = AddressOf Me.OnRetrieveReportRekapJmsOperationCompleted
        End If
        Me.InvokeAsync("RetrieveReportRekapJms", New Object() {dataset, department_id, tahun, bulan, username, usernameweb, user_password}, Me.RetrieveReportRekapJmsOperationCompleted, userState)
    End Sub
    
    Private Sub OnRetrieveReportRekapJmsOperationCompleted(ByVal arg As Object)
        If (Not (Me.RetrieveReportRekapJmsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RetrieveReportRekapJmsCompleted(Me, New RetrieveReportRekapJmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The only report call selected by a date range. date_from and date_to are Dates sent before
    ''' the employee_waning string, and nothing here checks that date_from is not after date_to.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportRekapPasal", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RetrieveReportRekapPasal(ByRef dataset As System.Data.DataSet, ByVal date_from As Date, ByVal date_to As Date, ByVal employee_waning As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' Seven arguments. Both Dates serialize as xs:dateTime with their time part, so a time
        ' component on either bound is sent too.
        Dim results() As Object = Me.Invoke("RetrieveReportRekapPasal", New Object() {dataset, date_from, date_to, employee_waning, username, usernameweb, user_password})
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub RetrieveReportRekapPasalAsync(ByVal dataset As System.Data.DataSet, ByVal date_from As Date, ByVal date_to As Date, ByVal employee_waning As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.RetrieveReportRekapPasalAsync(dataset, date_from, date_to, employee_waning, username, usernameweb, user_password, Nothing)
    End Sub
    
    Public Overloads Sub RetrieveReportRekapPasalAsync(ByVal dataset As System.Data.DataSet, ByVal date_from As Date, ByVal date_to As Date, ByVal employee_waning As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.RetrieveReportRekapPasalOperationCompleted Is Nothing) Then
            Me.RetrieveReportRekapPasalOperationCompleted = AddressOf Me.OnRetrieveReportRekapPasalOperationCompleted
        End If
        Me.InvokeAsync("RetrieveReportRekapPasal", New Object() {dataset, date_from, date_to, employee_waning, username, usernameweb, user_password}, Me.RetrieveReportRekapPasalOperationCompleted, userState)
    End Sub
    
    Private Sub OnRetrieveReportRekapPasalOperationCompleted(ByVal arg As Object)
        If (Not (Me.RetrieveReportRekapPasalCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RetrieveReportRekapPasalCompleted(Me, New RetrieveReportRekapPasalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes two string filters, department_id and then unit_id, ahead of tahun and bulan, making
    ''' eight arguments in all.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportRekapAll", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RetrieveReportRekapAll(ByRef dataset As System.Data.DataSet, ByVal department_id As String, ByVal unit_id As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' unit_id is at index 2 and tahun at index 3. The DataSet is still the only ByRef value,
        ' so it returns at results(1).
        Dim results() As Object = Me.Invoke("RetrieveReportRekapAll", New Object() {dataset, department_id, unit_id, tahun, bulan, username, usernameweb, user_password})
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub RetrieveReportRekapAllAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal unit_id As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.RetrieveReportRekapAllAsync(dataset, department_id, unit_id, tahun, bulan, username, usernameweb, user_password, Nothing)
    End Sub
    
    Public Overloads Sub RetrieveReportRekapAllAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal unit_id As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.RetrieveReportRekapAllOperationCompleted Is Nothing) Then
            Me.RetrieveReportRekapAllOperationCompleted = AddressOf Me.OnRetrieveReportRekapAllOperationCompleted
        End If
        Me.InvokeAsync("RetrieveReportRekapAll", New Object() {dataset, department_id, unit_id, tahun, bulan, username, usernameweb, user_password}, Me.RetrieveReportRekapAllOperationCompleted, userState)
    End Sub
    
    Private Sub OnRetrieveReportRekapAllOperationCompleted(ByVal arg As Object)
        If (Not (Me.RetrieveReportRekapAllCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RetrieveReportRekapAllCompleted(Me, New RetrieveReportRekapAllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Here bulan and tahun are strings, and bulan is sent before tahun, the reverse of the other
    ''' report calls. Because both are strings, a swap compiles and is sent without any warning.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportLemburAll", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RetrieveReportLemburAll(ByRef dataset As System.Data.DataSet, ByVal department_id As String, ByVal bulan As String, ByVal tahun As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' The strings are sent exactly as given, so any formatting of bulan or tahun, such as a
        ' leading zero, reaches the service unchanged.
        Dim results() As Object = Me.Invoke("RetrieveReportLemburAll", New Object() {dataset, department_id, bulan, tahun, username, usernameweb, user_password})
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' The async overloads keep the bulan-then-tahun string order, so the same care applies when
    ''' starting the call asynchronously.
    ''' </summary>
    Public Overloads Sub RetrieveReportLemburAllAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal bulan As String, ByVal tahun As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.RetrieveReportLemburAllAsync(dataset, department_id, bulan, tahun, username, usernameweb, user_password, Nothing)
    End Sub
    
    Public Overloads Sub RetrieveReportLemburAllAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal bulan As String, ByVal tahun As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.RetrieveReportLemburAllOperationCompleted Is Nothing) Then
            Me.RetrieveReportLemburAllOperationCompleted = AddressOf Me.OnRetrieveReportLemburAllOperationCompleted
        End If
        Me.InvokeAsync("RetrieveReportLemburAll", New Object() {dataset, department_id, bulan, tahun, username, usernameweb, user_password}, Me.RetrieveReportLemburAllOperationCompleted, userState)
    End Sub
    
    Private Sub OnRetrieveReportLemburAllOperationCompleted(ByVal arg As Object)
        If (Not (Me.RetrieveReportLemburAllCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RetrieveReportLemburAllCompleted(Me, New RetrieveReportLemburAllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' department_id, then tahun and bulan as Integers, the same shape as RetrieveReportRekapBPJS.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportMppAll", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RetrieveReportMppAll(ByRef dataset As System.Data.DataSet, ByVal department_id As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        Dim results() As Object = Me.Invoke("RetrieveReportMppAll", New Object() {dataset, department_id, tahun, bulan, username, usernameweb, user_password})
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub RetrieveReportMppAllAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.RetrieveReportMppAllAsync(dataset, department_id, tahun, bulan, username, usernameweb, user_password, Nothing)
    End Sub
    
    Public Overloads Sub RetrieveReportMppAllAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.RetrieveReportMppAllOperationCompleted Is Nothing) Then
            Me.RetrieveReportMppAllOperationCompleted = AddressOf Me.OnRetrieveReportMppAllOperationCompleted
        End If
        Me.InvokeAsync("RetrieveReportMppAll", New Object() {dataset, department_id, tahun, bulan, username, usernameweb, user_password}, Me.RetrieveReportMppAllOperationCompleted, userState)
    End Sub
    
    Private Sub OnRetrieveReportMppAllOperationCompleted(ByVal arg As Object)
        If (Not (Me.RetrieveReportMppAllCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RetrieveReportMppAllCompleted(Me, New RetrieveReportMppAllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The smallest report request: only department_id is sent besides the DataSet and the identity
    ''' strings, with no period, so five values go out.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveLaporanGajiKaryawan", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RetrieveLaporanGajiKaryawan(ByRef dataset As System.Data.DataSet, ByVal department_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' results(1) is still the DataSet. The reply indexes do not depend on how many input
        ' parameters a call has, only on the return value and the single ByRef parameter.
        Dim results() As Object = Me.Invoke("RetrieveLaporanGajiKaryawan", New Object() {dataset, department_id, username, usernameweb, user_password})
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub RetrieveLaporanGajiKaryawanAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.RetrieveLaporanGajiKaryawanAsync(dataset, department_id, username, usernameweb, user_password, Nothing)
    End Sub
    
    Public Overloads Sub RetrieveLaporanGajiKaryawanAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.RetrieveLaporanGajiKaryawanOperationCompleted Is Nothing) Then
            Me.RetrieveLaporanGajiKaryawanOperationCompleted = AddressOf Me.OnRetrieveLaporanGajiKaryawanOperationCompleted
        End If
        Me.InvokeAsync("RetrieveLaporanGajiKaryawan", New Object() {dataset, department_id, username, usernameweb, user_password}, Me.RetrieveLaporanGajiKaryawanOperationCompleted, userState)
    End Sub
    
    Private Sub OnRetrieveLaporanGajiKaryawanOperationCompleted(ByVal arg As Object)
        If (Not (Me.RetrieveLaporanGajiKaryawanCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RetrieveLaporanGajiKaryawanCompleted(Me, New RetrieveLaporanGajiKaryawanCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' start_month and end_month are Integers sent before year, and all three are passed as given.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportJamsostek", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RetrieveReportJamsostek(ByRef dataset As System.Data.DataSet, ByVal start_month As Integer, ByVal end_month As Integer, ByVal year As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' Seven arguments, sent without any check of the order between start_month and end_month.
        Dim results() As Object = Me.Invoke("RetrieveReportJamsostek", New Object() {dataset, start_month, end_month, year, username, usernameweb, user_password})
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub RetrieveReportJamsostekAsync(ByVal dataset As System.Data.DataSet, ByVal start_month As Integer, ByVal end_month As Integer, ByVal year As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.RetrieveReportJamsostekAsync(dataset, start_month, end_month, year, username, usernameweb, user_password, Nothing)
    End Sub
    
    Public Overloads Sub RetrieveReportJamsostekAsync(ByVal dataset As System.Data.DataSet, ByVal start_month As Integer, ByVal end_month As Integer, ByVal year As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.RetrieveReportJamsostekOperationCompleted Is Nothing) Then
            Me.RetrieveReportJamsostekOperationCompleted = AddressOf Me.OnRetrieveReportJamsostekOperationCompleted
        End If
        Me.InvokeAsync("RetrieveReportJamsostek", New Object() {dataset, start_month, end_month, year, username, usernameweb, user_password}, Me.RetrieveReportJamsostekOperationCompleted, userState)
    End Sub
    
    Private Sub OnRetrieveReportJamsostekOperationCompleted(ByVal arg As Object)
        If (Not (Me.RetrieveReportJamsostekCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RetrieveReportJamsostekCompleted(Me, New RetrieveReportJamsostekCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Period first, then criteria: month and year are Integers sent before the criteria string.
    ''' This is the reverse of RetrieveReportSlipGaji, which sends criteria before its period.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportRekapComplete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RetrieveReportRekapComplete(ByRef dataset As System.Data.DataSet, ByVal month As Integer, ByVal year As Integer, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' month is at index 1, year at 2 and criteria at 3. results(1) again holds the returned
        ' DataSet.
        Dim results() As Object = Me.Invoke("RetrieveReportRekapComplete", New Object() {dataset, month, year, criteria, username, usernameweb, user_password})
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub RetrieveReportRekapCompleteAsync(ByVal dataset As System.Data.DataSet, ByVal month As Integer, ByVal year As Integer, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.RetrieveReportRekapCompleteAsync(dataset, month, year, criteria, username, usernameweb, user_password, Nothing)
    End Sub
    
    ''' <summary>
    ''' The async form keeps the same order, so its Results array matches the blocking call's
    ''' layout.
    ''' </summary>
    Public Overloads Sub RetrieveReportRekapCompleteAsync(ByVal dataset As System.Data.DataSet, ByVal month As Integer, ByVal year As Integer, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.RetrieveReportRekapCompleteOperationCompleted Is Nothing) Then
            Me.RetrieveReportRekapCompleteOperationCompleted = AddressOf Me.OnRetrieveReportRekapCompleteOperationCompleted
        End If
        Me.InvokeAsync("RetrieveReportRekapComplete", New Object() {dataset, month, year, criteria, username, usernameweb, user_password}, Me.RetrieveReportRekapCompleteOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' This handler has the same shape as every other per-operation handler; only the event and the
    ''' event args type differ.
    ''' </summary>
    Private Sub OnRetrieveReportRekapCompleteOperationCompleted(ByVal arg As Object)
        If (Not (Me.RetrieveReportRekapCompleteCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RetrieveReportRekapCompleteCompleted(Me, New RetrieveReportRekapCompleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows the base CancelAsync and forwards to it. Cancelling uses the same userState the call
    ''' was started with, and the matching Completed event then reports Cancelled if a handler is
    ''' attached.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Decides whether an address points at localhost on a port of 1024 or above. It reads only the
    ''' string and never contacts the server.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' Nothing, or the String.Empty instance, counts as not local. The constructor's first Url
        ' assignment can meet this case when the base address is still unset.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' New Uri throws UriFormatException for a relative or malformed address, so a bad address
        ' fails here instead of returning False.
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        ' Any other host, or localhost on a port below 1024, ends here.
        Return false
    End Function
End Class
