' Sends a DataSet and one id to a remote SOAP web service and receives a replacement DataSet plus
' a Boolean, for eleven operations. Each operation has three parts. A blocking function calls
' Invoke and copies the returned DataSet back through its ByRef argument. A pair of Async
' overloads starts the same call through InvokeAsync, and a private callback turns the base-class
' completion arguments into that operation's own Completed event. The four header operations also
' send a username, a web username and a password with every request, while the seven family,
' relation, work-experience and mutation operations send only the DataSet and the id.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsHRMS
    
    Partial Public Class wsHRMS02
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' With a wrapped literal binding, the request body is one element named after the
        ''' operation, holding each parameter as a child element named after the parameter, in
        ''' declaration order. Renaming or reordering a parameter here therefore changes the XML the
        ''' service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeSalary_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeSalary_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Invoke sends the argument array synchronously and blocks until the reply arrives. A
            ' SOAP fault or transport error surfaces as an exception thrown from this line, so the
            ' ByRef dataset is then never reassigned and the caller keeps the object it passed in.
            Dim results() As Object = Me.Invoke("uiMstEmployeeSalary_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password})
            ' The results array holds the return value first and then each ByRef parameter in
            ' declaration order, so index 1 is the DataSet the service sent back. The caller's
            ' variable is replaced by that deserialized object rather than merged into, so any
            ' other reference to the DataSet passed in still sees the old data.
            dataset = CType(results(1),System.Data.DataSet)
            ' Index 0 is the service's Boolean answer, passed on uninterpreted; the caller must
            ' check it alongside the returned DataSet.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Starts the call with no user state. The result arrives only through the matching
        ''' Completed event, and because dataset is ByVal here the caller's variable is never
        ''' reassigned.
        ''' </summary>
        Public Overloads Sub uiMstEmployeeSalary_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstEmployeeSalary_OpenRowHeaderAsync(dataset, Employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once while the request runs in the background. userState is handed back in
        ''' the event arguments, which lets a handler tell concurrent calls of this operation apart.
        ''' </summary>
        Public Overloads Sub uiMstEmployeeSalary_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The callback delegate is created on first use and cached in this operation's own
            ' field, so later calls reuse one delegate instead of allocating a new one each time.
            If (Me.uiMstEmployeeSalary_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeSalary_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstEmployeeSalary_OpenRowHeaderOperationCompleted
            End If
            ' Sends the same argument array as the blocking function. When the reply or an error
            ' arrives, the base class calls the cached delegate with an InvokeCompletedEventArgs,
            ' posted through the synchronization context captured when the call began, so on a UI
            ' thread the event handler runs on that thread.
            Me.InvokeAsync("uiMstEmployeeSalary_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password}, Me.uiMstEmployeeSalary_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the base class's untyped completion callback to this operation's typed Completed
        ''' event.
        ''' </summary>
        Private Sub OnuiMstEmployeeSalary_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            ' The event's backing field is Nothing when no handler is attached. The check skips
            ' building arguments nobody would receive, so with no subscriber the result or error
            ' of the call is dropped.
            If (Not (Me.uiMstEmployeeSalary_OpenRowHeaderCompletedEvent) Is Nothing) Then
                ' The cast relies on InvokeAsync delivering InvokeCompletedEventArgs as the
                ' callback argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is handed on with Error, Cancelled and UserState. When
                ' Error is set or the call was cancelled, Results may not hold the DataSet and
                ' Boolean, so handlers should check those flags first.
                RaiseEvent uiMstEmployeeSalary_OpenRowHeaderCompleted(Me, New uiMstEmployeeSalary_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped literal binding as the salary header call, with its own action. The id
        ''' travels as an element named employeeexit_id, so renaming this parameter changes the
        ''' request XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeExit_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeExit_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal employeeexit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Invoke matches the array to the method's parameters by position: dataset, the exit
            ' id, then the three credential strings.
            Dim results() As Object = Me.Invoke("uiMstEmployeeExit_OpenRowHeader", New Object() {dataset, employeeexit_id, username, usernameweb, user_password})
            ' If the reply carries no DataSet, results(1) is Nothing and the cast yields Nothing,
            ' so the caller's variable becomes Nothing rather than keeping its old value.
            dataset = CType(results(1),System.Data.DataSet)
            ' A fault throws from Invoke before this line, so a False here means the service
            ' itself answered False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing; the caller's DataSet is sent but not replaced, since
        ''' the reply is only reachable through the Completed event.
        ''' </summary>
        Public Overloads Sub uiMstEmployeeExit_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal employeeexit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstEmployeeExit_OpenRowHeaderAsync(dataset, employeeexit_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the exit operation's own cached delegate and event, so handlers attached for the
        ''' salary header call never see these results.
        ''' </summary>
        Public Overloads Sub uiMstEmployeeExit_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal employeeexit_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' Lazy creation of the exit callback delegate; unlike the event, it is never cleared
            ' once set.
            If (Me.uiMstEmployeeExit_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeExit_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstEmployeeExit_OpenRowHeaderOperationCompleted
            End If
            ' The argument order matches the blocking function exactly, so both paths produce the
            ' same request body.
            Me.InvokeAsync("uiMstEmployeeExit_OpenRowHeader", New Object() {dataset, employeeexit_id, username, usernameweb, user_password}, Me.uiMstEmployeeExit_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the exit call finishes and re-raises it as the exit Completed event.
        ''' </summary>
        Private Sub OnuiMstEmployeeExit_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the completion is discarded without building event
            ' arguments.
            If (Not (Me.uiMstEmployeeExit_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive Results in the same order as the blocking call: Boolean at
                ' index 0, DataSet at index 1, when the call succeeded.
                RaiseEvent uiMstEmployeeExit_OpenRowHeaderCompleted(Me, New uiMstEmployeeExit_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding style; this operation's id is declared Integer, so the schema type of that
        ''' element differs from the string ids of the other header calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeType_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeType_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal EmployeeType_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' EmployeeType_id is boxed as an Integer and written as an XML integer. Because an
            ' Integer cannot be Nothing, a value of 0 is still sent as 0, whereas a Nothing string
            ' id in the other calls has no such default.
            Dim results() As Object = Me.Invoke("uiMstEmployeeType_OpenRowHeader", New Object() {dataset, EmployeeType_id, username, usernameweb, user_password})
            ' Index 1 again carries the returned DataSet, which replaces whatever object the
            ' caller passed in.
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean at index 0 is returned as is.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with userState Nothing.
        ''' </summary>
        Public Overloads Sub uiMstEmployeeType_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal EmployeeType_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstEmployeeType_OpenRowHeaderAsync(dataset, EmployeeType_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' The id keeps its Integer type through the async path, so both paths send identical XML.
        ''' </summary>
        Public Overloads Sub uiMstEmployeeType_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal EmployeeType_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' Delegate for the employee-type completion, created once and reused.
            If (Me.uiMstEmployeeType_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeType_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstEmployeeType_OpenRowHeaderOperationCompleted
            End If
            ' Starts the employee-type request; the call returns before any reply arrives.
            Me.InvokeAsync("uiMstEmployeeType_OpenRowHeader", New Object() {dataset, EmployeeType_id, username, usernameweb, user_password}, Me.uiMstEmployeeType_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the employee-type completion into its typed event.
        ''' </summary>
        Private Sub OnuiMstEmployeeType_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            ' The handler check avoids work when nobody listens for this operation.
            If (Not (Me.uiMstEmployeeType_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are copied from the base-class arguments
                ' unchanged.
                RaiseEvent uiMstEmployeeType_OpenRowHeaderCompleted(Me, New uiMstEmployeeType_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same header-style binding with a string id named GroupSchema_id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGroupSchema_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstGroupSchema_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal GroupSchema_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Five arguments are sent: the DataSet, the group-schema id and the three credential
            ' strings, in that order.
            Dim results() As Object = Me.Invoke("uiMstGroupSchema_OpenRowHeader", New Object() {dataset, GroupSchema_id, username, usernameweb, user_password})
            ' Replaces the caller's DataSet with the one from the reply, or with Nothing if the
            ' reply held none.
            dataset = CType(results(1),System.Data.DataSet)
            ' Returns the service's Boolean answer unchanged.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Convenience overload with no user state.
        ''' </summary>
        Public Overloads Sub uiMstGroupSchema_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal GroupSchema_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstGroupSchema_OpenRowHeaderAsync(dataset, GroupSchema_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the group-schema call; the reply reaches callers only through the group-schema
        ''' Completed event.
        ''' </summary>
        Public Overloads Sub uiMstGroupSchema_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal GroupSchema_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The group-schema callback is cached on first use.
            If (Me.uiMstGroupSchema_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstGroupSchema_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstGroupSchema_OpenRowHeaderOperationCompleted
            End If
            ' Same argument array and order as the blocking call.
            Me.InvokeAsync("uiMstGroupSchema_OpenRowHeader", New Object() {dataset, GroupSchema_id, username, usernameweb, user_password}, Me.uiMstGroupSchema_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles the group-schema completion.
        ''' </summary>
        Private Sub OnuiMstGroupSchema_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            ' Drops the completion when no handler is attached.
            If (Not (Me.uiMstGroupSchema_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base-class results into the group-schema event arguments.
                RaiseEvent uiMstGroupSchema_OpenRowHeaderCompleted(Me, New uiMstGroupSchema_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the header calls, this operation takes only the DataSet and one id, with no
        ''' credential strings, so its request body has just two child elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRecruitment_OpenRowFamily", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstRecruitment_OpenRowFamily(ByRef dataset As System.Data.DataSet, ByVal Recruitment_id As String) As Boolean
            ' Only two arguments are sent, so the reply's layout depends only on the Boolean
            ' return and the single ByRef DataSet.
            Dim results() As Object = Me.Invoke("uiMstRecruitment_OpenRowFamily", New Object() {dataset, Recruitment_id})
            ' Index 1 is still the DataSet, because the results array lists the return value
            ' before the one ByRef parameter.
            dataset = CType(results(1),System.Data.DataSet)
            ' Returns the Boolean from index 0.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with no user state; because there are no credentials, the async overloads take
        ''' only two or three arguments.
        ''' </summary>
        Public Overloads Sub uiMstRecruitment_OpenRowFamilyAsync(ByVal dataset As System.Data.DataSet, ByVal Recruitment_id As String)
            Me.uiMstRecruitment_OpenRowFamilyAsync(dataset, Recruitment_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the two-argument recruitment family call in the background.
        ''' </summary>
        Public Overloads Sub uiMstRecruitment_OpenRowFamilyAsync(ByVal dataset As System.Data.DataSet, ByVal Recruitment_id As String, ByVal userState As Object)
            ' Caches this operation's callback on first use.
            If (Me.uiMstRecruitment_OpenRowFamilyOperationCompleted Is Nothing) Then
                Me.uiMstRecruitment_OpenRowFamilyOperationCompleted = AddressOf Me.OnuiMstRecruitment_OpenRowFamilyOperationCompleted
            End If
            ' The argument array has two elements, matching the blocking call.
            Me.InvokeAsync("uiMstRecruitment_OpenRowFamily", New Object() {dataset, Recruitment_id}, Me.uiMstRecruitment_OpenRowFamilyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the recruitment family event when its call completes.
        ''' </summary>
        Private Sub OnuiMstRecruitment_OpenRowFamilyOperationCompleted(ByVal arg As Object)
            ' Skips event work with no subscriber.
            If (Not (Me.uiMstRecruitment_OpenRowFamilyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results, Error, Cancelled and UserState on to the typed event arguments.
                RaiseEvent uiMstRecruitment_OpenRowFamilyCompleted(Me, New uiMstRecruitment_OpenRowFamilyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same two-parameter shape as the recruitment family call, with an employee id instead;
        ''' each has its own action and event.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_OpenRowFamily", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployee_OpenRowFamily(ByRef dataset As System.Data.DataSet, ByVal employee_id As String) As Boolean
            ' Sends the DataSet and the employee id only.
            Dim results() As Object = Me.Invoke("uiMstEmployee_OpenRowFamily", New Object() {dataset, employee_id})
            ' The returned DataSet replaces the caller's object.
            dataset = CType(results(1),System.Data.DataSet)
            ' Boolean result from index 0.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Overload without user state.
        ''' </summary>
        Public Overloads Sub uiMstEmployee_OpenRowFamilyAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String)
            Me.uiMstEmployee_OpenRowFamilyAsync(dataset, employee_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background start of the employee family call with caller-supplied state.
        ''' </summary>
        Public Overloads Sub uiMstEmployee_OpenRowFamilyAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal userState As Object)
            ' First-use creation of the employee family callback.
            If (Me.uiMstEmployee_OpenRowFamilyOperationCompleted Is Nothing) Then
                Me.uiMstEmployee_OpenRowFamilyOperationCompleted = AddressOf Me.OnuiMstEmployee_OpenRowFamilyOperationCompleted
            End If
            ' Two-element argument array, matching the blocking call's order.
            Me.InvokeAsync("uiMstEmployee_OpenRowFamily", New Object() {dataset, employee_id}, Me.uiMstEmployee_OpenRowFamilyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for the employee family call.
        ''' </summary>
        Private Sub OnuiMstEmployee_OpenRowFamilyOperationCompleted(ByVal arg As Object)
            ' Nothing is raised without a handler.
            If (Not (Me.uiMstEmployee_OpenRowFamilyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results and status are handed on unchanged.
                RaiseEvent uiMstEmployee_OpenRowFamilyCompleted(Me, New uiMstEmployee_OpenRowFamilyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two-parameter recruitment relation operation with its own action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRecruitment_OpenRowRelation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstRecruitment_OpenRowRelation(ByRef dataset As System.Data.DataSet, ByVal Recruitment_id As String) As Boolean
            ' Sends the DataSet and the recruitment id.
            Dim results() As Object = Me.Invoke("uiMstRecruitment_OpenRowRelation", New Object() {dataset, Recruitment_id})
            ' The caller's DataSet is replaced by the returned one.
            dataset = CType(results(1),System.Data.DataSet)
            ' Returns the service's Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub uiMstRecruitment_OpenRowRelationAsync(ByVal dataset As System.Data.DataSet, ByVal Recruitment_id As String)
            Me.uiMstRecruitment_OpenRowRelationAsync(dataset, Recruitment_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the recruitment relation call asynchronously.
        ''' </summary>
        Public Overloads Sub uiMstRecruitment_OpenRowRelationAsync(ByVal dataset As System.Data.DataSet, ByVal Recruitment_id As String, ByVal userState As Object)
            ' Caches the relation callback once.
            If (Me.uiMstRecruitment_OpenRowRelationOperationCompleted Is Nothing) Then
                Me.uiMstRecruitment_OpenRowRelationOperationCompleted = AddressOf Me.OnuiMstRecruitment_OpenRowRelationOperationCompleted
            End If
            ' Same argument array as the blocking relation call.
            Me.InvokeAsync("uiMstRecruitment_OpenRowRelation", New Object() {dataset, Recruitment_id}, Me.uiMstRecruitment_OpenRowRelationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the relation completion to its typed event.
        ''' </summary>
        Private Sub OnuiMstRecruitment_OpenRowRelationOperationCompleted(ByVal arg As Object)
            ' Skipped when no handler is attached.
            If (Not (Me.uiMstRecruitment_OpenRowRelationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Carries Results, Error, Cancelled and UserState into the event arguments.
                RaiseEvent uiMstRecruitment_OpenRowRelationCompleted(Me, New uiMstRecruitment_OpenRowRelationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Employee relation operation, the same two-parameter shape with an employee id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_OpenRowRelation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployee_OpenRowRelation(ByRef dataset As System.Data.DataSet, ByVal employee_id As String) As Boolean
            ' Sends the DataSet and the employee id.
            Dim results() As Object = Me.Invoke("uiMstEmployee_OpenRowRelation", New Object() {dataset, employee_id})
            ' Index 1 holds the returned DataSet.
            dataset = CType(results(1),System.Data.DataSet)
            ' Index 0 holds the Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' No-state overload.
        ''' </summary>
        Public Overloads Sub uiMstEmployee_OpenRowRelationAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String)
            Me.uiMstEmployee_OpenRowRelationAsync(dataset, employee_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the employee relation call in the background.
        ''' </summary>
        Public Overloads Sub uiMstEmployee_OpenRowRelationAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal userState As Object)
            ' Lazy delegate setup for this operation.
            If (Me.uiMstEmployee_OpenRowRelationOperationCompleted Is Nothing) Then
                Me.uiMstEmployee_OpenRowRelationOperationCompleted = AddressOf Me.OnuiMstEmployee_OpenRowRelationOperationCompleted
            End If
            ' Two-element argument array.
            Me.InvokeAsync("uiMstEmployee_OpenRowRelation", New Object() {dataset, employee_id}, Me.uiMstEmployee_OpenRowRelationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for employee relation.
        ''' </summary>
        Private Sub OnuiMstEmployee_OpenRowRelationOperationCompleted(ByVal arg As Object)
            ' Only raised when a handler exists.
            If (Not (Me.uiMstEmployee_OpenRowRelationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base-class results for subscribers.
                RaiseEvent uiMstEmployee_OpenRowRelationCompleted(Me, New uiMstEmployee_OpenRowRelationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Recruitment work-experience operation, two parameters and its own action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRecruitment_OpenRowWorkExp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstRecruitment_OpenRowWorkExp(ByRef dataset As System.Data.DataSet, ByVal Recruitment_id As String) As Boolean
            ' Sends the DataSet and the recruitment id.
            Dim results() As Object = Me.Invoke("uiMstRecruitment_OpenRowWorkExp", New Object() {dataset, Recruitment_id})
            ' Replaces the caller's DataSet with the reply's.
            dataset = CType(results(1),System.Data.DataSet)
            ' Returns the Boolean from index 0.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub uiMstRecruitment_OpenRowWorkExpAsync(ByVal dataset As System.Data.DataSet, ByVal Recruitment_id As String)
            Me.uiMstRecruitment_OpenRowWorkExpAsync(dataset, Recruitment_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous start of the recruitment work-experience call.
        ''' </summary>
        Public Overloads Sub uiMstRecruitment_OpenRowWorkExpAsync(ByVal dataset As System.Data.DataSet, ByVal Recruitment_id As String, ByVal userState As Object)
            ' Caches the callback on first call.
            If (Me.uiMstRecruitment_OpenRowWorkExpOperationCompleted Is Nothing) Then
                Me.uiMstRecruitment_OpenRowWorkExpOperationCompleted = AddressOf Me.OnuiMstRecruitment_OpenRowWorkExpOperationCompleted
            End If
            ' Same argument order as the blocking call.
            Me.InvokeAsync("uiMstRecruitment_OpenRowWorkExp", New Object() {dataset, Recruitment_id}, Me.uiMstRecruitment_OpenRowWorkExpOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays completion to the work-experience event.
        ''' </summary>
        Private Sub OnuiMstRecruitment_OpenRowWorkExpOperationCompleted(ByVal arg As Object)
            ' Skipped without subscribers.
            If (Not (Me.uiMstRecruitment_OpenRowWorkExpCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results and status passed on unchanged.
                RaiseEvent uiMstRecruitment_OpenRowWorkExpCompleted(Me, New uiMstRecruitment_OpenRowWorkExpCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Employee work-experience operation, the same two-parameter shape keyed by employee id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_OpenRowWorkExp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployee_OpenRowWorkExp(ByRef dataset As System.Data.DataSet, ByVal employee_id As String) As Boolean
            ' Sends the DataSet and the employee id.
            Dim results() As Object = Me.Invoke("uiMstEmployee_OpenRowWorkExp", New Object() {dataset, employee_id})
            ' Returned DataSet replaces the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            ' Returns the Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' No-state overload.
        ''' </summary>
        Public Overloads Sub uiMstEmployee_OpenRowWorkExpAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String)
            Me.uiMstEmployee_OpenRowWorkExpAsync(dataset, employee_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background start of the employee work-experience call.
        ''' </summary>
        Public Overloads Sub uiMstEmployee_OpenRowWorkExpAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal userState As Object)
            ' First-use delegate creation.
            If (Me.uiMstEmployee_OpenRowWorkExpOperationCompleted Is Nothing) Then
                Me.uiMstEmployee_OpenRowWorkExpOperationCompleted = AddressOf Me.OnuiMstEmployee_OpenRowWorkExpOperationCompleted
            End If
            ' Two-element argument array.
            Me.InvokeAsync("uiMstEmployee_OpenRowWorkExp", New Object() {dataset, employee_id}, Me.uiMstEmployee_OpenRowWorkExpOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for employee work experience.
        ''' </summary>
        Private Sub OnuiMstEmployee_OpenRowWorkExpOperationCompleted(ByVal arg As Object)
            ' Raised only with a handler attached.
            If (Not (Me.uiMstEmployee_OpenRowWorkExpCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base-class results into typed arguments.
                RaiseEvent uiMstEmployee_OpenRowWorkExpCompleted(Me, New uiMstEmployee_OpenRowWorkExpCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Employee mutation operation; it has no recruitment counterpart here and keeps the same
        ''' two-parameter shape.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_OpenRowMutation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployee_OpenRowMutation(ByRef dataset As System.Data.DataSet, ByVal employee_id As String) As Boolean
            ' Sends the DataSet and the employee id.
            Dim results() As Object = Me.Invoke("uiMstEmployee_OpenRowMutation", New Object() {dataset, employee_id})
            ' Index 1 is the returned DataSet, which replaces the caller's object.
            dataset = CType(results(1),System.Data.DataSet)
            ' Index 0 is the Boolean answer.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub uiMstEmployee_OpenRowMutationAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String)
            Me.uiMstEmployee_OpenRowMutationAsync(dataset, employee_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the mutation call without blocking.
        ''' </summary>
        Public Overloads Sub uiMstEmployee_OpenRowMutationAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal userState As Object)
            ' Caches the mutation callback once.
            If (Me.uiMstEmployee_OpenRowMutationOperationCompleted Is Nothing) Then
                Me.uiMstEmployee_OpenRowMutationOperationCompleted = AddressOf Me.OnuiMstEmployee_OpenRowMutationOperationCompleted
            End If
            ' Argument array matches the blocking mutation call.
            Me.InvokeAsync("uiMstEmployee_OpenRowMutation", New Object() {dataset, employee_id}, Me.uiMstEmployee_OpenRowMutationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the mutation completion to its typed event.
        ''' </summary>
        Private Sub OnuiMstEmployee_OpenRowMutationOperationCompleted(ByVal arg As Object)
            ' Nothing is raised without a subscriber.
            If (Not (Me.uiMstEmployee_OpenRowMutationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed to the mutation event
                ' arguments.
                RaiseEvent uiMstEmployee_OpenRowMutationCompleted(Me, New uiMstEmployee_OpenRowMutationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
