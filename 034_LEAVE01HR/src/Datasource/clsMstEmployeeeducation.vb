' Keeps one education entry for an employee: the owning employee id, the entry id, level, school
' name, start and end years, and city. The properties are direct getter/setter pairs over private
' fields that do not depend on each other.
Imports Microsoft.VisualBasic
Imports System

Namespace Datasource
Public Class clsMstEmployeeeducation
    Private mEmployee_id As String
    Private mEmployeeeducation_id As String
    ''' <summary>
    ''' Level is free text; no set of levels is checked.
    ''' </summary>
    Private mEmployeeeducation_level As String
    Private mEmployeeeducation_name As String
    ''' <summary>
    ''' Years are whole Integers, not dates, so 2010 is stored as a number, and an unset year reads
    ''' 0.
    ''' </summary>
    Private mEmployeeeducation_startyear As Integer
    ''' <summary>
    ''' Start and end years are never compared, so startyear 2014 with endyear 2010 is kept as
    ''' given. The class has no separate marker for an entry still in progress.
    ''' </summary>
    Private mEmployeeeducation_endyear As Integer
    Private mEmployeeeducation_city As String

    Public Property employee_id() As String
        Get
            Return mEmployee_id
        End Get
        Set(ByVal Value As String)
            mEmployee_id = Value
        End Set
    End Property

    Public Property employeeeducation_id() As String
        Get
            Return mEmployeeeducation_id
        End Get
        Set(ByVal Value As String)
            mEmployeeeducation_id = Value
        End Set
    End Property
    Public Property employeeeducation_level() As String
        Get
            Return mEmployeeeducation_level
        End Get
        Set(ByVal Value As String)
            mEmployeeeducation_level = Value
        End Set
    End Property
    Public Property employeeeducation_name() As String
        Get
            Return mEmployeeeducation_name
        End Get
        Set(ByVal Value As String)
            mEmployeeeducation_name = Value
        End Set
    End Property
    Public Property employeeeducation_startyear() As Integer
        Get
            Return mEmployeeeducation_startyear
        End Get
        Set(ByVal Value As Integer)
            mEmployeeeducation_startyear = Value
        End Set
    End Property
    Public Property employeeeducation_endyear() As Integer
        Get
            Return mEmployeeeducation_endyear
        End Get
        Set(ByVal Value As Integer)
            mEmployeeeducation_endyear = Value
        End Set
    End Property
    Public Property employeeeducation_city() As String
        Get
            Return mEmployeeeducation_city
        End Get
        Set(ByVal Value As String)
            mEmployeeeducation_city = Value
        End Set
    End Property
End Class
End Namespace
