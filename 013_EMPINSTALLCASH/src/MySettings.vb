Namespace My
    ''' <summary>
    ''' The part's settings: the service address its wsINSTALLMENT proxy starts with (the screen then
    ''' sets Url from ServiceUrl).
    ''' </summary>
    Friend NotInheritable Class MySettings
        Public Shared ReadOnly Property [Default] As New MySettings
        Public ReadOnly Property EMP01EXIT_wsINSTALLMENT_wsINSTALLMENT As String = "http://127.0.0.1:18080/ws.asmx"
    End Class
End Namespace
