' Wraps a set of remote SOAP operations as blocking calls and as event-based asynchronous calls on
' the SoapHttpClientProtocol base; each operation looks up one record by an id and fills a
' DataSet. A blocking call packs the DataSet, the id and, for all but one operation, three
' credential strings into an Object array in the order the service declares. It sends the array
' through Invoke, then takes the Boolean result from slot 0 and the returned DataSet from slot 1.
' An asynchronous call stores a callback delegate in a per-operation field the first time it is
' needed, then hands the same argument array to InvokeAsync and returns at once. When the reply
' arrives, that callback rewraps the InvokeCompletedEventArgs into an operation-specific argument
' type and raises the matching Completed event, if anyone has subscribed.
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
        ''' Completion callback for the Overtime header request; arg is the InvokeCompletedEventArgs
        ''' the base class builds, carrying the reply array, any error, the cancel flag and the
        ''' caller's userState.
        ''' </summary>
        Private Sub OnuiMstOvertime_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            ' The Event field is the hidden backing field Visual Basic creates for the event;
            ' while nobody has subscribed it is Nothing and the reply, including any error it
            ' carries, is dropped without notice.
            If (Not (Me.uiMstOvertime_OpenRowHeaderCompletedEvent) Is Nothing) Then
                ' The cast is needed because the callback signature takes Object; it holds as long
                ' as this method is only ever handed to InvokeAsync as the completion callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four values pass through unchanged, so a failed call arrives with Error set
                ' rather than as a thrown exception, and handlers must check Error and Cancelled
                ' before reading any result.
                RaiseEvent uiMstOvertime_OpenRowHeaderCompleted(Me, New uiMstOvertime_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstOvertime_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstOvertime_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Overtime_id As Integer) As Boolean
            ' Invoke serializes the array elements positionally against the method's parameters,
            ' so the DataSet must be first and the id second; it blocks until the reply arrives
            ' and throws if the service returns a fault or the connection fails.
            Dim results() As Object = Me.Invoke("uiMstOvertime_OpenRowDetil", New Object() {dataset, Overtime_id})
            ' Slot 1 holds the out value of the ByRef dataset, so the caller's variable is
            ' replaced by the DataSet the service sent back; if Invoke throws, this line never
            ' runs and the caller keeps the DataSet it passed in.
            dataset = CType(results(1),System.Data.DataSet)
            ' Slot 0 is the service method's own return value; a reply of {True, ds} leaves ds in
            ' the caller's dataset and returns True.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstOvertime_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Overtime_id As Integer)
            ' Sends Nothing as userState; callers that start several requests at once and need to
            ' match each reply to its request should use the overload that takes a userState.
            Me.uiMstOvertime_OpenRowDetilAsync(dataset, Overtime_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstOvertime_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Overtime_id As Integer, ByVal userState As Object)
            ' The delegate is created only on the first asynchronous call and kept in the field,
            ' so later calls reuse the same instance.
            If (Me.uiMstOvertime_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstOvertime_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstOvertime_OpenRowDetilOperationCompleted
            End If
            ' Unlike the header operations, this request carries only the DataSet and the id, with
            ' no credential strings; because dataset is ByVal here, the service's updated DataSet
            ' reaches the caller only through the completed event's arguments.
            Me.InvokeAsync("uiMstOvertime_OpenRowDetil", New Object() {dataset, Overtime_id}, Me.uiMstOvertime_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync posts this callback through the synchronization context it captured when the
        ''' call started, so on a UI or page context the event handlers run there rather than on a
        ''' worker thread.
        ''' </summary>
        Private Sub OnuiMstOvertime_OpenRowDetilOperationCompleted(ByVal arg As Object)
            ' Checking the backing field first avoids building the argument object when no handler
            ' is attached.
            If (Not (Me.uiMstOvertime_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The argument object receives the whole Results array, which holds the Boolean in
                ' slot 0 and the returned DataSet in slot 1, matching the synchronous method.
                RaiseEvent uiMstOvertime_OpenRowDetilCompleted(Me, New uiMstOvertime_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstPKP_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstPKP_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal PKP_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' After PKP_id come username, usernameweb and user_password in that exact order;
            ' swapping two of them in the array would send each value under the other parameter's
            ' name.
            Dim results() As Object = Me.Invoke("uiMstPKP_OpenRowHeader", New Object() {dataset, PKP_id, username, usernameweb, user_password})
            ' A DataSet of Nothing in the reply turns into Nothing here as well, so the caller's
            ' variable can end up empty even when no exception is thrown.
            dataset = CType(results(1),System.Data.DataSet)
            ' Converting Nothing to Boolean yields False, so a missing return value reads the same
            ' as an explicit False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstPKP_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal PKP_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Forwards with Nothing as userState, so a completed event raised from this call
            ' cannot be told apart from another PKP request by its UserState.
            Me.uiMstPKP_OpenRowHeaderAsync(dataset, PKP_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstPKP_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal PKP_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The delegate is created once, so every PKP request made through this instance shares
            ' the same completion path.
            If (Me.uiMstPKP_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstPKP_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstPKP_OpenRowHeaderOperationCompleted
            End If
            ' The argument array repeats the synchronous layout, with the DataSet, the id and then
            ' the three credential strings, so both paths reach the same server method with the
            ' same parameters.
            Me.InvokeAsync("uiMstPKP_OpenRowHeader", New Object() {dataset, PKP_id, username, usernameweb, user_password}, Me.uiMstPKP_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished PKP request, whether it succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnuiMstPKP_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstPKP_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The UserState passed back is the same object given to InvokeAsync, which lets a
                ' handler match this reply to the request that started it.
                RaiseEvent uiMstPKP_OpenRowHeaderCompleted(Me, New uiMstPKP_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstShift_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstShift_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Shift_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Shift_id is a String, unlike the Integer ids of the other operations; with Option
            ' Strict Off, a caller passing the Integer 7 has it silently converted to "7" before
            ' it reaches this array.
            Dim results() As Object = Me.Invoke("uiMstShift_OpenRowHeader", New Object() {dataset, Shift_id, username, usernameweb, user_password})
            ' Same slot layout as the other header calls: the refreshed DataSet in slot 1 replaces
            ' the caller's variable.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstShift_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Shift_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Sends Nothing as userState; the text id is forwarded without change.
            Me.uiMstShift_OpenRowHeaderAsync(dataset, Shift_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstShift_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Shift_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The field stays unset until the first asynchronous Shift request, and this check
            ' fills it lazily.
            If (Me.uiMstShift_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstShift_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstShift_OpenRowHeaderOperationCompleted
            End If
            ' The text id is placed in the array exactly as given, with no trimming or validation
            ' before it is sent.
            Me.InvokeAsync("uiMstShift_OpenRowHeader", New Object() {dataset, Shift_id, username, usernameweb, user_password}, Me.uiMstShift_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the generic completion data into the Shift-specific event so handlers get typed
        ''' access to the result.
        ''' </summary>
        Private Sub OnuiMstShift_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstShift_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors from the network or the service travel in invokeArgs.Error, so an
                ' exception never escapes this callback to the caller.
                RaiseEvent uiMstShift_OpenRowHeaderCompleted(Me, New uiMstShift_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstplaceofbirth_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstplaceofbirth_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal placeofbirth_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The Integer placeofbirth_id is serialized as the second parameter; a value such as 0
            ' is sent as given, and it is up to the service what a missing record returns.
            Dim results() As Object = Me.Invoke("uiMstplaceofbirth_OpenRowHeader", New Object() {dataset, placeofbirth_id, username, usernameweb, user_password})
            ' The DataSet the caller passed in is discarded in favour of the one deserialized from
            ' the reply.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstplaceofbirth_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal placeofbirth_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Sends Nothing as userState and otherwise forwards every argument unchanged.
            Me.uiMstplaceofbirth_OpenRowHeaderAsync(dataset, placeofbirth_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstplaceofbirth_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal placeofbirth_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The handler is created once and then reused for every place-of-birth request made
            ' through this instance.
            If (Me.uiMstplaceofbirth_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstplaceofbirth_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstplaceofbirth_OpenRowHeaderOperationCompleted
            End If
            ' The request is queued and the method returns at once, so the caller's DataSet is
            ' only read to build the request and is not updated later.
            Me.InvokeAsync("uiMstplaceofbirth_OpenRowHeader", New Object() {dataset, placeofbirth_id, username, usernameweb, user_password}, Me.uiMstplaceofbirth_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This callback and its event are the only way the place-of-birth reply reaches an
        ''' asynchronous caller.
        ''' </summary>
        Private Sub OnuiMstplaceofbirth_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstplaceofbirth_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers must read Error before touching the results, because reading the result
                ' of a failed call is not meaningful.
                RaiseEvent uiMstplaceofbirth_OpenRowHeaderCompleted(Me, New uiMstplaceofbirth_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstPTKP_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstPTKP_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal PTKP_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Same five-parameter shape as the other header calls, with PTKP_id as the Integer
            ' key.
            Dim results() As Object = Me.Invoke("uiMstPTKP_OpenRowHeader", New Object() {dataset, PTKP_id, username, usernameweb, user_password})
            ' Slot 1 is written back through the ByRef parameter, which is how a Function with one
            ' return value also hands back a second result.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstPTKP_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal PTKP_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Sends Nothing as userState, so overlapping PTKP requests started through this
            ' overload share the same UserState.
            Me.uiMstPTKP_OpenRowHeaderAsync(dataset, PTKP_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstPTKP_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal PTKP_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' Lazy creation means the event-based path costs nothing until it is first used.
            If (Me.uiMstPTKP_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstPTKP_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstPTKP_OpenRowHeaderOperationCompleted
            End If
            ' The array passed to InvokeAsync must keep the same order as the synchronous call so
            ' both paths serialize identically.
            Me.InvokeAsync("uiMstPTKP_OpenRowHeader", New Object() {dataset, PTKP_id, username, usernameweb, user_password}, Me.uiMstPTKP_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the base class after the PTKP reply is deserialized or the call fails.
        ''' </summary>
        Private Sub OnuiMstPTKP_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstPTKP_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No handler means no event, but the finished request is still counted as complete
                ' by the base class.
                RaiseEvent uiMstPTKP_OpenRowHeaderCompleted(Me, New uiMstPTKP_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRace_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstRace_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Race_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Race_id becomes the second serialized parameter, followed by the three credential
            ' strings.
            Dim results() As Object = Me.Invoke("uiMstRace_OpenRowHeader", New Object() {dataset, Race_id, username, usernameweb, user_password})
            ' The assignment through the ByRef parameter is the only place the Race reply DataSet
            ' leaves this method.
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean goes back as the method result, independent of whether the DataSet holds
            ' any rows.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstRace_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Race_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Sends Nothing as userState.
            Me.uiMstRace_OpenRowHeaderAsync(dataset, Race_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstRace_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Race_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' Assigning the field once keeps one delegate instance per operation for the life of
            ' the proxy.
            If (Me.uiMstRace_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstRace_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstRace_OpenRowHeaderOperationCompleted
            End If
            ' Returns immediately; the Race result arrives later through the completed event.
            Me.InvokeAsync("uiMstRace_OpenRowHeader", New Object() {dataset, Race_id, username, usernameweb, user_password}, Me.uiMstRace_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Rewraps the base completion data for Race handlers.
        ''' </summary>
        Private Sub OnuiMstRace_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstRace_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Because the args object is only built when a handler exists, an unobserved
                ' failure leaves no trace.
                RaiseEvent uiMstRace_OpenRowHeaderCompleted(Me, New uiMstRace_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstSalaryPeriod_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstSalaryPeriod_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal SalaryPeriod_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' SalaryPeriod_id is an Integer key sent second, before the three credential strings.
            Dim results() As Object = Me.Invoke("uiMstSalaryPeriod_OpenRowHeader", New Object() {dataset, SalaryPeriod_id, username, usernameweb, user_password})
            ' When the reply has no DataSet, Nothing replaces the caller's object.
            dataset = CType(results(1),System.Data.DataSet)
            ' Slot 0 maps to the service method's Boolean result.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstSalaryPeriod_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal SalaryPeriod_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Sends Nothing as userState.
            Me.uiMstSalaryPeriod_OpenRowHeaderAsync(dataset, SalaryPeriod_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstSalaryPeriod_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal SalaryPeriod_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' Builds the SalaryPeriod callback on first use only.
            If (Me.uiMstSalaryPeriod_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstSalaryPeriod_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstSalaryPeriod_OpenRowHeaderOperationCompleted
            End If
            ' The same five values as the synchronous call, plus the delegate and userState that
            ' the base class keeps until completion.
            Me.InvokeAsync("uiMstSalaryPeriod_OpenRowHeader", New Object() {dataset, SalaryPeriod_id, username, usernameweb, user_password}, Me.uiMstSalaryPeriod_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completes a SalaryPeriod request on the captured context.
        ''' </summary>
        Private Sub OnuiMstSalaryPeriod_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstSalaryPeriod_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers see Cancelled as True when the request was cancelled before a reply
                ' arrived.
                RaiseEvent uiMstSalaryPeriod_OpenRowHeaderCompleted(Me, New uiMstSalaryPeriod_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAbsencePeriod_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstAbsencePeriod_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal AbsencePeriod_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' AbsencePeriod_id is sent in the second position, the same layout as SalaryPeriod.
            Dim results() As Object = Me.Invoke("uiMstAbsencePeriod_OpenRowHeader", New Object() {dataset, AbsencePeriod_id, username, usernameweb, user_password})
            ' The returned DataSet replaces whatever the caller passed, including a DataSet that
            ' already held data.
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean result is returned even when the DataSet came back empty.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstAbsencePeriod_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal AbsencePeriod_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Sends Nothing as userState.
            Me.uiMstAbsencePeriod_OpenRowHeaderAsync(dataset, AbsencePeriod_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstAbsencePeriod_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal AbsencePeriod_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' Creates the AbsencePeriod callback only on first use.
            If (Me.uiMstAbsencePeriod_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstAbsencePeriod_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstAbsencePeriod_OpenRowHeaderOperationCompleted
            End If
            ' The argument order here must stay in step with the synchronous call above and with
            ' the service's parameter list.
            Me.InvokeAsync("uiMstAbsencePeriod_OpenRowHeader", New Object() {dataset, AbsencePeriod_id, username, usernameweb, user_password}, Me.uiMstAbsencePeriod_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the AbsencePeriod event once the base class reports completion.
        ''' </summary>
        Private Sub OnuiMstAbsencePeriod_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstAbsencePeriod_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied through without inspection.
                RaiseEvent uiMstAbsencePeriod_OpenRowHeaderCompleted(Me, New uiMstAbsencePeriod_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstTHR_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstTHR_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal THR_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' THR_id is serialized as the Integer key, followed by the three credential strings.
            Dim results() As Object = Me.Invoke("uiMstTHR_OpenRowHeader", New Object() {dataset, THR_id, username, usernameweb, user_password})
            ' Slot 1 carries the out DataSet back into the caller's variable.
            dataset = CType(results(1),System.Data.DataSet)
            ' Slot 0 carries the Boolean result.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstTHR_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal THR_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Sends Nothing as userState.
            Me.uiMstTHR_OpenRowHeaderAsync(dataset, THR_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstTHR_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal THR_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The THR callback is created lazily and then reused.
            If (Me.uiMstTHR_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstTHR_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstTHR_OpenRowHeaderOperationCompleted
            End If
            ' Queues the THR request and returns without waiting for it.
            Me.InvokeAsync("uiMstTHR_OpenRowHeader", New Object() {dataset, THR_id, username, usernameweb, user_password}, Me.uiMstTHR_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for THR requests.
        ''' </summary>
        Private Sub OnuiMstTHR_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstTHR_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler must look at Error first, since a failed call still raises this event.
                RaiseEvent uiMstTHR_OpenRowHeaderCompleted(Me, New uiMstTHR_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUMR_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstUMR_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal UMR_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' UMR_id is sent as the Integer key in the second position.
            Dim results() As Object = Me.Invoke("uiMstUMR_OpenRowHeader", New Object() {dataset, UMR_id, username, usernameweb, user_password})
            ' The DataSet deserialized from the reply replaces the caller's object.
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean in slot 0 becomes the result.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstUMR_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal UMR_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Sends Nothing as userState.
            Me.uiMstUMR_OpenRowHeaderAsync(dataset, UMR_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstUMR_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal UMR_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The UMR delegate is built on the first asynchronous call only.
            If (Me.uiMstUMR_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstUMR_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstUMR_OpenRowHeaderOperationCompleted
            End If
            ' Queues the UMR request with the same argument layout as the synchronous call.
            Me.InvokeAsync("uiMstUMR_OpenRowHeader", New Object() {dataset, UMR_id, username, usernameweb, user_password}, Me.uiMstUMR_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for UMR requests.
        ''' </summary>
        Private Sub OnuiMstUMR_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstUMR_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the base completion data through to UMR handlers unchanged.
                RaiseEvent uiMstUMR_OpenRowHeaderCompleted(Me, New uiMstUMR_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnAbsence_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnAbsence_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' employee_id is a String, so with Option Strict Off a numeric id such as 1024 is
            ' converted to "1024" before it is sent.
            Dim results() As Object = Me.Invoke("uiTrnAbsence_OpenRowHeader", New Object() {dataset, employee_id, username, usernameweb, user_password})
            ' The absence data comes back in slot 1 and replaces the caller's DataSet.
            dataset = CType(results(1),System.Data.DataSet)
            ' Slot 0 gives the Boolean result of the absence lookup.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnAbsence_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Forwards to the overload that takes a userState, passing Nothing, so the completed
            ' event's UserState will be Nothing.
            Me.uiTrnAbsence_OpenRowHeaderAsync(dataset, employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
    End Class
    
End Namespace
