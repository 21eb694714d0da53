' The wsCuti proxy's completion delegates and EventArgs, one pair per operation, holding only what
' the proxy's async calls construct.
Option Strict Off
Option Explicit On

Namespace wsreport

    ''' <summary>
    ''' Signature a HelloWorld completion handler must have: an Object sender and the matching
    ''' EventArgs. Any Sub with exactly these parameter types can be attached with AddHandler.
    ''' </summary>
    Public Delegate Sub HelloWorldCompletedEventHandler(ByVal sender As Object, ByVal e As HelloWorldCompletedEventArgs)

    Partial Public Class HelloWorldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Keeps the very array passed to the constructor, not a copy, so later writes the caller
        ''' makes into that array are visible through this field.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend limits construction to this assembly. The exception, cancelled and userState
        ''' arguments go to AsyncCompletedEventArgs, which exposes them read-only as Error,
        ''' Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Must run before anything else in the constructor. Once set, Error, Cancelled and
            ' UserState cannot change, because the base class offers no setters.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    ''' <summary>
    ''' Same shape as the other handlers in this namespace, but typed to DataFillCompletedEventArgs,
    ''' so a handler written for another operation's args does not match this delegate.
    ''' </summary>
    Public Delegate Sub DataFillCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillCompletedEventArgs)

    Partial Public Class DataFillCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' No argument is checked: a Nothing results array and a Nothing exception are both stored
        ''' as given.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    ''' <summary>
    ''' Handler for the DataFillPage completion. Every handler attached to one event receives the
    ''' same args object, so all of them see the same Error, Cancelled and UserState values.
    ''' </summary>
    Public Delegate Sub DataFillPageCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillPageCompletedEventArgs)

    Partial Public Class DataFillPageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' For example, passing Nothing, False and a token object yields Error Nothing, Cancelled
        ''' False and UserState equal to that token, so the caller can match the completion to its
        ''' request.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    ''' <summary>
    ''' Handler type for the DataFillLimit completion. It is a Sub, so a handler cannot hand a value
    ''' back through the delegate and must act on e directly.
    ''' </summary>
    Public Delegate Sub DataFillLimitCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillLimitCompletedEventArgs)

    Partial Public Class DataFillLimitCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Element types are not fixed by Object(): whatever the constructor receives, in whatever
        ''' order, is kept unchanged.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Cancelled True paired with a non-Nothing exception is accepted. The base class keeps
        ''' both, and its RaiseExceptionIfNecessary reports the exception first when a derived
        ''' member calls it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    ''' <summary>
    ''' Handler type for DataFillUserParam completions. As with every delegate here, sender is typed
    ''' Object, so a handler must cast it before using members of whatever raised the event.
    ''' </summary>
    Public Delegate Sub DataFillUserParamCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillUserParamCompletedEventArgs)

    Partial Public Class DataFillUserParamCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The assignment comes after the base call because VB requires MyBase.New to be the
            ' first statement of a constructor.
            Me.results = results
        End Sub
    End Class

    ''' <summary>
    ''' Changing this EventArgs type alters the delegate's signature, so every attached handler's
    ''' parameter list would have to change with it.
    ''' </summary>
    Public Delegate Sub uiTrnleave_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnleave_OpenRowHeaderCompletedEventArgs)

    Partial Public Class uiTrnleave_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Private, so code outside this class cannot read or replace the array reference once the
        ''' constructor has stored it.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    ''' <summary>
    ''' Handlers are invoked with whatever args object the raiser passes. Nothing here checks
    ''' whether e is Nothing, so raising the event with Nothing reaches handlers unchanged.
    ''' </summary>
    Public Delegate Sub uiTrnLeavedetail_OpenRowdetailCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnLeavedetail_OpenRowdetailCompletedEventArgs)

    Partial Public Class uiTrnLeavedetail_OpenRowdetailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' userState may be any object or Nothing. It is stored by reference and returned unchanged
        ''' through UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    ''' <summary>
    ''' Separate from the uiMstEmployee_OpenRowHeader handler below. A method taking one of the two
    ''' EventArgs types cannot serve the other, but one taking the shared base
    ''' AsyncCompletedEventArgs can serve both through VB's relaxed delegate conversion.
    ''' </summary>
    Public Delegate Sub uiMstEmployee_OpenRowHeader1CompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowHeader1CompletedEventArgs)

    Partial Public Class uiMstEmployee_OpenRowHeader1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Example: constructed with results {x}, Nothing, False and Nothing, the object has Error
        ''' Nothing and Cancelled False, and results holds that same one-element array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    Public Delegate Sub uiMstEmployee_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowHeaderCompletedEventArgs)

    Partial Public Class uiMstEmployee_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    Public Delegate Sub uiMstcuti_GetcutiNewCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstcuti_GetcutiNewCompletedEventArgs)

    Partial Public Class uiMstcuti_GetcutiNewCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' All four parameters are passed ByVal, but results is a reference type, so only the
        ''' reference is copied and the array contents stay shared with the caller.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    Public Delegate Sub uiMstcuti_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstcuti_OpenRowHeaderCompletedEventArgs)

    Partial Public Class uiMstcuti_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Because the exception argument is typed System.Exception, any exception subtype can be
        ''' recorded, and it surfaces unchanged through Error.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    ''' <summary>
    ''' Handler for uiMstcutiGenerate_OpenRowHeader. A delegate type alone defines no event, so it
    ''' does nothing until an Event declared with this type is raised.
    ''' </summary>
    Public Delegate Sub uiMstcutiGenerate_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstcutiGenerate_OpenRowHeaderCompletedEventArgs)

    Partial Public Class uiMstcutiGenerate_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    Public Delegate Sub uiMstleave_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstleave_OpenRowHeaderCompletedEventArgs)

    Partial Public Class uiMstleave_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' The constructor stops no work when cancelled is True; it only records the flag for
        ''' Cancelled to report.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    ''' <summary>
    ''' The args class is Partial Public, so handler code in other assemblies can receive it even
    ''' though only this assembly can create one.
    ''' </summary>
    Public Delegate Sub uiMstleave_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstleave_OpenRowDetilCompletedEventArgs)

    Partial Public Class uiMstleave_OpenRowDetilCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    ''' <summary>
    ''' Getyear handler. RemoveHandler takes out only the last added occurrence of a handler, which
    ''' matters when the same handler was attached more than once.
    ''' </summary>
    Public Delegate Sub GetyearCompletedEventHandler(ByVal sender As Object, ByVal e As GetyearCompletedEventArgs)

    Partial Public Class GetyearCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Performs no validation of its own, so an inconsistent combination such as an exception
        ''' together with a full results array is stored as given.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    ''' <summary>
    ''' Getleaveexpired completion handler. Handlers are called synchronously by whoever raises the
    ''' event, on that caller's thread, so a slow handler delays the raiser.
    ''' </summary>
    Public Delegate Sub GetleaveexpiredCompletedEventHandler(ByVal sender As Object, ByVal e As GetleaveexpiredCompletedEventArgs)

    Partial Public Class GetleaveexpiredCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    Public Delegate Sub GetcutiCompletedEventHandler(ByVal sender As Object, ByVal e As GetcutiCompletedEventArgs)

    Partial Public Class GetcutiCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    Public Delegate Sub uiMstemployeeleave_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstemployeeleave_OpenRowHeaderCompletedEventArgs)

    Partial Public Class uiMstemployeeleave_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    Public Delegate Sub uiTrnleave_OpenRowapprovalCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnleave_OpenRowapprovalCompletedEventArgs)

    Partial Public Class uiTrnleave_OpenRowapprovalCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    Public Delegate Sub uiMstEmployee_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_SaveCompletedEventArgs)

    Partial Public Class uiMstEmployee_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    ''' <summary>
    ''' Handler for uiMstcuti_Save completions. A handler attached twice is invoked twice, because
    ''' combining delegates keeps duplicates.
    ''' </summary>
    Public Delegate Sub uiMstcuti_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstcuti_SaveCompletedEventArgs)

    Partial Public Class uiMstcuti_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    Public Delegate Sub uiMstleave_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstleave_SaveCompletedEventArgs)

    Partial Public Class uiMstleave_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    Public Delegate Sub uiMstcuti_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstcuti_OpenRowDetilCompletedEventArgs)

    Partial Public Class uiMstcuti_OpenRowDetilCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The field accepts one element or many, an empty array or Nothing; no length is enforced
        ''' at construction.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    ''' <summary>
    ''' Handler for uiMstleave_DeleteRow completions. Several handlers can be combined, and they run
    ''' in the order they were added, all with the same sender and e.
    ''' </summary>
    Public Delegate Sub uiMstleave_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstleave_DeleteRowCompletedEventArgs)

    Partial Public Class uiMstleave_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    Public Delegate Sub uiMstemployeeleave_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstemployeeleave_SaveCompletedEventArgs)

    Partial Public Class uiMstemployeeleave_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    Public Delegate Sub uiTrnleave_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnleave_SaveCompletedEventArgs)

    Partial Public Class uiTrnleave_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Me.results names the field, while the bare results names the parameter that shadows
            ' it. Dropping Me would assign the parameter to itself and leave the field Nothing.
            Me.results = results
        End Sub
    End Class

    Public Delegate Sub uiMstcuti_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstcuti_DeleteRowCompletedEventArgs)

    Partial Public Class uiMstcuti_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    ''' <summary>
    ''' uiTrnleave_DeleteRow handler. Raising an event declared with this type while no handler is
    ''' attached does nothing in VB, because RaiseEvent checks for an empty handler list.
    ''' </summary>
    Public Delegate Sub uiTrnleave_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnleave_DeleteRowCompletedEventArgs)

    Partial Public Class uiTrnleave_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    Public Delegate Sub uiMstemployeeleave_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstemployeeleave_OpenRowDetilCompletedEventArgs)

    Partial Public Class uiMstemployeeleave_OpenRowDetilCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    ''' <summary>
    ''' Handler for uiTrnleave_Approval completions. It is a separate type from the
    ''' uiTrnleave_unApproval handler that follows, so each event keeps its own handler list.
    ''' </summary>
    Public Delegate Sub uiTrnleave_ApprovalCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnleave_ApprovalCompletedEventArgs)

    Partial Public Class uiTrnleave_ApprovalCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    Public Delegate Sub uiTrnleave_unApprovalCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnleave_unApprovalCompletedEventArgs)

    Partial Public Class uiTrnleave_unApprovalCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    Public Delegate Sub RetrieveRptPegawaiCutiCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveRptPegawaiCutiCompletedEventArgs)

    Partial Public Class RetrieveRptPegawaiCutiCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Stores exactly what it is given. For example, results Nothing, an exception ex and
        ''' cancelled False leave Error = ex, Cancelled False and a Nothing field.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    Public Delegate Sub RetrieveRptPegawaiCutidetilCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveRptPegawaiCutidetilCompletedEventArgs)

    Partial Public Class RetrieveRptPegawaiCutidetilCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Takes the same four arguments as every other constructor here, so all the completion
        ''' classes are filled in the same way by their caller.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

End Namespace
