' Exposes remote SOAP operations as client methods: deleting master-table rows by id, deleting,
' posting and closing payroll for a month and year, and reading payroll detail into a DataSet. The
' operations follow one pattern. A synchronous function sends the named operation through the
' inherited Invoke and casts the first reply element to Boolean. A shorter Async overload forwards
' with a Nothing user state, and the full Async overload starts InvokeAsync with a per-operation
' completion callback. That callback delegate is cached in a field on first use; when a call
' finishes, it turns the framework's completion arguments into a typed event for subscribers.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsHRMS
    
    Partial Public Class wsHRMS02
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub uiMstShift_DeleteRowAsync(ByVal Shift_id As String, ByVal userState As Object)
            ' The completion delegate is built only on the first async call of this operation on
            ' this proxy instance, then reused, so later calls allocate no new delegate.
            If (Me.uiMstShift_DeleteRowOperationCompleted Is Nothing) Then
                ' AddressOf binds the private handler below; InvokeAsync later calls it with an
                ' InvokeCompletedEventArgs passed as Object.
                Me.uiMstShift_DeleteRowOperationCompleted = AddressOf Me.OnuiMstShift_DeleteRowOperationCompleted
            End If
            ' The operation name must match the service operation exactly, and the Object array
            ' maps to parameters by position. userState is handed back unchanged in the completion
            ' arguments so a caller with several deletes in flight can tell which one finished.
            ' This call returns before any reply arrives.
            Me.InvokeAsync("uiMstShift_DeleteRow", New Object() {Shift_id}, Me.uiMstShift_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous call ends, whether it succeeded, failed or was cancelled; it
        ''' is the only route by which the result of the async call reaches the caller.
        ''' </summary>
        Private Sub OnuiMstShift_DeleteRowOperationCompleted(ByVal arg As Object)
            ' Reads the hidden backing field Visual Basic creates for the event, so with no
            ' subscribers the result is dropped and no argument object is built. The check happens
            ' at completion time, so a handler attached after the call started still receives it.
            If (Not (Me.uiMstShift_DeleteRowCompletedEvent) Is Nothing) Then
                ' The cast holds because this handler is only handed to InvokeAsync, which
                ' supplies InvokeCompletedEventArgs; any other argument type would throw
                ' InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the typed arguments, so
                ' handlers should look at Error and Cancelled before trusting the Boolean result.
                RaiseEvent uiMstShift_DeleteRowCompleted(Me, New uiMstShift_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstplaceofbirth_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstplaceofbirth_DeleteRow(ByVal placeofbirth_id As String) As Boolean
            ' Blocks until the service replies. Invoke returns the reply's return value followed
            ' by any by-reference values, return value first. A SOAP fault raised by the server
            ' surfaces as a SoapException, not as a False result.
            Dim results() As Object = Me.Invoke("uiMstplaceofbirth_DeleteRow", New Object() {placeofbirth_id})
            ' Element 0 holds the service's Boolean return; the cast only unboxes it, so a reply
            ' of the expected shape yields True or False and nothing else.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstplaceofbirth_DeleteRowAsync(ByVal placeofbirth_id As String)
            ' With a Nothing user state, the completion event carries no marker to tell this call
            ' apart from other concurrent place-of-birth deletes.
            Me.uiMstplaceofbirth_DeleteRowAsync(placeofbirth_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstplaceofbirth_DeleteRowAsync(ByVal placeofbirth_id As String, ByVal userState As Object)
            ' Same lazy wiring as the shift delete, but with a field owned by this operation
            ' alone, so completions of different operations never share a handler.
            If (Me.uiMstplaceofbirth_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstplaceofbirth_DeleteRowOperationCompleted = AddressOf Me.OnuiMstplaceofbirth_DeleteRowOperationCompleted
            End If
            ' Returns at once; the Boolean reply reaches the caller only through the
            ' uiMstplaceofbirth_DeleteRowCompleted event, never as a return value.
            Me.InvokeAsync("uiMstplaceofbirth_DeleteRow", New Object() {placeofbirth_id}, Me.uiMstplaceofbirth_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Invoked with the boxed completion arguments once the place-of-birth delete finishes.
        ''' </summary>
        Private Sub OnuiMstplaceofbirth_DeleteRowOperationCompleted(ByVal arg As Object)
            ' No subscriber means the outcome, including any error, is silently discarded.
            If (Not (Me.uiMstplaceofbirth_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The result array is passed through unchanged, so the Boolean still sits at index
                ' 0 of Results.
                RaiseEvent uiMstplaceofbirth_DeleteRowCompleted(Me, New uiMstplaceofbirth_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstPTKP_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstPTKP_DeleteRow(ByVal PTKP_id As String) As Boolean
            ' One wrapped string parameter carries the PTKP id; nothing is validated here, so an
            ' empty or Nothing id goes to the service as sent.
            Dim results() As Object = Me.Invoke("uiMstPTKP_DeleteRow", New Object() {PTKP_id})
            ' Unboxes the service's Boolean answer from the first reply element.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstPTKP_DeleteRowAsync(ByVal PTKP_id As String)
            ' Forwards to the full overload with no user state.
            Me.uiMstPTKP_DeleteRowAsync(PTKP_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstPTKP_DeleteRowAsync(ByVal PTKP_id As String, ByVal userState As Object)
            ' Creates the PTKP completion delegate on first use only.
            If (Me.uiMstPTKP_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstPTKP_DeleteRowOperationCompleted = AddressOf Me.OnuiMstPTKP_DeleteRowOperationCompleted
            End If
            ' The id array and the cached delegate go to InvokeAsync, which sends the request in
            ' the background and later calls the handler below.
            Me.InvokeAsync("uiMstPTKP_DeleteRow", New Object() {PTKP_id}, Me.uiMstPTKP_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstPTKP_DeleteRowOperationCompleted(ByVal arg As Object)
            ' Skips building event arguments when no handler is attached to
            ' uiMstPTKP_DeleteRowCompleted.
            If (Not (Me.uiMstPTKP_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the framework results in the PTKP-specific arguments type before raising
                ' the event.
                RaiseEvent uiMstPTKP_DeleteRowCompleted(Me, New uiMstPTKP_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRace_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstRace_DeleteRow(ByVal Race_id As String) As Boolean
            ' Same request shape as the other single-id deletes; only the operation name and the
            ' Race id differ.
            Dim results() As Object = Me.Invoke("uiMstRace_DeleteRow", New Object() {Race_id})
            ' A server fault never reaches this line, because Invoke throws first.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstRace_DeleteRowAsync(ByVal Race_id As String)
            ' Calls the full overload with userState Nothing.
            Me.uiMstRace_DeleteRowAsync(Race_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstRace_DeleteRowAsync(ByVal Race_id As String, ByVal userState As Object)
            ' Race deletes get their own cached completion delegate, created the first time this
            ' overload runs.
            If (Me.uiMstRace_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstRace_DeleteRowOperationCompleted = AddressOf Me.OnuiMstRace_DeleteRowOperationCompleted
            End If
            ' The operation name here must stay identical to the one in the synchronous call, or
            ' the two forms would reach different server operations.
            Me.InvokeAsync("uiMstRace_DeleteRow", New Object() {Race_id}, Me.uiMstRace_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstRace_DeleteRowOperationCompleted(ByVal arg As Object)
            ' Checked when the reply arrives, not when the call starts.
            If (Not (Me.uiMstRace_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the caller's original userState back via the typed arguments.
                RaiseEvent uiMstRace_DeleteRowCompleted(Me, New uiMstRace_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstSalaryPeriod_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstSalaryPeriod_DeleteRow(ByVal SalaryPeriod_id As String) As Boolean
            ' Sends the salary period id and waits for the Boolean reply.
            Dim results() As Object = Me.Invoke("uiMstSalaryPeriod_DeleteRow", New Object() {SalaryPeriod_id})
            ' The first reply element is the return value; a delete that the service reports as
            ' failed yields False rather than an exception.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstSalaryPeriod_DeleteRowAsync(ByVal SalaryPeriod_id As String)
            ' Shortcut overload without a user state.
            Me.uiMstSalaryPeriod_DeleteRowAsync(SalaryPeriod_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstSalaryPeriod_DeleteRowAsync(ByVal SalaryPeriod_id As String, ByVal userState As Object)
            ' Lazily binds the salary-period completion handler so repeated async deletes reuse
            ' one delegate.
            If (Me.uiMstSalaryPeriod_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstSalaryPeriod_DeleteRowOperationCompleted = AddressOf Me.OnuiMstSalaryPeriod_DeleteRowOperationCompleted
            End If
            ' Queues the request and returns; the outcome arrives through
            ' uiMstSalaryPeriod_DeleteRowCompleted.
            Me.InvokeAsync("uiMstSalaryPeriod_DeleteRow", New Object() {SalaryPeriod_id}, Me.uiMstSalaryPeriod_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstSalaryPeriod_DeleteRowOperationCompleted(ByVal arg As Object)
            ' Without subscribers the completed call has no observable effect on the client.
            If (Not (Me.uiMstSalaryPeriod_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Converts the untyped completion data into the salary-period event arguments.
                RaiseEvent uiMstSalaryPeriod_DeleteRowCompleted(Me, New uiMstSalaryPeriod_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAbsencePeriod_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstAbsencePeriod_DeleteRow(ByVal AbsencePeriod_id As String) As Boolean
            ' The absence period id is the only wrapped parameter of this request.
            Dim results() As Object = Me.Invoke("uiMstAbsencePeriod_DeleteRow", New Object() {AbsencePeriod_id})
            ' Unboxes the Boolean the service returned.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstAbsencePeriod_DeleteRowAsync(ByVal AbsencePeriod_id As String)
            ' Delegates to the overload taking a user state, passing Nothing.
            Me.uiMstAbsencePeriod_DeleteRowAsync(AbsencePeriod_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstAbsencePeriod_DeleteRowAsync(ByVal AbsencePeriod_id As String, ByVal userState As Object)
            ' First async absence-period delete creates and stores the handler delegate; later
            ' ones reuse it.
            If (Me.uiMstAbsencePeriod_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstAbsencePeriod_DeleteRowOperationCompleted = AddressOf Me.OnuiMstAbsencePeriod_DeleteRowOperationCompleted
            End If
            ' Starts the background request with the stored delegate and the caller's state
            ' object.
            Me.InvokeAsync("uiMstAbsencePeriod_DeleteRow", New Object() {AbsencePeriod_id}, Me.uiMstAbsencePeriod_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstAbsencePeriod_DeleteRowOperationCompleted(ByVal arg As Object)
            ' Returns quietly when nothing listens for uiMstAbsencePeriod_DeleteRowCompleted.
            If (Not (Me.uiMstAbsencePeriod_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event carrying result, error, cancellation flag and state.
                RaiseEvent uiMstAbsencePeriod_DeleteRowCompleted(Me, New uiMstAbsencePeriod_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnPayroll_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnPayroll_DeleteRow(ByVal payroll_month As String, ByVal payroll_year As String) As Boolean
            ' Sends month then year as two string parameters; no parsing happens on this side, so
            ' a month given as "1" or "01" reaches the service exactly as written.
            Dim results() As Object = Me.Invoke("uiTrnPayroll_DeleteRow", New Object() {payroll_month, payroll_year})
            ' Boolean return of the payroll delete, taken from the first reply element.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnPayroll_DeleteRowAsync(ByVal payroll_month As String, ByVal payroll_year As String)
            ' Keeps the month-then-year order when forwarding to the full overload.
            Me.uiTrnPayroll_DeleteRowAsync(payroll_month, payroll_year, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnPayroll_DeleteRowAsync(ByVal payroll_month As String, ByVal payroll_year As String, ByVal userState As Object)
            ' Payroll deletion has its own completion delegate field, filled on first use.
            If (Me.uiTrnPayroll_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiTrnPayroll_DeleteRowOperationCompleted = AddressOf Me.OnuiTrnPayroll_DeleteRowOperationCompleted
            End If
            ' The two-element array keeps month first and year second, matching the synchronous
            ' call; swapping them would send each value under the other parameter name.
            Me.InvokeAsync("uiTrnPayroll_DeleteRow", New Object() {payroll_month, payroll_year}, Me.uiTrnPayroll_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnPayroll_DeleteRowOperationCompleted(ByVal arg As Object)
            ' Only builds and raises the event when a handler is attached.
            If (Not (Me.uiTrnPayroll_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean result for the payroll delete is at index 0 of the passed-through
                ' Results.
                RaiseEvent uiTrnPayroll_DeleteRowCompleted(Me, New uiTrnPayroll_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnPayroll_Posting", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnPayroll_Posting(ByVal payroll_month As String, ByVal payroll_year As String, ByVal department_id As String, ByVal Posting As String) As Boolean
            ' Posting and Closing send the same four strings in the same order: month, year,
            ' department id, then the Posting flag. Only the operation name differs, so confusing
            ' the two calls runs the other server operation with identical arguments.
            Dim results() As Object = Me.Invoke("uiTrnPayroll_Posting", New Object() {payroll_month, payroll_year, department_id, Posting})
            ' Unboxes the posting result from the first reply element.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnPayroll_PostingAsync(ByVal payroll_month As String, ByVal payroll_year As String, ByVal department_id As String, ByVal Posting As String)
            ' Passes all four values through unchanged, adding a Nothing user state.
            Me.uiTrnPayroll_PostingAsync(payroll_month, payroll_year, department_id, Posting, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnPayroll_PostingAsync(ByVal payroll_month As String, ByVal payroll_year As String, ByVal department_id As String, ByVal Posting As String, ByVal userState As Object)
            ' The posting completion delegate is created once and then reused for later posting
            ' calls.
            If (Me.uiTrnPayroll_PostingOperationCompleted Is Nothing) Then
                Me.uiTrnPayroll_PostingOperationCompleted = AddressOf Me.OnuiTrnPayroll_PostingOperationCompleted
            End If
            ' Argument order here must match the synchronous posting call, since values bind to
            ' parameters by position.
            Me.InvokeAsync("uiTrnPayroll_Posting", New Object() {payroll_month, payroll_year, department_id, Posting}, Me.uiTrnPayroll_PostingOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnPayroll_PostingOperationCompleted(ByVal arg As Object)
            ' Posting outcomes are dropped when no handler is attached to
            ' uiMstTrnPayroll_PostingCompleted.
            If (Not (Me.uiTrnPayroll_PostingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the posting-specific arguments from the framework's completion data.
                RaiseEvent uiTrnPayroll_PostingCompleted(Me, New uiTrnPayroll_PostingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnPayroll_Closing", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnPayroll_Closing(ByVal payroll_month As String, ByVal payroll_year As String, ByVal department_id As String, ByVal Posting As String) As Boolean
            ' Same four parameters and order as posting; the Posting string is sent as given, with
            ' no conversion to a Boolean.
            Dim results() As Object = Me.Invoke("uiTrnPayroll_Closing", New Object() {payroll_month, payroll_year, department_id, Posting})
            ' Returns the closing operation's Boolean answer.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnPayroll_ClosingAsync(ByVal payroll_month As String, ByVal payroll_year As String, ByVal department_id As String, ByVal Posting As String)
            ' Forwards the closing arguments with no user state.
            Me.uiTrnPayroll_ClosingAsync(payroll_month, payroll_year, department_id, Posting, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnPayroll_ClosingAsync(ByVal payroll_month As String, ByVal payroll_year As String, ByVal department_id As String, ByVal Posting As String, ByVal userState As Object)
            ' Lazily creates the closing completion delegate.
            If (Me.uiTrnPayroll_ClosingOperationCompleted Is Nothing) Then
                Me.uiTrnPayroll_ClosingOperationCompleted = AddressOf Me.OnuiTrnPayroll_ClosingOperationCompleted
            End If
            ' Starts the closing request in the background; the reply is only available through
            ' uiTrnPayroll_ClosingCompleted.
            Me.InvokeAsync("uiTrnPayroll_Closing", New Object() {payroll_month, payroll_year, department_id, Posting}, Me.uiTrnPayroll_ClosingOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnPayroll_ClosingOperationCompleted(ByVal arg As Object)
            ' Checked at completion, so subscribing after the call began still catches the result.
            If (Not (Me.uiTrnPayroll_ClosingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the closing event with result, error, cancellation flag and user state.
                RaiseEvent uiTrnPayroll_ClosingCompleted(Me, New uiTrnPayroll_ClosingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUMR_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstUMR_DeleteRow(ByVal UMR_id As String) As Boolean
            ' Sends the UMR id as the single wrapped parameter.
            Dim results() As Object = Me.Invoke("uiMstUMR_DeleteRow", New Object() {UMR_id})
            ' Unboxes the Boolean reply from element 0.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstUMR_DeleteRowAsync(ByVal UMR_id As String)
            ' Convenience overload with a Nothing user state.
            Me.uiMstUMR_DeleteRowAsync(UMR_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstUMR_DeleteRowAsync(ByVal UMR_id As String, ByVal userState As Object)
            ' The UMR delete reuses one completion delegate after its first async call.
            If (Me.uiMstUMR_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstUMR_DeleteRowOperationCompleted = AddressOf Me.OnuiMstUMR_DeleteRowOperationCompleted
            End If
            ' Starts the request and returns at once.
            Me.InvokeAsync("uiMstUMR_DeleteRow", New Object() {UMR_id}, Me.uiMstUMR_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstUMR_DeleteRowOperationCompleted(ByVal arg As Object)
            ' Skips raising when uiMstUMR_DeleteRowCompleted has no handlers.
            If (Not (Me.uiMstUMR_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion data in the UMR-specific arguments.
                RaiseEvent uiMstUMR_DeleteRowCompleted(Me, New uiMstUMR_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnAbsence_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnAbsence_DeleteRow(ByVal Absence_id As String) As Boolean
            ' Same single-id request shape as the master-table deletes, but aimed at the absence
            ' operation.
            Dim results() As Object = Me.Invoke("uiTrnAbsence_DeleteRow", New Object() {Absence_id})
            ' Returns the absence delete's Boolean result.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnAbsence_DeleteRowAsync(ByVal Absence_id As String)
            ' Forwards with no user state.
            Me.uiTrnAbsence_DeleteRowAsync(Absence_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnAbsence_DeleteRowAsync(ByVal Absence_id As String, ByVal userState As Object)
            ' Creates the absence completion delegate on first use.
            If (Me.uiTrnAbsence_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiTrnAbsence_DeleteRowOperationCompleted = AddressOf Me.OnuiTrnAbsence_DeleteRowOperationCompleted
            End If
            ' Queues the absence delete; the outcome comes back through
            ' uiTrnAbsence_DeleteRowCompleted.
            Me.InvokeAsync("uiTrnAbsence_DeleteRow", New Object() {Absence_id}, Me.uiTrnAbsence_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnAbsence_DeleteRowOperationCompleted(ByVal arg As Object)
            ' No handler means the result is ignored.
            If (Not (Me.uiTrnAbsence_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the framework results straight into the absence event arguments.
                RaiseEvent uiTrnAbsence_DeleteRowCompleted(Me, New uiTrnAbsence_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstworkschemamonth_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstworkschemamonth_DeleteRow(ByVal workschemamonth_id As String) As Boolean
            ' Sends the work-schema-month id and waits for the reply.
            Dim results() As Object = Me.Invoke("uiMstworkschemamonth_DeleteRow", New Object() {workschemamonth_id})
            ' Element 0 is the service's Boolean return value.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstworkschemamonth_DeleteRowAsync(ByVal workschemamonth_id As String)
            ' Calls the full overload with userState Nothing.
            Me.uiMstworkschemamonth_DeleteRowAsync(workschemamonth_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstworkschemamonth_DeleteRowAsync(ByVal workschemamonth_id As String, ByVal userState As Object)
            ' Lazily binds this operation's completion handler.
            If (Me.uiMstworkschemamonth_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstworkschemamonth_DeleteRowOperationCompleted = AddressOf Me.OnuiMstworkschemamonth_DeleteRowOperationCompleted
            End If
            ' The operation name must match the synchronous call for both forms to hit the same
            ' service operation.
            Me.InvokeAsync("uiMstworkschemamonth_DeleteRow", New Object() {workschemamonth_id}, Me.uiMstworkschemamonth_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstworkschemamonth_DeleteRowOperationCompleted(ByVal arg As Object)
            ' Only proceeds when a handler is attached.
            If (Not (Me.uiMstworkschemamonth_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed completion event.
                RaiseEvent uiMstworkschemamonth_DeleteRowCompleted(Me, New uiMstworkschemamonth_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnPayroll_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnPayroll_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Payroll_Year As String, ByVal Payroll_Month As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The DataSet goes first because it is passed by reference and so sent both ways. The
            ' reply therefore carries at least two elements: the Boolean at 0 and the returned
            ' DataSet at 1. Here the year comes before the month, the reverse of the payroll
            ' delete, posting and closing calls; the user name, web user name and password follow
            ' in that order.
            Dim results() As Object = Me.Invoke("uiTrnPayroll_OpenRowDetil", New Object() {dataset, Payroll_Year, Payroll_Month, username, usernameweb, user_password})
            ' Overwrites the caller's variable with the DataSet deserialised from the reply, so
            ' the caller's variable refers to a new object while any other reference to the
            ' original is unaffected.
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean result is read after the DataSet has been written back to the caller.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnPayroll_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Payroll_Year As String, ByVal Payroll_Month As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' The async form takes the DataSet ByVal, so the filled DataSet is never written back
            ' to this argument; it only comes back in the completion results.
            Me.uiTrnPayroll_OpenRowDetilAsync(dataset, Payroll_Year, Payroll_Month, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnPayroll_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Payroll_Year As String, ByVal Payroll_Month As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' Payroll detail reads cache their own completion delegate after the first async call.
            If (Me.uiTrnPayroll_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiTrnPayroll_OpenRowDetilOperationCompleted = AddressOf Me.OnuiTrnPayroll_OpenRowDetilOperationCompleted
            End If
            ' Keeps the same six-value order as the synchronous call, with year before month.
            Me.InvokeAsync("uiTrnPayroll_OpenRowDetil", New Object() {dataset, Payroll_Year, Payroll_Month, username, usernameweb, user_password}, Me.uiTrnPayroll_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnPayroll_OpenRowDetilOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the returned DataSet is discarded along with the result.
            If (Not (Me.uiTrnPayroll_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results carries both the Boolean at index 0 and the returned DataSet at index 1,
                ' so the typed arguments can expose both to handlers.
                RaiseEvent uiTrnPayroll_OpenRowDetilCompleted(Me, New uiTrnPayroll_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
