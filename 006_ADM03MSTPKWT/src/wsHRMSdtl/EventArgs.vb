' The completion arguments of wsHRMSdtl's asynchronous calls that Reference.vb lacks (its
' delegates in Reference.EventHandlers.vb name them), in the generated shape: Result is the call's return value.
Option Strict Off
Option Explicit On

Namespace wsHRMSdtl

    ''' <summary>
    ''' Carries the outcome of asynchronous wsHRMSdtl calls back to completion handlers, one
    ''' AsyncCompletedEventArgs subclass per call, every one with the same body. The code that
    ''' finishes a call passes in the raw results array together with any exception, the
    ''' cancellation flag and the caller's user state; the base class keeps the last three and this
    ''' class keeps the array. Result reads the first array element as a Boolean, but only after
    ''' RaiseExceptionIfNecessary, so a handler should test Error and Cancelled before reading
    ''' Result or be ready to catch what it throws. Nothing is checked at construction; a missing or
    ''' short array only fails when Result is read.
    ''' </summary>
    Public Class uiMstEmployeeShift_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same layout as the class above; only the type name differs, so each completion gets its own
    ''' distinct argument type.
    ''' </summary>
    Public Class uiMstEmployeeTraining_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        ''' <summary>
        ''' Friend, so only code inside this assembly can build these arguments; handlers elsewhere
        ''' only receive them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws instead of returning when the call failed or was cancelled; on failure
                ' the TargetInvocationException it raises carries the original exception as its
                ' inner exception.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    Public Class uiMstEmployeeTraining_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        ''' <summary>
        ''' The array is stored as passed, not copied, so Result reflects whatever its first element
        ''' holds at the moment it is read.
        ''' </summary>
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' Must run before the conversion below; without it a failed call whose array is
                ' Nothing would surface as a NullReferenceException instead of the real error.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for a delete call; the Boolean in Result is whatever the service
    ''' returned as element 0.
    ''' </summary>
    Public Class uiMstEmployeeType_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' A cancelled call makes this throw InvalidOperationException, so reading Result
                ' after a cancel never yields False quietly.
                Me.RaiseExceptionIfNecessary()
                ' CType turns a Nothing element into False, so a service reply with no value reads
                ' the same as an explicit False.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    Public Class uiMstEmployeeType_OpenRowDetilCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        ''' <summary>
        ''' The base constructor keeps exception, cancelled and userState; they come back as Error,
        ''' Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Example: a boxed Integer 1 in element 0 converts to True and a boxed 0 to False,
                ' since CType maps any non-zero number to True.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holds no state of its own besides the results array; everything else lives in the base
    ''' class.
    ''' </summary>
    Public Class uiMstEmployeeType_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        ''' <summary>
        ''' VB requires MyBase.New as the first statement here, so the base fields are set before
        ''' the array is stored.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Only element 0 is read; any further elements in the array are ignored by this
                ' property.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same body as the other classes in this namespace; a change to the conversion rule has to be
    ''' made in every one of them.
    ''' </summary>
    Public Class uiMstEmployee_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' Reading Result is the point where a failed delete surfaces as an exception;
                ' testing Error first avoids that throw.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for the OpenRowHeader1 call; the shape matches the OpenRowHeader class
    ''' below it.
    ''' </summary>
    Public Class uiMstEmployee_OpenRowHeader1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' If results is an empty array, this line throws IndexOutOfRangeException when
                ' Result is read, not when the arguments are built.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Result is the Boolean reply of the call; any data the call fills in is not exposed by this
    ''' class.
    ''' </summary>
    Public Class uiMstEmployee_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' Error is checked on every read because nothing is cached; a second read after a
                ' failure throws again.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for a save call; the constructor does no validation of the array it
    ''' receives.
    ''' </summary>
    Public Class uiMstEmployee_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' A string element such as "True" or "false" converts by its text; a string like
                ' "abc" makes this line throw InvalidCastException.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The type name uses lower-case "pkwt"; it is a separate type from
    ''' uiMstPkwt_SaveCompletedEventArgs further down.
    ''' </summary>
    Public Class uiMstEmployeepkwt_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws when Cancelled is True, even if the array holds a usable value.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for a delete call, with the same one-element Boolean result as the
    ''' rest.
    ''' </summary>
    Public Class uiMstGrade_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        ''' <summary>
        ''' userState is handed to the base unchanged, so a handler can match this completion to the
        ''' call that started it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Example: a boxed Double 0.0 gives False and 2.5 gives True; only an exact zero
                ' counts as False.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape as the other OpenRowDetil arguments in this file.
    ''' </summary>
    Public Class uiMstGrade_OpenRowDetilCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' Must stay ahead of the indexing below so that an error reported by the call wins
                ' over any array problem.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Result is read-only with no setter, so a handler cannot alter the outcome it was given.
    ''' </summary>
    Public Class uiMstGrade_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' A Boolean element is returned as is; the conversion only matters for other
                ' element types.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for a save call; results may be Nothing when the call failed, which
    ''' this class tolerates until Result is read.
    ''' </summary>
    Public Class uiMstGrade_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Error, Cancelled and UserState come from this base call; this class adds nothing to
            ' them.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' With results set to Nothing and no error recorded, this line throws
                ' NullReferenceException.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for a delete call; identical in body to the other DeleteRow classes.
    ''' </summary>
    Public Class uiMstGroupSchema_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' A handler that reads Result inside a try block will catch
                ' TargetInvocationException here on failure; its InnerException holds the service
                ' error.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Save-call completion arguments; only the Boolean at index 0 is surfaced.
    ''' </summary>
    Public Class uiMstGroupSchema_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        ''' <summary>
        ''' Each read reruns the check and the conversion, so reading it in a loop costs the same
        ''' every time.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' OpenRowHeader completion arguments; the Boolean result is the service's reply, not the
    ''' loaded data.
    ''' </summary>
    Public Class uiMstLocation_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Nothing in element 0 gives False here rather than an exception.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Constructed with the raw array from the finished call; no copy or validation happens.
    ''' </summary>
    Public Class uiMstLocation_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Example: boxed Long 5 converts to True, boxed Decimal 0 to False.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' OpenRowDetil completion arguments, same layout as the other detail classes.
    ''' </summary>
    Public Class uiMstOvertime_OpenRowDetilCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' Guards the conversion: when the call failed, this throws before index 0 is ever
                ' touched.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for the OpenRowHeader call of the same group as the OpenRowDetil class
    ''' above.
    ''' </summary>
    Public Class uiMstOvertime_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        ''' <summary>
        ''' Result throws rather than returns in two cases: an error was recorded, or the call was
        ''' cancelled.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Save completion arguments; the body matches every other class here.
    ''' </summary>
    Public Class uiMstOvertime_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Extra elements after index 0, if any, never reach the handler through this
                ' class.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' OpenRowHeader completion arguments; a distinct type, though the body is shared.
    ''' </summary>
    Public Class uiMstPKP_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' A string "1" is not treated as True by text rules here; it parses as the number
                ' 1 and so converts to True.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Save completion arguments for the same group as the OpenRowHeader class above.
    ''' </summary>
    Public Class uiMstPKP_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' After a cancel this raises InvalidOperationException; handlers that ignore
                ' cancels should check Cancelled first.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Delete completion arguments, same shape as the others.
    ''' </summary>
    Public Class uiMstPTKP_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        ''' <summary>
        ''' No caching: if the stored array is changed after construction, the next read returns the
        ''' new element 0.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' OpenRowHeader completion arguments; the constructor is Friend, so only this assembly creates
    ''' them.
    ''' </summary>
    Public Class uiMstPTKP_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Element 0 is unboxed or converted on each read; an unconvertible object type
                ' raises InvalidCastException here.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Save completion arguments with the common one-element Boolean result.
    ''' </summary>
    Public Class uiMstPTKP_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' Keeps the failure path explicit: a failed save cannot be mistaken for a False
                ' result.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Delete completion arguments; distinct from the lower-case "pkwt" save class above.
    ''' </summary>
    Public Class uiMstPkwt_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' An error recorded by the call surfaces here, wrapped, the first time Result is
                ' read.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Save completion arguments with the same body as uiMstEmployeepkwt_SaveCompletedEventArgs,
    ''' yet a separate type.
    ''' </summary>
    Public Class uiMstPkwt_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Example: element 0 set to True returns True unchanged; set to Nothing returns
                ' False.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Delete completion arguments; body shared with the other delete classes.
    ''' </summary>
    Public Class uiMstRace_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        ''' <summary>
        ''' The array reference is stored last, after the base has taken the error, cancel flag and
        ''' user state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' An empty array throws IndexOutOfRangeException here, after the error check has
                ' passed.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' OpenRowHeader completion arguments; only the Boolean reply is exposed.
    ''' </summary>
    Public Class uiMstRace_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' Handlers that only need success or failure can read Error and Cancelled and
                ' never call Result.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Save completion arguments, one Boolean at index 0.
    ''' </summary>
    Public Class uiMstRace_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' A Char element cannot be converted to Boolean and makes this line throw
                ' InvalidCastException.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Delete completion arguments; construction never fails, whatever the array holds.
    ''' </summary>
    Public Class uiMstRecruitment_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' On a recorded error this throws even when the array also holds a value.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' OpenRowHeader completion arguments in the common shape.
    ''' </summary>
    Public Class uiMstRecruitment_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Example: boxed Short -1 converts to True, since any non-zero number does.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Save completion arguments; the Boolean reply is the only result surfaced.
    ''' </summary>
    Public Class uiMstRecruitment_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' Both error and cancel are checked through the base class; this class adds no
                ' conditions of its own.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Delete completion arguments; same body as the rest.
    ''' </summary>
    Public Class uiMstSalaryPeriod_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Strings "True" and "False" match without regard to letter case, so "TRUE"
                ' returns True.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' OpenRowHeader completion arguments, read the same way as the delete class above.
    ''' </summary>
    Public Class uiMstSalaryPeriod_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' Placed first so Result never returns a value from a call that did not complete
                ' normally.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Save completion arguments; the array is kept by reference.
    ''' </summary>
    Public Class uiMstSalaryPeriod_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' With Nothing stored instead of an array, this throws NullReferenceException.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' OpenRowHeader completion arguments; no save-independent state is kept.
    ''' </summary>
    Public Class uiMstShift_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' A cancel surfaces as InvalidOperationException from this line.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Save completion arguments with the shared one-element Boolean result.
    ''' </summary>
    Public Class uiMstShift_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Example: boxed Byte 0 gives False, boxed Byte 1 gives True.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Delete completion arguments, body shared with every other class here.
    ''' </summary>
    Public Class uiMstTHR_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' Each read of Result after a failure throws again; the exception is not consumed
                ' by the first throw.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' OpenRowHeader completion arguments; the Boolean reply only.
    ''' </summary>
    Public Class uiMstTHR_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Nothing at index 0 reads as False, indistinguishable from an explicit False
                ' reply.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Save completion arguments in the common shape.
    ''' </summary>
    Public Class uiMstTHR_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' Error is wrapped in TargetInvocationException; handlers that want the service's
                ' own message use InnerException.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' OpenRowHeader completion arguments for the training type call.
    ''' </summary>
    Public Class uiMstTrainingType_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Only index 0 is read; the array may be longer without effect.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Save completion arguments for the training type call.
    ''' </summary>
    Public Class uiMstTrainingType_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' A cancelled save throws here rather than reporting False.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Delete completion arguments in the common shape.
    ''' </summary>
    Public Class uiMstUMR_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' A string such as "yes" is neither a Boolean word nor a number and makes this
                ' throw InvalidCastException.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' OpenRowHeader completion arguments; the data the call loads is not kept here.
    ''' </summary>
    Public Class uiMstUMR_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' Keeps errors from being read as a False reply.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Save completion arguments with the shared body.
    ''' </summary>
    Public Class uiMstUMR_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Example: boxed Single 0.0 converts to False, 0.5 to True.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' OpenRowDetil completion arguments; the type name keeps its lower-case "groupschema"
    ''' spelling, distinct from uiMstGroupSchema above.
    ''' </summary>
    Public Class uiMstgroupschema_OpenRowDetilCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' Same error and cancel checks as uiMstGroupSchema_SaveCompletedEventArgs.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Delete completion arguments; the name uses lower-case "placeofbirth".
    ''' </summary>
    Public Class uiMstplaceofbirth_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws on a recorded error before touching the array.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' OpenRowHeader completion arguments in the same lower-case spelling as the delete class
    ''' above.
    ''' </summary>
    Public Class uiMstplaceofbirth_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' An array of length zero throws IndexOutOfRangeException here.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Save completion arguments for the same lower-case group.
    ''' </summary>
    Public Class uiMstplaceofbirth_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' A cancelled call throws InvalidOperationException here.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Delete completion arguments; name spelled "workschemamonth" in lower case.
    ''' </summary>
    Public Class uiMstworkschemamonth_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' The error check runs on each read, not once at construction.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for GetWorkschemaMonthNew; like the others, Result is the Boolean at
    ''' index 0.
    ''' </summary>
    Public Class uiMstworkschemamonth_GetWorkschemaMonthNewCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Example: boxed Integer 0 gives False, boxed Integer 7 gives True.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' OpenRowDetil completion arguments for the same group.
    ''' </summary>
    Public Class uiMstworkschemamonth_OpenRowDetilCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' Stops a failed detail load from being read as a plain False.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' OpenRowHeader completion arguments for the same group.
    ''' </summary>
    Public Class uiMstworkschemamonth_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Nothing at index 0 yields False, not an exception.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Save completion arguments for the same group.
    ''' </summary>
    Public Class uiMstworkschemamonth_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' Cancelled calls throw here; handlers should test Cancelled first if they want no
                ' exception.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Save completion arguments for the "02" variant; a separate type from
    ''' uiTrnAbsence_SaveCompletedEventArgs below.
    ''' </summary>
    Public Class uiTrnAbsence02_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Any element beyond index 0 is ignored.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Delete completion arguments in the common shape.
    ''' </summary>
    Public Class uiTrnAbsence_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' On failure this throws TargetInvocationException, whose InnerException is the
                ' call's own error.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' OpenRowDetil completion arguments; Boolean reply only.
    ''' </summary>
    Public Class uiTrnAbsence_OpenRowDetilCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' A Boolean element passes through unchanged.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' OpenRowHeader completion arguments for the same group as the detail class above.
    ''' </summary>
    Public Class uiTrnAbsence_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' Placed before the index so errors take priority over any array problem.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Save completion arguments, separate from the "02" variant above.
    ''' </summary>
    Public Class uiTrnAbsence_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' A string "False" converts to False; "0" parses as a number and also gives False.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' OpenRowDetil completion arguments in the common shape.
    ''' </summary>
    Public Class uiTrnOvertime_OpenRowDetilCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' A cancel surfaces here as InvalidOperationException.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' OpenRowHeader completion arguments; the loaded data is not part of these arguments.
    ''' </summary>
    Public Class uiTrnOvertime_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' With results Nothing and no error recorded, this throws NullReferenceException.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Save completion arguments in the shared shape.
    ''' </summary>
    Public Class uiTrnOvertime_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' Each read repeats this check, so a handler that reads Result twice pays for it
                ' twice.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for a closing call; Result is the service's Boolean reply.
    ''' </summary>
    Public Class uiTrnPayroll_ClosingCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Example: boxed Integer 1 means True here, boxed Integer 0 means False.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Delete completion arguments in the common shape.
    ''' </summary>
    Public Class uiTrnPayroll_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' A failed delete throws here instead of returning False.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for a posting call; same body as the closing class above.
    ''' </summary>
    Public Class uiTrnPayroll_PostingCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Nothing in element 0 reads as False.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Save completion arguments in the common shape.
    ''' </summary>
    Public Class uiTrnPayroll_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws when cancelled, even if element 0 was filled.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Save completion arguments for the mapping upload.
    ''' </summary>
    Public Class uiTrnUploadMapping_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' An unconvertible element type such as Char raises InvalidCastException here.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for the Save2 call; a separate type from the Save class below.
    ''' </summary>
    Public Class uiTrnUpload_Save2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' Same check as every other Result getter in this namespace.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Save completion arguments for the upload call.
    ''' </summary>
    Public Class uiTrnUpload_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Only index 0 is converted; the rest of the array is ignored.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for the SaveoOutlet call, name kept as it stands; body matches every
    ''' other class here.
    ''' </summary>
    Public Class uiTrnUpload_SaveoOutletCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' An error or cancel recorded by the call surfaces here as an exception on the
                ' first read of Result.
                Me.RaiseExceptionIfNecessary()
                ' Example: boxed Decimal 0 gives False and boxed Decimal 3 gives True.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

End Namespace
