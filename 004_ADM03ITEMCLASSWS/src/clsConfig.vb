' Holds application-wide settings as public shared fields: a build string, default user names,
' server and service locations, and database connection values. Any code can reassign them at run
' time.
Option Explicit On 
Public Class clsConfig

    Public Shared BrowserVersion As String = "1.0.4.456" 'value versi
    Public Shared DeveloperDefaultUserName As String = "devuser"
    Public Shared DeveloperDefaultUserNameweb As String = "admin"

    Public Shared DLLSERVER As String = "D:\PELSATRA\bin"
    Public Shared SPTSERVER As String = "http://localhost/services_dev/live/"
    Public Shared url As String = "http://localhost:1153/Webservice/wsADM03ITEMCLASS.asmx"

    Public Shared DBSERVER As String = "localhost\SQLEXPRESS"
    Public Shared DBNAME As String = "E_FRM2_KSN"
    Public Shared DBUSER As String = "sa"
    Public Shared DBPASSWORD As String = "<DB_PASSWORD>"
End Class
