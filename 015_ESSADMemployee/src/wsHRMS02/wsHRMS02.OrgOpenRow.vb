' Client-side calls to a SOAP web service that fill a DataSet from named server procedures and
' open single header or detail records by key. Each remote operation follows the same trio: a
' synchronous function that calls Invoke and unpacks the returned object array, a pair of Async
' overloads that queue the same call through InvokeAsync, and a private completion handler that
' turns the framework's InvokeCompletedEventArgs into a typed event. The Async overloads create
' one callback delegate per operation on first use and keep it in a class field, so later calls
' reuse it. For the asynchronous path, results, errors, cancellation and the caller's userState
' reach the code only through the completion events.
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
        ''' Shorter overload that forwards Nothing as userState, so a DataFillLimitCompleted handler
        ''' gets no state object to tell overlapping calls apart; use the longer overload when
        ''' several fills may be pending at once.
        ''' </summary>
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String)
            ' Delegating keeps one code path, so the callback setup and argument order live only
            ' in the full overload.
            Me.DataFillLimitAsync(dataset, procedure, criteria, limit, channel_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues a DataFillLimit request and returns at once; the DataSet is sent as a by-value
        ''' copy of the reference here, and the filled result comes back only in the event
        ''' arguments, never in the passed object.
        ''' </summary>
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String, ByVal userState As Object)
            ' The callback field starts as Nothing; it is built once and kept, so every later call
            ' reuses the same delegate instead of allocating a new one.
            If (Me.DataFillLimitOperationCompleted Is Nothing) Then
                ' AddressOf binds the private handler to this instance, so completions always
                ' raise this proxy's own event.
                Me.DataFillLimitOperationCompleted = AddressOf Me.OnDataFillLimitOperationCompleted
            End If
            ' The operation name string and the argument order must match the service's parameter
            ' list exactly, because the values are serialized by position; swapping criteria and
            ' procedure, for example, would send each value under the other's element.
            Me.InvokeAsync("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id}, Me.DataFillLimitOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the framework finishes the request, receiving the outcome boxed as Object
        ''' because the callback delegate signature only allows Object.
        ''' </summary>
        Private Sub OnDataFillLimitOperationCompleted(ByVal arg As Object)
            ' VB applies Not after Is, so this reads Not (event field Is Nothing): the event args
            ' are only built when at least one handler is attached, and with no subscribers the
            ' result is dropped silently.
            If (Not (Me.DataFillLimitCompletedEvent) Is Nothing) Then
                ' The framework passes an InvokeCompletedEventArgs here, so the narrowing cast
                ' succeeds; Results has the same layout as the array returned by synchronous
                ' Invoke.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded unchanged, so handlers must check them before
                ' reading results; userState is the object given to the Async overload, or Nothing
                ' from the shorter one.
                RaiseEvent DataFillLimitCompleted(Me, New DataFillLimitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal wrapped binding: the action and both namespaces must equal the service
        ''' contract, otherwise the server rejects the message or the response elements fail to
        ''' deserialize.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillUserParam", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillUserParam(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByRef slength As Double) As Boolean
            ' Invoke blocks until the reply arrives; dataset and slength are ByRef, so their
            ' current values are sent and the server's replacements come back in the results
            ' array.
            Dim results() As Object = Me.Invoke("DataFillUserParam", New Object() {dataset, procedure, user, criteria, slength})
            ' Invoke places the return value at index 0 and then each ByRef parameter in
            ' declaration order, so index 1 is the DataSet and index 2 is slength.
            dataset = CType(results(1),System.Data.DataSet)
            ' Worked case: a reply unpacked as {True, filledSet, 12.0} leaves the caller's dataset
            ' pointing at filledSet and slength at 12.0; the caller's original DataSet object is
            ' replaced, not filled in place.
            slength = CType(results(2),Double)
            ' CType on a Nothing slot yields False for Boolean, so a missing return value reads as
            ' failure rather than throwing.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Same as the synchronous call but non-blocking; slength is passed by value, and its
        ''' updated value must be read from the completion event's results.
        ''' </summary>
        Public Overloads Sub DataFillUserParamAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal slength As Double)
            Me.DataFillUserParamAsync(dataset, procedure, user, criteria, slength, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full async overload; userState is handed back unchanged in the completed event so the
        ''' caller can match a response to its request.
        ''' </summary>
        Public Overloads Sub DataFillUserParamAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal slength As Double, ByVal userState As Object)
            ' First-use creation of the shared callback for this operation, as with DataFillLimit.
            If (Me.DataFillUserParamOperationCompleted Is Nothing) Then
                Me.DataFillUserParamOperationCompleted = AddressOf Me.OnDataFillUserParamOperationCompleted
            End If
            ' Five values in the same order as the synchronous call, so both paths produce an
            ' identical request message.
            Me.InvokeAsync("DataFillUserParam", New Object() {dataset, procedure, user, criteria, slength}, Me.DataFillUserParamOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillUserParamOperationCompleted(ByVal arg As Object)
            ' No handler attached means the completion is ignored, including any Error it carries.
            If (Not (Me.DataFillUserParamCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results index 0 is the Boolean, 1 the DataSet and 2 slength, mirroring the
                ' synchronous unpacking.
                RaiseEvent DataFillUserParamCompleted(Me, New DataFillUserParamCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Opens one allowance header by integer key; the credentials travel as ordinary message
        ''' parameters alongside the key.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAllowance_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstAllowance_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal allowance_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Only dataset is ByRef here, so the results array has two slots: the Boolean at 0 and
            ' the returned DataSet at 1.
            Dim results() As Object = Me.Invoke("uiMstAllowance_OpenRowHeader", New Object() {dataset, allowance_id, username, usernameweb, user_password})
            ' The caller's reference is replaced by the deserialized DataSet; any tables the
            ' caller had added to the old object are not carried over.
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean is the server's verdict; a True return alone is the only success signal
            ' the call gives besides the DataSet contents.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Non-blocking form; the DataSet argument is sent but not updated, since the returned one
        ''' arrives in the event.
        ''' </summary>
        Public Overloads Sub uiMstAllowance_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal allowance_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstAllowance_OpenRowHeaderAsync(dataset, allowance_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload; passing a distinct userState per call lets one handler serve several
        ''' pending allowance lookups.
        ''' </summary>
        Public Overloads Sub uiMstAllowance_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal allowance_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstAllowance_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstAllowance_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstAllowance_OpenRowHeaderOperationCompleted
            End If
            ' The operation name must match the synchronous method's SOAP name above, which is how
            ' the protocol finds the message layout.
            Me.InvokeAsync("uiMstAllowance_OpenRowHeader", New Object() {dataset, allowance_id, username, usernameweb, user_password}, Me.uiMstAllowance_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstAllowance_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            ' Skip building event args when nothing listens for allowance completions.
            If (Not (Me.uiMstAllowance_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event args wrap the raw two-slot results array for handlers.
                RaiseEvent uiMstAllowance_OpenRowHeaderCompleted(Me, New uiMstAllowance_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Area header lookup; same message shape as the allowance call, differing only in the key
        ''' element name area_id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstArea_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstArea_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal area_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Key and credentials are sent in signature order; reordering them would misplace
            ' values on the server.
            Dim results() As Object = Me.Invoke("uiMstArea_OpenRowHeader", New Object() {dataset, area_id, username, usernameweb, user_password})
            ' Index 1 holds the returned DataSet, replacing the caller's reference.
            dataset = CType(results(1),System.Data.DataSet)
            ' Index 0 is the success flag; Nothing there converts to False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub uiMstArea_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal area_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstArea_OpenRowHeaderAsync(dataset, area_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily sets up the area callback, then queues the request.
        ''' </summary>
        Public Overloads Sub uiMstArea_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal area_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstArea_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstArea_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstArea_OpenRowHeaderOperationCompleted
            End If
            ' The same five-value array as the synchronous call keeps both paths equivalent.
            Me.InvokeAsync("uiMstArea_OpenRowHeader", New Object() {dataset, area_id, username, usernameweb, user_password}, Me.uiMstArea_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstArea_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            ' Completion is dropped when no handler is attached.
            If (Not (Me.uiMstArea_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and userState pass straight through to handlers.
                RaiseEvent uiMstArea_OpenRowHeaderCompleted(Me, New uiMstArea_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Component header lookup by integer key with the same credential triple.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstComponent_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstComponent_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal component_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Blocks until the reply arrives or the request throws; a SOAP fault surfaces as an
            ' exception here rather than as a False return.
            Dim results() As Object = Me.Invoke("uiMstComponent_OpenRowHeader", New Object() {dataset, component_id, username, usernameweb, user_password})
            ' Replaces the caller's DataSet with the returned one.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Shorter async overload; userState defaults to Nothing.
        ''' </summary>
        Public Overloads Sub uiMstComponent_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal component_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstComponent_OpenRowHeaderAsync(dataset, component_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full async overload with caller state.
        ''' </summary>
        Public Overloads Sub uiMstComponent_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal component_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The component callback is created once and reused across calls.
            If (Me.uiMstComponent_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstComponent_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstComponent_OpenRowHeaderOperationCompleted
            End If
            ' Argument order matches the synchronous request exactly.
            Me.InvokeAsync("uiMstComponent_OpenRowHeader", New Object() {dataset, component_id, username, usernameweb, user_password}, Me.uiMstComponent_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstComponent_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            ' Guard against raising with no subscribers.
            If (Not (Me.uiMstComponent_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results array as in the synchronous case: flag at 0, DataSet at 1.
                RaiseEvent uiMstComponent_OpenRowHeaderCompleted(Me, New uiMstComponent_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Department header lookup; the key element is named departement_id and must keep that
        ''' spelling to match the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstDepartement_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstDepartement_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal departement_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Sends the DataSet, key and three credential strings in order.
            Dim results() As Object = Me.Invoke("uiMstDepartement_OpenRowHeader", New Object() {dataset, departement_id, username, usernameweb, user_password})
            ' Index 1 is the returned DataSet.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Shorter overload forwarding Nothing as state.
        ''' </summary>
        Public Overloads Sub uiMstDepartement_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal departement_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstDepartement_OpenRowHeaderAsync(dataset, departement_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload; state identifies the request in the completion event.
        ''' </summary>
        Public Overloads Sub uiMstDepartement_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal departement_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstDepartement_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstDepartement_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstDepartement_OpenRowHeaderOperationCompleted
            End If
            ' Queues the department header request.
            Me.InvokeAsync("uiMstDepartement_OpenRowHeader", New Object() {dataset, departement_id, username, usernameweb, user_password}, Me.uiMstDepartement_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstDepartement_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            ' Completion is only processed when a handler exists.
            If (Not (Me.uiMstDepartement_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed department header event.
                RaiseEvent uiMstDepartement_OpenRowHeaderCompleted(Me, New uiMstDepartement_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Detail lookup for a department, taking only the DataSet and key; unlike the header calls
        ''' it sends no credential strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstDepartement_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstDepartement_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal departement_id As Integer) As Boolean
            ' A two-element argument array, so the request body holds just dataset and
            ' departement_id.
            Dim results() As Object = Me.Invoke("uiMstDepartement_OpenRowDetil", New Object() {dataset, departement_id})
            ' Results still hold two slots, flag then DataSet, because dataset is the only ByRef
            ' parameter.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Shorter overload with two arguments plus Nothing as state.
        ''' </summary>
        Public Overloads Sub uiMstDepartement_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal departement_id As Integer)
            Me.uiMstDepartement_OpenRowDetilAsync(dataset, departement_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload for the detail request.
        ''' </summary>
        Public Overloads Sub uiMstDepartement_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal departement_id As Integer, ByVal userState As Object)
            ' Separate callback field from the header call, so the two operations raise separate
            ' events even for the same department.
            If (Me.uiMstDepartement_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstDepartement_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstDepartement_OpenRowDetilOperationCompleted
            End If
            ' Two-value array matching the synchronous detail call.
            Me.InvokeAsync("uiMstDepartement_OpenRowDetil", New Object() {dataset, departement_id}, Me.uiMstDepartement_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstDepartement_OpenRowDetilOperationCompleted(ByVal arg As Object)
            ' Ignored when no handler is attached.
            If (Not (Me.uiMstDepartement_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Typed event for detail completions.
                RaiseEvent uiMstDepartement_OpenRowDetilCompleted(Me, New uiMstDepartement_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Division header lookup; the parameter is spelled Division_id and that name becomes the
        ''' element name in the message.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstDivision_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstDivision_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Division_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Sends key and credentials in signature order.
            Dim results() As Object = Me.Invoke("uiMstDivision_OpenRowHeader", New Object() {dataset, Division_id, username, usernameweb, user_password})
            ' The returned DataSet replaces the caller's reference.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with no state object.
        ''' </summary>
        Public Overloads Sub uiMstDivision_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Division_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstDivision_OpenRowHeaderAsync(dataset, Division_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full division header overload.
        ''' </summary>
        Public Overloads Sub uiMstDivision_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Division_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstDivision_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstDivision_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstDivision_OpenRowHeaderOperationCompleted
            End If
            ' Five-value array, same order as the synchronous call.
            Me.InvokeAsync("uiMstDivision_OpenRowHeader", New Object() {dataset, Division_id, username, usernameweb, user_password}, Me.uiMstDivision_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstDivision_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            ' Skip when no subscribers.
            If (Not (Me.uiMstDivision_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the division header event.
                RaiseEvent uiMstDivision_OpenRowHeaderCompleted(Me, New uiMstDivision_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Division detail lookup with only the DataSet and key, as with the department detail
        ''' call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstDivision_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstDivision_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Division_id As Integer) As Boolean
            ' Two-element request; no credentials are sent.
            Dim results() As Object = Me.Invoke("uiMstDivision_OpenRowDetil", New Object() {dataset, Division_id})
            ' Flag at index 0, DataSet at index 1.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Shorter overload with Nothing as state.
        ''' </summary>
        Public Overloads Sub uiMstDivision_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Division_id As Integer)
            Me.uiMstDivision_OpenRowDetilAsync(dataset, Division_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full division detail overload.
        ''' </summary>
        Public Overloads Sub uiMstDivision_OpenRowDetilAsync(ByVal dataset As System.Data.DataSet, ByVal Division_id As Integer, ByVal userState As Object)
            If (Me.uiMstDivision_OpenRowDetilOperationCompleted Is Nothing) Then
                Me.uiMstDivision_OpenRowDetilOperationCompleted = AddressOf Me.OnuiMstDivision_OpenRowDetilOperationCompleted
            End If
            ' Queues the two-value detail request.
            Me.InvokeAsync("uiMstDivision_OpenRowDetil", New Object() {dataset, Division_id}, Me.uiMstDivision_OpenRowDetilOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstDivision_OpenRowDetilOperationCompleted(ByVal arg As Object)
            ' Ignored with no handler attached.
            If (Not (Me.uiMstDivision_OpenRowDetilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the division detail event.
                RaiseEvent uiMstDivision_OpenRowDetilCompleted(Me, New uiMstDivision_OpenRowDetilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Employee lookup keyed by a personal id string instead of an integer, with the same
        ''' credential triple.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_OpenRowHeader1", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployee_OpenRowHeader1(ByRef dataset As System.Data.DataSet, ByVal Employee_personalid As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The string key is sent as given; Nothing here is serialized as whatever the
            ' framework emits for a null string, so the server sees the value unchanged.
            Dim results() As Object = Me.Invoke("uiMstEmployee_OpenRowHeader1", New Object() {dataset, Employee_personalid, username, usernameweb, user_password})
            ' Replaces the caller's DataSet with the reply.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Shorter overload forwarding Nothing as state.
        ''' </summary>
        Public Overloads Sub uiMstEmployee_OpenRowHeader1Async(ByVal dataset As System.Data.DataSet, ByVal Employee_personalid As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstEmployee_OpenRowHeader1Async(dataset, Employee_personalid, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload for the personal-id lookup.
        ''' </summary>
        Public Overloads Sub uiMstEmployee_OpenRowHeader1Async(ByVal dataset As System.Data.DataSet, ByVal Employee_personalid As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstEmployee_OpenRowHeader1OperationCompleted Is Nothing) Then
                Me.uiMstEmployee_OpenRowHeader1OperationCompleted = AddressOf Me.OnuiMstEmployee_OpenRowHeader1OperationCompleted
            End If
            ' The name ends in 1, which keeps this operation apart from
            ' uiMstEmployee_OpenRowHeader; both names must stay distinct for the protocol to pick
            ' the right message layout.
            Me.InvokeAsync("uiMstEmployee_OpenRowHeader1", New Object() {dataset, Employee_personalid, username, usernameweb, user_password}, Me.uiMstEmployee_OpenRowHeader1OperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployee_OpenRowHeader1OperationCompleted(ByVal arg As Object)
            ' Skip when no subscribers.
            If (Not (Me.uiMstEmployee_OpenRowHeader1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the personal-id event.
                RaiseEvent uiMstEmployee_OpenRowHeader1Completed(Me, New uiMstEmployee_OpenRowHeader1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Recruitment header lookup; the key is a string, so callers pass it as text rather than a
        ''' number.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRecruitment_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstRecruitment_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Recruitment_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Sends the string key and credentials in order.
            Dim results() As Object = Me.Invoke("uiMstRecruitment_OpenRowHeader", New Object() {dataset, Recruitment_id, username, usernameweb, user_password})
            ' Index 1 holds the returned DataSet.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Shorter overload with Nothing as state.
        ''' </summary>
        Public Overloads Sub uiMstRecruitment_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Recruitment_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstRecruitment_OpenRowHeaderAsync(dataset, Recruitment_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full recruitment overload.
        ''' </summary>
        Public Overloads Sub uiMstRecruitment_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Recruitment_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstRecruitment_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstRecruitment_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstRecruitment_OpenRowHeaderOperationCompleted
            End If
            ' Five-value array matching the synchronous call.
            Me.InvokeAsync("uiMstRecruitment_OpenRowHeader", New Object() {dataset, Recruitment_id, username, usernameweb, user_password}, Me.uiMstRecruitment_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstRecruitment_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            ' Completion is dropped when no handler is attached.
            If (Not (Me.uiMstRecruitment_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the recruitment header event.
                RaiseEvent uiMstRecruitment_OpenRowHeaderCompleted(Me, New uiMstRecruitment_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Employee header lookup keyed by an Employee_id string, separate from the personal-id
        ''' variant above.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployee_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Sends key and credentials; the element name Employee_id distinguishes this request
            ' from the personal-id one.
            Dim results() As Object = Me.Invoke("uiMstEmployee_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password})
            ' Index 1 is the returned DataSet.
            dataset = CType(results(1),System.Data.DataSet)
            ' Index 0 is the success flag; Nothing converts to False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Shorter overload forwarding Nothing as userState.
        ''' </summary>
        Public Overloads Sub uiMstEmployee_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstEmployee_OpenRowHeaderAsync(dataset, Employee_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full async overload for the employee header lookup.
        ''' </summary>
        Public Overloads Sub uiMstEmployee_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The callback field for this operation is set on first use and reused afterwards.
            If (Me.uiMstEmployee_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstEmployee_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstEmployee_OpenRowHeaderOperationCompleted
            End If
            ' Queues the request with the same five-value array as the synchronous form; the reply
            ' is delivered through the callback bound above.
            Me.InvokeAsync("uiMstEmployee_OpenRowHeader", New Object() {dataset, Employee_id, username, usernameweb, user_password}, Me.uiMstEmployee_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
