''' <summary>
''' Shared defaults read by clsPrintForm. Each instance copies them when it is created, so later
''' changes here do not reach existing instances.
''' </summary>
Public Class clsConfig
    '======================================================================
    'purpose             : Public Variable Settings
    '-----------------------------------------------------------end of comment

    ''NOTE: Kadang "ERROR" process pada browser di caused by version mismatch di browser server dengan VB client.

    Public Shared BrowserVersion As String = "1.0.4.456"
    ''' <summary>
    ''' Copied into mUserName by clsPrintForm.
    ''' </summary>
    Public Shared DeveloperDefaultUserName As String = "user1"

    'Server Setting Local
    Public Shared DLLSERVER As String = "D:\PELSATRA\bin"
    Public Shared SPTSERVER As String = "http://localhost/services_dev/live/"

    Public Shared url As String = "http://localhost:61987/webservice/wsINSTALLMENT.asmx"

    Public Shared DeveloperDefaultUserNameweb As String = "admin"

    'Database Settings
    Public Shared DBSERVER As String = "ITDEV"
    Public Shared DBNAME As String = "E_HRMS_DEV"
    Public Shared DBUSER As String = "sa"
    Public Shared DBPASSWORD As String = "<DB_PASSWORD>"

    'Proxy Setting
    Public Shared proxy As String = "noproxy"
    Public Shared proxyip As String = "172.16.10.110"
    Public Shared proxyport As String = "3128"

End Class
