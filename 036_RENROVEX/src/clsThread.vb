' Runs one wspasal web-service fetch for a grid off the caller's thread and reports the result to
' a clsDataFiller. The first constructor stores a row limit and serves StartThreadFill and
' StartThreadFillLimit, while the second stores paging values for StartThreadFillPage. Each Start
' method calls the service with the captured DataSet and then passes that same DataSet to
' ReceiveThread, whether or not the call failed.
Imports Microsoft.VisualBasic
Imports System.Threading
Imports System.Net

''' <summary>
''' Class to fill data grid on thread
''' </summary>
Public Class clsThread

    Private m_MainWindow As clsDataFiller
    Private m_Args(1) As Object
    Private m_NotifyMainWindow As NotifyMainWindow
    Private wsDataset As New wspasal.wspasal
    Private procedure As String
    Private criteria As String
    Private channel_id As String
    Private musername As String
    Private mpassword As String
    Private limit As Integer
    Private ds As DataSet
    Friend proxyObject As WebProxy
    Private page As Integer
    Private Currpage As Integer
    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As clsDataFiller, ByVal mprocedure As String, ByVal mcriteria As String, ByVal mchannel_id As String, ByVal mlimit As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)

        m_MainWindow = mainwindow
        wsDataset.Url = url

        ' The string "noproxy" skips proxy setup; any other value builds a WebProxy from mproxyip
        ' and mproxyport. CType throws on a port such as "abc", which aborts construction.
        If mproxy <> "noproxy" Then
            proxyObject = New WebProxy(mproxyip, CType(mproxyport, Integer))
            ' Local addresses bypass the proxy and go straight to the service.
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If
        procedure = mprocedure
        criteria = mcriteria
        channel_id = mchannel_id
        ds = mds
        limit = mlimit
        musername = username
        mpassword = password

    End Sub

    ''' <summary>
    ''' Paging constructor: it stores the current page and the page value for StartThreadFillPage
    ''' and leaves limit at 0.
    ''' </summary>
    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As clsDataFiller, ByVal mprocedure As String, ByVal mcriteria As String, ByVal mchannel_id As String, ByVal mCurrPage As Integer, ByVal mPage As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        m_MainWindow = mainwindow
        wsDataset.Url = url
        If mproxy <> "noproxy" Then
            proxyObject = New WebProxy(mproxyip, CType(mproxyport, Integer))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If
        procedure = mprocedure
        criteria = mcriteria
        channel_id = mchannel_id
        page = mPage
        Currpage = mCurrPage
        ds = mds
        musername = username
        mpassword = password
    End Sub


    Public Sub StartThreadFill()
        While True
            Try
                ' The Finally block aborts the current thread after the first attempt, so the
                ' While True loop never repeats. On success, the one-second Sleep runs before that
                ' abort.
                wsDataset.DataFill(ds, procedure, criteria, channel_id, musername, musername, mpassword)
                m_MainWindow.ReceiveThread(ds, True, True)

                Thread.Sleep(1000)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                If Thread.CurrentThread.IsAlive Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub

    Public Sub StartThreadFillPage()
        While True
            Try

                wsDataset.DataFillPage(ds, procedure, criteria, Currpage, page, channel_id, musername, musername, mpassword)

                m_MainWindow.ReceiveThread(ds, True, True)
                Thread.Sleep(1000)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                If Thread.CurrentThread.IsAlive Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub

    Public Sub StartThreadFillLimit()
        While True
            Try
                ' This variant sends only the procedure, criteria, limit and channel, without the
                ' stored user name or password.
                wsDataset.DataFillLimit(ds, procedure, criteria, limit, channel_id)
                m_MainWindow.ReceiveThread(ds, True, True)

                Thread.Sleep(1000)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                If Thread.CurrentThread.IsAlive Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub


    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)
End Class
