' Fetches the RetrieveReportRekapAbsensi report for a whole-day date range on a worker thread and
' hands the DataSet to a uiRptRekapAbsensi window. The constructor stores the endpoint, proxy,
' credentials and the two dates, with their time removed. RetrieveReport makes one call, notifies
' the window on success or after showing the error, and aborts its thread in Finally.
Imports System.Windows.Forms
Imports System.Threading

Public Class clsThreadRekapAbsensi


    Private m_MainWindow As uiRptRekapAbsensi
    Private m_NotifyMainWindow As NotifyMainWindow
    Private m_Args() As Object = New Object(1) {}
    Private wsDataset As New wsReportAbs.wsAbsensi

    Private ds As DataSet
    Private limit As Integer
    Private procedure As String
    Private criteria As String
    Private channel_id As String
    Private musername As String
    Private mpassword As String

    Private ID As String
    ''' <summary>
    ''' These fields share their names with the constructor parameters, which is why the constructor
    ''' assigns them through Me.
    ''' </summary>
    Private date_from, date_to As Date
    Friend proxyObject As System.Net.WebProxy
    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiRptRekapAbsensi, ByVal date_from As DateTime, ByVal date_to As DateTime, ByVal mchannel_id As String, ByVal mlimit As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        m_MainWindow = mainwindow
        wsDataset.Url = url
        If mproxy <> "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If
        ' Process-wide setting that affects every later HTTP request in the application.
        System.Net.ServicePointManager.Expect100Continue = False

        ' .Date keeps only the calendar day, so a from value of 15:30 is sent as midnight of that
        ' same day. Without Me, the assignment would target the parameter instead of the field.
        Me.date_from = date_from.Date
        Me.date_to = date_to.Date
        channel_id = mchannel_id
        ds = mds
        limit = mlimit
        musername = username
        mpassword = password
    End Sub
    Public Sub RetrieveReport()
        Do While (True)
            Try
                ' Same service method as clsThreadAbsensiByPosition, but here both dates arrive
                ' trimmed to midnight.
                wsDataset.RetrieveReportRekapAbsensi(ds, date_from, date_to, musername, musername, mpassword)
                m_MainWindow.ReceiveThread(ds, True, True)
                System.Threading.Thread.Sleep(1000)

                'Trying to kill the thread
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                ' Aborts the thread running RetrieveReport after its single pass.
                If System.Threading.Thread.CurrentThread.IsAlive Then
                    System.Threading.Thread.CurrentThread.Abort()
                End If
            End Try
        Loop
    End Sub
    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)
End Class
