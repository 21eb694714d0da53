' Runs web-service requests against a wsSlipGaji02 client on a worker thread and hands the
' resulting DataSet back to the window that started them. Each class has a constructor that takes
' a DataSet, service URL, proxy settings, credentials and query parameters from the caller and
' stores them in fields. A thread then runs one public method, which makes a single service call
' with those fields and passes the same DataSet to the window's ReceiveThread, on success and on
' failure alike. Each instance owns its own service client. Most constructors also change the
' process-wide ServicePointManager.Expect100Continue setting.
Imports System.Threading
Imports System.Net

''' <summary>
''' Worker for generic procedure-and-criteria queries that reports to a clsDataFiller. It supports a
''' plain fill, a row-limited fill or a paged fill, depending on which constructor filled its
''' fields.
''' </summary>
Public Class clsThread
    Private m_MainWindow As clsDataFiller
    Private m_NotifyMainWindow As NotifyMainWindow
    Private m_Args() As Object
    ''' <summary>
    ''' Each worker builds its own client, and the constructor sets its URL and optional proxy
    ''' before any call, so two workers never share client settings.
    ''' </summary>
    Private wsDataset As New wsSlipGaji02.wsSlipGaji02
    Private procedure As String
    Private criteria As String
    Private channel_id As String
    Private musername As String
    Private mpassword As String
    ''' <summary>
    ''' Only the first constructor sets this, so under the paging constructor it stays 0.
    ''' </summary>
    Private limit As Integer
    Private ds As New DataSet
    ''' <summary>
    ''' Stays Nothing when the proxy argument is "noproxy"; otherwise it is the same WebProxy
    ''' assigned to the client. Being Friend, it can be read from elsewhere in the assembly.
    ''' </summary>
    Friend proxyObject As WebProxy
    ''' <summary>
    ''' page and Currpage are set only by the paging constructor and stay 0 after the first
    ''' constructor, which is what StartThreadFillPage would then send.
    ''' </summary>
    Private page As Integer
    Private Currpage As Integer
    ''' <summary>
    ''' Constructor for StartThreadFill and StartThreadFillLimit: stores the row limit but leaves
    ''' page and Currpage at zero.
    ''' </summary>
    Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As clsDataFiller, ByVal mprocedure As String, ByVal mcriteria As String, ByVal mchannel_id As String, ByVal mlimit As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        m_Args = New Object(1) {}
        m_MainWindow = mainwindow
        wsDataset.Url = url

        ' Any value other than the exact text "noproxy" turns the proxy on, so mproxyip and
        ' mproxyport must then hold a host and a numeric port. For example "8080" becomes 8080,
        ' while a non-numeric port makes CInt throw before any field below is assigned.
        If mproxy <> "noproxy" Then
            proxyObject = New WebProxy(mproxyip, CInt(mproxyport))
            ' Requests to local addresses go direct instead of through the proxy.
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        ' This is a process-wide setting, not one for this client: from here on, HTTP POSTs send
        ' their body at once instead of first waiting for a 100 Continue reply, for every later
        ' request in the process.
        Net.ServicePointManager.Expect100Continue = False
        procedure = mprocedure
        criteria = mcriteria
        channel_id = mchannel_id
        ' DataSet is a reference type, so ds is the caller's own object; the caller, the service
        ' call and ReceiveThread all work on that one instance.
        ds = mds
        limit = mlimit
        musername = username
        mpassword = password
    End Sub

    ''' <summary>
    ''' Paging constructor: limit stays 0. Unlike the other constructors, it does not touch
    ''' Expect100Continue, so that setting depends on whether some other constructor has already run
    ''' in the process.
    ''' </summary>
    Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As clsDataFiller, ByVal mprocedure As String, ByVal mcriteria As String, ByVal mchannel_id As String, ByVal mCurrPage As Integer, ByVal mPage As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        m_Args = New Object(1) {}
        m_MainWindow = mainwindow
        wsDataset.Url = url

        If mproxy <> "noproxy" Then
            proxyObject = New WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        procedure = mprocedure
        criteria = mcriteria
        channel_id = mchannel_id
        ' The parameter order is mCurrPage then mPage. They are stored as Currpage and page and
        ' later sent in that same order to DataFillPage.
        page = mPage
        Currpage = mCurrPage
        ds = mds
        musername = username
        mpassword = password
    End Sub

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

    ''' <summary>
    ''' Makes one DataFill call, then notifies the window. The While loop runs at most once: both
    ''' paths leave with Exit While, and Finally aborts the current thread. Because of this, the
    ''' method must be the body of a dedicated thread, never called on the UI thread.
    ''' </summary>
    Public Sub StartThreadFill()
        While (1)
            Try
                ' The DataSet goes into the call, and the same instance is handed to ReceiveThread
                ' afterwards, so whatever the call leaves in it is what the window receives.
                wsDataset.DataFill(ds, procedure, criteria, channel_id, musername, musername, mpassword)

                m_MainWindow.ReceiveThread(ds, True, True)
                ' The pause comes after ReceiveThread returns, so it delays only the end of this
                ' worker, not the notification.
                Thread.Sleep(1000)
                Exit While
            Catch ex As Exception
                ' The error text is shown to the user. The window is then notified with the same
                ' arguments as on success, so ReceiveThread cannot tell the two outcomes apart
                ' from its parameters; it gets ds as it stands after the failed call.
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
                Exit While
            Finally
                ' IsAlive is always True for the thread running this code, so Abort is always
                ' reached. It raises ThreadAbortException here, which ends the thread after both
                ' the success and the error path.
                If Thread.CurrentThread.IsAlive = True Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub

    ''' <summary>
    ''' Same one-shot flow as StartThreadFill, but adds the row limit set by the first constructor.
    ''' </summary>
    Public Sub StartThreadFillLimit()
        While (1)
            Try
                ' The limit travels between criteria and channel_id. Under the paging constructor
                ' it would be sent as 0.
                wsDataset.DataFillLimit(ds, procedure, criteria, limit, channel_id, musername, musername, mpassword)

                m_MainWindow.ReceiveThread(ds, True, True)
                Thread.Sleep(1000)
                Exit While
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
                Exit While
            Finally
                If Thread.CurrentThread.IsAlive = True Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub

    ''' <summary>
    ''' Same one-shot flow, sending the page position. It depends on the paging constructor for
    ''' non-zero Currpage and page.
    ''' </summary>
    Public Sub StartThreadFillPage()
        While (1)
            Try
                ' Currpage is sent before page, matching the order in which the paging constructor
                ' received them.
                wsDataset.DataFillPage(ds, procedure, criteria, Currpage, page, channel_id, musername, musername, mpassword)

                m_MainWindow.ReceiveThread(ds, True, True)
                Thread.Sleep(1000)
                Exit While
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
                Exit While
            Finally
                If Thread.CurrentThread.IsAlive = True Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub
End Class

''' <summary>
''' Worker for a report filtered by department, month and year, whose result goes to a
''' uiRptRekapGaji window.
''' </summary>
Public Class clsThreadRekapGaji
    Private m_MainWindow As uiRptRekapGaji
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

    Friend proxyObject As WebProxy

    ''' <summary>
    ''' The department argument becomes department_id, and month and year become iMonth and iYear;
    ''' these three fields are what RetrieveReport sends.
    ''' </summary>
    Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiRptRekapGaji, ByVal department As String, ByVal month As Integer, ByVal year As Integer, ByVal mchannel_id As String, ByVal mlimit As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        m_Args = New Object(1) {}
        m_MainWindow = mainwindow
        wsDataset.Url = url

        ' Same proxy rule as in clsThread: anything but "noproxy" needs a host and a numeric port.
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
        department_id = department
    End Sub

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

    ''' <summary>
    ''' Same one-shot pattern as clsThread: one service call, then ReceiveThread with both flags
    ''' True whether or not the call threw, then the thread is aborted in Finally.
    ''' </summary>
    Public Sub RetrieveReport()
        While (1)
            Try
                ' The constructor takes month before year, but the call sends year before month.
                ' For example, month 3 and year 2020 go out as (..., 2020, 3, ...).
                wsDataset.RetrieveReportRekapGaji(ds, department_id, iYear, iMonth, musername, musername, mpassword)
                m_MainWindow.ReceiveThread(ds, True, True)
                Thread.Sleep(1000)
                Exit While
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
                Exit While
            Finally
                If Thread.CurrentThread.IsAlive = True Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub
End Class

''' <summary>
''' Worker for a report selected only by month and year, whose result goes to a uiRptRekapOffice
''' window.
''' </summary>
Public Class clsThreadRekapOffice
    Private m_MainWindow As uiRptRekapOffice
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

    Friend proxyObject As WebProxy

    ''' <summary>
    ''' No department parameter here; only month and year feed the request.
    ''' </summary>
    Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiRptRekapOffice, ByVal month As Integer, ByVal year As Integer, ByVal mchannel_id As String, ByVal mlimit As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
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
    End Sub

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

    ''' <summary>
    ''' One call, one callback to the window, then the thread is aborted in Finally, exactly as in
    ''' the other workers.
    ''' </summary>
    Public Sub RetrieveReport()
        While (1)
            Try
                ' Year is sent before month, the reverse of the constructor's parameter order.
                wsDataset.RetrieveReportRekapOffice(ds, iYear, iMonth, musername, musername, mpassword)
                m_MainWindow.ReceiveThread(ds, True, True)
                Thread.Sleep(1000)
                Exit While
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
                Exit While
            Finally
                If Thread.CurrentThread.IsAlive = True Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub
