Option Strict Off
Option Explicit On

Namespace wsReportAbs

    ' The completion delegates and results of wsAbsensi's async calls (one per Public Event of the
    ' proxy): results(0) is the call's return value, results(1) the ByRef DataSet where the call
    ' has one.
    Public Delegate Sub HelloWorldCompletedEventHandler(ByVal sender As Object, ByVal e As HelloWorldCompletedEventArgs)
    ''' <summary>
    ''' Each handler gets the proxy as sender; it should check e.Error and e.Cancelled before
    ''' touching Result or dataset, because those getters throw in either case.
    ''' </summary>
    Public Delegate Sub DataFillCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillCompletedEventArgs)
    Public Delegate Sub DataFillLimitCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillLimitCompletedEventArgs)
    Public Delegate Sub DataFillPageCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillPageCompletedEventArgs)
    Public Delegate Sub DataFillUserParamCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillUserParamCompletedEventArgs)
    Public Delegate Sub Retrieve_log_loginCompletedEventHandler(ByVal sender As Object, ByVal e As Retrieve_log_loginCompletedEventArgs)
    Public Delegate Sub RetrieveReportAbsensiCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportAbsensiCompletedEventArgs)
    Public Delegate Sub RetrieveAbsenceSearchCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveAbsenceSearchCompletedEventArgs)
    Public Delegate Sub RetrieveReportAbsensiByPositionCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportAbsensiByPositionCompletedEventArgs)
    Public Delegate Sub RetrieveReportRekapAbsensiCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportRekapAbsensiCompletedEventArgs)
    Public Delegate Sub RetrieveReportAbsensiByCriteriaCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportAbsensiByCriteriaCompletedEventArgs)
    Public Delegate Sub RetrieveReportAbsensiRekapCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportAbsensiRekapCompletedEventArgs)

    ''' <summary>
    ''' Carries only a String result; the call behind it has no ByRef DataSet, so there is no
    ''' dataset property.
    ''' </summary>
    Public Class HelloWorldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Kept untyped as handed in; each getter casts on read, so a wrong element type shows up
        ''' as an InvalidCastException when the property is read, not when the event is raised.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in this assembly builds these; exception and cancelled go to the
        ''' base class, which exposes them as Error and Cancelled.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' RaiseExceptionIfNecessary throws InvalidOperationException when the call was
                ' cancelled, or TargetInvocationException wrapping Error when it failed, so
                ' results is only read after a completed call.
                Me.RaiseExceptionIfNecessary()
                ' A Nothing element casts to a Nothing string rather than throwing.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Boolean answer at index 0 plus the ByRef DataSet at index 1; the same pair layout repeats in
    ''' most classes below.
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
                ' A Nothing element would convert to False here, so False alone does not tell a
                ' failed fill from a missing value.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property

        ''' <summary>
        ''' The lower-case name follows the ByRef parameter of the service method; it reads index 1,
        ''' not index 0.
        ''' </summary>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                ' Each read casts the same stored element, so repeated reads give the same DataSet
                ' object.
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same layout as DataFillCompletedEventArgs: Boolean at 0, DataSet at 1.
    ''' </summary>
    Public Class DataFillLimitCompletedEventArgs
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

        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' The exception check is repeated in every getter, so reading dataset alone still
                ' surfaces a failed or cancelled call.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same Boolean-plus-DataSet layout as the other fill results.
    ''' </summary>
    Public Class DataFillPageCompletedEventArgs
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

        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                ' Cast from index 1, matching the position Invoke gives the first ByRef parameter.
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same two-element layout; only the event it belongs to differs.
    ''' </summary>
    Public Class DataFillUserParamCompletedEventArgs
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

        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                ' Like the other dataset getters, this returns the object the response produced.
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Unlike the others, the result is a byte array and there is no DataSet element.
    ''' </summary>
    Public Class Retrieve_log_loginCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The array is handed out as stored, not copied, so a handler that changes its bytes
        ''' changes what later reads of Result return.
        ''' </summary>
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Byte())
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Boolean at 0 and DataSet at 1, like the fill results above.
    ''' </summary>
    Public Class RetrieveReportAbsensiCompletedEventArgs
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

        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same layout again; a handler reads Result for success and dataset for the rows.
    ''' </summary>
    Public Class RetrieveAbsenceSearchCompletedEventArgs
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

        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same two-element layout as the other report results.
    ''' </summary>
    Public Class RetrieveReportAbsensiByPositionCompletedEventArgs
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

        ''' <summary>
        ''' Reads index 1 after the same error and cancel check.
        ''' </summary>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same Boolean-plus-DataSet layout as the other report results.
    ''' </summary>
    Public Class RetrieveReportRekapAbsensiCompletedEventArgs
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

        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same layout; only the delegate that carries it differs.
    ''' </summary>
    Public Class RetrieveReportAbsensiByCriteriaCompletedEventArgs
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

        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The last report result, with the same Boolean-at-0, DataSet-at-1 layout.
    ''' </summary>
    Public Class RetrieveReportAbsensiRekapCompletedEventArgs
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

        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                ' Returns Nothing if the response carried no DataSet, so handlers should test for
                ' it before binding.
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

End Namespace
