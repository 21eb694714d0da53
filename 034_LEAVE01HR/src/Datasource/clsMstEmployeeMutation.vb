' Describes one employee mutation: its own id, the employee, the office, division, department,
' unit, grade and position ids, the mutation, effective and end dates, a description, and a
' display name for each organisational id. Every property is an independent getter/setter pair. No
' name is looked up from its id and no date is checked against another, so the code that fills the
' object must keep ids, names and dates consistent.
Imports Microsoft.VisualBasic
Imports System

Namespace Datasource
Public Class clsMstEmployeeMutation

    Private mEmployeemutation_id As String
    Private mEmployee_id As String
    ''' <summary>
    ''' The six organisational ids are strings stored as given. Each has a matching name field
    ''' further down that is filled separately.
    ''' </summary>
    Private mOffice_id As String
    Private mDivision_id As String
    Private mDepartment_id As String
    Private mUnit_id As String
    Private mGrade_id As String
    Private mPosition_id As String
    ''' <summary>
    ''' All three dates are Date values, so any left unset reads Date.MinValue (1 January 0001), not
    ''' Nothing.
    ''' </summary>
    Private mEmployeemutation_date As Date
    ''' <summary>
    ''' The effective date is separate from the mutation date, so a mutation recorded on one day can
    ''' carry another day as its effective date; both are stored without comparison.
    ''' </summary>
    Private mEmployeemutation_effectivedate As Date
    ''' <summary>
    ''' No order is enforced: an end date of 31 January with an effective date of 1 March is
    ''' accepted as is.
    ''' </summary>
    Private mEmployeemutation_enddate As Date
    Private mEmployeemutation_description As String
    ''' <summary>
    ''' The name fields sit beside the ids without a link. Giving office_id a new value leaves
    ''' mOffice_Name with its old text, so a caller who changes an id must also refill its name.
    ''' </summary>
    Private mDivision_Name As String
    Private mDepartment_Name As String
    Private mUnit_Name As String
    Private mOffice_Name As String
    Private mPosition_Name As String
    Private mGrade_Name As String

    Public Property employeemutation_id() As String
        Get
            Return mEmployeemutation_id
        End Get
        Set(ByVal Value As String)
            mEmployeemutation_id = Value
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

    Public Property office_id() As String
        Get
            Return mOffice_id
        End Get
        Set(ByVal Value As String)
            mOffice_id = Value
        End Set
    End Property
    Public Property division_id() As String
        Get
            Return mDivision_id
        End Get
        Set(ByVal Value As String)
            mDivision_id = Value
        End Set
    End Property
    Public Property department_id() As String
        Get
            Return mDepartment_id
        End Get
        Set(ByVal Value As String)
            mDepartment_id = Value
        End Set
    End Property
    Public Property unit_id() As String
        Get
            Return mUnit_id
        End Get
        Set(ByVal Value As String)
            mUnit_id = Value
        End Set
    End Property
    Public Property grade_id() As String
        Get
            Return mGrade_id
        End Get
        Set(ByVal Value As String)
            mGrade_id = Value
        End Set
    End Property
    Public Property position_id() As String
        Get
            Return mPosition_id
        End Get
        Set(ByVal Value As String)
            mPosition_id = Value
        End Set
    End Property
    Public Property employeemutation_date() As Date
        Get
            Return mEmployeemutation_date
        End Get
        Set(ByVal Value As Date)
            mEmployeemutation_date = Value
        End Set
    End Property
    Public Property employeemutation_effectivedate() As Date
        Get
            Return mEmployeemutation_effectivedate
        End Get
        Set(ByVal Value As Date)
            mEmployeemutation_effectivedate = Value
        End Set
    End Property
    Public Property employeemutation_enddate() As Date
        Get
            Return mEmployeemutation_enddate
        End Get
        Set(ByVal Value As Date)
            mEmployeemutation_enddate = Value
        End Set
    End Property
    Public Property employeemutation_description() As String
        Get
            Return mEmployeemutation_description
        End Get
        Set(ByVal Value As String)
            mEmployeemutation_description = Value
        End Set
    End Property

    ''' <summary>
    ''' The name properties only hold display text; none of them reads from or writes to the id
    ''' properties.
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
    Public Property Unit_Name() As String
        Get
            Return mUnit_Name
        End Get
        Set(ByVal value As String)
            mUnit_Name = value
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
    Public Property Grade_Name() As String
        Get
            Return mGrade_Name
        End Get
        Set(ByVal value As String)
            mGrade_Name = value
        End Set
    End Property
End Class
End Namespace
