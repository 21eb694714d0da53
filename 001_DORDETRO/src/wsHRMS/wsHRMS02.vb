' Declares a SOAP web-service client, since the class inherits SoapHttpClientProtocol, which sends
' each call as a SOAP message over HTTP to the Url set on the instance. The code here only
' declares public events, one for each operation name, and each event is typed by its own
' completion delegate. Callers attach handlers with AddHandler or a WithEvents field, and in
' Visual Basic only code inside this class can fire these events with RaiseEvent. These
' declarations set up no shared state and impose no order of calls.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsHRMS

    Partial Public Class wsHRMS02
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Save completion events for master records start here. Each event has a distinct delegate
        ''' type, so a handler attached to one event is called only for completions of that one
        ''' operation.
        ''' </summary>
        Public Event uiMstLocation_SaveCompleted As uiMstLocation_SaveCompletedEventHandler

        Public Event uiMstOvertime_SaveCompleted As uiMstOvertime_SaveCompletedEventHandler

        Public Event uiMstPKP_SaveCompleted As uiMstPKP_SaveCompletedEventHandler

        Public Event uiMstShift_SaveCompleted As uiMstShift_SaveCompletedEventHandler

        Public Event uiMstplaceofbirth_SaveCompleted As uiMstplaceofbirth_SaveCompletedEventHandler

        Public Event uiMstPTKP_SaveCompleted As uiMstPTKP_SaveCompletedEventHandler

        Public Event uiMstRace_SaveCompleted As uiMstRace_SaveCompletedEventHandler

        Public Event uiMstSalaryPeriod_SaveCompleted As uiMstSalaryPeriod_SaveCompletedEventHandler

        Public Event uiMstAbsencePeriod_SaveCompleted As uiMstAbsencePeriod_SaveCompletedEventHandler

        Public Event uiMstTHR_SaveCompleted As uiMstTHR_SaveCompletedEventHandler

        Public Event uiMstUMR_SaveCompleted As uiMstUMR_SaveCompletedEventHandler

        ''' <summary>
        ''' Absence has two independent save events. A handler on uiTrnAbsence_SaveCompleted hears
        ''' nothing about uiTrnAbsence02_SaveCompleted, so code that uses both must subscribe to
        ''' both.
        ''' </summary>
        Public Event uiTrnAbsence_SaveCompleted As uiTrnAbsence_SaveCompletedEventHandler

        Public Event uiTrnAbsence02_SaveCompleted As uiTrnAbsence02_SaveCompletedEventHandler

        Public Event uiTrnUploadMapping_SaveCompleted As uiTrnUploadMapping_SaveCompletedEventHandler

        ''' <summary>
        ''' This delete event sits among the save events, but each event is independent, so its
        ''' place in the declaration list has no effect on behavior.
        ''' </summary>
        Public Event uiMstTHR_DeleteRowCompleted As uiMstTHR_DeleteRowCompletedEventHandler

        Public Event uiTrnUpload_SaveCompleted As uiTrnUpload_SaveCompletedEventHandler

        ''' <summary>
        ''' Upload has three distinct save completions: Save, Save2 and SaveoOutlet. A caller must
        ''' subscribe to the event whose name matches the operation it uses.
        ''' </summary>
        Public Event uiTrnUpload_Save2Completed As uiTrnUpload_Save2CompletedEventHandler

        Public Event uiTrnUpload_SaveoOutletCompleted As uiTrnUpload_SaveoOutletCompletedEventHandler

        Public Event uiMstworkschemamonth_SaveCompleted As uiMstworkschemamonth_SaveCompletedEventHandler

        ''' <summary>
        ''' Overtime has separate open events for a header row and a detail row. A screen that loads
        ''' both must handle each event, because nothing here sets the order in which they arrive.
        ''' </summary>
        Public Event uiTrnOvertime_OpenRowHeaderCompleted As uiTrnOvertime_OpenRowHeaderCompletedEventHandler

        Public Event uiTrnOvertime_OpenRowDetilCompleted As uiTrnOvertime_OpenRowDetilCompletedEventHandler

        Public Event uiTrnOvertime_SaveCompleted As uiTrnOvertime_SaveCompletedEventHandler

        ''' <summary>
        ''' DeleteRow completion events for master records begin here. Much of this list matches the
        ''' save list above, but some entities, such as Allowance and Employee, have only a delete
        ''' event in this class.
        ''' </summary>
        Public Event uiMstAllowance_DeleteRowCompleted As uiMstAllowance_DeleteRowCompletedEventHandler

        Public Event uiMstArea_DeleteRowCompleted As uiMstArea_DeleteRowCompletedEventHandler

        Public Event uiMstComponent_DeleteRowCompleted As uiMstComponent_DeleteRowCompletedEventHandler

        Public Event uiMstDepartement_DeleteRowCompleted As uiMstDepartement_DeleteRowCompletedEventHandler

        Public Event uiMstDivision_DeleteRowCompleted As uiMstDivision_DeleteRowCompletedEventHandler

        Public Event uiMstRecruitment_DeleteRowCompleted As uiMstRecruitment_DeleteRowCompletedEventHandler

        Public Event uiMstEmployee_DeleteRowCompleted As uiMstEmployee_DeleteRowCompletedEventHandler

        Public Event uiMstEmployeeTraining_DeleteRowCompleted As uiMstEmployeeTraining_DeleteRowCompletedEventHandler

        Public Event uiMstEmployeeShift_DeleteRowCompleted As uiMstEmployeeShift_DeleteRowCompletedEventHandler

        Public Event uiMstEmployeeSalary_DeleteRowCompleted As uiMstEmployeeSalary_DeleteRowCompletedEventHandler

        Public Event uiMstEmployeeExit_DeleteRowCompleted As uiMstEmployeeExit_DeleteRowCompletedEventHandler

        Public Event uiMstEmployeeType_DeleteRowCompleted As uiMstEmployeeType_DeleteRowCompletedEventHandler

        Public Event uiMstGroupSchema_DeleteRowCompleted As uiMstGroupSchema_DeleteRowCompletedEventHandler

        Public Event uiMstGrade_DeleteRowCompleted As uiMstGrade_DeleteRowCompletedEventHandler

        Public Event uiMstLocation_DeleteRowCompleted As uiMstLocation_DeleteRowCompletedEventHandler

        Public Event uiMstOvertime_DeleteRowCompleted As uiMstOvertime_DeleteRowCompletedEventHandler

        Public Event uiMstPKP_DeleteRowCompleted As uiMstPKP_DeleteRowCompletedEventHandler

        Public Event uiMstShift_DeleteRowCompleted As uiMstShift_DeleteRowCompletedEventHandler

        Public Event uiMstplaceofbirth_DeleteRowCompleted As uiMstplaceofbirth_DeleteRowCompletedEventHandler

        Public Event uiMstPTKP_DeleteRowCompleted As uiMstPTKP_DeleteRowCompletedEventHandler

        Public Event uiMstRace_DeleteRowCompleted As uiMstRace_DeleteRowCompletedEventHandler

        Public Event uiMstSalaryPeriod_DeleteRowCompleted As uiMstSalaryPeriod_DeleteRowCompletedEventHandler

        Public Event uiMstAbsencePeriod_DeleteRowCompleted As uiMstAbsencePeriod_DeleteRowCompletedEventHandler

        Public Event uiTrnPayroll_DeleteRowCompleted As uiTrnPayroll_DeleteRowCompletedEventHandler

        ''' <summary>
        ''' Payroll posting completion is separate from the payroll delete completion, so
        ''' subscribing to one gives no notice of the other.
        ''' </summary>
        Public Event uiTrnPayroll_PostingCompleted As uiTrnPayroll_PostingCompletedEventHandler

    End Class

End Namespace
