Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsReport
    
    ''' <summary>
    ''' Client for the SOAP reporting service. Each operation has a synchronous method that returns
    ''' the server's Boolean and replaces the ByRef DataSet. It also has two Async overloads, with
    ''' and without userState, whose results arrive through a matching Completed event. The report
    ''' operations send username, usernameweb and user_password as ordinary parameters on every
    ''' call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8825"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsPegawaiSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class wsPegawai
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One completion callback per operation, left Nothing until that operation's first
        ''' asynchronous call and kept for the life of the instance.
        ''' </summary>
        Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Each of these fields is written and read only in its own operation's Async overload that
        ''' takes userState. Each ends up pointing at the On...OperationCompleted method with the
        ''' same name stem. Because the delegate is stored, repeated Async calls of one operation
        ''' reuse one delegate instead of creating a new one per call.
        ''' </summary>
        Private DataFillOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillLimitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillPageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillUserParamOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Retrieve_log_loginOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveReportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveReportPegawaiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveReportPegawaiMasukOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveReportByDeptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveReportByPositionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveReportGenderByDeptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveReportPegawaiOutOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveReportTrainingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveReportEmployeeContractOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveReportEmployeeMutationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveReportPegawaiCompleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Counting HelloWorld, eighteen operations have a field here. Adding an operation to this
        ''' class needs a field of this kind together with its event, its synchronous method, its
        ''' two Async overloads and its completion method, all named on the same stem.
        ''' </summary>
        Private RetrieveReportPegawaideletedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while the credential setting still comes from the constructor's local-address
        ''' default. Once true, the Url setter never resets credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Construction sets only the address and the credential choice, and leaves every other
        ''' transport setting at the value SoapHttpClientProtocol gives a new instance. Me.Url below
        ''' goes through the shadowed setter, so that setter's credential check already runs once
        ''' here, while useDefaultCredentialsSetExplicitly still holds its Boolean default of False.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs first, so the base Url and UseDefaultCredentials exist
            ' with their starting values before this constructor reads or writes them through
            ' IsLocalFileSystemWebService and the shadowed properties.
            MyBase.New
            ' Every operation goes to this one address. It is read from application settings, so
            ' the endpoint can change in configuration without touching this class.
            Me.Url = My.MySettings.Default.HRDPEGAWAIRPTWS_wsReport_wsPegawai
            ' The address just stored is tested again here. For example, a setting whose host is
            ' localhost on port 8080 takes the first branch, and a setting that names another host
            ' takes the Else branch. A setting that is not an absolute URI throws
            ' UriFormatException from this test at the latest, before either branch runs.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowed property, whose setter marks the
                ' choice as explicit. The next line has to come after it to put the flag back to
                ' False. Swapping the two lines would leave the flag True and stop a later
                ' non-local Url from turning default credentials off.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A starting address that is not local is treated as if credentials had been set
                ' explicitly. Later Url changes then never alter UseDefaultCredentials for this
                ' instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Url is declared Shadows, so setting it through a SoapHttpClientProtocol reference goes
        ''' straight to the base property and skips the credential reset below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' The getter and the base class share one stored value, so an address written
                ' through a base-class reference is exactly what this getter returns.
                Return MyBase.Url
            End Get
            Set
                ' The reset needs all three conditions. Example: the current address has host
                ' localhost and port 8080, the flag is False, and the new address names another
                ' host, so UseDefaultCredentials drops to False. If the new address is also local,
                ' or a caller has ever assigned UseDefaultCredentials through this class, nothing
                ' changes. AndAlso stops at the first false term, so the new value is parsed only
                ' when the current address is local and the flag is False.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly so the explicit-choice flag stays
                    ' false. Going through the shadowed UseDefaultCredentials would record the
                    ' change as the caller's own choice and block later resets.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The address is stored after the credential decision because the test above must
                ' read the previous address from MyBase.Url. If it were stored first, the first
                ' and third terms would test the same value, and since one needs True and the
                ' other False, the reset could never fire.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is also Shadows. Setting UseDefaultCredentials through a base-class reference does
        ''' not record the choice, so a later Url change may still override it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' This reads the base value directly, so it reports credentials set by any path,
                ' including the Url setter's reset that bypasses this property.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Assigning the value already in place still counts as an explicit choice. For
                ' example, assigning True right after constructing with a local address changes
                ' nothing visible but sets the flag, and a later move to a non-local address then
                ' keeps default credentials on.
                MyBase.UseDefaultCredentials = value
                ' Any assignment, true or false, counts as explicit. From then on the Url setter
                ' leaves credentials alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' These events fire only for the Async methods. Synchronous calls return their result or
        ''' throw directly.
        ''' </summary>
        Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
        
        ''' <summary>
        ''' Each event uses a delegate type named after it and is raised in one place only, the
        ''' completion method of the same operation, with Me as sender. The handler list is read
        ''' when the completion runs, so a handler added after an Async call starts but before it
        ''' finishes still receives that call's result.
        ''' </summary>
        Public Event DataFillCompleted As DataFillCompletedEventHandler
        
        Public Event DataFillLimitCompleted As DataFillLimitCompletedEventHandler
        
        Public Event DataFillPageCompleted As DataFillPageCompletedEventHandler
        
        Public Event DataFillUserParamCompleted As DataFillUserParamCompletedEventHandler
        
        Public Event Retrieve_log_loginCompleted As Retrieve_log_loginCompletedEventHandler
        
        Public Event RetrieveReportCompleted As RetrieveReportCompletedEventHandler
        
        Public Event RetrieveReportPegawaiCompleted As RetrieveReportPegawaiCompletedEventHandler
        
        Public Event RetrieveReportPegawaiMasukCompleted As RetrieveReportPegawaiMasukCompletedEventHandler
        
        Public Event RetrieveReportByDeptCompleted As RetrieveReportByDeptCompletedEventHandler
        
        Public Event RetrieveReportByPositionCompleted As RetrieveReportByPositionCompletedEventHandler
        
        Public Event RetrieveReportGenderByDeptCompleted As RetrieveReportGenderByDeptCompletedEventHandler
        
        Public Event RetrieveReportPegawaiOutCompleted As RetrieveReportPegawaiOutCompletedEventHandler
        
        Public Event RetrieveReportTrainingCompleted As RetrieveReportTrainingCompletedEventHandler
        
        Public Event RetrieveReportEmployeeContractCompleted As RetrieveReportEmployeeContractCompletedEventHandler
        
        Public Event RetrieveReportEmployeeMutationCompleted As RetrieveReportEmployeeMutationCompletedEventHandler
        
        Public Event RetrieveReportPegawaiCompleteCompleted As RetrieveReportPegawaiCompleteCompletedEventHandler
        
        Public Event RetrieveReportPegawaideletedCompleted As RetrieveReportPegawaideletedCompletedEventHandler
        
        ''' <summary>
        ''' The first argument is the SOAPAction value sent with the request, and the two namespaces
        ''' qualify the request and response wrapper elements. All three have to match the service's
        ''' binding for the call to be recognised and its reply read. Every operation in this class
        ''' uses the same namespace for both.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HelloWorld", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            ' New Object(-1) {} is a zero-length array, since -1 is its upper bound. The operation
            ' takes no parameters.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            ' HelloWorld has no ByRef parameters, so its result array carries only the return
            ' value and index 0 is the only element read.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Both HelloWorldAsync overloads return before any reply exists. The string reaches the
        ''' caller only through HelloWorldCompleted, so code that needs it must wait for that event
        ''' instead of reading anything after this call.
        ''' </summary>
        Public Overloads Sub HelloWorldAsync()
            ' Calls started through this overload all carry Nothing as their state, so their
            ' completion events report the same UserState and a handler cannot tell them apart by
            ' it.
            Me.HelloWorldAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is handed back unchanged in the completion event. Giving each concurrent call
        ''' its own object lets a handler tell the results apart and lets CancelAsync pick one call.
        ''' </summary>
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            If (Me.HelloWorldOperationCompleted Is Nothing) Then
                Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
            End If
            ' InvokeAsync returns once the request has been started. The reply, a SOAP fault or a
            ' transport error comes back later through the stored delegate instead of being thrown
            ' here, so a Try around this call does not catch server failures.
            Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is typed Object because SendOrPostCallback takes a single Object. The completion
        ''' code of the base class fills it with the finished call's result package.
        ''' </summary>
        Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
            ' HelloWorldCompletedEvent is the backing field Visual Basic creates for the event.
            ' Testing it for Nothing skips building event arguments when nobody listens.
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync always hands an InvokeCompletedEventArgs to
                ' the completion callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged. When Error is
                ' set or Cancelled is True, the call produced no normal reply, so a handler has to
                ' check those two before relying on the string.
                RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Literal use with wrapped parameters puts each argument in a child element named after
        ''' the VB parameter, inside an element named after the operation. Renaming a parameter,
        ''' even changing only its case, changes the XML the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFill(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Invoke finds the method named by this string on this class and reads its
            ' SoapDocumentMethod attribute, so the string must match the method name exactly. The
            ' array must list the arguments in the declared parameter order. The dataset is sent
            ' in the request, and the server's copy comes back.
            Dim results() As Object = Me.Invoke("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password})
            ' results(0) holds the return value and results(1) the ByRef dataset. The caller's
            ' variable afterwards refers to the deserialized DataSet, not the object passed in. A
            ' SOAP fault or transport error throws here instead of returning False, so False comes
            ' only from the server's own answer.
            dataset = CType(results(1),System.Data.DataSet)
            ' The DataSet is assigned before the Boolean is returned, so by the time the caller
            ' sees True or False its variable already refers to the server's DataSet.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' The short overload adds only a Nothing state and forwards. Any change to the
            ' argument order has to be made in both overloads and in the array built in the long
            ' one, or the two forms send different requests for the same call.
            Me.DataFillAsync(dataset, procedure, criteria, channel_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' In the async form the dataset is ByVal, so the server's returned DataSet never reaches
        ''' this argument. It arrives only in the Results handed to DataFillCompleted.
        ''' </summary>
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The callback delegate is created on first use and then reused, so every later
            ' DataFill call shares the same delegate.
            If (Me.DataFillOperationCompleted Is Nothing) Then
                ' AddressOf binds the delegate to this instance, so the completion runs on the
                ' same client object that started the call and raises that object's event, not
                ' another wsPegawai's.
                Me.DataFillOperationCompleted = AddressOf Me.OnDataFillOperationCompleted
            End If
            ' The same argument order as the synchronous call is required here. The array is
            ' matched to DataFill's parameters, not to this method's.
            Me.InvokeAsync("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password}, Me.DataFillOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This runs through the synchronization context captured when the call began. When the
        ''' call is started from the UI thread of a Windows Forms application, the handler runs on
        ''' that thread. If no handler is attached, the result and any error are dropped without an
        ''' exception.
        ''' </summary>
        Private Sub OnDataFillOperationCompleted(ByVal arg As Object)
            ' Only handlers on this instance's DataFillCompleted see the result. Another wsPegawai
            ' object, even one pointed at the same address, keeps its own events and its own
            ' callback fields.
            If (Not (Me.DataFillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array has the same layout as in the synchronous call: index 0 is the
                ' server's Boolean and index 1 the returned DataSet.
                RaiseEvent DataFillCompleted(Me, New DataFillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' limit sits between criteria and channel_id, so the positional order differs from
        ''' DataFill even though the other arguments match.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillLimit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillLimit(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The Integer limit is boxed into the array and serialized as an XML int. Any value is
            ' sent, including zero or negative numbers, and the client does not check it.
            Dim results() As Object = Me.Invoke("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id, username, usernameweb, user_password})
            ' The extra limit argument adds an element to the request array but none to results,
            ' because limit is ByVal. results still has the Boolean at index 0 and the DataSet at
            ' index 1, so the same two reads apply as in DataFill.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.DataFillLimitAsync(dataset, procedure, criteria, limit, channel_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both Async overloads of DataFillLimit take limit before channel_id, matching the
        ''' synchronous method. A caller moving from DataFill to DataFillLimit has to insert the
        ''' Integer as the fourth argument, not append it.
        ''' </summary>
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.DataFillLimitOperationCompleted Is Nothing) Then
                Me.DataFillLimitOperationCompleted = AddressOf Me.OnDataFillLimitOperationCompleted
            End If
            ' limit is an Integer passed ByVal, so its value is boxed into the array when this
            ' line runs. Changing the caller's variable after the call starts does not change what
            ' is sent.
            Me.InvokeAsync("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id, username, usernameweb, user_password}, Me.DataFillLimitOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillLimitOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillLimitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DataFillLimitCompleted(Me, New DataFillLimitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' currpage and page are both Integer and sit side by side. Passing them in the wrong order
        ''' compiles and is sent as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillPage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillPage(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Example: currpage 3 and page 25 become the elements currpage with 3 and page with
            ' 25, in that order. Nothing here checks that either is positive or related to the
            ' other.
            Dim results() As Object = Me.Invoke("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password})
            ' The server's DataSet replaces the caller's on each page request. Asking for several
            ' pages in turn with the same variable leaves only the last response in it, not the
            ' pages added together.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.DataFillPageAsync(dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.DataFillPageOperationCompleted Is Nothing) Then
                Me.DataFillPageOperationCompleted = AddressOf Me.OnDataFillPageOperationCompleted
            End If
            ' The nine-element array matches DataFillPage's nine parameters one for one. userState
            ' travels separately and never becomes part of the request.
            Me.InvokeAsync("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password}, Me.DataFillPageOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillPageOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillPageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' When several page requests run at once, each completion raises this same event.
                ' The UserState given to each call is the only value handed over here that ties a
                ' result back to the request that produced it.
                RaiseEvent DataFillPageCompleted(Me, New DataFillPageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The order differs from DataFill: user comes before criteria, and there is no channel_id.
        ''' All of these are strings, so a misplaced argument is not caught by the compiler.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillUserParam", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillUserParam(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' user and username are different parameters and become different elements, and both
            ' are sent. user sits at index 2 of the array and username at index 4, so passing the
            ' same string in both places is legal and produces two elements with the same text.
            Dim results() As Object = Me.Invoke("DataFillUserParam", New Object() {dataset, procedure, user, criteria, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This overload, like every short Async overload in the class, forwards to its long form
        ''' with Nothing as the state.
        ''' </summary>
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
        ''' The result is raw bytes carried as base64 in the response, and this class does not
        ''' interpret them. The dates go as XML dateTime values, and nothing checks that startdate
        ''' precedes enddate. Unlike the report operations, no user name or password is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Retrieve_log_login", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Retrieve_log_login(ByVal startdate As Date, ByVal enddate As Date) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' The request is just two Date values, each sent with its time of day as well as its
            ' date.
            Dim results() As Object = Me.Invoke("Retrieve_log_login", New Object() {startdate, enddate})
            ' The byte array comes back as the serializer produced it from the base64 element.
            ' This method adds no length check and no decoding, so any meaning of the bytes is up
            ' to the caller.
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub Retrieve_log_loginAsync(ByVal startdate As Date, ByVal enddate As Date)
            Me.Retrieve_log_loginAsync(startdate, enddate, Nothing)
        End Sub
        
        Public Overloads Sub Retrieve_log_loginAsync(ByVal startdate As Date, ByVal enddate As Date, ByVal userState As Object)
            If (Me.Retrieve_log_loginOperationCompleted Is Nothing) Then
                Me.Retrieve_log_loginOperationCompleted = AddressOf Me.OnRetrieve_log_loginOperationCompleted
            End If
            Me.InvokeAsync("Retrieve_log_login", New Object() {startdate, enddate}, Me.Retrieve_log_loginOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieve_log_loginOperationCompleted(ByVal arg As Object)
            If (Not (Me.Retrieve_log_loginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Both parameters are ByVal, so Results for this operation carries only the byte
                ' array at index 0.
                RaiseEvent Retrieve_log_loginCompleted(Me, New Retrieve_log_loginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' bulan is a Date sent as an XML dateTime, and tahun is sent separately as an Integer.
        ''' Nothing in this client checks that the two agree.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReport", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReport(ByRef dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' RetrieveReport, RetrieveReportPegawaiMasuk, RetrieveReportByDept,
            ' RetrieveReportPegawaiOut and RetrieveReportTraining all take these six parameters in
            ' this order. One set of arguments fits any of the five, and only the operation name
            ' and the completion event differ between them.
            Dim results() As Object = Me.Invoke("RetrieveReport", New Object() {dataset, tahun, bulan, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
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
        ''' RetrieveReportPegawai has the shortest request of the operations that return a DataSet,
        ''' four elements in all.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportPegawai", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReportPegawai(ByRef dataset As System.Data.DataSet, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Only credentials and the dataset are sent. This client sets no filter or period for
            ' this report.
            Dim results() As Object = Me.Invoke("RetrieveReportPegawai", New Object() {dataset, username, usernameweb, user_password})
            ' As in the other DataSet operations, the ByRef variable is overwritten even when the
            ' server answers False, because this assignment does not look at results(0).
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub RetrieveReportPegawaiAsync(ByVal dataset As System.Data.DataSet, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.RetrieveReportPegawaiAsync(dataset, username, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub RetrieveReportPegawaiAsync(ByVal dataset As System.Data.DataSet, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.RetrieveReportPegawaiOperationCompleted Is Nothing) Then
                Me.RetrieveReportPegawaiOperationCompleted = AddressOf Me.OnRetrieveReportPegawaiOperationCompleted
            End If
            Me.InvokeAsync("RetrieveReportPegawai", New Object() {dataset, username, usernameweb, user_password}, Me.RetrieveReportPegawaiOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveReportPegawaiOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveReportPegawaiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results for this call holds the same two entries the synchronous method reads,
                ' the Boolean at index 0 and the DataSet at index 1.
                RaiseEvent RetrieveReportPegawaiCompleted(Me, New RetrieveReportPegawaiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportPegawaiMasuk", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReportPegawaiMasuk(ByRef dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            Dim results() As Object = Me.Invoke("RetrieveReportPegawaiMasuk", New Object() {dataset, tahun, bulan, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub RetrieveReportPegawaiMasukAsync(ByVal dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.RetrieveReportPegawaiMasukAsync(dataset, tahun, bulan, username, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub RetrieveReportPegawaiMasukAsync(ByVal dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.RetrieveReportPegawaiMasukOperationCompleted Is Nothing) Then
                Me.RetrieveReportPegawaiMasukOperationCompleted = AddressOf Me.OnRetrieveReportPegawaiMasukOperationCompleted
            End If
            ' This argument array matches the one in RetrieveReportAsync element for element. Only
            ' the operation name string and the callback field differ.
            Me.InvokeAsync("RetrieveReportPegawaiMasuk", New Object() {dataset, tahun, bulan, username, usernameweb, user_password}, Me.RetrieveReportPegawaiMasukOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveReportPegawaiMasukOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveReportPegawaiMasukCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetrieveReportPegawaiMasukCompleted(Me, New RetrieveReportPegawaiMasukCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportByDept", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReportByDept(ByRef dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            Dim results() As Object = Me.Invoke("RetrieveReportByDept", New Object() {dataset, tahun, bulan, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub RetrieveReportByDeptAsync(ByVal dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.RetrieveReportByDeptAsync(dataset, tahun, bulan, username, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub RetrieveReportByDeptAsync(ByVal dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.RetrieveReportByDeptOperationCompleted Is Nothing) Then
                Me.RetrieveReportByDeptOperationCompleted = AddressOf Me.OnRetrieveReportByDeptOperationCompleted
            End If
            Me.InvokeAsync("RetrieveReportByDept", New Object() {dataset, tahun, bulan, username, usernameweb, user_password}, Me.RetrieveReportByDeptOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveReportByDeptOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveReportByDeptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetrieveReportByDeptCompleted(Me, New RetrieveReportByDeptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' date_from and date_to are plain strings passed through as given. This client does no
        ''' parsing, so their format is whatever the server accepts.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportByPosition", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReportByPosition(ByRef dataset As System.Data.DataSet, ByVal date_from As String, ByVal date_to As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The dates travel as string elements, unlike the Date parameters of RetrieveReport,
            ' so no conversion happens in this client. Whatever text the caller builds, for
            ' example from a Date's ToString under its current culture, is exactly what the server
            ' receives.
            Dim results() As Object = Me.Invoke("RetrieveReportByPosition", New Object() {dataset, date_from, date_to, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub RetrieveReportByPositionAsync(ByVal dataset As System.Data.DataSet, ByVal date_from As String, ByVal date_to As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.RetrieveReportByPositionAsync(dataset, date_from, date_to, username, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub RetrieveReportByPositionAsync(ByVal dataset As System.Data.DataSet, ByVal date_from As String, ByVal date_to As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.RetrieveReportByPositionOperationCompleted Is Nothing) Then
                Me.RetrieveReportByPositionOperationCompleted = AddressOf Me.OnRetrieveReportByPositionOperationCompleted
            End If
            Me.InvokeAsync("RetrieveReportByPosition", New Object() {dataset, date_from, date_to, username, usernameweb, user_password}, Me.RetrieveReportByPositionOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveReportByPositionOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveReportByPositionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetrieveReportByPositionCompleted(Me, New RetrieveReportByPositionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportGenderByDept", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReportGenderByDept(ByRef dataset As System.Data.DataSet, ByVal date_from As String, ByVal date_to As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' RetrieveReportGenderByDept takes exactly the same parameters as
            ' RetrieveReportByPosition, so the same strings can be passed to both. Only the
            ' operation name in the Invoke call decides which one the server runs.
            Dim results() As Object = Me.Invoke("RetrieveReportGenderByDept", New Object() {dataset, date_from, date_to, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub RetrieveReportGenderByDeptAsync(ByVal dataset As System.Data.DataSet, ByVal date_from As String, ByVal date_to As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.RetrieveReportGenderByDeptAsync(dataset, date_from, date_to, username, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub RetrieveReportGenderByDeptAsync(ByVal dataset As System.Data.DataSet, ByVal date_from As String, ByVal date_to As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.RetrieveReportGenderByDeptOperationCompleted Is Nothing) Then
                Me.RetrieveReportGenderByDeptOperationCompleted = AddressOf Me.OnRetrieveReportGenderByDeptOperationCompleted
            End If
            Me.InvokeAsync("RetrieveReportGenderByDept", New Object() {dataset, date_from, date_to, username, usernameweb, user_password}, Me.RetrieveReportGenderByDeptOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveReportGenderByDeptOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveReportGenderByDeptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetrieveReportGenderByDeptCompleted(Me, New RetrieveReportGenderByDeptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportPegawaiOut", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReportPegawaiOut(ByRef dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            Dim results() As Object = Me.Invoke("RetrieveReportPegawaiOut", New Object() {dataset, tahun, bulan, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub RetrieveReportPegawaiOutAsync(ByVal dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.RetrieveReportPegawaiOutAsync(dataset, tahun, bulan, username, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub RetrieveReportPegawaiOutAsync(ByVal dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.RetrieveReportPegawaiOutOperationCompleted Is Nothing) Then
                Me.RetrieveReportPegawaiOutOperationCompleted = AddressOf Me.OnRetrieveReportPegawaiOutOperationCompleted
            End If
            Me.InvokeAsync("RetrieveReportPegawaiOut", New Object() {dataset, tahun, bulan, username, usernameweb, user_password}, Me.RetrieveReportPegawaiOutOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveReportPegawaiOutOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveReportPegawaiOutCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetrieveReportPegawaiOutCompleted(Me, New RetrieveReportPegawaiOutCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportTraining", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReportTraining(ByRef dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            Dim results() As Object = Me.Invoke("RetrieveReportTraining", New Object() {dataset, tahun, bulan, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub RetrieveReportTrainingAsync(ByVal dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.RetrieveReportTrainingAsync(dataset, tahun, bulan, username, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub RetrieveReportTrainingAsync(ByVal dataset As System.Data.DataSet, ByVal tahun As Integer, ByVal bulan As Date, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.RetrieveReportTrainingOperationCompleted Is Nothing) Then
                Me.RetrieveReportTrainingOperationCompleted = AddressOf Me.OnRetrieveReportTrainingOperationCompleted
            End If
            Me.InvokeAsync("RetrieveReportTraining", New Object() {dataset, tahun, bulan, username, usernameweb, user_password}, Me.RetrieveReportTrainingOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveReportTrainingOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveReportTrainingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetrieveReportTrainingCompleted(Me, New RetrieveReportTrainingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here tahun and bulan are both Integer, while RetrieveReport and several other operations
        ''' take bulan as a Date. A value built for one of these operations does not fit the other.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportEmployeeContract", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReportEmployeeContract(ByRef dataset As System.Data.DataSet, ByVal typedetail_name As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' typedetail_name comes right after the dataset and before the two Integers. The array
            ' holds tahun at index 2 and bulan at index 3.
            Dim results() As Object = Me.Invoke("RetrieveReportEmployeeContract", New Object() {dataset, typedetail_name, tahun, bulan, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub RetrieveReportEmployeeContractAsync(ByVal dataset As System.Data.DataSet, ByVal typedetail_name As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.RetrieveReportEmployeeContractAsync(dataset, typedetail_name, tahun, bulan, username, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub RetrieveReportEmployeeContractAsync(ByVal dataset As System.Data.DataSet, ByVal typedetail_name As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.RetrieveReportEmployeeContractOperationCompleted Is Nothing) Then
                Me.RetrieveReportEmployeeContractOperationCompleted = AddressOf Me.OnRetrieveReportEmployeeContractOperationCompleted
            End If
            Me.InvokeAsync("RetrieveReportEmployeeContract", New Object() {dataset, typedetail_name, tahun, bulan, username, usernameweb, user_password}, Me.RetrieveReportEmployeeContractOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveReportEmployeeContractOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveReportEmployeeContractCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetrieveReportEmployeeContractCompleted(Me, New RetrieveReportEmployeeContractCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Bulan comes before Tahun here, the reverse of RetrieveReportEmployeeContract. Both are
        ''' Integer, so swapped arguments compile and reach the server unnoticed. The capital
        ''' letters are part of the element names sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportEmployeeMutation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReportEmployeeMutation(ByRef dataset As System.Data.DataSet, ByVal employee_name As String, ByVal department_name As String, ByVal unit_name As String, ByVal Bulan As Integer, ByVal Tahun As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Compared with RetrieveReportEmployeeContract, this request has three name strings
            ' instead of typedetail_name. The nine-element array holds Bulan at index 4 and Tahun
            ' at index 5, so arguments copied from that operation must be reordered.
            Dim results() As Object = Me.Invoke("RetrieveReportEmployeeMutation", New Object() {dataset, employee_name, department_name, unit_name, Bulan, Tahun, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub RetrieveReportEmployeeMutationAsync(ByVal dataset As System.Data.DataSet, ByVal employee_name As String, ByVal department_name As String, ByVal unit_name As String, ByVal Bulan As Integer, ByVal Tahun As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.RetrieveReportEmployeeMutationAsync(dataset, employee_name, department_name, unit_name, Bulan, Tahun, username, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub RetrieveReportEmployeeMutationAsync(ByVal dataset As System.Data.DataSet, ByVal employee_name As String, ByVal department_name As String, ByVal unit_name As String, ByVal Bulan As Integer, ByVal Tahun As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.RetrieveReportEmployeeMutationOperationCompleted Is Nothing) Then
                Me.RetrieveReportEmployeeMutationOperationCompleted = AddressOf Me.OnRetrieveReportEmployeeMutationOperationCompleted
            End If
            Me.InvokeAsync("RetrieveReportEmployeeMutation", New Object() {dataset, employee_name, department_name, unit_name, Bulan, Tahun, username, usernameweb, user_password}, Me.RetrieveReportEmployeeMutationOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveReportEmployeeMutationOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveReportEmployeeMutationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetrieveReportEmployeeMutationCompleted(Me, New RetrieveReportEmployeeMutationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' month comes before year, the opposite of the tahun-then-bulan order used elsewhere. Both
        ''' are Integer, so a swap is not caught at compile time.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportPegawaiComplete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReportPegawaiComplete(ByRef dataset As System.Data.DataSet, ByVal month As Integer, ByVal year As Integer, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The array puts month at index 1 and year at index 2, ahead of criteria at index 3.
            ' Arguments copied from RetrieveReportEmployeeContract, where tahun is at index 2 and
            ' bulan at index 3, land in the wrong slots unless reordered.
            Dim results() As Object = Me.Invoke("RetrieveReportPegawaiComplete", New Object() {dataset, month, year, criteria, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub RetrieveReportPegawaiCompleteAsync(ByVal dataset As System.Data.DataSet, ByVal month As Integer, ByVal year As Integer, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.RetrieveReportPegawaiCompleteAsync(dataset, month, year, criteria, username, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub RetrieveReportPegawaiCompleteAsync(ByVal dataset As System.Data.DataSet, ByVal month As Integer, ByVal year As Integer, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.RetrieveReportPegawaiCompleteOperationCompleted Is Nothing) Then
                Me.RetrieveReportPegawaiCompleteOperationCompleted = AddressOf Me.OnRetrieveReportPegawaiCompleteOperationCompleted
            End If
            Me.InvokeAsync("RetrieveReportPegawaiComplete", New Object() {dataset, month, year, criteria, username, usernameweb, user_password}, Me.RetrieveReportPegawaiCompleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveReportPegawaiCompleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveReportPegawaiCompleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetrieveReportPegawaiCompleteCompleted(Me, New RetrieveReportPegawaiCompleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportPegawaideleted", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReportPegawaideleted(ByRef dataset As System.Data.DataSet, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' criteria is passed through as a string without checks, and the server decides how it
            ' is applied.
            Dim results() As Object = Me.Invoke("RetrieveReportPegawaideleted", New Object() {dataset, criteria, username, usernameweb, user_password})
            ' If results(1) is Nothing, the caller's variable becomes Nothing too. Code after a
            ' call therefore cannot assume the DataSet it passed in is still held by that
            ' variable.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub RetrieveReportPegawaideletedAsync(ByVal dataset As System.Data.DataSet, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.RetrieveReportPegawaideletedAsync(dataset, criteria, username, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub RetrieveReportPegawaideletedAsync(ByVal dataset As System.Data.DataSet, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.RetrieveReportPegawaideletedOperationCompleted Is Nothing) Then
                Me.RetrieveReportPegawaideletedOperationCompleted = AddressOf Me.OnRetrieveReportPegawaideletedOperationCompleted
            End If
            Me.InvokeAsync("RetrieveReportPegawaideleted", New Object() {dataset, criteria, username, usernameweb, user_password}, Me.RetrieveReportPegawaideletedOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveReportPegawaideletedOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveReportPegawaideletedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetrieveReportPegawaideletedCompleted(Me, New RetrieveReportPegawaideletedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base CancelAsync is protected, and this makes it public. userState must be the same
        ''' object passed to the Async call being cancelled. A cancelled call still raises its
        ''' completion event with Cancelled set.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Example: start RetrieveReportAsync with a state object s, then call CancelAsync(s),
            ' and the call started with s is the one cancelled. A different object, even one equal
            ' in content, does not match that call, because the state object itself is what
            ' identifies the call.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address names a web server on this machine at port 1024 or above. The
        ''' constructor and the Url setter use the answer to choose between default credentials and
        ''' none. Only the host name and the port are checked, not the scheme or the path.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' A Nothing address counts as not local, so the constructor and Url setter can
                ' call this before any address is set.
                Return false
            End If
            ' A string that is not an absolute URI makes this constructor throw
            ' UriFormatException. That exception escapes from the class constructor or from the
            ' Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' This is the only path that returns True.
                Return true
            End If
            ' Any other host, or any port below 1024, ends here.
            Return false
        End Function
    End Class
    
End Namespace
