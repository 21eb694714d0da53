Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsHRMSdtl

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstEmployeeShift_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeShift_OpenRowDetilCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstEmployeeShift_OpenRowDetilTempCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeShift_OpenRowDetilTempCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstEmployeeShift_OpenRowFindCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeShift_OpenRowFindCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstEmployeeShift_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeShift_OpenRowHeaderCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstEmployeeShift_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeShift_SaveCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstEmployeeTraining_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeTraining_DeleteRowCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstEmployeeTraining_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeTraining_OpenRowDetilCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstEmployeeTraining_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeTraining_OpenRowHeaderCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstEmployeeTraining_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeTraining_SaveCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstEmployeeType_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeType_DeleteRowCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstEmployeeType_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeType_OpenRowDetilCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstEmployeeType_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeType_OpenRowHeaderCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstEmployeeType_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeType_SaveCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstEmployee_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_DeleteRowCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstEmployee_OpenRowContractCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowContractCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstEmployee_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowDetilCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstEmployee_OpenRowFamilyCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowFamilyCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstEmployee_OpenRowHeader1CompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowHeader1CompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstEmployee_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowHeaderCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstEmployee_OpenRowMutationCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowMutationCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstEmployee_OpenRowRelationCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowRelationCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstEmployee_OpenRowTrainingExpCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowTrainingExpCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstEmployee_OpenRowWorkExpCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowWorkExpCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstEmployee_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_SaveCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstEmployeepkwt_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeepkwt_SaveCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstGrade_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGrade_DeleteRowCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstGrade_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGrade_OpenRowDetilCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstGrade_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGrade_OpenRowHeaderCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstGrade_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGrade_SaveCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstGroupSchema_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGroupSchema_DeleteRowCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstGroupSchema_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGroupSchema_OpenRowHeaderCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstGroupSchema_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGroupSchema_SaveCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstLocation_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstLocation_DeleteRowCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstLocation_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstLocation_OpenRowHeaderCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstLocation_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstLocation_SaveCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstOvertime_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstOvertime_DeleteRowCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstOvertime_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstOvertime_OpenRowDetilCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstOvertime_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstOvertime_OpenRowHeaderCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstOvertime_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstOvertime_SaveCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstPKP_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstPKP_DeleteRowCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstPKP_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstPKP_OpenRowHeaderCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstPKP_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstPKP_SaveCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstPTKP_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstPTKP_DeleteRowCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstPTKP_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstPTKP_OpenRowHeaderCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstPTKP_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstPTKP_SaveCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstPkwt_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstPkwt_DeleteRowCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstPkwt_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstPkwt_SaveCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstRace_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRace_DeleteRowCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstRace_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRace_OpenRowHeaderCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstRace_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRace_SaveCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstRecruitment_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRecruitment_DeleteRowCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstRecruitment_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRecruitment_OpenRowDetilCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstRecruitment_OpenRowFamilyCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRecruitment_OpenRowFamilyCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstRecruitment_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRecruitment_OpenRowHeaderCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstRecruitment_OpenRowRelationCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRecruitment_OpenRowRelationCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstRecruitment_OpenRowTrainingExpCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRecruitment_OpenRowTrainingExpCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstRecruitment_OpenRowWorkExpCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRecruitment_OpenRowWorkExpCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstRecruitment_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRecruitment_SaveCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstSalaryPeriod_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstSalaryPeriod_DeleteRowCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstSalaryPeriod_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstSalaryPeriod_OpenRowHeaderCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstSalaryPeriod_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstSalaryPeriod_SaveCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstShift_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstShift_DeleteRowCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstShift_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstShift_OpenRowHeaderCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstShift_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstShift_SaveCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstTHR_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstTHR_DeleteRowCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstTHR_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstTHR_OpenRowHeaderCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstTHR_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstTHR_SaveCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstTrainingType_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstTrainingType_DeleteRowCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstTrainingType_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstTrainingType_OpenRowHeaderCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstTrainingType_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstTrainingType_SaveCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstUMR_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstUMR_DeleteRowCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstUMR_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstUMR_OpenRowHeaderCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstUMR_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstUMR_SaveCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstgroupschema_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstgroupschema_OpenRowDetilCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstplaceofbirth_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstplaceofbirth_DeleteRowCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstplaceofbirth_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstplaceofbirth_OpenRowHeaderCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstplaceofbirth_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstplaceofbirth_SaveCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstworkschemamonth_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstworkschemamonth_DeleteRowCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstworkschemamonth_GetWorkschemaMonthNewCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstworkschemamonth_GetWorkschemaMonthNewCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstworkschemamonth_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstworkschemamonth_OpenRowDetilCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstworkschemamonth_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstworkschemamonth_OpenRowHeaderCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstworkschemamonth_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstworkschemamonth_SaveCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnAbsence02_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnAbsence02_SaveCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnAbsence_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnAbsence_DeleteRowCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnAbsence_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnAbsence_OpenRowDetilCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnAbsence_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnAbsence_OpenRowHeaderCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnAbsence_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnAbsence_SaveCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnOvertime_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnOvertime_OpenRowDetilCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnOvertime_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnOvertime_OpenRowHeaderCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnOvertime_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnOvertime_SaveCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnPayroll_ClosingCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnPayroll_ClosingCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnPayroll_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnPayroll_DeleteRowCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnPayroll_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnPayroll_OpenRowDetilCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnPayroll_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnPayroll_OpenRowHeaderCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnPayroll_PostingCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnPayroll_PostingCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnPayroll_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnPayroll_SaveCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnUploadMapping_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnUploadMapping_SaveCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnUpload_Save2CompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnUpload_Save2CompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnUpload_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnUpload_SaveCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnUpload_SaveoOutletCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnUpload_SaveoOutletCompletedEventArgs)

End Namespace
