' The proxy's completion delegates and EventArgs, which wsSalsummary.vb names, in the generated
' form (results(0) the call's return value, results(1) the DataSet sent back).
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics

''' <summary>
''' Each delegate pairs the usual sender with its own arguments type, so a handler bound to one
''' completion can read only that call's typed results, and a method whose e has another type will
''' not bind.
''' </summary>
Public Delegate Sub HelloWorldCompletedEventHandler(ByVal sender As Object, ByVal e As HelloWorldCompletedEventArgs)
Public Delegate Sub DataFillCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillCompletedEventArgs)
Public Delegate Sub DataFillLimitCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillLimitCompletedEventArgs)
Public Delegate Sub DataFillPageCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillPageCompletedEventArgs)
Public Delegate Sub DataFillUserParamCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillUserParamCompletedEventArgs)
''' <summary>
''' Unlike most of its neighbours, this handler's arguments carry a Byte() result and no DataSet.
''' </summary>
Public Delegate Sub Retrieve_log_loginCompletedEventHandler(ByVal sender As Object, ByVal e As Retrieve_log_loginCompletedEventArgs)
Public Delegate Sub RetrieveReportLoanCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportLoanCompletedEventArgs)
Public Delegate Sub RetrieveReportRekapBPJSCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportRekapBPJSCompletedEventArgs)
Public Delegate Sub RetrieveReportCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportCompletedEventArgs)
Public Delegate Sub RetrieveReportSlipGajiCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportSlipGajiCompletedEventArgs)
Public Delegate Sub RetrieveReportRekapGajiCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportRekapGajiCompletedEventArgs)
Public Delegate Sub RetrieveReportRekapOfficeCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportRekapOfficeCompletedEventArgs)
Public Delegate Sub RetrieveReportRekapOutletCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportRekapOutletCompletedEventArgs)
Public Delegate Sub RetrieveReportRekapDeptCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportRekapDeptCompletedEventArgs)
Public Delegate Sub RetrieveReportRekapDivCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportRekapDivCompletedEventArgs)
Public Delegate Sub RetrieveReportRekaprekCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportRekaprekCompletedEventArgs)
Public Delegate Sub RetrieveReportRekapJmsCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportRekapJmsCompletedEventArgs)
Public Delegate Sub RetrieveReportRekapPasalCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportRekapPasalCompletedEventArgs)
Public Delegate Sub RetrieveReportRekapAllCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportRekapAllCompletedEventArgs)
Public Delegate Sub RetrieveReportLemburAllCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportLemburAllCompletedEventArgs)
Public Delegate Sub RetrieveReportMppAllCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportMppAllCompletedEventArgs)
''' <summary>
''' Every delegate from DataFill through RetrieveReportRekapComplete has arguments with a Boolean
''' Result and a DataSet; HelloWorld and Retrieve_log_login are the two that differ.
''' </summary>
Public Delegate Sub RetrieveLaporanGajiKaryawanCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveLaporanGajiKaryawanCompletedEventArgs)
Public Delegate Sub RetrieveReportJamsostekCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportJamsostekCompletedEventArgs)
Public Delegate Sub RetrieveReportRekapCompleteCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveReportRekapCompleteCompletedEventArgs)

