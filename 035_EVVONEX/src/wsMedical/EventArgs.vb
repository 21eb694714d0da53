' The delegates, EventArgs and DataRowState enum that the wsMedical proxy names (each EventArgs
' gives the call's result).
Option Strict Off
Option Explicit On

Namespace wsMedical

    ''' <summary>The row state the Save methods send (System.Data's names and values).</summary>
    Public Enum DataRowState
        ''' <summary>
        ''' Each member carries an explicit value, so the numbers match System.Data.DataRowState one
        ''' for one, and a state converted by number, such as CType(CInt(row.RowState),
        ''' wsMedical.DataRowState), keeps its meaning. If the values were left implicit, Visual
        ''' Basic would number the members from 0. Detached would become 0 and Modified 4, so a row
        ''' sent as Modified would then read as Added.
        ''' </summary>
        Detached = 1
        Unchanged = 2
        Added = 4
        Deleted = 8
        ''' <summary>
        ''' Each value is a distinct power of two (1, 2, 4, 8, 16), so no two states share a bit. A
        ''' combined value such as Added Or Modified, which is 20, equals no member of this enum.
        ''' </summary>
        Modified = 16
    End Enum

    ''' <summary>
    ''' Each delegate has the (sender, e) shape of a .NET event handler. It pairs by name with the
    ''' CompletedEventArgs class of the same prefix below, so a handler for one call receives that
    ''' call's typed Result.
    ''' </summary>
    Public Delegate Sub HelloWorldCompletedEventHandler(ByVal sender As Object, ByVal e As HelloWorldCompletedEventArgs)
    Public Delegate Sub DataFillCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillCompletedEventArgs)
    Public Delegate Sub DataFillPageCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillPageCompletedEventArgs)
    Public Delegate Sub DataFillLimitCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillLimitCompletedEventArgs)
    Public Delegate Sub DataFillUserParamCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillUserParamCompletedEventArgs)
    ''' <summary>
    ''' The OpenRow delegates follow the same pairing. Each of their argument classes exposes a
    ''' Boolean Result, as the DataFill classes do.
    ''' </summary>
    Public Delegate Sub uiMstmedicalplafon_OpenRowheaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstmedicalplafon_OpenRowheaderCompletedEventArgs)
    Public Delegate Sub uiMstEmployeeMedical_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeMedical_OpenRowHeaderCompletedEventArgs)
    Public Delegate Sub uiMstEmployeeMedical_OpenRowDetilemployeeCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeMedical_OpenRowDetilemployeeCompletedEventArgs)
    Public Delegate Sub uiMstEmployeeMedical_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeMedical_OpenRowDetilCompletedEventArgs)
    Public Delegate Sub uiTrnReimbursement_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnReimbursement_OpenRowHeaderCompletedEventArgs)
    Public Delegate Sub uiTrnReimbursement_OpenRowDetilemployeeCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnReimbursement_OpenRowDetilemployeeCompletedEventArgs)
    Public Delegate Sub uiTrnReimbursement_OpenRowmedicallimitCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnReimbursement_OpenRowmedicallimitCompletedEventArgs)
    Public Delegate Sub uiMstMedicalType_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstMedicalType_OpenRowHeaderCompletedEventArgs)
    ''' <summary>
    ''' The Save and SaveMaster delegates hand back the service's Boolean reply through e.Result. If
    ''' a handler reads Result on a failed or cancelled call, it gets the exception raised by
    ''' RaiseExceptionIfNecessary instead of a value.
    ''' </summary>
    Public Delegate Sub uiMstmedicalplafon_SaveMasterCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstmedicalplafon_SaveMasterCompletedEventArgs)
    Public Delegate Sub uiMstEmployeeMedical_SavedetilfamilyCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeMedical_SavedetilfamilyCompletedEventArgs)
    Public Delegate Sub uiMstEmployeeMedical_SaveMasterCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeMedical_SaveMasterCompletedEventArgs)
    Public Delegate Sub uiTrnReimbursement_SaveMasterCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnReimbursement_SaveMasterCompletedEventArgs)
    Public Delegate Sub uiMstMedicalType_SaveMasterCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstMedicalType_SaveMasterCompletedEventArgs)
    Public Delegate Sub uiMedicalPlafon_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMedicalPlafon_SaveCompletedEventArgs)
    ''' <summary>
    ''' The DeleteRow delegates end the list. As with the others, a handler that wants to react to a
    ''' failure without catching an exception has to test e.Error and e.Cancelled before touching
    ''' e.Result.
    ''' </summary>
    Public Delegate Sub uiMedicalPlafon_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMedicalPlafon_DeleteRowCompletedEventArgs)
    Public Delegate Sub uiMstUser_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstUser_DeleteRowCompletedEventArgs)
    Public Delegate Sub uiTrnReimbursement_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiTrnReimbursement_DeleteRowCompletedEventArgs)
    Public Delegate Sub uiMstMedicalType_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstMedicalType_DeleteRowCompletedEventArgs)
    Public Delegate Sub uiMstmedicalplafon_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstmedicalplafon_DeleteRowCompletedEventArgs)

    ''' <summary>
    ''' This class carries the reply of the HelloWorld call. It is the only class here whose Result
    ''' is a String; every class below returns Boolean.
    ''' </summary>
    Public Class HelloWorldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        ''' <summary>
        ''' Holds the call's reply values. This class reads only index 0, which is the single return
        ''' value.
        ''' </summary>
        Private results() As Object
        ''' <summary>
        ''' The constructor is Friend, so only code in this assembly builds these objects. The
        ''' exception, cancelled and userState arguments go to the base class, which exposes them as
        ''' Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As String
            Get
                ' This check runs before results is indexed. If Error is set, it throws a
                ' TargetInvocationException that wraps that error; if Cancelled is True, it throws
                ' an InvalidOperationException. Either way, a failed or cancelled call never
                ' reaches results(0).
                Me.RaiseExceptionIfNecessary()
                ' CType of a Nothing element to String gives Nothing, so an absent reply reaches
                ' the caller as Nothing.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' This class carries the reply of DataFill. It has the same layout as the HelloWorld class,
    ''' except that Result is Boolean.
    ''' </summary>
    Public Class DataFillCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        ''' <summary>
        ''' A caller that wants no exception can read Error and Cancelled from the base class first,
        ''' and read Result only when both show success.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' Under Visual Basic conversion rules, a Nothing element becomes False. A string
                ' element such as "True" is converted rather than rejected, while a value that
                ' cannot be converted throws an InvalidCastException.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' This class carries the reply of DataFillPage. Its error check and conversion are the same as
    ''' in DataFill's class.
    ''' </summary>
    Public Class DataFillPageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        ''' <summary>
        ''' Each read of Result repeats the check and the conversion, because nothing is cached. A
        ''' call that ended in error therefore throws on every read, not just the first.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' This class carries the reply of DataFillLimit. The Boolean is taken from results(0) only
    ''' after the base class reports neither an error nor a cancellation.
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
    End Class

    ''' <summary>
    ''' This class carries the reply of DataFillUserParam, the last of the four DataFill variants.
    ''' All four share one layout, so a change to how Result is read has to be made in each class.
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
    End Class

    ''' <summary>
    ''' This class carries the reply of uiMstmedicalplafon_OpenRowheader and pairs with the delegate
    ''' of the same prefix. Note the lower-case "h" in its name, which differs from the
    ''' OpenRowHeader classes below.
    ''' </summary>
    Public Class uiMstmedicalplafon_OpenRowheaderCompletedEventArgs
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
    ''' This class carries the reply of uiMstEmployeeMedical_OpenRowHeader. It has the same shape as
    ''' the other Boolean classes and differs only in name, so each event has its own argument type.
    ''' </summary>
    Public Class uiMstEmployeeMedical_OpenRowHeaderCompletedEventArgs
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
    ''' This class carries the reply of uiMstEmployeeMedical_OpenRowDetilemployee. UserState returns
    ''' the object handed to this constructor, which lets a handler tell overlapping calls of the
    ''' same kind apart.
    ''' </summary>
    Public Class uiMstEmployeeMedical_OpenRowDetilemployeeCompletedEventArgs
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
    ''' This class carries the reply of uiMstEmployeeMedical_OpenRowDetil. Its constructor stores
    ''' the array it is given without copying it.
    ''' </summary>
    Public Class uiMstEmployeeMedical_OpenRowDetilCompletedEventArgs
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
    ''' This class carries the reply of uiTrnReimbursement_OpenRowHeader, the first of the three
    ''' reimbursement OpenRow classes.
    ''' </summary>
    Public Class uiTrnReimbursement_OpenRowHeaderCompletedEventArgs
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
    ''' This class carries the reply of uiTrnReimbursement_OpenRowDetilemployee. Reading Result on a
    ''' cancelled call throws an InvalidOperationException, not a TargetInvocationException.
    ''' </summary>
    Public Class uiTrnReimbursement_OpenRowDetilemployeeCompletedEventArgs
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
    ''' This class carries the reply of uiTrnReimbursement_OpenRowmedicallimit. Like every Boolean
    ''' class here, it reads exactly one element of results.
    ''' </summary>
    Public Class uiTrnReimbursement_OpenRowmedicallimitCompletedEventArgs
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
    ''' This class carries the reply of uiMstMedicalType_OpenRowHeader, the last of the OpenRow
    ''' classes.
    ''' </summary>
    Public Class uiMstMedicalType_OpenRowHeaderCompletedEventArgs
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
    ''' This class carries the reply of uiMstmedicalplafon_SaveMaster. The Save classes that follow
    ''' share its layout and differ only in the call they report.
    ''' </summary>
    Public Class uiMstmedicalplafon_SaveMasterCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        ''' <summary>
        ''' If results holds no elements, indexing 0 throws an IndexOutOfRangeException after the
        ''' error check has passed.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' This class carries the reply of uiMstEmployeeMedical_Savedetilfamily. Its Boolean is read
    ''' the same way as SaveMaster's.
    ''' </summary>
    Public Class uiMstEmployeeMedical_SavedetilfamilyCompletedEventArgs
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
    ''' This class carries the reply of uiMstEmployeeMedical_SaveMaster.
    ''' </summary>
    Public Class uiMstEmployeeMedical_SaveMasterCompletedEventArgs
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
    ''' This class carries the reply of uiTrnReimbursement_SaveMaster. Its Error holds whatever
    ''' exception the call reported, which is then wrapped when Result is read.
    ''' </summary>
    Public Class uiTrnReimbursement_SaveMasterCompletedEventArgs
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
    ''' This class carries the reply of uiMstMedicalType_SaveMaster.
    ''' </summary>
    Public Class uiMstMedicalType_SaveMasterCompletedEventArgs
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
    ''' This class carries the reply of uiMedicalPlafon_Save. It is the only Save class whose prefix
    ''' is uiMedicalPlafon rather than uiMstmedicalplafon.
    ''' </summary>
    Public Class uiMedicalPlafon_SaveCompletedEventArgs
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
    ''' This class carries the reply of uiMedicalPlafon_DeleteRow, the first of the DeleteRow
    ''' classes. Each of them returns the service's Boolean reply unchanged.
    ''' </summary>
    Public Class uiMedicalPlafon_DeleteRowCompletedEventArgs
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
    ''' This class carries the reply of uiMstUser_DeleteRow. It is the only class here whose prefix
    ''' names the user master.
    ''' </summary>
    Public Class uiMstUser_DeleteRowCompletedEventArgs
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
    ''' This class carries the reply of uiTrnReimbursement_DeleteRow.
    ''' </summary>
    Public Class uiTrnReimbursement_DeleteRowCompletedEventArgs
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
    ''' This class carries the reply of uiMstMedicalType_DeleteRow.
    ''' </summary>
    Public Class uiMstMedicalType_DeleteRowCompletedEventArgs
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
    ''' This class carries the reply of uiMstmedicalplafon_DeleteRow, which is separate from
    ''' uiMedicalPlafon_DeleteRow above; each has its own delegate and argument type.
    ''' </summary>
    Public Class uiMstmedicalplafon_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' As in every class above, the conversion runs only after
                ' RaiseExceptionIfNecessary has returned without throwing.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

End Namespace
