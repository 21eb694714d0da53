' Declares the callback shapes and result carriers for the asynchronous calls of a SOAP
' web-service client in the wspasal namespace. Each delegate takes the sender and an event-args
' object for one remote operation, so a subscriber to that operation's completion event receives
' the outcome once the call finishes. The two argument classes here carry that outcome: whoever
' finishes the call builds one from the raw results array plus any error, cancel flag and caller
' token, and the handler then reads Result. Reading Result first checks the error and cancel
' state, so a failed or cancelled call surfaces as an exception rather than as a value.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wspasal

    ''' <summary>
    ''' Handler signature for the uiMstUser_Save completion event. Like every delegate below, it
    ''' passes the raising object as sender and an event-args value tied to that one operation, so
    ''' handlers for different operations are not interchangeable even when their shapes look alike.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub uiMstUser_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstUser_SaveCompletedEventArgs)

    '''<summary>
    '''The HelloWorld operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub HelloWorldCompletedEventHandler(ByVal sender As Object, ByVal e As HelloWorldCompletedEventArgs)

    '''<summary>
    '''The DataFill operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DataFillCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillCompletedEventArgs)

    '''<summary>
    '''The DataFillUserParam operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DataFillUserParamCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillUserParamCompletedEventArgs)

    '''<summary>
    '''The DataFillLimit operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DataFillLimitCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillLimitCompletedEventArgs)

    '''<summary>
    '''The DataFillPage operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DataFillPageCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillPageCompletedEventArgs)

    '''<summary>
    '''The uiMstUser_DeleteRow operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub uiMstUser_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstUser_DeleteRowCompletedEventArgs)

    '''<summary>
    '''The Getwarning operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetwarningCompletedEventHandler(ByVal sender As Object, ByVal e As GetwarningCompletedEventArgs)

    '''<summary>
    '''The Program_Save operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub Program_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As Program_SaveCompletedEventArgs)

    '''<summary>
    '''The uiMstUserProgram_Save operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub uiMstUserProgram_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstUserProgram_SaveCompletedEventArgs)

    '''<summary>
    '''The uiMstProgram_DeleteRow operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub uiMstProgram_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstProgram_DeleteRowCompletedEventArgs)

    '''<summary>
    '''The uiRenroVex_DeleteRow operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub uiRenroVex_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiRenroVex_DeleteRowCompletedEventArgs)

    '''<summary>
    '''The uiMstGroup_DeleteRow operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub uiMstGroup_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGroup_DeleteRowCompletedEventArgs)

    '''<summary>
    '''The uiMstGroup_Program_Save operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub uiMstGroup_Program_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGroup_Program_SaveCompletedEventArgs)

    '''<summary>
    '''The uiMstGroup_OpenRowProgram operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub uiMstGroup_OpenRowProgramCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGroup_OpenRowProgramCompletedEventArgs)

    '''<summary>
    '''The uiMstGroup_OpenRowUser operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub uiMstGroup_OpenRowUserCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGroup_OpenRowUserCompletedEventArgs)

    '''<summary>
    '''The TrnWarning_letter_DeleteRow operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub TrnWarning_letter_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As TrnWarning_letter_DeleteRowCompletedEventArgs)

    '''<summary>
    '''The uiPasal_OpenRowHeader operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub uiPasal_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiPasal_OpenRowHeaderCompletedEventArgs)

    '''<summary>
    '''The uiPasalDetil_OpenRowdetail operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub uiPasalDetil_OpenRowdetailCompletedEventHandler(ByVal sender As Object, ByVal e As uiPasalDetil_OpenRowdetailCompletedEventArgs)

    '''<summary>
    '''The uiPasal_Save operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub uiPasal_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiPasal_SaveCompletedEventArgs)

    '''<summary>
    '''The uiMstUser_OpenRowHeader operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub uiMstUser_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstUser_OpenRowHeaderCompletedEventArgs)

    '''<summary>
    '''The uiMstUser_OpenRowProgram operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub uiMstUser_OpenRowProgramCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstUser_OpenRowProgramCompletedEventArgs)

    '''<summary>
    '''The uiMstUser_OpenRowStrukturunit operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub uiMstUser_OpenRowStrukturunitCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstUser_OpenRowStrukturunitCompletedEventArgs)

    '''<summary>
    '''The uiMstUser_OpenRowBranch operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub uiMstUser_OpenRowBranchCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstUser_OpenRowBranchCompletedEventArgs)

    '''<summary>
    '''The uiMstUser_OpenRowGroup operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub uiMstUser_OpenRowGroupCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstUser_OpenRowGroupCompletedEventArgs)

    '''<summary>
    '''The uiMstUser_OpenRowRegion operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub uiMstUser_OpenRowRegionCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstUser_OpenRowRegionCompletedEventArgs)

    '''<summary>
    '''The uiTrnkkuwtletter_OpenRowHeader operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub uiTrnkkuwtletter_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnkkuwtletter_OpenRowHeaderCompletedEventArgs)

    '''<summary>
    '''The uiTrnPasal_OpenRowHeader operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub uiTrnPasal_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnPasal_OpenRowHeaderCompletedEventArgs)

    '''<summary>
    '''The uiTrnPasalDetil_OpenRowdetail operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub uiTrnPasalDetil_OpenRowdetailCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnPasalDetil_OpenRowdetailCompletedEventArgs)

    '''<summary>
    '''The uiMstWelviren2_Save operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub uiMstWelviren2_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstWelviren2_SaveCompletedEventArgs)

    '''<summary>
    '''The uiTrnWarningletter_Save operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub uiTrnWarningletter_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnWarningletter_SaveCompletedEventArgs)

    '''<summary>
    '''The Getdeptname operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetdeptnameCompletedEventHandler(ByVal sender As Object, ByVal e As GetdeptnameCompletedEventArgs)

    '''<summary>
    '''The getempname operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub getempnameCompletedEventHandler(ByVal sender As Object, ByVal e As getempnameCompletedEventArgs)

    '''<summary>
    '''The Getdept operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetdeptCompletedEventHandler(ByVal sender As Object, ByVal e As GetdeptCompletedEventArgs)

    '''<summary>
    '''The Program_OpenRowHeader operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub Program_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As Program_OpenRowHeaderCompletedEventArgs)

    '''<summary>
    '''The Program_OpenRowGroup operation completed.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub Program_OpenRowGroupCompletedEventHandler(ByVal sender As Object, ByVal e As Program_OpenRowGroupCompletedEventArgs)

    '''<summary>
    '''Provides data for the <see cref="uiMstGroup_DeleteRowCompletedEventHandler"/> event.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class uiMstGroup_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the raw return values of the remote call in the order they came back, and Result
        ''' reads only the first slot. The array reference passed to the constructor is stored as
        ''' is, so changes made to that array after construction show through here.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' This constructor is Friend, so only code in the same assembly can build these arguments.
        ''' The error, cancel flag and user state go to the base class, which exposes them as Error,
        ''' Cancelled and UserState for handlers to inspect before they touch Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor must receive the exception and the cancel flag, because
            ' RaiseExceptionIfNecessary in Result relies on exactly those stored values.
            MyBase.New(exception, cancelled, userState)
            ' No check is made here. A Nothing or empty array is accepted and only fails later,
            ' when Result indexes into it.
            Me.results = results
        End Sub

        ''' <summary>
        ''' Returns the Boolean outcome of the group delete call. A handler should test Error and
        ''' Cancelled first, or be ready to catch, because in those cases the getter throws instead
        ''' of returning False.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws a TargetInvocationException wrapping Error when the call failed, or an
                ' InvalidOperationException when it was cancelled. For example, building with an
                ' exception set and cancelled False makes every read of Result throw, with the
                ' original exception as InnerException. Execution reaches the cast below only when
                ' both are clear.
                Me.RaiseExceptionIfNecessary()
                ' Converts the first slot with Visual Basic conversion rules: a boxed True gives
                ' True, a Nothing slot gives False, and a value that cannot be converted raises
                ' InvalidCastException. A Nothing results array raises NullReferenceException
                ' here, and a zero-length one raises IndexOutOfRangeException.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    '''<summary>
    '''Provides data for the <see cref="uiMstUser_DeleteRowCompletedEventHandler"/> event.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class uiMstUser_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' This field has the same layout as the results field in the group delete arguments. The
        ''' two classes share no base beyond AsyncCompletedEventArgs, so a layout change in one is
        ''' not picked up by the other.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' For a call that finished normally, the expected inputs are a one-element array holding a
        ''' Boolean, no exception and cancelled False. For example, New({False}, Nothing, False,
        ''' token) yields Result False and UserState token.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' UserState lets a handler match this completion to the call that started it when
            ' several user deletes are pending, since the delegate itself carries no request
            ' identity.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Reads the user delete outcome. Each read repeats the error and cancel check, so no value
        ''' is cached and a failed call throws the same way on every read.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                ' When Cancelled is True and Error is Nothing, this raises
                ' InvalidOperationException. When both are set, the error takes precedence and a
                ' TargetInvocationException is raised.
                Me.RaiseExceptionIfNecessary()
                ' Index 0 is the only slot used, and any further elements of results are ignored.
                ' A boxed Boolean passes through unchanged, while a string such as "True" is
                ' parsed by Visual Basic conversion.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class
End Namespace