''' <summary>
''' DebuggerStepThrough makes the debugger step over these members, and the designer category opens
''' the class as code rather than in a visual designer; every arguments class below carries the same
''' three attributes.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8670"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class HelloWorldCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Holds the raw reply array for the life of the event; the class exposes it only through
    ''' read-only properties that check for failure first.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend limits construction to this assembly, so handlers receive instances but cannot make
    ''' them; exception, cancelled and userState go to the base class, which exposes them as Error,
    ''' Cancelled and UserState.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Keeps the array as passed, and nothing in the class writes to it afterwards, so every
        ' later read sees what the constructor received.
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
        Get
            ' Throws before results is touched: a TargetInvocationException wrapping Error when
            ' the call failed, or an InvalidOperationException when it was cancelled, so the index
            ' below is reached only for a completed call.
            Me.RaiseExceptionIfNecessary
            ' Under Option Strict Off the conversion happens at run time: Nothing stays Nothing,
            ' and a boxed Integer 5 would come back as the string "5".
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8670"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class DataFillCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' The userState given here is what the handler later reads as UserState, which lets it tell
    ''' apart several DataFill calls it started.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            ' Reading Result on a failed call throws instead of returning False, so a handler
            ' should check e.Error or e.Cancelled before touching it.
            Me.RaiseExceptionIfNecessary
            ' The run-time Boolean conversion turns Nothing into False, a boxed 0 into False and a
            ' boxed 1 into True.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property dataset() As System.Data.DataSet
        Get
            ' The check is repeated in each property, so reading only dataset still raises the
            ' call's error rather than returning Nothing.
            Me.RaiseExceptionIfNecessary
            ' A reference cast: Nothing passes through as Nothing, while an element of any other
            ' type throws InvalidCastException.
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8670"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class DataFillLimitCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            ' Result and dataset read the same stored array, so both reflect one reply, and
            ' reading them in either order gives the same values.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property dataset() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' Index 1 needs an array of at least two elements; a shorter array throws
            ' IndexOutOfRangeException here even when Result read without trouble.
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8670"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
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
            ' For example, a reply whose first element is a boxed True yields Result True; had the
            ' call been cancelled, the line above would have thrown first.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property dataset() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8670"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class DataFillUserParamCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Private with no setter, so once constructed the reply cannot be swapped by handler code.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property dataset() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' Returns the same DataSet object on every read, so changes a handler makes to it show
            ' up in later reads of this property.
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8670"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class Retrieve_log_loginCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' The only arguments class in this file whose result is a Byte(); it has no dataset property,
    ''' so this array is all the handler gets back.
    ''' </summary>
    Public ReadOnly Property Result() As Byte()
        Get
            Me.RaiseExceptionIfNecessary
            ' A reference conversion: Nothing stays Nothing, and an element that is not a Byte
            ' array throws InvalidCastException.
            Return CType(Me.results(0),Byte())
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8670"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RetrieveReportLoanCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            ' If the call both failed and was cancelled, the error is the one raised, because the
            ' base class tests Error before Cancelled.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property dataset() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' A handler that needs only the rows may read this alone, since the Boolean in Result
            ' is not consulted here.
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8670"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RetrieveReportRekapBPJSCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' This takes the same four arguments as every constructor in this file; only the first is
    ''' stored here, and the rest go to the base class.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' Result and the DataSet are independent, so a False Result does not stop dataset from
            ' returning rows.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property dataset() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8670"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RetrieveReportCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            ' The order matters: casting before this check would index a reply even for a call
            ' that failed or was cancelled.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property dataset() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' A DataSet subclass instance passes the cast unchanged and is returned under the
            ' DataSet type.
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8670"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RetrieveReportSlipGajiCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' The same conversion rules as the other Boolean results apply, so a Nothing first
            ' element maps to False.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property dataset() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' With a two-element reply {True, ds}, Result gives True and this gives ds; with
            ' {True} alone this throws IndexOutOfRangeException.
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8670"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RetrieveReportRekapGajiCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Arguments built for a cancelled call still store results, but the properties refuse to
    ''' expose them.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property dataset() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8670"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RetrieveReportRekapOfficeCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' A boxed String such as "True" also converts, because the run-time conversion parses
            ' strings, while "abc" would throw InvalidCastException.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property dataset() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8670"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RetrieveReportRekapOutletCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property dataset() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' An empty DataSet with no tables is returned as is, because the class does not check
            ' its contents.
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8670"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RetrieveReportRekapDeptCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' userState may be Nothing; the base class stores it and nothing in this class inspects it.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property dataset() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8670"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RetrieveReportRekapDivCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' Result carries the service's own Boolean answer, while a failure of the call itself
            ' shows up through Error and the throw above.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property dataset() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8670"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RetrieveReportRekaprekCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property dataset() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' The lowercase name dataset is the member handlers read, so renaming it breaks any
            ' handler that reads e.dataset.
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8670"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RetrieveReportRekapJmsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' Reading Result before checking e.Error turns a failed call into an exception inside
            ' the handler, so check Error first in order to branch instead.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property dataset() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8670"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RetrieveReportRekapPasalCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Kept private so callers see the reply only through typed properties, never as the raw Object
    ''' array.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property dataset() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8670"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RetrieveReportRekapAllCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property dataset() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' If the first element converts but the second is not a DataSet, Result still works
            ' and only this property throws.
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8670"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RetrieveReportLemburAllCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property dataset() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' A reply of {True, Nothing} yields Result True and dataset Nothing, so handlers
            ' should test for Nothing before using the rows.
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8670"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RetrieveReportMppAllCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' Cancelled calls throw InvalidOperationException here, not TargetInvocationException,
            ' so a Catch for one exception type misses the other.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property dataset() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8670"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RetrieveLaporanGajiKaryawanCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property dataset() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' Repeated reads return the same DataSet instance from the stored array, not fresh
            ' copies.
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8670"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RetrieveReportJamsostekCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' A reply whose first element is Nothing converts to False here and cannot be told
            ' apart from an explicit False.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property dataset() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8670"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RetrieveReportRekapCompleteCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' This is the last of the twenty-two classes that pair a Boolean Result with a DataSet, and
    ''' its constructor matches the others.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property dataset() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' Handlers that need only the DataSet must still expect a throw here for a failed or
            ' cancelled call.
            Return CType(Me.results(1),System.Data.DataSet)
        End Get
    End Property
End Class
