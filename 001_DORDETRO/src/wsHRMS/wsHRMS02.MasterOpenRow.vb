' Client-side SOAP calls to a remote service that each open one record, looked up by a key, into a
' DataSet. Each operation comes in up to three forms. The synchronous function blocks until the
' service answers. Two async overloads start the same request and report back through a private
' callback, which raises an operation-specific Completed event. Arguments are packed into an
' object array in signature order, with the header lookups also sending username, usernameweb and
' user_password. The response comes back as a Boolean at index 0 and the DataSet at index 1. The
' only shared state is the per-operation callback delegate fields and event handlers, so attach a
' Completed handler before starting an async call.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsHRMS
    
    Partial Public Class wsHRMS02
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeSalary_OpenRowRekening", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeSalary_OpenRowRekening(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String) As Boolean
            ' Invoke serializes this array against the method's own parameter list, so the
            ' elements must stay in signature order: dataset first, then Employee_id. The call
            ' blocks until the response arrives, and a SOAP fault is thrown here as an exception
            ' before either assignment below runs.
            Dim results() As Object = Me.Invoke("uiMstEmployeeSalary_OpenRowRekening", New Object() {dataset, Employee_id})
            ' results holds the return value first and then each ByRef parameter in signature
            ' order, so index 1 is the DataSet read from the response. It replaces the caller's
            ' variable whatever the Boolean says.
            dataset = CType(results(1),System.Data.DataSet)
            ' Callers should test this flag before using the reassigned dataset, because the
            ' reassignment above happens on both True and False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeSalary_OpenRowRekeningAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String)
            ' Handlers receive Nothing as UserState, so use the three-argument overload to tell
            ' apart several salary requests running at the same time.
            Me.uiMstEmployeeSalary_OpenRowRekeningAsync(dataset, Employee_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeSalary_OpenRowRekeningAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal userState As Object)
            ' The callback delegate is built on the first async call and kept in the field, so
            ' every later call for this operation reuses the same delegate.
            If (Me.uiMstEmployeeSalary_OpenRowRekeningOperationCompleted Is Nothing) Then
                ' AddressOf binds to this instance, so the completion returns to the same proxy
                ' whose event handlers are attached.
                Me.uiMstEmployeeSalary_OpenRowRekeningOperationCompleted = AddressOf Me.OnuiMstEmployeeSalary_OpenRowRekeningOperationCompleted
            End If
            ' Here dataset is ByVal, so the filled DataSet never reaches the caller's variable; it
            ' comes back only inside the event's Results. InvokeAsync returns at once and posts
            ' the callback through the synchronization context that is current at this point, for
            ' example a UI thread.
            Me.InvokeAsync("uiMstEmployeeSalary_OpenRowRekening", New Object() {dataset, Employee_id}, Me.uiMstEmployeeSalary_OpenRowRekeningOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per async request, whether it succeeded, faulted or was cancelled, and turns
        ''' the generic completion into the salary-specific event.
        ''' </summary>
        Private Sub OnuiMstEmployeeSalary_OpenRowRekeningOperationCompleted(ByVal arg As Object)
            ' The name ending in CompletedEvent is the delegate field VB generates behind the
            ' event, so this test checks whether any handler is attached. With no handler
            ' attached, the outcome, including any error, is seen by no one.
            If (Not (Me.uiMstEmployeeSalary_OpenRowRekeningCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, so this narrowing
                ' cast matches what the base class supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array goes through unchanged, with the Boolean at index 0 and
                ' the DataSet at index 1. Handlers should check Error and Cancelled first, because
                ' in those cases no response was deserialized.
                RaiseEvent uiMstEmployeeSalary_OpenRowRekeningCompleted(Me, New uiMstEmployeeSalary_OpenRowRekeningCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeExit_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeExit_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal employee_id As String) As Boolean
            ' The same packing rule applies: dataset, then employee_id as a string element. The id
            ' is sent exactly as given, and how an empty or unknown id is treated is up to the
            ' service.
            Dim results() As Object = Me.Invoke("uiMstEmployeeExit_OpenRowDetil", New Object() {dataset, employee_id})
            ' The DataSet from the response becomes the caller's reference even when the lookup
            ' reports False.
            dataset = CType(results(1),System.Data.DataSet)
            ' This flag is the service's own success result, converted from the boxed Object.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeExit_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String)
            ' This form suits a single outstanding exit-detail request, since its handler gets
            ' Nothing as UserState.
            Me.uiMstEmployeeExit_OpenRowDetilAsync(dataset, employee_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeExit_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal userState As Object)
            ' Only the first async exit-detail call creates the delegate; later calls skip this
            ' branch.
            If (Me.uiMstEmployeeExit_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeExit_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstEmployeeExit_OpenRowDetilOperationCompleted
            End If
            ' The action string must match the method name, because the base class finds the SOAP
            ' settings by that name; renaming one without the other breaks the call.
            Me.InvokeAsync("uiMstEmployeeExit_OpenRowDetil", New Object() {dataset, employee_id}, Me.uiMstEmployeeExit_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base-class completion into the exit-detail event and does nothing if no
        ''' handler has been attached.
        ''' </summary>
        Private Sub OnuiMstEmployeeExit_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeExit_OpenRowDetilCompletedEvent) Is Nothing) Then
                ' Error, Cancelled and UserState are copied as-is, so a handler can match the
                ' result to the userState it passed in.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstEmployeeExit_OpenRowDetilCompleted(Me, New uiMstEmployeeExit_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeType_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeType_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal EmployeeType_id As Integer) As Boolean
            ' EmployeeType_id is an Integer, so it goes out as a numeric element. For example,
            ' EmployeeType_id = 3 builds {dataset, 3}, and passing 0 sends a literal 0, not an
            ' absent key.
            Dim results() As Object = Me.Invoke("uiMstEmployeeType_OpenRowDetil", New Object() {dataset, EmployeeType_id})
            ' Index 1 is the DataSet because dataset is the only ByRef parameter.
            dataset = CType(results(1),System.Data.DataSet)
            ' A False result still leaves the dataset from the line above in the caller's
            ' variable.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeType_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal EmployeeType_id As Integer)
            ' Forwards with a Nothing userState.
            Me.uiMstEmployeeType_OpenRowDetilAsync(dataset, EmployeeType_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeType_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal EmployeeType_id As Integer, ByVal userState As Object)
            ' The delegate for the employee-type operation is cached separately from the other
            ' operations', so each event fires only for its own requests.
            If (Me.uiMstEmployeeType_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeType_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstEmployeeType_OpenRowDetilOperationCompleted
            End If
            ' The integer key travels in the same position as in the synchronous call.
            Me.InvokeAsync("uiMstEmployeeType_OpenRowDetil", New Object() {dataset, EmployeeType_id}, Me.uiMstEmployeeType_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeType_OpenRowDetilOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the employee-type result is dropped here.
            If (Not (Me.uiMstEmployeeType_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args take the raw results array, and the Boolean and DataSet keep
                ' their positions 0 and 1.
                RaiseEvent uiMstEmployeeType_OpenRowDetilCompleted(Me, New uiMstEmployeeType_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstgroupschema_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstgroupschema_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal groupschema_id As String) As Boolean
            ' groupschema_id is a String key, unlike the Integer keys of the grade, location,
            ' overtime and employee-type lookups.
            Dim results() As Object = Me.Invoke("uiMstgroupschema_OpenRowDetil", New Object() {dataset, groupschema_id})
            ' The response DataSet replaces whatever DataSet the caller sent.
            dataset = CType(results(1),System.Data.DataSet)
            ' Check this before relying on the returned tables.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstgroupschema_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal groupschema_id As String)
            ' Without a userState, concurrent group-schema requests cannot be told apart in the
            ' handler.
            Me.uiMstgroupschema_OpenRowDetilAsync(dataset, groupschema_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstgroupschema_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal groupschema_id As String, ByVal userState As Object)
            ' The delegate is created on first use and reused afterwards.
            If (Me.uiMstgroupschema_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstgroupschema_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstgroupschema_OpenRowDetilOperationCompleted
            End If
            ' The request is sent in the background and completes through the callback cached just
            ' above.
            Me.InvokeAsync("uiMstgroupschema_OpenRowDetil", New Object() {dataset, groupschema_id}, Me.uiMstgroupschema_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstgroupschema_OpenRowDetilOperationCompleted(ByVal arg As Object)
            ' The completion is surfaced only if a group-schema handler exists.
            If (Not (Me.uiMstgroupschema_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstgroupschema_OpenRowDetilCompleted(Me, New uiMstgroupschema_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGrade_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstGrade_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Grade_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Header lookups send three credential strings after the key. Grade_id = 7 builds
            ' {dataset, 7, username, usernameweb, user_password}, with the key at index 1 and the
            ' strings at 2–4, in signature order.
            Dim results() As Object = Me.Invoke("uiMstGrade_OpenRowHeader", New Object() {dataset, Grade_id, username, usernameweb, user_password})
            ' Although five values were sent, only dataset is ByRef, so results has just two
            ' entries: the Boolean at 0 and the DataSet at 1.
            dataset = CType(results(1),System.Data.DataSet)
            ' The outcome of the grade header lookup as judged by the service.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstGrade_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Grade_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' The three credentials are passed through unchanged, and userState is Nothing.
            Me.uiMstGrade_OpenRowHeaderAsync(dataset, Grade_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstGrade_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Grade_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' This grade-header delegate is separate from the grade-detail one, so each event gets
            ' only its own completions.
            If (Me.uiMstGrade_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstGrade_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstGrade_OpenRowHeaderOperationCompleted
            End If
            ' The credentials travel with every async request; the proxy keeps none of them
            ' between calls.
            Me.InvokeAsync("uiMstGrade_OpenRowHeader", New Object() {dataset, Grade_id, username, usernameweb, user_password}, Me.uiMstGrade_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstGrade_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            ' No handler means the grade header result, including any fault, goes unobserved.
            If (Not (Me.uiMstGrade_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState lets a handler match this completion to the call that started it.
                RaiseEvent uiMstGrade_OpenRowHeaderCompleted(Me, New uiMstGrade_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGrade_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstGrade_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Grade_id As Integer) As Boolean
            ' The grade detail form takes only the key, with no credentials, so the request is
            ' {dataset, Grade_id}.
            Dim results() As Object = Me.Invoke("uiMstGrade_OpenRowDetil", New Object() {dataset, Grade_id})
            ' The detail DataSet from the response replaces the caller's DataSet.
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean is read from the first slot of the response array.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstGrade_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Grade_id As Integer)
            ' Forwards with Nothing as userState.
            Me.uiMstGrade_OpenRowDetilAsync(dataset, Grade_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstGrade_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Grade_id As Integer, ByVal userState As Object)
            ' The grade-detail delegate is created once and cached.
            If (Me.uiMstGrade_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstGrade_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstGrade_OpenRowDetilOperationCompleted
            End If
            ' The two-element array matches the synchronous detail call.
            Me.InvokeAsync("uiMstGrade_OpenRowDetil", New Object() {dataset, Grade_id}, Me.uiMstGrade_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstGrade_OpenRowDetilOperationCompleted(ByVal arg As Object)
            ' Raises the event only when a grade-detail handler is attached.
            If (Not (Me.uiMstGrade_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array holds the Boolean at 0 and the DataSet at 1, as in the
                ' synchronous form.
                RaiseEvent uiMstGrade_OpenRowDetilCompleted(Me, New uiMstGrade_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstLocation_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstLocation_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Location_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Location header uses the five-element layout: the DataSet, the Integer Location_id,
            ' then the three credential strings.
            Dim results() As Object = Me.Invoke("uiMstLocation_OpenRowHeader", New Object() {dataset, Location_id, username, usernameweb, user_password})
            ' Slot 1 holds the returned location DataSet, which replaces the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            ' Reports the service's success flag for the location lookup.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstLocation_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Location_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Credentials pass through; userState is Nothing.
            Me.uiMstLocation_OpenRowHeaderAsync(dataset, Location_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstLocation_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Location_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The location-header callback is created lazily, like the others.
            If (Me.uiMstLocation_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstLocation_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstLocation_OpenRowHeaderOperationCompleted
            End If
            ' The array order must match the signature, because serialization is positional
            ' against the method's parameters.
            Me.InvokeAsync("uiMstLocation_OpenRowHeader", New Object() {dataset, Location_id, username, usernameweb, user_password}, Me.uiMstLocation_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstLocation_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            ' Skips raising when no location-header handler exists.
            If (Not (Me.uiMstLocation_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion in the location-specific event args.
                RaiseEvent uiMstLocation_OpenRowHeaderCompleted(Me, New uiMstLocation_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstOvertime_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstOvertime_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Overtime_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Overtime header sends {dataset, Overtime_id, username, usernameweb, user_password};
            ' for Overtime_id = 12 the 12 sits at index 1.
            Dim results() As Object = Me.Invoke("uiMstOvertime_OpenRowHeader", New Object() {dataset, Overtime_id, username, usernameweb, user_password})
            ' Replaces the caller's DataSet with the response copy.
            dataset = CType(results(1),System.Data.DataSet)
            ' The boxed Boolean from slot 0 is the method's result.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstOvertime_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Overtime_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Convenience overload with no userState.
            Me.uiMstOvertime_OpenRowHeaderAsync(dataset, Overtime_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstOvertime_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Overtime_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The overtime-header delegate is built once and reused.
            If (Me.uiMstOvertime_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstOvertime_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstOvertime_OpenRowHeaderOperationCompleted
            End If
            ' Completes on the context captured when this call was made.
            Me.InvokeAsync("uiMstOvertime_OpenRowHeader", New Object() {dataset, Overtime_id, username, usernameweb, user_password}, Me.uiMstOvertime_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstOvertime_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            ' No handler means the overtime-header outcome goes unobserved.
            If (Not (Me.uiMstOvertime_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes through Results, Error, Cancelled and UserState.
                RaiseEvent uiMstOvertime_OpenRowHeaderCompleted(Me, New uiMstOvertime_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstOvertime_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstOvertime_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Overtime_id As Integer) As Boolean
            ' Overtime detail shares the Overtime_id key with the header but sends no credentials.
            Dim results() As Object = Me.Invoke("uiMstOvertime_OpenRowDetil", New Object() {dataset, Overtime_id})
            ' The detail DataSet comes from slot 1.
            dataset = CType(results(1),System.Data.DataSet)
            ' False here does not undo the reassignment above.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstOvertime_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Overtime_id As Integer)
            ' Forwards with Nothing as userState.
            Me.uiMstOvertime_OpenRowDetilAsync(dataset, Overtime_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstOvertime_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Overtime_id As Integer, ByVal userState As Object)
            ' The overtime-detail delegate is kept apart from the overtime-header one.
            If (Me.uiMstOvertime_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstOvertime_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstOvertime_OpenRowDetilOperationCompleted
            End If
            ' Sends the same two-element array as the synchronous call.
            Me.InvokeAsync("uiMstOvertime_OpenRowDetil", New Object() {dataset, Overtime_id}, Me.uiMstOvertime_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstOvertime_OpenRowDetilOperationCompleted(ByVal arg As Object)
            ' The event is raised only if someone subscribed.
            If (Not (Me.uiMstOvertime_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args wrap the raw results for the overtime-detail event.
                RaiseEvent uiMstOvertime_OpenRowDetilCompleted(Me, New uiMstOvertime_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstPKP_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstPKP_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal PKP_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The PKP header lookup follows the credential-bearing layout, with an Integer PKP_id
            ' at index 1.
            Dim results() As Object = Me.Invoke("uiMstPKP_OpenRowHeader", New Object() {dataset, PKP_id, username, usernameweb, user_password})
            ' The caller's DataSet is replaced by the one in the response.
            dataset = CType(results(1),System.Data.DataSet)
            ' The service's success flag.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstPKP_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal PKP_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Credentials are forwarded, and userState is Nothing.
            Me.uiMstPKP_OpenRowHeaderAsync(dataset, PKP_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstPKP_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal PKP_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The PKP header delegate is created once.
            If (Me.uiMstPKP_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstPKP_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstPKP_OpenRowHeaderOperationCompleted
            End If
            ' Order in the array must track the signature exactly.
            Me.InvokeAsync("uiMstPKP_OpenRowHeader", New Object() {dataset, PKP_id, username, usernameweb, user_password}, Me.uiMstPKP_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstPKP_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            ' Does nothing when no PKP handler is attached.
            If (Not (Me.uiMstPKP_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array keeps its layout, with the Boolean at 0 and the DataSet at 1.
                RaiseEvent uiMstPKP_OpenRowHeaderCompleted(Me, New uiMstPKP_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstShift_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstShift_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Shift_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Shift_id is a String, unlike most header keys here, so it is serialized as text. For
            ' example, Shift_id "A" builds {dataset, "A", username, usernameweb, user_password}.
            Dim results() As Object = Me.Invoke("uiMstShift_OpenRowHeader", New Object() {dataset, Shift_id, username, usernameweb, user_password})
            ' Reassigns the caller's DataSet from slot 1.
            dataset = CType(results(1),System.Data.DataSet)
            ' Returns the service's Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstShift_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Shift_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Passes Nothing as userState.
            Me.uiMstShift_OpenRowHeaderAsync(dataset, Shift_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstShift_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Shift_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The shift-header delegate is cached after the first use.
            If (Me.uiMstShift_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstShift_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstShift_OpenRowHeaderOperationCompleted
            End If
            ' Same five-element array as the synchronous shift call.
            Me.InvokeAsync("uiMstShift_OpenRowHeader", New Object() {dataset, Shift_id, username, usernameweb, user_password}, Me.uiMstShift_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstShift_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            ' Skips raising when no shift handler is attached.
            If (Not (Me.uiMstShift_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion into the shift-specific args.
                RaiseEvent uiMstShift_OpenRowHeaderCompleted(Me, New uiMstShift_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstplaceofbirth_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstplaceofbirth_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal placeofbirth_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Blocks the calling thread until the place-of-birth header response arrives. The
            ' Integer key and the three credentials are sent in signature order.
            Dim results() As Object = Me.Invoke("uiMstplaceofbirth_OpenRowHeader", New Object() {dataset, placeofbirth_id, username, usernameweb, user_password})
            ' As with the other lookups, the response DataSet replaces the caller's reference.
            dataset = CType(results(1),System.Data.DataSet)
            ' The caller checks this flag to know whether the lookup succeeded.
            Return CType(results(0),Boolean)
        End Function
        
    End Class
    
End Namespace
