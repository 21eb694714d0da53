''' <summary>
''' Holds one loan-related record per employee, carrying placement names, identity strings, an
''' installment name and seven Decimal figures for a given bulan and tahun. Every property just
''' reads or writes its field, so the record holds no schedule logic: balance, payment and the rest
''' are whatever the caller assigned. Defaults come from the language: 0 for numbers and Nothing for
''' Strings. The setters have no side effects, so the order in which they are called does not
''' matter.
''' </summary>
Public Class clsRkpLoan
    Private m_no As Integer
    Private m_company_name, m_office_name, m_division_name, m_department_name As String
    Private m_employee_id, m_employee_name, m_employee_personalid, m_installment_name As String
    ''' <summary>
    ''' payment_no and duration are Decimal, like the money fields, so they can hold fractions such
    ''' as 6.5. The class never rounds them to whole counts.
    ''' </summary>
    Private m_principal, m_interest, m_payment, m_installment, m_balance, m_payment_no, m_duration As Decimal
    Private m_component_name As String
    Private m_bulan As String
    Private m_tahun As String

    ''' <summary>
    ''' no is an Integer; values converted into it from Double or Decimal are rounded half to even,
    ''' so 4.5 becomes 4.
    ''' </summary>
    Public Property no() As Integer
        Get
            Return m_no
        End Get
        Set(ByVal Value As Integer)
            m_no = Value
        End Set
    End Property

    ''' <summary>
    ''' Nothing and empty strings are kept as given in company_name and the other text properties,
    ''' and callers must handle them when reading.
    ''' </summary>
    Public Property company_name() As String
        Get
            Return m_company_name
        End Get
        Set(ByVal Value As String)
            m_company_name = Value
        End Set
    End Property

    Public Property office_name() As String
        Get
            Return m_office_name
        End Get
        Set(ByVal Value As String)
            m_office_name = Value
        End Set
    End Property


    Public Property division_name() As String
        Get
            Return m_division_name
        End Get
        Set(ByVal Value As String)
            m_division_name = Value
        End Set
    End Property

    Public Property department_name() As String
        Get
            Return m_department_name
        End Get
        Set(ByVal Value As String)
            m_department_name = Value
        End Set
    End Property


    Public Property employee_id() As String
        Get
            Return m_employee_id
        End Get
        Set(ByVal Value As String)
            m_employee_id = Value
        End Set
    End Property

    Public Property employee_name() As String
        Get
            Return m_employee_name
        End Get
        Set(ByVal Value As String)
            m_employee_name = Value
        End Set
    End Property

    Public Property employee_personalid() As String
        Get
            Return m_employee_personalid
        End Get
        Set(ByVal Value As String)
            m_employee_personalid = Value
        End Set
    End Property

    ''' <summary>
    ''' installment_name is free text, with no length limit or allowed list enforced here.
    ''' </summary>
    Public Property installment_name() As String
        Get
            Return m_installment_name
        End Get
        Set(ByVal Value As String)
            m_installment_name = Value
        End Set
    End Property

    ''' <summary>
    ''' principal and interest are stored separately. Nothing here adds them or relates them to
    ''' installment, so their sum exists only where a caller computes it.
    ''' </summary>
    Public Property principal() As Decimal
        Get
            Return m_principal
        End Get
        Set(ByVal Value As Decimal)
            m_principal = Value
        End Set
    End Property

    Public Property interest() As Decimal
        Get
            Return m_interest
        End Get
        Set(ByVal Value As Decimal)
            m_interest = Value
        End Set
    End Property

    ''' <summary>
    ''' balance is stored, not derived. Setting payment or installment later leaves it as it was: a
    ''' record that should read 800 after 200 is paid from 1000 shows 800 only if the caller assigns
    ''' 800.
    ''' </summary>
    Public Property balance() As Decimal
        Get
            Return m_balance
        End Get
        Set(ByVal Value As Decimal)
            m_balance = Value
        End Set
    End Property

    ''' <summary>
    ''' payment_no and duration are not compared, so payment_no can exceed duration, for example 13
    ''' against 12, without any error.
    ''' </summary>
    Public Property payment_no() As Decimal
        Get
            Return m_payment_no
        End Get
        Set(ByVal Value As Decimal)
            m_payment_no = Value
        End Set
    End Property

    Public Property payment() As Decimal
        Get
            Return m_payment
        End Get
        Set(ByVal Value As Decimal)
            m_payment = Value
        End Set
    End Property

    Public Property installment() As Decimal
        Get
            Return m_installment
        End Get
        Set(ByVal Value As Decimal)
            m_installment = Value
        End Set
    End Property

    Public Property duration() As Decimal
        Get
            Return m_duration
        End Get
        Set(ByVal Value As Decimal)
            m_duration = Value
        End Set
    End Property

    ''' <summary>
    ''' bulan and tahun are text, so "9" and "09" are distinct and "10" sorts before "9".
    ''' </summary>
    Public Property bulan() As String
        Get
            Return m_bulan
        End Get
        Set(ByVal Value As String)
            m_bulan = Value
        End Set
    End Property

    Public Property tahun() As String
        Get
            Return m_tahun
        End Get
        Set(ByVal Value As String)
            m_tahun = Value
        End Set
    End Property

End Class
