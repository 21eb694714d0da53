' Defines one completion-argument type per asynchronous operation. Each type receives that
' operation's raw outputs as an untyped Object array, together with the exception, cancellation
' flag and caller state. It then exposes typed read-only views over fixed slots of that array.
' Most types read a Boolean from slot 0 and a DataSet from slot 1; one returns only a String from
' slot 0, and one adds a Double from slot 2. Every accessor first calls RaiseExceptionIfNecessary,
' so a handler that reads a value from a failed or cancelled operation gets that failure thrown
' instead. The constructors are Friend, so only code in the same assembly creates these objects,
' and nothing here writes to the array after construction.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsHRMS
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class uiMstUMR_OpenRowHeaderCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Holds the operation's outputs exactly as handed to the constructor. The field is never
		''' reassigned, and only the two getters below read it, each at a fixed index.
		''' </summary>
		Private results() As Object
		
		''' <summary>
		''' The caller must place a Boolean-convertible value at index 0 and a DataSet at index 1,
		''' because the getters index the array blindly and check neither its length nor its element
		''' types.
		''' </summary>
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			' The base class keeps the exception, cancellation flag and user state behind Error,
			' Cancelled and UserState. Those three can be read without throwing, unlike the typed
			' getters below.
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		'''<remarks/>
		Public ReadOnly Property Result() As Boolean
			Get
				' Throws before the array is touched: a TargetInvocationException wrapping Error
				' when an exception was passed in, otherwise an InvalidOperationException when
				' cancelled was True. A handler should therefore test Error and Cancelled before
				' reading Result.
				Me.RaiseExceptionIfNecessary
				' With Option Strict Off, CType follows Visual Basic conversion rules: a boxed
				' True gives True, Nothing gives False, the string "False" gives False, and an
				' object that cannot convert raises InvalidCastException.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property dataset() As Global.System.Data.DataSet
			Get
				' The check runs again on every read, so a handler that reads only dataset still
				' sees the failure of a failed or cancelled call.
				Me.RaiseExceptionIfNecessary
				' Nothing at index 1 comes back as Nothing, and a non-DataSet element raises
				' InvalidCastException. The value does not depend on Result, so a False result can
				' still carry a DataSet.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class uiTrnAbsence_OpenRowHeaderCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Same layout as uiMstUMR_OpenRowHeaderCompletedEventArgs: index 0 feeds Result and index
		''' 1 feeds dataset.
		''' </summary>
		Private results() As Object
		
		''' <summary>
		''' An array with fewer than two elements is accepted here. The shortfall only shows when
		''' dataset is read, as an IndexOutOfRangeException.
		''' </summary>
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		'''<remarks/>
		Public ReadOnly Property Result() As Boolean
			Get
				' The error check comes before the cancellation check. With both an exception and
				' cancelled set to True, the thrown exception is the TargetInvocationException.
				Me.RaiseExceptionIfNecessary
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property dataset() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' Each read returns the same reference held in the array, so changes a handler
				' makes to this DataSet are visible to later reads of the property.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class uiTrnAbsence_OpenRowDetilCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Outputs for uiTrnAbsence_OpenRowDetil, laid out exactly like the header variant above:
		''' Boolean at 0, DataSet at 1.
		''' </summary>
		Private results() As Object
		
		''' <summary>
		''' Only this constructor writes the field, and it stores the array reference itself, so the
		''' object's slots are fixed once it exists.
		''' </summary>
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		'''<remarks/>
		Public ReadOnly Property Result() As Boolean
			Get
				' Worked case: results {True, ds}, no exception and cancelled False. This check
				' passes and Result returns True.
				Me.RaiseExceptionIfNecessary
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property dataset() As Global.System.Data.DataSet
			Get
				' For the same results {True, ds} this returns ds. For results {False, Nothing} it
				' returns Nothing without throwing.
				Me.RaiseExceptionIfNecessary
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class uiMstworkschemamonth_OpenRowDetilCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Two-slot layout again. Result and dataset read independent elements, and neither getter
		''' caches what it reads.
		''' </summary>
		Private results() As Object
		
		''' <summary>
		''' The exception argument may be Nothing for a successful call; only a non-Nothing value
		''' makes the getters throw.
		''' </summary>
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		'''<remarks/>
		Public ReadOnly Property Result() As Boolean
			Get
				Me.RaiseExceptionIfNecessary
				' A boxed Integer at index 0 also converts, because CType to Boolean under Option
				' Strict Off accepts numbers: 0 gives False and any other number gives True.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property dataset() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' A wrong type at index 1, such as a DataTable, raises InvalidCastException here
				' rather than in the constructor.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class uiMstworkschemamonth_GetWorkschemaMonthNewCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Although this type is named for a Get operation rather than an OpenRow one, its slots
		''' are the same: Boolean at 0, DataSet at 1.
		''' </summary>
		Private results() As Object
		
		''' <summary>
		''' Accepting userState lets the caller's own token travel back untouched through the base
		''' class's UserState property.
		''' </summary>
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		'''<remarks/>
		Public ReadOnly Property Result() As Boolean
			Get
				Me.RaiseExceptionIfNecessary
				' A string at index 0 is parsed: "True" gives True and "False" gives False. Text
				' that is neither a Boolean word nor a number raises InvalidCastException.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property dataset() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' If the stored array is Nothing, this raises NullReferenceException, but only
				' after the error and cancellation checks have passed.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class uiMstworkschemamonth_OpenRowHeaderCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Header counterpart of uiMstworkschemamonth_OpenRowDetilCompletedEventArgs, with an
		''' identical slot layout.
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
				' Result is recomputed on each read, so reading it twice repeats both the failure
				' check and the conversion.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property dataset() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' Returns Nothing when index 1 holds Nothing, so a handler should test for Nothing
				' before using the DataSet.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class RetrieveAbsensiPOSCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Same Boolean-and-DataSet layout as the OpenRow types, under a type named
		''' RetrieveAbsensiPOS.
		''' </summary>
		Private results() As Object
		
		''' <summary>
		''' Passing cancelled True makes every typed getter throw InvalidOperationException,
		''' whatever the array holds.
		''' </summary>
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		'''<remarks/>
		Public ReadOnly Property Result() As Boolean
			Get
				Me.RaiseExceptionIfNecessary
				' Worked case: results {0, ds}. The boxed 0 converts to False, so Result is False
				' even though dataset returns ds.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property dataset() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' Shares index 1 with every other two-slot type here, so callers can treat all
				' such results alike.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class uiMstTrainingType_OpenRowHeaderCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Two-slot layout: Boolean at 0, DataSet at 1.
		''' </summary>
		Private results() As Object
		
		''' <summary>
		''' Construction never validates the array; a malformed array is detected only when a getter
		''' reads it.
		''' </summary>
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		'''<remarks/>
		Public ReadOnly Property Result() As Boolean
			Get
				Me.RaiseExceptionIfNecessary
				' Nothing at index 0 yields False, not an exception, so a missing flag reads the
				' same as an explicit False.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property dataset() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' A handler reads this after Result; both getters run the same failure check, so
				' the order between them does not matter.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class uiMstAllowance_SaveCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Save types expose their DataSet as objdst instead of dataset, but it is the same index 1
		''' slot. Code moving between the two families only needs the property name changed.
		''' </summary>
		Private results() As Object
		
		''' <summary>
		''' The caller must put the Boolean-convertible flag first and the DataSet second, exactly
		''' as for the OpenRow types.
		''' </summary>
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		'''<remarks/>
		Public ReadOnly Property Result() As Boolean
			Get
				Me.RaiseExceptionIfNecessary
				' Worked case: results {True, ds} gives True here. The same array with an
				' exception supplied throws TargetInvocationException instead.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property objdst() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' Returns the DataSet from index 1 by reference; no copy is made by this getter.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class uiMstArea_SaveCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Same two-slot layout as uiMstAllowance_SaveCompletedEventArgs, with the DataSet exposed
		''' as objdst.
		''' </summary>
		Private results() As Object
		
		''' <summary>
		''' Friend access keeps creation inside the assembly that raises the completion event.
		''' </summary>
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		'''<remarks/>
		Public ReadOnly Property Result() As Boolean
			Get
				Me.RaiseExceptionIfNecessary
				' A string "1" at index 0 is parsed as a number and converts to True under Visual
				' Basic rules.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property objdst() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' An array of length one lets Result succeed but makes this read raise
				' IndexOutOfRangeException.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class uiMstComponent_SaveCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Boolean at 0, objdst DataSet at 1.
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
				' Converts on every read, so a later change to the boxed value in the shared array
				' would show up here.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property objdst() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' Reads after a cancelled call throw InvalidOperationException from the line
				' above, not InvalidCastException.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class uiMstDepartement_SaveCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Boolean at 0, objdst DataSet at 1, the same as the other Save types.
		''' </summary>
		Private results() As Object
		
		''' <summary>
		''' The exception object is kept unchanged by the base class, so Error returns the very
		''' instance passed here.
		''' </summary>
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		'''<remarks/>
		Public ReadOnly Property Result() As Boolean
			Get
				Me.RaiseExceptionIfNecessary
				' Error is checked first, so a failed call throws even when index 0 holds True.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property objdst() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' Same reference semantics as the other objdst getters: repeated reads return one
				' DataSet instance.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class uiMstDivision_SaveCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Two-slot layout, with the DataSet named objdst.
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
				' Worked case: results {"False", ds} parses the string and returns False.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property objdst() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' The DataSet is returned regardless of Result, so a handler decides itself
				' whether a False flag makes it unusable.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class uiMstRecruitment_SaveCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Boolean at 0, objdst DataSet at 1.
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
				' Nothing here converts errors into a False Result; failures surface only as
				' thrown exceptions.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property objdst() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' Yields Nothing when the operation returned no DataSet.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class uiMstEmployee_SaveCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Two-slot layout, the same as the neighbouring Save types.
		''' </summary>
		Private results() As Object
		
		''' <summary>
		''' The results array reference is stored as is; later changes to its elements by the
		''' creator would be seen by the getters.
		''' </summary>
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		'''<remarks/>
		Public ReadOnly Property Result() As Boolean
			Get
				Me.RaiseExceptionIfNecessary
				' Converts index 0 to Boolean under the same rules as every other Result getter
				' here.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property objdst() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' Index 1 again; an element of another type raises InvalidCastException.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class uiMstEmployee_SaveSalCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Two-slot layout; SaveSal differs from uiMstEmployee_Save only in name.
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
				' Worked case: results {True, Nothing} gives True here while objdst returns
				' Nothing.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property objdst() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' Guarded like Result, so a failed call throws on either property.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class uiMstEmployee_MutationSaveCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Boolean at 0, objdst DataSet at 1.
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
				' A handler that catches the thrown TargetInvocationException finds the original
				' failure in its InnerException.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property objdst() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' Returns the index 1 element cast to DataSet.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class uiMstEmployeeShift_SaveCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Two-slot layout with objdst.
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
				' Nothing at index 0 converts to False.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property objdst() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' Reading objdst does not depend on Result having been read first.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class uiTrnPayroll_SaveCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Boolean at 0, objdst DataSet at 1.
		''' </summary>
		Private results() As Object
		
		''' <summary>
		''' All four constructor arguments are required; only exception and userState may sensibly
		''' be Nothing.
		''' </summary>
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		'''<remarks/>
		Public ReadOnly Property Result() As Boolean
			Get
				Me.RaiseExceptionIfNecessary
				' Throws for a failed or cancelled call before any conversion is attempted.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property objdst() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' Index 1 must hold a DataSet or Nothing.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class uiMstEmployeeTraining_SaveCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Same layout as the other Save types.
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
				' Worked case: results {-1, ds}. Any non-zero number converts to True, so -1 gives
				' True.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property objdst() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' Returns the shared DataSet reference from index 1.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class uiMstEmployeeSalary_SaveCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Boolean at 0, objdst DataSet at 1.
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
				' Conversion errors surface as InvalidCastException, which the base check does not
				' wrap.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property objdst() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' Rechecks Error and Cancelled before reading index 1.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class uiMstEmployeeExit_SaveCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Two-slot layout with objdst.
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
				' Returns False for a Nothing element, which cannot be told apart from an explicit
				' False.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property objdst() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' A short array raises IndexOutOfRangeException here.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class uiMstEmployeeType_SaveCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Boolean at 0, objdst DataSet at 1.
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
				' Reads index 0 only after the error and cancellation checks pass.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property objdst() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' Returns Nothing when index 1 is Nothing.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class uiMstGroupSchema_SaveCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Last of the Save types: Boolean at 0, objdst DataSet at 1.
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
				' Worked case: results {"True", ds}. The string is parsed and Result returns True.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property objdst() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' Same slot as the DataSet getter of every other two-slot type in this namespace.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class HelloWorldCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Single-slot layout: only index 0 is read, as a String, so an array of length one is
		''' enough.
		''' </summary>
		Private results() As Object
		
		''' <summary>
		''' Extra elements beyond index 0 are simply never read.
		''' </summary>
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		'''<remarks/>
		Public ReadOnly Property Result() As String
			Get
				' The same guard applies even though there is no DataSet to return.
				Me.RaiseExceptionIfNecessary
				' CType to String returns Nothing for a Nothing element and converts other values
				' by Visual Basic rules; for example, a boxed True becomes "True".
				Return CType(Me.results(0),String)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class DataFillCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Boolean at 0, DataSet at 1, read through dataset.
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
				' Worked case: results {False, ds} gives False here, while dataset still returns
				' ds.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property dataset() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' The DataSet is cast, not copied, so every read returns the instance stored at
				' index 1.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class DataFillPageCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Same two-slot layout as DataFillCompletedEventArgs.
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
				' Index 0 is converted on every read; no value is cached.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property dataset() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' Nothing at index 1 is returned as Nothing.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class DataFillLimitCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Same two-slot layout as DataFillCompletedEventArgs.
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
				' Throws InvalidOperationException for a cancelled call.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property dataset() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' A non-DataSet at index 1 raises InvalidCastException.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class DataFillUserParamCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Three-slot layout: Boolean at 0, DataSet at 1, Double at 2. The array needs at least
		''' three elements, or slength throws IndexOutOfRangeException.
		''' </summary>
		Private results() As Object
		
		''' <summary>
		''' Result and dataset can still be read when the array holds only two elements; only
		''' slength needs the third.
		''' </summary>
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		'''<remarks/>
		Public ReadOnly Property Result() As Boolean
			Get
				Me.RaiseExceptionIfNecessary
				' Same Boolean conversion as the two-slot types.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property dataset() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' Index 1, shared with the two-slot types.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property slength() As Double
			Get
				' Guarded like the other getters, so a failed call throws here as well.
				Me.RaiseExceptionIfNecessary
				' CType to Double turns Nothing into 0 and widens a boxed Integer, so 40 becomes
				' 40.0. A string is parsed with the current culture's number format.
				Return CType(Me.results(2),Double)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class uiMstAllowance_OpenRowHeaderCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Two-slot layout, the first of the OpenRowHeader types after the DataFill group.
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
				' Worked case: results {True, ds} with cancelled True. The check above throws
				' InvalidOperationException, so True is never returned.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property dataset() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' Returns the DataSet at index 1 by reference.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class uiMstArea_OpenRowHeaderCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Boolean at 0, DataSet at 1.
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
				' Nothing at index 0 reads as False.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property dataset() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' Returns Nothing if the operation produced no DataSet.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class uiMstComponent_OpenRowHeaderCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Boolean at 0, DataSet at 1.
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
				' A string that is not a Boolean word or a number raises InvalidCastException.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property dataset() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' Reads are independent of Result.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
	'''<remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8745"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class uiMstDepartement_OpenRowHeaderCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Last two-slot type: Boolean at 0, DataSet at 1.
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
				' Error is checked before Cancelled, then index 0 is converted.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
		
		'''<remarks/>
		Public ReadOnly Property dataset() As Global.System.Data.DataSet
			Get
				Me.RaiseExceptionIfNecessary
				' An array shorter than two elements raises IndexOutOfRangeException only on this
				' read.
				Return CType(Me.results(1),Global.System.Data.DataSet)
			End Get
		End Property
	End Class
	
End Namespace
