' Holds one department's counts as a plain mutable object: a name plus the Integer figures
' lastmonth, pegawai_masuk and pegawai_keluar. Each is stored and returned unchanged, with no
' arithmetic between them.
Namespace Datasource
Public Class clsTurnoverByDept
    Private m_departemen As String
    Private m_lastmonth As Integer
    Private m_masuk As Integer
    Private m_keluar As Integer


    ''' <summary>
    ''' The public name departement differs from the field m_departemen and from the departemen
    ''' spelling in the other classes. Name-based mapping must use departement for this class.
    ''' </summary>
    Property departement() As String
        Get
            Return m_departemen
        End Get
        Set(ByVal value As String)
            m_departemen = value
        End Set
    End Property
    Property lastmonth() As Integer
        Get
            Return m_lastmonth
        End Get
        Set(ByVal value As Integer)
            m_lastmonth = value
        End Set
    End Property
    Property pegawai_masuk() As Integer
        Get
            Return m_masuk
        End Get
        Set(ByVal value As Integer)
            m_masuk = value
        End Set
    End Property
    Property pegawai_keluar() As Integer
        Get
            Return m_keluar
        End Get
        Set(ByVal value As Integer)
            m_keluar = value
        End Set
    End Property
End Class
End Namespace
