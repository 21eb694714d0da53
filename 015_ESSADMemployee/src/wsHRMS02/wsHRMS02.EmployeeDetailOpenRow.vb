' Wraps remote SOAP operations that each fill a DataSet with one record's related data and report
' success as a Boolean. The data is keyed by an employee or recruitment identifier, or by a month
' and year for the shift call. Most operations have a blocking function that sends the caller's
' DataSet and key through Invoke and swaps the reply's DataSet into the caller's variable, plus a
' pair of async overloads that start InvokeAsync. Each async start uses a completion delegate
' cached in a field. When a call finishes, a private completion method turns the framework's
' InvokeCompletedEventArgs into a typed argument object and raises the matching Completed event,
' so async results reach callers only through event handlers.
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
        ''' Completion callback for the recruitment relation operation; InvokeAsync passes the
        ''' finished operation in as a plain Object, which is why it is cast below.
        ''' </summary>
        Private Sub OnuiMstRecruitment_OpenRowRelationOperationCompleted(ByVal arg As Object)
            ' The event's backing field is Nothing while no handler is attached, so the finished
            ' result is dropped instead of being raised to nobody.
            If (Not (Me.uiMstRecruitment_OpenRowRelationCompletedEvent) Is Nothing) Then
                ' CType throws InvalidCastException if arg is not an InvokeCompletedEventArgs, so
                ' this callback must only be handed to InvokeAsync and never called directly with
                ' other data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results carries the reply values in the order the server returned them, Error is
                ' set when the call faulted, and Cancelled marks an aborted call; the typed
                ' argument class exposes them to handlers along with the caller's UserState.
                RaiseEvent uiMstRecruitment_OpenRowRelationCompleted(Me, New uiMstRecruitment_OpenRowRelationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_OpenRowRelation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployee_OpenRowRelation(ByRef dataset As System.Data.DataSet, ByVal employee_id As String) As Boolean
            ' The argument array is sent in this exact order as the wrapped request elements, so
            ' it must match the server's parameter order; Invoke blocks until the reply arrives
            ' and throws a SoapException when the server returns a fault.
            Dim results() As Object = Me.Invoke("uiMstEmployee_OpenRowRelation", New Object() {dataset, employee_id})
            ' Invoke returns the return value at index 0 followed by ByRef parameters; dataset is
            ' the only ByRef parameter, so index 1 is the DataSet deserialized from the reply, and
            ' it replaces the caller's reference instead of filling the object that was sent.
            dataset = CType(results(1),System.Data.DataSet)
            ' Example: passing an empty DataSet and "E01" with a reply of {True, filledSet} leaves
            ' the caller's variable pointing at filledSet and returns True; a Nothing at index 0
            ' would convert to False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowRelationAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String)
            ' Passes Nothing as the user state, so handlers of the completed event see Nothing in
            ' UserState for calls started through this overload.
            Me.uiMstEmployee_OpenRowRelationAsync(dataset, employee_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowRelationAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal userState As Object)
            ' The callback delegate is built only on first use and cached in this field, so every
            ' later call reuses the same instance.
            If (Me.uiMstEmployee_OpenRowRelationOperationCompleted Is Nothing) Then
                Me.uiMstEmployee_OpenRowRelationOperationCompleted = AddressOf Me.OnuiMstEmployee_OpenRowRelationOperationCompleted
            End If
            ' InvokeAsync returns at once; because dataset is ByVal here, the caller's variable is
            ' never replaced, and the filled DataSet is reachable only through the completed
            ' event's arguments.
            Me.InvokeAsync("uiMstEmployee_OpenRowRelation", New Object() {dataset, employee_id}, Me.uiMstEmployee_OpenRowRelationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an async employee relation call ends, whether it succeeded, failed or was
        ''' cancelled; all three cases reach handlers through the same event.
        ''' </summary>
        Private Sub OnuiMstEmployee_OpenRowRelationOperationCompleted(ByVal arg As Object)
            ' Skips the work entirely when nothing subscribes to the employee relation completed
            ' event.
            If (Not (Me.uiMstEmployee_OpenRowRelationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is the object the caller passed to the three-argument async overload,
                ' which lets one handler tell apart several outstanding calls.
                RaiseEvent uiMstEmployee_OpenRowRelationCompleted(Me, New uiMstEmployee_OpenRowRelationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRecruitment_OpenRowWorkExp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstRecruitment_OpenRowWorkExp(ByRef dataset As System.Data.DataSet, ByVal Recruitment_id As String) As Boolean
            ' Recruitment work experience is keyed by a recruitment identifier string rather than
            ' an employee identifier, sent as the second wrapped element.
            Dim results() As Object = Me.Invoke("uiMstRecruitment_OpenRowWorkExp", New Object() {dataset, Recruitment_id})
            ' Index 1 again holds the returned DataSet, because dataset is the only ByRef
            ' parameter; the DataSet the caller passed in is no longer referenced by the caller's
            ' variable afterwards.
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean at index 0 is the server's success flag; a failed transport raises an
            ' exception instead of returning False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstRecruitment_OpenRowWorkExpAsync(ByVal dataset As System.Data.DataSet, ByVal Recruitment_id As String)
            ' Convenience overload that supplies no user state to the full overload below.
            Me.uiMstRecruitment_OpenRowWorkExpAsync(dataset, Recruitment_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstRecruitment_OpenRowWorkExpAsync(ByVal dataset As System.Data.DataSet, ByVal Recruitment_id As String, ByVal userState As Object)
            ' Lazy creation of the shared completion delegate for this operation; the check keeps
            ' one delegate per proxy instance.
            If (Me.uiMstRecruitment_OpenRowWorkExpOperationCompleted Is Nothing) Then
                Me.uiMstRecruitment_OpenRowWorkExpOperationCompleted = AddressOf Me.OnuiMstRecruitment_OpenRowWorkExpOperationCompleted
            End If
            ' The operation name passed here must match the SOAP action's method name or the
            ' server will not dispatch the request.
            Me.InvokeAsync("uiMstRecruitment_OpenRowWorkExp", New Object() {dataset, Recruitment_id}, Me.uiMstRecruitment_OpenRowWorkExpOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the generic completion data for recruitment work experience into its typed
        ''' event arguments.
        ''' </summary>
        Private Sub OnuiMstRecruitment_OpenRowWorkExpOperationCompleted(ByVal arg As Object)
            ' Without subscribers the completion is silently ignored, including any error it
            ' carried.
            If (Not (Me.uiMstRecruitment_OpenRowWorkExpCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Any exception from the remote call travels in the Error field rather than being
                ' thrown, so handlers must check it before reading the results.
                RaiseEvent uiMstRecruitment_OpenRowWorkExpCompleted(Me, New uiMstRecruitment_OpenRowWorkExpCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_OpenRowWorkExp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployee_OpenRowWorkExp(ByRef dataset As System.Data.DataSet, ByVal employee_id As String) As Boolean
            ' Same request shape as the recruitment variant, but keyed by employee identifier and
            ' sent under a different operation name.
            Dim results() As Object = Me.Invoke("uiMstEmployee_OpenRowWorkExp", New Object() {dataset, employee_id})
            ' The cast yields Nothing when the reply's DataSet element is absent, and the caller's
            ' variable then becomes Nothing.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowWorkExpAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String)
            ' Starts the employee work experience call without user state; completion arrives only
            ' through the completed event.
            Me.uiMstEmployee_OpenRowWorkExpAsync(dataset, employee_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowWorkExpAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal userState As Object)
            ' The field stays set after the first call, so this branch runs once per proxy
            ' instance.
            If (Me.uiMstEmployee_OpenRowWorkExpOperationCompleted Is Nothing) Then
                Me.uiMstEmployee_OpenRowWorkExpOperationCompleted = AddressOf Me.OnuiMstEmployee_OpenRowWorkExpOperationCompleted
            End If
            ' The request array order {dataset, employee_id} mirrors the blocking function above,
            ' so both paths send identical requests.
            Me.InvokeAsync("uiMstEmployee_OpenRowWorkExp", New Object() {dataset, employee_id}, Me.uiMstEmployee_OpenRowWorkExpOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback wired up by the async starter above; it is not meant to be called directly.
        ''' </summary>
        Private Sub OnuiMstEmployee_OpenRowWorkExpOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployee_OpenRowWorkExpCompletedEvent) Is Nothing) Then
                ' The cast assumes the framework-supplied argument; the typed event arguments
                ' built next wrap its four values.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstEmployee_OpenRowWorkExpCompleted(Me, New uiMstEmployee_OpenRowWorkExpCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_OpenRowMutation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployee_OpenRowMutation(ByRef dataset As System.Data.DataSet, ByVal employee_id As String) As Boolean
            ' Employee mutation data is fetched the same way: send the DataSet and identifier,
            ' then take the reply's DataSet.
            Dim results() As Object = Me.Invoke("uiMstEmployee_OpenRowMutation", New Object() {dataset, employee_id})
            ' The returned DataSet overwrites the caller's variable, so any reference the caller
            ' kept to the original object still points at the unfilled copy.
            dataset = CType(results(1),System.Data.DataSet)
            ' Returns the server's Boolean; the caller decides how to treat False, because this
            ' proxy adds no checks of its own.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowMutationAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String)
            ' Forwards to the three-argument overload with Nothing in place of the user state.
            Me.uiMstEmployee_OpenRowMutationAsync(dataset, employee_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowMutationAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal userState As Object)
            ' Creates the mutation completion delegate once and stores it for reuse.
            If (Me.uiMstEmployee_OpenRowMutationOperationCompleted Is Nothing) Then
                Me.uiMstEmployee_OpenRowMutationOperationCompleted = AddressOf Me.OnuiMstEmployee_OpenRowMutationOperationCompleted
            End If
            ' The same cached delegate is passed on every call; the user state is what
            ' distinguishes concurrent mutation requests.
            Me.InvokeAsync("uiMstEmployee_OpenRowMutation", New Object() {dataset, employee_id}, Me.uiMstEmployee_OpenRowMutationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion point for async mutation calls, raising the public event when at least one
        ''' handler is attached.
        ''' </summary>
        Private Sub OnuiMstEmployee_OpenRowMutationOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployee_OpenRowMutationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array is handed over unchanged; the typed arguments are what
                ' give handlers access to the Boolean and the DataSet.
                RaiseEvent uiMstEmployee_OpenRowMutationCompleted(Me, New uiMstEmployee_OpenRowMutationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeReminder_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeReminder_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal employee_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Five values are sent in this order: dataset, numeric employee_id, username,
            ' usernameweb and user_password; unlike the other calls the employee identifier here
            ' is an Integer, so callers holding a string key must convert it first.
            Dim results() As Object = Me.Invoke("uiMstEmployeeReminder_OpenRowHeader", New Object() {dataset, employee_id, username, usernameweb, user_password})
            ' Only dataset is ByRef among the five parameters, so index 1 is still the returned
            ' DataSet despite the longer argument list.
            dataset = CType(results(1),System.Data.DataSet)
            ' Returns the server's Boolean for the reminder header request.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeReminder_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Forwards all four reminder inputs plus a Nothing user state, keeping the argument
            ' order of the full overload.
            Me.uiMstEmployeeReminder_OpenRowHeaderAsync(dataset, employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeReminder_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' Reminder header has its own cached delegate, separate from the employee operations,
            ' so its completions never reach their events.
            If (Me.uiMstEmployeeReminder_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeReminder_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstEmployeeReminder_OpenRowHeaderOperationCompleted
            End If
            ' The argument array must keep the same five-element order as the blocking call, or
            ' the server would bind the values to the wrong parameters.
            Me.InvokeAsync("uiMstEmployeeReminder_OpenRowHeader", New Object() {dataset, employee_id, username, usernameweb, user_password}, Me.uiMstEmployeeReminder_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of the async reminder header call.
        ''' </summary>
        Private Sub OnuiMstEmployeeReminder_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeReminder_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the reply values together with any error, the cancelled flag
                ' and the caller's user state.
                RaiseEvent uiMstEmployeeReminder_OpenRowHeaderCompleted(Me, New uiMstEmployeeReminder_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRecruitment_OpenRowTrainingExp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstRecruitment_OpenRowTrainingExp(ByRef dataset As System.Data.DataSet, ByVal Recruitment_id As String) As Boolean
            ' Training experience for a recruitment record, keyed by recruitment identifier
            ' string.
            Dim results() As Object = Me.Invoke("uiMstRecruitment_OpenRowTrainingExp", New Object() {dataset, Recruitment_id})
            ' Index 1 holds the DataSet returned in place of the one sent, following the ByRef
            ' convention of the other calls.
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean comes from index 0 of the reply.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstRecruitment_OpenRowTrainingExpAsync(ByVal dataset As System.Data.DataSet, ByVal Recruitment_id As String)
            ' Overload for callers that do not need to tell calls apart; UserState in the event
            ' will be Nothing.
            Me.uiMstRecruitment_OpenRowTrainingExpAsync(dataset, Recruitment_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstRecruitment_OpenRowTrainingExpAsync(ByVal dataset As System.Data.DataSet, ByVal Recruitment_id As String, ByVal userState As Object)
            ' First call creates the recruitment training delegate; later calls reuse it.
            If (Me.uiMstRecruitment_OpenRowTrainingExpOperationCompleted Is Nothing) Then
                Me.uiMstRecruitment_OpenRowTrainingExpOperationCompleted = AddressOf Me.OnuiMstRecruitment_OpenRowTrainingExpOperationCompleted
            End If
            ' Returns before the server responds; the completion method below runs when the reply
            ' or an error arrives.
            Me.InvokeAsync("uiMstRecruitment_OpenRowTrainingExp", New Object() {dataset, Recruitment_id}, Me.uiMstRecruitment_OpenRowTrainingExpOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts and forwards the recruitment training completion to subscribers.
        ''' </summary>
        Private Sub OnuiMstRecruitment_OpenRowTrainingExpOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstRecruitment_OpenRowTrainingExpCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through unchanged, so a failed call still raises
                ' the event.
                RaiseEvent uiMstRecruitment_OpenRowTrainingExpCompleted(Me, New uiMstRecruitment_OpenRowTrainingExpCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_OpenRowTrainingExp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployee_OpenRowTrainingExp(ByRef dataset As System.Data.DataSet, ByVal employee_id As String) As Boolean
            ' Employee counterpart of the training experience call, keyed by employee identifier.
            Dim results() As Object = Me.Invoke("uiMstEmployee_OpenRowTrainingExp", New Object() {dataset, employee_id})
            ' The caller's DataSet variable ends up referring to the deserialized reply DataSet.
            dataset = CType(results(1),System.Data.DataSet)
            ' Index 0 is the operation's Boolean result.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowTrainingExpAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String)
            ' Delegates to the full overload with no user state.
            Me.uiMstEmployee_OpenRowTrainingExpAsync(dataset, employee_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowTrainingExpAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal userState As Object)
            ' The cached delegate for employee training experience is created here only when the
            ' field is still Nothing.
            If (Me.uiMstEmployee_OpenRowTrainingExpOperationCompleted Is Nothing) Then
                Me.uiMstEmployee_OpenRowTrainingExpOperationCompleted = AddressOf Me.OnuiMstEmployee_OpenRowTrainingExpOperationCompleted
            End If
            ' Starts the async request with the same two-element array as the blocking call.
            Me.InvokeAsync("uiMstEmployee_OpenRowTrainingExp", New Object() {dataset, employee_id}, Me.uiMstEmployee_OpenRowTrainingExpOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion point for employee training experience requests.
        ''' </summary>
        Private Sub OnuiMstEmployee_OpenRowTrainingExpOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployee_OpenRowTrainingExpCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed argument object is built fresh for each completion, so handlers never
                ' share result objects between calls.
                RaiseEvent uiMstEmployee_OpenRowTrainingExpCompleted(Me, New uiMstEmployee_OpenRowTrainingExpCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRecruitment_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstRecruitment_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Recruitment_id As String) As Boolean
            ' Recruitment detail request; the DataSet sent along may carry the schema or rows the
            ' server fills.
            Dim results() As Object = Me.Invoke("uiMstRecruitment_OpenRowDetil", New Object() {dataset, Recruitment_id})
            ' Swaps the server's DataSet into the caller's ByRef variable.
            dataset = CType(results(1),System.Data.DataSet)
            ' The server's success flag; conversion from Object relies on index 0 holding a
            ' Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstRecruitment_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Recruitment_id As String)
            ' Starts the recruitment detail call with Nothing as user state.
            Me.uiMstRecruitment_OpenRowDetilAsync(dataset, Recruitment_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstRecruitment_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Recruitment_id As String, ByVal userState As Object)
            ' Creates the recruitment detail delegate on the first call only.
            If (Me.uiMstRecruitment_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstRecruitment_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstRecruitment_OpenRowDetilOperationCompleted
            End If
            ' Passes the cached delegate and user state so the completion method below can report
            ' back with that state.
            Me.InvokeAsync("uiMstRecruitment_OpenRowDetil", New Object() {dataset, Recruitment_id}, Me.uiMstRecruitment_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the recruitment detail completed event when the async call ends.
        ''' </summary>
        Private Sub OnuiMstRecruitment_OpenRowDetilOperationCompleted(ByVal arg As Object)
            ' No subscribers means the result, including any error, is discarded here.
            If (Not (Me.uiMstRecruitment_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstRecruitment_OpenRowDetilCompleted(Me, New uiMstRecruitment_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployee_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal employee_id As String) As Boolean
            ' Employee detail request, identical in shape to the recruitment detail call but keyed
            ' by employee identifier.
            Dim results() As Object = Me.Invoke("uiMstEmployee_OpenRowDetil", New Object() {dataset, employee_id})
            ' The caller's variable now points to the reply DataSet; the sent DataSet is not
            ' modified by this step.
            dataset = CType(results(1),System.Data.DataSet)
            ' Returns the Boolean from the first reply slot.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String)
            ' Simple async entry for employee detail with no user state.
            Me.uiMstEmployee_OpenRowDetilAsync(dataset, employee_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal userState As Object)
            ' Initializes the employee detail delegate once and keeps it in the field for later
            ' calls.
            If (Me.uiMstEmployee_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstEmployee_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstEmployee_OpenRowDetilOperationCompleted
            End If
            ' The request goes out on a background operation; results come back through the event
            ' below.
            Me.InvokeAsync("uiMstEmployee_OpenRowDetil", New Object() {dataset, employee_id}, Me.uiMstEmployee_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Delivers employee detail completions to subscribers.
        ''' </summary>
        Private Sub OnuiMstEmployee_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployee_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the typed arguments in
                ' that order, matching the constructor's parameter order.
                RaiseEvent uiMstEmployee_OpenRowDetilCompleted(Me, New uiMstEmployee_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_OpenRowContract", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployee_OpenRowContract(ByRef dataset As System.Data.DataSet, ByVal employee_id As String) As Boolean
            ' Contract data for an employee, requested with the DataSet and employee identifier in
            ' that order.
            Dim results() As Object = Me.Invoke("uiMstEmployee_OpenRowContract", New Object() {dataset, employee_id})
            ' Index 1 is the returned DataSet because it is the only ByRef value in the request.
            dataset = CType(results(1),System.Data.DataSet)
            ' Success flag from index 0; a SOAP fault would already have thrown from Invoke.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowContractAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String)
            ' Forwards the contract request with Nothing as the user state.
            Me.uiMstEmployee_OpenRowContractAsync(dataset, employee_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowContractAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal userState As Object)
            ' Lazy, one-time setup of the contract completion delegate.
            If (Me.uiMstEmployee_OpenRowContractOperationCompleted Is Nothing) Then
                Me.uiMstEmployee_OpenRowContractOperationCompleted = AddressOf Me.OnuiMstEmployee_OpenRowContractOperationCompleted
            End If
            ' The async call sends the same two values as the blocking version.
            Me.InvokeAsync("uiMstEmployee_OpenRowContract", New Object() {dataset, employee_id}, Me.uiMstEmployee_OpenRowContractOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for async contract requests.
        ''' </summary>
        Private Sub OnuiMstEmployee_OpenRowContractOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployee_OpenRowContractCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read Error first; when it is set, the results array may not hold usable
                ' values.
                RaiseEvent uiMstEmployee_OpenRowContractCompleted(Me, New uiMstEmployee_OpenRowContractCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeTraining_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeTraining_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String) As Boolean
            ' Training detail keyed by employee identifier, sent under its own operation name.
            Dim results() As Object = Me.Invoke("uiMstEmployeeTraining_OpenRowDetil", New Object() {dataset, Employee_id})
            ' The reply's DataSet replaces the caller's reference through the ByRef parameter.
            dataset = CType(results(1),System.Data.DataSet)
            ' Returns the training detail Boolean from index 0.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeTraining_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String)
            ' No-state overload for training detail, forwarding to the three-argument version.
            Me.uiMstEmployeeTraining_OpenRowDetilAsync(dataset, Employee_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeTraining_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal userState As Object)
            ' The training detail delegate is built once and cached in its own field.
            If (Me.uiMstEmployeeTraining_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeTraining_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstEmployeeTraining_OpenRowDetilOperationCompleted
            End If
            ' Sends the request asynchronously with the cached delegate and the caller's state
            ' object.
            Me.InvokeAsync("uiMstEmployeeTraining_OpenRowDetil", New Object() {dataset, Employee_id}, Me.uiMstEmployeeTraining_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns training detail completion data into its typed event arguments.
        ''' </summary>
        Private Sub OnuiMstEmployeeTraining_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeTraining_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event carries the reply plus error, cancellation flag and user state for the
                ' handler to inspect.
                RaiseEvent uiMstEmployeeTraining_OpenRowDetilCompleted(Me, New uiMstEmployeeTraining_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeShift_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeShift_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal EmployeeShift_Month As String, ByVal EmployeeShift_Year As String) As Boolean
            ' Shift detail is keyed by month and year strings rather than an employee identifier;
            ' the three-element array must keep dataset, month, year in that order to match the
            ' server's parameters.
            Dim results() As Object = Me.Invoke("uiMstEmployeeShift_OpenRowDetil", New Object() {dataset, EmployeeShift_Month, EmployeeShift_Year})
            ' dataset is still the only ByRef parameter, so index 1 is the returned DataSet even
            ' with two key values.
            dataset = CType(results(1),System.Data.DataSet)
            ' Returns the server's Boolean for the shift request.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeShift_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal EmployeeShift_Month As String, ByVal EmployeeShift_Year As String)
            ' Passes Nothing as the user state, so the completed event's UserState is Nothing for
            ' calls started here.
            Me.uiMstEmployeeShift_OpenRowDetilAsync(dataset, EmployeeShift_Month, EmployeeShift_Year, Nothing)
        End Sub
        
    End Class
    
End Namespace
