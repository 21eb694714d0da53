' Holds one education entry of an employee as read-write properties that each return or replace
' one private field. Unlike the date-based period classes, start and end are whole years stored as
' Integer, so an unset year reads 0.
Namespace Datasource
Public Class clsMstEmployeeeducation

#Region "Private Variable"
    Private mEmployee_id As String
    Private mEmployeeeducation_id As String
    Private mEmployeeeducation_level As String
    Private mEmployeeeducation_name As String
    ''' <summary>
    ''' Years are plain integers with no range or order check; a start year after the end year is
    ''' stored as given.
    ''' </summary>
    Private mEmployeeeducation_startyear As Integer
    Private mEmployeeeducation_endyear As Integer
    Private mEmployeeeducation_city As String
#End Region 'Private Variable

#Region "Property"
    Public Property employee_id() As String
        Get
            Return mEmployee_id
        End Get
        Set(ByVal value As String)
            mEmployee_id = value
        End Set
    End Property

    Public Property employeeeducation_id() As String
        Get
            Return mEmployeeeducation_id
        End Get
        Set(ByVal value As String)
            mEmployeeeducation_id = value
        End Set
    End Property

    ''' <summary>
    ''' Level is free text; no allowed values are checked.
    ''' </summary>
    Public Property employeeeducation_level() As String
        Get
            Return mEmployeeeducation_level
        End Get
        Set(ByVal value As String)
            mEmployeeeducation_level = value
        End Set
    End Property

    Public Property employeeeducation_name() As String
        Get
            Return mEmployeeeducation_name
        End Get
        Set(ByVal value As String)
            mEmployeeeducation_name = value
        End Set
    End Property

    Public Property employeeeducation_startyear() As Integer
        Get
            Return mEmployeeeducation_startyear
        End Get
        Set(ByVal value As Integer)
            mEmployeeeducation_startyear = value
        End Set
    End Property

    ''' <summary>
    ''' Returns 0 when never set, which a reader cannot tell apart from a stored 0.
    ''' </summary>
    Public Property employeeeducation_endyear() As Integer
        Get
            Return mEmployeeeducation_endyear
        End Get
        Set(ByVal value As Integer)
            mEmployeeeducation_endyear = value
        End Set
    End Property

    Public Property employeeeducation_city() As String
        Get
            Return mEmployeeeducation_city
        End Get
        Set(ByVal value As String)
            mEmployeeeducation_city = value
        End Set
    End Property
#End Region 'Property
End Class
End Namespace
