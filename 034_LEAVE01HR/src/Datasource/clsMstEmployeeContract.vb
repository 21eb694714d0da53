' Carries one employment contract for an employee: its own id and number, start and end dates, the
' employee type and type-detail ids, a description, and the matching type and type-detail names.
' The properties are independent getter/setter pairs over private fields, and the names are stored
' apart from the ids, so whoever fills the object must keep them in step.
Imports Microsoft.VisualBasic
Imports System

Namespace Datasource
Public Class clsMstEmployeeContract
    Private mEmployeecontract_id As String
    Private mEmployee_id As String
    ''' <summary>
    ''' Dates are value types, so an unset start or end reads Date.MinValue (1 January 0001), not
    ''' Nothing. An end date left open cannot be told apart from one never loaded unless the caller
    ''' tests for MinValue.
    ''' </summary>
    Private mEmployeecontract_startdate As Date
    ''' <summary>
    ''' The end date is never compared with the start date, so an end of 1 March with a start of 1
    ''' April is stored as given.
    ''' </summary>
    Private mEmployeecontract_enddate As Date
    Private mEmployeetype_id As String
    Private mEmployeetypedetail_id As String
    Private mEmployeecontract_description As String
    ''' <summary>
    ''' The contract number is a separate string from employeecontract_id; setting one does not fill
    ''' the other.
    ''' </summary>
    Private mEmployeecontract_no As String
    ''' <summary>
    ''' Type and type-detail names are not linked to their ids. Setting employeetype_id leaves
    ''' employeetype_name unchanged, so both must be assigned together.
    ''' </summary>
    Private mEmployeeType_Name As String
    Private mEmployeeTypeDetail_Name As String

    Public Property employeecontract_id() As String
        Get
            Return mEmployeecontract_id
        End Get
        Set(ByVal Value As String)
            mEmployeecontract_id = Value
        End Set
    End Property

    Public Property employee_id() As String
        Get
            Return mEmployee_id
        End Get
        Set(ByVal Value As String)
            mEmployee_id = Value
        End Set
    End Property
    Public Property employeecontract_startdate() As Date
        Get
            Return mEmployeecontract_startdate
        End Get
        Set(ByVal Value As Date)
            mEmployeecontract_startdate = Value
        End Set
    End Property
    Public Property employeecontract_enddate() As Date
        Get
            Return mEmployeecontract_enddate
        End Get
        Set(ByVal Value As Date)
            mEmployeecontract_enddate = Value
        End Set
    End Property
    Public Property employeetype_id() As String
        Get
            Return mEmployeetype_id
        End Get
        Set(ByVal Value As String)
            mEmployeetype_id = Value
        End Set
    End Property
    Public Property employeetypedetail_id() As String
        Get
            Return mEmployeetypedetail_id
        End Get
        Set(ByVal Value As String)
            mEmployeetypedetail_id = Value
        End Set
    End Property
    Public Property employeecontract_description() As String
        Get
            Return mEmployeecontract_description
        End Get
        Set(ByVal Value As String)
            mEmployeecontract_description = Value
        End Set
    End Property
    Public Property employeecontract_no() As String
        Get
            Return mEmployeecontract_no
        End Get
        Set(ByVal value As String)
            mEmployeecontract_no = value
        End Set
    End Property
    Public Property employeetype_name() As String
        Get
            Return mEmployeeType_Name
        End Get
        Set(ByVal value As String)
            mEmployeeType_Name = value
        End Set
    End Property
    Public Property employeetypedetail_name() As String
        Get
            Return mEmployeeTypeDetail_Name
        End Get
        Set(ByVal value As String)
            mEmployeeTypeDetail_Name = value
        End Set
    End Property


End Class
End Namespace
