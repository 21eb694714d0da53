Namespace Datasource
    ''' <summary>
    ''' Plain data holder for one employee record. Every property only stores and returns its value:
    ''' no validation, trimming or range checks happen here, so Nothing, empty strings and negative
    ''' numbers are accepted as given.
    ''' </summary>
    Public Class clsMstEmployee
        ''' <summary>
        ''' String fields start as Nothing, not as an empty string, so a new instance returns
        ''' Nothing here until it is set. VB's = operator treats Nothing as equal to "", but calling
        ''' .Length or .Trim on the returned value throws, so readers should test with
        ''' String.IsNullOrEmpty.
        ''' </summary>
        Private mEmployee_id As String
        Private mEmployee_name As String
        ''' <summary>
        ''' employee_personalid, employee_id and employee_idno are three separate fields. Setting
        ''' any one leaves the other two unchanged, and nothing here checks any of them for
        ''' uniqueness across instances.
        ''' </summary>
        Private mEmployee_personalid As String
        ''' <summary>
        ''' Date is a value type, so an unset date field reads back as Date.MinValue, never Nothing.
        ''' Callers that need "no date" must test for that value themselves.
        ''' </summary>
        Private mEmployee_entrydate As Date
        ''' <summary>
        ''' No ordering rule ties this to the entry date. An outdate earlier than the entry date, or
        ''' both left at Date.MinValue, is stored without complaint.
        ''' </summary>
        Private mEmployee_outdate As Date
        ''' <summary>
        ''' Kept apart from mEmployee_PlaceofBirth further down. The two are exposed through
        ''' different properties, and filling one never fills the other.
        ''' </summary>
        Private mEmployee_placeofbirthid As String
        ''' <summary>
        ''' An age derived from this field must first handle the unset value. Subtracting
        ''' Date.MinValue from the current date gives a year count of roughly two thousand instead
        ''' of a real age.
        ''' </summary>
        Private mEmployee_dateofbirth As Date
        ''' <summary>
        ''' This is independent of mjnskel. The class stores both strings side by side and does not
        ''' copy or compare one with the other.
        ''' </summary>
        Private mEmployee_gender As String
        Private mEmployee_religion As String
        ''' <summary>
        ''' Marital status, blood type and citizenship are free text. Any list of allowed codes has
        ''' to be enforced by the code that fills or reads them.
        ''' </summary>
        Private mEmployee_maritalstatus As String
        Private mEmployee_bloodtype As String
        Private mEmployee_citizenship As String
        ''' <summary>
        ''' Height and weight start at 0 when unset. No unit or range is enforced, so the meaning of
        ''' the number rests with whoever fills it.
        ''' </summary>
        Private mEmployee_height As Decimal
        ''' <summary>
        ''' Decimal keeps the scale it is given, so 65.50 reads back as 65.50, not 65.5. No rounding
        ''' is applied on set or get.
        ''' </summary>
        Private mEmployee_weight As Decimal
        ''' <summary>
        ''' The text value and mEmployee_jamsostekflag are separate. Setting this string to
        ''' something non-empty leaves the flag at 0 unless the caller sets it too.
        ''' </summary>
        Private mEmployee_jamsostek As String
        Private mEmployee_fingerid As String
        Private mEmployee_idno As String
        Private mEmployee_address1 As String
        Private mEmployee_address2 As String
        ''' <summary>
        ''' Phone numbers are held as String, so a leading zero or a plus sign survives. Storing
        ''' them in a numeric type would drop both.
        ''' </summary>
        Private mEmployee_notelp1 As String
        Private mEmployee_notelp2 As String
        ''' <summary>
        ''' Stored as text, so leading zeros and any punctuation the caller includes are kept
        ''' exactly as given.
        ''' </summary>
        Private mEmployee_npwp As String
        ''' <summary>
        ''' The id fields and the matching *_Name fields are set independently. Changing
        ''' division_id, for example, never updates Division_Name, so whoever fills this object must
        ''' keep each pair consistent.
        ''' </summary>
        Private mDivision_id As String
        Private mDepartment_id As String
        Private mUnit_id As String
        Private mGrade_id As String
        Private mRace_id As String
        ''' <summary>
        ''' Only the string is held here. Whatever it refers to is neither loaded nor checked by
        ''' this class.
        ''' </summary>
        Private mEmployee_photo As String
        Private mPosition_id As String
        ''' <summary>
        ''' This is a String rather than a Boolean, and a new instance holds Nothing. Code that
        ''' filters on it must agree on the exact text it compares against.
        ''' </summary>
        Private mEmployee_deleted As String
        Private mEmployeetype_id As String
        ''' <summary>
        ''' employeetypedetail_id is not tied to employeetype_id. A detail id from one type can sit
        ''' next to a type id from another.
        ''' </summary>
        Private mEmployeetypedetail_id As String
        Private mPtkp_id As String
        Private mOffice_id As String
        ''' <summary>
        ''' No hierarchy is enforced among the company, office, division, department and unit ids.
        ''' Each can be set to any value, whether or not the others match it.
        ''' </summary>
        Private mCompany_id As String
        ''' <summary>
        ''' This is an Integer, not a Boolean, so any integer is accepted. It reads 0 until set.
        ''' </summary>
        Private mEmployee_jamsostekflag As Integer
        Private mEmployee_costcenter As String
        ''' <summary>
        ''' This field is declared DateTime but its property is typed Date. In Visual Basic, Date is
        ''' System.DateTime, so values pass through unchanged with no conversion or loss of the time
        ''' part.
        ''' </summary>
        Private mEmployee_createdate As DateTime
        ''' <summary>
        ''' Setting mEmployee_modifyby does not stamp mEmployee_modifydate, and nothing reads a
        ''' clock. Both audit pairs stay at their defaults (Nothing and Date.MinValue) until the
        ''' caller fills them.
        ''' </summary>
        Private mEmployee_modifyby As String
        ''' <summary>
        ''' DateTime carries a Kind (Local, Utc or Unspecified), and it is stored untouched. Two
        ''' values for the same instant but with different Kind values can therefore compare as
        ''' unequal.
        ''' </summary>
        Private mEmployee_modifydate As DateTime
        Private mEmployee_createby As String
        ''' <summary>
        ''' Held as text, so a value with leading zeros is kept in full.
        ''' </summary>
        Private mEmployee_norek As String
        ''' <summary>
        ''' This field backs the placeofbirth property. Its name does not follow the employee_
        ''' prefix the other properties use.
        ''' </summary>
        Private mEmployee_PlaceofBirth As String

        ''' <summary>
        ''' Display names kept alongside the ids for screens and reports. They are filled separately
        ''' from the id fields.
        ''' </summary>
        Private mDivision_Name As String
        Private mDepartment_Name As String
        Private mUnit_Name As String
        Private mOffice_Name As String
        Private mPosition_Name As String
        Private mCompany_Name As String
        Private mPtkp_Name As String
        Private mGrade_Name As String
        Private mEmployeeType_Name As String
        Private mEmployeeTypeDetail_Name As String
        Private mRace_Name As String
        ''' <summary>
        ''' mjnskel sits outside the employee_ naming but is otherwise a plain String like the rest.
        ''' A new instance holds Nothing.
        ''' </summary>
        Private mjnskel As String
        ''' <summary>
        ''' employee_date is a separate field from employee_entrydate. Setting one never affects the
        ''' other.
        ''' </summary>
        Private mEmployee_date As Date

        ''' <summary>
        ''' The class implements no change notification. A screen bound to these properties sees a
        ''' new value only when it reads the property again.
        ''' </summary>
        Public Property employee_id() As String
            Get
                Return mEmployee_id
            End Get
            Set(ByVal Value As String)
                mEmployee_id = Value
            End Set
        End Property

        ''' <summary>
        ''' Get returns the stored reference as is. Strings are immutable in .NET, so a caller
        ''' cannot alter the stored name through the returned value.
        ''' </summary>
        Public Property employee_name() As String
            Get
                Return mEmployee_name
            End Get
            Set(ByVal Value As String)
                mEmployee_name = Value
            End Set
        End Property

        Public Property employee_personalid() As String
            Get
                Return mEmployee_personalid
            End Get
            Set(ByVal Value As String)
                mEmployee_personalid = Value
            End Set
        End Property

        ''' <summary>
        ''' The full Date is stored, time of day included. Two entry dates on the same day but with
        ''' different times compare as unequal with =.
        ''' </summary>
        Public Property employee_entrydate() As Date
            Get
                Return mEmployee_entrydate
            End Get
            Set(ByVal Value As Date)
                mEmployee_entrydate = Value
            End Set
        End Property

        ''' <summary>
        ''' Getting this property returns Date.MinValue until it is set, even when
        ''' employee_entrydate already holds a value.
        ''' </summary>
        Public Property employee_date() As Date
            Get
                Return mEmployee_date
            End Get
            Set(ByVal Value As Date)
                mEmployee_date = Value
            End Set
        End Property

        ''' <summary>
        ''' Testing for Date.MinValue is the only way to see that this was never set. A value
        ''' deliberately set to Date.MinValue cannot be told apart from an unset one.
        ''' </summary>
        Public Property employee_outdate() As Date
            Get
                Return mEmployee_outdate
            End Get
            Set(ByVal Value As Date)
                mEmployee_outdate = Value
            End Set
        End Property

        ''' <summary>
        ''' This returns the id field only. The text place of birth is read through placeofbirth.
        ''' </summary>
        Public Property employee_placeofbirthid() As String
            Get
                Return mEmployee_placeofbirthid
            End Get
            Set(ByVal Value As String)
                mEmployee_placeofbirthid = Value
            End Set
        End Property

        ''' <summary>
        ''' No range is checked. A birth date later than employee_entrydate, or later than today, is
        ''' stored as given.
        ''' </summary>
        Public Property employee_dateofbirth() As Date
            Get
                Return mEmployee_dateofbirth
            End Get
            Set(ByVal Value As Date)
                mEmployee_dateofbirth = Value
            End Set
        End Property

        ''' <summary>
        ''' Setting employee_gender leaves jnskel as it was, and the reverse also holds.
        ''' </summary>
        Public Property employee_gender() As String
            Get
                Return mEmployee_gender
            End Get
            Set(ByVal Value As String)
                mEmployee_gender = Value
            End Set
        End Property

        Public Property employee_religion() As String
            Get
                Return mEmployee_religion
            End Get
            Set(ByVal Value As String)
                mEmployee_religion = Value
            End Set
        End Property

        Public Property employee_maritalstatus() As String
            Get
                Return mEmployee_maritalstatus
            End Get
            Set(ByVal Value As String)
                mEmployee_maritalstatus = Value
            End Set
        End Property

        Public Property employee_bloodtype() As String
            Get
                Return mEmployee_bloodtype
            End Get
            Set(ByVal Value As String)
                mEmployee_bloodtype = Value
            End Set
        End Property

        Public Property employee_citizenship() As String
            Get
                Return mEmployee_citizenship
            End Get
            Set(ByVal Value As String)
                mEmployee_citizenship = Value
            End Set
        End Property

        ''' <summary>
        ''' Decimal arithmetic on this value is exact for decimal fractions. For example, 0.1 plus
        ''' 0.2 gives exactly 0.3, which a Double would not.
        ''' </summary>
        Public Property employee_height() As Decimal
            Get
                Return mEmployee_height
            End Get
            Set(ByVal Value As Decimal)
                mEmployee_height = Value
            End Set
        End Property

        ''' <summary>
        ''' Any Decimal is accepted, including 0 and negative values. A reader cannot tell an unset
        ''' weight from a weight set to 0.
        ''' </summary>
        Public Property employee_weight() As Decimal
            Get
                Return mEmployee_weight
            End Get
            Set(ByVal Value As Decimal)
                mEmployee_weight = Value
            End Set
        End Property

        ''' <summary>
        ''' Reading this property does not consult employee_jamsostekflag, so the two can disagree.
        ''' </summary>
        Public Property employee_jamsostek() As String
            Get
                Return mEmployee_jamsostek
            End Get
            Set(ByVal Value As String)
                mEmployee_jamsostek = Value
            End Set
        End Property

        Public Property employee_fingerid() As String
            Get
                Return mEmployee_fingerid
            End Get
            Set(ByVal Value As String)
                mEmployee_fingerid = Value
            End Set
        End Property

        Public Property employee_idno() As String
            Get
                Return mEmployee_idno
            End Get
            Set(ByVal Value As String)
                mEmployee_idno = Value
            End Set
        End Property

        ''' <summary>
        ''' address1 and address2 are independent. A caller can fill address2 while address1 stays
        ''' Nothing.
        ''' </summary>
        Public Property employee_address1() As String
            Get
                Return mEmployee_address1
            End Get
            Set(ByVal Value As String)
                mEmployee_address1 = Value
            End Set
        End Property

        Public Property employee_address2() As String
            Get
                Return mEmployee_address2
            End Get
            Set(ByVal Value As String)
                mEmployee_address2 = Value
            End Set
        End Property

        Public Property employee_notelp1() As String
            Get
                Return mEmployee_notelp1
            End Get
            Set(ByVal Value As String)
                mEmployee_notelp1 = Value
            End Set
        End Property

        Public Property employee_notelp2() As String
            Get
                Return mEmployee_notelp2
            End Get
            Set(ByVal Value As String)
                mEmployee_notelp2 = Value
            End Set
        End Property

        Public Property employee_npwp() As String
            Get
                Return mEmployee_npwp
            End Get
            Set(ByVal Value As String)
                mEmployee_npwp = Value
            End Set
        End Property

        ''' <summary>
        ''' The getter returns only the id. The matching display text comes from Division_Name,
        ''' which has its own field.
        ''' </summary>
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

        Public Property race_id() As String
            Get
                Return mRace_id
            End Get
            Set(ByVal Value As String)
                mRace_id = Value
            End Set
        End Property

        Public Property employee_photo() As String
            Get
                Return mEmployee_photo
            End Get
            Set(ByVal Value As String)
                mEmployee_photo = Value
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

        ''' <summary>
        ''' Any string is stored here. A caller that tests this property must handle Nothing as well
        ''' as whatever text marks a deleted record.
        ''' </summary>
        Public Property employee_deleted() As String
            Get
                Return mEmployee_deleted
            End Get
            Set(ByVal Value As String)
                mEmployee_deleted = Value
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

        Public Property ptkp_id() As String
            Get
                Return mPtkp_id
            End Get
            Set(ByVal Value As String)
                mPtkp_id = Value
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

        Public Property company_id() As String
            Get
                Return mCompany_id
            End Get
            Set(ByVal Value As String)
                mCompany_id = Value
            End Set
        End Property

        ''' <summary>
        ''' Any Integer is stored, for example 2 or -1. If a caller converts it with CBool, every
        ''' non-zero value becomes True and only 0 becomes False.
        ''' </summary>
        Public Property employee_jamsostekflag() As Integer
            Get
                Return mEmployee_jamsostekflag
            End Get
            Set(ByVal Value As Integer)
                mEmployee_jamsostekflag = Value
            End Set
        End Property

        Public Property employee_costcenter() As String
            Get
                Return mEmployee_costcenter
            End Get
            Set(ByVal Value As String)
                mEmployee_costcenter = Value
            End Set
        End Property

        ''' <summary>
        ''' Returns the DateTime field directly, because Date and DateTime are the same type.
        ''' </summary>
        Public Property employee_createdate() As Date
            Get
                Return mEmployee_createdate
            End Get
            Set(ByVal Value As Date)
                mEmployee_createdate = Value
            End Set
        End Property

        Public Property employee_modifyby() As String
            Get
                Return mEmployee_modifyby
            End Get
            Set(ByVal Value As String)
                mEmployee_modifyby = Value
            End Set
        End Property

        ''' <summary>
        ''' The setter does not compare the new value with employee_createdate, so a modify date
        ''' earlier than the create date is accepted.
        ''' </summary>
        Public Property employee_modifydate() As Date
            Get
                Return mEmployee_modifydate
            End Get
            Set(ByVal Value As Date)
                mEmployee_modifydate = Value
            End Set
        End Property

        ''' <summary>
        ''' Plain text with no link to employee_modifyby. The two can name different users or both
        ''' stay Nothing.
        ''' </summary>
        Public Property employee_createby() As String
            Get
                Return mEmployee_createby
            End Get
            Set(ByVal Value As String)
                mEmployee_createby = Value
            End Set
        End Property

        Public Property employee_norek() As String
            Get
                Return mEmployee_norek
            End Get
            Set(ByVal Value As String)
                mEmployee_norek = Value
            End Set
        End Property

        ''' <summary>
        ''' The getter returns whatever text was last set, even if division_id has since been
        ''' changed to another value.
        ''' </summary>
        Public Property Division_Name() As String
            Get
                Return mDivision_Name
            End Get
            Set(ByVal Value As String)
                mDivision_Name = Value
            End Set
        End Property

        Public Property Department_Name() As String
            Get
                Return mDepartment_Name
            End Get
            Set(ByVal Value As String)
                mDepartment_Name = Value
            End Set
        End Property

        Public Property Position_Name() As String
            Get
                Return mPosition_Name
            End Get
            Set(ByVal Value As String)
                mPosition_Name = Value
            End Set
        End Property

        Public Property Unit_Name() As String
            Get
                Return mUnit_Name
            End Get
            Set(ByVal Value As String)
                mUnit_Name = Value
            End Set
        End Property

        Public Property Office_Name() As String
            Get
                Return mOffice_Name
            End Get
            Set(ByVal Value As String)
                mOffice_Name = Value
            End Set
        End Property

        Public Property Company_Name() As String
            Get
                Return mCompany_Name
            End Get
            Set(ByVal Value As String)
                mCompany_Name = Value
            End Set
        End Property

        Public Property Grade_Name() As String
            Get
                Return mGrade_Name
            End Get
            Set(ByVal Value As String)
                mGrade_Name = Value
            End Set
        End Property

        Public Property Ptkp_Name() As String
            Get
                Return mPtkp_Name
            End Get
            Set(ByVal Value As String)
                mPtkp_Name = Value
            End Set
        End Property

        Public Property EmployeeType_Name() As String
            Get
                Return mEmployeeType_Name
            End Get
            Set(ByVal Value As String)
                mEmployeeType_Name = Value
            End Set
        End Property

        Public Property EmployeeTypeDetail_Name() As String
            Get
                Return mEmployeeTypeDetail_Name
            End Get
            Set(ByVal Value As String)
                mEmployeeTypeDetail_Name = Value
            End Set
        End Property

        Public Property Race_Name() As String
            Get
                Return mRace_Name
            End Get
            Set(ByVal Value As String)
                mRace_Name = Value
            End Set
        End Property

        ''' <summary>
        ''' Plain get and set over mjnskel, with no mapping to or from employee_gender.
        ''' </summary>
        Public Property jnskel() As String
            Get
                Return mjnskel
            End Get
            Set(ByVal Value As String)
                mjnskel = Value
            End Set
        End Property

        ''' <summary>
        ''' The property name differs from its field, mEmployee_PlaceofBirth. For example, setting
        ''' employee_placeofbirthid leaves placeofbirth returning Nothing.
        ''' </summary>
        Public Property placeofbirth() As String
            Get
                Return mEmployee_PlaceofBirth
            End Get
            Set(ByVal Value As String)
                mEmployee_PlaceofBirth = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Flat row object for leave entries and leave reports. It repeats a subset of the employee
    ''' details next to the leave, balance, substitute and approval data, so one instance can feed a
    ''' report row without further lookups. Like clsMstEmployee, it does no validation.
    ''' </summary>
    Public Class clsMstEmployee_leave
        ''' <summary>
        ''' This id is held independently of any clsMstEmployee instance. Copying it across does not
        ''' keep the two objects in step afterward.
        ''' </summary>
        Private mEmployee_id As String
        Private mEmployee_name As String
        Private mEmployee_personalid As String
        ''' <summary>
        ''' Unlike clsMstEmployee, employee_entrydate and employee_date are held as String here.
        ''' Copying between the two classes needs an explicit conversion, and the text format is
        ''' whatever the caller writes; nothing here parses or checks it.
        ''' </summary>
        Private mEmployee_entrydate As String
        ''' <summary>
        ''' This class carries gender only. It has no jnskel or other personal fields such as date
        ''' of birth.
        ''' </summary>
        Private mEmployee_gender As String
        Private mEmployee_address1 As String
        ''' <summary>
        ''' mEmployee_notelp1 and memployee_phone are separate fields. A row can carry a phone in
        ''' one, the other or both.
        ''' </summary>
        Private mEmployee_notelp1 As String

        Private mDivision_Name As String
        Private mDepartment_Name As String
        Private mUnit_Name As String
        Private mOffice_Name As String
        Private mPosition_Name As String
        Private mCompany_Name As String
        Private mGrade_Name As String
        ''' <summary>
        ''' The field is held as a String in this class, unlike the Date field of the same name in
        ''' clsMstEmployee.
        ''' </summary>
        Private mEmployee_date As String

        ''' <summary>
        ''' memployee_leaveid, mleave_id and mcuti_id are three distinct ids. Setting one leaves the
        ''' other two unchanged.
        ''' </summary>
        Private memployee_leaveid As String
        Private mleave_id As String
        ''' <summary>
        ''' The leave year fields are strings, so any comparison or sort on them is by characters,
        ''' not by number. For example, "9" sorts after "10" as text.
        ''' </summary>
        Private mleave_year As String
        Private mcuti_id As String
        Private mcuti_name As String
        ''' <summary>
        ''' mname_job1 and mname_job2 are two independent strings. Neither is required, and nothing
        ''' relates one to the other.
        ''' </summary>
        Private mname_job1 As String
        Private mname_job2 As String
        Private memployee_phone As String
        ''' <summary>
        ''' Leave counts are Integer and start at 0. A count that was never filled reads the same as
        ''' a genuine zero balance.
        ''' </summary>
        Private mleave_total As Integer
        Private mleavedetil_desc As String
        ''' <summary>
        ''' leavedetil_date stays a Date here, unlike the string entry date, so an unset value reads
        ''' Date.MinValue.
        ''' </summary>
        Private mleavedetil_date As Date
        ''' <summary>
        ''' mtotal_leave and mleave_total are distinct fields despite their near-identical names.
        ''' Setting total_leave to 12 leaves leave_total at 0 on a new instance.
        ''' </summary>
        Private mtotal_leave As Integer
        Private mcuti_pakai As Integer
        ''' <summary>
        ''' No field is derived from another. Setting total_leave to 12 and cuti_pakai to 5 leaves
        ''' sisa_cuti at 0 on a new instance; it becomes 7 only if the caller sets it to 7.
        ''' </summary>
        Private msisa_cuti As Integer
        Private mjml_cuti As Integer

        ''' <summary>
        ''' Approval data is stored as given. approval_prior is an Integer that starts at 0, and
        ''' nothing here checks that priorities are unique or ordered across approvers.
        ''' </summary>
        Private m_approval_type As String
        Private m_approval_name As String
        Private m_approval_prior As Integer
        ''' <summary>
        ''' No check ties this to mleave_year. A pair such as "5" and "4" is stored just as readily
        ''' as "4" and "5".
        ''' </summary>
        Private mleave_year_before As String
        ''' <summary>
        ''' The remaining-balance fields for the current and earlier year each have their own
        ''' backing field. Setting either one does not change sisa_cuti, and sisa_cuti does not
        ''' change them.
        ''' </summary>
        Private msisa_cuti_sekarang As Integer
        Private msisa_cuti_lalu As Integer

        ''' <summary>
        ''' rowtype is free text. This class enforces no fixed set of values, so readers of rowtype
        ''' must handle any string, including Nothing.
        ''' </summary>
        Private m_rowtype As String

        ''' <summary>
        ''' Plain get and set, as in clsMstEmployee, but on a separate field of a separate object.
        ''' </summary>
        Public Property employee_id() As String
            Get
                Return mEmployee_id
            End Get
            Set(ByVal Value As String)
                mEmployee_id = Value
            End Set
        End Property

        Public Property employee_name() As String
            Get
                Return mEmployee_name
            End Get
            Set(ByVal Value As String)
                mEmployee_name = Value
            End Set
        End Property

        Public Property employee_personalid() As String
            Get
                Return mEmployee_personalid
            End Get
            Set(ByVal Value As String)
                mEmployee_personalid = Value
            End Set
        End Property

        ''' <summary>
        ''' The property takes a String. If a caller assigns a Date with Option Strict Off, VB
        ''' converts it using the current culture's date format, so the stored text can differ
        ''' between machines.
        ''' </summary>
        Public Property employee_entrydate() As String
            Get
                Return mEmployee_entrydate
            End Get
            Set(ByVal Value As String)
                mEmployee_entrydate = Value
            End Set
        End Property

        ''' <summary>
        ''' Returns only the stored text. An empty string, Nothing and text that is not a date all
        ''' come back unchanged.
        ''' </summary>
        Public Property employee_date() As String
            Get
                Return mEmployee_date
            End Get
            Set(ByVal Value As String)
                mEmployee_date = Value
            End Set
        End Property

        Public Property employee_gender() As String
            Get
                Return mEmployee_gender
            End Get
            Set(ByVal Value As String)
                mEmployee_gender = Value
            End Set
        End Property

        Public Property employee_address1() As String
            Get
                Return mEmployee_address1
            End Get
            Set(ByVal Value As String)
                mEmployee_address1 = Value
            End Set
        End Property

        Public Property employee_notelp1() As String
            Get
                Return mEmployee_notelp1
            End Get
            Set(ByVal Value As String)
                mEmployee_notelp1 = Value
            End Set
        End Property

        Public Property Division_Name() As String
            Get
                Return mDivision_Name
            End Get
            Set(ByVal Value As String)
                mDivision_Name = Value
            End Set
        End Property

        Public Property Department_Name() As String
            Get
                Return mDepartment_Name
            End Get
            Set(ByVal Value As String)
                mDepartment_Name = Value
            End Set
        End Property

        Public Property Position_Name() As String
            Get
                Return mPosition_Name
            End Get
            Set(ByVal Value As String)
                mPosition_Name = Value
            End Set
        End Property

        Public Property Unit_Name() As String
            Get
                Return mUnit_Name
            End Get
            Set(ByVal Value As String)
                mUnit_Name = Value
            End Set
        End Property

        Public Property Office_Name() As String
            Get
                Return mOffice_Name
            End Get
            Set(ByVal Value As String)
                mOffice_Name = Value
            End Set
        End Property

        Public Property Company_Name() As String
            Get
                Return mCompany_Name
            End Get
            Set(ByVal Value As String)
                mCompany_Name = Value
            End Set
        End Property

        Public Property Grade_Name() As String
            Get
                Return mGrade_Name
            End Get
            Set(ByVal Value As String)
                mGrade_Name = Value
            End Set
        End Property

        ''' <summary>
        ''' Returns only memployee_leaveid. Neither leave_id nor cuti_id is consulted.
        ''' </summary>
        Public Property employee_leaveid() As String
            Get
                Return memployee_leaveid
            End Get
            Set(ByVal Value As String)
                memployee_leaveid = Value
            End Set
        End Property

        Public Property leave_id() As String
            Get
                Return mleave_id
            End Get
            Set(ByVal Value As String)
                mleave_id = Value
            End Set
        End Property
        Public Property leave_year_before() As String
            Get
                Return mleave_year_before
            End Get
            Set(ByVal Value As String)
                mleave_year_before = Value
            End Set
        End Property
        ''' <summary>
        ''' Text comparisons on this value use characters, as noted on the field. A caller that
        ''' needs a numeric order must parse the text itself.
        ''' </summary>
        Public Property leave_year() As String
            Get
                Return mleave_year
            End Get
            Set(ByVal Value As String)
                mleave_year = Value
            End Set
        End Property

        ''' <summary>
        ''' cuti_id and cuti_name are set separately, so a row can pair an id with a name taken from
        ''' another record.
        ''' </summary>
        Public Property cuti_id() As String
            Get
                Return mcuti_id
            End Get
            Set(ByVal Value As String)
                mcuti_id = Value
            End Set
        End Property

        Public Property cuti_name() As String
            Get
                Return mcuti_name
            End Get
            Set(ByVal Value As String)
                mcuti_name = Value
            End Set
        End Property

        ''' <summary>
        ''' Setting this property stores the full Date, time part included. Nothing here strips the
        ''' time to the day.
        ''' </summary>
        Public Property leavedetil_date() As Date
            Get
                Return mleavedetil_date
            End Get
            Set(ByVal Value As Date)
                mleavedetil_date = Value
            End Set
        End Property

        ''' <summary>
        ''' Backs mtotal_leave only. The leave_total property reads a different field.
        ''' </summary>
        Public Property total_leave() As Integer
            Get
                Return mtotal_leave
            End Get
            Set(ByVal Value As Integer)
                mtotal_leave = Value
            End Set
        End Property

        ''' <summary>
        ''' Negative values and values larger than total_leave are accepted. No field is adjusted in
        ''' response.
        ''' </summary>
        Public Property cuti_pakai() As Integer
            Get
                Return mcuti_pakai
            End Get
            Set(ByVal Value As Integer)
                mcuti_pakai = Value
            End Set
        End Property

        ''' <summary>
        ''' This value is read back exactly as set. It does not change when cuti_pakai, total_leave,
        ''' sisa_cuti_lalu or sisa_cuti_sekarang change.
        ''' </summary>
        Public Property sisa_cuti() As Integer
            Get
                Return msisa_cuti
            End Get
            Set(ByVal Value As Integer)
                msisa_cuti = Value
            End Set
        End Property
        Public Property name_job1() As String
            Get
                Return mname_job1
            End Get
            Set(ByVal Value As String)
                mname_job1 = Value
            End Set
        End Property
        Public Property name_job2() As String
            Get
                Return mname_job2
            End Get
            Set(ByVal Value As String)
                mname_job2 = Value
            End Set
        End Property
        ''' <summary>
        ''' Returns memployee_phone. employee_notelp1 is read through its own property.
        ''' </summary>
        Public Property employee_phone() As String
            Get
                Return memployee_phone
            End Get
            Set(ByVal Value As String)
                memployee_phone = Value
            End Set
        End Property
        Public Property leavedetil_desc() As String
            Get
                Return mleavedetil_desc
            End Get
            Set(ByVal Value As String)
                mleavedetil_desc = Value
            End Set
        End Property
        ''' <summary>
        ''' Backs mleave_total, not mtotal_leave. Swapping these two properties in calling code
        ''' would quietly move a count into the wrong field.
        ''' </summary>
        Public Property leave_total() As Integer
            Get
                Return mleave_total
            End Get
            Set(ByVal Value As Integer)
                mleave_total = Value
            End Set
        End Property

        ''' <summary>
        ''' An Integer starting at 0 with no link to the other count fields.
        ''' </summary>
        Public Property jml_cuti() As Integer
            Get
                Return mjml_cuti
            End Get
            Set(ByVal Value As Integer)
                mjml_cuti = Value
            End Set
        End Property

        ''' <summary>
        ''' Get and Set pass the text through as is. No trimming or case folding takes place, so "A"
        ''' and "a" stay distinct values.
        ''' </summary>
        Public Property rowtype() As String
            Get
                Return m_rowtype
            End Get
            Set(ByVal Value As String)
                m_rowtype = Value
            End Set
        End Property

        'data approval
        Public Property approval_type() As String
            Get
                ' Each instance holds one approval_type, approval_name and approval_prior
                ' together. Listing several approvers therefore takes several instances, each
                ' repeating the employee and leave fields.
                Return m_approval_type
            End Get
            Set(ByVal Value As String)
                m_approval_type = Value
            End Set
        End Property

        Public Property approval_name() As String
            Get
                Return m_approval_name
            End Get
            Set(ByVal Value As String)
                m_approval_name = Value
            End Set
        End Property

        ''' <summary>
        ''' If rows are sorted on this value in ascending order, rows left at 0 come before rows set
        ''' to 1 or 2. A row with no priority set can thus appear first.
        ''' </summary>
        Public Property approval_prior() As Integer
            Get
                Return m_approval_prior
            End Get
            Set(ByVal Value As Integer)
                m_approval_prior = Value
            End Set
        End Property

        ''' <summary>
        ''' Plain get and set. Any Integer is accepted, including negative values.
        ''' </summary>
        Public Property sisa_cuti_lalu() As Integer
            Get
                Return msisa_cuti_lalu
            End Get
            Set(ByVal Value As Integer)
                msisa_cuti_lalu = Value
            End Set
        End Property

        ''' <summary>
        ''' Plain get and set over msisa_cuti_sekarang. Adding this to sisa_cuti_lalu is up to the
        ''' caller; neither property computes it.
        ''' </summary>
        Public Property sisa_cuti_sekarang() As Integer
            Get
                Return msisa_cuti_sekarang
            End Get
            Set(ByVal Value As Integer)
                msisa_cuti_sekarang = Value
            End Set
        End Property
    End Class
End Namespace
