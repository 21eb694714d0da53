Imports System
Namespace Datasource
''' <summary>
''' One printed staff row. Every date here is non-nullable, so a row without an out date still
''' carries a value: Date.MinValue.
''' </summary>
Public Class clsPegawai
    ''' <summary>
    ''' Backing field for no(). Its Integer default is 0.
    ''' </summary>
    Private m_no As Integer
    Private m_employee_id As String
    Private m_employee_name As String
    ''' <summary>
    ''' Stored separately from m_employee_idno, and nothing ties the two values together.
    ''' </summary>
    Private m_employee_personalid As String
    ''' <summary>
    ''' Defaults to Date.MinValue when unset.
    ''' </summary>
    Private m_employee_entrydate As Date
    ''' <summary>
    ''' Non-nullable, so a current employee reads Date.MinValue unless the filler sets some other
    ''' value.
    ''' </summary>
    Private m_employee_outdate As Date
    ''' <summary>
    ''' This class has only the id for place of birth, with no name field. A report bound to it can
    ''' show the id alone.
    ''' </summary>
    Private m_employee_placeofbirthid As String
    ''' <summary>
    ''' Non-nullable, so an unset birth date prints Date.MinValue.
    ''' </summary>
    Private m_employee_dateofbirth As Date
    ''' <summary>
    ''' gender, religion, maritalstatus, bloodtype and citizenship are free text with no fixed code
    ''' list.
    ''' </summary>
    Private m_employee_gender As String
    Private m_employee_religion As String
    Private m_employee_maritalstatus As String
    Private m_employee_bloodtype As String
    Private m_employee_citizenship As String
    ''' <summary>
    ''' This holds the number as text. It is separate from m_employee_jamsostekflag below, which is
    ''' also a String.
    ''' </summary>
    Private m_employee_jamsostek As String
    Private m_employee_fingerid As String
    ''' <summary>
    ''' Held as text under the name employee_idno, so leading zeros are kept.
    ''' </summary>
    Private m_employee_idno As String
    ''' <summary>
    ''' Two address lines and two phone numbers, all optional text that starts as Nothing.
    ''' </summary>
    Private m_employee_address1 As String
    Private m_employee_address2 As String
    Private m_employee_notelp1 As String
    Private m_employee_notelp2 As String
    Private m_employee_npwp As String
    ''' <summary>
    ''' division, department and unit are single strings here, not id and name pairs.
    ''' </summary>
    Private m_division As String
    Private m_department As String
    Private m_unit As String
    ''' <summary>
    ''' Only ids are stored for grade and race, so no display names are available from this class.
    ''' </summary>
    Private m_grade_id As String
    Private m_race_id As String
    ''' <summary>
    ''' Holds the position as given by the filler. This class has no separate id and name pair for
    ''' it.
    ''' </summary>
    Private m_position As String
    ''' <summary>
    ''' Held as a String here, while the other row classes use a Boolean deleted. A report that
    ''' tests it must compare text.
    ''' </summary>
    Private m_employee_deleted As String
    ''' <summary>
    ''' Type, type detail and ptkp are ids only, and they are not checked against each other.
    ''' </summary>
    Private m_employeetype_id As String
    Private m_employeetypedetail_id As String
    Private m_ptkp_id As String
    ''' <summary>
    ''' This is text, so "True" and "1" count as different values. A Boolean test on it needs a
    ''' conversion first.
    ''' </summary>
    Private m_employee_jamsostekflag As String

    ''' <summary>
    ''' Integer that defaults to 0 when not assigned.
    ''' </summary>
    Public Property no() As Integer
        Get
            Return m_no
        End Get
        Set(ByVal value As Integer)
            ' The setter takes any Integer, with no check for order or uniqueness.
            m_no = value
        End Set
    End Property
    Public Property employee_id() As String
        Get
            Return m_employee_id
        End Get
        Set(ByVal value As String)
            m_employee_id = value
        End Set
    End Property
    Public Property employee_name() As String
        Get
            Return m_employee_name
        End Get
        Set(ByVal value As String)
            m_employee_name = value
        End Set
    End Property
    Public Property employee_personalid() As String
        Get
            Return m_employee_personalid
        End Get
        Set(ByVal value As String)
            m_employee_personalid = value
        End Set
    End Property
    Public Property employee_entrydate() As Date
        Get
            Return m_employee_entrydate
        End Get
        Set(ByVal value As Date)
            m_employee_entrydate = value
        End Set
    End Property
    ''' <summary>
    ''' Because this is non-nullable, a report that should leave the cell blank when no out date was
    ''' given has to compare it with Date.MinValue.
    ''' </summary>
    Public Property employee_outdate() As Date
        Get
            Return m_employee_outdate
        End Get
        Set(ByVal value As Date)
            m_employee_outdate = value
        End Set
    End Property
    Public Property employee_placeofbirthid() As String
        Get
            Return m_employee_placeofbirthid
        End Get
        Set(ByVal value As String)
            m_employee_placeofbirthid = value
        End Set
    End Property
    ''' <summary>
    ''' Nothing checks that the birth date falls before employee_entrydate.
    ''' </summary>
    Public Property employee_dateofbirth() As Date
        Get
            Return m_employee_dateofbirth
        End Get
        Set(ByVal value As Date)
            m_employee_dateofbirth = value
        End Set
    End Property
    Public Property employee_gender() As String
        Get
            Return m_employee_gender
        End Get
        Set(ByVal value As String)
            m_employee_gender = value
        End Set
    End Property
    Public Property employee_religion() As String
        Get
            Return m_employee_religion
        End Get
        Set(ByVal value As String)
            m_employee_religion = value
        End Set
    End Property
    Public Property employee_maritalstatus() As String
        Get
            Return m_employee_maritalstatus
        End Get
        Set(ByVal value As String)
            m_employee_maritalstatus = value
        End Set
    End Property
    Public Property employee_bloodtype() As String
        Get
            Return m_employee_bloodtype
        End Get
        Set(ByVal value As String)
            m_employee_bloodtype = value
        End Set
    End Property
    Public Property employee_citizenship() As String
        Get
            Return m_employee_citizenship
        End Get
        Set(ByVal value As String)
            m_employee_citizenship = value
        End Set
    End Property
    Public Property employee_jamsostek() As String
        Get
            Return m_employee_jamsostek
        End Get
        Set(ByVal value As String)
            m_employee_jamsostek = value
        End Set
    End Property
    Public Property employee_fingerid() As String
        Get
            Return m_employee_fingerid
        End Get
        Set(ByVal value As String)
            m_employee_fingerid = value
        End Set
    End Property
    ''' <summary>
    ''' The setter stores the text unchanged, Nothing included.
    ''' </summary>
    Public Property employee_idno() As String
        Get
            Return m_employee_idno
        End Get
        Set(ByVal value As String)
            m_employee_idno = value
        End Set
    End Property
    Public Property employee_address1() As String
        Get
            Return m_employee_address1
        End Get
        Set(ByVal value As String)
            m_employee_address1 = value
        End Set
    End Property
    Public Property employee_address2() As String
        Get
            Return m_employee_address2
        End Get
        Set(ByVal value As String)
            m_employee_address2 = value
        End Set
    End Property
    Public Property employee_notelp1() As String
        Get
            Return m_employee_notelp1
        End Get
        Set(ByVal value As String)
            m_employee_notelp1 = value
        End Set
    End Property
    Public Property employee_notelp2() As String
        Get
            Return m_employee_notelp2
        End Get
        Set(ByVal value As String)
            m_employee_notelp2 = value
        End Set
    End Property
    Public Property employee_npwp() As String
        Get
            Return m_employee_npwp
        End Get
        Set(ByVal value As String)
            m_employee_npwp = value
        End Set
    End Property
    ''' <summary>
    ''' division is free text, so no link to any id is kept.
    ''' </summary>
    Public Property division() As String
        Get
            Return m_division
        End Get
        Set(ByVal value As String)
            m_division = value
        End Set
    End Property
    Public Property department() As String
        Get
            Return m_department
        End Get
        Set(ByVal value As String)
            m_department = value
        End Set
    End Property
    Public Property unit() As String
        Get
            Return m_unit
        End Get
        Set(ByVal value As String)
            m_unit = value
        End Set
    End Property
    Public Property grade_id() As String
        Get
            Return m_grade_id
        End Get
        Set(ByVal value As String)
            m_grade_id = value
        End Set
    End Property
    Public Property race_id() As String
        Get
            Return m_race_id
        End Get
        Set(ByVal value As String)
            m_race_id = value
        End Set
    End Property
    ''' <summary>
    ''' The position is stored as a single string exactly as the filler gives it.
    ''' </summary>
    Public Property position() As String
        Get
            Return m_position
        End Get
        Set(ByVal value As String)
            m_position = value
        End Set
    End Property
    ''' <summary>
    ''' Any string is accepted, so "1", "Y" and "True" are all distinct values. Nothing in this
    ''' class sets it.
    ''' </summary>
    Public Property employee_deleted() As String
        Get
            Return m_employee_deleted
        End Get
        Set(ByVal value As String)
            m_employee_deleted = value
        End Set
    End Property
    Public Property employeetype_id() As String
        Get
            Return m_employeetype_id
        End Get
        Set(ByVal value As String)
            m_employeetype_id = value
        End Set
    End Property
    Public Property employeetypedetail_id() As String
        Get
            Return m_employeetypedetail_id
        End Get
        Set(ByVal value As String)
            m_employeetypedetail_id = value
        End Set
    End Property
    Public Property ptkp_id() As String
        Get
            Return m_ptkp_id
        End Get
        Set(ByVal value As String)
            m_ptkp_id = value
        End Set
    End Property
    ''' <summary>
    ''' This flag is text, not a Boolean. It defaults to Nothing, not False.
    ''' </summary>
    Public Property employee_jamsostekflag() As String
        Get
            Return m_employee_jamsostekflag
        End Get
        Set(ByVal value As String)
            m_employee_jamsostekflag = value
        End Set
    End Property
End Class
End Namespace
