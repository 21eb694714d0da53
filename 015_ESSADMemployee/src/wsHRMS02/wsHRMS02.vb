Option Strict Off
Option Explicit On


Namespace wsHRMS02
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsHRMS02Soap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class wsHRMS02
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Option Strict is Off for this file, so implicit narrowing conversions and late binding
        ''' compile here without a cast. Each call goes out as a SOAP request over HTTP to Url. The
        ''' binding namespace on the class must match the one the service declares, or the request
        ''' elements will not match what the server expects. There is one SendOrPostCallback field
        ''' per service operation, named after the operation with OperationCompleted appended, and
        ''' each pairs with the event of the same operation name plus Completed further down.
        ''' SendOrPostCallback is the delegate type a SynchronizationContext posts, so completions
        ''' can be delivered on the caller's context rather than a worker thread. When adding an
        ''' operation, add its field and its event together so the names stay paired.
        ''' </summary>
        Private uiMstUMR_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Each callback field is private, so outside code reaches a completion only through the
        ''' public event of the matching name. With no initializer, the field holds Nothing from
        ''' construction until something assigns it.
        ''' </summary>
        Private uiTrnAbsence_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The lower-case uiMstworkschemamonth spelling is used as it stands in every member for
        ''' this entity. Because identifiers ignore case, a new member spelled
        ''' uiMstWorkSchemaMonth_DeleteRowOperationCompleted would collide with this one instead of
        ''' adding a second field.
        ''' </summary>
        Private uiMstworkschemamonth_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' DeleteRow callbacks are spread through the list rather than grouped by kind. Members are
        ''' found by name, so declaration order plays no part in which callback belongs to which
        ''' operation.
        ''' </summary>
        Private uiMstTrainingType_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Save and DeleteRow for one entity have separate fields, here uiMstGrade_Save and further
        ''' down uiMstGrade_DeleteRow. The two completions are therefore kept apart by name, and
        ''' each pairs with its own event.
        ''' </summary>
        Private uiMstGrade_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstLocation_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstOvertime_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' uiMstPKP here and uiMstPTKP a few lines down differ by one letter and name different
        ''' operations. When wiring a handler, check which of the two the name spells, since either
        ''' compiles and the wrong one raises no error.
        ''' </summary>
        Private uiMstPKP_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstShift_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstplaceofbirth_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstPTKP_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstRace_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstSalaryPeriod_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstAbsencePeriod_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' uiMstTHR_Save is declared here and its DeleteRow partner only further down. Keep both in
        ''' mind when adding or renaming THR operations.
        ''' </summary>
        Private uiMstTHR_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstUMR_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' uiTrnAbsence_Save and uiTrnAbsence02_Save on the next line are two operations with two
        ''' callbacks. A subscriber to one is attached to a different event from a subscriber to the
        ''' other.
        ''' </summary>
        Private uiTrnAbsence_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnAbsence02_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' uiTrnUploadMapping shares its start with the uiTrnUpload members but is a separate name.
        ''' Its callback and event pair only with each other, not with the uiTrnUpload saves.
        ''' </summary>
        Private uiTrnUploadMapping_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstTHR_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Three upload saves follow, Save, Save2 and SaveoOutlet, each holding its own callback.
        ''' Each pairs only with the event whose name carries the same suffix.
        ''' </summary>
        Private uiTrnUpload_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnUpload_Save2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SaveoOutlet is spelled as it stands here and in the event
        ''' uiTrnUpload_SaveoOutletCompleted. Renaming one without the other would break the
        ''' field-to-event pairing the class relies on.
        ''' </summary>
        Private uiTrnUpload_SaveoOutletOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstworkschemamonth_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' uiTrnOvertime has header, detail and save operations, each with its own callback. The
        ''' header and detail reads are separate requests, and each completes through its own event.
        ''' </summary>
        Private uiTrnOvertime_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnOvertime_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnOvertime_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstTrainingType_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' From here through uiMstAbsencePeriod_DeleteRow there is one DeleteRow callback per
        ''' entity. Each of these entities also has a Save and an OpenRowHeader callback elsewhere
        ''' in the list.
        ''' </summary>
        Private uiMstAllowance_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstArea_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstComponent_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Departement is spelled as it stands here and in its Save, OpenRowHeader and OpenRowDetil
        ''' members. A member spelled Department would be a new, unrelated name.
        ''' </summary>
        Private uiMstDepartement_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstDivision_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' uiMstRecruitment and uiMstEmployee, on the next line, have parallel sets of operations
        ''' throughout the class. Each set is declared separately, so adding an operation for one
        ''' entity does not add it for the other.
        ''' </summary>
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
        
        ''' <summary>
        ''' uiTrnPayroll has DeleteRow, Posting and Closing as three separate operations. Code that
        ''' must react to both posting and closing needs a handler on each of the two events.
        ''' </summary>
        Private uiTrnPayroll_DeleteRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnPayroll_PostingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnPayroll_ClosingOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' uiMstEmployeeShift has six operations in this list: OpenRowHeader, OpenRowDetil,
        ''' OpenRowFind, OpenRowDetilTemp, Save and DeleteRow, each with its own callback.
        ''' </summary>
        Private uiMstEmployeeShift_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnPayroll_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnPayroll_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeSalary_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeExit_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeType_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstGroupSchema_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Family, Relation, WorkExp, TrainingExp and Detil reads are each declared once for
        ''' uiMstRecruitment and once for uiMstEmployee. The two entities' callbacks stay distinct
        ''' even where the operation name matches.
        ''' </summary>
        Private uiMstRecruitment_OpenRowFamilyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployee_OpenRowFamilyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstRecruitment_OpenRowRelationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployee_OpenRowRelationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstRecruitment_OpenRowWorkExpOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployee_OpenRowWorkExpOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' OpenRowMutation, like OpenRowContract below, appears only for uiMstEmployee. No
        ''' uiMstRecruitment counterpart is declared in this list.
        ''' </summary>
        Private uiMstEmployee_OpenRowMutationOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' uiMstEmployeeReminder has only this OpenRowHeader callback here, with no Save or
        ''' DeleteRow partner declared in the class.
        ''' </summary>
        Private uiMstEmployeeReminder_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstRecruitment_OpenRowTrainingExpOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployee_OpenRowTrainingExpOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstRecruitment_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployee_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployee_OpenRowContractOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeTraining_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeShift_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' OpenRowFind and OpenRowDetilTemp are further uiMstEmployeeShift operations beside the
        ''' header and detail reads. Each completes through its own event of the same name.
        ''' </summary>
        Private uiMstEmployeeShift_OpenRowFindOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeShift_OpenRowDetilTempOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeSalary_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' OpenRowRekening is a uiMstEmployeeSalary operation of its own, apart from the salary
        ''' header and detail operations.
        ''' </summary>
        Private uiMstEmployeeSalary_OpenRowRekeningOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeExit_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeType_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Visual Basic identifiers ignore case, so this lower-case spelling is only distinct from
        ''' the uiMstGroupSchema members because of its suffix. A new member named
        ''' uiMstgroupschema_OpenRowHeaderOperationCompleted would clash with the existing
        ''' uiMstGroupSchema one.
        ''' </summary>
        Private uiMstgroupschema_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' uiMstGrade has both header and detail reads. Several other masters, such as
        ''' uiMstLocation below, have only a header read declared.
        ''' </summary>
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
        
        ''' <summary>
        ''' uiTrnAbsence has header and detail reads here. uiTrnAbsence02 has only its Save callback
        ''' in this class.
        ''' </summary>
        Private uiTrnAbsence_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiTrnAbsence_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstworkschemamonth_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetWorkschemaMonthNew does not follow the OpenRow, Save and DeleteRow pattern of the
        ''' other names. Its inner Workschema is capitalised while the entity prefix is lower-case,
        ''' and the event uses the identical spelling.
        ''' </summary>
        Private uiMstworkschemamonth_GetWorkschemaMonthNewOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstworkschemamonth_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' RetrieveAbsensiPOS has no ui prefix and no entity part. Its callback and event still
        ''' follow the rule of operation name plus OperationCompleted and operation name plus
        ''' Completed.
        ''' </summary>
        Private RetrieveAbsensiPOSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstTrainingType_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This block holds Save callbacks for the entities whose DeleteRow callbacks appear
        ''' earlier. Transaction saves such as uiTrnPayroll_Save sit among them, since grouping
        ''' carries no meaning.
        ''' </summary>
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
        
        ''' <summary>
        ''' HelloWorld is handled like any other operation here, with its own callback and its own
        ''' HelloWorldCompleted event.
        ''' </summary>
        Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' DataFill, DataFillPage, DataFillLimit and DataFillUserParam are four separate
        ''' operations. Each pairs with the event of the same base name, so a handler on
        ''' DataFillCompleted is attached to a different event than one on DataFillPageCompleted.
        ''' </summary>
        Private DataFillOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillPageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillLimitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataFillUserParamOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstAllowance_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstArea_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstComponent_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstDepartement_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' uiMstDepartement and, two lines down, uiMstDivision each have a header and a detail
        ''' read, declared as separate callbacks.
        ''' </summary>
        Private uiMstDepartement_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstDivision_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstDivision_OpenRowDetilOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' uiMstEmployee_OpenRowHeader1 is its own operation with its own field and event, separate
        ''' from uiMstEmployee_OpenRowHeader below. Completions of one never raise the other's
        ''' event.
        ''' </summary>
        Private uiMstEmployee_OpenRowHeader1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The header reads for uiMstRecruitment and uiMstEmployee sit next to each other here but
        ''' are separate operations with separate events.
        ''' </summary>
        Private uiMstRecruitment_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployee_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uiMstEmployeeTraining_OpenRowHeaderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' uiMstEmployeeTraining has OpenRowHeader1 beside OpenRowHeader, in the same way
        ''' uiMstEmployee does. Each of the four is its own operation and event.
        ''' </summary>
        Private uiMstEmployeeTraining_OpenRowHeader1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is False only when the constructor itself turned on default credentials because the
        ''' configured address was on the local file system. The Url setter reads it to decide
        ''' whether it may undo that. True means the setter leaves UseDefaultCredentials alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The service address is taken from the application settings when the object is built.
        ''' Credentials are set up according to whether that address is local.
        ''' </summary>
        Public Sub New()
            ' A Visual Basic constructor must call MyBase.New first. This runs the
            ' SoapHttpClientProtocol setup before Url and the credential settings are assigned
            ' below.
            MyBase.New
            ' The setting is read once here. Changing it later does not move an existing instance;
            ' only assigning Url does. The assignment goes through the shadowed Url setter below,
            ' not straight to the base property.
            Me.Url = Global.ESSADM_employee.My.MySettings.Default.ESSADM_employee_wsHRMS02_wsHRMS02
            ' A local file-system address gets the current Windows credentials. The flag records
            ' that this choice was made here, so a later switch to a remote address may clear it
            ' again.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' With UseDefaultCredentials True, requests authenticate as the Windows identity
                ' the process runs under, not with any Credentials object set on the instance.
                Me.UseDefaultCredentials = true
                ' Boolean fields already start as False, so this repeats the default. It keeps the
                ' flag's meaning visible next to the credential change it records.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote address, credentials are left as the base class has them. Setting
                ' the flag to True makes the Url setter's condition false from now on, so later
                ' address changes never touch UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides. Code holding this object through a SoapHttpClientProtocol-typed
        ''' reference calls the base Url and skips the credential check below. Set the address
        ''' through this type to keep that check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' A read goes straight to the base value, so reading through this type or through
                ' a SoapHttpClientProtocol reference gives the same address. Only writes differ
                ' between the two.
                Return MyBase.Url
            End Get
            Set
                ' All three parts must hold. The current address is local, default credentials
                ' were switched on by the constructor rather than chosen elsewhere, and the new
                ' address is not local. Example: built with a local address, the instance has
                ' UseDefaultCredentials True and the flag False. Setting Url to a remote http
                ' address then clears UseDefaultCredentials before storing the address. Moving
                ' remote to remote, local to local, or any change on an instance built with a
                ' remote address leaves credentials as they are.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This stops Windows credentials enabled only for a local address from being
                    ' sent on to a remote server.
                    MyBase.UseDefaultCredentials = false
                End If
                ' This must stay after the check. The condition reads MyBase.Url as the old
                ' address, and storing the new one first would make the local-to-remote test
                ' compare the new address with itself.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' There is one Completed event per service operation, matching the callback field of the
        ''' same name above. Each event reports that its operation has finished. The handler type
        ''' for each is a delegate named after the event with EventHandler appended, so its
        ''' signature decides what result a subscriber receives.
        ''' </summary>
        Public Event uiMstUMR_DeleteRowCompleted As uiMstUMR_DeleteRowCompletedEventHandler
        
        ''' <summary>
        ''' Events belong to an instance, so a handler added to one wsHRMS02 object is not called
        ''' for requests made on another. RaiseEvent with no handlers attached does nothing, so a
        ''' completion with no subscriber passes unnoticed.
        ''' </summary>
        Public Event uiTrnAbsence_DeleteRowCompleted As uiTrnAbsence_DeleteRowCompletedEventHandler
        
        ''' <summary>
        ''' The lower-case entity spelling carries over to this event. An event spelled
        ''' uiMstWorkSchemaMonth_DeleteRowCompleted would clash with it, because names ignore case.
        ''' </summary>
        Public Event uiMstworkschemamonth_DeleteRowCompleted As uiMstworkschemamonth_DeleteRowCompletedEventHandler
        
        Public Event uiMstTrainingType_DeleteRowCompleted As uiMstTrainingType_DeleteRowCompletedEventHandler
        
        ''' <summary>
        ''' Because the event is declared As an explicit delegate type, every handler attached to it
        ''' must match that delegate's signature. A handler written for a different operation's
        ''' delegate will not bind, even when the names look alike.
        ''' </summary>
        Public Event uiMstGrade_SaveCompleted As uiMstGrade_SaveCompletedEventHandler
        
        Public Event uiMstLocation_SaveCompleted As uiMstLocation_SaveCompletedEventHandler
        
        Public Event uiMstOvertime_SaveCompleted As uiMstOvertime_SaveCompletedEventHandler
        
        ''' <summary>
        ''' uiMstPKP_SaveCompleted and uiMstPTKP_SaveCompleted, three lines down, are different
        ''' events. Attaching to the wrong one compiles but listens to the other operation.
        ''' </summary>
        Public Event uiMstPKP_SaveCompleted As uiMstPKP_SaveCompletedEventHandler
        
        Public Event uiMstShift_SaveCompleted As uiMstShift_SaveCompletedEventHandler
        
        Public Event uiMstplaceofbirth_SaveCompleted As uiMstplaceofbirth_SaveCompletedEventHandler
        
        Public Event uiMstPTKP_SaveCompleted As uiMstPTKP_SaveCompletedEventHandler
        
        Public Event uiMstRace_SaveCompleted As uiMstRace_SaveCompletedEventHandler
        
        Public Event uiMstSalaryPeriod_SaveCompleted As uiMstSalaryPeriod_SaveCompletedEventHandler
        
        Public Event uiMstAbsencePeriod_SaveCompleted As uiMstAbsencePeriod_SaveCompletedEventHandler
        
        Public Event uiMstTHR_SaveCompleted As uiMstTHR_SaveCompletedEventHandler
        
        Public Event uiMstUMR_SaveCompleted As uiMstUMR_SaveCompletedEventHandler
        
        Public Event uiTrnAbsence_SaveCompleted As uiTrnAbsence_SaveCompletedEventHandler
        
        ''' <summary>
        ''' uiTrnAbsence02_SaveCompleted is apart from uiTrnAbsence_SaveCompleted just above. Code
        ''' that needs both saves must subscribe to both.
        ''' </summary>
        Public Event uiTrnAbsence02_SaveCompleted As uiTrnAbsence02_SaveCompletedEventHandler
        
        Public Event uiTrnUploadMapping_SaveCompleted As uiTrnUploadMapping_SaveCompletedEventHandler
        
        Public Event uiMstTHR_DeleteRowCompleted As uiMstTHR_DeleteRowCompletedEventHandler
        
        Public Event uiTrnUpload_SaveCompleted As uiTrnUpload_SaveCompletedEventHandler
        
        ''' <summary>
        ''' Save2Completed belongs to the Save2 operation only, while plain
        ''' uiTrnUpload_SaveCompleted, above, reports the first save.
        ''' </summary>
        Public Event uiTrnUpload_Save2Completed As uiTrnUpload_Save2CompletedEventHandler
        
        ''' <summary>
        ''' The event name keeps the SaveoOutlet spelling of its callback field. Visual Basic also
        ''' creates a hidden backing field named uiTrnUpload_SaveoOutletCompletedEvent, so no other
        ''' member may take that name.
        ''' </summary>
        Public Event uiTrnUpload_SaveoOutletCompleted As uiTrnUpload_SaveoOutletCompletedEventHandler
        
        Public Event uiMstworkschemamonth_SaveCompleted As uiMstworkschemamonth_SaveCompletedEventHandler
        
        Public Event uiTrnOvertime_OpenRowHeaderCompleted As uiTrnOvertime_OpenRowHeaderCompletedEventHandler
        
        Public Event uiTrnOvertime_OpenRowDetilCompleted As uiTrnOvertime_OpenRowDetilCompletedEventHandler
        
        Public Event uiTrnOvertime_SaveCompleted As uiTrnOvertime_SaveCompletedEventHandler
        
        Public Event uiMstTrainingType_SaveCompleted As uiMstTrainingType_SaveCompletedEventHandler
        
        ''' <summary>
        ''' DeleteRow events for the master entities begin here. A screen that saves and deletes one
        ''' entity needs a handler on its SaveCompleted and its DeleteRowCompleted event separately.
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
        ''' Posting and Closing completions for payroll are raised through this event and
        ''' uiTrnPayroll_ClosingCompleted on the next line, each matching its own callback field.
        ''' </summary>
        Public Event uiTrnPayroll_PostingCompleted As uiTrnPayroll_PostingCompletedEventHandler
        
        Public Event uiTrnPayroll_ClosingCompleted As uiTrnPayroll_ClosingCompletedEventHandler
        
        ''' <summary>
        ''' The shift header read completes here. The detail, find and temp reads for shifts each
        ''' have their own event further down.
        ''' </summary>
        Public Event uiMstEmployeeShift_OpenRowHeaderCompleted As uiMstEmployeeShift_OpenRowHeaderCompletedEventHandler
        
        Public Event uiTrnPayroll_OpenRowHeaderCompleted As uiTrnPayroll_OpenRowHeaderCompletedEventHandler
        
        Public Event uiTrnPayroll_OpenRowDetilCompleted As uiTrnPayroll_OpenRowDetilCompletedEventHandler
        
        Public Event uiMstEmployeeSalary_OpenRowHeaderCompleted As uiMstEmployeeSalary_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstEmployeeExit_OpenRowHeaderCompleted As uiMstEmployeeExit_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstEmployeeType_OpenRowHeaderCompleted As uiMstEmployeeType_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstGroupSchema_OpenRowHeaderCompleted As uiMstGroupSchema_OpenRowHeaderCompletedEventHandler
        
        ''' <summary>
        ''' Recruitment and employee family reads have separate events, so a form showing both must
        ''' attach to both.
        ''' </summary>
        Public Event uiMstRecruitment_OpenRowFamilyCompleted As uiMstRecruitment_OpenRowFamilyCompletedEventHandler
        
        Public Event uiMstEmployee_OpenRowFamilyCompleted As uiMstEmployee_OpenRowFamilyCompletedEventHandler
        
        Public Event uiMstRecruitment_OpenRowRelationCompleted As uiMstRecruitment_OpenRowRelationCompletedEventHandler
        
        Public Event uiMstEmployee_OpenRowRelationCompleted As uiMstEmployee_OpenRowRelationCompletedEventHandler
        
        Public Event uiMstRecruitment_OpenRowWorkExpCompleted As uiMstRecruitment_OpenRowWorkExpCompletedEventHandler
        
        Public Event uiMstEmployee_OpenRowWorkExpCompleted As uiMstEmployee_OpenRowWorkExpCompletedEventHandler
        
        ''' <summary>
        ''' Only uiMstEmployee has a Mutation read. No recruitment event of this kind exists in the
        ''' class.
        ''' </summary>
        Public Event uiMstEmployee_OpenRowMutationCompleted As uiMstEmployee_OpenRowMutationCompletedEventHandler
        
        ''' <summary>
        ''' The reminder header read has this single completion event in the class.
        ''' </summary>
        Public Event uiMstEmployeeReminder_OpenRowHeaderCompleted As uiMstEmployeeReminder_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstRecruitment_OpenRowTrainingExpCompleted As uiMstRecruitment_OpenRowTrainingExpCompletedEventHandler
        
        Public Event uiMstEmployee_OpenRowTrainingExpCompleted As uiMstEmployee_OpenRowTrainingExpCompletedEventHandler
        
        Public Event uiMstRecruitment_OpenRowDetilCompleted As uiMstRecruitment_OpenRowDetilCompletedEventHandler
        
        Public Event uiMstEmployee_OpenRowDetilCompleted As uiMstEmployee_OpenRowDetilCompletedEventHandler
        
        Public Event uiMstEmployee_OpenRowContractCompleted As uiMstEmployee_OpenRowContractCompletedEventHandler
        
        Public Event uiMstEmployeeTraining_OpenRowDetilCompleted As uiMstEmployeeTraining_OpenRowDetilCompletedEventHandler
        
        Public Event uiMstEmployeeShift_OpenRowDetilCompleted As uiMstEmployeeShift_OpenRowDetilCompletedEventHandler
        
        ''' <summary>
        ''' OpenRowFind and OpenRowDetilTemp, two lines down, complete through separate events from
        ''' the plain shift detail read above them.
        ''' </summary>
        Public Event uiMstEmployeeShift_OpenRowFindCompleted As uiMstEmployeeShift_OpenRowFindCompletedEventHandler
        
        Public Event uiMstEmployeeShift_OpenRowDetilTempCompleted As uiMstEmployeeShift_OpenRowDetilTempCompletedEventHandler
        
        Public Event uiMstEmployeeSalary_OpenRowDetilCompleted As uiMstEmployeeSalary_OpenRowDetilCompletedEventHandler
        
        ''' <summary>
        ''' The Rekening read reports through this event, separate from the salary header and detail
        ''' events.
        ''' </summary>
        Public Event uiMstEmployeeSalary_OpenRowRekeningCompleted As uiMstEmployeeSalary_OpenRowRekeningCompletedEventHandler
        
        Public Event uiMstEmployeeExit_OpenRowDetilCompleted As uiMstEmployeeExit_OpenRowDetilCompletedEventHandler
        
        Public Event uiMstEmployeeType_OpenRowDetilCompleted As uiMstEmployeeType_OpenRowDetilCompletedEventHandler
        
        ''' <summary>
        ''' As with the field above, only the _OpenRowDetil suffix keeps this lower-case name apart
        ''' from the uiMstGroupSchema events, since event names also ignore case.
        ''' </summary>
        Public Event uiMstgroupschema_OpenRowDetilCompleted As uiMstgroupschema_OpenRowDetilCompletedEventHandler
        
        ''' <summary>
        ''' Grade header and detail reads complete through two events. A handler on the header event
        ''' is not attached to the detail one.
        ''' </summary>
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
        
        Public Event uiMstTHR_OpenRowHeaderCompleted As uiMstTHR_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstUMR_OpenRowHeaderCompleted As uiMstUMR_OpenRowHeaderCompletedEventHandler
        
        Public Event uiTrnAbsence_OpenRowHeaderCompleted As uiTrnAbsence_OpenRowHeaderCompletedEventHandler
        
        Public Event uiTrnAbsence_OpenRowDetilCompleted As uiTrnAbsence_OpenRowDetilCompletedEventHandler
        
        Public Event uiMstworkschemamonth_OpenRowDetilCompleted As uiMstworkschemamonth_OpenRowDetilCompletedEventHandler
        
        ''' <summary>
        ''' The event keeps the mixed spelling of GetWorkschemaMonthNew, with a lower-case entity
        ''' prefix and a capitalised Workschema inside.
        ''' </summary>
        Public Event uiMstworkschemamonth_GetWorkschemaMonthNewCompleted As uiMstworkschemamonth_GetWorkschemaMonthNewCompletedEventHandler
        
        Public Event uiMstworkschemamonth_OpenRowHeaderCompleted As uiMstworkschemamonth_OpenRowHeaderCompletedEventHandler
        
        ''' <summary>
        ''' RetrieveAbsensiPOSCompleted pairs with the RetrieveAbsensiPOS callback field even though
        ''' the name lacks the ui prefix.
        ''' </summary>
        Public Event RetrieveAbsensiPOSCompleted As RetrieveAbsensiPOSCompletedEventHandler
        
        Public Event uiMstTrainingType_OpenRowHeaderCompleted As uiMstTrainingType_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstAllowance_SaveCompleted As uiMstAllowance_SaveCompletedEventHandler
        
        Public Event uiMstArea_SaveCompleted As uiMstArea_SaveCompletedEventHandler
        
        Public Event uiMstComponent_SaveCompleted As uiMstComponent_SaveCompletedEventHandler
        
        Public Event uiMstDepartement_SaveCompleted As uiMstDepartement_SaveCompletedEventHandler
        
        Public Event uiMstDivision_SaveCompleted As uiMstDivision_SaveCompletedEventHandler
        
        Public Event uiMstRecruitment_SaveCompleted As uiMstRecruitment_SaveCompletedEventHandler
        
        Public Event uiMstEmployee_SaveCompleted As uiMstEmployee_SaveCompletedEventHandler
        
        Public Event uiMstEmployeeShift_SaveCompleted As uiMstEmployeeShift_SaveCompletedEventHandler
        
        ''' <summary>
        ''' Payroll save completion is declared among the master Save events. Its placement has no
        ''' effect on how it is raised or handled.
        ''' </summary>
        Public Event uiTrnPayroll_SaveCompleted As uiTrnPayroll_SaveCompletedEventHandler
        
        Public Event uiMstEmployeeTraining_SaveCompleted As uiMstEmployeeTraining_SaveCompletedEventHandler
        
        Public Event uiMstEmployeeSalary_SaveCompleted As uiMstEmployeeSalary_SaveCompletedEventHandler
        
        Public Event uiMstEmployeeExit_SaveCompleted As uiMstEmployeeExit_SaveCompletedEventHandler
        
        Public Event uiMstEmployeeType_SaveCompleted As uiMstEmployeeType_SaveCompletedEventHandler
        
        Public Event uiMstGroupSchema_SaveCompleted As uiMstGroupSchema_SaveCompletedEventHandler
        
        ''' <summary>
        ''' HelloWorldCompleted follows the same pairing rule as every other event here, with its
        ''' own handler delegate type.
        ''' </summary>
        Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
        
        ''' <summary>
        ''' Each DataFill variant has its own event from here down to DataFillUserParamCompleted.
        ''' Handlers must be attached to the variant actually called.
        ''' </summary>
        Public Event DataFillCompleted As DataFillCompletedEventHandler
        
        Public Event DataFillPageCompleted As DataFillPageCompletedEventHandler
        
        Public Event DataFillLimitCompleted As DataFillLimitCompletedEventHandler
        
        Public Event DataFillUserParamCompleted As DataFillUserParamCompletedEventHandler
        
        Public Event uiMstAllowance_OpenRowHeaderCompleted As uiMstAllowance_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstArea_OpenRowHeaderCompleted As uiMstArea_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstComponent_OpenRowHeaderCompleted As uiMstComponent_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstDepartement_OpenRowHeaderCompleted As uiMstDepartement_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstDepartement_OpenRowDetilCompleted As uiMstDepartement_OpenRowDetilCompletedEventHandler
        
        Public Event uiMstDivision_OpenRowHeaderCompleted As uiMstDivision_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstDivision_OpenRowDetilCompleted As uiMstDivision_OpenRowDetilCompletedEventHandler
        
        ''' <summary>
        ''' OpenRowHeader1Completed is separate from uiMstEmployee_OpenRowHeaderCompleted below. A
        ''' handler attached to one is not attached to the other.
        ''' </summary>
        Public Event uiMstEmployee_OpenRowHeader1Completed As uiMstEmployee_OpenRowHeader1CompletedEventHandler
        
        Public Event uiMstRecruitment_OpenRowHeaderCompleted As uiMstRecruitment_OpenRowHeaderCompletedEventHandler
        
        ''' <summary>
        ''' The employee header read completes here. The Header1 variant above has its own event and
        ''' delegate type.
        ''' </summary>
        Public Event uiMstEmployee_OpenRowHeaderCompleted As uiMstEmployee_OpenRowHeaderCompletedEventHandler
        
        Public Event uiMstEmployeeTraining_OpenRowHeaderCompleted As uiMstEmployeeTraining_OpenRowHeaderCompletedEventHandler
        
        ''' <summary>
        ''' The training Header1 event closes the list. A new operation needs an event added here
        ''' and a callback field added in the field list, with matching names.
        ''' </summary>
        Public Event uiMstEmployeeTraining_OpenRowHeader1Completed As uiMstEmployeeTraining_OpenRowHeader1CompletedEventHandler
        
    End Class
    
End Namespace
