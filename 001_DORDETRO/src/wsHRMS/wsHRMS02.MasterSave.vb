' Calls remote SOAP save operations for HR master and transaction records, one operation per
' record kind, each available as a blocking call and as an event-based asynchronous call. The
' blocking form sends a DataSet, a key string and a user name through the inherited Invoke. It
' then replaces the caller's DataSet variable with the one the service returns and hands back the
' service's Boolean. The asynchronous form passes the same arguments to InvokeAsync along with a
' completion callback that is created once and cached. When the call finishes, that callback wraps
' the outcome and raises the matching completed event, but only when a handler is attached. Each
' operation keeps its own callback field and its own event.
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
        
        ''' <summary>
        ''' The attribute binds this method to a document/literal wrapped SOAP operation. The
        ''' request is one wrapper element holding a child for each parameter, and each child is
        ''' named after the VB parameter, so renaming objdst, Overtime_id or username changes what
        ''' the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstOvertime_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstOvertime_Save(ByRef objdst As System.Data.DataSet, ByVal Overtime_id As String, ByVal username As String) As Boolean
            ' Invoke finds this method's metadata by the name string, so the string must match the
            ' function name exactly. The object array must list the arguments in declared
            ' parameter order. A SOAP fault from the service surfaces here as an exception, and in
            ' that case objdst keeps its old reference.
            Dim results() As Object = Me.Invoke("uiMstOvertime_Save", New Object() {objdst, Overtime_id, username})
            ' In a wrapped response the return value comes first and ByRef parameters follow, so
            ' index 1 is the DataSet the service sent back. The caller's variable is repointed to
            ' that deserialized instance, so other references to the original DataSet do not see
            ' the server's changes.
            objdst = CType(results(1),System.Data.DataSet)
            ' Index 0 holds the service's Boolean. It is the only status this call returns besides
            ' an exception, so callers have to check it themselves.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState. Completion handlers therefore
        ''' cannot tell apart several overtime saves started through this overload.
        ''' </summary>
        Public Overloads Sub uiMstOvertime_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Overtime_id As String, ByVal username As String)
            Me.uiMstOvertime_SaveAsync(objdst, Overtime_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Here objdst is ByVal, unlike in the blocking form, so the caller's variable is never
        ''' updated. The DataSet the service returns can only be reached through the completed
        ''' event's arguments.
        ''' </summary>
        Public Overloads Sub uiMstOvertime_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Overtime_id As String, ByVal username As String, ByVal userState As Object)
            ' The delegate is built on the first asynchronous call and stored in the field. Later
            ' calls reuse that one delegate instead of allocating a new one each time.
            If (Me.uiMstOvertime_SaveOperationCompleted Is Nothing) Then
                Me.uiMstOvertime_SaveOperationCompleted = AddressOf Me.OnuiMstOvertime_SaveOperationCompleted
            End If
            ' InvokeAsync returns immediately. userState travels with the request and comes back
            ' unchanged in the completion arguments, so a handler can match a result to the call
            ' that started it.
            Me.InvokeAsync("uiMstOvertime_Save", New Object() {objdst, Overtime_id, username}, Me.uiMstOvertime_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Invoked when the asynchronous call ends, whether it succeeded, failed or was cancelled.
        ''' arg is the completion object that InvokeAsync produced.
        ''' </summary>
        Private Sub OnuiMstOvertime_SaveOperationCompleted(ByVal arg As Object)
            ' The event's backing field is Nothing while no handler is subscribed. In that case no
            ' event arguments are built and the outcome of the call is simply dropped.
            If (Not (Me.uiMstOvertime_SaveCompletedEvent) Is Nothing) Then
                ' The cast relies on arg always coming from InvokeAsync. That object carries the
                ' response array, any exception, the cancel flag and the caller's userState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is forwarded, so it has the same layout as in the
                ' blocking call: index 0 is the Boolean and index 1 is the returned DataSet. A
                ' failure arrives in the Error argument instead of being thrown on this callback.
                RaiseEvent uiMstOvertime_SaveCompleted(Me, New uiMstOvertime_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request shape as the overtime save. The key is sent as an element named PKP_id
        ''' because that is the parameter's name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstPKP_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstPKP_Save(ByRef objdst As System.Data.DataSet, ByVal PKP_id As String, ByVal username As String) As Boolean
            ' The string is the lookup key for this method's SOAP metadata, so it must stay in
            ' step with the function name whenever either one changes.
            Dim results() As Object = Me.Invoke("uiMstPKP_Save", New Object() {objdst, PKP_id, username})
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Passing Nothing here is the same as calling the four-argument overload with no state.
        ''' </summary>
        Public Overloads Sub uiMstPKP_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal PKP_id As String, ByVal username As String)
            Me.uiMstPKP_SaveAsync(objdst, PKP_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' The updated DataSet comes back only inside the completion event's results, never through
        ''' objdst.
        ''' </summary>
        Public Overloads Sub uiMstPKP_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal PKP_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstPKP_SaveOperationCompleted Is Nothing) Then
                Me.uiMstPKP_SaveOperationCompleted = AddressOf Me.OnuiMstPKP_SaveOperationCompleted
            End If
            ' The callback field passed here is the one checked and filled just above, so each PKP
            ' save completes through OnuiMstPKP_SaveOperationCompleted.
            Me.InvokeAsync("uiMstPKP_Save", New Object() {objdst, PKP_id, username}, Me.uiMstPKP_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstPKP_SaveOperationCompleted(ByVal arg As Object)
            ' With no subscriber the PKP result is discarded silently, including any error the
            ' call produced.
            If (Not (Me.uiMstPKP_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstPKP_SaveCompleted(Me, New uiMstPKP_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shift saves follow the same contract. The key element is named Shift_id, and both the
        ''' return value and the ByRef DataSet come back in the wrapped response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstShift_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstShift_Save(ByRef objdst As System.Data.DataSet, ByVal Shift_id As String, ByVal username As String) As Boolean
            ' For example, uiMstShift_Save(ds, "S1", "user") sends ds, "S1" and "user" in that
            ' order. Afterwards ds refers to the service's DataSet and the function returns
            ' whatever Boolean the service gave.
            Dim results() As Object = Me.Invoke("uiMstShift_Save", New Object() {objdst, Shift_id, username})
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstShift_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Shift_id As String, ByVal username As String)
            Me.uiMstShift_SaveAsync(objdst, Shift_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Because the delegate is cached after the first call, starting several Shift saves in a
        ''' row adds no new allocations. They are told apart only by userState.
        ''' </summary>
        Public Overloads Sub uiMstShift_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Shift_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstShift_SaveOperationCompleted Is Nothing) Then
                Me.uiMstShift_SaveOperationCompleted = AddressOf Me.OnuiMstShift_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstShift_Save", New Object() {objdst, Shift_id, username}, Me.uiMstShift_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstShift_SaveOperationCompleted(ByVal arg As Object)
            ' A handler attached after a Shift save started still receives its completion, because
            ' subscribers are checked when the call finishes, not when it starts.
            If (Not (Me.uiMstShift_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstShift_SaveCompleted(Me, New uiMstShift_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The place-of-birth save sends its key as placeofbirth_id, in lower case. The service
        ''' matches element names exactly, so the casing must stay as it is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstplaceofbirth_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstplaceofbirth_Save(ByRef objdst As System.Data.DataSet, ByVal placeofbirth_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstplaceofbirth_Save", New Object() {objdst, placeofbirth_id, username})
            ' The returned DataSet replaces the caller's reference even when the Boolean result is
            ' False.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstplaceofbirth_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal placeofbirth_id As String, ByVal username As String)
            Me.uiMstplaceofbirth_SaveAsync(objdst, placeofbirth_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same asynchronous path as the other saves, with its own delegate field so its completion
        ''' never reaches another operation's event.
        ''' </summary>
        Public Overloads Sub uiMstplaceofbirth_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal placeofbirth_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstplaceofbirth_SaveOperationCompleted Is Nothing) Then
                Me.uiMstplaceofbirth_SaveOperationCompleted = AddressOf Me.OnuiMstplaceofbirth_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstplaceofbirth_Save", New Object() {objdst, placeofbirth_id, username}, Me.uiMstplaceofbirth_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstplaceofbirth_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstplaceofbirth_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstplaceofbirth_SaveCompleted(Me, New uiMstplaceofbirth_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' PTKP saves use the same three-argument exchange. PTKP_id is the element name the service
        ''' receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstPTKP_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstPTKP_Save(ByRef objdst As System.Data.DataSet, ByVal PTKP_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstPTKP_Save", New Object() {objdst, PTKP_id, username})
            ' The array positions here depend on the wrapped response order. If a parameter is
            ' added to this operation, the indices have to be checked again.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstPTKP_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal PTKP_id As String, ByVal username As String)
            Me.uiMstPTKP_SaveAsync(objdst, PTKP_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Note that the four-argument overload holds all of the logic, and the three-argument one
        ''' only forwards to it.
        ''' </summary>
        Public Overloads Sub uiMstPTKP_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal PTKP_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstPTKP_SaveOperationCompleted Is Nothing) Then
                Me.uiMstPTKP_SaveOperationCompleted = AddressOf Me.OnuiMstPTKP_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstPTKP_Save", New Object() {objdst, PTKP_id, username}, Me.uiMstPTKP_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstPTKP_SaveOperationCompleted(ByVal arg As Object)
            ' Checking for Nothing prevents building event arguments for a PTKP save that nobody
            ' is listening to.
            If (Not (Me.uiMstPTKP_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstPTKP_SaveCompleted(Me, New uiMstPTKP_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Race saves send Race_id as the key element and receive the same Boolean plus DataSet
        ''' pair as the other master saves.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRace_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstRace_Save(ByRef objdst As System.Data.DataSet, ByVal Race_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstRace_Save", New Object() {objdst, Race_id, username})
            objdst = CType(results(1),System.Data.DataSet)
            ' The Boolean comes from results(0) after the DataSet has already been copied back, so
            ' the caller's variable is updated before the status is returned.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstRace_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Race_id As String, ByVal username As String)
            Me.uiMstRace_SaveAsync(objdst, Race_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is passed straight through to InvokeAsync and comes back unchanged in
        ''' uiMstRace_SaveCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub uiMstRace_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Race_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstRace_SaveOperationCompleted Is Nothing) Then
                Me.uiMstRace_SaveOperationCompleted = AddressOf Me.OnuiMstRace_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstRace_Save", New Object() {objdst, Race_id, username}, Me.uiMstRace_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstRace_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstRace_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstRace_SaveCompleted(Me, New uiMstRace_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Salary period saves send SalaryPeriod_id as the key. The wire contract is otherwise the
        ''' same as for the other master saves.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstSalaryPeriod_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstSalaryPeriod_Save(ByRef objdst As System.Data.DataSet, ByVal SalaryPeriod_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstSalaryPeriod_Save", New Object() {objdst, SalaryPeriod_id, username})
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstSalaryPeriod_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal SalaryPeriod_id As String, ByVal username As String)
            Me.uiMstSalaryPeriod_SaveAsync(objdst, SalaryPeriod_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' The lazy delegate set-up is repeated for each operation and is not shared, so changing
        ''' one operation's completion handling leaves the others untouched.
        ''' </summary>
        Public Overloads Sub uiMstSalaryPeriod_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal SalaryPeriod_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstSalaryPeriod_SaveOperationCompleted Is Nothing) Then
                Me.uiMstSalaryPeriod_SaveOperationCompleted = AddressOf Me.OnuiMstSalaryPeriod_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstSalaryPeriod_Save", New Object() {objdst, SalaryPeriod_id, username}, Me.uiMstSalaryPeriod_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstSalaryPeriod_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstSalaryPeriod_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments keep the Error and Cancelled flags next to Results, so a
                ' handler can tell a failed salary period save apart from one that returned False.
                RaiseEvent uiMstSalaryPeriod_SaveCompleted(Me, New uiMstSalaryPeriod_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Absence period saves send AbsencePeriod_id as the key element, with the same Boolean and
        ''' DataSet round trip.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAbsencePeriod_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstAbsencePeriod_Save(ByRef objdst As System.Data.DataSet, ByVal AbsencePeriod_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstAbsencePeriod_Save", New Object() {objdst, AbsencePeriod_id, username})
            objdst = CType(results(1),System.Data.DataSet)
            ' A cast failure here would mean the service's response layout no longer matches this
            ' signature.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstAbsencePeriod_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal AbsencePeriod_id As String, ByVal username As String)
            Me.uiMstAbsencePeriod_SaveAsync(objdst, AbsencePeriod_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' The DataSet is serialized when the request is sent, so later changes the caller makes to
        ''' objdst do not affect the request already under way.
        ''' </summary>
        Public Overloads Sub uiMstAbsencePeriod_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal AbsencePeriod_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstAbsencePeriod_SaveOperationCompleted Is Nothing) Then
                Me.uiMstAbsencePeriod_SaveOperationCompleted = AddressOf Me.OnuiMstAbsencePeriod_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstAbsencePeriod_Save", New Object() {objdst, AbsencePeriod_id, username}, Me.uiMstAbsencePeriod_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstAbsencePeriod_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstAbsencePeriod_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstAbsencePeriod_SaveCompleted(Me, New uiMstAbsencePeriod_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' THR saves send THR_id as the key element and follow the same synchronous and
        ''' asynchronous pattern as the other master saves.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstTHR_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstTHR_Save(ByRef objdst As System.Data.DataSet, ByVal THR_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstTHR_Save", New Object() {objdst, THR_id, username})
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstTHR_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal THR_id As String, ByVal username As String)
            Me.uiMstTHR_SaveAsync(objdst, THR_id, username, Nothing)
        End Sub
        
        Public Overloads Sub uiMstTHR_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal THR_id As String, ByVal username As String, ByVal userState As Object)
            ' The first asynchronous THR save creates the delegate, and every later one reuses it.
            If (Me.uiMstTHR_SaveOperationCompleted Is Nothing) Then
                Me.uiMstTHR_SaveOperationCompleted = AddressOf Me.OnuiMstTHR_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstTHR_Save", New Object() {objdst, THR_id, username}, Me.uiMstTHR_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstTHR_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstTHR_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives Me as the sender, so one handler can serve several proxy
                ' instances and still tell which one finished.
                RaiseEvent uiMstTHR_SaveCompleted(Me, New uiMstTHR_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' UMR saves send UMR_id as the key element and use the same response layout: the Boolean
        ''' at index 0 and the DataSet at index 1.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUMR_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstUMR_Save(ByRef objdst As System.Data.DataSet, ByVal UMR_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstUMR_Save", New Object() {objdst, UMR_id, username})
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstUMR_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal UMR_id As String, ByVal username As String)
            Me.uiMstUMR_SaveAsync(objdst, UMR_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' No result is returned from this Sub. The outcome of a UMR save is only visible through
        ''' the uiMstUMR_SaveCompleted event.
        ''' </summary>
        Public Overloads Sub uiMstUMR_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal UMR_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstUMR_SaveOperationCompleted Is Nothing) Then
                Me.uiMstUMR_SaveOperationCompleted = AddressOf Me.OnuiMstUMR_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstUMR_Save", New Object() {objdst, UMR_id, username}, Me.uiMstUMR_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstUMR_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstUMR_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstUMR_SaveCompleted(Me, New uiMstUMR_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This transaction save is keyed by employee_id instead of a record id. The rest is the
        ''' same three-argument exchange as the master saves.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnAbsence_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnAbsence_Save(ByRef objdst As System.Data.DataSet, ByVal employee_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiTrnAbsence_Save", New Object() {objdst, employee_id, username})
            ' The DataSet sent back for an absence save replaces the caller's reference, just as
            ' it does for the master saves.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiTrnAbsence_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal employee_id As String, ByVal username As String)
            Me.uiTrnAbsence_SaveAsync(objdst, employee_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' The asynchronous path keeps its own delegate field, so absence and absence-02
        ''' completions never cross.
        ''' </summary>
        Public Overloads Sub uiTrnAbsence_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiTrnAbsence_SaveOperationCompleted Is Nothing) Then
                Me.uiTrnAbsence_SaveOperationCompleted = AddressOf Me.OnuiTrnAbsence_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiTrnAbsence_Save", New Object() {objdst, employee_id, username}, Me.uiTrnAbsence_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnAbsence_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnAbsence_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnAbsence_SaveCompleted(Me, New uiTrnAbsence_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The signature is identical to uiTrnAbsence_Save, so only the operation name string and
        ''' the SOAP action decide which service routine runs. Swapping either one would quietly
        ''' call the other routine.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnAbsence02_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnAbsence02_Save(ByRef objdst As System.Data.DataSet, ByVal employee_id As String, ByVal username As String) As Boolean
            ' This string has to read uiTrnAbsence02_Save so that Invoke picks up this method's
            ' metadata and not uiTrnAbsence_Save's.
            Dim results() As Object = Me.Invoke("uiTrnAbsence02_Save", New Object() {objdst, employee_id, username})
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiTrnAbsence02_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal employee_id As String, ByVal username As String)
            Me.uiTrnAbsence02_SaveAsync(objdst, employee_id, username, Nothing)
        End Sub
        
        Public Overloads Sub uiTrnAbsence02_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiTrnAbsence02_SaveOperationCompleted Is Nothing) Then
                Me.uiTrnAbsence02_SaveOperationCompleted = AddressOf Me.OnuiTrnAbsence02_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiTrnAbsence02_Save", New Object() {objdst, employee_id, username}, Me.uiTrnAbsence02_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnAbsence02_SaveOperationCompleted(ByVal arg As Object)
            ' Only this event receives absence-02 completions, even though they carry the same
            ' argument shape as uiTrnAbsence_SaveCompleted.
            If (Not (Me.uiTrnAbsence02_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnAbsence02_SaveCompleted(Me, New uiTrnAbsence02_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes no parameters, so the request wrapper is empty and the service
        ''' returns only the Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnUploadMapping_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnUploadMapping_Save() As Boolean
            ' New Object(-1) {} declares an upper bound of -1, which gives an array of length 0,
            ' matching the empty parameter list.
            Dim results() As Object = Me.Invoke("uiTrnUploadMapping_Save", New Object(-1) {})
            ' With no ByRef parameters the results array holds only the return value, at index 0.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiTrnUploadMapping_SaveAsync()
            ' Forwards with Nothing as userState, in the same way as the other convenience
            ' overloads.
            Me.uiTrnUploadMapping_SaveAsync(Nothing)
        End Sub
        
        Public Overloads Sub uiTrnUploadMapping_SaveAsync(ByVal userState As Object)
            ' The completion delegate is cached on first use, in the same way as for the other
            ' operations.
            If (Me.uiTrnUploadMapping_SaveOperationCompleted Is Nothing) Then
                Me.uiTrnUploadMapping_SaveOperationCompleted = AddressOf Me.OnuiTrnUploadMapping_SaveOperationCompleted
            End If
            ' An empty argument array is passed here as well, so the asynchronous request has the
            ' same empty body as the blocking one.
            Me.InvokeAsync("uiTrnUploadMapping_Save", New Object(-1) {}, Me.uiTrnUploadMapping_SaveOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
