Namespace Datasource
''' <summary>
''' Raw employee row. It keeps ids such as grade_id, race_id, ptkp_id and the type ids without their
''' names. Division, department, unit and position are plain strings.
''' </summary>
Public Class clsPegawai

    Private m_no As Integer
    ''' <summary>
    ''' String fields start as Nothing, so an unset id, name or code reads back as Nothing rather
    ''' than an empty string.
    ''' </summary>
    Private m_employee_id As String
    Private m_employee_name As String
    Private m_employee_personalid As String
    ''' <summary>
    ''' Both dates are nullable. Nothing checks the out date against the entry date.
    ''' </summary>
    Private m_employee_entrydate As Date?
    Private m_employee_outdate As Date?
    ''' <summary>
    ''' Only the place-of-birth id is held, and there is no name field beside it. A display name has
    ''' to come from elsewhere, the same as for the other ids in this class.
    ''' </summary>
    Private m_employee_placeofbirthid As String
    ''' <summary>
    ''' No check ties the birth date to the entry or out date, so any combination is stored as
    ''' given.
    ''' </summary>
    Private m_employee_dateofbirth As Date?
    ''' <summary>
    ''' The personal fields from gender to citizenship are free text. No allowed values or casing
    ''' are enforced here.
    ''' </summary>
    Private m_employee_gender As String
    Private m_employee_religion As String
    Private m_employee_maritalstatus As String
    Private m_employee_bloodtype As String
    Private m_employee_citizenship As String
    ''' <summary>
    ''' employee_jamsostek is text and independent of m_employee_jamsostekflag. Setting either
    ''' leaves the other unchanged.
    ''' </summary>
    Private m_employee_jamsostek As String
    Private m_employee_fingerid As String
    ''' <summary>
    ''' employee_idno and employee_personalid are separate fields. Nothing here links them.
    ''' </summary>
    Private m_employee_idno As String
    Private m_employee_address1 As String
    Private m_employee_address2 As String
    ''' <summary>
    ''' The phone numbers, npwp, fingerid and employee_jamsostek are Strings, so leading zeros and
    ''' separators survive unchanged, where a numeric type would drop them.
    ''' </summary>
    Private m_employee_notelp1 As String
    Private m_employee_notelp2 As String
    Private m_employee_npwp As String
    ''' <summary>
    ''' division, department, unit and position carry no _id or _name suffix. Whether a key or a
    ''' label is stored in them depends entirely on whoever fills the object.
    ''' </summary>
    Private m_division As String
    Private m_department As String
    Private m_unit As String
    ''' <summary>
    ''' Kept without a grade name. A report needing the name has to look it up itself, for example
    ''' into clsEmployeeComplete.grade_name, since nothing here fills that.
    ''' </summary>
    Private m_grade_id As String
    Private m_race_id As String
    Private m_position As String
    ''' <summary>
    ''' A String here, while clsEmployeeComplete uses a Boolean for deleted. Convert when moving
    ''' values between them.
    ''' </summary>
    Private m_employee_deleted As String
    ''' <summary>
    ''' The two employee type ids are independent. No check makes the detail id belong to the type
    ''' id.
    ''' </summary>
    Private m_employeetype_id As String
    Private m_employeetypedetail_id As String
    Private m_ptkp_id As String
    ''' <summary>
    ''' Stored as an Integer but exposed as a String through employee_jamsostekflag, which converts
    ''' on every get and set.
    ''' </summary>
    Private m_employee_jamsostekflag As Integer

    ''' <summary>
    ''' Defaults to 0. Nothing in this class sets it.
    ''' </summary>
    Property no() As Integer
        Get
            Return m_no
        End Get
        Set(ByVal value As Integer)
            m_no = value
        End Set
    End Property
    ''' <summary>
    ''' Properties without an access modifier are Public. Apart from employee_jamsostekflag, each
    ''' one is a plain pass-through, with no validation or conversion on get or set.
    ''' </summary>
    Property employee_id() As String
        Get
            Return m_employee_id
        End Get
        Set(ByVal value As String)
            m_employee_id = value
        End Set
    End Property
    Property employee_name() As String
        Get
            Return m_employee_name
        End Get
        Set(ByVal value As String)
            m_employee_name = value
        End Set
    End Property
    Property employee_personalid() As String
        Get
            Return m_employee_personalid
        End Get
        Set(ByVal value As String)
            m_employee_personalid = value
        End Set
    End Property
    Property employee_entrydate() As Date?
        Get
            ' Readers should test HasValue before Value, since Value on Nothing throws
            ' InvalidOperationException. The same applies to employee_outdate and
            ' employee_dateofbirth.
            Return m_employee_entrydate
        End Get
        Set(ByVal value As Date?)
            m_employee_entrydate = value
        End Set
    End Property
    Property employee_outdate() As Date?
        Get
            Return m_employee_outdate
        End Get
        Set(ByVal value As Date?)
            m_employee_outdate = value
        End Set
    End Property
    Property employee_placeofbirthid() As String
        Get
            Return m_employee_placeofbirthid
        End Get
        Set(ByVal value As String)
            m_employee_placeofbirthid = value
        End Set
    End Property
    Property employee_dateofbirth() As Date?
        Get
            Return m_employee_dateofbirth
        End Get
        Set(ByVal value As Date?)
            m_employee_dateofbirth = value
        End Set
    End Property
    Property employee_gender() As String
        Get
            Return m_employee_gender
        End Get
        Set(ByVal value As String)
            m_employee_gender = value
        End Set
    End Property
    Property employee_religion() As String
        Get
            Return m_employee_religion
        End Get
        Set(ByVal value As String)
            m_employee_religion = value
        End Set
    End Property
    Property employee_maritalstatus() As String
        Get
            Return m_employee_maritalstatus
        End Get
        Set(ByVal value As String)
            m_employee_maritalstatus = value
        End Set
    End Property
    Property employee_bloodtype() As String
        Get
            Return m_employee_bloodtype
        End Get
        Set(ByVal value As String)
            m_employee_bloodtype = value
        End Set
    End Property
    Property employee_citizenship() As String
        Get
            Return m_employee_citizenship
        End Get
        Set(ByVal value As String)
            m_employee_citizenship = value
        End Set
    End Property
    Property employee_jamsostek() As String
        Get
            Return m_employee_jamsostek
        End Get
        Set(ByVal value As String)
            m_employee_jamsostek = value
        End Set
    End Property
    Property employee_fingerid() As String
        Get
            Return m_employee_fingerid
        End Get
        Set(ByVal value As String)
            m_employee_fingerid = value
        End Set
    End Property
    Property employee_idno() As String
        Get
            Return m_employee_idno
        End Get
        Set(ByVal value As String)
            m_employee_idno = value
        End Set
    End Property
    Property employee_address1() As String
        Get
            Return m_employee_address1
        End Get
        Set(ByVal value As String)
            m_employee_address1 = value
        End Set
    End Property
    Property employee_address2() As String
        Get
            Return m_employee_address2
        End Get
        Set(ByVal value As String)
            m_employee_address2 = value
        End Set
    End Property
    Property employee_notelp1() As String
        Get
            Return m_employee_notelp1
        End Get
        Set(ByVal value As String)
            m_employee_notelp1 = value
        End Set
    End Property
    Property employee_notelp2() As String
        Get
            Return m_employee_notelp2
        End Get
        Set(ByVal value As String)
            m_employee_notelp2 = value
        End Set
    End Property
    Property employee_npwp() As String
        Get
            Return m_employee_npwp
        End Get
        Set(ByVal value As String)
            m_employee_npwp = value
        End Set
    End Property
    Property division() As String
        Get
            Return m_division
        End Get
        Set(ByVal value As String)
            m_division = value
        End Set
    End Property
    Property department() As String
        Get
            Return m_department
        End Get
        Set(ByVal value As String)
            m_department = value
        End Set
    End Property
    Property unit() As String
        Get
            Return m_unit
        End Get
        Set(ByVal value As String)
            m_unit = value
        End Set
    End Property
    Property grade_id() As String
        Get
            Return m_grade_id
        End Get
        Set(ByVal value As String)
            m_grade_id = value
        End Set
    End Property
    Property race_id() As String
        Get
            Return m_race_id
        End Get
        Set(ByVal value As String)
            m_race_id = value
        End Set
    End Property
    Property position() As String
        Get
            Return m_position
        End Get
        Set(ByVal value As String)
            m_position = value
        End Set
    End Property
    ''' <summary>
    ''' Any text is accepted here, including Nothing or an empty string. No set of allowed values is
    ''' enforced, so code reading it must decide for itself what counts as deleted.
    ''' </summary>
    Property employee_deleted() As String
        Get
            Return m_employee_deleted
        End Get
        Set(ByVal value As String)
            m_employee_deleted = value
        End Set
    End Property
    Property employeetype_id() As String
        Get
            Return m_employeetype_id
        End Get
        Set(ByVal value As String)
            m_employeetype_id = value
        End Set
    End Property
    Property employeetypedetail_id() As String
        Get
            Return m_employeetypedetail_id
        End Get
        Set(ByVal value As String)
            m_employeetypedetail_id = value
        End Set
    End Property
    Property ptkp_id() As String
        Get
            Return m_ptkp_id
        End Get
        Set(ByVal value As String)
            m_ptkp_id = value
        End Set
    End Property
    ''' <summary>
    ''' CStr gives digits only, so an unset flag reads "0" and a stored 1 reads "1".
    ''' </summary>
    Property employee_jamsostekflag() As String
        Get
            ' The conversion runs on each read, so this getter never returns Nothing or an empty
            ' string, even on a brand-new object.
            Return CStr(m_employee_jamsostekflag)
        End Get
        Set(ByVal value As String)
            ' CInt parses the text, so "1" stores 1. Fractional text is rounded to the nearest
            ' integer, with halves going to even, so "2.5" stores 2. Text that is not a number,
            ' such as "" or "yes", throws InvalidCastException. Values outside the Integer range
            ' throw OverflowException.
            m_employee_jamsostekflag = CInt(value)
        End Set
    End Property
End Class
End Namespace
