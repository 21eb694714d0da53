' Wraps a remote SOAP web service so that callers can run each of its operations either blocking
' or in the background. Every operation follows one pattern: a public function packs its arguments
' into an Object array in parameter order, calls the base Invoke with its own name, and unpacks
' the reply, where index 0 is the return value and any later indexes hold the values for ByRef
' parameters in signature order. The async overloads pass the same array to InvokeAsync along with
' a completion delegate cached in a per-operation field, and a private handler turns the base
' class's completion data into a typed event. The endpoint comes from application settings, and
' the constructor, the shadowed Url and UseDefaultCredentials properties and the local-host test
' share one flag that decides whether default credentials follow Url changes.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsreport
    
    ''' <summary>
    ''' The binding name here and the SOAP action on each public function together describe the
    ''' service contract, and the base SoapHttpClientProtocol reads that metadata whenever Invoke or
    ''' InvokeAsync is called with a matching method name. DebuggerStepThrough makes the debugger
    ''' step over every member of this class, so a breakpoint has to be placed inside a member to
    ''' stop in it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsCutiSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class wsCuti
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each SendOrPostCallback field holds the completion delegate for one operation. It stays
        ''' Nothing until that operation's async method first runs, and the same delegate is then
        ''' reused for every later async call, so several calls of one operation can be in flight on
        ''' one instance while sharing it.
        ''' </summary>
        Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillPageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillLimitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillUserParamOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnleave_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnLeavedetail_OpenRowdetailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployee_OpenRowHeader1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployee_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstcuti_GetcutiNewOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstcuti_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstcutiGenerate_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstleave_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstleave_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetyearOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetleaveexpiredOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetcutiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstemployeeleave_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnleave_OpenRowapprovalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployee_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstcuti_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstleave_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstcuti_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstleave_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstemployeeleave_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnleave_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstcuti_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnleave_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstemployeeleave_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnleave_ApprovalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnleave_unApprovalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveRptPegawaiCutiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveRptPegawaiCutidetilOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True means the caller's credential choice must be left alone when Url changes; False
        ''' means the current default-credentials setting was applied automatically for a local
        ''' endpoint and may be withdrawn by the Url setter. Only the constructor and the two
        ''' shadowed properties write it.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url rather than MyBase.Url routes the settings value through
            ' the shadowed setter below; at this moment the flag is still False, so that setter's
            ' test only looks at whatever Url the base class started with.
            Me.Url = My.MySettings.Default.HRDLEAVERPTWS_wsreport_wsCuti
            ' A URL that passes the local-host test gets default credentials automatically; any
            ' other URL leaves the base default in place.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Going through the shadowed property sets the flag to True as a side effect,
                ' which the next line undoes.
                Me.UseDefaultCredentials = true
                ' Clearing the flag after the assignment marks the credentials as automatic;
                ' swapping these two lines would leave the flag True, and the Url setter would
                ' then never switch the credentials off when the endpoint moves to another host.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the flag is set at once, so later Url changes never
                ' touch UseDefaultCredentials, which keeps the base default until the caller sets
                ' it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Declared Shadows, not Overrides: the credential logic runs only when Url is set through
        ''' a reference typed as wsCuti. Code that holds the instance as SoapHttpClientProtocol or
        ''' another base type writes the base property directly and skips the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Worked case: the constructor loaded a localhost endpoint on port 8080, so
                ' default credentials are on and the flag is False; setting Url to a remote host
                ' meets all three tests and switches credentials off. Moving between two local
                ' ports, or from a remote host to anywhere, leaves them unchanged, and moving back
                ' to localhost later does not switch them on again.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase.UseDefaultCredentials rather than the shadowed property so the
                    ' flag stays False; using Me here would mark the automatic change as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new value is stored only after the test, because the test needs the previous
                ' endpoint from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, even one that repeats the current value, marks the setting as explicit,
        ''' and from then on the Url setter leaves credentials as they are.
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
        Public Event uiTrnleave_OpenRowHeaderCompleted As uiTrnleave_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiTrnLeavedetail_OpenRowdetailCompleted As uiTrnLeavedetail_OpenRowdetailCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstEmployee_OpenRowHeader1Completed As uiMstEmployee_OpenRowHeader1CompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstEmployee_OpenRowHeaderCompleted As uiMstEmployee_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstcuti_GetcutiNewCompleted As uiMstcuti_GetcutiNewCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstcuti_OpenRowHeaderCompleted As uiMstcuti_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstcutiGenerate_OpenRowHeaderCompleted As uiMstcutiGenerate_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstleave_OpenRowHeaderCompleted As uiMstleave_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstleave_OpenRowDetilCompleted As uiMstleave_OpenRowDetilCompletedEventHandler
        
        '''<remarks/>
        Public Event GetyearCompleted As GetyearCompletedEventHandler
        
        '''<remarks/>
        Public Event GetleaveexpiredCompleted As GetleaveexpiredCompletedEventHandler
        
        '''<remarks/>
        Public Event GetcutiCompleted As GetcutiCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstemployeeleave_OpenRowHeaderCompleted As uiMstemployeeleave_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiTrnleave_OpenRowapprovalCompleted As uiTrnleave_OpenRowapprovalCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstEmployee_SaveCompleted As uiMstEmployee_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstcuti_SaveCompleted As uiMstcuti_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstleave_SaveCompleted As uiMstleave_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstcuti_OpenRowDetilCompleted As uiMstcuti_OpenRowDetilCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstleave_DeleteRowCompleted As uiMstleave_DeleteRowCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstemployeeleave_SaveCompleted As uiMstemployeeleave_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiTrnleave_SaveCompleted As uiTrnleave_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstcuti_DeleteRowCompleted As uiMstcuti_DeleteRowCompletedEventHandler
        
        '''<remarks/>
        Public Event uiTrnleave_DeleteRowCompleted As uiTrnleave_DeleteRowCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstemployeeleave_OpenRowDetilCompleted As uiMstemployeeleave_OpenRowDetilCompletedEventHandler
        
        '''<remarks/>
        Public Event uiTrnleave_ApprovalCompleted As uiTrnleave_ApprovalCompletedEventHandler
        
        '''<remarks/>
        Public Event uiTrnleave_unApprovalCompleted As uiTrnleave_unApprovalCompletedEventHandler
        
        '''<remarks/>
        Public Event RetrieveRptPegawaiCutiCompleted As RetrieveRptPegawaiCutiCompletedEventHandler
        
        '''<remarks/>
        Public Event RetrieveRptPegawaiCutidetilCompleted As RetrieveRptPegawaiCutidetilCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HelloWorld", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            ' Invoke finds the SOAP metadata for the call by matching this string against the
            ' names of the proxy's methods, so it must equal the function's own name; the
            ' zero-length array sends a request with no parameters. The call blocks until the
            ' reply arrives and throws, instead of returning, when the server answers with an
            ' error or the connection fails.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            ' results(0) is the only element here because the operation has no ByRef parameters;
            ' CType converts the Object to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HelloWorldAsync()
            ' Passing Nothing as userState gives the call no key, so CancelAsync cannot target it,
            ' though any number of such calls may be pending at once.
            Me.HelloWorldAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            ' The delegate is created on the first async call and kept in the field, so later
            ' calls reuse one instance instead of allocating a new one each time.
            If (Me.HelloWorldOperationCompleted Is Nothing) Then
                Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
            End If
            ' InvokeAsync returns at once and looks up the same metadata as the synchronous
            ' HelloWorld through the name string; the base class refuses a second pending call
            ' that reuses a non-null userState still in flight. When the call ends, the callback
            ' is posted through the synchronization context captured when the call started, so in
            ' a Windows Forms app the handler runs on the thread that began the call.
            Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' SendOrPostCallback offers only an Object argument, so the handler receives the base
        ''' class's InvokeCompletedEventArgs in that form and casts it back below.
        ''' </summary>
        Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
            ' HelloWorldCompletedEvent is the hidden delegate field Visual Basic creates for the
            ' event; when nobody has subscribed it is Nothing, and the outcome of the call,
            ' including any error, is dropped without notice.
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed on unchanged, with this proxy
                ' as sender so one handler can tell several proxy instances apart.
                RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFill(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The array must list the values in the same order as this function's parameters,
            ' because the base class maps them by position onto the parameter list it reads from
            ' this method. Under the document/literal wrapped style set in the attribute, each
            ' parameter name also becomes the XML element name in the request, so renaming a
            ' parameter such as channel_id changes what the server receives.
            Dim results() As Object = Me.Invoke("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password})
            ' results(1) carries the DataSet returned for the ByRef parameter; the caller's
            ' variable is repointed to the object built from the reply, so any other reference to
            ' the DataSet that was passed in keeps its old contents.
            dataset = CType(results(1),System.Data.DataSet)
            ' The dataset assignment above runs before the Boolean is read, so the caller's
            ' dataset is replaced even when the service returns False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Shorter overload for callers that never cancel or correlate replies; it forwards
            ' every argument unchanged with a Nothing userState.
            Me.DataFillAsync(dataset, procedure, criteria, channel_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.DataFillOperationCompleted Is Nothing) Then
                Me.DataFillOperationCompleted = AddressOf Me.OnDataFillOperationCompleted
            End If
            ' Here dataset is taken ByVal, so no variable of the caller is updated; the DataSet
            ' from the reply is reachable only inside the results array handed to
            ' DataFillCompleted, at index 1 as in the synchronous form.
            Me.InvokeAsync("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password}, Me.DataFillOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised for failed and cancelled calls as well, so subscribers must
                ' check Error and Cancelled before reading any result.
                RaiseEvent DataFillCompleted(Me, New DataFillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillPage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillPage(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' currpage and page are Integers boxed into the array between criteria and channel_id;
            ' since both have the same type, a swapped pair still compiles and only the server's
            ' reply shows the mix-up. Example: currpage 3 and page 20 go out as an element named
            ' currpage holding 3 and one named page holding 20.
            Dim results() As Object = Me.Invoke("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password})
            ' As in DataFill, the returned DataSet replaces the caller's reference before the
            ' status is read.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.DataFillPageAsync(dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.DataFillPageOperationCompleted Is Nothing) Then
                Me.DataFillPageOperationCompleted = AddressOf Me.OnDataFillPageOperationCompleted
            End If
            ' The two Integers travel in the same positions as in the synchronous call, so this
            ' array has to be edited together with the function above whenever the signature
            ' changes.
            Me.InvokeAsync("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password}, Me.DataFillPageOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillPageOperationCompleted(ByVal arg As Object)
            ' Checking the event field before raising skips the cast and the allocation of a new
            ' event-args object when nobody listens; RaiseEvent alone would also do nothing in
            ' that case.
            If (Not (Me.DataFillPageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DataFillPageCompleted(Me, New DataFillPageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillLimit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillLimit(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String) As Boolean
            ' Unlike DataFill, this request carries no username, usernameweb or user_password; it
            ' sends only the dataset, the procedure and criteria strings, the Integer limit and
            ' channel_id.
            Dim results() As Object = Me.Invoke("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id})
            ' The DataSet built from the reply replaces the caller's reference whatever the server
            ' did with limit.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String)
            Me.DataFillLimitAsync(dataset, procedure, criteria, limit, channel_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String, ByVal userState As Object)
            If (Me.DataFillLimitOperationCompleted Is Nothing) Then
                Me.DataFillLimitOperationCompleted = AddressOf Me.OnDataFillLimitOperationCompleted
            End If
            ' The five values follow the synchronous order; userState is kept by the base class
            ' only to route the completion back and to allow cancellation.
            Me.InvokeAsync("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id}, Me.DataFillLimitOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillLimitOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillLimitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array reaches subscribers with the same layout as the blocking call:
                ' the Boolean at index 0 and the DataSet at index 1.
                RaiseEvent DataFillLimitCompleted(Me, New DataFillLimitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillUserParam", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillUserParam(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByRef slength As Double) As Boolean
            ' slength is ByRef, so the reply carries two returned values after the Boolean: the
            ' DataSet at index 1 and the Double at index 2, in the order the ByRef parameters
            ' appear in the signature. Example: a reply of True, a DataSet d and 12.5 leaves the
            ' caller's dataset pointing at d, its slength equal to 12.5, and the function
            ' returning True.
            Dim results() As Object = Me.Invoke("DataFillUserParam", New Object() {dataset, procedure, user, criteria, slength})
            dataset = CType(results(1),System.Data.DataSet)
            ' CType turns the boxed Double back into a Double; with Option Strict Off, an element
            ' of an unexpected type fails here at run time rather than at compile time.
            slength = CType(results(2),Double)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DataFillUserParamAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal slength As Double)
            ' The slength given here is only sent; the async overloads take it ByVal, so nothing
            ' is written back to the caller's variable.
            Me.DataFillUserParamAsync(dataset, procedure, user, criteria, slength, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DataFillUserParamAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal slength As Double, ByVal userState As Object)
            If (Me.DataFillUserParamOperationCompleted Is Nothing) Then
                Me.DataFillUserParamOperationCompleted = AddressOf Me.OnDataFillUserParamOperationCompleted
            End If
            ' Subscribers to DataFillUserParamCompleted find the new slength at index 2 of the raw
            ' results array and the DataSet at index 1.
            Me.InvokeAsync("DataFillUserParam", New Object() {dataset, procedure, user, criteria, slength}, Me.DataFillUserParamOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillUserParamOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillUserParamCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A single handler serves every pending DataFillUserParam call on this instance,
                ' so userState is the only way for subscribers to match a reply to its request.
                RaiseEvent DataFillUserParamCompleted(Me, New DataFillUserParamCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnleave_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnleave_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal employee_leaveid As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The record key employee_leaveid goes second, followed by the three user values; the
            ' reply returns the DataSet at index 1 like the other OpenRow operations.
            Dim results() As Object = Me.Invoke("uiTrnleave_OpenRowHeader", New Object() {dataset, employee_leaveid, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnleave_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal employee_leaveid As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiTrnleave_OpenRowHeaderAsync(dataset, employee_leaveid, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnleave_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal employee_leaveid As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiTrnleave_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiTrnleave_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiTrnleave_OpenRowHeaderOperationCompleted
            End If
            ' userState is passed straight to the base class and comes back unchanged in the
            ' completion event, so a caller loading several keys at once can tell which reply
            ' belongs to which key.
            Me.InvokeAsync("uiTrnleave_OpenRowHeader", New Object() {dataset, employee_leaveid, username, usernameweb, user_password}, Me.uiTrnleave_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnleave_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnleave_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with invokeArgs.Results as received, so the layout seen by subscribers
                ' matches the synchronous call.
                RaiseEvent uiTrnleave_OpenRowHeaderCompleted(Me, New uiTrnleave_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnLeavedetail_OpenRowdetail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnLeavedetail_OpenRowdetail(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal employee_leaveid As String) As Boolean
            ' Here channel_id comes before employee_leaveid, the opposite of the operations that
            ' put the key first; both are Strings, so an argument swap compiles without warning.
            ' No user values are sent.
            Dim results() As Object = Me.Invoke("uiTrnLeavedetail_OpenRowdetail", New Object() {dataset, channel_id, employee_leaveid})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnLeavedetail_OpenRowdetailAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal employee_leaveid As String)
            Me.uiTrnLeavedetail_OpenRowdetailAsync(dataset, channel_id, employee_leaveid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnLeavedetail_OpenRowdetailAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal employee_leaveid As String, ByVal userState As Object)
            If (Me.uiTrnLeavedetail_OpenRowdetailOperationCompleted Is Nothing) Then
                Me.uiTrnLeavedetail_OpenRowdetailOperationCompleted = AddressOf Me.OnuiTrnLeavedetail_OpenRowdetailOperationCompleted
            End If
            ' The same two keys in the same order as the blocking call; only the ByVal dataset and
            ' the trailing userState differ.
            Me.InvokeAsync("uiTrnLeavedetail_OpenRowdetail", New Object() {dataset, channel_id, employee_leaveid}, Me.uiTrnLeavedetail_OpenRowdetailOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnLeavedetail_OpenRowdetailOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnLeavedetail_OpenRowdetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error set here means the request never produced a usable DataSet, so subscribers
                ' should read results only when Error is Nothing and Cancelled is False.
                RaiseEvent uiTrnLeavedetail_OpenRowdetailCompleted(Me, New uiTrnLeavedetail_OpenRowdetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_OpenRowHeader1", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployee_OpenRowHeader1(ByRef dataset As System.Data.DataSet, ByVal Employee_personalid As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The only differences from uiMstEmployee_OpenRowHeader are the operation name and the
            ' parameter name Employee_personalid; because the parameter name becomes the element
            ' name, the same string value goes out under a different element in each request.
            Dim results() As Object = Me.Invoke("uiMstEmployee_OpenRowHeader1", New Object() {dataset, Employee_personalid, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowHeader1Async(ByVal dataset As System.Data.DataSet, ByVal Employee_personalid As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstEmployee_OpenRowHeader1Async(dataset, Employee_personalid, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowHeader1Async(ByVal dataset As System.Data.DataSet, ByVal Employee_personalid As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstEmployee_OpenRowHeader1OperationCompleted Is Nothing) Then
                Me.uiMstEmployee_OpenRowHeader1OperationCompleted = AddressOf Me.OnuiMstEmployee_OpenRowHeader1OperationCompleted
            End If
            ' The array mirrors the synchronous call so that Employee_personalid stays in second
            ' place.
            Me.InvokeAsync("uiMstEmployee_OpenRowHeader1", New Object() {dataset, Employee_personalid, username, usernameweb, user_password}, Me.uiMstEmployee_OpenRowHeader1OperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployee_OpenRowHeader1OperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployee_OpenRowHeader1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event for this operation is separate from
                ' uiMstEmployee_OpenRowHeaderCompleted, so a subscriber to one does not hear
                ' replies to the other.
                RaiseEvent uiMstEmployee_OpenRowHeader1Completed(Me, New uiMstEmployee_OpenRowHeader1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployee_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Employee_id is sent under that element name, the same key name used by
            ' uiMstemployeeleave_OpenRowHeader, uiMstEmployee_Save and uiMstemployeeleave_Save.
            Dim results() As Object = Me.Invoke("uiMstEmployee_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstEmployee_OpenRowHeaderAsync(dataset, Employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstEmployee_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstEmployee_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstEmployee_OpenRowHeaderOperationCompleted
            End If
            ' Completion goes through the field cached above, so every pending call of this
            ' operation ends in the same handler.
            Me.InvokeAsync("uiMstEmployee_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password}, Me.uiMstEmployee_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployee_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployee_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Sender is Me, not the base protocol object, so subscribers can cast it back to
                ' wsCuti to start follow-up calls.
                RaiseEvent uiMstEmployee_OpenRowHeaderCompleted(Me, New uiMstEmployee_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstcuti_GetcutiNew", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstcuti_GetcutiNew(ByRef dataset As System.Data.DataSet, ByVal year As String, ByVal leave_id As String) As Boolean
            ' year is a String here, while RetrieveRptPegawaiCuti and RetrieveRptPegawaiCutidetil
            ' take year as an Integer, so a caller holding one form must convert before calling
            ' the other; leave_id follows year.
            Dim results() As Object = Me.Invoke("uiMstcuti_GetcutiNew", New Object() {dataset, year, leave_id})
            ' As with the other dataset operations, the caller's reference is replaced by the
            ' DataSet from the reply.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstcuti_GetcutiNewAsync(ByVal dataset As System.Data.DataSet, ByVal year As String, ByVal leave_id As String)
            Me.uiMstcuti_GetcutiNewAsync(dataset, year, leave_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstcuti_GetcutiNewAsync(ByVal dataset As System.Data.DataSet, ByVal year As String, ByVal leave_id As String, ByVal userState As Object)
            If (Me.uiMstcuti_GetcutiNewOperationCompleted Is Nothing) Then
                Me.uiMstcuti_GetcutiNewOperationCompleted = AddressOf Me.OnuiMstcuti_GetcutiNewOperationCompleted
            End If
            ' year travels as a String in the async form too; no conversion happens in the proxy.
            Me.InvokeAsync("uiMstcuti_GetcutiNew", New Object() {dataset, year, leave_id}, Me.uiMstcuti_GetcutiNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstcuti_GetcutiNewOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstcuti_GetcutiNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the DataSet only through the results array, since the async
                ' overloads cannot update the caller's variable.
                RaiseEvent uiMstcuti_GetcutiNewCompleted(Me, New uiMstcuti_GetcutiNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstcuti_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstcuti_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal cuti_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Shares its exact signature with uiMstcutiGenerate_OpenRowHeader; only the name
            ' string, and with it the SOAP action and request element, decides which server
            ' operation runs.
            Dim results() As Object = Me.Invoke("uiMstcuti_OpenRowHeader", New Object() {dataset, cuti_id, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstcuti_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal cuti_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstcuti_OpenRowHeaderAsync(dataset, cuti_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstcuti_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal cuti_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstcuti_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstcuti_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstcuti_OpenRowHeaderOperationCompleted
            End If
            ' The name string here must stay identical to the synchronous function's name, since
            ' InvokeAsync reads that function's attribute to build the request.
            Me.InvokeAsync("uiMstcuti_OpenRowHeader", New Object() {dataset, cuti_id, username, usernameweb, user_password}, Me.uiMstcuti_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstcuti_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstcuti_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler is private and reached only through the cached delegate; nothing
                ' else in the class calls it.
                RaiseEvent uiMstcuti_OpenRowHeaderCompleted(Me, New uiMstcuti_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstcutiGenerate_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstcutiGenerate_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal cuti_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' A call meant for uiMstcuti_OpenRowHeader made through this function would compile
            ' and go out unchanged, because the two argument lists match one for one.
            Dim results() As Object = Me.Invoke("uiMstcutiGenerate_OpenRowHeader", New Object() {dataset, cuti_id, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstcutiGenerate_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal cuti_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstcutiGenerate_OpenRowHeaderAsync(dataset, cuti_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstcutiGenerate_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal cuti_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstcutiGenerate_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstcutiGenerate_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstcutiGenerate_OpenRowHeaderOperationCompleted
            End If
            ' The array layout is the same as for uiMstcuti_OpenRowHeaderAsync, but the completion
            ' comes back through this operation's own delegate and event.
            Me.InvokeAsync("uiMstcutiGenerate_OpenRowHeader", New Object() {dataset, cuti_id, username, usernameweb, user_password}, Me.uiMstcutiGenerate_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstcutiGenerate_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstcutiGenerate_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors of this operation surface only in
                ' uiMstcutiGenerate_OpenRowHeaderCompleted; nothing is thrown to the code that
                ' started the async call.
                RaiseEvent uiMstcutiGenerate_OpenRowHeaderCompleted(Me, New uiMstcutiGenerate_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstleave_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstleave_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal leave_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' leave_id is the record key and comes before the three user values, the same layout
            ' as the other OpenRowHeader operations.
            Dim results() As Object = Me.Invoke("uiMstleave_OpenRowHeader", New Object() {dataset, leave_id, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstleave_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal leave_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstleave_OpenRowHeaderAsync(dataset, leave_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstleave_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal leave_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstleave_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstleave_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstleave_OpenRowHeaderOperationCompleted
            End If
            ' Calls started here do not block; the caller must subscribe to
            ' uiMstleave_OpenRowHeaderCompleted before starting them to see the reply.
            Me.InvokeAsync("uiMstleave_OpenRowHeader", New Object() {dataset, leave_id, username, usernameweb, user_password}, Me.uiMstleave_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstleave_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstleave_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstleave_OpenRowHeaderCompleted(Me, New uiMstleave_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstleave_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstleave_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal leave_id As String) As Boolean
            ' Only the dataset and leave_id are sent; the request carries no channel_id or user
            ' values.
            Dim results() As Object = Me.Invoke("uiMstleave_OpenRowDetil", New Object() {dataset, leave_id})
            ' results(1) holds the DataSet from the reply, which becomes the caller's dataset.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstleave_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal leave_id As String)
            Me.uiMstleave_OpenRowDetilAsync(dataset, leave_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstleave_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal leave_id As String, ByVal userState As Object)
            If (Me.uiMstleave_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstleave_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstleave_OpenRowDetilOperationCompleted
            End If
            ' Two values plus the completion delegate and userState; the ByVal dataset is
            ' serialized into the request and not updated.
            Me.InvokeAsync("uiMstleave_OpenRowDetil", New Object() {dataset, leave_id}, Me.uiMstleave_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstleave_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstleave_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstleave_OpenRowDetilCompleted(Me, New uiMstleave_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Getyear", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Getyear(ByVal tahun As String) As Boolean
            ' With no ByRef parameters the reply holds only results(0); tahun is sent as a String,
            ' and the Boolean is the whole outcome, with no DataSet exchanged.
            Dim results() As Object = Me.Invoke("Getyear", New Object() {tahun})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetyearAsync(ByVal tahun As String)
            ' Forwards tahun with a Nothing userState, so this call can run beside others but
            ' cannot be cancelled individually.
            Me.GetyearAsync(tahun, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetyearAsync(ByVal tahun As String, ByVal userState As Object)
            If (Me.GetyearOperationCompleted Is Nothing) Then
                Me.GetyearOperationCompleted = AddressOf Me.OnGetyearOperationCompleted
            End If
            ' The single-element array still has to follow the parameter order, which matters once
            ' more parameters are added.
            Me.InvokeAsync("Getyear", New Object() {tahun}, Me.GetyearOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetyearOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetyearCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' For this operation the results array seen by subscribers holds just the Boolean.
                RaiseEvent GetyearCompleted(Me, New GetyearCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Getleaveexpired", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Getleaveexpired(ByVal tahun As String, ByVal id As String) As Boolean
            ' tahun then id, both Strings, so their order is kept only by this array; the reply
            ' carries only the Boolean.
            Dim results() As Object = Me.Invoke("Getleaveexpired", New Object() {tahun, id})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetleaveexpiredAsync(ByVal tahun As String, ByVal id As String)
            Me.GetleaveexpiredAsync(tahun, id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetleaveexpiredAsync(ByVal tahun As String, ByVal id As String, ByVal userState As Object)
            If (Me.GetleaveexpiredOperationCompleted Is Nothing) Then
                Me.GetleaveexpiredOperationCompleted = AddressOf Me.OnGetleaveexpiredOperationCompleted
            End If
            ' Same order as the blocking call, tahun first and id second.
            Me.InvokeAsync("Getleaveexpired", New Object() {tahun, id}, Me.GetleaveexpiredOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetleaveexpiredOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetleaveexpiredCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Because the event carries only a Boolean, subscribers get no detail beyond
                ' success or failure unless Error is set.
                RaiseEvent GetleaveexpiredCompleted(Me, New GetleaveexpiredCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Getcuti", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Getcuti(ByVal tahun As String, ByVal division_id As String) As Boolean
            ' tahun then division_id, both Strings; as with Getyear and Getleaveexpired, nothing
            ' but the Boolean comes back.
            Dim results() As Object = Me.Invoke("Getcuti", New Object() {tahun, division_id})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetcutiAsync(ByVal tahun As String, ByVal division_id As String)
            Me.GetcutiAsync(tahun, division_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetcutiAsync(ByVal tahun As String, ByVal division_id As String, ByVal userState As Object)
            If (Me.GetcutiOperationCompleted Is Nothing) Then
                Me.GetcutiOperationCompleted = AddressOf Me.OnGetcutiOperationCompleted
            End If
            ' The base class keeps the call pending until the reply arrives or CancelAsync is
            ' called with this userState.
            Me.InvokeAsync("Getcuti", New Object() {tahun, division_id}, Me.GetcutiOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetcutiOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetcutiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is True when CancelAsync stopped this call, and then the results
                ' should not be read.
                RaiseEvent GetcutiCompleted(Me, New GetcutiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstemployeeleave_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstemployeeleave_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Sends Employee_id followed by the three user values; the reply's DataSet replaces
            ' the caller's reference.
            Dim results() As Object = Me.Invoke("uiMstemployeeleave_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstemployeeleave_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstemployeeleave_OpenRowHeaderAsync(dataset, Employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstemployeeleave_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstemployeeleave_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstemployeeleave_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstemployeeleave_OpenRowHeaderOperationCompleted
            End If
            ' Async form of the same request; the DataSet arrives in the event's results at index
            ' 1.
            Me.InvokeAsync("uiMstemployeeleave_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password}, Me.uiMstemployeeleave_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstemployeeleave_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstemployeeleave_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised once per completed call, whether it succeeded, failed or was cancelled.
                RaiseEvent uiMstemployeeleave_OpenRowHeaderCompleted(Me, New uiMstemployeeleave_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnleave_OpenRowapproval", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnleave_OpenRowapproval(ByRef dataset As System.Data.DataSet, ByVal channel_id As String, ByVal employee_leaveid As String) As Boolean
            ' channel_id then employee_leaveid, the same order as uiTrnLeavedetail_OpenRowdetail;
            ' no user values are sent.
            Dim results() As Object = Me.Invoke("uiTrnleave_OpenRowapproval", New Object() {dataset, channel_id, employee_leaveid})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnleave_OpenRowapprovalAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal employee_leaveid As String)
            Me.uiTrnleave_OpenRowapprovalAsync(dataset, channel_id, employee_leaveid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnleave_OpenRowapprovalAsync(ByVal dataset As System.Data.DataSet, ByVal channel_id As String, ByVal employee_leaveid As String, ByVal userState As Object)
            If (Me.uiTrnleave_OpenRowapprovalOperationCompleted Is Nothing) Then
                Me.uiTrnleave_OpenRowapprovalOperationCompleted = AddressOf Me.OnuiTrnleave_OpenRowapprovalOperationCompleted
            End If
            ' Arguments match the blocking call; the caller's dataset object is sent but never
            ' modified by the proxy.
            Me.InvokeAsync("uiTrnleave_OpenRowapproval", New Object() {dataset, channel_id, employee_leaveid}, Me.uiTrnleave_OpenRowapprovalOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnleave_OpenRowapprovalOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnleave_OpenRowapprovalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion for this operation never reaches the handlers of the other uiTrnleave
                ' operations, since each has its own delegate field and event.
                RaiseEvent uiTrnleave_OpenRowapprovalCompleted(Me, New uiTrnleave_OpenRowapprovalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployee_Save(ByRef objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String) As Boolean
            ' objdst is serialized into the request with its tables and rows, then replaced by the
            ' DataSet at index 1 of the reply, so any values the server fills in must be read from
            ' the returned object, not from the one passed in.
            Dim results() As Object = Me.Invoke("uiMstEmployee_Save", New Object() {objdst, Employee_id, username})
            objdst = CType(results(1),System.Data.DataSet)
            ' The Boolean is read after objdst has been replaced, so a False reply still leaves
            ' the caller holding the server's DataSet.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String)
            Me.uiMstEmployee_SaveAsync(objdst, Employee_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstEmployee_SaveOperationCompleted Is Nothing) Then
                Me.uiMstEmployee_SaveOperationCompleted = AddressOf Me.OnuiMstEmployee_SaveOperationCompleted
            End If
            ' In the async form the DataSet passed here is only sent; the saved result comes back
            ' in the completion event.
            Me.InvokeAsync("uiMstEmployee_Save", New Object() {objdst, Employee_id, username}, Me.uiMstEmployee_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployee_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployee_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers that need the server's version of the saved data must take it from
                ' the results array.
                RaiseEvent uiMstEmployee_SaveCompleted(Me, New uiMstEmployee_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstcuti_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstcuti_Save(ByRef objdst As System.Data.DataSet, ByVal cuti_id As String, ByVal username As String) As Boolean
            ' cuti_id and username follow objdst, and the returned DataSet replaces the caller's
            ' object just as in uiMstEmployee_Save.
            Dim results() As Object = Me.Invoke("uiMstcuti_Save", New Object() {objdst, cuti_id, username})
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstcuti_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal cuti_id As String, ByVal username As String)
            Me.uiMstcuti_SaveAsync(objdst, cuti_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstcuti_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal cuti_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstcuti_SaveOperationCompleted Is Nothing) Then
                Me.uiMstcuti_SaveOperationCompleted = AddressOf Me.OnuiMstcuti_SaveOperationCompleted
            End If
            ' The caller's objdst stays as it was; the server's copy is at index 1 of the event's
            ' results.
            Me.InvokeAsync("uiMstcuti_Save", New Object() {objdst, cuti_id, username}, Me.uiMstcuti_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstcuti_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstcuti_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' One handler serves every pending save of this kind; userState tells the replies
                ' apart.
                RaiseEvent uiMstcuti_SaveCompleted(Me, New uiMstcuti_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstleave_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstleave_Save(ByRef objdst As System.Data.DataSet, ByVal leave_id As String, ByVal username As String) As Boolean
            ' leave_id and username follow objdst; the caller's reference is swapped for the
            ' DataSet from the reply.
            Dim results() As Object = Me.Invoke("uiMstleave_Save", New Object() {objdst, leave_id, username})
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstleave_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal leave_id As String, ByVal username As String)
            Me.uiMstleave_SaveAsync(objdst, leave_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstleave_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal leave_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstleave_SaveOperationCompleted Is Nothing) Then
                Me.uiMstleave_SaveOperationCompleted = AddressOf Me.OnuiMstleave_SaveOperationCompleted
            End If
            ' Same three values as the blocking save, in the same order.
            Me.InvokeAsync("uiMstleave_Save", New Object() {objdst, leave_id, username}, Me.uiMstleave_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstleave_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstleave_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Failures of the save arrive as Error on the event instead of an exception.
                RaiseEvent uiMstleave_SaveCompleted(Me, New uiMstleave_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstcuti_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstcuti_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal division_id As String, ByVal cuti_year As String, ByVal cuti_id As String) As Boolean
            ' Three String keys follow the dataset in the order division_id, cuti_year, cuti_id;
            ' since all are Strings, only this array keeps them in place, and a misordered call
            ' still compiles.
            Dim results() As Object = Me.Invoke("uiMstcuti_OpenRowDetil", New Object() {dataset, division_id, cuti_year, cuti_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstcuti_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal division_id As String, ByVal cuti_year As String, ByVal cuti_id As String)
            Me.uiMstcuti_OpenRowDetilAsync(dataset, division_id, cuti_year, cuti_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstcuti_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal division_id As String, ByVal cuti_year As String, ByVal cuti_id As String, ByVal userState As Object)
            If (Me.uiMstcuti_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstcuti_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstcuti_OpenRowDetilOperationCompleted
            End If
            ' The three keys keep the synchronous order; rearranging them here without changing
            ' the function above would send them under the wrong positions.
            Me.InvokeAsync("uiMstcuti_OpenRowDetil", New Object() {dataset, division_id, cuti_year, cuti_id}, Me.uiMstcuti_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstcuti_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstcuti_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet for the detail rows is at index 1 of the results passed on.
                RaiseEvent uiMstcuti_OpenRowDetilCompleted(Me, New uiMstcuti_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstleave_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstleave_DeleteRow(ByVal leave_id As String) As Boolean
            ' Sends only leave_id, with no dataset and no username; the Boolean at index 0 is the
            ' only report of the outcome.
            Dim results() As Object = Me.Invoke("uiMstleave_DeleteRow", New Object() {leave_id})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstleave_DeleteRowAsync(ByVal leave_id As String)
            Me.uiMstleave_DeleteRowAsync(leave_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstleave_DeleteRowAsync(ByVal leave_id As String, ByVal userState As Object)
            If (Me.uiMstleave_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstleave_DeleteRowOperationCompleted = AddressOf Me.OnuiMstleave_DeleteRowOperationCompleted
            End If
            ' Nothing is returned to the caller here; the outcome arrives through
            ' uiMstleave_DeleteRowCompleted.
            Me.InvokeAsync("uiMstleave_DeleteRow", New Object() {leave_id}, Me.uiMstleave_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstleave_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstleave_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' For delete operations the results array holds just the Boolean.
                RaiseEvent uiMstleave_DeleteRowCompleted(Me, New uiMstleave_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstemployeeleave_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstemployeeleave_Save(ByRef objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String) As Boolean
            ' Employee_id and username follow objdst; after the call the caller holds the DataSet
            ' built from the reply.
            Dim results() As Object = Me.Invoke("uiMstemployeeleave_Save", New Object() {objdst, Employee_id, username})
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstemployeeleave_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String)
            Me.uiMstemployeeleave_SaveAsync(objdst, Employee_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstemployeeleave_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstemployeeleave_SaveOperationCompleted Is Nothing) Then
                Me.uiMstemployeeleave_SaveOperationCompleted = AddressOf Me.OnuiMstemployeeleave_SaveOperationCompleted
            End If
            ' The DataSet is sent as it stands when this line runs; later changes by the caller
            ' are not included in the request.
            Me.InvokeAsync("uiMstemployeeleave_Save", New Object() {objdst, Employee_id, username}, Me.uiMstemployeeleave_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstemployeeleave_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstemployeeleave_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers see the saved DataSet at index 1 and the status at index 0.
                RaiseEvent uiMstemployeeleave_SaveCompleted(Me, New uiMstemployeeleave_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnleave_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnleave_Save(ByRef objdst As System.Data.DataSet, ByVal employee_leaveid As String, ByVal username As String) As Boolean
            ' employee_leaveid and username follow objdst; the reply's DataSet replaces the
            ' caller's object before the Boolean is returned.
            Dim results() As Object = Me.Invoke("uiTrnleave_Save", New Object() {objdst, employee_leaveid, username})
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnleave_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal employee_leaveid As String, ByVal username As String)
            Me.uiTrnleave_SaveAsync(objdst, employee_leaveid, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnleave_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal employee_leaveid As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiTrnleave_SaveOperationCompleted Is Nothing) Then
                Me.uiTrnleave_SaveOperationCompleted = AddressOf Me.OnuiTrnleave_SaveOperationCompleted
            End If
            ' Same layout as the blocking save; the returned DataSet is delivered only through the
            ' completion event.
            Me.InvokeAsync("uiTrnleave_Save", New Object() {objdst, employee_leaveid, username}, Me.uiTrnleave_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnleave_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnleave_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised even when nobody checks Error, so a subscriber that ignores it may treat
                ' a failed save as done.
                RaiseEvent uiTrnleave_SaveCompleted(Me, New uiTrnleave_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstcuti_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstcuti_DeleteRow(ByVal cuti_id As String) As Boolean
            ' Sends only cuti_id; the Boolean is the sole result.
            Dim results() As Object = Me.Invoke("uiMstcuti_DeleteRow", New Object() {cuti_id})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstcuti_DeleteRowAsync(ByVal cuti_id As String)
            Me.uiMstcuti_DeleteRowAsync(cuti_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstcuti_DeleteRowAsync(ByVal cuti_id As String, ByVal userState As Object)
            If (Me.uiMstcuti_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstcuti_DeleteRowOperationCompleted = AddressOf Me.OnuiMstcuti_DeleteRowOperationCompleted
            End If
            ' The key is boxed into a one-element array in the same way as the blocking call.
            Me.InvokeAsync("uiMstcuti_DeleteRow", New Object() {cuti_id}, Me.uiMstcuti_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstcuti_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstcuti_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results here hold only the Boolean at index 0.
                RaiseEvent uiMstcuti_DeleteRowCompleted(Me, New uiMstcuti_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnleave_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnleave_DeleteRow(ByVal employee_leaveid As String) As Boolean
            ' Sends only employee_leaveid; no username goes with the request.
            Dim results() As Object = Me.Invoke("uiTrnleave_DeleteRow", New Object() {employee_leaveid})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnleave_DeleteRowAsync(ByVal employee_leaveid As String)
            Me.uiTrnleave_DeleteRowAsync(employee_leaveid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnleave_DeleteRowAsync(ByVal employee_leaveid As String, ByVal userState As Object)
            If (Me.uiTrnleave_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiTrnleave_DeleteRowOperationCompleted = AddressOf Me.OnuiTrnleave_DeleteRowOperationCompleted
            End If
            ' Several deletes may be pending at once; give each a distinct userState to cancel or
            ' match them.
            Me.InvokeAsync("uiTrnleave_DeleteRow", New Object() {employee_leaveid}, Me.uiTrnleave_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnleave_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnleave_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Sender and userState let the subscriber tie the reply back to the deleted key.
                RaiseEvent uiTrnleave_DeleteRowCompleted(Me, New uiTrnleave_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstemployeeleave_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstemployeeleave_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String) As Boolean
            ' Sends the dataset and Employee_id only; the reply's DataSet replaces the caller's
            ' reference.
            Dim results() As Object = Me.Invoke("uiMstemployeeleave_OpenRowDetil", New Object() {dataset, Employee_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstemployeeleave_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String)
            Me.uiMstemployeeleave_OpenRowDetilAsync(dataset, Employee_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstemployeeleave_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal userState As Object)
            If (Me.uiMstemployeeleave_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstemployeeleave_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstemployeeleave_OpenRowDetilOperationCompleted
            End If
            ' Async form of the same two-value request.
            Me.InvokeAsync("uiMstemployeeleave_OpenRowDetil", New Object() {dataset, Employee_id}, Me.uiMstemployeeleave_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstemployeeleave_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstemployeeleave_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet for this employee is at index 1 of the results handed on.
                RaiseEvent uiMstemployeeleave_OpenRowDetilCompleted(Me, New uiMstemployeeleave_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnleave_Approval", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnleave_Approval(ByVal employee_leaveid As String, ByVal username As String, ByVal isposted As Boolean) As Boolean
            ' isposted is a Boolean boxed into the third position. uiTrnleave_unApproval takes the
            ' same three values, and the proxy itself does not relate isposted to which of the two
            ' operations is called, so choosing that pairing is left to the caller.
            Dim results() As Object = Me.Invoke("uiTrnleave_Approval", New Object() {employee_leaveid, username, isposted})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnleave_ApprovalAsync(ByVal employee_leaveid As String, ByVal username As String, ByVal isposted As Boolean)
            Me.uiTrnleave_ApprovalAsync(employee_leaveid, username, isposted, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnleave_ApprovalAsync(ByVal employee_leaveid As String, ByVal username As String, ByVal isposted As Boolean, ByVal userState As Object)
            If (Me.uiTrnleave_ApprovalOperationCompleted Is Nothing) Then
                Me.uiTrnleave_ApprovalOperationCompleted = AddressOf Me.OnuiTrnleave_ApprovalOperationCompleted
            End If
            ' employee_leaveid, username and isposted keep the synchronous order.
            Me.InvokeAsync("uiTrnleave_Approval", New Object() {employee_leaveid, username, isposted}, Me.uiTrnleave_ApprovalOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnleave_ApprovalOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnleave_ApprovalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only the Boolean status comes back, at index 0.
                RaiseEvent uiTrnleave_ApprovalCompleted(Me, New uiTrnleave_ApprovalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnleave_unApproval", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnleave_unApproval(ByVal employee_leaveid As String, ByVal username As String, ByVal isposted As Boolean) As Boolean
            ' Same argument list as uiTrnleave_Approval; the operation name alone selects the
            ' server action.
            Dim results() As Object = Me.Invoke("uiTrnleave_unApproval", New Object() {employee_leaveid, username, isposted})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnleave_unApprovalAsync(ByVal employee_leaveid As String, ByVal username As String, ByVal isposted As Boolean)
            Me.uiTrnleave_unApprovalAsync(employee_leaveid, username, isposted, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnleave_unApprovalAsync(ByVal employee_leaveid As String, ByVal username As String, ByVal isposted As Boolean, ByVal userState As Object)
            If (Me.uiTrnleave_unApprovalOperationCompleted Is Nothing) Then
                Me.uiTrnleave_unApprovalOperationCompleted = AddressOf Me.OnuiTrnleave_unApprovalOperationCompleted
            End If
            ' The three values go out in the same order as the blocking call.
            Me.InvokeAsync("uiTrnleave_unApproval", New Object() {employee_leaveid, username, isposted}, Me.uiTrnleave_unApprovalOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnleave_unApprovalOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnleave_unApprovalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Failure or cancellation reaches subscribers only through Error and Cancelled on
                ' these arguments.
                RaiseEvent uiTrnleave_unApprovalCompleted(Me, New uiTrnleave_unApprovalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveRptPegawaiCuti", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveRptPegawaiCuti(ByRef dataset As System.Data.DataSet, ByVal year As Integer, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' year is an Integer here and is boxed as such, unlike the String year of
            ' uiMstcuti_GetcutiNew; criteria and the three user values follow it.
            Dim results() As Object = Me.Invoke("RetrieveRptPegawaiCuti", New Object() {dataset, year, criteria, username, usernameweb, user_password})
            ' The report DataSet from the reply replaces the caller's reference.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RetrieveRptPegawaiCutiAsync(ByVal dataset As System.Data.DataSet, ByVal year As Integer, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.RetrieveRptPegawaiCutiAsync(dataset, year, criteria, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RetrieveRptPegawaiCutiAsync(ByVal dataset As System.Data.DataSet, ByVal year As Integer, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.RetrieveRptPegawaiCutiOperationCompleted Is Nothing) Then
                Me.RetrieveRptPegawaiCutiOperationCompleted = AddressOf Me.OnRetrieveRptPegawaiCutiOperationCompleted
            End If
            ' The Integer year is boxed in the same position as in the blocking call.
            Me.InvokeAsync("RetrieveRptPegawaiCuti", New Object() {dataset, year, criteria, username, usernameweb, user_password}, Me.RetrieveRptPegawaiCutiOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveRptPegawaiCutiOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveRptPegawaiCutiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers read the report DataSet at index 1 of the results.
                RaiseEvent RetrieveRptPegawaiCutiCompleted(Me, New RetrieveRptPegawaiCutiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveRptPegawaiCutidetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveRptPegawaiCutidetil(ByRef dataset As System.Data.DataSet, ByVal year As Integer, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Same argument list as RetrieveRptPegawaiCuti; only the operation name differs, so
            ' both can be fed the same values.
            Dim results() As Object = Me.Invoke("RetrieveRptPegawaiCutidetil", New Object() {dataset, year, criteria, username, usernameweb, user_password})
            ' As with the other report call, the caller's dataset is replaced by the one from the
            ' reply.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RetrieveRptPegawaiCutidetilAsync(ByVal dataset As System.Data.DataSet, ByVal year As Integer, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.RetrieveRptPegawaiCutidetilAsync(dataset, year, criteria, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RetrieveRptPegawaiCutidetilAsync(ByVal dataset As System.Data.DataSet, ByVal year As Integer, ByVal criteria As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.RetrieveRptPegawaiCutidetilOperationCompleted Is Nothing) Then
                Me.RetrieveRptPegawaiCutidetilOperationCompleted = AddressOf Me.OnRetrieveRptPegawaiCutidetilOperationCompleted
            End If
            ' Shares the argument layout of RetrieveRptPegawaiCutiAsync but completes through its
            ' own delegate and event.
            Me.InvokeAsync("RetrieveRptPegawaiCutidetil", New Object() {dataset, year, criteria, username, usernameweb, user_password}, Me.RetrieveRptPegawaiCutidetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveRptPegawaiCutidetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveRptPegawaiCutidetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with the raw results, so the DataSet sits at index 1 and the status at
                ' index 0.
                RaiseEvent RetrieveRptPegawaiCutidetilCompleted(Me, New RetrieveRptPegawaiCutidetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards to the base class, which stops the pending call registered under userState;
            ' that call's handler still runs and raises its event with Cancelled set. Calls
            ' started with a Nothing userState have no key and cannot be picked out this way.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for an absolute URL whose host is literally localhost and whose port
        ''' is 1024 or higher; nothing is read from the file system.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing, or the String.Empty instance itself, returns False before any parsing is
            ' tried.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed string, and that
            ' exception escapes to the caller, which includes the constructor and the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port is the explicit port, or the scheme default when none is given. Examples:
            ' localhost with port 8080 gives True; localhost with no port over http uses 80 and
            ' gives False; a numeric loopback host on 8080 gives False, because only the host name
            ' is compared, ignoring case, so LOCALHOST also matches.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Any other host, or a port below 1024, ends here.
            Return false
        End Function
    End Class
    
End Namespace
