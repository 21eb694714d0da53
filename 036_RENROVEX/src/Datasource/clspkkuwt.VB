Imports Microsoft.VisualBasic
Imports System
Namespace Datasource
''' <summary>
''' Required Class for all fields in the table
''' </summary>
Public Class clspkkuwt

#Region "Class Property Declarations"
    Private mWelviren_id As String
    Private mPkwt_id As String
    Private memployee_id As String
    Private memployee_personalid As String
    Private memployee_name As String
    Private mStart_date As Date
    Private mtglkkuwt1 As String
    Private mEnd_date As Date
    Private mtglkkuwt2 As String
    Private mpkwt_date As Date
    Private mtglpkwt As String
    Private mWelviren_createby As String
    Private mWelviren_createdate As Date
    Private mWelviren_modifyby As String
    Private mWelviren_modifydate As Date
    Private murut As Integer

#End Region

#Region "Class Property Procedures"

    Public Property urut() As Integer
        Get
            Return murut
        End Get
        Set(ByVal Value As Integer)
            murut = Value
        End Set
    End Property 'urut

    Public Property welviren_id() As String
        Get
            Return mWelviren_id
        End Get
        Set(ByVal Value As String)
            mWelviren_id = Value
        End Set
    End Property 'welviren_id

    Public Property pkwt_id() As String
        Get
            Return mPkwt_id
        End Get
        Set(ByVal Value As String)
            mPkwt_id = Value
        End Set
    End Property 'pkwt_id

    Public Property employee_id() As String
        Get
            Return memployee_id
        End Get
        Set(ByVal Value As String)
            memployee_id = Value
        End Set
    End Property 'employee_id

    Public Property employee_personalid() As String
        Get
            Return memployee_personalid
        End Get
        Set(ByVal Value As String)
            memployee_personalid = Value
        End Set
    End Property 'employee_personalid

    Public Property employee_name() As String
        Get
            Return memployee_name
        End Get
        Set(ByVal Value As String)
            memployee_name = Value
        End Set
    End Property 'employee_name
    Public Property start_date() As Date
        Get
            Return mStart_date
        End Get
        Set(ByVal Value As Date)
            mStart_date = Value
        End Set
    End Property 'start_date
    Public Property pkwt_date() As Date
        Get
            Return mpkwt_date
        End Get
        Set(ByVal Value As Date)
            mpkwt_date = Value
        End Set
    End Property 'pkwt_date
    Public Property end_date() As Date
        Get
            Return mEnd_date
        End Get
        Set(ByVal Value As Date)
            mEnd_date = Value
        End Set
    End Property 'end_date
    Public Property welviren_createby() As String
        Get
            Return mWelviren_createby
        End Get
        Set(ByVal Value As String)
            mWelviren_createby = Value
        End Set
    End Property 'welviren_createby
    Public Property welviren_createdate() As Date
        Get
            Return mWelviren_createdate
        End Get
        Set(ByVal Value As Date)
            mWelviren_createdate = Value
        End Set
    End Property 'welviren_createdate
    Public Property welviren_modifyby() As String
        Get
            Return mWelviren_modifyby
        End Get
        Set(ByVal Value As String)
            mWelviren_modifyby = Value
        End Set
    End Property 'welviren_modifyby
    Public Property welviren_modifydate() As Date
        Get
            Return mWelviren_modifydate
        End Get
        Set(ByVal Value As Date)
            mWelviren_modifydate = Value
        End Set
    End Property 'welviren_modifydate
    Public Property tglkkuwt1() As String
        Get
            Return mtglkkuwt1
        End Get
        Set(ByVal Value As String)
            mtglkkuwt1 = Value
        End Set
    End Property 'tglkkuwt1
    Public Property tglkkuwt2() As String
        Get
            Return mtglkkuwt2
        End Get
        Set(ByVal Value As String)
            mtglkkuwt2 = Value
        End Set
    End Property 'tglkkuwt2
    Public Property tglpkwt() As String
        Get
            Return mtglpkwt
        End Get
        Set(ByVal Value As String)
            mtglpkwt = Value
        End Set
    End Property 'tglpkwt
#End Region
End Class
End Namespace
