' Client-side SOAP proxy members that send HR save requests and generic data-fill queries to a
' remote web service and return what it sends back. Each remote operation has a blocking function
' that calls Invoke and unpacks the reply. Most operations also have a pair of asynchronous
' overloads that call InvokeAsync with a callback stored in a field. That callback, a private
' On…OperationCompleted method, wraps the raw InvokeCompletedEventArgs in an operation-specific
' argument object and raises the matching Completed event. Save and fill calls take a DataSet by
' reference, and the blocking forms replace the caller's variable with the DataSet found in the
' reply.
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
        
        ''' <summary>
        ''' Completion callback for the division save. InvokeAsync posts it through the
        ''' AsyncOperation captured when the call started, so with a UI synchronization context it
        ''' runs on the thread that began the call. It raises uiMstDivision_SaveCompleted only when
        ''' a handler is attached, so with no subscriber the reply is dropped here without any
        ''' notice.
        ''' </summary>
        Private Sub OnuiMstDivision_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstDivision_SaveCompletedEvent) Is Nothing) Then
                ' The parameter is typed Object because the callback is a SendOrPostCallback. The
                ' base protocol passes an InvokeCompletedEventArgs here, which is why the direct
                ' cast is expected to hold.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged. If the call
                ' failed, the exception arrives in Error instead of being thrown on this thread,
                ' and Results may not hold a reply.
                RaiseEvent uiMstDivision_SaveCompleted(Me, New uiMstDivision_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRecruitment_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstRecruitment_Save(ByRef objdst As System.Data.DataSet, ByVal Recruitment_id As String, ByVal username As String) As Boolean
            ' Invoke reads the SOAP action and namespaces from the attributes of the proxy method
            ' named by the first argument, so this string must match the method's own name. The
            ' array order must follow the parameter order, because that order sets the request
            ' elements. The call blocks until the reply arrives and throws on a SOAP fault or
            ' transport error.
            Dim results() As Object = Me.Invoke("uiMstRecruitment_Save", New Object() {objdst, Recruitment_id, username})
            ' Element 1 of the reply is the ByRef DataSet as the service returned it. Assigning it
            ' rebinds the caller's variable, so any other reference still held to the DataSet that
            ' was passed in does not see the service's changes.
            objdst = CType(results(1),System.Data.DataSet)
            ' Element 0 is always the web method's own return value, here the Boolean outcome of
            ' the recruitment save. With Option Strict Off, a Nothing at this point would convert
            ' to False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstRecruitment_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Recruitment_id As String, ByVal username As String)
            ' Starts the call with no userState. A call started this way cannot later be singled
            ' out from other calls in flight, for example when passing a userState to CancelAsync.
            Me.uiMstRecruitment_SaveAsync(objdst, Recruitment_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstRecruitment_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Recruitment_id As String, ByVal username As String, ByVal userState As Object)
            ' The delegate is created on the first async call only and kept in the field. Later
            ' calls reuse it instead of building a new one.
            If (Me.uiMstRecruitment_SaveOperationCompleted Is Nothing) Then
                Me.uiMstRecruitment_SaveOperationCompleted = AddressOf Me.OnuiMstRecruitment_SaveOperationCompleted
            End If
            ' Returns at once. Because objdst is ByVal here, the DataSet the service returns
            ' reaches the caller only through the Completed event's arguments and never through
            ' this parameter. The userState passed in is handed back as UserState in those
            ' arguments.
            Me.InvokeAsync("uiMstRecruitment_Save", New Object() {objdst, Recruitment_id, username}, Me.uiMstRecruitment_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstRecruitment_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstRecruitment_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstRecruitment_SaveCompleted(Me, New uiMstRecruitment_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployee_Save(ByRef objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String) As Boolean
            ' The request is built in the order DataSet, employee key, user name, which must match
            ' the signature. The reply array is ordered return value first, then DataSet, as in
            ' the other save calls here.
            Dim results() As Object = Me.Invoke("uiMstEmployee_Save", New Object() {objdst, Employee_id, username})
            ' Rebinds objdst to the DataSet from the reply. A caller that binds the old instance
            ' to a grid or form must rebind to the new one to show what the service returned.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String)
            ' Four-argument overload. It passes Nothing as userState, so the Completed event for
            ' this call reports UserState as Nothing.
            Me.uiMstEmployee_SaveAsync(objdst, Employee_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal userState As Object)
            ' The same once-only delegate caching as the other async calls. Each operation keeps
            ' its own field, so the callbacks of different operations never mix.
            If (Me.uiMstEmployee_SaveOperationCompleted Is Nothing) Then
                Me.uiMstEmployee_SaveOperationCompleted = AddressOf Me.OnuiMstEmployee_SaveOperationCompleted
            End If
            ' The employee save runs in the background. The caller must subscribe to
            ' uiMstEmployee_SaveCompleted before this point to be sure to see the outcome.
            Me.InvokeAsync("uiMstEmployee_Save", New Object() {objdst, Employee_id, username}, Me.uiMstEmployee_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Only raises the event. It does no unpacking of its own, so reading the Boolean and the
        ''' returned DataSet is left to uiMstEmployee_SaveCompletedEventArgs.
        ''' </summary>
        Private Sub OnuiMstEmployee_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployee_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstEmployee_SaveCompleted(Me, New uiMstEmployee_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeShift_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeShift_Save(ByRef objdst As System.Data.DataSet, ByVal Employeeshift_Year As String, ByVal Employeeshift_Month As String, ByVal username As String) As Boolean
            ' The shift save sends its year and month as strings, exactly as given. Nothing is
            ' parsed or checked on this side, so any rules on format or range belong to the
            ' service.
            Dim results() As Object = Me.Invoke("uiMstEmployeeShift_Save", New Object() {objdst, Employeeshift_Year, Employeeshift_Month, username})
            ' The reply layout matches the single-key saves: element 1 is the DataSet, element 0
            ' the Boolean. The extra month parameter changes only the request, not the reply.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeShift_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employeeshift_Year As String, ByVal Employeeshift_Month As String, ByVal username As String)
            ' Forwards all four values plus Nothing. The argument order here must match the
            ' five-argument overload, because both strings sit side by side and a swap would not
            ' be caught by the compiler.
            Me.uiMstEmployeeShift_SaveAsync(objdst, Employeeshift_Year, Employeeshift_Month, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeShift_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employeeshift_Year As String, ByVal Employeeshift_Month As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstEmployeeShift_SaveOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeShift_SaveOperationCompleted = AddressOf Me.OnuiMstEmployeeShift_SaveOperationCompleted
            End If
            ' The year and month go out in the same positions as in the blocking call. The reply
            ' is delivered to OnuiMstEmployeeShift_SaveOperationCompleted.
            Me.InvokeAsync("uiMstEmployeeShift_Save", New Object() {objdst, Employeeshift_Year, Employeeshift_Month, username}, Me.uiMstEmployeeShift_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeShift_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeShift_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the shift-specific event with the forwarded fields. Handlers need the
                ' typed argument class to reach the Boolean and the DataSet inside Results.
                RaiseEvent uiMstEmployeeShift_SaveCompleted(Me, New uiMstEmployeeShift_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnPayroll_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnPayroll_Save(ByRef objdst As System.Data.DataSet, ByVal payroll_Year As String, ByVal payroll_month As String, ByVal username As String) As Boolean
            ' The payroll save follows the shift save's four-value request layout: DataSet, year
            ' string, month string, user name. The year and month are sent unchecked.
            Dim results() As Object = Me.Invoke("uiTrnPayroll_Save", New Object() {objdst, payroll_Year, payroll_month, username})
            ' As with the other saves, the caller's DataSet variable now points at the instance
            ' the service returned.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnPayroll_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal payroll_Year As String, ByVal payroll_month As String, ByVal username As String)
            ' Without a userState, several payroll saves running at once can only be matched to
            ' their results by the order or content of their events.
            Me.uiTrnPayroll_SaveAsync(objdst, payroll_Year, payroll_month, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnPayroll_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal payroll_Year As String, ByVal payroll_month As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiTrnPayroll_SaveOperationCompleted Is Nothing) Then
                Me.uiTrnPayroll_SaveOperationCompleted = AddressOf Me.OnuiTrnPayroll_SaveOperationCompleted
            End If
            ' This passes payroll_month in the third slot. It must stay consistent with the
            ' blocking call so that the service receives the same request either way.
            Me.InvokeAsync("uiTrnPayroll_Save", New Object() {objdst, payroll_Year, payroll_month, username}, Me.uiTrnPayroll_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnPayroll_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnPayroll_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards Cancelled as well. A payroll save stopped through CancelAsync still
                ' raises this event, with Cancelled set to True.
                RaiseEvent uiTrnPayroll_SaveCompleted(Me, New uiTrnPayroll_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeTraining_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeTraining_Save(ByRef objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String) As Boolean
            ' The training save sends the same three values as the employee save, in the same
            ' order. The SOAP action names a different operation, which is the only thing that
            ' sets the two requests apart.
            Dim results() As Object = Me.Invoke("uiMstEmployeeTraining_Save", New Object() {objdst, Employee_id, username})
            ' Element 1 is cast straight to DataSet. If the service returned no DataSet, objdst
            ' becomes Nothing rather than keeping its old value.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeTraining_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String)
            Me.uiMstEmployeeTraining_SaveAsync(objdst, Employee_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeTraining_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstEmployeeTraining_SaveOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeTraining_SaveOperationCompleted = AddressOf Me.OnuiMstEmployeeTraining_SaveOperationCompleted
            End If
            ' Starts the training save in the background. Completion arrives through the callback
            ' cached in uiMstEmployeeTraining_SaveOperationCompleted.
            Me.InvokeAsync("uiMstEmployeeTraining_Save", New Object() {objdst, Employee_id, username}, Me.uiMstEmployeeTraining_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeTraining_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeTraining_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Creates a new argument object for each completion, so handlers may keep it
                ' without it being overwritten by a later call.
                RaiseEvent uiMstEmployeeTraining_SaveCompleted(Me, New uiMstEmployeeTraining_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeSalary_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeSalary_Save(ByRef objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String) As Boolean
            ' The salary save shares the employee-key request shape. As with every blocking call
            ' here, a fault from the service surfaces as an exception from Invoke, not as a False
            ' result.
            Dim results() As Object = Me.Invoke("uiMstEmployeeSalary_Save", New Object() {objdst, Employee_id, username})
            ' The returned DataSet replaces the caller's. Any rows the caller added but the
            ' service left out of its reply are gone from the caller's view.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeSalary_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String)
            Me.uiMstEmployeeSalary_SaveAsync(objdst, Employee_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeSalary_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstEmployeeSalary_SaveOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeSalary_SaveOperationCompleted = AddressOf Me.OnuiMstEmployeeSalary_SaveOperationCompleted
            End If
            ' Starts the salary save in the background. Both overloads end up here, so this is the
            ' one place where the request array is built for async calls.
            Me.InvokeAsync("uiMstEmployeeSalary_Save", New Object() {objdst, Employee_id, username}, Me.uiMstEmployeeSalary_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeSalary_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeSalary_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Error through. Handlers should check it before reading results, since a
                ' failed call carries no reply.
                RaiseEvent uiMstEmployeeSalary_SaveCompleted(Me, New uiMstEmployeeSalary_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeExit_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeExit_Save(ByRef objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String) As Boolean
            ' The exit save uses the same layout: element 0 of the reply is the Boolean, element 1
            ' the DataSet. The two casts below depend on that order.
            Dim results() As Object = Me.Invoke("uiMstEmployeeExit_Save", New Object() {objdst, Employee_id, username})
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeExit_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String)
            Me.uiMstEmployeeExit_SaveAsync(objdst, Employee_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeExit_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstEmployeeExit_SaveOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeExit_SaveOperationCompleted = AddressOf Me.OnuiMstEmployeeExit_SaveOperationCompleted
            End If
            ' Starts the exit save. As with the other async forms, later changes the service makes
            ' to the DataSet do not reach the object passed in; handlers read them from the event.
            Me.InvokeAsync("uiMstEmployeeExit_Save", New Object() {objdst, Employee_id, username}, Me.uiMstEmployeeExit_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeExit_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeExit_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises uiMstEmployeeExit_SaveCompleted. Its argument class is separate from the
                ' employee save's, even though the reply has the same shape.
                RaiseEvent uiMstEmployeeExit_SaveCompleted(Me, New uiMstEmployeeExit_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeType_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeType_Save(ByRef objdst As System.Data.DataSet, ByVal EmployeeType_id As String, ByVal username As String) As Boolean
            ' The employee-type save takes a type key instead of an employee key. The request and
            ' reply are otherwise built and read the same way as the other single-key saves.
            Dim results() As Object = Me.Invoke("uiMstEmployeeType_Save", New Object() {objdst, EmployeeType_id, username})
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeType_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal EmployeeType_id As String, ByVal username As String)
            Me.uiMstEmployeeType_SaveAsync(objdst, EmployeeType_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeType_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal EmployeeType_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstEmployeeType_SaveOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeType_SaveOperationCompleted = AddressOf Me.OnuiMstEmployeeType_SaveOperationCompleted
            End If
            ' The async counterpart of the type save, reported through
            ' OnuiMstEmployeeType_SaveOperationCompleted.
            Me.InvokeAsync("uiMstEmployeeType_Save", New Object() {objdst, EmployeeType_id, username}, Me.uiMstEmployeeType_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeType_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeType_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstEmployeeType_SaveCompleted(Me, New uiMstEmployeeType_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGroupSchema_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstGroupSchema_Save(ByRef objdst As System.Data.DataSet, ByVal GroupSchema_id As String, ByVal username As String) As Boolean
            ' The group-schema save has the same three-value request and two-value reply as the
            ' other single-key saves.
            Dim results() As Object = Me.Invoke("uiMstGroupSchema_Save", New Object() {objdst, GroupSchema_id, username})
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstGroupSchema_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal GroupSchema_id As String, ByVal username As String)
            Me.uiMstGroupSchema_SaveAsync(objdst, GroupSchema_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstGroupSchema_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal GroupSchema_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstGroupSchema_SaveOperationCompleted Is Nothing) Then
                Me.uiMstGroupSchema_SaveOperationCompleted = AddressOf Me.OnuiMstGroupSchema_SaveOperationCompleted
            End If
            ' Starts the group-schema save. The cached delegate in
            ' uiMstGroupSchema_SaveOperationCompleted routes the reply to the callback below.
            Me.InvokeAsync("uiMstGroupSchema_Save", New Object() {objdst, GroupSchema_id, username}, Me.uiMstGroupSchema_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstGroupSchema_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstGroupSchema_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstGroupSchema_SaveCompleted(Me, New uiMstGroupSchema_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HelloWorld", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            ' New Object(-1) {} declares an array with upper bound -1, which has zero elements, so
            ' the request carries no parameters. Element 0 of the reply holds the returned string.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            ' There is no ByRef parameter here, so the reply array holds only the return value,
            ' and only element 0 is read.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HelloWorldAsync()
            Me.HelloWorldAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            If (Me.HelloWorldOperationCompleted Is Nothing) Then
                Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
            End If
            ' Sends the same empty parameter array asynchronously. The string arrives in
            ' HelloWorldCompletedEventArgs, not as a return value.
            Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
        End Sub
        
        Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFill(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The request carries seven values in signature order: DataSet, procedure, criteria,
            ' channel, the two user names and the password, all sent as given. Adding or
            ' reordering parameters requires changing this array and the async overload together.
            Dim results() As Object = Me.Invoke("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password})
            ' The DataSet sent back replaces the one passed in. The caller always reads the fill
            ' result from its own variable after the call, not from the object it handed over.
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean reports the service's outcome. A caller that checks only the DataSet may
            ' overlook a False here.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Forwards the seven fill arguments with Nothing as userState. Callers that start
            ' several fills at once should use the overload that takes a userState, to match each
            ' completion to its request.
            Me.DataFillAsync(dataset, procedure, criteria, channel_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.DataFillOperationCompleted Is Nothing) Then
                Me.DataFillOperationCompleted = AddressOf Me.OnDataFillOperationCompleted
            End If
            ' Builds the same seven-element array as the blocking DataFill. The filled DataSet
            ' comes back only in DataFillCompletedEventArgs.
            Me.InvokeAsync("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password}, Me.DataFillOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises DataFillCompleted on the context captured at call time. That lets a UI
                ' handler bind the returned DataSet directly.
                RaiseEvent DataFillCompleted(Me, New DataFillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillPage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillPage(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Nine values go out in signature order, with the two Integers currpage and page
            ' between criteria and channel_id. The XML serializer writes them as integer elements,
            ' so the positions must match what the service expects.
            Dim results() As Object = Me.Invoke("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password})
            ' As with DataFill, the caller's DataSet variable is replaced by the one in the reply.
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
            ' Builds the same nine-element array as the blocking call. If the two Integer slots
            ' were swapped, no compiler check would catch it.
            Me.InvokeAsync("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password}, Me.DataFillPageOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillPageOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillPageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises DataFillPageCompleted with the forwarded reply, error, cancel flag and
                ' user state.
                RaiseEvent DataFillPageCompleted(Me, New DataFillPageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillLimit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillLimit(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String) As Boolean
            ' Sends five values: DataSet, procedure, criteria, the Integer limit and channel_id.
            ' Unlike DataFill, no user names or password are passed. The reply is read the same
            ' way as the other fills.
            Dim results() As Object = Me.Invoke("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id})
            ' Element 1 is the returned DataSet, which replaces the caller's variable as in the
            ' other fill calls.
            dataset = CType(results(1),System.Data.DataSet)
            ' Element 0 is the Boolean result. An empty or missing value would convert to False
            ' under Option Strict Off.
            Return CType(results(0),Boolean)
        End Function
        
    End Class
    
End Namespace
