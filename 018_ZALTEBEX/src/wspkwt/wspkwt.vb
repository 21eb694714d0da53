Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wspkwt
    
    ''' <summary>
    ''' This is a SOAP client for the wspkwt service, built on SoapHttpClientProtocol. Each
    ''' operation has four parts: a blocking function, two Async overloads, a private completion
    ''' callback and a public Completed event. DebuggerStepThrough makes the debugger step over
    ''' these members. DesignerCategory("code") keeps the designer from opening the class as a
    ''' component.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wspkwtSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class wspkwt
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these callbacks is created on the first asynchronous call of its operation and
        ''' reused for every later call.
        ''' </summary>
        Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Only the four-argument uiTrnpkwt_ApprovalAsync assigns this field, and it always points
        ''' it at OnuiTrnpkwt_ApprovalOperationCompleted. The three-argument overload reaches it
        ''' only by forwarding, so both overloads finish through the same delegate.
        ''' </summary>
        Private uiTrnpkwt_ApprovalOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Approval and unapproval take identical arguments, but each has its own delegate. An
        ''' unapproval result is therefore always routed to uiTrnpkwt_unApprovalCompleted and never
        ''' to the approval event.
        ''' </summary>
        Private uiTrnpkwt_unApprovalOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Both DataFillAsync overloads share this delegate, because the shorter overload forwards
        ''' to the longer one, which is the only place it is assigned.
        ''' </summary>
        Private DataFillOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillLimitOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves DataFillPageAsync. The pending page requests it completes can be told apart only
        ''' by the userState each caller supplied.
        ''' </summary>
        Private DataFillPageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnpkwt_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnOvertimedetail_OpenRowMasterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnOvertimedetail_OpenRowapprovalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnpkwtsalary_OpenRowdetailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnpkwtdetail_OpenRowdetailOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backs Program_OpenRowHeaderAsync. That operation's completion carries an untyped return
        ''' value in Results(0), not a Boolean.
        ''' </summary>
        Private Program_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Program_OpenRowGroupOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The uiMstGroup delegates here and on the next line serve operations that take an Integer
        ''' group_id.
        ''' </summary>
        Private uiMstGroup_OpenRowUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstGroup_OpenRowProgramOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This delegate and the five uiMstUser OpenRow delegates after it each belong to exactly
        ''' one operation, even where two operations send the same parameters.
        ''' </summary>
        Private uiMstUser_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstUser_OpenRowGroupOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstUser_OpenRowRegionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstUser_OpenRowBranchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstUser_OpenRowStrukturunitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstUser_OpenRowProgramOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backs uiMstRekanan_SaveAsync. That completion carries two returned values after the
        ''' Boolean: an identifier and a DataSet.
        ''' </summary>
        Private uiMstRekanan_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Program_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstGroup_Program_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstUser_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstUserProgram_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The four uiTrnpkwt save delegates from here down each belong to one operation that sends
        ''' objdst, pkwt_id and username. Sharing one delegate would send results to the wrong
        ''' Completed event.
        ''' </summary>
        Private uiTrnpkwt_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnpkwt_SavesalaryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnpkwt_SavecommitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnpkwt_SavenewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This delegate and the three after it belong to the DeleteRow operations. Each of those
        ''' operations sends one string and gets back only a Boolean.
        ''' </summary>
        Private uiMstProgram_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnpkwtdetail_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstGroup_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstUser_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This flag is true once a caller has assigned UseDefaultCredentials, or when the
        ''' configured endpoint was not local. While it is false, the Url setter may clear default
        ''' credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The endpoint comes from the settings value ZALTEBEX_wspkwt_wspkwt. Default credentials
        ''' are switched on only when that endpoint is localhost on a port of 1024 or above.
        ''' </summary>
        Public Sub New()
            ' The base constructor finishes before the settings value is read, so the shadowed
            ' setters below first see the base class's default state.
            MyBase.New
            ' This goes through the shadowed setter, but MyBase.Url is still Nothing at this
            ' point. The setter's local-URL test is therefore false, and the credential state is
            ' left alone.
            Me.Url = My.MySettings.Default.ZALTEBEX_wspkwt_wspkwt
            ' A settings value that is not an absolute URI makes this check throw, so the proxy
            ' cannot be constructed with it.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Setting the shadowed property also sets useDefaultCredentialsSetExplicitly to
                ' true. That is why the next line must run after this one and put the flag back to
                ' false. If the two lines were swapped, the flag would stay true and the Url
                ' setter could never drop these credentials again.
                Me.UseDefaultCredentials = true
                ' False here marks default credentials as switched on by this constructor, not by
                ' a caller. It is the only state in which a later Url change may turn them off.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local endpoint counts as an explicit choice. Later Url changes then leave
                ' UseDefaultCredentials as the base class holds it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base Url only when the proxy is used through this class. Code that
        ''' holds it as SoapHttpClientProtocol calls the base setter directly and skips the
        ''' credential handling below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads go straight to the base property, so the value is the same whether the
                ' proxy is held as this class or as SoapHttpClientProtocol. Only writes behave
                ' differently.
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are cleared only when three things hold: the current URL is
                ' local, no caller has assigned UseDefaultCredentials, and the new URL is not
                ' local. For example, moving from localhost on port 8080 to a remote host clears
                ' them. Moving from localhost on 8080 to localhost on 9090 keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes through MyBase so that useDefaultCredentialsSetExplicitly stays
                    ' false. Writing through Me would mark the change as the caller's own choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base URL is replaced only after the test above, because that test has to
                ' read the old MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' The same Shadows rule applies here. Only assignments made through this class are
        ''' recorded as explicit.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' The getter ignores useDefaultCredentialsSetExplicitly and reports only what the
                ' base class holds.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base class is what acts on this value when it sends requests. The flag set
                ' next affects only how later Url assignments made through this class treat it.
                MyBase.UseDefaultCredentials = value
                ' Any assignment marks the setting as explicit, even one that repeats the current
                ' value. After that, Url changes never alter UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers get HelloWorldCompletedEventArgs built from the base class's results array. A
        ''' handler attached after a call has started still receives that call's completion, because
        ''' the check happens only when the call completes.
        ''' </summary>
        Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
        
        ''' <summary>
        ''' Raised once for each completed uiTrnpkwt_ApprovalAsync call, including calls that failed
        ''' or were cancelled, provided a handler is attached at that moment.
        ''' </summary>
        Public Event uiTrnpkwt_ApprovalCompleted As uiTrnpkwt_ApprovalCompletedEventHandler
        
        Public Event uiTrnpkwt_unApprovalCompleted As uiTrnpkwt_unApprovalCompletedEventHandler
        
        ''' <summary>
        ''' DataFillCompleted is the only way to reach the DataSet returned by an asynchronous
        ''' DataFill, because the Async overloads take the dataset ByVal.
        ''' </summary>
        Public Event DataFillCompleted As DataFillCompletedEventHandler
        
        Public Event DataFillLimitCompleted As DataFillLimitCompletedEventHandler
        
        Public Event DataFillPageCompleted As DataFillPageCompletedEventHandler
        
        Public Event uiTrnpkwt_OpenRowHeaderCompleted As uiTrnpkwt_OpenRowHeaderCompletedEventHandler
        
        Public Event uiTrnOvertimedetail_OpenRowMasterCompleted As uiTrnOvertimedetail_OpenRowMasterCompletedEventHandler
        
        Public Event uiTrnOvertimedetail_OpenRowapprovalCompleted As uiTrnOvertimedetail_OpenRowapprovalCompletedEventHandler
        
        Public Event uiTrnpkwtsalary_OpenRowdetailCompleted As uiTrnpkwtsalary_OpenRowdetailCompletedEventHandler
        
        Public Event uiTrnpkwtdetail_OpenRowdetailCompleted As uiTrnpkwtdetail_OpenRowdetailCompletedEventHandler
        
        ''' <summary>
        ''' The arguments for this event wrap a Results array whose first entry is the raw Object
        ''' return value of Program_OpenRowHeader.
        ''' </summary>
        Public Event Program_OpenRowHeaderCompleted As Program_OpenRowHeaderCompletedEventHandler
        
        Public Event Program_OpenRowGroupCompleted As Program_OpenRowGroupCompletedEventHandler
        
        Public Event uiMstGroup_OpenRowUserCompleted As uiMstGroup_OpenRowUserCompletedEventHandler
        
        Public Event uiMstGroup_OpenRowProgramCompleted As uiMstGroup_OpenRowProgramCompletedEventHandler
        
        Public Event uiMstUser_OpenRowHeaderCompleted As uiMstUser_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstUser_OpenRowGroupCompleted As uiMstUser_OpenRowGroupCompletedEventHandler
        
        Public Event uiMstUser_OpenRowRegionCompleted As uiMstUser_OpenRowRegionCompletedEventHandler
        
        Public Event uiMstUser_OpenRowBranchCompleted As uiMstUser_OpenRowBranchCompletedEventHandler
        
        Public Event uiMstUser_OpenRowStrukturunitCompleted As uiMstUser_OpenRowStrukturunitCompletedEventHandler
        
        Public Event uiMstUser_OpenRowProgramCompleted As uiMstUser_OpenRowProgramCompletedEventHandler
        
        ''' <summary>
        ''' The event arguments hold both returned values of uiMstRekanan_Save, at Results(1) and
        ''' Results(2), behind the Boolean at Results(0).
        ''' </summary>
        Public Event uiMstRekanan_SaveCompleted As uiMstRekanan_SaveCompletedEventHandler
        
        Public Event Program_SaveCompleted As Program_SaveCompletedEventHandler
        
        Public Event uiMstGroup_Program_SaveCompleted As uiMstGroup_Program_SaveCompletedEventHandler
        
        Public Event uiMstUser_SaveCompleted As uiMstUser_SaveCompletedEventHandler
        
        Public Event uiMstUserProgram_SaveCompleted As uiMstUserProgram_SaveCompletedEventHandler
        
        Public Event uiTrnpkwt_SaveCompleted As uiTrnpkwt_SaveCompletedEventHandler
        
        Public Event uiTrnpkwt_SavesalaryCompleted As uiTrnpkwt_SavesalaryCompletedEventHandler
        
        Public Event uiTrnpkwt_SavecommitCompleted As uiTrnpkwt_SavecommitCompletedEventHandler
        
        Public Event uiTrnpkwt_SavenewCompleted As uiTrnpkwt_SavenewCompletedEventHandler
        
        ''' <summary>
        ''' The four DeleteRow events from here down carry only a Boolean result, because those
        ''' operations return no DataSet.
        ''' </summary>
        Public Event uiMstProgram_DeleteRowCompleted As uiMstProgram_DeleteRowCompletedEventHandler
        
        Public Event uiTrnpkwtdetail_DeleteRowCompleted As uiTrnpkwtdetail_DeleteRowCompletedEventHandler
        
        Public Event uiMstGroup_DeleteRowCompleted As uiMstGroup_DeleteRowCompletedEventHandler
        
        Public Event uiMstUser_DeleteRowCompleted As uiMstUser_DeleteRowCompletedEventHandler
        
        ''' <summary>
        ''' The first string is the SOAPAction header. Literal use with the Wrapped style puts an
        ''' element named after the operation in the body, with one child element per parameter.
        ''' Each child is named after the parameter in this method, so renaming a parameter changes
        ''' what the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HelloWorld", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            ' The name passed to Invoke must match this method's own name. The base class looks
            ' the method up by that name to read its attribute and parameter names. The empty
            ' array means the operation takes no parameters.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            ' A Nothing result converts to Nothing here instead of throwing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This overload passes Nothing as userState. Use the other overload when several calls may
        ''' be pending and need to be told apart in the event or cancelled.
        ''' </summary>
        Public Overloads Sub HelloWorldAsync()
            Me.HelloWorldAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Two pending calls must not share the same non-Nothing userState; the base class rejects
        ''' the second one.
        ''' </summary>
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            If (Me.HelloWorldOperationCompleted Is Nothing) Then
                ' AddressOf binds to this instance, so a completion always runs on the proxy
                ' object that started the call.
                Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
            End If
            ' InvokeAsync returns at once. The result arrives through HelloWorldCompleted, raised
            ' on the synchronization context captured when the call started. In Windows Forms that
            ' is the UI thread if the call was started from it.
            Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is the InvokeCompletedEventArgs built by the base class. Its Results array has the
        ''' same layout as in the blocking call.
        ''' </summary>
        Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
            ' HelloWorldCompletedEvent is the hidden field behind the event. With no handler
            ' attached, the result is dropped, including any error or cancellation.
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged. This method
                ' does not inspect Error or Cancelled itself, so handlers must check them before
                ' using the result.
                RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same attribute shape as HelloWorld. The parameter names pkwt_id, username
        ''' and isposted become the element names on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnpkwt_Approval", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnpkwt_Approval(ByVal pkwt_id As String, ByVal username As String, ByVal isposted As Boolean) As Boolean
            ' The order of the array must match the parameter order of this method.
            Dim results() As Object = Me.Invoke("uiTrnpkwt_Approval", New Object() {pkwt_id, username, isposted})
            ' Because Option Strict is off, a Nothing return value converts to False instead of
            ' throwing. A missing value therefore reads the same as a refused approval.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Because userState is Nothing here, CancelAsync cannot pick out this call by a state
        ''' object of its own, and the completion event reports Nothing as UserState.
        ''' </summary>
        Public Overloads Sub uiTrnpkwt_ApprovalAsync(ByVal pkwt_id As String, ByVal username As String, ByVal isposted As Boolean)
            Me.uiTrnpkwt_ApprovalAsync(pkwt_id, username, isposted, Nothing)
        End Sub
        
        ''' <summary>
        ''' pkwt_id, username and isposted are boxed into the array in that order. The Boolean
        ''' answer is not returned here and arrives only through uiTrnpkwt_ApprovalCompleted.
        ''' </summary>
        Public Overloads Sub uiTrnpkwt_ApprovalAsync(ByVal pkwt_id As String, ByVal username As String, ByVal isposted As Boolean, ByVal userState As Object)
            If (Me.uiTrnpkwt_ApprovalOperationCompleted Is Nothing) Then
                Me.uiTrnpkwt_ApprovalOperationCompleted = AddressOf Me.OnuiTrnpkwt_ApprovalOperationCompleted
            End If
            ' The base class matches this array against the parameters of uiTrnpkwt_Approval, the
            ' method named in the string, not against this overload. Both must list the same
            ' values in the same order.
            Me.InvokeAsync("uiTrnpkwt_Approval", New Object() {pkwt_id, username, isposted}, Me.uiTrnpkwt_ApprovalOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnpkwt_ApprovalOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnpkwt_ApprovalCompletedEvent) Is Nothing) Then
                ' The cast assumes the argument is an InvokeCompletedEventArgs. The only caller is
                ' the base class, through the delegate set in uiTrnpkwt_ApprovalAsync, and it
                ' passes that type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' When the service answers normally, Results(0) holds the same Boolean that the
                ' blocking uiTrnpkwt_Approval would return.
                RaiseEvent uiTrnpkwt_ApprovalCompleted(Me, New uiTrnpkwt_ApprovalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same parameter list as uiTrnpkwt_Approval. On this side, the operation name
        ''' is the only difference between the two calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnpkwt_unApproval", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnpkwt_unApproval(ByVal pkwt_id As String, ByVal username As String, ByVal isposted As Boolean) As Boolean
            ' A SOAP fault from the service comes out of Invoke as an exception, so the conversion
            ' on the return line never runs in that case.
            Dim results() As Object = Me.Invoke("uiTrnpkwt_unApproval", New Object() {pkwt_id, username, isposted})
            ' A Nothing return value converts to False, the same as in the approval call.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiTrnpkwt_unApprovalAsync(ByVal pkwt_id As String, ByVal username As String, ByVal isposted As Boolean)
            Me.uiTrnpkwt_unApprovalAsync(pkwt_id, username, isposted, Nothing)
        End Sub
        
        ''' <summary>
        ''' isposted is boxed as a Boolean in third place, the same as in the approval call. The two
        ''' async calls differ only in the operation name and the completion delegate.
        ''' </summary>
        Public Overloads Sub uiTrnpkwt_unApprovalAsync(ByVal pkwt_id As String, ByVal username As String, ByVal isposted As Boolean, ByVal userState As Object)
            If (Me.uiTrnpkwt_unApprovalOperationCompleted Is Nothing) Then
                Me.uiTrnpkwt_unApprovalOperationCompleted = AddressOf Me.OnuiTrnpkwt_unApprovalOperationCompleted
            End If
            Me.InvokeAsync("uiTrnpkwt_unApproval", New Object() {pkwt_id, username, isposted}, Me.uiTrnpkwt_unApprovalOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnpkwt_unApprovalOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnpkwt_unApprovalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers attached to uiTrnpkwt_ApprovalCompleted never see this result. Each
                ' operation keeps its own event.
                RaiseEvent uiTrnpkwt_unApprovalCompleted(Me, New uiTrnpkwt_unApprovalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DataFill sends a DataSet, the procedure and criteria strings, channel_id and three user
        ''' strings. It receives a Boolean and a replacement DataSet. For example, if the service
        ''' answers True with a filled DataSet, results is {True, thatDataSet}. The caller's
        ''' variable is then overwritten with thatDataSet and True is returned.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFill(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The order here must follow the parameter list, because each value is written under
            ' that parameter's name.
            Dim results() As Object = Me.Invoke("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password})
            ' results holds the return value at index 0, followed by each ByRef parameter in
            ' declaration order, so index 1 is the dataset.
            dataset = CType(results(1),System.Data.DataSet)
            ' The dataset was assigned on the line before. If results(1) is Nothing, the caller's
            ' variable has already become Nothing by the time this Boolean is returned.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The Async overloads take the dataset ByVal. The DataSet from the response is available
        ''' only from the completion event's arguments, never in the variable passed here.
        ''' </summary>
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' This forwards with Nothing as userState so that the delegate setup and the
            ' InvokeAsync call live in one overload only.
            Me.DataFillAsync(dataset, procedure, criteria, channel_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' The dataset is sent as it stands when this call starts. Changes made to it afterwards
        ''' are not guaranteed to be sent.
        ''' </summary>
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.DataFillOperationCompleted Is Nothing) Then
                ' The first call sets this field, and later calls reuse the delegate.
                Me.DataFillOperationCompleted = AddressOf Me.OnDataFillOperationCompleted
            End If
            ' The base class maps this array onto the parameters of DataFill, the method named in
            ' the string. A value added here without the matching parameter on DataFill would not
            ' line up.
            Me.InvokeAsync("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password}, Me.DataFillOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillCompletedEvent) Is Nothing) Then
                ' The base class supplies this argument when the request finishes, on the
                ' synchronization context captured when DataFillAsync was called.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet the service returned sits at Results(1) inside the event arguments.
                ' Nothing writes it back into the object the caller passed in.
                RaiseEvent DataFillCompleted(Me, New DataFillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DataFillLimit has the same return shape as DataFill, but the Integer limit sits in
        ''' fourth place with only channel_id after it, and no user or password strings are sent.
        ''' With limit set to 50, the array becomes {dataset, procedure, criteria, 50, channel_id},
        ''' and 50 is sent as an integer element named limit.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillLimit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillLimit(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String) As Boolean
            ' If the service fails with a SOAP fault, Invoke throws before either assignment
            ' below, so the caller's dataset keeps its old reference.
            Dim results() As Object = Me.Invoke("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id})
            ' The dataset is at index 1, after the Boolean return value.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String)
            ' The limit Integer is passed through unchanged. The range check, if any, is left to
            ' the service.
            Me.DataFillLimitAsync(dataset, procedure, criteria, limit, channel_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' This carries the same five values as DataFillLimit, in the same order, followed by
        ''' userState, which is kept by the base class and not sent to the service.
        ''' </summary>
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String, ByVal userState As Object)
            If (Me.DataFillLimitOperationCompleted Is Nothing) Then
                Me.DataFillLimitOperationCompleted = AddressOf Me.OnDataFillLimitOperationCompleted
            End If
            Me.InvokeAsync("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id}, Me.DataFillLimitOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillLimitOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillLimitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results(0) is the Boolean and Results(1) the DataSet, the same layout the
                ' blocking call reads.
                RaiseEvent DataFillLimitCompleted(Me, New DataFillLimitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DataFillPage takes two Integers, currpage and page, between criteria and channel_id,
        ''' followed by three user strings. Swapping currpage and page in the array would send each
        ''' value under the other's element name, because the base class pairs values with parameter
        ''' names by position.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillPage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillPage(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The array has nine entries, matching the nine parameters of DataFillPage in
            ' declaration order.
            Dim results() As Object = Me.Invoke("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password})
            ' The dataset is at index 1, after the Boolean return value.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' userState is the tenth argument, so the nine service values are forwarded in exactly
            ' the order of the blocking call.
            Me.DataFillPageAsync(dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.DataFillPageOperationCompleted Is Nothing) Then
                Me.DataFillPageOperationCompleted = AddressOf Me.OnDataFillPageOperationCompleted
            End If
            ' The element names currpage and page come from the parameters of DataFillPage.
            ' Renaming this overload's parameters has no effect on the wire.
            Me.InvokeAsync("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password}, Me.DataFillPageOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillPageOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillPageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As with the other fill operations, the handler must take the page of data from
                ' Results(1) in the event arguments.
                RaiseEvent DataFillPageCompleted(Me, New DataFillPageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' uiTrnpkwt_OpenRowHeader sends the dataset, pkwt_id and three user strings. It replaces
        ''' the caller's dataset with the one returned and returns the Boolean at index 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnpkwt_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnpkwt_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal pkwt_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            Dim results() As Object = Me.Invoke("uiTrnpkwt_OpenRowHeader", New Object() {dataset, pkwt_id, username, usernameweb, user_password})
            ' The DataSet from the response replaces the caller's reference outright. Rows in the
            ' object passed in are not merged into it.
            dataset = CType(results(1),System.Data.DataSet)
            ' Results(0) holding Nothing reads as False, the same as an explicit False from the
            ' service.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiTrnpkwt_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal pkwt_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' The userState given here is Nothing, so concurrent header requests started through
            ' this overload cannot be told apart in uiTrnpkwt_OpenRowHeaderCompleted.
            Me.uiTrnpkwt_OpenRowHeaderAsync(dataset, pkwt_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        Public Overloads Sub uiTrnpkwt_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal pkwt_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiTrnpkwt_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiTrnpkwt_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiTrnpkwt_OpenRowHeaderOperationCompleted
            End If
            ' The array must stay in step with uiTrnpkwt_OpenRowHeader: dataset, pkwt_id,
            ' username, usernameweb, user_password.
            Me.InvokeAsync("uiTrnpkwt_OpenRowHeader", New Object() {dataset, pkwt_id, username, usernameweb, user_password}, Me.uiTrnpkwt_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnpkwt_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnpkwt_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments receive the whole Results array, so handlers read the
                ' DataSet at index 1 and the Boolean at index 0.
                RaiseEvent uiTrnpkwt_OpenRowHeaderCompleted(Me, New uiTrnpkwt_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' uiTrnOvertimedetail_OpenRowMaster puts overtime_id before rekanan_id, straight after the
        ''' dataset. Only the dataset comes back changed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnOvertimedetail_OpenRowMaster", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnOvertimedetail_OpenRowMaster(ByRef dataset As System.Data.DataSet, ByVal overtime_id As String, ByVal rekanan_id As String) As Boolean
            ' The three values map by position onto dataset, overtime_id and rekanan_id. Passing
            ' the two identifiers the other way round would send each under the wrong element
            ' name.
            Dim results() As Object = Me.Invoke("uiTrnOvertimedetail_OpenRowMaster", New Object() {dataset, overtime_id, rekanan_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This forwards with Nothing as userState, and the three service values keep the blocking
        ''' call's order.
        ''' </summary>
        Public Overloads Sub uiTrnOvertimedetail_OpenRowMasterAsync(ByVal dataset As System.Data.DataSet, ByVal overtime_id As String, ByVal rekanan_id As String)
            Me.uiTrnOvertimedetail_OpenRowMasterAsync(dataset, overtime_id, rekanan_id, Nothing)
        End Sub
        
        Public Overloads Sub uiTrnOvertimedetail_OpenRowMasterAsync(ByVal dataset As System.Data.DataSet, ByVal overtime_id As String, ByVal rekanan_id As String, ByVal userState As Object)
            If (Me.uiTrnOvertimedetail_OpenRowMasterOperationCompleted Is Nothing) Then
                Me.uiTrnOvertimedetail_OpenRowMasterOperationCompleted = AddressOf Me.OnuiTrnOvertimedetail_OpenRowMasterOperationCompleted
            End If
            ' The operation name string must match the method name
            ' uiTrnOvertimedetail_OpenRowMaster exactly. The base class finds the method and its
            ' SOAP attribute by that name.
            Me.InvokeAsync("uiTrnOvertimedetail_OpenRowMaster", New Object() {dataset, overtime_id, rekanan_id}, Me.uiTrnOvertimedetail_OpenRowMasterOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnOvertimedetail_OpenRowMasterOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnOvertimedetail_OpenRowMasterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the DataSet at Results(1), and in the async form no caller
                ' variable is updated.
                RaiseEvent uiTrnOvertimedetail_OpenRowMasterCompleted(Me, New uiTrnOvertimedetail_OpenRowMasterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here channel_id comes before overtime_id. That is the opposite of OpenRowMaster, where
        ''' the overtime identifier follows the dataset directly, so callers switching between the
        ''' two must reorder their arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnOvertimedetail_OpenRowapproval", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnOvertimedetail_OpenRowapproval(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal overtime_id As String) As Boolean
            ' The array follows the parameter order of this method: dataset, channel_id,
            ' overtime_id.
            Dim results() As Object = Me.Invoke("uiTrnOvertimedetail_OpenRowapproval", New Object() {dataset, channel_id, overtime_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiTrnOvertimedetail_OpenRowapprovalAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal overtime_id As String)
            Me.uiTrnOvertimedetail_OpenRowapprovalAsync(dataset, channel_id, overtime_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' The overtime_id stays in third place in this async array, the same as in the blocking
        ''' call above.
        ''' </summary>
        Public Overloads Sub uiTrnOvertimedetail_OpenRowapprovalAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal overtime_id As String, ByVal userState As Object)
            If (Me.uiTrnOvertimedetail_OpenRowapprovalOperationCompleted Is Nothing) Then
                Me.uiTrnOvertimedetail_OpenRowapprovalOperationCompleted = AddressOf Me.OnuiTrnOvertimedetail_OpenRowapprovalOperationCompleted
            End If
            Me.InvokeAsync("uiTrnOvertimedetail_OpenRowapproval", New Object() {dataset, channel_id, overtime_id}, Me.uiTrnOvertimedetail_OpenRowapprovalOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnOvertimedetail_OpenRowapprovalOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnOvertimedetail_OpenRowapprovalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results keeps the same layout as in the blocking call: the Boolean at 0 and the
                ' DataSet at 1.
                RaiseEvent uiTrnOvertimedetail_OpenRowapprovalCompleted(Me, New uiTrnOvertimedetail_OpenRowapprovalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' uiTrnpkwtsalary_OpenRowdetail and uiTrnpkwtdetail_OpenRowdetail take the same
        ''' parameters, dataset, channel_id and pkwt_id. On this side only the operation name tells
        ''' them apart, so a call to the wrong one still serializes without error.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnpkwtsalary_OpenRowdetail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnpkwtsalary_OpenRowdetail(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal pkwt_id As String) As Boolean
            ' channel_id goes before pkwt_id, matching the parameter list of this method.
            Dim results() As Object = Me.Invoke("uiTrnpkwtsalary_OpenRowdetail", New Object() {dataset, channel_id, pkwt_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiTrnpkwtsalary_OpenRowdetailAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal pkwt_id As String)
            Me.uiTrnpkwtsalary_OpenRowdetailAsync(dataset, channel_id, pkwt_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' The operation name string decides which service operation runs, because the argument
        ''' array is identical to the one the detail variant sends.
        ''' </summary>
        Public Overloads Sub uiTrnpkwtsalary_OpenRowdetailAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal pkwt_id As String, ByVal userState As Object)
            If (Me.uiTrnpkwtsalary_OpenRowdetailOperationCompleted Is Nothing) Then
                Me.uiTrnpkwtsalary_OpenRowdetailOperationCompleted = AddressOf Me.OnuiTrnpkwtsalary_OpenRowdetailOperationCompleted
            End If
            Me.InvokeAsync("uiTrnpkwtsalary_OpenRowdetail", New Object() {dataset, channel_id, pkwt_id}, Me.uiTrnpkwtsalary_OpenRowdetailOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnpkwtsalary_OpenRowdetailOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnpkwtsalary_OpenRowdetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event for the salary detail is separate from the one for the general detail,
                ' even though their arguments have the same layout.
                RaiseEvent uiTrnpkwtsalary_OpenRowdetailCompleted(Me, New uiTrnpkwtsalary_OpenRowdetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This takes the same shape as the salary detail call above but sends the
        ''' uiTrnpkwtdetail_OpenRowdetail operation. A response goes only to its own method and
        ''' event.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnpkwtdetail_OpenRowdetail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnpkwtdetail_OpenRowdetail(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal pkwt_id As String) As Boolean
            ' dataset, channel_id and pkwt_id go in that order. The DataSet comes back at index 1.
            Dim results() As Object = Me.Invoke("uiTrnpkwtdetail_OpenRowdetail", New Object() {dataset, channel_id, pkwt_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiTrnpkwtdetail_OpenRowdetailAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal pkwt_id As String)
            Me.uiTrnpkwtdetail_OpenRowdetailAsync(dataset, channel_id, pkwt_id, Nothing)
        End Sub
        
        Public Overloads Sub uiTrnpkwtdetail_OpenRowdetailAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal pkwt_id As String, ByVal userState As Object)
            If (Me.uiTrnpkwtdetail_OpenRowdetailOperationCompleted Is Nothing) Then
                Me.uiTrnpkwtdetail_OpenRowdetailOperationCompleted = AddressOf Me.OnuiTrnpkwtdetail_OpenRowdetailOperationCompleted
            End If
            ' This array must match uiTrnpkwtdetail_OpenRowdetail's parameters. The base class
            ' looks those parameters up by the name in the first argument.
            Me.InvokeAsync("uiTrnpkwtdetail_OpenRowdetail", New Object() {dataset, channel_id, pkwt_id}, Me.uiTrnpkwtdetail_OpenRowdetailOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnpkwtdetail_OpenRowdetailOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnpkwtdetail_OpenRowdetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnpkwtdetail_OpenRowdetailCompleted(Me, New uiTrnpkwtdetail_OpenRowdetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Program_OpenRowHeader is the only blocking method here whose return type is Object. The
        ''' caller gets Results(0) exactly as the base class deserialized it, while
        ''' Program_OpenRowGroup, with the same parameters, returns Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Program_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Program_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal program_id As String) As Object
            ' This sends only the dataset and program_id. The DataSet comes back at index 1.
            Dim results() As Object = Me.Invoke("Program_OpenRowHeader", New Object() {dataset, program_id})
            ' This assignment runs before the return, so the caller's dataset is replaced even
            ' when the returned Object is Nothing.
            dataset = CType(results(1),System.Data.DataSet)
            ' results(0) is returned without conversion, so callers must convert it themselves.
            Return results(0)
        End Function
        
        Public Overloads Sub Program_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal program_id As String)
            Me.Program_OpenRowHeaderAsync(dataset, program_id, Nothing)
        End Sub
        
        Public Overloads Sub Program_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal program_id As String, ByVal userState As Object)
            If (Me.Program_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.Program_OpenRowHeaderOperationCompleted = AddressOf Me.OnProgram_OpenRowHeaderOperationCompleted
            End If
            ' The event arguments for this call carry the untyped return value too, so handlers
            ' need the same conversion the blocking caller does.
            Me.InvokeAsync("Program_OpenRowHeader", New Object() {dataset, program_id}, Me.Program_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnProgram_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.Program_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results(0) is passed through untouched. Whatever type the base class produced
                ' for the Object return value is what the handler sees.
                RaiseEvent Program_OpenRowHeaderCompleted(Me, New Program_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same parameters as Program_OpenRowHeader, but the Boolean conversion means
        ''' a Nothing result reads as False instead of staying Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Program_OpenRowGroup", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Program_OpenRowGroup(ByRef dataset As System.Data.DataSet, ByVal program_id As String) As Boolean
            ' The array {dataset, program_id} is identical to Program_OpenRowHeader's. Only the
            ' operation name routes it.
            Dim results() As Object = Me.Invoke("Program_OpenRowGroup", New Object() {dataset, program_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub Program_OpenRowGroupAsync(ByVal dataset As System.Data.DataSet, ByVal program_id As String)
            Me.Program_OpenRowGroupAsync(dataset, program_id, Nothing)
        End Sub
        
        Public Overloads Sub Program_OpenRowGroupAsync(ByVal dataset As System.Data.DataSet, ByVal program_id As String, ByVal userState As Object)
            If (Me.Program_OpenRowGroupOperationCompleted Is Nothing) Then
                Me.Program_OpenRowGroupOperationCompleted = AddressOf Me.OnProgram_OpenRowGroupOperationCompleted
            End If
            ' The callback for this operation is separate from the header one, so their
            ' completions never cross.
            Me.InvokeAsync("Program_OpenRowGroup", New Object() {dataset, program_id}, Me.Program_OpenRowGroupOperationCompleted, userState)
        End Sub
        
        Private Sub OnProgram_OpenRowGroupOperationCompleted(ByVal arg As Object)
            If (Not (Me.Program_OpenRowGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Program_OpenRowGroupCompleted(Me, New Program_OpenRowGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' group_id is an Integer here and is sent as an integer element. uiMstGroup_Program_Save
        ''' and uiMstGroup_DeleteRow declare their group_id as String instead.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGroup_OpenRowUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstGroup_OpenRowUser(ByRef dataset As System.Data.DataSet, ByVal group_id As Integer) As Boolean
            ' An Integer is boxed into the Object array. The base class serializes it by the
            ' declared parameter type of this method.
            Dim results() As Object = Me.Invoke("uiMstGroup_OpenRowUser", New Object() {dataset, group_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstGroup_OpenRowUserAsync(ByVal dataset As System.Data.DataSet, ByVal group_id As Integer)
            Me.uiMstGroup_OpenRowUserAsync(dataset, group_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Integer group_id is boxed in the same position as in the blocking call, and
        ''' userState stays on this side.
        ''' </summary>
        Public Overloads Sub uiMstGroup_OpenRowUserAsync(ByVal dataset As System.Data.DataSet, ByVal group_id As Integer, ByVal userState As Object)
            If (Me.uiMstGroup_OpenRowUserOperationCompleted Is Nothing) Then
                Me.uiMstGroup_OpenRowUserOperationCompleted = AddressOf Me.OnuiMstGroup_OpenRowUserOperationCompleted
            End If
            Me.InvokeAsync("uiMstGroup_OpenRowUser", New Object() {dataset, group_id}, Me.uiMstGroup_OpenRowUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstGroup_OpenRowUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstGroup_OpenRowUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstGroup_OpenRowUserCompleted(Me, New uiMstGroup_OpenRowUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same parameters as uiMstGroup_OpenRowUser, with an Integer group_id. Only
        ''' the operation name and the completion route differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGroup_OpenRowProgram", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstGroup_OpenRowProgram(ByRef dataset As System.Data.DataSet, ByVal group_id As Integer) As Boolean
            ' dataset goes first and group_id second. The DataSet comes back at index 1.
            Dim results() As Object = Me.Invoke("uiMstGroup_OpenRowProgram", New Object() {dataset, group_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstGroup_OpenRowProgramAsync(ByVal dataset As System.Data.DataSet, ByVal group_id As Integer)
            Me.uiMstGroup_OpenRowProgramAsync(dataset, group_id, Nothing)
        End Sub
        
        Public Overloads Sub uiMstGroup_OpenRowProgramAsync(ByVal dataset As System.Data.DataSet, ByVal group_id As Integer, ByVal userState As Object)
            If (Me.uiMstGroup_OpenRowProgramOperationCompleted Is Nothing) Then
                Me.uiMstGroup_OpenRowProgramOperationCompleted = AddressOf Me.OnuiMstGroup_OpenRowProgramOperationCompleted
            End If
            ' The base class maps this array onto uiMstGroup_OpenRowProgram, found by name, and
            ' not onto this overload.
            Me.InvokeAsync("uiMstGroup_OpenRowProgram", New Object() {dataset, group_id}, Me.uiMstGroup_OpenRowProgramOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstGroup_OpenRowProgramOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstGroup_OpenRowProgramCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstGroup_OpenRowProgramCompleted(Me, New uiMstGroup_OpenRowProgramCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' uiMstUser_OpenRowHeader is the first of five operations in a row (Header, Group, Region,
        ''' Branch and Strukturunit) that each send only a dataset and a username. They are told
        ''' apart only by their operation names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUser_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstUser_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal username As String) As Boolean
            ' The username is sent under the element name username, and the returned DataSet
            ' replaces the caller's at index 1.
            Dim results() As Object = Me.Invoke("uiMstUser_OpenRowHeader", New Object() {dataset, username})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstUser_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal username As String)
            Me.uiMstUser_OpenRowHeaderAsync(dataset, username, Nothing)
        End Sub
        
        Public Overloads Sub uiMstUser_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstUser_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstUser_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstUser_OpenRowHeaderOperationCompleted
            End If
            ' The array must keep the dataset before the username to line up with
            ' uiMstUser_OpenRowHeader's parameter list.
            Me.InvokeAsync("uiMstUser_OpenRowHeader", New Object() {dataset, username}, Me.uiMstUser_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstUser_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstUser_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstUser_OpenRowHeaderCompleted(Me, New uiMstUser_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same parameters as uiMstUser_OpenRowHeader. The operation name alone
        ''' selects the service call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUser_OpenRowGroup", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstUser_OpenRowGroup(ByRef dataset As System.Data.DataSet, ByVal username As String) As Boolean
            ' results follows the same layout as the other uiMstUser OpenRow calls: the Boolean at
            ' 0 and the DataSet at 1.
            Dim results() As Object = Me.Invoke("uiMstUser_OpenRowGroup", New Object() {dataset, username})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstUser_OpenRowGroupAsync(ByVal dataset As System.Data.DataSet, ByVal username As String)
            Me.uiMstUser_OpenRowGroupAsync(dataset, username, Nothing)
        End Sub
        
        Public Overloads Sub uiMstUser_OpenRowGroupAsync(ByVal dataset As System.Data.DataSet, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstUser_OpenRowGroupOperationCompleted Is Nothing) Then
                Me.uiMstUser_OpenRowGroupOperationCompleted = AddressOf Me.OnuiMstUser_OpenRowGroupOperationCompleted
            End If
            Me.InvokeAsync("uiMstUser_OpenRowGroup", New Object() {dataset, username}, Me.uiMstUser_OpenRowGroupOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstUser_OpenRowGroupOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstUser_OpenRowGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstUser_OpenRowGroupCompleted(Me, New uiMstUser_OpenRowGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The region lookup has the same parameters as the header and group lookups. Only the name
        ''' sent differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUser_OpenRowRegion", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstUser_OpenRowRegion(ByRef dataset As System.Data.DataSet, ByVal username As String) As Boolean
            ' Here too, a Nothing at index 1 leaves the caller's dataset as Nothing after the
            ' call.
            Dim results() As Object = Me.Invoke("uiMstUser_OpenRowRegion", New Object() {dataset, username})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstUser_OpenRowRegionAsync(ByVal dataset As System.Data.DataSet, ByVal username As String)
            Me.uiMstUser_OpenRowRegionAsync(dataset, username, Nothing)
        End Sub
        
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
        
        ''' <summary>
        ''' The branch lookup has the same parameters as the other uiMstUser OpenRow calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUser_OpenRowBranch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstUser_OpenRowBranch(ByRef dataset As System.Data.DataSet, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstUser_OpenRowBranch", New Object() {dataset, username})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstUser_OpenRowBranchAsync(ByVal dataset As System.Data.DataSet, ByVal username As String)
            Me.uiMstUser_OpenRowBranchAsync(dataset, username, Nothing)
        End Sub
        
        Public Overloads Sub uiMstUser_OpenRowBranchAsync(ByVal dataset As System.Data.DataSet, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstUser_OpenRowBranchOperationCompleted Is Nothing) Then
                Me.uiMstUser_OpenRowBranchOperationCompleted = AddressOf Me.OnuiMstUser_OpenRowBranchOperationCompleted
            End If
            ' The completion for this call goes only to uiMstUser_OpenRowBranchCompleted, through
            ' its own delegate.
            Me.InvokeAsync("uiMstUser_OpenRowBranch", New Object() {dataset, username}, Me.uiMstUser_OpenRowBranchOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstUser_OpenRowBranchOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstUser_OpenRowBranchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstUser_OpenRowBranchCompleted(Me, New uiMstUser_OpenRowBranchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The Strukturunit lookup is the last of the five uiMstUser OpenRow calls that take only a
        ''' dataset and a username.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUser_OpenRowStrukturunit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstUser_OpenRowStrukturunit(ByRef dataset As System.Data.DataSet, ByVal username As String) As Boolean
            ' The two values line up with dataset and username by position.
            Dim results() As Object = Me.Invoke("uiMstUser_OpenRowStrukturunit", New Object() {dataset, username})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstUser_OpenRowStrukturunitAsync(ByVal dataset As System.Data.DataSet, ByVal username As String)
            Me.uiMstUser_OpenRowStrukturunitAsync(dataset, username, Nothing)
        End Sub
        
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
        
        ''' <summary>
        ''' uiMstUser_OpenRowProgram is the only uiMstUser OpenRow call with a third value, an
        ''' Integer group_id after the username.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUser_OpenRowProgram", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstUser_OpenRowProgram(ByRef dataset As System.Data.DataSet, ByVal username As String, ByVal group_id As Integer) As Boolean
            ' group_id is boxed third, so the array order must stay dataset, username, group_id.
            Dim results() As Object = Me.Invoke("uiMstUser_OpenRowProgram", New Object() {dataset, username, group_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstUser_OpenRowProgramAsync(ByVal dataset As System.Data.DataSet, ByVal username As String, ByVal group_id As Integer)
            Me.uiMstUser_OpenRowProgramAsync(dataset, username, group_id, Nothing)
        End Sub
        
        Public Overloads Sub uiMstUser_OpenRowProgramAsync(ByVal dataset As System.Data.DataSet, ByVal username As String, ByVal group_id As Integer, ByVal userState As Object)
            If (Me.uiMstUser_OpenRowProgramOperationCompleted Is Nothing) Then
                Me.uiMstUser_OpenRowProgramOperationCompleted = AddressOf Me.OnuiMstUser_OpenRowProgramOperationCompleted
            End If
            ' userState is the fourth argument of this overload but is never sent. Only the three
            ' values in the array reach the service.
            Me.InvokeAsync("uiMstUser_OpenRowProgram", New Object() {dataset, username, group_id}, Me.uiMstUser_OpenRowProgramOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstUser_OpenRowProgramOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstUser_OpenRowProgramCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstUser_OpenRowProgramCompleted(Me, New uiMstUser_OpenRowProgramCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' uiMstRekanan_Save sends both values and takes both back. For example, if the service
        ''' returns True, a new identifier and a refreshed DataSet, results is {True, id, ds}.
        ''' rekanan_id becomes id, objdst becomes ds, and True is returned.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRekanan_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstRekanan_Save(ByRef rekanan_id As Object, ByRef objdst As System.Data.DataSet) As Boolean
            ' Because both parameters are ByRef, the response carries three values. The return
            ' value is always first.
            Dim results() As Object = Me.Invoke("uiMstRekanan_Save", New Object() {rekanan_id, objdst})
            ' The index order follows the declaration order of the ByRef parameters: first
            ' rekanan_id, then objdst.
            rekanan_id = results(1)
            ' Index 2 belongs to objdst because it is the second ByRef parameter. Reordering the
            ' parameters would shift these indexes.
            objdst = CType(results(2),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' In the Async form, the new rekanan_id and DataSet come back only through the completion
        ''' event's arguments.
        ''' </summary>
        Public Overloads Sub uiMstRekanan_SaveAsync(ByVal rekanan_id As Object, ByVal objdst As System.Data.DataSet)
            ' In this form the caller's rekanan_id and objdst are not updated. The handler must
            ' read both from Results(1) and Results(2).
            Me.uiMstRekanan_SaveAsync(rekanan_id, objdst, Nothing)
        End Sub
        
        Public Overloads Sub uiMstRekanan_SaveAsync(ByVal rekanan_id As Object, ByVal objdst As System.Data.DataSet, ByVal userState As Object)
            If (Me.uiMstRekanan_SaveOperationCompleted Is Nothing) Then
                Me.uiMstRekanan_SaveOperationCompleted = AddressOf Me.OnuiMstRekanan_SaveOperationCompleted
            End If
            ' The identifier is sent as an Object, so its element content depends on the runtime
            ' type of the value passed in.
            Me.InvokeAsync("uiMstRekanan_Save", New Object() {rekanan_id, objdst}, Me.uiMstRekanan_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstRekanan_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstRekanan_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments receive all three returned values in the same order the
                ' blocking call reads them.
                RaiseEvent uiMstRekanan_SaveCompleted(Me, New uiMstRekanan_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Program_Save mirrors uiMstRekanan_Save, with a ByRef Object identifier followed by a
        ''' ByRef DataSet. Results has three entries, read at indexes 1 and 2.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Program_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Program_Save(ByRef program_id As Object, ByRef objdst As System.Data.DataSet) As Boolean
            Dim results() As Object = Me.Invoke("Program_Save", New Object() {program_id, objdst})
            ' program_id takes whatever value and type the service returns.
            program_id = results(1)
            ' objdst is the second ByRef parameter, so its DataSet sits at index 2, after
            ' program_id.
            objdst = CType(results(2),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub Program_SaveAsync(ByVal program_id As Object, ByVal objdst As System.Data.DataSet)
            Me.Program_SaveAsync(program_id, objdst, Nothing)
        End Sub
        
        Public Overloads Sub Program_SaveAsync(ByVal program_id As Object, ByVal objdst As System.Data.DataSet, ByVal userState As Object)
            If (Me.Program_SaveOperationCompleted Is Nothing) Then
                Me.Program_SaveOperationCompleted = AddressOf Me.OnProgram_SaveOperationCompleted
            End If
            ' The Object program_id is sent with the runtime type of whatever the caller passes.
            Me.InvokeAsync("Program_Save", New Object() {program_id, objdst}, Me.Program_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnProgram_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.Program_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the new program_id from Results(1) and the DataSet from
                ' Results(2).
                RaiseEvent Program_SaveCompleted(Me, New Program_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' group_id is declared as String here, unlike the Integer group_id of the uiMstGroup
        ''' OpenRow calls, so it travels as a string element. objdst comes first and is the only
        ''' value written back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGroup_Program_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstGroup_Program_Save(ByRef objdst As System.Data.DataSet, ByVal group_id As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstGroup_Program_Save", New Object() {objdst, group_id})
            ' Only objdst is ByRef, so the DataSet is at index 1.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstGroup_Program_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal group_id As String)
            ' This forwards with Nothing, and the String group_id is passed on unchanged.
            Me.uiMstGroup_Program_SaveAsync(objdst, group_id, Nothing)
        End Sub
        
        Public Overloads Sub uiMstGroup_Program_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal group_id As String, ByVal userState As Object)
            If (Me.uiMstGroup_Program_SaveOperationCompleted Is Nothing) Then
                Me.uiMstGroup_Program_SaveOperationCompleted = AddressOf Me.OnuiMstGroup_Program_SaveOperationCompleted
            End If
            ' The order objdst, group_id must match uiMstGroup_Program_Save, which the base class
            ' finds by this name.
            Me.InvokeAsync("uiMstGroup_Program_Save", New Object() {objdst, group_id}, Me.uiMstGroup_Program_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstGroup_Program_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstGroup_Program_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstGroup_Program_SaveCompleted(Me, New uiMstGroup_Program_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' uiMstUser_Save sends the DataSet and the username, and replaces the caller's DataSet
        ''' with the one in the response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUser_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstUser_Save(ByRef objdst As System.Data.DataSet, ByVal username As String) As Boolean
            ' Results has two entries here: the Boolean and the DataSet.
            Dim results() As Object = Me.Invoke("uiMstUser_Save", New Object() {objdst, username})
            objdst = CType(results(1),System.Data.DataSet)
            ' A False from the service and an absent result both come out as False, and the
            ' DataSet has already been swapped by then.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstUser_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal username As String)
            Me.uiMstUser_SaveAsync(objdst, username, Nothing)
        End Sub
        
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
        
        ''' <summary>
        ''' uiMstUserProgram_Save adds an Integer group_id after the username. The three values must
        ''' stay in this order to match their element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUserProgram_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstUserProgram_Save(ByRef objdst As System.Data.DataSet, ByVal username As String, ByVal group_id As Integer) As Boolean
            ' group_id is boxed as an Integer in third place, just as in uiMstUser_OpenRowProgram.
            Dim results() As Object = Me.Invoke("uiMstUserProgram_Save", New Object() {objdst, username, group_id})
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstUserProgram_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal username As String, ByVal group_id As Integer)
            Me.uiMstUserProgram_SaveAsync(objdst, username, group_id, Nothing)
        End Sub
        
        Public Overloads Sub uiMstUserProgram_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal username As String, ByVal group_id As Integer, ByVal userState As Object)
            If (Me.uiMstUserProgram_SaveOperationCompleted Is Nothing) Then
                Me.uiMstUserProgram_SaveOperationCompleted = AddressOf Me.OnuiMstUserProgram_SaveOperationCompleted
            End If
            ' As in the blocking call, the array here holds objdst, username and group_id.
            ' userState stays with the base class.
            Me.InvokeAsync("uiMstUserProgram_Save", New Object() {objdst, username, group_id}, Me.uiMstUserProgram_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstUserProgram_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstUserProgram_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstUserProgram_SaveCompleted(Me, New uiMstUserProgram_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' uiTrnpkwt_Save is the first of four operations (Save, Savesalary, Savecommit and
        ''' Savenew) that each send objdst, pkwt_id and username and read the DataSet back at index
        ''' 1. They differ only in operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnpkwt_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnpkwt_Save(ByRef objdst As System.Data.DataSet, ByVal pkwt_id As String, ByVal username As String) As Boolean
            ' The order objdst, pkwt_id, username is shared by all four uiTrnpkwt save calls.
            Dim results() As Object = Me.Invoke("uiTrnpkwt_Save", New Object() {objdst, pkwt_id, username})
            ' The caller's DataSet is replaced by the response. Any reference held to the old
            ' object no longer reflects what the service returned.
            objdst = CType(results(1),System.Data.DataSet)
            ' The Boolean is read after the DataSet has been replaced, so a False result still
            ' leaves the caller holding the returned DataSet.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiTrnpkwt_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal pkwt_id As String, ByVal username As String)
            Me.uiTrnpkwt_SaveAsync(objdst, pkwt_id, username, Nothing)
        End Sub
        
        Public Overloads Sub uiTrnpkwt_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal pkwt_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiTrnpkwt_SaveOperationCompleted Is Nothing) Then
                Me.uiTrnpkwt_SaveOperationCompleted = AddressOf Me.OnuiTrnpkwt_SaveOperationCompleted
            End If
            ' In this form the original objdst is only sent. The refreshed DataSet is available to
            ' the handler only at Results(1).
            Me.InvokeAsync("uiTrnpkwt_Save", New Object() {objdst, pkwt_id, username}, Me.uiTrnpkwt_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnpkwt_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnpkwt_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnpkwt_SaveCompleted(Me, New uiTrnpkwt_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same parameters and results layout as uiTrnpkwt_Save. Only the operation
        ''' name differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnpkwt_Savesalary", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnpkwt_Savesalary(ByRef objdst As System.Data.DataSet, ByVal pkwt_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiTrnpkwt_Savesalary", New Object() {objdst, pkwt_id, username})
            ' The caller's objdst is replaced here exactly as in uiTrnpkwt_Save.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiTrnpkwt_SavesalaryAsync(ByVal objdst As System.Data.DataSet, ByVal pkwt_id As String, ByVal username As String)
            Me.uiTrnpkwt_SavesalaryAsync(objdst, pkwt_id, username, Nothing)
        End Sub
        
        Public Overloads Sub uiTrnpkwt_SavesalaryAsync(ByVal objdst As System.Data.DataSet, ByVal pkwt_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiTrnpkwt_SavesalaryOperationCompleted Is Nothing) Then
                Me.uiTrnpkwt_SavesalaryOperationCompleted = AddressOf Me.OnuiTrnpkwt_SavesalaryOperationCompleted
            End If
            ' The name string is the only thing that separates this request from the other three
            ' save calls with the same array.
            Me.InvokeAsync("uiTrnpkwt_Savesalary", New Object() {objdst, pkwt_id, username}, Me.uiTrnpkwt_SavesalaryOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnpkwt_SavesalaryOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnpkwt_SavesalaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnpkwt_SavesalaryCompleted(Me, New uiTrnpkwt_SavesalaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same parameters and results layout as the other uiTrnpkwt save calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnpkwt_Savecommit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnpkwt_Savecommit(ByRef objdst As System.Data.DataSet, ByVal pkwt_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiTrnpkwt_Savecommit", New Object() {objdst, pkwt_id, username})
            ' Whatever DataSet the service returns replaces the caller's, or Nothing if the
            ' response has none.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiTrnpkwt_SavecommitAsync(ByVal objdst As System.Data.DataSet, ByVal pkwt_id As String, ByVal username As String)
            Me.uiTrnpkwt_SavecommitAsync(objdst, pkwt_id, username, Nothing)
        End Sub
        
        Public Overloads Sub uiTrnpkwt_SavecommitAsync(ByVal objdst As System.Data.DataSet, ByVal pkwt_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiTrnpkwt_SavecommitOperationCompleted Is Nothing) Then
                Me.uiTrnpkwt_SavecommitOperationCompleted = AddressOf Me.OnuiTrnpkwt_SavecommitOperationCompleted
            End If
            ' This array is identical to the other save variants, so the name string must be kept
            ' exact.
            Me.InvokeAsync("uiTrnpkwt_Savecommit", New Object() {objdst, pkwt_id, username}, Me.uiTrnpkwt_SavecommitOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnpkwt_SavecommitOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnpkwt_SavecommitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnpkwt_SavecommitCompleted(Me, New uiTrnpkwt_SavecommitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is the last of the four uiTrnpkwt save calls, with the same parameters and the same
        ''' DataSet write-back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnpkwt_Savenew", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnpkwt_Savenew(ByRef objdst As System.Data.DataSet, ByVal pkwt_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiTrnpkwt_Savenew", New Object() {objdst, pkwt_id, username})
            ' The returned DataSet replaces objdst, and index 0 is converted to Boolean on the
            ' next line.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiTrnpkwt_SavenewAsync(ByVal objdst As System.Data.DataSet, ByVal pkwt_id As String, ByVal username As String)
            Me.uiTrnpkwt_SavenewAsync(objdst, pkwt_id, username, Nothing)
        End Sub
        
        Public Overloads Sub uiTrnpkwt_SavenewAsync(ByVal objdst As System.Data.DataSet, ByVal pkwt_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiTrnpkwt_SavenewOperationCompleted Is Nothing) Then
                Me.uiTrnpkwt_SavenewOperationCompleted = AddressOf Me.OnuiTrnpkwt_SavenewOperationCompleted
            End If
            ' The completion for this call is routed to uiTrnpkwt_SavenewCompleted only, through
            ' its own delegate.
            Me.InvokeAsync("uiTrnpkwt_Savenew", New Object() {objdst, pkwt_id, username}, Me.uiTrnpkwt_SavenewOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnpkwt_SavenewOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnpkwt_SavenewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnpkwt_SavenewCompleted(Me, New uiTrnpkwt_SavenewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' uiMstProgram_DeleteRow sends one string and gets back only a Boolean. No DataSet goes
        ''' out or comes back, and the caller's arguments are never changed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstProgram_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstProgram_DeleteRow(ByVal program_id As String) As Boolean
            ' With no ByRef parameters, results has a single entry, the return value.
            Dim results() As Object = Me.Invoke("uiMstProgram_DeleteRow", New Object() {program_id})
            ' A Nothing at index 0 reads as False, the same as a delete the service reports as not
            ' done.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstProgram_DeleteRowAsync(ByVal program_id As String)
            Me.uiMstProgram_DeleteRowAsync(program_id, Nothing)
        End Sub
        
        Public Overloads Sub uiMstProgram_DeleteRowAsync(ByVal program_id As String, ByVal userState As Object)
            If (Me.uiMstProgram_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstProgram_DeleteRowOperationCompleted = AddressOf Me.OnuiMstProgram_DeleteRowOperationCompleted
            End If
            ' program_id is the only value sent. userState is kept by the base class to find this
            ' call for CancelAsync and for the event.
            Me.InvokeAsync("uiMstProgram_DeleteRow", New Object() {program_id}, Me.uiMstProgram_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstProgram_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstProgram_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstProgram_DeleteRowCompleted(Me, New uiMstProgram_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same shape as uiMstProgram_DeleteRow, a single string in and a Boolean out,
        ''' sent as uiTrnpkwtdetail_DeleteRow with the value under the element name pkwt_id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnpkwtdetail_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnpkwtdetail_DeleteRow(ByVal pkwt_id As String) As Boolean
            ' results holds only the return value, because pkwt_id is passed ByVal.
            Dim results() As Object = Me.Invoke("uiTrnpkwtdetail_DeleteRow", New Object() {pkwt_id})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiTrnpkwtdetail_DeleteRowAsync(ByVal pkwt_id As String)
            Me.uiTrnpkwtdetail_DeleteRowAsync(pkwt_id, Nothing)
        End Sub
        
        Public Overloads Sub uiTrnpkwtdetail_DeleteRowAsync(ByVal pkwt_id As String, ByVal userState As Object)
            If (Me.uiTrnpkwtdetail_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiTrnpkwtdetail_DeleteRowOperationCompleted = AddressOf Me.OnuiTrnpkwtdetail_DeleteRowOperationCompleted
            End If
            Me.InvokeAsync("uiTrnpkwtdetail_DeleteRow", New Object() {pkwt_id}, Me.uiTrnpkwtdetail_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnpkwtdetail_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnpkwtdetail_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnpkwtdetail_DeleteRowCompleted(Me, New uiTrnpkwtdetail_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' group_id is a String in this delete call, while the uiMstGroup OpenRow calls send it as
        ''' an Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGroup_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstGroup_DeleteRow(ByVal group_id As String) As Boolean
            ' The single String value is sent under the element name group_id.
            Dim results() As Object = Me.Invoke("uiMstGroup_DeleteRow", New Object() {group_id})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstGroup_DeleteRowAsync(ByVal group_id As String)
            Me.uiMstGroup_DeleteRowAsync(group_id, Nothing)
        End Sub
        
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
        
        ''' <summary>
        ''' This deletes by username, one string in and a Boolean out, with no DataSet involved.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUser_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstUser_DeleteRow(ByVal username As String) As Boolean
            ' Only the username goes into the array, and results holds only the Boolean.
            Dim results() As Object = Me.Invoke("uiMstUser_DeleteRow", New Object() {username})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstUser_DeleteRowAsync(ByVal username As String)
            Me.uiMstUser_DeleteRowAsync(username, Nothing)
        End Sub
        
        Public Overloads Sub uiMstUser_DeleteRowAsync(ByVal username As String, ByVal userState As Object)
            If (Me.uiMstUser_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstUser_DeleteRowOperationCompleted = AddressOf Me.OnuiMstUser_DeleteRowOperationCompleted
            End If
            Me.InvokeAsync("uiMstUser_DeleteRow", New Object() {username}, Me.uiMstUser_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstUser_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstUser_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstUser_DeleteRowCompleted(Me, New uiMstUser_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This cancels the pending asynchronous call that was started with this same userState
        ''' object. Calls need distinct state objects if they are to be cancelled one by one.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Only calls started with this exact userState object are affected. A cancelled call
            ' whose operation has a handler reports through its Completed event with Cancelled
            ' set.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' This decides whether a URL points at localhost on a port of 1024 or higher. The
        ''' constructor and the Url setter use it to choose whether default credentials may be
        ''' switched on or cleared.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns false without any parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Returning False here means a Nothing URL is never treated as local. In
                ' particular, the first Url assignment in the constructor can never clear
                ' credentials.
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed string.
            ' Every caller of this check can therefore throw on such input.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' When the URL gives no port, Uri.Port supplies the scheme default: 80 for http and
            ' 443 for https. Both are below 1024, so a URL without a port is never treated as
            ' local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' For example, a localhost URL on port 8080 reaches this line, because 8080 is at
                ' least 1024 and the host comparison ignores case. A URL on port 80, or one that
                ' uses the loopback IP address instead of the host name localhost, does not.
                Return true
            End If
            ' Any other host, or localhost on a port below 1024, ends here. Default credentials
            ' are then treated as not switched on by the constructor.
            Return false
        End Function
    End Class
    
End Namespace
