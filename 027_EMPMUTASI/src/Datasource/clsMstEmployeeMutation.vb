' Holds one mutation record of an employee as read-write properties, each returning or replacing
' exactly one private field with no checks or conversion. The record carries placement ids, three
' dates, a description, an sk value and a type. Ten id fields in the first block pair by prefix
' with ten display-name fields in the second. Ids and names are independent, so setting an id
' neither changes nor clears its name, and an instance stays consistent only if its filler sets
' both.
Namespace Datasource
Public Class clsMstEmployeeMutation

#Region "Private Variable"
    ''' <summary>
    ''' mEmployeemutation_id identifies this record, and mEmployee_id identifies the employee it
    ''' belongs to.
    ''' </summary>
    Private mEmployeemutation_id As String
    Private mEmployee_id As String
    ''' <summary>
    ''' Placement ids; each has a matching name field in the block below, linked by name only.
    ''' </summary>
    Private mdirectorat_id As String
    Private mOffice_id As String
    Private mDivision_id As String
    Private mDepartment_id As String
    Private mUnit_id As String
    Private msubUnit_id As String
    Private mGrade_id As String
    Private mPosition_id As String
    Private mlocation_id As String
    ''' <summary>
    ''' mgrade_codeid is separate from mGrade_id: a grade and a grade code are both kept, each with
    ''' its own name field.
    ''' </summary>
    Private mgrade_codeid As String
    ''' <summary>
    ''' The three dates default to Date.MinValue until set, and no order among mutation, effective
    ''' and end date is checked; an end date before the effective date is stored as given.
    ''' </summary>
    Private mEmployeemutation_date As Date
    Private mEmployeemutation_effectivedate As Date
    Private mEmployeemutation_enddate As Date
    Private mEmployeemutation_description As String

    ''' <summary>
    ''' Display names, filled independently of the ids above.
    ''' </summary>
    Private mdirectorat_name As String
    Private mDivision_Name As String
    Private mDepartment_Name As String
    Private mUnit_Name As String
    Private msubUnit_Name As String
    Private mOffice_Name As String
    Private mPosition_Name As String
    Private mGrade_Name As String
    Private mlocation_Name As String
    Private mgrade_codeName As String

    ''' <summary>
    ''' sk and type are free text; no allowed values are checked.
    ''' </summary>
    Private memployeemutation_sk As String
    Private memployeemutation_type As String
#End Region 'Private Variable

#Region "Property"
    Public Property employeemutation_id() As String
        Get
            Return mEmployeemutation_id
        End Get
        Set(ByVal value As String)
            mEmployeemutation_id = value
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
    ''' VB ignores case, so the casing difference between mdirectorat_id and this property is
    ''' cosmetic.
    ''' </summary>
    Public Property directorat_id() As String
        Get
            Return mdirectorat_id
        End Get
        Set(ByVal value As String)
            mdirectorat_id = value
        End Set
    End Property
    Public Property office_id() As String
        Get
            Return mOffice_id
        End Get
        Set(ByVal value As String)
            mOffice_id = value
        End Set
    End Property

    Public Property division_id() As String
        Get
            Return mDivision_id
        End Get
        Set(ByVal value As String)
            mDivision_id = value
        End Set
    End Property

    Public Property department_id() As String
        Get
            Return mDepartment_id
        End Get
        Set(ByVal value As String)
            mDepartment_id = value
        End Set
    End Property

    Public Property unit_id() As String
        Get
            Return mUnit_id
        End Get
        Set(ByVal value As String)
            mUnit_id = value
        End Set
    End Property
    Public Property subunit_id() As String
        Get
            Return msubUnit_id
        End Get
        Set(ByVal value As String)
            msubUnit_id = value
        End Set
    End Property

    Public Property grade_id() As String
        Get
            Return mGrade_id
        End Get
        Set(ByVal value As String)
            mGrade_id = value
        End Set
    End Property

    Public Property position_id() As String
        Get
            Return mPosition_id
        End Get
        Set(ByVal value As String)
            mPosition_id = value
        End Set
    End Property

    Public Property location_id() As String
        Get
            Return mlocation_id
        End Get
        Set(ByVal value As String)
            mlocation_id = value
        End Set
    End Property
    Public Property grade_codeid() As String
        Get
            Return mgrade_codeid
        End Get
        Set(ByVal value As String)
            mgrade_codeid = value
        End Set
    End Property

    Public Property employeemutation_date() As Date
        Get
            Return mEmployeemutation_date
        End Get
        Set(ByVal value As Date)
            mEmployeemutation_date = value
        End Set
    End Property

    Public Property employeemutation_effectivedate() As Date
        Get
            Return mEmployeemutation_effectivedate
        End Get
        Set(ByVal value As Date)
            mEmployeemutation_effectivedate = value
        End Set
    End Property

    Public Property employeemutation_enddate() As Date
        Get
            Return mEmployeemutation_enddate
        End Get
        Set(ByVal value As Date)
            mEmployeemutation_enddate = value
        End Set
    End Property

    Public Property employeemutation_description() As String
        Get
            Return mEmployeemutation_description
        End Get
        Set(ByVal value As String)
            mEmployeemutation_description = value
        End Set
    End Property

    ''' <summary>
    ''' The name properties mix Pascal and lower casing; since VB is case-insensitive, callers may
    ''' spell them either way, but no new member may differ from one of them only in case.
    ''' </summary>
    Public Property Division_Name() As String
        Get
            Return mDivision_Name
        End Get
        Set(ByVal value As String)
            mDivision_Name = value
        End Set
    End Property

    Public Property Department_Name() As String
        Get
            Return mDepartment_Name
        End Get
        Set(ByVal value As String)
            mDepartment_Name = value
        End Set
    End Property
    Public Property Position_Name() As String
        Get
            Return mPosition_Name
        End Get
        Set(ByVal value As String)
            mPosition_Name = value
        End Set
    End Property
    Public Property location_Name() As String
        Get
            Return mlocation_Name
        End Get
        Set(ByVal value As String)
            mlocation_Name = value
        End Set
    End Property
    Public Property grade_codeName() As String
        Get
            Return mgrade_codeName
        End Get
        Set(ByVal value As String)
            mgrade_codeName = value
        End Set
    End Property
    Public Property Unit_Name() As String
        Get
            Return mUnit_Name
        End Get
        Set(ByVal value As String)
            mUnit_Name = value
        End Set
    End Property
    Public Property subUnit_Name() As String
        Get
            Return msubUnit_Name
        End Get
        Set(ByVal value As String)
            msubUnit_Name = value
        End Set
    End Property

    Public Property Office_Name() As String
        Get
            Return mOffice_Name
        End Get
        Set(ByVal value As String)
            mOffice_Name = value
        End Set
    End Property
    ''' <summary>
    ''' Reads mdirectorat_name, the first name field declared, although its property sits near the
    ''' end.
    ''' </summary>
    Public Property directorat_Name() As String
        Get
            Return mdirectorat_name
        End Get
        Set(ByVal value As String)
            mdirectorat_name = value
        End Set
    End Property
    Public Property Grade_Name() As String
        Get
            Return mGrade_Name
        End Get
        Set(ByVal value As String)
            mGrade_Name = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the stored text unchanged; it is Nothing until set.
    ''' </summary>
    Public Property employeemutation_sk() As String
        Get
            Return memployeemutation_sk
        End Get
        Set(ByVal value As String)
            memployeemutation_sk = value
        End Set
    End Property

    Public Property employeemutation_type() As String
        Get
            Return memployeemutation_type
        End Get
        Set(ByVal value As String)
            memployeemutation_type = value
        End Set
    End Property
#End Region 'Property
End Class
End Namespace
