' Declares the asynchronous completion plumbing for a web-service client in the wsUmr namespace:
' one handler delegate per remote operation, plus an event-args class that carries the outcome of
' the Getumrdtl call. When an asynchronous call finishes, a completion event typed by one of these
' delegates hands each subscriber a sender and an args object. The args class stores the raw
' result array with any error, the cancellation flag and the caller's user state, and exposes the
' first element as a Boolean only after checking that the call succeeded. Option Strict On forbids
' implicit narrowing, so every value read back from the Object array has to be converted
' explicitly.
Option Strict On
Option Explicit On


Namespace wsUmr
    
    ''' <summary>
    ''' Holds the outcome of one asynchronous Getumrdtl call. DebuggerStepThrough makes the debugger
    ''' step over its members instead of into them, and DesignerCategory("code") makes Visual Studio
    ''' open the class in the code editor rather than a designer surface.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetumrdtlCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw return values of the finished call, kept as Object because the array is filled
        ''' without type information; only element 0 is ever read, by Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend restricts construction to this assembly, so outside code can only receive these
        ''' args, never fabricate them. The base constructor stores exception, cancelled and
        ''' userState, which back the inherited Error, Cancelled and UserState properties that
        ''' Result checks before it touches the array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                ' Must run before the array is read. If the call was cancelled it throws
                ' InvalidOperationException, and if Error is set it throws
                ' TargetInvocationException with that error as the inner exception. Without it, a
                ' failed call would quietly surface whatever the array holds, or crash on a
                ' missing array with a less helpful exception.
                Me.RaiseExceptionIfNecessary
                ' The explicit CType is required under Option Strict. A Nothing in element 0
                ' converts to False, so a false answer and an empty reply look the same here. An
                ' empty array throws IndexOutOfRangeException, and a Nothing array throws
                ' NullReferenceException.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Each delegate below gives the signature that subscribers to one operation's completion event
    ''' must match: the sender raising the event, and an args object specific to that operation. To
    ''' add a handler for a new operation, add a matching pair of delegate and args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DataFillCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DataFillLimitCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillLimitCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DataFillPageCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillPageCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DataFillUserParamCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillUserParamCompletedEventArgs)
    
    ''' <summary>
    ''' The only delegate whose args type is declared in this file. Handlers should check e.Error or
    ''' e.Cancelled first, or read e.Result inside a Try block, because reading Result rethrows the
    ''' call's failure.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetumrdtlCompletedEventHandler(ByVal sender As Object, ByVal e As GetumrdtlCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub HelloWorldCompletedEventHandler(ByVal sender As Object, ByVal e As HelloWorldCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub RetrieveReportCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub RetrieveReportRekapDeptCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportRekapDeptCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub RetrieveReportRekapDeptOfficeCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportRekapDeptOfficeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub RetrieveReportRekapDeptOutletCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportRekapDeptOutletCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub Retrieve_log_loginCompletedEventHandler(ByVal sender As Object, ByVal e As Retrieve_log_loginCompletedEventArgs)
    
    ''' <summary>
    ''' The name keeps its mixed casing (Employeekop here, employeekop at OpenRowHeader below).
    ''' Subscribers must use these exact spellings, since the delegate names are distinct
    ''' identifiers that pair with differently named args types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub uiMstEmployeekop_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeekop_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub uiMstEmployeekop_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeekop_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub uiMstImplant_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstImplant_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub uiMstLocation_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstLocation_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub uiMstSection_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstSection_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub uiMstSection_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstSection_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub uiMstSection_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstSection_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub uiMstemployeekop_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstemployeekop_OpenRowHeaderCompletedEventArgs)
    
    ''' <summary>
    ''' The lowercase "imp" spelling differs from uiMstImplant_OpenRowHeader above. VB treats the
    ''' two as the same name ignoring case, but the suffixes keep the delegate types distinct, so no
    ''' name collision arises.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub uiMstimplant_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstimplant_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub uiMstimplant_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstimplant_OpenRowDetilCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub uiMstimplant_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstimplant_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub uiMstinstallment_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstinstallment_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub uiMstinstallment_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstinstallment_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub uiMstinstallment_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstinstallment_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub uiMstkoperasi_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstkoperasi_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub uiMstlocation_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstlocation_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub uiMstlocation_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstlocation_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub uiMstnpwp_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstnpwp_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub uiMstnpwp_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstnpwp_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub uiMstumr_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstumr_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub uiMstumr_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstumr_OpenRowDetilCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub uiMstumr_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstumr_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub uiMstumr_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstumr_SaveCompletedEventArgs)
    
    ''' <summary>
    ''' Like the others, this handler runs on the thread chosen by whoever raises the completion
    ''' event. Code that updates UI controls from inside it must not assume it is on the UI thread
    ''' unless that raiser marshals back to it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub uiMstunit_location_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstunit_location_OpenRowDetilCompletedEventArgs)
    
End Namespace
