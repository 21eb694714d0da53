' Runs a single web-service fill of a caller's DataSet on a worker thread and hands the DataSet
' back to a clsDataFiller. A constructor stores the service URL, an optional proxy, the procedure,
' criteria, channel and credentials, plus either a row limit or two paging numbers. The caller
' then runs the StartThread method that matches the constructor used. Each of these methods calls
' the service once and passes ds to ReceiveThread whether the call succeeded or failed. It then
' aborts its own thread.
Imports System.IO.Compression

Public Class clsThread
    Private m_MainWindow As clsDataFiller
    Private m_Args(1) As Object
    Private m_NotifyMainWindow As NotifyMainWindow
    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

    Private wsDataset As New wsINSTALLMENT.wsINSTALLMENT
    Private procedure, criteria, channel_id, musername, mpassword As String
    Private limit As Integer
    Private ds As DataSet
    Friend proxyObject As System.Net.WebProxy
    Private page As Integer
    Private Currpage As Integer

    ''' <summary>
    ''' This constructor serves StartThreadFill and StartThreadFillLimit. It sets limit and leaves
    ''' page and Currpage at zero.
    ''' </summary>
    Public Sub New(ByVal mds As Dataset, _
                    ByVal url As String, _
                    ByRef mainwindow As clsDataFiller, _
                    ByVal mprocedure As String, _
                    ByVal mcriteria As String, _
                    ByVal mchannel_id As String, _
                    ByVal mlimit As Integer, _
                    ByVal mproxy As String, _
                    ByVal mproxyip As String, _
                    ByVal mproxyport As String, _
                    ByVal username As String, _
                    ByVal password As String)

        m_MainWindow = mainwindow
        wsDataset.Url = url

        ' Any mproxy value other than the exact string noproxy builds a proxy from mproxyip and
        ' mproxyport. CInt throws if the port text is not numeric. BypassProxyOnLocal sends local
        ' addresses past the proxy.
        If mproxy <> "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport))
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
    ''' This constructor serves StartThreadFillPage. It stores mCurrPage and mPage for DataFillPage
    ''' and leaves limit at zero.
    ''' </summary>
    Public Sub New(ByVal mds As Dataset, _
                ByVal url As String, _
                ByRef mainwindow As clsDataFiller, _
                ByVal mprocedure As String, _
                ByVal mcriteria As String, _
                ByVal mchannel_id As String, _
                ByVal mCurrPage As Integer, _
                ByVal mPage As Integer, _
                ByVal mproxy As String, _
                ByVal mproxyip As String, _
                ByVal mproxyport As String, _
                ByVal username As String, _
                ByVal password As String)

        m_MainWindow = mainwindow
        wsDataset.Url = url
        If mproxy <> "noproxy" Then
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

        ' The body runs only once. The Finally block aborts the current thread, and the exception
        ' that Abort raises leaves the loop, either after the one-second Sleep on success or after
        ' the message on failure.
        Do While True
            Try
                wsDataset.DataFill(ds, procedure, criteria, channel_id, musername, musername, mpassword)
                m_MainWindow.ReceiveThread(ds, True, True)
                Threading.Thread.Sleep(1000)
            Catch ex As Exception
                ' After an error, ReceiveThread still gets True for both flags. The receiver is
                ' therefore told the work finished either way and must cope with whatever ds
                ' holds.
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                If Threading.Thread.CurrentThread.IsAlive Then
                    Threading.Thread.CurrentThread.Abort()
                End If
            End Try
        Loop
    End Sub

    ''' <summary>
    ''' Same flow as StartThreadFill, but it asks DataFillPage for Currpage and page, which only the
    ''' paging constructor sets.
    ''' </summary>
    Public Sub StartThreadFillPage()
        Do While True
            Try
                wsDataset.DataFillPage(ds, procedure, criteria, Currpage, page, channel_id, musername, musername, mpassword)
                m_MainWindow.ReceiveThread(ds, True, True)
                Threading.Thread.Sleep(1000)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                If Threading.Thread.CurrentThread.IsAlive Then
                    Threading.Thread.CurrentThread.Abort()
                End If
            End Try
        Loop
    End Sub
    ''' <summary>
    ''' Same flow using DataFillLimit with limit; unlike the other two calls, this one passes no
    ''' credentials.
    ''' </summary>
    Public Sub StartThreadFillLimit()

        Do While True
            Try
                wsDataset.DataFillLimit(ds, procedure, criteria, limit, channel_id)
                m_MainWindow.ReceiveThread(ds, True, True)
                Threading.Thread.Sleep(1000)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                If Threading.Thread.CurrentThread.IsAlive Then
                    Threading.Thread.CurrentThread.Abort()
                End If
            End Try
        Loop
    End Sub


End Class
