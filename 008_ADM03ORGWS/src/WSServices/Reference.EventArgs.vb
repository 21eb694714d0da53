Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSServices
    
    ''' <summary>
    ''' The handler signature must match what the service client raises for the greeting call, or
    ''' the handler cannot be attached.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub HelloWorldCompletedEventHandler(ByVal sender As Object, ByVal e As HelloWorldCompletedEventArgs)
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members. DesignerCategory("code")
    ''' opens the file in code view instead of a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class HelloWorldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only slot 0 of this array is read, as the greeting text. The constructor keeps whatever
        ''' array it is given, so the code that raises the event decides the array's length and
        ''' contents.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend means only code in this assembly can construct these arguments. The array must
        ''' have a slot for every index a property reads. A shorter array throws
        ''' IndexOutOfRangeException and a Nothing array throws NullReferenceException, but only
        ''' when the property is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor stores the error and cancel state that
            ' RaiseExceptionIfNecessary checks. Passing Nothing and False makes every property
            ' readable.
            MyBase.New(exception, cancelled, userState)
            ' Only the array reference is kept, not a copy. Later writes to the same array by
            ' whoever built it show up in every property.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' RaiseExceptionIfNecessary throws when the call failed or was cancelled. A
                ' failure comes back as a TargetInvocationException wrapping Error, and a
                ' cancellation as an InvalidOperationException. Handlers should test e.Error and
                ' e.Cancelled before reading any property here.
                Me.RaiseExceptionIfNecessary
                ' Nothing stays Nothing. A non-String boxed value is converted by VB rules instead
                ' of failing the cast.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handlers for the uiMstStrukturunit_OpenRowMaster completion receive the sender and the
    ''' argument class declared next. That class exposes a Boolean and a DataSet from one results
    ''' array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub uiMstStrukturunit_OpenRowMasterCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstStrukturunit_OpenRowMasterCompletedEventArgs)
    
    ''' <summary>
    ''' Both properties read from one shared array: slot 0 feeds Result and slot 1 feeds dataset.
    ''' Each getter runs the error and cancel check on its own, so a handler can read them in either
    ''' order and get the same outcome.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstStrukturunit_OpenRowMasterCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array must hold at least two elements because dataset reads index 1. A one-element
        ''' array lets Result work but makes dataset throw IndexOutOfRangeException.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The array is not inspected here, as in every argument class in this file. A wrong length
        ''' or type only shows up when a property is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' If a failure and a cancellation are both passed in, the base check tests Error
            ' first. Every property then throws TargetInvocationException, not
            ' InvalidOperationException.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' The check is repeated in every getter. A handler that skips Result and reads
                ' only dataset still gets the exception when the call failed.
                Me.RaiseExceptionIfNecessary
                ' CType(Nothing, Boolean) gives False, so an empty slot reads as an unsuccessful
                ' result rather than throwing. Any boxed value is converted by VB rules, not
                ' strictly cast.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' With results = {True, ds}, Result is True and dataset is ds. With {False,
                ' Nothing}, they are False and Nothing. So a False result does not promise a
                ' DataSet, and a handler must test dataset for Nothing before using it.
                Me.RaiseExceptionIfNecessary
                ' DataSet is a reference type, so this is a plain cast. Nothing passes through as
                ' Nothing, and any other type throws InvalidCastException.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handlers for the uiMstStrukturunit_OpenRowDetil completion receive the argument class
    ''' declared next, not the OpenRowMaster one, even though the two layouts match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub uiMstStrukturunit_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstStrukturunit_OpenRowDetilCompletedEventArgs)
    
    ''' <summary>
    ''' The layout matches the OpenRowMaster arguments: a Boolean at index 0 and a DataSet at index
    ''' 1. Each is read only after the error and cancel check.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstStrukturunit_OpenRowDetilCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array needs at least two elements. Index 0 is converted to Boolean and index 1 is
        ''' cast to DataSet.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The base arguments keep the userState given here. When several calls are in flight, a
        ''' handler can use it to match this completion to the call that started it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' A boxed String such as "True" converts to True under VB rules. A String that is
                ' neither a Boolean word nor a number throws InvalidCastException.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' A value of another reference type in slot 1, such as a DataTable, is not
                ' converted and throws InvalidCastException.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handlers for the uiMstStrukturunit_OpenRowApproval completion must take the argument class
    ''' declared next.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub uiMstStrukturunit_OpenRowApprovalCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstStrukturunit_OpenRowApprovalCompletedEventArgs)
    
    ''' <summary>
    ''' This is the third class with the Boolean-then-DataSet layout. Only the type names differ, so
    ''' a handler written for one of these event types cannot be attached to another.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstStrukturunit_OpenRowApprovalCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Index 0 holds the Boolean and index 1 the DataSet. The array reference is shared with
        ''' whoever built it.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing at index 0 reads as False, the same as a real False. Result alone cannot
                ' tell a missing value from an unsuccessful one.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' The DataSet returned is the object held in the array. Changes a handler makes to
                ' it are seen by any later read of this property.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handlers for the uiMstBranch_OpenRowMaster completion receive the argument class declared
    ''' next.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub uiMstBranch_OpenRowMasterCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstBranch_OpenRowMasterCompletedEventArgs)
    
    ''' <summary>
    ''' This has the same slot layout as uiMstStrukturunit_OpenRowMasterCompletedEventArgs, with
    ''' index 0 as Boolean and index 1 as DataSet.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstBranch_OpenRowMasterCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' At least two elements are needed before dataset can be read without
        ''' IndexOutOfRangeException.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' A failed call surfaces here as TargetInvocationException. The original exception
                ' is in its InnerException and also in e.Error.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' The slots are read independently. With results = {Nothing, ds}, Result is False,
                ' yet dataset still returns ds.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handlers for the uiMstBranch_OpenRowDetil completion receive the argument class declared
    ''' next.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub uiMstBranch_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstBranch_OpenRowDetilCompletedEventArgs)
    
    ''' <summary>
    ''' This keeps the same two-slot layout as the other open-row argument classes: Boolean first,
    ''' DataSet second.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstBranch_OpenRowDetilCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Index 0 is read as Boolean and index 1 as DataSet. The array needs both elements.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Numeric values follow VB rules. A boxed Integer 0 gives False, and any nonzero
                ' value, such as 5, gives True.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing in slot 1 comes back as Nothing, with no exception. Callers must test
                ' for it before touching tables.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handlers for the uiMstBranch_OpenRowBranchRegion completion receive the argument class
    ''' declared next.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub uiMstBranch_OpenRowBranchRegionCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstBranch_OpenRowBranchRegionCompletedEventArgs)
    
    ''' <summary>
    ''' Another Boolean-then-DataSet class. Its Result and dataset behave exactly like those of the
    ''' OpenRowMaster and OpenRowDetil arguments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstBranch_OpenRowBranchRegionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array must have at least two elements: index 0 for Result and index 1 for dataset.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Reading Result after a cancellation throws InvalidOperationException, even if
                ' slot 0 already holds True.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1 is cast, not converted. Only a DataSet or Nothing gets through.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handlers for the uiMstStrukturunit_Save completion receive the argument class declared next.
    ''' It carries three values, not two.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub uiMstStrukturunit_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstStrukturunit_SaveCompletedEventArgs)
    
    ''' <summary>
    ''' The array carries three values at indexes 0, 1 and 2: a Boolean, an uncast Object and a
    ''' DataSet. Every getter checks error and cancel state first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstStrukturunit_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Three elements are required. With only two, Result and strukturunit_id work, but objdst
        ''' throws IndexOutOfRangeException.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing reads as False, so a missing result looks the same as a save that
                ' returned False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property strukturunit_id() As Object
            Get
                ' Even this uncast slot is guarded. A failed or cancelled call throws instead of
                ' returning whatever slot 1 holds.
                Me.RaiseExceptionIfNecessary
                ' This slot is returned uncast as Object, so it may be Nothing or any type the
                ' service sent. Callers must convert it themselves.
                Return Me.results(1)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property objdst() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' The slot order is fixed at 0 = result, 1 = id, 2 = data set. Reading the data
                ' set from slot 1 would try to cast the id and throw InvalidCastException.
                Return CType(Me.results(2),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handlers for the uiMstBranch_Save completion receive the three-value argument class declared
    ''' next.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub uiMstBranch_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstBranch_SaveCompletedEventArgs)
    
    ''' <summary>
    ''' The layout matches the uiMstStrukturunit_Save arguments: index 0 is Boolean, index 1 is an
    ''' Object id and index 2 is a DataSet.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstBranch_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array needs three elements, or objdst throws IndexOutOfRangeException when read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' A boxed String "False" or Integer 0 gives False, and "True" or any nonzero
                ' number gives True, under VB conversion.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property branch_id() As Object
            Get
                Me.RaiseExceptionIfNecessary
                ' This slot is left uncast, the same as the structural unit id.
                Return Me.results(1)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property objdst() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 2 must hold a DataSet or Nothing. The id value, if placed here by mistake,
                ' would throw InvalidCastException.
                Return CType(Me.results(2),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handlers for the uiMstStrukturunit_DeleteRow completion get only a Boolean back.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub uiMstStrukturunit_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstStrukturunit_DeleteRowCompletedEventArgs)
    
    ''' <summary>
    ''' Only Result is exposed, so a one-element array is enough. Any extra elements are never read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstStrukturunit_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing in slot 0 reads as False, so a missing answer cannot be told apart from
                ' an explicit False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handlers for the uiMstBranch_DeleteRow completion receive the single-value argument class
    ''' declared next.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub uiMstBranch_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstBranch_DeleteRowCompletedEventArgs)
    
    ''' <summary>
    ''' This mirrors the uiMstStrukturunit_DeleteRow arguments, exposing only the Boolean at index
    ''' 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstBranch_DeleteRowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' After a failure this throws TargetInvocationException, so handlers should read
                ' e.Error before Result.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handlers receive DataFillByteCompletedEventArgs. Read Result and slength only after checking
    ''' Error and Cancelled.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub DataFillByteCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillByteCompletedEventArgs)
    
    ''' <summary>
    ''' The array carries two values: a Byte array at index 0 and a Double at index 1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DataFillByteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two elements are required, since slength reads index 1.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing passes through unchanged, so callers must tell a Nothing result apart
                ' from a zero-length array.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property slength() As Double
            Get
                Me.RaiseExceptionIfNecessary
                ' VB numeric conversion applies here, and a Nothing slot reads as 0. A missing
                ' length therefore looks the same as a real zero, and a boxed Integer or numeric
                ' String is converted rather than rejected.
                Return CType(Me.results(1),Double)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handlers for the DataFill completion receive the three-value argument class declared next.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub DataFillCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillCompletedEventArgs)
    
    ''' <summary>
    ''' The array carries three values at indexes 0, 1 and 2: a Boolean, a DataSet and a Double. The
    ''' Boolean and DataSet sit where the open-row classes keep them, with slength after them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DataFillCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Three elements are needed. A two-element array throws IndexOutOfRangeException only when
        ''' slength is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing at index 0 gives False. A boxed numeric value gives True unless it is
                ' zero.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' A DataSet or Nothing passes through, and any other type throws
                ' InvalidCastException.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property slength() As Double
            Get
                Me.RaiseExceptionIfNecessary
                ' The length sits at slot 2, after the data set. Moving it would cast the data set
                ' to Double and throw.
                Return CType(Me.results(2),Double)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handlers for the DataFillLimitByte completion receive the single-value argument class
    ''' declared next.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub DataFillLimitByteCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillLimitByteCompletedEventArgs)
    
    ''' <summary>
    ''' Unlike DataFillByteCompletedEventArgs, only the Byte array at index 0 is exposed, with no
    ''' slength.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DataFillLimitByteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' A one-element array is enough, since only index 0 is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing at index 0 is returned as Nothing, so callers must check for it before
                ' reading the array's Length.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handlers for the DataFillLimit completion receive the two-value argument class declared
    ''' next.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub DataFillLimitCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillLimitCompletedEventArgs)
    
    ''' <summary>
    ''' Same Boolean-then-DataSet layout as the open-row classes, with no slength, unlike
    ''' DataFillCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DataFillLimitCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Index 0 is read as Boolean and index 1 as DataSet. Two elements are required.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing at index 0 reads as False rather than throwing.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' When slot 1 is Nothing, dataset returns Nothing, whatever Result says.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
End Namespace
