' Fetches one monthly work-schema record header, picked by month, year and ID, from the HRMS web
' service and hands the DataSet to the uiMstWorkSchemaMonth form. The constructor stores the
' month, year, ID, service URL, an optional proxy, the credentials and the form's DataSet.
' StartThreadOpenRowMaster makes one service call, reports to the form through receiveThread, then
' aborts its own thread.
Imports System
Imports System.Windows.Forms
Imports System.Threading
Imports System.Data
Imports System.Data.SqlClient
Imports ADM03MSTPKWT.wsHRMSdtl
Imports System.Net
Public Class clsThread_OpenRowWorkSchemaMonth

    Private m_MainWindow As uiMstWorkSchemaMonth
    Private m_Args(1) As Object
    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)
    Private m_NotifyMainWindow As NotifyMainWindow

    Private wsDataset As New wsHRMSdtl.wsHRMSdtl
    Private channel_id, musername, mpassword, ID As String
    Private sMonth, sYear As String
    Private limit As Integer
    Private ds As DataSet
    Friend proxyObject As WebProxy
    Private page, Currpage As Integer

    Public Sub New(ByVal month As String, ByVal year As String, ByVal sID As String, ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiMstWorkSchemaMonth, ByVal mchannel_id As String, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        ' set window utama sebagai parent
        m_MainWindow = mainwindow
        ' Assign webservice url to class variable
        wsDataset.Url = url

        ' Only exactly "noproxy" leaves the proxy off. CInt turns "8080" into 8080 and throws on a
        ' non-numeric port, and local addresses bypass the proxy.
        If mproxy <> "noproxy" Then
            proxyObject = New WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If
        channel_id = mchannel_id
        ds = mds
        musername = username
        mpassword = password
        sMonth = month
        sYear = year
        ID = sID
    End Sub

    Public Sub StartThreadOpenRowMaster()
        While True
            Try
                ' Month and year go as strings, unchecked here, ahead of the ID. The form's own
                ' DataSet is passed in and later returned to the form, and the user name is sent
                ' twice, then the password.
                wsDataset.uiMstworkschemamonth_OpenRowHeader(ds, sMonth, sYear, ID, musername, musername, mpassword)
                m_MainWindow.receiveThread(ds, True, True)
                Thread.Sleep(1000)
            Catch e As Exception
                ' Here a failure shows the message and still tells the form the load has finished.
                MessageBox.Show(e.Message)
                m_MainWindow.receiveThread(ds, True, True)
            Finally
                If Thread.CurrentThread.IsAlive Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
            Exit While
        End While
    End Sub

End Class
