' Records one training-experience entry for an employee: the owning employee id, the entry's id,
' the training name, the start and end of its period, the vendor and the place. Each property is a
' direct getter/setter over one private field, without validation or links between fields.
Imports Microsoft.VisualBasic
Imports System
Namespace Datasource
Public Class clsMstEmployeeTrainingExp

    ''' <summary>
    ''' The entry belongs to its employee only through this id string; nothing checks that the
    ''' employee exists.
    ''' </summary>
    Private mEmployee_id As String
    Private mEmployeetrainingexp_id As String
    Private mEmployeetrainingexp_name As String
    ''' <summary>
    ''' Start and end of the period are Date values. Unset ones read Date.MinValue, and an end
    ''' before the start is stored without complaint.
    ''' </summary>
    Private mEmployeetrainingexp_startperiod As Date
    Private mEmployeetrainingexp_endperiod As Date
    ''' <summary>
    ''' Vendor and place are plain text with no lookup behind them.
    ''' </summary>
    Private mEmployeetrainingexp_vendor As String
    Private mEmployeetrainingexp_place As String

    Public Property employee_id() As String
        Get
            Return mEmployee_id
        End Get
        Set(ByVal Value As String)
            mEmployee_id = Value
        End Set
    End Property

    Public Property employeetrainingexp_id() As String
        Get
            Return mEmployeetrainingexp_id
        End Get
        Set(ByVal Value As String)
            mEmployeetrainingexp_id = Value
        End Set
    End Property
    Public Property employeetrainingexp_name() As String
        Get
            Return mEmployeetrainingexp_name
        End Get
        Set(ByVal Value As String)
            mEmployeetrainingexp_name = Value
        End Set
    End Property
    Public Property employeetrainingexp_startperiod() As Date
        Get
            Return mEmployeetrainingexp_startperiod
        End Get
        Set(ByVal Value As Date)
            mEmployeetrainingexp_startperiod = Value
        End Set
    End Property
    Public Property employeetrainingexp_endperiod() As Date
        Get
            Return mEmployeetrainingexp_endperiod
        End Get
        Set(ByVal Value As Date)
            mEmployeetrainingexp_endperiod = Value
        End Set
    End Property
    Public Property employeetrainingexp_vendor() As String
        Get
            Return mEmployeetrainingexp_vendor
        End Get
        Set(ByVal Value As String)
            mEmployeetrainingexp_vendor = Value
        End Set
    End Property
    Public Property employeetrainingexp_place() As String
        Get
            Return mEmployeetrainingexp_place
        End Get
        Set(ByVal Value As String)
            mEmployeetrainingexp_place = Value
        End Set
    End Property

End Class
End Namespace
