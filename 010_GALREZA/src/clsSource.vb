' Exposes one fixed string, "PR-MANUAL", as a shared read-only property.
Option Explicit On

Public Class clsSource

    Public Shared ReadOnly Property _PR_MANUAL() As String
        Get
            Return "PR-MANUAL"
        End Get
    End Property

End Class
