' Carries the outcomes of asynchronous web service calls back to their callers through the
' event-based async pattern. For each operation, a completed-event-args class holds the raw result
' array from the SOAP client, and a matching delegate type defines the handler signature that
' subscribers attach to. The caller builds an args object when the call finishes, passing the
' results, any exception, the cancellation flag and the caller's state token, and then raises the
' event. Reading Result first checks the base class's error and cancellation state, so a handler
' should test Error or Cancelled first, or be ready for an exception. Each Result shown reads only
' the first array element, as a Boolean.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class GetblthCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Holds the reference to the array that was passed in, not a copy, because arrays are
    ''' reference types. If the owner of that array changes it later, the change shows through
    ''' Result.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend scope keeps construction inside this assembly, so outside code only receives
    ''' instances through the completed event. The exception and cancelled arguments go to the base
    ''' class, which later decides whether Result may be read.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' The base constructor stores Error, Cancelled and UserState, which is the state
        ' RaiseExceptionIfNecessary checks on every Result read.
        MyBase.New(exception, cancelled, userState)
        ' No check is made here: a Nothing or empty array is accepted, and it fails only later,
        ' when Result indexes element 0.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Boolean
        Get
            ' If Error is set, this throws a TargetInvocationException that wraps it; if the call
            ' was cancelled, it throws InvalidOperationException. Without this guard a handler
            ' could read a value from a failed or abandoned call.
            Me.RaiseExceptionIfNecessary
            ' Only element 0 is used, so for results {True, 5} Result is True and the rest is
            ' ignored. CType turns a Nothing element into False, and an empty array raises
            ' IndexOutOfRangeException.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub GetblthCompletedEventHandler(ByVal sender As Object, ByVal e As GetblthCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class GetlemburCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The same shared-reference array as in the other completed-args classes; this class has no
    ''' other storage of its own.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Takes the same four values in the same order as its siblings, so code that raises the
    ''' completed event for this operation can pass them through unchanged.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' Runs first so that the error and cancellation flags exist before any handler can reach
        ' Result.
        MyBase.New(exception, cancelled, userState)
        ' Stored as given. A Nothing array here makes the later Result read fail with
        ' NullReferenceException instead of returning a value.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Boolean
        Get
            ' The checks run on every read, not once, so a handler that catches the exception and
            ' reads Result again gets the same exception.
            Me.RaiseExceptionIfNecessary
            ' For example, results {False} gives False. The Boolean is unboxed from the Object
            ' element, and under Option Strict Off a convertible element such as the string "True"
            ' would also be accepted.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub GetlemburCompletedEventHandler(ByVal sender As Object, ByVal e As GetlemburCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class GetmppCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Kept Private, so the only way to read the payload is the guarded Result property below.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend constructor with the same signature as its sibling classes. UserState lets one
    ''' handler tell apart several calls to this operation that are in flight at once.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' Hands exception, cancelled and userState to AsyncCompletedEventArgs, whose Error,
        ' Cancelled and UserState properties then expose them read-only.
        MyBase.New(exception, cancelled, userState)
        ' After construction the array is never reassigned; Result only reads from it.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Boolean
        Get
            ' Guards the read, so a failed call surfaces as an exception from this property and
            ' never as a False that would look like a real answer.
            Me.RaiseExceptionIfNecessary
            ' Reads the first slot. A call that failed or was cancelled never reaches this line,
            ' because the guard above has already thrown.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub GetmppCompletedEventHandler(ByVal sender As Object, ByVal e As GetmppCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class GetGajidtlCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The raw, untyped result slots for this operation; Result gives the typed view of the first
    ''' slot.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Matches the layout of the other completed-args constructors. The cancelled flag set here is
    ''' what makes Result throw InvalidOperationException instead of returning a value.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' Must run before the field assignment, because VB requires MyBase.New to be the first
        ' statement of a derived constructor.
        MyBase.New(exception, cancelled, userState)
        ' Stores the array reference as it was passed, so the caller keeps the same array the args
        ' expose.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Boolean
        Get
            ' Throws if Error is set or the call was cancelled, and returns normally only after a
            ' successful completion.
            Me.RaiseExceptionIfNecessary
            ' The Boolean comes from results(0) alone. An empty array throws
            ' IndexOutOfRangeException, and a Nothing element becomes False.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub GetGajidtlCompletedEventHandler(ByVal sender As Object, ByVal e As GetGajidtlCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub DataFillCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub DataFillLimitCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillLimitCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub DataFillPageCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillPageCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub DataFillUserParamCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillUserParamCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub GetpayrollCompletedEventHandler(ByVal sender As Object, ByVal e As GetpayrollCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub HelloWorldCompletedEventHandler(ByVal sender As Object, ByVal e As HelloWorldCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub RetrieveReportAbsenCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportAbsenCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub RetrieveReportnonAbsenCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportnonAbsenCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub RetrieveReportnonsalaryCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportnonsalaryCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiInputAbsen_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiInputAbsen_OpenRowHeaderCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiInputabsen_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiInputabsen_OpenRowDetilCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiInputabsen_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiInputabsen_SaveCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiMstAbsen_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstAbsen_OpenRowDetilCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiMstAbsen_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstAbsen_OpenRowHeaderCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiMstAbsen_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstAbsen_SaveCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiMstAsuransi_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstAsuransi_DeleteRowCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiMstAsuransi_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstAsuransi_SaveCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiMstMpp_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstMpp_DeleteRowCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiMstMpp_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstMpp_OpenRowHeaderCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiMstMpp_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstMpp_SaveCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiMstPremi_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstPremi_OpenRowDetilCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiMstPremi_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstPremi_OpenRowHeaderCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiMstPremi_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstPremi_SaveCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiMstSalary_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstSalary_DeleteRowCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiMstSalary_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstSalary_SaveCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiMstUpload_SaveAbsenCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstUpload_SaveAbsenCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiMstasuransi_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstasuransi_OpenRowHeaderCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiMstgaji_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstgaji_DeleteRowCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiMstgaji_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstgaji_OpenRowDetilCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiMstgaji_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstgaji_OpenRowHeaderCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiMstgaji_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstgaji_SaveCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiMstlembur_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstlembur_OpenRowDetilCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiMstlembur_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstlembur_SaveCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiMstsalary_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstsalary_OpenRowHeaderCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiMstinsentif_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstinsentif_OpenRowHeaderCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiMstinsentif_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstinsentif_OpenRowDetilCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub uiMstinsentif_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstinsentif_SaveCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745")>  _
Public Delegate Sub RetrieveReportInsentifCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportInsentifCompletedEventArgs)
