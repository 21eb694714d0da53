' Runs one web-service fill of a DataSet on a worker thread and hands the result to a
' clsDataFiller through its ReceiveThread method. A constructor sets the service client's URL and
' an optional proxy, then stores the query arguments and credentials. One of the three
' StartThreadFill methods then makes the call. The constructor chosen decides which method has its
' arguments: the first sets limit for StartThreadFillLimit, the second sets page and Currpage for
' StartThreadFillPage, and StartThreadFill needs neither. Each method notifies the window on
' success and on failure, then aborts the thread it runs on.
Imports System.Threading
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel

Public Class clsThread

#Region "to notify a class"

    Private m_MainWindow As clsDataFiller
    ''' <summary>
    ''' New Object(1) gives a two-slot array, indexes 0 and 1.
    ''' </summary>
    Private m_Args() As Object = New Object(1) {}

#End Region

#Region "send some notification to the main window"

    ''' <summary>
    ''' Same shape as the ReceiveThread calls below: the DataSet followed by two Boolean flags.
    ''' </summary>
    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)
    Private m_NotifyMainWindow As NotifyMainWindow

#End Region

    ''' <summary>
    ''' Each instance owns its own client; the constructors set its Url and, when asked, its Proxy
    ''' before any fill runs.
    ''' </summary>
    Private wsDataset As wsReportSlipGaji.wsSlipGaji02 = New wsReportSlipGaji.wsSlipGaji02

    Private procedure, criteria, channel_id, musername, mpassword As String
    Private limit As Integer
    ''' <summary>
    ''' Both constructors replace this with the caller's DataSet, so the fills work on mds rather
    ''' than on this new one.
    ''' </summary>
    Dim ds As DataSet = New DataSet
    ''' <summary>
    ''' Stays Nothing when the constructor is given "noproxy".
    ''' </summary>
    Friend proxyObject As System.Net.WebProxy

    ''' <summary>
    ''' Constructor for StartThreadFill and StartThreadFillLimit; it sets limit but leaves page and
    ''' Currpage at 0.
    ''' </summary>
    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As clsDataFiller, _
    ByVal mprocedure As String, ByVal mcriteria As String, ByVal mchannel_id As String, ByVal mlimit As Integer, _
        ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)

        m_MainWindow = mainwindow

        wsDataset.Url = url

        ' Any value other than "noproxy" builds a proxy; CInt throws if mproxyport is not numeric,
        ' so "8080" gives port 8080 but "80a" makes the constructor fail.
        If Not mproxy = "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport))
            ' Local addresses skip the proxy and are reached directly.
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        ' Process-wide ServicePointManager setting: later POSTs send their body at once instead of
        ' first waiting for a 100 Continue reply.
        Net.ServicePointManager.Expect100Continue = False

        procedure = mprocedure
        criteria = mcriteria
        channel_id = mchannel_id
        ds = mds
        limit = mlimit

        musername = username
        mpassword = password
    End Sub

    Private page As Integer
    Private Currpage As Integer

    ''' <summary>
    ''' Constructor for StartThreadFillPage; it sets page and Currpage, leaves limit at 0 and does
    ''' not change ServicePointManager.Expect100Continue.
    ''' </summary>
    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As clsDataFiller, _
        ByVal mprocedure As String, ByVal mcriteria As String, ByVal mchannel_id As String, ByVal mCurrPage As Integer, ByVal mPage As Integer, _
    ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)

        m_MainWindow = mainwindow

        wsDataset.Url = url

        If Not mproxy = "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport))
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

        Do
            Try
                ' The same ds field goes to the service and then to ReceiveThread, so the window
                ' gets whatever ds holds after the call.
                wsDataset.DataFill(ds, procedure, criteria, channel_id, musername, musername, mpassword)

                ' Called directly on the worker thread, with True, True on this path and on the
                ' error path alike.
                m_MainWindow.ReceiveThread(ds, True, True)

                Thread.Sleep(1000)
            Catch ex As System.Exception
                ' The message box blocks this worker thread until it is closed; only then is the
                ' window notified.
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                ' IsAlive is True for the thread running this code, so Abort is requested on every
                ' pass; on the .NET Framework it throws from this Finally and ends the Do loop
                ' after one pass.
                If Thread.CurrentThread.IsAlive = True Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        Loop
    End Sub

    ''' <summary>
    ''' Same pattern as StartThreadFill but also passes limit, which only the first constructor
    ''' sets.
    ''' </summary>
    Public Sub StartThreadFillLimit()

        Do
            Try
                wsDataset.DataFillLimit(ds, procedure, criteria, limit, channel_id, musername, musername, mpassword)

                m_MainWindow.ReceiveThread(ds, True, True)

                Thread.Sleep(1000)
            Catch ex As System.Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                If Thread.CurrentThread.IsAlive = True Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        Loop
    End Sub

    Public Sub StartThreadFillPage()

        Do
            Try
                ' Passes Currpage before page; after the first constructor both are 0.
                wsDataset.DataFillPage(ds, procedure, criteria, Currpage, page, channel_id, musername, musername, mpassword)

                m_MainWindow.ReceiveThread(ds, True, True)

                Thread.Sleep(1000)
            Catch ex As System.Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                If Thread.CurrentThread.IsAlive = True Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        Loop
    End Sub
End Class
