Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsHRMS

    Partial Public Class wsHRMS02
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts the Division delete without blocking and returns at once. The outcome arrives
        ''' later through the uiMstDivision_DeleteRowCompleted event, which carries back the
        ''' userState given here so that a caller with several deletes in flight can tell which one
        ''' finished.
        ''' </summary>
        Public Overloads Sub uiMstDivision_DeleteRowAsync(ByVal Division_id As String, ByVal userState As Object)
            ' The completion delegate is built on the first async call only and then kept in the
            ' field. Every later call reuses that same instance instead of creating a new delegate
            ' each time.
            If (Me.uiMstDivision_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstDivision_DeleteRowOperationCompleted = AddressOf Me.OnuiMstDivision_DeleteRowOperationCompleted
            End If
            ' The string must match the name of this proxy's synchronous Division delete method.
            ' The protocol reads the SOAP action and namespaces from that method's attribute, so
            ' renaming the function without changing this string breaks the async path as well.
            ' The array holds the single id in the service's parameter order.
            Me.InvokeAsync("uiMstDivision_DeleteRow", New Object() {Division_id}, Me.uiMstDivision_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The framework calls this when the call started above has finished. The arg it passes is
        ''' the completion data of that InvokeAsync call, which is why the cast below is valid.
        ''' </summary>
        Private Sub OnuiMstDivision_DeleteRowOperationCompleted(ByVal arg As Object)
            ' In Visual Basic, Not binds more loosely than Is, so this test reads "the event has
            ' at least one handler". With no handlers, no event args are built and the result is
            ' dropped.
            If (Not (Me.uiMstDivision_DeleteRowCompletedEvent) Is Nothing) Then
                ' The cast gives typed access to the results array, the error, the cancel flag and
                ' the user state that the framework collected for this call.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The four parts are moved into the operation's own event args type. Error holds
                ' any fault from the service or the transport, so a handler should check it, and
                ' Cancelled, before it relies on the result.
                RaiseEvent uiMstDivision_DeleteRowCompleted(Me, New uiMstDivision_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRecruitment_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstRecruitment_DeleteRow(ByVal Recruitment_id As String) As Boolean
            ' Blocks the calling thread until the service replies. A fault from the service comes
            ' back as an exception thrown by Invoke, not as a False result, so False here means
            ' the service itself answered False.
            Dim results() As Object = Me.Invoke("uiMstRecruitment_DeleteRow", New Object() {Recruitment_id})
            ' The service returns a single value, so the response array holds it at index 0. CType
            ' turns a Nothing into False and throws if the value cannot be converted to Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Sub uiMstRecruitment_DeleteRowAsync(ByVal Recruitment_id As String)
            ' This overload forwards Nothing as the user state, so the completion event reports
            ' Nothing in its UserState. Callers who need to match a completion to its call must
            ' use the two-argument overload.
            Me.uiMstRecruitment_DeleteRowAsync(Recruitment_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Sub uiMstRecruitment_DeleteRowAsync(ByVal Recruitment_id As String, ByVal userState As Object)
            ' The delegate is created lazily, once per proxy instance. Each later Recruitment
            ' delete reuses the stored callback, which points at the handler below.
            If (Me.uiMstRecruitment_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstRecruitment_DeleteRowOperationCompleted = AddressOf Me.OnuiMstRecruitment_DeleteRowOperationCompleted
            End If
            ' The method name and the one-element array must match the synchronous Recruitment
            ' delete above, whose attribute supplies the SOAP action used for the request.
            Me.InvokeAsync("uiMstRecruitment_DeleteRow", New Object() {Recruitment_id}, Me.uiMstRecruitment_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler runs after each async Recruitment delete finishes. It only passes the
        ''' outcome on as the matching Completed event and does nothing else with it.
        ''' </summary>
        Private Sub OnuiMstRecruitment_DeleteRowOperationCompleted(ByVal arg As Object)
            ' The handler check skips building event args when nobody has subscribed. In that case
            ' the result, and any error, are discarded without notice.
            If (Not (Me.uiMstRecruitment_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The result, error, cancel flag and user state are copied into the Recruitment
                ' completion args, in that order, for the subscribers.
                RaiseEvent uiMstRecruitment_DeleteRowCompleted(Me, New uiMstRecruitment_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployee_DeleteRow(ByVal Employee_id As String) As Boolean
            ' Sends the employee id as the only argument and waits for the Boolean reply. Because
            ' the call is synchronous, running it on the user interface thread freezes the form
            ' until the service answers.
            Dim results() As Object = Me.Invoke("uiMstEmployee_DeleteRow", New Object() {Employee_id})
            ' The single return value sits at index 0 of the response array. A missing value
            ' becomes False through CType.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Sub uiMstEmployee_DeleteRowAsync(ByVal Employee_id As String)
            ' Forwards to the overload with a user state, passing Nothing, so both async paths
            ' share one body.
            Me.uiMstEmployee_DeleteRowAsync(Employee_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Sub uiMstEmployee_DeleteRowAsync(ByVal Employee_id As String, ByVal userState As Object)
            ' The callback field starts empty and is filled on the first async Employee delete. It
            ' stays set for the life of the proxy.
            If (Me.uiMstEmployee_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstEmployee_DeleteRowOperationCompleted = AddressOf Me.OnuiMstEmployee_DeleteRowOperationCompleted
            End If
            ' This sends the same operation name and argument layout as the synchronous Employee
            ' delete, so both paths reach the same service method.
            Me.InvokeAsync("uiMstEmployee_DeleteRow", New Object() {Employee_id}, Me.uiMstEmployee_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler is the callback stored above. The framework calls it once for each async
        ''' Employee delete.
        ''' </summary>
        Private Sub OnuiMstEmployee_DeleteRowOperationCompleted(ByVal arg As Object)
            ' With no subscribers, the handler skips the cast and does not raise the event.
            If (Not (Me.uiMstEmployee_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raised args carry the service result together with any error. A handler
                ' should read Error first, because a failed call has no usable result.
                RaiseEvent uiMstEmployee_DeleteRowCompleted(Me, New uiMstEmployee_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeTraining_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeTraining_DeleteRow(ByVal Employee_id As String) As Boolean
            ' The only key sent for the training delete is an employee id, not a training id. The
            ' value goes to the service exactly as given.
            Dim results() As Object = Me.Invoke("uiMstEmployeeTraining_DeleteRow", New Object() {Employee_id})
            ' The Boolean return is read from the first and only result slot.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Sub uiMstEmployeeTraining_DeleteRowAsync(ByVal Employee_id As String)
            ' Passes Nothing as the user state to the full overload.
            Me.uiMstEmployeeTraining_DeleteRowAsync(Employee_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Sub uiMstEmployeeTraining_DeleteRowAsync(ByVal Employee_id As String, ByVal userState As Object)
            ' The delegate is created only once and kept for reuse.
            If (Me.uiMstEmployeeTraining_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeTraining_DeleteRowOperationCompleted = AddressOf Me.OnuiMstEmployeeTraining_DeleteRowOperationCompleted
            End If
            ' The operation name must stay in step with the synchronous training delete, whose
            ' attribute defines the SOAP action.
            Me.InvokeAsync("uiMstEmployeeTraining_DeleteRow", New Object() {Employee_id}, Me.uiMstEmployeeTraining_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler turns the framework's completion callback into the typed training-delete
        ''' Completed event.
        ''' </summary>
        Private Sub OnuiMstEmployeeTraining_DeleteRowOperationCompleted(ByVal arg As Object)
            ' With no handlers attached, the result of the call is dropped.
            If (Not (Me.uiMstEmployeeTraining_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results, error, cancel flag and user state are passed through unchanged to
                ' the subscribers.
                RaiseEvent uiMstEmployeeTraining_DeleteRowCompleted(Me, New uiMstEmployeeTraining_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeShift_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeShift_DeleteRow(ByVal EmployeeShift_year As String, ByVal EmployeeShift_month As String) As Boolean
            ' Takes two strings, year and then month, and sends them in that order. Swapping them
            ' in the array would send the month value in the year parameter, because SOAP wrapped
            ' style matches the arguments by position to the method's parameters.
            Dim results() As Object = Me.Invoke("uiMstEmployeeShift_DeleteRow", New Object() {EmployeeShift_year, EmployeeShift_month})
            ' Both keys feed one call, so there is still just one Boolean in the result array.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Sub uiMstEmployeeShift_DeleteRowAsync(ByVal EmployeeShift_year As String, ByVal EmployeeShift_month As String)
            ' Forwards both keys and a Nothing user state to the three-argument overload.
            Me.uiMstEmployeeShift_DeleteRowAsync(EmployeeShift_year, EmployeeShift_month, Nothing)
        End Sub
        
        '''<remarks/>
        Public Sub uiMstEmployeeShift_DeleteRowAsync(ByVal EmployeeShift_year As String, ByVal EmployeeShift_month As String, ByVal userState As Object)
            ' The callback is created on the first async shift delete and then reused.
            If (Me.uiMstEmployeeShift_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeShift_DeleteRowOperationCompleted = AddressOf Me.OnuiMstEmployeeShift_DeleteRowOperationCompleted
            End If
            ' The argument array keeps the same year-then-month order as the synchronous call
            ' above.
            Me.InvokeAsync("uiMstEmployeeShift_DeleteRow", New Object() {EmployeeShift_year, EmployeeShift_month}, Me.uiMstEmployeeShift_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The framework calls this once for each async shift delete.
        ''' </summary>
        Private Sub OnuiMstEmployeeShift_DeleteRowOperationCompleted(ByVal arg As Object)
            ' The event args are built only when a handler is attached.
            If (Not (Me.uiMstEmployeeShift_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The completion args are filled from the framework's results, error, cancel flag
                ' and user state.
                RaiseEvent uiMstEmployeeShift_DeleteRowCompleted(Me, New uiMstEmployeeShift_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeSalary_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeSalary_DeleteRow(ByVal EmployeeSalary_id As String) As Boolean
            ' Sends one salary id and waits for the Boolean reply from the service.
            Dim results() As Object = Me.Invoke("uiMstEmployeeSalary_DeleteRow", New Object() {EmployeeSalary_id})
            ' Index 0 holds the only return value.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Sub uiMstEmployeeSalary_DeleteRowAsync(ByVal EmployeeSalary_id As String)
            ' Uses Nothing as the user state.
            Me.uiMstEmployeeSalary_DeleteRowAsync(EmployeeSalary_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Sub uiMstEmployeeSalary_DeleteRowAsync(ByVal EmployeeSalary_id As String, ByVal userState As Object)
            ' The delegate field is filled once, on the first async call.
            If (Me.uiMstEmployeeSalary_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeSalary_DeleteRowOperationCompleted = AddressOf Me.OnuiMstEmployeeSalary_DeleteRowOperationCompleted
            End If
            ' The name and arguments here must match the synchronous salary delete.
            Me.InvokeAsync("uiMstEmployeeSalary_DeleteRow", New Object() {EmployeeSalary_id}, Me.uiMstEmployeeSalary_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler forwards the salary delete's completion to its subscribers.
        ''' </summary>
        Private Sub OnuiMstEmployeeSalary_DeleteRowOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, nothing is raised.
            If (Not (Me.uiMstEmployeeSalary_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Any error from the call stays inside the args and is not thrown here.
                RaiseEvent uiMstEmployeeSalary_DeleteRowCompleted(Me, New uiMstEmployeeSalary_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeExit_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeExit_DeleteRow(ByVal EmployeeExit_id As String, ByVal Employee_id As String) As Boolean
            ' Sends two ids, the exit id first and then the employee id. The array order must
            ' follow the service's parameter order, so swapping the two would send each id in the
            ' other's parameter.
            Dim results() As Object = Me.Invoke("uiMstEmployeeExit_DeleteRow", New Object() {EmployeeExit_id, Employee_id})
            ' Both ids produce a single Boolean, read from the first slot.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Sub uiMstEmployeeExit_DeleteRowAsync(ByVal EmployeeExit_id As String, ByVal Employee_id As String)
            ' Forwards both ids with a Nothing user state.
            Me.uiMstEmployeeExit_DeleteRowAsync(EmployeeExit_id, Employee_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Sub uiMstEmployeeExit_DeleteRowAsync(ByVal EmployeeExit_id As String, ByVal Employee_id As String, ByVal userState As Object)
            ' The callback is created on first use and kept.
            If (Me.uiMstEmployeeExit_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeExit_DeleteRowOperationCompleted = AddressOf Me.OnuiMstEmployeeExit_DeleteRowOperationCompleted
            End If
            ' The ids are passed in the same exit-then-employee order as the synchronous call.
            Me.InvokeAsync("uiMstEmployeeExit_DeleteRow", New Object() {EmployeeExit_id, Employee_id}, Me.uiMstEmployeeExit_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The framework calls this handler when an async exit delete finishes.
        ''' </summary>
        Private Sub OnuiMstEmployeeExit_DeleteRowOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the handler returns at once.
            If (Not (Me.uiMstEmployeeExit_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results, error, cancel flag and user state go to the exit-delete Completed
                ' event.
                RaiseEvent uiMstEmployeeExit_DeleteRowCompleted(Me, New uiMstEmployeeExit_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeType_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeType_DeleteRow(ByVal EmployeeType_id As String) As Boolean
            ' Sends the employee type id and blocks until the reply arrives.
            Dim results() As Object = Me.Invoke("uiMstEmployeeType_DeleteRow", New Object() {EmployeeType_id})
            ' The single Boolean result is read from index 0.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Sub uiMstEmployeeType_DeleteRowAsync(ByVal EmployeeType_id As String)
            ' Forwards to the overload that takes a user state, passing Nothing.
            Me.uiMstEmployeeType_DeleteRowAsync(EmployeeType_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Sub uiMstEmployeeType_DeleteRowAsync(ByVal EmployeeType_id As String, ByVal userState As Object)
            ' The delegate is created once and reused on later calls.
            If (Me.uiMstEmployeeType_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeType_DeleteRowOperationCompleted = AddressOf Me.OnuiMstEmployeeType_DeleteRowOperationCompleted
            End If
            ' The SOAP action comes from the synchronous type delete, which this name refers to.
            Me.InvokeAsync("uiMstEmployeeType_DeleteRow", New Object() {EmployeeType_id}, Me.uiMstEmployeeType_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler raises the type-delete Completed event when the call ends.
        ''' </summary>
        Private Sub OnuiMstEmployeeType_DeleteRowOperationCompleted(ByVal arg As Object)
            ' Nothing is raised if no handler is attached.
            If (Not (Me.uiMstEmployeeType_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The framework's completion data is passed on unchanged.
                RaiseEvent uiMstEmployeeType_DeleteRowCompleted(Me, New uiMstEmployeeType_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGroupSchema_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstGroupSchema_DeleteRow(ByVal groupschema_id As String) As Boolean
            ' The id parameter is lower case here, but the call still sends it by position as the
            ' only argument.
            Dim results() As Object = Me.Invoke("uiMstGroupSchema_DeleteRow", New Object() {groupschema_id})
            ' The return value is read from the first result slot.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Sub uiMstGroupSchema_DeleteRowAsync(ByVal groupschema_id As String)
            ' Forwards with a Nothing user state.
            Me.uiMstGroupSchema_DeleteRowAsync(groupschema_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Sub uiMstGroupSchema_DeleteRowAsync(ByVal groupschema_id As String, ByVal userState As Object)
            ' The callback is built once per proxy.
            If (Me.uiMstGroupSchema_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstGroupSchema_DeleteRowOperationCompleted = AddressOf Me.OnuiMstGroupSchema_DeleteRowOperationCompleted
            End If
            ' The name must match the synchronous group schema delete.
            Me.InvokeAsync("uiMstGroupSchema_DeleteRow", New Object() {groupschema_id}, Me.uiMstGroupSchema_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler delivers the group schema delete's completion.
        ''' </summary>
        Private Sub OnuiMstGroupSchema_DeleteRowOperationCompleted(ByVal arg As Object)
            ' With no subscribers, the result is dropped.
            If (Not (Me.uiMstGroupSchema_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args carry the result, error, cancel flag and user state.
                RaiseEvent uiMstGroupSchema_DeleteRowCompleted(Me, New uiMstGroupSchema_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGrade_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstGrade_DeleteRow(ByVal Grade_id As String) As Boolean
            ' Sends the grade id and waits for the service's answer.
            Dim results() As Object = Me.Invoke("uiMstGrade_DeleteRow", New Object() {Grade_id})
            ' Index 0 holds the Boolean result.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Sub uiMstGrade_DeleteRowAsync(ByVal Grade_id As String)
            ' Forwards to the full overload with Nothing as the user state.
            Me.uiMstGrade_DeleteRowAsync(Grade_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Sub uiMstGrade_DeleteRowAsync(ByVal Grade_id As String, ByVal userState As Object)
            ' The delegate is created on the first async grade delete.
            If (Me.uiMstGrade_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstGrade_DeleteRowOperationCompleted = AddressOf Me.OnuiMstGrade_DeleteRowOperationCompleted
            End If
            ' The same operation name as the synchronous grade delete.
            Me.InvokeAsync("uiMstGrade_DeleteRow", New Object() {Grade_id}, Me.uiMstGrade_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler raises the grade-delete Completed event.
        ''' </summary>
        Private Sub OnuiMstGrade_DeleteRowOperationCompleted(ByVal arg As Object)
            ' Nothing happens if no handler is attached.
            If (Not (Me.uiMstGrade_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The completion data is passed straight to the subscribers.
                RaiseEvent uiMstGrade_DeleteRowCompleted(Me, New uiMstGrade_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstLocation_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstLocation_DeleteRow(ByVal Location_id As String) As Boolean
            ' Sends the location id and blocks until the reply comes back.
            Dim results() As Object = Me.Invoke("uiMstLocation_DeleteRow", New Object() {Location_id})
            ' The Boolean result is read from slot 0.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Sub uiMstLocation_DeleteRowAsync(ByVal Location_id As String)
            ' Forwards with Nothing as the user state.
            Me.uiMstLocation_DeleteRowAsync(Location_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Sub uiMstLocation_DeleteRowAsync(ByVal Location_id As String, ByVal userState As Object)
            ' The callback is created once and reused.
            If (Me.uiMstLocation_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstLocation_DeleteRowOperationCompleted = AddressOf Me.OnuiMstLocation_DeleteRowOperationCompleted
            End If
            ' The name ties this call to the synchronous location delete's SOAP action.
            Me.InvokeAsync("uiMstLocation_DeleteRow", New Object() {Location_id}, Me.uiMstLocation_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler delivers the location delete's outcome.
        ''' </summary>
        Private Sub OnuiMstLocation_DeleteRowOperationCompleted(ByVal arg As Object)
            ' Skipped when the event has no handlers.
            If (Not (Me.uiMstLocation_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results, error, cancel flag and user state are forwarded.
                RaiseEvent uiMstLocation_DeleteRowCompleted(Me, New uiMstLocation_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstOvertime_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstOvertime_DeleteRow(ByVal Overtime_id As String) As Boolean
            ' Sends one overtime id and waits for the Boolean reply.
            Dim results() As Object = Me.Invoke("uiMstOvertime_DeleteRow", New Object() {Overtime_id})
            ' The single result is read from index 0.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Sub uiMstOvertime_DeleteRowAsync(ByVal Overtime_id As String)
            ' Forwards with Nothing as the user state.
            Me.uiMstOvertime_DeleteRowAsync(Overtime_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Sub uiMstOvertime_DeleteRowAsync(ByVal Overtime_id As String, ByVal userState As Object)
            ' The delegate is built on the first call only.
            If (Me.uiMstOvertime_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstOvertime_DeleteRowOperationCompleted = AddressOf Me.OnuiMstOvertime_DeleteRowOperationCompleted
            End If
            ' The name must stay in step with the synchronous overtime delete.
            Me.InvokeAsync("uiMstOvertime_DeleteRow", New Object() {Overtime_id}, Me.uiMstOvertime_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler raises the overtime-delete Completed event.
        ''' </summary>
        Private Sub OnuiMstOvertime_DeleteRowOperationCompleted(ByVal arg As Object)
            ' Nothing is raised if there are no subscribers.
            If (Not (Me.uiMstOvertime_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The completion data is copied into the overtime args.
                RaiseEvent uiMstOvertime_DeleteRowCompleted(Me, New uiMstOvertime_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstPKP_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstPKP_DeleteRow(ByVal PKP_id As String) As Boolean
            ' Sends the PKP id as the only argument.
            Dim results() As Object = Me.Invoke("uiMstPKP_DeleteRow", New Object() {PKP_id})
            ' The Boolean result is read from the first slot.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Sub uiMstPKP_DeleteRowAsync(ByVal PKP_id As String)
            ' Forwards with Nothing as the user state.
            Me.uiMstPKP_DeleteRowAsync(PKP_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Sub uiMstPKP_DeleteRowAsync(ByVal PKP_id As String, ByVal userState As Object)
            ' The callback is created once per proxy instance.
            If (Me.uiMstPKP_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstPKP_DeleteRowOperationCompleted = AddressOf Me.OnuiMstPKP_DeleteRowOperationCompleted
            End If
            ' Uses the same name and argument as the synchronous PKP delete.
            Me.InvokeAsync("uiMstPKP_DeleteRow", New Object() {PKP_id}, Me.uiMstPKP_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler raises the PKP-delete Completed event.
        ''' </summary>
        Private Sub OnuiMstPKP_DeleteRowOperationCompleted(ByVal arg As Object)
            ' Skipped when nothing is subscribed.
            If (Not (Me.uiMstPKP_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results, error, cancel flag and user state are passed on.
                RaiseEvent uiMstPKP_DeleteRowCompleted(Me, New uiMstPKP_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstShift_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstShift_DeleteRow(ByVal Shift_id As String) As Boolean
            ' Sends the shift id and blocks the caller until the service replies.
            Dim results() As Object = Me.Invoke("uiMstShift_DeleteRow", New Object() {Shift_id})
            ' The single Boolean result is read from index 0.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstShift_DeleteRowAsync(ByVal Shift_id As String)
            ' Forwards to the overload that takes a user state, passing Nothing, so the completion
            ' event reports Nothing as its UserState.
            Me.uiMstShift_DeleteRowAsync(Shift_id, Nothing)
        End Sub
        
    End Class
    
End Namespace
