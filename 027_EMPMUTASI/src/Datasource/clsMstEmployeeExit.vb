' Carries one exit record for an employee, a copy of that employee's master values and one
' asset-detail row, all as read-write properties that each return or replace a single private
' field. No property validates, converts or derives a value, and no field depends on another, so
' the class needs no call order: a caller fills the properties it needs and reads them back.
' Because exit, asset and employee values sit in one flat object, an instance holds at most one
' asset-detail row, and several assets need several instances. Fields never set keep their type
' defaults.
Namespace Datasource
Public Class clsMstEmployeeExit
    ''' <summary>
    ''' mEmployee_id is the only employee key in the class; the exit values, the asset values and
    ''' the employee master values below all share it, and the master block has no separate id of
    ''' its own.
    ''' </summary>
    Private mEmployeeexit_id As String
    Private mEmployee_id As String
    Private mEmployeeexit_status As String
    ''' <summary>
    ''' Integer, so it holds whole numbers only and reads 0 when never set, which cannot be told
    ''' apart from a stored 0.
    ''' </summary>
    Private mEmployeeexit_onleaveleft As Integer
    ''' <summary>
    ''' Every Date field here and below is a value type that defaults to Date.MinValue, not Nothing;
    ''' code that needs to detect a missing date must compare against that value.
    ''' </summary>
    Private mEmployeeexit_outdate As Date
    Private mEmployeeexit_description As String
    Private mEmployeeexit_reason As String
    ''' <summary>
    ''' Audit values for the exit record are ordinary fields: the class does not stamp them, and
    ''' they are kept apart from the employee audit values further down.
    ''' </summary>
    Private mEmployeeexit_createdate As Date
    Private mEmployeeexit_modifyby As String
    Private mEmployeeexit_modifydate As Date
    Private mEmployeeexit_createby As String
    ''' <summary>
    ''' Asset-detail block: asset_id, assetdetail_id and the asset name are stored side by side as
    ''' plain copies, with nothing keeping the name matched to the id.
    ''' </summary>
    Private mAssetdetail_id As String
    Private mAsset_name As String
    Private mAsset_id As String
    ''' <summary>
    ''' Held as a String rather than a Boolean, so whatever text is assigned is kept and must be
    ''' interpreted by the reader.
    ''' </summary>
    Private mAssetdetail_isback As String
    Private mAssetdetail_date As Date
    Private mAssetdetail_description As String
    ''' <summary>
    ''' Employee master values start here; they are copies held in this object, and changing one
    ''' does not touch any other object holding the same employee.
    ''' </summary>
    Private mEmployee_name As String
    Private mEmployee_personalid As String
    Private mEmployee_entrydate As Date
    ''' <summary>
    ''' mEmployee_outdate is separate from mEmployeeexit_outdate above; neither is copied into the
    ''' other, so a reader of both needs both to be set.
    ''' </summary>
    Private mEmployee_outdate As Date
    Private mEmployee_placeofbirthid As String
    Private mEmployee_dateofbirth As Date
    Private mEmployee_gender As String
    Private mEmployee_religion As String
    Private mEmployee_maritalstatus As String
    Private mEmployee_bloodtype As String
    Private mEmployee_citizenship As String
    ''' <summary>
    ''' Height and weight are Decimal and read 0 when never set; no range is enforced.
    ''' </summary>
    Private mEmployee_height As Decimal
    Private mEmployee_weight As Decimal
    Private mEmployee_jamsostek As String
    Private mEmployee_fingerid As String
    Private mEmployee_idno As String
    Private mEmployee_address1 As String
    Private mEmployee_address2 As String
    Private mEmployee_notelp1 As String
    Private mEmployee_notelp2 As String
    Private mEmployee_npwp As String
    ''' <summary>
    ''' Organisation and classification ids from here on are strings with no matching name fields in
    ''' this class, unlike the contract and mutation classes.
    ''' </summary>
    Private mDivision_id As String
    Private mDepartment_id As String
    Private mUnit_id As String
    Private mGrade_id As String
    Private mRace_id As String
    Private mEmployee_photo As String
    Private mPosition_id As String
    ''' <summary>
    ''' A text flag rather than a Boolean; any string is accepted.
    ''' </summary>
    Private mEmployee_deleted As String
    Private mEmployeetype_id As String
    Private mEmployeetypedetail_id As String
    Private mPtkp_id As String
    Private mOffice_id As String
    Private mCompany_id As String
    ''' <summary>
    ''' Integer flag kept apart from the string employee_jamsostek field; it reads 0 when never set,
    ''' and any integer is accepted.
    ''' </summary>
    Private mEmployee_jamsostekflag As Integer
    ''' <summary>
    ''' Employee audit values, distinct from the exit audit values; the class fills none of them
    ''' itself.
    ''' </summary>
    Private mEmployee_createdate As Date
    Private mEmployee_modifyby As String
    Private mEmployee_modifydate As Date
    Private mEmployee_createby As String

    ''' <summary>
    ''' Properties are declared in a different order from the fields: employee values first, then
    ''' asset detail, then the exit record; the order has no effect on behaviour.
    ''' </summary>
    Public Property employee_name() As String
        Get
            Return mEmployee_name
        End Get
        Set(ByVal value As String)
            mEmployee_name = value
        End Set
    End Property

    Public Property employee_personalid() As String
        Get
            Return mEmployee_personalid
        End Get
        Set(ByVal value As String)
            mEmployee_personalid = value
        End Set
    End Property

    Public Property employee_entrydate() As Date
        Get
            Return mEmployee_entrydate
        End Get
        Set(ByVal value As Date)
            mEmployee_entrydate = value
        End Set
    End Property

    ''' <summary>
    ''' Reads mEmployee_outdate, not the exit out date; see employeeexit_outdate further down for
    ''' the other one.
    ''' </summary>
    Public Property employee_outdate() As Date
        Get
            Return mEmployee_outdate
        End Get
        Set(ByVal value As Date)
            mEmployee_outdate = value
        End Set
    End Property

    Public Property employee_placeofbirthid() As String
        Get
            Return mEmployee_placeofbirthid
        End Get
        Set(ByVal value As String)
            mEmployee_placeofbirthid = value
        End Set
    End Property

    Public Property employee_dateofbirth() As Date
        Get
            Return mEmployee_dateofbirth
        End Get
        Set(ByVal value As Date)
            mEmployee_dateofbirth = value
        End Set
    End Property

    Public Property employee_gender() As String
        Get
            Return mEmployee_gender
        End Get
        Set(ByVal value As String)
            mEmployee_gender = value
        End Set
    End Property

    Public Property employee_religion() As String
        Get
            Return mEmployee_religion
        End Get
        Set(ByVal value As String)
            mEmployee_religion = value
        End Set
    End Property

    Public Property employee_maritalstatus() As String
        Get
            Return mEmployee_maritalstatus
        End Get
        Set(ByVal value As String)
            mEmployee_maritalstatus = value
        End Set
    End Property

    Public Property employee_bloodtype() As String
        Get
            Return mEmployee_bloodtype
        End Get
        Set(ByVal value As String)
            mEmployee_bloodtype = value
        End Set
    End Property

    Public Property employee_citizenship() As String
        Get
            Return mEmployee_citizenship
        End Get
        Set(ByVal value As String)
            mEmployee_citizenship = value
        End Set
    End Property

    ''' <summary>
    ''' Decimal in and out with no rounding or range check, so a negative value is stored as given.
    ''' </summary>
    Public Property employee_height() As Decimal
        Get
            Return mEmployee_height
        End Get
        Set(ByVal value As Decimal)
            mEmployee_height = value
        End Set
    End Property

    Public Property employee_weight() As Decimal
        Get
            Return mEmployee_weight
        End Get
        Set(ByVal value As Decimal)
            mEmployee_weight = value
        End Set
    End Property

    Public Property employee_jamsostek() As String
        Get
            Return mEmployee_jamsostek
        End Get
        Set(ByVal value As String)
            mEmployee_jamsostek = value
        End Set
    End Property

    Public Property employee_fingerid() As String
        Get
            Return mEmployee_fingerid
        End Get
        Set(ByVal value As String)
            mEmployee_fingerid = value
        End Set
    End Property

    Public Property employee_idno() As String
        Get
            Return mEmployee_idno
        End Get
        Set(ByVal value As String)
            mEmployee_idno = value
        End Set
    End Property

    Public Property employee_address1() As String
        Get
            Return mEmployee_address1
        End Get
        Set(ByVal value As String)
            mEmployee_address1 = value
        End Set
    End Property

    Public Property employee_address2() As String
        Get
            Return mEmployee_address2
        End Get
        Set(ByVal value As String)
            mEmployee_address2 = value
        End Set
    End Property

    Public Property employee_notelp1() As String
        Get
            Return mEmployee_notelp1
        End Get
        Set(ByVal value As String)
            mEmployee_notelp1 = value
        End Set
    End Property

    Public Property employee_notelp2() As String
        Get
            Return mEmployee_notelp2
        End Get
        Set(ByVal value As String)
            mEmployee_notelp2 = value
        End Set
    End Property

    Public Property employee_npwp() As String
        Get
            Return mEmployee_npwp
        End Get
        Set(ByVal value As String)
            mEmployee_npwp = value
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

    Public Property grade_id() As String
        Get
            Return mGrade_id
        End Get
        Set(ByVal value As String)
            mGrade_id = value
        End Set
    End Property

    Public Property race_id() As String
        Get
            Return mRace_id
        End Get
        Set(ByVal value As String)
            mRace_id = value
        End Set
    End Property

    Public Property employee_photo() As String
        Get
            Return mEmployee_photo
        End Get
        Set(ByVal value As String)
            mEmployee_photo = value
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

    ''' <summary>
    ''' Returns the stored text unchanged; callers compare the string themselves.
    ''' </summary>
    Public Property employee_deleted() As String
        Get
            Return mEmployee_deleted
        End Get
        Set(ByVal value As String)
            mEmployee_deleted = value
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

    Public Property ptkp_id() As String
        Get
            Return mPtkp_id
        End Get
        Set(ByVal value As String)
            mPtkp_id = value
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

    Public Property company_id() As String
        Get
            Return mCompany_id
        End Get
        Set(ByVal value As String)
            mCompany_id = value
        End Set
    End Property

    ''' <summary>
    ''' Accepts any integer, not only 0 and 1.
    ''' </summary>
    Public Property employee_jamsostekflag() As Integer
        Get
            Return mEmployee_jamsostekflag
        End Get
        Set(ByVal value As Integer)
            mEmployee_jamsostekflag = value
        End Set
    End Property

    Public Property employee_createdate() As Date
        Get
            Return mEmployee_createdate
        End Get
        Set(ByVal value As Date)
            mEmployee_createdate = value
        End Set
    End Property

    Public Property employee_modifyby() As String
        Get
            Return mEmployee_modifyby
        End Get
        Set(ByVal value As String)
            mEmployee_modifyby = value
        End Set
    End Property

    Public Property employee_modifydate() As Date
        Get
            Return mEmployee_modifydate
        End Get
        Set(ByVal value As Date)
            mEmployee_modifydate = value
        End Set
    End Property

    Public Property employee_createby() As String
        Get
            Return mEmployee_createby
        End Get
        Set(ByVal value As String)
            mEmployee_createby = value
        End Set
    End Property

    ''' <summary>
    ''' Asset-detail properties begin here; setting one leaves the other asset values unchanged.
    ''' </summary>
    Public Property assetdetail_id() As String
        Get
            Return mAssetdetail_id
        End Get
        Set(ByVal value As String)
            mAssetdetail_id = value
        End Set
    End Property

    Public Property asset_name() As String
        Get
            Return mAsset_name
        End Get
        Set(ByVal value As String)
            mAsset_name = value
        End Set
    End Property

    Public Property asset_id() As String
        Get
            Return mAsset_id
        End Get
        Set(ByVal value As String)
            mAsset_id = value
        End Set
    End Property

    ''' <summary>
    ''' Text, not Boolean; the reader decides what each value means.
    ''' </summary>
    Public Property assetdetail_isback() As String
        Get
            Return mAssetdetail_isback
        End Get
        Set(ByVal value As String)
            mAssetdetail_isback = value
        End Set
    End Property

    Public Property assetdetail_date() As Date
        Get
            Return mAssetdetail_date
        End Get
        Set(ByVal value As Date)
            mAssetdetail_date = value
        End Set
    End Property

    Public Property assetdetail_description() As String
        Get
            Return mAssetdetail_description
        End Get
        Set(ByVal value As String)
            mAssetdetail_description = value
        End Set
    End Property

    ''' <summary>
    ''' Exit-record properties begin here, including the only employee key in the class.
    ''' </summary>
    Public Property employeeexit_id() As String
        Get
            Return mEmployeeexit_id
        End Get
        Set(ByVal value As String)
            mEmployeeexit_id = value
        End Set
    End Property

    ''' <summary>
    ''' This one key serves the exit, asset and employee blocks alike; there is no second employee
    ''' id to keep in step.
    ''' </summary>
    Public Property employee_id() As String
        Get
            Return mEmployee_id
        End Get
        Set(ByVal value As String)
            mEmployee_id = value
        End Set
    End Property

    Public Property employeeexit_status() As String
        Get
            Return mEmployeeexit_status
        End Get
        Set(ByVal value As String)
            mEmployeeexit_status = value
        End Set
    End Property

    ''' <summary>
    ''' Whole number only; reads 0 when never set.
    ''' </summary>
    Public Property employeeexit_onleaveleft() As Integer
        Get
            Return mEmployeeexit_onleaveleft
        End Get
        Set(ByVal value As Integer)
            mEmployeeexit_onleaveleft = value
        End Set
    End Property

    ''' <summary>
    ''' Exit-specific out date, independent of employee_outdate; setting one does not change the
    ''' other.
    ''' </summary>
    Public Property employeeexit_outdate() As Date
        Get
            Return mEmployeeexit_outdate
        End Get
        Set(ByVal value As Date)
            mEmployeeexit_outdate = value
        End Set
    End Property

    Public Property employeeexit_description() As String
        Get
            Return mEmployeeexit_description
        End Get
        Set(ByVal value As String)
            mEmployeeexit_description = value
        End Set
    End Property

    Public Property employeeexit_reason() As String
        Get
            Return mEmployeeexit_reason
        End Get
        Set(ByVal value As String)
            mEmployeeexit_reason = value
        End Set
    End Property

    ''' <summary>
    ''' The caller must assign it; the class does not stamp it when the object is created.
    ''' </summary>
    Public Property employeeexit_createdate() As Date
        Get
            Return mEmployeeexit_createdate
        End Get
        Set(ByVal value As Date)
            mEmployeeexit_createdate = value
        End Set
    End Property

    Public Property employeeexit_modifyby() As String
        Get
            Return mEmployeeexit_modifyby
        End Get
        Set(ByVal value As String)
            mEmployeeexit_modifyby = value
        End Set
    End Property

    ''' <summary>
    ''' Reads Date.MinValue until a value is assigned.
    ''' </summary>
    Public Property employeeexit_modifydate() As Date
        Get
            Return mEmployeeexit_modifydate
        End Get
        Set(ByVal value As Date)
            mEmployeeexit_modifydate = value
        End Set
    End Property

    Public Property employeeexit_createby() As String
        Get
            Return mEmployeeexit_createby
        End Get
        Set(ByVal value As String)
            mEmployeeexit_createby = value
        End Set
    End Property
End Class
End Namespace
