' Exposes a remote SOAP service to the rest of the program as one client class. Each remote
' operation gets a blocking method, two asynchronous starters and a private completion handler
' that turns the framework callback into a public event. A blocking call packs its arguments into
' an object array in the order the server expects, waits for the reply, writes any ByRef values
' back from the result array, and casts element zero to the return type. An asynchronous call
' sends the same array, and its outcome reaches the caller only through the matching Completed
' event. The constructor sets the endpoint and the default-credential choice, and the shadowed Url
' and UseDefaultCredentials properties keep them consistent through one shared private flag.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsMedical
    
    ''' <summary>
    ''' The binding attribute names the SOAP binding that the operations below belong to.
    ''' DebuggerStepThrough makes the debugger step over these members rather than into them. The
    ''' designer category keeps the class opened as code. Each public operation also carries its own
    ''' SoapDocumentMethod attribute with literal use and wrapped parameters, so each parameter name
    ''' becomes an XML element name in the request. Renaming a parameter therefore changes what the
    ''' server receives, even though every caller still compiles.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsMedicalSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class wsMedical
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' This is one of the per-operation callback fields. Each starts as Nothing, is filled on
        ''' the first asynchronous call of its operation, and is then reused, so one delegate
        ''' instance per client object serves every later asynchronous call of that operation.
        ''' </summary>
        Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This field is filled lazily by DataFillAsync and points at OnDataFillOperationCompleted,
        ''' the only code that turns a finished asynchronous DataFill into the DataFillCompleted
        ''' event.
        ''' </summary>
        Private DataFillOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This field is filled lazily by DataFillPageAsync and stays Nothing until the first
        ''' asynchronous paged fill is started on this instance.
        ''' </summary>
        Private DataFillPageOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This callback field serves only asynchronous DataFillLimit calls. The blocking
        ''' DataFillLimit never reads it.
        ''' </summary>
        Private DataFillLimitOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This field holds the bridge to DataFillUserParamCompleted. That event is the only way an
        ''' asynchronous call hands back both the DataSet and the slength value.
        ''' </summary>
        Private DataFillUserParamOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstmedicalplafon_OpenRowheaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeMedical_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeMedical_OpenRowDetilemployeeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeMedical_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnReimbursement_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnReimbursement_OpenRowDetilemployeeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnReimbursement_OpenRowmedicallimitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstMedicalType_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This field and the three save-operation fields after it back the asynchronous saves
        ''' whose id parameter is ByRef in the blocking form. In the asynchronous form, the returned
        ''' id can be read only from the Results given to the Completed event.
        ''' </summary>
        Private uiMstmedicalplafon_SaveMasterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeMedical_SavedetilfamilyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeMedical_SaveMasterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnReimbursement_SaveMasterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstMedicalType_SaveMasterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMedicalPlafon_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This field and the four fields after it back the delete operations. Their replies carry
        ''' only a Boolean, so their Completed events have nothing else to report besides errors and
        ''' cancellation.
        ''' </summary>
        Private uiMedicalPlafon_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstUser_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnReimbursement_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstMedicalType_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstmedicalplafon_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This flag is False only when the constructor turned on default credentials for a local
        ''' endpoint and no caller has set UseDefaultCredentials since. An instance built against a
        ''' non-local endpoint starts with True. The Url setter reads the flag to decide whether it
        ''' may switch default credentials off when the endpoint moves from a local host to another
        ''' host.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first, so the base Url and credential properties already
            ' exist when the shadowed Url setter reads them on the next statement. With no earlier
            ' URL stored, that setter's local test returns False and the credentials are left
            ' alone.
            MyBase.New
            ' The endpoint comes from the application settings entry EVVONEX_wsMedical_wsMedical.
            ' The value is assigned through the shadowed Url setter while
            ' useDefaultCredentialsSetExplicitly still holds its default of False.
            Me.Url = My.MySettings.Default.EVVONEX_wsMedical_wsMedical
            ' The endpoint is judged by its parsed host and port. A URL whose host is localhost
            ' and whose port is 8080 counts as local, so the proxy will send the credentials of
            ' the process's security context. Host localhost without an explicit http port (port
            ' 80), or any other host name, takes the Else branch. A settings value that is not an
            ' absolute URI makes the Uri constructor throw here, so construction fails.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowed property, which also sets the flag to
                ' True. That side effect is why the reset on the next line has to come after this
                ' one.
                Me.UseDefaultCredentials = true
                ' The flag is reset only after the property assignment above, so that the Url
                ' setter treats these default credentials as automatic. If these two lines were
                ' swapped, the flag would end up True, and default credentials would stay on after
                ' a later move to a remote Url.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the flag is True from the start. Later Url changes then
                ' never alter UseDefaultCredentials, which keeps whatever value the base class or
                ' the caller gives it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' This property Shadows rather than overrides the base property. The credential check
        ''' below therefore runs only when Url is assigned through a variable typed as this class.
        ''' An assignment through a SoapHttpClientProtocol reference goes straight to the base and
        ''' skips it.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reading needs no logic, because the base class stores the URL and the shadowed
                ' setter always forwards the new value to it.
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are dropped only when all three tests hold: the stored URL
                ' is local, the flag shows the constructor chose them, and the new value is not
                ' local. For example, a client built against localhost on port 8080 and then
                ' pointed at a remote host stops sending default credentials, while a move to
                ' another local port leaves them on. AndAlso short-circuits, so the new value is
                ' parsed only when the first two tests pass. In that case a malformed value throws
                ' before anything changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' The base property is written directly, so the flag stays False. Going
                    ' through the shadowed property would wrongly record the change as the
                    ' caller's own choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The URL is stored in every case that does not throw; only the credential side
                ' effect depends on the test above.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment through this class marks the credential choice as the caller's, even one
        ''' that writes back the current value. From then on the Url setter never changes it,
        ''' whichever hosts the endpoint later moves between.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Setting the flag here is what protects a caller's explicit choice from the
                ' automatic switch-off in the Url setter.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
        
        '''<remarks/>
        Public Event DataFillCompleted As DataFillCompletedEventHandler
        
        '''<remarks/>
        Public Event DataFillPageCompleted As DataFillPageCompletedEventHandler
        
        '''<remarks/>
        Public Event DataFillLimitCompleted As DataFillLimitCompletedEventHandler
        
        '''<remarks/>
        Public Event DataFillUserParamCompleted As DataFillUserParamCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstmedicalplafon_OpenRowheaderCompleted As uiMstmedicalplafon_OpenRowheaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstEmployeeMedical_OpenRowHeaderCompleted As uiMstEmployeeMedical_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstEmployeeMedical_OpenRowDetilemployeeCompleted As uiMstEmployeeMedical_OpenRowDetilemployeeCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstEmployeeMedical_OpenRowDetilCompleted As uiMstEmployeeMedical_OpenRowDetilCompletedEventHandler
        
        '''<remarks/>
        Public Event uiTrnReimbursement_OpenRowHeaderCompleted As uiTrnReimbursement_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiTrnReimbursement_OpenRowDetilemployeeCompleted As uiTrnReimbursement_OpenRowDetilemployeeCompletedEventHandler
        
        '''<remarks/>
        Public Event uiTrnReimbursement_OpenRowmedicallimitCompleted As uiTrnReimbursement_OpenRowmedicallimitCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstMedicalType_OpenRowHeaderCompleted As uiMstMedicalType_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstmedicalplafon_SaveMasterCompleted As uiMstmedicalplafon_SaveMasterCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstEmployeeMedical_SavedetilfamilyCompleted As uiMstEmployeeMedical_SavedetilfamilyCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstEmployeeMedical_SaveMasterCompleted As uiMstEmployeeMedical_SaveMasterCompletedEventHandler
        
        '''<remarks/>
        Public Event uiTrnReimbursement_SaveMasterCompleted As uiTrnReimbursement_SaveMasterCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstMedicalType_SaveMasterCompleted As uiMstMedicalType_SaveMasterCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMedicalPlafon_SaveCompleted As uiMedicalPlafon_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMedicalPlafon_DeleteRowCompleted As uiMedicalPlafon_DeleteRowCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstUser_DeleteRowCompleted As uiMstUser_DeleteRowCompletedEventHandler
        
        '''<remarks/>
        Public Event uiTrnReimbursement_DeleteRowCompleted As uiTrnReimbursement_DeleteRowCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstMedicalType_DeleteRowCompleted As uiMstMedicalType_DeleteRowCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstmedicalplafon_DeleteRowCompleted As uiMstmedicalplafon_DeleteRowCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HelloWorld", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            ' Invoke builds the request from this class's method with the given name, so the
            ' string must equal the name of the method that calls it. New Object(-1) {} creates an
            ' array whose upper bound is -1, which means zero elements, because the operation
            ' takes no parameters. The call blocks until the reply arrives. A SOAP fault is thrown
            ' as a SoapException and a transport failure as a WebException.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            ' Element zero of the reply array holds the operation's return value. Operations with
            ' ByRef parameters find those values from element one onward, in signature order.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HelloWorldAsync()
            ' This overload delegates with no user state, so the event args raised later carry
            ' Nothing in UserState and cannot tell overlapping calls apart.
            Me.HelloWorldAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            ' The callback delegate is created once and cached in the field. Later calls skip the
            ' assignment and pass the same delegate.
            If (Me.HelloWorldOperationCompleted Is Nothing) Then
                Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
            End If
            ' InvokeAsync returns immediately. When the reply, a fault or a cancellation arrives,
            ' the framework calls the stored callback with an InvokeCompletedEventArgs, posted to
            ' the synchronization context that was current when this method ran, such as the UI
            ' thread of a forms application.
            Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler bridges the untyped framework callback to the typed public event. Every
        ''' other On...OperationCompleted handler in the class follows the same three steps.
        ''' </summary>
        Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
            ' HelloWorldCompletedEvent is the hidden delegate field that Visual Basic creates for
            ' the event. With no handler attached it is Nothing, and the outcome, including any
            ' exception, is dropped without notice.
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                ' The framework passes an InvokeCompletedEventArgs to every callback given to
                ' InvokeAsync, so this cast matches what arrives.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failure on the asynchronous path is not thrown here. It arrives in Error and
                ' is passed on unchanged, together with Cancelled, UserState and the raw Results
                ' array.
                RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFill(ByRef dataset As System.Data.DataSet, ByVal [procedure] As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The dataset goes out as the first request element and also returns as an out value,
            ' so the server can fill it. The strings follow in exactly this order, the password
            ' included, as ordinary request elements. The array order must match the method
            ' signature, because Invoke pairs values with parameters by position.
            Dim results() As Object = Me.Invoke("DataFill", New Object() {dataset, [procedure], criteria, channel_id, username, usernameweb, user_password})
            ' The caller's variable is pointed at the DataSet read from the reply at index one.
            ' Another reference to the object passed in does not see the rows the server returns.
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean comes from the server as it is. This method does not act on it, so the
            ' dataset variable has already been replaced even when the result is False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal [procedure] As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' The asynchronous form takes the DataSet by value, so the filled DataSet is never
            ' written back to the caller's variable. It can be read only from the Results given to
            ' DataFillCompleted, at index one after the Boolean.
            Me.DataFillAsync(dataset, [procedure], criteria, channel_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal [procedure] As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The callback for DataFill is created only on the first asynchronous call, so an
            ' instance that only ever calls the blocking DataFill never allocates it.
            If (Me.DataFillOperationCompleted Is Nothing) Then
                Me.DataFillOperationCompleted = AddressOf Me.OnDataFillOperationCompleted
            End If
            ' This call sends the same seven values in the same order as the blocking DataFill,
            ' with the DataSet first and the password last.
            Me.InvokeAsync("DataFill", New Object() {dataset, [procedure], criteria, channel_id, username, usernameweb, user_password}, Me.DataFillOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillOperationCompleted(ByVal arg As Object)
            ' With no DataFillCompleted handler, the DataSet returned by an asynchronous fill is
            ' lost, and so is any error from the call.
            If (Not (Me.DataFillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DataFillCompleted(Me, New DataFillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillPage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillPage(ByRef dataset As System.Data.DataSet, ByVal [procedure] As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' currpage and page are sent as Integers in the fourth and fifth positions, after
            ' dataset, procedure and criteria. Nothing here checks their range, so zero or
            ' negative values reach the server unchanged.
            Dim results() As Object = Me.Invoke("DataFillPage", New Object() {dataset, [procedure], criteria, currpage, page, channel_id, username, usernameweb, user_password})
            ' As in DataFill, the caller's variable is replaced with the DataSet taken from index
            ' one of the reply.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal [procedure] As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' This overload supplies Nothing as user state. It is otherwise identical to the
            ' nine-argument call it forwards to.
            Me.DataFillPageAsync(dataset, [procedure], criteria, currpage, page, channel_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal [procedure] As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.DataFillPageOperationCompleted Is Nothing) Then
                Me.DataFillPageOperationCompleted = AddressOf Me.OnDataFillPageOperationCompleted
            End If
            ' The nine values keep the blocking method's order, so the server sees the same
            ' request whichever form is used.
            Me.InvokeAsync("DataFillPage", New Object() {dataset, [procedure], criteria, currpage, page, channel_id, username, usernameweb, user_password}, Me.DataFillPageOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillPageOperationCompleted(ByVal arg As Object)
            ' Without a DataFillPageCompleted handler, an asynchronous page request completes
            ' silently and its DataSet is discarded.
            If (Not (Me.DataFillPageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DataFillPageCompleted(Me, New DataFillPageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillLimit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillLimit(ByRef dataset As System.Data.DataSet, ByVal [procedure] As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String) As Boolean
            ' Unlike DataFill, this operation sends no user name, web user name or password. Only
            ' the dataset, procedure, criteria, the Integer limit and channel_id go out, in that
            ' order.
            Dim results() As Object = Me.Invoke("DataFillLimit", New Object() {dataset, [procedure], criteria, limit, channel_id})
            ' The DataSet at index one replaces the caller's variable, exactly as in the other
            ' fill operations.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal [procedure] As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String)
            ' This is the no-state overload. The five request values are forwarded unchanged.
            Me.DataFillLimitAsync(dataset, [procedure], criteria, limit, channel_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal [procedure] As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String, ByVal userState As Object)
            If (Me.DataFillLimitOperationCompleted Is Nothing) Then
                Me.DataFillLimitOperationCompleted = AddressOf Me.OnDataFillLimitOperationCompleted
            End If
            ' The request array has the same five elements as the blocking DataFillLimit.
            Me.InvokeAsync("DataFillLimit", New Object() {dataset, [procedure], criteria, limit, channel_id}, Me.DataFillLimitOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillLimitOperationCompleted(ByVal arg As Object)
            ' Results at index one carries the returned DataSet to a DataFillLimitCompleted
            ' handler, and the event is raised only if such a handler exists.
            If (Not (Me.DataFillLimitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DataFillLimitCompleted(Me, New DataFillLimitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillUserParam", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillUserParam(ByRef dataset As System.Data.DataSet, ByVal [procedure] As String, ByVal user As String, ByVal criteria As String, ByRef slength As Double) As Boolean
            ' slength goes out as a Double and comes back as a second out value, so the reply
            ' array holds three elements: the Boolean at index zero, the DataSet at one and the
            ' Double at two. user is sent between procedure and criteria, unlike channel_id and
            ' the credential strings of the other fills, which this operation does not send.
            Dim results() As Object = Me.Invoke("DataFillUserParam", New Object() {dataset, [procedure], user, criteria, slength})
            dataset = CType(results(1),System.Data.DataSet)
            ' Index two belongs to slength because out values follow the order of the ByRef
            ' parameters in the signature, dataset before slength. Reordering those two parameters
            ' would shift which index holds which value.
            slength = CType(results(2),Double)
            ' The return value is read last, but it still sits at index zero of the reply.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DataFillUserParamAsync(ByVal dataset As System.Data.DataSet, ByVal [procedure] As String, ByVal user As String, ByVal criteria As String, ByVal slength As Double)
            ' The asynchronous form sends slength but cannot update the caller's variable. The
            ' value the server returns sits at index two of the Results handed to
            ' DataFillUserParamCompleted.
            Me.DataFillUserParamAsync(dataset, [procedure], user, criteria, slength, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DataFillUserParamAsync(ByVal dataset As System.Data.DataSet, ByVal [procedure] As String, ByVal user As String, ByVal criteria As String, ByVal slength As Double, ByVal userState As Object)
            If (Me.DataFillUserParamOperationCompleted Is Nothing) Then
                Me.DataFillUserParamOperationCompleted = AddressOf Me.OnDataFillUserParamOperationCompleted
            End If
            ' The five values are sent in signature order. The ByRef semantics exist only in the
            ' blocking method, not in this array.
            Me.InvokeAsync("DataFillUserParam", New Object() {dataset, [procedure], user, criteria, slength}, Me.DataFillUserParamOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillUserParamOperationCompleted(ByVal arg As Object)
            ' A handler for DataFillUserParamCompleted receives all three reply values through
            ' Results, and nothing else returns them on this path.
            If (Not (Me.DataFillUserParamCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DataFillUserParamCompleted(Me, New DataFillUserParamCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstmedicalplafon_OpenRowheader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstmedicalplafon_OpenRowheader(ByRef dataset As System.Data.DataSet, ByVal medicalplafon_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal channel_id As String) As Boolean
            ' medicalplafon_id is sent second, ahead of the credentials, and channel_id goes last.
            ' In DataFill, by contrast, channel_id comes before the user names, so the two
            ' operations cannot share an argument list.
            Dim results() As Object = Me.Invoke("uiMstmedicalplafon_OpenRowheader", New Object() {dataset, medicalplafon_id, username, usernameweb, user_password, channel_id})
            ' The DataSet read at index one replaces the caller's variable, whether or not the
            ' Boolean reports success.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstmedicalplafon_OpenRowheaderAsync(ByVal dataset As System.Data.DataSet, ByVal medicalplafon_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal channel_id As String)
            ' The forwarded call adds only a Nothing user state. The six request values pass
            ' through untouched.
            Me.uiMstmedicalplafon_OpenRowheaderAsync(dataset, medicalplafon_id, username, usernameweb, user_password, channel_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstmedicalplafon_OpenRowheaderAsync(ByVal dataset As System.Data.DataSet, ByVal medicalplafon_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal channel_id As String, ByVal userState As Object)
            If (Me.uiMstmedicalplafon_OpenRowheaderOperationCompleted Is Nothing) Then
                Me.uiMstmedicalplafon_OpenRowheaderOperationCompleted = AddressOf Me.OnuiMstmedicalplafon_OpenRowheaderOperationCompleted
            End If
            ' The six-element request mirrors the blocking method's array, with channel_id last.
            Me.InvokeAsync("uiMstmedicalplafon_OpenRowheader", New Object() {dataset, medicalplafon_id, username, usernameweb, user_password, channel_id}, Me.uiMstmedicalplafon_OpenRowheaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstmedicalplafon_OpenRowheaderOperationCompleted(ByVal arg As Object)
            ' The medical-plafon header fetch reports completion only to attached handlers. With
            ' none attached, the DataSet in Results is discarded.
            If (Not (Me.uiMstmedicalplafon_OpenRowheaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstmedicalplafon_OpenRowheaderCompleted(Me, New uiMstmedicalplafon_OpenRowheaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeMedical_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeMedical_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' This operation takes no channel_id. The server receives only the dataset,
            ' employee_id and the three credential strings, in that order.
            Dim results() As Object = Me.Invoke("uiMstEmployeeMedical_OpenRowHeader", New Object() {dataset, employee_id, username, usernameweb, user_password})
            ' The DataSet from index one of the reply replaces the caller's variable.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeMedical_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' This is the no-state overload of the employee header fetch. It forwards the five
            ' values as given.
            Me.uiMstEmployeeMedical_OpenRowHeaderAsync(dataset, employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeMedical_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstEmployeeMedical_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeMedical_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstEmployeeMedical_OpenRowHeaderOperationCompleted
            End If
            ' The request array matches the blocking method's five elements and their order.
            Me.InvokeAsync("uiMstEmployeeMedical_OpenRowHeader", New Object() {dataset, employee_id, username, usernameweb, user_password}, Me.uiMstEmployeeMedical_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeMedical_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeMedical_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstEmployeeMedical_OpenRowHeaderCompleted(Me, New uiMstEmployeeMedical_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeMedical_OpenRowDetilemployee", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeMedical_OpenRowDetilemployee(ByRef dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The request has the same five-element layout as uiMstEmployeeMedical_OpenRowHeader.
            ' Only the operation name passed to Invoke differs, so calling the wrong one of the
            ' two compiles and runs without complaint.
            Dim results() As Object = Me.Invoke("uiMstEmployeeMedical_OpenRowDetilemployee", New Object() {dataset, employee_id, username, usernameweb, user_password})
            ' As in the other fetches, index one of the reply carries the DataSet that replaces
            ' the caller's variable.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeMedical_OpenRowDetilemployeeAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstEmployeeMedical_OpenRowDetilemployeeAsync(dataset, employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeMedical_OpenRowDetilemployeeAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstEmployeeMedical_OpenRowDetilemployeeOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeMedical_OpenRowDetilemployeeOperationCompleted = AddressOf Me.OnuiMstEmployeeMedical_OpenRowDetilemployeeOperationCompleted
            End If
            ' The five values are sent in the blocking method's order, and completion goes to
            ' OnuiMstEmployeeMedical_OpenRowDetilemployeeOperationCompleted.
            Me.InvokeAsync("uiMstEmployeeMedical_OpenRowDetilemployee", New Object() {dataset, employee_id, username, usernameweb, user_password}, Me.uiMstEmployeeMedical_OpenRowDetilemployeeOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeMedical_OpenRowDetilemployeeOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeMedical_OpenRowDetilemployeeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstEmployeeMedical_OpenRowDetilemployeeCompleted(Me, New uiMstEmployeeMedical_OpenRowDetilemployeeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeMedical_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeMedical_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' This fetch shares the same parameter list and reply shape as the two employee
            ' fetches above it. The server distinguishes all three only by operation name.
            Dim results() As Object = Me.Invoke("uiMstEmployeeMedical_OpenRowDetil", New Object() {dataset, employee_id, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeMedical_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstEmployeeMedical_OpenRowDetilAsync(dataset, employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeMedical_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstEmployeeMedical_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeMedical_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstEmployeeMedical_OpenRowDetilOperationCompleted
            End If
            ' The asynchronous form sends the same five values. Its DataSet arrives only through
            ' uiMstEmployeeMedical_OpenRowDetilCompleted.
            Me.InvokeAsync("uiMstEmployeeMedical_OpenRowDetil", New Object() {dataset, employee_id, username, usernameweb, user_password}, Me.uiMstEmployeeMedical_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeMedical_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeMedical_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstEmployeeMedical_OpenRowDetilCompleted(Me, New uiMstEmployeeMedical_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnReimbursement_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnReimbursement_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The reimbursement header fetch sends the dataset, employee_id and the three
            ' credential strings, with no channel_id. The reply DataSet comes back at index one.
            Dim results() As Object = Me.Invoke("uiTrnReimbursement_OpenRowHeader", New Object() {dataset, employee_id, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnReimbursement_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiTrnReimbursement_OpenRowHeaderAsync(dataset, employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnReimbursement_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiTrnReimbursement_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiTrnReimbursement_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiTrnReimbursement_OpenRowHeaderOperationCompleted
            End If
            ' The five-element request matches the blocking reimbursement header call exactly.
            Me.InvokeAsync("uiTrnReimbursement_OpenRowHeader", New Object() {dataset, employee_id, username, usernameweb, user_password}, Me.uiTrnReimbursement_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnReimbursement_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnReimbursement_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnReimbursement_OpenRowHeaderCompleted(Me, New uiTrnReimbursement_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnReimbursement_OpenRowDetilemployee", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnReimbursement_OpenRowDetilemployee(ByRef dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' This fetch has the same layout as the reimbursement header fetch above. Only the
            ' operation name tells the server which data to return.
            Dim results() As Object = Me.Invoke("uiTrnReimbursement_OpenRowDetilemployee", New Object() {dataset, employee_id, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnReimbursement_OpenRowDetilemployeeAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiTrnReimbursement_OpenRowDetilemployeeAsync(dataset, employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnReimbursement_OpenRowDetilemployeeAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiTrnReimbursement_OpenRowDetilemployeeOperationCompleted Is Nothing) Then
                Me.uiTrnReimbursement_OpenRowDetilemployeeOperationCompleted = AddressOf Me.OnuiTrnReimbursement_OpenRowDetilemployeeOperationCompleted
            End If
            ' The request matches the blocking method. The result is delivered to
            ' uiTrnReimbursement_OpenRowDetilemployeeCompleted handlers only.
            Me.InvokeAsync("uiTrnReimbursement_OpenRowDetilemployee", New Object() {dataset, employee_id, username, usernameweb, user_password}, Me.uiTrnReimbursement_OpenRowDetilemployeeOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnReimbursement_OpenRowDetilemployeeOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnReimbursement_OpenRowDetilemployeeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnReimbursement_OpenRowDetilemployeeCompleted(Me, New uiTrnReimbursement_OpenRowDetilemployeeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnReimbursement_OpenRowmedicallimit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnReimbursement_OpenRowmedicallimit(ByRef dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' This is a third fetch with the identical five-value request. The server tells it
            ' apart from the reimbursement header and employee fetches by the operation name
            ' passed to Invoke.
            Dim results() As Object = Me.Invoke("uiTrnReimbursement_OpenRowmedicallimit", New Object() {dataset, employee_id, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnReimbursement_OpenRowmedicallimitAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiTrnReimbursement_OpenRowmedicallimitAsync(dataset, employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnReimbursement_OpenRowmedicallimitAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiTrnReimbursement_OpenRowmedicallimitOperationCompleted Is Nothing) Then
                Me.uiTrnReimbursement_OpenRowmedicallimitOperationCompleted = AddressOf Me.OnuiTrnReimbursement_OpenRowmedicallimitOperationCompleted
            End If
            ' The five values are forwarded in the same order, and the returned DataSet reaches
            ' handlers through Results at index one.
            Me.InvokeAsync("uiTrnReimbursement_OpenRowmedicallimit", New Object() {dataset, employee_id, username, usernameweb, user_password}, Me.uiTrnReimbursement_OpenRowmedicallimitOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnReimbursement_OpenRowmedicallimitOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnReimbursement_OpenRowmedicallimitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnReimbursement_OpenRowmedicallimitCompleted(Me, New uiTrnReimbursement_OpenRowmedicallimitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstMedicalType_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstMedicalType_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal medicaltype_id As String) As Boolean
            ' channel_id is sent before medicaltype_id, and no credentials are sent at all.
            ' Swapping the two string arguments at a call site still compiles, but each value then
            ' travels under the other's element name.
            Dim results() As Object = Me.Invoke("uiMstMedicalType_OpenRowHeader", New Object() {dataset, channel_id, medicaltype_id})
            ' The DataSet at index one replaces the caller's variable, as in every other fetch.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstMedicalType_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal medicaltype_id As String)
            Me.uiMstMedicalType_OpenRowHeaderAsync(dataset, channel_id, medicaltype_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstMedicalType_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal medicaltype_id As String, ByVal userState As Object)
            If (Me.uiMstMedicalType_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstMedicalType_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstMedicalType_OpenRowHeaderOperationCompleted
            End If
            ' The request carries the same three values as the blocking call, in the same order.
            Me.InvokeAsync("uiMstMedicalType_OpenRowHeader", New Object() {dataset, channel_id, medicaltype_id}, Me.uiMstMedicalType_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstMedicalType_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstMedicalType_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstMedicalType_OpenRowHeaderCompleted(Me, New uiMstMedicalType_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstmedicalplafon_SaveMaster", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstmedicalplafon_SaveMaster(ByRef medicaltype_id As Object, ByVal objTbl As System.Data.DataTable, ByVal MasterDataState As DataRowState) As Boolean
            ' medicaltype_id is an Object and ByRef. The caller's variable is replaced by whatever
            ' the reply holds at index one, so its type after the call depends on what the server
            ' sends back. MasterDataState is a DataRowState value, which is serialized by its
            ' member name. objTbl is sent by value only, so any change the server makes to the
            ' table is not returned.
            Dim results() As Object = Me.Invoke("uiMstmedicalplafon_SaveMaster", New Object() {medicaltype_id, objTbl, MasterDataState})
            ' No cast is applied, because both sides are Object. Option Strict Off is not what
            ' lets this compile.
            medicaltype_id = results(1)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstmedicalplafon_SaveMasterAsync(ByVal medicaltype_id As Object, ByVal objTbl As System.Data.DataTable, ByVal MasterDataState As DataRowState)
            ' In the asynchronous form, medicaltype_id is ByVal. Any id the server returns can be
            ' read only from Results at index one in uiMstmedicalplafon_SaveMasterCompleted.
            Me.uiMstmedicalplafon_SaveMasterAsync(medicaltype_id, objTbl, MasterDataState, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstmedicalplafon_SaveMasterAsync(ByVal medicaltype_id As Object, ByVal objTbl As System.Data.DataTable, ByVal MasterDataState As DataRowState, ByVal userState As Object)
            If (Me.uiMstmedicalplafon_SaveMasterOperationCompleted Is Nothing) Then
                Me.uiMstmedicalplafon_SaveMasterOperationCompleted = AddressOf Me.OnuiMstmedicalplafon_SaveMasterOperationCompleted
            End If
            ' The id, the table and the row state are sent in the blocking method's order.
            Me.InvokeAsync("uiMstmedicalplafon_SaveMaster", New Object() {medicaltype_id, objTbl, MasterDataState}, Me.uiMstmedicalplafon_SaveMasterOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstmedicalplafon_SaveMasterOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstmedicalplafon_SaveMasterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstmedicalplafon_SaveMasterCompleted(Me, New uiMstmedicalplafon_SaveMasterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeMedical_Savedetilfamily", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeMedical_Savedetilfamily(ByRef employee_id As Object, ByVal objTbl As System.Data.DataTable, ByVal MasterDataState As DataRowState, ByVal username As String) As Boolean
            ' This save has the same shape as the plafon master save but adds username as a fourth
            ' element. employee_id comes back at index one and overwrites the caller's variable.
            Dim results() As Object = Me.Invoke("uiMstEmployeeMedical_Savedetilfamily", New Object() {employee_id, objTbl, MasterDataState, username})
            employee_id = results(1)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeMedical_SavedetilfamilyAsync(ByVal employee_id As Object, ByVal objTbl As System.Data.DataTable, ByVal MasterDataState As DataRowState, ByVal username As String)
            ' The forwarded call adds only Nothing as user state. The returned employee_id then
            ' reaches the caller only through the Completed event.
            Me.uiMstEmployeeMedical_SavedetilfamilyAsync(employee_id, objTbl, MasterDataState, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeMedical_SavedetilfamilyAsync(ByVal employee_id As Object, ByVal objTbl As System.Data.DataTable, ByVal MasterDataState As DataRowState, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstEmployeeMedical_SavedetilfamilyOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeMedical_SavedetilfamilyOperationCompleted = AddressOf Me.OnuiMstEmployeeMedical_SavedetilfamilyOperationCompleted
            End If
            ' The four values keep the blocking order: id, table, row state, username.
            Me.InvokeAsync("uiMstEmployeeMedical_Savedetilfamily", New Object() {employee_id, objTbl, MasterDataState, username}, Me.uiMstEmployeeMedical_SavedetilfamilyOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeMedical_SavedetilfamilyOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeMedical_SavedetilfamilyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstEmployeeMedical_SavedetilfamilyCompleted(Me, New uiMstEmployeeMedical_SavedetilfamilyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeMedical_SaveMaster", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeMedical_SaveMaster(ByRef employee_id As Object, ByVal objTbl As System.Data.DataTable, ByVal MasterDataState As DataRowState, ByVal username As String) As Boolean
            ' This save takes the same parameter list as uiMstEmployeeMedical_Savedetilfamily, so
            ' the server tells the two apart only by the operation name passed to Invoke.
            Dim results() As Object = Me.Invoke("uiMstEmployeeMedical_SaveMaster", New Object() {employee_id, objTbl, MasterDataState, username})
            ' The employee_id from the reply replaces the caller's Object, whether or not the save
            ' reports success.
            employee_id = results(1)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeMedical_SaveMasterAsync(ByVal employee_id As Object, ByVal objTbl As System.Data.DataTable, ByVal MasterDataState As DataRowState, ByVal username As String)
            Me.uiMstEmployeeMedical_SaveMasterAsync(employee_id, objTbl, MasterDataState, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeMedical_SaveMasterAsync(ByVal employee_id As Object, ByVal objTbl As System.Data.DataTable, ByVal MasterDataState As DataRowState, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstEmployeeMedical_SaveMasterOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeMedical_SaveMasterOperationCompleted = AddressOf Me.OnuiMstEmployeeMedical_SaveMasterOperationCompleted
            End If
            ' This request matches the blocking form element for element.
            Me.InvokeAsync("uiMstEmployeeMedical_SaveMaster", New Object() {employee_id, objTbl, MasterDataState, username}, Me.uiMstEmployeeMedical_SaveMasterOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeMedical_SaveMasterOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeMedical_SaveMasterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstEmployeeMedical_SaveMasterCompleted(Me, New uiMstEmployeeMedical_SaveMasterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnReimbursement_SaveMaster", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnReimbursement_SaveMaster(ByRef medicalreimbursement_id As Object, ByVal objTbl As System.Data.DataTable, ByVal MasterDataState As DataRowState, ByVal employee_id As String, ByVal username As String) As Boolean
            ' Of the two ids, only medicalreimbursement_id is ByRef and read back. employee_id is
            ' a plain String sent after the row state, and username goes last.
            Dim results() As Object = Me.Invoke("uiTrnReimbursement_SaveMaster", New Object() {medicalreimbursement_id, objTbl, MasterDataState, employee_id, username})
            ' Index one of the reply holds the reimbursement id, because it is the only ByRef
            ' parameter.
            medicalreimbursement_id = results(1)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnReimbursement_SaveMasterAsync(ByVal medicalreimbursement_id As Object, ByVal objTbl As System.Data.DataTable, ByVal MasterDataState As DataRowState, ByVal employee_id As String, ByVal username As String)
            ' In the asynchronous form, the reimbursement id is ByVal. The server's returned id is
            ' available only through uiTrnReimbursement_SaveMasterCompleted.
            Me.uiTrnReimbursement_SaveMasterAsync(medicalreimbursement_id, objTbl, MasterDataState, employee_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnReimbursement_SaveMasterAsync(ByVal medicalreimbursement_id As Object, ByVal objTbl As System.Data.DataTable, ByVal MasterDataState As DataRowState, ByVal employee_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiTrnReimbursement_SaveMasterOperationCompleted Is Nothing) Then
                Me.uiTrnReimbursement_SaveMasterOperationCompleted = AddressOf Me.OnuiTrnReimbursement_SaveMasterOperationCompleted
            End If
            ' The five values are sent in the blocking order.
            Me.InvokeAsync("uiTrnReimbursement_SaveMaster", New Object() {medicalreimbursement_id, objTbl, MasterDataState, employee_id, username}, Me.uiTrnReimbursement_SaveMasterOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnReimbursement_SaveMasterOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnReimbursement_SaveMasterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnReimbursement_SaveMasterCompleted(Me, New uiTrnReimbursement_SaveMasterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstMedicalType_SaveMaster", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstMedicalType_SaveMaster(ByRef medicaltype_id As Object, ByVal objTbl As System.Data.DataTable, ByVal MasterDataState As DataRowState) As Boolean
            ' This save has the same three-value request as the plafon master save, including a
            ' ByRef medicaltype_id that is read back at index one.
            Dim results() As Object = Me.Invoke("uiMstMedicalType_SaveMaster", New Object() {medicaltype_id, objTbl, MasterDataState})
            medicaltype_id = results(1)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstMedicalType_SaveMasterAsync(ByVal medicaltype_id As Object, ByVal objTbl As System.Data.DataTable, ByVal MasterDataState As DataRowState)
            Me.uiMstMedicalType_SaveMasterAsync(medicaltype_id, objTbl, MasterDataState, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstMedicalType_SaveMasterAsync(ByVal medicaltype_id As Object, ByVal objTbl As System.Data.DataTable, ByVal MasterDataState As DataRowState, ByVal userState As Object)
            If (Me.uiMstMedicalType_SaveMasterOperationCompleted Is Nothing) Then
                Me.uiMstMedicalType_SaveMasterOperationCompleted = AddressOf Me.OnuiMstMedicalType_SaveMasterOperationCompleted
            End If
            ' The id, table and state go out as in the blocking call. The returned id arrives only
            ' through the Completed event.
            Me.InvokeAsync("uiMstMedicalType_SaveMaster", New Object() {medicaltype_id, objTbl, MasterDataState}, Me.uiMstMedicalType_SaveMasterOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstMedicalType_SaveMasterOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstMedicalType_SaveMasterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstMedicalType_SaveMasterCompleted(Me, New uiMstMedicalType_SaveMasterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMedicalPlafon_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMedicalPlafon_Save(ByRef objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String) As Boolean
            ' Unlike the other saves, this one sends a whole DataSet and reads a DataSet back at
            ' index one, replacing the caller's variable. The Boolean is the only success signal.
            Dim results() As Object = Me.Invoke("uiMedicalPlafon_Save", New Object() {objdst, Employee_id, username})
            ' After this line, the caller holds the DataSet from the reply, not the one it passed
            ' in.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMedicalPlafon_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String)
            Me.uiMedicalPlafon_SaveAsync(objdst, Employee_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMedicalPlafon_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMedicalPlafon_SaveOperationCompleted Is Nothing) Then
                Me.uiMedicalPlafon_SaveOperationCompleted = AddressOf Me.OnuiMedicalPlafon_SaveOperationCompleted
            End If
            ' In the asynchronous form, objdst is ByVal, so the DataSet the server returns is
            ' reachable only through Results at index one.
            Me.InvokeAsync("uiMedicalPlafon_Save", New Object() {objdst, Employee_id, username}, Me.uiMedicalPlafon_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMedicalPlafon_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMedicalPlafon_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMedicalPlafon_SaveCompleted(Me, New uiMedicalPlafon_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMedicalPlafon_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMedicalPlafon_DeleteRow(ByVal employee_id As String) As Boolean
            ' This is a single-string request. The reply holds only the Boolean, because the
            ' operation has no ByRef parameters.
            Dim results() As Object = Me.Invoke("uiMedicalPlafon_DeleteRow", New Object() {employee_id})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMedicalPlafon_DeleteRowAsync(ByVal employee_id As String)
            Me.uiMedicalPlafon_DeleteRowAsync(employee_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMedicalPlafon_DeleteRowAsync(ByVal employee_id As String, ByVal userState As Object)
            If (Me.uiMedicalPlafon_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMedicalPlafon_DeleteRowOperationCompleted = AddressOf Me.OnuiMedicalPlafon_DeleteRowOperationCompleted
            End If
            ' Only employee_id is sent. The Completed event carries just the Boolean, an error or
            ' the cancellation.
            Me.InvokeAsync("uiMedicalPlafon_DeleteRow", New Object() {employee_id}, Me.uiMedicalPlafon_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMedicalPlafon_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMedicalPlafon_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMedicalPlafon_DeleteRowCompleted(Me, New uiMedicalPlafon_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUser_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstUser_DeleteRow(ByVal username As String) As Boolean
            ' This operation sends only username. The single Boolean in the reply is the whole
            ' result.
            Dim results() As Object = Me.Invoke("uiMstUser_DeleteRow", New Object() {username})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstUser_DeleteRowAsync(ByVal username As String)
            Me.uiMstUser_DeleteRowAsync(username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstUser_DeleteRowAsync(ByVal username As String, ByVal userState As Object)
            If (Me.uiMstUser_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstUser_DeleteRowOperationCompleted = AddressOf Me.OnuiMstUser_DeleteRowOperationCompleted
            End If
            ' The one-element request matches the blocking form.
            Me.InvokeAsync("uiMstUser_DeleteRow", New Object() {username}, Me.uiMstUser_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstUser_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstUser_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstUser_DeleteRowCompleted(Me, New uiMstUser_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnReimbursement_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnReimbursement_DeleteRow(ByVal rowIndex As Integer, ByVal medicalreimbursement_id As String, ByVal employee_id As String) As Boolean
            ' rowIndex is sent to the server as an Integer together with the two ids. This class
            ' does nothing with it locally, so matching an index to a row is left to the caller
            ' and the server.
            Dim results() As Object = Me.Invoke("uiTrnReimbursement_DeleteRow", New Object() {rowIndex, medicalreimbursement_id, employee_id})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnReimbursement_DeleteRowAsync(ByVal rowIndex As Integer, ByVal medicalreimbursement_id As String, ByVal employee_id As String)
            Me.uiTrnReimbursement_DeleteRowAsync(rowIndex, medicalreimbursement_id, employee_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnReimbursement_DeleteRowAsync(ByVal rowIndex As Integer, ByVal medicalreimbursement_id As String, ByVal employee_id As String, ByVal userState As Object)
            If (Me.uiTrnReimbursement_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiTrnReimbursement_DeleteRowOperationCompleted = AddressOf Me.OnuiTrnReimbursement_DeleteRowOperationCompleted
            End If
            ' The three values go out in the blocking order, with rowIndex first.
            Me.InvokeAsync("uiTrnReimbursement_DeleteRow", New Object() {rowIndex, medicalreimbursement_id, employee_id}, Me.uiTrnReimbursement_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnReimbursement_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnReimbursement_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnReimbursement_DeleteRowCompleted(Me, New uiTrnReimbursement_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstMedicalType_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstMedicalType_DeleteRow(ByVal rowIndex As Integer, ByVal medicaltype_id As String) As Boolean
            ' rowIndex and medicaltype_id are sent as the only two elements. No credentials
            ' accompany the delete.
            Dim results() As Object = Me.Invoke("uiMstMedicalType_DeleteRow", New Object() {rowIndex, medicaltype_id})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstMedicalType_DeleteRowAsync(ByVal rowIndex As Integer, ByVal medicaltype_id As String)
            Me.uiMstMedicalType_DeleteRowAsync(rowIndex, medicaltype_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstMedicalType_DeleteRowAsync(ByVal rowIndex As Integer, ByVal medicaltype_id As String, ByVal userState As Object)
            If (Me.uiMstMedicalType_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstMedicalType_DeleteRowOperationCompleted = AddressOf Me.OnuiMstMedicalType_DeleteRowOperationCompleted
            End If
            ' The two-element request mirrors the blocking call.
            Me.InvokeAsync("uiMstMedicalType_DeleteRow", New Object() {rowIndex, medicaltype_id}, Me.uiMstMedicalType_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstMedicalType_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstMedicalType_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstMedicalType_DeleteRowCompleted(Me, New uiMstMedicalType_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstmedicalplafon_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstmedicalplafon_DeleteRow(ByVal rowIndex As Integer, ByVal medicalplafon_id As String) As Boolean
            ' This has the same two-value shape as the medical type delete, but with
            ' medicalplafon_id. Only the operation name separates them on the server.
            Dim results() As Object = Me.Invoke("uiMstmedicalplafon_DeleteRow", New Object() {rowIndex, medicalplafon_id})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstmedicalplafon_DeleteRowAsync(ByVal rowIndex As Integer, ByVal medicalplafon_id As String)
            Me.uiMstmedicalplafon_DeleteRowAsync(rowIndex, medicalplafon_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstmedicalplafon_DeleteRowAsync(ByVal rowIndex As Integer, ByVal medicalplafon_id As String, ByVal userState As Object)
            If (Me.uiMstmedicalplafon_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstmedicalplafon_DeleteRowOperationCompleted = AddressOf Me.OnuiMstmedicalplafon_DeleteRowOperationCompleted
            End If
            ' rowIndex and medicalplafon_id are forwarded in the same order as in the blocking
            ' call.
            Me.InvokeAsync("uiMstmedicalplafon_DeleteRow", New Object() {rowIndex, medicalplafon_id}, Me.uiMstmedicalplafon_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstmedicalplafon_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstmedicalplafon_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstmedicalplafon_DeleteRowCompleted(Me, New uiMstmedicalplafon_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' This method passes straight to the base class. The framework finds the pending call
            ' by the userState object given to the Async overload that started it, so a distinct
            ' state object per call is needed to cancel one call among several.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' This function decides whether a URL names a service on the host localhost on a
        ''' non-system port. Nothing returns False before any parsing. Any other string must parse
        ''' as an absolute URI, or the Uri constructor throws. Both the constructor and the Url
        ''' setter depend on this test, so it sets when default credentials are turned on or off
        ''' automatically.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both tests must pass. A host of localhost with port 8080 gives True, and so does
            ' LOCALHOST with port 2000, because the comparison ignores case. A host of localhost
            ' with no port uses the scheme default, 80 for http, which is below 1024 and gives
            ' False. A numeric loopback address also gives False, because only the host name is
            ' compared. Port 1024 itself counts as local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
