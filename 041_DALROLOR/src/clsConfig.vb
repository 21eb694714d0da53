''' <summary>
''' Holds shared, writable application defaults: a browser version, developer default user names,
''' two server folder paths, the web service URL, database connection settings, and proxy settings.
''' A proxy value of "noproxy" is the value that clsDataFiller and clsThread check to skip creating
''' a proxy.
''' </summary>
Public Class clsConfig
    Public Shared BrowserVersion As String = "1.0.4.456"
    Public Shared DeveloperDefaultUserName As String = "dev.user"
    Public Shared DeveloperDefaultUserNameweb As String = "admin"

    Public Shared SPTSERVER As String = "D:\PELSATRA\bin"
    Public Shared DLLSERVER As String = "C:\xampp\htdocs\services_seldevo\modules\bin"

    Public Shared url As String = "http://localhost/Webservice/wsTD03BD.asmx"
    Public Shared DBSERVER As String = "localhost"
    Public Shared DBNAME As String = "E_FRM2_STD_ORIGINAL"
    Public Shared DBUSER As String = "sa"
    Public Shared DBPASSWORD As String = "<DB_PASSWORD>"
    'Proxy
    Public Shared proxy As String = "noproxy"
    Public Shared proxyip As String = "172.29.150.254"
    Public Shared proxyport As String = "3128"


End Class
