Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsHRMS
    
    Partial Public Class wsHRMS02
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeReminder_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeReminder_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal employee_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Invoke blocks until the response arrives. The string must match this method's name,
            ' because the base class looks up the SOAP attribute of the method with that name. The
            ' array order must follow the parameter list, since the Wrapped Literal style writes
            ' each value as an element named after its parameter. A SOAP fault or a transport
            ' failure is thrown from here, so neither assignment below runs.
            Dim results() As Object = Me.Invoke("uiMstEmployeeReminder_OpenRowHeader", New Object() {dataset, employee_id, username, usernameweb, user_password})
            ' Invoke returns the return value first and then the ByRef parameters in declaration
            ' order, so index 1 is the DataSet from the response. The caller's variable is rebound
            ' to it, and if the response carries no DataSet the variable becomes Nothing.
            dataset = CType(results(1),System.Data.DataSet)
            ' Index 0 is the service's Boolean result; CType of Nothing gives False, so a missing
            ' return element reads as False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeReminder_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Passing Nothing as userState leaves the completed event with no tag to tell this
            ' call apart from other calls of the same operation still running on this proxy.
            Me.uiMstEmployeeReminder_OpenRowHeaderAsync(dataset, employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeReminder_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The callback delegate is built on first asynchronous use and kept in the field, so
            ' later calls reuse one instance instead of creating a new one each time.
            If (Me.uiMstEmployeeReminder_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeReminder_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstEmployeeReminder_OpenRowHeaderOperationCompleted
            End If
            ' Here dataset is ByVal, so the DataSet the server returns never reaches the caller's
            ' variable and is only reachable through the completed event. The field filled above
            ' is the callback that routes completion to the method below, and the base class
            ' raises it through the synchronization context captured when this call starts.
            Me.InvokeAsync("uiMstEmployeeReminder_OpenRowHeader", New Object() {dataset, employee_id, username, usernameweb, user_password}, Me.uiMstEmployeeReminder_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeReminder_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            ' The test reads the event's implicit backing field, so with no handler attached the
            ' completion, including any error it carries, is dropped without notice.
            If (Not (Me.uiMstEmployeeReminder_OpenRowHeaderCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, so the cast holds
                ' for calls started above; any other argument type would throw
                ' InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results keeps the synchronous layout, Boolean at 0 and DataSet at 1, and Error,
                ' Cancelled and UserState pass through unchanged, so the handler can see whether
                ' the call failed or was cancelled and which call it belongs to.
                RaiseEvent uiMstEmployeeReminder_OpenRowHeaderCompleted(Me, New uiMstEmployeeReminder_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRecruitment_OpenRowTrainingExp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstRecruitment_OpenRowTrainingExp(ByRef dataset As System.Data.DataSet, ByVal Recruitment_id As String) As Boolean
            ' Same round trip as the reminder call, but keyed only by a String Recruitment_id and
            ' sending no user name or password elements, so the array holds just two values in
            ' that order.
            Dim results() As Object = Me.Invoke("uiMstRecruitment_OpenRowTrainingExp", New Object() {dataset, Recruitment_id})
            ' The response DataSet replaces whatever the caller passed in; data held only in the
            ' old instance is not merged into the new one by this line.
            dataset = CType(results(1),System.Data.DataSet)
            ' A True result and a filled DataSet arrive together in one response, so callers can
            ' test the Boolean before reading the rows.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstRecruitment_OpenRowTrainingExpAsync(ByVal dataset As System.Data.DataSet, ByVal Recruitment_id As String)
            ' Forwards to the three-argument overload with no userState, which is enough when only
            ' one such call is running at a time.
            Me.uiMstRecruitment_OpenRowTrainingExpAsync(dataset, Recruitment_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstRecruitment_OpenRowTrainingExpAsync(ByVal dataset As System.Data.DataSet, ByVal Recruitment_id As String, ByVal userState As Object)
            ' This delegate field belongs to this operation alone, so completions of different
            ' operations never go through each other's handlers.
            If (Me.uiMstRecruitment_OpenRowTrainingExpOperationCompleted Is Nothing) Then
                Me.uiMstRecruitment_OpenRowTrainingExpOperationCompleted = AddressOf Me.OnuiMstRecruitment_OpenRowTrainingExpOperationCompleted
            End If
            ' The name passed here is the synchronous method's, so the SOAP action and namespaces
            ' in its attribute also govern the asynchronous request.
            Me.InvokeAsync("uiMstRecruitment_OpenRowTrainingExp", New Object() {dataset, Recruitment_id}, Me.uiMstRecruitment_OpenRowTrainingExpOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstRecruitment_OpenRowTrainingExpOperationCompleted(ByVal arg As Object)
            ' As with every handler here, a missing subscriber means an error from the service
            ' goes unreported.
            If (Not (Me.uiMstRecruitment_OpenRowTrainingExpCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args are built from the raw arrays here, so any typed access to the
                ' DataSet must use index 1 of Results.
                RaiseEvent uiMstRecruitment_OpenRowTrainingExpCompleted(Me, New uiMstRecruitment_OpenRowTrainingExpCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_OpenRowTrainingExp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployee_OpenRowTrainingExp(ByRef dataset As System.Data.DataSet, ByVal employee_id As String) As Boolean
            ' Same shape as the recruitment call, with the key renamed employee_id; that name
            ' becomes the request element, so renaming the parameter changes the wire message. It
            ' is a String here, while the reminder call sends it as an Integer.
            Dim results() As Object = Me.Invoke("uiMstEmployee_OpenRowTrainingExp", New Object() {dataset, employee_id})
            ' Rebinding happens only after a successful response; if Invoke throws, the caller
            ' keeps its original DataSet reference.
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean comes from the first element of the response wrapper, independent of
            ' whether the DataSet holds any rows.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowTrainingExpAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String)
            ' The shorter overload exists only to supply Nothing as userState; both overloads end
            ' in the same InvokeAsync call.
            Me.uiMstEmployee_OpenRowTrainingExpAsync(dataset, employee_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowTrainingExpAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal userState As Object)
            ' The check-then-assign is not locked, but two racing calls would both store a
            ' delegate to the same method, so completion still reaches the same place.
            If (Me.uiMstEmployee_OpenRowTrainingExpOperationCompleted Is Nothing) Then
                Me.uiMstEmployee_OpenRowTrainingExpOperationCompleted = AddressOf Me.OnuiMstEmployee_OpenRowTrainingExpOperationCompleted
            End If
            ' The array order, dataset then employee_id, must match the synchronous method's
            ' parameter list, because the metadata looked up by the name in the first argument is
            ' used to write the request.
            Me.InvokeAsync("uiMstEmployee_OpenRowTrainingExp", New Object() {dataset, employee_id}, Me.uiMstEmployee_OpenRowTrainingExpOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployee_OpenRowTrainingExpOperationCompleted(ByVal arg As Object)
            ' The handler runs only for calls started through the asynchronous overloads; the
            ' synchronous method never raises this event.
            If (Not (Me.uiMstEmployee_OpenRowTrainingExpCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The new args object carries the completion data to subscribers, with sender set
                ' to this proxy instance.
                RaiseEvent uiMstEmployee_OpenRowTrainingExpCompleted(Me, New uiMstEmployee_OpenRowTrainingExpCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRecruitment_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstRecruitment_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Recruitment_id As String) As Boolean
            ' This operation takes the same arguments as uiMstRecruitment_OpenRowTrainingExp and
            ' differs only in the SOAP action and method name, so mixing up the two strings would
            ' silently call the other service method.
            Dim results() As Object = Me.Invoke("uiMstRecruitment_OpenRowDetil", New Object() {dataset, Recruitment_id})
            ' Only the DataSet from index 1 is kept; the outgoing DataSet was written into the
            ' request but is replaced here.
            dataset = CType(results(1),System.Data.DataSet)
            ' An exception from Invoke skips this return, so a False result always comes from the
            ' service's own answer or a missing element, never from a transport failure.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstRecruitment_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Recruitment_id As String)
            ' Callers that need to match results to requests should use the overload with
            ' userState instead.
            Me.uiMstRecruitment_OpenRowDetilAsync(dataset, Recruitment_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstRecruitment_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Recruitment_id As String, ByVal userState As Object)
            ' The delegate is stored per proxy instance, so separate proxy instances each build
            ' their own.
            If (Me.uiMstRecruitment_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstRecruitment_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstRecruitment_OpenRowDetilOperationCompleted
            End If
            ' Returns at once; the outcome arrives only through
            ' uiMstRecruitment_OpenRowDetilCompleted, so a caller that attached no handler never
            ' learns the result.
            Me.InvokeAsync("uiMstRecruitment_OpenRowDetil", New Object() {dataset, Recruitment_id}, Me.uiMstRecruitment_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstRecruitment_OpenRowDetilOperationCompleted(ByVal arg As Object)
            ' Testing the field before RaiseEvent also avoids building event args when nothing
            ' would receive them.
            If (Not (Me.uiMstRecruitment_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is passed on as given by the base class, so a handler can tell a
                ' cancelled call from a finished one.
                RaiseEvent uiMstRecruitment_OpenRowDetilCompleted(Me, New uiMstRecruitment_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployee_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal employee_id As String) As Boolean
            ' Same request shape as uiMstEmployee_OpenRowTrainingExp under a different action
            ' name; both send employee_id as a String element.
            Dim results() As Object = Me.Invoke("uiMstEmployee_OpenRowDetil", New Object() {dataset, employee_id})
            ' The caller's DataSet variable is overwritten even when the service returns False, so
            ' a failed lookup can leave the caller holding Nothing or an empty set.
            dataset = CType(results(1),System.Data.DataSet)
            ' CType on a boxed Boolean simply unboxes it; any other type at index 0 would throw
            ' here.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String)
            ' The overload only adds a Nothing userState and passes the same two values through.
            Me.uiMstEmployee_OpenRowDetilAsync(dataset, employee_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal userState As Object)
            ' The field must hold the delegate before InvokeAsync below, because that delegate is
            ' what routes completion to the handler.
            If (Me.uiMstEmployee_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstEmployee_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstEmployee_OpenRowDetilOperationCompleted
            End If
            ' The DataSet sent in the request is the caller's instance; the one the service
            ' returns appears only in the completed event.
            Me.InvokeAsync("uiMstEmployee_OpenRowDetil", New Object() {dataset, employee_id}, Me.uiMstEmployee_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployee_OpenRowDetilOperationCompleted(ByVal arg As Object)
            ' With no subscriber the results are discarded, and the DataSet built from the
            ' response becomes unreachable.
            If (Not (Me.uiMstEmployee_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied from the base class's args
                ' into the operation-specific args type for subscribers.
                RaiseEvent uiMstEmployee_OpenRowDetilCompleted(Me, New uiMstEmployee_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_OpenRowContract", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployee_OpenRowContract(ByRef dataset As System.Data.DataSet, ByVal employee_id As String) As Boolean
            ' Same request as the other employee_id operations, sent under the contract action, so
            ' the service decides which data fills the returned DataSet.
            Dim results() As Object = Me.Invoke("uiMstEmployee_OpenRowContract", New Object() {dataset, employee_id})
            ' As elsewhere, the response DataSet replaces the reference the caller passed, so
            ' callers should read rows from their variable only after this call returns.
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean is returned only after the DataSet assignment, so both results are in
            ' place when the call ends.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowContractAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String)
            ' Delegates to the full overload with Nothing as userState.
            Me.uiMstEmployee_OpenRowContractAsync(dataset, employee_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowContractAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal userState As Object)
            ' The lazy creation uses the same field and handler pair as every later contract call
            ' on this proxy.
            If (Me.uiMstEmployee_OpenRowContractOperationCompleted Is Nothing) Then
                Me.uiMstEmployee_OpenRowContractOperationCompleted = AddressOf Me.OnuiMstEmployee_OpenRowContractOperationCompleted
            End If
            ' Completion is posted back through the context captured here, so a call started on a
            ' UI thread has its event raised there too.
            Me.InvokeAsync("uiMstEmployee_OpenRowContract", New Object() {dataset, employee_id}, Me.uiMstEmployee_OpenRowContractOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployee_OpenRowContractOperationCompleted(ByVal arg As Object)
            ' The reference test against the backing field is the only guard; the cast and
            ' RaiseEvent run only when a handler exists.
            If (Not (Me.uiMstEmployee_OpenRowContractCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array is passed whole, so handlers find the Boolean at index 0 and
                ' the DataSet at index 1.
                RaiseEvent uiMstEmployee_OpenRowContractCompleted(Me, New uiMstEmployee_OpenRowContractCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeTraining_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeTraining_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String) As Boolean
            ' The key parameter is spelled Employee_id here, with a capital E, and that spelling
            ' is the request element name, which may differ in case from the employee_id the other
            ' operations send.
            Dim results() As Object = Me.Invoke("uiMstEmployeeTraining_OpenRowDetil", New Object() {dataset, Employee_id})
            ' Replaces the caller's DataSet with the one deserialized from the training-detail
            ' response.
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean and the DataSet come from the same response, so they always describe the
            ' same request.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeTraining_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String)
            ' The shorter overload passes Nothing for userState, as the other two-argument
            ' overloads do.
            Me.uiMstEmployeeTraining_OpenRowDetilAsync(dataset, Employee_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeTraining_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal userState As Object)
            ' Creates the delegate once and then reuses it for every later training-detail call on
            ' this proxy.
            If (Me.uiMstEmployeeTraining_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeTraining_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstEmployeeTraining_OpenRowDetilOperationCompleted
            End If
            ' The element order, dataset then Employee_id, follows the synchronous method's
            ' parameters, which the base class uses to write the request.
            Me.InvokeAsync("uiMstEmployeeTraining_OpenRowDetil", New Object() {dataset, Employee_id}, Me.uiMstEmployeeTraining_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeTraining_OpenRowDetilOperationCompleted(ByVal arg As Object)
            ' Unsubscribed completions are discarded, including errors raised by the service.
            If (Not (Me.uiMstEmployeeTraining_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raised args carry the raw results and state exactly as the base class
                ' produced them.
                RaiseEvent uiMstEmployeeTraining_OpenRowDetilCompleted(Me, New uiMstEmployeeTraining_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeShift_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeShift_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal EmployeeShift_Month As String, ByVal EmployeeShift_Year As String) As Boolean
            ' This operation takes no employee key; it sends month and year as two separate String
            ' elements, in that order, and the order must match the parameter list. How the
            ' strings are formatted is left to the caller and the service.
            Dim results() As Object = Me.Invoke("uiMstEmployeeShift_OpenRowDetil", New Object() {dataset, EmployeeShift_Month, EmployeeShift_Year})
            ' The returned DataSet replaces the caller's one just as in the other detail calls.
            dataset = CType(results(1),System.Data.DataSet)
            ' A False result can come with a DataSet still set, so callers decide for themselves
            ' how to treat the pair.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeShift_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal EmployeeShift_Month As String, ByVal EmployeeShift_Year As String)
            ' Forwards month and year unchanged with no userState.
            Me.uiMstEmployeeShift_OpenRowDetilAsync(dataset, EmployeeShift_Month, EmployeeShift_Year, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeShift_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal EmployeeShift_Month As String, ByVal EmployeeShift_Year As String, ByVal userState As Object)
            ' The shift operations each have their own delegate field, so the detail, find and
            ' temp calls complete through separate handlers.
            If (Me.uiMstEmployeeShift_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeShift_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstEmployeeShift_OpenRowDetilOperationCompleted
            End If
            ' The three values must keep the order dataset, month, year to line up with the
            ' synchronous method's parameters.
            Me.InvokeAsync("uiMstEmployeeShift_OpenRowDetil", New Object() {dataset, EmployeeShift_Month, EmployeeShift_Year}, Me.uiMstEmployeeShift_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeShift_OpenRowDetilOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the result of a shift detail request is lost.
            If (Not (Me.uiMstEmployeeShift_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the same month-and-year response layout as the synchronous
                ' call.
                RaiseEvent uiMstEmployeeShift_OpenRowDetilCompleted(Me, New uiMstEmployeeShift_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeShift_OpenRowFind", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeShift_OpenRowFind(ByRef dataset As System.Data.DataSet, ByVal EmployeeShift_Month As String, ByVal EmployeeShift_Year As String, ByVal Criteria As String) As Boolean
            ' Adds a fourth String, Criteria, after month and year; it is sent as one more
            ' element, and the shown code does not check or reshape it, so filtering depends
            ' entirely on how the service reads it.
            Dim results() As Object = Me.Invoke("uiMstEmployeeShift_OpenRowFind", New Object() {dataset, EmployeeShift_Month, EmployeeShift_Year, Criteria})
            ' The DataSet from the response replaces the caller's reference, whatever Criteria was
            ' sent.
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean at index 0 is returned as is; an empty result set and a False result are
            ' separate signals.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeShift_OpenRowFindAsync(ByVal dataset As System.Data.DataSet, ByVal EmployeeShift_Month As String, ByVal EmployeeShift_Year As String, ByVal Criteria As String)
            ' Passes all four request values plus Nothing as userState to the full overload.
            Me.uiMstEmployeeShift_OpenRowFindAsync(dataset, EmployeeShift_Month, EmployeeShift_Year, Criteria, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeShift_OpenRowFindAsync(ByVal dataset As System.Data.DataSet, ByVal EmployeeShift_Month As String, ByVal EmployeeShift_Year As String, ByVal Criteria As String, ByVal userState As Object)
            ' Lazy creation of the find-specific completion delegate, reused for later find calls
            ' on this proxy.
            If (Me.uiMstEmployeeShift_OpenRowFindOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeShift_OpenRowFindOperationCompleted = AddressOf Me.OnuiMstEmployeeShift_OpenRowFindOperationCompleted
            End If
            ' Four request values go in the array in declaration order, with Criteria last,
            ' matching the synchronous signature.
            Me.InvokeAsync("uiMstEmployeeShift_OpenRowFind", New Object() {dataset, EmployeeShift_Month, EmployeeShift_Year, Criteria}, Me.uiMstEmployeeShift_OpenRowFindOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeShift_OpenRowFindOperationCompleted(ByVal arg As Object)
            ' The handler is skipped when no listener is attached, so a caller must subscribe
            ' before starting the call.
            If (Not (Me.uiMstEmployeeShift_OpenRowFindCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the find results and call state on to subscribers unchanged.
                RaiseEvent uiMstEmployeeShift_OpenRowFindCompleted(Me, New uiMstEmployeeShift_OpenRowFindCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeShift_OpenRowDetilTemp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeShift_OpenRowDetilTemp(ByRef dataset As System.Data.DataSet, ByVal EmployeeShift_Month As String, ByVal EmployeeShift_Year As String) As Boolean
            ' Same month and year request as uiMstEmployeeShift_OpenRowDetil, sent under its own
            ' action, so the service can fill the DataSet from a different source.
            Dim results() As Object = Me.Invoke("uiMstEmployeeShift_OpenRowDetilTemp", New Object() {dataset, EmployeeShift_Month, EmployeeShift_Year})
            ' The caller's DataSet is replaced by the deserialized response here, as in the
            ' non-temp detail call.
            dataset = CType(results(1),System.Data.DataSet)
            ' Returns the service's Boolean from index 0 once the DataSet assignment is done.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeShift_OpenRowDetilTempAsync(ByVal dataset As System.Data.DataSet, ByVal EmployeeShift_Month As String, ByVal EmployeeShift_Year As String)
            ' Forwards with no userState, so concurrent temp calls cannot be told apart in the
            ' event.
            Me.uiMstEmployeeShift_OpenRowDetilTempAsync(dataset, EmployeeShift_Month, EmployeeShift_Year, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeShift_OpenRowDetilTempAsync(ByVal dataset As System.Data.DataSet, ByVal EmployeeShift_Month As String, ByVal EmployeeShift_Year As String, ByVal userState As Object)
            ' Creates the delegate for this operation only on its first asynchronous call.
            If (Me.uiMstEmployeeShift_OpenRowDetilTempOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeShift_OpenRowDetilTempOperationCompleted = AddressOf Me.OnuiMstEmployeeShift_OpenRowDetilTempOperationCompleted
            End If
            ' The synchronous method's name, not the Async one's, selects the SOAP metadata for
            ' this request.
            Me.InvokeAsync("uiMstEmployeeShift_OpenRowDetilTemp", New Object() {dataset, EmployeeShift_Month, EmployeeShift_Year}, Me.uiMstEmployeeShift_OpenRowDetilTempOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeShift_OpenRowDetilTempOperationCompleted(ByVal arg As Object)
            ' Completions with no subscriber end here without raising anything.
            If (Not (Me.uiMstEmployeeShift_OpenRowDetilTempCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The temp-detail args wrap the same four pieces of completion data as every other
                ' operation in this class.
                RaiseEvent uiMstEmployeeShift_OpenRowDetilTempCompleted(Me, New uiMstEmployeeShift_OpenRowDetilTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeSalary_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeSalary_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String) As Boolean
            ' Sends a single String Employee_id under the salary action; the reply DataSet comes
            ' back at index 1, as in every operation here.
            Dim results() As Object = Me.Invoke("uiMstEmployeeSalary_OpenRowDetil", New Object() {dataset, Employee_id})
            ' After this line the caller's variable refers to the salary DataSet from the service,
            ' or Nothing if the response lacked one.
            dataset = CType(results(1),System.Data.DataSet)
            ' Returns the Boolean last so that the ByRef DataSet is already set when the caller
            ' checks it.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeSalary_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String)
            ' Supplies Nothing as userState and forwards the employee id unchanged.
            Me.uiMstEmployeeSalary_OpenRowDetilAsync(dataset, Employee_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeSalary_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal userState As Object)
            ' The field is created once per proxy and then reused by every later salary call.
            If (Me.uiMstEmployeeSalary_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeSalary_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstEmployeeSalary_OpenRowDetilOperationCompleted
            End If
            ' Returns immediately, and the salary DataSet reaches the caller only through
            ' uiMstEmployeeSalary_OpenRowDetilCompleted.
            Me.InvokeAsync("uiMstEmployeeSalary_OpenRowDetil", New Object() {dataset, Employee_id}, Me.uiMstEmployeeSalary_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeSalary_OpenRowDetilOperationCompleted(ByVal arg As Object)
            ' The handler acts only when a subscriber exists, so an unhandled error from the
            ' salary call is never seen.
            If (Not (Me.uiMstEmployeeSalary_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw results, error, cancel flag and caller's state in the
                ' salary-specific event args and raises them with this proxy as sender.
                RaiseEvent uiMstEmployeeSalary_OpenRowDetilCompleted(Me, New uiMstEmployeeSalary_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
