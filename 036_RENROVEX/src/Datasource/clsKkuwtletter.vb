' Carries one record of welviren_id, employee id, position id, row id and a date_in/date_out pair
' as simple read/write properties, with no logic of their own.
Imports Microsoft.VisualBasic
Namespace Datasource
Public Class clsKkuwtletter
#Region "Property Declarations"

    Private mWelviren_id As String
    Private mEmployee_id As String
    ''' <summary>
    ''' Both dates default to Date.MinValue, and nothing here checks that date_out falls on or after
    ''' date_in, so an unset or reversed range passes through unchanged.
    ''' </summary>
    Private mDate_in As Date
    Private mDate_out As Date
    Private mPosition_id As String
    ''' <summary>
    ''' row_id is a String, so any ordering or numbering is left to whoever fills it.
    ''' </summary>
    Private mRow_id As String

#End Region

#Region "Property Procedures"

    Public Property welviren_id() As String
        Get
            Return mWelviren_id
        End Get
        Set(ByVal Value As String)
            mWelviren_id = Value
        End Set
    End Property

    Public Property employee_id() As String
        Get
            Return mEmployee_id
        End Get
        Set(ByVal Value As String)
            mEmployee_id = Value
        End Set
    End Property

    Public Property date_in() As Date
        Get
            Return mDate_in
        End Get
        Set(ByVal Value As Date)
            mDate_in = Value
        End Set
    End Property


    Public Property date_out() As Date
        Get
            Return mDate_out
        End Get
        Set(ByVal Value As Date)
            mDate_out = Value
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

    Public Property row_id() As String
        Get
            Return mRow_id
        End Get
        Set(ByVal Value As String)
            mRow_id = Value
        End Set
    End Property

#End Region
End Class
End Namespace
