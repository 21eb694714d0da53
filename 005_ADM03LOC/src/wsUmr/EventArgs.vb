' The completion arguments of wsUmr's asynchronous calls, in the shape the proxy generator gives
' them (Result = the return value, then one property per ByRef argument); Reference.vb holds only
' GetumrdtlCompletedEventArgs and the delegates.
Option Strict On
Option Explicit On

Namespace wsUmr

    ''' <summary>
    ''' Wraps the outcome of web service calls that complete asynchronously, with one class per
    ''' operation, each an AsyncCompletedEventArgs over an Object array. Index 0 holds the
    ''' operation's return value, typed as String, Boolean or Byte(). Where a second property
    ''' exists, named dataset or objdst, it reads a DataSet from index 1. Every typed property first
    ''' calls RaiseExceptionIfNecessary, so a failed or cancelled call throws on access instead of
    ''' handing back default data, while the base Error, Cancelled and UserState properties stay
    ''' readable. The constructors are Friend, so only code in the same assembly creates these
    ''' objects; handlers only read them.
    ''' </summary>
    Public Class HelloWorldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        ''' <summary>
        ''' Holds the array passed to the constructor, not a copy of it, so later changes made
        ''' through another reference show up in the properties.
        ''' </summary>
        Private results() As Object
        ''' <summary>
        ''' A non-null exception marks the call as failed and cancelled=True marks it as cancelled.
        ''' userState is handed to the base unchanged and comes back through the UserState property.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' A VB constructor must call MyBase.New as its first statement, so Error, Cancelled
            ' and UserState are set before the results array is stored.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        ''' <summary>
        ''' CType(Nothing, String) gives Nothing, so an empty slot at index 0 reads as Nothing, not
        ''' as an empty string.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' If Error is set, this throws a TargetInvocationException whose InnerException is
                ' that error. Otherwise, if Cancelled is True, it throws
                ' InvalidOperationException. A handler that reads Result without first checking
                ' e.Error lets the service failure escape from the property read.
                Me.RaiseExceptionIfNecessary
                ' The array is touched only after the check passes, so a failed call whose array
                ' was never filled throws the wrapped error, not a NullReferenceException.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Two values come back: the service's Boolean at index 0 and a DataSet at index 1.
    ''' </summary>
    Public Class DataFillCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        ''' <summary>
        ''' The check on the next line runs on every read, not once. Reading Result and then dataset
        ''' on a failed call throws at the first read.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Under Option Strict On, CType from Object to Boolean unboxes a boxed Boolean and
                ' turns Nothing into False. A value that cannot convert throws
                ' InvalidCastException. For example, results = {True, ds} gives True, and results
                ' = {Nothing, ds} gives False.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
        ''' <summary>
        ''' Reads index 1. An array with only one element passes the error check and then throws
        ''' IndexOutOfRangeException here.
        ''' </summary>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' CType to a reference type passes Nothing through as Nothing and returns the same
                ' DataSet object held in the array. Tables a handler fills or clears are therefore
                ' the ones every later reader of this property sees.
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Has the same Boolean and DataSet layout as DataFillCompletedEventArgs. As a separate class,
    ''' each completed event has its own argument type, and a handler written for one cannot be
    ''' wired to the other without a compile error.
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
                ' The same guard as in every typed property: Error is checked first and Cancelled
                ' second, before the array is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
        ''' <summary>
        ''' Index 1 is fixed in position. If the array's layout changes, this index and the one in
        ''' Result must change together.
        ''' </summary>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Has the same Boolean and DataSet layout as the other DataFill variants, at indexes 0 and 1.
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
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
        ''' <summary>
        ''' Returns Nothing when slot 1 is empty. A caller should test for Nothing before reading
        ''' Tables.
        ''' </summary>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Has the same Boolean and DataSet layout at indexes 0 and 1.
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
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
        ''' <summary>
        ''' A cancelled call throws InvalidOperationException here even though Error is Nothing,
        ''' because the Cancelled flag alone triggers the throw.
        ''' </summary>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Carries only a Byte array at index 0 and has no DataSet property.
    ''' </summary>
    Public Class Retrieve_log_loginCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                ' CType to Byte() returns the array object stored in results without copying it,
                ' so changing its bytes through one read is visible to the next read.
                Return CType(Me.results(0), Byte())
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Exposes a Boolean and a DataSet at indexes 0 and 1, like the other OpenRowHeader results.
    ''' </summary>
    Public Class uiMstlocation_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
        ''' <summary>
        ''' The DataSet comes from slot 1 whatever its tables hold, and nothing here checks its
        ''' schema.
        ''' </summary>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Has the same Boolean and DataSet layout at indexes 0 and 1.
    ''' </summary>
    Public Class uiMstnpwp_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Has the same Boolean and DataSet layout at indexes 0 and 1.
    ''' </summary>
    Public Class uiMstImplant_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Has the same Boolean and DataSet layout at indexes 0 and 1.
    ''' </summary>
    Public Class uiMstkoperasi_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Has the same Boolean and DataSet layout at indexes 0 and 1.
    ''' </summary>
    Public Class uiMstumr_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The first of the OpenRowDetil variants, with the same Boolean and DataSet layout at indexes
    ''' 0 and 1.
    ''' </summary>
    Public Class uiMstunit_location_OpenRowDetilCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Has the same layout; a Boolean at index 0 and a DataSet at index 1.
    ''' </summary>
    Public Class uiMstimplant_OpenRowDetilCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Has the same layout; a Boolean at index 0 and a DataSet at index 1.
    ''' </summary>
    Public Class uiMstumr_OpenRowDetilCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' RetrieveReport and its three Rekap variants below share one layout: a Boolean at index 0 and
    ''' a DataSet at index 1.
    ''' </summary>
    Public Class RetrieveReportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
        ''' <summary>
        ''' The report DataSet is read only after the error check, so a failed report call never
        ''' hands out a partly filled object through this property.
        ''' </summary>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Has the same Boolean and DataSet layout at indexes 0 and 1.
    ''' </summary>
    Public Class RetrieveReportRekapDeptCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Has the same Boolean and DataSet layout at indexes 0 and 1.
    ''' </summary>
    Public Class RetrieveReportRekapDeptOutletCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Has the same Boolean and DataSet layout at indexes 0 and 1.
    ''' </summary>
    Public Class RetrieveReportRekapDeptOfficeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' clsThread_OpenRowinstallment calls the blocking uiMstinstallment_OpenRowHeader, does not
    ''' read its Boolean, and passes its own ds to receiveThread. In this class both values are
    ''' available instead: the Boolean as Result at index 0 and the DataSet as dataset at index 1.
    ''' </summary>
    Public Class uiMstinstallment_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
        ''' <summary>
        ''' An empty installment header DataSet and a Nothing slot are different cases. The first
        ''' yields a DataSet with no rows, and the second yields Nothing.
        ''' </summary>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Has the same Boolean and DataSet layout at indexes 0 and 1.
    ''' </summary>
    Public Class uiMstSection_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A DeleteRow result exposes only the Boolean at index 0 and no DataSet.
    ''' </summary>
    Public Class uiMstEmployeekop_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Has the same Boolean and DataSet layout at indexes 0 and 1.
    ''' </summary>
    Public Class uiMstemployeekop_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The Save variants name their second property objdst instead of dataset, but it still reads a
    ''' DataSet from index 1.
    ''' </summary>
    Public Class uiMstEmployeekop_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
        ''' <summary>
        ''' Like dataset elsewhere, this read is guarded, so a save that failed on the service
        ''' throws here instead of returning Nothing.
        ''' </summary>
        Public ReadOnly Property objdst() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Result is the Boolean at index 0, and objdst is the DataSet at index 1. The installment
    ''' table built by clsDataset.CreateTblMstInstallment is the shape the installment screens bind.
    ''' </summary>
    Public Class uiMstinstallment_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
        ''' <summary>
        ''' Returns the DataSet object stored at index 1, not a copy of it.
        ''' </summary>
        Public ReadOnly Property objdst() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Has the same Save layout: a Boolean at index 0 and objdst at index 1.
    ''' </summary>
    Public Class uiMstSection_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
        Public ReadOnly Property objdst() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Has the same Save layout: a Boolean at index 0 and objdst at index 1.
    ''' </summary>
    Public Class uiMstnpwp_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
        Public ReadOnly Property objdst() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Has the same Save layout: a Boolean at index 0 and objdst at index 1.
    ''' </summary>
    Public Class uiMstlocation_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
        Public ReadOnly Property objdst() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Has the same Save layout: a Boolean at index 0 and objdst at index 1.
    ''' </summary>
    Public Class uiMstimplant_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
        Public ReadOnly Property objdst() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Has the same Save layout: a Boolean at index 0 and objdst at index 1.
    ''' </summary>
    Public Class uiMstumr_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
        Public ReadOnly Property objdst() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Has the same DeleteRow layout, with only the Boolean at index 0.
    ''' </summary>
    Public Class uiMstimplant_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Has the same DeleteRow layout, with only the Boolean at index 0.
    ''' </summary>
    Public Class uiMstumr_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Has the same DeleteRow layout, with only the Boolean at index 0.
    ''' </summary>
    Public Class uiMstLocation_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Only the Boolean is exposed. A False Result with Error set to Nothing is a value the service
    ''' returned, unlike a thrown failure, which shows up through Error and makes this property
    ''' throw.
    ''' </summary>
    Public Class uiMstinstallment_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' A cancelled delete throws InvalidOperationException here. Reading Cancelled
                ' first avoids that throw.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Has the same DeleteRow layout, with only the Boolean at index 0 and no DataSet to read.
    ''' </summary>
    Public Class uiMstSection_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing at index 0 reads as False here, the same as a returned False, so the
                ' value alone does not show which of the two the array held.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class
End Namespace