End Class

''' <summary>
''' Worker for a month-and-year report whose result goes to a uiRptRekapDeptHO window. Its service
''' method is RetrieveReportRekapDept.
''' </summary>
Public Class clsThreadRekapDeptHO
    Private m_MainWindow As uiRptRekapDeptHO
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

    Friend proxyObject As WebProxy

    ''' <summary>
    ''' Same shape as the clsThreadRekapOffice constructor: month and year are stored as iMonth and
    ''' iYear for the request.
    ''' </summary>
    Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiRptRekapDeptHO, ByVal month As Integer, ByVal year As Integer, ByVal mchannel_id As String, ByVal mlimit As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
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
    End Sub

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

    ''' <summary>
    ''' One-shot call and callback; Finally aborts the thread even after the error path.
    ''' </summary>
    Public Sub RetrieveReport()
        While (1)
            Try
                ' The argument order is year, then month.
                wsDataset.RetrieveReportRekapDept(ds, iYear, iMonth, musername, musername, mpassword)
                m_MainWindow.ReceiveThread(ds, True, True)
                Thread.Sleep(1000)
                Exit While
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
                Exit While
            Finally
                If Thread.CurrentThread.IsAlive = True Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub
End Class

''' <summary>
''' Worker for a month-and-year report whose result goes to a uiRptRekapOutlet window.
''' </summary>
Public Class clsThreadRekapOutlet
    Private m_MainWindow As uiRptRekapOutlet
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

    Friend proxyObject As WebProxy

    ''' <summary>
    ''' Stores month and year for the request, plus the shared connection and credential fields.
    ''' </summary>
    Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiRptRekapOutlet, ByVal month As Integer, ByVal year As Integer, ByVal mchannel_id As String, ByVal mlimit As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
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
    End Sub

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

    ''' <summary>
    ''' Same one-shot pattern: the window is notified on success and on failure, then the thread is
    ''' aborted.
    ''' </summary>
    Public Sub RetrieveReport()
        While (1)
            Try
                ' Year is sent before month, as in the other month-and-year workers.
                wsDataset.RetrieveReportRekapOutlet(ds, iYear, iMonth, musername, musername, mpassword)
                m_MainWindow.ReceiveThread(ds, True, True)
                Thread.Sleep(1000)
                Exit While
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
                Exit While
            Finally
                If Thread.CurrentThread.IsAlive = True Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub
End Class

''' <summary>
''' Worker for a report filtered by department, unit, month and year, whose result goes to a
''' uiRptRekapGajiAll window.
''' </summary>
Public Class clsThreadRekapAll
    Private m_MainWindow As uiRptRekapGajiAll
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
    Dim unit_id As String
    Dim iMonth As Integer
    Dim iYear As Integer

    Friend proxyObject As WebProxy

    ''' <summary>
    ''' The department and unit arguments come right after the window and are kept as department_id
    ''' and unit_id for the request.
    ''' </summary>
    Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiRptRekapGajiAll, ByVal department As String, ByVal unit As String, ByVal month As Integer, ByVal year As Integer, ByVal mchannel_id As String, ByVal mlimit As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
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
        department_id = department
        unit_id = unit
    End Sub

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

    ''' <summary>
    ''' One service call, then a callback to the window with both flags True, then the thread is
    ''' aborted in Finally.
    ''' </summary>
    Public Sub RetrieveReport()
        While (1)
            Try
                ' The order is department, unit, year, month. For example, department "A", unit
                ' "B", month 3 and year 2020 go out as ("A", "B", 2020, 3, ...).
                wsDataset.RetrieveReportRekapAll(ds, department_id, unit_id, iYear, iMonth, musername, musername, mpassword)
                m_MainWindow.ReceiveThread(ds, True, True)
                Thread.Sleep(1000)
                Exit While
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
                Exit While
            Finally
                If Thread.CurrentThread.IsAlive = True Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub
End Class

''' <summary>
''' Worker for a month, year and criteria report whose result goes to a uiRptRekapComplete window.
''' Month and year are kept as bulan and tahun.
''' </summary>
Public Class clsThreadRekapComplete
    Private m_MainWindow As uiRptRekapComplete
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
    Dim startdate, enddate As DateTime
    Private bulan, tahun As Integer

    Friend proxyObject As WebProxy

    ''' <summary>
    ''' Here month, year and crit come before the window argument, unlike the other constructors.
    ''' The window is still passed ByRef, but only its reference is stored.
    ''' </summary>
    Sub New(ByVal mds As DataSet, ByVal url As String, ByVal month As Integer, ByVal year As Integer, ByVal crit As String, _
            ByRef mainwindow As uiRptRekapComplete, ByVal mprocedure As String, ByVal mchannel_id As String, _
            ByVal mlimit As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, _
            ByVal username As String, ByVal password As String)
        m_Args = New Object(1) {}
        m_MainWindow = mainwindow
        wsDataset.Url = url

        If mproxy <> "noproxy" Then
            proxyObject = New WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        Net.ServicePointManager.Expect100Continue = False
        procedure = mprocedure
        channel_id = mchannel_id
        ds = mds
        limit = mlimit
        musername = username
        mpassword = password
        bulan = month
        tahun = year
        criteria = crit
    End Sub

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

    ''' <summary>
    ''' One-shot call, callback and thread abort, as in every other worker.
    ''' </summary>
    Public Sub RetrieveReport()
        While (1)
            Try
                ' Unlike the other report workers, this call sends month (bulan) before year
                ' (tahun), followed by the criteria text.
                wsDataset.RetrieveReportRekapComplete(ds, bulan, tahun, criteria, musername, musername, mpassword)
                m_MainWindow.ReceiveThread(ds, True, True)
                Thread.Sleep(1000)
                Exit While
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
                Exit While
            Finally
                If Thread.CurrentThread.IsAlive = True Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub
