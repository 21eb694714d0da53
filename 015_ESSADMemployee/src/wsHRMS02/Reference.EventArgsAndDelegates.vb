' Carries the outcome of asynchronous calls made through the wsHRMS02 web service client, and
' defines the handler signatures that receive that outcome. Each CompletedEventArgs class takes
' the raw object array of returned values together with the error, cancellation flag and caller
' state. It passes the last three to AsyncCompletedEventArgs and keeps the array for its own
' properties. Both read-only properties first check for a failed or cancelled call, then cast slot
' 0 to Boolean and slot 1 to DataSet. The delegates pair the raising object with the matching
' event args type, so a handler gets both in one call. No state is shared between instances: each
' args object holds only the array given to its constructor.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsHRMS02
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members instead of into them, and
    ''' DesignerCategory "code" makes the designer open the class as code rather than as a component
    ''' surface. The payload comes from the OpenRowDetil call on departments: a success flag plus a
    ''' DataSet.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstDepartement_OpenRowDetilCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array passed to the constructor, not a copy, because assigning an array in
        ''' Visual Basic only copies the reference. Slot 0 is read as Boolean and slot 1 as DataSet,
        ''' and any later slots are never read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend scope limits construction to code in the same assembly. Handlers only ever
        ''' receive ready-made instances and cannot build their own for testing from outside.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class stores exception, cancelled and userState and exposes them as Error,
            ' Cancelled and UserState. RaiseExceptionIfNecessary reads these values later, so they
            ' must be set before any property is read.
            MyBase.New(exception, cancelled, userState)
            ' No check is made here, so a Nothing or too-short array is accepted now and fails
            ' only when a property indexes into it.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The Boolean returned by the remote call, read from slot 0.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when
                ' Error is set. Otherwise it throws InvalidOperationException when Cancelled is
                ' True. Running it first means a failed or cancelled call reports its real cause
                ' instead of an index or cast error on the array.
                Me.RaiseExceptionIfNecessary
                ' CType from Object follows Visual Basic conversion rules. A boxed Boolean is
                ' unboxed, Nothing becomes False, and the string "True" becomes True. A value with
                ' no Boolean conversion throws InvalidCastException.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        ''' <summary>
        ''' Lower-case name kept as declared. Callers reach the returned table data through this
        ''' property, not through Result.
        ''' </summary>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' The same guard as Result, so reading only dataset still surfaces a failure or
                ' cancellation.
                Me.RaiseExceptionIfNecessary
                ' Casting to a reference type passes Nothing through unchanged, so callers must
                ' check for Nothing before using the DataSet. An object of another type throws
                ' InvalidCastException, and an array of only one element throws
                ' IndexOutOfRangeException here while Result still works.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same two-slot layout as the department detail args, for the OpenRowHeader call on divisions.
    ''' A handler reads Result for the flag and dataset for the rows.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstDivision_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Set once by the constructor and never reassigned, so both properties always read the
        ''' same array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' userState comes back unchanged as UserState. A caller with several requests running at
        ''' once can use it to match this completion to the request that started it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Example: with an array of {True, ds}, Result returns True and dataset returns ds.
            ' With {False, Nothing}, they return False and Nothing.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Nothing is cached: each read casts slot 0 again.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                ' The guard runs on every property read, not once per instance. On a failed call,
                ' reading Result and then dataset throws twice.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 must hold something convertible to Boolean. A DataSet placed there would
                ' throw InvalidCastException.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        ''' <summary>
        ''' Exposes slot 1. Because the field holds a reference, any change to the caller's array
        ''' after construction shows up here.
        ''' </summary>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Each read returns the same DataSet instance, so rows added or changed by one
                ' handler are seen by any later reader of this property.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Args for the OpenRowDetil call on divisions. Its layout and checks match the division header
    ''' args, but the handler type at 302 accepts only this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstDivision_OpenRowDetilCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the returned values in call-result order: slot 0 is the flag and slot 1 is the
        ''' DataSet.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Like the other args classes, it has no parameterless constructor. The results array and
        ''' all three completion values must be supplied together.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored as given. A Nothing array leads to NullReferenceException on the first
            ' property read, but only if the call did not fail or get cancelled.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Read-only. A handler cannot overwrite the flag through this object.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                ' With Cancelled True and Error Nothing, this throws InvalidOperationException and
                ' slot 0 is never touched.
                Me.RaiseExceptionIfNecessary
                ' A boxed True comes back as True. A Nothing in slot 0 comes back as False and
                ' cannot be told apart from a real False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the DataSet in slot 1 without copying it.
        ''' </summary>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' Guard first, so a failed detail load never hands out a partly filled DataSet
                ' from the array.
                Me.RaiseExceptionIfNecessary
                ' Nothing in slot 1 comes back as Nothing rather than throwing, so an empty reply
                ' must be checked by the handler.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Args for the OpenRowHeader1 call on employees. Its members match those of the OpenRowHeader
    ''' args at 149, but the two are separate types, and each handler delegate accepts only its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstEmployee_OpenRowHeader1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only the two slots read by the properties below matter. A longer array is accepted and
        ''' its extra entries are never read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The exception passed in becomes Error. When it is not Nothing, both properties throw
        ''' instead of returning data.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept by reference. Index 0 and index 1 are read lazily when the properties are
            ' accessed, not here.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The flag from the remote call, read only after the failure and cancellation checks pass.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                ' A TargetInvocationException thrown here carries the original error as its
                ' InnerException.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 converted through Visual Basic rules, so a numeric 0 gives False and any
                ' other number gives True.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        ''' <summary>
        ''' The DataSet in slot 1.
        ''' </summary>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' This check must stay ahead of the cast. Without it, a failed call would surface
                ' as an index or cast error and lose the real cause.
                Me.RaiseExceptionIfNecessary
                ' Returns Nothing when slot 1 is Nothing. Throws InvalidCastException when slot 1
                ' holds something other than a DataSet.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Args for the OpenRowHeader call on recruitment records, with the same flag-and-DataSet
    ''' layout.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstRecruitment_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array reference from the constructor. The properties read it, and no member ever
        ''' writes to it.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Cancelled and userState pass straight to the base class. This class adds nothing of its
        ''' own beyond the array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' A later change to the caller's array, such as replacing slot 1, changes what dataset
            ' returns.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The Boolean in slot 0.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws instead of returning when the call failed or was cancelled, so a handler
                ' should test Error and Cancelled before reading.
                Me.RaiseExceptionIfNecessary
                ' A non-Boolean value such as a DataSet in slot 0 throws InvalidCastException.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        ''' <summary>
        ''' The DataSet in slot 1, shared with whoever else holds the array.
        ''' </summary>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' Same guard as Result, repeated on every read.
                Me.RaiseExceptionIfNecessary
                ' An array with one element throws IndexOutOfRangeException here after the guard
                ' passes.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Args for the OpenRowHeader call on employees. It is a separate type from the OpenRowHeader1
    ''' args at 93 even though its members match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstEmployee_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 is the flag and slot 1 is the DataSet, in the same order as every args class
        ''' here.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Base construction runs first, so Error, Cancelled and UserState are ready before the
        ''' array is stored.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No length check. A short array fails only when a property reaches past its end.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Recast from slot 0 on each read.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Failure is reported before cancellation: when both Error and Cancelled are set,
                ' the TargetInvocationException is what gets thrown.
                Me.RaiseExceptionIfNecessary
                ' Nothing in slot 0 reads as False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the shared DataSet from slot 1.
        ''' </summary>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' Guard before index, so a cancelled call throws InvalidOperationException rather
                ' than returning stale data.
                Me.RaiseExceptionIfNecessary
                ' Handlers must check for Nothing, since a Nothing slot is returned as is.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Args for the OpenRowHeader call on employee training. The handler at 368 accepts only this
    ''' type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstEmployeeTraining_OpenRowHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the values returned by the training header call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only code in this assembly can create instances, because the constructor is Friend.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is not validated or copied.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The success flag, read through the guard.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws when the call did not complete normally.
                Me.RaiseExceptionIfNecessary
                ' Boolean conversion of slot 0, with Nothing giving False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        ''' <summary>
        ''' The training header rows in slot 1.
        ''' </summary>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' Same per-read guard as Result.
                Me.RaiseExceptionIfNecessary
                ' Nothing passes through, and a wrong type throws InvalidCastException.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Args for the OpenRowHeader1 call on employee training. It parallels the OpenRowHeader args
    ''' at 177 but is a distinct type, bound to the handler at 365.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uiMstEmployeeTraining_OpenRowHeader1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot order matches the other args classes: flag, then DataSet.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' exception, cancelled and userState go to the base class. results stays with this class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The reference is kept, so slot contents are whatever the array holds when a property
            ' is read.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Read-only flag from slot 0.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws TargetInvocationException on error, or InvalidOperationException on
                ' cancellation.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 converted to Boolean.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        ''' <summary>
        ''' The DataSet from slot 1.
        ''' </summary>
        Public ReadOnly Property dataset() As System.Data.DataSet
            Get
                ' Must precede the cast so a failure surfaces with its own cause.
                Me.RaiseExceptionIfNecessary
                ' Returns Nothing for an empty slot. One-element arrays throw
                ' IndexOutOfRangeException here.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for the DataFill completion. sender is the object that raised the event,
    ''' and e carries the call outcome. Any method with this parameter list can be attached with
    ''' AddHandler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub DataFillCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub DataFillLimitCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillLimitCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub DataFillPageCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillPageCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub DataFillUserParamCompletedEventHandler(ByVal sender As Object, ByVal e As DataFillUserParamCompletedEventArgs)
    
    ''' <summary>
    ''' Handler signature for the HelloWorld completion. It follows the same sender-and-args shape
    ''' as every delegate here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub HelloWorldCompletedEventHandler(ByVal sender As Object, ByVal e As HelloWorldCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub RetrieveAbsensiPOSCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveAbsensiPOSCompletedEventArgs)
    
    ''' <summary>
    ''' The absence period operations come as a Delete, OpenRowHeader and Save trio, each with its
    ''' own handler and args type. A handler for one cannot be attached to another's event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstAbsencePeriod_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstAbsencePeriod_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstAbsencePeriod_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstAbsencePeriod_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstAbsencePeriod_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstAbsencePeriod_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstAllowance_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstAllowance_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstAllowance_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstAllowance_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstAllowance_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstAllowance_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstArea_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstArea_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstArea_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstArea_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstArea_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstArea_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstComponent_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstComponent_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstComponent_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstComponent_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstComponent_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstComponent_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstDepartement_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstDepartement_DeleteRowCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for the department detail completion. Its e is the args class at 9, so it reads
    ''' Result and dataset through the failure check.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstDepartement_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstDepartement_OpenRowDetilCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstDepartement_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstDepartement_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstDepartement_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstDepartement_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstDivision_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstDivision_DeleteRowCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for the division detail completion. e is the args class at 65.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstDivision_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstDivision_OpenRowDetilCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for the division header completion. e is the args class at 37.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstDivision_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstDivision_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstDivision_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstDivision_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployeeExit_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeExit_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployeeExit_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeExit_OpenRowDetilCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployeeExit_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeExit_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployeeExit_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeExit_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployeeReminder_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeReminder_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployeeSalary_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeSalary_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployeeSalary_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeSalary_OpenRowDetilCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployeeSalary_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeSalary_OpenRowHeaderCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for the OpenRowRekening completion on employee salary. It is the only salary handler
    ''' besides the Delete, Detil, Header and Save handlers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployeeSalary_OpenRowRekeningCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeSalary_OpenRowRekeningCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployeeSalary_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeSalary_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployeeShift_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeShift_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployeeShift_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeShift_OpenRowDetilCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for the OpenRowDetilTemp completion on employee shift. It is a separate event from
    ''' OpenRowDetil at 344.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployeeShift_OpenRowDetilTempCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeShift_OpenRowDetilTempCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployeeShift_OpenRowFindCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeShift_OpenRowFindCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployeeShift_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeShift_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployeeShift_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeShift_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployeeTraining_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeTraining_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployeeTraining_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeTraining_OpenRowDetilCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for the training OpenRowHeader1 completion. e is the args class at 205, not the one
    ''' at 177.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployeeTraining_OpenRowHeader1CompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeTraining_OpenRowHeader1CompletedEventArgs)
    
    ''' <summary>
    ''' Handler for the training OpenRowHeader completion. e is the args class at 177.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployeeTraining_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeTraining_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployeeTraining_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeTraining_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployeeType_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeType_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployeeType_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeType_OpenRowDetilCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployeeType_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeType_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployeeType_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployeeType_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployee_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployee_OpenRowContractCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowContractCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployee_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowDetilCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployee_OpenRowFamilyCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowFamilyCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for the employee OpenRowHeader1 completion. e is the args class at 93.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployee_OpenRowHeader1CompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowHeader1CompletedEventArgs)
    
    ''' <summary>
    ''' Handler for the employee OpenRowHeader completion. e is the args class at 149, which is not
    ''' interchangeable with the one at 93.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployee_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployee_OpenRowMutationCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowMutationCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployee_OpenRowRelationCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowRelationCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployee_OpenRowTrainingExpCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowTrainingExpCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployee_OpenRowWorkExpCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_OpenRowWorkExpCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstEmployee_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstEmployee_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstGrade_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGrade_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstGrade_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGrade_OpenRowDetilCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstGrade_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGrade_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstGrade_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGrade_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstGroupSchema_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGroupSchema_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstGroupSchema_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGroupSchema_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstGroupSchema_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstGroupSchema_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstLocation_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstLocation_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstLocation_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstLocation_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstLocation_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstLocation_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstOvertime_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstOvertime_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstOvertime_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstOvertime_OpenRowDetilCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstOvertime_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstOvertime_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstOvertime_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstOvertime_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstPKP_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstPKP_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstPKP_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstPKP_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstPKP_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstPKP_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstPTKP_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstPTKP_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstPTKP_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstPTKP_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstPTKP_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstPTKP_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstRace_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRace_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstRace_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRace_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstRace_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRace_SaveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstRecruitment_DeleteRowCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRecruitment_DeleteRowCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstRecruitment_OpenRowDetilCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRecruitment_OpenRowDetilCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstRecruitment_OpenRowFamilyCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRecruitment_OpenRowFamilyCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for the recruitment header completion. e is the args class at 121.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstRecruitment_OpenRowHeaderCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRecruitment_OpenRowHeaderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstRecruitment_OpenRowRelationCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRecruitment_OpenRowRelationCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstRecruitment_OpenRowTrainingExpCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRecruitment_OpenRowTrainingExpCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for the OpenRowWorkExp completion on recruitment. It has the same sender-and-args
    ''' shape as the employee work experience handler at 413, but takes its own args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub uiMstRecruitment_OpenRowWorkExpCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstRecruitment_OpenRowWorkExpCompletedEventArgs)
    
End Namespace
