Namespace My
    ''' <summary>
    ''' The part's settings: the service address its proxy starts with (the screens then set Url
    ''' from ServiceUrl).
    ''' </summary>
    Friend NotInheritable Class MySettings
        Public Shared ReadOnly Property [Default] As New MySettings
        Public ReadOnly Property HRDPEGAWAIRPTWS_wsReport_wsPegawai As String = "http://127.0.0.1:18080/ws.asmx"
    End Class
End Namespace
