Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsHRMS02
    
    Partial Public Class wsHRMS02
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' objdst is sent as the request body; any DataSet the service returns is available only
        ''' through the completed event.
        ''' </summary>
        Public Overloads Sub uiTrnOvertime_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal userState As Object)
            ' The delegate is created on first use and kept for the life of this proxy. Every
            ' later call of this operation reuses the same instance.
            If (Me.uiTrnOvertime_SaveOperationCompleted Is Nothing) Then
                Me.uiTrnOvertime_SaveOperationCompleted = AddressOf Me.OnuiTrnOvertime_SaveOperationCompleted
            End If
            ' Returns at once; the reply arrives later through the delegate below. Under Windows
            ' Forms the completion is posted back to the synchronization context of the thread
            ' that started the call.
            Me.InvokeAsync("uiTrnOvertime_Save", New Object() {objdst, employee_id, username}, Me.uiTrnOvertime_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished uiTrnOvertime_Save call. It is handed the framework's
        ''' InvokeCompletedEventArgs typed as Object, because the callback delegate takes a single
        ''' Object. When the starting thread had no synchronization context, as in a console or
        ''' service host, it runs on a worker thread instead.
        ''' </summary>
        Private Sub OnuiTrnOvertime_SaveOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the outcome and any error from the call are dropped
            ' without notice.
            If (Not (Me.uiTrnOvertime_SaveCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync always passes its callback an
                ' InvokeCompletedEventArgs. Calling this method directly with any other object
                ' would throw InvalidCastException before the event is raised.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors and cancellation travel inside the event arguments rather than being
                ' thrown here, so handlers must check them before reading the result.
                RaiseEvent uiTrnOvertime_SaveCompleted(Me, New uiTrnOvertime_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' With Wrapped parameter style, the XML element names come from the method and parameter
        ''' names. Renaming a parameter, or correcting a spelling, changes the request the service
        ''' receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstTrainingType_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstTrainingType_Save(ByRef objdst As System.Data.DataSet, ByVal trainingtype_id As String, ByVal username As String) As Boolean
            ' With a ByRef parameter the reply holds the return value at index 0 and the updated
            ' objdst at index 1. Adding or reordering ByRef parameters shifts these indexes.
            Dim results() As Object = Me.Invoke("uiMstTrainingType_Save", New Object() {objdst, trainingtype_id, username})
            ' The caller's variable is replaced by the DataSet the server sent back, not merged
            ' into the one passed in. Any other reference to the original DataSet keeps the
            ' pre-call contents.
            objdst = CType(results(1),System.Data.DataSet)
            ' This is read only after objdst has been overwritten, so if this cast failed the
            ' caller would already hold the server's DataSet. For a reply of True with a two-table
            ' DataSet, results is {True, that DataSet}, and the method returns True with objdst
            ' now pointing at the two-table set.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Convenience overload for callers that never need to tell concurrent
        ''' uiMstTrainingType_Save calls apart.
        ''' </summary>
        Public Overloads Sub uiMstTrainingType_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal trainingtype_id As String, ByVal username As String)
            ' Passing Nothing as userState means this call can't be singled out later through
            ' CancelAsync.
            Me.uiMstTrainingType_SaveAsync(objdst, trainingtype_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Unlike the blocking call, objdst is ByVal here, so the DataSet the server returns
        ''' reaches the caller only through the completed event's arguments.
        ''' </summary>
        Public Overloads Sub uiMstTrainingType_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal trainingtype_id As String, ByVal username As String, ByVal userState As Object)
            ' This is the same lazy, per-proxy delegate caching as the overtime save. The field
            ' belongs to this operation only, so each operation's completions go to its own
            ' handler and never cross.
            If (Me.uiMstTrainingType_SaveOperationCompleted Is Nothing) Then
                Me.uiMstTrainingType_SaveOperationCompleted = AddressOf Me.OnuiMstTrainingType_SaveOperationCompleted
            End If
            ' The DataSet is serialized when the request is built. Changes the caller makes to
            ' objdst after this returns may or may not be included.
            Me.InvokeAsync("uiMstTrainingType_Save", New Object() {objdst, trainingtype_id, username}, Me.uiMstTrainingType_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the untyped completion callback to the uiMstTrainingType_SaveCompleted event. It
        ''' is reached only through the delegate cached in uiMstTrainingType_SaveAsync.
        ''' </summary>
        Private Sub OnuiMstTrainingType_SaveOperationCompleted(ByVal arg As Object)
            ' uiMstTrainingType_SaveCompletedEvent is the hidden backing field Visual Basic
            ' generates for the event. It stays Nothing until a handler is attached with
            ' AddHandler or a Handles clause.
            If (Not (Me.uiMstTrainingType_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed whole, and InvokeAsync builds it from the same method
                ' description the blocking call uses. So the array holds the Boolean at index 0
                ' and the returned DataSet at index 1, exactly as in uiMstTrainingType_Save.
                RaiseEvent uiMstTrainingType_SaveCompleted(Me, New uiMstTrainingType_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action and the request and response namespaces must match the service's
        ''' description. Invoke finds this attribute by the method name string it is given, so the
        ''' attribute stays tied to this exact method name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAllowance_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstAllowance_DeleteRow(ByVal allowance_id As String) As Boolean
            ' Blocks until the reply arrives; a SOAP fault from the service surfaces as an
            ' exception here. The name string must match this method's own name, because Invoke
            ' looks up the SOAP attribute by it.
            Dim results() As Object = Me.Invoke("uiMstAllowance_DeleteRow", New Object() {allowance_id})
            ' The service's Boolean reply comes back at index 0; this is the only element for a
            ' method without ByRef parameters.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Same as the two-argument form with userState left as Nothing.
        ''' </summary>
        Public Overloads Sub uiMstAllowance_DeleteRowAsync(ByVal allowance_id As String)
            ' Forwards with userState as Nothing. Two calls started this way can both be pending
            ' at once, but neither can be picked out on its own by CancelAsync.
            Me.uiMstAllowance_DeleteRowAsync(allowance_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the delete without blocking. The Boolean the service returns arrives later
        ''' through uiMstAllowance_DeleteRowCompleted, never as a return value here.
        ''' </summary>
        Public Overloads Sub uiMstAllowance_DeleteRowAsync(ByVal allowance_id As String, ByVal userState As Object)
            ' Checked on every call so the delegate is normally built once. If two threads make
            ' the first call together, each may build one, but both target the same method, so
            ' whichever is stored behaves the same.
            If (Me.uiMstAllowance_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstAllowance_DeleteRowOperationCompleted = AddressOf Me.OnuiMstAllowance_DeleteRowOperationCompleted
            End If
            ' If userState is not Nothing and an earlier call with the same userState is still
            ' pending, InvokeAsync throws an ArgumentException instead of starting a second
            ' request. Distinct userState objects are therefore needed for overlapping deletes.
            Me.InvokeAsync("uiMstAllowance_DeleteRow", New Object() {allowance_id}, Me.uiMstAllowance_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once the delete reply, a SOAP fault or a cancellation has been processed. As with
        ''' the other operations, it runs on the synchronization context captured when the call
        ''' started.
        ''' </summary>
        Private Sub OnuiMstAllowance_DeleteRowOperationCompleted(ByVal arg As Object)
            ' Testing the backing field skips building event arguments when nobody listens.
            ' RaiseEvent alone would also do nothing in that case.
            If (Not (Me.uiMstAllowance_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments receive the raw Results array. For this one-parameter
                ' operation it holds a single Boolean at index 0.
                RaiseEvent uiMstAllowance_DeleteRowCompleted(Me, New uiMstAllowance_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same one-string, Boolean-returning shape as the allowance delete. Only the action name
        ''' and the parameter element name area_id differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstArea_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstArea_DeleteRow(ByVal area_id As String) As Boolean
            ' A network failure or an HTTP error status surfaces as an exception from Invoke, just
            ' like a SOAP fault. A False result therefore means the service replied normally.
            Dim results() As Object = Me.Invoke("uiMstArea_DeleteRow", New Object() {area_id})
            ' CType unboxes the Boolean element parsed from the response. Option Strict Off lets
            ' this late conversion compile without an explicit DirectCast.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstArea_DeleteRowAsync(ByVal area_id As String)
            ' The Nothing userState leaves this call unregistered for cancellation, the same as
            ' the other single-argument overloads.
            Me.uiMstArea_DeleteRowAsync(area_id, Nothing)
        End Sub
        
        Public Overloads Sub uiMstArea_DeleteRowAsync(ByVal area_id As String, ByVal userState As Object)
            ' The delegate is created lazily and kept on this instance. Separate proxy instances
            ' each hold their own delegate and their own pending calls.
            If (Me.uiMstArea_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstArea_DeleteRowOperationCompleted = AddressOf Me.OnuiMstArea_DeleteRowOperationCompleted
            End If
            ' The single-element array must line up with the one parameter of uiMstArea_DeleteRow,
            ' whose signature defines the request. An array of the wrong length would not match
            ' that signature.
            Me.InvokeAsync("uiMstArea_DeleteRow", New Object() {area_id}, Me.uiMstArea_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstArea_DeleteRowOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, a failed area delete goes unreported. Callers relying on the
            ' async form should attach the handler before calling uiMstArea_DeleteRowAsync.
            If (Not (Me.uiMstArea_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are copied across unchanged. A handler can match
                ' the reply to its request by comparing UserState with the object it passed in.
                RaiseEvent uiMstArea_DeleteRowCompleted(Me, New uiMstArea_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Component delete follows the same request shape as area and allowance. The wire element
        ''' is named component_id after the parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstComponent_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstComponent_DeleteRow(ByVal component_id As String) As Boolean
            ' The call blocks the calling thread for the whole round trip, up to the proxy's
            ' Timeout. On a user-interface thread the asynchronous overloads avoid freezing the
            ' window.
            Dim results() As Object = Me.Invoke("uiMstComponent_DeleteRow", New Object() {component_id})
            ' The response has no out parameters, so index 0 is the only element read.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwarding overload; its behaviour is fully defined by the two-argument form.
        ''' </summary>
        Public Overloads Sub uiMstComponent_DeleteRowAsync(ByVal component_id As String)
            Me.uiMstComponent_DeleteRowAsync(component_id, Nothing)
        End Sub
        
        Public Overloads Sub uiMstComponent_DeleteRowAsync(ByVal component_id As String, ByVal userState As Object)
            ' The per-operation field lets many component deletes share one callback instead of
            ' allocating a delegate per call.
            If (Me.uiMstComponent_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstComponent_DeleteRowOperationCompleted = AddressOf Me.OnuiMstComponent_DeleteRowOperationCompleted
            End If
            ' The operation name string must equal the blocking method's name, because InvokeAsync
            ' reads that method's SOAP attribute and signature to build the request.
            Me.InvokeAsync("uiMstComponent_DeleteRow", New Object() {component_id}, Me.uiMstComponent_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstComponent_DeleteRowOperationCompleted(ByVal arg As Object)
            ' A handler added after the reply has already been processed will not see that reply.
            ' Only handlers present at completion time are invoked.
            If (Not (Me.uiMstComponent_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState come from the framework's args and are
                ' wrapped in a type specific to this operation.
                RaiseEvent uiMstComponent_DeleteRowCompleted(Me, New uiMstComponent_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter name is serialized as the XML element name, so Departement_id must keep
        ''' this exact spelling to match the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstDepartement_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstDepartement_DeleteRow(ByVal Departement_id As String) As Boolean
            ' Departement_id is placed in the array by position only. The element name on the wire
            ' comes from the parameter declaration, not from this array.
            Dim results() As Object = Me.Invoke("uiMstDepartement_DeleteRow", New Object() {Departement_id})
            ' Returns whatever Boolean the service sent. A SOAP fault would have thrown from
            ' Invoke before this line is reached.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstDepartement_DeleteRowAsync(ByVal Departement_id As String)
            ' Passes Nothing for userState, so overlapping department deletes started here cannot
            ' clash on a duplicate userState.
            Me.uiMstDepartement_DeleteRowAsync(Departement_id, Nothing)
        End Sub
        
        Public Overloads Sub uiMstDepartement_DeleteRowAsync(ByVal Departement_id As String, ByVal userState As Object)
            ' The lazy check makes the first department delete slightly costlier than later ones,
            ' which reuse the stored delegate.
            If (Me.uiMstDepartement_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstDepartement_DeleteRowOperationCompleted = AddressOf Me.OnuiMstDepartement_DeleteRowOperationCompleted
            End If
            ' The operation name string must match the service's operation exactly, including the
            ' Departement spelling.
            Me.InvokeAsync("uiMstDepartement_DeleteRow", New Object() {Departement_id}, Me.uiMstDepartement_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstDepartement_DeleteRowOperationCompleted(ByVal arg As Object)
            ' The backing-field test must name this operation's own event field. Pointing it at
            ' another operation's field would drop or misroute these notifications.
            If (Not (Me.uiMstDepartement_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event fires once per completed call, whether it succeeded, faulted or was
                ' cancelled. Handlers tell these apart through Error and Cancelled.
                RaiseEvent uiMstDepartement_DeleteRowCompleted(Me, New uiMstDepartement_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The division delete sends a single Division_id element inside the wrapped request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstDivision_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstDivision_DeleteRow(ByVal Division_id As String) As Boolean
            ' The object array is built fresh on every call, so the id is captured at call time.
            Dim results() As Object = Me.Invoke("uiMstDivision_DeleteRow", New Object() {Division_id})
            ' Unboxing fails with InvalidCastException only if the reply element is not
            ' convertible to Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstDivision_DeleteRowAsync(ByVal Division_id As String)
            ' Delegates to the userState overload so both entry points share one start-up path.
            Me.uiMstDivision_DeleteRowAsync(Division_id, Nothing)
        End Sub
        
        Public Overloads Sub uiMstDivision_DeleteRowAsync(ByVal Division_id As String, ByVal userState As Object)
            ' Reused across every division delete made through this proxy instance.
            If (Me.uiMstDivision_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstDivision_DeleteRowOperationCompleted = AddressOf Me.OnuiMstDivision_DeleteRowOperationCompleted
            End If
            ' Returns before any network traffic completes. Disposing the proxy or calling
            ' CancelAsync with a matching userState is the way to abandon a pending call.
            Me.InvokeAsync("uiMstDivision_DeleteRow", New Object() {Division_id}, Me.uiMstDivision_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstDivision_DeleteRowOperationCompleted(ByVal arg As Object)
            ' Listeners are checked at completion time, not when the request starts.
            If (Not (Me.uiMstDivision_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is True when CancelAsync stopped the call. In that case the service's
                ' reply, if any, is not delivered through Results.
                RaiseEvent uiMstDivision_DeleteRowCompleted(Me, New uiMstDivision_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Recruitment delete shares the single-id Boolean pattern. The XML element is
        ''' Recruitment_id, spelled and cased as the parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRecruitment_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstRecruitment_DeleteRow(ByVal Recruitment_id As String) As Boolean
            ' Name string and method name match exactly. A mismatch would make Invoke fail at run
            ' time, not at compile time.
            Dim results() As Object = Me.Invoke("uiMstRecruitment_DeleteRow", New Object() {Recruitment_id})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstRecruitment_DeleteRowAsync(ByVal Recruitment_id As String)
            ' With no userState, completions of several recruitment deletes can only be told apart
            ' by the order in which they arrive, which need not match the order they were started.
            Me.uiMstRecruitment_DeleteRowAsync(Recruitment_id, Nothing)
        End Sub
        
        Public Overloads Sub uiMstRecruitment_DeleteRowAsync(ByVal Recruitment_id As String, ByVal userState As Object)
            ' The delegate is built on demand. Nothing else in the class writes this field, so
            ' after the first call it stays set.
            If (Me.uiMstRecruitment_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstRecruitment_DeleteRowOperationCompleted = AddressOf Me.OnuiMstRecruitment_DeleteRowOperationCompleted
            End If
            ' The recruitment id travels as a plain string. No format check is made on the client
            ' before sending.
            Me.InvokeAsync("uiMstRecruitment_DeleteRow", New Object() {Recruitment_id}, Me.uiMstRecruitment_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstRecruitment_DeleteRowOperationCompleted(ByVal arg As Object)
            ' The null test on the event's backing field is the only guard; no lock is taken
            ' around it.
            If (Not (Me.uiMstRecruitment_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Constructs a fresh event-args object for each completion, so handlers may keep
                ' it after returning.
                RaiseEvent uiMstRecruitment_DeleteRowCompleted(Me, New uiMstRecruitment_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The employee delete sends only Employee_id. The same parameter name is used by the
        ''' training delete, but each goes to a different SOAP action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstEmployee_DeleteRow(ByVal Employee_id As String) As Boolean
            ' The blocking call propagates any fault or transport exception straight to the
            ' caller.
            Dim results() As Object = Me.Invoke("uiMstEmployee_DeleteRow", New Object() {Employee_id})
            ' A True or False reply is returned as is. The client adds no interpretation.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstEmployee_DeleteRowAsync(ByVal Employee_id As String)
            ' The forwarder keeps the public surface parallel with the other delete operations.
            Me.uiMstEmployee_DeleteRowAsync(Employee_id, Nothing)
        End Sub
        
        Public Overloads Sub uiMstEmployee_DeleteRowAsync(ByVal Employee_id As String, ByVal userState As Object)
            ' The field is separate from the training delete's field even though both take an
            ' Employee_id.
            If (Me.uiMstEmployee_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstEmployee_DeleteRowOperationCompleted = AddressOf Me.OnuiMstEmployee_DeleteRowOperationCompleted
            End If
            ' The action name selects uiMstEmployee_DeleteRow, so an employee id sent here never
            ' reaches the training delete.
            Me.InvokeAsync("uiMstEmployee_DeleteRow", New Object() {Employee_id}, Me.uiMstEmployee_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployee_DeleteRowOperationCompleted(ByVal arg As Object)
            ' The completion is raised only for this operation's event. Training-delete listeners
            ' are not notified.
            If (Not (Me.uiMstEmployee_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState lets a handler tie this reply back to the employee row the caller
                ' asked to delete.
                RaiseEvent uiMstEmployee_DeleteRowCompleted(Me, New uiMstEmployee_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an employee id rather than a training record id; which training rows the service
        ''' removes for that employee is decided server-side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeTraining_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstEmployeeTraining_DeleteRow(ByVal Employee_id As String) As Boolean
            ' The employee id is the sole argument. Any filtering of training rows happens in the
            ' service.
            Dim results() As Object = Me.Invoke("uiMstEmployeeTraining_DeleteRow", New Object() {Employee_id})
            ' A single Boolean reports the outcome for the whole request, however many rows it
            ' touched.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstEmployeeTraining_DeleteRowAsync(ByVal Employee_id As String)
            ' The userState-less form; see the two-argument overload for behaviour.
            Me.uiMstEmployeeTraining_DeleteRowAsync(Employee_id, Nothing)
        End Sub
        
        Public Overloads Sub uiMstEmployeeTraining_DeleteRowAsync(ByVal Employee_id As String, ByVal userState As Object)
            ' Cached delegate for training deletes, distinct from the employee delete's field.
            If (Me.uiMstEmployeeTraining_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeTraining_DeleteRowOperationCompleted = AddressOf Me.OnuiMstEmployeeTraining_DeleteRowOperationCompleted
            End If
            ' Sends the same element name, Employee_id, as uiMstEmployee_DeleteRow. Only the SOAP
            ' action differs between the two.
            Me.InvokeAsync("uiMstEmployeeTraining_DeleteRow", New Object() {Employee_id}, Me.uiMstEmployeeTraining_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeTraining_DeleteRowOperationCompleted(ByVal arg As Object)
            ' Skips event creation when no training-delete handler is attached.
            If (Not (Me.uiMstEmployeeTraining_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds one Boolean. A fault appears in Error instead of being thrown.
                RaiseEvent uiMstEmployeeTraining_DeleteRowCompleted(Me, New uiMstEmployeeTraining_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Identified only by year and month, both sent as strings; no employee id goes with the
        ''' request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeShift_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstEmployeeShift_DeleteRow(ByVal EmployeeShift_year As String, ByVal EmployeeShift_month As String) As Boolean
            ' The array order must follow the parameter order: year first, then month.
            Dim results() As Object = Me.Invoke("uiMstEmployeeShift_DeleteRow", New Object() {EmployeeShift_year, EmployeeShift_month})
            ' The reply says only success or failure for the whole year-and-month request, not how
            ' many rows it removed.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstEmployeeShift_DeleteRowAsync(ByVal EmployeeShift_year As String, ByVal EmployeeShift_month As String)
            ' Passes year and month through unchanged, in the same order, and adds Nothing as
            ' userState.
            Me.uiMstEmployeeShift_DeleteRowAsync(EmployeeShift_year, EmployeeShift_month, Nothing)
        End Sub
        
        Public Overloads Sub uiMstEmployeeShift_DeleteRowAsync(ByVal EmployeeShift_year As String, ByVal EmployeeShift_month As String, ByVal userState As Object)
            ' Shift deletes get their own cached callback like every other operation here.
            If (Me.uiMstEmployeeShift_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeShift_DeleteRowOperationCompleted = AddressOf Me.OnuiMstEmployeeShift_DeleteRowOperationCompleted
            End If
            ' Year and month go in the same order as the blocking call.
            Me.InvokeAsync("uiMstEmployeeShift_DeleteRow", New Object() {EmployeeShift_year, EmployeeShift_month}, Me.uiMstEmployeeShift_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeShift_DeleteRowOperationCompleted(ByVal arg As Object)
            ' The same listener check as the other operations, applied to the shift delete's event
            ' field.
            If (Not (Me.uiMstEmployeeShift_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the Boolean from index 0 of Results for this two-input,
                ' no-output operation.
                RaiseEvent uiMstEmployeeShift_DeleteRowCompleted(Me, New uiMstEmployeeShift_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Salary delete takes a single EmployeeSalary_id and returns the service's Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeSalary_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstEmployeeSalary_DeleteRow(ByVal EmployeeSalary_id As String) As Boolean
            ' Synchronous. The thread waits for the reply or for the proxy's Timeout to elapse.
            Dim results() As Object = Me.Invoke("uiMstEmployeeSalary_DeleteRow", New Object() {EmployeeSalary_id})
            ' Only index 0 exists because the operation declares no ByRef parameters.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstEmployeeSalary_DeleteRowAsync(ByVal EmployeeSalary_id As String)
            ' Equivalent to passing Nothing as userState to the three-argument form.
            Me.uiMstEmployeeSalary_DeleteRowAsync(EmployeeSalary_id, Nothing)
        End Sub
        
        Public Overloads Sub uiMstEmployeeSalary_DeleteRowAsync(ByVal EmployeeSalary_id As String, ByVal userState As Object)
            ' The first salary delete sets the field, and every later salary delete reuses it.
            If (Me.uiMstEmployeeSalary_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeSalary_DeleteRowOperationCompleted = AddressOf Me.OnuiMstEmployeeSalary_DeleteRowOperationCompleted
            End If
            ' The request is queued and this method returns immediately. The outcome arrives
            ' through uiMstEmployeeSalary_DeleteRowCompleted.
            Me.InvokeAsync("uiMstEmployeeSalary_DeleteRow", New Object() {EmployeeSalary_id}, Me.uiMstEmployeeSalary_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeSalary_DeleteRowOperationCompleted(ByVal arg As Object)
            ' Guards against raising the event with no subscribers.
            If (Not (Me.uiMstEmployeeSalary_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies all four completion values into the salary-specific event-args type.
                RaiseEvent uiMstEmployeeSalary_DeleteRowCompleted(Me, New uiMstEmployeeSalary_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Both ids are sent, exit id first; swapping the arguments still compiles because both are
        ''' strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeExit_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstEmployeeExit_DeleteRow(ByVal EmployeeExit_id As String, ByVal Employee_id As String) As Boolean
            ' The array order must match the declared parameter order, EmployeeExit_id then
            ' Employee_id.
            Dim results() As Object = Me.Invoke("uiMstEmployeeExit_DeleteRow", New Object() {EmployeeExit_id, Employee_id})
            ' Called as uiMstEmployeeExit_DeleteRow("X9", "E1"), the request carries X9 in the
            ' EmployeeExit_id element and E1 in Employee_id. Results then holds only the Boolean
            ' at index 0.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstEmployeeExit_DeleteRowAsync(ByVal EmployeeExit_id As String, ByVal Employee_id As String)
            ' Keeps the two ids in declared order when forwarding, and adds Nothing as userState.
            Me.uiMstEmployeeExit_DeleteRowAsync(EmployeeExit_id, Employee_id, Nothing)
        End Sub
        
        Public Overloads Sub uiMstEmployeeExit_DeleteRowAsync(ByVal EmployeeExit_id As String, ByVal Employee_id As String, ByVal userState As Object)
            ' Exit deletes cache their callback the same way as the other operations, on first
            ' use.
            If (Me.uiMstEmployeeExit_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeExit_DeleteRowOperationCompleted = AddressOf Me.OnuiMstEmployeeExit_DeleteRowOperationCompleted
            End If
            ' Same argument order as the blocking call: exit id, then employee id.
            Me.InvokeAsync("uiMstEmployeeExit_DeleteRow", New Object() {EmployeeExit_id, Employee_id}, Me.uiMstEmployeeExit_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeExit_DeleteRowOperationCompleted(ByVal arg As Object)
            ' Fires nothing if no exit-delete handler is attached at completion time.
            If (Not (Me.uiMstEmployeeExit_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds just the Boolean. Neither id is echoed back, so a handler needs
                ' UserState to know which exit was deleted.
                RaiseEvent uiMstEmployeeExit_DeleteRowCompleted(Me, New uiMstEmployeeExit_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Employee-type delete follows the same single-id Boolean pattern as the other deletes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeType_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstEmployeeType_DeleteRow(ByVal EmployeeType_id As String) As Boolean
            ' The element name EmployeeType_id comes from the parameter, and the value is sent as
            ' given.
            Dim results() As Object = Me.Invoke("uiMstEmployeeType_DeleteRow", New Object() {EmployeeType_id})
            ' The Boolean at index 0 is the service's only reply value.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstEmployeeType_DeleteRowAsync(ByVal EmployeeType_id As String)
            ' Forwards with a Nothing userState, like the other convenience overloads.
            Me.uiMstEmployeeType_DeleteRowAsync(EmployeeType_id, Nothing)
        End Sub
        
        Public Overloads Sub uiMstEmployeeType_DeleteRowAsync(ByVal EmployeeType_id As String, ByVal userState As Object)
            ' The first call stores the delegate pointing at
            ' OnuiMstEmployeeType_DeleteRowOperationCompleted, and later calls reuse it.
            If (Me.uiMstEmployeeType_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeType_DeleteRowOperationCompleted = AddressOf Me.OnuiMstEmployeeType_DeleteRowOperationCompleted
            End If
            ' Starts the request and returns. The completion is delivered only through the cached
            ' delegate for this operation.
            Me.InvokeAsync("uiMstEmployeeType_DeleteRow", New Object() {EmployeeType_id}, Me.uiMstEmployeeType_DeleteRowOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
