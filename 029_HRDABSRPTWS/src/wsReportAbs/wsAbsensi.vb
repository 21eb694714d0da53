' Acts as a SOAP client for a remote web service, sending each operation over HTTP through the
' SoapHttpClientProtocol base class. Each operation has three parts. A blocking method passes its
' arguments to Invoke and unpacks the result array: index 0 is the return value, and index 1,
' where present, is the DataSet sent back for the ByRef argument. A pair of Async overloads hand
' the same arguments to InvokeAsync along with a completion callback, which is created on first
' use. A private handler turns the base class's completion arguments into a typed event. The Url
' and UseDefaultCredentials properties are shadowed so that they share one flag. That flag lets
' the default Windows credentials, which are switched on automatically for a local development
' address, be switched off again when the address moves elsewhere.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsReportAbs
    
    ''' <summary>
    ''' The binding name and namespace set the SOAP binding that every operation below is sent
    ''' under. DebuggerStepThrough makes the debugger step over this class's members instead of into
    ''' them. DesignerCategory "code" makes designers open the class as code rather than as a
    ''' component surface.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsAbsensiSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class wsAbsensi
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the completion callback for the asynchronous HelloWorld call. It is Nothing until
        ''' the first HelloWorldAsync call, which fills it, and later calls reuse the same delegate.
        ''' Each field declared below follows this same lazy pattern for its own operation.
        ''' </summary>
        Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillLimitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillPageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillUserParamOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Retrieve_log_loginOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveReportAbsensiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveAbsenceSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveReportAbsensiByPositionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveReportRekapAbsensiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveReportAbsensiByCriteriaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveReportAbsensiRekapOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while the constructor itself has switched default credentials on because the
        ''' configured URL was local. Any assignment through the shadowed UseDefaultCredentials
        ''' property, or a non-local URL at construction, sets it True, and from then on the Url
        ''' setter leaves credentials alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigning through the shadowed Url property, not MyBase.Url, runs the credential
            ' check in its setter. The setter compares against whatever base URL exists before
            ' this first assignment.
            Me.Url = Global.HRDABSRPTWS.My.MySettings.Default.HRDABSRPTWS_localhost_wsAbsensi
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must come after the previous line, because the shadowed UseDefaultCredentials
                ' setter it goes through sets the flag True. Resetting it to False marks the
                ' credentials as chosen by the constructor, so a later move to a non-local URL can
                ' undo them.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local starting URL the flag is True, so later Url changes never touch
                ' UseDefaultCredentials, even if they point at a local address.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that every assignment, including the one in the constructor,
        ''' first decides whether automatically enabled credentials should be dropped.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes to MyBase rather than the shadowed property, so the flag stays False.
                    ' If the URL later returns to a local address, the credentials are not
                    ' switched back on, because the first test only looks at the address being
                    ' left.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base URL is replaced only after the check, because the check has to read the
                ' old address through MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any caller assignment, True or False, is recorded as
        ''' explicit. After that, the Url setter no longer overrides the caller's choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised when a HelloWorldAsync call finishes, whether it succeeded, failed or was
        ''' cancelled. It fires only if at least one handler is attached at that moment. Every event
        ''' declared below plays the same role for its own operation.
        ''' </summary>
        Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
        
        Public Event DataFillCompleted As DataFillCompletedEventHandler
        
        Public Event DataFillLimitCompleted As DataFillLimitCompletedEventHandler
        
        Public Event DataFillPageCompleted As DataFillPageCompletedEventHandler
        
        Public Event DataFillUserParamCompleted As DataFillUserParamCompletedEventHandler
        
        Public Event Retrieve_log_loginCompleted As Retrieve_log_loginCompletedEventHandler
        
        Public Event RetrieveReportAbsensiCompleted As RetrieveReportAbsensiCompletedEventHandler
        
        Public Event RetrieveAbsenceSearchCompleted As RetrieveAbsenceSearchCompletedEventHandler
        
        Public Event RetrieveReportAbsensiByPositionCompleted As RetrieveReportAbsensiByPositionCompletedEventHandler
        
        Public Event RetrieveReportRekapAbsensiCompleted As RetrieveReportRekapAbsensiCompletedEventHandler
        
        Public Event RetrieveReportAbsensiByCriteriaCompleted As RetrieveReportAbsensiByCriteriaCompletedEventHandler
        
        Public Event RetrieveReportAbsensiRekapCompleted As RetrieveReportAbsensiRekapCompletedEventHandler
        
        ''' <summary>
        ''' The SOAP action and the wrapped literal style set how the request and response XML are
        ''' framed. The base class finds this attribute through the method name passed to Invoke, so
        ''' that string has to keep matching this method's name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HelloWorld", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            ' Sends an empty argument array because the operation takes no parameters. The call
            ' blocks until the response arrives or the base class throws on a SOAP fault or
            ' transport error.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload with no user state. A caller that has two calls pending at once
        ''' cannot tell them apart in the event, and cannot cancel one by state.
        ''' </summary>
        Public Overloads Sub HelloWorldAsync()
            Me.HelloWorldAsync(Nothing)
        End Sub
        
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            ' Creates the delegate only once per proxy instance. Every later HelloWorldAsync call
            ' reuses it, so all completions go through the same handler.
            If (Me.HelloWorldOperationCompleted Is Nothing) Then
                Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
            End If
            ' Returns at once. The base class runs the callback later through the synchronization
            ' context captured at the time of the call, which lets a UI handler touch controls
            ' directly.
            Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
        End Sub
        
        Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
            ' Reads the hidden backing field that Visual Basic creates for the event. When no
            ' handler is attached, the completion, including any error it carries, is dropped
            ' without notice.
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                ' The callback receives a plain Object, which for these calls is the base class's
                ' InvokeCompletedEventArgs. Casting it exposes the result array, error, cancel
                ' flag and user state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw result array into the typed event arguments, which read element 0
                ' as the string result. An error or cancellation travels in the same arguments
                ' instead of being thrown.
                RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The DataSet is passed ByRef because the service treats it as an in-and-out parameter. It
        ''' goes out inside the request and comes back as a second result, after the Boolean return
        ''' value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFill(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The array order must match this method's parameter order. The base class matches the
            ' values to the parameters by position, so reordering either side silently swaps
            ' arguments on the wire.
            Dim results() As Object = Me.Invoke("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password})
            ' Reassigns the caller's variable to the DataSet deserialized from the response. Code
            ' that kept a reference to the DataSet it passed in will not see the returned rows
            ' through that reference.
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean reported by the service is returned as it is. Nothing here checks it, so
            ' the caller must decide what False means.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Takes the DataSet ByVal. The filled DataSet reaches the caller only through the
        ''' completion event's result array, never through this argument.
        ''' </summary>
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.DataFillAsync(dataset, procedure, criteria, channel_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.DataFillOperationCompleted Is Nothing) Then
                Me.DataFillOperationCompleted = AddressOf Me.OnDataFillOperationCompleted
            End If
            ' Same positional argument order as the blocking DataFill, so both send an identical
            ' request.
            Me.InvokeAsync("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password}, Me.DataFillOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the returned DataSet and Boolean are discarded.
            If (Not (Me.DataFillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments receive the whole result array. Element 0 is the Boolean and
                ' element 1 is the returned DataSet, matching how the blocking method reads them.
                RaiseEvent DataFillCompleted(Me, New DataFillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as DataFill, with an Integer limit sent fourth, between criteria and
        ''' channel_id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillLimit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillLimit(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Sends the limit as given. No range check happens on this side, so zero or negative
            ' values reach the service unchanged.
            Dim results() As Object = Me.Invoke("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' ByVal DataSet. The service's result comes back only through DataFillLimitCompleted.
        ''' </summary>
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.DataFillLimitAsync(dataset, procedure, criteria, limit, channel_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.DataFillLimitOperationCompleted Is Nothing) Then
                Me.DataFillLimitOperationCompleted = AddressOf Me.OnDataFillLimitOperationCompleted
            End If
            ' Argument order mirrors the blocking DataFillLimit, with the limit fourth.
            Me.InvokeAsync("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id, username, usernameweb, user_password}, Me.DataFillLimitOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillLimitOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillLimitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results array layout is the same as DataFill: the Boolean at 0, the DataSet at
                ' 1.
                RaiseEvent DataFillLimitCompleted(Me, New DataFillLimitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends two Integers, currpage and page, in that order after criteria. Swapping them at a
        ''' call site compiles without complaint but sends the values under the wrong parameter
        ''' names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillPage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillPage(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Page numbers pass through as given. Any bounds or base (zero or one) are up to the
            ' service.
            Dim results() As Object = Me.Invoke("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' ByVal DataSet. The page of data arrives only through DataFillPageCompleted.
        ''' </summary>
        Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.DataFillPageAsync(dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.DataFillPageOperationCompleted Is Nothing) Then
                Me.DataFillPageOperationCompleted = AddressOf Me.OnDataFillPageOperationCompleted
            End If
            ' The order must match the blocking DataFillPage so both produce the same request.
            Me.InvokeAsync("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password}, Me.DataFillPageOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillPageOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillPageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results array layout: the Boolean at 0, the page's DataSet at 1.
                RaiseEvent DataFillPageCompleted(Me, New DataFillPageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the other DataFill forms, this sends no channel_id, and puts an extra user string
        ''' between procedure and criteria.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillUserParam", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillUserParam(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Position matters here because user and criteria are both strings. Swapping them
            ' would still compile.
            Dim results() As Object = Me.Invoke("DataFillUserParam", New Object() {dataset, procedure, user, criteria, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' ByVal DataSet. Results come back only through DataFillUserParamCompleted.
        ''' </summary>
        Public Overloads Sub DataFillUserParamAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.DataFillUserParamAsync(dataset, procedure, user, criteria, username, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub DataFillUserParamAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.DataFillUserParamOperationCompleted Is Nothing) Then
                Me.DataFillUserParamOperationCompleted = AddressOf Me.OnDataFillUserParamOperationCompleted
            End If
            ' Keeps the procedure, user, criteria order of the blocking form.
            Me.InvokeAsync("DataFillUserParam", New Object() {dataset, procedure, user, criteria, username, usernameweb, user_password}, Me.DataFillUserParamOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillUserParamOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillUserParamCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results array layout: the Boolean at 0, the DataSet at 1.
                RaiseEvent DataFillUserParamCompleted(Me, New DataFillUserParamCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The return value is a byte array carried as a base64Binary element. The XmlElement
        ''' attribute on the return type tells the serializer to encode and decode it that way.
        ''' There is no DataSet and no Boolean, so element 0 is the entire result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Retrieve_log_login", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Retrieve_log_login(ByVal startdate As Date, ByVal enddate As Date) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' The two Date values are serialized as XML dateTime elements, in the order start then
            ' end.
            Dim results() As Object = Me.Invoke("Retrieve_log_login", New Object() {startdate, enddate})
            ' The array is returned as decoded from the response. An empty element gives an empty
            ' array, and element 0 is cast directly to Byte().
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub Retrieve_log_loginAsync(ByVal startdate As Date, ByVal enddate As Date)
            Me.Retrieve_log_loginAsync(startdate, enddate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion reaches Retrieve_log_loginCompleted, whose result array holds the byte array
        ''' at index 0.
        ''' </summary>
        Public Overloads Sub Retrieve_log_loginAsync(ByVal startdate As Date, ByVal enddate As Date, ByVal userState As Object)
            If (Me.Retrieve_log_loginOperationCompleted Is Nothing) Then
                Me.Retrieve_log_loginOperationCompleted = AddressOf Me.OnRetrieve_log_loginOperationCompleted
            End If
            Me.InvokeAsync("Retrieve_log_login", New Object() {startdate, enddate}, Me.Retrieve_log_loginOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieve_log_loginOperationCompleted(ByVal arg As Object)
            If (Not (Me.Retrieve_log_loginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the result array, error, cancel flag and user state for the typed event.
                RaiseEvent Retrieve_log_loginCompleted(Me, New Retrieve_log_loginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the date range as Date values, which the serializer encodes. Compare the
        ''' ByPosition variant, which takes strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportAbsensi", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReportAbsensi(ByRef dataset As System.Data.DataSet, ByVal date_from As Date, ByVal date_to As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The DataSet goes first, then the date range, then the three credential strings, in
            ' the same order as the signature.
            Dim results() As Object = Me.Invoke("RetrieveReportAbsensi", New Object() {dataset, date_from, date_to, username, usernameweb, user_password})
            ' Replaces the caller's DataSet with the one from the response, as the DataFill forms
            ' do.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub RetrieveReportAbsensiAsync(ByVal dataset As System.Data.DataSet, ByVal date_from As Date, ByVal date_to As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.RetrieveReportAbsensiAsync(dataset, date_from, date_to, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' ByVal DataSet. The report data arrives through RetrieveReportAbsensiCompleted at result
        ''' index 1.
        ''' </summary>
        Public Overloads Sub RetrieveReportAbsensiAsync(ByVal dataset As System.Data.DataSet, ByVal date_from As Date, ByVal date_to As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.RetrieveReportAbsensiOperationCompleted Is Nothing) Then
                Me.RetrieveReportAbsensiOperationCompleted = AddressOf Me.OnRetrieveReportAbsensiOperationCompleted
            End If
            Me.InvokeAsync("RetrieveReportAbsensi", New Object() {dataset, date_from, date_to, username, usernameweb, user_password}, Me.RetrieveReportAbsensiOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveReportAbsensiOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveReportAbsensiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Result index 0 is the Boolean and index 1 the DataSet.
                RaiseEvent RetrieveReportAbsensiCompleted(Me, New RetrieveReportAbsensiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same argument shape as RetrieveReportAbsensi, but sent under its own SOAP action and
        ''' operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveAbsenceSearch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveAbsenceSearch(ByRef dataset As System.Data.DataSet, ByVal date_from As Date, ByVal date_to As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Positional order: DataSet, from-date, to-date, then the three credential strings.
            Dim results() As Object = Me.Invoke("RetrieveAbsenceSearch", New Object() {dataset, date_from, date_to, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub RetrieveAbsenceSearchAsync(ByVal dataset As System.Data.DataSet, ByVal date_from As Date, ByVal date_to As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.RetrieveAbsenceSearchAsync(dataset, date_from, date_to, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' ByVal DataSet. Completion comes through RetrieveAbsenceSearchCompleted.
        ''' </summary>
        Public Overloads Sub RetrieveAbsenceSearchAsync(ByVal dataset As System.Data.DataSet, ByVal date_from As Date, ByVal date_to As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.RetrieveAbsenceSearchOperationCompleted Is Nothing) Then
                Me.RetrieveAbsenceSearchOperationCompleted = AddressOf Me.OnRetrieveAbsenceSearchOperationCompleted
            End If
            Me.InvokeAsync("RetrieveAbsenceSearch", New Object() {dataset, date_from, date_to, username, usernameweb, user_password}, Me.RetrieveAbsenceSearchOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveAbsenceSearchOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveAbsenceSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Result index 0 is the Boolean and index 1 the DataSet.
                RaiseEvent RetrieveAbsenceSearchCompleted(Me, New RetrieveAbsenceSearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The date bounds are typed String, not Date. They go out as the exact text the caller
        ''' supplies, so any formatting or parsing is left to the caller and the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportAbsensiByPosition", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReportAbsensiByPosition(ByRef dataset As System.Data.DataSet, ByVal date_from As String, ByVal date_to As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The date strings pass through unvalidated. An empty or badly formatted string is
            ' sent as it is.
            Dim results() As Object = Me.Invoke("RetrieveReportAbsensiByPosition", New Object() {dataset, date_from, date_to, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub RetrieveReportAbsensiByPositionAsync(ByVal dataset As System.Data.DataSet, ByVal date_from As String, ByVal date_to As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.RetrieveReportAbsensiByPositionAsync(dataset, date_from, date_to, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' ByVal DataSet. Completion comes through RetrieveReportAbsensiByPositionCompleted.
        ''' </summary>
        Public Overloads Sub RetrieveReportAbsensiByPositionAsync(ByVal dataset As System.Data.DataSet, ByVal date_from As String, ByVal date_to As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.RetrieveReportAbsensiByPositionOperationCompleted Is Nothing) Then
                Me.RetrieveReportAbsensiByPositionOperationCompleted = AddressOf Me.OnRetrieveReportAbsensiByPositionOperationCompleted
            End If
            Me.InvokeAsync("RetrieveReportAbsensiByPosition", New Object() {dataset, date_from, date_to, username, usernameweb, user_password}, Me.RetrieveReportAbsensiByPositionOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveReportAbsensiByPositionOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveReportAbsensiByPositionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Result index 0 is the Boolean and index 1 the DataSet.
                RaiseEvent RetrieveReportAbsensiByPositionCompleted(Me, New RetrieveReportAbsensiByPositionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes Date bounds like RetrieveReportAbsensi, under a separate operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportRekapAbsensi", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReportRekapAbsensi(ByRef dataset As System.Data.DataSet, ByVal date_from As Date, ByVal date_to As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Positional order: DataSet, from-date, to-date, then the credential strings.
            Dim results() As Object = Me.Invoke("RetrieveReportRekapAbsensi", New Object() {dataset, date_from, date_to, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub RetrieveReportRekapAbsensiAsync(ByVal dataset As System.Data.DataSet, ByVal date_from As Date, ByVal date_to As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.RetrieveReportRekapAbsensiAsync(dataset, date_from, date_to, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' ByVal DataSet. Completion comes through RetrieveReportRekapAbsensiCompleted.
        ''' </summary>
        Public Overloads Sub RetrieveReportRekapAbsensiAsync(ByVal dataset As System.Data.DataSet, ByVal date_from As Date, ByVal date_to As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.RetrieveReportRekapAbsensiOperationCompleted Is Nothing) Then
                Me.RetrieveReportRekapAbsensiOperationCompleted = AddressOf Me.OnRetrieveReportRekapAbsensiOperationCompleted
            End If
            Me.InvokeAsync("RetrieveReportRekapAbsensi", New Object() {dataset, date_from, date_to, username, usernameweb, user_password}, Me.RetrieveReportRekapAbsensiOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveReportRekapAbsensiOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveReportRekapAbsensiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Result index 0 is the Boolean and index 1 the DataSet.
                RaiseEvent RetrieveReportRekapAbsensiCompleted(Me, New RetrieveReportRekapAbsensiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds a criteria string after the two dates, before the credential strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportAbsensiByCriteria", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReportAbsensiByCriteria(ByRef dataset As System.Data.DataSet, ByVal date_from As Date, ByVal date_to As Date, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Criteria sits fourth, between to-date and username, and the service reads it by that
            ' position.
            Dim results() As Object = Me.Invoke("RetrieveReportAbsensiByCriteria", New Object() {dataset, date_from, date_to, criteria, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub RetrieveReportAbsensiByCriteriaAsync(ByVal dataset As System.Data.DataSet, ByVal date_from As Date, ByVal date_to As Date, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.RetrieveReportAbsensiByCriteriaAsync(dataset, date_from, date_to, criteria, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' ByVal DataSet. Completion comes through RetrieveReportAbsensiByCriteriaCompleted.
        ''' </summary>
        Public Overloads Sub RetrieveReportAbsensiByCriteriaAsync(ByVal dataset As System.Data.DataSet, ByVal date_from As Date, ByVal date_to As Date, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.RetrieveReportAbsensiByCriteriaOperationCompleted Is Nothing) Then
                Me.RetrieveReportAbsensiByCriteriaOperationCompleted = AddressOf Me.OnRetrieveReportAbsensiByCriteriaOperationCompleted
            End If
            Me.InvokeAsync("RetrieveReportAbsensiByCriteria", New Object() {dataset, date_from, date_to, criteria, username, usernameweb, user_password}, Me.RetrieveReportAbsensiByCriteriaOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveReportAbsensiByCriteriaOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveReportAbsensiByCriteriaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Result index 0 is the Boolean and index 1 the DataSet.
                RaiseEvent RetrieveReportAbsensiByCriteriaCompleted(Me, New RetrieveReportAbsensiByCriteriaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameter list as RetrieveReportAbsensiByCriteria, but sent as a different
        ''' operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportAbsensiRekap", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReportAbsensiRekap(ByRef dataset As System.Data.DataSet, ByVal date_from As Date, ByVal date_to As Date, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Positional order: DataSet, from-date, to-date, criteria, then the credential
            ' strings.
            Dim results() As Object = Me.Invoke("RetrieveReportAbsensiRekap", New Object() {dataset, date_from, date_to, criteria, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub RetrieveReportAbsensiRekapAsync(ByVal dataset As System.Data.DataSet, ByVal date_from As Date, ByVal date_to As Date, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.RetrieveReportAbsensiRekapAsync(dataset, date_from, date_to, criteria, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' ByVal DataSet. Completion comes through RetrieveReportAbsensiRekapCompleted.
        ''' </summary>
        Public Overloads Sub RetrieveReportAbsensiRekapAsync(ByVal dataset As System.Data.DataSet, ByVal date_from As Date, ByVal date_to As Date, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.RetrieveReportAbsensiRekapOperationCompleted Is Nothing) Then
                Me.RetrieveReportAbsensiRekapOperationCompleted = AddressOf Me.OnRetrieveReportAbsensiRekapOperationCompleted
            End If
            Me.InvokeAsync("RetrieveReportAbsensiRekap", New Object() {dataset, date_from, date_to, criteria, username, usernameweb, user_password}, Me.RetrieveReportAbsensiRekapOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveReportAbsensiRekapOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveReportAbsensiRekapCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Result index 0 is the Boolean and index 1 the DataSet.
                RaiseEvent RetrieveReportAbsensiRekapCompleted(Me, New RetrieveReportAbsensiRekapCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which cancels the pending call started with this user state.
        ''' That call's completion event still fires, with Cancelled set to True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing URL returns False before any parsing, so an unset base URL never counts as
            ' local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws on a relative or malformed string. That exception comes
            ' out of the constructor or the Url setter, before the base URL is changed.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The port test uses the explicit or scheme-default port. A URL without a port falls
            ' back to the scheme's default, for example 80 for http, which is below 1024.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
