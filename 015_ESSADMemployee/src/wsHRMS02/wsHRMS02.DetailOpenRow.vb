' Client-side SOAP calls that open records and their detail rows for employee shift, salary, exit,
' type, group schema, grade, location and overtime data, each exchanging a DataSet with the remote
' service. Most operations come as a synchronous function that calls Invoke and copies the
' returned DataSet back into the caller's ByRef argument, plus two asynchronous overloads that
' call InvokeAsync. The asynchronous path keeps one lazily created callback delegate per operation
' in an instance field. The On...OperationCompleted handlers raise the matching Completed event
' only when a handler is attached. The operation name strings, the order of values in each
' argument array and the indexes read from results must stay in line with the SOAP method
' declarations.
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
        Public Overloads Sub uiMstEmployeeShift_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal EmployeeShift_Month As String, ByVal EmployeeShift_Year As String, ByVal userState As Object)
            ' The callback delegate is created only on the first asynchronous call of this
            ' operation and then reused, so every later call shares the same field and no new
            ' delegate is allocated per request.
            If (Me.uiMstEmployeeShift_OpenRowDetilOperationCompleted Is Nothing) Then
                ' AddressOf binds the handler to this proxy instance, so the completion event is
                ' raised from the same object that started the call.
                Me.uiMstEmployeeShift_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstEmployeeShift_OpenRowDetilOperationCompleted
            End If
            ' InvokeAsync returns at once. The values are serialized in this array order, which
            ' must match the parameter order of the SOAP method named by the string, because the
            ' base protocol looks the operation up by that name. userState is not sent to the
            ' service; it is handed back with the completion so callers can tell concurrent calls
            ' apart.
            Me.InvokeAsync("uiMstEmployeeShift_OpenRowDetil", New Object() {dataset, EmployeeShift_Month, EmployeeShift_Year}, Me.uiMstEmployeeShift_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous call ends, whether it succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnuiMstEmployeeShift_OpenRowDetilOperationCompleted(ByVal arg As Object)
            ' In Visual Basic the hidden field named after the event with Event appended is
            ' Nothing while no handler is subscribed, so with no listener the outcome is dropped
            ' without building event arguments.
            If (Not (Me.uiMstEmployeeShift_OpenRowDetilCompletedEvent) Is Nothing) Then
                ' The base protocol passes its completion data as Object, so it is cast back to
                ' InvokeCompletedEventArgs to reach the fields the event needs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on as received; a fault or a
                ' cancellation reaches subscribers through Error or Cancelled, and nothing is
                ' thrown from this handler.
                RaiseEvent uiMstEmployeeShift_OpenRowDetilCompleted(Me, New uiMstEmployeeShift_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeShift_OpenRowFind", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeShift_OpenRowFind(ByRef dataset As System.Data.DataSet, ByVal EmployeeShift_Month As String, ByVal EmployeeShift_Year As String, ByVal Criteria As String) As Boolean
            ' Invoke blocks until the response arrives and throws when the service returns a SOAP
            ' fault or the request fails. The dataset goes out in the request as well as coming
            ' back, since the parameter is ByRef.
            Dim results() As Object = Me.Invoke("uiMstEmployeeShift_OpenRowFind", New Object() {dataset, EmployeeShift_Month, EmployeeShift_Year, Criteria})
            ' The results array holds the function's return value at index 0, followed by the
            ' ByRef parameters in declaration order. Index 1 is therefore the DataSet from the
            ' response, and the caller's variable is reassigned to it.
            dataset = CType(results(1),System.Data.DataSet)
            ' Index 0 is the Boolean result of the operation. CType turns the boxed value back
            ' into a Boolean for the caller.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeShift_OpenRowFindAsync(ByVal dataset As System.Data.DataSet, ByVal EmployeeShift_Month As String, ByVal EmployeeShift_Year As String, ByVal Criteria As String)
            ' The shorter overload passes Nothing as userState, so the completion event carries no
            ' caller token that would tell this call apart from others of the same operation.
            Me.uiMstEmployeeShift_OpenRowFindAsync(dataset, EmployeeShift_Month, EmployeeShift_Year, Criteria, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeShift_OpenRowFindAsync(ByVal dataset As System.Data.DataSet, ByVal EmployeeShift_Month As String, ByVal EmployeeShift_Year As String, ByVal Criteria As String, ByVal userState As Object)
            ' Same lazy one-time setup of the Find callback field as the other operations. It
            ' keeps the Find completions on their own handler and event.
            If (Me.uiMstEmployeeShift_OpenRowFindOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeShift_OpenRowFindOperationCompleted = AddressOf Me.OnuiMstEmployeeShift_OpenRowFindOperationCompleted
            End If
            ' Criteria is sent as the fourth value, after month and year, matching the
            ' four-parameter order of the synchronous Find function above.
            Me.InvokeAsync("uiMstEmployeeShift_OpenRowFind", New Object() {dataset, EmployeeShift_Month, EmployeeShift_Year, Criteria}, Me.uiMstEmployeeShift_OpenRowFindOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeShift_OpenRowFindOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeShift_OpenRowFindCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Find subscribers get the same results layout as the synchronous function: the
                ' Boolean first, then the DataSet.
                RaiseEvent uiMstEmployeeShift_OpenRowFindCompleted(Me, New uiMstEmployeeShift_OpenRowFindCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeShift_OpenRowDetilTemp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeShift_OpenRowDetilTemp(ByRef dataset As System.Data.DataSet, ByVal EmployeeShift_Month As String, ByVal EmployeeShift_Year As String) As Boolean
            ' The parameters are identical to the shift detail call, but the request goes out
            ' under the Temp operation name and its own SOAP action.
            Dim results() As Object = Me.Invoke("uiMstEmployeeShift_OpenRowDetilTemp", New Object() {dataset, EmployeeShift_Month, EmployeeShift_Year})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeShift_OpenRowDetilTempAsync(ByVal dataset As System.Data.DataSet, ByVal EmployeeShift_Month As String, ByVal EmployeeShift_Year As String)
            Me.uiMstEmployeeShift_OpenRowDetilTempAsync(dataset, EmployeeShift_Month, EmployeeShift_Year, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeShift_OpenRowDetilTempAsync(ByVal dataset As System.Data.DataSet, ByVal EmployeeShift_Month As String, ByVal EmployeeShift_Year As String, ByVal userState As Object)
            If (Me.uiMstEmployeeShift_OpenRowDetilTempOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeShift_OpenRowDetilTempOperationCompleted = AddressOf Me.OnuiMstEmployeeShift_OpenRowDetilTempOperationCompleted
            End If
            ' Month and year travel as strings, so no numeric or range check happens on this side;
            ' whatever text the caller gives is serialized as it is.
            Me.InvokeAsync("uiMstEmployeeShift_OpenRowDetilTemp", New Object() {dataset, EmployeeShift_Month, EmployeeShift_Year}, Me.uiMstEmployeeShift_OpenRowDetilTempOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeShift_OpenRowDetilTempOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeShift_OpenRowDetilTempCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstEmployeeShift_OpenRowDetilTempCompleted(Me, New uiMstEmployeeShift_OpenRowDetilTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeSalary_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeSalary_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String) As Boolean
            ' The employee is identified by a String id here, while the type, grade, location and
            ' overtime calls take an Integer. No local check rejects an empty or Nothing id before
            ' the request is sent.
            Dim results() As Object = Me.Invoke("uiMstEmployeeSalary_OpenRowDetil", New Object() {dataset, Employee_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeSalary_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String)
            Me.uiMstEmployeeSalary_OpenRowDetilAsync(dataset, Employee_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeSalary_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal userState As Object)
            If (Me.uiMstEmployeeSalary_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeSalary_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstEmployeeSalary_OpenRowDetilOperationCompleted
            End If
            ' As in every asynchronous overload here, dataset is ByVal, so the caller's variable
            ' is not updated. The DataSet that comes back is only available from the results
            ' delivered with the completed event.
            Me.InvokeAsync("uiMstEmployeeSalary_OpenRowDetil", New Object() {dataset, Employee_id}, Me.uiMstEmployeeSalary_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeSalary_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeSalary_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstEmployeeSalary_OpenRowDetilCompleted(Me, New uiMstEmployeeSalary_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeSalary_OpenRowRekening", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeSalary_OpenRowRekening(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String) As Boolean
            ' The request has the same two values as the salary detail call but a different
            ' operation name. This means a distinct SOAP action and a distinct Completed event.
            Dim results() As Object = Me.Invoke("uiMstEmployeeSalary_OpenRowRekening", New Object() {dataset, Employee_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeSalary_OpenRowRekeningAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String)
            Me.uiMstEmployeeSalary_OpenRowRekeningAsync(dataset, Employee_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeSalary_OpenRowRekeningAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal userState As Object)
            If (Me.uiMstEmployeeSalary_OpenRowRekeningOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeSalary_OpenRowRekeningOperationCompleted = AddressOf Me.OnuiMstEmployeeSalary_OpenRowRekeningOperationCompleted
            End If
            Me.InvokeAsync("uiMstEmployeeSalary_OpenRowRekening", New Object() {dataset, Employee_id}, Me.uiMstEmployeeSalary_OpenRowRekeningOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeSalary_OpenRowRekeningOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeSalary_OpenRowRekeningCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstEmployeeSalary_OpenRowRekeningCompleted(Me, New uiMstEmployeeSalary_OpenRowRekeningCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeExit_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeExit_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal employee_id As String) As Boolean
            ' The parameter is spelled employee_id in lower case here. With the literal wrapped
            ' binding, parameter names become the XML element names inside the request, so
            ' renaming them changes what the service receives.
            Dim results() As Object = Me.Invoke("uiMstEmployeeExit_OpenRowDetil", New Object() {dataset, employee_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeExit_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String)
            ' Forwards to the full overload with Nothing as userState; the exit detail completion
            ' then carries no caller token.
            Me.uiMstEmployeeExit_OpenRowDetilAsync(dataset, employee_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeExit_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal userState As Object)
            If (Me.uiMstEmployeeExit_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeExit_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstEmployeeExit_OpenRowDetilOperationCompleted
            End If
            Me.InvokeAsync("uiMstEmployeeExit_OpenRowDetil", New Object() {dataset, employee_id}, Me.uiMstEmployeeExit_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeExit_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeExit_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstEmployeeExit_OpenRowDetilCompleted(Me, New uiMstEmployeeExit_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeType_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeType_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal EmployeeType_id As Integer) As Boolean
            ' EmployeeType_id is an Integer and is boxed into the Object array; it is written into
            ' the request as an XML integer rather than as text.
            Dim results() As Object = Me.Invoke("uiMstEmployeeType_OpenRowDetil", New Object() {dataset, EmployeeType_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeType_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal EmployeeType_id As Integer)
            Me.uiMstEmployeeType_OpenRowDetilAsync(dataset, EmployeeType_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeType_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal EmployeeType_id As Integer, ByVal userState As Object)
            If (Me.uiMstEmployeeType_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeType_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstEmployeeType_OpenRowDetilOperationCompleted
            End If
            ' The boxed Integer id and the dataset are the only two values sent; userState stays
            ' on the client side.
            Me.InvokeAsync("uiMstEmployeeType_OpenRowDetil", New Object() {dataset, EmployeeType_id}, Me.uiMstEmployeeType_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeType_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeType_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstEmployeeType_OpenRowDetilCompleted(Me, New uiMstEmployeeType_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstgroupschema_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstgroupschema_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal groupschema_id As String) As Boolean
            ' The lower-case spelling of groupschema is part of both the operation name and the
            ' SOAP action. The string given to Invoke must match the method name exactly, or the
            ' base protocol cannot find the operation.
            Dim results() As Object = Me.Invoke("uiMstgroupschema_OpenRowDetil", New Object() {dataset, groupschema_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstgroupschema_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal groupschema_id As String)
            Me.uiMstgroupschema_OpenRowDetilAsync(dataset, groupschema_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstgroupschema_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal groupschema_id As String, ByVal userState As Object)
            If (Me.uiMstgroupschema_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstgroupschema_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstgroupschema_OpenRowDetilOperationCompleted
            End If
            ' Same two-value request as the group schema synchronous call, with completion routed
            ' to its own handler field.
            Me.InvokeAsync("uiMstgroupschema_OpenRowDetil", New Object() {dataset, groupschema_id}, Me.uiMstgroupschema_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstgroupschema_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstgroupschema_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstgroupschema_OpenRowDetilCompleted(Me, New uiMstgroupschema_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGrade_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstGrade_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Grade_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Header calls send three more strings after the id: username, usernameweb and
            ' user_password, in that order. They travel in the SOAP body as ordinary parameters,
            ' so callers must supply them on every request.
            Dim results() As Object = Me.Invoke("uiMstGrade_OpenRowHeader", New Object() {dataset, Grade_id, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstGrade_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Grade_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' The forwarding overload passes all five call values unchanged and only adds Nothing
            ' for userState.
            Me.uiMstGrade_OpenRowHeaderAsync(dataset, Grade_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstGrade_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Grade_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstGrade_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstGrade_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstGrade_OpenRowHeaderOperationCompleted
            End If
            ' The five values keep the same order as the synchronous header call. Swapping two of
            ' the user strings would silently send them under each other's element names.
            Me.InvokeAsync("uiMstGrade_OpenRowHeader", New Object() {dataset, Grade_id, username, usernameweb, user_password}, Me.uiMstGrade_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstGrade_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstGrade_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Grade header subscribers receive the Boolean and the DataSet in the same result
                ' positions as the synchronous call.
                RaiseEvent uiMstGrade_OpenRowHeaderCompleted(Me, New uiMstGrade_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGrade_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstGrade_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Grade_id As Integer) As Boolean
            ' Grade detail sends only the Integer id, without the three user strings that the
            ' grade header call needs.
            Dim results() As Object = Me.Invoke("uiMstGrade_OpenRowDetil", New Object() {dataset, Grade_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstGrade_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Grade_id As Integer)
            ' Defaults userState to Nothing for callers that do not need to match completions to
            ' requests.
            Me.uiMstGrade_OpenRowDetilAsync(dataset, Grade_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstGrade_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Grade_id As Integer, ByVal userState As Object)
            If (Me.uiMstGrade_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstGrade_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstGrade_OpenRowDetilOperationCompleted
            End If
            ' The grade detail completion is kept apart from the grade header completion by its
            ' own callback field and event.
            Me.InvokeAsync("uiMstGrade_OpenRowDetil", New Object() {dataset, Grade_id}, Me.uiMstGrade_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstGrade_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstGrade_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstGrade_OpenRowDetilCompleted(Me, New uiMstGrade_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstLocation_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstLocation_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Location_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Uses the same five-value shape as the grade header call, with Location_id in the id
            ' position.
            Dim results() As Object = Me.Invoke("uiMstLocation_OpenRowHeader", New Object() {dataset, Location_id, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstLocation_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Location_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Only adds Nothing as userState; the location header request itself is unchanged.
            Me.uiMstLocation_OpenRowHeaderAsync(dataset, Location_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstLocation_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Location_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstLocation_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstLocation_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstLocation_OpenRowHeaderOperationCompleted
            End If
            ' Location header requests go out asynchronously with the three user strings after the
            ' id, just as in the synchronous form.
            Me.InvokeAsync("uiMstLocation_OpenRowHeader", New Object() {dataset, Location_id, username, usernameweb, user_password}, Me.uiMstLocation_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstLocation_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstLocation_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Location header subscribers get Results, Error, Cancelled and UserState exactly
                ' as the base protocol reported them.
                RaiseEvent uiMstLocation_OpenRowHeaderCompleted(Me, New uiMstLocation_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstOvertime_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstOvertime_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Overtime_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The overtime header follows the same header pattern: an Integer id followed by the
            ' three user strings. The Boolean comes from index 0 and the DataSet from index 1.
            Dim results() As Object = Me.Invoke("uiMstOvertime_OpenRowHeader", New Object() {dataset, Overtime_id, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstOvertime_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Overtime_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' The shorter overtime overload forwards all five values and supplies Nothing as
            ' userState.
            Me.uiMstOvertime_OpenRowHeaderAsync(dataset, Overtime_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstOvertime_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Overtime_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstOvertime_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstOvertime_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstOvertime_OpenRowHeaderOperationCompleted
            End If
            ' As with the other header operations, userState follows the five call values and is
            ' not sent to the service; it only comes back with the completion.
            Me.InvokeAsync("uiMstOvertime_OpenRowHeader", New Object() {dataset, Overtime_id, username, usernameweb, user_password}, Me.uiMstOvertime_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
    End Class
        
End Namespace
