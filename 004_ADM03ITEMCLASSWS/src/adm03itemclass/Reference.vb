' The proxy's delegates and EventArgs, which wsADM03ITEMCLASS.vb names and does not hold: written
' in the generated form, one pair an operation (Result is the operation's return value).
Option Strict Off
Option Explicit On

Namespace adm03itemclass

    ''' <summary>
    ''' A handler of this type receives the raising object as sender and the outcome in e. It should
    ''' check e.Error or e.Cancelled before reading e.Result, because Result throws in either of
    ''' those cases.
    ''' </summary>
    Public Delegate Sub HelloWorldCompletedEventHandler(ByVal sender As Object, ByVal e As HelloWorldCompletedEventArgs)

    ''' <summary>
    ''' Carries the outcome of one finished call. Unlike the args classes that follow, its Result is
    ''' typed String rather than Boolean.
    ''' </summary>
    Public Class HelloWorldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the reply values as an object array. This class reads only index 0, so any further
        ''' elements are kept but never used here.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend limits construction to this assembly, so outside subscribers can read these args
        ''' but cannot create them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps exception, cancelled and userState and exposes them as Error,
            ' Cancelled and UserState. userState lets a caller match this completion to the call
            ' it started when several calls overlap.
            MyBase.New(exception, cancelled, userState)
            ' Assigning an array shares the caller's array rather than copying it, so later
            ' changes to that array show through Result.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Throws before the array is touched. If an exception was passed in, it raises a
                ' TargetInvocationException that wraps Error. Otherwise, if the call was
                ' cancelled, it raises an InvalidOperationException. Either way, a failed call
                ' never reaches the index below, even when results is Nothing.
                Me.RaiseExceptionIfNecessary()
                ' With Option Strict Off this CType converts at run time. Nothing stays Nothing, a
                ' String comes back unchanged, and a boxed number such as 5 becomes "5". An empty
                ' results array raises IndexOutOfRangeException here.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Has the same sender-and-args shape as the HelloWorld handler, but its args report a Boolean
    ''' outcome.
    ''' </summary>
    Public Delegate Sub DataFillCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillCompletedEventArgs)

    ''' <summary>
    ''' From here on, each args class converts results(0) to Boolean. A handler gets True or False
    ''' once the call has neither failed nor been cancelled.
    ''' </summary>
    Public Class DataFillCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Converting to Boolean works as follows. Nothing gives False and a boxed Boolean
                ' comes back unchanged. A boxed number gives False for 0 and True for any other
                ' value, so 3 gives True.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    Public Delegate Sub DataFillPageCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillPageCompletedEventArgs)

    ''' <summary>
    ''' Its Result is Boolean, but it cannot be used interchangeably with the other Boolean args
    ''' classes, because each handler delegate names its own args type.
    ''' </summary>
    Public Class DataFillPageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Each read of Result reruns the check and the conversion, since nothing is cached. A
        ''' handler that uses the value several times can read it once into a local.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' As with the other handlers, the sender arrives typed as Object, so a handler that needs the
    ''' raising object must cast it first.
    ''' </summary>
    Public Delegate Sub DataFillLimitCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillLimitCompletedEventArgs)

    Public Class DataFillLimitCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                ' Because this getter throws on failure, a handler that reads Result without first
                ' testing e.Error lets the exception escape into the handler itself.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    Public Delegate Sub DataFillUserParamCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillUserParamCompletedEventArgs)

    Public Class DataFillUserParamCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' The three trailing arguments go straight to the base constructor. results is the only
        ''' value this class keeps for itself.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Example: if results(0) holds a boxed True, Result returns True. If results(0)
                ' holds Nothing, Result returns False, the same value a genuine False reply gives.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' This is the first of eight uiMstIteminventory_ delegate-and-args pairs. Like the DataFill
    ''' pairs, each one's Result is Boolean.
    ''' </summary>
    Public Delegate Sub uiMstIteminventory_OpenRowMasterCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstIteminventory_OpenRowMasterCompletedEventArgs)

    Public Class uiMstIteminventory_OpenRowMasterCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' results may be Nothing when an exception accompanies it. Storing Nothing here causes no
        ''' problem, because Result throws before it indexes the array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                ' If both an exception and cancelled = True are passed, the exception wins. Error
                ' is checked first, so a TargetInvocationException is raised rather than an
                ' InvalidOperationException.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Each operation has its own delegate type, so a handler for this completion is declared with
    ''' this args class, not a sibling's.
    ''' </summary>
    Public Delegate Sub uiMstIteminventory_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstIteminventory_OpenRowDetilCompletedEventArgs)

    Public Class uiMstIteminventory_OpenRowDetilCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' userState reaches the base exactly as given, Nothing included, and comes back
            ' unchanged from UserState.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' A boxed Double follows the same non-zero rule as integers: 0.0 converts to False
                ' and 2.5 to True.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    Public Delegate Sub uiMstIteminventory_OpenRowPriceCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstIteminventory_OpenRowPriceCompletedEventArgs)

    ''' <summary>
    ''' Also inherits EventArgs through AsyncCompletedEventArgs, so it can be passed where those
    ''' base types are expected. Result, however, is reachable only through this class.
    ''' </summary>
    Public Class uiMstIteminventory_OpenRowPriceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Mutating results(0) after construction changes what the next read of Result
                ' returns, because the array is shared rather than copied.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    Public Delegate Sub uiMstIteminventory_OpenRowDiscCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstIteminventory_OpenRowDiscCompletedEventArgs)

    ''' <summary>
    ''' Is declared Public like its delegate, so code outside the assembly can name it in handler
    ''' signatures, even though it cannot call the Friend constructor.
    ''' </summary>
    Public Class uiMstIteminventory_OpenRowDiscCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                ' Conversion happens on each read, not in the constructor. A value that cannot be
                ' converted is therefore reported only when Result is read, and never when the
                ' args are created.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The handler signature for the Buffer completion differs from its siblings only in the args
    ''' class it names.
    ''' </summary>
    Public Delegate Sub uiMstIteminventory_OpenRowBufferCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstIteminventory_OpenRowBufferCompletedEventArgs)

    Public Class uiMstIteminventory_OpenRowBufferCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                ' Cancellation alone, with no exception, ends in an InvalidOperationException
                ' here. A handler that tests only e.Error still hits that exception on a cancelled
                ' call.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    Public Delegate Sub uiMstIteminventory_OpenRowSaldoCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstIteminventory_OpenRowSaldoCompletedEventArgs)

    ''' <summary>
    ''' The results field is not ReadOnly, but only the constructor assigns it within this class.
    ''' </summary>
    Public Class uiMstIteminventory_OpenRowSaldoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Text in results(0) converts as well: "True" gives True and "False" gives False.
                ' Text such as "yes" raises InvalidCastException instead of giving False.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Is shaped like the other uiMstIteminventory_ handlers, differing only in the args class it
    ''' names.
    ''' </summary>
    Public Delegate Sub uiMstIteminventory_OpenRowCompCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstIteminventory_OpenRowCompCompletedEventArgs)

    Public Class uiMstIteminventory_OpenRowCompCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' This conversion runs only after the check above passes. A Cancelled or failed
                ' call therefore never raises InvalidCastException from this line.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The last of the eight uiMstIteminventory_ pairs.
    ''' </summary>
    Public Delegate Sub uiMstIteminventory_OpenRowCostCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstIteminventory_OpenRowCostCompletedEventArgs)

    Public Class uiMstIteminventory_OpenRowCostCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Each call of this getter may throw, so it should not be read in a place that
                ' cannot handle the two exceptions raised just above.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The four uiMstIteminventorygroup_ open-row pairs start here. They keep the same structure as
    ''' the item pairs above.
    ''' </summary>
    Public Delegate Sub uiMstIteminventorygroup_OpenRowMasterCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstIteminventorygroup_OpenRowMasterCompletedEventArgs)

    Public Class uiMstIteminventorygroup_OpenRowMasterCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' With Option Strict Off, a boxed Integer 1 passes through this CType as True
                ' rather than failing at compile time.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Matches the item Detil pair above in shape, but it is a separate delegate type, so the two
    ''' are not interchangeable.
    ''' </summary>
    Public Delegate Sub uiMstIteminventorygroup_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstIteminventorygroup_OpenRowDetilCompletedEventArgs)

    Public Class uiMstIteminventorygroup_OpenRowDetilCompletedEventArgs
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
    ''' A delegate of the same sender-and-args form, whose args report a Boolean Result.
    ''' </summary>
    Public Delegate Sub uiMstIteminventorygroup_OpenRowRegionUserCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstIteminventorygroup_OpenRowRegionUserCompletedEventArgs)

    Public Class uiMstIteminventorygroup_OpenRowRegionUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' If results holds more than one value, only the first decides what this returns.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same form again. The args class below differs from its siblings only in name.
    ''' </summary>
    Public Delegate Sub uiMstIteminventorygroup_OpenRowTransaksiCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstIteminventorygroup_OpenRowTransaksiCompletedEventArgs)

    Public Class uiMstIteminventorygroup_OpenRowTransaksiCompletedEventArgs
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
    ''' This is the single uiMstIteminventorysubgroup_ open-row pair. Its Save and DeleteRow pairs
    ''' appear further down.
    ''' </summary>
    Public Delegate Sub uiMstIteminventorysubgroup_OpenRowMasterCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstIteminventorysubgroup_OpenRowMasterCompletedEventArgs)

    Public Class uiMstIteminventorysubgroup_OpenRowMasterCompletedEventArgs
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
    ''' The Save pairs come next, one each for item, group and subgroup. They have the same shape as
    ''' the open-row pairs, with a Boolean Result.
    ''' </summary>
    Public Delegate Sub uiMstIteminventory_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstIteminventory_SaveCompletedEventArgs)

    Public Class uiMstIteminventory_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' As before, Nothing in results(0) reads as False once no exception or
                ' cancellation is present.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The Save pair for groups. Its args class is distinct from the item Save args even though the
    ''' members are identical.
    ''' </summary>
    Public Delegate Sub uiMstIteminventorygroup_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstIteminventorygroup_SaveCompletedEventArgs)

    Public Class uiMstIteminventorygroup_SaveCompletedEventArgs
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
    ''' The Save pair for subgroups.
    ''' </summary>
    Public Delegate Sub uiMstIteminventorysubgroup_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstIteminventorysubgroup_SaveCompletedEventArgs)

    Public Class uiMstIteminventorysubgroup_SaveCompletedEventArgs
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
    ''' The DeleteRow pairs follow, in the same item, group and subgroup order as the Save pairs.
    ''' </summary>
    Public Delegate Sub uiMstIteminventory_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstIteminventory_DeleteRowCompletedEventArgs)

    Public Class uiMstIteminventory_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' An empty results array raises IndexOutOfRangeException here. That happens only
                ' when the call neither failed nor was cancelled, since the check above runs
                ' first.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The DeleteRow pair for groups.
    ''' </summary>
    Public Delegate Sub uiMstIteminventorygroup_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstIteminventorygroup_DeleteRowCompletedEventArgs)

    Public Class uiMstIteminventorygroup_DeleteRowCompletedEventArgs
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
    ''' The DeleteRow pair for subgroups, the last delegate-and-args pair in the namespace.
    ''' </summary>
    Public Delegate Sub uiMstIteminventorysubgroup_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstIteminventorysubgroup_DeleteRowCompletedEventArgs)

    Public Class uiMstIteminventorysubgroup_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' The same run-time Boolean conversion as its siblings applies: 0 gives False,
                ' non-zero gives True, and unconvertible text throws.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

End Namespace