End Class
''' <summary>
''' Same fields and request as clsThreadRekapComplete, including the same service method. Only the
''' window type that receives the DataSet differs.
''' </summary>
Public Class clsThreadRekapHOComplete
    Private m_MainWindow As uiRptRekapHOComplete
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
    Dim startdate, enddate As DateTime
    Private bulan, tahun As Integer

    Friend proxyObject As WebProxy

    ''' <summary>
    ''' Same parameter order as the clsThreadRekapComplete constructor: month, year and crit first,
    ''' then the window.
    ''' </summary>
    Sub New(ByVal mds As DataSet, ByVal url As String, ByVal month As Integer, ByVal year As Integer, ByVal crit As String, _
            ByRef mainwindow As uiRptRekapHOComplete, ByVal mprocedure As String, ByVal mchannel_id As String, _
            ByVal mlimit As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, _
            ByVal username As String, ByVal password As String)
        m_Args = New Object(1) {}
        m_MainWindow = mainwindow
        wsDataset.Url = url

        If mproxy <> "noproxy" Then
            proxyObject = New WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        Net.ServicePointManager.Expect100Continue = False
        procedure = mprocedure
        channel_id = mchannel_id
        ds = mds
        limit = mlimit
        musername = username
        mpassword = password
        bulan = month
        tahun = year
        criteria = crit
    End Sub

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

    ''' <summary>
    ''' One call to RetrieveReportRekapComplete, then a callback to the uiRptRekapHOComplete window,
    ''' then the thread is aborted.
    ''' </summary>
    Public Sub RetrieveReport()
        While (1)
            Try
                ' The arguments are sent in the same order as in clsThreadRekapComplete: month,
                ' then year, then criteria.
                wsDataset.RetrieveReportRekapComplete(ds, bulan, tahun, criteria, musername, musername, mpassword)
                m_MainWindow.ReceiveThread(ds, True, True)
                Thread.Sleep(1000)
                Exit While
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
                Exit While
            Finally
                If Thread.CurrentThread.IsAlive = True Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub
End Class
