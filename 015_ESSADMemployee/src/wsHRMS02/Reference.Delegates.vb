' Declares one Sub delegate per remote operation of the wsHRMS02 namespace. Each delegate fixes
' the signature a completion handler must have: a sender typed as Object and an event-arguments
' object whose type carries the same prefix and operation name as the delegate. The file holds no
' method bodies, fields or shared state, so it imposes no call order; it only sets the contracts
' that raising and subscribing code must match. Option Strict Off applies to the whole file and
' permits implicit narrowing conversions and late binding.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsHRMS02
    
    ''' <summary>
    ''' Every delegate below has this shape. As a Sub it lets a handler return nothing, so any
    ''' outcome must be read from e. Because sender is Object, a handler has to cast it before using
    ''' the raiser's members. The attribute on each declaration is metadata only and changes nothing
    ''' at run time.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstworkschemamonth_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstworkschemamonth_SaveCompletedEventArgs)
    
    ''' <summary>
    ''' A delegate that holds several combined handlers runs them in the order they were combined.
    ''' If one of them throws, the remaining handlers are not called for that invocation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstworkschemamonth_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstworkschemamonth_OpenRowHeaderCompletedEventArgs)
    
    ''' <summary>
    ''' Invoking a delegate variable that is Nothing throws NullReferenceException. VB's RaiseEvent
    ''' checks for Nothing first, so an event with no subscribers is simply skipped.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstworkschemamonth_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstworkschemamonth_OpenRowDetilCompletedEventArgs)
    
    ''' <summary>
    ''' Each handler type pairs with exactly one args type. AddressOf binds only a method whose
    ''' second parameter is that type or a type it widens to. VB also accepts a Sub that omits both
    ''' parameters, in which case sender and e are discarded.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstworkschemamonth_GetWorkschemaMonthNewCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstworkschemamonth_GetWorkschemaMonthNewCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstworkschemamonth_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstworkschemamonth_DeleteRowCompletedEventArgs)
    
    ''' <summary>
    ''' The placeofbirth, Shift, SalaryPeriod and UMR groups each declare the same three operations:
    ''' Save, OpenRowHeader and DeleteRow. None of them has an OpenRowDetil handler type here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstplaceofbirth_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstplaceofbirth_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstplaceofbirth_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstplaceofbirth_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstplaceofbirth_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstplaceofbirth_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstShift_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstShift_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstShift_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstShift_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstShift_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstShift_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstSalaryPeriod_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstSalaryPeriod_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstSalaryPeriod_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstSalaryPeriod_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstSalaryPeriod_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstSalaryPeriod_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstUMR_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstUMR_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstUMR_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstUMR_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstUMR_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstUMR_DeleteRowCompletedEventArgs)
    
    ''' <summary>
    ''' The uiMstgroupschema prefix has only this OpenRowDetil handler type. Save, OpenRowHeader and
    ''' DeleteRow handler types for it are not declared.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstgroupschema_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstgroupschema_OpenRowDetilCompletedEventArgs)
    
    ''' <summary>
    ''' The uiMstRecruitment prefix likewise has a single handler type, for Save.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstRecruitment_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRecruitment_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstTHR_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstTHR_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstTHR_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstTHR_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstTHR_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstTHR_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstTrainingType_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstTrainingType_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstTrainingType_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstTrainingType_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstTrainingType_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstTrainingType_DeleteRowCompletedEventArgs)
    
    ''' <summary>
    ''' uiTrnOvertime has Save, OpenRowHeader and OpenRowDetil handler types but no DeleteRow one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiTrnOvertime_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnOvertime_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiTrnOvertime_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnOvertime_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiTrnOvertime_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnOvertime_OpenRowDetilCompletedEventArgs)
    
    ''' <summary>
    ''' Delegate types with identical signatures are still distinct types. An instance of this Save
    ''' handler cannot be assigned to a SaveoOutlet or Save2 handler variable without wrapping it,
    ''' for example New uiTrnUpload_Save2CompletedEventHandler(AddressOf h.Invoke).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiTrnUpload_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnUpload_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiTrnUpload_SaveoOutletCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnUpload_SaveoOutletCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiTrnAbsence_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnAbsence_SaveCompletedEventArgs)
    
    ''' <summary>
    ''' uiTrnAbsence is one of only two prefixes here with all four of Save, OpenRowHeader,
    ''' OpenRowDetil and DeleteRow; uiTrnPayroll is the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiTrnAbsence_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnAbsence_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiTrnAbsence_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnAbsence_OpenRowDetilCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiTrnAbsence_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnAbsence_DeleteRowCompletedEventArgs)
    
    ''' <summary>
    ''' uiTrnAbsence02 is a separate prefix with its own args type. A handler written for
    ''' uiTrnAbsence_SaveCompletedEventArgs does not bind here unless its parameter is a type both
    ''' args types widen to.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiTrnAbsence02_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnAbsence02_SaveCompletedEventArgs)
    
    ''' <summary>
    ''' uiTrnPayroll has the most handler types in the file: six in all, the four row operations
    ''' plus Posting and Closing. Nothing in these declarations enforces an order between Posting
    ''' and Closing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiTrnPayroll_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnPayroll_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiTrnPayroll_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnPayroll_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiTrnPayroll_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnPayroll_OpenRowDetilCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiTrnPayroll_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnPayroll_DeleteRowCompletedEventArgs)
    
    ''' <summary>
    ''' Posting and Closing share the common shape, so whatever result they report must come through
    ''' their own args types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiTrnPayroll_PostingCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnPayroll_PostingCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiTrnPayroll_ClosingCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnPayroll_ClosingCompletedEventArgs)
    
    ''' <summary>
    ''' Save2 belongs to the uiTrnUpload prefix even though it is declared apart from Save and
    ''' SaveoOutlet, giving that prefix three distinct handler types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiTrnUpload_Save2CompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnUpload_Save2CompletedEventArgs)
    
    ''' <summary>
    ''' Each delegate type also gets Invoke, BeginInvoke and EndInvoke methods, which lets a handler
    ''' be called directly or asynchronously through the delegate itself.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiTrnUploadMapping_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnUploadMapping_SaveCompletedEventArgs)
    
End Namespace
