' Declares public events on the SOAP HTTP client class wsHRMS02. Each event has its own delegate
' type, which fixes the handler signature for that operation. The events hold no logic, and only
' RaiseEvent code inside wsHRMS02 can run their handlers. Each name is a separate event, so a
' handler attached to one never receives another.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsHRMS
    
    Partial Public Class wsHRMS02
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Attach handlers with AddHandler or through a WithEvents field with Handles. Each handler
        ''' must match the named delegate's signature, and RaiseEvent does nothing when no handler
        ''' is attached.
        ''' </summary>
        Public Event uiTrnPayroll_ClosingCompleted As uiTrnPayroll_ClosingCompletedEventHandler
        
        Public Event uiMstUMR_DeleteRowCompleted As uiMstUMR_DeleteRowCompletedEventHandler
        
        Public Event uiTrnAbsence_DeleteRowCompleted As uiTrnAbsence_DeleteRowCompletedEventHandler
        
        Public Event uiMstworkschemamonth_DeleteRowCompleted As uiMstworkschemamonth_DeleteRowCompletedEventHandler
        
        ''' <summary>
        ''' This event and uiTrnPayroll_ClosingCompleted above are separate events, so each needs
        ''' its own subscription.
        ''' </summary>
        Public Event uiTrnPayroll_OpenRowDetilCompleted As uiTrnPayroll_OpenRowDetilCompletedEventHandler
        
        Public Event uiMstEmployeeSalary_OpenRowHeaderCompleted As uiMstEmployeeSalary_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstEmployeeExit_OpenRowHeaderCompleted As uiMstEmployeeExit_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstEmployeeType_OpenRowHeaderCompleted As uiMstEmployeeType_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstGroupSchema_OpenRowHeaderCompleted As uiMstGroupSchema_OpenRowHeaderCompletedEventHandler
        
        ''' <summary>
        ''' uiMstRecruitment and uiMstEmployee declare parallel OpenRow events for Family, Relation,
        ''' WorkExp, TrainingExp and Detil, and a consumer of both must subscribe to each one.
        ''' </summary>
        Public Event uiMstRecruitment_OpenRowFamilyCompleted As uiMstRecruitment_OpenRowFamilyCompletedEventHandler
        
        Public Event uiMstEmployee_OpenRowFamilyCompleted As uiMstEmployee_OpenRowFamilyCompletedEventHandler
        
        Public Event uiMstRecruitment_OpenRowRelationCompleted As uiMstRecruitment_OpenRowRelationCompletedEventHandler
        
        Public Event uiMstEmployee_OpenRowRelationCompleted As uiMstEmployee_OpenRowRelationCompletedEventHandler
        
        Public Event uiMstRecruitment_OpenRowWorkExpCompleted As uiMstRecruitment_OpenRowWorkExpCompletedEventHandler
        
        Public Event uiMstEmployee_OpenRowWorkExpCompleted As uiMstEmployee_OpenRowWorkExpCompletedEventHandler
        
        ''' <summary>
        ''' Mutation, and Contract below, exist only for uiMstEmployee, with no uiMstRecruitment
        ''' counterpart.
        ''' </summary>
        Public Event uiMstEmployee_OpenRowMutationCompleted As uiMstEmployee_OpenRowMutationCompletedEventHandler
        
        Public Event uiMstEmployeeReminder_OpenRowHeaderCompleted As uiMstEmployeeReminder_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstRecruitment_OpenRowTrainingExpCompleted As uiMstRecruitment_OpenRowTrainingExpCompletedEventHandler
        
        Public Event uiMstEmployee_OpenRowTrainingExpCompleted As uiMstEmployee_OpenRowTrainingExpCompletedEventHandler
        
        Public Event uiMstRecruitment_OpenRowDetilCompleted As uiMstRecruitment_OpenRowDetilCompletedEventHandler
        
        Public Event uiMstEmployee_OpenRowDetilCompleted As uiMstEmployee_OpenRowDetilCompletedEventHandler
        
        Public Event uiMstEmployee_OpenRowContractCompleted As uiMstEmployee_OpenRowContractCompletedEventHandler
        
        Public Event uiMstEmployeeTraining_OpenRowDetilCompleted As uiMstEmployeeTraining_OpenRowDetilCompletedEventHandler
        
        Public Event uiMstEmployeeShift_OpenRowDetilCompleted As uiMstEmployeeShift_OpenRowDetilCompletedEventHandler
        
        ''' <summary>
        ''' uiMstEmployeeShift has three separate events (Detil, Find and DetilTemp), each with its
        ''' own delegate type.
        ''' </summary>
        Public Event uiMstEmployeeShift_OpenRowFindCompleted As uiMstEmployeeShift_OpenRowFindCompletedEventHandler
        
        Public Event uiMstEmployeeShift_OpenRowDetilTempCompleted As uiMstEmployeeShift_OpenRowDetilTempCompletedEventHandler
        
        Public Event uiMstEmployeeSalary_OpenRowDetilCompleted As uiMstEmployeeSalary_OpenRowDetilCompletedEventHandler
        
        Public Event uiMstEmployeeSalary_OpenRowRekeningCompleted As uiMstEmployeeSalary_OpenRowRekeningCompletedEventHandler
        
        Public Event uiMstEmployeeExit_OpenRowDetilCompleted As uiMstEmployeeExit_OpenRowDetilCompletedEventHandler
        
        Public Event uiMstEmployeeType_OpenRowDetilCompleted As uiMstEmployeeType_OpenRowDetilCompletedEventHandler
        
        ''' <summary>
        ''' Visual Basic identifiers ignore case, so uiMstgroupschema here and uiMstGroupSchema
        ''' above are the same prefix. A new event whose name differed from an existing one only in
        ''' case would not compile.
        ''' </summary>
        Public Event uiMstgroupschema_OpenRowDetilCompleted As uiMstgroupschema_OpenRowDetilCompletedEventHandler
        
        Public Event uiMstGrade_OpenRowHeaderCompleted As uiMstGrade_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstGrade_OpenRowDetilCompleted As uiMstGrade_OpenRowDetilCompletedEventHandler
        
        Public Event uiMstLocation_OpenRowHeaderCompleted As uiMstLocation_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstOvertime_OpenRowHeaderCompleted As uiMstOvertime_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstOvertime_OpenRowDetilCompleted As uiMstOvertime_OpenRowDetilCompletedEventHandler
        
        Public Event uiMstPKP_OpenRowHeaderCompleted As uiMstPKP_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstShift_OpenRowHeaderCompleted As uiMstShift_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstplaceofbirth_OpenRowHeaderCompleted As uiMstplaceofbirth_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstPTKP_OpenRowHeaderCompleted As uiMstPTKP_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstRace_OpenRowHeaderCompleted As uiMstRace_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstSalaryPeriod_OpenRowHeaderCompleted As uiMstSalaryPeriod_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstAbsencePeriod_OpenRowHeaderCompleted As uiMstAbsencePeriod_OpenRowHeaderCompletedEventHandler
        
        ''' <summary>
        ''' Renaming or removing any event here breaks every AddHandler or Handles clause that names
        ''' it, even though nothing in this file refers to it.
        ''' </summary>
        Public Event uiMstTHR_OpenRowHeaderCompleted As uiMstTHR_OpenRowHeaderCompletedEventHandler
        
    End Class
    
End Namespace
