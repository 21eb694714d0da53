' Wraps two remote save operations, for grade and for location records, as SOAP calls over HTTP,
' each in a blocking form and an event-based asynchronous form. The blocking form sends the
' DataSet, the id and the user name through Invoke and copies the DataSet from the reply back into
' the caller's variable. The asynchronous form keeps one callback delegate per operation and hands
' it to InvokeAsync. When the call ends, that callback raises the matching completed event with
' the results, the error, the cancel flag and the user state. The other event declarations give
' callers completion notifications for further remote operations exposed by this class.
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
        Public Event uiMstUMR_OpenRowHeaderCompleted As uiMstUMR_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiTrnAbsence_OpenRowHeaderCompleted As uiTrnAbsence_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiTrnAbsence_OpenRowDetilCompleted As uiTrnAbsence_OpenRowDetilCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstworkschemamonth_OpenRowDetilCompleted As uiMstworkschemamonth_OpenRowDetilCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstworkschemamonth_GetWorkschemaMonthNewCompleted As uiMstworkschemamonth_GetWorkschemaMonthNewCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstworkschemamonth_OpenRowHeaderCompleted As uiMstworkschemamonth_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event RetrieveAbsensiPOSCompleted As RetrieveAbsensiPOSCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstAllowance_SaveCompleted As uiMstAllowance_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstArea_SaveCompleted As uiMstArea_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstComponent_SaveCompleted As uiMstComponent_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstDepartement_SaveCompleted As uiMstDepartement_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstDivision_SaveCompleted As uiMstDivision_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstRecruitment_SaveCompleted As uiMstRecruitment_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstEmployee_SaveCompleted As uiMstEmployee_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstEmployeeShift_SaveCompleted As uiMstEmployeeShift_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiTrnPayroll_SaveCompleted As uiTrnPayroll_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstEmployeeTraining_SaveCompleted As uiMstEmployeeTraining_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstEmployeeSalary_SaveCompleted As uiMstEmployeeSalary_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstEmployeeExit_SaveCompleted As uiMstEmployeeExit_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstEmployeeType_SaveCompleted As uiMstEmployeeType_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstGroupSchema_SaveCompleted As uiMstGroupSchema_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
        
        '''<remarks/>
        Public Event DataFillCompleted As DataFillCompletedEventHandler
        
        '''<remarks/>
        Public Event DataFillPageCompleted As DataFillPageCompletedEventHandler
        
        '''<remarks/>
        Public Event DataFillLimitCompleted As DataFillLimitCompletedEventHandler
        
        '''<remarks/>
        Public Event DataFillUserParamCompleted As DataFillUserParamCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstAllowance_OpenRowHeaderCompleted As uiMstAllowance_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstArea_OpenRowHeaderCompleted As uiMstArea_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstComponent_OpenRowHeaderCompleted As uiMstComponent_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstDepartement_OpenRowHeaderCompleted As uiMstDepartement_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstDepartement_OpenRowDetilCompleted As uiMstDepartement_OpenRowDetilCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstDivision_OpenRowHeaderCompleted As uiMstDivision_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstDivision_OpenRowDetilCompleted As uiMstDivision_OpenRowDetilCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstEmployee_OpenRowHeader1Completed As uiMstEmployee_OpenRowHeader1CompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstRecruitment_OpenRowHeaderCompleted As uiMstRecruitment_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstEmployee_OpenRowHeaderCompleted As uiMstEmployee_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstEmployeeTraining_OpenRowHeaderCompleted As uiMstEmployeeTraining_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiMstEmployeeShift_OpenRowHeaderCompleted As uiMstEmployeeShift_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        Public Event uiTrnPayroll_OpenRowHeaderCompleted As uiTrnPayroll_OpenRowHeaderCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGrade_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstGrade_Save(ByRef objdst As System.Data.DataSet, ByVal Grade_id As String, ByVal username As String) As Boolean
            ' Arguments are sent in the order the remote method's wrapped request expects. Invoke
            ' blocks until the response arrives, and a SOAP fault or a transport failure comes
            ' back as an exception rather than as a False result.
            Dim results() As Object = Me.Invoke("uiMstGrade_Save", New Object() {objdst, Grade_id, username})
            ' Invoke's result array holds the return value first and then each ByRef argument in
            ' declaration order, so index 1 is the DataSet the service sent back. For example, a
            ' reply of {True, ds2} leaves the caller holding ds2 instead of the DataSet it passed
            ' in.
            objdst = CType(results(1),System.Data.DataSet)
            ' The service's own Boolean outcome sits in slot 0 of the same array.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstGrade_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Grade_id As String, ByVal username As String)
            ' Handlers of calls started through this overload receive Nothing as UserState, so
            ' they cannot tell overlapping grade saves apart.
            Me.uiMstGrade_SaveAsync(objdst, Grade_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstGrade_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Grade_id As String, ByVal username As String, ByVal userState As Object)
            ' The delegate is built on the first asynchronous call and reused afterwards, so every
            ' asynchronous grade save on this instance completes through the same handler.
            If (Me.uiMstGrade_SaveOperationCompleted Is Nothing) Then
                Me.uiMstGrade_SaveOperationCompleted = AddressOf Me.OnuiMstGrade_SaveOperationCompleted
            End If
            ' Control returns at once, and the DataSet argument is not written back to the caller
            ' here. The service's copy reaches code only through the completed event's results.
            Me.InvokeAsync("uiMstGrade_Save", New Object() {objdst, Grade_id, username}, Me.uiMstGrade_SaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs as the InvokeAsync completion callback. Its arg is an InvokeCompletedEventArgs that
        ''' carries the raw result array, any exception, the cancel flag and the caller's user
        ''' state.
        ''' </summary>
        Private Sub OnuiMstGrade_SaveOperationCompleted(ByVal arg As Object)
            ' uiMstGrade_SaveCompletedEvent is the backing delegate Visual Basic generates for the
            ' event. When nobody is subscribed, the cast and the allocation are skipped and the
            ' finished call is dropped, along with any error it carried.
            If (Not (Me.uiMstGrade_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole result array is passed on unchanged, so subscribers get the same
                ' layout the blocking method reads: the Boolean at index 0 and the returned
                ' DataSet at index 1.
                RaiseEvent uiMstGrade_SaveCompleted(Me, New uiMstGrade_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstLocation_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstLocation_Save(ByRef objdst As System.Data.DataSet, ByVal Location_id As String, ByVal username As String) As Boolean
            ' Follows the grade save's layout: DataSet, Location_id and username are sent, and the
            ' call blocks until the reply or an exception.
            Dim results() As Object = Me.Invoke("uiMstLocation_Save", New Object() {objdst, Location_id, username})
            ' Slot 1 of the reply replaces the caller's DataSet reference, in the same way the
            ' grade save does.
            objdst = CType(results(1),System.Data.DataSet)
            ' Slot 0 carries the service's Boolean outcome for the location save.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub uiMstLocation_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Location_id As String, ByVal username As String)
            ' Forwards with Nothing as user state, so handlers see no caller-supplied marker for
            ' these calls.
            Me.uiMstLocation_SaveAsync(objdst, Location_id, username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uiMstLocation_SaveAsync(ByVal objdst As System.Data.DataSet, ByVal Location_id As String, ByVal username As String, ByVal userState As Object)
            ' This callback is separate from the grade one, so the completion of one operation
            ' never raises the other operation's event.
            If (Me.uiMstLocation_SaveOperationCompleted Is Nothing) Then
                Me.uiMstLocation_SaveOperationCompleted = AddressOf Me.OnuiMstLocation_SaveOperationCompleted
            End If
            ' Starts the request without waiting. The result and any exception are delivered only
            ' to OnuiMstLocation_SaveOperationCompleted.
            Me.InvokeAsync("uiMstLocation_Save", New Object() {objdst, Location_id, username}, Me.uiMstLocation_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnuiMstLocation_SaveOperationCompleted(ByVal arg As Object)
            ' With no subscriber attached to uiMstLocation_SaveCompleted, the completion is
            ' ignored, including any failure reported in arg.
            If (Not (Me.uiMstLocation_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied straight from
                ' InvokeCompletedEventArgs into the location-specific event arguments without
                ' being examined here.
                RaiseEvent uiMstLocation_SaveCompleted(Me, New uiMstLocation_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
