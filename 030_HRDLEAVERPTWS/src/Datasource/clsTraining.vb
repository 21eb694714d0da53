Namespace Datasource
''' <summary>
''' One report row for an employee's training: personal details plus course details. Every member is
''' a plain field behind a property, with no checks or conversions except employee_jamsostekflag.
''' </summary>
Public Class clsTraining

    ''' <summary>
    ''' Nothing here assigns or checks the row number, so two rows can share a number and gaps in
    ''' the numbering are kept as given.
    ''' </summary>
    Private m_no As Integer
    ''' <summary>
    ''' String fields start as Nothing, not as an empty string, and every setter stores what it gets
    ''' without trimming or normalising. Calling a String method such as Trim on an unset property
    ''' throws NullReferenceException.
    ''' </summary>
    Private m_employee_id As String
    Private m_employee_name As String
    ''' <summary>
    ''' employee_id, employee_personalid and employee_idno are three separate fields. Setting one
    ''' never updates or checks the others.
    ''' </summary>
    Private m_employee_personalid As String
    ''' <summary>
    ''' Dates are Nullable so a missing date stays Nothing instead of turning into Date.MinValue.
    ''' Callers must test HasValue before reading Value.
    ''' </summary>
    Private m_employee_entrydate As Nullable(Of Date)
    Private m_employee_outdate As Nullable(Of Date)
    Private m_employee_placeofbirthid As String
    Private m_employee_dateofbirth As Nullable(Of Date)
    Private m_employee_gender As String
    Private m_employee_religion As String
    Private m_employee_maritalstatus As String
    Private m_employee_bloodtype As String
    Private m_employee_citizenship As String
    ''' <summary>
    ''' The text in employee_jamsostek and the number in employee_jamsostekflag are held apart. No
    ''' member derives one from the other or keeps them in step.
    ''' </summary>
    Private m_employee_jamsostek As String
    Private m_employee_fingerid As String
    Private m_employee_idno As String
    ''' <summary>
    ''' employee_address1 and employee_address2 are separate from the Address field further down.
    ''' Setting either one leaves m_Address unchanged.
    ''' </summary>
    Private m_employee_address1 As String
    Private m_employee_address2 As String
    ''' <summary>
    ''' Phone numbers are text, so leading zeros and any separators are kept exactly. Converting one
    ''' to a number would drop a leading zero, for example "021" would become 21.
    ''' </summary>
    Private m_employee_notelp1 As String
    Private m_employee_notelp2 As String
    ''' <summary>
    ''' Kept as text like the phone numbers, so leading zeros and punctuation survive.
    ''' </summary>
    Private m_employee_npwp As String
    ''' <summary>
    ''' division, department and unit are free text. Nothing here checks that the unit belongs to
    ''' the department or the department to the division.
    ''' </summary>
    Private m_division As String
    Private m_department As String
    Private m_unit As String
    ''' <summary>
    ''' grade_id and race_id hold identifiers only. No lookup or validation happens in this class.
    ''' </summary>
    Private m_grade_id As String
    Private m_race_id As String
    Private m_position As String
    ''' <summary>
    ''' Held as text, not Boolean, so whatever the source supplies is kept as is.
    ''' </summary>
    Private m_employee_deleted As String
    ''' <summary>
    ''' employeetype_id and employeetypedetail_id are set independently, so a detail id that does
    ''' not match its type id is stored without complaint.
    ''' </summary>
    Private m_employeetype_id As String
    Private m_employeetypedetail_id As String
    Private m_ptkp_id As String
    ''' <summary>
    ''' The field is Integer but its property is String, so every get and set converts between the
    ''' two.
    ''' </summary>
    Private m_employee_jamsostekflag As Integer
    ''' <summary>
    ''' Training_Name and Category are free text, and an empty or Nothing name is stored as given.
    ''' </summary>
    Private m_Training_Name As String
    Private m_Category As String
    ''' <summary>
    ''' Nothing here makes end_date come after start_date. An end before the start is stored as
    ''' given.
    ''' </summary>
    Private m_start_date As Nullable(Of Date)
    ''' <summary>
    ''' end_date can be set while start_date is Nothing, or the reverse. A duration worked out from
    ''' the two must check HasValue on each.
    ''' </summary>
    Private m_end_date As Nullable(Of Date)
    Private m_venue As String
    Private m_Address As String
    ''' <summary>
    ''' location is a separate field from Venue and Address, and nothing fills one from another.
    ''' </summary>
    Private m_location As String
    ''' <summary>
    ''' meeting_day is text and is not parsed into a weekday or a count, so any value the source
    ''' gives is kept.
    ''' </summary>
    Private m_meeting_day As String
    ''' <summary>
    ''' Quantity is kept as text, so sorting by it is textual. For example, "10" sorts before "9".
    ''' </summary>
    Private m_qty As String

    ''' <summary>
    ''' Integer, so an unset row number reads 0, not Nothing.
    ''' </summary>
    Public Property no() As Integer
        Get
            Return m_no
        End Get
        Set(ByVal value As Integer)
            m_no = value
        End Set
    End Property

    Public Property employee_id() As String
        Get
            Return m_employee_id
        End Get
        Set(ByVal value As String)
            ' The setter replaces the id without comparing it with other rows, so two rows can
            ' carry the same employee_id.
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

    ''' <summary>
    ''' The getter returns the Nullable itself. A comparison such as entrydate &gt; cutoff gives
    ''' Nothing when entrydate is Nothing, and If treats that as False. Rows without an entry date
    ''' therefore fail such a test quietly instead of throwing.
    ''' </summary>
    Public Property employee_entrydate() As Nullable(Of Date)
        Get
            Return m_employee_entrydate
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_employee_entrydate = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing is a valid value and is kept as Nothing.
    ''' </summary>
    Public Property employee_outdate() As Nullable(Of Date)
        Get
            Return m_employee_outdate
        End Get
        Set(ByVal value As Nullable(Of Date))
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
    ''' With no birth date set, dateofbirth.GetValueOrDefault() returns Date.MinValue, 1 January of
    ''' year 1. That shows as a real date in a report unless HasValue is checked first.
    ''' </summary>
    Public Property employee_dateofbirth() As Nullable(Of Date)
        Get
            Return m_employee_dateofbirth
        End Get
        Set(ByVal value As Nullable(Of Date))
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

    Public Property position() As String
        Get
            Return m_position
        End Get
        Set(ByVal value As String)
            m_position = value
        End Set
    End Property

    ''' <summary>
    ''' Because the value is text, any test for deleted rows must compare strings. Nothing in this
    ''' class treats a particular text as meaning deleted.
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
    ''' The setter turns the string into the Integer field. Nothing gives 0, "1" gives 1, and text
    ''' that is not a number throws InvalidCastException. The getter returns the number as text, for
    ''' example "0". This implicit conversion needs Option Strict Off.
    ''' </summary>
    Public Property employee_jamsostekflag() As String
        Get
            ' Reading back does not always give the text that was set. Setting "007" stores 7, so
            ' this returns "7".
            Return m_employee_jamsostekflag
        End Get
        Set(ByVal value As String)
            ' Text with a fraction is rounded to the nearest even integer, so "2.5" stores 2 and
            ' "3.5" stores 4. Text beyond the Integer range, such as "3000000000", throws
            ' OverflowException, not InvalidCastException.
            m_employee_jamsostekflag = value
        End Set
    End Property

    Public Property Training_Name() As String
        Get
            Return m_Training_Name
        End Get
        Set(ByVal value As String)
            m_Training_Name = value
        End Set
    End Property

    Public Property Category() As String
        Get
            Return m_Category
        End Get
        Set(ByVal value As String)
            m_Category = value
        End Set
    End Property

    Public Property start_date() As Nullable(Of Date)
        Get
            Return m_start_date
        End Get
        Set(ByVal value As Nullable(Of Date))
            ' Any date is accepted, far past or far future alike. No range is checked.
            m_start_date = value
        End Set
    End Property

    Public Property end_date() As Nullable(Of Date)
        Get
            Return m_end_date
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_end_date = value
        End Set
    End Property

    ''' <summary>
    ''' Venue, Address and Location differ in casing from their fields. Anything binding by name
    ''' sees the property names.
    ''' </summary>
    Public Property Venue() As String
        Get
            Return m_venue
        End Get
        Set(ByVal value As String)
            m_venue = value
        End Set
    End Property

    ''' <summary>
    ''' Binding by the name Address reads this field, not employee_address1 or employee_address2.
    ''' </summary>
    Public Property Address() As String
        Get
            Return m_Address
        End Get
        Set(ByVal value As String)
            m_Address = value
        End Set
    End Property

    Public Property Location() As String
        Get
            Return m_location
        End Get
        Set(ByVal value As String)
            m_location = value
        End Set
    End Property

    Public Property meeting_day() As String
        Get
            Return m_meeting_day
        End Get
        Set(ByVal value As String)
            m_meeting_day = value
        End Set
    End Property

    Public Property qty() As String
        Get
            ' Totals must convert each qty first. A Nothing or non-numeric qty is stored without
            ' complaint, so the caller's conversion has to handle it.
            Return m_qty
        End Get
        Set(ByVal value As String)
            m_qty = value
        End Set
    End Property

End Class
End Namespace
