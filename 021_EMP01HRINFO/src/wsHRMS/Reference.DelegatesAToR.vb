' Declares the callback signatures that asynchronous remote calls use to report completion, and
' argument classes that carry each reply to those callbacks. Every delegate is a Sub that takes a
' sender As Object and an args object named after the same operation. Each args class shown
' derives from AsyncCompletedEventArgs and stores the reply as an object array. It exposes element
' 0 as a Boolean Result and element 1 as a DataSet. Both properties call RaiseExceptionIfNecessary
' first, so a handler should check Error and Cancelled before reading them. Option Strict Off
' allows implicit narrowing and late binding, although the casts below are explicit CType calls.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsHRMS
    
    ''' <summary>
    ''' A handler matching this signature returns nothing. Because VB delegates are multicast, every
    ''' handler combined onto one event of this type runs in turn, each receiving the same sender
    ''' and args object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstAbsencePeriod_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstAbsencePeriod_DeleteRowCompletedEventArgs)
    
    ''' <summary>
    ''' The sender arrives typed as Object. A handler must cast it to the type it expects before
    ''' calling anything on it, and that cast throws if the sender is of another type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstAbsencePeriod_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstAbsencePeriod_OpenRowHeaderCompletedEventArgs)
    
    ''' <summary>
    ''' Where the args class derives from AsyncCompletedEventArgs, as each one declared below does,
    ''' a handler can read Error, Cancelled and UserState on any operation. Doing so before reading
    ''' operation-specific values avoids the exception those values raise on failure.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstAbsencePeriod_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstAbsencePeriod_SaveCompletedEventArgs)
    
    ''' <summary>
    ''' The signatures are grouped by the entity prefix before the underscore, with one delegate per
    ''' operation name. Two delegates with identical shapes are still distinct types and cannot be
    ''' assigned to each other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstAllowance_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstAllowance_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstAllowance_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstAllowance_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstAllowance_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstAllowance_SaveCompletedEventArgs)
    
    ''' <summary>
    ''' One handler method can serve several of these delegates through VB relaxed delegate
    ''' conversion if its second parameter is declared as AsyncCompletedEventArgs. That handler can
    ''' then only use the base members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstArea_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstArea_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstArea_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstArea_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstArea_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstArea_SaveCompletedEventArgs)
    
    ''' <summary>
    ''' Like the groups above, this entity has DeleteRow, OpenRowHeader and Save signatures. Each
    ''' has its own args type, so their results are unpacked separately.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstComponent_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstComponent_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstComponent_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstComponent_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstComponent_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstComponent_SaveCompletedEventArgs)
    
    ''' <summary>
    ''' The Departement group has four signatures rather than three because it adds OpenRowDetil,
    ''' whose args class is declared further down in this file.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstDepartement_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstDepartement_DeleteRowCompletedEventArgs)
    
    ''' <summary>
    ''' A handler for this delegate receives uiMstDepartement_OpenRowDetilCompletedEventArgs. Its
    ''' Result and dataset properties throw if the call ended in error or was cancelled.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstDepartement_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstDepartement_OpenRowDetilCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstDepartement_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstDepartement_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstDepartement_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstDepartement_SaveCompletedEventArgs)
    
    ''' <summary>
    ''' The Division group also has four signatures. Its OpenRowHeader and OpenRowDetil args classes
    ''' both appear below with the same Boolean-plus-DataSet layout.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstDivision_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstDivision_DeleteRowCompletedEventArgs)
    
    ''' <summary>
    ''' The matching args class exposes Result from element 0 of the reply and dataset from element
    ''' 1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstDivision_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstDivision_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstDivision_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstDivision_SaveCompletedEventArgs)
    
    ''' <summary>
    ''' This is declared after Save rather than next to OpenRowHeader. Declaration order inside a
    ''' namespace has no effect on how the types bind.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstDivision_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstDivision_OpenRowDetilCompletedEventArgs)
    
    ''' <summary>
    ''' The EmployeeExit group pairs OpenRowDetil with OpenRowHeader, so a caller waiting on both
    ''' needs two separate handlers, one of each delegate type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployeeExit_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeExit_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployeeExit_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeExit_OpenRowDetilCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployeeExit_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeExit_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployeeExit_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeExit_SaveCompletedEventArgs)
    
    ''' <summary>
    ''' EmployeeReminder has only an OpenRowHeader signature in this file.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployeeReminder_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeReminder_OpenRowHeaderCompletedEventArgs)
    
    ''' <summary>
    ''' The EmployeeSalary group has five signatures. Alongside the usual three it adds
    ''' OpenRowRekening and OpenRowDetil, each with its own args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployeeSalary_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeSalary_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployeeSalary_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeSalary_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployeeSalary_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeSalary_SaveCompletedEventArgs)
    
    ''' <summary>
    ''' This delegate and OpenRowrekening under uiMstEmployee are separate types because their
    ''' prefixes differ. VB identifiers are case-insensitive, so the differing capitalization alone
    ''' would not make two names distinct.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployeeSalary_OpenRowRekeningCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeSalary_OpenRowRekeningCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployeeSalary_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeSalary_OpenRowDetilCompletedEventArgs)
    
    ''' <summary>
    ''' The EmployeeShift group has six signatures, including OpenRowFind and OpenRowDetilTemp
    ''' alongside the usual operations.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployeeShift_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeShift_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployeeShift_OpenRowFindCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeShift_OpenRowFindCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployeeShift_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeShift_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployeeShift_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeShift_SaveCompletedEventArgs)
    
    ''' <summary>
    ''' OpenRowDetilTemp and OpenRowDetil have separate delegate types, so a handler typed for one
    ''' cannot be assigned where the other is expected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployeeShift_OpenRowDetilTempCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeShift_OpenRowDetilTempCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployeeShift_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeShift_OpenRowDetilCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployeeTraining_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeTraining_DeleteRowCompletedEventArgs)
    
    ''' <summary>
    ''' OpenRowHeader1 keeps its name as it stands. It is a distinct type from OpenRowHeader in the
    ''' same group even where both args classes expose the same members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployeeTraining_OpenRowHeader1CompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeTraining_OpenRowHeader1CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployeeTraining_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeTraining_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployeeTraining_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeTraining_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployeeTraining_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeTraining_OpenRowDetilCompletedEventArgs)
    
    ''' <summary>
    ''' EmployeeType follows the same four-signature pattern as Departement, with OpenRowDetil
    ''' declared after Save.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployeeType_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeType_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployeeType_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeType_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployeeType_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeType_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployeeType_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeType_OpenRowDetilCompletedEventArgs)
    
    ''' <summary>
    ''' The uiMstEmployee group holds sixteen signatures, the most of any prefix in this file. They
    ''' cover mutation, family, contract, training, work, relation and rekening reads as well as the
    ''' two saves.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployee_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_DeleteRowCompletedEventArgs)
    
    ''' <summary>
    ''' MutationSave and SaveSal each get their own completion type, separate from Save. A handler
    ''' written for Save cannot be attached to either of them without a conversion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployee_MutationSaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_MutationSaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployee_OpenRowFamilyCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowFamilyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployee_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowDetilCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployee_OpenRowContractCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowContractCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployee_OpenRowHeaderMutationCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowHeaderMutationCompletedEventArgs)
    
    ''' <summary>
    ''' OpenRowMutationdetil, OpenRowMutation and OpenRowHeaderMutation are three unrelated types
    ''' despite the shared word. Each needs a handler of its own exact signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployee_OpenRowMutationdetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowMutationdetilCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployee_OpenRowMutationCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowMutationCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployee_OpenRowTrainingExpCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowTrainingExpCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployee_SaveSalCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_SaveSalCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployee_OpenRowWorkExpCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowWorkExpCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployee_OpenRowRelationCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowRelationCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployee_OpenRowrekeningCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowrekeningCompletedEventArgs)
    
    ''' <summary>
    ''' The args class for this delegate is declared last in this file.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployee_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployee_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_SaveCompletedEventArgs)
    
    ''' <summary>
    ''' The args class for this delegate is declared below and has the same Result and dataset
    ''' members as OpenRowHeader's. It remains a separate type, so the two are not interchangeable.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstEmployee_OpenRowHeader1CompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowHeader1CompletedEventArgs)
    
    ''' <summary>
    ''' Grade repeats the four-signature layout, with its own args types for DeleteRow,
    ''' OpenRowDetil, OpenRowHeader and Save.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstGrade_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGrade_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstGrade_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGrade_OpenRowDetilCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstGrade_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGrade_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstGrade_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGrade_SaveCompletedEventArgs)
    
    ''' <summary>
    ''' GroupSchema, Location, PKP, PTKP and Race each declare the three-signature set. Overtime
    ''' adds OpenRowDetil.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstGroupSchema_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGroupSchema_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstGroupSchema_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGroupSchema_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")> _
    Public Delegate Sub uiMstGroupSchema_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGroupSchema_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstLocation_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstLocation_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstLocation_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstLocation_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstLocation_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstLocation_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstOvertime_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstOvertime_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstOvertime_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstOvertime_OpenRowDetilCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstOvertime_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstOvertime_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstOvertime_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstOvertime_SaveCompletedEventArgs)
    
    ''' <summary>
    ''' PKP and PTKP are distinct prefixes and produce distinct delegate and args types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstPKP_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstPKP_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstPKP_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstPKP_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstPKP_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstPKP_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstPTKP_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstPTKP_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstPTKP_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstPTKP_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstPTKP_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstPTKP_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstRace_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRace_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstRace_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRace_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstRace_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRace_SaveCompletedEventArgs)
    
    ''' <summary>
    ''' Recruitment has eight signatures, several with the same suffixes as uiMstEmployee (Family,
    ''' Detil, WorkExp, Relation, TrainingExp). Their args types differ by prefix, so employee
    ''' handlers cannot be reused here unless their parameter is widened to the base class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstRecruitment_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRecruitment_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstRecruitment_OpenRowFamilyCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRecruitment_OpenRowFamilyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstRecruitment_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRecruitment_OpenRowDetilCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstRecruitment_OpenRowWorkExpCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRecruitment_OpenRowWorkExpCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstRecruitment_OpenRowRelationCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRecruitment_OpenRowRelationCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstRecruitment_OpenRowTrainingExpCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRecruitment_OpenRowTrainingExpCompletedEventArgs)
    
    ''' <summary>
    ''' The args class for this delegate appears below with Result at element 0 and dataset at
    ''' element 1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstRecruitment_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRecruitment_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub uiMstRecruitment_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRecruitment_SaveCompletedEventArgs)
    
    ''' <summary>
    ''' From here the names carry no uiMst prefix but follow the same sender-plus-args pattern.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub GetpostingCompletedEventHandler(ByVal sender As Object, ByVal e As GetpostingCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub GetpayrollCompletedEventHandler(ByVal sender As Object, ByVal e As GetpayrollCompletedEventArgs)
    
    ''' <summary>
    ''' RetrieveAbsensiPOS keeps its name as it stands and has a completion type of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub RetrieveAbsensiPOSCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveAbsensiPOSCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub HelloWorldCompletedEventHandler(ByVal sender As Object, ByVal e As HelloWorldCompletedEventArgs)
    
    ''' <summary>
    ''' The four DataFill variants each have their own signature and args type, so a handler for one
    ''' cannot be assigned to another.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub DataFillCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub DataFillUserParamCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillUserParamCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub DataFillPageCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillPageCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
    Public Delegate Sub DataFillLimitCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillLimitCompletedEventArgs)
    
    ''' <summary>
    ''' Carries the reply of one completed asynchronous call. The base class keeps the error, the
    ''' cancelled flag and the caller's user state, and this class adds the raw results array with
    ''' typed accessors. DebuggerStepThrough makes the debugger step over these members, and
    ''' DesignerCategory("code") makes the IDE open the file as code.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstDepartement_OpenRowDetilCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply values in call order. The accessors below expect index 0 to hold a
        ''' Boolean and index 1 a DataSet.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Being Friend, this constructor can only be called by code in the same assembly. A
        ''' handler only consumes instances.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor records exception, cancelled and userState.
            ' RaiseExceptionIfNecessary consults them later.
            MyBase.New(exception, cancelled, userState)
            ' The array is stored as given, with no copy or length check. A Nothing or short array
            ' only fails when a property is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws before touching results when the call ended in error or was cancelled.
                ' AsyncCompletedEventArgs wraps the error in a TargetInvocationException and
                ' raises InvalidOperationException on cancellation.
                Me.RaiseExceptionIfNecessary
                ' CType from Object to Boolean unboxes a Boolean element. Under VB conversion
                ' rules a Nothing element yields False, so Result cannot tell a missing value from
                ' a False reply.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' Repeats the failure check independently, so reading dataset alone still throws
                ' on an error or cancellation.
                Me.RaiseExceptionIfNecessary
                ' For a reference type, CType succeeds only if the element is a DataSet or
                ' Nothing. Any other type throws InvalidCastException, and an array shorter than
                ' two elements throws IndexOutOfRangeException.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstDivision_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as the Departement args above: one array shared by both accessors.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' userState is whatever the caller passed when starting the call. It lets one handler tell
        ''' concurrent calls apart through the UserState property.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Nothing is cached beyond this reference, so every property read indexes the same
            ' stored array.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Each read of Result or dataset reruns this check. Reading both properties checks
                ' the base state twice, with the same outcome each time.
                Me.RaiseExceptionIfNecessary
                ' For example, a reply array {True, ds} gives Result = True, while {False,
                ' Nothing} gives Result = False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' With the {True, ds} example this returns ds itself, and with {False, Nothing} it
                ' returns Nothing, so callers must test for Nothing before using the DataSet.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstDivision_OpenRowDetilCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout again: Result from element 0 and dataset from element 1.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' cancelled set to True makes both accessors throw InvalidOperationException even when a
        ''' results array was supplied.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' If the caller supplied Nothing for results on a successful call, the properties
            ' throw NullReferenceException at the indexing step.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' A handler that must not throw should test e.Error IsNot Nothing and e.Cancelled
                ' first, and only then read this property.
                Me.RaiseExceptionIfNecessary
                ' Only element 0 is read here, so a one-element array is enough for Result but not
                ' for dataset.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Element 1 is returned as the stored reference, so changes a handler makes to the
                ' DataSet are visible to anything else holding the same args object.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstEmployee_OpenRowHeader1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' A separate args type for OpenRowHeader1 with members identical to OpenRowHeader's below.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The exception parameter becomes the base Error property, which a handler can read
        ''' without triggering any throw.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The same array instance backs both properties for the lifetime of this object.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' This check runs before the array is touched, so on an error it raises the
                ' wrapped exception rather than an index or cast error.
                Me.RaiseExceptionIfNecessary
                ' A reply of {True, ds} gives True here. A boxed non-Boolean such as the string
                ' "True" would go through VB string conversion rather than a plain unbox.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the same element on each read, so repeated reads yield the same DataSet
                ' reference.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstRecruitment_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Args for Recruitment's OpenRowHeader, with the same Boolean-plus-DataSet layout as the
        ''' classes above.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend access keeps construction inside the assembly, where the results array is built
        ''' in the order the accessors assume.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The stored array is not validated, so a mismatch between its contents and the
            ' expected types surfaces only on property access.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws TargetInvocationException on error, whose InnerException holds the
                ' original failure, and InvalidOperationException on cancellation.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element converts to False here rather than throwing, so a handler
                ' cannot rely on Result alone to detect a missing reply.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns Nothing if element 1 is Nothing, and throws InvalidCastException if it
                ' holds anything other than a DataSet.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstEmployee_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Args for uiMstEmployee's OpenRowHeader, with members matching the OpenRowHeader1 class
        ''' above but of a distinct type.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The three base values are fixed at construction, so the outcome of
        ''' RaiseExceptionIfNecessary cannot change after the object is created.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the caller's array reference. Its length must be at least two for dataset to
            ' be readable.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Both accessors share this guard, so a handler that reads them inside a Try block
                ' can catch the wrapped failure in one place.
                Me.RaiseExceptionIfNecessary
                ' With {False, ds} this returns False while dataset still returns ds. The two
                ' elements are read independently, and neither depends on the other's value.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' Guard repeated for the DataSet accessor, matching every other property in this
                ' file.
                Me.RaiseExceptionIfNecessary
                ' Element 1 is cast with CType and returned unchanged. A reply array shorter than
                ' two elements throws IndexOutOfRangeException here even though Result succeeded.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
End Namespace
