' Represents one family member of an employee: the owning employee id, the member's own id, a
' type, name, gender and job. Each property is a plain getter/setter over one private field with
' no checks, so empty strings or Nothing pass through unchanged.
Imports Microsoft.VisualBasic
Imports System

Namespace Datasource
Public Class clsMstEmployeeFamily

    ''' <summary>
    ''' employee_id links the member to its employee by value only. The class holds no reference to
    ''' an employee object and does not check that the id exists.
    ''' </summary>
    Private mEmployee_id As String
    Private mEmployeefamily_id As String
    ''' <summary>
    ''' Type and gender are free text, and whatever codes callers use are stored unchanged.
    ''' </summary>
    Private mEmployeefamily_type As String
    Private mEmployeefamily_name As String
    Private mEmployeefamily_gender As String
    Private mEmployeefamily_job As String

    Public Property employee_id() As String
        Get
            Return mEmployee_id
        End Get
        Set(ByVal Value As String)
            mEmployee_id = Value
        End Set
    End Property

    Public Property employeefamily_id() As String
        Get
            Return mEmployeefamily_id
        End Get
        Set(ByVal Value As String)
            mEmployeefamily_id = Value
        End Set
    End Property
    Public Property employeefamily_type() As String
        Get
            Return mEmployeefamily_type
        End Get
        Set(ByVal Value As String)
            mEmployeefamily_type = Value
        End Set
    End Property
    Public Property employeefamily_name() As String
        Get
            Return mEmployeefamily_name
        End Get
        Set(ByVal Value As String)
            mEmployeefamily_name = Value
        End Set
    End Property
    Public Property employeefamily_gender() As String
        Get
            Return mEmployeefamily_gender
        End Get
        Set(ByVal Value As String)
            mEmployeefamily_gender = Value
        End Set
    End Property
    Public Property employeefamily_job() As String
        Get
            Return mEmployeefamily_job
        End Get
        Set(ByVal Value As String)
            mEmployeefamily_job = Value
        End Set
    End Property
End Class

End Namespace
