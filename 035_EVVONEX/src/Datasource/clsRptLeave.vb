' Holds one leave report row as plain read/write properties: leave id, NIK, employee name,
' department name, leave date and leave type name. There is no validation, conversion or other
' logic.
Namespace Datasource

Public Class clsRptLeave
    Private m_Leave_id As String
    Public Property Leave_id() As String
        Get
            Return m_Leave_id
        End Get
        Set(ByVal Value As String)
            m_Leave_id = Value
        End Set
    End Property

    Private m_Leave_NIK As String
    Public Property Leave_NIK() As String
        Get
            Return m_Leave_NIK
        End Get
        Set(ByVal Value As String)
            m_Leave_NIK = Value
        End Set
    End Property


    Private m_employee_name As String
    Public Property employee_name() As String
        Get
            Return m_employee_name
        End Get
        Set(ByVal Value As String)
            m_employee_name = Value
        End Set
    End Property


    Private m_Department_name As String
    Public Property Department_name() As String
        Get
            Return m_Department_name
        End Get
        Set(ByVal Value As String)
            m_Department_name = Value
        End Set
    End Property

    ''' <summary>
    ''' Date is a value type, so an instance whose Leave_date was never set reads as the Date
    ''' default (Nothing), never as null.
    ''' </summary>
    Private m_Leave_date As Date
    Public Property Leave_date() As Date
        Get
            Return m_Leave_date
        End Get
        Set(ByVal Value As Date)
            m_Leave_date = Value
        End Set
    End Property

    Private m_Leavetype_name As String
    Public Property Leavetype_name() As String
        Get
            Return m_Leavetype_name
        End Get
        Set(ByVal Value As String)
            m_Leavetype_name = Value
        End Set
    End Property

End Class
End Namespace
