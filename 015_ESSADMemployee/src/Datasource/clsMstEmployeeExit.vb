' Holds one employee exit record, the details of one asset line, and a copy of the employee's
' master data as a flat set of read/write properties. Each property reads or writes one private
' field directly, with no checks, conversion or side effects, so a value comes back exactly as it
' was stored. No constructor is declared, so a new instance starts with Nothing in every String,
' zero in every Integer and Decimal, and Date.MinValue in every Date until callers set them.
' Properties can be set in any order; nothing ties one group of fields to another.
Namespace Datasource
Public Class clsMstEmployeeExit
	''' <summary>
	''' Fields from here to the createby field describe the exit event itself; employee_id is the
	''' one field in this group without the employeeexit prefix, and it is the only employee id in
	''' the class.
	''' </summary>
	Private mEmployeeexit_id As String
	Private mEmployee_id As String
	Private mEmployeeexit_status As String
	''' <summary>
	''' Held as Integer, so a fractional leave balance cannot be stored here, and an unset value
	''' reads as 0, which looks the same as a real zero balance.
	''' </summary>
	Private mEmployeeexit_onleaveleft As Integer
	''' <summary>
	''' Date is a value type, so an exit with no out date set reads as Date.MinValue rather than
	''' Nothing; code that needs to detect a missing date has to compare against that value.
	''' </summary>
	Private mEmployeeexit_outdate As Date
	Private mEmployeeexit_description As String
	Private mEmployeeexit_reason As String
	Private mEmployeeexit_createdate As Date
	Private mEmployeeexit_modifyby As String
	Private mEmployeeexit_modifydate As Date
	Private mEmployeeexit_createby As String
	''' <summary>
	''' Fields from here to the asset detail description describe a single asset line, so an exit
	''' that involves several assets needs one instance per asset.
	''' </summary>
	Private mAssetdetail_id As String
	Private mAsset_name As String
	Private mAsset_id As String
	''' <summary>
	''' Kept as a String rather than a Boolean, so whatever text the caller stores is returned
	''' unchanged and no yes/no meaning is enforced in this class.
	''' </summary>
	Private mAssetdetail_isback As String
	Private mAssetdetail_date As Date
	Private mAssetdetail_description As String
	''' <summary>
	''' Fields from here to the end copy the employee master record, so one object can carry both
	''' the exit and the employee's details.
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
	''' Height and weight use Decimal, so fractional values are kept exactly; both read as 0 when
	''' never set.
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
	Private mDivision_id As String
	Private mDepartment_id As String
	Private mUnit_id As String
	Private mGrade_id As String
	Private mRace_id As String
	Private mEmployee_photo As String
	Private mPosition_id As String
	''' <summary>
	''' The deleted marker is a String, not a Boolean, so the values it may take are decided by the
	''' code that sets it.
	''' </summary>
	Private mEmployee_deleted As String
	Private mEmployeetype_id As String
	Private mEmployeetypedetail_id As String
	Private mPtkp_id As String
	Private mOffice_id As String
	Private mCompany_id As String
	''' <summary>
	''' Stored as an Integer next to the String jamsostek field; the two are set separately and
	''' nothing here keeps them in step.
	''' </summary>
	Private mEmployee_jamsostekflag As Integer
	''' <summary>
	''' These employee audit fields are separate from the employeeexit audit fields above, so
	''' setting the exit's create or modify values leaves these unchanged.
	''' </summary>
	Private mEmployee_createdate As Date
	Private mEmployee_modifyby As String
	Private mEmployee_modifydate As Date
	Private mEmployee_createby As String

	''' <summary>
	''' As with every property in this class, the getter returns the field and the setter overwrites
	''' it, so Nothing or an empty string is stored and returned as given.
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

	''' <summary>
	''' Entry and out dates are independent; no check keeps employee_outdate after
	''' employee_entrydate or equal to employeeexit_outdate.
	''' </summary>
	Public Property employee_entrydate() As Date
		Get
			Return mEmployee_entrydate
		End Get
		Set(ByVal value As Date)
			mEmployee_entrydate = value
		End Set
	End Property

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
	''' A Decimal value such as 170.5 is returned exactly as 170.5, with no rounding.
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
	''' Any Integer is accepted; no range of flag values is enforced.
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
	''' The asset properties come after the employee ones although their fields are declared before
	''' them; declaration order has no effect on behaviour.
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
	''' The setter accepts any text, including Nothing or an empty string, without mapping it to a
	''' flag value.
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
	''' The exit properties are declared last; employee_id below is the single employee id field,
	''' shared by the exit data and the copied employee details.
	''' </summary>
	Public Property employeeexit_id() As String
		Get
			Return mEmployeeexit_id
		End Get
		Set(ByVal value As String)
			mEmployeeexit_id = value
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

	Public Property employeeexit_status() As String
		Get
			Return mEmployeeexit_status
		End Get
		Set(ByVal value As String)
			mEmployeeexit_status = value
		End Set
	End Property

	''' <summary>
	''' Negative values are accepted as well; nothing here limits the range of remaining leave.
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
	''' Independent of employee_outdate; setting one does not update the other.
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
	''' The exit's audit dates also start at Date.MinValue until a caller assigns them.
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
