' Calls remote SOAP operations over HTTP. Several of them delete a master record of one kind
' (group schema, grade, location, overtime, PKP, shift, place of birth, PTKP, race, salary period,
' absence period) by a string id, one deletes payroll rows for a month and year, and one posts
' payroll for a month, year and department. Most operations come as a blocking function that
' returns the service's Boolean reply, two asynchronous overloads, and a private completion
' handler. On the async path, the short overload forwards a Nothing user state to the long
' overload, which caches a callback delegate in a per-operation field and hands the arguments to
' InvokeAsync; the base class later calls the handler, which raises the matching completed event.
' Each operation's delegate field and event are shared by every call to it, so subscribers tell
' concurrent calls apart only by the user state.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsHRMS02
    
    Partial Public Class wsHRMS02
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for the asynchronous employee-type delete. The base class passes an
        ''' InvokeCompletedEventArgs typed as Object, which is why the next lines cast it.
        ''' </summary>
        Private Sub OnuiMstEmployeeType_DeleteRowOperationCompleted(ByVal arg As Object)
            ' Is binds tighter than Not, so this tests that the event's delegate field is not
            ' Nothing. When no handler is attached, the reply and any error are dropped without a
            ' trace.
            If (Not (Me.uiMstEmployeeType_DeleteRowCompletedEvent) Is Nothing) Then
                ' The cast is explicit and throws InvalidCastException for any other argument
                ' type, but InvokeAsync only ever supplies this type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the deserialized reply array, whose element 0 is the Boolean return.
                ' Error is set when the call failed, Cancelled when it was cancelled, and
                ' UserState is the object the caller gave the async overload, which lets a
                ' subscriber match this reply to its request.
                RaiseEvent uiMstEmployeeType_DeleteRowCompleted(Me, New uiMstEmployeeType_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action and both namespaces must match what the service declares, or the server
        ''' rejects the request even though this still compiles. Literal with Wrapped sends
        ''' groupschema_id as a child element inside an element named after the operation, and the
        ''' Boolean is read back from a wrapped response element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGroupSchema_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstGroupSchema_DeleteRow(ByVal groupschema_id As String) As Boolean
            ' Invoke blocks until the reply arrives. It finds this method by the name string to
            ' learn how to serialize the call, so the string must equal the method's own name, and
            ' the array must list arguments in parameter order. A SOAP fault or a transport
            ' failure surfaces as an exception here, never as a False return.
            Dim results() As Object = Me.Invoke("uiMstGroupSchema_DeleteRow", New Object() {groupschema_id})
            ' Element 0 holds the return value. The function passes on whatever Boolean the
            ' service sent; if the element were Nothing, CType would yield False rather than
            ' throw.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' With a Nothing user state, the completed event cannot tell this call apart from other
        ''' state-less calls of the same operation that are in flight.
        ''' </summary>
        Public Overloads Sub uiMstGroupSchema_DeleteRowAsync(ByVal groupschema_id As String)
            Me.uiMstGroupSchema_DeleteRowAsync(groupschema_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns as soon as the request is queued. The result arrives only through
        ''' uiMstGroupSchema_DeleteRowCompleted, so subscribe before calling or the reply is lost.
        ''' </summary>
        Public Overloads Sub uiMstGroupSchema_DeleteRowAsync(ByVal groupschema_id As String, ByVal userState As Object)
            ' Lazy creation keeps one delegate per operation for all later calls. There is no
            ' lock, so two threads racing here may each assign one, but both target the same
            ' handler.
            If (Me.uiMstGroupSchema_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstGroupSchema_DeleteRowOperationCompleted = AddressOf Me.OnuiMstGroupSchema_DeleteRowOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context and posts the completion
            ' through it, so the handler runs where the call was made (for example a UI thread).
            ' The same userState can later be passed to CancelAsync to cancel this call.
            Me.InvokeAsync("uiMstGroupSchema_DeleteRow", New Object() {groupschema_id}, Me.uiMstGroupSchema_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The handler does not read or check the result itself. It forwards the raw reply array
        ''' and the error, leaving it to subscribers to test Error before using the Boolean.
        ''' </summary>
        Private Sub OnuiMstGroupSchema_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstGroupSchema_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is handed over unchanged; for this operation it holds a
                ' single Boolean at index 0.
                RaiseEvent uiMstGroupSchema_DeleteRowCompleted(Me, New uiMstGroupSchema_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding as the other deletes, with its own action URI. Each action string is unique
        ''' per operation, and copying one without editing it would invoke the wrong server method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGrade_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstGrade_DeleteRow(ByVal Grade_id As String) As Boolean
            ' Grade_id is sent as given. Any check for an empty or unknown id happens on the
            ' service, whose answer comes back as the Boolean or as a fault.
            Dim results() As Object = Me.Invoke("uiMstGrade_DeleteRow", New Object() {Grade_id})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Delegates to the two-argument overload so that only one place starts the request.
        ''' </summary>
        Public Overloads Sub uiMstGrade_DeleteRowAsync(ByVal Grade_id As String)
            Me.uiMstGrade_DeleteRowAsync(Grade_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Each call creates a separate request, so several grade deletes can be in flight at once,
        ''' and each one raises uiMstGrade_DeleteRowCompleted separately.
        ''' </summary>
        Public Overloads Sub uiMstGrade_DeleteRowAsync(ByVal Grade_id As String, ByVal userState As Object)
            If (Me.uiMstGrade_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstGrade_DeleteRowOperationCompleted = AddressOf Me.OnuiMstGrade_DeleteRowOperationCompleted
            End If
            ' Passing the cached field rather than a fresh AddressOf keeps a single callback
            ' instance for every grade delete.
            Me.InvokeAsync("uiMstGrade_DeleteRow", New Object() {Grade_id}, Me.uiMstGrade_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for grade deletes. This is the only route by which an error from the async
        ''' call reaches callers, and only if they subscribed.
        ''' </summary>
        Private Sub OnuiMstGrade_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstGrade_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstGrade_DeleteRowCompleted(Me, New uiMstGrade_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action URI and the parameter element name Location_id together define the wire
        ''' format. Renaming the parameter changes the XML element name the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstLocation_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstLocation_DeleteRow(ByVal Location_id As String) As Boolean
            ' The name string is looked up on this class, so it has to stay identical to the
            ' function name for Invoke to find its metadata.
            Dim results() As Object = Me.Invoke("uiMstLocation_DeleteRow", New Object() {Location_id})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstLocation_DeleteRowAsync(ByVal Location_id As String)
            Me.uiMstLocation_DeleteRowAsync(Location_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' The user state object reaches the handler through InvokeCompletedEventArgs.UserState
        ''' exactly as passed here.
        ''' </summary>
        Public Overloads Sub uiMstLocation_DeleteRowAsync(ByVal Location_id As String, ByVal userState As Object)
            If (Me.uiMstLocation_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstLocation_DeleteRowOperationCompleted = AddressOf Me.OnuiMstLocation_DeleteRowOperationCompleted
            End If
            ' Arguments travel as a one-element Object array; its shape must mirror the
            ' synchronous function's parameter list.
            Me.InvokeAsync("uiMstLocation_DeleteRow", New Object() {Location_id}, Me.uiMstLocation_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstLocation_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstLocation_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstLocation_DeleteRowCompleted(Me, New uiMstLocation_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overtime deletes use the same literal, wrapped layout; the reply element carries one
        ''' Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstOvertime_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstOvertime_DeleteRow(ByVal Overtime_id As String) As Boolean
            ' This blocks the calling thread for the full round trip, including any timeout set on
            ' the base class.
            Dim results() As Object = Me.Invoke("uiMstOvertime_DeleteRow", New Object() {Overtime_id})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstOvertime_DeleteRowAsync(ByVal Overtime_id As String)
            Me.uiMstOvertime_DeleteRowAsync(Overtime_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reusing the same delegate field across calls means the handler cannot know which request
        ''' finished except through userState.
        ''' </summary>
        Public Overloads Sub uiMstOvertime_DeleteRowAsync(ByVal Overtime_id As String, ByVal userState As Object)
            If (Me.uiMstOvertime_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstOvertime_DeleteRowOperationCompleted = AddressOf Me.OnuiMstOvertime_DeleteRowOperationCompleted
            End If
            Me.InvokeAsync("uiMstOvertime_DeleteRow", New Object() {Overtime_id}, Me.uiMstOvertime_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The cancelled flag is passed through unchanged, so a subscriber must check it before
        ''' trusting Results.
        ''' </summary>
        Private Sub OnuiMstOvertime_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstOvertime_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstOvertime_DeleteRowCompleted(Me, New uiMstOvertime_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' PKP_id is bound by name inside the wrapped request element. The service sees the element
        ''' name, not its position.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstPKP_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstPKP_DeleteRow(ByVal PKP_id As String) As Boolean
            ' An exception raised here propagates directly to the caller; nothing in this method
            ' catches it.
            Dim results() As Object = Me.Invoke("uiMstPKP_DeleteRow", New Object() {PKP_id})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstPKP_DeleteRowAsync(ByVal PKP_id As String)
            Me.uiMstPKP_DeleteRowAsync(PKP_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Calls for different operations use different delegate fields, so completions never cross
        ''' between operations.
        ''' </summary>
        Public Overloads Sub uiMstPKP_DeleteRowAsync(ByVal PKP_id As String, ByVal userState As Object)
            If (Me.uiMstPKP_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstPKP_DeleteRowOperationCompleted = AddressOf Me.OnuiMstPKP_DeleteRowOperationCompleted
            End If
            Me.InvokeAsync("uiMstPKP_DeleteRow", New Object() {PKP_id}, Me.uiMstPKP_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handler for PKP deletes, using the same subscribed-or-drop rule as the other handlers.
        ''' </summary>
        Private Sub OnuiMstPKP_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstPKP_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstPKP_DeleteRowCompleted(Me, New uiMstPKP_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shift deletes follow the same contract: one string id sent, one Boolean returned.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstShift_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstShift_DeleteRow(ByVal Shift_id As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstShift_DeleteRow", New Object() {Shift_id})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstShift_DeleteRowAsync(ByVal Shift_id As String)
            Me.uiMstShift_DeleteRowAsync(Shift_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the shift delete without waiting; control returns before any network activity
        ''' finishes.
        ''' </summary>
        Public Overloads Sub uiMstShift_DeleteRowAsync(ByVal Shift_id As String, ByVal userState As Object)
            If (Me.uiMstShift_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstShift_DeleteRowOperationCompleted = AddressOf Me.OnuiMstShift_DeleteRowOperationCompleted
            End If
            Me.InvokeAsync("uiMstShift_DeleteRow", New Object() {Shift_id}, Me.uiMstShift_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds the completed-event args only when needed, so nothing is allocated when no one
        ''' listens.
        ''' </summary>
        Private Sub OnuiMstShift_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstShift_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstShift_DeleteRowCompleted(Me, New uiMstShift_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation name uses lower-case placeofbirth; the string comparison on the server is
        ''' exact, so the casing must stay as the service defines it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstplaceofbirth_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstplaceofbirth_DeleteRow(ByVal placeofbirth_id As String) As Boolean
            ' The name string matches this function's exact casing, which the lookup inside Invoke
            ' relies on.
            Dim results() As Object = Me.Invoke("uiMstplaceofbirth_DeleteRow", New Object() {placeofbirth_id})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstplaceofbirth_DeleteRowAsync(ByVal placeofbirth_id As String)
            Me.uiMstplaceofbirth_DeleteRowAsync(placeofbirth_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Overload pair follows the same rule: the one-argument form is just this call with a
        ''' Nothing state.
        ''' </summary>
        Public Overloads Sub uiMstplaceofbirth_DeleteRowAsync(ByVal placeofbirth_id As String, ByVal userState As Object)
            If (Me.uiMstplaceofbirth_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstplaceofbirth_DeleteRowOperationCompleted = AddressOf Me.OnuiMstplaceofbirth_DeleteRowOperationCompleted
            End If
            Me.InvokeAsync("uiMstplaceofbirth_DeleteRow", New Object() {placeofbirth_id}, Me.uiMstplaceofbirth_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstplaceofbirth_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstplaceofbirth_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstplaceofbirth_DeleteRowCompleted(Me, New uiMstplaceofbirth_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' PTKP deletes share the same layout; the action URI is the only thing that separates them
        ''' on the wire from the PKP delete above.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstPTKP_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstPTKP_DeleteRow(ByVal PTKP_id As String) As Boolean
            ' Element 0 of the reply is the only value returned; the function has no out
            ' parameters.
            Dim results() As Object = Me.Invoke("uiMstPTKP_DeleteRow", New Object() {PTKP_id})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstPTKP_DeleteRowAsync(ByVal PTKP_id As String)
            Me.uiMstPTKP_DeleteRowAsync(PTKP_id, Nothing)
        End Sub
        
        Public Overloads Sub uiMstPTKP_DeleteRowAsync(ByVal PTKP_id As String, ByVal userState As Object)
            If (Me.uiMstPTKP_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstPTKP_DeleteRowOperationCompleted = AddressOf Me.OnuiMstPTKP_DeleteRowOperationCompleted
            End If
            ' The request is queued with the PTKP id and the cached callback for this operation.
            Me.InvokeAsync("uiMstPTKP_DeleteRow", New Object() {PTKP_id}, Me.uiMstPTKP_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstPTKP_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstPTKP_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstPTKP_DeleteRowCompleted(Me, New uiMstPTKP_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Race deletes follow the single-id pattern used throughout this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRace_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstRace_DeleteRow(ByVal Race_id As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstRace_DeleteRow", New Object() {Race_id})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstRace_DeleteRowAsync(ByVal Race_id As String)
            Me.uiMstRace_DeleteRowAsync(Race_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState passed here is echoed unchanged in the completed event's args.
        ''' </summary>
        Public Overloads Sub uiMstRace_DeleteRowAsync(ByVal Race_id As String, ByVal userState As Object)
            If (Me.uiMstRace_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstRace_DeleteRowOperationCompleted = AddressOf Me.OnuiMstRace_DeleteRowOperationCompleted
            End If
            Me.InvokeAsync("uiMstRace_DeleteRow", New Object() {Race_id}, Me.uiMstRace_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstRace_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstRace_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstRace_DeleteRowCompleted(Me, New uiMstRace_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Salary period deletes are sent under their own action URI and element name
        ''' SalaryPeriod_id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstSalaryPeriod_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstSalaryPeriod_DeleteRow(ByVal SalaryPeriod_id As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstSalaryPeriod_DeleteRow", New Object() {SalaryPeriod_id})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstSalaryPeriod_DeleteRowAsync(ByVal SalaryPeriod_id As String)
            Me.uiMstSalaryPeriod_DeleteRowAsync(SalaryPeriod_id, Nothing)
        End Sub
        
        Public Overloads Sub uiMstSalaryPeriod_DeleteRowAsync(ByVal SalaryPeriod_id As String, ByVal userState As Object)
            If (Me.uiMstSalaryPeriod_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstSalaryPeriod_DeleteRowOperationCompleted = AddressOf Me.OnuiMstSalaryPeriod_DeleteRowOperationCompleted
            End If
            ' The asynchronous call returns immediately; an error appears later in the event args,
            ' not as an exception here.
            Me.InvokeAsync("uiMstSalaryPeriod_DeleteRow", New Object() {SalaryPeriod_id}, Me.uiMstSalaryPeriod_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstSalaryPeriod_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstSalaryPeriod_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstSalaryPeriod_DeleteRowCompleted(Me, New uiMstSalaryPeriod_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Absence period deletes use the same wrapped literal binding as every other operation in
        ''' this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAbsencePeriod_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstAbsencePeriod_DeleteRow(ByVal AbsencePeriod_id As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstAbsencePeriod_DeleteRow", New Object() {AbsencePeriod_id})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstAbsencePeriod_DeleteRowAsync(ByVal AbsencePeriod_id As String)
            Me.uiMstAbsencePeriod_DeleteRowAsync(AbsencePeriod_id, Nothing)
        End Sub
        
        Public Overloads Sub uiMstAbsencePeriod_DeleteRowAsync(ByVal AbsencePeriod_id As String, ByVal userState As Object)
            If (Me.uiMstAbsencePeriod_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstAbsencePeriod_DeleteRowOperationCompleted = AddressOf Me.OnuiMstAbsencePeriod_DeleteRowOperationCompleted
            End If
            Me.InvokeAsync("uiMstAbsencePeriod_DeleteRow", New Object() {AbsencePeriod_id}, Me.uiMstAbsencePeriod_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for absence period deletes; it raises nothing if the event has no
        ''' subscribers.
        ''' </summary>
        Private Sub OnuiMstAbsencePeriod_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstAbsencePeriod_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstAbsencePeriod_DeleteRowCompleted(Me, New uiMstAbsencePeriod_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This delete is keyed by two strings instead of one id. Both become separate child
        ''' elements of the request wrapper.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnPayroll_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnPayroll_DeleteRow(ByVal payroll_month As String, ByVal payroll_year As String) As Boolean
            ' Month is first and year second. Both are strings, so swapping the arguments still
            ' compiles but sends each value under the other element's name.
            Dim results() As Object = Me.Invoke("uiTrnPayroll_DeleteRow", New Object() {payroll_month, payroll_year})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiTrnPayroll_DeleteRowAsync(ByVal payroll_month As String, ByVal payroll_year As String)
            Me.uiTrnPayroll_DeleteRowAsync(payroll_month, payroll_year, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both values and the user state reach the server and the handler exactly as passed;
        ''' nothing checks their format on this side.
        ''' </summary>
        Public Overloads Sub uiTrnPayroll_DeleteRowAsync(ByVal payroll_month As String, ByVal payroll_year As String, ByVal userState As Object)
            If (Me.uiTrnPayroll_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiTrnPayroll_DeleteRowOperationCompleted = AddressOf Me.OnuiTrnPayroll_DeleteRowOperationCompleted
            End If
            ' The array order must stay month then year, matching the synchronous function's
            ' parameters.
            Me.InvokeAsync("uiTrnPayroll_DeleteRow", New Object() {payroll_month, payroll_year}, Me.uiTrnPayroll_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnPayroll_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnPayroll_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnPayroll_DeleteRowCompleted(Me, New uiTrnPayroll_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Posting takes four strings: the period, a department id, and a Posting value, all sent
        ''' as text in the order declared.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnPayroll_Posting", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnPayroll_Posting(ByVal payroll_month As String, ByVal payroll_year As String, ByVal department_id As String, ByVal Posting As String) As Boolean
            ' Invoke serializes the four values into the wrapped request in this order. A fault
            ' during posting surfaces as an exception rather than as False.
            Dim results() As Object = Me.Invoke("uiTrnPayroll_Posting", New Object() {payroll_month, payroll_year, department_id, Posting})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The short overload lets callers omit the user state, which the long overload then
        ''' receives as Nothing.
        ''' </summary>
        Public Overloads Sub uiTrnPayroll_PostingAsync(ByVal payroll_month As String, ByVal payroll_year As String, ByVal department_id As String, ByVal Posting As String)
            Me.uiTrnPayroll_PostingAsync(payroll_month, payroll_year, department_id, Posting, Nothing)
        End Sub
        
        ''' <summary>
        ''' The cached delegate for posting is separate from the payroll delete delegate, so the two
        ''' operations complete through different events.
        ''' </summary>
        Public Overloads Sub uiTrnPayroll_PostingAsync(ByVal payroll_month As String, ByVal payroll_year As String, ByVal department_id As String, ByVal Posting As String, ByVal userState As Object)
            If (Me.uiTrnPayroll_PostingOperationCompleted Is Nothing) Then
                Me.uiTrnPayroll_PostingOperationCompleted = AddressOf Me.OnuiTrnPayroll_PostingOperationCompleted
            End If
            ' This argument array must mirror the synchronous call, or the service receives values
            ' under the wrong elements.
            Me.InvokeAsync("uiTrnPayroll_Posting", New Object() {payroll_month, payroll_year, department_id, Posting}, Me.uiTrnPayroll_PostingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Final completion handler; it maps the raw InvokeCompletedEventArgs onto the
        ''' posting-specific event args.
        ''' </summary>
        Private Sub OnuiTrnPayroll_PostingOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnPayroll_PostingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean posting result sits at index 0 of Results; subscribers should check
                ' Error and Cancelled before reading it.
                RaiseEvent uiTrnPayroll_PostingCompleted(Me, New uiTrnPayroll_PostingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
