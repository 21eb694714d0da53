''' <summary>
''' Supplies the fixed source code PR-MANUAL through a shared read-only property.
''' </summary>
Public Class clsSource

    Public Shared ReadOnly Property _PR_MANUAL() As String
        Get
            Return "PR-MANUAL"
        End Get
    End Property

End Class
