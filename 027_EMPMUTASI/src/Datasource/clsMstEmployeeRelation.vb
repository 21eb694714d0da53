Namespace Datasource
''' <summary>
''' Holds one emergency contact of an employee. The properties store and return values unchanged.
''' </summary>
Public Class clsMstEmployeeRelation

#Region "Private Variable"
    ''' <summary>
    ''' Each field starts as Nothing rather than an empty string, and stays Nothing until its
    ''' property is set, so check for Nothing before using a value.
    ''' </summary>
    Private mEmployee_id As String
    ''' <summary>
    ''' employeerelation_id and employee_id are separate fields that the class never links or checks
    ''' against each other, so callers must set both.
    ''' </summary>
    Private mEmployeerelation_id As String
    Private mEmployeerelation_name As String
    Private mEmployeerelation_relation As String
    Private mEmployeerelation_address As String
    ''' <summary>
    ''' employeerelation_phone and employeerelation_phonenumber are two separate fields. Setting one
    ''' leaves the other as it was, so readers must know which one the caller filled.
    ''' </summary>
    Private mEmployeerelation_phone As String
    ''' <summary>
    ''' Nothing copies this field to mEmployeerelation_phone or compares the two.
    ''' </summary>
    Private mEmployeerelation_phonenumber As String
#End Region 'Private Variable

#Region "Property"
    Public Property employee_id() As String
        Get
            Return mEmployee_id
        End Get
        Set(ByVal value As String)
            ' No check is made: Nothing, empty or over-long text is accepted as given, and the
            ' same holds for every setter below.
            mEmployee_id = value
        End Set
    End Property

    Public Property employeerelation_id() As String
        Get
            Return mEmployeerelation_id
        End Get
        Set(ByVal value As String)
            mEmployeerelation_id = value
        End Set
    End Property

    Public Property employeerelation_name() As String
        Get
            Return mEmployeerelation_name
        End Get
        Set(ByVal value As String)
            mEmployeerelation_name = value
        End Set
    End Property

    Public Property employeerelation_relation() As String
        Get
            Return mEmployeerelation_relation
        End Get
        Set(ByVal value As String)
            mEmployeerelation_relation = value
        End Set
    End Property

    Public Property employeerelation_address() As String
        Get
            Return mEmployeerelation_address
        End Get
        Set(ByVal value As String)
            mEmployeerelation_address = value
        End Set
    End Property

    ''' <summary>
    ''' This getter never falls back to employeerelation_phonenumber when its own field is Nothing.
    ''' </summary>
    Public Property employeerelation_phone() As String
        Get
            Return mEmployeerelation_phone
        End Get
        Set(ByVal value As String)
            mEmployeerelation_phone = value
        End Set
    End Property

    Public Property employeerelation_phonenumber() As String
        Get
            Return mEmployeerelation_phonenumber
        End Get
        Set(ByVal value As String)
            ' Assigning Nothing here clears only the phonenumber field.
            mEmployeerelation_phonenumber = value
        End Set
    End Property
#End Region 'Property
End Class
End Namespace
