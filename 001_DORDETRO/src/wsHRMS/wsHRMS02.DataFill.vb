' Client proxy methods that call SOAP operations on a remote web service over HTTP, built on
' SoapHttpClientProtocol. Each operation has three parts: a blocking method that calls Invoke and
' unpacks the returned object array, two Async overloads that queue the same call through
' InvokeAsync, and a private callback that turns the completion into a public event. Each
' operation's callback delegate is stored in a field the first time its async method is used, and
' is reused after that. The Save operations and the DataFill family send a DataSet to the server
' and receive one back, and the returned DataSet replaces the caller's reference.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsHRMS
    
    Partial Public Class wsHRMS02
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' InvokeAsync calls this callback when the training save finishes. It only forwards the
        ''' outcome to the public completed event, and does no processing of its own.
        ''' </summary>
        Private Sub OnuiMstEmployeeTraining_SaveOperationCompleted(ByVal arg As Object)
            ' The event's implicit VB backing field is Nothing while no handler is attached, so
            ' with no subscribers the result, including any error, is not reported anywhere.
            If (Not (Me.uiMstEmployeeTraining_SaveCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes an InvokeCompletedEventArgs typed as Object. The cast
                ' recovers the results array, the error, the cancel flag and the caller's
                ' userState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the same object array the synchronous path gets from Invoke, so the
                ' return value sits at index 0 and the DataSet at index 1. A fault from the call
                ' arrives in Error instead of being thrown.
                RaiseEvent uiMstEmployeeTraining_SaveCompleted(Me, New uiMstEmployeeTraining_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal, wrapped: the request body is one element named after the operation, in
        ''' the namespace given here, with one child element per parameter in declared order. The
        ''' first string goes out as the SOAPAction header, which the server uses to choose the
        ''' operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeSalary_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeSalary_Save(ByRef objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String) As Boolean
            ' Invoke serializes the arguments according to this method's signature and blocks
            ' until the response arrives. It throws on a SOAP fault or a transport error, so on
            ' failure the next lines never run and objdst keeps its old reference.
            Dim results() As Object = Me.Invoke("uiMstEmployeeSalary_Save", New Object() {objdst, Employee_id, username})
            ' Invoke returns the return value first, then each ByRef value in parameter order.
            ' Index 1 is therefore the DataSet sent back by the server, and it replaces the
            ' caller's object instead of being merged into it.
            objdst = CType(results(1),System.Data.DataSet)
            ' Index 0 is the operation's Boolean result as decided by the server.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This overload passes Nothing as userState. Use the other overload when several calls of
        ''' this operation run at once and the handler must tell them apart.
        ''' </summary>
        Public Overloads Sub uiMstEmployeeSalary_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String)
            Me.uiMstEmployeeSalary_SaveAsync(objdst, Employee_id, username, Nothing)
        End Sub
        
        Public Overloads Sub uiMstEmployeeSalary_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal userState As Object)
            ' The delegate is created on the first async call and kept in the field, so later
            ' calls reuse the same instance.
            If (Me.uiMstEmployeeSalary_SaveOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeSalary_SaveOperationCompleted = AddressOf Me.OnuiMstEmployeeSalary_SaveOperationCompleted
            End If
            ' Returns at once. The callback runs when the response arrives, on the synchronization
            ' context captured here when there is one, such as a UI thread. The DataSet is passed
            ' ByVal, so the caller's variable is not updated; the returned DataSet comes back only
            ' through the completed event.
            Me.InvokeAsync("uiMstEmployeeSalary_Save", New Object() {objdst, Employee_id, username}, Me.uiMstEmployeeSalary_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same completion pattern as the training save: nothing happens unless
        ''' uiMstEmployeeSalary_SaveCompleted has a subscriber.
        ''' </summary>
        Private Sub OnuiMstEmployeeSalary_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeSalary_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstEmployeeSalary_SaveCompleted(Me, New uiMstEmployeeSalary_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameter list and result layout as the salary save; only the action and element
        ''' names differ. If the server renames the operation, both the attribute and the Invoke
        ''' string must change.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeExit_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeExit_Save(ByRef objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String) As Boolean
            ' Invoke looks up this method's SOAP metadata by the name string, so the string must
            ' match the .NET method's name exactly.
            Dim results() As Object = Me.Invoke("uiMstEmployeeExit_Save", New Object() {objdst, Employee_id, username})
            ' Overwrites the caller's objdst with the server's DataSet, as in the salary save.
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Convenience overload with no userState.
        ''' </summary>
        Public Overloads Sub uiMstEmployeeExit_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String)
            Me.uiMstEmployeeExit_SaveAsync(objdst, Employee_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is returned unchanged in the event args, so one handler can match each
        ''' completion to its request.
        ''' </summary>
        Public Overloads Sub uiMstEmployeeExit_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Employee_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstEmployeeExit_SaveOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeExit_SaveOperationCompleted = AddressOf Me.OnuiMstEmployeeExit_SaveOperationCompleted
            End If
            ' Sends the three values in the same order as the synchronous call, but the DataSet
            ' returned by the server reaches the caller only through
            ' uiMstEmployeeExit_SaveCompleted.
            Me.InvokeAsync("uiMstEmployeeExit_Save", New Object() {objdst, Employee_id, username}, Me.uiMstEmployeeExit_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the exit-save outcome to its event, or does nothing when the event has no
        ''' handlers.
        ''' </summary>
        Private Sub OnuiMstEmployeeExit_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstEmployeeExit_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstEmployeeExit_SaveCompleted(Me, New uiMstEmployeeExit_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The key parameter here is EmployeeType_id. In wrapped style the XML element names come
        ''' from the VB parameter names, so renaming a parameter changes the request the server
        ''' receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeType_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployeeType_Save(ByRef objdst As System.Data.DataSet, ByVal EmployeeType_id As String, ByVal username As String) As Boolean
            ' Results has two entries, because objdst is the only ByRef parameter.
            Dim results() As Object = Me.Invoke("uiMstEmployeeType_Save", New Object() {objdst, EmployeeType_id, username})
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstEmployeeType_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal EmployeeType_id As String, ByVal username As String)
            Me.uiMstEmployeeType_SaveAsync(objdst, EmployeeType_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' The lazy delegate setup is the same as in the other async methods. Each operation has
        ''' its own field, so the callbacks never cross between operations.
        ''' </summary>
        Public Overloads Sub uiMstEmployeeType_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal EmployeeType_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstEmployeeType_SaveOperationCompleted Is Nothing) Then
                Me.uiMstEmployeeType_SaveOperationCompleted = AddressOf Me.OnuiMstEmployeeType_SaveOperationCompleted
            End If
            ' Queues the type save. A fault later appears in the event's Error and is not thrown
            ' here.
            Me.InvokeAsync("uiMstEmployeeType_Save", New Object() {objdst, EmployeeType_id, username}, Me.uiMstEmployeeType_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstEmployeeType_SaveOperationCompleted(ByVal arg As Object)
            ' The handler is skipped when no code has attached to uiMstEmployeeType_SaveCompleted.
            If (Not (Me.uiMstEmployeeType_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstEmployeeType_SaveCompleted(Me, New uiMstEmployeeType_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Group schema save, keyed by GroupSchema_id, with the same DataSet round trip and Boolean
        ''' result as the other saves.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGroupSchema_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstGroupSchema_Save(ByRef objdst As System.Data.DataSet, ByVal GroupSchema_id As String, ByVal username As String) As Boolean
            ' The argument array must follow the declared parameter order, because the serializer
            ' maps the array by position to the method's parameters.
            Dim results() As Object = Me.Invoke("uiMstGroupSchema_Save", New Object() {objdst, GroupSchema_id, username})
            objdst = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstGroupSchema_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal GroupSchema_id As String, ByVal username As String)
            Me.uiMstGroupSchema_SaveAsync(objdst, GroupSchema_id, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same async pattern as the other save operations.
        ''' </summary>
        Public Overloads Sub uiMstGroupSchema_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal GroupSchema_id As String, ByVal username As String, ByVal userState As Object)
            If (Me.uiMstGroupSchema_SaveOperationCompleted Is Nothing) Then
                Me.uiMstGroupSchema_SaveOperationCompleted = AddressOf Me.OnuiMstGroupSchema_SaveOperationCompleted
            End If
            ' The DataSet sent here is serialized at the time of the call. Later changes to it by
            ' the caller do not affect the request.
            Me.InvokeAsync("uiMstGroupSchema_Save", New Object() {objdst, GroupSchema_id, username}, Me.uiMstGroupSchema_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for the group schema save, raised only when a handler is attached.
        ''' </summary>
        Private Sub OnuiMstGroupSchema_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstGroupSchema_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstGroupSchema_SaveCompleted(Me, New uiMstGroupSchema_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no parameters and returns a String. With no DataSet involved, it is the smallest
        ''' round trip this proxy can make.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HelloWorld", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            ' New Object(-1) {} creates an empty array, since an upper bound of -1 means zero
            ' elements. The request is therefore just the empty wrapper element, and results holds
            ' only the returned string at index 0.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            ' No ByRef parameters here, so nothing besides the return value is read.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub HelloWorldAsync()
            Me.HelloWorldAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The empty argument array below mirrors the synchronous call. The only value carried
        ''' through is userState.
        ''' </summary>
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            If (Me.HelloWorldOperationCompleted Is Nothing) Then
                Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
            End If
            ' The parameter array must stay empty, because a non-empty array would not match the
            ' operation's signature.
            Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises HelloWorldCompleted; the returned string is the first item of Results.
        ''' </summary>
        Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' General fill call that sends the procedure and criteria strings together with channel
        ''' and user values. Every argument, including user_password, travels as a plain string
        ''' element in the request body, and the proxy does not inspect any of them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFill(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Seven inputs go out in declared order. Only dataset is ByRef, so results has two
            ' entries: the Boolean at 0 and the DataSet at 1.
            Dim results() As Object = Me.Invoke("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password})
            ' The caller's reference is replaced even when the server returns an empty DataSet.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards all seven values and adds a Nothing userState.
        ''' </summary>
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.DataFillAsync(dataset, procedure, criteria, channel_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same argument order as the synchronous DataFill. Keep the two in step when the signature
        ''' changes.
        ''' </summary>
        Public Overloads Sub DataFillAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.DataFillOperationCompleted Is Nothing) Then
                Me.DataFillOperationCompleted = AddressOf Me.OnDataFillOperationCompleted
            End If
            ' The DataSet filled by the server reaches the caller only through DataFillCompleted.
            Me.InvokeAsync("DataFill", New Object() {dataset, procedure, criteria, channel_id, username, usernameweb, user_password}, Me.DataFillOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for DataFill; nothing is raised when DataFillCompleted has no subscribers.
        ''' </summary>
        Private Sub OnDataFillOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DataFillCompleted(Me, New DataFillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like DataFill, but with two Integers, currpage and page, placed between criteria and
        ''' channel_id. The proxy passes them on unchanged with no range check, so zero or negative
        ''' values reach the server as they are.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillPage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillPage(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Nine arguments but only one ByRef, so results still has length two.
            Dim results() As Object = Me.Invoke("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password})
            ' As in DataFill, the returned DataSet replaces the caller's.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Adds a Nothing userState and keeps the paging values in the same positions.
        ''' </summary>
        Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.DataFillPageAsync(dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate setup and argument order as the synchronous DataFillPage.
        ''' </summary>
        Public Overloads Sub DataFillPageAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal currpage As Integer, ByVal page As Integer, ByVal channel_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.DataFillPageOperationCompleted Is Nothing) Then
                Me.DataFillPageOperationCompleted = AddressOf Me.OnDataFillPageOperationCompleted
            End If
            ' The integers are written as xsd:int elements in the request, in this order.
            Me.InvokeAsync("DataFillPage", New Object() {dataset, procedure, criteria, currpage, page, channel_id, username, usernameweb, user_password}, Me.DataFillPageOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataFillPageOperationCompleted(ByVal arg As Object)
            ' Completion for DataFillPage, raised only when a handler is attached.
            If (Not (Me.DataFillPageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DataFillPageCompleted(Me, New DataFillPageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike DataFill, this call sends no username or password. It sends only the procedure,
        ''' the criteria, an Integer limit and channel_id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillLimit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillLimit(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String) As Boolean
            ' Five arguments with one ByRef, so results has two entries, as in DataFill.
            Dim results() As Object = Me.Invoke("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Convenience overload with no userState.
        ''' </summary>
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String)
            Me.DataFillLimitAsync(dataset, procedure, criteria, limit, channel_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same async pattern, with limit carried as its Integer value.
        ''' </summary>
        Public Overloads Sub DataFillLimitAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal criteria As String, ByVal limit As Integer, ByVal channel_id As String, ByVal userState As Object)
            If (Me.DataFillLimitOperationCompleted Is Nothing) Then
                Me.DataFillLimitOperationCompleted = AddressOf Me.OnDataFillLimitOperationCompleted
            End If
            ' The returned DataSet reaches the caller only through DataFillLimitCompleted.
            Me.InvokeAsync("DataFillLimit", New Object() {dataset, procedure, criteria, limit, channel_id}, Me.DataFillLimitOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the DataFillLimit outcome, or does nothing when there are no subscribers.
        ''' </summary>
        Private Sub OnDataFillLimitOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillLimitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DataFillLimitCompleted(Me, New DataFillLimitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has two ByRef parameters, dataset and slength, so the server returns both. The Double is
        ''' sent with the request and then replaced by the server's value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DataFillUserParam", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataFillUserParam(ByRef dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByRef slength As Double) As Boolean
            ' Example: the caller passes slength 0 and the response holds {True, filled DataSet,
            ' 12.5}. The next lines store the DataSet and write 12.5 back into slength.
            Dim results() As Object = Me.Invoke("DataFillUserParam", New Object() {dataset, procedure, user, criteria, slength})
            dataset = CType(results(1),System.Data.DataSet)
            ' Index 2 because slength is the second ByRef parameter. Adding or reordering ByRef
            ' parameters shifts these indexes, so they must change together with the signature.
            slength = CType(results(2),Double)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' slength is ByVal in the async overloads, so the caller's variable is never updated.
        ''' </summary>
        Public Overloads Sub DataFillUserParamAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal slength As Double)
            Me.DataFillUserParamAsync(dataset, procedure, user, criteria, slength, Nothing)
        End Sub
        
        ''' <summary>
        ''' The updated Double and DataSet come back only through the completed event's results, at
        ''' indexes 2 and 1.
        ''' </summary>
        Public Overloads Sub DataFillUserParamAsync(ByVal dataset As System.Data.DataSet, ByVal procedure As String, ByVal user As String, ByVal criteria As String, ByVal slength As Double, ByVal userState As Object)
            If (Me.DataFillUserParamOperationCompleted Is Nothing) Then
                Me.DataFillUserParamOperationCompleted = AddressOf Me.OnDataFillUserParamOperationCompleted
            End If
            ' Sends the five values in the synchronous order, with slength as it stands at the
            ' time of this call.
            Me.InvokeAsync("DataFillUserParam", New Object() {dataset, procedure, user, criteria, slength}, Me.DataFillUserParamOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises DataFillUserParamCompleted, whose Results array also carries the returned Double.
        ''' </summary>
        Private Sub OnDataFillUserParamOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataFillUserParamCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DataFillUserParamCompleted(Me, New DataFillUserParamCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' allowance_id is an Integer here, unlike the String ids of the save methods, so it is
        ''' serialized as an xsd:int element. Credentials are sent the same way as in DataFill.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAllowance_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstAllowance_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal allowance_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' One ByRef parameter, so results holds the Boolean and the DataSet.
            Dim results() As Object = Me.Invoke("uiMstAllowance_OpenRowHeader", New Object() {dataset, allowance_id, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Convenience overload with no userState.
        ''' </summary>
        Public Overloads Sub uiMstAllowance_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal allowance_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstAllowance_OpenRowHeaderAsync(dataset, allowance_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same async pattern; the allowance id keeps its Integer type on the wire.
        ''' </summary>
        Public Overloads Sub uiMstAllowance_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal allowance_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstAllowance_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstAllowance_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstAllowance_OpenRowHeaderOperationCompleted
            End If
            ' The returned DataSet reaches the caller only through the completed event.
            Me.InvokeAsync("uiMstAllowance_OpenRowHeader", New Object() {dataset, allowance_id, username, usernameweb, user_password}, Me.uiMstAllowance_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for the allowance header call, raised only when a handler is attached.
        ''' </summary>
        Private Sub OnuiMstAllowance_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstAllowance_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstAllowance_OpenRowHeaderCompleted(Me, New uiMstAllowance_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as the allowance call, keyed by an Integer area_id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstArea_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstArea_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal area_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Arguments follow the declared order: dataset, area_id, then the three user values.
            Dim results() As Object = Me.Invoke("uiMstArea_OpenRowHeader", New Object() {dataset, area_id, username, usernameweb, user_password})
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub uiMstArea_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal area_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstArea_OpenRowHeaderAsync(dataset, area_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' The lazy delegate field is specific to this operation.
        ''' </summary>
        Public Overloads Sub uiMstArea_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal area_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstArea_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstArea_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstArea_OpenRowHeaderOperationCompleted
            End If
            ' Queues the area header call; a fault later shows up in the event's Error.
            Me.InvokeAsync("uiMstArea_OpenRowHeader", New Object() {dataset, area_id, username, usernameweb, user_password}, Me.uiMstArea_OpenRowHeaderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the area header outcome to uiMstArea_OpenRowHeaderCompleted when it has
        ''' handlers.
        ''' </summary>
        Private Sub OnuiMstArea_OpenRowHeaderOperationCompleted(ByVal arg As Object)
            If (Not (Me.uiMstArea_OpenRowHeaderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uiMstArea_OpenRowHeaderCompleted(Me, New uiMstArea_OpenRowHeaderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as the allowance and area calls, keyed by an Integer component_id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstComponent_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstComponent_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal component_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Results holds the Boolean at 0 and the DataSet at 1.
            Dim results() As Object = Me.Invoke("uiMstComponent_OpenRowHeader", New Object() {dataset, component_id, username, usernameweb, user_password})
            ' The caller's dataset reference is replaced by the server's DataSet.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Convenience overload with no userState.
        ''' </summary>
        Public Overloads Sub uiMstComponent_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal component_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String)
            Me.uiMstComponent_OpenRowHeaderAsync(dataset, component_id, username, usernameweb, user_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Stores OnuiMstComponent_OpenRowHeaderOperationCompleted as the callback the first time
        ''' this method runs.
        ''' </summary>
        Public Overloads Sub uiMstComponent_OpenRowHeaderAsync(ByVal dataset As System.Data.DataSet, ByVal component_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String, ByVal userState As Object)
            If (Me.uiMstComponent_OpenRowHeaderOperationCompleted Is Nothing) Then
                Me.uiMstComponent_OpenRowHeaderOperationCompleted = AddressOf Me.OnuiMstComponent_OpenRowHeaderOperationCompleted
            End If
            ' Returns at once. The DataSet is passed ByVal, so any returned data comes only
            ' through the completion callback.
            Me.InvokeAsync("uiMstComponent_OpenRowHeader", New Object() {dataset, component_id, username, usernameweb, user_password}, Me.uiMstComponent_OpenRowHeaderOperationCompleted, userState)
        End Sub
    End Class
    
End Namespace
