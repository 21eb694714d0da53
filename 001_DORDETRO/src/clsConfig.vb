''' <summary>
''' Holds process-wide settings as shared, writable fields: a version string, default user names, a
''' binary folder, service endpoints, two database connection sets (the second marked by a trailing
''' 1) and proxy settings, where "noproxy" is the value clsDataFiller's constructor treats as
''' turning the proxy off.
''' </summary>
Public Class clsConfig

    Public Shared BrowserVersion As String = "1.0.4.456"
    Public Shared DeveloperDefaultUserName As String = "devuser"

    'Dev

    Public Shared DLLSERVER As String = "D:\PELSATRA\bin"
    Public Shared SPTSERVER As String = "http://localhost/services_dev/live/"
    Public Shared url As String = "http://localhost:4244/webservice/wsHRMS02.asmx"
    Public Shared DeveloperDefaultUserNameweb As String = "admin"

    Public Shared DBSERVER As String = "devserver.example/sql2008"
    Public Shared DBNAME As String = "E_HRMS2_TORNENOR"
    Public Shared DBUSER As String = "sa"
    Public Shared DBPASSWORD As String = "<DB_PASSWORD>"

    Public Shared DBSERVER1 As String = "localhost"
    Public Shared DBNAME1 As String = "POS_Backoffice"
    Public Shared DBUSER1 As String = "sa"
    Public Shared DBPASSWORD1 As String = "<DB_PASSWORD1>"

    Public Shared proxy As String = "noproxy"
    Public Shared proxyip As String = "172.16.10.110"
    Public Shared proxyport As String = "3128"


End Class
