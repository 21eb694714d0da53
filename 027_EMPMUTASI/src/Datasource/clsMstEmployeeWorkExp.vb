' Holds one earlier-employment entry of an employee as read-write properties, each returning or
' replacing a single private field. Period bounds are Dates defaulting to Date.MinValue. The last
' salary is a Decimal defaulting to 0, and the rest are strings starting as Nothing.
Namespace Datasource
Public Class clsMstEmployeeWorkExp

#Region "Private Variable"
    Private mEmployee_id As String
    Private mEmployeeworkexp_id As String
    Private mEmployeeworkexp_company As String
    ''' <summary>
    ''' Start and end period are not compared; either may be set alone or in any order.
    ''' </summary>
    Private mEmployeeworkexp_startperiod As Date
    Private mEmployeeworkexp_endperiod As Date
    Private mEmployeeworkexp_lastposition As String
    ''' <summary>
    ''' Decimal keeps the amount without binary floating-point rounding; a never-set salary reads 0,
    ''' which cannot be told apart from a stored 0.
    ''' </summary>
    Private mEmployeeworkexp_lastsalary As Decimal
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

    Public Property employeeworkexp_id() As String
        Get
            Return mEmployeeworkexp_id
        End Get
        Set(ByVal value As String)
            mEmployeeworkexp_id = value
        End Set
    End Property

    Public Property employeeworkexp_company() As String
        Get
            Return mEmployeeworkexp_company
        End Get
        Set(ByVal value As String)
            mEmployeeworkexp_company = value
        End Set
    End Property

    Public Property employeeworkexp_startperiod() As Date
        Get
            Return mEmployeeworkexp_startperiod
        End Get
        Set(ByVal value As Date)
            mEmployeeworkexp_startperiod = value
        End Set
    End Property

    Public Property employeeworkexp_endperiod() As Date
        Get
            Return mEmployeeworkexp_endperiod
        End Get
        Set(ByVal value As Date)
            mEmployeeworkexp_endperiod = value
        End Set
    End Property

    ''' <summary>
    ''' Free text with no link to any position id.
    ''' </summary>
    Public Property employeeworkexp_lastposition() As String
        Get
            Return mEmployeeworkexp_lastposition
        End Get
        Set(ByVal value As String)
            mEmployeeworkexp_lastposition = value
        End Set
    End Property

    Public Property employeeworkexp_lastsalary() As Decimal
        Get
            Return mEmployeeworkexp_lastsalary
        End Get
        Set(ByVal value As Decimal)
            mEmployeeworkexp_lastsalary = value
        End Set
    End Property
#End Region 'Property
End Class
End Namespace
