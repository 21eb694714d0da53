' Client-side SOAP proxy members that forward attendance, monthly work-schema, training-type and
' master-data save requests to a remote web service, each as a blocking call or an event-based
' asynchronous call. A blocking call packs its arguments into an object array in declared order,
' sends it through the inherited Invoke, and unpacks the reply: element 0 is the Boolean result
' and element 1 the DataSet that replaces the caller's ByRef argument. An asynchronous call passes
' a cached completion delegate to InvokeAsync. When the reply arrives, that operation's private
' handler wraps results, error, cancellation flag and caller state into event args and raises its
' Completed event.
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
        ''' Event-based overload that returns at once; the DataSet is taken ByVal here, so whatever
        ''' the server sends back reaches the caller only through the
        ''' uiTrnAbsence_OpenRowHeaderCompleted event arguments, never through the caller's own
        ''' variable.
        ''' </summary>
        Public Overloads Sub uiTrnAbsence_OpenRowHeaderAsync(ByVal dataset As DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The completion delegate is built on first use and kept in a field, so every later
            ' asynchronous call of this operation reuses the same callback instead of allocating a
            ' new one.
            If (Me.uiTrnAbsence_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiTrnAbsence_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiTrnAbsence_OpenRowHeaderOperationCompleted
            End If
            ' Array order must match the web method's parameter order because the proxy maps
            ' values to message elements by position; userState is not sent to the server and only
            ' comes back in the completed event so callers can tell overlapping calls apart.
            Me.InvokeAsync("uiTrnAbsence_OpenRowHeader", New Object() {dataset, employee_id, username, usernameweb, user_password}, Me.uiTrnAbsence_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback handed to InvokeAsync; the library passes its InvokeCompletedEventArgs typed as
        ''' Object, hence the cast below.
        ''' </summary>
        Private Sub OnuiTrnAbsence_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            ' With no subscriber the reply, including any error, is dropped without notice, so
            ' handlers must be attached before the call is started.
            If (Not (Me.uiTrnAbsence_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded instead of thrown, so a handler has to check
                ' them before reading results; Results is the same array the blocking path
                ' unpacks, Boolean first and DataSet second.
                RaiseEvent uiTrnAbsence_OpenRowHeaderCompleted(Me, New uiTrnAbsence_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped literal document style: each parameter becomes a child element named after it
        ''' inside a wrapper element named after the operation, so renaming a parameter here changes
        ''' the message the server receives; the first string is sent as the SOAPAction value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnAbsence_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnAbsence_OpenRowDetil(ByRef dataset As DataSet, ByVal employee_fingerid As String, ByVal result_Start_date As String, ByVal result_End_date As String) As Boolean
            ' Invoke finds this method by the name string to read its SOAP attribute, so the
            ' string must equal the method name exactly; the finger id and both dates travel as
            ' plain strings, with no parsing or format check on this side.
            Dim results() As Object = Me.Invoke("uiTrnAbsence_OpenRowDetil", New Object() {dataset, employee_fingerid, result_Start_date, result_End_date})
            ' Reply values arrive as the return value at index 0 followed by ByRef parameters in
            ' declaration order, so index 1 is the DataSet that replaces the caller's reference.
            dataset = CType(results(1),DataSet)
            ' SOAP faults and transport errors never reach this line because Invoke throws them;
            ' the Boolean is only the service's own result flag.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Shorter overload that supplies Nothing as userState, leaving the completed event without
        ''' any caller state to match on.
        ''' </summary>
        Public Overloads Sub uiTrnAbsence_OpenRowDetilAsync(ByVal dataset As DataSet, ByVal employee_fingerid As String, ByVal result_Start_date As String, ByVal result_End_date As String)
            Me.uiTrnAbsence_OpenRowDetilAsync(dataset, employee_fingerid, result_Start_date, result_End_date, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate pattern as the other operations; the delegate field is per operation,
        ''' so this operation's completions always land in its own handler.
        ''' </summary>
        Public Overloads Sub uiTrnAbsence_OpenRowDetilAsync(ByVal dataset As DataSet, ByVal employee_fingerid As String, ByVal result_Start_date As String, ByVal result_End_date As String, ByVal userState As Object)
            If (Me.uiTrnAbsence_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiTrnAbsence_OpenRowDetilOperationCompleted = AddressOf Me.OnuiTrnAbsence_OpenRowDetilOperationCompleted
            End If
            ' Four values are sent; the event-args type built in the handler must read the same
            ' reply layout as the blocking call.
            Me.InvokeAsync("uiTrnAbsence_OpenRowDetil", New Object() {dataset, employee_fingerid, result_Start_date, result_End_date}, Me.uiTrnAbsence_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs after the asynchronous detail request completes, whether it succeeded, failed or
        ''' was cancelled.
        ''' </summary>
        Private Sub OnuiTrnAbsence_OpenRowDetilOperationCompleted(ByVal arg As Object)
            ' Skips all work when nobody listens; a failed call then leaves no trace.
            If (Not (Me.uiTrnAbsence_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is the object given to the five-argument overload, or Nothing when the
                ' four-argument one was used.
                RaiseEvent uiTrnAbsence_OpenRowDetilCompleted(Me, New uiTrnAbsence_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Month, year and schema id are all sent as strings, so any numeric formatting such as
        ''' zero padding is up to the caller and reaches the server unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstworkschemamonth_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstworkschemamonth_OpenRowDetil(ByRef dataset As DataSet, ByVal workschemamonth_month As String, ByVal workschemamonth_year As String, ByVal workschemamonth_id As String) As Boolean
            ' Argument order month, year, id must stay aligned with the web method; swapping two
            ' of these strings would still compile and serialize without complaint.
            Dim results() As Object = Me.Invoke("uiMstworkschemamonth_OpenRowDetil", New Object() {dataset, workschemamonth_month, workschemamonth_year, workschemamonth_id})
            ' The DataSet passed in is not updated in place; the caller's variable is pointed at
            ' the one read from the reply.
            dataset = CType(results(1),DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub uiMstworkschemamonth_OpenRowDetilAsync(ByVal dataset As DataSet, ByVal workschemamonth_month As String, ByVal workschemamonth_year As String, ByVal workschemamonth_id As String)
            Me.uiMstworkschemamonth_OpenRowDetilAsync(dataset, workschemamonth_month, workschemamonth_year, workschemamonth_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the detail request without blocking; results are delivered only through the
        ''' uiMstworkschemamonth_OpenRowDetilCompleted event.
        ''' </summary>
        Public Overloads Sub uiMstworkschemamonth_OpenRowDetilAsync(ByVal dataset As DataSet, ByVal workschemamonth_month As String, ByVal workschemamonth_year As String, ByVal workschemamonth_id As String, ByVal userState As Object)
            ' Lazily caches the callback; a second concurrent call reuses the same delegate, and
            ' each completion is told apart only by its userState.
            If (Me.uiMstworkschemamonth_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstworkschemamonth_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstworkschemamonth_OpenRowDetilOperationCompleted
            End If
            ' The operation name string selects both the SOAP attribute and the reply shape, so it
            ' must match the method name declared above.
            Me.InvokeAsync("uiMstworkschemamonth_OpenRowDetil", New Object() {dataset, workschemamonth_month, workschemamonth_year, workschemamonth_id}, Me.uiMstworkschemamonth_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the library's completion data into this operation's own event-args type.
        ''' </summary>
        Private Sub OnuiMstworkschemamonth_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstworkschemamonth_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied through unchanged.
                RaiseEvent uiMstworkschemamonth_OpenRowDetilCompleted(Me, New uiMstworkschemamonth_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same four arguments as uiMstworkschemamonth_OpenRowDetil and differs only in
        ''' operation name and SOAPAction, so copying one block into the other without changing both
        ''' strings would silently call the wrong server method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstworkschemamonth_GetWorkschemaMonthNew", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstworkschemamonth_GetWorkschemaMonthNew(ByRef dataset As DataSet, ByVal workschemamonth_month As String, ByVal workschemamonth_year As String, ByVal workschemamonth_id As String) As Boolean
            ' The name passed to Invoke here must be GetWorkschemaMonthNew, not the detail
            ' operation, for the attribute lookup and reply parsing to match.
            Dim results() As Object = Me.Invoke("uiMstworkschemamonth_GetWorkschemaMonthNew", New Object() {dataset, workschemamonth_month, workschemamonth_year, workschemamonth_id})
            ' Index 1 holds the DataSet returned by the service for the requested month and year.
            dataset = CType(results(1),DataSet)
            ' Only the service's result flag is returned; the data itself comes through the ByRef
            ' DataSet.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Convenience overload without caller state.
        ''' </summary>
        Public Overloads Sub uiMstworkschemamonth_GetWorkschemaMonthNewAsync(ByVal dataset As DataSet, ByVal workschemamonth_month As String, ByVal workschemamonth_year As String, ByVal workschemamonth_id As String)
            Me.uiMstworkschemamonth_GetWorkschemaMonthNewAsync(dataset, workschemamonth_month, workschemamonth_year, workschemamonth_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form; the outcome is raised through
        ''' uiMstworkschemamonth_GetWorkschemaMonthNewCompleted.
        ''' </summary>
        Public Overloads Sub uiMstworkschemamonth_GetWorkschemaMonthNewAsync(ByVal dataset As DataSet, ByVal workschemamonth_month As String, ByVal workschemamonth_year As String, ByVal workschemamonth_id As String, ByVal userState As Object)
            If (Me.uiMstworkschemamonth_GetWorkschemaMonthNewOperationCompleted Is Nothing) Then
                Me.uiMstworkschemamonth_GetWorkschemaMonthNewOperationCompleted = AddressOf Me.OnuiMstworkschemamonth_GetWorkschemaMonthNewOperationCompleted
            End If
            ' Values go out in the order month, year, id, matching the blocking call.
            Me.InvokeAsync("uiMstworkschemamonth_GetWorkschemaMonthNew", New Object() {dataset, workschemamonth_month, workschemamonth_year, workschemamonth_id}, Me.uiMstworkschemamonth_GetWorkschemaMonthNewOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for the asynchronous request, wired through the cached delegate
        ''' field above.
        ''' </summary>
        Private Sub OnuiMstworkschemamonth_GetWorkschemaMonthNewOperationCompleted(ByVal arg As Object)
            ' No subscriber means the reply is discarded.
            If (Not (Me.uiMstworkschemamonth_GetWorkschemaMonthNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstworkschemamonth_GetWorkschemaMonthNewCompleted(Me, New uiMstworkschemamonth_GetWorkschemaMonthNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Seven parameters: the three schema keys first, then username, usernameweb and
        ''' user_password, all sent as ordinary string elements of the request body.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstworkschemamonth_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstworkschemamonth_OpenRowHeader(ByRef dataset As DataSet, ByVal workschemamonth_month As String, ByVal workschemamonth_year As String, ByVal workschemamonth_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Credentials and keys are packed positionally; inserting a parameter means updating
            ' the signature, this array and both asynchronous overloads together.
            Dim results() As Object = Me.Invoke("uiMstworkschemamonth_OpenRowHeader", New Object() {dataset, workschemamonth_month, workschemamonth_year, workschemamonth_id, username, usernameweb, user_password})
            ' Replaces the caller's DataSet with the header data from the reply.
            dataset = CType(results(1),DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards all seven values with Nothing as userState.
        ''' </summary>
        Public Overloads Sub uiMstworkschemamonth_OpenRowHeaderAsync(ByVal dataset As DataSet, ByVal workschemamonth_month As String, ByVal workschemamonth_year As String, ByVal workschemamonth_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstworkschemamonth_OpenRowHeaderAsync(dataset, workschemamonth_month, workschemamonth_year, workschemamonth_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous header request; the caller's DataSet is not touched, and the returned one
        ''' is available only in the completed event arguments.
        ''' </summary>
        Public Overloads Sub uiMstworkschemamonth_OpenRowHeaderAsync(ByVal dataset As DataSet, ByVal workschemamonth_month As String, ByVal workschemamonth_year As String, ByVal workschemamonth_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstworkschemamonth_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstworkschemamonth_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstworkschemamonth_OpenRowHeaderOperationCompleted
            End If
            ' The seven-element array mirrors the blocking call exactly, so the server sees the
            ' same message either way.
            Me.InvokeAsync("uiMstworkschemamonth_OpenRowHeader", New Object() {dataset, workschemamonth_month, workschemamonth_year, workschemamonth_id, username, usernameweb, user_password}, Me.uiMstworkschemamonth_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raised on completion of the header request, including failure and cancellation.
        ''' </summary>
        Private Sub OnuiMstworkschemamonth_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstworkschemamonth_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the raw Results array to the event args, which expects the Boolean first
                ' and the DataSet second.
                RaiseEvent uiMstworkschemamonth_OpenRowHeaderCompleted(Me, New uiMstworkschemamonth_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' criteria is sent as an opaque string; any filter syntax it carries is built by the
        ''' caller and interpreted only by the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveAbsensiPOS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveAbsensiPOS(ByRef dataset As DataSet, ByVal criteria As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Unlike most open calls, this one sends usernameweb and user_password but no
            ' username.
            Dim results() As Object = Me.Invoke("RetrieveAbsensiPOS", New Object() {dataset, criteria, usernameweb, user_password})
            ' The DataSet returned by the service replaces the caller's reference.
            dataset = CType(results(1),DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Convenience overload without caller state.
        ''' </summary>
        Public Overloads Sub RetrieveAbsensiPOSAsync(ByVal dataset As DataSet, ByVal criteria As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.RetrieveAbsensiPOSAsync(dataset, criteria, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-delegate and InvokeAsync sequence as the other operations, keyed by the name
        ''' RetrieveAbsensiPOS.
        ''' </summary>
        Public Overloads Sub RetrieveAbsensiPOSAsync(ByVal dataset As DataSet, ByVal criteria As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.RetrieveAbsensiPOSOperationCompleted Is Nothing) Then
                Me.RetrieveAbsensiPOSOperationCompleted = AddressOf Me.OnRetrieveAbsensiPOSOperationCompleted
            End If
            ' Argument order dataset, criteria, usernameweb, user_password must match the blocking
            ' call and the server signature.
            Me.InvokeAsync("RetrieveAbsensiPOS", New Object() {dataset, criteria, usernameweb, user_password}, Me.RetrieveAbsensiPOSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for the asynchronous retrieval.
        ''' </summary>
        Private Sub OnRetrieveAbsensiPOSOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveAbsensiPOSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error, if any, is carried in the event args rather than thrown on this
                ' thread.
                RaiseEvent RetrieveAbsensiPOSCompleted(Me, New RetrieveAbsensiPOSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The training type id is declared Integer, so it is written as an XML integer, unlike the
        ''' string ids of the other operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstTrainingType_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstTrainingType_OpenRowHeader(ByRef dataset As DataSet, ByVal trainingtype_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The Integer is boxed into the array; the serializer writes it using the declared
            ' parameter type.
            Dim results() As Object = Me.Invoke("uiMstTrainingType_OpenRowHeader", New Object() {dataset, trainingtype_id, username, usernameweb, user_password})
            ' The reply DataSet replaces the caller's reference.
            dataset = CType(results(1),DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub uiMstTrainingType_OpenRowHeaderAsync(ByVal dataset As DataSet, ByVal trainingtype_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstTrainingType_OpenRowHeaderAsync(dataset, trainingtype_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form; the Integer id keeps the same type as in the blocking call.
        ''' </summary>
        Public Overloads Sub uiMstTrainingType_OpenRowHeaderAsync(ByVal dataset As DataSet, ByVal trainingtype_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstTrainingType_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstTrainingType_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstTrainingType_OpenRowHeaderOperationCompleted
            End If
            ' Five values in the same order as the blocking call.
            Me.InvokeAsync("uiMstTrainingType_OpenRowHeader", New Object() {dataset, trainingtype_id, username, usernameweb, user_password}, Me.uiMstTrainingType_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for the training-type header request.
        ''' </summary>
        Private Sub OnuiMstTrainingType_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstTrainingType_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the reply into the operation-specific event args and notifies subscribers.
                RaiseEvent uiMstTrainingType_OpenRowHeaderCompleted(Me, New uiMstTrainingType_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Save operations take only the DataSet, one id and username, with no password parameter,
        ''' unlike the open calls above.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAllowance_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstAllowance_Save(ByRef objdst As DataSet, ByVal allowance_id As String, ByVal username As String) As Boolean
            ' The DataSet to be saved is sent as the first element, and the server's version of it
            ' comes back in the reply.
            Dim results() As Object = Me.Invoke("uiMstAllowance_Save", New Object() {objdst, allowance_id, username})
            ' After the call, objdst refers to the DataSet read from the reply, not the instance
            ' that was sent, so other references to the old instance still see the pre-save data.
            objdst = CType(results(1),DataSet)
            ' The Boolean is the service's save result; a SOAP fault is thrown by Invoke before
            ' this line is reached.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Convenience overload without caller state.
        ''' </summary>
        Public Overloads Sub uiMstAllowance_SaveAsync(ByVal objdst As DataSet, ByVal allowance_id As String, ByVal username As String)
            Me.uiMstAllowance_SaveAsync(objdst, allowance_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous save; the caller's objdst keeps the pre-save data, and the returned DataSet
        ''' appears only in the completed event.
        ''' </summary>
        Public Overloads Sub uiMstAllowance_SaveAsync(ByVal objdst As DataSet, ByVal allowance_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstAllowance_SaveOperationCompleted Is Nothing) Then
                Me.uiMstAllowance_SaveOperationCompleted = AddressOf Me.OnuiMstAllowance_SaveOperationCompleted
            End If
            ' Three values in the order objdst, allowance_id, username.
            Me.InvokeAsync("uiMstAllowance_Save", New Object() {objdst, allowance_id, username}, Me.uiMstAllowance_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for the asynchronous allowance save.
        ''' </summary>
        Private Sub OnuiMstAllowance_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstAllowance_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors and cancellation are passed to subscribers in the event args.
                RaiseEvent uiMstAllowance_SaveCompleted(Me, New uiMstAllowance_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same save shape as the allowance operation, with an area id instead.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstArea_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstArea_Save(ByRef objdst As DataSet, ByVal area_id As String, ByVal username As String) As Boolean
            ' The name string must stay uiMstArea_Save so Invoke finds this method's SOAP
            ' attribute.
            Dim results() As Object = Me.Invoke("uiMstArea_Save", New Object() {objdst, area_id, username})
            ' The reply DataSet replaces the caller's reference.
            objdst = CType(results(1),DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub uiMstArea_SaveAsync(ByVal objdst As DataSet, ByVal area_id As String, ByVal username As String)
            Me.uiMstArea_SaveAsync(objdst, area_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous area save; results arrive through uiMstArea_SaveCompleted.
        ''' </summary>
        Public Overloads Sub uiMstArea_SaveAsync(ByVal objdst As DataSet, ByVal area_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstArea_SaveOperationCompleted Is Nothing) Then
                Me.uiMstArea_SaveOperationCompleted = AddressOf Me.OnuiMstArea_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstArea_Save", New Object() {objdst, area_id, username}, Me.uiMstArea_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback; drops the reply when nobody is subscribed.
        ''' </summary>
        Private Sub OnuiMstArea_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstArea_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstArea_SaveCompleted(Me, New uiMstArea_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Component save with the same three-parameter layout; the parameter name Component_id
        ''' becomes the element name in the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstComponent_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstComponent_Save(ByRef objdst As DataSet, ByVal Component_id As String, ByVal username As String) As Boolean
            ' Positional packing; the server binds by element name, which comes from the parameter
            ' names declared above.
            Dim results() As Object = Me.Invoke("uiMstComponent_Save", New Object() {objdst, Component_id, username})
            ' The DataSet read from the reply replaces objdst.
            objdst = CType(results(1),DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Convenience overload without caller state.
        ''' </summary>
        Public Overloads Sub uiMstComponent_SaveAsync(ByVal objdst As DataSet, ByVal Component_id As String, ByVal username As String)
            Me.uiMstComponent_SaveAsync(objdst, Component_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous component save using its own cached delegate.
        ''' </summary>
        Public Overloads Sub uiMstComponent_SaveAsync(ByVal objdst As DataSet, ByVal Component_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstComponent_SaveOperationCompleted Is Nothing) Then
                Me.uiMstComponent_SaveOperationCompleted = AddressOf Me.OnuiMstComponent_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstComponent_Save", New Object() {objdst, Component_id, username}, Me.uiMstComponent_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for the component save.
        ''' </summary>
        Private Sub OnuiMstComponent_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstComponent_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstComponent_SaveCompleted(Me, New uiMstComponent_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Department save with the same layout; Departement_id is spelled as declared, and that
        ''' spelling is what goes on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstDepartement_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstDepartement_Save(ByRef objdst As DataSet, ByVal Departement_id As String, ByVal username As String) As Boolean
            ' The operation string must match the method name for the attribute lookup.
            Dim results() As Object = Me.Invoke("uiMstDepartement_Save", New Object() {objdst, Departement_id, username})
            ' Replaces the caller's DataSet with the one returned by the server.
            objdst = CType(results(1),DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub uiMstDepartement_SaveAsync(ByVal objdst As DataSet, ByVal Departement_id As String, ByVal username As String)
            Me.uiMstDepartement_SaveAsync(objdst, Departement_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous department save; the caller's DataSet stays as it was sent.
        ''' </summary>
        Public Overloads Sub uiMstDepartement_SaveAsync(ByVal objdst As DataSet, ByVal Departement_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstDepartement_SaveOperationCompleted Is Nothing) Then
                Me.uiMstDepartement_SaveOperationCompleted = AddressOf Me.OnuiMstDepartement_SaveOperationCompleted
            End If
            Me.InvokeAsync("uiMstDepartement_Save", New Object() {objdst, Departement_id, username}, Me.uiMstDepartement_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for the department save.
        ''' </summary>
        Private Sub OnuiMstDepartement_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstDepartement_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstDepartement_SaveCompleted(Me, New uiMstDepartement_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Division save, again taking the DataSet, an id and username.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstDivision_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstDivision_Save(ByRef objdst As DataSet, ByVal Division_id As String, ByVal username As String) As Boolean
            ' The DataSet goes first, then Division_id and username, matching the declared
            ' parameter order.
            Dim results() As Object = Me.Invoke("uiMstDivision_Save", New Object() {objdst, Division_id, username})
            ' objdst now refers to the DataSet from the reply.
            objdst = CType(results(1),DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Convenience overload without caller state.
        ''' </summary>
        Public Overloads Sub uiMstDivision_SaveAsync(ByVal objdst As DataSet, ByVal Division_id As String, ByVal username As String)
            Me.uiMstDivision_SaveAsync(objdst, Division_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous division save; the outcome is reported through the
        ''' uiMstDivision_SaveCompleted event.
        ''' </summary>
        Public Overloads Sub uiMstDivision_SaveAsync(ByVal objdst As DataSet, ByVal Division_id As String, ByVal username As String, ByVal userState As Object)
            ' Builds the completion delegate once and reuses it for later division saves.
            If (Me.uiMstDivision_SaveOperationCompleted Is Nothing) Then
                Me.uiMstDivision_SaveOperationCompleted = AddressOf Me.OnuiMstDivision_SaveOperationCompleted
            End If
            ' Sends the same three values as the blocking call; userState comes back only in the
            ' completed event.
            Me.InvokeAsync("uiMstDivision_Save", New Object() {objdst, Division_id, username}, Me.uiMstDivision_SaveOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
