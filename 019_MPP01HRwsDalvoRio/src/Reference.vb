' Calls a remote SOAP web service over HTTP. Each service operation appears as a blocking
' function, two asynchronous starter overloads, and a private completion handler that turns the
' base class callback into a typed public event. Every blocking function packs its arguments into
' an object array in parameter order and passes it, with the operation name, to the inherited
' Invoke. It then reads the return value from slot 0 and any ByRef values from slot 1 upward. The
' asynchronous path goes through InvokeAsync with one lazily created SendOrPostCallback field per
' operation. The shadowed Url and UseDefaultCredentials properties share one private flag, so
' default credentials switched on for a localhost endpoint are dropped when the client is pointed
' elsewhere, unless the caller set them on purpose.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' The binding attribute names the SOAP binding this class talks to and its XML namespace, which
''' must match the namespace the service declares or the wrapped request elements will not line up
''' with its operations. DebuggerStepThrough makes the debugger step over these members rather than
''' into them. The designer category keeps the IDE from opening the class in a component designer.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8825"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="wsDalvoRioSoap", [Namespace]:="http://tempuri.org/"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class wsDalvoRio
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Holds the callback that InvokeAsync runs when an asynchronous HelloWorld call finishes. It
    ''' stays Nothing until the first HelloWorldAsync call creates it, and that one delegate is
    ''' reused for every later call. Each operation below owns a field of exactly this shape.
    ''' </summary>
    Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Created by the second DataFillAsync overload on first use and handed to InvokeAsync, which
    ''' calls it back when the DataFill response or error arrives.
    ''' </summary>
    Private DataFillOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DataFillPageOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DataFillLimitOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DataFillUserParamOperationCompleted As System.Threading.SendOrPostCallback
    
    Private uiMstUpload_SaveAbsenOperationCompleted As System.Threading.SendOrPostCallback
    
    Private uiMstAbsen_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
    
    Private uiMstinsentif_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
    
    Private uiMstPremi_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Shared by every uiMstlembur_SaveAsync call on this instance; the userState passed to
    ''' InvokeAsync, not this delegate, tells overlapping calls apart.
    ''' </summary>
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
    
    ''' <summary>
    ''' The five Get operations at the end of the class each keep their own callback field, so their
    ''' completions can never be routed to the wrong event.
    ''' </summary>
    Private GetpayrollOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetblthOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetlemburOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetmppOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetGajidtlOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Records whether UseDefaultCredentials was chosen by the caller (True) or switched on
    ''' automatically for a localhost endpoint (False). The Url setter reads it to decide whether it
    ''' may turn default credentials back off when the endpoint moves away from localhost.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    ''' <summary>
    ''' Builds a client aimed at the endpoint stored in application settings and chooses the
    ''' starting credential mode from where that endpoint lives.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' Goes through the shadowed Url setter below. At this point the base URL is still unset,
        ' so IsLocalFileSystemWebService returns False on the old value and the setter only stores
        ' the new address.
        Me.Url = My.MySettings.Default.MPP01HR_wsDalvoRio_wsDalvoRio
        ' A settings URL such as a localhost address on port 8080 counts as local, so the client
        ' authenticates with the process's default credentials without being asked.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            ' Must come after the assignment above, because the shadowed UseDefaultCredentials
            ' setter has just set the flag to True. Resetting it marks the choice as automatic, so
            ' a later Url change to a non-local host can undo it.
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' A non-local endpoint leaves UseDefaultCredentials at the base class default. The
            ' flag is marked explicit so the Url setter never touches credentials for this
            ' instance.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Hides the base Url so that changing the endpoint can also undo default credentials that were
    ''' only switched on because the old endpoint was local.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' All three conditions must hold: the current address is local, credentials were set
            ' automatically, and the new address is not local. For example, moving from a
            ' localhost address on port 8080 to an address on another host turns default
            ' credentials off. Moving between two localhost ports, or moving after the caller set
            ' UseDefaultCredentials themselves, leaves them as they are.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writes the base property directly, not the shadowed one, so the flag stays False
                ' and the choice still counts as automatic.
                MyBase.UseDefaultCredentials = false
            End If
            ' The new address is stored only after the check, because the check must read the old
            ' address through MyBase.Url.
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Hides the base property so that any assignment, including the one in the constructor, is
    ''' remembered as an explicit choice.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            ' The value goes to the base class first. The flag then stops the Url setter from
            ' overriding this decision on later endpoint changes.
            MyBase.UseDefaultCredentials = value
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    ''' <summary>
    ''' Raised by OnHelloWorldOperationCompleted once an asynchronous HelloWorld call ends, whether
    ''' it succeeded, failed or was cancelled. Each of the following events pairs with one Async
    ''' method in the same way.
    ''' </summary>
    Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
    
    Public Event DataFillCompleted As DataFillCompletedEventHandler
    
    Public Event DataFillPageCompleted As DataFillPageCompletedEventHandler
    
    Public Event DataFillLimitCompleted As DataFillLimitCompletedEventHandler
    
    ''' <summary>
    ''' Raised for DataFillUserParamAsync; this is the only asynchronous path that carries back two
    ''' output values, a DataSet and a Double, inside the event's results.
    ''' </summary>
    Public Event DataFillUserParamCompleted As DataFillUserParamCompletedEventHandler
    
    Public Event uiMstUpload_SaveAbsenCompleted As uiMstUpload_SaveAbsenCompletedEventHandler
    
    Public Event uiMstAbsen_OpenRowHeaderCompleted As uiMstAbsen_OpenRowHeaderCompletedEventHandler
    
    Public Event uiMstinsentif_OpenRowHeaderCompleted As uiMstinsentif_OpenRowHeaderCompletedEventHandler
    
    Public Event uiMstPremi_OpenRowHeaderCompleted As uiMstPremi_OpenRowHeaderCompletedEventHandler
    
    Public Event uiMstlembur_SaveCompleted As uiMstlembur_SaveCompletedEventHandler
    
    Public Event uiMstAbsen_SaveCompleted As uiMstAbsen_SaveCompletedEventHandler
    
    Public Event uiMstinsentif_SaveCompleted As uiMstinsentif_SaveCompletedEventHandler
    
    Public Event uiMstPremi_SaveCompleted As uiMstPremi_SaveCompletedEventHandler
    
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
    
    ''' <summary>
    ''' The uiInputabsen and uiInputAbsen events differ in letter case only in their names; each is
    ''' bound to its own handler, so subscribers must pick the exact event for the call they
    ''' started.
    ''' </summary>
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
    
    Public Event GetpayrollCompleted As GetpayrollCompletedEventHandler
    
    Public Event GetblthCompleted As GetblthCompletedEventHandler
    
    Public Event GetlemburCompleted As GetlemburCompletedEventHandler
    
    Public Event GetmppCompleted As GetmppCompletedEventHandler
    
    Public Event GetGajidtlCompleted As GetGajidtlCompletedEventHandler
    
    ''' <summary>
    ''' Maps the function to a document/literal SOAP call with wrapped parameters: the arguments
    ''' become child elements of one request element named after the operation, and the first
    ''' attribute argument is sent as the SOAPAction header. The string given to Invoke and
    ''' InvokeAsync must equal this function's name, because the base class finds the call's
    ''' metadata by that name.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HelloWorld", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function HelloWorld() As String
        ' New Object(-1) {} is a zero-length array, since the operation takes no arguments. Invoke
        ' blocks until the response arrives, throws on a SOAP fault or transport failure, and
        ' returns the response values with the return value at index 0.
        Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
        ' The single response value is converted to String; with Option Strict Off the conversion
        ' happens at run time.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Convenience overload that passes Nothing as the user state, so the caller cannot later
    ''' single out this particular call for CancelAsync.
    ''' </summary>
    Public Overloads Sub HelloWorldAsync()
        Me.HelloWorldAsync(Nothing)
    End Sub
    
    Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
        ' The delegate is created on the first asynchronous call only, so repeated calls do not
        ' allocate a new callback each time.
        If (Me.HelloWorldOperationCompleted Is Nothing) Then
            Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
        End If
        ' Returns at once. The base class sends the request in the background and, when it
        ' finishes, calls the stored callback with an InvokeCompletedEventArgs holding results,
        ' error, cancel state and this userState.
        Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Runs when the background call completes. The base class posts it through the synchronization
    ''' context that was current when HelloWorldAsync was called, so a UI thread caller receives the
    ''' event on that thread.
    ''' </summary>
    Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
        ' HelloWorldCompletedEvent is the hidden delegate field behind the event. When no handler
        ' is attached, the result is dropped without building any event arguments.
        If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
            ' The base class always supplies InvokeCompletedEventArgs here. Its Results array has
            ' the same layout as the synchronous Invoke result, with the return value at index 0.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Copies all four parts, including Error, into the typed arguments. A failed call
            ' therefore still raises the event, with the exception inside it rather than thrown.
            RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The DataSet is declared ByRef, so the service both receives it in the request and sends one
    ''' back. The DataSet, procedure and criteria are passed along with three user values on every
    ''' call.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DataFill(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' The array order must follow the parameter list exactly, because the base class
        ' serializes slot n as the method's nth parameter. Swapping two String slots here would
        ' still compile but send wrong values.
        Dim results() As Object = Me.Invoke("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password})
        ' ByRef outputs follow the return value in the response, so slot 1 is the DataSet and
        ' replaces the caller's variable. For a response holding {True, ds}, the caller gets ds
        ' back in its own variable and True as the result.
        dataset = CType(results(1),System.Data.DataSet)
        ' The Boolean return comes last in code but sits first in the response array.
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Unlike the synchronous form, dataset is ByVal here. The caller's variable is never
    ''' reassigned; the returned DataSet only shows up in the completed event's results.
    ''' </summary>
    Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.DataFillAsync(dataset, procedure, criteria, channel_id, username, usernameweb, user_password, Nothing)
    End Sub
    
    ''' <summary>
    ''' Same argument order as the synchronous call, plus userState. That object is handed back
    ''' unchanged in DataFillCompleted and is what CancelAsync matches against.
    ''' </summary>
    Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.DataFillOperationCompleted Is Nothing) Then
            Me.DataFillOperationCompleted = AddressOf Me.OnDataFillOperationCompleted
        End If
        Me.InvokeAsync("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password}, Me.DataFillOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Turns the base class's untyped completion into DataFillCompleted. It does nothing if no
    ''' handler is attached.
    ''' </summary>
    Private Sub OnDataFillOperationCompleted(ByVal arg As Object)
        If (Not (Me.DataFillCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DataFillCompleted(Me, New DataFillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Adds two Integer arguments, currpage and page, between criteria and channel_id; otherwise it
    ''' mirrors DataFill, including the ByRef DataSet round trip.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillPage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DataFillPage(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' currpage and page are boxed Integers at slots 3 and 4. Their place in the array is fixed
        ' by the parameter list, not by their names.
        Dim results() As Object = Me.Invoke("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password})
        ' Slot 1 is again the only ByRef output. The Integer paging arguments are ByVal and are
        ' not read back.
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.DataFillPageAsync(dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password, Nothing)
    End Sub
    
    ''' <summary>
    ''' The paging integers are copied into the request array when the call starts, so changing the
    ''' caller's variables afterward has no effect on the call in flight.
    ''' </summary>
    Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.DataFillPageOperationCompleted Is Nothing) Then
            Me.DataFillPageOperationCompleted = AddressOf Me.OnDataFillPageOperationCompleted
        End If
        Me.InvokeAsync("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password}, Me.DataFillPageOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Routes the paged fill result to DataFillPageCompleted only when at least one handler is
    ''' attached.
    ''' </summary>
    Private Sub OnDataFillPageOperationCompleted(ByVal arg As Object)
        If (Not (Me.DataFillPageCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DataFillPageCompleted(Me, New DataFillPageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' A reduced variant of DataFill. It sends a limit integer and channel_id and no user name or
    ''' password values, so five request elements in all.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillLimit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DataFillLimit(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String) As Boolean
        ' Five slots in the order dataset, procedure, criteria, limit, channel_id; limit goes over
        ' the wire as an integer element.
        Dim results() As Object = Me.Invoke("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id})
        ' As with the other fills, the response DataSet in slot 1 replaces whatever the caller
        ' passed in.
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String)
        Me.DataFillLimitAsync(dataset, procedure, criteria, limit, channel_id, Nothing)
    End Sub
    
    ''' <summary>
    ''' The asynchronous form keeps the same five arguments and adds userState as the sixth, which
    ''' is not sent to the service.
    ''' </summary>
    Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String, ByVal userState As Object)
        If (Me.DataFillLimitOperationCompleted Is Nothing) Then
            Me.DataFillLimitOperationCompleted = AddressOf Me.OnDataFillLimitOperationCompleted
        End If
        Me.InvokeAsync("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id}, Me.DataFillLimitOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Delivers DataFillLimit completions to DataFillLimitCompleted subscribers.
    ''' </summary>
    Private Sub OnDataFillLimitOperationCompleted(ByVal arg As Object)
        If (Not (Me.DataFillLimitCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DataFillLimitCompleted(Me, New DataFillLimitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Has two ByRef parameters, dataset and slength. The service returns both, and the base class
    ''' places them in response order after the return value.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillUserParam", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DataFillUserParam(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByRef slength As Double) As Boolean
        ' slength is sent with its current value as well as read back, so the caller must
        ' initialise it before calling.
        Dim results() As Object = Me.Invoke("DataFillUserParam", New Object() {dataset, procedure, user, criteria, slength})
        ' Slot 1 holds the DataSet because dataset is the first ByRef parameter in the signature.
        dataset = CType(results(1),System.Data.DataSet)
        ' Slot 2 holds slength, the second ByRef parameter. For a response {True, ds, 42.0}, the
        ' function returns True, dataset becomes ds and slength becomes 42.0.
        slength = CType(results(2),Double)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Takes slength ByVal, so its updated value from the service is reachable only through the
    ''' completed event's results.
    ''' </summary>
    Public Overloads Sub DataFillUserParamAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal slength As Double)
        Me.DataFillUserParamAsync(dataset, procedure, user, criteria, slength, Nothing)
    End Sub
    
    Public Overloads Sub DataFillUserParamAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal slength As Double, ByVal userState As Object)
        If (Me.DataFillUserParamOperationCompleted Is Nothing) Then
            Me.DataFillUserParamOperationCompleted = AddressOf Me.OnDataFillUserParamOperationCompleted
        End If
        Me.InvokeAsync("DataFillUserParam", New Object() {dataset, procedure, user, criteria, slength}, Me.DataFillUserParamOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Passes the full Results array, including the slot for slength, into
    ''' DataFillUserParamCompletedEventArgs.
    ''' </summary>
    Private Sub OnDataFillUserParamOperationCompleted(ByVal arg As Object)
        If (Not (Me.DataFillUserParamCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DataFillUserParamCompleted(Me, New DataFillUserParamCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends nineteen scalar values in one request and gets only a Boolean back. There is no ByRef
    ''' parameter, so no DataSet travels in either direction.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUpload_SaveAbsen", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiMstUpload_SaveAbsen(ByVal nik As String, ByVal tahun As String, ByVal bulan As String, ByVal q As Decimal, ByVal menit As Decimal, ByVal cuti As Decimal, ByVal sakit As Decimal, ByVal izin As Decimal, ByVal tk As Decimal, ByVal hdr As Decimal, ByVal hakcuti As Decimal, ByVal dipakai As Decimal, ByVal sisacuti As Decimal, ByVal shift As Decimal, ByVal uangshift As Decimal, ByVal jmljamlembur As Decimal, ByVal uangmknlembur As Decimal, ByVal salary_id As String, ByVal username As String) As Boolean
        ' The fourteen Decimal values sit between the three leading strings (nik, tahun, bulan)
        ' and the two trailing strings (salary_id, username). Inserting or reordering a parameter
        ' means changing this array and the asynchronous one at the same time.
        Dim results() As Object = Me.Invoke("uiMstUpload_SaveAbsen", New Object() {nik, tahun, bulan, q, menit, cuti, sakit, izin, tk, hdr, hakcuti, dipakai, sisacuti, shift, uangshift, jmljamlembur, uangmknlembur, salary_id, username})
        ' With no ByRef parameters, slot 0 is the only value read from the response.
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Forwards all nineteen values plus Nothing for userState. The overload exists so callers that
    ''' never cancel need not pass a state.
    ''' </summary>
    Public Overloads Sub uiMstUpload_SaveAbsenAsync(ByVal nik As String, ByVal tahun As String, ByVal bulan As String, ByVal q As Decimal, ByVal menit As Decimal, ByVal cuti As Decimal, ByVal sakit As Decimal, ByVal izin As Decimal, ByVal tk As Decimal, ByVal hdr As Decimal, ByVal hakcuti As Decimal, ByVal dipakai As Decimal, ByVal sisacuti As Decimal, ByVal shift As Decimal, ByVal uangshift As Decimal, ByVal jmljamlembur As Decimal, ByVal uangmknlembur As Decimal, ByVal salary_id As String, ByVal username As String)
        Me.uiMstUpload_SaveAbsenAsync(nik, tahun, bulan, q, menit, cuti, sakit, izin, tk, hdr, hakcuti, dipakai, sisacuti, shift, uangshift, jmljamlembur, uangmknlembur, salary_id, username, Nothing)
    End Sub
    
    Public Overloads Sub uiMstUpload_SaveAbsenAsync(ByVal nik As String, ByVal tahun As String, ByVal bulan As String, ByVal q As Decimal, ByVal menit As Decimal, ByVal cuti As Decimal, ByVal sakit As Decimal, ByVal izin As Decimal, ByVal tk As Decimal, ByVal hdr As Decimal, ByVal hakcuti As Decimal, ByVal dipakai As Decimal, ByVal sisacuti As Decimal, ByVal shift As Decimal, ByVal uangshift As Decimal, ByVal jmljamlembur As Decimal, ByVal uangmknlembur As Decimal, ByVal salary_id As String, ByVal username As String, ByVal userState As Object)
        If (Me.uiMstUpload_SaveAbsenOperationCompleted Is Nothing) Then
            Me.uiMstUpload_SaveAbsenOperationCompleted = AddressOf Me.OnuiMstUpload_SaveAbsenOperationCompleted
        End If
        ' This array must stay identical in order to the one in the synchronous function, because
        ' both are matched by the base class against the same parameter list.
        Me.InvokeAsync("uiMstUpload_SaveAbsen", New Object() {nik, tahun, bulan, q, menit, cuti, sakit, izin, tk, hdr, hakcuti, dipakai, sisacuti, shift, uangshift, jmljamlembur, uangmknlembur, salary_id, username}, Me.uiMstUpload_SaveAbsenOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises uiMstUpload_SaveAbsenCompleted with the Boolean result wrapped in the typed
    ''' arguments.
    ''' </summary>
    Private Sub OnuiMstUpload_SaveAbsenOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiMstUpload_SaveAbsenCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiMstUpload_SaveAbsenCompleted(Me, New uiMstUpload_SaveAbsenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Loads one record into the caller's DataSet by Employee_id. The three user values follow the
    ''' id in the same order DataFill uses.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAbsen_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiMstAbsen_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' Employee_id is a String here, while the asuransi, Mpp and salary header loaders further
        ' down take Integer ids.
        Dim results() As Object = Me.Invoke("uiMstAbsen_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password})
        ' The service's DataSet replaces the caller's, so any rows the caller had before the call
        ' are not kept in that variable.
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub uiMstAbsen_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.uiMstAbsen_OpenRowHeaderAsync(dataset, Employee_id, username, usernameweb, user_password, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the same header load without blocking; the loaded DataSet then reaches the caller
    ''' only through uiMstAbsen_OpenRowHeaderCompleted.
    ''' </summary>
    Public Overloads Sub uiMstAbsen_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.uiMstAbsen_OpenRowHeaderOperationCompleted Is Nothing) Then
            Me.uiMstAbsen_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstAbsen_OpenRowHeaderOperationCompleted
        End If
        Me.InvokeAsync("uiMstAbsen_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password}, Me.uiMstAbsen_OpenRowHeaderOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Hands the header load result to uiMstAbsen_OpenRowHeaderCompleted subscribers.
    ''' </summary>
    Private Sub OnuiMstAbsen_OpenRowHeaderOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiMstAbsen_OpenRowHeaderCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiMstAbsen_OpenRowHeaderCompleted(Me, New uiMstAbsen_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same argument shape as uiMstAbsen_OpenRowHeader but addresses the
    ''' uiMstinsentif_OpenRowHeader operation, so the service decides which data comes back.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstinsentif_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiMstinsentif_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' Only the operation name in this string separates this request from the other Employee_id
        ' header loaders; the argument arrays are identical.
        Dim results() As Object = Me.Invoke("uiMstinsentif_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password})
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub uiMstinsentif_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.uiMstinsentif_OpenRowHeaderAsync(dataset, Employee_id, username, usernameweb, user_password, Nothing)
    End Sub
    
    ''' <summary>
    ''' Keeps its own callback field, so its completions never mix with those of the similarly
    ''' shaped header loads.
    ''' </summary>
    Public Overloads Sub uiMstinsentif_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.uiMstinsentif_OpenRowHeaderOperationCompleted Is Nothing) Then
            Me.uiMstinsentif_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstinsentif_OpenRowHeaderOperationCompleted
        End If
        Me.InvokeAsync("uiMstinsentif_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password}, Me.uiMstinsentif_OpenRowHeaderOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Forwards completion of uiMstinsentif_OpenRowHeader to its own event only.
    ''' </summary>
    Private Sub OnuiMstinsentif_OpenRowHeaderOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiMstinsentif_OpenRowHeaderCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiMstinsentif_OpenRowHeaderCompleted(Me, New uiMstinsentif_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Third member of the String-id header family. It returns a Boolean and replaces the caller's
    ''' DataSet from response slot 1.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstPremi_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiMstPremi_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' As with the other header loads, the three user strings are sent on every request.
        Dim results() As Object = Me.Invoke("uiMstPremi_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password})
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub uiMstPremi_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.uiMstPremi_OpenRowHeaderAsync(dataset, Employee_id, username, usernameweb, user_password, Nothing)
    End Sub
    
    ''' <summary>
    ''' The asynchronous form cannot update the caller's DataSet variable because the parameter is
    ''' ByVal; the result must be read from the event arguments.
    ''' </summary>
    Public Overloads Sub uiMstPremi_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.uiMstPremi_OpenRowHeaderOperationCompleted Is Nothing) Then
            Me.uiMstPremi_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstPremi_OpenRowHeaderOperationCompleted
        End If
        Me.InvokeAsync("uiMstPremi_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password}, Me.uiMstPremi_OpenRowHeaderOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises uiMstPremi_OpenRowHeaderCompleted when the background call ends, including when it
    ''' ended with an error.
    ''' </summary>
    Private Sub OnuiMstPremi_OpenRowHeaderOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiMstPremi_OpenRowHeaderCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiMstPremi_OpenRowHeaderCompleted(Me, New uiMstPremi_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends the caller's DataSet, named objdst, with Employee_personalid and a username, and
    ''' receives a DataSet back in the same ByRef parameter. Only one user string is sent, unlike
    ''' the loaders.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstlembur_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiMstlembur_Save(ByRef objdst As System.Data.DataSet, ByVal Employee_personalid As String, ByVal username As String) As Boolean
        ' Three slots in the order objdst, Employee_personalid, username.
        Dim results() As Object = Me.Invoke("uiMstlembur_Save", New Object() {objdst, Employee_personalid, username})
        ' The DataSet returned by the service, not the one sent, ends up in the caller's objdst
        ' variable after the save.
        objdst = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub uiMstlembur_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_personalid As String, ByVal username As String)
        Me.uiMstlembur_SaveAsync(objdst, Employee_personalid, username, Nothing)
    End Sub
    
    ''' <summary>
    ''' The caller's objdst is serialized when the call starts; edits made to it while the call is
    ''' pending are not sent.
    ''' </summary>
    Public Overloads Sub uiMstlembur_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_personalid As String, ByVal username As String, ByVal userState As Object)
        If (Me.uiMstlembur_SaveOperationCompleted Is Nothing) Then
            Me.uiMstlembur_SaveOperationCompleted = AddressOf Me.OnuiMstlembur_SaveOperationCompleted
        End If
        Me.InvokeAsync("uiMstlembur_Save", New Object() {objdst, Employee_personalid, username}, Me.uiMstlembur_SaveOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Publishes the save result through uiMstlembur_SaveCompleted.
    ''' </summary>
    Private Sub OnuiMstlembur_SaveOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiMstlembur_SaveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiMstlembur_SaveCompleted(Me, New uiMstlembur_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same three-argument save shape as uiMstlembur_Save, keyed by Employee_personalid.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAbsen_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiMstAbsen_Save(ByRef objdst As System.Data.DataSet, ByVal Employee_personalid As String, ByVal username As String) As Boolean
        ' Sends objdst first, then the id, then the username; the response order for the ByRef
        ' value matches this.
        Dim results() As Object = Me.Invoke("uiMstAbsen_Save", New Object() {objdst, Employee_personalid, username})
        ' Replaces objdst with the service's copy, which lets the service hand back the DataSet as
        ' it ended up after the save.
        objdst = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub uiMstAbsen_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_personalid As String, ByVal username As String)
        Me.uiMstAbsen_SaveAsync(objdst, Employee_personalid, username, Nothing)
    End Sub
    
    ''' <summary>
    ''' userState is not sent to the service; it only comes back in the completed event.
    ''' </summary>
    Public Overloads Sub uiMstAbsen_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_personalid As String, ByVal username As String, ByVal userState As Object)
        If (Me.uiMstAbsen_SaveOperationCompleted Is Nothing) Then
            Me.uiMstAbsen_SaveOperationCompleted = AddressOf Me.OnuiMstAbsen_SaveOperationCompleted
        End If
        Me.InvokeAsync("uiMstAbsen_Save", New Object() {objdst, Employee_personalid, username}, Me.uiMstAbsen_SaveOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Routes completion of uiMstAbsen_Save to uiMstAbsen_SaveCompleted.
    ''' </summary>
    Private Sub OnuiMstAbsen_SaveOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiMstAbsen_SaveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiMstAbsen_SaveCompleted(Me, New uiMstAbsen_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Keyed by Employee_id rather than Employee_personalid, which is the only difference from the
    ''' two saves above.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstinsentif_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiMstinsentif_Save(ByRef objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String) As Boolean
        ' Three slots in the order objdst, Employee_id, username.
        Dim results() As Object = Me.Invoke("uiMstinsentif_Save", New Object() {objdst, Employee_id, username})
        ' The updated DataSet is read from slot 1 as with the other saves.
        objdst = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub uiMstinsentif_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String)
        Me.uiMstinsentif_SaveAsync(objdst, Employee_id, username, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the save in the background with its own reusable callback.
    ''' </summary>
    Public Overloads Sub uiMstinsentif_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal userState As Object)
        If (Me.uiMstinsentif_SaveOperationCompleted Is Nothing) Then
            Me.uiMstinsentif_SaveOperationCompleted = AddressOf Me.OnuiMstinsentif_SaveOperationCompleted
        End If
        Me.InvokeAsync("uiMstinsentif_Save", New Object() {objdst, Employee_id, username}, Me.uiMstinsentif_SaveOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises uiMstinsentif_SaveCompleted when the call ends, whatever the outcome.
    ''' </summary>
    Private Sub OnuiMstinsentif_SaveOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiMstinsentif_SaveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiMstinsentif_SaveCompleted(Me, New uiMstinsentif_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same shape as uiMstinsentif_Save, addressed to uiMstPremi_Save through the SOAPAction and
    ''' operation name.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstPremi_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiMstPremi_Save(ByRef objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String) As Boolean
        ' Only the operation name here differs from the neighbouring save, so a copy-and-paste
        ' change must update this string and the one in the Async overload together.
        Dim results() As Object = Me.Invoke("uiMstPremi_Save", New Object() {objdst, Employee_id, username})
        objdst = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub uiMstPremi_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String)
        Me.uiMstPremi_SaveAsync(objdst, Employee_id, username, Nothing)
    End Sub
    
    ''' <summary>
    ''' Creates the completion callback once and then starts the asynchronous save.
    ''' </summary>
    Public Overloads Sub uiMstPremi_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal userState As Object)
        If (Me.uiMstPremi_SaveOperationCompleted Is Nothing) Then
            Me.uiMstPremi_SaveOperationCompleted = AddressOf Me.OnuiMstPremi_SaveOperationCompleted
        End If
        Me.InvokeAsync("uiMstPremi_Save", New Object() {objdst, Employee_id, username}, Me.uiMstPremi_SaveOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Hands the result to uiMstPremi_SaveCompleted subscribers.
    ''' </summary>
    Private Sub OnuiMstPremi_SaveOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiMstPremi_SaveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiMstPremi_SaveCompleted(Me, New uiMstPremi_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Fills a DataSet for a department, tahun, bulan and unit_id, followed by the three user
    ''' values.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportAbsen", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RetrieveReportAbsen(ByRef dataset As System.Data.DataSet, ByVal department_id As String, ByVal tahun As String, ByVal bulan As String, ByVal unit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' Here tahun comes before bulan. The RetrieveReportnonAbsen operation below takes them the
        ' other way round, so positional callers must check each signature.
        Dim results() As Object = Me.Invoke("RetrieveReportAbsen", New Object() {dataset, department_id, tahun, bulan, unit_id, username, usernameweb, user_password})
        ' Slot 1 carries the report DataSet back into the caller's variable.
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub RetrieveReportAbsenAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal tahun As String, ByVal bulan As String, ByVal unit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.RetrieveReportAbsenAsync(dataset, department_id, tahun, bulan, unit_id, username, usernameweb, user_password, Nothing)
    End Sub
    
    ''' <summary>
    ''' Same eight arguments as the synchronous form, plus userState.
    ''' </summary>
    Public Overloads Sub RetrieveReportAbsenAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal tahun As String, ByVal bulan As String, ByVal unit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.RetrieveReportAbsenOperationCompleted Is Nothing) Then
            Me.RetrieveReportAbsenOperationCompleted = AddressOf Me.OnRetrieveReportAbsenOperationCompleted
        End If
        Me.InvokeAsync("RetrieveReportAbsen", New Object() {dataset, department_id, tahun, bulan, unit_id, username, usernameweb, user_password}, Me.RetrieveReportAbsenOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises RetrieveReportAbsenCompleted.
    ''' </summary>
    Private Sub OnRetrieveReportAbsenOperationCompleted(ByVal arg As Object)
        If (Not (Me.RetrieveReportAbsenCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RetrieveReportAbsenCompleted(Me, New RetrieveReportAbsenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes a free criteria string instead of department and unit ids, then tahun, bulan and the
    ''' user values.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportInsentif", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RetrieveReportInsentif(ByRef dataset As System.Data.DataSet, ByVal criteria As String, ByVal tahun As String, ByVal bulan As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' Seven slots; criteria sits at slot 1, directly after the DataSet.
        Dim results() As Object = Me.Invoke("RetrieveReportInsentif", New Object() {dataset, criteria, tahun, bulan, username, usernameweb, user_password})
        ' The filled report DataSet replaces the caller's.
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub RetrieveReportInsentifAsync(ByVal dataset As System.Data.DataSet, ByVal criteria As String, ByVal tahun As String, ByVal bulan As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.RetrieveReportInsentifAsync(dataset, criteria, tahun, bulan, username, usernameweb, user_password, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the report fill without blocking; the report then arrives in
    ''' RetrieveReportInsentifCompleted.
    ''' </summary>
    Public Overloads Sub RetrieveReportInsentifAsync(ByVal dataset As System.Data.DataSet, ByVal criteria As String, ByVal tahun As String, ByVal bulan As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.RetrieveReportInsentifOperationCompleted Is Nothing) Then
            Me.RetrieveReportInsentifOperationCompleted = AddressOf Me.OnRetrieveReportInsentifOperationCompleted
        End If
        Me.InvokeAsync("RetrieveReportInsentif", New Object() {dataset, criteria, tahun, bulan, username, usernameweb, user_password}, Me.RetrieveReportInsentifOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Forwards the report result to RetrieveReportInsentifCompleted.
    ''' </summary>
    Private Sub OnRetrieveReportInsentifOperationCompleted(ByVal arg As Object)
        If (Not (Me.RetrieveReportInsentifCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RetrieveReportInsentifCompleted(Me, New RetrieveReportInsentifCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes bulan before tahun, the reverse of RetrieveReportAbsen. Since both are Strings,
    ''' swapped arguments compile without warning.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportnonAbsen", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RetrieveReportnonAbsen(ByRef dataset As System.Data.DataSet, ByVal department_id As String, ByVal bulan As String, ByVal tahun As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' The array keeps the bulan, tahun order of this signature, so the request elements follow
        ' it as well.
        Dim results() As Object = Me.Invoke("RetrieveReportnonAbsen", New Object() {dataset, department_id, bulan, tahun, username, usernameweb, user_password})
        ' Slot 1 holds the returned DataSet.
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub RetrieveReportnonAbsenAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal bulan As String, ByVal tahun As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.RetrieveReportnonAbsenAsync(dataset, department_id, bulan, tahun, username, usernameweb, user_password, Nothing)
    End Sub
    
    ''' <summary>
    ''' The asynchronous overload keeps the same bulan, tahun order.
    ''' </summary>
    Public Overloads Sub RetrieveReportnonAbsenAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal bulan As String, ByVal tahun As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.RetrieveReportnonAbsenOperationCompleted Is Nothing) Then
            Me.RetrieveReportnonAbsenOperationCompleted = AddressOf Me.OnRetrieveReportnonAbsenOperationCompleted
        End If
        Me.InvokeAsync("RetrieveReportnonAbsen", New Object() {dataset, department_id, bulan, tahun, username, usernameweb, user_password}, Me.RetrieveReportnonAbsenOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises RetrieveReportnonAbsenCompleted.
    ''' </summary>
    Private Sub OnRetrieveReportnonAbsenOperationCompleted(ByVal arg As Object)
        If (Not (Me.RetrieveReportnonAbsenCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RetrieveReportnonAbsenCompleted(Me, New RetrieveReportnonAbsenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Needs no tahun or bulan, only department_id, unit_id and the user values.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportnonsalary", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RetrieveReportnonsalary(ByRef dataset As System.Data.DataSet, ByVal department_id As String, ByVal unit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' Six slots, starting with the DataSet.
        Dim results() As Object = Me.Invoke("RetrieveReportnonsalary", New Object() {dataset, department_id, unit_id, username, usernameweb, user_password})
        ' Replaces the caller's DataSet with the service's result.
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub RetrieveReportnonsalaryAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal unit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.RetrieveReportnonsalaryAsync(dataset, department_id, unit_id, username, usernameweb, user_password, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the call in the background; completion goes through
    ''' OnRetrieveReportnonsalaryOperationCompleted.
    ''' </summary>
    Public Overloads Sub RetrieveReportnonsalaryAsync(ByVal dataset As System.Data.DataSet, ByVal department_id As String, ByVal unit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.RetrieveReportnonsalaryOperationCompleted Is Nothing) Then
            Me.RetrieveReportnonsalaryOperationCompleted = AddressOf Me.OnRetrieveReportnonsalaryOperationCompleted
        End If
        Me.InvokeAsync("RetrieveReportnonsalary", New Object() {dataset, department_id, unit_id, username, usernameweb, user_password}, Me.RetrieveReportnonsalaryOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises RetrieveReportnonsalaryCompleted.
    ''' </summary>
    Private Sub OnRetrieveReportnonsalaryOperationCompleted(ByVal arg As Object)
        If (Not (Me.RetrieveReportnonsalaryCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RetrieveReportnonsalaryCompleted(Me, New RetrieveReportnonsalaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Saves the caller's DataSet under a String salary_id and returns the DataSet the service
    ''' sends back.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstSalary_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiMstSalary_Save(ByRef objdst As System.Data.DataSet, ByVal salary_id As String, ByVal username As String) As Boolean
        ' Three slots in the order objdst, salary_id, username.
        Dim results() As Object = Me.Invoke("uiMstSalary_Save", New Object() {objdst, salary_id, username})
        ' objdst now refers to the service's DataSet.
        objdst = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub uiMstSalary_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal salary_id As String, ByVal username As String)
        Me.uiMstSalary_SaveAsync(objdst, salary_id, username, Nothing)
    End Sub
    
    ''' <summary>
    ''' The returned DataSet is available only in the event arguments on this path.
    ''' </summary>
    Public Overloads Sub uiMstSalary_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal salary_id As String, ByVal username As String, ByVal userState As Object)
        If (Me.uiMstSalary_SaveOperationCompleted Is Nothing) Then
            Me.uiMstSalary_SaveOperationCompleted = AddressOf Me.OnuiMstSalary_SaveOperationCompleted
        End If
        Me.InvokeAsync("uiMstSalary_Save", New Object() {objdst, salary_id, username}, Me.uiMstSalary_SaveOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises uiMstSalary_SaveCompleted.
    ''' </summary>
    Private Sub OnuiMstSalary_SaveOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiMstSalary_SaveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiMstSalary_SaveCompleted(Me, New uiMstSalary_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same save shape, keyed by asuransi_id as a String.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAsuransi_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiMstAsuransi_Save(ByRef objdst As System.Data.DataSet, ByVal asuransi_id As String, ByVal username As String) As Boolean
        ' asuransi_id is sent as a String here but as an Integer by uiMstasuransi_OpenRowHeader,
        ' so callers convert between the two.
        Dim results() As Object = Me.Invoke("uiMstAsuransi_Save", New Object() {objdst, asuransi_id, username})
        ' Reads the saved DataSet back from slot 1.
        objdst = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub uiMstAsuransi_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal asuransi_id As String, ByVal username As String)
        Me.uiMstAsuransi_SaveAsync(objdst, asuransi_id, username, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the save asynchronously with its dedicated callback.
    ''' </summary>
    Public Overloads Sub uiMstAsuransi_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal asuransi_id As String, ByVal username As String, ByVal userState As Object)
        If (Me.uiMstAsuransi_SaveOperationCompleted Is Nothing) Then
            Me.uiMstAsuransi_SaveOperationCompleted = AddressOf Me.OnuiMstAsuransi_SaveOperationCompleted
        End If
        Me.InvokeAsync("uiMstAsuransi_Save", New Object() {objdst, asuransi_id, username}, Me.uiMstAsuransi_SaveOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises uiMstAsuransi_SaveCompleted.
    ''' </summary>
    Private Sub OnuiMstAsuransi_SaveOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiMstAsuransi_SaveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiMstAsuransi_SaveCompleted(Me, New uiMstAsuransi_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same save shape, keyed by a String mpp_id.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstMpp_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiMstMpp_Save(ByRef objdst As System.Data.DataSet, ByVal mpp_id As String, ByVal username As String) As Boolean
        ' Three slots in the order objdst, mpp_id, username.
        Dim results() As Object = Me.Invoke("uiMstMpp_Save", New Object() {objdst, mpp_id, username})
        ' Replaces objdst with the response DataSet.
        objdst = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub uiMstMpp_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal mpp_id As String, ByVal username As String)
        Me.uiMstMpp_SaveAsync(objdst, mpp_id, username, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the save asynchronously.
    ''' </summary>
    Public Overloads Sub uiMstMpp_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal mpp_id As String, ByVal username As String, ByVal userState As Object)
        If (Me.uiMstMpp_SaveOperationCompleted Is Nothing) Then
            Me.uiMstMpp_SaveOperationCompleted = AddressOf Me.OnuiMstMpp_SaveOperationCompleted
        End If
        Me.InvokeAsync("uiMstMpp_Save", New Object() {objdst, mpp_id, username}, Me.uiMstMpp_SaveOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises uiMstMpp_SaveCompleted.
    ''' </summary>
    Private Sub OnuiMstMpp_SaveOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiMstMpp_SaveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiMstMpp_SaveCompleted(Me, New uiMstMpp_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends only the id and gets a Boolean back; no DataSet or user values travel with a delete.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstSalary_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiMstSalary_DeleteRow(ByVal salary_id As String) As Boolean
        ' A one-element array holding salary_id.
        Dim results() As Object = Me.Invoke("uiMstSalary_DeleteRow", New Object() {salary_id})
        ' The Boolean in slot 0 is the whole result.
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub uiMstSalary_DeleteRowAsync(ByVal salary_id As String)
        Me.uiMstSalary_DeleteRowAsync(salary_id, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the delete asynchronously; passing a distinct userState lets the caller cancel this
    ''' delete alone.
    ''' </summary>
    Public Overloads Sub uiMstSalary_DeleteRowAsync(ByVal salary_id As String, ByVal userState As Object)
        If (Me.uiMstSalary_DeleteRowOperationCompleted Is Nothing) Then
            Me.uiMstSalary_DeleteRowOperationCompleted = AddressOf Me.OnuiMstSalary_DeleteRowOperationCompleted
        End If
        Me.InvokeAsync("uiMstSalary_DeleteRow", New Object() {salary_id}, Me.uiMstSalary_DeleteRowOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises uiMstSalary_DeleteRowCompleted.
    ''' </summary>
    Private Sub OnuiMstSalary_DeleteRowOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiMstSalary_DeleteRowCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiMstSalary_DeleteRowCompleted(Me, New uiMstSalary_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Deletes by asuransi_id as a String, matching the save rather than the Integer header loader.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAsuransi_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiMstAsuransi_DeleteRow(ByVal asuransi_id As String) As Boolean
        ' A one-element request.
        Dim results() As Object = Me.Invoke("uiMstAsuransi_DeleteRow", New Object() {asuransi_id})
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub uiMstAsuransi_DeleteRowAsync(ByVal asuransi_id As String)
        Me.uiMstAsuransi_DeleteRowAsync(asuransi_id, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the delete without blocking.
    ''' </summary>
    Public Overloads Sub uiMstAsuransi_DeleteRowAsync(ByVal asuransi_id As String, ByVal userState As Object)
        If (Me.uiMstAsuransi_DeleteRowOperationCompleted Is Nothing) Then
            Me.uiMstAsuransi_DeleteRowOperationCompleted = AddressOf Me.OnuiMstAsuransi_DeleteRowOperationCompleted
        End If
        Me.InvokeAsync("uiMstAsuransi_DeleteRow", New Object() {asuransi_id}, Me.uiMstAsuransi_DeleteRowOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises uiMstAsuransi_DeleteRowCompleted.
    ''' </summary>
    Private Sub OnuiMstAsuransi_DeleteRowOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiMstAsuransi_DeleteRowCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiMstAsuransi_DeleteRowCompleted(Me, New uiMstAsuransi_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Deletes by String mpp_id and returns only a Boolean.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstMpp_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiMstMpp_DeleteRow(ByVal mpp_id As String) As Boolean
        ' A one-element request.
        Dim results() As Object = Me.Invoke("uiMstMpp_DeleteRow", New Object() {mpp_id})
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub uiMstMpp_DeleteRowAsync(ByVal mpp_id As String)
        Me.uiMstMpp_DeleteRowAsync(mpp_id, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the delete without blocking.
    ''' </summary>
    Public Overloads Sub uiMstMpp_DeleteRowAsync(ByVal mpp_id As String, ByVal userState As Object)
        If (Me.uiMstMpp_DeleteRowOperationCompleted Is Nothing) Then
            Me.uiMstMpp_DeleteRowOperationCompleted = AddressOf Me.OnuiMstMpp_DeleteRowOperationCompleted
        End If
        Me.InvokeAsync("uiMstMpp_DeleteRow", New Object() {mpp_id}, Me.uiMstMpp_DeleteRowOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises uiMstMpp_DeleteRowCompleted.
    ''' </summary>
    Private Sub OnuiMstMpp_DeleteRowOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiMstMpp_DeleteRowCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiMstMpp_DeleteRowCompleted(Me, New uiMstMpp_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Its name differs from the uiMstAsuransi members only in letter case, and it takes
    ''' asuransi_id as an Integer. The operation name string must keep this exact spelling.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstasuransi_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiMstasuransi_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal asuransi_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' The Integer id is boxed into slot 1 and serialized as a numeric element.
        Dim results() As Object = Me.Invoke("uiMstasuransi_OpenRowHeader", New Object() {dataset, asuransi_id, username, usernameweb, user_password})
        ' Slot 1 of the response is the loaded DataSet.
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub uiMstasuransi_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal asuransi_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.uiMstasuransi_OpenRowHeaderAsync(dataset, asuransi_id, username, usernameweb, user_password, Nothing)
    End Sub
    
    ''' <summary>
    ''' Takes the same Integer id; the base class serializes it when the call starts.
    ''' </summary>
    Public Overloads Sub uiMstasuransi_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal asuransi_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.uiMstasuransi_OpenRowHeaderOperationCompleted Is Nothing) Then
            Me.uiMstasuransi_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstasuransi_OpenRowHeaderOperationCompleted
        End If
        Me.InvokeAsync("uiMstasuransi_OpenRowHeader", New Object() {dataset, asuransi_id, username, usernameweb, user_password}, Me.uiMstasuransi_OpenRowHeaderOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises uiMstasuransi_OpenRowHeaderCompleted, which is a separate event from the
    ''' uiMstAsuransi save and delete events.
    ''' </summary>
    Private Sub OnuiMstasuransi_OpenRowHeaderOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiMstasuransi_OpenRowHeaderCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiMstasuransi_OpenRowHeaderCompleted(Me, New uiMstasuransi_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Loads by an Integer mpp_id, while the Mpp save and delete take it as a String.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstMpp_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiMstMpp_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal mpp_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' Five slots: DataSet, Integer id, then the three user strings.
        Dim results() As Object = Me.Invoke("uiMstMpp_OpenRowHeader", New Object() {dataset, mpp_id, username, usernameweb, user_password})
        ' Replaces the caller's DataSet.
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub uiMstMpp_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal mpp_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.uiMstMpp_OpenRowHeaderAsync(dataset, mpp_id, username, usernameweb, user_password, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the load asynchronously.
    ''' </summary>
    Public Overloads Sub uiMstMpp_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal mpp_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.uiMstMpp_OpenRowHeaderOperationCompleted Is Nothing) Then
            Me.uiMstMpp_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstMpp_OpenRowHeaderOperationCompleted
        End If
        Me.InvokeAsync("uiMstMpp_OpenRowHeader", New Object() {dataset, mpp_id, username, usernameweb, user_password}, Me.uiMstMpp_OpenRowHeaderOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises uiMstMpp_OpenRowHeaderCompleted.
    ''' </summary>
    Private Sub OnuiMstMpp_OpenRowHeaderOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiMstMpp_OpenRowHeaderCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiMstMpp_OpenRowHeaderCompleted(Me, New uiMstMpp_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Loads by an Integer salary_id. uiMstgaji_OpenRowHeader below loads by a String salary_id
    ''' through a different operation.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstsalary_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiMstsalary_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal salary_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' Five slots, with the Integer id at slot 1.
        Dim results() As Object = Me.Invoke("uiMstsalary_OpenRowHeader", New Object() {dataset, salary_id, username, usernameweb, user_password})
        ' Slot 1 of the response is the DataSet.
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub uiMstsalary_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal salary_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.uiMstsalary_OpenRowHeaderAsync(dataset, salary_id, username, usernameweb, user_password, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the load asynchronously.
    ''' </summary>
    Public Overloads Sub uiMstsalary_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal salary_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.uiMstsalary_OpenRowHeaderOperationCompleted Is Nothing) Then
            Me.uiMstsalary_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstsalary_OpenRowHeaderOperationCompleted
        End If
        Me.InvokeAsync("uiMstsalary_OpenRowHeader", New Object() {dataset, salary_id, username, usernameweb, user_password}, Me.uiMstsalary_OpenRowHeaderOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises uiMstsalary_OpenRowHeaderCompleted.
    ''' </summary>
    Private Sub OnuiMstsalary_OpenRowHeaderOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiMstsalary_OpenRowHeaderCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiMstsalary_OpenRowHeaderCompleted(Me, New uiMstsalary_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Saves by Employee_id. Its operation name uses the lower-case uiInputabsen spelling, unlike
    ''' the header loader below.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiInputabsen_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiInputabsen_Save(ByRef objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String) As Boolean
        ' Three slots in the order objdst, Employee_id, username.
        Dim results() As Object = Me.Invoke("uiInputabsen_Save", New Object() {objdst, Employee_id, username})
        ' Replaces objdst with the service's DataSet.
        objdst = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub uiInputabsen_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String)
        Me.uiInputabsen_SaveAsync(objdst, Employee_id, username, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the save asynchronously.
    ''' </summary>
    Public Overloads Sub uiInputabsen_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal userState As Object)
        If (Me.uiInputabsen_SaveOperationCompleted Is Nothing) Then
            Me.uiInputabsen_SaveOperationCompleted = AddressOf Me.OnuiInputabsen_SaveOperationCompleted
        End If
        Me.InvokeAsync("uiInputabsen_Save", New Object() {objdst, Employee_id, username}, Me.uiInputabsen_SaveOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises uiInputabsen_SaveCompleted.
    ''' </summary>
    Private Sub OnuiInputabsen_SaveOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiInputabsen_SaveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiInputabsen_SaveCompleted(Me, New uiInputabsen_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Spelled uiInputAbsen with a capital A. The string in Invoke must keep that case to match
    ''' this function's name.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiInputAbsen_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiInputAbsen_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' Five slots: DataSet, Employee_id and the three user strings.
        Dim results() As Object = Me.Invoke("uiInputAbsen_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password})
        ' Slot 1 of the response is the DataSet.
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub uiInputAbsen_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.uiInputAbsen_OpenRowHeaderAsync(dataset, Employee_id, username, usernameweb, user_password, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the load asynchronously.
    ''' </summary>
    Public Overloads Sub uiInputAbsen_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.uiInputAbsen_OpenRowHeaderOperationCompleted Is Nothing) Then
            Me.uiInputAbsen_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiInputAbsen_OpenRowHeaderOperationCompleted
        End If
        Me.InvokeAsync("uiInputAbsen_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password}, Me.uiInputAbsen_OpenRowHeaderOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises uiInputAbsen_OpenRowHeaderCompleted.
    ''' </summary>
    Private Sub OnuiInputAbsen_OpenRowHeaderOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiInputAbsen_OpenRowHeaderCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiInputAbsen_OpenRowHeaderCompleted(Me, New uiInputAbsen_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' A detail loader that sends only the DataSet and Employee_id, with no user values.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiInputabsen_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiInputabsen_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String) As Boolean
        ' A two-element request array.
        Dim results() As Object = Me.Invoke("uiInputabsen_OpenRowDetil", New Object() {dataset, Employee_id})
        ' The detail rows come back as a DataSet in slot 1, replacing the caller's.
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub uiInputabsen_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String)
        Me.uiInputabsen_OpenRowDetilAsync(dataset, Employee_id, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the detail load asynchronously.
    ''' </summary>
    Public Overloads Sub uiInputabsen_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal userState As Object)
        If (Me.uiInputabsen_OpenRowDetilOperationCompleted Is Nothing) Then
            Me.uiInputabsen_OpenRowDetilOperationCompleted = AddressOf Me.OnuiInputabsen_OpenRowDetilOperationCompleted
        End If
        Me.InvokeAsync("uiInputabsen_OpenRowDetil", New Object() {dataset, Employee_id}, Me.uiInputabsen_OpenRowDetilOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises uiInputabsen_OpenRowDetilCompleted.
    ''' </summary>
    Private Sub OnuiInputabsen_OpenRowDetilOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiInputabsen_OpenRowDetilCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiInputabsen_OpenRowDetilCompleted(Me, New uiInputabsen_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same two-argument detail shape, addressed to uiMstAbsen_OpenRowDetil.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAbsen_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiMstAbsen_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String) As Boolean
        ' A two-element request array.
        Dim results() As Object = Me.Invoke("uiMstAbsen_OpenRowDetil", New Object() {dataset, Employee_id})
        ' Replaces the caller's DataSet.
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub uiMstAbsen_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String)
        Me.uiMstAbsen_OpenRowDetilAsync(dataset, Employee_id, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the detail load asynchronously.
    ''' </summary>
    Public Overloads Sub uiMstAbsen_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal userState As Object)
        If (Me.uiMstAbsen_OpenRowDetilOperationCompleted Is Nothing) Then
            Me.uiMstAbsen_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstAbsen_OpenRowDetilOperationCompleted
        End If
        Me.InvokeAsync("uiMstAbsen_OpenRowDetil", New Object() {dataset, Employee_id}, Me.uiMstAbsen_OpenRowDetilOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises uiMstAbsen_OpenRowDetilCompleted.
    ''' </summary>
    Private Sub OnuiMstAbsen_OpenRowDetilOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiMstAbsen_OpenRowDetilCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiMstAbsen_OpenRowDetilCompleted(Me, New uiMstAbsen_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same detail shape, addressed to uiMstinsentif_OpenRowDetil.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstinsentif_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiMstinsentif_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String) As Boolean
        ' A two-element request array.
        Dim results() As Object = Me.Invoke("uiMstinsentif_OpenRowDetil", New Object() {dataset, Employee_id})
        ' Replaces the caller's DataSet.
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub uiMstinsentif_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String)
        Me.uiMstinsentif_OpenRowDetilAsync(dataset, Employee_id, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the detail load asynchronously.
    ''' </summary>
    Public Overloads Sub uiMstinsentif_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal userState As Object)
        If (Me.uiMstinsentif_OpenRowDetilOperationCompleted Is Nothing) Then
            Me.uiMstinsentif_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstinsentif_OpenRowDetilOperationCompleted
        End If
        Me.InvokeAsync("uiMstinsentif_OpenRowDetil", New Object() {dataset, Employee_id}, Me.uiMstinsentif_OpenRowDetilOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises uiMstinsentif_OpenRowDetilCompleted.
    ''' </summary>
    Private Sub OnuiMstinsentif_OpenRowDetilOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiMstinsentif_OpenRowDetilCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiMstinsentif_OpenRowDetilCompleted(Me, New uiMstinsentif_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same detail shape, addressed to uiMstlembur_OpenRowDetil.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstlembur_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiMstlembur_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String) As Boolean
        ' A two-element request array.
        Dim results() As Object = Me.Invoke("uiMstlembur_OpenRowDetil", New Object() {dataset, Employee_id})
        ' Replaces the caller's DataSet.
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub uiMstlembur_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String)
        Me.uiMstlembur_OpenRowDetilAsync(dataset, Employee_id, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the detail load asynchronously.
    ''' </summary>
    Public Overloads Sub uiMstlembur_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal userState As Object)
        If (Me.uiMstlembur_OpenRowDetilOperationCompleted Is Nothing) Then
            Me.uiMstlembur_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstlembur_OpenRowDetilOperationCompleted
        End If
        Me.InvokeAsync("uiMstlembur_OpenRowDetil", New Object() {dataset, Employee_id}, Me.uiMstlembur_OpenRowDetilOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises uiMstlembur_OpenRowDetilCompleted.
    ''' </summary>
    Private Sub OnuiMstlembur_OpenRowDetilOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiMstlembur_OpenRowDetilCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiMstlembur_OpenRowDetilCompleted(Me, New uiMstlembur_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same detail shape, addressed to uiMstPremi_OpenRowDetil.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstPremi_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiMstPremi_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String) As Boolean
        ' A two-element request array.
        Dim results() As Object = Me.Invoke("uiMstPremi_OpenRowDetil", New Object() {dataset, Employee_id})
        ' Replaces the caller's DataSet.
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub uiMstPremi_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String)
        Me.uiMstPremi_OpenRowDetilAsync(dataset, Employee_id, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the detail load asynchronously.
    ''' </summary>
    Public Overloads Sub uiMstPremi_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal userState As Object)
        If (Me.uiMstPremi_OpenRowDetilOperationCompleted Is Nothing) Then
            Me.uiMstPremi_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstPremi_OpenRowDetilOperationCompleted
        End If
        Me.InvokeAsync("uiMstPremi_OpenRowDetil", New Object() {dataset, Employee_id}, Me.uiMstPremi_OpenRowDetilOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises uiMstPremi_OpenRowDetilCompleted.
    ''' </summary>
    Private Sub OnuiMstPremi_OpenRowDetilOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiMstPremi_OpenRowDetilCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiMstPremi_OpenRowDetilCompleted(Me, New uiMstPremi_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' A detail loader keyed by a String salary_id instead of Employee_id.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstgaji_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiMstgaji_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal salary_id As String) As Boolean
        ' A two-element request array: DataSet and salary_id.
        Dim results() As Object = Me.Invoke("uiMstgaji_OpenRowDetil", New Object() {dataset, salary_id})
        ' Replaces the caller's DataSet.
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub uiMstgaji_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal salary_id As String)
        Me.uiMstgaji_OpenRowDetilAsync(dataset, salary_id, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the detail load asynchronously.
    ''' </summary>
    Public Overloads Sub uiMstgaji_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal salary_id As String, ByVal userState As Object)
        If (Me.uiMstgaji_OpenRowDetilOperationCompleted Is Nothing) Then
            Me.uiMstgaji_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstgaji_OpenRowDetilOperationCompleted
        End If
        Me.InvokeAsync("uiMstgaji_OpenRowDetil", New Object() {dataset, salary_id}, Me.uiMstgaji_OpenRowDetilOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises uiMstgaji_OpenRowDetilCompleted.
    ''' </summary>
    Private Sub OnuiMstgaji_OpenRowDetilOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiMstgaji_OpenRowDetilCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiMstgaji_OpenRowDetilCompleted(Me, New uiMstgaji_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Header loader keyed by a String salary_id, with the three user strings.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstgaji_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiMstgaji_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal salary_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        ' Five slots, with a String id, unlike the Integer in uiMstsalary_OpenRowHeader.
        Dim results() As Object = Me.Invoke("uiMstgaji_OpenRowHeader", New Object() {dataset, salary_id, username, usernameweb, user_password})
        ' Replaces the caller's DataSet.
        dataset = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub uiMstgaji_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal salary_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
        Me.uiMstgaji_OpenRowHeaderAsync(dataset, salary_id, username, usernameweb, user_password, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the load asynchronously.
    ''' </summary>
    Public Overloads Sub uiMstgaji_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal salary_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
        If (Me.uiMstgaji_OpenRowHeaderOperationCompleted Is Nothing) Then
            Me.uiMstgaji_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstgaji_OpenRowHeaderOperationCompleted
        End If
        Me.InvokeAsync("uiMstgaji_OpenRowHeader", New Object() {dataset, salary_id, username, usernameweb, user_password}, Me.uiMstgaji_OpenRowHeaderOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises uiMstgaji_OpenRowHeaderCompleted.
    ''' </summary>
    Private Sub OnuiMstgaji_OpenRowHeaderOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiMstgaji_OpenRowHeaderCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiMstgaji_OpenRowHeaderCompleted(Me, New uiMstgaji_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Deletes by a String salary_id, with the same shape as uiMstSalary_DeleteRow but a different
    ''' operation name.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstgaji_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiMstgaji_DeleteRow(ByVal salary_id As String) As Boolean
        ' A one-element request.
        Dim results() As Object = Me.Invoke("uiMstgaji_DeleteRow", New Object() {salary_id})
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub uiMstgaji_DeleteRowAsync(ByVal salary_id As String)
        Me.uiMstgaji_DeleteRowAsync(salary_id, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the delete asynchronously.
    ''' </summary>
    Public Overloads Sub uiMstgaji_DeleteRowAsync(ByVal salary_id As String, ByVal userState As Object)
        If (Me.uiMstgaji_DeleteRowOperationCompleted Is Nothing) Then
            Me.uiMstgaji_DeleteRowOperationCompleted = AddressOf Me.OnuiMstgaji_DeleteRowOperationCompleted
        End If
        Me.InvokeAsync("uiMstgaji_DeleteRow", New Object() {salary_id}, Me.uiMstgaji_DeleteRowOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises uiMstgaji_DeleteRowCompleted.
    ''' </summary>
    Private Sub OnuiMstgaji_DeleteRowOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiMstgaji_DeleteRowCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiMstgaji_DeleteRowCompleted(Me, New uiMstgaji_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Saves objdst under a String salary_id and returns the service's DataSet through the same
    ''' parameter.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstgaji_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uiMstgaji_Save(ByRef objdst As System.Data.DataSet, ByVal salary_id As String, ByVal username As String) As Boolean
        ' Three slots in the order objdst, salary_id, username.
        Dim results() As Object = Me.Invoke("uiMstgaji_Save", New Object() {objdst, salary_id, username})
        ' Replaces objdst with the response DataSet.
        objdst = CType(results(1),System.Data.DataSet)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub uiMstgaji_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal salary_id As String, ByVal username As String)
        Me.uiMstgaji_SaveAsync(objdst, salary_id, username, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the save asynchronously.
    ''' </summary>
    Public Overloads Sub uiMstgaji_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal salary_id As String, ByVal username As String, ByVal userState As Object)
        If (Me.uiMstgaji_SaveOperationCompleted Is Nothing) Then
            Me.uiMstgaji_SaveOperationCompleted = AddressOf Me.OnuiMstgaji_SaveOperationCompleted
        End If
        Me.InvokeAsync("uiMstgaji_Save", New Object() {objdst, salary_id, username}, Me.uiMstgaji_SaveOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises uiMstgaji_SaveCompleted.
    ''' </summary>
    Private Sub OnuiMstgaji_SaveOperationCompleted(ByVal arg As Object)
        If (Not (Me.uiMstgaji_SaveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent uiMstgaji_SaveCompleted(Me, New uiMstgaji_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends three strings (tahun, bulan, department_id) and gets only a Boolean back; no data set
    ''' is exchanged.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Getpayroll", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function Getpayroll(ByVal tahun As String, ByVal bulan As String, ByVal department_id As String) As Boolean
        ' Three slots, ordered tahun, bulan, department_id.
        Dim results() As Object = Me.Invoke("Getpayroll", New Object() {tahun, bulan, department_id})
        ' Slot 0 is the only response value.
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub GetpayrollAsync(ByVal tahun As String, ByVal bulan As String, ByVal department_id As String)
        Me.GetpayrollAsync(tahun, bulan, department_id, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the call asynchronously; the Boolean arrives in GetpayrollCompleted.
    ''' </summary>
    Public Overloads Sub GetpayrollAsync(ByVal tahun As String, ByVal bulan As String, ByVal department_id As String, ByVal userState As Object)
        If (Me.GetpayrollOperationCompleted Is Nothing) Then
            Me.GetpayrollOperationCompleted = AddressOf Me.OnGetpayrollOperationCompleted
        End If
        Me.InvokeAsync("Getpayroll", New Object() {tahun, bulan, department_id}, Me.GetpayrollOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises GetpayrollCompleted.
    ''' </summary>
    Private Sub OnGetpayrollOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetpayrollCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetpayrollCompleted(Me, New GetpayrollCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same three-string shape as Getpayroll, but the third value is employee_personalid rather
    ''' than a department.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Getblth", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function Getblth(ByVal tahun As String, ByVal bulan As String, ByVal employee_personalid As String) As Boolean
        ' Three slots, ordered tahun, bulan, employee_personalid.
        Dim results() As Object = Me.Invoke("Getblth", New Object() {tahun, bulan, employee_personalid})
        ' Returns only the Boolean in slot 0.
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub GetblthAsync(ByVal tahun As String, ByVal bulan As String, ByVal employee_personalid As String)
        Me.GetblthAsync(tahun, bulan, employee_personalid, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the call asynchronously.
    ''' </summary>
    Public Overloads Sub GetblthAsync(ByVal tahun As String, ByVal bulan As String, ByVal employee_personalid As String, ByVal userState As Object)
        If (Me.GetblthOperationCompleted Is Nothing) Then
            Me.GetblthOperationCompleted = AddressOf Me.OnGetblthOperationCompleted
        End If
        Me.InvokeAsync("Getblth", New Object() {tahun, bulan, employee_personalid}, Me.GetblthOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises GetblthCompleted.
    ''' </summary>
    Private Sub OnGetblthOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetblthCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetblthCompleted(Me, New GetblthCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same argument shape as Getpayroll, sent to the Getlembur operation.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Getlembur", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function Getlembur(ByVal tahun As String, ByVal bulan As String, ByVal department_id As String) As Boolean
        ' Three slots, ordered tahun, bulan, department_id.
        Dim results() As Object = Me.Invoke("Getlembur", New Object() {tahun, bulan, department_id})
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub GetlemburAsync(ByVal tahun As String, ByVal bulan As String, ByVal department_id As String)
        Me.GetlemburAsync(tahun, bulan, department_id, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the call asynchronously.
    ''' </summary>
    Public Overloads Sub GetlemburAsync(ByVal tahun As String, ByVal bulan As String, ByVal department_id As String, ByVal userState As Object)
        If (Me.GetlemburOperationCompleted Is Nothing) Then
            Me.GetlemburOperationCompleted = AddressOf Me.OnGetlemburOperationCompleted
        End If
        Me.InvokeAsync("Getlembur", New Object() {tahun, bulan, department_id}, Me.GetlemburOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises GetlemburCompleted.
    ''' </summary>
    Private Sub OnGetlemburOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetlemburCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetlemburCompleted(Me, New GetlemburCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes unit_id as its third value instead of department_id.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Getmpp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function Getmpp(ByVal tahun As String, ByVal bulan As String, ByVal unit_id As String) As Boolean
        ' Three slots, ordered tahun, bulan, unit_id.
        Dim results() As Object = Me.Invoke("Getmpp", New Object() {tahun, bulan, unit_id})
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub GetmppAsync(ByVal tahun As String, ByVal bulan As String, ByVal unit_id As String)
        Me.GetmppAsync(tahun, bulan, unit_id, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the call asynchronously.
    ''' </summary>
    Public Overloads Sub GetmppAsync(ByVal tahun As String, ByVal bulan As String, ByVal unit_id As String, ByVal userState As Object)
        If (Me.GetmppOperationCompleted Is Nothing) Then
            Me.GetmppOperationCompleted = AddressOf Me.OnGetmppOperationCompleted
        End If
        Me.InvokeAsync("Getmpp", New Object() {tahun, bulan, unit_id}, Me.GetmppOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises GetmppCompleted.
    ''' </summary>
    Private Sub OnGetmppOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetmppCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetmppCompleted(Me, New GetmppCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends department_id and unit_id with no period values and gets back a Boolean.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetGajidtl", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetGajidtl(ByVal department_id As String, ByVal unit_id As String) As Boolean
        ' A two-element request.
        Dim results() As Object = Me.Invoke("GetGajidtl", New Object() {department_id, unit_id})
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub GetGajidtlAsync(ByVal department_id As String, ByVal unit_id As String)
        Me.GetGajidtlAsync(department_id, unit_id, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the call asynchronously.
    ''' </summary>
    Public Overloads Sub GetGajidtlAsync(ByVal department_id As String, ByVal unit_id As String, ByVal userState As Object)
        If (Me.GetGajidtlOperationCompleted Is Nothing) Then
            Me.GetGajidtlOperationCompleted = AddressOf Me.OnGetGajidtlOperationCompleted
        End If
        Me.InvokeAsync("GetGajidtl", New Object() {department_id, unit_id}, Me.GetGajidtlOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises GetGajidtlCompleted, the last of the per-operation events.
    ''' </summary>
    Private Sub OnGetGajidtlOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetGajidtlCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetGajidtlCompleted(Me, New GetGajidtlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Hides the base method but only forwards to it. It asks the base class to abort the pending
    ''' asynchronous call started with this same userState object, which is why the Async overloads
    ''' that take a state are needed to cancel selectively.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Treats an endpoint as local only when its host is localhost and its port is 1024 or higher.
    ''' The constructor and the Url setter use this test to decide the credential mode.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' Nothing and the empty string count as not local. This lets the constructor's first Url
        ' assignment, made before any address is stored, skip the Uri parse.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' The string must be an absolute URI; a relative or malformed address makes the Uri
        ' constructor throw, and that exception reaches whoever set Url.
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            ' The host comparison ignores case, so LOCALHOST matches as well.
            Return true
        End If
        Return false
    End Function
End Class
