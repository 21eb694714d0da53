' Client proxy for a SOAP web service over HTTP. For every remote operation there is a blocking
' method, two async overloads and a private callback. The blocking method calls the inherited
' Invoke and unpacks the object array it returns. The async overloads call InvokeAsync, and the
' callback turns the finished call into a typed Completed event. Arguments travel in a positional
' object array that must match the method signature, and replies put the return value at index 0
' followed by each ByRef parameter in declaration order. The endpoint comes from application
' settings in the constructor, and the shadowed Url and UseDefaultCredentials properties share a
' flag that records whether credentials were chosen by the caller or inferred for a local host.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsDalvoRio
    
    ''' <summary>
    ''' The binding attribute names the SOAP binding whose operations this class implements.
    ''' DebuggerStepThrough makes the debugger step over these members, and DesignerCategory("code")
    ''' opens the class as code rather than as a designer surface. The HTTP transport,
    ''' serialization, Invoke, InvokeAsync and CancelAsync all come from the inherited
    ''' SoapHttpClientProtocol.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsDalvoRioSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class wsDalvoRio
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Every field of this type caches the completion delegate for one operation. It stays
        ''' Nothing until that operation's first async call, which binds it to the matching private
        ''' On...OperationCompleted method. Later async calls on the same instance reuse that
        ''' delegate instead of allocating a new one.
        ''' </summary>
        Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillPageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillLimitOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' DataFillUserParam's callback has more to carry than most, because its reply holds two
        ''' ByRef values besides the return value; the delegate itself is set up like the others.
        ''' </summary>
        Private DataFillUserParamOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstUpload_SaveAbsenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstUpload_SavecutiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstAbsen_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstinsentif_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstPremi_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstlembur_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstAbsen_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstinsentif_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstPremi_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveReportAbsenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveReportInsentifOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveReportnonAbsenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveReportnonsalaryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstSalary_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstAsuransi_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstMpp_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstSalary_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstAsuransi_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstMpp_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstasuransi_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstMpp_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstsalary_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiInputabsen_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiInputAbsen_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiInputabsen_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstAbsen_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstinsentif_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstlembur_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstPremi_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstgaji_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstgaji_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstgaji_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstgaji_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetpayrollOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetblthOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetlemburOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetmppOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetGajidtlOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once caller code has assigned UseDefaultCredentials, or when the constructor found
        ''' a non-local endpoint. False only when the constructor itself turned default credentials
        ''' on for a local endpoint. The Url setter reads this flag to decide whether it may turn
        ''' them off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets up the endpoint and then decides on credentials. The order of the last steps
        ''' matters, because the UseDefaultCredentials setter also writes the flag.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url rather than MyBase.Url runs the shadowed setter. That
            ' setter changes credentials only when moving from a local to a non-local address, so
            ' here it effectively just stores the configured address.
            Me.Url = My.MySettings.Default.TELTETRA_wsDalvoRio_wsDalvoRio
            ' For a localhost address on a port of 1024 or above, requests carry the current
            ' user's default credentials. Any other address leaves the base default untouched.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must follow the assignment above, because the shadowed UseDefaultCredentials
                ' setter has just set the flag to True. Resetting it records the choice as
                ' inferred, which lets a later Url change to a remote host switch default
                ' credentials off again.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the flag is marked as if the caller had decided. As a
                ' result the Url setter never clears UseDefaultCredentials for this instance, even
                ' if the address later moves to localhost and back.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides rather than overrides the base property. Code holding this object through
        ''' a base-class reference sets MyBase.Url directly and skips the credential rule below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are cleared only when all three tests pass: the current
                ' address is local, the flag says the credentials were inferred, and the new
                ' address is not local. Example: moving from localhost:8080 to a remote host
                ' clears them. Moving to localhost:9090 keeps them, and if the caller ever
                ' assigned UseDefaultCredentials, nothing changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False. Going through
                    ' Me.UseDefaultCredentials would set the flag and mark the value as the
                    ' caller's own choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored only after the test, because the test has to see the
                ' old address still held in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like Url, this property shadows its base counterpart. Only assignments made through this
        ''' class's type reach the flag.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment marks the choice as explicit, even one that repeats the current
                ' value. After that the Url setter leaves UseDefaultCredentials alone for the rest
                ' of this instance's life.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Every Completed event in this list is raised at most once per finished async call of its
        ''' operation, by the matching private callback. VB keeps the handler list in a hidden field
        ''' named after the event with Event appended, such as HelloWorldCompletedEvent, and the
        ''' callbacks test that field. A result that finishes while no handler is attached is
        ''' dropped.
        ''' </summary>
        Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
        
        Public Event DataFillCompleted As DataFillCompletedEventHandler
        
        Public Event DataFillPageCompleted As DataFillPageCompletedEventHandler
        
        Public Event DataFillLimitCompleted As DataFillLimitCompletedEventHandler
        
        Public Event DataFillUserParamCompleted As DataFillUserParamCompletedEventHandler
        
        Public Event uiMstUpload_SaveAbsenCompleted As uiMstUpload_SaveAbsenCompletedEventHandler
        
        Public Event uiMstUpload_SavecutiCompleted As uiMstUpload_SavecutiCompletedEventHandler
        
        Public Event uiMstAbsen_OpenRowHeaderCompleted As uiMstAbsen_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstinsentif_OpenRowHeaderCompleted As uiMstinsentif_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstPremi_OpenRowHeaderCompleted As uiMstPremi_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstlembur_SaveCompleted As uiMstlembur_SaveCompletedEventHandler
        
        Public Event uiMstAbsen_SaveCompleted As uiMstAbsen_SaveCompletedEventHandler
        
        Public Event uiMstinsentif_SaveCompleted As uiMstinsentif_SaveCompletedEventHandler
        
        Public Event uiMstPremi_SaveCompleted As uiMstPremi_SaveCompletedEventHandler
        
        ''' <summary>
        ''' The report events follow the same rule as the others. The DataSet a report call returns
        ''' reaches the caller only through these events' arguments, because the async overloads
        ''' take the DataSet by value.
        ''' </summary>
        Public Event RetrieveReportAbsenCompleted As RetrieveReportAbsenCompletedEventHandler
        
        Public Event RetrieveReportInsentifCompleted As RetrieveReportInsentifCompletedEventHandler
        
        Public Event RetrieveReportnonAbsenCompleted As RetrieveReportnonAbsenCompletedEventHandler
        
        Public Event RetrieveReportnonsalaryCompleted As RetrieveReportnonsalaryCompletedEventHandler
        
        Public Event uiMstSalary_SaveCompleted As uiMstSalary_SaveCompletedEventHandler
        
        Public Event uiMstAsuransi_SaveCompleted As uiMstAsuransi_SaveCompletedEventHandler
        
        Public Event uiMstMpp_SaveCompleted As uiMstMpp_SaveCompletedEventHandler
        
        Public Event uiMstSalary_DeleteRowCompleted As uiMstSalary_DeleteRowCompletedEventHandler
        
        Public Event uiMstAsuransi_DeleteRowCompleted As uiMstAsuransi_DeleteRowCompletedEventHandler
        
        Public Event uiMstMpp_DeleteRowCompleted As uiMstMpp_DeleteRowCompletedEventHandler
        
        Public Event uiMstasuransi_OpenRowHeaderCompleted As uiMstasuransi_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstMpp_OpenRowHeaderCompleted As uiMstMpp_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstsalary_OpenRowHeaderCompleted As uiMstsalary_OpenRowHeaderCompletedEventHandler
        
        Public Event uiInputabsen_SaveCompleted As uiInputabsen_SaveCompletedEventHandler
        
        Public Event uiInputAbsen_OpenRowHeaderCompleted As uiInputAbsen_OpenRowHeaderCompletedEventHandler
        
        Public Event uiInputabsen_OpenRowDetilCompleted As uiInputabsen_OpenRowDetilCompletedEventHandler
        
        Public Event uiMstAbsen_OpenRowDetilCompleted As uiMstAbsen_OpenRowDetilCompletedEventHandler
        
        Public Event uiMstinsentif_OpenRowDetilCompleted As uiMstinsentif_OpenRowDetilCompletedEventHandler
        
        Public Event uiMstlembur_OpenRowDetilCompleted As uiMstlembur_OpenRowDetilCompletedEventHandler
        
        Public Event uiMstPremi_OpenRowDetilCompleted As uiMstPremi_OpenRowDetilCompletedEventHandler
        
        Public Event uiMstgaji_OpenRowDetilCompleted As uiMstgaji_OpenRowDetilCompletedEventHandler
        
        Public Event uiMstgaji_OpenRowHeaderCompleted As uiMstgaji_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstgaji_DeleteRowCompleted As uiMstgaji_DeleteRowCompletedEventHandler
        
        Public Event uiMstgaji_SaveCompleted As uiMstgaji_SaveCompletedEventHandler
        
        ''' <summary>
        ''' The Get... operations send no DataSet. Their events carry just the Boolean result, plus
        ''' the error, the cancellation flag and the user state.
        ''' </summary>
        Public Event GetpayrollCompleted As GetpayrollCompletedEventHandler
        
        Public Event GetblthCompleted As GetblthCompletedEventHandler
        
        Public Event GetlemburCompleted As GetlemburCompletedEventHandler
        
        Public Event GetmppCompleted As GetmppCompletedEventHandler
        
        Public Event GetGajidtlCompleted As GetGajidtlCompletedEventHandler
        
        ''' <summary>
        ''' Blocking call with no arguments that returns the string in the reply. A SOAP fault sent
        ''' by the server surfaces from Invoke as a SoapException, and transport failures surface as
        ''' the usual web exceptions.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HelloWorld", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            ' New Object(-1) {} creates an array whose upper bound is -1, meaning zero elements.
            ' The first argument to Invoke must equal this method's name, because the base class
            ' finds the SOAP attribute by looking up that name on this class. Renaming the method
            ' without the string breaks the call.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            ' Index 0 of the reply array is the operation's return value.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so HelloWorldCompleted reports Nothing as its UserState and
        ''' the caller can't tell overlapping calls apart by state.
        ''' </summary>
        Public Overloads Sub HelloWorldAsync()
            Me.HelloWorldAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns as soon as the request is started, and the string arrives later through
        ''' HelloWorldCompleted. userState comes back unchanged in the event arguments and is the
        ''' key CancelAsync matches against.
        ''' </summary>
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            ' Lazy set-up: the delegate is created on the first async HelloWorld call and kept in
            ' the field for later ones.
            If (Me.HelloWorldOperationCompleted Is Nothing) Then
                Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
            End If
            ' InvokeAsync calls the delegate when the call ends, whether it succeeded, failed or
            ' was cancelled. It posts the delegate through the synchronization context current
            ' when the call started, so a caller on a UI thread receives the event on that thread.
            Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is the InvokeCompletedEventArgs the base class hands to the delegate. The cast
        ''' recovers it so its four parts can be copied into the typed event arguments.
        ''' </summary>
        Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
            ' With no handler attached, nothing else happens and the result of the call is
            ' discarded.
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. A handler
                ' should check Error and Cancelled before it reads the result.
                RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call that sends a DataSet plus six strings and gets back a Boolean and a
        ''' DataSet. Because dataset is ByRef, the caller's variable afterwards refers to the
        ''' DataSet deserialized from the reply, not to the object that was passed in.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFill(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The seven values go in signature order: dataset, procedure, criteria, channel_id,
            ' username, usernameweb, user_password. Wrapped literal style writes each one as a
            ' child element of the request wrapper, so this array must stay aligned with the
            ' parameter list.
            Dim results() As Object = Me.Invoke("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password})
            ' Index 1 is the first ByRef parameter as returned by the server. Copying it back into
            ' dataset is what makes the ByRef modifier work across the wire.
            dataset = CType(results(1),System.Data.DataSet)
            ' The return value is read after dataset has already been reassigned, so the caller's
            ' variable is updated even if this final cast fails.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The async forms take dataset ByVal, so the caller's variable is never replaced. The
        ''' server's DataSet reaches the caller only inside the Results handed to DataFillCompleted.
        ''' </summary>
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.DataFillAsync(dataset, procedure, criteria, channel_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns at once. Several DataFill calls can run together, sharing
        ''' one callback, and userState is what tells them apart in DataFillCompleted.
        ''' </summary>
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.DataFillOperationCompleted Is Nothing) Then
                Me.DataFillOperationCompleted = AddressOf Me.OnDataFillOperationCompleted
            End If
            ' Sends the same seven values in the same order as the blocking call. Any change to
            ' DataFill's parameters must be made in both arrays.
            Me.InvokeAsync("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password}, Me.DataFillOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished DataFill call from the base class and forwards it as
        ''' DataFillCompleted.
        ''' </summary>
        Private Sub OnDataFillOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' For a successful call, Results holds the Boolean at index 0 and the DataSet at
                ' index 1, the same layout the blocking method reads.
                RaiseEvent DataFillCompleted(Me, New DataFillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Paged form of DataFill. The two Integer values currpage and page sit between criteria
        ''' and channel_id, giving nine values in all, and the reply is read the same way as
        ''' DataFill's.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillPage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillPage(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The array order is dataset, procedure, criteria, currpage, page, channel_id,
            ' username, usernameweb, user_password. Swapping currpage and page would still
            ' compile, since both are Integer, but the server would receive them reversed.
            Dim results() As Object = Me.Invoke("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password})
            ' The DataSet in the reply replaces the caller's one, exactly as in DataFill.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The ByVal DataSet overload with a Nothing user state. The paged rows arrive only through
        ''' DataFillPageCompleted.
        ''' </summary>
        Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.DataFillPageAsync(dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds the shared DataFillPage delegate and then starts the nine-value request.
        ''' </summary>
        Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.DataFillPageOperationCompleted Is Nothing) Then
                Me.DataFillPageOperationCompleted = AddressOf Me.OnDataFillPageOperationCompleted
            End If
            ' The values are passed in the order of the blocking call, so both arrays change
            ' together when the signature changes.
            Me.InvokeAsync("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password}, Me.DataFillPageOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillPageOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillPageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results layout matches the blocking call: the Boolean at index 0 and the
                ' returned DataSet at index 1.
                RaiseEvent DataFillPageCompleted(Me, New DataFillPageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five-argument variant that carries an Integer limit and a channel_id but no username,
        ''' usernameweb or user_password. It still replaces the caller's DataSet from the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillLimit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillLimit(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String) As Boolean
            ' The order is dataset, procedure, criteria, limit, channel_id.
            Dim results() As Object = Me.Invoke("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id})
            ' As with the other DataFill calls, index 1 is the DataSet returned by the server.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState. The caller's DataSet is not replaced, and the
        ''' server's DataSet arrives through DataFillLimitCompleted.
        ''' </summary>
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String)
            Me.DataFillLimitAsync(dataset, procedure, criteria, limit, channel_id, Nothing)
        End Sub
        
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String, ByVal userState As Object)
            If (Me.DataFillLimitOperationCompleted Is Nothing) Then
                Me.DataFillLimitOperationCompleted = AddressOf Me.OnDataFillLimitOperationCompleted
            End If
            ' Starts the five-value request with the lazily created DataFillLimit delegate.
            Me.InvokeAsync("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id}, Me.DataFillLimitOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillLimitOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillLimitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' When this call succeeds, Results holds the Boolean at index 0 and the DataSet at
                ' index 1.
                RaiseEvent DataFillLimitCompleted(Me, New DataFillLimitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation here with two ByRef parameters, dataset and the Double slength. Both
        ''' are sent to the server and both are overwritten from the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillUserParam", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillUserParam(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByRef slength As Double) As Boolean
            ' The five values are dataset, procedure, user, criteria and slength. Note that user
            ' comes before criteria here, unlike the other DataFill calls, where criteria follows
            ' procedure.
            Dim results() As Object = Me.Invoke("DataFillUserParam", New Object() {dataset, procedure, user, criteria, slength})
            ' The reply lists the return value first and then the ByRef parameters in declaration
            ' order, which puts dataset at index 1.
            dataset = CType(results(1),System.Data.DataSet)
            ' slength is at index 2 because it is the second ByRef parameter. Example: a reply of
            ' True, a DataSet and 42.0 leaves slength at 42.0 and the function returning True.
            slength = CType(results(2),Double)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' In the async forms slength is ByVal, so the caller's Double stays unchanged. The
        ''' server's value is at index 2 of the Results given to DataFillUserParamCompleted.
        ''' </summary>
        Public Overloads Sub DataFillUserParamAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal slength As Double)
            Me.DataFillUserParamAsync(dataset, procedure, user, criteria, slength, Nothing)
        End Sub
        
        Public Overloads Sub DataFillUserParamAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal slength As Double, ByVal userState As Object)
            If (Me.DataFillUserParamOperationCompleted Is Nothing) Then
                Me.DataFillUserParamOperationCompleted = AddressOf Me.OnDataFillUserParamOperationCompleted
            End If
            ' The same five values in the same order as the blocking call.
            Me.InvokeAsync("DataFillUserParam", New Object() {dataset, procedure, user, criteria, slength}, Me.DataFillUserParamOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillUserParamOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillUserParamCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' For a successful call, Results here has three entries: the Boolean, the DataSet
                ' and the Double.
                RaiseEvent DataFillUserParamCompleted(Me, New DataFillUserParamCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends nineteen scalar values and receives only a Boolean, with no DataSet in either
        ''' direction. Three leading strings (nik, tahun, bulan) are followed by fourteen Decimal
        ''' values and then two strings (salary_id, username).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUpload_SaveAbsen", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstUpload_SaveAbsen(ByVal nik As String, ByVal tahun As String, ByVal bulan As String, ByVal q As Decimal, ByVal menit As Decimal, ByVal cuti As Decimal, ByVal sakit As Decimal, ByVal izin As Decimal, ByVal tk As Decimal, ByVal hdr As Decimal, ByVal hakcuti As Decimal, ByVal dipakai As Decimal, ByVal sisacuti As Decimal, ByVal shift As Decimal, ByVal uangshift As Decimal, ByVal jmljamlembur As Decimal, ByVal uangmknlembur As Decimal, ByVal salary_id As String, ByVal username As String) As Boolean
            ' Because every parameter is ByVal, only index 0 is read from the reply. Adding,
            ' dropping or reordering a parameter needs the same change here, in the signature and
            ' in the async array.
            Dim results() As Object = Me.Invoke("uiMstUpload_SaveAbsen", New Object() {nik, tahun, bulan, q, menit, cuti, sakit, izin, tk, hdr, hakcuti, dipakai, sisacuti, shift, uangshift, jmljamlembur, uangmknlembur, salary_id, username})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards all nineteen values unchanged, with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub uiMstUpload_SaveAbsenAsync(ByVal nik As String, ByVal tahun As String, ByVal bulan As String, ByVal q As Decimal, ByVal menit As Decimal, ByVal cuti As Decimal, ByVal sakit As Decimal, ByVal izin As Decimal, ByVal tk As Decimal, ByVal hdr As Decimal, ByVal hakcuti As Decimal, ByVal dipakai As Decimal, ByVal sisacuti As Decimal, ByVal shift As Decimal, ByVal uangshift As Decimal, ByVal jmljamlembur As Decimal, ByVal uangmknlembur As Decimal, ByVal salary_id As String, ByVal username As String)
            Me.uiMstUpload_SaveAbsenAsync(nik, tahun, bulan, q, menit, cuti, sakit, izin, tk, hdr, hakcuti, dipakai, sisacuti, shift, uangshift, jmljamlembur, uangmknlembur, salary_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form with the same nineteen parameters plus userState. Completion is reported
        ''' through uiMstUpload_SaveAbsenCompleted.
        ''' </summary>
        Public Overloads Sub uiMstUpload_SaveAbsenAsync(ByVal nik As String, ByVal tahun As String, ByVal bulan As String, ByVal q As Decimal, ByVal menit As Decimal, ByVal cuti As Decimal, ByVal sakit As Decimal, ByVal izin As Decimal, ByVal tk As Decimal, ByVal hdr As Decimal, ByVal hakcuti As Decimal, ByVal dipakai As Decimal, ByVal sisacuti As Decimal, ByVal shift As Decimal, ByVal uangshift As Decimal, ByVal jmljamlembur As Decimal, ByVal uangmknlembur As Decimal, ByVal salary_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstUpload_SaveAbsenOperationCompleted Is Nothing) Then
                Me.uiMstUpload_SaveAbsenOperationCompleted = AddressOf Me.OnuiMstUpload_SaveAbsenOperationCompleted
            End If
            ' The nineteen values are listed in the same order as the blocking call's array.
            ' Because the fourteen Decimals are adjacent and share a type, a misplaced one still
            ' compiles, so the order has to be checked by eye.
            Me.InvokeAsync("uiMstUpload_SaveAbsen", New Object() {nik, tahun, bulan, q, menit, cuti, sakit, izin, tk, hdr, hakcuti, dipakai, sisacuti, shift, uangshift, jmljamlembur, uangmknlembur, salary_id, username}, Me.uiMstUpload_SaveAbsenOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstUpload_SaveAbsenOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstUpload_SaveAbsenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results carries just the Boolean at index 0 for this operation.
                RaiseEvent uiMstUpload_SaveAbsenCompleted(Me, New uiMstUpload_SaveAbsenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Four values, with Jml_cuti as an Integer between tahun and username. The call returns
        ''' only the Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUpload_Savecuti", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstUpload_Savecuti(ByVal nik As String, ByVal tahun As String, ByVal Jml_cuti As Integer, ByVal username As String) As Boolean
            ' The order is nik, tahun, Jml_cuti, username, and nothing is read back except index
            ' 0.
            Dim results() As Object = Me.Invoke("uiMstUpload_Savecuti", New Object() {nik, tahun, Jml_cuti, username})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Convenience overload with a Nothing user state for the four-value save.
        ''' </summary>
        Public Overloads Sub uiMstUpload_SavecutiAsync(ByVal nik As String, ByVal tahun As String, ByVal Jml_cuti As Integer, ByVal username As String)
            Me.uiMstUpload_SavecutiAsync(nik, tahun, Jml_cuti, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the four-value save. The outcome arrives in uiMstUpload_SavecutiCompleted.
        ''' </summary>
        Public Overloads Sub uiMstUpload_SavecutiAsync(ByVal nik As String, ByVal tahun As String, ByVal Jml_cuti As Integer, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstUpload_SavecutiOperationCompleted Is Nothing) Then
                Me.uiMstUpload_SavecutiOperationCompleted = AddressOf Me.OnuiMstUpload_SavecutiOperationCompleted
            End If
            Me.InvokeAsync("uiMstUpload_Savecuti", New Object() {nik, tahun, Jml_cuti, username}, Me.uiMstUpload_SavecutiOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstUpload_SavecutiOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstUpload_SavecutiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the single Boolean returned by the server.
                RaiseEvent uiMstUpload_SavecutiCompleted(Me, New uiMstUpload_SavecutiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Header lookup that sends a DataSet with Employee_id, username, usernameweb and
        ''' user_password. The server's DataSet then replaces the caller's. The insentif, Premi and
        ''' uiInputAbsen header calls share this five-parameter shape; only the operation name
        ''' differs, and that name selects the server method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAbsen_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstAbsen_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The DataSet goes first, followed by the four strings in signature order.
            Dim results() As Object = Me.Invoke("uiMstAbsen_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password})
            ' The reply's DataSet, at index 1, overwrites the variable the caller passed ByRef.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Async shortcut with a Nothing user state. The caller's DataSet is left untouched.
        ''' </summary>
        Public Overloads Sub uiMstAbsen_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstAbsen_OpenRowHeaderAsync(dataset, Employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the uiMstAbsen_OpenRowHeader delegate and then starts the request.
        ''' </summary>
        Public Overloads Sub uiMstAbsen_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstAbsen_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstAbsen_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstAbsen_OpenRowHeaderOperationCompleted
            End If
            Me.InvokeAsync("uiMstAbsen_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password}, Me.uiMstAbsen_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstAbsen_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstAbsen_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A successful reply gives Results with the Boolean at index 0 and the DataSet at
                ' index 1.
                RaiseEvent uiMstAbsen_OpenRowHeaderCompleted(Me, New uiMstAbsen_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as uiMstAbsen_OpenRowHeader. Only the operation name, which selects the
        ''' server method, is different.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstinsentif_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstinsentif_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The five values are sent in signature order, with the DataSet first.
            Dim results() As Object = Me.Invoke("uiMstinsentif_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password})
            ' The caller's DataSet variable is replaced by the one in the reply.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The Nothing user state means handlers of uiMstinsentif_OpenRowHeaderCompleted get no
        ''' caller context back.
        ''' </summary>
        Public Overloads Sub uiMstinsentif_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstinsentif_OpenRowHeaderAsync(dataset, Employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the insentif header request with its own cached delegate.
        ''' </summary>
        Public Overloads Sub uiMstinsentif_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstinsentif_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstinsentif_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstinsentif_OpenRowHeaderOperationCompleted
            End If
            Me.InvokeAsync("uiMstinsentif_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password}, Me.uiMstinsentif_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstinsentif_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstinsentif_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, the DataSet is at index 1 of the Results passed along here.
                RaiseEvent uiMstinsentif_OpenRowHeaderCompleted(Me, New uiMstinsentif_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Third call with the five-value header shape. It replaces the caller's DataSet with the
        ''' reply's and returns the server's Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstPremi_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstPremi_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The array order is dataset, Employee_id, username, usernameweb, user_password.
            Dim results() As Object = Me.Invoke("uiMstPremi_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub uiMstPremi_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstPremi_OpenRowHeaderAsync(dataset, Employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' The async form passes the DataSet by value. The server's copy arrives via
        ''' uiMstPremi_OpenRowHeaderCompleted.
        ''' </summary>
        Public Overloads Sub uiMstPremi_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstPremi_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstPremi_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstPremi_OpenRowHeaderOperationCompleted
            End If
            ' Sends the same five values that the blocking call does.
            Me.InvokeAsync("uiMstPremi_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password}, Me.uiMstPremi_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstPremi_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstPremi_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results mirrors the blocking reply layout: the Boolean, then the DataSet.
                RaiseEvent uiMstPremi_OpenRowHeaderCompleted(Me, New uiMstPremi_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Save call whose DataSet parameter is named objdst, with a person identifier named
        ''' Employee_personalid. objdst is sent to the server and then overwritten with the DataSet
        ''' in the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstlembur_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstlembur_Save(ByRef objdst As System.Data.DataSet, ByVal Employee_personalid As String, ByVal username As String) As Boolean
            ' Three values: objdst, Employee_personalid, username. No usernameweb or user_password
            ' is sent.
            Dim results() As Object = Me.Invoke("uiMstlembur_Save", New Object() {objdst, Employee_personalid, username})
            ' After a successful call, objdst refers to the reply's DataSet rather than the one
            ' that was sent.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Async shortcut with a Nothing user state. The caller keeps its own objdst, because the
        ''' async path passes it by value.
        ''' </summary>
        Public Overloads Sub uiMstlembur_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_personalid As String, ByVal username As String)
            Me.uiMstlembur_SaveAsync(objdst, Employee_personalid, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' The result of this save arrives in uiMstlembur_SaveCompleted and is matched to the
        ''' caller by userState.
        ''' </summary>
        Public Overloads Sub uiMstlembur_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_personalid As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstlembur_SaveOperationCompleted Is Nothing) Then
                Me.uiMstlembur_SaveOperationCompleted = AddressOf Me.OnuiMstlembur_SaveOperationCompleted
            End If
            ' Sends the same three values in the same order as the blocking call.
            Me.InvokeAsync("uiMstlembur_Save", New Object() {objdst, Employee_personalid, username}, Me.uiMstlembur_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstlembur_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstlembur_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, Results holds the Boolean and the returned DataSet.
                RaiseEvent uiMstlembur_SaveCompleted(Me, New uiMstlembur_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same three-value save shape as uiMstlembur_Save, also keyed by Employee_personalid. Only
        ''' the operation name differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAbsen_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstAbsen_Save(ByRef objdst As System.Data.DataSet, ByVal Employee_personalid As String, ByVal username As String) As Boolean
            ' Sends objdst, Employee_personalid and username in that order.
            Dim results() As Object = Me.Invoke("uiMstAbsen_Save", New Object() {objdst, Employee_personalid, username})
            ' Index 1 carries the saved DataSet back into the caller's objdst.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub uiMstAbsen_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_personalid As String, ByVal username As String)
            Me.uiMstAbsen_SaveAsync(objdst, Employee_personalid, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the save and returns before the server responds.
        ''' </summary>
        Public Overloads Sub uiMstAbsen_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_personalid As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstAbsen_SaveOperationCompleted Is Nothing) Then
                Me.uiMstAbsen_SaveOperationCompleted = AddressOf Me.OnuiMstAbsen_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstAbsen_Save", New Object() {objdst, Employee_personalid, username}, Me.uiMstAbsen_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstAbsen_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstAbsen_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, the Boolean is at index 0 of the forwarded Results and the DataSet
                ' at index 1.
                RaiseEvent uiMstAbsen_SaveCompleted(Me, New uiMstAbsen_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three-value save that identifies the record with Employee_id rather than
        ''' Employee_personalid. Like the other saves, it replaces objdst from the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstinsentif_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstinsentif_Save(ByRef objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String) As Boolean
            ' The order is objdst, Employee_id, username.
            Dim results() As Object = Me.Invoke("uiMstinsentif_Save", New Object() {objdst, Employee_id, username})
            ' The reply's DataSet overwrites the caller's objdst.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Nothing is passed as the user state.
        ''' </summary>
        Public Overloads Sub uiMstinsentif_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String)
            Me.uiMstinsentif_SaveAsync(objdst, Employee_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous save. The outcome comes through uiMstinsentif_SaveCompleted.
        ''' </summary>
        Public Overloads Sub uiMstinsentif_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstinsentif_SaveOperationCompleted Is Nothing) Then
                Me.uiMstinsentif_SaveOperationCompleted = AddressOf Me.OnuiMstinsentif_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstinsentif_Save", New Object() {objdst, Employee_id, username}, Me.uiMstinsentif_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstinsentif_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstinsentif_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results passed along keep the reply layout: the Boolean, then the DataSet.
                RaiseEvent uiMstinsentif_SaveCompleted(Me, New uiMstinsentif_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Save with the same layout as uiMstinsentif_Save, keyed by Employee_id and returning a
        ''' replacement DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstPremi_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstPremi_Save(ByRef objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String) As Boolean
            ' Three values in signature order.
            Dim results() As Object = Me.Invoke("uiMstPremi_Save", New Object() {objdst, Employee_id, username})
            ' objdst now refers to the DataSet the server sent back.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Convenience overload with a Nothing user state.
        ''' </summary>
        Public Overloads Sub uiMstPremi_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String)
            Me.uiMstPremi_SaveAsync(objdst, Employee_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the delegate for this save and starts the request.
        ''' </summary>
        Public Overloads Sub uiMstPremi_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstPremi_SaveOperationCompleted Is Nothing) Then
                Me.uiMstPremi_SaveOperationCompleted = AddressOf Me.OnuiMstPremi_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstPremi_Save", New Object() {objdst, Employee_id, username}, Me.uiMstPremi_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstPremi_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstPremi_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, Results has the Boolean at index 0 and the DataSet at index 1.
                RaiseEvent uiMstPremi_SaveCompleted(Me, New uiMstPremi_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Report query over a period, filtered by department_id and unit_id. It takes eight values
        ''' and fills the caller's DataSet from the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportAbsen", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReportAbsen(ByRef dataset As System.Data.DataSet, ByVal department_id As String, ByVal tahun As String, ByVal bulan As String, ByVal unit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The order is dataset, department_id, tahun, bulan, unit_id, username, usernameweb,
            ' user_password. tahun comes before bulan here, whereas RetrieveReportnonAbsen takes
            ' them the other way round.
            Dim results() As Object = Me.Invoke("RetrieveReportAbsen", New Object() {dataset, department_id, tahun, bulan, unit_id, username, usernameweb, user_password})
            ' The report rows come back in the reply's DataSet, which replaces the one passed in.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Shortcut with a Nothing user state. The report DataSet arrives only through
        ''' RetrieveReportAbsenCompleted.
        ''' </summary>
        Public Overloads Sub RetrieveReportAbsenAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal tahun As String, ByVal bulan As String, ByVal unit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.RetrieveReportAbsenAsync(dataset, department_id, tahun, bulan, unit_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the report request and returns immediately.
        ''' </summary>
        Public Overloads Sub RetrieveReportAbsenAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal tahun As String, ByVal bulan As String, ByVal unit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.RetrieveReportAbsenOperationCompleted Is Nothing) Then
                Me.RetrieveReportAbsenOperationCompleted = AddressOf Me.OnRetrieveReportAbsenOperationCompleted
            End If
            ' Sends the same eight values in the same order, tahun before bulan.
            Me.InvokeAsync("RetrieveReportAbsen", New Object() {dataset, department_id, tahun, bulan, unit_id, username, usernameweb, user_password}, Me.RetrieveReportAbsenOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveReportAbsenOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveReportAbsenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, the report DataSet is at index 1 of Results.
                RaiseEvent RetrieveReportAbsenCompleted(Me, New RetrieveReportAbsenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Report query that takes a criteria string in place of department and unit identifiers,
        ''' followed by tahun and bulan and the three user values. Seven values in all.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportInsentif", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReportInsentif(ByRef dataset As System.Data.DataSet, ByVal criteria As String, ByVal tahun As String, ByVal bulan As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The order is dataset, criteria, tahun, bulan, username, usernameweb, user_password.
            Dim results() As Object = Me.Invoke("RetrieveReportInsentif", New Object() {dataset, criteria, tahun, bulan, username, usernameweb, user_password})
            ' The report DataSet from the reply replaces the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub RetrieveReportInsentifAsync(ByVal dataset As System.Data.DataSet, ByVal criteria As String, ByVal tahun As String, ByVal bulan As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.RetrieveReportInsentifAsync(dataset, criteria, tahun, bulan, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous report request. The DataSet argument is sent but not replaced on the
        ''' caller's side.
        ''' </summary>
        Public Overloads Sub RetrieveReportInsentifAsync(ByVal dataset As System.Data.DataSet, ByVal criteria As String, ByVal tahun As String, ByVal bulan As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.RetrieveReportInsentifOperationCompleted Is Nothing) Then
                Me.RetrieveReportInsentifOperationCompleted = AddressOf Me.OnRetrieveReportInsentifOperationCompleted
            End If
            Me.InvokeAsync("RetrieveReportInsentif", New Object() {dataset, criteria, tahun, bulan, username, usernameweb, user_password}, Me.RetrieveReportInsentifOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveReportInsentifOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveReportInsentifCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, Results holds the Boolean and the report DataSet.
                RaiseEvent RetrieveReportInsentifCompleted(Me, New RetrieveReportInsentifCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Report query with seven values. Here bulan comes before tahun, the reverse of
        ''' RetrieveReportAbsen. Both are strings, so swapping them at a call site compiles and
        ''' sends the values to the wrong parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportnonAbsen", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReportnonAbsen(ByRef dataset As System.Data.DataSet, ByVal department_id As String, ByVal bulan As String, ByVal tahun As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The order is dataset, department_id, bulan, tahun, username, usernameweb,
            ' user_password.
            Dim results() As Object = Me.Invoke("RetrieveReportnonAbsen", New Object() {dataset, department_id, bulan, tahun, username, usernameweb, user_password})
            ' The reply's DataSet replaces the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The async overloads keep the same bulan-before-tahun order as the blocking call.
        ''' </summary>
        Public Overloads Sub RetrieveReportnonAbsenAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal bulan As String, ByVal tahun As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.RetrieveReportnonAbsenAsync(dataset, department_id, bulan, tahun, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the request and returns before the report is ready.
        ''' </summary>
        Public Overloads Sub RetrieveReportnonAbsenAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal bulan As String, ByVal tahun As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.RetrieveReportnonAbsenOperationCompleted Is Nothing) Then
                Me.RetrieveReportnonAbsenOperationCompleted = AddressOf Me.OnRetrieveReportnonAbsenOperationCompleted
            End If
            ' The array mirrors the blocking call, with bulan at position 2 and tahun at position
            ' 3.
            Me.InvokeAsync("RetrieveReportnonAbsen", New Object() {dataset, department_id, bulan, tahun, username, usernameweb, user_password}, Me.RetrieveReportnonAbsenOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveReportnonAbsenOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveReportnonAbsenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, the report DataSet is at index 1 of the forwarded Results.
                RaiseEvent RetrieveReportnonAbsenCompleted(Me, New RetrieveReportnonAbsenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Report query without a period. It sends department_id and unit_id plus the three user
        ''' values, six values including the DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportnonsalary", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReportnonsalary(ByRef dataset As System.Data.DataSet, ByVal department_id As String, ByVal unit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The order is dataset, department_id, unit_id, username, usernameweb, user_password.
            Dim results() As Object = Me.Invoke("RetrieveReportnonsalary", New Object() {dataset, department_id, unit_id, username, usernameweb, user_password})
            ' The report DataSet in the reply overwrites the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub RetrieveReportnonsalaryAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal unit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.RetrieveReportnonsalaryAsync(dataset, department_id, unit_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of the report request, reported through
        ''' RetrieveReportnonsalaryCompleted.
        ''' </summary>
        Public Overloads Sub RetrieveReportnonsalaryAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal unit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.RetrieveReportnonsalaryOperationCompleted Is Nothing) Then
                Me.RetrieveReportnonsalaryOperationCompleted = AddressOf Me.OnRetrieveReportnonsalaryOperationCompleted
            End If
            Me.InvokeAsync("RetrieveReportnonsalary", New Object() {dataset, department_id, unit_id, username, usernameweb, user_password}, Me.RetrieveReportnonsalaryOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveReportnonsalaryOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveReportnonsalaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, Results carries the Boolean and the report DataSet.
                RaiseEvent RetrieveReportnonsalaryCompleted(Me, New RetrieveReportnonsalaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Save keyed by salary_id as a String. It sends objdst and username, then replaces objdst
        ''' from the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstSalary_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstSalary_Save(ByRef objdst As System.Data.DataSet, ByVal salary_id As String, ByVal username As String) As Boolean
            ' Sends objdst, salary_id, username.
            Dim results() As Object = Me.Invoke("uiMstSalary_Save", New Object() {objdst, salary_id, username})
            ' objdst is overwritten with the DataSet the server returns.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Convenience overload with a Nothing user state.
        ''' </summary>
        Public Overloads Sub uiMstSalary_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal salary_id As String, ByVal username As String)
            Me.uiMstSalary_SaveAsync(objdst, salary_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the save. The caller's objdst stays the object it passed.
        ''' </summary>
        Public Overloads Sub uiMstSalary_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal salary_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstSalary_SaveOperationCompleted Is Nothing) Then
                Me.uiMstSalary_SaveOperationCompleted = AddressOf Me.OnuiMstSalary_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstSalary_Save", New Object() {objdst, salary_id, username}, Me.uiMstSalary_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstSalary_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstSalary_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, the saved DataSet is at index 1 of the forwarded Results.
                RaiseEvent uiMstSalary_SaveCompleted(Me, New uiMstSalary_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Save keyed by asuransi_id as a String, with the same three-value shape as
        ''' uiMstSalary_Save.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAsuransi_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstAsuransi_Save(ByRef objdst As System.Data.DataSet, ByVal asuransi_id As String, ByVal username As String) As Boolean
            ' Sends objdst, asuransi_id, username.
            Dim results() As Object = Me.Invoke("uiMstAsuransi_Save", New Object() {objdst, asuransi_id, username})
            ' The reply's DataSet replaces objdst.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub uiMstAsuransi_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal asuransi_id As String, ByVal username As String)
            Me.uiMstAsuransi_SaveAsync(objdst, asuransi_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous save, reported through uiMstAsuransi_SaveCompleted.
        ''' </summary>
        Public Overloads Sub uiMstAsuransi_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal asuransi_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstAsuransi_SaveOperationCompleted Is Nothing) Then
                Me.uiMstAsuransi_SaveOperationCompleted = AddressOf Me.OnuiMstAsuransi_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstAsuransi_Save", New Object() {objdst, asuransi_id, username}, Me.uiMstAsuransi_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstAsuransi_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstAsuransi_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, Results holds the Boolean and the DataSet.
                RaiseEvent uiMstAsuransi_SaveCompleted(Me, New uiMstAsuransi_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Save keyed by mpp_id as a String, with the same three-value shape as the other master
        ''' saves.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstMpp_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstMpp_Save(ByRef objdst As System.Data.DataSet, ByVal mpp_id As String, ByVal username As String) As Boolean
            ' Sends objdst, mpp_id, username.
            Dim results() As Object = Me.Invoke("uiMstMpp_Save", New Object() {objdst, mpp_id, username})
            ' objdst now refers to the DataSet in the reply.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Shortcut with a Nothing user state.
        ''' </summary>
        Public Overloads Sub uiMstMpp_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal mpp_id As String, ByVal username As String)
            Me.uiMstMpp_SaveAsync(objdst, mpp_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates this save's delegate and starts the request.
        ''' </summary>
        Public Overloads Sub uiMstMpp_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal mpp_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstMpp_SaveOperationCompleted Is Nothing) Then
                Me.uiMstMpp_SaveOperationCompleted = AddressOf Me.OnuiMstMpp_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstMpp_Save", New Object() {objdst, mpp_id, username}, Me.uiMstMpp_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstMpp_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstMpp_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, index 1 of the forwarded Results holds the DataSet.
                RaiseEvent uiMstMpp_SaveCompleted(Me, New uiMstMpp_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Deletion that sends only salary_id, with no DataSet and no user name, and returns the
        ''' server's Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstSalary_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstSalary_DeleteRow(ByVal salary_id As String) As Boolean
            ' A one-element array, because the operation has a single parameter.
            Dim results() As Object = Me.Invoke("uiMstSalary_DeleteRow", New Object() {salary_id})
            ' Only the Boolean is read, since nothing is passed ByRef.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub uiMstSalary_DeleteRowAsync(ByVal salary_id As String)
            Me.uiMstSalary_DeleteRowAsync(salary_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous delete. The Boolean arrives through uiMstSalary_DeleteRowCompleted.
        ''' </summary>
        Public Overloads Sub uiMstSalary_DeleteRowAsync(ByVal salary_id As String, ByVal userState As Object)
            If (Me.uiMstSalary_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstSalary_DeleteRowOperationCompleted = AddressOf Me.OnuiMstSalary_DeleteRowOperationCompleted
            End If
            Me.InvokeAsync("uiMstSalary_DeleteRow", New Object() {salary_id}, Me.uiMstSalary_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstSalary_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstSalary_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results carries only the Boolean at index 0.
                RaiseEvent uiMstSalary_DeleteRowCompleted(Me, New uiMstSalary_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-value delete keyed by asuransi_id as a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAsuransi_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstAsuransi_DeleteRow(ByVal asuransi_id As String) As Boolean
            ' The array holds just asuransi_id.
            Dim results() As Object = Me.Invoke("uiMstAsuransi_DeleteRow", New Object() {asuransi_id})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Shortcut with a Nothing user state.
        ''' </summary>
        Public Overloads Sub uiMstAsuransi_DeleteRowAsync(ByVal asuransi_id As String)
            Me.uiMstAsuransi_DeleteRowAsync(asuransi_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the delete and returns at once.
        ''' </summary>
        Public Overloads Sub uiMstAsuransi_DeleteRowAsync(ByVal asuransi_id As String, ByVal userState As Object)
            If (Me.uiMstAsuransi_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstAsuransi_DeleteRowOperationCompleted = AddressOf Me.OnuiMstAsuransi_DeleteRowOperationCompleted
            End If
            Me.InvokeAsync("uiMstAsuransi_DeleteRow", New Object() {asuransi_id}, Me.uiMstAsuransi_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstAsuransi_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstAsuransi_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds only the Boolean.
                RaiseEvent uiMstAsuransi_DeleteRowCompleted(Me, New uiMstAsuransi_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-value delete keyed by mpp_id as a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstMpp_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstMpp_DeleteRow(ByVal mpp_id As String) As Boolean
            ' The array holds just mpp_id.
            Dim results() As Object = Me.Invoke("uiMstMpp_DeleteRow", New Object() {mpp_id})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub uiMstMpp_DeleteRowAsync(ByVal mpp_id As String)
            Me.uiMstMpp_DeleteRowAsync(mpp_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of the delete, reported through uiMstMpp_DeleteRowCompleted.
        ''' </summary>
        Public Overloads Sub uiMstMpp_DeleteRowAsync(ByVal mpp_id As String, ByVal userState As Object)
            If (Me.uiMstMpp_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstMpp_DeleteRowOperationCompleted = AddressOf Me.OnuiMstMpp_DeleteRowOperationCompleted
            End If
            Me.InvokeAsync("uiMstMpp_DeleteRow", New Object() {mpp_id}, Me.uiMstMpp_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstMpp_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstMpp_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only the Boolean is in Results for this operation.
                RaiseEvent uiMstMpp_DeleteRowCompleted(Me, New uiMstMpp_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Header lookup where asuransi_id is an Integer, whereas uiMstAsuransi_Save and
        ''' uiMstAsuransi_DeleteRow take it as a String. Callers convert the identifier to match
        ''' each method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstasuransi_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstasuransi_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal asuransi_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The Integer is boxed into the array and serialized as an integer element. The order
            ' is dataset, asuransi_id, username, usernameweb, user_password.
            Dim results() As Object = Me.Invoke("uiMstasuransi_OpenRowHeader", New Object() {dataset, asuransi_id, username, usernameweb, user_password})
            ' The reply's DataSet replaces the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The async forms also take asuransi_id as an Integer.
        ''' </summary>
        Public Overloads Sub uiMstasuransi_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal asuransi_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstasuransi_OpenRowHeaderAsync(dataset, asuransi_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the lookup. The DataSet arrives via uiMstasuransi_OpenRowHeaderCompleted.
        ''' </summary>
        Public Overloads Sub uiMstasuransi_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal asuransi_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstasuransi_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstasuransi_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstasuransi_OpenRowHeaderOperationCompleted
            End If
            Me.InvokeAsync("uiMstasuransi_OpenRowHeader", New Object() {dataset, asuransi_id, username, usernameweb, user_password}, Me.uiMstasuransi_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstasuransi_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstasuransi_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, Results has the Boolean at index 0 and the DataSet at index 1.
                RaiseEvent uiMstasuransi_OpenRowHeaderCompleted(Me, New uiMstasuransi_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Header lookup with mpp_id as an Integer, unlike the String mpp_id of the save and delete
        ''' calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstMpp_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstMpp_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal mpp_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Sends dataset, mpp_id, username, usernameweb, user_password.
            Dim results() As Object = Me.Invoke("uiMstMpp_OpenRowHeader", New Object() {dataset, mpp_id, username, usernameweb, user_password})
            ' The DataSet in the reply overwrites the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state and the same Integer identifier.
        ''' </summary>
        Public Overloads Sub uiMstMpp_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal mpp_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstMpp_OpenRowHeaderAsync(dataset, mpp_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous lookup, reported through uiMstMpp_OpenRowHeaderCompleted.
        ''' </summary>
        Public Overloads Sub uiMstMpp_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal mpp_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstMpp_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstMpp_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstMpp_OpenRowHeaderOperationCompleted
            End If
            Me.InvokeAsync("uiMstMpp_OpenRowHeader", New Object() {dataset, mpp_id, username, usernameweb, user_password}, Me.uiMstMpp_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstMpp_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstMpp_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, the DataSet is at index 1 of Results.
                RaiseEvent uiMstMpp_OpenRowHeaderCompleted(Me, New uiMstMpp_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Header lookup with salary_id as an Integer. By contrast, uiMstgaji_OpenRowHeader takes
        ''' salary_id as a String, so the two calls can't share one identifier variable without
        ''' conversion.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstsalary_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstsalary_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal salary_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Sends dataset, salary_id, username, usernameweb, user_password.
            Dim results() As Object = Me.Invoke("uiMstsalary_OpenRowHeader", New Object() {dataset, salary_id, username, usernameweb, user_password})
            ' The reply's DataSet replaces the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Shortcut with a Nothing user state.
        ''' </summary>
        Public Overloads Sub uiMstsalary_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal salary_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstsalary_OpenRowHeaderAsync(dataset, salary_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the lookup and returns immediately.
        ''' </summary>
        Public Overloads Sub uiMstsalary_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal salary_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstsalary_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstsalary_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstsalary_OpenRowHeaderOperationCompleted
            End If
            Me.InvokeAsync("uiMstsalary_OpenRowHeader", New Object() {dataset, salary_id, username, usernameweb, user_password}, Me.uiMstsalary_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstsalary_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstsalary_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, Results carries the Boolean and the DataSet.
                RaiseEvent uiMstsalary_OpenRowHeaderCompleted(Me, New uiMstsalary_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Save keyed by Employee_id that sends objdst and username and replaces objdst from the
        ''' reply, like the other three-value saves.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiInputabsen_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiInputabsen_Save(ByRef objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String) As Boolean
            ' Sends objdst, Employee_id, username.
            Dim results() As Object = Me.Invoke("uiInputabsen_Save", New Object() {objdst, Employee_id, username})
            ' objdst is overwritten with the reply's DataSet.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub uiInputabsen_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String)
            Me.uiInputabsen_SaveAsync(objdst, Employee_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous save. The outcome comes through uiInputabsen_SaveCompleted.
        ''' </summary>
        Public Overloads Sub uiInputabsen_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiInputabsen_SaveOperationCompleted Is Nothing) Then
                Me.uiInputabsen_SaveOperationCompleted = AddressOf Me.OnuiInputabsen_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiInputabsen_Save", New Object() {objdst, Employee_id, username}, Me.uiInputabsen_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiInputabsen_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiInputabsen_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, Results has the Boolean and the DataSet.
                RaiseEvent uiInputabsen_SaveCompleted(Me, New uiInputabsen_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Header lookup with the five-value shape used by the uiMstAbsen header call. Note the
        ''' capital A in this operation's name compared with the uiInputabsen save and detail calls;
        ''' each string must match its own method name exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiInputAbsen_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiInputAbsen_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Sends dataset, Employee_id, username, usernameweb, user_password.
            Dim results() As Object = Me.Invoke("uiInputAbsen_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password})
            ' The DataSet from the reply replaces the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Shortcut with a Nothing user state.
        ''' </summary>
        Public Overloads Sub uiInputAbsen_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiInputAbsen_OpenRowHeaderAsync(dataset, Employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the header request with its own cached delegate.
        ''' </summary>
        Public Overloads Sub uiInputAbsen_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiInputAbsen_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiInputAbsen_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiInputAbsen_OpenRowHeaderOperationCompleted
            End If
            Me.InvokeAsync("uiInputAbsen_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password}, Me.uiInputAbsen_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiInputAbsen_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiInputAbsen_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, Results holds the Boolean and the header DataSet.
                RaiseEvent uiInputAbsen_OpenRowHeaderCompleted(Me, New uiInputAbsen_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Detail lookup with only two values, the DataSet and Employee_id. No user values are
        ''' sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiInputabsen_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiInputabsen_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String) As Boolean
            ' A two-element array: dataset, Employee_id.
            Dim results() As Object = Me.Invoke("uiInputabsen_OpenRowDetil", New Object() {dataset, Employee_id})
            ' The caller's DataSet is replaced by the detail rows in the reply.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub uiInputabsen_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String)
            Me.uiInputabsen_OpenRowDetilAsync(dataset, Employee_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous detail lookup, reported through uiInputabsen_OpenRowDetilCompleted.
        ''' </summary>
        Public Overloads Sub uiInputabsen_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal userState As Object)
            If (Me.uiInputabsen_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiInputabsen_OpenRowDetilOperationCompleted = AddressOf Me.OnuiInputabsen_OpenRowDetilOperationCompleted
            End If
            Me.InvokeAsync("uiInputabsen_OpenRowDetil", New Object() {dataset, Employee_id}, Me.uiInputabsen_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiInputabsen_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiInputabsen_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, the detail DataSet is at index 1 of Results.
                RaiseEvent uiInputabsen_OpenRowDetilCompleted(Me, New uiInputabsen_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two-value detail lookup keyed by Employee_id, with the same shape as the other
        ''' OpenRowDetil calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAbsen_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstAbsen_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String) As Boolean
            ' Sends dataset and Employee_id only.
            Dim results() As Object = Me.Invoke("uiMstAbsen_OpenRowDetil", New Object() {dataset, Employee_id})
            ' The reply's DataSet overwrites the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Shortcut with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub uiMstAbsen_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String)
            Me.uiMstAbsen_OpenRowDetilAsync(dataset, Employee_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the detail request and returns immediately.
        ''' </summary>
        Public Overloads Sub uiMstAbsen_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal userState As Object)
            If (Me.uiMstAbsen_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstAbsen_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstAbsen_OpenRowDetilOperationCompleted
            End If
            Me.InvokeAsync("uiMstAbsen_OpenRowDetil", New Object() {dataset, Employee_id}, Me.uiMstAbsen_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstAbsen_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstAbsen_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, Results carries the Boolean and the DataSet.
                RaiseEvent uiMstAbsen_OpenRowDetilCompleted(Me, New uiMstAbsen_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two-value detail lookup keyed by Employee_id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstinsentif_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstinsentif_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String) As Boolean
            ' The array holds dataset and Employee_id.
            Dim results() As Object = Me.Invoke("uiMstinsentif_OpenRowDetil", New Object() {dataset, Employee_id})
            ' The caller's DataSet now refers to the reply's copy.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub uiMstinsentif_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String)
            Me.uiMstinsentif_OpenRowDetilAsync(dataset, Employee_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form, reported through uiMstinsentif_OpenRowDetilCompleted.
        ''' </summary>
        Public Overloads Sub uiMstinsentif_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal userState As Object)
            If (Me.uiMstinsentif_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstinsentif_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstinsentif_OpenRowDetilOperationCompleted
            End If
            Me.InvokeAsync("uiMstinsentif_OpenRowDetil", New Object() {dataset, Employee_id}, Me.uiMstinsentif_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstinsentif_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstinsentif_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, index 1 of Results is the detail DataSet.
                RaiseEvent uiMstinsentif_OpenRowDetilCompleted(Me, New uiMstinsentif_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two-value detail lookup keyed by Employee_id, the detail counterpart of
        ''' uiMstlembur_Save.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstlembur_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstlembur_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String) As Boolean
            ' Sends dataset and Employee_id.
            Dim results() As Object = Me.Invoke("uiMstlembur_OpenRowDetil", New Object() {dataset, Employee_id})
            ' The reply's DataSet replaces the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Shortcut with a Nothing user state.
        ''' </summary>
        Public Overloads Sub uiMstlembur_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String)
            Me.uiMstlembur_OpenRowDetilAsync(dataset, Employee_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the lookup without waiting for the reply.
        ''' </summary>
        Public Overloads Sub uiMstlembur_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal userState As Object)
            If (Me.uiMstlembur_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstlembur_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstlembur_OpenRowDetilOperationCompleted
            End If
            Me.InvokeAsync("uiMstlembur_OpenRowDetil", New Object() {dataset, Employee_id}, Me.uiMstlembur_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstlembur_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstlembur_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, Results has the Boolean and the detail DataSet.
                RaiseEvent uiMstlembur_OpenRowDetilCompleted(Me, New uiMstlembur_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two-value detail lookup keyed by Employee_id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstPremi_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstPremi_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String) As Boolean
            ' Sends dataset and Employee_id.
            Dim results() As Object = Me.Invoke("uiMstPremi_OpenRowDetil", New Object() {dataset, Employee_id})
            ' The caller's DataSet is replaced from the reply.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub uiMstPremi_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String)
            Me.uiMstPremi_OpenRowDetilAsync(dataset, Employee_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous lookup, reported through uiMstPremi_OpenRowDetilCompleted.
        ''' </summary>
        Public Overloads Sub uiMstPremi_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal userState As Object)
            If (Me.uiMstPremi_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstPremi_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstPremi_OpenRowDetilOperationCompleted
            End If
            Me.InvokeAsync("uiMstPremi_OpenRowDetil", New Object() {dataset, Employee_id}, Me.uiMstPremi_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstPremi_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstPremi_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, the DataSet is at index 1 of Results.
                RaiseEvent uiMstPremi_OpenRowDetilCompleted(Me, New uiMstPremi_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two-value detail lookup keyed by salary_id as a String, rather than by an employee
        ''' identifier.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstgaji_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstgaji_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal salary_id As String) As Boolean
            ' Sends dataset and salary_id.
            Dim results() As Object = Me.Invoke("uiMstgaji_OpenRowDetil", New Object() {dataset, salary_id})
            ' The reply's DataSet overwrites the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Shortcut with a Nothing user state.
        ''' </summary>
        Public Overloads Sub uiMstgaji_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal salary_id As String)
            Me.uiMstgaji_OpenRowDetilAsync(dataset, salary_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the detail request and returns at once.
        ''' </summary>
        Public Overloads Sub uiMstgaji_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal salary_id As String, ByVal userState As Object)
            If (Me.uiMstgaji_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstgaji_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstgaji_OpenRowDetilOperationCompleted
            End If
            Me.InvokeAsync("uiMstgaji_OpenRowDetil", New Object() {dataset, salary_id}, Me.uiMstgaji_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstgaji_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstgaji_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, Results holds the Boolean and the DataSet.
                RaiseEvent uiMstgaji_OpenRowDetilCompleted(Me, New uiMstgaji_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Header lookup where salary_id is a String, matching uiMstgaji_OpenRowDetil,
        ''' uiMstgaji_DeleteRow and uiMstgaji_Save. The five values follow the usual header layout.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstgaji_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstgaji_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal salary_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Sends dataset, salary_id, username, usernameweb, user_password.
            Dim results() As Object = Me.Invoke("uiMstgaji_OpenRowHeader", New Object() {dataset, salary_id, username, usernameweb, user_password})
            ' The caller's DataSet is replaced by the reply's.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub uiMstgaji_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal salary_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstgaji_OpenRowHeaderAsync(dataset, salary_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous lookup, reported through uiMstgaji_OpenRowHeaderCompleted.
        ''' </summary>
        Public Overloads Sub uiMstgaji_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal salary_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstgaji_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstgaji_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstgaji_OpenRowHeaderOperationCompleted
            End If
            Me.InvokeAsync("uiMstgaji_OpenRowHeader", New Object() {dataset, salary_id, username, usernameweb, user_password}, Me.uiMstgaji_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstgaji_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstgaji_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, index 1 of Results is the header DataSet.
                RaiseEvent uiMstgaji_OpenRowHeaderCompleted(Me, New uiMstgaji_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-value delete keyed by salary_id as a String. It returns only the server's
        ''' Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstgaji_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstgaji_DeleteRow(ByVal salary_id As String) As Boolean
            ' The array holds just salary_id.
            Dim results() As Object = Me.Invoke("uiMstgaji_DeleteRow", New Object() {salary_id})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Shortcut with a Nothing user state.
        ''' </summary>
        Public Overloads Sub uiMstgaji_DeleteRowAsync(ByVal salary_id As String)
            Me.uiMstgaji_DeleteRowAsync(salary_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the delete and returns before the server answers.
        ''' </summary>
        Public Overloads Sub uiMstgaji_DeleteRowAsync(ByVal salary_id As String, ByVal userState As Object)
            If (Me.uiMstgaji_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstgaji_DeleteRowOperationCompleted = AddressOf Me.OnuiMstgaji_DeleteRowOperationCompleted
            End If
            Me.InvokeAsync("uiMstgaji_DeleteRow", New Object() {salary_id}, Me.uiMstgaji_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstgaji_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstgaji_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results carries only the Boolean.
                RaiseEvent uiMstgaji_DeleteRowCompleted(Me, New uiMstgaji_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three-value save keyed by salary_id that replaces objdst from the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstgaji_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstgaji_Save(ByRef objdst As System.Data.DataSet, ByVal salary_id As String, ByVal username As String) As Boolean
            ' Sends objdst, salary_id, username.
            Dim results() As Object = Me.Invoke("uiMstgaji_Save", New Object() {objdst, salary_id, username})
            ' objdst now refers to the DataSet in the reply.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub uiMstgaji_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal salary_id As String, ByVal username As String)
            Me.uiMstgaji_SaveAsync(objdst, salary_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous save, reported through uiMstgaji_SaveCompleted.
        ''' </summary>
        Public Overloads Sub uiMstgaji_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal salary_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstgaji_SaveOperationCompleted Is Nothing) Then
                Me.uiMstgaji_SaveOperationCompleted = AddressOf Me.OnuiMstgaji_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstgaji_Save", New Object() {objdst, salary_id, username}, Me.uiMstgaji_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstgaji_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstgaji_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, Results holds the Boolean and the DataSet.
                RaiseEvent uiMstgaji_SaveCompleted(Me, New uiMstgaji_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends tahun, bulan and department_id and gets back only a Boolean. No DataSet is
        ''' exchanged, so whatever the server does with these values is visible to the caller only
        ''' through that Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Getpayroll", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Getpayroll(ByVal tahun As String, ByVal bulan As String, ByVal department_id As String) As Boolean
            ' Three strings in the order tahun, bulan, department_id.
            Dim results() As Object = Me.Invoke("Getpayroll", New Object() {tahun, bulan, department_id})
            ' Index 0 is the only value in the reply.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub GetpayrollAsync(ByVal tahun As String, ByVal bulan As String, ByVal department_id As String)
            Me.GetpayrollAsync(tahun, bulan, department_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form. The Boolean arrives through GetpayrollCompleted.
        ''' </summary>
        Public Overloads Sub GetpayrollAsync(ByVal tahun As String, ByVal bulan As String, ByVal department_id As String, ByVal userState As Object)
            If (Me.GetpayrollOperationCompleted Is Nothing) Then
                Me.GetpayrollOperationCompleted = AddressOf Me.OnGetpayrollOperationCompleted
            End If
            Me.InvokeAsync("Getpayroll", New Object() {tahun, bulan, department_id}, Me.GetpayrollOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetpayrollOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetpayrollCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds just the Boolean.
                RaiseEvent GetpayrollCompleted(Me, New GetpayrollCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends tahun, bulan and employee_personalid, and returns only the server's Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Getblth", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Getblth(ByVal tahun As String, ByVal bulan As String, ByVal employee_personalid As String) As Boolean
            ' The order is tahun, bulan, employee_personalid.
            Dim results() As Object = Me.Invoke("Getblth", New Object() {tahun, bulan, employee_personalid})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Shortcut with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub GetblthAsync(ByVal tahun As String, ByVal bulan As String, ByVal employee_personalid As String)
            Me.GetblthAsync(tahun, bulan, employee_personalid, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns immediately.
        ''' </summary>
        Public Overloads Sub GetblthAsync(ByVal tahun As String, ByVal bulan As String, ByVal employee_personalid As String, ByVal userState As Object)
            If (Me.GetblthOperationCompleted Is Nothing) Then
                Me.GetblthOperationCompleted = AddressOf Me.OnGetblthOperationCompleted
            End If
            Me.InvokeAsync("Getblth", New Object() {tahun, bulan, employee_personalid}, Me.GetblthOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetblthOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetblthCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only the Boolean is in Results.
                RaiseEvent GetblthCompleted(Me, New GetblthCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same three-string shape as Getpayroll: tahun, bulan, department_id, returning a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Getlembur", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Getlembur(ByVal tahun As String, ByVal bulan As String, ByVal department_id As String) As Boolean
            ' Sends tahun, bulan, department_id in that order.
            Dim results() As Object = Me.Invoke("Getlembur", New Object() {tahun, bulan, department_id})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub GetlemburAsync(ByVal tahun As String, ByVal bulan As String, ByVal department_id As String)
            Me.GetlemburAsync(tahun, bulan, department_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form, reported through GetlemburCompleted.
        ''' </summary>
        Public Overloads Sub GetlemburAsync(ByVal tahun As String, ByVal bulan As String, ByVal department_id As String, ByVal userState As Object)
            If (Me.GetlemburOperationCompleted Is Nothing) Then
                Me.GetlemburOperationCompleted = AddressOf Me.OnGetlemburOperationCompleted
            End If
            Me.InvokeAsync("Getlembur", New Object() {tahun, bulan, department_id}, Me.GetlemburOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetlemburOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetlemburCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds only the Boolean.
                RaiseEvent GetlemburCompleted(Me, New GetlemburCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three strings with unit_id in third place instead of department_id, returning a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Getmpp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Getmpp(ByVal tahun As String, ByVal bulan As String, ByVal unit_id As String) As Boolean
            ' The order is tahun, bulan, unit_id.
            Dim results() As Object = Me.Invoke("Getmpp", New Object() {tahun, bulan, unit_id})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Shortcut with a Nothing user state.
        ''' </summary>
        Public Overloads Sub GetmppAsync(ByVal tahun As String, ByVal bulan As String, ByVal unit_id As String)
            Me.GetmppAsync(tahun, bulan, unit_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without waiting for the reply.
        ''' </summary>
        Public Overloads Sub GetmppAsync(ByVal tahun As String, ByVal bulan As String, ByVal unit_id As String, ByVal userState As Object)
            If (Me.GetmppOperationCompleted Is Nothing) Then
                Me.GetmppOperationCompleted = AddressOf Me.OnGetmppOperationCompleted
            End If
            Me.InvokeAsync("Getmpp", New Object() {tahun, bulan, unit_id}, Me.GetmppOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetmppOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetmppCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results carries the single Boolean.
                RaiseEvent GetmppCompleted(Me, New GetmppCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two strings, department_id and unit_id, with no period values. Returns the server's
        ''' Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetGajidtl", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetGajidtl(ByVal department_id As String, ByVal unit_id As String) As Boolean
            ' The order is department_id, unit_id.
            Dim results() As Object = Me.Invoke("GetGajidtl", New Object() {department_id, unit_id})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub GetGajidtlAsync(ByVal department_id As String, ByVal unit_id As String)
            Me.GetGajidtlAsync(department_id, unit_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form, reported through GetGajidtlCompleted.
        ''' </summary>
        Public Overloads Sub GetGajidtlAsync(ByVal department_id As String, ByVal unit_id As String, ByVal userState As Object)
            If (Me.GetGajidtlOperationCompleted Is Nothing) Then
                Me.GetGajidtlOperationCompleted = AddressOf Me.OnGetGajidtlOperationCompleted
            End If
            Me.InvokeAsync("GetGajidtl", New Object() {department_id, unit_id}, Me.GetGajidtlOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetGajidtlOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetGajidtlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds only the Boolean.
                RaiseEvent GetGajidtlCompleted(Me, New GetGajidtlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base method, which cancels the pending async call started with the same
        ''' userState object. That call's Completed event then reports Cancelled as True. Because
        ''' this member uses Shadows, a base-class reference reaches the base method directly with
        ''' the same effect.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Shared by the constructor and the Url setter to decide whether an address counts as a
        ''' local endpoint, which is what allows default credentials to be inferred.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and String.Empty count as not local, so an unset address never reaches the
            ' Uri constructor.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Any other value must be an absolute URI. Otherwise the Uri constructor throws
            ' UriFormatException, which passes up through the constructor or the Url setter that
            ' called this function.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
