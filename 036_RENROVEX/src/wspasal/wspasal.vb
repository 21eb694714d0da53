Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wspasal
    
    ''' <summary>
    ''' A SOAP client built on SoapHttpClientProtocol that gives each service operation its own set
    ''' of members. For each operation, a blocking function calls Invoke and unpacks the reply
    ''' array, two Async subs call InvokeAsync, and a private handler turns the base class result
    ''' into a public Completed event. Every operation here uses the literal, wrapped document
    ''' style, so each parameter's name, order and .NET type decide the XML the service receives.
    ''' DebuggerStepThrough makes the debugger step over these members unless a breakpoint is placed
    ''' inside one of them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wspasalSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class wspasal
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each completion delegate starts as Nothing. It is created on the first async call of its
        ''' operation and reused for every later call on this instance, so one delegate field serves
        ''' one operation.
        ''' </summary>
        Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetdeptAsync assigns this on its first run. After that, every async Getdept call on this
        ''' instance hands the same delegate, which points at OnGetdeptOperationCompleted, to
        ''' InvokeAsync.
        ''' </summary>
        Private GetdeptOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Only GetdeptnameAsync assigns this, so it stays Nothing on an instance that only ever
        ''' calls the blocking Getdeptname.
        ''' </summary>
        Private GetdeptnameOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The lower-case name pairs this field with getempnameAsync, which is the only code that
        ''' writes it.
        ''' </summary>
        Private getempnameOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetwarningAsync fills this field. The handler behind it raises GetwarningCompleted with
        ''' the Boolean reply inside Results.
        ''' </summary>
        Private GetwarningOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' DataFill, DataFillLimit, DataFillPage and DataFillUserParam each have their own field. A
        ''' reply for one of them can therefore raise only that operation's event, even when several
        ''' are pending at once.
        ''' </summary>
        Private DataFillOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillLimitOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This belongs to DataFillPage. Its handler forwards the reply DataSet at index 1 of
        ''' Results and writes it back nowhere.
        ''' </summary>
        Private DataFillPageOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' DataFillUserParamAsync sets this field. Its handler passes on a Results array that holds
        ''' the Boolean, the DataSet and slength, in that order.
        ''' </summary>
        Private DataFillUserParamOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This stays Nothing until uiTrnkkuwtletter_OpenRowHeaderAsync first runs, and nothing in
        ''' this class resets it.
        ''' </summary>
        Private uiTrnkkuwtletter_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is Program_OpenRowHeader's completion delegate. Its handler forwards an untyped
        ''' result at index 0, unlike the Boolean results of the other OpenRow operations.
        ''' </summary>
        Private Program_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Program_OpenRowGroupOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The two uiMstGroup_OpenRow operations send the same request shape but keep separate
        ''' fields, because each handler raises a different event.
        ''' </summary>
        Private uiMstGroup_OpenRowUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstGroup_OpenRowProgramOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiPasal_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnPasal_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The six uiMstUser_OpenRow operations follow the same rule. There is one field per
        ''' operation name, and only that operation's Async overload that takes userState writes it.
        ''' </summary>
        Private uiMstUser_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstUser_OpenRowGroupOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstUser_OpenRowRegionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstUser_OpenRowBranchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstUser_OpenRowStrukturunitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstUser_OpenRowProgramOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The Save delegates start here. Their replies put the DataSet at index 1, except
        ''' Program_Save, whose reply puts program_id there and the DataSet at index 2.
        ''' </summary>
        Private uiPasal_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnWarningletter_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiPasalDetil_OpenRowdetailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnPasalDetil_OpenRowdetailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Program_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstGroup_Program_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstUser_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the delegate for uiMstUserProgram_Save. Like the others, every overlapping call
        ''' of that one operation shares it, and only userState tells those calls apart in the
        ''' event.
        ''' </summary>
        Private uiMstUserProgram_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstWelviren2_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The DeleteRow delegates start here. Those operations send one key and return only a
        ''' Boolean, so their events carry no DataSet.
        ''' </summary>
        Private uiRenroVex_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TrnWarning_letter_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstProgram_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstGroup_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the last of the completion delegates. CancelAsync leaves all of them in place
        ''' and no member sets one back to Nothing, so once a field is assigned it stays set for the
        ''' life of the instance.
        ''' </summary>
        Private uiMstUser_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This flag is True once a caller has set UseDefaultCredentials or the start address was
        ''' not local. While it is False, the Url setter may clear default credentials that the
        ''' constructor turned on.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs before the shadowed setters below. The Url test in the
            ' setter and the credential default therefore both start from the base class's initial
            ' state.
            MyBase.New
            ' This goes through the shadowed Url setter while MyBase.Url is still unset. The
            ' setter's localhost test on the old address therefore returns False, and only the
            ' address changes here. The start address always comes from the application settings,
            ' and a caller may replace it afterwards.
            Me.Url = Global.RENROVEX.My.MySettings.Default.RENROVEX_wspasal_wspasal
            ' Default Windows credentials are turned on automatically only for a localhost address
            ' on port 1024 or above. Any other start address leaves them as the base class has
            ' them.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the shadowed property also sets
                ' useDefaultCredentialsSetExplicitly to True, so the next line has to run after
                ' this one to reset it to False. If the two lines were swapped, a localhost start
                ' address would look like a caller's own choice, and the Url setter would then
                ' never clear these credentials.
                Me.UseDefaultCredentials = true
                ' While this flag stays False, the first Url assignment that moves from the local
                ' address to a non-local one turns default credentials off again. An example is
                ' localhost on port 8080 followed by a remote host on port 80.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local start address counts as an explicit choice. From then on, Url
                ' changes on this instance never touch UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base Url only for code that sees this class's own type. Code that
        ''' holds the object in a SoapHttpClientProtocol or WebClientProtocol variable writes the
        ''' base property directly and skips the credential check below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' The getter adds nothing, so reading through either type gives the same address.
                Return MyBase.Url
            End Get
            Set
                ' All three tests must pass: the old address is local, no explicit credential
                ' choice has been made, and the new address is not local. For example, take a base
                ' Url of localhost on port 8080, a flag of False and a new value naming a remote
                ' host on port 80; all three tests pass, so default credentials are turned off.
                ' AndAlso stops at the first failing test, so the new value is parsed only when
                ' the first two pass. A malformed value then throws from the Uri constructor
                ' before MyBase.Url changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This branch only ever clears the setting and never sets it. Moving back to a
                    ' localhost address does not turn default credentials on again.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The address is written only after the test, because the test needs the old
                ' address. Writing it first would make both address checks read the new value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like Url, this property is bypassed by code that holds a base class reference, and such
        ''' a write leaves useDefaultCredentialsSetExplicitly as it was.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' This reads the base value directly. The explicit-choice flag has no public
                ' accessor.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Any assignment marks the choice as explicit from here on, even one that repeats
                ' the current value. After that the Url setter stops adjusting credentials for
                ' this instance.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
        
        '''<remarks/>
        Public Event GetdeptCompleted As GetdeptCompletedEventHandler
        
        '''<remarks/>
        Public Event GetdeptnameCompleted As GetdeptnameCompletedEventHandler
        
        '''<remarks/>
        Public Event getempnameCompleted As getempnameCompletedEventHandler
        
        '''<remarks/>
        Public Event GetwarningCompleted As GetwarningCompletedEventHandler
        
        '''<remarks/>
        Public Event DataFillCompleted As DataFillCompletedEventHandler
        
        '''<remarks/>
        Public Event DataFillLimitCompleted As DataFillLimitCompletedEventHandler
        
        '''<remarks/>
        Public Event DataFillPageCompleted As DataFillPageCompletedEventHandler
        
        '''<remarks/>
        Public Event DataFillUserParamCompleted As DataFillUserParamCompletedEventHandler
        
        '''<remarks/>
        Public Event uiTrnkkuwtletter_OpenRowHeaderCompleted As uiTrnkkuwtletter_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event Program_OpenRowHeaderCompleted As Program_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event Program_OpenRowGroupCompleted As Program_OpenRowGroupCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstGroup_OpenRowUserCompleted As uiMstGroup_OpenRowUserCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstGroup_OpenRowProgramCompleted As uiMstGroup_OpenRowProgramCompletedEventHandler
        
        '''<remarks/>
        Public Event uiPasal_OpenRowHeaderCompleted As uiPasal_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiTrnPasal_OpenRowHeaderCompleted As uiTrnPasal_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstUser_OpenRowHeaderCompleted As uiMstUser_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstUser_OpenRowGroupCompleted As uiMstUser_OpenRowGroupCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstUser_OpenRowRegionCompleted As uiMstUser_OpenRowRegionCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstUser_OpenRowBranchCompleted As uiMstUser_OpenRowBranchCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstUser_OpenRowStrukturunitCompleted As uiMstUser_OpenRowStrukturunitCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstUser_OpenRowProgramCompleted As uiMstUser_OpenRowProgramCompletedEventHandler
        
        '''<remarks/>
        Public Event uiPasal_SaveCompleted As uiPasal_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiTrnWarningletter_SaveCompleted As uiTrnWarningletter_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiPasalDetil_OpenRowdetailCompleted As uiPasalDetil_OpenRowdetailCompletedEventHandler
        
        '''<remarks/>
        Public Event uiTrnPasalDetil_OpenRowdetailCompleted As uiTrnPasalDetil_OpenRowdetailCompletedEventHandler
        
        '''<remarks/>
        Public Event Program_SaveCompleted As Program_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstGroup_Program_SaveCompleted As uiMstGroup_Program_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstUser_SaveCompleted As uiMstUser_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstUserProgram_SaveCompleted As uiMstUserProgram_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstWelviren2_SaveCompleted As uiMstWelviren2_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiRenroVex_DeleteRowCompleted As uiRenroVex_DeleteRowCompletedEventHandler
        
        '''<remarks/>
        Public Event TrnWarning_letter_DeleteRowCompleted As TrnWarning_letter_DeleteRowCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstProgram_DeleteRowCompleted As uiMstProgram_DeleteRowCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstGroup_DeleteRowCompleted As uiMstGroup_DeleteRowCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstUser_DeleteRowCompleted As uiMstUser_DeleteRowCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HelloWorld", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            ' The empty array sends a request with no parameters. Invoke throws on a SOAP fault or
            ' a transport failure instead of returning, so the cast below runs only on a real
            ' reply.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            ' results(0) is typed Object. CType to String gives Nothing when results(0) is
            ' Nothing, and it converts other simple values to their text rather than throwing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HelloWorldAsync()
            ' This passes Nothing as userState. The completion event then carries Nothing and
            ' cannot tell overlapping HelloWorld calls apart.
            Me.HelloWorldAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            ' The delegate is built only once. InvokeAsync hands it to the base class, which calls
            ' it when the call finishes, whether with a reply, a fault or a cancellation.
            If (Me.HelloWorldOperationCompleted Is Nothing) Then
                ' AddressOf binds the handler to Me, so every HelloWorld completion raises this
                ' instance's HelloWorldCompleted event.
                Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
            End If
            ' userState comes back unchanged in the completion event and is what CancelAsync
            ' matches against. The empty array means the request carries no parameters.
            Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The single Object parameter fits SendOrPostCallback. The base class posts this call
        ''' through the synchronization context captured when InvokeAsync ran, so for a call started
        ''' on a Windows Forms UI thread the handler and its event run on that thread.
        ''' </summary>
        Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
            ' This checks the event's hidden backing field. With no handler attached, the reply is
            ' dropped, and so is any error or cancellation from the call, since nothing else
            ' reports it.
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                ' The cast throws InvalidCastException for any other type. The base class passes
                ' an InvokeCompletedEventArgs here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the same array layout the blocking call reads, with the return value
                ' at index 0 and ByRef values after it. Error and Cancelled are passed through
                ' unchanged from the base class arguments.
                RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Getdept", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Getdept(ByVal username As String) As String
            ' Invoke's first argument must equal this method's own name, because the base class
            ' looks the method up by that name to read its SOAP attribute. Renaming one without
            ' the other breaks the call. With the Wrapped literal style, the parameter name
            ' username also becomes the XML element name the service expects.
            Dim results() As Object = Me.Invoke("Getdept", New Object() {username})
            ' If results(0) is Nothing, this cast returns Nothing instead of throwing, so a caller
            ' has to allow for Nothing as well as for an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetdeptAsync(ByVal username As String)
            ' This forwards with Nothing as userState. Several calls made this way may be pending
            ' at once, but their completion events cannot be matched to the username that started
            ' each one.
            Me.GetdeptAsync(username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetdeptAsync(ByVal username As String, ByVal userState As Object)
            ' Testing the field first means the delegate is allocated once per instance rather
            ' than once per call.
            If (Me.GetdeptOperationCompleted Is Nothing) Then
                Me.GetdeptOperationCompleted = AddressOf Me.OnGetdeptOperationCompleted
            End If
            ' InvokeAsync returns at once, so no result exists when this sub ends, and the reply
            ' arrives later through the delegate. If a non-Nothing userState is already in use by
            ' a pending call on this instance, the base class throws instead of starting a second
            ' call.
            Me.InvokeAsync("Getdept", New Object() {username}, Me.GetdeptOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetdeptOperationCompleted(ByVal arg As Object)
            ' The backing field is read when the reply arrives. A handler attached after
            ' GetdeptAsync was called still receives this result, and one removed in the meantime
            ' does not.
            If (Not (Me.GetdeptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A new event args object is built for each completion and receives the Results
                ' array as the base class produced it, with the String reply at index 0.
                RaiseEvent GetdeptCompleted(Me, New GetdeptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Getdeptname", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Getdeptname(ByVal department_id As String) As String
            ' department_id is sent as text under that exact element name. If the reply holds no
            ' value, CType leaves the result as Nothing rather than an empty string.
            Dim results() As Object = Me.Invoke("Getdeptname", New Object() {department_id})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetdeptnameAsync(ByVal department_id As String)
            ' Cancelling works by matching userState, so a call started through this overload,
            ' with Nothing as its state, cannot be singled out by CancelAsync later.
            Me.GetdeptnameAsync(department_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetdeptnameAsync(ByVal department_id As String, ByVal userState As Object)
            ' Both GetdeptnameAsync overloads reach this test, since the short one forwards here,
            ' so either can be the first to create the delegate.
            If (Me.GetdeptnameOperationCompleted Is Nothing) Then
                Me.GetdeptnameOperationCompleted = AddressOf Me.OnGetdeptnameOperationCompleted
            End If
            ' department_id is the only value in the request array, in the same position as in the
            ' blocking Getdeptname.
            Me.InvokeAsync("Getdeptname", New Object() {department_id}, Me.GetdeptnameOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetdeptnameOperationCompleted(ByVal arg As Object)
            ' This check and RaiseEvent each read the backing field, so the event goes out only if
            ' a handler is still attached when RaiseEvent runs.
            If (Not (Me.GetdeptnameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled travel alongside Results, so a handler has to look at them
                ' before it relies on the reply at index 0.
                RaiseEvent GetdeptnameCompleted(Me, New GetdeptnameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getempname", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getempname(ByVal employee_personalid As String) As String
            ' The action URI and the element name both use the lower-case getempname, so this
            ' casing has to stay as it is for the call to match the service.
            Dim results() As Object = Me.Invoke("getempname", New Object() {employee_personalid})
            ' The String comes back exactly as the serializer read it. No trimming or default is
            ' applied here, and a Nothing stays Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getempnameAsync(ByVal employee_personalid As String)
            ' The Async forms keep the lower-case name too, since InvokeAsync finds the method
            ' with the same name lookup that Invoke uses.
            Me.getempnameAsync(employee_personalid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getempnameAsync(ByVal employee_personalid As String, ByVal userState As Object)
            If (Me.getempnameOperationCompleted Is Nothing) Then
                Me.getempnameOperationCompleted = AddressOf Me.OngetempnameOperationCompleted
            End If
            ' employee_personalid is the only request value. Getwarning sends a value under the
            ' same name as the first of its three.
            Me.InvokeAsync("getempname", New Object() {employee_personalid}, Me.getempnameOperationCompleted, userState)
        End Sub
        
        Private Sub OngetempnameOperationCompleted(ByVal arg As Object)
            If (Not (Me.getempnameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array given to getempnameCompleted holds the String at index 0 and
                ' nothing after it, because the operation has no ByRef parameters.
                RaiseEvent getempnameCompleted(Me, New getempnameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Getwarning", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Getwarning(ByVal employee_personalid As String, ByVal tgl As Date, ByVal warning As String) As Boolean
            ' The three values are sent in this order and under these names. tgl is a value type,
            ' so a date is always sent; passing Nothing gives the default Date value, which is
            ' sent as an ordinary date.
            Dim results() As Object = Me.Invoke("Getwarning", New Object() {employee_personalid, tgl, warning})
            ' CType to Boolean turns a Nothing at index 0 into False, so a missing value and a
            ' False reply look the same to the caller.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetwarningAsync(ByVal employee_personalid As String, ByVal tgl As Date, ByVal warning As String)
            ' Nothing may be passed as userState any number of times. Only a non-Nothing userState
            ' has to be unique among the pending calls on this instance.
            Me.GetwarningAsync(employee_personalid, tgl, warning, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetwarningAsync(ByVal employee_personalid As String, ByVal tgl As Date, ByVal warning As String, ByVal userState As Object)
            If (Me.GetwarningOperationCompleted Is Nothing) Then
                Me.GetwarningOperationCompleted = AddressOf Me.OnGetwarningOperationCompleted
            End If
            ' tgl is boxed into the Object array here, so the Date sent is fixed at this point
            ' even though the request completes later.
            Me.InvokeAsync("Getwarning", New Object() {employee_personalid, tgl, warning}, Me.GetwarningOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetwarningOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetwarningCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers find the Boolean at index 0 of Results. This handler does not convert
                ' it, so a Nothing there stays Nothing instead of becoming False.
                RaiseEvent GetwarningCompleted(Me, New GetwarningCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFill(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The DataSet travels in both directions. The caller's variable is replaced with the
            ' DataSet read from the reply, not filled in place, so other references to the old
            ' object do not see the new rows. The Boolean and the DataSet arrive together, so a
            ' caller has to look at both.
            Dim results() As Object = Me.Invoke("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password})
            ' The reply's DataSet replaces the caller's variable even when the Boolean at index 0
            ' is False. A Nothing at index 1 sets the variable to Nothing, and any other
            ' non-DataSet value throws InvalidCastException.
            dataset = CType(results(1),System.Data.DataSet)
            ' For example, a reply array of False and a DataSet with no tables leaves the caller
            ' holding that empty DataSet, and the function returns False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' This wraps the full form with Nothing as userState. All seven request values keep
            ' the order of the blocking DataFill.
            Me.DataFillAsync(dataset, procedure, criteria, channel_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.DataFillOperationCompleted Is Nothing) Then
                ' The handler is bound once, so DataFillCompleted is raised for calls started from
                ' either DataFillAsync overload.
                Me.DataFillOperationCompleted = AddressOf Me.OnDataFillOperationCompleted
            End If
            ' The DataSet is passed by value, so the caller's variable is not replaced as it is in
            ' the blocking DataFill. The returned DataSet is at index 1 of the Results array
            ' handed to DataFillCompleted.
            Me.InvokeAsync("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password}, Me.DataFillOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the Boolean at index 0 and the reply DataSet at index 1. That
                ' DataSet is read from the reply and is a separate object from the one the caller
                ' passed in.
                RaiseEvent DataFillCompleted(Me, New DataFillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillLimit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillLimit(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String) As Boolean
            ' limit is sent as an integer between criteria and channel_id. Unlike DataFill, this
            ' call sends no username or password fields.
            Dim results() As Object = Me.Invoke("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id})
            ' Any DataTable or DataView the caller took from the old DataSet keeps pointing at the
            ' old tables after this line, because only the variable is reassigned.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String)
            ' limit is a value type, so a VB caller that passes Nothing for it sends 0.
            Me.DataFillLimitAsync(dataset, procedure, criteria, limit, channel_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String, ByVal userState As Object)
            If (Me.DataFillLimitOperationCompleted Is Nothing) Then
                Me.DataFillLimitOperationCompleted = AddressOf Me.OnDataFillLimitOperationCompleted
            End If
            ' userState is not part of the request array and never reaches the service. It only
            ' comes back in DataFillLimitCompleted.
            Me.InvokeAsync("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id}, Me.DataFillLimitOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillLimitOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillLimitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results has only indexes 0 and 1 here, since dataset is the single ByRef
                ' parameter.
                RaiseEvent DataFillLimitCompleted(Me, New DataFillLimitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillPage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillPage(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' currpage and page are both Integer and sit next to each other, so passing them in
            ' swapped order still compiles and sends the wrong values. The same holds for the run
            ' of String parameters after them.
            Dim results() As Object = Me.Invoke("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password})
            ' Here too the DataSet is replaced before the Boolean is read. A reply DataSet that
            ' holds no rows still replaces a filled one.
            dataset = CType(results(1),System.Data.DataSet)
            ' For example, a False at index 0 returns False while dataset already refers to the
            ' reply's DataSet.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' currpage and page are forwarded in the same positions. The trailing Nothing is the
            ' userState, not a request value.
            Me.DataFillPageAsync(dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.DataFillPageOperationCompleted Is Nothing) Then
                Me.DataFillPageOperationCompleted = AddressOf Me.OnDataFillPageOperationCompleted
            End If
            ' The nine values go into the array in declaration order, and that is the order in
            ' which the serializer pairs them with element names.
            Me.InvokeAsync("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password}, Me.DataFillPageOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillPageOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillPageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DataFillPageCompleted(Me, New DataFillPageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillUserParam", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillUserParam(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByRef slength As Double) As Boolean
            ' Invoke returns the reply values in a fixed order: index 0 holds the return value,
            ' then each ByRef parameter follows in declaration order. Here index 1 is the filled
            ' DataSet and index 2 the new slength. The caller's starting slength is sent too, so
            ' the server sees it. If Invoke throws, neither ByRef variable is changed, because
            ' these assignments are never reached.
            Dim results() As Object = Me.Invoke("DataFillUserParam", New Object() {dataset, procedure, user, criteria, slength})
            ' A Nothing at index 1 leaves dataset as Nothing after the call. A caller that then
            ' reads dataset.Tables gets a NullReferenceException.
            dataset = CType(results(1),System.Data.DataSet)
            ' CType to Double turns a Nothing at index 2 into 0. For example, if slength goes out
            ' as 5 and the reply holds 12.5, slength is 12.5 after this line and the original 5 is
            ' gone.
            slength = CType(results(2),Double)
            ' Both ByRef variables have already been written when this cast runs.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DataFillUserParamAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal slength As Double)
            ' user and criteria are forwarded in that order. Both are Strings, so swapping them
            ' compiles and sends each value under the other's element name.
            Me.DataFillUserParamAsync(dataset, procedure, user, criteria, slength, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DataFillUserParamAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal slength As Double, ByVal userState As Object)
            If (Me.DataFillUserParamOperationCompleted Is Nothing) Then
                Me.DataFillUserParamOperationCompleted = AddressOf Me.OnDataFillUserParamOperationCompleted
            End If
            ' The async form takes slength and the DataSet by value, so the caller's variables
            ' never change. The new DataSet is at index 1 and the new slength at index 2 of the
            ' Results array handed to DataFillUserParamCompleted.
            Me.InvokeAsync("DataFillUserParam", New Object() {dataset, procedure, user, criteria, slength}, Me.DataFillUserParamOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillUserParamOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillUserParamCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results reaches handlers with three entries, the Boolean, the DataSet and
                ' slength, in the same order that the blocking form reads them.
                RaiseEvent DataFillUserParamCompleted(Me, New DataFillUserParamCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnkkuwtletter_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnkkuwtletter_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Employee_id, username, usernameweb and user_password are all strings. Mixing up
            ' their order compiles silently and sends each value under the wrong element name.
            Dim results() As Object = Me.Invoke("uiTrnkkuwtletter_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password})
            ' Controls bound to tables of the old DataSet stay bound to the old object after this
            ' line, so they have to be bound again to see the reply.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnkkuwtletter_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Employee_id keeps its capital E in both overloads. With the wrapped literal style,
            ' that spelling is the element name the service receives, and XML names are
            ' case-sensitive.
            Me.uiTrnkkuwtletter_OpenRowHeaderAsync(dataset, Employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnkkuwtletter_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiTrnkkuwtletter_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiTrnkkuwtletter_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiTrnkkuwtletter_OpenRowHeaderOperationCompleted
            End If
            ' The three credential strings follow Employee_id in the same order as in the blocking
            ' call.
            Me.InvokeAsync("uiTrnkkuwtletter_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password}, Me.uiTrnkkuwtletter_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnkkuwtletter_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnkkuwtletter_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results carries the Boolean at index 0 and the reply DataSet at index 1.
                RaiseEvent uiTrnkkuwtletter_OpenRowHeaderCompleted(Me, New uiTrnkkuwtletter_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Program_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Program_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal program_id As String) As Object
            ' The return value is declared as Object, and CType to Object performs no conversion.
            ' Callers get whatever the serializer produced for the returned element and must test
            ' its type themselves.
            Dim results() As Object = Me.Invoke("Program_OpenRowHeader", New Object() {dataset, program_id})
            ' This line throws InvalidCastException if index 1 holds anything other than a DataSet
            ' or Nothing. The untyped result is returned only after the line succeeds.
            dataset = CType(results(1),System.Data.DataSet)
            ' Unlike the other OpenRow calls, this one does not cast its result to Boolean.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Program_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal program_id As String)
            ' program_id is a String here, while Program_Save takes it as Object.
            Me.Program_OpenRowHeaderAsync(dataset, program_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Program_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal program_id As String, ByVal userState As Object)
            If (Me.Program_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.Program_OpenRowHeaderOperationCompleted = AddressOf Me.OnProgram_OpenRowHeaderOperationCompleted
            End If
            ' This is the same two-value request as Program_OpenRowGroup. Only the operation name
            ' differs, and it must match the method name.
            Me.InvokeAsync("Program_OpenRowHeader", New Object() {dataset, program_id}, Me.Program_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnProgram_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.Program_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Program_OpenRowHeaderCompleted(Me, New Program_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Program_OpenRowGroup", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Program_OpenRowGroup(ByRef dataset As System.Data.DataSet, ByVal program_id As String) As Boolean
            ' This has the same request shape as Program_OpenRowHeader, but the result is cast to
            ' Boolean. A reply that is not a Boolean throws here after the dataset has already
            ' been replaced.
            Dim results() As Object = Me.Invoke("Program_OpenRowGroup", New Object() {dataset, program_id})
            ' The DataSet is the only ByRef value, so it sits at index 1 and nothing follows it.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Program_OpenRowGroupAsync(ByVal dataset As System.Data.DataSet, ByVal program_id As String)
            ' program_id is passed on as a String. This operation shares its request shape with
            ' Program_OpenRowHeader but has its own event.
            Me.Program_OpenRowGroupAsync(dataset, program_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Program_OpenRowGroupAsync(ByVal dataset As System.Data.DataSet, ByVal program_id As String, ByVal userState As Object)
            If (Me.Program_OpenRowGroupOperationCompleted Is Nothing) Then
                Me.Program_OpenRowGroupOperationCompleted = AddressOf Me.OnProgram_OpenRowGroupOperationCompleted
            End If
            Me.InvokeAsync("Program_OpenRowGroup", New Object() {dataset, program_id}, Me.Program_OpenRowGroupOperationCompleted, userState)
        End Sub
        
        Private Sub OnProgram_OpenRowGroupOperationCompleted(ByVal arg As Object)
            If (Not (Me.Program_OpenRowGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Program_OpenRowGroupCompleted(Me, New Program_OpenRowGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGroup_OpenRowUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstGroup_OpenRowUser(ByRef dataset As System.Data.DataSet, ByVal group_id As Integer) As Boolean
            ' group_id is sent as an Integer here. uiMstGroup_Program_Save and
            ' uiMstGroup_DeleteRow send it as a String, and the declared .NET type decides the XML
            ' type that goes on the wire.
            Dim results() As Object = Me.Invoke("uiMstGroup_OpenRowUser", New Object() {dataset, group_id})
            ' This replaces dataset with the reply. The Integer group_id is not sent back, so
            ' nothing else is written on the caller's side.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstGroup_OpenRowUserAsync(ByVal dataset As System.Data.DataSet, ByVal group_id As Integer)
            ' group_id is an Integer, so a caller that holds the key as text must convert it
            ' before calling. Non-numeric text then fails in that conversion, before any request
            ' is built.
            Me.uiMstGroup_OpenRowUserAsync(dataset, group_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstGroup_OpenRowUserAsync(ByVal dataset As System.Data.DataSet, ByVal group_id As Integer, ByVal userState As Object)
            If (Me.uiMstGroup_OpenRowUserOperationCompleted Is Nothing) Then
                Me.uiMstGroup_OpenRowUserOperationCompleted = AddressOf Me.OnuiMstGroup_OpenRowUserOperationCompleted
            End If
            ' Boxing group_id as an Integer fixes the XML type the service receives for it.
            Me.InvokeAsync("uiMstGroup_OpenRowUser", New Object() {dataset, group_id}, Me.uiMstGroup_OpenRowUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstGroup_OpenRowUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstGroup_OpenRowUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstGroup_OpenRowUserCompleted(Me, New uiMstGroup_OpenRowUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGroup_OpenRowProgram", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstGroup_OpenRowProgram(ByRef dataset As System.Data.DataSet, ByVal group_id As Integer) As Boolean
            ' This mirrors uiMstGroup_OpenRowUser, with group_id as an Integer, the DataSet at
            ' index 1 and the Boolean at index 0.
            Dim results() As Object = Me.Invoke("uiMstGroup_OpenRowProgram", New Object() {dataset, group_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstGroup_OpenRowProgramAsync(ByVal dataset As System.Data.DataSet, ByVal group_id As Integer)
            ' group_id is forwarded as an Integer, the same type that uiMstGroup_OpenRowUserAsync
            ' uses.
            Me.uiMstGroup_OpenRowProgramAsync(dataset, group_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstGroup_OpenRowProgramAsync(ByVal dataset As System.Data.DataSet, ByVal group_id As Integer, ByVal userState As Object)
            If (Me.uiMstGroup_OpenRowProgramOperationCompleted Is Nothing) Then
                Me.uiMstGroup_OpenRowProgramOperationCompleted = AddressOf Me.OnuiMstGroup_OpenRowProgramOperationCompleted
            End If
            ' This operation and uiMstGroup_OpenRowUser differ only in the name string. Copying
            ' one call to make the other means changing that name in both Invoke and InvokeAsync.
            Me.InvokeAsync("uiMstGroup_OpenRowProgram", New Object() {dataset, group_id}, Me.uiMstGroup_OpenRowProgramOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstGroup_OpenRowProgramOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstGroup_OpenRowProgramCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstGroup_OpenRowProgramCompleted(Me, New uiMstGroup_OpenRowProgramCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiPasal_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiPasal_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal pasal_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' pasal_id is sent first, followed by the three credential strings, in the same order
            ' as uiTrnPasal_OpenRowHeader.
            Dim results() As Object = Me.Invoke("uiPasal_OpenRowHeader", New Object() {dataset, pasal_id, username, usernameweb, user_password})
            ' The three credential strings are sent but not returned, so only dataset changes on
            ' the caller's side.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiPasal_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal pasal_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' pasal_id is the key that uiPasal_Save and uiRenroVex_DeleteRow also take, and all
            ' three send it as a String.
            Me.uiPasal_OpenRowHeaderAsync(dataset, pasal_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiPasal_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal pasal_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiPasal_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiPasal_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiPasal_OpenRowHeaderOperationCompleted
            End If
            Me.InvokeAsync("uiPasal_OpenRowHeader", New Object() {dataset, pasal_id, username, usernameweb, user_password}, Me.uiPasal_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiPasal_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiPasal_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiPasal_OpenRowHeaderCompleted(Me, New uiPasal_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnPasal_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnPasal_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal employee_pasalid As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The key here is employee_pasalid. The same name is used by uiTrnWarningletter_Save
            ' and TrnWarning_letter_DeleteRow.
            Dim results() As Object = Me.Invoke("uiTrnPasal_OpenRowHeader", New Object() {dataset, employee_pasalid, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnPasal_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal employee_pasalid As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' employee_pasalid is forwarded first, ahead of the three credential strings, in the
            ' same order as the blocking call.
            Me.uiTrnPasal_OpenRowHeaderAsync(dataset, employee_pasalid, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnPasal_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal employee_pasalid As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiTrnPasal_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiTrnPasal_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiTrnPasal_OpenRowHeaderOperationCompleted
            End If
            Me.InvokeAsync("uiTrnPasal_OpenRowHeader", New Object() {dataset, employee_pasalid, username, usernameweb, user_password}, Me.uiTrnPasal_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnPasal_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnPasal_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnPasal_OpenRowHeaderCompleted(Me, New uiTrnPasal_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUser_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstUser_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal username As String) As Boolean
            ' The Header, Group, Region, Branch and Strukturunit calls all send only the DataSet
            ' and username. Only the operation name tells them apart, so the name string must
            ' match the method it sits in.
            Dim results() As Object = Me.Invoke("uiMstUser_OpenRowHeader", New Object() {dataset, username})
            ' The reply DataSet replaces the argument in the same way for each of the five OpenRow
            ' calls that send only a username.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstUser_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal username As String)
            ' username is the only key forwarded. The same value also keys uiMstUser_Save and
            ' uiMstUser_DeleteRow.
            Me.uiMstUser_OpenRowHeaderAsync(dataset, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstUser_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstUser_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstUser_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstUser_OpenRowHeaderOperationCompleted
            End If
            Me.InvokeAsync("uiMstUser_OpenRowHeader", New Object() {dataset, username}, Me.uiMstUser_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstUser_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstUser_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstUser_OpenRowHeaderCompleted(Me, New uiMstUser_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUser_OpenRowGroup", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstUser_OpenRowGroup(ByRef dataset As System.Data.DataSet, ByVal username As String) As Boolean
            ' This has the same request shape as uiMstUser_OpenRowHeader and differs only in the
            ' operation name.
            Dim results() As Object = Me.Invoke("uiMstUser_OpenRowGroup", New Object() {dataset, username})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstUser_OpenRowGroupAsync(ByVal dataset As System.Data.DataSet, ByVal username As String)
            ' This forwards only the username, like the Header form. The event raised is
            ' uiMstUser_OpenRowGroupCompleted, not the Header event.
            Me.uiMstUser_OpenRowGroupAsync(dataset, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstUser_OpenRowGroupAsync(ByVal dataset As System.Data.DataSet, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstUser_OpenRowGroupOperationCompleted Is Nothing) Then
                Me.uiMstUser_OpenRowGroupOperationCompleted = AddressOf Me.OnuiMstUser_OpenRowGroupOperationCompleted
            End If
            Me.InvokeAsync("uiMstUser_OpenRowGroup", New Object() {dataset, username}, Me.uiMstUser_OpenRowGroupOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstUser_OpenRowGroupOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstUser_OpenRowGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the Boolean at index 0 and the DataSet at index 1, as for
                ' uiMstUser_OpenRowHeader.
                RaiseEvent uiMstUser_OpenRowGroupCompleted(Me, New uiMstUser_OpenRowGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUser_OpenRowRegion", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstUser_OpenRowRegion(ByRef dataset As System.Data.DataSet, ByVal username As String) As Boolean
            ' This has the same request shape as uiMstUser_OpenRowHeader and differs only in the
            ' operation name.
            Dim results() As Object = Me.Invoke("uiMstUser_OpenRowRegion", New Object() {dataset, username})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstUser_OpenRowRegionAsync(ByVal dataset As System.Data.DataSet, ByVal username As String)
            ' This is the same username-only forwarder. Its completion reaches
            ' uiMstUser_OpenRowRegionCompleted alone.
            Me.uiMstUser_OpenRowRegionAsync(dataset, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstUser_OpenRowRegionAsync(ByVal dataset As System.Data.DataSet, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstUser_OpenRowRegionOperationCompleted Is Nothing) Then
                Me.uiMstUser_OpenRowRegionOperationCompleted = AddressOf Me.OnuiMstUser_OpenRowRegionOperationCompleted
            End If
            Me.InvokeAsync("uiMstUser_OpenRowRegion", New Object() {dataset, username}, Me.uiMstUser_OpenRowRegionOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstUser_OpenRowRegionOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstUser_OpenRowRegionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstUser_OpenRowRegionCompleted(Me, New uiMstUser_OpenRowRegionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUser_OpenRowBranch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstUser_OpenRowBranch(ByRef dataset As System.Data.DataSet, ByVal username As String) As Boolean
            ' This has the same request shape as uiMstUser_OpenRowHeader and differs only in the
            ' operation name.
            Dim results() As Object = Me.Invoke("uiMstUser_OpenRowBranch", New Object() {dataset, username})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstUser_OpenRowBranchAsync(ByVal dataset As System.Data.DataSet, ByVal username As String)
            ' This is the same username-only forwarder. Its completion reaches
            ' uiMstUser_OpenRowBranchCompleted alone.
            Me.uiMstUser_OpenRowBranchAsync(dataset, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstUser_OpenRowBranchAsync(ByVal dataset As System.Data.DataSet, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstUser_OpenRowBranchOperationCompleted Is Nothing) Then
                Me.uiMstUser_OpenRowBranchOperationCompleted = AddressOf Me.OnuiMstUser_OpenRowBranchOperationCompleted
            End If
            Me.InvokeAsync("uiMstUser_OpenRowBranch", New Object() {dataset, username}, Me.uiMstUser_OpenRowBranchOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstUser_OpenRowBranchOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstUser_OpenRowBranchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstUser_OpenRowBranchCompleted(Me, New uiMstUser_OpenRowBranchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUser_OpenRowStrukturunit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstUser_OpenRowStrukturunit(ByRef dataset As System.Data.DataSet, ByVal username As String) As Boolean
            ' This has the same request shape as uiMstUser_OpenRowHeader and differs only in the
            ' operation name.
            Dim results() As Object = Me.Invoke("uiMstUser_OpenRowStrukturunit", New Object() {dataset, username})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstUser_OpenRowStrukturunitAsync(ByVal dataset As System.Data.DataSet, ByVal username As String)
            ' This is the same username-only forwarder. Its completion reaches
            ' uiMstUser_OpenRowStrukturunitCompleted alone.
            Me.uiMstUser_OpenRowStrukturunitAsync(dataset, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstUser_OpenRowStrukturunitAsync(ByVal dataset As System.Data.DataSet, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstUser_OpenRowStrukturunitOperationCompleted Is Nothing) Then
                Me.uiMstUser_OpenRowStrukturunitOperationCompleted = AddressOf Me.OnuiMstUser_OpenRowStrukturunitOperationCompleted
            End If
            Me.InvokeAsync("uiMstUser_OpenRowStrukturunit", New Object() {dataset, username}, Me.uiMstUser_OpenRowStrukturunitOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstUser_OpenRowStrukturunitOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstUser_OpenRowStrukturunitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstUser_OpenRowStrukturunitCompleted(Me, New uiMstUser_OpenRowStrukturunitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUser_OpenRowProgram", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstUser_OpenRowProgram(ByRef dataset As System.Data.DataSet, ByVal username As String, ByVal group_id As Integer) As Boolean
            ' group_id is sent as an Integer after username. It must stay an Integer to match
            ' uiMstUserProgram_Save.
            Dim results() As Object = Me.Invoke("uiMstUser_OpenRowProgram", New Object() {dataset, username, group_id})
            ' Only dataset comes back. username and group_id are not echoed to the caller.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstUser_OpenRowProgramAsync(ByVal dataset As System.Data.DataSet, ByVal username As String, ByVal group_id As Integer)
            ' group_id is forwarded as an Integer after username, matching the blocking form.
            Me.uiMstUser_OpenRowProgramAsync(dataset, username, group_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstUser_OpenRowProgramAsync(ByVal dataset As System.Data.DataSet, ByVal username As String, ByVal group_id As Integer, ByVal userState As Object)
            If (Me.uiMstUser_OpenRowProgramOperationCompleted Is Nothing) Then
                Me.uiMstUser_OpenRowProgramOperationCompleted = AddressOf Me.OnuiMstUser_OpenRowProgramOperationCompleted
            End If
            Me.InvokeAsync("uiMstUser_OpenRowProgram", New Object() {dataset, username, group_id}, Me.uiMstUser_OpenRowProgramOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstUser_OpenRowProgramOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstUser_OpenRowProgramCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstUser_OpenRowProgramCompleted(Me, New uiMstUser_OpenRowProgramCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiPasal_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiPasal_Save(ByRef objdst As System.Data.DataSet, ByVal pasal_id As String, ByVal username As String) As Boolean
            ' objdst is sent as the request data and replaced by the DataSet in the reply. If
            ' Invoke throws, objdst keeps the caller's own DataSet, because this assignment is
            ' never reached.
            Dim results() As Object = Me.Invoke("uiPasal_Save", New Object() {objdst, pasal_id, username})
            objdst = CType(results(1),System.Data.DataSet)
            ' For example, a reply array of False and a DataSet with one table returns False, with
            ' objdst already pointing at that one-table DataSet.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiPasal_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal pasal_id As String, ByVal username As String)
            ' pasal_id and username are forwarded in the same order as in the blocking call, and
            ' objdst is passed by value.
            Me.uiPasal_SaveAsync(objdst, pasal_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiPasal_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal pasal_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiPasal_SaveOperationCompleted Is Nothing) Then
                Me.uiPasal_SaveOperationCompleted = AddressOf Me.OnuiPasal_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiPasal_Save", New Object() {objdst, pasal_id, username}, Me.uiPasal_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiPasal_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiPasal_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply DataSet reaches handlers at index 1 of Results. The caller's objdst
                ' still refers to the DataSet it sent.
                RaiseEvent uiPasal_SaveCompleted(Me, New uiPasal_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnWarningletter_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnWarningletter_Save(ByRef objdst As System.Data.DataSet, ByVal employee_pasalid As String, ByVal username As String) As Boolean
            ' This follows the same pattern as uiPasal_Save, keyed by employee_pasalid instead of
            ' pasal_id.
            Dim results() As Object = Me.Invoke("uiTrnWarningletter_Save", New Object() {objdst, employee_pasalid, username})
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnWarningletter_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal employee_pasalid As String, ByVal username As String)
            ' employee_pasalid is the same key that uiTrnPasal_OpenRowHeader and
            ' TrnWarning_letter_DeleteRow take.
            Me.uiTrnWarningletter_SaveAsync(objdst, employee_pasalid, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnWarningletter_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal employee_pasalid As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiTrnWarningletter_SaveOperationCompleted Is Nothing) Then
                Me.uiTrnWarningletter_SaveOperationCompleted = AddressOf Me.OnuiTrnWarningletter_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiTrnWarningletter_Save", New Object() {objdst, employee_pasalid, username}, Me.uiTrnWarningletter_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnWarningletter_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnWarningletter_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnWarningletter_SaveCompleted(Me, New uiTrnWarningletter_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiPasalDetil_OpenRowdetail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiPasalDetil_OpenRowdetail(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal pasal_id As String) As Boolean
            ' Here channel_id comes before pasal_id, whereas DataFill sends channel_id after
            ' criteria. Each call has its own order, and it must be kept as declared.
            Dim results() As Object = Me.Invoke("uiPasalDetil_OpenRowdetail", New Object() {dataset, channel_id, pasal_id})
            ' As in the other OpenRow calls, dataset is replaced whatever the Boolean says.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiPasalDetil_OpenRowdetailAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal pasal_id As String)
            ' channel_id is forwarded before pasal_id. Both are Strings, so a swap compiles and
            ' sends each value under the other's element name.
            Me.uiPasalDetil_OpenRowdetailAsync(dataset, channel_id, pasal_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiPasalDetil_OpenRowdetailAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal pasal_id As String, ByVal userState As Object)
            If (Me.uiPasalDetil_OpenRowdetailOperationCompleted Is Nothing) Then
                Me.uiPasalDetil_OpenRowdetailOperationCompleted = AddressOf Me.OnuiPasalDetil_OpenRowdetailOperationCompleted
            End If
            Me.InvokeAsync("uiPasalDetil_OpenRowdetail", New Object() {dataset, channel_id, pasal_id}, Me.uiPasalDetil_OpenRowdetailOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiPasalDetil_OpenRowdetailOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiPasalDetil_OpenRowdetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiPasalDetil_OpenRowdetailCompleted(Me, New uiPasalDetil_OpenRowdetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnPasalDetil_OpenRowdetail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnPasalDetil_OpenRowdetail(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal employee_pasalid As String) As Boolean
            ' channel_id comes first here as well, followed by employee_pasalid.
            Dim results() As Object = Me.Invoke("uiTrnPasalDetil_OpenRowdetail", New Object() {dataset, channel_id, employee_pasalid})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnPasalDetil_OpenRowdetailAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal employee_pasalid As String)
            ' channel_id again comes before employee_pasalid. The same swap risk applies, because
            ' both are Strings.
            Me.uiTrnPasalDetil_OpenRowdetailAsync(dataset, channel_id, employee_pasalid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnPasalDetil_OpenRowdetailAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal employee_pasalid As String, ByVal userState As Object)
            If (Me.uiTrnPasalDetil_OpenRowdetailOperationCompleted Is Nothing) Then
                Me.uiTrnPasalDetil_OpenRowdetailOperationCompleted = AddressOf Me.OnuiTrnPasalDetil_OpenRowdetailOperationCompleted
            End If
            Me.InvokeAsync("uiTrnPasalDetil_OpenRowdetail", New Object() {dataset, channel_id, employee_pasalid}, Me.uiTrnPasalDetil_OpenRowdetailOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnPasalDetil_OpenRowdetailOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnPasalDetil_OpenRowdetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnPasalDetil_OpenRowdetailCompleted(Me, New uiTrnPasalDetil_OpenRowdetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Program_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Program_Save(ByRef program_id As Object, ByRef objdst As System.Data.DataSet) As Boolean
            ' program_id goes out as an Object and comes back at index 1, and the DataSet comes
            ' back at index 2. Both ByRef variables are overwritten after every successful call.
            ' Reading the indexes in the other order would make the DataSet cast fail.
            Dim results() As Object = Me.Invoke("Program_Save", New Object() {program_id, objdst})
            ' CType to Object does no conversion. program_id takes whatever the serializer built
            ' from the reply, so its type after the call may differ from the type sent.
            program_id = CType(results(1),Object)
            ' Reading index 2 as a DataSet throws InvalidCastException if the reply puts anything
            ' else there, and by then program_id has already been overwritten.
            objdst = CType(results(2),System.Data.DataSet)
            ' For example, a reply array of True, a new program_id and a DataSet sets program_id,
            ' then objdst, and then returns True.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Program_SaveAsync(ByVal program_id As Object, ByVal objdst As System.Data.DataSet)
            ' program_id is forwarded as Object, and the runtime type of the value decides how it
            ' is written into the request.
            Me.Program_SaveAsync(program_id, objdst, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Program_SaveAsync(ByVal program_id As Object, ByVal objdst As System.Data.DataSet, ByVal userState As Object)
            If (Me.Program_SaveOperationCompleted Is Nothing) Then
                Me.Program_SaveOperationCompleted = AddressOf Me.OnProgram_SaveOperationCompleted
            End If
            ' Neither the caller's program_id nor its DataSet is updated here. The Results array
            ' given to Program_SaveCompleted carries the Boolean at index 0, program_id at index 1
            ' and the DataSet at index 2.
            Me.InvokeAsync("Program_Save", New Object() {program_id, objdst}, Me.Program_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnProgram_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.Program_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Program_SaveCompleted(Me, New Program_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGroup_Program_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstGroup_Program_Save(ByRef objdst As System.Data.DataSet, ByVal group_id As String) As Boolean
            ' group_id is a String here but an Integer in uiMstGroup_OpenRowUser and
            ' uiMstGroup_OpenRowProgram. Changing either type changes the XML sent to the service.
            Dim results() As Object = Me.Invoke("uiMstGroup_Program_Save", New Object() {objdst, group_id})
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstGroup_Program_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal group_id As String)
            ' group_id is forwarded as a String, so a caller that holds it as an Integer for the
            ' OpenRow calls converts it before this point.
            Me.uiMstGroup_Program_SaveAsync(objdst, group_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstGroup_Program_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal group_id As String, ByVal userState As Object)
            If (Me.uiMstGroup_Program_SaveOperationCompleted Is Nothing) Then
                Me.uiMstGroup_Program_SaveOperationCompleted = AddressOf Me.OnuiMstGroup_Program_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstGroup_Program_Save", New Object() {objdst, group_id}, Me.uiMstGroup_Program_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstGroup_Program_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstGroup_Program_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstGroup_Program_SaveCompleted(Me, New uiMstGroup_Program_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUser_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstUser_Save(ByRef objdst As System.Data.DataSet, ByVal username As String) As Boolean
            ' Only the DataSet and username are sent. The reply DataSet replaces objdst when the
            ' call succeeds.
            Dim results() As Object = Me.Invoke("uiMstUser_Save", New Object() {objdst, username})
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstUser_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal username As String)
            ' username keys this save. It is the same value that the uiMstUser_OpenRow calls and
            ' uiMstUser_DeleteRow take.
            Me.uiMstUser_SaveAsync(objdst, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstUser_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstUser_SaveOperationCompleted Is Nothing) Then
                Me.uiMstUser_SaveOperationCompleted = AddressOf Me.OnuiMstUser_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstUser_Save", New Object() {objdst, username}, Me.uiMstUser_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstUser_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstUser_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstUser_SaveCompleted(Me, New uiMstUser_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUserProgram_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstUserProgram_Save(ByRef objdst As System.Data.DataSet, ByVal username As String, ByVal group_id As Integer) As Boolean
            ' group_id is an Integer here, matching uiMstUser_OpenRowProgram.
            Dim results() As Object = Me.Invoke("uiMstUserProgram_Save", New Object() {objdst, username, group_id})
            ' This replaces objdst with the reply. username and group_id are not sent back.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstUserProgram_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal username As String, ByVal group_id As Integer)
            ' group_id is forwarded as an Integer, the same type that
            ' uiMstUser_OpenRowProgramAsync uses.
            Me.uiMstUserProgram_SaveAsync(objdst, username, group_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstUserProgram_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal username As String, ByVal group_id As Integer, ByVal userState As Object)
            If (Me.uiMstUserProgram_SaveOperationCompleted Is Nothing) Then
                Me.uiMstUserProgram_SaveOperationCompleted = AddressOf Me.OnuiMstUserProgram_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstUserProgram_Save", New Object() {objdst, username, group_id}, Me.uiMstUserProgram_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstUserProgram_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstUserProgram_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstUserProgram_SaveCompleted(Me, New uiMstUserProgram_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstWelviren2_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstWelviren2_Save(ByRef objdst As System.Data.DataSet, ByVal welviren_id2 As String, ByVal username As String) As Boolean
            ' welviren_id2 is sent between the DataSet and username under that exact element name.
            Dim results() As Object = Me.Invoke("uiMstWelviren2_Save", New Object() {objdst, welviren_id2, username})
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstWelviren2_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal welviren_id2 As String, ByVal username As String)
            ' welviren_id2 stays between the DataSet and username when forwarded, in the order of
            ' the blocking call.
            Me.uiMstWelviren2_SaveAsync(objdst, welviren_id2, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstWelviren2_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal welviren_id2 As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstWelviren2_SaveOperationCompleted Is Nothing) Then
                Me.uiMstWelviren2_SaveOperationCompleted = AddressOf Me.OnuiMstWelviren2_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstWelviren2_Save", New Object() {objdst, welviren_id2, username}, Me.uiMstWelviren2_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstWelviren2_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstWelviren2_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstWelviren2_SaveCompleted(Me, New uiMstWelviren2_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiRenroVex_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiRenroVex_DeleteRow(ByVal pasal_id As String) As Boolean
            ' Only the key is sent, with no DataSet and no username. The Boolean at index 0 is the
            ' only result.
            Dim results() As Object = Me.Invoke("uiRenroVex_DeleteRow", New Object() {pasal_id})
            ' With no ByRef parameters, results holds a single entry, so index 0 is the only index
            ' read.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiRenroVex_DeleteRowAsync(ByVal pasal_id As String)
            ' pasal_id is forwarded as a String, the same key that uiPasal_OpenRowHeader and
            ' uiPasal_Save take.
            Me.uiRenroVex_DeleteRowAsync(pasal_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiRenroVex_DeleteRowAsync(ByVal pasal_id As String, ByVal userState As Object)
            If (Me.uiRenroVex_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiRenroVex_DeleteRowOperationCompleted = AddressOf Me.OnuiRenroVex_DeleteRowOperationCompleted
            End If
            Me.InvokeAsync("uiRenroVex_DeleteRow", New Object() {pasal_id}, Me.uiRenroVex_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiRenroVex_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiRenroVex_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds only the Boolean, since nothing in this operation is passed by
                ' reference.
                RaiseEvent uiRenroVex_DeleteRowCompleted(Me, New uiRenroVex_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TrnWarning_letter_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrnWarning_letter_DeleteRow(ByVal employee_pasalid As String) As Boolean
            ' Only employee_pasalid is sent. The Boolean at index 0 is the only result.
            Dim results() As Object = Me.Invoke("TrnWarning_letter_DeleteRow", New Object() {employee_pasalid})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TrnWarning_letter_DeleteRowAsync(ByVal employee_pasalid As String)
            ' employee_pasalid is forwarded as the only request value, with Nothing as the
            ' userState.
            Me.TrnWarning_letter_DeleteRowAsync(employee_pasalid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TrnWarning_letter_DeleteRowAsync(ByVal employee_pasalid As String, ByVal userState As Object)
            If (Me.TrnWarning_letter_DeleteRowOperationCompleted Is Nothing) Then
                Me.TrnWarning_letter_DeleteRowOperationCompleted = AddressOf Me.OnTrnWarning_letter_DeleteRowOperationCompleted
            End If
            Me.InvokeAsync("TrnWarning_letter_DeleteRow", New Object() {employee_pasalid}, Me.TrnWarning_letter_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrnWarning_letter_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.TrnWarning_letter_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TrnWarning_letter_DeleteRowCompleted(Me, New TrnWarning_letter_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstProgram_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstProgram_DeleteRow(ByVal program_id As String) As Boolean
            ' program_id is a String here, while Program_Save passes it as an Object.
            Dim results() As Object = Me.Invoke("uiMstProgram_DeleteRow", New Object() {program_id})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstProgram_DeleteRowAsync(ByVal program_id As String)
            ' This takes program_id as a String, unlike the Object-typed value that Program_Save
            ' sends and returns.
            Me.uiMstProgram_DeleteRowAsync(program_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstProgram_DeleteRowAsync(ByVal program_id As String, ByVal userState As Object)
            If (Me.uiMstProgram_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstProgram_DeleteRowOperationCompleted = AddressOf Me.OnuiMstProgram_DeleteRowOperationCompleted
            End If
            Me.InvokeAsync("uiMstProgram_DeleteRow", New Object() {program_id}, Me.uiMstProgram_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstProgram_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstProgram_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstProgram_DeleteRowCompleted(Me, New uiMstProgram_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGroup_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstGroup_DeleteRow(ByVal group_id As String) As Boolean
            ' group_id is a String here, as in uiMstGroup_Program_Save.
            Dim results() As Object = Me.Invoke("uiMstGroup_DeleteRow", New Object() {group_id})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstGroup_DeleteRowAsync(ByVal group_id As String)
            ' group_id is a String here, while the group OpenRow calls take it as an Integer, so
            ' the same key may need converting between them.
            Me.uiMstGroup_DeleteRowAsync(group_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstGroup_DeleteRowAsync(ByVal group_id As String, ByVal userState As Object)
            If (Me.uiMstGroup_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstGroup_DeleteRowOperationCompleted = AddressOf Me.OnuiMstGroup_DeleteRowOperationCompleted
            End If
            Me.InvokeAsync("uiMstGroup_DeleteRow", New Object() {group_id}, Me.uiMstGroup_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstGroup_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstGroup_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstGroup_DeleteRowCompleted(Me, New uiMstGroup_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUser_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstUser_DeleteRow(ByVal username As String) As Boolean
            ' Only username is sent. The Boolean at index 0 is the only result.
            Dim results() As Object = Me.Invoke("uiMstUser_DeleteRow", New Object() {username})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstUser_DeleteRowAsync(ByVal username As String)
            ' username is forwarded as the only request value, with Nothing as the userState.
            Me.uiMstUser_DeleteRowAsync(username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstUser_DeleteRowAsync(ByVal username As String, ByVal userState As Object)
            If (Me.uiMstUser_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstUser_DeleteRowOperationCompleted = AddressOf Me.OnuiMstUser_DeleteRowOperationCompleted
            End If
            Me.InvokeAsync("uiMstUser_DeleteRow", New Object() {username}, Me.uiMstUser_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstUser_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstUser_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through, so a handler can tell a failed delete
                ' from a False reply only by checking Error.
                RaiseEvent uiMstUser_DeleteRowCompleted(Me, New uiMstUser_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' This affects only a pending call that was started with this same userState object.
            ' Calls started with a different userState keep running.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' This decides whether the address points at a service on this machine. The constructor
        ''' and the Url setter use the result to choose default credentials.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and the String.Empty instance return False before any parsing. Any other
            ' text goes to the Uri constructor, which throws if the string is not an absolute URI,
            ' so a relative or malformed address fails here rather than returning False.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Only non-empty input is parsed. The resulting Uri fills in the scheme's default port
            ' when none is written, so an address with no port gets 80 for http and 443 for https.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both the port and the host must match. For example, localhost on port 8080 passes,
            ' localhost with no port has port 80 and fails, and a remote host on port 8080 fails
            ' on the name. The host test ignores case, so LOCALHOST also matches, while a numeric
            ' loopback address does not.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' A True here is what makes the constructor turn default credentials on, and what
                ' lets the Url setter later turn them off.
                Return true
            End If
            ' Every other absolute address ends here, including a numeric loopback address and
            ' localhost below port 1024.
            Return false
        End Function
    End Class
    
End Namespace
