' The workers of uiRptSlipGajiJt: clsThreadSlipGajiJt, clsThreadSlipGajipdf and
' clsThreadSlipGajiemail.
Imports System.Threading
Imports System.Net

''' <summary>
''' Worker for the on-screen payslip report of uiRptSlipGajiJt: it makes one RetrieveReportSlipGaji
''' call for crit, year and month and then hands the DataSet back to the window.
''' </summary>
Public Class clsThreadSlipGajiJt
    Private m_MainWindow As uiRptSlipGajiJt
    Private m_NotifyMainWindow As NotifyMainWindow
    Private m_Args() As Object
    Private wsDataset As New wsSlipGaji02.wsSlipGaji02
    Private ds As DataSet
    Private limit As Integer
    Private procedure As String
    Private criteria As String
    Private channel_id As String
    Private musername As String
    Private mpassword As String
    Dim ID As String
    Dim date_from, date_to As DateTime
    Dim department_id As String
    Dim iMonth As Integer
    Dim iYear As Integer
    Private crit As String

    Friend proxyObject As WebProxy

    ''' <summary>
    ''' Here criteria is the parameter, which hides the field of the same name; its value is kept in
    ''' crit, which is what the service call sends.
    ''' </summary>
    Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiRptSlipGajiJt, _
        ByVal criteria As String, ByVal month As Integer, ByVal year As Integer, _
        ByVal mchannel_id As String, ByVal mlimit As Integer, ByVal mproxy As String, _
        ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        ' New Object(1) sets the upper bound to 1, so the array has two slots, indices 0 and 1.
        m_Args = New Object(1) {}
        m_MainWindow = mainwindow
        wsDataset.Url = url

        ' Any value but the exact string "noproxy" enables the proxy; the port must then pass
        ' CInt, or the constructor throws.
        If mproxy <> "noproxy" Then
            proxyObject = New WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        ' This is a process-wide setting, so it also affects every other HTTP request the
        ' application makes after this point.
        Net.ServicePointManager.Expect100Continue = False
        Me.date_from = date_from
        Me.date_to = date_to
        channel_id = mchannel_id
        ds = mds
        limit = mlimit
        musername = username
        mpassword = password
        iMonth = month
        iYear = year
        crit = criteria
    End Sub

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

    Public Sub RetrieveReport()
        ' While (1) converts 1 to True, so the condition never ends the loop; each path leaves
        ' through Exit While, which gives exactly one pass.
        While (1)
            Try
                ' The year goes before the month, the reverse of the constructor's order: with
                ' month 3 and year y, the service receives (crit, y, 3). The user name fills both
                ' user parameters.
                wsDataset.RetrieveReportSlipGaji(ds, crit, iYear, iMonth, musername, musername, mpassword)
                m_MainWindow.ReceiveThread(ds, True, True)
                ' The window has already been notified, so this pause only holds the thread for
                ' 1000 ms before Finally runs.
                Thread.Sleep(1000)
                Exit While
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                ' The failure path sends the same arguments as the success path; only the message
                ' box tells the user the call failed.
                m_MainWindow.ReceiveThread(ds, True, True)
                Exit While
            Finally
                ' Finally runs after Exit While on both paths, so the thread is ended whether the
                ' call succeeded or not.
                If Thread.CurrentThread.IsAlive = True Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub
End Class

''' <summary>
''' Has the same shape as clsThreadSlipGajiJt, but calls RetrieveReportSlipGajipdf and holds the
''' thread for 6000 ms, six seconds, after notifying the window.
''' </summary>
Public Class clsThreadSlipGajipdf
    Private m_MainWindow As uiRptSlipGajiJt
    Private m_NotifyMainWindow As NotifyMainWindow
    Private m_Args() As Object
    Private wsDataset As New wsSlipGaji02.wsSlipGaji02
    Private ds As DataSet
    Private limit As Integer
    Private procedure As String
    Private criteria As String
    Private channel_id As String
    Private musername As String
    Private mpassword As String
    Dim ID As String
    Dim date_from, date_to As DateTime
    Private crit As String
    Dim iMonth As Integer
    Dim iYear As Integer
    Dim inik As String

    Friend proxyObject As WebProxy

    ''' <summary>
    ''' Takes the same parameters in the same order as the clsThreadSlipGajiJt constructor.
    ''' </summary>
    Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiRptSlipGajiJt, _
        ByVal criteria As String, ByVal month As Integer, ByVal year As Integer, _
        ByVal mchannel_id As String, ByVal mlimit As Integer, ByVal mproxy As String, _
        ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        m_Args = New Object(1) {}
        m_MainWindow = mainwindow
        wsDataset.Url = url

        If mproxy <> "noproxy" Then
            proxyObject = New WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        Net.ServicePointManager.Expect100Continue = False
        Me.date_from = date_from
        Me.date_to = date_to
        channel_id = mchannel_id
        ds = mds
        limit = mlimit
        musername = username
        mpassword = password
        iMonth = month
        iYear = year
        crit = criteria
    End Sub

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

    Public Sub RetrieveReport()
        While (1)
            Try
                ' As in the on-screen worker, the year goes before the month and the user name is
                ' sent twice.
                wsDataset.RetrieveReportSlipGajipdf(ds, crit, iYear, iMonth, musername, musername, mpassword)
                m_MainWindow.ReceiveThread(ds, True, True)
                Thread.Sleep(6000)
                Exit While
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
                Exit While
            Finally
                ' Also reached on both paths after Exit While, ending the thread.
                If Thread.CurrentThread.IsAlive = True Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub
End Class

''' <summary>
''' Worker for the e-mail action of uiRptSlipGajiJt: fetches one row per employee (number, name,
''' department, mail address) for crit, month and year, as clsThreadSlipGajipdf does for the PDFs.
''' The NIK is already part of crit.
''' </summary>
Public Class clsThreadSlipGajiemail
    ''' <summary>
    ''' Keeps only the fields that RetrieveReport reads.
    ''' </summary>
    Private m_MainWindow As uiRptSlipGajiJt
    Private wsDataset As New wsSlipGaji02.wsSlipGaji02
    Private ds As DataSet
    Private crit As String
    Private iMonth As Integer
    Private iYear As Integer
    Private musername As String
    Private mpassword As String

    Friend proxyObject As WebProxy

    Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiRptSlipGajiJt, _
        ByVal criteria As String, ByVal month As Integer, ByVal year As Integer, ByVal nik As String, _
        ByVal mchannel_id As String, ByVal mlimit As Integer, ByVal mproxy As String, _
        ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        m_MainWindow = mainwindow
        wsDataset.Url = url

        If mproxy <> "noproxy" Then
            proxyObject = New WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        Net.ServicePointManager.Expect100Continue = False
        ds = mds
        musername = username
        mpassword = password
        iMonth = month
        iYear = year
        crit = criteria
    End Sub

    ''' <summary>
    ''' Unlike the two workers above, this is one plain Try with no loop, pause or abort, so the
    ''' method simply returns after ReceiveThread.
    ''' </summary>
    Public Sub RetrieveReport()
        Try
            wsDataset.RetrieveReportSlipGajiemail(ds, crit, iYear, iMonth, musername, musername, mpassword)
            m_MainWindow.ReceiveThread(ds, True, True)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' Same arguments as on success, so the window cannot tell the two outcomes apart; the
            ' message box shows the error.
            m_MainWindow.ReceiveThread(ds, True, True)
        End Try
    End Sub
End Class
