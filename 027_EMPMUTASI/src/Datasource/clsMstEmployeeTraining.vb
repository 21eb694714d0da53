' Holds one training row of an employee as read-write properties over private fields. Most
' properties pass their field through unchanged. The hour count is kept as an Integer but exposed
' as a String, so it is converted on every get and set. Dates default to Date.MinValue and the
' hour count to 0 until set.
Namespace Datasource
Public Class clsMstEmployeeTraining

#Region "Private Variable"

    Private m_employee_id As String
    Private m_employeetraining_id As String
    Private m_employee_name As String
    Private m_employeetraining_name As String
    Private m_employee_personalid As String
    Private m_position_id As String
    ''' <summary>
    ''' Integer storage behind a String property; see employeetraining_hour for how the two are
    ''' converted.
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

#End Region 'Private Variable

#Region "Property"
    Public Property employee_id() As String
        Get
            Return m_employee_id
        End Get
        Set(ByVal value As String)
            m_employee_id = value
        End Set
    End Property

    Public Property employeetraining_id() As String
        Get
            Return m_employeetraining_id
        End Get
        Set(ByVal value As String)
            m_employeetraining_id = value
        End Set
    End Property

    Public Property employeetraining_name() As String
        Get
            Return m_employeetraining_name
        End Get
        Set(ByVal value As String)
            m_employeetraining_name = value
        End Set
    End Property

    Public Property employee_personalid() As String
        Get
            Return m_employee_personalid
        End Get
        Set(ByVal value As String)
            m_employee_personalid = value
        End Set
    End Property

    Public Property position_id() As String
        Get
            Return m_position_id
        End Get
        Set(ByVal value As String)
            m_position_id = value
        End Set
    End Property

    ''' <summary>
    ''' Get turns the Integer into text with CStr, so an unset count reads "0". Set parses with
    ''' CInt: "12" stores 12, while "2.5" stores 2 and "3.5" stores 4 because CInt rounds halves to
    ''' even. Text that is not a number raises InvalidCastException before assignment, so the
    ''' previous value stays.
    ''' </summary>
    Public Property employeetraining_hour() As String
        Get
            Return CStr(m_employeetraining_hour)
        End Get
        Set(ByVal value As String)
            m_employeetraining_hour = CInt(value)
        End Set
    End Property

    Public Property employeetraining_materitraining() As String
        Get
            Return m_employeetraining_materitraining
        End Get
        Set(ByVal value As String)
            m_employeetraining_materitraining = value
        End Set
    End Property

    ''' <summary>
    ''' CStr on a String returns it unchanged, so this getter is a plain pass-through despite the
    ''' conversion call.
    ''' </summary>
    Public Property employeetraining_place() As String
        Get
            Return CStr(m_employeetraining_place)
        End Get
        Set(ByVal value As String)
            m_employeetraining_place = value
        End Set
    End Property

    Public Property employeetraining_location() As String
        Get
            Return m_employeetraining_location
        End Get
        Set(ByVal value As String)
            m_employeetraining_location = value
        End Set
    End Property

    ''' <summary>
    ''' Start and end dates are not compared; any pair is stored as given.
    ''' </summary>
    Public Property employeetraining_startdate() As Date
        Get
            Return m_employeetraining_startdate
        End Get
        Set(ByVal value As Date)
            m_employeetraining_startdate = value
        End Set
    End Property

    Public Property employeetraining_enddate() As Date
        Get
            Return m_employeetraining_enddate
        End Get
        Set(ByVal value As Date)
            m_employeetraining_enddate = value
        End Set
    End Property

    ''' <summary>
    ''' Held as text, not as a number, so no numeric range is enforced.
    ''' </summary>
    Public Property employeetraining_point() As String
        Get
            Return m_employeetraining_point
        End Get
        Set(ByVal value As String)
            m_employeetraining_point = value
        End Set
    End Property

    Public Property employeetraining_description() As String
        Get
            Return m_employeetraining_description
        End Get
        Set(ByVal value As String)
            m_employeetraining_description = value
        End Set
    End Property
#End Region 'Property
End Class
End Namespace
