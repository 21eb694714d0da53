' Shared public fields that hold database connection parts, a web service address, a server path,
' a browser version string and proxy settings, all readable and writable without creating an
' instance.
Option Explicit On 

Public Class clsConfig
    Public Shared BrowserVersion As String = "1.0.4.456"
    Public Shared DeveloperDefaultUserName As String = "admin"
    Public Shared DLLSERVER As String = "D:\PELSATRA\bin"
    Public Shared SPTSERVER As String = "http://localhost/services_dev/live/"
    Public Shared url As String = "http://localhost:50996/webservice/wsDalvoRio.asmx"
    Public Shared DeveloperDefaultUserNameweb As String = "admin"
    Public Shared DBSERVER As String = "dbserver.example"
    Public Shared DBNAME As String = "obbetec"
    Public Shared DBUSER As String = "sa"
    Public Shared DBPASSWORD As String = "YOUR_DB_PASSWORD"

    ''' <summary>
    ''' The literal "noproxy" is the value clsDataFiller's constructor checks to decide whether to
    ''' skip creating a WebProxy.
    ''' </summary>
    Public Shared proxy As String = "noproxy"
    Public Shared proxyip As String = "172.16.10.110"
    Public Shared proxyport As String = "3128"
    
End Class
