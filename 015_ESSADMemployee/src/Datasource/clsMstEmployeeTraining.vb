' Carries one employee training row as read/write properties; the print dialog fills one instance
' per detail line and hands a list of them to the report as its data. Each property reads or
' writes its private field directly, except the hour, whose String property converts to and from
' an Integer field.
Namespace Datasource
Public Class clsMstEmployeeTraining
	Private m_employee_id As String
	Private m_employeetraining_id As String
	Private m_employee_name As String
	Private m_employeetraining_name As String
	Private m_employee_personalid As String
	Private m_position_id As String
	''' <summary>
	''' The hour is held as Integer even though its property is typed String, so every value passes
	''' through a numeric conversion.
	''' </summary>
	Private m_employeetraining_hour As Integer
	Private m_employeetraining_vendor As String
	Private m_employeetraining_trainer As String
	Private m_employeetraining_materitraining As String
	Private m_employeetraining_place As String
	Private m_employeetraining_location As String
	Private m_employeetraining_startdate As Date
	Private m_employeetraining_enddate As Date
	Private m_employeetraining_point As String
	Private m_employeetraining_description As String

	''' <summary>
	''' The print dialog stores a running line label such as "1." here rather than an employee key,
	''' so this value is not always an id.
	''' </summary>
	Public Property employee_id() As String
		Get
			Return m_employee_id
		End Get
		Set(ByVal Value As String)
			m_employee_id = Value
		End Set
	End Property
	Public Property employeetraining_id() As String
		Get
			Return m_employeetraining_id
		End Get
		Set(ByVal Value As String)
			m_employeetraining_id = Value
		End Set
	End Property
	Public Property employeetraining_name() As String
		Get
			Return m_employeetraining_name
		End Get
		Set(ByVal Value As String)
			m_employeetraining_name = Value
		End Set
	End Property
	Public Property employee_personalid() As String
		Get
			Return m_employee_personalid
		End Get
		Set(ByVal Value As String)
			m_employee_personalid = Value
		End Set
	End Property
	Public Property position_id() As String
		Get
			Return m_position_id
		End Get
		Set(ByVal Value As String)
			m_position_id = Value
		End Set
	End Property
	''' <summary>
	''' The getter turns the Integer into text and the setter converts text back to Integer: "8"
	''' stores 8 and reads back "8", "8.5" is rounded to 8, and text that is not a number, including
	''' an empty string, raises InvalidCastException.
	''' </summary>
	Public Property employeetraining_hour() As String
		Get
			Return m_employeetraining_hour
		End Get
		Set(ByVal Value As String)
			m_employeetraining_hour = Value
		End Set
	End Property
	Public Property employeetraining_materitraining() As String
		Get
			Return m_employeetraining_materitraining
		End Get
		Set(ByVal Value As String)
			m_employeetraining_materitraining = Value
		End Set
	End Property
	Public Property employeetraining_place() As String
		Get
			Return m_employeetraining_place
		End Get
		Set(ByVal Value As String)
			m_employeetraining_place = Value
		End Set
	End Property
	Public Property employeetraining_location() As String
		Get
			Return m_employeetraining_location
		End Get
		Set(ByVal Value As String)
			m_employeetraining_location = Value
		End Set
	End Property
	''' <summary>
	''' The print dialog never sets the start or end date, so on printed lines both read as
	''' Date.MinValue.
	''' </summary>
	Public Property employeetraining_startdate() As Date
		Get
			Return m_employeetraining_startdate
		End Get
		Set(ByVal Value As Date)
			m_employeetraining_startdate = Value
		End Set
	End Property
	Public Property employeetraining_enddate() As Date
		Get
			Return m_employeetraining_enddate
		End Get
		Set(ByVal Value As Date)
			m_employeetraining_enddate = Value
		End Set
	End Property
	Public Property employeetraining_point() As String
		Get
			Return m_employeetraining_point
		End Get
		Set(ByVal Value As String)
			m_employeetraining_point = Value
		End Set
	End Property
	Public Property employeetraining_description() As String
		Get
			Return m_employeetraining_description
		End Get
		Set(ByVal Value As String)
			m_employeetraining_description = Value
		End Set
	End Property
End Class
End Namespace
