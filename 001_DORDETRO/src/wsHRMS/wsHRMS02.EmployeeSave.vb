' Client-side SOAP proxy methods that call remote HR operations: they read work-schedule headers
' and attendance data, and they save master records, employee shifts and payroll, passing a
' DataSet in both directions. Each operation has a synchronous function that calls Invoke and
' unpacks the reply array, two Async overloads that start InvokeAsync with a cached completion
' delegate, and a private callback that turns InvokeCompletedEventArgs into a typed completed
' event. The synchronous path returns the server's Boolean and overwrites the caller's DataSet
' variable with the one from the reply. The asynchronous path leaves the caller's variable alone
' and delivers both values only through the event arguments. The completion delegates live in
' instance fields, so every async call of one operation on a proxy shares one callback, and
' concurrent calls can be told apart only by their userState.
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
        ''' Completion callback that InvokeAsync runs when a GetWorkschemaMonthNew request finishes.
        ''' The argument arrives typed as Object because InvokeAsync takes a SendOrPostCallback, so
        ''' it has to be cast back before use.
        ''' </summary>
        Private Sub OnuiMstworkschemamonth_GetWorkschemaMonthNewOperationCompleted(ByVal arg As Object)
            ' The event's backing field is Nothing while no handler is attached. In that case
            ' nothing is raised, and the reply, including any error it carries, is discarded.
            If (Not (Me.uiMstworkschemamonth_GetWorkschemaMonthNewCompletedEvent) Is Nothing) Then
                ' Results holds the same ordered array that the synchronous path gets from Invoke:
                ' index 0 is the Boolean return value and index 1 the DataSet sent back.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are forwarded unchanged. A handler can therefore
                ' check for a failed or cancelled call before reading results, and can match this
                ' reply to the userState it passed when the call started.
                RaiseEvent uiMstworkschemamonth_GetWorkschemaMonthNewCompleted(Me, New uiMstworkschemamonth_GetWorkschemaMonthNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstworkschemamonth_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstworkschemamonth_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal workschemamonth_month As String, ByVal workschemamonth_year As String, ByVal workschemamonth_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Invoke serializes the array into a wrapped document-literal request named after the
            ' operation and blocks until the reply arrives. The array order must match the
            ' server's parameter order. Transport errors and SOAP faults surface as exceptions to
            ' the caller. Here month comes before year, unlike the shift and payroll saves.
            Dim results() As Object = Me.Invoke("uiMstworkschemamonth_OpenRowHeader", New Object() {dataset, workschemamonth_month, workschemamonth_year, workschemamonth_id, username, usernameweb, user_password})
            ' results(1) is the DataSet returned for the ByRef parameter, and it replaces the
            ' caller's variable. If the reply carries no DataSet, the variable becomes Nothing.
            dataset = CType(results(1),System.Data.DataSet)
            ' results(0) is unboxed as the operation's Boolean result. For example, a reply
            ' unpacked as {True, ds} returns True and leaves dataset pointing at ds.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstworkschemamonth_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal workschemamonth_month As String, ByVal workschemamonth_year As String, ByVal workschemamonth_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Overload without userState; it passes Nothing, so overlapping OpenRowHeader calls
            ' started this way all arrive with the same UserState and cannot be matched to their
            ' replies by it.
            Me.uiMstworkschemamonth_OpenRowHeaderAsync(dataset, workschemamonth_month, workschemamonth_year, workschemamonth_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstworkschemamonth_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal workschemamonth_month As String, ByVal workschemamonth_year As String, ByVal workschemamonth_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' The delegate is built only on the first async call and then kept in this field, so
            ' later calls reuse one instance rather than allocating a new delegate per request.
            If (Me.uiMstworkschemamonth_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstworkschemamonth_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstworkschemamonth_OpenRowHeaderOperationCompleted
            End If
            ' InvokeAsync returns at once. Because dataset is ByVal here, the caller's variable is
            ' never replaced, and the server's DataSet is reachable only as Result data in the
            ' completed event.
            Me.InvokeAsync("uiMstworkschemamonth_OpenRowHeader", New Object() {dataset, workschemamonth_month, workschemamonth_year, workschemamonth_id, username, usernameweb, user_password}, Me.uiMstworkschemamonth_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises OpenRowHeaderCompleted through the operation that InvokeAsync created, which
        ''' posts to the synchronization context captured at the start of the call, so a UI caller
        ''' normally gets the event on its UI thread.
        ''' </summary>
        Private Sub OnuiMstworkschemamonth_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            ' Without subscribers the event is skipped entirely, so a caller that starts an async
            ' call before attaching a handler never sees its outcome.
            If (Not (Me.uiMstworkschemamonth_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A new typed args object wraps the raw results for each completion; nothing from
                ' an earlier reply is reused.
                RaiseEvent uiMstworkschemamonth_OpenRowHeaderCompleted(Me, New uiMstworkschemamonth_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrieveAbsensiPOS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveAbsensiPOS(ByRef dataset As System.Data.DataSet, ByVal criteria As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Sends the caller's DataSet with a free-form criteria string and the web credentials.
            ' Unlike the header and save calls, it has no username parameter, only usernameweb and
            ' user_password.
            Dim results() As Object = Me.Invoke("RetrieveAbsensiPOS", New Object() {dataset, criteria, usernameweb, user_password})
            ' The retrieved rows come back in results(1), which overwrites the caller's dataset
            ' variable; whatever the variable held before the call is no longer referenced through
            ' it.
            dataset = CType(results(1),System.Data.DataSet)
            ' The Boolean return is the only success signal apart from exceptions. A False result
            ' still updates dataset on the line above.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RetrieveAbsensiPOSAsync(ByVal dataset As System.Data.DataSet, ByVal criteria As String, ByVal usernameweb As String, ByVal user_password As String)
            ' Delegates to the five-argument overload with a Nothing userState; the request array
            ' it sends is identical.
            Me.RetrieveAbsensiPOSAsync(dataset, criteria, usernameweb, user_password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RetrieveAbsensiPOSAsync(ByVal dataset As System.Data.DataSet, ByVal criteria As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            ' Lazy creation of the shared RetrieveAbsensiPOS completion delegate. Once set, the
            ' field is never cleared in this class.
            If (Me.RetrieveAbsensiPOSOperationCompleted Is Nothing) Then
                Me.RetrieveAbsensiPOSOperationCompleted = AddressOf Me.OnRetrieveAbsensiPOSOperationCompleted
            End If
            ' The four values are sent in the same order as in the synchronous call, so both paths
            ' reach the same server operation with the same parameter mapping.
            Me.InvokeAsync("RetrieveAbsensiPOS", New Object() {dataset, criteria, usernameweb, user_password}, Me.RetrieveAbsensiPOSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs after a RetrieveAbsensiPOS request completes, whether it succeeded, failed or was
        ''' cancelled; the args object distinguishes these cases.
        ''' </summary>
        Private Sub OnRetrieveAbsensiPOSOperationCompleted(ByVal arg As Object)
            ' Guards against raising with no subscribers; RaiseEvent itself would also do nothing
            ' then, but the check avoids building the args object.
            If (Not (Me.RetrieveAbsensiPOSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the Boolean and the DataSet from the typed args, which take them
                ' from invokeArgs.Results in the same 0/1 order as the synchronous function.
                RaiseEvent RetrieveAbsensiPOSCompleted(Me, New RetrieveAbsensiPOSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAllowance_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstAllowance_Save(ByRef objdst As System.Data.DataSet, ByVal allowance_id As String, ByVal username As String) As Boolean
            ' The master-data save calls in this class share one request shape: DataSet first,
            ' then a single record key string, then username. Reordering the array would send the
            ' key under the username parameter.
            Dim results() As Object = Me.Invoke("uiMstAllowance_Save", New Object() {objdst, allowance_id, username})
            ' After the call, objdst refers to the DataSet from the reply, so code bound to the
            ' previous DataSet must rebind to show what the server returned.
            objdst = CType(results(1),System.Data.DataSet)
            ' Only the Boolean tells the caller whether the save succeeded without an exception.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstAllowance_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal allowance_id As String, ByVal username As String)
            ' Passes Nothing as userState so the save can be fired without tracking state.
            Me.uiMstAllowance_SaveAsync(objdst, allowance_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstAllowance_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal allowance_id As String, ByVal username As String, ByVal userState As Object)
            ' Lazily caches the allowance save completion delegate; every later
            ' uiMstAllowance_SaveAsync call on this proxy reuses it.
            If (Me.uiMstAllowance_SaveOperationCompleted Is Nothing) Then
                Me.uiMstAllowance_SaveOperationCompleted = AddressOf Me.OnuiMstAllowance_SaveOperationCompleted
            End If
            ' Starts the save without waiting. The outcome, including any SOAP fault, arrives only
            ' through uiMstAllowance_SaveCompleted, not as an exception here.
            Me.InvokeAsync("uiMstAllowance_Save", New Object() {objdst, allowance_id, username}, Me.uiMstAllowance_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Translates the raw completion of an allowance save into the typed
        ''' uiMstAllowance_SaveCompleted event.
        ''' </summary>
        Private Sub OnuiMstAllowance_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstAllowance_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled and Error travel with the results, so handlers should check them
                ' before reading the returned DataSet.
                RaiseEvent uiMstAllowance_SaveCompleted(Me, New uiMstAllowance_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstArea_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstArea_Save(ByRef objdst As System.Data.DataSet, ByVal area_id As String, ByVal username As String) As Boolean
            ' area_id is the record key for this save; both it and username are plain strings, so
            ' a swapped pair still compiles and is sent as is.
            Dim results() As Object = Me.Invoke("uiMstArea_Save", New Object() {objdst, area_id, username})
            ' The server's DataSet replaces the caller's objdst, as with the other saves.
            objdst = CType(results(1),System.Data.DataSet)
            ' Returns the server's Boolean, for example True when the reply array unpacks as
            ' {True, ds}.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstArea_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal area_id As String, ByVal username As String)
            ' No-state overload for the area save.
            Me.uiMstArea_SaveAsync(objdst, area_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstArea_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal area_id As String, ByVal username As String, ByVal userState As Object)
            ' One delegate per proxy instance for area saves, created on first use.
            If (Me.uiMstArea_SaveOperationCompleted Is Nothing) Then
                Me.uiMstArea_SaveOperationCompleted = AddressOf Me.OnuiMstArea_SaveOperationCompleted
            End If
            ' Non-blocking area save; the caller's objdst is untouched by this path.
            Me.InvokeAsync("uiMstArea_Save", New Object() {objdst, area_id, username}, Me.uiMstArea_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for area saves, posted back through the context captured when the
        ''' call started.
        ''' </summary>
        Private Sub OnuiMstArea_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstArea_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the same four values InvokeAsync reported.
                RaiseEvent uiMstArea_SaveCompleted(Me, New uiMstArea_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstComponent_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstComponent_Save(ByRef objdst As System.Data.DataSet, ByVal Component_id As String, ByVal username As String) As Boolean
            ' Component_id is sent as the second element; the server receives it under that
            ' parameter name in the wrapped request.
            Dim results() As Object = Me.Invoke("uiMstComponent_Save", New Object() {objdst, Component_id, username})
            ' The returned DataSet may differ from the one sent; the caller's variable now points
            ' at the reply's DataSet.
            objdst = CType(results(1),System.Data.DataSet)
            ' False from the server is returned without an exception.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstComponent_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Component_id As String, ByVal username As String)
            ' Fires the component save with a Nothing userState.
            Me.uiMstComponent_SaveAsync(objdst, Component_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstComponent_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Component_id As String, ByVal username As String, ByVal userState As Object)
            ' Cached so repeated component saves share one completion delegate.
            If (Me.uiMstComponent_SaveOperationCompleted Is Nothing) Then
                Me.uiMstComponent_SaveOperationCompleted = AddressOf Me.OnuiMstComponent_SaveOperationCompleted
            End If
            ' The request array matches the synchronous uiMstComponent_Save order exactly.
            Me.InvokeAsync("uiMstComponent_Save", New Object() {objdst, Component_id, username}, Me.uiMstComponent_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raised only for component saves started through uiMstComponent_SaveAsync.
        ''' </summary>
        Private Sub OnuiMstComponent_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstComponent_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive Results unchanged, so the 0/1 layout still applies.
                RaiseEvent uiMstComponent_SaveCompleted(Me, New uiMstComponent_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstDepartement_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstDepartement_Save(ByRef objdst As System.Data.DataSet, ByVal Departement_id As String, ByVal username As String) As Boolean
            ' Department save, with the same DataSet-key-username layout as the other master
            ' saves.
            Dim results() As Object = Me.Invoke("uiMstDepartement_Save", New Object() {objdst, Departement_id, username})
            ' Overwrites objdst with the reply's DataSet.
            objdst = CType(results(1),System.Data.DataSet)
            ' Returns the Boolean result sent by the server.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstDepartement_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Departement_id As String, ByVal username As String)
            ' Shorthand overload that passes no userState.
            Me.uiMstDepartement_SaveAsync(objdst, Departement_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstDepartement_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Departement_id As String, ByVal username As String, ByVal userState As Object)
            ' The delegate field is checked and set without locking, like the other async
            ' overloads in this class.
            If (Me.uiMstDepartement_SaveOperationCompleted Is Nothing) Then
                Me.uiMstDepartement_SaveOperationCompleted = AddressOf Me.OnuiMstDepartement_SaveOperationCompleted
            End If
            ' Queues the department save; control returns before the server answers.
            Me.InvokeAsync("uiMstDepartement_Save", New Object() {objdst, Departement_id, username}, Me.uiMstDepartement_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards a finished department save to its typed event when handlers exist.
        ''' </summary>
        Private Sub OnuiMstDepartement_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstDepartement_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised with this proxy as sender.
                RaiseEvent uiMstDepartement_SaveCompleted(Me, New uiMstDepartement_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstDivision_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstDivision_Save(ByRef objdst As System.Data.DataSet, ByVal Division_id As String, ByVal username As String) As Boolean
            ' Division save. Division_id is the only record key, and username accompanies it.
            Dim results() As Object = Me.Invoke("uiMstDivision_Save", New Object() {objdst, Division_id, username})
            ' The returned DataSet replaces the one the caller passed in.
            objdst = CType(results(1),System.Data.DataSet)
            ' The Boolean in results(0) becomes the function result.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstDivision_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Division_id As String, ByVal username As String)
            ' Passes Nothing for userState.
            Me.uiMstDivision_SaveAsync(objdst, Division_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstDivision_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Division_id As String, ByVal username As String, ByVal userState As Object)
            ' Lazily assigns the division completion delegate on first use.
            If (Me.uiMstDivision_SaveOperationCompleted Is Nothing) Then
                Me.uiMstDivision_SaveOperationCompleted = AddressOf Me.OnuiMstDivision_SaveOperationCompleted
            End If
            ' The asynchronous division save sends the same three values as the synchronous one.
            Me.InvokeAsync("uiMstDivision_Save", New Object() {objdst, Division_id, username}, Me.uiMstDivision_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for division saves; if no handler is attached, the reply is dropped.
        ''' </summary>
        Private Sub OnuiMstDivision_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstDivision_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps Results, Error, Cancelled and UserState for division handlers.
                RaiseEvent uiMstDivision_SaveCompleted(Me, New uiMstDivision_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRecruitment_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstRecruitment_Save(ByRef objdst As System.Data.DataSet, ByVal Recruitment_id As String, ByVal username As String) As Boolean
            ' Recruitment save, sent as DataSet, Recruitment_id and username in that order.
            Dim results() As Object = Me.Invoke("uiMstRecruitment_Save", New Object() {objdst, Recruitment_id, username})
            ' objdst afterwards holds the server's DataSet, or Nothing if none came back.
            objdst = CType(results(1),System.Data.DataSet)
            ' Returns the server's Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstRecruitment_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Recruitment_id As String, ByVal username As String)
            ' No-state overload for recruitment saves.
            Me.uiMstRecruitment_SaveAsync(objdst, Recruitment_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstRecruitment_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Recruitment_id As String, ByVal username As String, ByVal userState As Object)
            ' The recruitment completion delegate is created once and reused.
            If (Me.uiMstRecruitment_SaveOperationCompleted Is Nothing) Then
                Me.uiMstRecruitment_SaveOperationCompleted = AddressOf Me.OnuiMstRecruitment_SaveOperationCompleted
            End If
            ' Starts the recruitment save without blocking the caller.
            Me.InvokeAsync("uiMstRecruitment_Save", New Object() {objdst, Recruitment_id, username}, Me.uiMstRecruitment_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles the end of an async recruitment save.
        ''' </summary>
        Private Sub OnuiMstRecruitment_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstRecruitment_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event gives handlers the returned DataSet and Boolean.
                RaiseEvent uiMstRecruitment_SaveCompleted(Me, New uiMstRecruitment_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployee_Save(ByRef objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String) As Boolean
            ' Employee save, keyed by Employee_id. The training save below sends the same
            ' parameter shape to a different operation, so the method name alone selects which one
            ' runs.
            Dim results() As Object = Me.Invoke("uiMstEmployee_Save", New Object() {objdst, Employee_id, username})
            ' Replaces objdst with the reply's DataSet.
            objdst = CType(results(1),System.Data.DataSet)
            ' Returns the employee save's Boolean result.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String)
            ' Calls the userState overload with Nothing.
            Me.uiMstEmployee_SaveAsync(objdst, Employee_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployee_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal userState As Object)
            ' Caches the employee save completion delegate on first use.
            If (Me.uiMstEmployee_SaveOperationCompleted Is Nothing) Then
                Me.uiMstEmployee_SaveOperationCompleted = AddressOf Me.OnuiMstEmployee_SaveOperationCompleted
            End If
            ' Sends the employee save asynchronously; results surface only through
            ' uiMstEmployee_SaveCompleted.
            Me.InvokeAsync("uiMstEmployee_Save", New Object() {objdst, Employee_id, username}, Me.uiMstEmployee_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for employee saves.
        ''' </summary>
        Private Sub OnuiMstEmployee_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployee_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw results are wrapped in the employee-specific args type.
                RaiseEvent uiMstEmployee_SaveCompleted(Me, New uiMstEmployee_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeShift_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeShift_Save(ByRef objdst As System.Data.DataSet, ByVal Employeeshift_Year As String, ByVal Employeeshift_Month As String, ByVal username As String) As Boolean
            ' Shift save keyed by period strings, with year before month. This is the reverse of
            ' OpenRowHeader's month-then-year order, and since both are String, swapped arguments
            ' still compile and are sent.
            Dim results() As Object = Me.Invoke("uiMstEmployeeShift_Save", New Object() {objdst, Employeeshift_Year, Employeeshift_Month, username})
            ' The shift DataSet returned by the server replaces the caller's.
            objdst = CType(results(1),System.Data.DataSet)
            ' Returns the shift save's Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeShift_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employeeshift_Year As String, ByVal Employeeshift_Month As String, ByVal username As String)
            ' Keeps the year-then-month order when forwarding to the full overload.
            Me.uiMstEmployeeShift_SaveAsync(objdst, Employeeshift_Year, Employeeshift_Month, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeShift_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employeeshift_Year As String, ByVal Employeeshift_Month As String, ByVal username As String, ByVal userState As Object)
            ' One cached completion delegate for shift saves.
            If (Me.uiMstEmployeeShift_SaveOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeShift_SaveOperationCompleted = AddressOf Me.OnuiMstEmployeeShift_SaveOperationCompleted
            End If
            ' The asynchronous shift save sends year, month and username in the synchronous order.
            Me.InvokeAsync("uiMstEmployeeShift_Save", New Object() {objdst, Employeeshift_Year, Employeeshift_Month, username}, Me.uiMstEmployeeShift_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the shift save completion when handlers are attached.
        ''' </summary>
        Private Sub OnuiMstEmployeeShift_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeShift_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the shift result from the typed args.
                RaiseEvent uiMstEmployeeShift_SaveCompleted(Me, New uiMstEmployeeShift_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiTrnPayroll_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiTrnPayroll_Save(ByRef objdst As System.Data.DataSet, ByVal payroll_Year As String, ByVal payroll_month As String, ByVal username As String) As Boolean
            ' Payroll save, also year then month, then username, after the DataSet.
            Dim results() As Object = Me.Invoke("uiTrnPayroll_Save", New Object() {objdst, payroll_Year, payroll_month, username})
            ' objdst is overwritten with the payroll DataSet from the reply.
            objdst = CType(results(1),System.Data.DataSet)
            ' Returns the payroll save's Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiTrnPayroll_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal payroll_Year As String, ByVal payroll_month As String, ByVal username As String)
            ' Forwards with Nothing userState, preserving the parameter order.
            Me.uiTrnPayroll_SaveAsync(objdst, payroll_Year, payroll_month, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiTrnPayroll_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal payroll_Year As String, ByVal payroll_month As String, ByVal username As String, ByVal userState As Object)
            ' Lazily caches the payroll completion delegate.
            If (Me.uiTrnPayroll_SaveOperationCompleted Is Nothing) Then
                Me.uiTrnPayroll_SaveOperationCompleted = AddressOf Me.OnuiTrnPayroll_SaveOperationCompleted
            End If
            ' Starts the payroll save without waiting for the server.
            Me.InvokeAsync("uiTrnPayroll_Save", New Object() {objdst, payroll_Year, payroll_month, username}, Me.uiTrnPayroll_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for payroll saves.
        ''' </summary>
        Private Sub OnuiTrnPayroll_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiTrnPayroll_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the payroll results for subscribers.
                RaiseEvent uiTrnPayroll_SaveCompleted(Me, New uiTrnPayroll_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeTraining_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeTraining_Save(ByRef objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String) As Boolean
            ' Training save for one Employee_id; it sends the same values as uiMstEmployee_Save,
            ' but to the uiMstEmployeeTraining_Save operation.
            Dim results() As Object = Me.Invoke("uiMstEmployeeTraining_Save", New Object() {objdst, Employee_id, username})
            ' Replaces objdst with the returned training DataSet.
            objdst = CType(results(1),System.Data.DataSet)
            ' Returns the training save's Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeTraining_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String)
            ' No-state overload for training saves.
            Me.uiMstEmployeeTraining_SaveAsync(objdst, Employee_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstEmployeeTraining_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal userState As Object)
            ' Stores the training completion callback in its field on first use, like every other
            ' async overload here.
            If (Me.uiMstEmployeeTraining_SaveOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeTraining_SaveOperationCompleted = AddressOf Me.OnuiMstEmployeeTraining_SaveOperationCompleted
            End If
            ' Starts the training save asynchronously; the caller's objdst is not replaced on this
            ' path.
            Me.InvokeAsync("uiMstEmployeeTraining_Save", New Object() {objdst, Employee_id, username}, Me.uiMstEmployeeTraining_SaveOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
