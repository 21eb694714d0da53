' Holds one family-member row of an employee as read-write string properties, each returning or
' replacing one private field unchanged. Every field, including the date of birth, is a String. An
' unset field is therefore Nothing, and no value is parsed, validated or formatted on the way in
' or out.
Namespace Datasource
Public Class clsMstEmployeeFamily

#Region "Private Variable"
    ''' <summary>
    ''' employee_id links the row to its employee, while employeefamily_id identifies the row
    ''' itself; neither is required to be filled.
    ''' </summary>
    Private mEmployee_id As String
    Private mEmployeefamily_id As String
    ''' <summary>
    ''' Type and gender are free strings; no set of allowed values is checked.
    ''' </summary>
    Private mEmployeefamily_type As String
    Private mEmployeefamily_name As String
    Private mEmployeefamily_gender As String
    Private mEmployeefamily_job As String
    ''' <summary>
    ''' Kept as text in whatever format the caller passes, so sorting or comparing it as a string
    ''' follows calendar order only if that format does.
    ''' </summary>
    Private mEmployeefamily_dateofbirth As String
    Private mEmployeefamily_placeofbirth As String
    Private mEmployeefamily_phone As String
    Private mEmployeefamily_address As String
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

    Public Property employeefamily_id() As String
        Get
            Return mEmployeefamily_id
        End Get
        Set(ByVal value As String)
            mEmployeefamily_id = value
        End Set
    End Property

    Public Property employeefamily_type() As String
        Get
            Return mEmployeefamily_type
        End Get
        Set(ByVal value As String)
            mEmployeefamily_type = value
        End Set
    End Property

    Public Property employeefamily_name() As String
        Get
            Return mEmployeefamily_name
        End Get
        Set(ByVal value As String)
            mEmployeefamily_name = value
        End Set
    End Property

    Public Property employeefamily_gender() As String
        Get
            Return mEmployeefamily_gender
        End Get
        Set(ByVal value As String)
            mEmployeefamily_gender = value
        End Set
    End Property

    Public Property employeefamily_job() As String
        Get
            Return mEmployeefamily_job
        End Get
        Set(ByVal value As String)
            mEmployeefamily_job = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored text as is; a caller needing a Date has to convert it, and that
    ''' conversion fails on text that is not a date.
    ''' </summary>
    Public Property employeefamily_dateofbirth() As String
        Get
            Return mEmployeefamily_dateofbirth
        End Get
        Set(ByVal value As String)
            mEmployeefamily_dateofbirth = value
        End Set
    End Property

    Public Property employeefamily_placeofbirth() As String
        Get
            Return mEmployeefamily_placeofbirth
        End Get
        Set(ByVal value As String)
            mEmployeefamily_placeofbirth = value
        End Set
    End Property

    Public Property employeefamily_phone() As String
        Get
            Return mEmployeefamily_phone
        End Get
        Set(ByVal value As String)
            mEmployeefamily_phone = value
        End Set
    End Property

    Public Property employeefamily_address() As String
        Get
            Return mEmployeefamily_address
        End Get
        Set(ByVal value As String)
            mEmployeefamily_address = value
        End Set
    End Property
#End Region 'Property
End Class
End Namespace
