' Exposes a set of remote SOAP operations as ordinary methods on one client class, each keyed by
' an id or by a year and month and answering with a Boolean plus a DataSet. Each operation has
' three entry points. A blocking function sends the request through Invoke and writes the returned
' DataSet back into the caller's ByRef argument. Two Async overloads pass the same parameters to
' InvokeAsync and return at once. A callback delegate, created on first use, receives the finished
' call and raises that operation's Completed event with the reply array, error, cancel flag and
' user state. Every blocking function reads the reply array the same way, slot 0 as the Boolean
' and slot 1 as the DataSet, and the event-args class at the end reads it with the same layout.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsHRMS
    
    Partial Public Class wsHRMS02
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Callback given to InvokeAsync for the uiMstComponent_OpenRowHeader call. It only
        ''' converts the untyped argument and forwards it to that call's Completed event.
        ''' </summary>
        Private Sub OnuiMstComponent_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            ' uiMstComponent_OpenRowHeaderCompletedEvent is the hidden delegate field VB keeps
            ' behind the event. With no subscribers it is Nothing, and the callback returns
            ' without building event args, so the outcome of an unobserved call, error included,
            ' goes nowhere.
            If (Not (Me.uiMstComponent_OpenRowHeaderCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs boxed as Object. Its
                ' Results is the same reply array a blocking Invoke would have returned.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed through without casting, so a fault or cancellation does not
                ' throw here. The error only surfaces when a handler reads a result property,
                ' which calls RaiseExceptionIfNecessary first, as the event-args class at the end
                ' of this file does.
                RaiseEvent uiMstComponent_OpenRowHeaderCompleted(Me, New uiMstComponent_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstDepartement_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstDepartement_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal departement_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Invoke serializes the current dataset and the other four arguments, in the order
            ' given, into one wrapped request element and blocks until the reply arrives. It
            ' returns the reply values as an array: index 0 is the return value, index 1 the ByRef
            ' dataset. A SOAP fault or transport error throws out of Invoke before the dataset is
            ' reassigned, so the caller's variable keeps its old object.
            Dim results() As Object = Me.Invoke("uiMstDepartement_OpenRowHeader", New Object() {dataset, departement_id, username, usernameweb, user_password})
            ' The caller's variable is pointed at the DataSet deserialized from the reply; the
            ' object it referred to before is not filled in.
            dataset = CType(results(1),System.Data.DataSet)
            ' This is whatever Boolean the service sent. A False reply throws nothing on this
            ' side, so the caller has to test it.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstDepartement_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal departement_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' A Nothing user state cannot be told apart from other untagged calls in the Completed
            ' handler, nor singled out by CancelAsync.
            Me.uiMstDepartement_OpenRowHeaderAsync(dataset, departement_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstDepartement_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal departement_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The delegate is built once per client instance and reused for every later async call
            ' of this operation, so all of them report through the same callback.
            If (Me.uiMstDepartement_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstDepartement_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstDepartement_OpenRowHeaderOperationCompleted
            End If
            ' Returns without waiting. Here dataset is passed ByVal, so the DataSet the service
            ' returns never replaces the caller's variable; it is reachable only through the
            ' Completed event's args. userState comes back unchanged in those args and is the key
            ' CancelAsync matches on.
            Me.InvokeAsync("uiMstDepartement_OpenRowHeader", New Object() {dataset, departement_id, username, usernameweb, user_password}, Me.uiMstDepartement_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the finished department header call into
        ''' uiMstDepartement_OpenRowHeaderCompletedEventArgs. arg is typed Object because
        ''' InvokeAsync expects a SendOrPostCallback, whose single parameter is Object.
        ''' </summary>
        Private Sub OnuiMstDepartement_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            ' Testing the backing field first avoids allocating event args when no handler is
            ' attached.
            If (Not (Me.uiMstDepartement_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState come straight from the base class's record of
                ' this particular call.
                RaiseEvent uiMstDepartement_OpenRowHeaderCompleted(Me, New uiMstDepartement_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstDepartement_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstDepartement_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal departement_id As Integer) As Boolean
            ' Unlike the header call, only the dataset and the integer key are sent, with no user
            ' names or password, so the request element carries just these two values in this
            ' order.
            Dim results() As Object = Me.Invoke("uiMstDepartement_OpenRowDetil", New Object() {dataset, departement_id})
            ' Index 1 again maps to the ByRef dataset: the return value takes index 0 and ByRef
            ' parameters follow in declaration order.
            dataset = CType(results(1),System.Data.DataSet)
            ' The reply's Boolean is cast directly. A reply whose first value is not convertible
            ' to Boolean throws InvalidCastException here.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstDepartement_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal departement_id As Integer)
            ' Forwards to the three-argument overload with a Nothing user state.
            Me.uiMstDepartement_OpenRowDetilAsync(dataset, departement_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstDepartement_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal departement_id As Integer, ByVal userState As Object)
            ' Same one-time delegate creation as the other operations, keyed to this operation's
            ' own field so callbacks never mix between operations.
            If (Me.uiMstDepartement_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstDepartement_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstDepartement_OpenRowDetilOperationCompleted
            End If
            ' The operation name string must equal the name of the attributed function above,
            ' because the base class finds the request and response shapes by that method name.
            ' Renaming the function without changing this string breaks the call.
            Me.InvokeAsync("uiMstDepartement_OpenRowDetil", New Object() {dataset, departement_id}, Me.uiMstDepartement_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for the department detail call, mirroring the header callback but
        ''' building its own event-args type.
        ''' </summary>
        Private Sub OnuiMstDepartement_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstDepartement_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply array is handed over whole; the event-args type decides which slots
                ' its properties read.
                RaiseEvent uiMstDepartement_OpenRowDetilCompleted(Me, New uiMstDepartement_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstDivision_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstDivision_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Division_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Division header call: the integer Division_id and the three credential strings are
            ' sent after the dataset, in parameter order.
            Dim results() As Object = Me.Invoke("uiMstDivision_OpenRowHeader", New Object() {dataset, Division_id, username, usernameweb, user_password})
            ' Replaces the caller's DataSet with the one from the reply, only after Invoke has
            ' returned without throwing.
            dataset = CType(results(1),System.Data.DataSet)
            ' Slot 0 holds the service's Boolean answer for this division request.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstDivision_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Division_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Untagged form; results still arrive through uiMstDivision_OpenRowHeaderCompleted.
            Me.uiMstDivision_OpenRowHeaderAsync(dataset, Division_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstDivision_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Division_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The field stays Nothing until the first async division header call, then keeps
            ' pointing at the same handler.
            If (Me.uiMstDivision_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstDivision_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstDivision_OpenRowHeaderOperationCompleted
            End If
            ' The argument array must keep the same order and count as the blocking function's,
            ' since both describe the same SOAP message.
            Me.InvokeAsync("uiMstDivision_OpenRowHeader", New Object() {dataset, Division_id, username, usernameweb, user_password}, Me.uiMstDivision_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for the division header call, run by the base class once the request finishes,
        ''' fails or is cancelled.
        ''' </summary>
        Private Sub OnuiMstDivision_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstDivision_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the division-specific args from the untyped completion record and raises
                ' the event with this client as sender.
                RaiseEvent uiMstDivision_OpenRowHeaderCompleted(Me, New uiMstDivision_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstDivision_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstDivision_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Division_id As Integer) As Boolean
            ' Division detail call: like the department detail, it sends only the dataset and the
            ' integer key.
            Dim results() As Object = Me.Invoke("uiMstDivision_OpenRowDetil", New Object() {dataset, Division_id})
            ' The returned DataSet replaces the one passed in, so tables the caller added
            ' beforehand are gone unless the service echoed them back.
            dataset = CType(results(1),System.Data.DataSet)
            ' Only the Boolean from the reply reports success; a missing DataSet in slot 1 is not
            ' treated as failure here.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstDivision_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Division_id As Integer)
            ' Shorthand overload that supplies Nothing as the user state.
            Me.uiMstDivision_OpenRowDetilAsync(dataset, Division_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstDivision_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Division_id As Integer, ByVal userState As Object)
            ' Lazily attaches the division detail callback to its own field.
            If (Me.uiMstDivision_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstDivision_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstDivision_OpenRowDetilOperationCompleted
            End If
            ' Queues the request; the caller learns the outcome only from
            ' uiMstDivision_OpenRowDetilCompleted.
            Me.InvokeAsync("uiMstDivision_OpenRowDetil", New Object() {dataset, Division_id}, Me.uiMstDivision_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for the division detail call.
        ''' </summary>
        Private Sub OnuiMstDivision_OpenRowDetilOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstDivision_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The cancel flag and error are passed on as they are; deciding what to do with
                ' them is left to the handler.
                RaiseEvent uiMstDivision_OpenRowDetilCompleted(Me, New uiMstDivision_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_OpenRowHeader1", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployee_OpenRowHeader1(ByRef dataset As System.Data.DataSet, ByVal Employee_id As Integer) As Boolean
            ' This variant, with the suffix 1, takes an Integer key and no credentials, while
            ' uiMstEmployee_OpenRowHeader below takes a String key plus credentials. They are
            ' separate service operations with different action names, not overloads.
            Dim results() As Object = Me.Invoke("uiMstEmployee_OpenRowHeader1", New Object() {dataset, Employee_id})
            ' As elsewhere, slot 1 carries the DataSet that replaces the caller's argument.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowHeader1Async(ByVal dataset As System.Data.DataSet, ByVal Employee_id As Integer)
            ' Forwards with a Nothing user state.
            Me.uiMstEmployee_OpenRowHeader1Async(dataset, Employee_id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowHeader1Async(ByVal dataset As System.Data.DataSet, ByVal Employee_id As Integer, ByVal userState As Object)
            ' Uses its own delegate field, separate from the String-keyed employee header
            ' operation.
            If (Me.uiMstEmployee_OpenRowHeader1OperationCompleted Is Nothing) Then
                Me.uiMstEmployee_OpenRowHeader1OperationCompleted = AddressOf Me.OnuiMstEmployee_OpenRowHeader1OperationCompleted
            End If
            ' Sends only the dataset and the integer Employee_id.
            Me.InvokeAsync("uiMstEmployee_OpenRowHeader1", New Object() {dataset, Employee_id}, Me.uiMstEmployee_OpenRowHeader1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for the integer-keyed employee header call.
        ''' </summary>
        Private Sub OnuiMstEmployee_OpenRowHeader1OperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployee_OpenRowHeader1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises uiMstEmployee_OpenRowHeader1Completed, not the event of the String-keyed
                ' operation.
                RaiseEvent uiMstEmployee_OpenRowHeader1Completed(Me, New uiMstEmployee_OpenRowHeader1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRecruitment_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstRecruitment_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Recruitment_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Recruitment_id is sent as a string, so no format or range check happens on this side
            ' before the request goes out.
            Dim results() As Object = Me.Invoke("uiMstRecruitment_OpenRowHeader", New Object() {dataset, Recruitment_id, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean answer is returned only after the DataSet has already been written back
            ' to the caller.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstRecruitment_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Recruitment_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Untagged overload for the recruitment header call.
            Me.uiMstRecruitment_OpenRowHeaderAsync(dataset, Recruitment_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstRecruitment_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Recruitment_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' Creates the recruitment callback on first use only.
            If (Me.uiMstRecruitment_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstRecruitment_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstRecruitment_OpenRowHeaderOperationCompleted
            End If
            ' Same five values, in the same order, as the blocking recruitment call.
            Me.InvokeAsync("uiMstRecruitment_OpenRowHeader", New Object() {dataset, Recruitment_id, username, usernameweb, user_password}, Me.uiMstRecruitment_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for the recruitment header call.
        ''' </summary>
        Private Sub OnuiMstRecruitment_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstRecruitment_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the raw completion data in recruitment-specific event args.
                RaiseEvent uiMstRecruitment_OpenRowHeaderCompleted(Me, New uiMstRecruitment_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployee_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' String-keyed employee header call, sending the dataset, the employee key and the
            ' three credential strings.
            Dim results() As Object = Me.Invoke("uiMstEmployee_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password})
            ' Overwrites the caller's dataset with the reply's DataSet.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Shorthand with a Nothing user state.
            Me.uiMstEmployee_OpenRowHeaderAsync(dataset, Employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' One-time creation of the callback for the String-keyed employee header call.
            If (Me.uiMstEmployee_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstEmployee_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstEmployee_OpenRowHeaderOperationCompleted
            End If
            ' Queues the String-keyed employee request and returns at once.
            Me.InvokeAsync("uiMstEmployee_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password}, Me.uiMstEmployee_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for the String-keyed employee header call.
        ''' </summary>
        Private Sub OnuiMstEmployee_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployee_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises uiMstEmployee_OpenRowHeaderCompleted with this client as sender.
                RaiseEvent uiMstEmployee_OpenRowHeaderCompleted(Me, New uiMstEmployee_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeTraining_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeTraining_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Takes the same kind of employee key and credentials as the employee header call but
            ' names a different operation, so the tables in the returned DataSet are decided by
            ' the service alone.
            Dim results() As Object = Me.Invoke("uiMstEmployeeTraining_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password})
            ' The training reply's DataSet replaces the caller's argument.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeTraining_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Untagged form of the training call.
            Me.uiMstEmployeeTraining_OpenRowHeaderAsync(dataset, Employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeTraining_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' First async training call creates the callback; later ones reuse it.
            If (Me.uiMstEmployeeTraining_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeTraining_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstEmployeeTraining_OpenRowHeaderOperationCompleted
            End If
            ' Queues the training request with its own callback.
            Me.InvokeAsync("uiMstEmployeeTraining_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password}, Me.uiMstEmployeeTraining_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for the training header call.
        ''' </summary>
        Private Sub OnuiMstEmployeeTraining_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeTraining_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Packs the training result into its typed event args.
                RaiseEvent uiMstEmployeeTraining_OpenRowHeaderCompleted(Me, New uiMstEmployeeTraining_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeShift_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeShift_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal EmployeeShift_Year As String, ByVal EmployeeShift_month As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Year and month go as two separate strings, year first. Because both are strings,
            ' swapping them at a call site compiles and serializes without complaint.
            Dim results() As Object = Me.Invoke("uiMstEmployeeShift_OpenRowHeader", New Object() {dataset, EmployeeShift_Year, EmployeeShift_month, username, usernameweb, user_password})
            ' The shift DataSet from the reply replaces the caller's argument.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeShift_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal EmployeeShift_Year As String, ByVal EmployeeShift_month As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Shorthand overload with a Nothing user state.
            Me.uiMstEmployeeShift_OpenRowHeaderAsync(dataset, EmployeeShift_Year, EmployeeShift_month, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeShift_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal EmployeeShift_Year As String, ByVal EmployeeShift_month As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' Lazily binds the shift callback.
            If (Me.uiMstEmployeeShift_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeShift_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstEmployeeShift_OpenRowHeaderOperationCompleted
            End If
            ' Six values are sent, in the same order as the blocking shift call.
            Me.InvokeAsync("uiMstEmployeeShift_OpenRowHeader", New Object() {dataset, EmployeeShift_Year, EmployeeShift_month, username, usernameweb, user_password}, Me.uiMstEmployeeShift_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for the shift header call.
        ''' </summary>
        Private Sub OnuiMstEmployeeShift_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeShift_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises uiMstEmployeeShift_OpenRowHeaderCompleted with the raw reply array.
                RaiseEvent uiMstEmployeeShift_OpenRowHeaderCompleted(Me, New uiMstEmployeeShift_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnPayroll_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnPayroll_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Payroll_Year As String, ByVal Payroll_Month As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Payroll header call, shaped like the shift call: year and month as strings, then the
            ' three credential strings.
            Dim results() As Object = Me.Invoke("uiTrnPayroll_OpenRowHeader", New Object() {dataset, Payroll_Year, Payroll_Month, username, usernameweb, user_password})
            ' The payroll DataSet from the reply replaces the caller's argument.
            dataset = CType(results(1),System.Data.DataSet)
            ' Returns the Boolean the service gave for this payroll request.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnPayroll_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Payroll_Year As String, ByVal Payroll_Month As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Untagged payroll overload.
            Me.uiTrnPayroll_OpenRowHeaderAsync(dataset, Payroll_Year, Payroll_Month, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnPayroll_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Payroll_Year As String, ByVal Payroll_Month As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' One-time creation of the payroll callback.
            If (Me.uiTrnPayroll_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiTrnPayroll_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiTrnPayroll_OpenRowHeaderOperationCompleted
            End If
            ' Queues the payroll request and returns immediately.
            Me.InvokeAsync("uiTrnPayroll_OpenRowHeader", New Object() {dataset, Payroll_Year, Payroll_Month, username, usernameweb, user_password}, Me.uiTrnPayroll_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for the payroll header call.
        ''' </summary>
        Private Sub OnuiTrnPayroll_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnPayroll_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the payroll outcome in its typed event args.
                RaiseEvent uiTrnPayroll_OpenRowHeaderCompleted(Me, New uiTrnPayroll_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Shadows hides the base method of the same signature, but the body only forwards to
            ' it. It cancels the pending call started with this same userState object. The
            ' cancelled call still reaches its completion callback with Cancelled set, so handlers
            ' must check that flag before reading results.
            MyBase.CancelAsync(userState)
        End Sub
                
        ''' <summary>
        ''' Reports whether a service URL points at the local machine on a port of 1024 or above,
        ''' matching the host name "localhost" in any letter case.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing url returns False before the Uri constructor is reached, since that
            ' constructor throws on Nothing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed url makes this constructor throw UriFormatException, which
            ' propagates to the caller.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Uri.Port is the explicit port or the scheme's default. A localhost http address with
            ' no port gives 80 and returns False, while one on port 8080 returns True. A numeric
            ' loopback address fails because only the literal host name is compared.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class uiMstGrade_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw reply array, kept as the base class produced it. The properties below index into
        ''' it, so its layout, 0 for the Boolean and 1 for the DataSet, must match the service
        ''' reply.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can construct it. The exception, cancel flag and
        ''' state go to AsyncCompletedEventArgs, which later decides whether reading a result must
        ''' throw.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is stored as is; nothing is cast until a property is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws TargetInvocationException wrapping Error if the call failed, or
                ' InvalidOperationException if it was cancelled. This keeps Result from returning
                ' a default False that could pass for a real reply.
                Me.RaiseExceptionIfNecessary
                ' With no error, slot 0 is unboxed to the service's Boolean answer.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property objdst() As System.Data.DataSet
            Get
                ' Same guard as Result: reading objdst after a failed or cancelled call throws
                ' instead of returning Nothing.
                Me.RaiseExceptionIfNecessary
                ' Slot 1 is the DataSet the service returned in place of the dataset argument sent
                ' with the request.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
End Namespace
