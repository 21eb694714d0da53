' Client calls to a remote SOAP web service: each sends a DataSet plus a record key, an employee
' identifier, or month and date strings, and gets back a Boolean flag and a DataSet. Each
' operation follows one pattern. A synchronous function calls Invoke and unpacks the result array.
' A pair of Async subs go through InvokeAsync, using a completion delegate that is created on
' first use and kept in a field of the class. When the call finishes, a private handler wraps the
' framework's InvokeCompletedEventArgs in an operation-specific args object and raises the
' matching Completed event, but only when a handler is attached. Most operations also send
' username, usernameweb and user_password as ordinary parameters.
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
        Public Overloads Sub uiMstplaceofbirth_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal placeofbirth_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' This overload forwards every argument unchanged and passes Nothing as userState, so
            ' subscribers see Nothing in the event args' UserState and cannot use it to tell
            ' overlapping calls of this operation apart.
            Me.uiMstplaceofbirth_OpenRowHeaderAsync(dataset, placeofbirth_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstplaceofbirth_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal placeofbirth_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The completion delegate is built only on the first call and reused afterwards, so
            ' every asynchronous call of this operation goes to the same private handler.
            If (Me.uiMstplaceofbirth_OpenRowHeaderOperationCompleted Is Nothing) Then
                ' AddressOf binds to this instance, so the completion is reported by the same
                ' proxy object that started the call.
                Me.uiMstplaceofbirth_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstplaceofbirth_OpenRowHeaderOperationCompleted
            End If
            ' The string names the synchronous proxy method whose SOAP attribute describes the
            ' message, and the values are matched to that method's parameters by position:
            ' dataset, key, username, usernameweb, user_password. Because dataset is taken ByVal
            ' here, any DataSet the service returns reaches the caller only through the Completed
            ' event's results.
            Me.InvokeAsync("uiMstplaceofbirth_OpenRowHeader", New Object() {dataset, placeofbirth_id, username, usernameweb, user_password}, Me.uiMstplaceofbirth_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This runs once per finished request, and arg carries the framework's
        ''' InvokeCompletedEventArgs for that call.
        ''' </summary>
        Private Sub OnuiMstplaceofbirth_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            ' The implicit event field is Nothing when no handler is subscribed, and then the
            ' outcome, including any error, is dropped without anyone seeing it.
            If (Not (Me.uiMstplaceofbirth_OpenRowHeaderCompletedEvent) Is Nothing) Then
                ' The cast is needed because the callback delegate takes an Object. With Option
                ' Strict Off the conversion is only checked at run time.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into a typed args object, so
                ' subscribers can read the flag and the DataSet without casting the raw result
                ' array.
                RaiseEvent uiMstplaceofbirth_OpenRowHeaderCompleted(Me, New uiMstplaceofbirth_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstPTKP_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function uiMstPTKP_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal PTKP_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' This line blocks until the SOAP response arrives. Invoke returns the wrapped
            ' response as an object array with the return value first and the ByRef parameters
            ' after it, so here the array is {flag, dataset}. A transport or SOAP fault surfaces
            ' as an exception from this line, before the caller's dataset is touched.
            Dim results() As Object = Me.Invoke("uiMstPTKP_OpenRowHeader", New Object() {dataset, PTKP_id, username, usernameweb, user_password})
            ' The caller's variable is reassigned to the DataSet from the response rather than
            ' merged with the one that was sent. For example, passing ds1 and receiving {True,
            ' ds2} leaves the caller holding ds2, and if the response holds Nothing in that slot,
            ' the variable becomes Nothing.
            dataset = CType(results(1),System.Data.DataSet)
            ' With Option Strict Off, converting Nothing to Boolean yields False, so an empty
            ' result slot reads as False instead of throwing. The dataset has already been
            ' replaced before this return, even when the flag is False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstPTKP_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal PTKP_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' This shorthand exists so callers that need no correlation token can leave userState
            ' out. It ends in the same six-argument overload below.
            Me.uiMstPTKP_OpenRowHeaderAsync(dataset, PTKP_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstPTKP_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal PTKP_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The null check means the delegate is set up once. The field must hold a value before
            ' InvokeAsync reads it on the next statement.
            If (Me.uiMstPTKP_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstPTKP_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstPTKP_OpenRowHeaderOperationCompleted
            End If
            ' The operation name and argument order match the synchronous PTKP function above, so
            ' both paths send the same request body.
            Me.InvokeAsync("uiMstPTKP_OpenRowHeader", New Object() {dataset, PTKP_id, username, usernameweb, user_password}, Me.uiMstPTKP_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync reports completion through the synchronization context captured when the
        ''' call was started. In a Windows Forms caller that is the UI thread, so handlers can
        ''' update controls directly.
        ''' </summary>
        Private Sub OnuiMstPTKP_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            ' Checking the event field first avoids building an args object that no subscriber
            ' would read.
            If (Not (Me.uiMstPTKP_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' invokeArgs.Error is passed along rather than thrown, so a failed or cancelled
                ' call still raises this event. Subscribers must check Error and Cancelled before
                ' relying on the results.
                RaiseEvent uiMstPTKP_OpenRowHeaderCompleted(Me, New uiMstPTKP_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRace_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function uiMstRace_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Race_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' In the argument array the DataSet is at index 0 and the Race key at index 1,
            ' followed by the three credential strings in the order the method's parameters
            ' declare them.
            Dim results() As Object = Me.Invoke("uiMstRace_OpenRowHeader", New Object() {dataset, Race_id, username, usernameweb, user_password})
            ' Index 1 of the result array is the returned DataSet because dataset is the method's
            ' only ByRef parameter. Adding another ByRef parameter ahead of it in the signature
            ' would shift this index.
            dataset = CType(results(1),System.Data.DataSet)
            ' Index 0 carries the web method's Boolean return value.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstRace_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Race_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Race_id, username, usernameweb and user_password pass through unchanged, and
            ' userState defaults to Nothing.
            Me.uiMstRace_OpenRowHeaderAsync(dataset, Race_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstRace_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Race_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The delegate field is specific to the Race operation, so its completions never reach
            ' another operation's handler.
            If (Me.uiMstRace_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstRace_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstRace_OpenRowHeaderOperationCompleted
            End If
            ' The request is queued and this sub returns immediately. The caller's DataSet is
            ' serialized as input, and the result comes back only through the Completed event.
            Me.InvokeAsync("uiMstRace_OpenRowHeader", New Object() {dataset, Race_id, username, usernameweb, user_password}, Me.uiMstRace_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion handler for Race lookups and is reached only through the delegate
        ''' assigned above.
        ''' </summary>
        Private Sub OnuiMstRace_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstRace_OpenRowHeaderCompletedEvent) Is Nothing) Then
                ' With Option Strict Off, CType converts late, so an args object of another type
                ' would fail at run time, not at compile time.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Race-specific args object gives typed access to the same flag and DataSet
                ' that the synchronous function unpacks by index.
                RaiseEvent uiMstRace_OpenRowHeaderCompleted(Me, New uiMstRace_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstSalaryPeriod_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function uiMstSalaryPeriod_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal SalaryPeriod_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' SalaryPeriod_id travels as an Integer in slot 1 of the request array. The call is
            ' synchronous and can throw on network or SOAP faults.
            Dim results() As Object = Me.Invoke("uiMstSalaryPeriod_OpenRowHeader", New Object() {dataset, SalaryPeriod_id, username, usernameweb, user_password})
            ' The caller's dataset now refers to the returned object, whatever state the original
            ' DataSet was in.
            dataset = CType(results(1),System.Data.DataSet)
            ' A True or False in index 0 is returned as-is, and a missing value becomes False
            ' under the lenient conversion.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstSalaryPeriod_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal SalaryPeriod_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' userState Nothing is the default, which is enough when only one salary-period call
            ' is in flight at a time.
            Me.uiMstSalaryPeriod_OpenRowHeaderAsync(dataset, SalaryPeriod_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstSalaryPeriod_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal SalaryPeriod_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The delegate is created lazily on the first asynchronous salary-period call.
            If (Me.uiMstSalaryPeriod_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstSalaryPeriod_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstSalaryPeriod_OpenRowHeaderOperationCompleted
            End If
            ' The values are sent in the same order as the synchronous salary-period function, so
            ' the service sees the same message either way.
            Me.InvokeAsync("uiMstSalaryPeriod_OpenRowHeader", New Object() {dataset, SalaryPeriod_id, username, usernameweb, user_password}, Me.uiMstSalaryPeriod_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler turns the raw completion into the typed salary-period event.
        ''' </summary>
        Private Sub OnuiMstSalaryPeriod_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the salary-period result, including any fault, is
            ' silently discarded.
            If (Not (Me.uiMstSalaryPeriod_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is echoed back so that a caller who passed a token can match this
                ' completion to its request.
                RaiseEvent uiMstSalaryPeriod_OpenRowHeaderCompleted(Me, New uiMstSalaryPeriod_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAbsencePeriod_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function uiMstAbsencePeriod_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal AbsencePeriod_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' This sends the DataSet, the Integer absence-period key and the three credential
            ' strings, then waits for the reply.
            Dim results() As Object = Me.Invoke("uiMstAbsencePeriod_OpenRowHeader", New Object() {dataset, AbsencePeriod_id, username, usernameweb, user_password})
            ' This replaces the caller's reference, so code holding the old DataSet elsewhere will
            ' not see the server's data.
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean is the only success signal the method returns. Faults reach the caller
            ' as exceptions from the Invoke line.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstAbsencePeriod_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal AbsencePeriod_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' This forwards to the full overload with userState Nothing.
            Me.uiMstAbsencePeriod_OpenRowHeaderAsync(dataset, AbsencePeriod_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstAbsencePeriod_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal AbsencePeriod_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The field check keeps one shared delegate for all absence-period completions.
            If (Me.uiMstAbsencePeriod_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstAbsencePeriod_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstAbsencePeriod_OpenRowHeaderOperationCompleted
            End If
            ' The absence-period request is queued with its own callback field, separate from the
            ' header and detail operations.
            Me.InvokeAsync("uiMstAbsencePeriod_OpenRowHeader", New Object() {dataset, AbsencePeriod_id, username, usernameweb, user_password}, Me.uiMstAbsencePeriod_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This runs once for each finished absence-period request.
        ''' </summary>
        Private Sub OnuiMstAbsencePeriod_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstAbsencePeriod_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args object carries Results, Error, Cancelled and UserState unchanged from
                ' the framework.
                RaiseEvent uiMstAbsencePeriod_OpenRowHeaderCompleted(Me, New uiMstAbsencePeriod_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstTHR_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function uiMstTHR_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal THR_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' THR_id is boxed into the argument array as an Integer. The position of every element
            ' must match the THR function's parameter list.
            Dim results() As Object = Me.Invoke("uiMstTHR_OpenRowHeader", New Object() {dataset, THR_id, username, usernameweb, user_password})
            ' The DataSet returned by the service takes the place of the one passed in.
            dataset = CType(results(1),System.Data.DataSet)
            ' For example, results {False, dsX} return False, and the caller's variable already
            ' refers to dsX.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstTHR_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal THR_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' This passes Nothing as userState, so handlers receive no token for THR calls made
            ' this way.
            Me.uiMstTHR_OpenRowHeaderAsync(dataset, THR_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstTHR_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal THR_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' On the first THR call the handler is bound here, and later calls reuse it.
            If (Me.uiMstTHR_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstTHR_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstTHR_OpenRowHeaderOperationCompleted
            End If
            ' The call returns at once, and completion arrives later through the THR Completed
            ' event.
            Me.InvokeAsync("uiMstTHR_OpenRowHeader", New Object() {dataset, THR_id, username, usernameweb, user_password}, Me.uiMstTHR_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the THR completion handler, which raises the event only when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnuiMstTHR_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstTHR_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error or cancellation state is passed on for subscribers to inspect. Nothing
                ' is thrown here.
                RaiseEvent uiMstTHR_OpenRowHeaderCompleted(Me, New uiMstTHR_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUMR_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function uiMstUMR_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal UMR_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The UMR request follows the same shape as the other header lookups: DataSet, Integer
            ' key, then username, usernameweb and user_password.
            Dim results() As Object = Me.Invoke("uiMstUMR_OpenRowHeader", New Object() {dataset, UMR_id, username, usernameweb, user_password})
            ' If the service returns no DataSet, the caller's variable becomes Nothing, so code
            ' after this call should check it before use.
            dataset = CType(results(1),System.Data.DataSet)
            ' This returns the service's flag, and Nothing converts to False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstUMR_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal UMR_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' This shorthand lets UMR callers skip the correlation token.
            Me.uiMstUMR_OpenRowHeaderAsync(dataset, UMR_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstUMR_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal UMR_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The delegate is created once and stored for reuse by later UMR calls.
            If (Me.uiMstUMR_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstUMR_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstUMR_OpenRowHeaderOperationCompleted
            End If
            ' Only the UMR callback field is passed, so this completion is kept apart from the
            ' other operations.
            Me.InvokeAsync("uiMstUMR_OpenRowHeader", New Object() {dataset, UMR_id, username, usernameweb, user_password}, Me.uiMstUMR_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler is reached only through the UMR delegate and forwards to the UMR event.
        ''' </summary>
        Private Sub OnuiMstUMR_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstUMR_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers get the typed UMR args, including the server's Boolean and DataSet
                ' inside Results.
                RaiseEvent uiMstUMR_OpenRowHeaderCompleted(Me, New uiMstUMR_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnAbsence_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function uiTrnAbsence_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Unlike the master-data lookups, the key here is employee_id as a String, sent as
            ' text and not as an Integer, and it is followed by the three credential strings.
            Dim results() As Object = Me.Invoke("uiTrnAbsence_OpenRowHeader", New Object() {dataset, employee_id, username, usernameweb, user_password})
            ' The caller's dataset variable is overwritten with the absence header data from the
            ' response.
            dataset = CType(results(1),System.Data.DataSet)
            ' A False here does not undo the dataset replacement on the previous line.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnAbsence_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' This forwards employee_id and the credentials with userState Nothing.
            Me.uiTrnAbsence_OpenRowHeaderAsync(dataset, employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnAbsence_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The absence-header delegate is lazily created and then shared by every later call.
            If (Me.uiTrnAbsence_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiTrnAbsence_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiTrnAbsence_OpenRowHeaderOperationCompleted
            End If
            ' This queues the absence-header request. The DataSet argument is sent, but the
            ' caller's variable is never reassigned on this path.
            Me.InvokeAsync("uiTrnAbsence_OpenRowHeader", New Object() {dataset, employee_id, username, usernameweb, user_password}, Me.uiTrnAbsence_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This completion handler serves only absence-header calls.
        ''' </summary>
        Private Sub OnuiTrnAbsence_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnAbsence_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results hold the flag and the returned DataSet, which subscribers read through
                ' the typed args.
                RaiseEvent uiTrnAbsence_OpenRowHeaderCompleted(Me, New uiTrnAbsence_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnAbsence_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function uiTrnAbsence_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal employee_fingerid As String, ByVal result_Start_date As String, ByVal result_End_date As String) As Boolean
            ' This operation sends only four values and no credentials: the DataSet,
            ' employee_fingerid, and the start and end dates as strings. The client passes the
            ' dates through exactly as given, with no parsing or validation.
            Dim results() As Object = Me.Invoke("uiTrnAbsence_OpenRowDetil", New Object() {dataset, employee_fingerid, result_Start_date, result_End_date})
            ' The returned DataSet replaces the caller's, whatever date range was requested.
            dataset = CType(results(1),System.Data.DataSet)
            ' This returns the service's flag, or False if the slot is Nothing.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnAbsence_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal employee_fingerid As String, ByVal result_Start_date As String, ByVal result_End_date As String)
            ' This forwards the four payload values with userState Nothing.
            Me.uiTrnAbsence_OpenRowDetilAsync(dataset, employee_fingerid, result_Start_date, result_End_date, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnAbsence_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal employee_fingerid As String, ByVal result_Start_date As String, ByVal result_End_date As String, ByVal userState As Object)
            ' The detail call has its own delegate field, so header and detail completions never
            ' mix.
            If (Me.uiTrnAbsence_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiTrnAbsence_OpenRowDetilOperationCompleted = AddressOf Me.OnuiTrnAbsence_OpenRowDetilOperationCompleted
            End If
            ' The argument array has four entries, matching the synchronous detail function's
            ' parameters, and carries no credentials.
            Me.InvokeAsync("uiTrnAbsence_OpenRowDetil", New Object() {dataset, employee_fingerid, result_Start_date, result_End_date}, Me.uiTrnAbsence_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler turns the raw detail completion into the typed detail event.
        ''' </summary>
        Private Sub OnuiTrnAbsence_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnAbsence_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' An error or cancellation on the detail query reaches subscribers through the
                ' args, not as an exception.
                RaiseEvent uiTrnAbsence_OpenRowDetilCompleted(Me, New uiTrnAbsence_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstworkschemamonth_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function uiMstworkschemamonth_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal workschemamonth_month As String, ByVal workschemamonth_year As String, ByVal workschemamonth_id As String) As Boolean
            ' Month, year and id are all sent as strings in that order, after the DataSet, and
            ' without credentials.
            Dim results() As Object = Me.Invoke("uiMstworkschemamonth_OpenRowDetil", New Object() {dataset, workschemamonth_month, workschemamonth_year, workschemamonth_id})
            ' The caller's DataSet is swapped for the one the service returns for the requested
            ' month.
            dataset = CType(results(1),System.Data.DataSet)
            ' For example, a response {True, dsMonth} returns True and leaves the caller holding
            ' dsMonth.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstworkschemamonth_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal workschemamonth_month As String, ByVal workschemamonth_year As String, ByVal workschemamonth_id As String)
            ' This forwards month, year and id unchanged, with no userState.
            Me.uiMstworkschemamonth_OpenRowDetilAsync(dataset, workschemamonth_month, workschemamonth_year, workschemamonth_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstworkschemamonth_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal workschemamonth_month As String, ByVal workschemamonth_year As String, ByVal workschemamonth_id As String, ByVal userState As Object)
            ' The work-schema detail delegate is bound once on first use.
            If (Me.uiMstworkschemamonth_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstworkschemamonth_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstworkschemamonth_OpenRowDetilOperationCompleted
            End If
            ' The order must stay month, year, id, matching the synchronous function's parameters.
            ' Swapping month and year would send each value under the other's name.
            Me.InvokeAsync("uiMstworkschemamonth_OpenRowDetil", New Object() {dataset, workschemamonth_month, workschemamonth_year, workschemamonth_id}, Me.uiMstworkschemamonth_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion handler for the work-schema month detail query.
        ''' </summary>
        Private Sub OnuiMstworkschemamonth_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstworkschemamonth_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args expose the same Results array that the synchronous version reads
                ' at indexes 0 and 1.
                RaiseEvent uiMstworkschemamonth_OpenRowDetilCompleted(Me, New uiMstworkschemamonth_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstworkschemamonth_GetWorkschemaMonthNew", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function uiMstworkschemamonth_GetWorkschemaMonthNew(ByRef dataset As System.Data.DataSet, ByVal workschemamonth_month As String, ByVal workschemamonth_year As String, ByVal workschemamonth_id As String) As Boolean
            ' This uses the same four inputs as the month detail query but a different operation
            ' name, so the service runs a separate method with the same parameter shape.
            Dim results() As Object = Me.Invoke("uiMstworkschemamonth_GetWorkschemaMonthNew", New Object() {dataset, workschemamonth_month, workschemamonth_year, workschemamonth_id})
            ' The caller's variable now points at the DataSet the service produced.
            dataset = CType(results(1),System.Data.DataSet)
            ' This returns the service's Boolean, with Nothing read as False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstworkschemamonth_GetWorkschemaMonthNewAsync(ByVal dataset As System.Data.DataSet, ByVal workschemamonth_month As String, ByVal workschemamonth_year As String, ByVal workschemamonth_id As String)
            ' This forwards to the six-argument overload with userState Nothing.
            Me.uiMstworkschemamonth_GetWorkschemaMonthNewAsync(dataset, workschemamonth_month, workschemamonth_year, workschemamonth_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstworkschemamonth_GetWorkschemaMonthNewAsync(ByVal dataset As System.Data.DataSet, ByVal workschemamonth_month As String, ByVal workschemamonth_year As String, ByVal workschemamonth_id As String, ByVal userState As Object)
            ' The delegate for this operation is created on the first asynchronous call.
            If (Me.uiMstworkschemamonth_GetWorkschemaMonthNewOperationCompleted Is Nothing) Then
                Me.uiMstworkschemamonth_GetWorkschemaMonthNewOperationCompleted = AddressOf Me.OnuiMstworkschemamonth_GetWorkschemaMonthNewOperationCompleted
            End If
            ' This queues the request and returns. The result is delivered later through the
            ' completion delegate stored in the field above.
            Me.InvokeAsync("uiMstworkschemamonth_GetWorkschemaMonthNew", New Object() {dataset, workschemamonth_month, workschemamonth_year, workschemamonth_id}, Me.uiMstworkschemamonth_GetWorkschemaMonthNewOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
