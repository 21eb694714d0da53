''' <summary>
''' Holds one employee row combining identity numbers, organisation names, three dates kept as text
''' and seven Decimal amounts, all for a bulan and tahun. Every property is a direct get/set over a
''' private field with no parsing, validation or arithmetic. Dates stay exactly as the caller
''' formatted them, and totals stay whatever was assigned. A new object reads 0 for no and the
''' amounts and Nothing for every String. The properties can be set in any order.
''' </summary>
Public Class clsSalJms
       Private m_no As Integer
       ''' <summary>
       ''' payroll_id, employee_id, employee_idno and employee_personalid are four separate Strings.
       ''' Nothing here derives one from another or checks that they match.
       ''' </summary>
       Private m_payroll_id, m_employee_id, m_employee_idno, m_employee_name, m_employee_personalid As String
       ''' <summary>
       ''' employee_jamsostek is a String, not a number, so leading zeros such as "0012" are kept
       ''' exactly as given.
       ''' </summary>
       Private m_division_name, m_position_name, m_employee_jamsostek, m_unit_name, m_department_name As String
       ''' <summary>
       ''' The three dates are plain Strings and are never parsed. Sorting them as text matches date
       ''' order only when every value uses one fixed-width, year-first format: "9/1" sorts after
       ''' "10/1". An empty or Nothing employee_outdate is stored as given and is not treated as a
       ''' special value.
       ''' </summary>
       Private m_employee_entrydate, m_employee_outdate, m_employee_dateofbirth As String
       ''' <summary>
       ''' The amounts are Decimal and independent. jht_total is not computed from jht_prsh or any
       ''' other field, so after jht_prsh is set to 300 it still reads 0 until assigned.
       ''' </summary>
       Private m_take_home_pay, m_gaji_jamsostek, m_jamsostek, m_jht_prsh, m_jkk, m_jkm, m_jht_total As Decimal
       Private m_bulan As String
       Private m_tahun As String

       ''' <summary>
       ''' no is an Integer; fractional inputs converted into it round half to even, and values
       ''' beyond the Int32 range fail with an OverflowException during conversion.
       ''' </summary>
       Public Property no() As Integer
           Get
               Return m_no
           End Get
           Set(ByVal value As Integer)
               m_no = value
           End Set
       End Property

       Public Property payroll_id() As String
           Get
               Return m_payroll_id
           End Get
           Set(ByVal value As String)
               m_payroll_id = value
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

       Public Property employee_idno() As String
           Get
               Return m_employee_idno
           End Get
           Set(ByVal value As String)
               m_employee_idno = value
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

       Public Property division_name() As String
           Get
               Return m_division_name
           End Get
           Set(ByVal value As String)
               m_division_name = value
           End Set
       End Property

       Public Property position_name() As String
           Get
               Return m_position_name
           End Get
           Set(ByVal value As String)
               m_position_name = value
           End Set
       End Property

       Public Property unit_name() As String
           Get
               Return m_unit_name
           End Get
           Set(ByVal value As String)
               m_unit_name = value
           End Set
       End Property

       Public Property department_name() As String
           Get
               Return m_department_name
           End Get
           Set(ByVal value As String)
               m_department_name = value
           End Set
       End Property

       ''' <summary>
       ''' employee_entrydate accepts any text, including a value that is not a date at all, because
       ''' no parsing happens here.
       ''' </summary>
       Public Property employee_entrydate() As String
           Get
               Return m_employee_entrydate
           End Get
           Set(ByVal value As String)
               m_employee_entrydate = value
           End Set
       End Property

       Public Property employee_outdate() As String
           Get
               Return m_employee_outdate
           End Get
           Set(ByVal value As String)
               m_employee_outdate = value
           End Set
       End Property

       Public Property employee_dateofbirth() As String
           Get
               Return m_employee_dateofbirth
           End Get
           Set(ByVal value As String)
               m_employee_dateofbirth = value
           End Set
       End Property

       ''' <summary>
       ''' take_home_pay and gaji_jamsostek are stored side by side with no rule between them;
       ''' either may be larger, zero or negative.
       ''' </summary>
       Public Property take_home_pay() As Decimal
           Get
               Return m_take_home_pay
           End Get
           Set(ByVal value As Decimal)
               m_take_home_pay = value
           End Set
       End Property

       Public Property gaji_jamsostek() As Decimal
           Get
               Return m_gaji_jamsostek
           End Get
           Set(ByVal value As Decimal)
               m_gaji_jamsostek = value
           End Set
       End Property

       Public Property jamsostek() As Decimal
           Get
               Return m_jamsostek
           End Get
           Set(ByVal value As Decimal)
               m_jamsostek = value
           End Set
       End Property

       Public Property jht_prsh() As Decimal
           Get
               Return m_jht_prsh
           End Get
           Set(ByVal value As Decimal)
               m_jht_prsh = value
           End Set
       End Property

       Public Property jkk() As Decimal
           Get
               Return m_jkk
           End Get
           Set(ByVal value As Decimal)
               m_jkk = value
           End Set
       End Property

       Public Property jkm() As Decimal
           Get
               Return m_jkm
           End Get
           Set(ByVal value As Decimal)
               m_jkm = value
           End Set
       End Property

       ''' <summary>
       ''' jht_total holds only what the caller assigns. A value of 500 next to a jht_prsh of 300 is
       ''' kept even if no other field explains the difference.
       ''' </summary>
       Public Property jht_total() As Decimal
           Get
               Return m_jht_total
           End Get
           Set(ByVal value As Decimal)
               m_jht_total = value
           End Set
       End Property

       ''' <summary>
       ''' bulan and tahun are text, so "1" and "01" do not match, and "10" sorts ahead of "2".
       ''' </summary>
       Public Property bulan() As String
           Get
               Return m_bulan
           End Get
           Set(ByVal value As String)
               m_bulan = value
           End Set
       End Property

       Public Property tahun() As String
           Get
               Return m_tahun
           End Get
           Set(ByVal value As String)
               m_tahun = value
           End Set
       End Property
   End Class
