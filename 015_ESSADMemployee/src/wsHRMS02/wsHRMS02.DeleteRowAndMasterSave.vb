' Client proxy methods that call remote SOAP operations over HTTP. Three delete operations take
' one id string and return a Boolean. The save operations send a DataSet together with an id and a
' user name, and receive the DataSet back. Each operation has three parts: a blocking function
' that calls Invoke and unpacks the result array, a pair of Async overloads that route through
' InvokeAsync, and a private handler that turns the library's completion arguments into an event
' for that operation. Each operation's completion delegate is kept in a field that is created on
' first async use and reused afterwards. Async callers receive results only through the matching
' Completed event.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsHRMS02
    
    Partial Public Class wsHRMS02
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnAbsence_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnAbsence_DeleteRow(ByVal Absence_id As String) As Boolean
            ' Invoke finds the serialization metadata by the method-name string, so the string
            ' must equal this proxy method's name. It sends the id as the only element of the
            ' request body and blocks until the response arrives. A SOAP fault or transport
            ' failure is thrown as an exception here, not returned as False.
            Dim results() As Object = Me.Invoke("uiTrnAbsence_DeleteRow", New Object() {Absence_id})
            ' Element 0 of the result array holds the operation's return value. With no ByRef
            ' parameters, the array carries nothing else worth reading.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnAbsence_DeleteRowAsync(ByVal Absence_id As String)
            ' This overload forwards with no user state. Handlers therefore cannot use UserState
            ' to tell apart several calls started this way.
            Me.uiTrnAbsence_DeleteRowAsync(Absence_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnAbsence_DeleteRowAsync(ByVal Absence_id As String, ByVal userState As Object)
            ' The completion delegate is built only on the first async call and kept in a field.
            ' Later calls on this proxy instance reuse the same delegate instead of allocating a
            ' new one.
            If (Me.uiTrnAbsence_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiTrnAbsence_DeleteRowOperationCompleted = AddressOf Me.OnuiTrnAbsence_DeleteRowOperationCompleted
            End If
            ' InvokeAsync returns at once. The outcome, including any exception, is delivered
            ' later to the stored delegate, and userState is passed through unchanged for the
            ' handler to read.
            Me.InvokeAsync("uiTrnAbsence_DeleteRow", New Object() {Absence_id}, Me.uiTrnAbsence_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the async delete finishes. The library passes its own completion object as
        ''' arg, which is why the cast below to InvokeCompletedEventArgs holds.
        ''' </summary>
        Private Sub OnuiTrnAbsence_DeleteRowOperationCompleted(ByVal arg As Object)
            ' The event's backing field is Nothing while no handler is attached. In that case the
            ' result and any error are dropped, so handlers must be attached by the time the call
            ' completes. Subscribing before calling the Async method guarantees this.
            If (Not (Me.uiTrnAbsence_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into a type specific to this
                ' operation, so subscribers get one wrapper per operation rather than the general
                ' library arguments.
                RaiseEvent uiTrnAbsence_DeleteRowCompleted(Me, New uiTrnAbsence_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstworkschemamonth_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstworkschemamonth_DeleteRow(ByVal workschemamonth_id As String) As Boolean
            ' This is the same one-argument request shape as the absence delete. The array order
            ' must match the parameter order the service expects, which here is only the
            ' schema-month id.
            Dim results() As Object = Me.Invoke("uiMstworkschemamonth_DeleteRow", New Object() {workschemamonth_id})
            ' The service's Boolean comes back boxed in element 0 and is unboxed here. The calling
            ' thread stays blocked until this point is reached.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstworkschemamonth_DeleteRowAsync(ByVal workschemamonth_id As String)
            ' This overload delegates to the four-argument form with a null user state, so there
            ' is one place that starts the call.
            Me.uiMstworkschemamonth_DeleteRowAsync(workschemamonth_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstworkschemamonth_DeleteRowAsync(ByVal workschemamonth_id As String, ByVal userState As Object)
            ' This field is shared by every async call to this operation on this proxy instance.
            ' Assigning it again would only replace it with an equivalent delegate.
            If (Me.uiMstworkschemamonth_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstworkschemamonth_DeleteRowOperationCompleted = AddressOf Me.OnuiMstworkschemamonth_DeleteRowOperationCompleted
            End If
            ' The id sits in the same array position as in the blocking form, so both paths send
            ' identical requests.
            Me.InvokeAsync("uiMstworkschemamonth_DeleteRow", New Object() {workschemamonth_id}, Me.uiMstworkschemamonth_DeleteRowOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstworkschemamonth_DeleteRowOperationCompleted(ByVal arg As Object)
            ' The check happens at completion time, not when the call starts. A handler removed
            ' before the response arrives means the result is never seen.
            If (Not (Me.uiMstworkschemamonth_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender passed to handlers is this proxy instance, so one handler can serve
                ' several proxies and still tell them apart.
                RaiseEvent uiMstworkschemamonth_DeleteRowCompleted(Me, New uiMstworkschemamonth_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstTrainingType_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstTrainingType_DeleteRow(ByVal trainingtype_id As String) As Boolean
            ' The training-type id is the only request element. The string names this proxy method
            ' exactly, as Invoke requires.
            Dim results() As Object = Me.Invoke("uiMstTrainingType_DeleteRow", New Object() {trainingtype_id})
            ' A True or False answer is returned directly. Failures do not reach this line,
            ' because Invoke throws first.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstTrainingType_DeleteRowAsync(ByVal trainingtype_id As String)
            ' This is a convenience overload with no user state. The call is queued by the
            ' overload below.
            Me.uiMstTrainingType_DeleteRowAsync(trainingtype_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstTrainingType_DeleteRowAsync(ByVal trainingtype_id As String, ByVal userState As Object)
            ' The delegate is created lazily, the same way as for the other operations, and lives
            ' as long as this proxy.
            If (Me.uiMstTrainingType_DeleteRowOperationCompleted Is Nothing) Then
                Me.uiMstTrainingType_DeleteRowOperationCompleted = AddressOf Me.OnuiMstTrainingType_DeleteRowOperationCompleted
            End If
            ' This returns before the server answers. The caller must not assume the row is gone
            ' until the completed event reports no error.
            Me.InvokeAsync("uiMstTrainingType_DeleteRow", New Object() {trainingtype_id}, Me.uiMstTrainingType_DeleteRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion path for the training-type delete. arg comes from the library,
        ''' not from user code.
        ''' </summary>
        Private Sub OnuiMstTrainingType_DeleteRowOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the handler does nothing.
            If (Not (Me.uiMstTrainingType_DeleteRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event carries the raw result array, so the Boolean is at index 0, just as in
                ' the blocking form.
                RaiseEvent uiMstTrainingType_DeleteRowCompleted(Me, New uiMstTrainingType_DeleteRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGrade_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstGrade_Save(ByRef objdst As System.Data.DataSet, ByVal Grade_id As String, ByVal username As String) As Boolean
            ' The DataSet, the grade id and the user name are serialized in that order. Because
            ' objdst is ByRef, the service returns the DataSet as an extra output alongside the
            ' Boolean.
            Dim results() As Object = Me.Invoke("uiMstGrade_Save", New Object() {objdst, Grade_id, username})
            ' Element 1 holds the returned DataSet, following the return value at element 0.
            ' Assigning it replaces the caller's reference, so the caller sees the service's copy
            ' rather than the object it passed in. For example, a result of {True, ds2} leaves the
            ' caller's variable pointing at ds2.
            objdst = CType(results(1),System.Data.DataSet)
            ' The DataSet has already been replaced by the time the Boolean is returned, whether
            ' it is True or False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstGrade_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Grade_id As String, ByVal username As String)
            ' In the async form objdst is ByVal, so the caller's variable is never updated. The
            ' returned DataSet can only be reached through the completion event's results.
            Me.uiMstGrade_SaveAsync(objdst, Grade_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstGrade_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Grade_id As String, ByVal username As String, ByVal userState As Object)
            ' There is one delegate per operation. The grade save has its own field, so its
            ' completion never reaches another operation's handler.
            If (Me.uiMstGrade_SaveOperationCompleted Is Nothing) Then
                Me.uiMstGrade_SaveOperationCompleted = AddressOf Me.OnuiMstGrade_SaveOperationCompleted
            End If
            ' This uses the same three-element argument array as the blocking call, so the service
            ' sees the same request either way.
            Me.InvokeAsync("uiMstGrade_Save", New Object() {objdst, Grade_id, username}, Me.uiMstGrade_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion path for the grade save. It runs after InvokeAsync finishes or
        ''' fails.
        ''' </summary>
        Private Sub OnuiMstGrade_SaveOperationCompleted(ByVal arg As Object)
            ' When nobody listens, the returned DataSet is discarded along with the Boolean.
            If (Not (Me.uiMstGrade_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array passed on holds the Boolean at index 0 and the returned
                ' DataSet at index 1, the same layout the blocking form reads.
                RaiseEvent uiMstGrade_SaveCompleted(Me, New uiMstGrade_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstLocation_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstLocation_Save(ByRef objdst As System.Data.DataSet, ByVal Location_id As String, ByVal username As String) As Boolean
            ' The location save follows the grade save: it sends the DataSet, then the id, then
            ' the user name.
            Dim results() As Object = Me.Invoke("uiMstLocation_Save", New Object() {objdst, Location_id, username})
            ' The caller's DataSet reference is overwritten with the one the service sent back.
            ' Code that kept another reference to the original object will not see the service's
            ' changes.
            objdst = CType(results(1),System.Data.DataSet)
            ' The service's success flag is unboxed from element 0.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstLocation_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Location_id As String, ByVal username As String)
            ' This forwards with Nothing as the user state.
            Me.uiMstLocation_SaveAsync(objdst, Location_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstLocation_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Location_id As String, ByVal username As String, ByVal userState As Object)
            ' The delegate is created on first async use and reused after that.
            If (Me.uiMstLocation_SaveOperationCompleted Is Nothing) Then
                Me.uiMstLocation_SaveOperationCompleted = AddressOf Me.OnuiMstLocation_SaveOperationCompleted
            End If
            ' The caller's DataSet object is serialized as it stands when this line runs. Changes
            ' the caller makes afterwards may or may not be sent, depending on when serialization
            ' happens, so the caller should leave it alone until completion.
            Me.InvokeAsync("uiMstLocation_Save", New Object() {objdst, Location_id, username}, Me.uiMstLocation_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The handler runs once per async location save.
        ''' </summary>
        Private Sub OnuiMstLocation_SaveOperationCompleted(ByVal arg As Object)
            ' The event is raised only if a handler is attached. Otherwise the outcome is silently
            ' ignored.
            If (Not (Me.uiMstLocation_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Element 1 of the results forwarded here is the service's DataSet, because the
                ' async overload has no ByRef slot to write it into.
                RaiseEvent uiMstLocation_SaveCompleted(Me, New uiMstLocation_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstOvertime_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstOvertime_Save(ByRef objdst As System.Data.DataSet, ByVal Overtime_id As String, ByVal username As String) As Boolean
            ' This is the overtime save, using the same three-argument request and a ByRef
            ' DataSet.
            Dim results() As Object = Me.Invoke("uiMstOvertime_Save", New Object() {objdst, Overtime_id, username})
            ' The returned DataSet is read from element 1 before the Boolean is returned, so both
            ' outputs are set when the function exits normally.
            objdst = CType(results(1),System.Data.DataSet)
            ' Element 0 is the operation's Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstOvertime_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Overtime_id As String, ByVal username As String)
            ' This overload adds a null user state.
            Me.uiMstOvertime_SaveAsync(objdst, Overtime_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstOvertime_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Overtime_id As String, ByVal username As String, ByVal userState As Object)
            ' The check keeps a single completion delegate for overtime saves on this proxy.
            If (Me.uiMstOvertime_SaveOperationCompleted Is Nothing) Then
                Me.uiMstOvertime_SaveOperationCompleted = AddressOf Me.OnuiMstOvertime_SaveOperationCompleted
            End If
            ' The request is queued and the method returns at once. The result reaches the handler
            ' below.
            Me.InvokeAsync("uiMstOvertime_Save", New Object() {objdst, Overtime_id, username}, Me.uiMstOvertime_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion path for overtime saves.
        ''' </summary>
        Private Sub OnuiMstOvertime_SaveOperationCompleted(ByVal arg As Object)
            ' The backing field of the Completed event is tested before any wrapper is built.
            If (Not (Me.uiMstOvertime_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancellation and error flags travel with the results, so subscribers should
                ' check Error before reading the Boolean or the DataSet.
                RaiseEvent uiMstOvertime_SaveCompleted(Me, New uiMstOvertime_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstPKP_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstPKP_Save(ByRef objdst As System.Data.DataSet, ByVal PKP_id As String, ByVal username As String) As Boolean
            ' The PKP save keeps the same argument order as the other saves. The id is the second
            ' element.
            Dim results() As Object = Me.Invoke("uiMstPKP_Save", New Object() {objdst, PKP_id, username})
            ' The DataSet returned by the service replaces the one passed in.
            objdst = CType(results(1),System.Data.DataSet)
            ' The service's result flag is returned.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstPKP_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal PKP_id As String, ByVal username As String)
            ' This forwards to the overload that accepts user state.
            Me.uiMstPKP_SaveAsync(objdst, PKP_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstPKP_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal PKP_id As String, ByVal username As String, ByVal userState As Object)
            ' This is a lazily created, reused delegate for PKP completions.
            If (Me.uiMstPKP_SaveOperationCompleted Is Nothing) Then
                Me.uiMstPKP_SaveOperationCompleted = AddressOf Me.OnuiMstPKP_SaveOperationCompleted
            End If
            ' userState is handed to InvokeAsync unchanged and comes back in the completion
            ' arguments.
            Me.InvokeAsync("uiMstPKP_Save", New Object() {objdst, PKP_id, username}, Me.uiMstPKP_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This runs once per finished async PKP save.
        ''' </summary>
        Private Sub OnuiMstPKP_SaveOperationCompleted(ByVal arg As Object)
            ' No handler means the call finishes with no visible effect on the caller.
            If (Not (Me.uiMstPKP_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The PKP-specific wrapper receives the full result array, including the returned
                ' DataSet.
                RaiseEvent uiMstPKP_SaveCompleted(Me, New uiMstPKP_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstShift_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstShift_Save(ByRef objdst As System.Data.DataSet, ByVal Shift_id As String, ByVal username As String) As Boolean
            ' This is the shift save: it sends the DataSet, the shift id and the user name, and
            ' blocks until the reply arrives.
            Dim results() As Object = Me.Invoke("uiMstShift_Save", New Object() {objdst, Shift_id, username})
            ' Because this reads index 1, the service must return the DataSet after the Boolean.
            ' Otherwise this cast fails.
            objdst = CType(results(1),System.Data.DataSet)
            ' This returns the Boolean from element 0.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstShift_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Shift_id As String, ByVal username As String)
            ' The user state is Nothing for this overload.
            Me.uiMstShift_SaveAsync(objdst, Shift_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstShift_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Shift_id As String, ByVal username As String, ByVal userState As Object)
            ' The shift completion delegate is created once per proxy.
            If (Me.uiMstShift_SaveOperationCompleted Is Nothing) Then
                Me.uiMstShift_SaveOperationCompleted = AddressOf Me.OnuiMstShift_SaveOperationCompleted
            End If
            ' The reply is delivered to the stored delegate, not returned here.
            Me.InvokeAsync("uiMstShift_Save", New Object() {objdst, Shift_id, username}, Me.uiMstShift_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion path for shift saves.
        ''' </summary>
        Private Sub OnuiMstShift_SaveOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the shift save's result is dropped.
            If (Not (Me.uiMstShift_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This wraps the library's completion data in the shift-specific arguments type.
                RaiseEvent uiMstShift_SaveCompleted(Me, New uiMstShift_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstplaceofbirth_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstplaceofbirth_Save(ByRef objdst As System.Data.DataSet, ByVal placeofbirth_id As String, ByVal username As String) As Boolean
            ' This is the place-of-birth save, with the same three-argument request as the other
            ' saves.
            Dim results() As Object = Me.Invoke("uiMstplaceofbirth_Save", New Object() {objdst, placeofbirth_id, username})
            ' The caller's DataSet is replaced with the copy the service returned.
            objdst = CType(results(1),System.Data.DataSet)
            ' Element 0 carries the service's success flag.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstplaceofbirth_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal placeofbirth_id As String, ByVal username As String)
            ' This forwards with no user state.
            Me.uiMstplaceofbirth_SaveAsync(objdst, placeofbirth_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstplaceofbirth_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal placeofbirth_id As String, ByVal username As String, ByVal userState As Object)
            ' The delegate is created on the first async call for this operation only.
            If (Me.uiMstplaceofbirth_SaveOperationCompleted Is Nothing) Then
                Me.uiMstplaceofbirth_SaveOperationCompleted = AddressOf Me.OnuiMstplaceofbirth_SaveOperationCompleted
            End If
            ' The call is queued and the result comes back through the handler below.
            Me.InvokeAsync("uiMstplaceofbirth_Save", New Object() {objdst, placeofbirth_id, username}, Me.uiMstplaceofbirth_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This runs after the async place-of-birth save completes.
        ''' </summary>
        Private Sub OnuiMstplaceofbirth_SaveOperationCompleted(ByVal arg As Object)
            ' The event is raised only when there are subscribers.
            If (Not (Me.uiMstplaceofbirth_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the Boolean and the DataSet in the results, along with any
                ' error.
                RaiseEvent uiMstplaceofbirth_SaveCompleted(Me, New uiMstplaceofbirth_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstPTKP_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstPTKP_Save(ByRef objdst As System.Data.DataSet, ByVal PTKP_id As String, ByVal username As String) As Boolean
            ' The PTKP save sends its id in the second position, matching what the service
            ' expects.
            Dim results() As Object = Me.Invoke("uiMstPTKP_Save", New Object() {objdst, PTKP_id, username})
            ' The returned DataSet overwrites the caller's reference through the ByRef parameter.
            objdst = CType(results(1),System.Data.DataSet)
            ' This returns the service's Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstPTKP_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal PTKP_id As String, ByVal username As String)
            ' This is the overload without user state.
            Me.uiMstPTKP_SaveAsync(objdst, PTKP_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstPTKP_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal PTKP_id As String, ByVal username As String, ByVal userState As Object)
            ' The completion delegate is reused across PTKP async calls.
            If (Me.uiMstPTKP_SaveOperationCompleted Is Nothing) Then
                Me.uiMstPTKP_SaveOperationCompleted = AddressOf Me.OnuiMstPTKP_SaveOperationCompleted
            End If
            ' The outcome is reported later to the stored delegate.
            Me.InvokeAsync("uiMstPTKP_Save", New Object() {objdst, PTKP_id, username}, Me.uiMstPTKP_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion path for PTKP saves.
        ''' </summary>
        Private Sub OnuiMstPTKP_SaveOperationCompleted(ByVal arg As Object)
            ' Nothing happens here unless a handler is attached.
            If (Not (Me.uiMstPTKP_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This forwards results, error, cancellation flag and user state in the
                ' PTKP-specific wrapper.
                RaiseEvent uiMstPTKP_SaveCompleted(Me, New uiMstPTKP_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRace_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstRace_Save(ByRef objdst As System.Data.DataSet, ByVal Race_id As String, ByVal username As String) As Boolean
            ' The race save sends the DataSet, the race id and the user name in that order.
            Dim results() As Object = Me.Invoke("uiMstRace_Save", New Object() {objdst, Race_id, username})
            ' The caller's variable now points at the service's DataSet.
            objdst = CType(results(1),System.Data.DataSet)
            ' Element 0 holds the success flag.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstRace_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Race_id As String, ByVal username As String)
            ' This forwards with a null user state.
            Me.uiMstRace_SaveAsync(objdst, Race_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstRace_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Race_id As String, ByVal username As String, ByVal userState As Object)
            ' The race completion delegate is created once and kept.
            If (Me.uiMstRace_SaveOperationCompleted Is Nothing) Then
                Me.uiMstRace_SaveOperationCompleted = AddressOf Me.OnuiMstRace_SaveOperationCompleted
            End If
            ' This returns at once, and the result arrives later through the handler.
            Me.InvokeAsync("uiMstRace_Save", New Object() {objdst, Race_id, username}, Me.uiMstRace_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This runs when the async race save completes.
        ''' </summary>
        Private Sub OnuiMstRace_SaveOperationCompleted(ByVal arg As Object)
            ' The result is dropped when there are no subscribers.
            If (Not (Me.uiMstRace_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The race-specific arguments carry the raw result array.
                RaiseEvent uiMstRace_SaveCompleted(Me, New uiMstRace_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstSalaryPeriod_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstSalaryPeriod_Save(ByRef objdst As System.Data.DataSet, ByVal SalaryPeriod_id As String, ByVal username As String) As Boolean
            ' The salary-period save uses the same three-element request as the other saves.
            Dim results() As Object = Me.Invoke("uiMstSalaryPeriod_Save", New Object() {objdst, SalaryPeriod_id, username})
            ' The DataSet returned at index 1 replaces the caller's reference.
            objdst = CType(results(1),System.Data.DataSet)
            ' The Boolean result at index 0 is returned after the DataSet update.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstSalaryPeriod_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal SalaryPeriod_id As String, ByVal username As String)
            ' This forwards with Nothing as the user state.
            Me.uiMstSalaryPeriod_SaveAsync(objdst, SalaryPeriod_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstSalaryPeriod_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal SalaryPeriod_id As String, ByVal username As String, ByVal userState As Object)
            ' The delegate for salary-period completions is created on first use.
            If (Me.uiMstSalaryPeriod_SaveOperationCompleted Is Nothing) Then
                Me.uiMstSalaryPeriod_SaveOperationCompleted = AddressOf Me.OnuiMstSalaryPeriod_SaveOperationCompleted
            End If
            ' This is queued through InvokeAsync, and userState is carried to completion.
            Me.InvokeAsync("uiMstSalaryPeriod_Save", New Object() {objdst, SalaryPeriod_id, username}, Me.uiMstSalaryPeriod_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion path for the async salary-period save.
        ''' </summary>
        Private Sub OnuiMstSalaryPeriod_SaveOperationCompleted(ByVal arg As Object)
            ' The handler fires only when the event has subscribers.
            If (Not (Me.uiMstSalaryPeriod_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This passes the result array with the Boolean and the DataSet to the
                ' salary-period wrapper.
                RaiseEvent uiMstSalaryPeriod_SaveCompleted(Me, New uiMstSalaryPeriod_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAbsencePeriod_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstAbsencePeriod_Save(ByRef objdst As System.Data.DataSet, ByVal AbsencePeriod_id As String, ByVal username As String) As Boolean
            ' The absence-period save sends its DataSet, id and user name, then blocks for the
            ' reply.
            Dim results() As Object = Me.Invoke("uiMstAbsencePeriod_Save", New Object() {objdst, AbsencePeriod_id, username})
            ' The returned DataSet is written back into the caller's variable.
            objdst = CType(results(1),System.Data.DataSet)
            ' This returns the Boolean from element 0.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstAbsencePeriod_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal AbsencePeriod_id As String, ByVal username As String)
            ' This overload supplies no user state.
            Me.uiMstAbsencePeriod_SaveAsync(objdst, AbsencePeriod_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstAbsencePeriod_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal AbsencePeriod_id As String, ByVal username As String, ByVal userState As Object)
            ' The absence-period delegate is stored in its own field and reused on later calls.
            If (Me.uiMstAbsencePeriod_SaveOperationCompleted Is Nothing) Then
                Me.uiMstAbsencePeriod_SaveOperationCompleted = AddressOf Me.OnuiMstAbsencePeriod_SaveOperationCompleted
            End If
            ' InvokeAsync sends the same argument array as the blocking form. Whatever this
            ' delegate points to receives the result.
            Me.InvokeAsync("uiMstAbsencePeriod_Save", New Object() {objdst, AbsencePeriod_id, username}, Me.uiMstAbsencePeriod_SaveOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
