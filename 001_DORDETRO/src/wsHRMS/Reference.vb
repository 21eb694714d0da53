Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsHRMS
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsHRMS02Soap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class wsHRMS02
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One SendOrPostCallback field per web method that has an asynchronous form. Each field
        ''' belongs to the operation in its name, so adding or renaming a service operation needs a
        ''' matching field here.
        ''' </summary>
        Private uiMstGrade_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Like the field above, this is an instance field and not Shared, so each wsHRMS02 proxy
        ''' holds its own set of callbacks and two proxies never share one.
        ''' </summary>
        Private uiMstLocation_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstOvertime_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstPKP_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstShift_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The lowercase spelling is used in every uiMstplaceofbirth field. Visual Basic ignores
        ''' case in identifiers, so writing uiMstPlaceOfBirth anywhere else in the project still
        ''' refers to these same names.
        ''' </summary>
        Private uiMstplaceofbirth_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstPTKP_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstRace_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstSalaryPeriod_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstAbsencePeriod_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstTHR_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstUMR_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnAbsence_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' uiTrnAbsence02_Save has its own field, separate from uiTrnAbsence_Save above. They are
        ''' different identifiers, so assigning one never affects the other.
        ''' </summary>
        Private uiTrnAbsence02_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnUploadMapping_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Declaration order carries no meaning here. This DeleteRow field sits among Save fields,
        ''' and a field without an initializer behaves the same wherever it is declared in the
        ''' class.
        ''' </summary>
        Private uiMstTHR_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnUpload_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Save2 and SaveoOutlet each have a field of their own next to uiTrnUpload_Save, so the
        ''' uiTrnUpload save operations keep three separate callbacks.
        ''' </summary>
        Private uiTrnUpload_Save2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnUpload_SaveoOutletOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstworkschemamonth_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnOvertime_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnOvertime_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnOvertime_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstAllowance_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstArea_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstComponent_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstDepartement_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstDivision_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstRecruitment_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployee_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeTraining_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeShift_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeSalary_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeExit_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeType_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstGroupSchema_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstGrade_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstLocation_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstOvertime_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstPKP_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstShift_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstplaceofbirth_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstPTKP_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstRace_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstSalaryPeriod_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstAbsencePeriod_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnPayroll_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Posting and Closing for uiTrnPayroll get one field each, beside the DeleteRow field
        ''' above. The payroll Save, OpenRowDetil and OpenRowHeader fields are declared further
        ''' down, so searching by prefix is the surest way to find every uiTrnPayroll callback.
        ''' </summary>
        Private uiTrnPayroll_PostingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnPayroll_ClosingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstUMR_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnAbsence_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstworkschemamonth_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnPayroll_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeSalary_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeExit_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeType_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstGroupSchema_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstRecruitment_OpenRowFamilyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployee_OpenRowFamilyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstRecruitment_OpenRowRelationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployee_OpenRowRelationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstRecruitment_OpenRowWorkExpOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployee_OpenRowWorkExpOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployee_OpenRowMutationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeReminder_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstRecruitment_OpenRowTrainingExpOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployee_OpenRowTrainingExpOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstRecruitment_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployee_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployee_OpenRowContractOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeTraining_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeShift_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeShift_OpenRowFindOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' OpenRowDetilTemp is a different identifier from OpenRowDetil two fields above, alongside
        ''' OpenRowFind. Changing one of these three uiMstEmployeeShift fields never requires
        ''' touching the others.
        ''' </summary>
        Private uiMstEmployeeShift_OpenRowDetilTempOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeSalary_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeSalary_OpenRowRekeningOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeExit_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeType_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Visual Basic names are case-insensitive, so uiMstgroupschema and uiMstGroupSchema are
        ''' the same prefix. This field differs from uiMstGroupSchema_OpenRowHeader only by its
        ''' suffix. A new field named uiMstGroupSchema_OpenRowDetilOperationCompleted would
        ''' duplicate this declaration and fail to compile.
        ''' </summary>
        Private uiMstgroupschema_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstGrade_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstGrade_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstLocation_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstOvertime_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstOvertime_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstPKP_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstShift_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstplaceofbirth_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstPTKP_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstRace_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstSalaryPeriod_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstAbsencePeriod_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstTHR_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstUMR_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnAbsence_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnAbsence_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstworkschemamonth_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Together with the OpenRowDetil and OpenRowHeader fields around it and the Save and
        ''' DeleteRow fields declared earlier, uiMstworkschemamonth has five callback fields in all.
        ''' </summary>
        Private uiMstworkschemamonth_GetWorkschemaMonthNewOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstworkschemamonth_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This field, like the HelloWorld and DataFill fields, has no ui prefix but is declared
        ''' the same way. The prefix has no effect on the field's type or storage.
        ''' </summary>
        Private RetrieveAbsensiPOSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstAllowance_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstArea_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstComponent_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstDepartement_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstDivision_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstRecruitment_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployee_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeShift_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnPayroll_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeTraining_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeSalary_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeExit_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeType_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstGroupSchema_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' DataFillPage, DataFillLimit and DataFillUserParam each have a field separate from
        ''' DataFill, so four DataFill callbacks are stored side by side.
        ''' </summary>
        Private DataFillPageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillLimitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillUserParamOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstAllowance_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstArea_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstComponent_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstDepartement_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstDepartement_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstDivision_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstDivision_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' OpenRowHeader1 and the OpenRowHeader field below are distinct identifiers. Each holds
        ''' its own callback, even though both names start with uiMstEmployee_OpenRowHeader.
        ''' </summary>
        Private uiMstEmployee_OpenRowHeader1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstRecruitment_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployee_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeTraining_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeShift_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' None of these fields has an initializer, so each holds Nothing until something assigns
        ''' it. A SendOrPostCallback takes one Object argument and returns nothing, which is the
        ''' shape SynchronizationContext.Post expects.
        ''' </summary>
        Private uiTrnPayroll_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor itself turned on default credentials for a local
        ''' file-system URL. The Url setter resets credentials only while this stays False, so any
        ''' value a caller chose is left alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first. Whatever Url and UseDefaultCredentials values the
            ' base class starts with are therefore in place when the assignment below reaches the
            ' shadowed Url setter, which tests the old address before storing the new one.
            MyBase.New
            ' The endpoint comes from application settings. Assigning through Me.Url runs the
            ' setter above while useDefaultCredentialsSetExplicitly still has its default of
            ' False.
            Me.Url = My.MySettings.Default.DORDETRO_wsHRMS_wsHRMS02
            ' The same IsLocalFileSystemWebService test picks this branch and drives the reset in
            ' the Url setter. As a worked case, suppose the test is true for the settings address.
            ' The proxy then ends up with UseDefaultCredentials True and the flag False. A later
            ' Url whose test is false clears the credentials. Setting an address whose test is
            ' true again does not turn them back on, because the setter only ever writes False and
            ' the old address now fails the test.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, which sets
                ' useDefaultCredentialsSetExplicitly to True. The next line must therefore come
                ' after it, or the automatic choice would count as explicit and never be undone.
                Me.UseDefaultCredentials = true
                ' Nothing else in the class writes False to the flag. Once the
                ' UseDefaultCredentials setter or the Else branch sets it True, the automatic
                ' reset in the Url setter stays off for the life of this instance.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote URL the flag is set to True even though no caller chose a value. As
                ' a result, later Url changes never touch UseDefaultCredentials on a proxy built
                ' against a remote service.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property rather than overriding it. Code that sets Url through a
        ''' SoapHttpClientProtocol or WebClientProtocol reference calls the base setter directly and
        ''' skips the credential reset above.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' The getter adds nothing of its own. Reading Url through this class or through a
                ' base-class reference gives the same address; only writing behaves differently.
                Return MyBase.Url
            End Get
            Set
                ' AndAlso evaluates left to right and stops at the first False. If the old address
                ' fails the test, nothing changes. If it passes but the flag is True, nothing
                ' changes. If the old and new addresses both pass, the credentials stay as they
                ' are. Only a passing old address, a False flag and a failing new address together
                ' clear UseDefaultCredentials. Comparing with true gives the same result as
                ' testing the Boolean directly.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' MyBase is used instead of Me so the flag stays False. The shadowed setter
                    ' would mark the change as explicit, and a later switch back and forth would
                    ' then skip this reset.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The assignment must stay after the check above, which reads the previous address
                ' from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also Shadows. Assignments made through a base-class reference do not set
        ''' useDefaultCredentialsSetExplicitly, so the Url setter may still clear them.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reading leaves useDefaultCredentialsSetExplicitly untouched; only the setter
                ' changes it.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is written before the flag. Even assigning the value the property
                ' already holds marks it explicit. The constructor relies on this side effect when
                ' it sets True and then writes False back to the flag.
                MyBase.UseDefaultCredentials = value
                ' Any assignment, True or False, counts as a caller's choice. From then on the Url
                ' setter keeps the value whatever address is set.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event uiMstGrade_SaveCompleted As uiMstGrade_SaveCompletedEventHandler
        
    End Class
    
End Namespace
