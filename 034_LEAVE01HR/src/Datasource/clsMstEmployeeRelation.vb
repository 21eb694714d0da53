' Holds one related contact for an employee: the owning employee id, the contact's own id, name,
' relation, address and two phone fields. Each property gets or sets its private field without
' validation, so any string, empty string or Nothing is stored as given.
Imports Microsoft.VisualBasic
Imports System

Namespace Datasource
Public Class clsMstEmployeeRelation

    ''' <summary>
    ''' A relation row points to its employee only through this id string.
    ''' </summary>
    Private mEmployee_id As String
    Private mEmployeerelation_id As String
    Private mEmployeerelation_name As String
    ''' <summary>
    ''' The relation is free text; no fixed list of relation kinds is checked.
    ''' </summary>
    Private mEmployeerelation_relation As String
    Private mEmployeerelation_address As String
    ''' <summary>
    ''' The phone and phonenumber fields are kept apart. Setting one never fills or clears the
    ''' other, so callers must use whichever one their data maps to.
    ''' </summary>
    Private mEmployeerelation_phone As String
    Private mEmployeerelation_phonenumber As String

    Public Property employee_id() As String
        Get
            Return mEmployee_id
        End Get
        Set(ByVal Value As String)
            mEmployee_id = Value
        End Set
    End Property
    Public Property employeerelation_id() As String
        Get
            Return mEmployeerelation_id
        End Get
        Set(ByVal Value As String)
            mEmployeerelation_id = Value
        End Set
    End Property
    Public Property employeerelation_name() As String
        Get
            Return mEmployeerelation_name
        End Get
        Set(ByVal Value As String)
            mEmployeerelation_name = Value
        End Set
    End Property
    Public Property employeerelation_relation() As String
        Get
            Return mEmployeerelation_relation
        End Get
        Set(ByVal Value As String)
            mEmployeerelation_relation = Value
        End Set
    End Property
    Public Property employeerelation_address() As String
        Get
            Return mEmployeerelation_address
        End Get
        Set(ByVal Value As String)
            mEmployeerelation_address = Value
        End Set
    End Property
    Public Property employeerelation_phone() As String
        Get
            Return mEmployeerelation_phone
        End Get
        Set(ByVal Value As String)
            mEmployeerelation_phone = Value
        End Set
    End Property
    Public Property employeerelation_phonenumber() As String
        Get
            Return mEmployeerelation_phonenumber
        End Get
        Set(ByVal Value As String)
            mEmployeerelation_phonenumber = Value
        End Set
    End Property
End Class
End Namespace
