' Client-side SOAP calls for HR save, delete, upload and overtime operations. Each operation has a
' blocking function and two asynchronous overloads. The blocking form passes its arguments to the
' inherited Invoke in declared order and unpacks the reply array: element zero is the Boolean
' result, and element one, when present, is the DataSet returned for a ByRef parameter. The
' asynchronous forms hand a completion delegate to InvokeAsync; each delegate is created on first
' use and kept in a per-operation field. When the call finishes, that delegate's handler raises
' the matching Completed event with the results, error, cancellation flag and caller state.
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
        ''' Runs on completion of an asynchronous absence-period save. Checking the backing field of
        ''' the Completed event skips building event arguments when no handler is attached. The cast
        ''' is needed because the callback delivers its payload typed as Object.
        ''' </summary>
        Private Sub OnuiMstAbsencePeriod_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstAbsencePeriod_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results keeps the reply order of a blocking call, so subscribers find the
                ' Boolean at index zero and any returned DataSet at index one. A failed call sets
                ' Error instead of throwing on this thread.
                RaiseEvent uiMstAbsencePeriod_SaveCompleted(Me, New uiMstAbsencePeriod_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The first argument is the SOAPAction value sent with the request. Literal use with the
        ''' wrapped parameter style writes each argument as a child element named after its
        ''' parameter, inside an element named after the operation. Renaming a parameter here
        ''' therefore changes the message the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstTHR_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstTHR_Save(ByRef objdst As System.Data.DataSet, ByVal THR_id As String, ByVal username As String) As Boolean
            ' Invoke finds this method's SOAP metadata by the name string, so the string must
            ' match the function name exactly. The array must list the arguments in declared
            ' order. The call blocks until the reply arrives and throws on a SOAP fault or
            ' transport failure, in which case objdst is left as it was.
            Dim results() As Object = Me.Invoke("uiMstTHR_Save", New Object() {objdst, THR_id, username})
            ' Because objdst is ByRef, the reply carries a DataSet back as its second element, and
            ' it replaces the caller's reference. If that element is Nothing, the caller's
            ' variable becomes Nothing as well.
            objdst = CType(results(1),System.Data.DataSet)
            ' If the element is Nothing, CType yields False rather than throwing, so a False
            ' result does not by itself show why the save did not succeed.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state. A caller that needs to tell overlapping calls apart
        ''' in the Completed handler, or cancel one of them, should use the overload that takes a
        ''' userState.
        ''' </summary>
        Public Overloads Sub uiMstTHR_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal THR_id As String, ByVal username As String)
            Me.uiMstTHR_SaveAsync(objdst, THR_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' The DataSet is passed ByVal here, so the caller's reference is never replaced. The
        ''' DataSet the service sends back arrives only in the Completed event's results, at index
        ''' one.
        ''' </summary>
        Public Overloads Sub uiMstTHR_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal THR_id As String, ByVal username As String, ByVal userState As Object)
            ' The delegate is built on the first asynchronous call and reused afterwards, so every
            ' call of this operation reports through the same handler.
            If (Me.uiMstTHR_SaveOperationCompleted Is Nothing) Then
                Me.uiMstTHR_SaveOperationCompleted = AddressOf Me.OnuiMstTHR_SaveOperationCompleted
            End If
            ' InvokeAsync returns at once. The handler runs when the reply arrives or the call
            ' fails, and failures come back in the event's Error value instead of being thrown
            ' here.
            Me.InvokeAsync("uiMstTHR_Save", New Object() {objdst, THR_id, username}, Me.uiMstTHR_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises uiMstTHR_SaveCompleted only when a handler is attached. The event arguments wrap
        ''' the same reply array a blocking call would unpack.
        ''' </summary>
        Private Sub OnuiMstTHR_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstTHR_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstTHR_SaveCompleted(Me, New uiMstTHR_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This attribute follows the same literal, wrapped layout as the THR save, but it has its
        ''' own SOAPAction, which sends the request to a separate service operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUMR_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstUMR_Save(ByRef objdst As System.Data.DataSet, ByVal UMR_id As String, ByVal username As String) As Boolean
            ' The arguments are the DataSet, the identifier and the user name, in that order. The
            ' order must match the parameter list, or values land in the wrong reply elements.
            Dim results() As Object = Me.Invoke("uiMstUMR_Save", New Object() {objdst, UMR_id, username})
            ' The DataSet returned by the service replaces the caller's copy, so edits the service
            ' applies, such as generated keys or row states, become visible to the caller after a
            ' successful return.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstUMR_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal UMR_id As String, ByVal username As String)
            Me.uiMstUMR_SaveAsync(objdst, UMR_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same shape as the other DataSet saves: ByVal DataSet, lazily created delegate, and the
        ''' result delivered through uiMstUMR_SaveCompleted.
        ''' </summary>
        Public Overloads Sub uiMstUMR_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal UMR_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstUMR_SaveOperationCompleted Is Nothing) Then
                Me.uiMstUMR_SaveOperationCompleted = AddressOf Me.OnuiMstUMR_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstUMR_Save", New Object() {objdst, UMR_id, username}, Me.uiMstUMR_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstUMR_SaveOperationCompleted(ByVal arg As Object)
            ' Skips the cast and event construction when no subscriber is attached, so an
            ' unobserved asynchronous save finishes silently.
            If (Not (Me.uiMstUMR_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstUMR_SaveCompleted(Me, New uiMstUMR_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Keyed by employee_id rather than a record identifier. Because the parameter style is
        ''' wrapped, the element name sent is employee_id exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnAbsence_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnAbsence_Save(ByRef objdst As System.Data.DataSet, ByVal employee_id As String, ByVal username As String) As Boolean
            ' Blocks the calling thread for the full round trip. On a UI thread, the asynchronous
            ' overload avoids freezing the form.
            Dim results() As Object = Me.Invoke("uiTrnAbsence_Save", New Object() {objdst, employee_id, username})
            ' Replaces objdst with the DataSet from the reply before the Boolean is read, so the
            ' caller's reference is updated even when the result is False.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiTrnAbsence_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal employee_id As String, ByVal username As String)
            Me.uiTrnAbsence_SaveAsync(objdst, employee_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses the uiTrnAbsence_Save delegate field across calls. The userState given here is
        ''' the only value that identifies this particular call when the event fires.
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
        ''' Takes the same parameters as uiTrnAbsence_Save, but its own SOAPAction and element name
        ''' route it to a different service operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnAbsence02_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnAbsence02_Save(ByRef objdst As System.Data.DataSet, ByVal employee_id As String, ByVal username As String) As Boolean
            ' Invoke matches "uiTrnAbsence02_Save" against this function's metadata, so the
            ' function and the string must be renamed together.
            Dim results() As Object = Me.Invoke("uiTrnAbsence02_Save", New Object() {objdst, employee_id, username})
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiTrnAbsence02_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal employee_id As String, ByVal username As String)
            Me.uiTrnAbsence02_SaveAsync(objdst, employee_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Passes the DataSet ByVal, so an asynchronous caller must take the updated DataSet from
        ''' index one of the event's Results.
        ''' </summary>
        Public Overloads Sub uiTrnAbsence02_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiTrnAbsence02_SaveOperationCompleted Is Nothing) Then
                Me.uiTrnAbsence02_SaveOperationCompleted = AddressOf Me.OnuiTrnAbsence02_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiTrnAbsence02_Save", New Object() {objdst, employee_id, username}, Me.uiTrnAbsence02_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnAbsence02_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnAbsence02_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnAbsence02_SaveCompleted(Me, New uiTrnAbsence02_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments, so the request body holds only the wrapper element named after the
        ''' operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnUploadMapping_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnUploadMapping_Save() As Boolean
            ' New Object(-1) {} builds a zero-length array, because an upper bound of -1 means no
            ' elements. Invoke needs this array even when an operation takes no arguments. The
            ' reply has only the Boolean, so index one is never read.
            Dim results() As Object = Me.Invoke("uiTrnUploadMapping_Save", New Object(-1) {})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiTrnUploadMapping_SaveAsync()
            Me.uiTrnUploadMapping_SaveAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Sends the same empty argument array as the blocking form. Only the Boolean result
        ''' arrives in the Completed event.
        ''' </summary>
        Public Overloads Sub uiTrnUploadMapping_SaveAsync(ByVal userState As Object)
            If (Me.uiTrnUploadMapping_SaveOperationCompleted Is Nothing) Then
                Me.uiTrnUploadMapping_SaveOperationCompleted = AddressOf Me.OnuiTrnUploadMapping_SaveOperationCompleted
            End If
            ' The empty array and the shared completion delegate are passed together. The caller
            ' state travels unchanged to the handler.
            Me.InvokeAsync("uiTrnUploadMapping_Save", New Object(-1) {}, Me.uiTrnUploadMapping_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnUploadMapping_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnUploadMapping_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnUploadMapping_SaveCompleted(Me, New uiTrnUploadMapping_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Deletes by a single identifier. No DataSet is exchanged, so the reply holds only the
        ''' Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstTHR_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstTHR_DeleteRow(ByVal THR_id As String) As Boolean
            ' The one-element array carries THR_id. The result is read from index zero only,
            ' because nothing is returned by reference.
            Dim results() As Object = Me.Invoke("uiMstTHR_DeleteRow", New Object() {THR_id})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstTHR_DeleteRowAsync(ByVal THR_id As String)
            Me.uiMstTHR_DeleteRowAsync(THR_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy-delegate pattern as the saves. Completion is reported through
        ''' uiMstTHR_DeleteRowCompleted.
        ''' </summary>
        Public Overloads Sub uiMstTHR_DeleteRowAsync(ByVal THR_id As String, ByVal userState As Object)
            If (Me.uiMstTHR_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstTHR_DeleteRowOperationCompleted = AddressOf Me.OnuiMstTHR_DeleteRowOperationCompleted
            End If
            Me.InvokeAsync("uiMstTHR_DeleteRow", New Object() {THR_id}, Me.uiMstTHR_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstTHR_DeleteRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstTHR_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstTHR_DeleteRowCompleted(Me, New uiMstTHR_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' All five values are strings, including strdate, so the client does no date formatting or
        ''' checking. The text goes to the service exactly as the caller built it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnUpload_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnUpload_Save(ByVal str As String, ByVal strname As String, ByVal strdate As String, ByVal strin As String, ByVal strout As String) As Boolean
            ' Argument order is str, strname, strdate, strin, strout. Swapping two values of the
            ' same type compiles without complaint but sends the wrong data in each element.
            Dim results() As Object = Me.Invoke("uiTrnUpload_Save", New Object() {str, strname, strdate, strin, strout})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiTrnUpload_SaveAsync(ByVal str As String, ByVal strname As String, ByVal strdate As String, ByVal strin As String, ByVal strout As String)
            Me.uiTrnUpload_SaveAsync(str, strname, strdate, strin, strout, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both asynchronous overloads end here. Overlapping uploads of this operation share one
        ''' handler and can be told apart only by userState.
        ''' </summary>
        Public Overloads Sub uiTrnUpload_SaveAsync(ByVal str As String, ByVal strname As String, ByVal strdate As String, ByVal strin As String, ByVal strout As String, ByVal userState As Object)
            If (Me.uiTrnUpload_SaveOperationCompleted Is Nothing) Then
                Me.uiTrnUpload_SaveOperationCompleted = AddressOf Me.OnuiTrnUpload_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiTrnUpload_Save", New Object() {str, strname, strdate, strin, strout}, Me.uiTrnUpload_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnUpload_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnUpload_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnUpload_SaveCompleted(Me, New uiTrnUpload_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends only two strings under its own SOAPAction, which makes it a separate operation
        ''' from uiTrnUpload_Save rather than an overload of it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnUpload_Save2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnUpload_Save2(ByVal str As String, ByVal strdate As String) As Boolean
            ' With two arguments, the reply holds only the Boolean at index zero. Nothing is
            ' written back to the caller.
            Dim results() As Object = Me.Invoke("uiTrnUpload_Save2", New Object() {str, strdate})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiTrnUpload_Save2Async(ByVal str As String, ByVal strdate As String)
            Me.uiTrnUpload_Save2Async(str, strdate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Stores the completion delegate in its own field, uiTrnUpload_Save2OperationCompleted, so
        ''' its events never mix with those of uiTrnUpload_Save.
        ''' </summary>
        Public Overloads Sub uiTrnUpload_Save2Async(ByVal str As String, ByVal strdate As String, ByVal userState As Object)
            If (Me.uiTrnUpload_Save2OperationCompleted Is Nothing) Then
                Me.uiTrnUpload_Save2OperationCompleted = AddressOf Me.OnuiTrnUpload_Save2OperationCompleted
            End If
            Me.InvokeAsync("uiTrnUpload_Save2", New Object() {str, strdate}, Me.uiTrnUpload_Save2OperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnUpload_Save2OperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnUpload_Save2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnUpload_Save2Completed(Me, New uiTrnUpload_Save2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike uiTrnUpload_Save, strdate here is a Date. The serializer writes it in XML
        ''' date-time form instead of passing caller text, so callers must supply a parsed Date
        ''' value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnUpload_SaveoOutlet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnUpload_SaveoOutlet(ByVal str As String, ByVal strname As String, ByVal strdate As Date, ByVal strin As String, ByVal strout As String) As Boolean
            ' The Date is boxed into the Object array with the strings. The parameter list fixes
            ' the element order in the request.
            Dim results() As Object = Me.Invoke("uiTrnUpload_SaveoOutlet", New Object() {str, strname, strdate, strin, strout})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiTrnUpload_SaveoOutletAsync(ByVal str As String, ByVal strname As String, ByVal strdate As Date, ByVal strin As String, ByVal strout As String)
            Me.uiTrnUpload_SaveoOutletAsync(str, strname, strdate, strin, strout, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Date is passed by value into the argument array, so later changes to the caller's
        ''' variable do not affect the pending request.
        ''' </summary>
        Public Overloads Sub uiTrnUpload_SaveoOutletAsync(ByVal str As String, ByVal strname As String, ByVal strdate As Date, ByVal strin As String, ByVal strout As String, ByVal userState As Object)
            If (Me.uiTrnUpload_SaveoOutletOperationCompleted Is Nothing) Then
                Me.uiTrnUpload_SaveoOutletOperationCompleted = AddressOf Me.OnuiTrnUpload_SaveoOutletOperationCompleted
            End If
            Me.InvokeAsync("uiTrnUpload_SaveoOutlet", New Object() {str, strname, strdate, strin, strout}, Me.uiTrnUpload_SaveoOutletOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnUpload_SaveoOutletOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnUpload_SaveoOutletCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnUpload_SaveoOutletCompleted(Me, New uiTrnUpload_SaveoOutletCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only the DataSet and the identifier, with no user name. The wrapped request
        ''' therefore carries two child elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstworkschemamonth_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstworkschemamonth_Save(ByRef objdst As System.Data.DataSet, ByVal workschemamonth_id As String) As Boolean
            ' The array holds two elements, and the reply again puts the Boolean at index zero and
            ' the updated DataSet at index one.
            Dim results() As Object = Me.Invoke("uiMstworkschemamonth_Save", New Object() {objdst, workschemamonth_id})
            ' Replaces the caller's DataSet with the returned one. Any reference the caller kept
            ' to the old object does not see the service's changes.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstworkschemamonth_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal workschemamonth_id As String)
            Me.uiMstworkschemamonth_SaveAsync(objdst, workschemamonth_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through uiMstworkschemamonth_SaveCompleted. The DataSet returned
        ''' by the service is at index one of that event's Results.
        ''' </summary>
        Public Overloads Sub uiMstworkschemamonth_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal workschemamonth_id As String, ByVal userState As Object)
            If (Me.uiMstworkschemamonth_SaveOperationCompleted Is Nothing) Then
                Me.uiMstworkschemamonth_SaveOperationCompleted = AddressOf Me.OnuiMstworkschemamonth_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstworkschemamonth_Save", New Object() {objdst, workschemamonth_id}, Me.uiMstworkschemamonth_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstworkschemamonth_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstworkschemamonth_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstworkschemamonth_SaveCompleted(Me, New uiMstworkschemamonth_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The ByRef parameter is named dataset rather than objdst. Since element names come from
        ''' parameter names, this operation expects an element called dataset.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnOvertime_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnOvertime_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Five values are sent in declared order: the DataSet, employee_id, username,
            ' usernameweb and user_password. The DataSet acts as the container the service fills
            ' and sends back.
            Dim results() As Object = Me.Invoke("uiTrnOvertime_OpenRowHeader", New Object() {dataset, employee_id, username, usernameweb, user_password})
            ' The filled DataSet from the reply replaces the caller's reference. The Boolean at
            ' index zero reports whether the service accepted the request.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiTrnOvertime_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiTrnOvertime_OpenRowHeaderAsync(dataset, employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' The DataSet passed here is not updated by the call. The filled result is available only
        ''' in the Completed event's Results at index one.
        ''' </summary>
        Public Overloads Sub uiTrnOvertime_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiTrnOvertime_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiTrnOvertime_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiTrnOvertime_OpenRowHeaderOperationCompleted
            End If
            Me.InvokeAsync("uiTrnOvertime_OpenRowHeader", New Object() {dataset, employee_id, username, usernameweb, user_password}, Me.uiTrnOvertime_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnOvertime_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnOvertime_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnOvertime_OpenRowHeaderCompleted(Me, New uiTrnOvertime_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The period bounds result_Start_date and result_End_date are strings. Their format is
        ''' whatever the caller builds, because this method does no conversion.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnOvertime_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnOvertime_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal employee_fingerid As String, ByVal result_Start_date As String, ByVal result_End_date As String) As Boolean
            ' Four values are sent: the DataSet, employee_fingerid and the two period strings.
            ' Keeping the start before the end in the array is what maps each value to the correct
            ' element.
            Dim results() As Object = Me.Invoke("uiTrnOvertime_OpenRowDetil", New Object() {dataset, employee_fingerid, result_Start_date, result_End_date})
            ' The reply's DataSet replaces the caller's copy, so the detail rows from the service
            ' are read from the same variable after the call.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiTrnOvertime_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal employee_fingerid As String, ByVal result_Start_date As String, ByVal result_End_date As String)
            Me.uiTrnOvertime_OpenRowDetilAsync(dataset, employee_fingerid, result_Start_date, result_End_date, Nothing)
        End Sub
        
        ''' <summary>
        ''' The completion delegate is stored in uiTrnOvertime_OpenRowDetilOperationCompleted and
        ''' reused for every later asynchronous detail request.
        ''' </summary>
        Public Overloads Sub uiTrnOvertime_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal employee_fingerid As String, ByVal result_Start_date As String, ByVal result_End_date As String, ByVal userState As Object)
            If (Me.uiTrnOvertime_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiTrnOvertime_OpenRowDetilOperationCompleted = AddressOf Me.OnuiTrnOvertime_OpenRowDetilOperationCompleted
            End If
            Me.InvokeAsync("uiTrnOvertime_OpenRowDetil", New Object() {dataset, employee_fingerid, result_Start_date, result_End_date}, Me.uiTrnOvertime_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiTrnOvertime_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnOvertime_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnOvertime_OpenRowDetilCompleted(Me, New uiTrnOvertime_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same literal, wrapped layout as the other DataSet saves, keyed by employee_id and
        ''' username.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnOvertime_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnOvertime_Save(ByRef objdst As System.Data.DataSet, ByVal employee_id As String, ByVal username As String) As Boolean
            ' Blocks until the service answers. A SOAP fault surfaces as an exception here, before
            ' objdst is reassigned.
            Dim results() As Object = Me.Invoke("uiTrnOvertime_Save", New Object() {objdst, employee_id, username})
            ' Assigns the returned DataSet to the caller's variable before the Boolean result is
            ' returned.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state to the overload that takes a userState, which
        ''' performs the actual asynchronous call.
        ''' </summary>
        Public Overloads Sub uiTrnOvertime_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal employee_id As String, ByVal username As String)
            Me.uiTrnOvertime_SaveAsync(objdst, employee_id, username, Nothing)
        End Sub
        
    End Class
    
End Namespace
