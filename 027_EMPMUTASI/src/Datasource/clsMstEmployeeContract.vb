' Holds one contract row for an employee as read-write properties, each of which returns or
' overwrites one private field with no checks or conversion. The id fields tie the contract to an
' employee and to an employee type and type detail. The two name fields carry display text beside
' those ids. Setting an id leaves its name field unchanged, so the two can drift apart unless the
' caller sets both.
Namespace Datasource
Public Class clsMstEmployeeContract

#Region "Private Variable"
    ''' <summary>
    ''' String fields start as Nothing and the two Date fields as Date.MinValue until a setter runs,
    ''' so an unset date can only be recognised by comparing it with that value.
    ''' </summary>
    Private mEmployeecontract_id As String
    Private mEmployee_id As String
    Private mEmployeecontract_startdate As Date
    Private mEmployeecontract_enddate As Date
    Private mEmployeetype_id As String
    Private mEmployeetypedetail_id As String
    Private mEmployeecontract_description As String
    Private mEmployeecontract_no As String
    Private mEmployeeType_Name As String
    Private mEmployeeTypeDetail_Name As String
#End Region 'Private Variable

#Region "Property"
    Public Property employeecontract_id() As String
        Get
            Return mEmployeecontract_id
        End Get
        Set(ByVal value As String)
            mEmployeecontract_id = value
        End Set
    End Property

    Public Property employee_id() As String
        Get
            Return mEmployee_id
        End Get
        Set(ByVal value As String)
            mEmployee_id = value
        End Set
    End Property

    ''' <summary>
    ''' Start and end dates are not compared; an end date earlier than the start date is stored as
    ''' given.
    ''' </summary>
    Public Property employeecontract_startdate() As Date
        Get
            Return mEmployeecontract_startdate
        End Get
        Set(ByVal value As Date)
            mEmployeecontract_startdate = value
        End Set
    End Property

    Public Property employeecontract_enddate() As Date
        Get
            Return mEmployeecontract_enddate
        End Get
        Set(ByVal value As Date)
            mEmployeecontract_enddate = value
        End Set
    End Property

    Public Property employeetype_id() As String
        Get
            Return mEmployeetype_id
        End Get
        Set(ByVal value As String)
            mEmployeetype_id = value
        End Set
    End Property

    Public Property employeetypedetail_id() As String
        Get
            Return mEmployeetypedetail_id
        End Get
        Set(ByVal value As String)
            mEmployeetypedetail_id = value
        End Set
    End Property

    Public Property employeecontract_description() As String
        Get
            Return mEmployeecontract_description
        End Get
        Set(ByVal value As String)
            mEmployeecontract_description = value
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
    ''' <summary>
    ''' VB names are case-insensitive, so the differing casing between this property and
    ''' mEmployeeType_Name has no effect; the same holds for employeetypedetail_name below.
    ''' </summary>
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
#End Region 'Property

End Class
End Namespace
