' Wraps the outcome of asynchronous web service calls so an event handler can read it in typed
' form. Each class derives from AsyncCompletedEventArgs, keeps the raw object array given to its
' constructor, and exposes read-only views over fixed slots of that array. Slot 0 is always read
' as a Boolean through Result, and in the classes that also have a dataset property, slot 1 is
' read as a System.Data.DataSet. Every getter first calls RaiseExceptionIfNecessary, so a failed
' or cancelled call surfaces as an exception on read rather than as a default value. The
' constructors are Friend, so only code in this assembly can build these objects.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsHRMSdtl
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstLocation_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array passed to the constructor by reference, not as a copy, so later changes
        ''' to that array by whoever created it show up in Result. Only slot 0 is read, and any
        ''' further elements are ignored.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend scope keeps construction inside this assembly. The array may be Nothing when
        ''' exception is set, because the getter throws before it indexes anything.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor records exception, cancelled and userState, which
            ' RaiseExceptionIfNecessary checks later. These values cannot change after
            ' construction.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws a TargetInvocationException that wraps Error when the call failed, or an
                ' InvalidOperationException when it was cancelled, so the cast below runs only for
                ' a completed call.
                Me.RaiseExceptionIfNecessary
                ' CType from Object uses the late-bound Boolean conversion. Nothing gives False, a
                ' boxed 0 gives False and a boxed 1 gives True. An empty array throws
                ' IndexOutOfRangeException here.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstOvertime_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same single-slot layout as the other delete results: at least one element is needed, and
        ''' slot 0 carries the Boolean outcome.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Nothing is validated here, so a short array or a Nothing array fails only when Result is
        ''' read, and only if the call did not fail or get cancelled.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' The check runs on every read, not once in the constructor, so each access to
                ' Result on a failed or cancelled call throws again.
                Me.RaiseExceptionIfNecessary
                ' No value is cached. Each read converts slot 0 again, which gives the same answer
                ' unless the shared array has been changed in the meantime.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstPKP_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array reference kept exactly as given. Element 0 is the only one this class reads.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' VB requires the MyBase.New call to be the first statement. It fixes Error, Cancelled
            ' and UserState for the life of the object.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' A handler that checks e.Error and e.Cancelled before touching Result avoids this
                ' throw.
                Me.RaiseExceptionIfNecessary
                ' If slot 0 holds a boxed True, the getter returns True. If slot 0 holds Nothing,
                ' the getter returns False, which looks the same as an explicit False result.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstTrainingType_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Private backing store for Result, so only the getter below reads it.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the reference only. The array's length is never checked, here or in the
            ' getter.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' The error check comes before indexing, so a failed call reports its own
                ' exception rather than an IndexOutOfRangeException from a missing array.
                Me.RaiseExceptionIfNecessary
                ' If slot 0 holds something the Boolean conversion cannot handle, such as a
                ' DataSet, CType throws InvalidCastException after the error check has passed.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstShift_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' One-slot result array, shared by reference with the code that built this object.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The four arguments are passed through unchanged. Only results stays in this class; the
        ''' base class keeps the rest.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' When Cancelled is True this throws InvalidOperationException even if results
                ' holds a value, so a cancelled call never yields a Boolean.
                Me.RaiseExceptionIfNecessary
                ' Numeric slot values are converted by value. For example, a boxed 5 gives True
                ' because any nonzero number converts to True.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstEmployeeTraining_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two slots are read from this array: slot 0 as a Boolean by Result and slot 1 as a
        ''' DataSet by dataset. It needs at least two elements for both getters to work.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Builds the object around an already complete result. The two getters read this array
        ''' independently, in any order and any number of times.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Result and dataset each run this check, so the error is raised by whichever
                ' property the handler reads first.
                Me.RaiseExceptionIfNecessary
                ' Reading Result never touches slot 1, so it still works when the array holds only
                ' one element.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' The same error check guards the second getter, so a failed call throws from
                ' either property and neither returns partial data.
                Me.RaiseExceptionIfNecessary
                ' A reference conversion. Nothing comes back as Nothing, a DataSet comes back as
                ' that same instance, and any other type throws InvalidCastException. A
                ' one-element array throws IndexOutOfRangeException here.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstEmployeePkwt_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 feeds Result and slot 1 feeds dataset. The array is stored without copying or
        ''' validation.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws before the Boolean conversion whenever the base class holds an error or a
                ' cancel flag.
                Me.RaiseExceptionIfNecessary
                ' Nothing ties this value to slot 1, so a False Result can sit beside a
                ' non-Nothing DataSet, and the reverse can happen too.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' Repeated on each read, so the property never returns a DataSet for a failed
                ' call.
                Me.RaiseExceptionIfNecessary
                ' The same DataSet instance is returned on every read, so changes made to it
                ' through one reference are seen by all later readers.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstEmployeeShift_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two-element outcome array, held by reference. Slots beyond 1 are never read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The userState passed here comes back through the base UserState property, which lets a
        ''' handler match this result to the request that started it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Uses the Error and Cancelled values fixed by the base constructor.
                Me.RaiseExceptionIfNecessary
                ' Boolean view of slot 0, converted again on each read.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' Guards the DataSet read in the same way as Result.
                Me.RaiseExceptionIfNecessary
                ' Returns Nothing when slot 1 is Nothing, so callers must test for Nothing before
                ' they use the DataSet.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiTrnPayroll_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Backing array for both properties. Its slots are read by fixed position: 0 for the
        ''' Boolean and 1 for the DataSet.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array after the base class has recorded the completion state, and nothing
        ''' else happens during construction.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' A wrapped error arrives as the InnerException of the TargetInvocationException
                ' thrown here.
                Me.RaiseExceptionIfNecessary
                ' Reads slot 0 only. A missing slot 1 does not affect this property.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' Throws before any cast, so an InvalidCastException from this getter always means
                ' the call completed with an unexpected slot 1 type.
                Me.RaiseExceptionIfNecessary
                ' Casts slot 1 to DataSet without copying it.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiTrnPayroll_OpenRowDetilCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same two-slot layout as the header result above it: Boolean first, DataSet second.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor. Outside code can only read instances of this class, not create them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Checked before each read, so the properties behave the same however many times
                ' they are called.
                Me.RaiseExceptionIfNecessary
                ' Late-bound conversion. A boxed String "True" also gives True here, as well as a
                ' boxed Boolean.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' On cancellation this throws InvalidOperationException, even if slot 1 already
                ' holds a DataSet.
                Me.RaiseExceptionIfNecessary
                ' Example: for an array of {True, Nothing}, Result returns True while this
                ' property returns Nothing.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstEmployeeSalary_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array kept by reference for the two getters below.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' No argument is checked. A Nothing exception together with cancelled False means both
        ''' getters will index the array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' No exception here means Error is Nothing and Cancelled is False.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 converted to Boolean. Nothing converts to False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' The same completion check as Result, run again for this property.
                Me.RaiseExceptionIfNecessary
                ' Slot 1 must be a DataSet or Nothing, and anything else throws
                ' InvalidCastException.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstEmployeeExit_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two-slot array; both getters index it directly with no bounds check.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Base state is set first, then the array, and neither is changed afterwards.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws on a failed or cancelled call before slot 0 is touched.
                Me.RaiseExceptionIfNecessary
                ' Returns the Boolean in slot 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' Because of this check, dataset is never read for a call that raised an error.
                Me.RaiseExceptionIfNecessary
                ' Returns the stored instance itself, not a clone.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstEmployeeType_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds the Boolean and slot 1 the DataSet, held as given.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Passes completion state to the base class and keeps the array here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Each access re-runs this check, and no result is cached after a successful read.
                Me.RaiseExceptionIfNecessary
                ' A boxed 0 here gives False, the same as Nothing.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' Guards slot 1 in the same way that Result guards slot 0.
                Me.RaiseExceptionIfNecessary
                ' An array of length 1 throws IndexOutOfRangeException here, even though Result
                ' works.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstGroupSchema_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array is not copied, so the object that created it still shares it.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same four-argument contract as every other class here. Only results is stored locally.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws TargetInvocationException or InvalidOperationException, depending on
                ' whether the base class recorded an error or a cancellation.
                Me.RaiseExceptionIfNecessary
                ' Boolean from slot 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' Checked again for this property, independently of Result.
                Me.RaiseExceptionIfNecessary
                ' Reference cast. Two reads return the same DataSet object.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstRecruitment_OpenRowFamilyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results are held for both getters. Slot 1 must be a DataSet or Nothing.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Construction always succeeds. Problems with the array appear only when the getters read
        ''' it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Prevents reading results from a call that did not complete normally.
                Me.RaiseExceptionIfNecessary
                ' The Boolean outcome from slot 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' Rechecked here so that dataset alone is also protected.
                Me.RaiseExceptionIfNecessary
                ' Nothing stays Nothing, and other non-DataSet values throw InvalidCastException.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstEmployee_OpenRowFamilyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two-slot array, stored by reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The base class takes exception, cancelled and userState, and this class keeps only the
        ''' array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Same completion check as in every class in this namespace.
                Me.RaiseExceptionIfNecessary
                ' Late-bound Boolean conversion of slot 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' Each property guards itself, so reading dataset before Result is safe from stale
                ' state.
                Me.RaiseExceptionIfNecessary
                ' Returns the DataSet stored in slot 1.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstRecruitment_OpenRowRelationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Boolean and DataSet slots, held without copying.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Order matters: the base constructor runs first, then the array is stored.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws for errors and cancellations.
                Me.RaiseExceptionIfNecessary
                ' Reads slot 0 as a Boolean.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' Guards slot 1 before it is read.
                Me.RaiseExceptionIfNecessary
                ' A reference cast, so changes to the returned DataSet affect the instance held in
                ' the array.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstEmployee_OpenRowRelationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array feeds both properties: index 0 is the flag and index 1 is the DataSet.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor does no work beyond passing the state to the base class and storing the
        ''' array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Re-runs the completion check on each read.
                Me.RaiseExceptionIfNecessary
                ' Nothing in slot 0 reads as False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' The same guard as Result.
                Me.RaiseExceptionIfNecessary
                ' Casts slot 1. A short array throws IndexOutOfRangeException here.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstRecruitment_OpenRowWorkExpCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two-slot result array, kept as given.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The caller supplies all four values at once. None of them can be changed after
        ''' construction.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Error and cancellation checks happen before the cast.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 as a Boolean.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' Rechecked for this property.
                Me.RaiseExceptionIfNecessary
                ' Returns the DataSet from slot 1, or Nothing.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstEmployee_OpenRowWorkExpCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Shared array reference backing both getters.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Base state is set first, then the array is stored.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws when the base class recorded an error or a cancellation.
                Me.RaiseExceptionIfNecessary
                ' Converts slot 0, and a boxed 1 gives True.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' Guards the second slot in the same way.
                Me.RaiseExceptionIfNecessary
                ' Reference conversion of slot 1 to DataSet.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstEmployee_OpenRowMutationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two slots are read from this array, by position only.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array with no checks on its length or types.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' The completion check runs before the first index access.
                Me.RaiseExceptionIfNecessary
                ' Boolean view of slot 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' The same guard, evaluated again here.
                Me.RaiseExceptionIfNecessary
                ' The DataSet in slot 1 is returned as the same instance on every read.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstEmployeeReminder_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array of outcome values, held by reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Passes completion state to the base class and keeps the array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' An error or cancellation turns this read into an exception.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 as a Boolean. Nothing gives False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' Each property protects itself independently.
                Me.RaiseExceptionIfNecessary
                ' Any non-DataSet value in slot 1 throws InvalidCastException.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstRecruitment_OpenRowTrainingExpCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Boolean in slot 0 and DataSet in slot 1.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Construction cannot fail here, whatever the array holds.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws for a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' Reads slot 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' Rechecked before slot 1 is read.
                Me.RaiseExceptionIfNecessary
                ' Returns slot 1 as a DataSet reference.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstEmployee_OpenRowTrainingExpCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two-slot array shared with the object that created it.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor contract as the other classes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Guard on every read.
                Me.RaiseExceptionIfNecessary
                ' Late-bound conversion to Boolean.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' The same guard for the DataSet.
                Me.RaiseExceptionIfNecessary
                ' Nothing passes through unchanged.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstRecruitment_OpenRowDetilCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array read by position: 0 is the flag and 1 is the DataSet.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The base constructor records completion state, and then the array is kept.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws rather than returning a value for a failed call.
                Me.RaiseExceptionIfNecessary
                ' The Boolean from slot 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' Protects slot 1 in the same way.
                Me.RaiseExceptionIfNecessary
                ' A short array throws IndexOutOfRangeException here.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstEmployee_OpenRowDetilCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Outcome array kept by reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' No validation; the getters are the first code to index the array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Re-raised on each access.
                Me.RaiseExceptionIfNecessary
                ' Converts slot 0 to Boolean.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' Guard before the DataSet read.
                Me.RaiseExceptionIfNecessary
                ' Returns the stored DataSet instance.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstEmployee_OpenRowContractCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two slots: the Boolean flag and the DataSet.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array after the base state is set.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Errors and cancellations are thrown here.
                Me.RaiseExceptionIfNecessary
                ' Nothing gives False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' Separate guard for this property.
                Me.RaiseExceptionIfNecessary
                ' Reference cast of slot 1.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstEmployeeTraining_OpenRowDetilCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array shared by reference, and two slots are read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Passes the three base values through and keeps the array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' The completion check runs first.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 as a Boolean.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' The same check for the DataSet slot.
                Me.RaiseExceptionIfNecessary
                ' Any type other than DataSet throws InvalidCastException.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstEmployeeShift_OpenRowDetilCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Backing array for both getters.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor contract as the other classes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws for failed or cancelled calls.
                Me.RaiseExceptionIfNecessary
                ' Boolean conversion of slot 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' Guarded in the same way.
                Me.RaiseExceptionIfNecessary
                ' Returns slot 1 as a DataSet.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstEmployeeShift_OpenRowFindCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two-slot array, held as given.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Base state first, then the array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' The check repeats on each read.
                Me.RaiseExceptionIfNecessary
                ' Reads slot 0 as a Boolean.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' The same guard for slot 1.
                Me.RaiseExceptionIfNecessary
                ' Returns Nothing or the stored DataSet.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstEmployeeShift_OpenRowDetilTempCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Flag in slot 0 and DataSet in slot 1.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array without copying it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws before any conversion.
                Me.RaiseExceptionIfNecessary
                ' Boolean from slot 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' Checked again for this property.
                Me.RaiseExceptionIfNecessary
                ' Reference cast of slot 1.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstEmployeeSalary_OpenRowDetilCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Shared two-slot array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same four-argument constructor as the other classes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Guard against failed or cancelled calls.
                Me.RaiseExceptionIfNecessary
                ' Converts slot 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' Protects the DataSet read.
                Me.RaiseExceptionIfNecessary
                ' Returns the DataSet in slot 1, which is the same instance on every read.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstEmployeeSalary_OpenRowRekeningCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two-slot array: the Boolean first, then the DataSet.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor; the base state is set, then the array is kept.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws a TargetInvocationException that wraps Error, or an
                ' InvalidOperationException on cancellation.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 converted to Boolean, so Nothing gives False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' The same guard runs before slot 1 is read.
                Me.RaiseExceptionIfNecessary
                ' Returns slot 1 as a DataSet. A one-element array throws
                ' IndexOutOfRangeException.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
End Namespace
