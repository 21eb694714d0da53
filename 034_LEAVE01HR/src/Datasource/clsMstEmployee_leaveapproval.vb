' Describes one approval step on an employee leave: the leave id, the approval type and approver
' name, a priority number and a row type. Each property stores or returns its own field and
' nothing else.
Imports Microsoft.VisualBasic
Imports System

Namespace Datasource
Public Class clsMstEmployee_leaveapproval

    Private memployee_leaveid As String
    Private m_approval_type As String
    Private m_approval_name As String
    ''' <summary>
    ''' Priority is an Integer that reads 0 until set. Nothing here orders approvals by it or
    ''' rejects duplicate priorities for the same leave.
    ''' </summary>
    Private m_approval_prior As Integer
    ''' <summary>
    ''' The row type is free text, and the class gives no meaning to its values.
    ''' </summary>
    Private m_rowtype As String

    Public Property employee_leaveid() As String
        Get
            Return memployee_leaveid
        End Get
        Set(ByVal Value As String)
            memployee_leaveid = Value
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

    Public Property approval_type() As String
        Get
            Return m_approval_type
        End Get
        Set(ByVal Value As String)
            m_approval_type = Value
        End Set
    End Property

    Public Property approval_name() As String
        Get
            Return m_approval_name
        End Get
        Set(ByVal Value As String)
            m_approval_name = Value
        End Set
    End Property

    Public Property approval_prior() As Integer
        Get
            Return m_approval_prior
        End Get
        Set(ByVal Value As Integer)
            m_approval_prior = Value
        End Set
    End Property


End Class
End Namespace
