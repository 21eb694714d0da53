''' <summary>
''' Exposes three fixed string codes as shared read-only properties, so callers read "PO-LISTPR",
''' "PO-MANUAL" and "0" from one place.
''' </summary>
Public Class clsSource
    Public Shared ReadOnly Property _POLISTPR() As String
        Get
            Return "PO-LISTPR"
        End Get
    End Property

    Public Shared ReadOnly Property _PO_MANUAL() As String
        Get
            Return "PO-MANUAL"
        End Get
    End Property
    Public Shared ReadOnly Property _Branchtype() As String
        Get
            Return "0"
        End Get
    End Property

End Class
