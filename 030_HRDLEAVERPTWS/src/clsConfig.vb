' Holds application-wide settings as shared, writable fields read without an instance: the web
' service address, database server, name and login, and proxy settings, where a proxy value of
' noproxy makes clsDataFiller skip proxy setup. Option Strict Off permits implicit narrowing
' conversions in this file.
Option Strict Off
Option Explicit On 
Public Class clsConfig

    Public Shared BrowserVersion As String = "1.0.4.456"

    Public Shared DeveloperDefaultUserName As String = "admin"
    Public Shared DeveloperDefaultUserNameweb As String = "admin"
    Public Shared DLLSERVER As String = "C:\Inetpub\wwwroot\services_30\modules\bin\RENTELIO"
    Public Shared SPTSERVER As String = "http://localhost/services_30/live-local-RENTELIO"
    Public Shared IMGSERVER As String = "http://localhost/services_30/live-local-RENTELIO"

    Public Shared url As String = "http://localhost:61987/webservice/wsCuti.asmx"
    Public Shared DBSERVER As String = "ITDEV"
    Public Shared DBNAME As String = "E_HRMS_JT"
    Public Shared DBUSER As String = "sa"
    Public Shared DBPASSWORD As String = "<db-password>"

    Public Shared proxy As String = "noproxy"
    Public Shared proxyip As String = "172.29.150.254"
    Public Shared proxyport As String = "3128"
End Class
