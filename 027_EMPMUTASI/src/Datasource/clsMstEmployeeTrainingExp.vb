' Holds one past training entry of an employee as read-write properties that each return or
' replace one private field unchanged. The period is two Date fields that default to Date.MinValue
' until set. The remaining values are strings that start as Nothing.
Namespace Datasource
Public Class clsMstEmployeeTrainingExp

#Region "Private Variable"
    ''' <summary>
    ''' employee_id ties the entry to its employee; employeetrainingexp_id identifies the entry
    ''' itself.
    ''' </summary>
    Private mEmployee_id As String
    Private mEmployeetrainingexp_id As String
    Private mEmployeetrainingexp_name As String
    ''' <summary>
    ''' No rule keeps the start period before the end period; both are stored as given.
    ''' </summary>
    Private mEmployeetrainingexp_startperiod As Date
    Private mEmployeetrainingexp_endperiod As Date
    Private mEmployeetrainingexp_vendor As String
    Private mEmployeetrainingexp_place As String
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

    Public Property employeetrainingexp_id() As String
        Get
            Return mEmployeetrainingexp_id
        End Get
        Set(ByVal value As String)
            mEmployeetrainingexp_id = value
        End Set
    End Property

    Public Property employeetrainingexp_name() As String
        Get
            Return mEmployeetrainingexp_name
        End Get
        Set(ByVal value As String)
            mEmployeetrainingexp_name = value
        End Set
    End Property

    Public Property employeetrainingexp_startperiod() As Date
        Get
            Return mEmployeetrainingexp_startperiod
        End Get
        Set(ByVal value As Date)
            mEmployeetrainingexp_startperiod = value
        End Set
    End Property

    ''' <summary>
    ''' Returns Date.MinValue if never set, which a reader must treat as a missing end.
    ''' </summary>
    Public Property employeetrainingexp_endperiod() As Date
        Get
            Return mEmployeetrainingexp_endperiod
        End Get
        Set(ByVal value As Date)
            mEmployeetrainingexp_endperiod = value
        End Set
    End Property

    Public Property employeetrainingexp_vendor() As String
        Get
            Return mEmployeetrainingexp_vendor
        End Get
        Set(ByVal value As String)
            mEmployeetrainingexp_vendor = value
        End Set
    End Property

    Public Property employeetrainingexp_place() As String
        Get
            Return mEmployeetrainingexp_place
        End Get
        Set(ByVal value As String)
            mEmployeetrainingexp_place = value
        End Set
    End Property
#End Region 'Property
End Class
End Namespace
