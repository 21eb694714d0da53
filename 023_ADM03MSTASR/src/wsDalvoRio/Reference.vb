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
    ''' This is the SOAP client for the wsDalvoRio service. Each operation has a blocking function,
    ''' two Async overloads and a private completion handler, and all of them share this instance's
    ''' Url and credentials. DebuggerStepThrough makes the debugger step over these members unless a
    ''' breakpoint is set inside them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsDalvoRioSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class wsDalvoRio
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' There is one callback delegate per operation, created on first use by the matching Async
        ''' overload.
        ''' </summary>
        Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This field stays Nothing until DataFillAsync first runs and then holds
        ''' OnDataFillOperationCompleted. The other DataFill variants each keep their own field, so
        ''' their replies never reach this handler.
        ''' </summary>
        Private DataFillOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This holds OnDataFillPageOperationCompleted once DataFillPageAsync has run, and both
        ''' DataFillPageAsync overloads reach the server through it.
        ''' </summary>
        Private DataFillPageOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This holds OnDataFillLimitOperationCompleted, shared by every DataFillLimitAsync call on
        ''' this instance.
        ''' </summary>
        Private DataFillLimitOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This holds OnDataFillUserParamOperationCompleted. That handler is the only way an
        ''' asynchronous caller receives the slength the service returns.
        ''' </summary>
        Private DataFillUserParamOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This holds OnuiMstUpload_SaveAbsenOperationCompleted, whose completion carries only the
        ''' Boolean flag.
        ''' </summary>
        Private uiMstUpload_SaveAbsenOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This holds OnuiMstAbsen_OpenRowHeaderOperationCompleted. It is kept apart from the
        ''' uiInputAbsen_OpenRowHeader field even though both operations take the same arguments.
        ''' </summary>
        Private uiMstAbsen_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This holds OnuiMstAbsen_SaveOperationCompleted for asynchronous saves of the attendance
        ''' DataSet.
        ''' </summary>
        Private uiMstAbsen_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This holds OnRetrieveReportAbsenOperationCompleted for asynchronous report loads.
        ''' </summary>
        Private RetrieveReportAbsenOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This holds OnRetrieveReportnonAbsenOperationCompleted. Its name differs from the
        ''' RetrieveReportAbsen field by one word, and each field is tied to its own handler.
        ''' </summary>
        Private RetrieveReportnonAbsenOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This holds OnRetrieveReportnonsalaryOperationCompleted.
        ''' </summary>
        Private RetrieveReportnonsalaryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This holds OnuiMstSalary_SaveOperationCompleted.
        ''' </summary>
        Private uiMstSalary_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This holds OnuiMstAsuransi_SaveOperationCompleted.
        ''' </summary>
        Private uiMstAsuransi_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This holds OnuiMstSalary_DeleteRowOperationCompleted, whose replies carry only the flag.
        ''' </summary>
        Private uiMstSalary_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This holds OnuiMstAsuransi_DeleteRowOperationCompleted, whose replies carry only the
        ''' flag.
        ''' </summary>
        Private uiMstAsuransi_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This holds OnuiMstasuransi_OpenRowHeaderOperationCompleted. The lower-case letter in the
        ''' operation name matters in the strings sent to the service, even though Visual Basic
        ''' identifiers ignore case.
        ''' </summary>
        Private uiMstasuransi_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This holds OnuiMstsalary_OpenRowHeaderOperationCompleted for the header call that takes
        ''' salary_id as an Integer.
        ''' </summary>
        Private uiMstsalary_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This holds OnuiInputabsen_SaveOperationCompleted.
        ''' </summary>
        Private uiInputabsen_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This holds OnuiInputAbsen_OpenRowHeaderOperationCompleted.
        ''' </summary>
        Private uiInputAbsen_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This holds OnuiInputabsen_OpenRowDetilOperationCompleted.
        ''' </summary>
        Private uiInputabsen_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This holds OnuiMstAbsen_OpenRowDetilOperationCompleted.
        ''' </summary>
        Private uiMstAbsen_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This holds OnuiMstgaji_OpenRowDetilOperationCompleted.
        ''' </summary>
        Private uiMstgaji_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This holds OnuiMstgaji_OpenRowHeaderOperationCompleted for the header call that takes
        ''' salary_id as a String.
        ''' </summary>
        Private uiMstgaji_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This holds OnuiMstgaji_DeleteRowOperationCompleted.
        ''' </summary>
        Private uiMstgaji_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This holds OnuiMstgaji_SaveOperationCompleted and is shared by every asynchronous
        ''' uiMstgaji_Save call on the instance.
        ''' </summary>
        Private uiMstgaji_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is False only while the credential choice came from the constructor's localhost
        ''' rule. While it is False, moving Url off localhost turns default credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The constructor reads the endpoint from the application settings value and then settles
        ''' UseDefaultCredentials once, before any call can be made on the instance. The Url setter
        ''' and IsLocalFileSystemWebService both depend on the state it leaves behind.
        ''' </summary>
        Public Sub New()
            ' The base constructor has to run first, so that MyBase.Url and the base credential
            ' properties exist before the shadowed setters below touch them.
            MyBase.New
            ' This assignment runs the shadowed Url setter while MyBase.Url is still Nothing. Its
            ' local check on the old value is therefore False, so credentials are not touched
            ' here; the lines below decide them.
            Me.Url = My.MySettings.Default.ADM03MSTTRAINING_wsDalvoRio_wsDalvoRio
            ' Me.Url reads back the settings value that was just stored. If that value names
            ' localhost on port 8080, the first branch runs and default credentials are switched
            ' on. If it names a remote host, the Else branch runs and UseDefaultCredentials keeps
            ' the base class default.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Against a local server the current Windows identity is sent by default.
                Me.UseDefaultCredentials = true
                ' This must follow the line above. The shadowed UseDefaultCredentials setter has
                ' just marked the choice as explicit, and clearing the flag here lets a later move
                ' to a non-local Url still turn default credentials off.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting Url counts as an explicit choice, so later Url changes
                ' never alter UseDefaultCredentials on this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' This is Shadows, not Overrides, so the credential check runs only when the property is
        ''' reached through this class. Code that holds the object as a SoapHttpClientProtocol sets
        ''' the base Url directly and skips the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' The getter reads the base value directly and never changes the credential state.
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current address is local, the credential
                ' choice still comes from the constructor, and the new address is not local.
                ' Moving from localhost:8080 to a remote host on port 80 turns default credentials
                ' off, while moving to localhost:9000 leaves them on. A new value of Nothing also
                ' counts as not local, so clearing the Url from a local address turns them off
                ' too.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes to MyBase rather than the shadowed property, so
                    ' useDefaultCredentialsSetExplicitly stays False. Going through
                    ' Me.UseDefaultCredentials would mark the choice as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored only after the check, because the check reads the old
                ' address from MyBase.Url. Storing it first would compare the new address with
                ' itself, and the credential rule could never fire.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment through this property, True or False, marks the setting as the caller's
        ''' own, and the Url setter stops adjusting it after that. Like Url, it is bypassed when set
        ''' through a base-class reference.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reading the property leaves the explicit-choice flag alone; only assignment
                ' changes it.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The value is stored on the base class, so this getter and any base-class
                ' reference report the same setting.
                MyBase.UseDefaultCredentials = value
                ' Apart from the constructor, no member of this class sets this flag back to
                ' False. Once it is True, the Url setter stops adjusting credentials for the rest
                ' of the instance's life.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' These events are raised only from the private completion handlers. An asynchronous
        ''' result that arrives while an event has no subscriber is lost.
        ''' </summary>
        Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
        
        ''' <summary>
        ''' Raised for DataFillAsync. Its arguments are built from Results, where slot 0 is the
        ''' Boolean flag and slot 1 is the DataSet from the reply.
        ''' </summary>
        Public Event DataFillCompleted As DataFillCompletedEventHandler
        
        ''' <summary>
        ''' Raised for DataFillPageAsync, with the same two result slots as DataFill.
        ''' </summary>
        Public Event DataFillPageCompleted As DataFillPageCompletedEventHandler
        
        ''' <summary>
        ''' Raised for DataFillLimitAsync. Results again holds the flag and then the returned
        ''' DataSet.
        ''' </summary>
        Public Event DataFillLimitCompleted As DataFillLimitCompletedEventHandler
        
        ''' <summary>
        ''' Raised for DataFillUserParamAsync. Results holds three slots, and the third is the
        ''' slength the service sent back.
        ''' </summary>
        Public Event DataFillUserParamCompleted As DataFillUserParamCompletedEventHandler
        
        ''' <summary>
        ''' Raised for uiMstUpload_SaveAbsenAsync, and only the Boolean flag comes back in Results.
        ''' </summary>
        Public Event uiMstUpload_SaveAbsenCompleted As uiMstUpload_SaveAbsenCompletedEventHandler
        
        ''' <summary>
        ''' Raised for uiMstAbsen_OpenRowHeaderAsync, with the flag and the loaded DataSet.
        ''' </summary>
        Public Event uiMstAbsen_OpenRowHeaderCompleted As uiMstAbsen_OpenRowHeaderCompletedEventHandler
        
        ''' <summary>
        ''' Raised for uiMstAbsen_SaveAsync. Slot 1 holds the DataSet the service returned after the
        ''' save.
        ''' </summary>
        Public Event uiMstAbsen_SaveCompleted As uiMstAbsen_SaveCompletedEventHandler
        
        ''' <summary>
        ''' Raised for RetrieveReportAbsenAsync, with the flag and the report DataSet.
        ''' </summary>
        Public Event RetrieveReportAbsenCompleted As RetrieveReportAbsenCompletedEventHandler
        
        ''' <summary>
        ''' Raised for RetrieveReportnonAbsenAsync, with the flag and the report DataSet.
        ''' </summary>
        Public Event RetrieveReportnonAbsenCompleted As RetrieveReportnonAbsenCompletedEventHandler
        
        ''' <summary>
        ''' Raised for RetrieveReportnonsalaryAsync, with the flag and the report DataSet.
        ''' </summary>
        Public Event RetrieveReportnonsalaryCompleted As RetrieveReportnonsalaryCompletedEventHandler
        
        ''' <summary>
        ''' Raised for uiMstSalary_SaveAsync, with the flag and the salary DataSet from the reply.
        ''' </summary>
        Public Event uiMstSalary_SaveCompleted As uiMstSalary_SaveCompletedEventHandler
        
        ''' <summary>
        ''' Raised for uiMstAsuransi_SaveAsync, with the flag and the insurance DataSet from the
        ''' reply.
        ''' </summary>
        Public Event uiMstAsuransi_SaveCompleted As uiMstAsuransi_SaveCompletedEventHandler
        
        ''' <summary>
        ''' Raised for uiMstSalary_DeleteRowAsync, and Results holds the flag alone.
        ''' </summary>
        Public Event uiMstSalary_DeleteRowCompleted As uiMstSalary_DeleteRowCompletedEventHandler
        
        ''' <summary>
        ''' Raised for uiMstAsuransi_DeleteRowAsync, and Results holds the flag alone.
        ''' </summary>
        Public Event uiMstAsuransi_DeleteRowCompleted As uiMstAsuransi_DeleteRowCompletedEventHandler
        
        ''' <summary>
        ''' Raised for uiMstasuransi_OpenRowHeaderAsync, with the flag and the header DataSet.
        ''' </summary>
        Public Event uiMstasuransi_OpenRowHeaderCompleted As uiMstasuransi_OpenRowHeaderCompletedEventHandler
        
        ''' <summary>
        ''' Raised for uiMstsalary_OpenRowHeaderAsync, with the flag and the header DataSet.
        ''' </summary>
        Public Event uiMstsalary_OpenRowHeaderCompleted As uiMstsalary_OpenRowHeaderCompletedEventHandler
        
        ''' <summary>
        ''' Raised for uiInputabsen_SaveAsync, with the flag and the DataSet returned by the save.
        ''' </summary>
        Public Event uiInputabsen_SaveCompleted As uiInputabsen_SaveCompletedEventHandler
        
        ''' <summary>
        ''' Raised for uiInputAbsen_OpenRowHeaderAsync. A handler on
        ''' uiMstAbsen_OpenRowHeaderCompleted never sees these replies, and the reverse holds too.
        ''' </summary>
        Public Event uiInputAbsen_OpenRowHeaderCompleted As uiInputAbsen_OpenRowHeaderCompletedEventHandler
        
        ''' <summary>
        ''' Raised for uiInputabsen_OpenRowDetilAsync, with the flag and the detail DataSet.
        ''' </summary>
        Public Event uiInputabsen_OpenRowDetilCompleted As uiInputabsen_OpenRowDetilCompletedEventHandler
        
        ''' <summary>
        ''' Raised for uiMstAbsen_OpenRowDetilAsync, with the flag and the detail DataSet.
        ''' </summary>
        Public Event uiMstAbsen_OpenRowDetilCompleted As uiMstAbsen_OpenRowDetilCompletedEventHandler
        
        ''' <summary>
        ''' Raised for uiMstgaji_OpenRowDetilAsync, with the flag and the detail DataSet.
        ''' </summary>
        Public Event uiMstgaji_OpenRowDetilCompleted As uiMstgaji_OpenRowDetilCompletedEventHandler
        
        ''' <summary>
        ''' Raised for uiMstgaji_OpenRowHeaderAsync, with the flag and the header DataSet.
        ''' </summary>
        Public Event uiMstgaji_OpenRowHeaderCompleted As uiMstgaji_OpenRowHeaderCompletedEventHandler
        
        ''' <summary>
        ''' Raised for uiMstgaji_DeleteRowAsync, and Results holds the flag alone.
        ''' </summary>
        Public Event uiMstgaji_DeleteRowCompleted As uiMstgaji_DeleteRowCompletedEventHandler
        
        ''' <summary>
        ''' Raised for uiMstgaji_SaveAsync, with the flag and the DataSet returned after the save.
        ''' </summary>
        Public Event uiMstgaji_SaveCompleted As uiMstgaji_SaveCompletedEventHandler
        
        ''' <summary>
        ''' The wrapped literal style puts the call inside one element named after the operation, in
        ''' the request namespace given here. HelloWorld has no parameters, so that element is sent
        ''' empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HelloWorld", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            ' Invoke looks the operation up by this method's name, and the SOAP action in the
            ' attribute above must match the server. Renaming the function without changing the
            ' string breaks the call.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            ' The string is the only reply value. If slot 0 holds Nothing, CType passes Nothing
            ' through, so callers should check before using the text.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This overload is for callers that do not need to tell calls apart; it supplies the state
        ''' for them.
        ''' </summary>
        Public Overloads Sub HelloWorldAsync()
            ' The completion event for a call started here reports a UserState of Nothing.
            Me.HelloWorldAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState given here comes back unchanged in the completion event's UserState, which
        ''' is how a handler matches a reply to its request.
        ''' </summary>
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            If (Me.HelloWorldOperationCompleted Is Nothing) Then
                ' The callback delegate is created on the first asynchronous call and then reused.
                ' Every call of this operation on this instance ends in the same handler, and only
                ' userState tells the calls apart.
                Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
            End If
            ' New Object(-1) {} is an empty argument array, so HelloWorld sends no parameters.
            ' Errors are not thrown here; they arrive in the completion event's Error.
            Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs through the SynchronizationContext captured when the asynchronous call started. A
        ''' call started on the Windows Forms UI thread therefore reports back on that thread, and
        ''' its handlers may touch controls.
        ''' </summary>
        Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
            ' HelloWorldCompletedEvent is the hidden field behind the HelloWorldCompleted event.
            ' With no subscriber, the reply and any error are dropped unseen.
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                ' The base class passes an InvokeCompletedEventArgs as arg, and this cast is what
                ' exposes Results, Error, Cancelled and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised with Me as sender, so one handler that serves several client
                ' instances can tell which client replied.
                RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The binding is document/literal and wrapped, so parameter names become the XML element
        ''' names of the request. Renaming a parameter here changes the message the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFill(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The array order must match the parameter list. The reply slots are fixed: results(0)
            ' holds the Boolean return and results(1) holds the DataSet sent back for the ByRef
            ' parameter.
            Dim results() As Object = Me.Invoke("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password})
            ' The caller's variable is rebound to the DataSet read from the reply. Other
            ' references to the DataSet that was passed in keep their old contents.
            dataset = CType(results(1),System.Data.DataSet)
            ' This Boolean is the service's own outcome flag. Transport errors and SOAP faults are
            ' thrown as exceptions instead, so a False result still means the service answered.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This overload passes no userState, so its completion event tells handlers nothing about
        ''' which call finished.
        ''' </summary>
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' This forwards all seven values with a userState of Nothing. Both overloads share one
            ' callback field and one event.
            Me.DataFillAsync(dataset, procedure, criteria, channel_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Here dataset is ByVal. The DataSet from the reply reaches only the completion event's
        ''' arguments, never the caller's variable.
        ''' </summary>
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The first DataFillAsync call on this instance finds the field empty and fills it;
            ' every later call skips the assignment.
            If (Me.DataFillOperationCompleted Is Nothing) Then
                ' AddressOf binds the handler to this instance, so replies are raised on the
                ' client object that started the call.
                Me.DataFillOperationCompleted = AddressOf Me.OnDataFillOperationCompleted
            End If
            ' The array positions map onto the declared parameters, and those give the XML element
            ' names. A value moved in the array but not in the signature would be sent under
            ' another parameter's element name.
            Me.InvokeAsync("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password}, Me.DataFillOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This runs once for each finished DataFillAsync call, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnDataFillOperationCompleted(ByVal arg As Object)
            ' When no code has subscribed to DataFillCompleted, the returned DataSet is discarded
            ' here and never reaches the caller.
            If (Not (Me.DataFillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the same slots as in the blocking call: 0 for the return flag and
                ' 1 for the DataSet.
                RaiseEvent DataFillCompleted(Me, New DataFillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action, the name passed to Invoke and the method name all read DataFillPage.
        ''' The service dispatches on them, so they must change together.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillPage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillPage(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' currpage and page travel as Integer elements, between criteria and channel_id.
            ' Positional callers must keep that order.
            Dim results() As Object = Me.Invoke("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password})
            ' Slot 1 holds the DataSet even though dataset is the first parameter, because slot 0
            ' holds the return value and ByRef parameters follow it in declaration order.
            dataset = CType(results(1),System.Data.DataSet)
            ' A Nothing in slot 0 would become False under CType, which reads the same as a
            ' refusal from the service.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This forwards the same nine values with Nothing as the state.
        ''' </summary>
        Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.DataFillPageAsync(dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' dataset is ByVal here, so the service's DataSet arrives only through
        ''' DataFillPageCompleted.
        ''' </summary>
        Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' Because the delegate is created lazily, no callback exists for an operation this
            ' instance never calls asynchronously.
            If (Me.DataFillPageOperationCompleted Is Nothing) Then
                Me.DataFillPageOperationCompleted = AddressOf Me.OnDataFillPageOperationCompleted
            End If
            ' currpage and page keep the same slots here as in the blocking call, between criteria
            ' and channel_id.
            Me.InvokeAsync("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password}, Me.DataFillPageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Like the other handlers, this runs through the context captured when DataFillPageAsync
        ''' started.
        ''' </summary>
        Private Sub OnDataFillPageOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the paged result is dropped unseen.
            If (Not (Me.DataFillPageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is whatever the caller gave DataFillPageAsync, passed through without
                ' change.
                RaiseEvent DataFillPageCompleted(Me, New DataFillPageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request element for DataFillLimit has five children, named after the parameters
        ''' below, with limit serialized as an integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillLimit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillLimit(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String) As Boolean
            ' Unlike DataFill and DataFillPage, this call sends no user name or password; only
            ' channel_id goes with the query.
            Dim results() As Object = Me.Invoke("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id})
            ' dataset is the only ByRef parameter, so the reply has no slot 2 and results(1) is
            ' the last value read.
            dataset = CType(results(1),System.Data.DataSet)
            ' The flag reports the service's own outcome. A transport failure never reaches this
            ' line because Invoke throws first.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This forwards the five values with a userState of Nothing.
        ''' </summary>
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String)
            Me.DataFillLimitAsync(dataset, procedure, criteria, limit, channel_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' The asynchronous form sends the same five values, so it also carries no user name or
        ''' password.
        ''' </summary>
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String, ByVal userState As Object)
            If (Me.DataFillLimitOperationCompleted Is Nothing) Then
                Me.DataFillLimitOperationCompleted = AddressOf Me.OnDataFillLimitOperationCompleted
            End If
            ' The array order matches DataFillLimit exactly, with limit fourth and channel_id
            ' last.
            Me.InvokeAsync("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id}, Me.DataFillLimitOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is reached only through DataFillLimitOperationCompleted.
        ''' </summary>
        Private Sub OnDataFillLimitOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillLimitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments wrap the raw Results array, so the flag and the DataSet stay
                ' in slots 0 and 1.
                RaiseEvent DataFillLimitCompleted(Me, New DataFillLimitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two parameters are ByRef here, dataset and slength, so the reply carries both of them
        ''' back after the Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillUserParam", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillUserParam(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByRef slength As Double) As Boolean
            ' slength is sent out as well as returned.
            Dim results() As Object = Me.Invoke("DataFillUserParam", New Object() {dataset, procedure, user, criteria, slength})
            ' The DataSet is read from slot 1 before slength is read from slot 2. The slots are
            ' fixed by declaration order, not by the order of these reads.
            dataset = CType(results(1),System.Data.DataSet)
            ' The returned slength sits in results(2), after the flag and the DataSet, and it
            ' overwrites the caller's value.
            slength = CType(results(2),Double)
            ' The flag is returned only after both ByRef values have been written back to the
            ' caller.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The Async forms take slength ByVal, so the returned length is available only in the
        ''' completion event's Results.
        ''' </summary>
        Public Overloads Sub DataFillUserParamAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal slength As Double)
            ' slength is copied into the argument array, and the caller's own variable stays as it
            ' was.
            Me.DataFillUserParamAsync(dataset, procedure, user, criteria, slength, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is the sixth argument here, after slength.
        ''' </summary>
        Public Overloads Sub DataFillUserParamAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal slength As Double, ByVal userState As Object)
            If (Me.DataFillUserParamOperationCompleted Is Nothing) Then
                Me.DataFillUserParamOperationCompleted = AddressOf Me.OnDataFillUserParamOperationCompleted
            End If
            ' The five values travel in the same order as in the blocking call, with slength last.
            Me.InvokeAsync("DataFillUserParam", New Object() {dataset, procedure, user, criteria, slength}, Me.DataFillUserParamOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The returned slength reaches subscribers only through the Results this handler passes
        ''' on.
        ''' </summary>
        Private Sub OnDataFillUserParamOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillUserParamCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results still holds three slots here: the flag, the DataSet and the returned
                ' slength.
                RaiseEvent DataFillUserParamCompleted(Me, New DataFillUserParamCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This save sends only scalar values and no DataSet, so the request element holds nineteen
        ''' simple children and the reply holds only the flag.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUpload_SaveAbsen", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstUpload_SaveAbsen(ByVal nik As String, ByVal tahun As String, ByVal bulan As String, ByVal q As Decimal, ByVal menit As Decimal, ByVal cuti As Decimal, ByVal sakit As Decimal, ByVal izin As Decimal, ByVal tk As Decimal, ByVal hdr As Decimal, ByVal hakcuti As Decimal, ByVal dipakai As Decimal, ByVal sisacuti As Decimal, ByVal shift As Decimal, ByVal uangshift As Decimal, ByVal jmljamlembur As Decimal, ByVal uangmknlembur As Decimal, ByVal salary_id As String, ByVal username As String) As Boolean
            ' There are nineteen positional arguments, and their order must match the signature.
            ' tahun and bulan go as strings while the figures go as Decimal. With no ByRef
            ' parameter, results(0) is the only value read from the reply.
            Dim results() As Object = Me.Invoke("uiMstUpload_SaveAbsen", New Object() {nik, tahun, bulan, q, menit, cuti, sakit, izin, tk, hdr, hakcuti, dipakai, sisacuti, shift, uangshift, jmljamlembur, uangmknlembur, salary_id, username})
            ' This is the only reply value. A False here means the service answered without
            ' reporting success.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This forwards the nineteen values and adds Nothing as the state.
        ''' </summary>
        Public Overloads Sub uiMstUpload_SaveAbsenAsync(ByVal nik As String, ByVal tahun As String, ByVal bulan As String, ByVal q As Decimal, ByVal menit As Decimal, ByVal cuti As Decimal, ByVal sakit As Decimal, ByVal izin As Decimal, ByVal tk As Decimal, ByVal hdr As Decimal, ByVal hakcuti As Decimal, ByVal dipakai As Decimal, ByVal sisacuti As Decimal, ByVal shift As Decimal, ByVal uangshift As Decimal, ByVal jmljamlembur As Decimal, ByVal uangmknlembur As Decimal, ByVal salary_id As String, ByVal username As String)
            Me.uiMstUpload_SaveAbsenAsync(nik, tahun, bulan, q, menit, cuti, sakit, izin, tk, hdr, hakcuti, dipakai, sisacuti, shift, uangshift, jmljamlembur, uangmknlembur, salary_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' The same nineteen values are sent with no ByRef parameter, so the completion event
        ''' carries only the Boolean flag.
        ''' </summary>
        Public Overloads Sub uiMstUpload_SaveAbsenAsync(ByVal nik As String, ByVal tahun As String, ByVal bulan As String, ByVal q As Decimal, ByVal menit As Decimal, ByVal cuti As Decimal, ByVal sakit As Decimal, ByVal izin As Decimal, ByVal tk As Decimal, ByVal hdr As Decimal, ByVal hakcuti As Decimal, ByVal dipakai As Decimal, ByVal sisacuti As Decimal, ByVal shift As Decimal, ByVal uangshift As Decimal, ByVal jmljamlembur As Decimal, ByVal uangmknlembur As Decimal, ByVal salary_id As String, ByVal username As String, ByVal userState As Object)
            ' As with every operation, this one-time setup runs on the first asynchronous call
            ' only.
            If (Me.uiMstUpload_SaveAbsenOperationCompleted Is Nothing) Then
                Me.uiMstUpload_SaveAbsenOperationCompleted = AddressOf Me.OnuiMstUpload_SaveAbsenOperationCompleted
            End If
            ' This array must list the nineteen values in the order of the signature. Values of
            ' the same type can be swapped without any compiler warning, and the swapped value
            ' would then go under the wrong element name.
            Me.InvokeAsync("uiMstUpload_SaveAbsen", New Object() {nik, tahun, bulan, q, menit, cuti, sakit, izin, tk, hdr, hakcuti, dipakai, sisacuti, shift, uangshift, jmljamlembur, uangmknlembur, salary_id, username}, Me.uiMstUpload_SaveAbsenOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The handler builds the event arguments from a Results array that holds a single slot.
        ''' </summary>
        Private Sub OnuiMstUpload_SaveAbsenOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstUpload_SaveAbsenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState lets a handler match this reply to one of several uploads started at
                ' once.
                RaiseEvent uiMstUpload_SaveAbsenCompleted(Me, New uiMstUpload_SaveAbsenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request element carries the DataSet, Employee_id and three user fields, in that
        ''' order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAbsen_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstAbsen_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The DataSet is sent and then replaced by the reply. Employee_id travels as a string
            ' together with both user names and the password.
            Dim results() As Object = Me.Invoke("uiMstAbsen_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password})
            ' After this line the caller's variable holds the header DataSet from the reply, not
            ' the one it passed in.
            dataset = CType(results(1),System.Data.DataSet)
            ' The return flag sits in slot 0.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This forwards the five values with Nothing as the state.
        ''' </summary>
        Public Overloads Sub uiMstAbsen_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstAbsen_OpenRowHeaderAsync(dataset, Employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' The DataSet passed here is serialized into the request. Changes made to it after this
        ''' call returns do not affect what is sent.
        ''' </summary>
        Public Overloads Sub uiMstAbsen_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstAbsen_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstAbsen_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstAbsen_OpenRowHeaderOperationCompleted
            End If
            ' The same five values are sent, in the same order, as in the blocking form.
            Me.InvokeAsync("uiMstAbsen_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password}, Me.uiMstAbsen_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is reached only through uiMstAbsen_OpenRowHeaderOperationCompleted.
        ''' </summary>
        Private Sub OnuiMstAbsen_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstAbsen_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The header DataSet reaches the subscriber only through the Results wrapped here.
                RaiseEvent uiMstAbsen_OpenRowHeaderCompleted(Me, New uiMstAbsen_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action and Invoke name read uiMstAbsen_Save. The keying parameter is named
        ''' Employee_personalid, which differs from the Employee_id used by the other attendance
        ''' calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAbsen_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstAbsen_Save(ByRef objdst As System.Data.DataSet, ByVal Employee_personalid As String, ByVal username As String) As Boolean
            ' objdst is sent to the service and rebound to the DataSet in the reply. Code that
            ' reads the saved data afterwards must use the variable, not an earlier reference.
            Dim results() As Object = Me.Invoke("uiMstAbsen_Save", New Object() {objdst, Employee_personalid, username})
            ' Slot 1 holds the DataSet sent back after the save, and it replaces objdst.
            objdst = CType(results(1),System.Data.DataSet)
            ' The flag from the service is returned last, after objdst has been rebound.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This forwards the three values with a userState of Nothing.
        ''' </summary>
        Public Overloads Sub uiMstAbsen_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_personalid As String, ByVal username As String)
            Me.uiMstAbsen_SaveAsync(objdst, Employee_personalid, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' The saved DataSet returned by the service is reachable only through this call's
        ''' completion event.
        ''' </summary>
        Public Overloads Sub uiMstAbsen_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_personalid As String, ByVal username As String, ByVal userState As Object)
            ' The callback is built once and then reused by every asynchronous save on this
            ' instance.
            If (Me.uiMstAbsen_SaveOperationCompleted Is Nothing) Then
                Me.uiMstAbsen_SaveOperationCompleted = AddressOf Me.OnuiMstAbsen_SaveOperationCompleted
            End If
            ' The array keeps objdst first, then Employee_personalid, then username.
            Me.InvokeAsync("uiMstAbsen_Save", New Object() {objdst, Employee_personalid, username}, Me.uiMstAbsen_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This runs through the captured context when an asynchronous save finishes.
        ''' </summary>
        Private Sub OnuiMstAbsen_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstAbsen_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is set here when the save failed in transport or with a SOAP fault, since
                ' the asynchronous form does not throw.
                RaiseEvent uiMstAbsen_SaveCompleted(Me, New uiMstAbsen_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request element carries department_id, tahun, bulan and unit_id, followed by the
        ''' user fields.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportAbsen", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReportAbsen(ByRef dataset As System.Data.DataSet, ByVal department_id As String, ByVal tahun As String, ByVal bulan As String, ByVal unit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Here tahun comes before bulan, followed by unit_id.
            Dim results() As Object = Me.Invoke("RetrieveReportAbsen", New Object() {dataset, department_id, tahun, bulan, unit_id, username, usernameweb, user_password})
            ' The report rows come back in slot 1 and replace the caller's DataSet.
            dataset = CType(results(1),System.Data.DataSet)
            ' The flag is returned after the DataSet has been written back.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This forwards the eight values with Nothing as the state.
        ''' </summary>
        Public Overloads Sub RetrieveReportAbsenAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal tahun As String, ByVal bulan As String, ByVal unit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.RetrieveReportAbsenAsync(dataset, department_id, tahun, bulan, unit_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' The year and month are passed as strings, in the order tahun then bulan, as in the
        ''' blocking form.
        ''' </summary>
        Public Overloads Sub RetrieveReportAbsenAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal tahun As String, ByVal bulan As String, ByVal unit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.RetrieveReportAbsenOperationCompleted Is Nothing) Then
                Me.RetrieveReportAbsenOperationCompleted = AddressOf Me.OnRetrieveReportAbsenOperationCompleted
            End If
            ' The array keeps tahun before bulan; swapping them here alone would send each value
            ' under the other's element name.
            Me.InvokeAsync("RetrieveReportAbsen", New Object() {dataset, department_id, tahun, bulan, unit_id, username, usernameweb, user_password}, Me.RetrieveReportAbsenOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler is reached only through RetrieveReportAbsenOperationCompleted.
        ''' </summary>
        Private Sub OnRetrieveReportAbsenOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveReportAbsenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The report DataSet is available to the subscriber only through the Results
                ' wrapped here.
                RaiseEvent RetrieveReportAbsenCompleted(Me, New RetrieveReportAbsenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action is distinct from RetrieveReportAbsen, and the parameter list omits
        ''' unit_id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportnonAbsen", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReportnonAbsen(ByRef dataset As System.Data.DataSet, ByVal department_id As String, ByVal bulan As String, ByVal tahun As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Here bulan comes before tahun, the opposite order from RetrieveReportAbsen. Both are
            ' strings, so swapping them compiles without any warning.
            Dim results() As Object = Me.Invoke("RetrieveReportnonAbsen", New Object() {dataset, department_id, bulan, tahun, username, usernameweb, user_password})
            ' Slot 1 holds the report DataSet, which replaces the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            ' The flag is read from slot 0.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This forwards the seven values with Nothing as the state.
        ''' </summary>
        Public Overloads Sub RetrieveReportnonAbsenAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal bulan As String, ByVal tahun As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.RetrieveReportnonAbsenAsync(dataset, department_id, bulan, tahun, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' The same bulan-then-tahun order applies to the asynchronous form.
        ''' </summary>
        Public Overloads Sub RetrieveReportnonAbsenAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal bulan As String, ByVal tahun As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The callback is created on first use only.
            If (Me.RetrieveReportnonAbsenOperationCompleted Is Nothing) Then
                Me.RetrieveReportnonAbsenOperationCompleted = AddressOf Me.OnRetrieveReportnonAbsenOperationCompleted
            End If
            ' The array keeps bulan third and tahun fourth, matching the signature of this
            ' operation.
            Me.InvokeAsync("RetrieveReportnonAbsen", New Object() {dataset, department_id, bulan, tahun, username, usernameweb, user_password}, Me.RetrieveReportnonAbsenOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is reached only through RetrieveReportnonAbsenOperationCompleted.
        ''' </summary>
        Private Sub OnRetrieveReportnonAbsenOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveReportnonAbsenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The subscriber receives the flag and the report DataSet in Results.
                RaiseEvent RetrieveReportnonAbsenCompleted(Me, New RetrieveReportnonAbsenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request element for this report carries only department_id, unit_id and the user
        ''' fields, besides the DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportnonsalary", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveReportnonsalary(ByRef dataset As System.Data.DataSet, ByVal department_id As String, ByVal unit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' This report takes no year or month, only department_id and unit_id, along with the
            ' user fields.
            Dim results() As Object = Me.Invoke("RetrieveReportnonsalary", New Object() {dataset, department_id, unit_id, username, usernameweb, user_password})
            ' The returned report DataSet replaces the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            ' The flag is read from slot 0.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This forwards the six values with Nothing as the state.
        ''' </summary>
        Public Overloads Sub RetrieveReportnonsalaryAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal unit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.RetrieveReportnonsalaryAsync(dataset, department_id, unit_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' The asynchronous form takes the same six values plus userState.
        ''' </summary>
        Public Overloads Sub RetrieveReportnonsalaryAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal unit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.RetrieveReportnonsalaryOperationCompleted Is Nothing) Then
                Me.RetrieveReportnonsalaryOperationCompleted = AddressOf Me.OnRetrieveReportnonsalaryOperationCompleted
            End If
            ' The array order matches the blocking call.
            Me.InvokeAsync("RetrieveReportnonsalary", New Object() {dataset, department_id, unit_id, username, usernameweb, user_password}, Me.RetrieveReportnonsalaryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is reached only through RetrieveReportnonsalaryOperationCompleted.
        ''' </summary>
        Private Sub OnRetrieveReportnonsalaryOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveReportnonsalaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The report DataSet reaches subscribers only through these event arguments.
                RaiseEvent RetrieveReportnonsalaryCompleted(Me, New RetrieveReportnonsalaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request carries the salary DataSet, salary_id as a string, and username, with no
        ''' usernameweb or password.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstSalary_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstSalary_Save(ByRef objdst As System.Data.DataSet, ByVal salary_id As String, ByVal username As String) As Boolean
            ' The salary DataSet makes a round trip: it is sent, then replaced by the reply in
            ' objdst.
            Dim results() As Object = Me.Invoke("uiMstSalary_Save", New Object() {objdst, salary_id, username})
            ' After the save, objdst points at the DataSet the service returned in slot 1.
            objdst = CType(results(1),System.Data.DataSet)
            ' The flag reports whether the service accepted the save.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This forwards the three values with a userState of Nothing.
        ''' </summary>
        Public Overloads Sub uiMstSalary_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal salary_id As String, ByVal username As String)
            Me.uiMstSalary_SaveAsync(objdst, salary_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' The DataSet is ByVal here, and the saved copy arrives only through
        ''' uiMstSalary_SaveCompleted.
        ''' </summary>
        Public Overloads Sub uiMstSalary_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal salary_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstSalary_SaveOperationCompleted Is Nothing) Then
                Me.uiMstSalary_SaveOperationCompleted = AddressOf Me.OnuiMstSalary_SaveOperationCompleted
            End If
            ' The array order is objdst, salary_id, username, as in the blocking call.
            Me.InvokeAsync("uiMstSalary_Save", New Object() {objdst, salary_id, username}, Me.uiMstSalary_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is reached only through uiMstSalary_SaveOperationCompleted.
        ''' </summary>
        Private Sub OnuiMstSalary_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstSalary_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error carries any transport failure or SOAP fault from the asynchronous save.
                RaiseEvent uiMstSalary_SaveCompleted(Me, New uiMstSalary_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request carries the insurance DataSet, asuransi_id as a string, and username.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAsuransi_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstAsuransi_Save(ByRef objdst As System.Data.DataSet, ByVal asuransi_id As String, ByVal username As String) As Boolean
            ' The insurance DataSet makes the same round trip as the salary save, keyed by
            ' asuransi_id as a string.
            Dim results() As Object = Me.Invoke("uiMstAsuransi_Save", New Object() {objdst, asuransi_id, username})
            ' objdst is replaced by the DataSet in slot 1.
            objdst = CType(results(1),System.Data.DataSet)
            ' The flag is read from slot 0.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This forwards the three values with Nothing as the state.
        ''' </summary>
        Public Overloads Sub uiMstAsuransi_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal asuransi_id As String, ByVal username As String)
            Me.uiMstAsuransi_SaveAsync(objdst, asuransi_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' The saved insurance DataSet comes back only through uiMstAsuransi_SaveCompleted.
        ''' </summary>
        Public Overloads Sub uiMstAsuransi_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal asuransi_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstAsuransi_SaveOperationCompleted Is Nothing) Then
                Me.uiMstAsuransi_SaveOperationCompleted = AddressOf Me.OnuiMstAsuransi_SaveOperationCompleted
            End If
            ' The array order is objdst, asuransi_id, username.
            Me.InvokeAsync("uiMstAsuransi_Save", New Object() {objdst, asuransi_id, username}, Me.uiMstAsuransi_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is reached only through uiMstAsuransi_SaveOperationCompleted.
        ''' </summary>
        Private Sub OnuiMstAsuransi_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstAsuransi_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The subscriber gets the flag and the returned DataSet in Results.
                RaiseEvent uiMstAsuransi_SaveCompleted(Me, New uiMstAsuransi_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request element holds a single child, salary_id, as a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstSalary_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstSalary_DeleteRow(ByVal salary_id As String) As Boolean
            ' Only the id is sent; no user name goes with the delete. The Boolean in results(0) is
            ' the only reply value.
            Dim results() As Object = Me.Invoke("uiMstSalary_DeleteRow", New Object() {salary_id})
            ' With no ByRef parameter, slot 0 is the only value read.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This forwards salary_id with Nothing as the state.
        ''' </summary>
        Public Overloads Sub uiMstSalary_DeleteRowAsync(ByVal salary_id As String)
            Me.uiMstSalary_DeleteRowAsync(salary_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' The asynchronous delete sends the same single value.
        ''' </summary>
        Public Overloads Sub uiMstSalary_DeleteRowAsync(ByVal salary_id As String, ByVal userState As Object)
            If (Me.uiMstSalary_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstSalary_DeleteRowOperationCompleted = AddressOf Me.OnuiMstSalary_DeleteRowOperationCompleted
            End If
            ' A one-element array carries salary_id.
            Me.InvokeAsync("uiMstSalary_DeleteRow", New Object() {salary_id}, Me.uiMstSalary_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is reached only through uiMstSalary_DeleteRowOperationCompleted.
        ''' </summary>
        Private Sub OnuiMstSalary_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstSalary_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds only the flag for a delete.
                RaiseEvent uiMstSalary_DeleteRowCompleted(Me, New uiMstSalary_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request element holds a single child, asuransi_id, as a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAsuransi_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstAsuransi_DeleteRow(ByVal asuransi_id As String) As Boolean
            ' As with the salary delete, only asuransi_id is sent, and a False result means the
            ' service answered without deleting.
            Dim results() As Object = Me.Invoke("uiMstAsuransi_DeleteRow", New Object() {asuransi_id})
            ' Slot 0 is the only reply value.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This forwards asuransi_id with Nothing as the state.
        ''' </summary>
        Public Overloads Sub uiMstAsuransi_DeleteRowAsync(ByVal asuransi_id As String)
            Me.uiMstAsuransi_DeleteRowAsync(asuransi_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' The asynchronous delete sends the same single value.
        ''' </summary>
        Public Overloads Sub uiMstAsuransi_DeleteRowAsync(ByVal asuransi_id As String, ByVal userState As Object)
            If (Me.uiMstAsuransi_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstAsuransi_DeleteRowOperationCompleted = AddressOf Me.OnuiMstAsuransi_DeleteRowOperationCompleted
            End If
            ' A one-element array carries asuransi_id.
            Me.InvokeAsync("uiMstAsuransi_DeleteRow", New Object() {asuransi_id}, Me.uiMstAsuransi_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is reached only through uiMstAsuransi_DeleteRowOperationCompleted.
        ''' </summary>
        Private Sub OnuiMstAsuransi_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstAsuransi_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds only the flag.
                RaiseEvent uiMstAsuransi_DeleteRowCompleted(Me, New uiMstAsuransi_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The element name uses this exact letter case; XML names are case-sensitive even though
        ''' Visual Basic lets callers write the method in any case.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstasuransi_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstasuransi_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal asuransi_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' asuransi_id is an Integer here but a String in uiMstAsuransi_Save and
            ' uiMstAsuransi_DeleteRow. Callers need to convert between the two forms.
            Dim results() As Object = Me.Invoke("uiMstasuransi_OpenRowHeader", New Object() {dataset, asuransi_id, username, usernameweb, user_password})
            ' The header DataSet from the reply replaces the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            ' The flag is read from slot 0.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This forwards the five values with Nothing as the state; asuransi_id is an Integer here
        ''' too.
        ''' </summary>
        Public Overloads Sub uiMstasuransi_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal asuransi_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstasuransi_OpenRowHeaderAsync(dataset, asuransi_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' asuransi_id keeps its Integer type in the asynchronous form.
        ''' </summary>
        Public Overloads Sub uiMstasuransi_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal asuransi_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstasuransi_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstasuransi_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstasuransi_OpenRowHeaderOperationCompleted
            End If
            ' The array order matches the blocking call.
            Me.InvokeAsync("uiMstasuransi_OpenRowHeader", New Object() {dataset, asuransi_id, username, usernameweb, user_password}, Me.uiMstasuransi_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is reached only through uiMstasuransi_OpenRowHeaderOperationCompleted.
        ''' </summary>
        Private Sub OnuiMstasuransi_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstasuransi_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The subscriber receives the flag and the header DataSet.
                RaiseEvent uiMstasuransi_OpenRowHeaderCompleted(Me, New uiMstasuransi_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' As with the insurance header, the element name uses this exact letter case, and
        ''' salary_id is serialized as an integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstsalary_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstsalary_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal salary_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' salary_id is an Integer here but a String in uiMstSalary_Save, uiMstSalary_DeleteRow
            ' and the uiMstgaji operations.
            Dim results() As Object = Me.Invoke("uiMstsalary_OpenRowHeader", New Object() {dataset, salary_id, username, usernameweb, user_password})
            ' The returned header DataSet replaces the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            ' The flag is read from slot 0.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This forwards the five values with Nothing as the state.
        ''' </summary>
        Public Overloads Sub uiMstsalary_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal salary_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstsalary_OpenRowHeaderAsync(dataset, salary_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' salary_id keeps its Integer type in the asynchronous form.
        ''' </summary>
        Public Overloads Sub uiMstsalary_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal salary_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstsalary_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstsalary_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstsalary_OpenRowHeaderOperationCompleted
            End If
            ' The array order matches the blocking call.
            Me.InvokeAsync("uiMstsalary_OpenRowHeader", New Object() {dataset, salary_id, username, usernameweb, user_password}, Me.uiMstsalary_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is reached only through uiMstsalary_OpenRowHeaderOperationCompleted.
        ''' </summary>
        Private Sub OnuiMstsalary_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstsalary_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The subscriber receives the flag and the header DataSet.
                RaiseEvent uiMstsalary_OpenRowHeaderCompleted(Me, New uiMstsalary_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request carries the DataSet, Employee_id and username, with no usernameweb or
        ''' password.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiInputabsen_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiInputabsen_Save(ByRef objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String) As Boolean
            ' The input attendance DataSet is sent and replaced by the reply, keyed by
            ' Employee_id.
            Dim results() As Object = Me.Invoke("uiInputabsen_Save", New Object() {objdst, Employee_id, username})
            ' objdst is rebound to the DataSet in slot 1.
            objdst = CType(results(1),System.Data.DataSet)
            ' The flag is read from slot 0.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This forwards the three values with Nothing as the state.
        ''' </summary>
        Public Overloads Sub uiInputabsen_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String)
            Me.uiInputabsen_SaveAsync(objdst, Employee_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' The saved DataSet comes back only through uiInputabsen_SaveCompleted.
        ''' </summary>
        Public Overloads Sub uiInputabsen_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiInputabsen_SaveOperationCompleted Is Nothing) Then
                Me.uiInputabsen_SaveOperationCompleted = AddressOf Me.OnuiInputabsen_SaveOperationCompleted
            End If
            ' The array order is objdst, Employee_id, username.
            Me.InvokeAsync("uiInputabsen_Save", New Object() {objdst, Employee_id, username}, Me.uiInputabsen_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is reached only through uiInputabsen_SaveOperationCompleted.
        ''' </summary>
        Private Sub OnuiInputabsen_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiInputabsen_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is set when the asynchronous save failed, since this form never throws to
                ' the caller.
                RaiseEvent uiInputabsen_SaveCompleted(Me, New uiInputabsen_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action names uiInputAbsen_OpenRowHeader with a capital A, unlike
        ''' uiInputabsen_Save.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiInputAbsen_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiInputAbsen_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' This has the same shape as uiMstAbsen_OpenRowHeader, but it is a separate operation
            ' on the service with its own SOAP action.
            Dim results() As Object = Me.Invoke("uiInputAbsen_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password})
            ' The header DataSet from the reply replaces the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            ' The flag is read from slot 0.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This forwards the five values with Nothing as the state.
        ''' </summary>
        Public Overloads Sub uiInputAbsen_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiInputAbsen_OpenRowHeaderAsync(dataset, Employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' The asynchronous form takes the same five values plus userState.
        ''' </summary>
        Public Overloads Sub uiInputAbsen_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiInputAbsen_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiInputAbsen_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiInputAbsen_OpenRowHeaderOperationCompleted
            End If
            ' The array order matches the blocking call.
            Me.InvokeAsync("uiInputAbsen_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password}, Me.uiInputAbsen_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is reached only through uiInputAbsen_OpenRowHeaderOperationCompleted.
        ''' </summary>
        Private Sub OnuiInputAbsen_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiInputAbsen_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The subscriber receives the flag and the header DataSet.
                RaiseEvent uiInputAbsen_OpenRowHeaderCompleted(Me, New uiInputAbsen_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request element holds only the DataSet and Employee_id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiInputabsen_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiInputabsen_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String) As Boolean
            ' Only the DataSet and Employee_id are sent, with no user name or password, unlike the
            ' header calls.
            Dim results() As Object = Me.Invoke("uiInputabsen_OpenRowDetil", New Object() {dataset, Employee_id})
            ' The detail DataSet from the reply replaces the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            ' The flag is read from slot 0.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This forwards the two values with Nothing as the state.
        ''' </summary>
        Public Overloads Sub uiInputabsen_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String)
            Me.uiInputabsen_OpenRowDetilAsync(dataset, Employee_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' The asynchronous form sends the same two values.
        ''' </summary>
        Public Overloads Sub uiInputabsen_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal userState As Object)
            If (Me.uiInputabsen_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiInputabsen_OpenRowDetilOperationCompleted = AddressOf Me.OnuiInputabsen_OpenRowDetilOperationCompleted
            End If
            ' A two-element array carries the DataSet and Employee_id.
            Me.InvokeAsync("uiInputabsen_OpenRowDetil", New Object() {dataset, Employee_id}, Me.uiInputabsen_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is reached only through uiInputabsen_OpenRowDetilOperationCompleted.
        ''' </summary>
        Private Sub OnuiInputabsen_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiInputabsen_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The subscriber receives the flag and the detail DataSet.
                RaiseEvent uiInputabsen_OpenRowDetilCompleted(Me, New uiInputabsen_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same two-value request as uiInputabsen_OpenRowDetil but its own SOAP
        ''' action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAbsen_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstAbsen_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String) As Boolean
            ' This detail load also sends no user fields. The reply's DataSet replaces the
            ' caller's in results(1).
            Dim results() As Object = Me.Invoke("uiMstAbsen_OpenRowDetil", New Object() {dataset, Employee_id})
            ' The flag is read next, from slot 0.
            dataset = CType(results(1),System.Data.DataSet)
            ' The flag is the service's outcome, and errors are thrown by Invoke instead.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This forwards the two values with Nothing as the state.
        ''' </summary>
        Public Overloads Sub uiMstAbsen_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String)
            Me.uiMstAbsen_OpenRowDetilAsync(dataset, Employee_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' The asynchronous form sends the same two values.
        ''' </summary>
        Public Overloads Sub uiMstAbsen_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal userState As Object)
            If (Me.uiMstAbsen_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstAbsen_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstAbsen_OpenRowDetilOperationCompleted
            End If
            ' A two-element array carries the DataSet and Employee_id.
            Me.InvokeAsync("uiMstAbsen_OpenRowDetil", New Object() {dataset, Employee_id}, Me.uiMstAbsen_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is reached only through uiMstAbsen_OpenRowDetilOperationCompleted.
        ''' </summary>
        Private Sub OnuiMstAbsen_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstAbsen_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The subscriber receives the flag and the detail DataSet.
                RaiseEvent uiMstAbsen_OpenRowDetilCompleted(Me, New uiMstAbsen_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request element holds the DataSet and salary_id as a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstgaji_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstgaji_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal salary_id As String) As Boolean
            ' salary_id goes as a string here. Only the DataSet and the id travel.
            Dim results() As Object = Me.Invoke("uiMstgaji_OpenRowDetil", New Object() {dataset, salary_id})
            ' The detail DataSet from the reply replaces the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            ' The flag is read from slot 0.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This forwards the two values with Nothing as the state.
        ''' </summary>
        Public Overloads Sub uiMstgaji_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal salary_id As String)
            Me.uiMstgaji_OpenRowDetilAsync(dataset, salary_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' salary_id stays a String in the asynchronous form.
        ''' </summary>
        Public Overloads Sub uiMstgaji_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal salary_id As String, ByVal userState As Object)
            If (Me.uiMstgaji_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstgaji_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstgaji_OpenRowDetilOperationCompleted
            End If
            ' A two-element array carries the DataSet and salary_id.
            Me.InvokeAsync("uiMstgaji_OpenRowDetil", New Object() {dataset, salary_id}, Me.uiMstgaji_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is reached only through uiMstgaji_OpenRowDetilOperationCompleted.
        ''' </summary>
        Private Sub OnuiMstgaji_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstgaji_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The subscriber receives the flag and the detail DataSet.
                RaiseEvent uiMstgaji_OpenRowDetilCompleted(Me, New uiMstgaji_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request element carries the DataSet, salary_id as a string, and the three user
        ''' fields.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstgaji_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstgaji_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal salary_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Unlike uiMstsalary_OpenRowHeader, this call takes salary_id as a String.
            Dim results() As Object = Me.Invoke("uiMstgaji_OpenRowHeader", New Object() {dataset, salary_id, username, usernameweb, user_password})
            ' The header DataSet from the reply replaces the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            ' The flag is read from slot 0.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This forwards the five values with Nothing as the state.
        ''' </summary>
        Public Overloads Sub uiMstgaji_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal salary_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstgaji_OpenRowHeaderAsync(dataset, salary_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' salary_id stays a String in the asynchronous form.
        ''' </summary>
        Public Overloads Sub uiMstgaji_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal salary_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstgaji_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstgaji_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstgaji_OpenRowHeaderOperationCompleted
            End If
            ' The array order matches the blocking call.
            Me.InvokeAsync("uiMstgaji_OpenRowHeader", New Object() {dataset, salary_id, username, usernameweb, user_password}, Me.uiMstgaji_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is reached only through uiMstgaji_OpenRowHeaderOperationCompleted.
        ''' </summary>
        Private Sub OnuiMstgaji_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstgaji_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The subscriber receives the flag and the header DataSet.
                RaiseEvent uiMstgaji_OpenRowHeaderCompleted(Me, New uiMstgaji_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request element holds a single child, salary_id, as a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstgaji_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstgaji_DeleteRow(ByVal salary_id As String) As Boolean
            ' Only salary_id is sent, and results(0) is the only reply value.
            Dim results() As Object = Me.Invoke("uiMstgaji_DeleteRow", New Object() {salary_id})
            ' A Nothing in slot 0 would convert to False under CType.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This forwards salary_id with Nothing as the state.
        ''' </summary>
        Public Overloads Sub uiMstgaji_DeleteRowAsync(ByVal salary_id As String)
            Me.uiMstgaji_DeleteRowAsync(salary_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' The asynchronous delete sends the same single value.
        ''' </summary>
        Public Overloads Sub uiMstgaji_DeleteRowAsync(ByVal salary_id As String, ByVal userState As Object)
            If (Me.uiMstgaji_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstgaji_DeleteRowOperationCompleted = AddressOf Me.OnuiMstgaji_DeleteRowOperationCompleted
            End If
            ' A one-element array carries salary_id.
            Me.InvokeAsync("uiMstgaji_DeleteRow", New Object() {salary_id}, Me.uiMstgaji_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is reached only through uiMstgaji_DeleteRowOperationCompleted.
        ''' </summary>
        Private Sub OnuiMstgaji_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstgaji_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds only the flag.
                RaiseEvent uiMstgaji_DeleteRowCompleted(Me, New uiMstgaji_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request carries the DataSet, salary_id as a string, and username.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstgaji_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstgaji_Save(ByRef objdst As System.Data.DataSet, ByVal salary_id As String, ByVal username As String) As Boolean
            ' objdst is rebound to the DataSet returned after the save. Edits on an older
            ' reference to it are not reflected.
            Dim results() As Object = Me.Invoke("uiMstgaji_Save", New Object() {objdst, salary_id, username})
            ' Slot 1 holds the DataSet the service returned.
            objdst = CType(results(1),System.Data.DataSet)
            ' The flag is returned after objdst has been rebound.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This forwards the three values with Nothing as the state.
        ''' </summary>
        Public Overloads Sub uiMstgaji_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal salary_id As String, ByVal username As String)
            Me.uiMstgaji_SaveAsync(objdst, salary_id, username, Nothing)
        End Sub
        
        Public Overloads Sub uiMstgaji_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal salary_id As String, ByVal username As String, ByVal userState As Object)
            ' This delegate is built once per instance and then shared by every uiMstgaji_Save
            ' call, including concurrent ones.
            If (Me.uiMstgaji_SaveOperationCompleted Is Nothing) Then
                Me.uiMstgaji_SaveOperationCompleted = AddressOf Me.OnuiMstgaji_SaveOperationCompleted
            End If
            ' The array order is objdst, salary_id, username.
            Me.InvokeAsync("uiMstgaji_Save", New Object() {objdst, salary_id, username}, Me.uiMstgaji_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is reached only through uiMstgaji_SaveOperationCompleted.
        ''' </summary>
        Private Sub OnuiMstgaji_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstgaji_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The subscriber receives the flag and the saved DataSet, or Error if the call
                ' failed.
                RaiseEvent uiMstgaji_SaveCompleted(Me, New uiMstgaji_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending asynchronous call that was started with this userState, and that
        ''' call's completion event then reports Cancelled instead of a result. Give each concurrent
        ''' call its own userState if it must be cancelled on its own.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' The base method is Protected, so this public Shadows wrapper is what lets code
            ' outside the class cancel a pending call.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether the address points at a local development server. The answer only steers
        ''' the default-credentials handling in the constructor and the Url setter.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' An address of Nothing is treated as not local and is never parsed.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' The empty-address case returns before parsing, so it never reaches the Uri
                ' constructor.
                Return false
            End If
            ' A relative or malformed address makes the Uri constructor throw UriFormatException.
            ' That exception escapes from the Url setter and from the constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Only the literal host name localhost, in any letter case, on a port of 1024 or above
            ' counts as local. For example, localhost on port 8080 gives True. Localhost on the
            ' default HTTP port 80 gives False, and so does the loopback IP address on port 8080,
            ' because the host is compared as text.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' This True is what lets the constructor switch default credentials on and the Url
                ' setter switch them off later.
                Return true
            End If
            ' Any other host or port ends here, including localhost on a port below 1024.
            Return false
        End Function
    End Class
    
End Namespace
