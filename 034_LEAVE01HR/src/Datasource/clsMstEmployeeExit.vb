' Gathers three groups of data in one object: an employee's exit record (status, leave left, out
' date, reason, description and its own audit stamps), a full copy of that employee's master
' fields, and the fields of one asset-detail row. Each property is a bare getter and setter over
' its own private field. The groups share nothing but the object: no property derives a value from
' another or checks what it stores, so the code that fills the object decides how the groups
' relate.
Imports Microsoft.VisualBasic
Imports System

Namespace Datasource
Public Class clsMstEmployeeExit

    ''' <summary>
    ''' Exit-record fields. The ids are free-form strings, and no field has to be set before any
    ''' other.
    ''' </summary>
    Private mEmployeeexit_id As String
    Private mEmployee_id As String
    ''' <summary>
    ''' Status is stored as text exactly as given; this class enforces no set of allowed values.
    ''' </summary>
    Private mEmployeeexit_status As String
    ''' <summary>
    ''' Leave left at exit is an Integer, so it holds whole numbers only. It reads 0 until assigned,
    ''' which looks the same as a real zero balance.
    ''' </summary>
    Private mEmployeeexit_onleaveleft As Integer
    ''' <summary>
    ''' The exit's own out date is kept apart from mEmployee_outdate below. Setting one leaves the
    ''' other untouched, so a caller who wants them to agree must assign both.
    ''' </summary>
    Private mEmployeeexit_outdate As Date
    Private mEmployeeexit_description As String
    Private mEmployeeexit_reason As String
    ''' <summary>
    ''' Audit stamps for the exit record: the dates default to Date.MinValue and the by-fields to
    ''' Nothing until a caller fills them. No property stamps them on its own.
    ''' </summary>
    Private mEmployeeexit_createdate As Date
    Private mEmployeeexit_modifyby As String
    Private mEmployeeexit_modifydate As Date
    Private mEmployeeexit_createby As String
    ''' <summary>
    ''' The asset-detail fields hold a single asset row, so one instance describes at most one asset
    ''' alongside the exit.
    ''' </summary>
    Private mAssetdetail_id As String
    Private mAsset_name As String
    Private mAsset_id As String
    ''' <summary>
    ''' Whether the asset is back is a String, not a Boolean, so the caller chooses the encoding;
    ''' the class neither parses nor restricts it.
    ''' </summary>
    Private mAssetdetail_isback As String
    ''' <summary>
    ''' Like every Date field here, an unassigned asset date reads Date.MinValue, not Nothing.
    ''' </summary>
    Private mAssetdetail_date As Date
    Private mAssetdetail_description As String

    ''' <summary>
    ''' These employee master fields let an exit object carry employee details by itself. They are
    ''' independent copies, and a setter changes only the field in this object.
    ''' </summary>
    Private mEmployee_name As String
    Private mEmployee_personalid As String
    Private mEmployee_entrydate As Date
    Private mEmployee_outdate As Date
    Private mEmployee_placeofbirthid As String
    Private mEmployee_dateofbirth As Date
    Private mEmployee_gender As String
    Private mEmployee_religion As String
    Private mEmployee_maritalstatus As String
    Private mEmployee_bloodtype As String
    Private mEmployee_citizenship As String
    ''' <summary>
    ''' Height and weight are Decimal, so a value such as 170.5 is kept exactly; both read 0 when
    ''' unset.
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
    ''' The organisational ids (division, department, unit, grade, race, position, employee type,
    ''' type detail, ptkp, office, company) are bare strings. This class has no matching name fields
    ''' for them.
    ''' </summary>
    Private mDivision_id As String
    Private mDepartment_id As String
    Private mUnit_id As String
    Private mGrade_id As String
    Private mRace_id As String
    Private mEmployee_photo As String
    Private mPosition_id As String
    ''' <summary>
    ''' The deleted marker is a String, not a Boolean, and any value the caller stores is kept as
    ''' is.
    ''' </summary>
    Private mEmployee_deleted As String
    Private mEmployeetype_id As String
    Private mEmployeetypedetail_id As String
    Private mPtkp_id As String
    Private mOffice_id As String
    Private mCompany_id As String
    ''' <summary>
    ''' This flag is an Integer that reads 0 until set; the class attaches no meaning to any
    ''' particular value.
    ''' </summary>
    Private mEmployee_jamsostekflag As Integer
    ''' <summary>
    ''' The employee audit stamps are separate from the exit audit stamps above. Changing one set
    ''' never changes the other unless the caller copies values across.
    ''' </summary>
    Private mEmployee_createdate As Date
    Private mEmployee_modifyby As String
    Private mEmployee_modifydate As Date
    Private mEmployee_createby As String

    ''' <summary>
    ''' The employee properties from here to employee_createby map one to one onto the master
    ''' fields. Each getter returns its field and each setter overwrites it without checks.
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
    ''' Entry and out dates are never compared, so an out date earlier than the entry date is stored
    ''' unchanged.
    ''' </summary>
    Public Property employee_entrydate() As Date
        Get
            Return mEmployee_entrydate
        End Get
        Set(ByVal Value As Date)
            mEmployee_entrydate = Value
        End Set
    End Property
    Public Property employee_outdate() As Date
        Get
            Return mEmployee_outdate
        End Get
        Set(ByVal Value As Date)
            mEmployee_outdate = Value
        End Set
    End Property
    Public Property employee_placeofbirthid() As String
        Get
            Return mEmployee_placeofbirthid
        End Get
        Set(ByVal Value As String)
            mEmployee_placeofbirthid = Value
        End Set
    End Property
    Public Property employee_dateofbirth() As Date
        Get
            Return mEmployee_dateofbirth
        End Get
        Set(ByVal Value As Date)
            mEmployee_dateofbirth = Value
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
    Public Property employee_height() As Decimal
        Get
            Return mEmployee_height
        End Get
        Set(ByVal Value As Decimal)
            mEmployee_height = Value
        End Set
    End Property
    Public Property employee_weight() As Decimal
        Get
            Return mEmployee_weight
        End Get
        Set(ByVal Value As Decimal)
            mEmployee_weight = Value
        End Set
    End Property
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
    Public Property employee_jamsostekflag() As Integer
        Get
            Return mEmployee_jamsostekflag
        End Get
        Set(ByVal Value As Integer)
            mEmployee_jamsostekflag = Value
        End Set
    End Property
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
    Public Property employee_modifydate() As Date
        Get
            Return mEmployee_modifydate
        End Get
        Set(ByVal Value As Date)
            mEmployee_modifydate = Value
        End Set
    End Property
    Public Property employee_createby() As String
        Get
            Return mEmployee_createby
        End Get
        Set(ByVal Value As String)
            mEmployee_createby = Value
        End Set
    End Property

    ''' <summary>
    ''' The asset-detail properties are not tied to the exit or employee fields, so an asset row can
    ''' be set on an instance whose exit fields are still empty.
    ''' </summary>
    Public Property assetdetail_id() As String
        Get
            Return mAssetdetail_id
        End Get
        Set(ByVal Value As String)
            mAssetdetail_id = Value
        End Set
    End Property
    Public Property asset_name() As String
        Get
            Return mAsset_name
        End Get
        Set(ByVal Value As String)
            mAsset_name = Value
        End Set
    End Property
    Public Property asset_id() As String
        Get
            Return mAsset_id
        End Get
        Set(ByVal Value As String)
            mAsset_id = Value
        End Set
    End Property
    Public Property assetdetail_isback() As String
        Get
            Return mAssetdetail_isback
        End Get
        Set(ByVal Value As String)
            mAssetdetail_isback = Value
        End Set
    End Property
    Public Property assetdetail_date() As Date
        Get
            Return mAssetdetail_date
        End Get
        Set(ByVal Value As Date)
            mAssetdetail_date = Value
        End Set
    End Property
    Public Property assetdetail_description() As String
        Get
            Return mAssetdetail_description
        End Get
        Set(ByVal Value As String)
            mAssetdetail_description = Value
        End Set
    End Property

    ''' <summary>
    ''' The exit-record properties start here. employeeexit_id is neither generated nor validated by
    ''' this class.
    ''' </summary>
    Public Property employeeexit_id() As String
        Get
            Return mEmployeeexit_id
        End Get
        Set(ByVal Value As String)
            mEmployeeexit_id = Value
        End Set
    End Property
    ''' <summary>
    ''' employee_id is the only value shared by the exit and employee groups, and only by
    ''' convention: no employee field is filled from it.
    ''' </summary>
    Public Property employee_id() As String
        Get
            Return mEmployee_id
        End Get
        Set(ByVal Value As String)
            mEmployee_id = Value
        End Set
    End Property
    Public Property employeeexit_status() As String
        Get
            Return mEmployeeexit_status
        End Get
        Set(ByVal Value As String)
            ' Visual Basic names are case-insensitive, so MEmployeeexit_status is the same field
            ' as mEmployeeexit_status declared above.
            MEmployeeexit_status = Value
        End Set
    End Property
    ''' <summary>
    ''' Zero and negative balances are accepted, and the getter returns exactly what was stored.
    ''' </summary>
    Public Property employeeexit_onleaveleft() As Integer
        Get
            Return mEmployeeexit_onleaveleft
        End Get
        Set(ByVal Value As Integer)
            mEmployeeexit_onleaveleft = Value
        End Set
    End Property
    Public Property employeeexit_outdate() As Date
        Get
            Return mEmployeeexit_outdate
        End Get
        Set(ByVal Value As Date)
            mEmployeeexit_outdate = Value
        End Set
    End Property
    Public Property employeeexit_description() As String
        Get
            Return mEmployeeexit_description
        End Get
        Set(ByVal Value As String)
            mEmployeeexit_description = Value
        End Set
    End Property
    Public Property employeeexit_reason() As String
        Get
            Return mEmployeeexit_reason
        End Get
        Set(ByVal Value As String)
            mEmployeeexit_reason = Value
        End Set
    End Property
    ''' <summary>
    ''' Callers read and write the audit properties themselves; nothing in the class updates the
    ''' modify date when other properties change.
    ''' </summary>
    Public Property employeeexit_createdate() As Date
        Get
            Return mEmployeeexit_createdate
        End Get
        Set(ByVal Value As Date)
            mEmployeeexit_createdate = Value
        End Set
    End Property
    Public Property employeeexit_modifyby() As String
        Get
            Return mEmployeeexit_modifyby
        End Get
        Set(ByVal Value As String)
            mEmployeeexit_modifyby = Value
        End Set
    End Property
    Public Property employeeexit_modifydate() As Date
        Get
            Return mEmployeeexit_modifydate
        End Get
        Set(ByVal Value As Date)
            mEmployeeexit_modifydate = Value
        End Set
    End Property
    Public Property employeeexit_createby() As String
        Get
            Return mEmployeeexit_createby
        End Get
        Set(ByVal Value As String)
            mEmployeeexit_createby = Value
        End Set
    End Property
End Class
End Namespace
