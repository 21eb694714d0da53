' Holds one record of department, division, position, NIK, a Date? outdate and a reason, as a
' plain mutable object. Its properties only store and return their fields, with no checks.
Namespace Datasource
Public Class clsTurnoverByPosition
    Private m_departemen As String
    Private m_division As String
    Private m_position As String
    Private m_NIK As String
    ''' <summary>
    ''' outdate stays Nothing until set, so reading its Value on a fresh instance throws. Test
    ''' HasValue first.
    ''' </summary>
    Private m_outdate As Date?
    ''' <summary>
    ''' reason accepts any String, including Nothing, with no length or content checks.
    ''' </summary>
    Private m_reason As String

    Property departemen() As String
        Get
            Return m_departemen
        End Get
        Set(ByVal value As String)
            m_departemen = value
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
    Property position() As String
        Get
            Return m_position
        End Get
        Set(ByVal value As String)
            m_position = value
        End Set
    End Property
    Property NIK() As String
        Get
            Return m_NIK
        End Get
        Set(ByVal value As String)
            m_NIK = value
        End Set
    End Property
    Property outdate() As Date?
        Get
            Return m_outdate
        End Get
        Set(ByVal value As Date?)
            m_outdate = value
        End Set
    End Property
    Property reason() As String
        Get
            Return m_reason
        End Get
        Set(ByVal value As String)
            m_reason = value
        End Set
    End Property
End Class

End Namespace
