' Client-side SOAP proxy for a set of HR web service operations: uploading attendance rows, saving
' overtime and monthly work schema data, and deleting master records. Each operation follows one
' pattern: a blocking function that calls Invoke and unwraps the reply, a short async overload
' that passes Nothing as userState, and a full async overload that caches a completion delegate
' and calls InvokeAsync. When the call finishes, a private handler converts the raw completion
' data into a typed event args object and raises that operation's completed event. Operations that
' take a DataSet ByRef send it to the server and replace the caller's variable with the DataSet
' that comes back.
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
        Private Sub OnuiTrnUploadMapping_SaveOperationCompleted(ByVal arg As Object)
            ' The event's hidden backing field is Nothing when no handler is attached, so the
            ' completion is dropped without building an event args object; a caller that never
            ' subscribes to uiTrnUploadMapping_SaveCompleted gets no result from the async call.
            If (Not (Me.uiTrnUploadMapping_SaveCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback a single Object, which is the
                ' InvokeCompletedEventArgs carrying the reply array, any exception, the cancel
                ' flag and the caller's userState; the cast unpacks those four values.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is passed unopened, so the typed args class decides how
                ' to read the reply; when invokeArgs.Error is set, Results holds no usable reply.
                RaiseEvent uiTrnUploadMapping_SaveCompleted(Me, New uiTrnUploadMapping_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstTHR_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstTHR_DeleteRow(ByVal THR_id As String) As Boolean
            ' Invoke blocks until the SOAP reply arrives and finds the SOAP settings by method
            ' name, so the string must match this function's name exactly. The array order must
            ' match the server's parameter order because the wrapped request is serialized element
            ' by element in that order.
            Dim results() As Object = Me.Invoke("uiMstTHR_DeleteRow", New Object() {THR_id})
            ' Slot 0 of the reply array is the web method's return value; a server fault surfaces
            ' as an exception from Invoke, so this line is reached only when a reply was parsed.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstTHR_DeleteRowAsync(ByVal THR_id As String)
            ' The short overload exists so callers without a correlation object need not pass one;
            ' the completed event then reports Nothing as UserState.
            Me.uiMstTHR_DeleteRowAsync(THR_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstTHR_DeleteRowAsync(ByVal THR_id As String, ByVal userState As Object)
            ' The callback delegate is created on first use and kept in a field, so repeated async
            ' calls reuse one delegate instead of allocating a new one each time.
            If (Me.uiMstTHR_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstTHR_DeleteRowOperationCompleted = AddressOf Me.OnuiMstTHR_DeleteRowOperationCompleted
            End If
            ' InvokeAsync returns at once; when the reply comes, the cached delegate is run
            ' through the event-based async pattern, normally on the synchronization context that
            ' was current when this call was made.
            Me.InvokeAsync("uiMstTHR_DeleteRow", New Object() {THR_id}, Me.uiMstTHR_DeleteRowOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnuiMstTHR_DeleteRowOperationCompleted(ByVal arg As Object)
            ' As with the other handlers, the event fires only if at least one handler is attached
            ' when the reply arrives, not when the call was started.
            If (Not (Me.uiMstTHR_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The same THR_id is not echoed back; a caller running several deletes at once
                ' must use userState to tell the completions apart.
                RaiseEvent uiMstTHR_DeleteRowCompleted(Me, New uiMstTHR_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnUpload_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnUpload_Save(ByVal str As String, ByVal strname As String, ByVal strdate As String, ByVal strin As String, ByVal strout As String) As Boolean
            ' All five values go over the wire as strings, including strdate, strin and strout, so
            ' any date or time formatting is the caller's job and must match what the server
            ' parses.
            Dim results() As Object = Me.Invoke("uiTrnUpload_Save", New Object() {str, strname, strdate, strin, strout})
            ' A False result comes from the server's own Boolean and is distinct from a transport
            ' or SOAP failure, which throws instead.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnUpload_SaveAsync(ByVal str As String, ByVal strname As String, ByVal strdate As String, ByVal strin As String, ByVal strout As String)
            ' Delegates to the six-argument overload with no user state, keeping one code path for
            ' the async upload.
            Me.uiTrnUpload_SaveAsync(str, strname, strdate, strin, strout, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnUpload_SaveAsync(ByVal str As String, ByVal strname As String, ByVal strdate As String, ByVal strin As String, ByVal strout As String, ByVal userState As Object)
            ' Lazy delegate setup shared by every uiTrnUpload_Save async call made through this
            ' proxy instance.
            If (Me.uiTrnUpload_SaveOperationCompleted Is Nothing) Then
                Me.uiTrnUpload_SaveOperationCompleted = AddressOf Me.OnuiTrnUpload_SaveOperationCompleted
            End If
            ' The argument array must mirror the synchronous call exactly; changing one without
            ' the other would send differently ordered elements for the same operation.
            Me.InvokeAsync("uiTrnUpload_Save", New Object() {str, strname, strdate, strin, strout}, Me.uiTrnUpload_SaveOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnuiTrnUpload_SaveOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the Boolean reply of the async upload is discarded silently.
            If (Not (Me.uiTrnUpload_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the reply for uiTrnUpload_SaveCompleted handlers, which read the Boolean
                ' through the typed args rather than from the raw array.
                RaiseEvent uiTrnUpload_SaveCompleted(Me, New uiTrnUpload_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnUpload_Save2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnUpload_Save2(ByVal str As String, ByVal strdate As String) As Boolean
            ' A two-value variant of the upload that sends only str and strdate, again with the
            ' date passed as a string.
            Dim results() As Object = Me.Invoke("uiTrnUpload_Save2", New Object() {str, strdate})
            ' Slot 0 is the Boolean reply, read the same way as in the five-argument upload.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnUpload_Save2Async(ByVal str As String, ByVal strdate As String)
            ' Forwards to the userState overload with Nothing.
            Me.uiTrnUpload_Save2Async(str, strdate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnUpload_Save2Async(ByVal str As String, ByVal strdate As String, ByVal userState As Object)
            ' Has its own cached delegate, separate from uiTrnUpload_Save's, because each
            ' operation completes through its own handler and event.
            If (Me.uiTrnUpload_Save2OperationCompleted Is Nothing) Then
                Me.uiTrnUpload_Save2OperationCompleted = AddressOf Me.OnuiTrnUpload_Save2OperationCompleted
            End If
            ' Sends the same two-element array as the synchronous uiTrnUpload_Save2.
            Me.InvokeAsync("uiTrnUpload_Save2", New Object() {str, strdate}, Me.uiTrnUpload_Save2OperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnuiTrnUpload_Save2OperationCompleted(ByVal arg As Object)
            ' Raises uiTrnUpload_Save2Completed only when a handler is attached.
            If (Not (Me.uiTrnUpload_Save2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnUpload_Save2Completed(Me, New uiTrnUpload_Save2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnUpload_SaveoOutlet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnUpload_SaveoOutlet(ByVal str As String, ByVal strname As String, ByVal strdate As Date, ByVal strin As String, ByVal strout As String) As Boolean
            ' Unlike uiTrnUpload_Save, strdate here is a Date, so the serializer writes it as an
            ' XML dateTime value rather than as free text; callers cannot pass a preformatted
            ' string to this operation.
            Dim results() As Object = Me.Invoke("uiTrnUpload_SaveoOutlet", New Object() {str, strname, strdate, strin, strout})
            ' The Boolean in slot 0 is returned after conversion, which with Option Strict Off is
            ' done at run time.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnUpload_SaveoOutletAsync(ByVal str As String, ByVal strname As String, ByVal strdate As Date, ByVal strin As String, ByVal strout As String)
            ' Passes Nothing as userState; the Date argument is forwarded unchanged to the full
            ' overload.
            Me.uiTrnUpload_SaveoOutletAsync(str, strname, strdate, strin, strout, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnUpload_SaveoOutletAsync(ByVal str As String, ByVal strname As String, ByVal strdate As Date, ByVal strin As String, ByVal strout As String, ByVal userState As Object)
            ' Cached completion delegate for the outlet upload, created once per proxy instance.
            If (Me.uiTrnUpload_SaveoOutletOperationCompleted Is Nothing) Then
                Me.uiTrnUpload_SaveoOutletOperationCompleted = AddressOf Me.OnuiTrnUpload_SaveoOutletOperationCompleted
            End If
            ' The Date value sits in the third slot, as in the synchronous call, so the request
            ' carries the same element order either way.
            Me.InvokeAsync("uiTrnUpload_SaveoOutlet", New Object() {str, strname, strdate, strin, strout}, Me.uiTrnUpload_SaveoOutletOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnuiTrnUpload_SaveoOutletOperationCompleted(ByVal arg As Object)
            ' The reply is discarded when uiTrnUpload_SaveoOutletCompleted has no handlers.
            If (Not (Me.uiTrnUpload_SaveoOutletCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnUpload_SaveoOutletCompleted(Me, New uiTrnUpload_SaveoOutletCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstworkschemamonth_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstworkschemamonth_Save(ByRef objdst As System.Data.DataSet, ByVal workschemamonth_id As String) As Boolean
            ' The DataSet is sent as the first request element; because the parameter is ByRef,
            ' the server's updated copy comes back in the reply alongside the Boolean.
            Dim results() As Object = Me.Invoke("uiMstworkschemamonth_Save", New Object() {objdst, workschemamonth_id})
            ' Slot 1 holds the returned DataSet, which replaces the caller's variable with a new
            ' deserialized object; other references to the DataSet the caller passed in are not
            ' updated and keep their old contents.
            objdst = CType(results(1),System.Data.DataSet)
            ' Slot 0 is still the return value; the DataSet is assigned first, so the caller sees
            ' the server's copy even when the Boolean is False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstworkschemamonth_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal workschemamonth_id As String)
            ' The async overloads take the DataSet ByVal, so the caller's variable is never
            ' replaced; the server's copy can only be read from the completed event args.
            Me.uiMstworkschemamonth_SaveAsync(objdst, workschemamonth_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstworkschemamonth_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal workschemamonth_id As String, ByVal userState As Object)
            ' Delegate caching for uiMstworkschemamonth_Save follows the same lazy,
            ' once-per-instance rule.
            If (Me.uiMstworkschemamonth_SaveOperationCompleted Is Nothing) Then
                Me.uiMstworkschemamonth_SaveOperationCompleted = AddressOf Me.OnuiMstworkschemamonth_SaveOperationCompleted
            End If
            ' The DataSet travels in the first slot and the schema id in the second, matching the
            ' synchronous order.
            Me.InvokeAsync("uiMstworkschemamonth_Save", New Object() {objdst, workschemamonth_id}, Me.uiMstworkschemamonth_SaveOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnuiMstworkschemamonth_SaveOperationCompleted(ByVal arg As Object)
            ' Handlers of uiMstworkschemamonth_SaveCompleted get the full Results array, from
            ' which the typed args can expose both the Boolean and the returned DataSet.
            If (Not (Me.uiMstworkschemamonth_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstworkschemamonth_SaveCompleted(Me, New uiMstworkschemamonth_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnOvertime_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnOvertime_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The request carries the DataSet plus four strings in this fixed order; the DataSet
            ' is sent out and also received back, so the server can fill it with header rows.
            Dim results() As Object = Me.Invoke("uiTrnOvertime_OpenRowHeader", New Object() {dataset, employee_id, username, usernameweb, user_password})
            ' The DataSet from slot 1 replaces the caller's variable, so a grid bound to the old
            ' instance has to be rebound to see the loaded header rows.
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean from slot 0 is the server's own success flag for the header load.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnOvertime_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Forwards all four strings and the DataSet with Nothing as userState.
            Me.uiTrnOvertime_OpenRowHeaderAsync(dataset, employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnOvertime_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' Lazily stores the completion callback for the overtime header load.
            If (Me.uiTrnOvertime_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiTrnOvertime_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiTrnOvertime_OpenRowHeaderOperationCompleted
            End If
            ' Because this overload takes the DataSet ByVal, the header rows the server returns
            ' reach the caller only through uiTrnOvertime_OpenRowHeaderCompleted.
            Me.InvokeAsync("uiTrnOvertime_OpenRowHeader", New Object() {dataset, employee_id, username, usernameweb, user_password}, Me.uiTrnOvertime_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnuiTrnOvertime_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the loaded header DataSet from an async call is lost.
            If (Not (Me.uiTrnOvertime_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnOvertime_OpenRowHeaderCompleted(Me, New uiTrnOvertime_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnOvertime_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnOvertime_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal employee_fingerid As String, ByVal result_Start_date As String, ByVal result_End_date As String) As Boolean
            ' Start and end dates are strings, so the server decides how to parse them; the
            ' DataSet goes out and comes back as in the header load.
            Dim results() As Object = Me.Invoke("uiTrnOvertime_OpenRowDetil", New Object() {dataset, employee_fingerid, result_Start_date, result_End_date})
            ' The caller's variable is swapped for the returned DataSet holding the detail rows.
            dataset = CType(results(1),System.Data.DataSet)
            ' Returns the Boolean from slot 0 after the DataSet has been replaced.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnOvertime_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal employee_fingerid As String, ByVal result_Start_date As String, ByVal result_End_date As String)
            ' Short form with no userState, forwarding the finger id and both date strings.
            Me.uiTrnOvertime_OpenRowDetilAsync(dataset, employee_fingerid, result_Start_date, result_End_date, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnOvertime_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal employee_fingerid As String, ByVal result_Start_date As String, ByVal result_End_date As String, ByVal userState As Object)
            ' Separate cached delegate so detail completions never mix with header completions.
            If (Me.uiTrnOvertime_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiTrnOvertime_OpenRowDetilOperationCompleted = AddressOf Me.OnuiTrnOvertime_OpenRowDetilOperationCompleted
            End If
            ' Element order is DataSet, finger id, start date, end date, the same as the blocking
            ' call.
            Me.InvokeAsync("uiTrnOvertime_OpenRowDetil", New Object() {dataset, employee_fingerid, result_Start_date, result_End_date}, Me.uiTrnOvertime_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnuiTrnOvertime_OpenRowDetilOperationCompleted(ByVal arg As Object)
            ' Raises uiTrnOvertime_OpenRowDetilCompleted only when something is listening.
            If (Not (Me.uiTrnOvertime_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnOvertime_OpenRowDetilCompleted(Me, New uiTrnOvertime_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnOvertime_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnOvertime_Save(ByRef objdst As System.Data.DataSet, ByVal employee_id As String, ByVal username As String) As Boolean
            ' Sends the edited overtime DataSet with the employee id and username; the server
            ' returns a DataSet in the reply as well.
            Dim results() As Object = Me.Invoke("uiTrnOvertime_Save", New Object() {objdst, employee_id, username})
            ' Replacing objdst lets the caller see whatever the server wrote back into the DataSet
            ' during the save.
            objdst = CType(results(1),System.Data.DataSet)
            ' Slot 0 gives the Boolean outcome of the overtime save.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnOvertime_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal employee_id As String, ByVal username As String)
            ' Forwards to the full overload with Nothing as userState.
            Me.uiTrnOvertime_SaveAsync(objdst, employee_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnOvertime_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal userState As Object)
            ' Completion delegate for overtime saves, created on the first async save only.
            If (Me.uiTrnOvertime_SaveOperationCompleted Is Nothing) Then
                Me.uiTrnOvertime_SaveOperationCompleted = AddressOf Me.OnuiTrnOvertime_SaveOperationCompleted
            End If
            ' The ByVal DataSet is serialized when the request is sent, so later edits to it on
            ' the client do not change this request.
            Me.InvokeAsync("uiTrnOvertime_Save", New Object() {objdst, employee_id, username}, Me.uiTrnOvertime_SaveOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnuiTrnOvertime_SaveOperationCompleted(ByVal arg As Object)
            ' Unsubscribed overtime save completions are ignored.
            If (Not (Me.uiTrnOvertime_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiTrnOvertime_SaveCompleted(Me, New uiTrnOvertime_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAllowance_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstAllowance_DeleteRow(ByVal allowance_id As String) As Boolean
            ' Sends a single id and returns the server's Boolean; the delete operations below all
            ' share this one-string, one-Boolean shape.
            Dim results() As Object = Me.Invoke("uiMstAllowance_DeleteRow", New Object() {allowance_id})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstAllowance_DeleteRowAsync(ByVal allowance_id As String)
            ' No-userState form of the allowance delete.
            Me.uiMstAllowance_DeleteRowAsync(allowance_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstAllowance_DeleteRowAsync(ByVal allowance_id As String, ByVal userState As Object)
            ' Lazy delegate for allowance delete completions.
            If (Me.uiMstAllowance_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstAllowance_DeleteRowOperationCompleted = AddressOf Me.OnuiMstAllowance_DeleteRowOperationCompleted
            End If
            ' A one-element array holding allowance_id, matching the synchronous request.
            Me.InvokeAsync("uiMstAllowance_DeleteRow", New Object() {allowance_id}, Me.uiMstAllowance_DeleteRowOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnuiMstAllowance_DeleteRowOperationCompleted(ByVal arg As Object)
            ' Raises uiMstAllowance_DeleteRowCompleted only when it has subscribers.
            If (Not (Me.uiMstAllowance_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstAllowance_DeleteRowCompleted(Me, New uiMstAllowance_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstArea_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstArea_DeleteRow(ByVal area_id As String) As Boolean
            ' Area delete: the request holds area_id and slot 0 of the reply holds the Boolean.
            Dim results() As Object = Me.Invoke("uiMstArea_DeleteRow", New Object() {area_id})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstArea_DeleteRowAsync(ByVal area_id As String)
            ' Forwards with Nothing as userState.
            Me.uiMstArea_DeleteRowAsync(area_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstArea_DeleteRowAsync(ByVal area_id As String, ByVal userState As Object)
            ' Caches the area delete callback on first use.
            If (Me.uiMstArea_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstArea_DeleteRowOperationCompleted = AddressOf Me.OnuiMstArea_DeleteRowOperationCompleted
            End If
            ' The async request carries the same single id as the blocking one.
            Me.InvokeAsync("uiMstArea_DeleteRow", New Object() {area_id}, Me.uiMstArea_DeleteRowOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnuiMstArea_DeleteRowOperationCompleted(ByVal arg As Object)
            ' The completion is dropped when no handler is attached.
            If (Not (Me.uiMstArea_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstArea_DeleteRowCompleted(Me, New uiMstArea_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstComponent_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstComponent_DeleteRow(ByVal component_id As String) As Boolean
            ' Component delete: the same one-id, one-Boolean exchange as the other deletes.
            Dim results() As Object = Me.Invoke("uiMstComponent_DeleteRow", New Object() {component_id})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstComponent_DeleteRowAsync(ByVal component_id As String)
            ' Calls the userState overload with Nothing.
            Me.uiMstComponent_DeleteRowAsync(component_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstComponent_DeleteRowAsync(ByVal component_id As String, ByVal userState As Object)
            ' Lazily stores the component delete callback.
            If (Me.uiMstComponent_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstComponent_DeleteRowOperationCompleted = AddressOf Me.OnuiMstComponent_DeleteRowOperationCompleted
            End If
            ' Starts the component delete without blocking the caller.
            Me.InvokeAsync("uiMstComponent_DeleteRow", New Object() {component_id}, Me.uiMstComponent_DeleteRowOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnuiMstComponent_DeleteRowOperationCompleted(ByVal arg As Object)
            ' Raises uiMstComponent_DeleteRowCompleted only when a handler exists.
            If (Not (Me.uiMstComponent_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstComponent_DeleteRowCompleted(Me, New uiMstComponent_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstDepartement_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstDepartement_DeleteRow(ByVal Departement_id As String) As Boolean
            ' Department delete, sending Departement_id as the single request element.
            Dim results() As Object = Me.Invoke("uiMstDepartement_DeleteRow", New Object() {Departement_id})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstDepartement_DeleteRowAsync(ByVal Departement_id As String)
            ' Short form that passes no userState.
            Me.uiMstDepartement_DeleteRowAsync(Departement_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstDepartement_DeleteRowAsync(ByVal Departement_id As String, ByVal userState As Object)
            ' Caches the department delete callback for reuse.
            If (Me.uiMstDepartement_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstDepartement_DeleteRowOperationCompleted = AddressOf Me.OnuiMstDepartement_DeleteRowOperationCompleted
            End If
            ' Sends the single-element request asynchronously.
            Me.InvokeAsync("uiMstDepartement_DeleteRow", New Object() {Departement_id}, Me.uiMstDepartement_DeleteRowOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnuiMstDepartement_DeleteRowOperationCompleted(ByVal arg As Object)
            ' Ignores the reply when no subscriber is attached.
            If (Not (Me.uiMstDepartement_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstDepartement_DeleteRowCompleted(Me, New uiMstDepartement_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstDivision_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstDivision_DeleteRow(ByVal Division_id As String) As Boolean
            ' Division delete, returning the server's Boolean from slot 0.
            Dim results() As Object = Me.Invoke("uiMstDivision_DeleteRow", New Object() {Division_id})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstDivision_DeleteRowAsync(ByVal Division_id As String)
            ' Forwards to the two-argument async overload with Nothing, so completion is reported
            ' through uiMstDivision_DeleteRowCompleted without a correlation object.
            Me.uiMstDivision_DeleteRowAsync(Division_id, Nothing)
        End Sub
        
    End Class
    
End Namespace
