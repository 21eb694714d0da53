' The proxy's completion delegates that Reference.vb lacks, in the generated shape (one per
' operation, taking its EventArgs from Reference.vb).
Namespace wspkwt
    ''' <summary>
    ''' GeneratedCodeAttribute is metadata only: it names the generating tool and changes nothing at
    ''' run time. Every delegate below carries it in the same form.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub DataFillPageCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillPageCompletedEventArgs)
    ''' <summary>
    ''' Delegate types compile to sealed classes with Invoke, BeginInvoke and EndInvoke, so each
    ''' line here defines a full type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub HelloWorldCompletedEventHandler(ByVal sender As Object, ByVal e As HelloWorldCompletedEventArgs)
    ''' <summary>
    ''' A method taking Program_OpenRowGroupCompletedEventArgs fits only this delegate, because each
    ''' operation's EventArgs is a separate type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub Program_OpenRowGroupCompletedEventHandler(ByVal sender As Object, ByVal e As Program_OpenRowGroupCompletedEventArgs)
    ''' <summary>
    ''' Renaming a delegate here breaks compilation wherever an event or handler is declared with
    ''' it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub Program_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As Program_OpenRowHeaderCompletedEventArgs)
    ''' <summary>
    ''' sender is typed Object, so a handler that needs the raising object must cast it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub Program_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As Program_SaveCompletedEventArgs)
    ''' <summary>
    ''' Delegates are multicast: several handlers can be attached to one event, and they run in the
    ''' order added.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstGroup_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGroup_DeleteRowCompletedEventArgs)
    ''' <summary>
    ''' If one attached handler throws, the handlers after it in the list do not run.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstGroup_OpenRowProgramCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGroup_OpenRowProgramCompletedEventArgs)
    ''' <summary>
    ''' Both parameters are ByVal, so a handler cannot swap the caller's e for another object,
    ''' though it can change members of e.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstGroup_OpenRowUserCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGroup_OpenRowUserCompletedEventArgs)
    ''' <summary>
    ''' The delegate's name ties it to uiMstGroup_Program_Save. Its EventArgs must exist under the
    ''' matching name, or this line fails to compile.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstGroup_Program_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGroup_Program_SaveCompletedEventArgs)
    ''' <summary>
    ''' Public access lets code outside namespace wspkwt declare handlers of this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstProgram_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstProgram_DeleteRowCompletedEventArgs)
    ''' <summary>
    ''' uiMstRekanan_Save is the only operation here with that prefix, and its handler type stays
    ''' independent of the others.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstRekanan_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRekanan_SaveCompletedEventArgs)
    ''' <summary>
    ''' uiMstUserProgram_Save and uiMstUser_Save below have separate delegates despite the shared
    ''' prefix.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstUserProgram_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstUserProgram_SaveCompletedEventArgs)
    ''' <summary>
    ''' The uiMstUser operations run from here to uiMstUser_Save and cover opening, saving and
    ''' deleting.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstUser_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstUser_DeleteRowCompletedEventArgs)
    ''' <summary>
    ''' Each OpenRow delegate in this group names a different EventArgs type, and none share an
    ''' argument class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstUser_OpenRowBranchCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstUser_OpenRowBranchCompletedEventArgs)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstUser_OpenRowGroupCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstUser_OpenRowGroupCompletedEventArgs)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstUser_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstUser_OpenRowHeaderCompletedEventArgs)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstUser_OpenRowProgramCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstUser_OpenRowProgramCompletedEventArgs)
    ''' <summary>
    ''' Adding an operation means adding a line in this same shape with its own EventArgs type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstUser_OpenRowRegionCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstUser_OpenRowRegionCompletedEventArgs)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstUser_OpenRowStrukturunitCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstUser_OpenRowStrukturunitCompletedEventArgs)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiMstUser_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstUser_SaveCompletedEventArgs)
    ''' <summary>
    ''' The two uiTrnOvertimedetail delegates differ only in operation and EventArgs, so Master and
    ''' approval need distinct handlers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnOvertimedetail_OpenRowMasterCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnOvertimedetail_OpenRowMasterCompletedEventArgs)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnOvertimedetail_OpenRowapprovalCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnOvertimedetail_OpenRowapprovalCompletedEventArgs)
    ''' <summary>
    ''' The uiTrnpkwt delegates run from here through uiTrnpkwt_unApproval and cover approval,
    ''' opening and the save variants.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnpkwt_ApprovalCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnpkwt_ApprovalCompletedEventArgs)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnpkwt_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnpkwt_OpenRowHeaderCompletedEventArgs)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnpkwt_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnpkwt_SaveCompletedEventArgs)
    ''' <summary>
    ''' Savecommit, Savenew and Savesalary are separate operations, so a handler for one cannot be
    ''' attached to another's event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnpkwt_SavecommitCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnpkwt_SavecommitCompletedEventArgs)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnpkwt_SavenewCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnpkwt_SavenewCompletedEventArgs)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnpkwt_SavesalaryCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnpkwt_SavesalaryCompletedEventArgs)
    ''' <summary>
    ''' uiTrnpkwt_unApproval keeps its lower-case u. VB resolves names without regard to case.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnpkwt_unApprovalCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnpkwt_unApprovalCompletedEventArgs)
    ''' <summary>
    ''' uiTrnpkwtdetail_DeleteRow is the only delete for the detail screen among these delegates.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnpkwtdetail_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnpkwtdetail_DeleteRowCompletedEventArgs)
    ''' <summary>
    ''' uiTrnpkwtdetail_OpenRowdetail and uiTrnpkwtsalary_OpenRowdetail differ only by prefix, so
    ''' each keeps its own EventArgs type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnpkwtdetail_OpenRowdetailCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnpkwtdetail_OpenRowdetailCompletedEventArgs)
    ''' <summary>
    ''' A handler for this event must take uiTrnpkwtsalary_OpenRowdetailCompletedEventArgs exactly,
    ''' not the detail screen's type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub uiTrnpkwtsalary_OpenRowdetailCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnpkwtsalary_OpenRowdetailCompletedEventArgs)
End Namespace
