' Calls the remote operations of an HR SOAP web service: a payroll closing call, and loaders that
' fill a DataSet with header, detail, family or relation rows for payroll, employee shift, salary,
' exit, employee type, group schema, recruitment and employee records. Every operation has a
' blocking function built on Invoke, which waits for the reply and hands back its values. Every
' operation also has a pair of Async overloads built on InvokeAsync, which return at once. Where
' the completion handler appears here, it turns the base class's InvokeCompletedEventArgs into an
' operation-specific Completed event. The blocking loaders pass the DataSet ByRef, so the reply's
' DataSet replaces the caller's reference, while the Async overloads take it ByVal and can only
' deliver the reply through the event.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsHRMS02
    
    Partial Public Class wsHRMS02
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnPayroll_Closing", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnPayroll_Closing(ByVal payroll_month As String, ByVal payroll_year As String, ByVal department_id As String, ByVal Posting As String) As Boolean
            ' Invoke finds this method by name, reads its SoapDocumentMethod attribute and pairs
            ' each array slot with the method's parameter at the same position. The array order
            ' must therefore match the signature exactly (month before year here), or values would
            ' be sent under the wrong element names. A SOAP fault or transport failure is thrown
            ' as an exception instead of being returned as False.
            Dim results() As Object = Me.Invoke("uiTrnPayroll_Closing", New Object() {payroll_month, payroll_year, department_id, Posting})
            ' This operation has no ByRef parameters, so the result array holds only the return
            ' value at index 0. For example, a reply whose result element is true gives the array
            ' {True}, and the function returns True.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnPayroll_ClosingAsync(ByVal payroll_month As String, ByVal payroll_year As String, ByVal department_id As String, ByVal Posting As String)
            ' This overload passes Nothing as the user state. The base class keys outstanding
            ' calls on that state, so starting a second overlapping call with Nothing before the
            ' first one completes is rejected instead of queued.
            Me.uiTrnPayroll_ClosingAsync(payroll_month, payroll_year, department_id, Posting, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnPayroll_ClosingAsync(ByVal payroll_month As String, ByVal payroll_year As String, ByVal department_id As String, ByVal Posting As String, ByVal userState As Object)
            ' The completion delegate is created on the first async call and then reused by later
            ' calls. If two threads raced here, each would assign a delegate to the same handler,
            ' so either result behaves the same.
            If (Me.uiTrnPayroll_ClosingOperationCompleted Is Nothing) Then
                Me.uiTrnPayroll_ClosingOperationCompleted = AddressOf Me.OnuiTrnPayroll_ClosingOperationCompleted
            End If
            ' This sends the same argument array as the blocking call but returns immediately.
            ' When the reply or error arrives, the base class posts the delegate with an
            ' InvokeCompletedEventArgs through the synchronization context captured at this call,
            ' so UI callers get the event on their own thread.
            Me.InvokeAsync("uiTrnPayroll_Closing", New Object() {payroll_month, payroll_year, department_id, Posting}, Me.uiTrnPayroll_ClosingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is called only through the delegate set up above, so arg is the
        ''' InvokeCompletedEventArgs that the base class built for this operation.
        ''' </summary>
        Private Sub OnuiTrnPayroll_ClosingOperationCompleted(ByVal arg As Object)
            ' VB creates a backing field for each event, named after the event plus "Event". It is
            ' Nothing while there are no subscribers, and checking it here skips building the
            ' event args when nobody is listening.
            If (Not (Me.uiTrnPayroll_ClosingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results, error, cancellation flag and user state are passed on unchanged. A
                ' failed call therefore reaches subscribers as a non-null Error here, not as an
                ' exception on the thread that started it.
                RaiseEvent uiTrnPayroll_ClosingCompleted(Me, New uiTrnPayroll_ClosingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeShift_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeShift_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal EmployeeShift_Year As String, ByVal EmployeeShift_month As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The current DataSet is serialized as the first request element, so its schema and
            ' rows travel to the server. Year comes before month in this operation's parameter
            ' list, which is the reverse of the closing call. The three credential strings are
            ' sent as ordinary body elements.
            Dim results() As Object = Me.Invoke("uiMstEmployeeShift_OpenRowHeader", New Object() {dataset, EmployeeShift_Year, EmployeeShift_month, username, usernameweb, user_password})
            ' For calls with ByRef parameters, Invoke returns the return value at index 0 and then
            ' each ByRef value in declaration order, so index 1 is the DataSet. The caller's
            ' variable is pointed at a newly deserialized DataSet rather than merged into the old
            ' one. For example, passing dsA and receiving {True, dsB} leaves the caller holding
            ' dsB, and dsA unchanged.
            dataset = CType(results(1),System.Data.DataSet)
            ' If Invoke throws, neither this line nor the assignment above runs, so the caller's
            ' DataSet reference stays exactly as it was passed in.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeShift_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal EmployeeShift_Year As String, ByVal EmployeeShift_month As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' The DataSet is taken ByVal in both Async overloads, so the server's returned DataSet
            ' can never come back through this argument; it is only delivered inside the
            ' completion event's results.
            Me.uiMstEmployeeShift_OpenRowHeaderAsync(dataset, EmployeeShift_Year, EmployeeShift_month, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeShift_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal EmployeeShift_Year As String, ByVal EmployeeShift_month As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The delegate is set up lazily here for the same reason as in the closing call: one
            ' delegate per operation, shared by every async call on this proxy instance.
            If (Me.uiMstEmployeeShift_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeShift_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstEmployeeShift_OpenRowHeaderOperationCompleted
            End If
            ' The argument array order matches the blocking function's signature because the base
            ' class maps positions to parameters in the same way for async calls.
            Me.InvokeAsync("uiMstEmployeeShift_OpenRowHeader", New Object() {dataset, EmployeeShift_Year, EmployeeShift_month, username, usernameweb, user_password}, Me.uiMstEmployeeShift_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The same dispatch pattern as the closing handler applies here. In this case, the Results
        ''' array handed on holds the Boolean at index 0 and the returned DataSet at index 1.
        ''' </summary>
        Private Sub OnuiMstEmployeeShift_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeShift_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers should test Error and Cancelled before reading the returned DataSet,
                ' since a failed or cancelled call carries no usable reply values.
                RaiseEvent uiMstEmployeeShift_OpenRowHeaderCompleted(Me, New uiMstEmployeeShift_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnPayroll_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnPayroll_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Payroll_Year As String, ByVal Payroll_Month As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Unlike the shift loader, this operation is named with capitalized Payroll_Year and
            ' Payroll_Month. Those names come from the method signature and become the element
            ' names on the wire, so renaming the parameters changes the request the server
            ' receives.
            Dim results() As Object = Me.Invoke("uiTrnPayroll_OpenRowHeader", New Object() {dataset, Payroll_Year, Payroll_Month, username, usernameweb, user_password})
            ' The DataSet returned at index 1 replaces the caller's reference. Any data the caller
            ' put in the outgoing DataSet survives only if the server echoes it back.
            dataset = CType(results(1),System.Data.DataSet)
            ' Success is the server's own Boolean verdict; a False reply still returns normally
            ' and still replaces the DataSet above.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnPayroll_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Payroll_Year As String, ByVal Payroll_Month As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Without a user state, at most one header load from this overload can be in flight at
            ' a time on this proxy instance.
            Me.uiTrnPayroll_OpenRowHeaderAsync(dataset, Payroll_Year, Payroll_Month, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnPayroll_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Payroll_Year As String, ByVal Payroll_Month As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' This is the delegate field for this operation only. Each operation keeps its own
            ' field, so handlers for different operations never see each other's completions.
            If (Me.uiTrnPayroll_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiTrnPayroll_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiTrnPayroll_OpenRowHeaderOperationCompleted
            End If
            ' The request body is identical to the blocking header call; only the way the reply is
            ' delivered differs.
            Me.InvokeAsync("uiTrnPayroll_OpenRowHeader", New Object() {dataset, Payroll_Year, Payroll_Month, username, usernameweb, user_password}, Me.uiTrnPayroll_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This runs on the context captured when the Async call started, not on the network thread
        ''' that received the reply.
        ''' </summary>
        Private Sub OnuiTrnPayroll_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnPayroll_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The operation-specific args object receives the raw Results array, where index 1
                ' holds the DataSet.
                RaiseEvent uiTrnPayroll_OpenRowHeaderCompleted(Me, New uiTrnPayroll_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnPayroll_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnPayroll_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Payroll_Year As String, ByVal Payroll_Month As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' This has the same six-argument shape as the payroll header loader but a different
            ' operation name and SOAPAction. Sending header arguments here still succeeds on the
            ' client side, and the server decides what the DataSet contains.
            Dim results() As Object = Me.Invoke("uiTrnPayroll_OpenRowDetil", New Object() {dataset, Payroll_Year, Payroll_Month, username, usernameweb, user_password})
            ' The caller's DataSet is replaced here just as in the header load. Loading header and
            ' detail into the same variable one after the other keeps only the second reply.
            dataset = CType(results(1),System.Data.DataSet)
            ' The return value and the DataSet come from the same reply, so a True result always
            ' comes with the DataSet that was just assigned.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnPayroll_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Payroll_Year As String, ByVal Payroll_Month As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' This forwards to the stateful overload with Nothing, so both Async forms share one
            ' code path.
            Me.uiTrnPayroll_OpenRowDetilAsync(dataset, Payroll_Year, Payroll_Month, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnPayroll_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Payroll_Year As String, ByVal Payroll_Month As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The delegate is created once and then reused for every detail load started on this
            ' instance.
            If (Me.uiTrnPayroll_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiTrnPayroll_OpenRowDetilOperationCompleted = AddressOf Me.OnuiTrnPayroll_OpenRowDetilOperationCompleted
            End If
            ' InvokeAsync starts the request in the background; exceptions from the exchange are
            ' captured and reported through the completion event instead of being thrown here.
            Me.InvokeAsync("uiTrnPayroll_OpenRowDetil", New Object() {dataset, Payroll_Year, Payroll_Month, username, usernameweb, user_password}, Me.uiTrnPayroll_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This builds the detail event args only when a handler is attached; if nobody is
        ''' subscribed, the reply is dropped.
        ''' </summary>
        Private Sub OnuiTrnPayroll_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnPayroll_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The user state given to the Async call comes back here unchanged, which lets a
                ' caller match overlapping detail loads to their requests.
                RaiseEvent uiTrnPayroll_OpenRowDetilCompleted(Me, New uiTrnPayroll_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeSalary_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeSalary_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The salary header is keyed by one employee id string instead of a year and month
            ' pair, so the request has five elements: the DataSet, the id and the three
            ' credentials.
            Dim results() As Object = Me.Invoke("uiMstEmployeeSalary_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password})
            ' Index 1 is still the DataSet because it is the only ByRef parameter, even though
            ' fewer arguments were sent.
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean is read after the DataSet is assigned, but both values come from the
            ' same completed reply.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeSalary_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' The convenience overload exists so callers that don't need to tell concurrent calls
            ' apart can skip the state argument.
            Me.uiMstEmployeeSalary_OpenRowHeaderAsync(dataset, Employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeSalary_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The field is checked on every call, but only the first assignment does any work.
            If (Me.uiMstEmployeeSalary_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeSalary_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstEmployeeSalary_OpenRowHeaderOperationCompleted
            End If
            ' The order is the DataSet, then the employee id, then the credentials, matching the
            ' declared parameter order position for position.
            Me.InvokeAsync("uiMstEmployeeSalary_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password}, Me.uiMstEmployeeSalary_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion path for salary header loads; it is reached only through the
        ''' delegate assigned above.
        ''' </summary>
        Private Sub OnuiMstEmployeeSalary_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeSalary_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error and cancelled flags from the base class pass through so subscribers
                ' can tell a server failure from a user cancellation.
                RaiseEvent uiMstEmployeeSalary_OpenRowHeaderCompleted(Me, New uiMstEmployeeSalary_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeExit_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeExit_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal employeeexit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The exit record is looked up by its own id string rather than an employee id; the
            ' server receives exactly the text the caller passes, with no trimming or checking
            ' here.
            Dim results() As Object = Me.Invoke("uiMstEmployeeExit_OpenRowHeader", New Object() {dataset, employeeexit_id, username, usernameweb, user_password})
            ' The reply's DataSet replaces whatever DataSet reference the caller passed in,
            ' including when the caller passed Nothing.
            dataset = CType(results(1),System.Data.DataSet)
            ' The return value comes from index 0 regardless of how many ByRef values follow it in
            ' the array.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeExit_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal employeeexit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Passing Nothing as the state means this call cannot overlap another stateless exit
            ' load on this instance.
            Me.uiMstEmployeeExit_OpenRowHeaderAsync(dataset, employeeexit_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeExit_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal employeeexit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' Lazy creation keeps the delegate tied to this proxy instance, and so to the
            ' synchronization context in use when calls start.
            If (Me.uiMstEmployeeExit_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeExit_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstEmployeeExit_OpenRowHeaderOperationCompleted
            End If
            ' The credentials travel in the async request just as in the blocking one; the base
            ' class does not alter the argument values.
            Me.InvokeAsync("uiMstEmployeeExit_OpenRowHeader", New Object() {dataset, employeeexit_id, username, usernameweb, user_password}, Me.uiMstEmployeeExit_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This receives the finished exit load and raises the event only when someone is
        ''' subscribed.
        ''' </summary>
        Private Sub OnuiMstEmployeeExit_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeExit_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array goes into the event args unchanged, so the returned
                ' DataSet is at index 1.
                RaiseEvent uiMstEmployeeExit_OpenRowHeaderCompleted(Me, New uiMstEmployeeExit_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeType_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeType_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal EmployeeType_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' EmployeeType_id is an Integer, so it is serialized as an XML integer element. A
            ' caller holding a string id must convert it before calling, and a non-numeric string
            ' cannot reach the server through this method.
            Dim results() As Object = Me.Invoke("uiMstEmployeeType_OpenRowHeader", New Object() {dataset, EmployeeType_id, username, usernameweb, user_password})
            ' As in the other loaders, the DataSet in the reply replaces the caller's reference
            ' after a successful exchange.
            dataset = CType(results(1),System.Data.DataSet)
            ' With Option Strict Off this cast is checked at run time; a reply whose first value
            ' is not a Boolean would fail here instead of at compile time.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeType_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal EmployeeType_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' The Integer id is passed through unchanged to the stateful overload.
            Me.uiMstEmployeeType_OpenRowHeaderAsync(dataset, EmployeeType_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeType_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal EmployeeType_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' This operation has its own delegate field, separate from the string-keyed loaders.
            If (Me.uiMstEmployeeType_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeType_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstEmployeeType_OpenRowHeaderOperationCompleted
            End If
            ' The boxed Integer sits at position two of the array and is matched to
            ' EmployeeType_id by position.
            Me.InvokeAsync("uiMstEmployeeType_OpenRowHeader", New Object() {dataset, EmployeeType_id, username, usernameweb, user_password}, Me.uiMstEmployeeType_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler only runs for employee type loads started through the Async overloads
        ''' above.
        ''' </summary>
        Private Sub OnuiMstEmployeeType_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeType_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args are built fresh for each completion, so subscribers may keep them
                ' without them being overwritten by later calls.
                RaiseEvent uiMstEmployeeType_OpenRowHeaderCompleted(Me, New uiMstEmployeeType_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGroupSchema_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstGroupSchema_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal GroupSchema_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The group schema is keyed by a string id and sent with the same three credential
            ' elements as the other master-record loaders.
            Dim results() As Object = Me.Invoke("uiMstGroupSchema_OpenRowHeader", New Object() {dataset, GroupSchema_id, username, usernameweb, user_password})
            ' The deserialized reply DataSet becomes the caller's DataSet; schema and rows both
            ' come from the server.
            dataset = CType(results(1),System.Data.DataSet)
            ' A False result still returns normally with the replaced DataSet, so callers need to
            ' check this value themselves.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstGroupSchema_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal GroupSchema_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' The forwarding overload adds only the Nothing state; the other arguments pass
            ' through untouched.
            Me.uiMstGroupSchema_OpenRowHeaderAsync(dataset, GroupSchema_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstGroupSchema_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal GroupSchema_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The delegate is created on first use and then shared by every later group schema
            ' load on this instance.
            If (Me.uiMstGroupSchema_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstGroupSchema_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstGroupSchema_OpenRowHeaderOperationCompleted
            End If
            ' The request goes out with the same argument order as the blocking call, which the
            ' base class relies on to map values to parameter names.
            Me.InvokeAsync("uiMstGroupSchema_OpenRowHeader", New Object() {dataset, GroupSchema_id, username, usernameweb, user_password}, Me.uiMstGroupSchema_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This runs in the captured context once the group schema reply or error has arrived.
        ''' </summary>
        Private Sub OnuiMstGroupSchema_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstGroupSchema_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The user state passes through unchanged so a caller can match this completion to
                ' the request it started.
                RaiseEvent uiMstGroupSchema_OpenRowHeaderCompleted(Me, New uiMstGroupSchema_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRecruitment_OpenRowFamily", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstRecruitment_OpenRowFamily(ByRef dataset As System.Data.DataSet, ByVal Recruitment_id As String) As Boolean
            ' The recruitment family loader takes no credentials; only the DataSet and the
            ' recruitment id are sent, so the request has two elements.
            Dim results() As Object = Me.Invoke("uiMstRecruitment_OpenRowFamily", New Object() {dataset, Recruitment_id})
            ' With two arguments, index 1 is again the single ByRef DataSet returned by the
            ' server.
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean result is read from index 0, as in every blocking call here.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstRecruitment_OpenRowFamilyAsync(ByVal dataset As System.Data.DataSet, ByVal Recruitment_id As String)
            ' The two-argument overload forwards with a Nothing state, so overlapping stateless
            ' calls on one instance are rejected.
            Me.uiMstRecruitment_OpenRowFamilyAsync(dataset, Recruitment_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstRecruitment_OpenRowFamilyAsync(ByVal dataset As System.Data.DataSet, ByVal Recruitment_id As String, ByVal userState As Object)
            ' A separate delegate field for this operation keeps recruitment family completions
            ' apart from the others.
            If (Me.uiMstRecruitment_OpenRowFamilyOperationCompleted Is Nothing) Then
                Me.uiMstRecruitment_OpenRowFamilyOperationCompleted = AddressOf Me.OnuiMstRecruitment_OpenRowFamilyOperationCompleted
            End If
            ' Only two values are sent, matching the two-parameter request the blocking call uses.
            Me.InvokeAsync("uiMstRecruitment_OpenRowFamily", New Object() {dataset, Recruitment_id}, Me.uiMstRecruitment_OpenRowFamilyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion path for recruitment family loads, reached only through the
        ''' delegate above.
        ''' </summary>
        Private Sub OnuiMstRecruitment_OpenRowFamilyOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstRecruitment_OpenRowFamilyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results keep the Boolean at index 0 and the DataSet at index 1 for
                ' subscribers to read.
                RaiseEvent uiMstRecruitment_OpenRowFamilyCompleted(Me, New uiMstRecruitment_OpenRowFamilyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_OpenRowFamily", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployee_OpenRowFamily(ByRef dataset As System.Data.DataSet, ByVal employee_id As String) As Boolean
            ' This takes the same two-element request as the recruitment family call but is keyed
            ' by employee id, and it also sends no credentials.
            Dim results() As Object = Me.Invoke("uiMstEmployee_OpenRowFamily", New Object() {dataset, employee_id})
            ' The caller's DataSet variable is replaced by the employee family rows returned from
            ' the server.
            dataset = CType(results(1),System.Data.DataSet)
            ' If the exchange throws, this return is skipped and the caller's DataSet stays as it
            ' was passed in.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowFamilyAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String)
            ' The convenience overload supplies Nothing as the user state and nothing else.
            Me.uiMstEmployee_OpenRowFamilyAsync(dataset, employee_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowFamilyAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal userState As Object)
            ' The delegate is built once per instance on the first employee family async call.
            If (Me.uiMstEmployee_OpenRowFamilyOperationCompleted Is Nothing) Then
                Me.uiMstEmployee_OpenRowFamilyOperationCompleted = AddressOf Me.OnuiMstEmployee_OpenRowFamilyOperationCompleted
            End If
            ' The DataSet and the id are sent in the order the signature declares them.
            Me.InvokeAsync("uiMstEmployee_OpenRowFamily", New Object() {dataset, employee_id}, Me.uiMstEmployee_OpenRowFamilyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Arguments are forwarded only when the employee family event has at least one handler.
        ''' </summary>
        Private Sub OnuiMstEmployee_OpenRowFamilyOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployee_OpenRowFamilyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error and cancellation details reach subscribers unchanged inside the new
                ' event args.
                RaiseEvent uiMstEmployee_OpenRowFamilyCompleted(Me, New uiMstEmployee_OpenRowFamilyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRecruitment_OpenRowRelation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstRecruitment_OpenRowRelation(ByRef dataset As System.Data.DataSet, ByVal Recruitment_id As String) As Boolean
            ' The recruitment relation loader also sends only the DataSet and the recruitment id,
            ' with no credential elements.
            Dim results() As Object = Me.Invoke("uiMstRecruitment_OpenRowRelation", New Object() {dataset, Recruitment_id})
            ' Index 1 holds the returned relation DataSet, which replaces the caller's reference.
            dataset = CType(results(1),System.Data.DataSet)
            ' The server's Boolean is returned only after the DataSet has been reassigned.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstRecruitment_OpenRowRelationAsync(ByVal dataset As System.Data.DataSet, ByVal Recruitment_id As String)
            ' Forwarding with Nothing makes this the stateless form of the relation load.
            Me.uiMstRecruitment_OpenRowRelationAsync(dataset, Recruitment_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstRecruitment_OpenRowRelationAsync(ByVal dataset As System.Data.DataSet, ByVal Recruitment_id As String, ByVal userState As Object)
            ' The relation delegate field is filled on first use and pointed at its own completion
            ' handler.
            If (Me.uiMstRecruitment_OpenRowRelationOperationCompleted Is Nothing) Then
                Me.uiMstRecruitment_OpenRowRelationOperationCompleted = AddressOf Me.OnuiMstRecruitment_OpenRowRelationOperationCompleted
            End If
            ' The request goes out in the background with the DataSet and the id; the outcome is
            ' reported later through that handler rather than returned here.
            Me.InvokeAsync("uiMstRecruitment_OpenRowRelation", New Object() {dataset, Recruitment_id}, Me.uiMstRecruitment_OpenRowRelationOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
