' Holds one flat row of overtime data as plain read/write properties. The row combines header
' fields (id, employee, description, date), detail fields (name, in, out, quantity) and approval
' fields (type, name, priority), together with rowtype and urut. No property validates, converts
' or derives anything: each getter returns its backing field and each setter overwrites it, so
' callers own all formatting and consistency.
Imports Microsoft.VisualBasic
Imports System
Namespace Datasource
    ''' <summary>
    ''' A new instance starts with Nothing in every String field, 0 in every Integer field and
    ''' Date.MinValue for overtime_date until a caller sets them.
    ''' </summary>
    Public Class ClsRptOvertime
        Private m_Overtime_id As String
        Private m_employee_personalid As String
        Private m_Overtime_descr As String
        Private m_Overtime_date As Date
        Private m_Overtimedetail_Name As String
        ''' <summary>
        ''' In and out times are kept as text, not Date, so this class neither parses them nor
        ''' checks that out comes after in.
        ''' </summary>
        Private m_Overtimedetail_in As String
        Private m_Overtimedetail_out As String
        ''' <summary>
        ''' Quantity is an Integer, so a fractional amount cannot be stored here and has to be
        ''' rounded or scaled before assignment.
        ''' </summary>
        Private m_Overtimedetail_qty As Integer
        Private m_urut As Integer
        Private m_approval_type As String
        Private m_approval_name As String
        ''' <summary>
        ''' Priority is a plain Integer with no range check; because 0 is also the unset default, a
        ''' value of 0 cannot tell "never set" apart from an explicit 0.
        ''' </summary>
        Private m_approval_prior As Integer
        Private m_rowtype As String

        ''' <summary>
        ''' rowtype is free text, and no fixed set of values is enforced here.
        ''' </summary>
        Public Property rowtype() As String
            Get
                Return m_rowtype
            End Get
            Set(ByVal Value As String)
                m_rowtype = Value
            End Set
        End Property

        Public Property approval_type() As String
            Get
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

        Public Property approval_prior() As Integer
            Get
                Return m_approval_prior
            End Get
            Set(ByVal Value As Integer)
                m_approval_prior = Value
            End Set
        End Property


        ''' <summary>
        ''' Some public names differ from their backing fields only in letter case (overtime_id vs
        ''' m_Overtime_id); Visual Basic is case-insensitive, so the m_ prefix is what keeps the two
        ''' names distinct.
        ''' </summary>
        Public Property overtime_id() As String
            Get
                Return m_Overtime_id
            End Get
            Set(ByVal Value As String)
                m_Overtime_id = Value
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

        Public Property overtime_descr() As String
            Get
                Return m_Overtime_descr
            End Get
            Set(ByVal Value As String)
                m_Overtime_descr = Value
            End Set
        End Property

        Public Property overtime_date() As Date
            Get
                Return m_Overtime_date
            End Get
            Set(ByVal Value As Date)
                m_Overtime_date = Value
            End Set
        End Property

        Public Property Overtimedetail_Name() As String
            Get
                Return m_Overtimedetail_Name
            End Get
            Set(ByVal Value As String)
                m_Overtimedetail_Name = Value
            End Set
        End Property

        Public Property Overtimedetail_in() As String
            Get
                Return m_Overtimedetail_in
            End Get
            Set(ByVal Value As String)
                m_Overtimedetail_in = Value
            End Set
        End Property

        Public Property Overtimedetail_out() As String
            Get
                Return m_Overtimedetail_out
            End Get
            Set(ByVal Value As String)
                m_Overtimedetail_out = Value
            End Set
        End Property

        Public Property Overtimedetail_qty() As Integer
            Get
                Return m_Overtimedetail_qty
            End Get
            Set(ByVal Value As Integer)
                m_Overtimedetail_qty = Value
            End Set
        End Property
        Public Property urut() As Integer
            Get
                Return m_urut
            End Get
            Set(ByVal Value As Integer)
                m_urut = Value
            End Set
        End Property
    End Class
End Namespace
