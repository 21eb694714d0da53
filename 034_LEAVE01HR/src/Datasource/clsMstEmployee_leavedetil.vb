' Holds one dated line of an employee's leave: employee id, leave id, the date, a description, an
' urut number and a row type. Each property is a plain getter/setter, so lines of the same leave
' are related only by the ids a caller puts in them.
Imports Microsoft.VisualBasic
Imports System
Namespace Datasource
Public Class clsMstEmployee_leavedetil

    Private mEmployee_id As String
    Private memployee_leaveid As String
    Private mleavedetil_desc As String
    ''' <summary>
    ''' The date is a Date value, so an unset line reads Date.MinValue. No check ties it to other
    ''' lines of the same leave.
    ''' </summary>
    Private mleavedetil_date As Date
    ''' <summary>
    ''' urut is an Integer that reads 0 until set; duplicates and gaps are accepted.
    ''' </summary>
    Private murut As Integer
    ''' <summary>
    ''' The row type is stored as text exactly as given.
    ''' </summary>
    Private m_rowtype As String

    Public Property employee_id() As String
        Get
            Return mEmployee_id
        End Get
        Set(ByVal Value As String)
            mEmployee_id = Value
        End Set
    End Property

    Public Property employee_leaveid() As String
        Get
            Return memployee_leaveid
        End Get
        Set(ByVal Value As String)
            memployee_leaveid = Value
        End Set
    End Property

    Public Property leavedetil_date() As Date
        Get
            Return mleavedetil_date
        End Get
        Set(ByVal Value As Date)
            mleavedetil_date = Value
        End Set
    End Property

    Public Property leavedetil_desc() As String
        Get
            Return mleavedetil_desc
        End Get
        Set(ByVal Value As String)
            mleavedetil_desc = Value
        End Set
    End Property

    Public Property rowtype() As String
        Get
            Return m_rowtype
        End Get
        Set(ByVal Value As String)
            m_rowtype = Value
        End Set
    End Property

    Public Property urut() As Integer
        Get
            Return murut
        End Get
        Set(ByVal Value As Integer)
            murut = Value
        End Set
    End Property

End Class
End Namespace
