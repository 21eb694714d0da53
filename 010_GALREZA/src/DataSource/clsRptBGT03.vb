' Holds one report row in memory: a project's id, name and path as strings and three decimal
' amounts, each kept in a private field and read or replaced through a property that stores the
' value as given, with no checks.
Option Explicit On

Namespace DataSource
    Public Class clsRptbgt03

        ''' <summary>
        ''' The string fields start as Nothing, not as an empty string, until their property is set.
        ''' </summary>
        Private m_project_id As String
        Private m_project_name As String
        Private m_project_path As String
        ''' <summary>
        ''' The decimal fields start at 0, so a row whose amounts were never assigned reads as zero
        ''' rather than as missing.
        ''' </summary>
        Private m_project_idr As Decimal
        Private m_actualspk As Decimal
        Private m_actualpayment As Decimal


        Public Property project_id() As String
            Get
                Return m_project_id
            End Get
            Set(ByVal Value As String)
                m_project_id = Value
            End Set
        End Property

        Public Property project_name() As String
            Get
                Return m_project_name
            End Get
            Set(ByVal Value As String)
                m_project_name = Value
            End Set
        End Property

        Public Property project_path() As String
            Get
                Return m_project_path
            End Get
            Set(ByVal Value As String)
                m_project_path = Value
            End Set
        End Property

        Public Property project_idr() As Decimal
            Get
                Return m_project_idr
            End Get
            Set(ByVal Value As Decimal)
                m_project_idr = Value
            End Set
        End Property

        Public Property actualspk() As Decimal
            Get
                Return m_actualspk
            End Get
            Set(ByVal Value As Decimal)
                m_actualspk = Value
            End Set
        End Property

        Public Property actualpayment() As Decimal
            Get
                Return m_actualpayment
            End Get
            Set(ByVal Value As Decimal)
                m_actualpayment = Value
            End Set
        End Property


    End Class
End Namespace
