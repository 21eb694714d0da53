Imports System.Net
Imports System.Threading

''' <summary>
''' Runs one web-service fill of a shared DataSet, paired with the constructor that was used, and
''' reports back to the clsDataFiller through ReceiveThread. The first constructor serves
''' StartThreadFill and StartThreadFillLimit. The second constructor serves StartThreadFillPage.
''' </summary>
Public Class clsThread
    Private m_MainWindow As clsDataFiller
    Private m_Args(1) As Object
    Private m_NotifyMainWindow As NotifyMainWindow
    ''' <summary>
    ''' Each instance owns its own service proxy. The constructor sets its Url and optional Proxy
    ''' before any Start method can use it.
    ''' </summary>
    Private wsDataset As New EMP01HR.wsHRMS.wsHRMS02

    Private procedure As String
    Private criteria As String
    Private channel_id As String
    Private musername As String
    Private mpassword As String

    Private limit As Integer
    ''' <summary>
    ''' The caller's DataSet. The same reference goes to the service call and is then handed back to
    ''' the window in ReceiveThread.
    ''' </summary>
    Private ds As DataSet

    ''' <summary>
    ''' This stays Nothing when the proxy setting is "noproxy". In that case wsDataset keeps its
    ''' default proxy behaviour.
    ''' </summary>
    Friend proxyObject As WebProxy

    ''' <summary>
    ''' These are set only by the paging constructor. With the limit constructor both stay 0, and
    ''' limit stays 0 under the paging constructor.
    ''' </summary>
    Private page As Integer
    Private Currpage As Integer

    ''' <summary>
    ''' Builds an empty table of sales-line columns. Decimal columns hold amounts and quantities,
    ''' String columns hold ids and names, and bon_date holds the date. Nothing is added to any
    ''' DataSet here, so the caller decides where the table goes.
    ''' </summary>
    Private Function CreateTblTrnSalesPOS() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("bondetil_subtotal", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("iteminventory_assid", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventory_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventory_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventory_namereceipi", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventoryunit_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventoryunit_idreceipi", GetType(String)))
        tbl.Columns.Add(New DataColumn("paym_gross", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("paym_nettsales", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("qty", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("qtyreceipi", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("region_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("branch_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("bon_date", GetType(DateTime)))
        tbl.Columns.Add(New DataColumn("branch_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("bondetil_subtotalbybranch", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("grandtotal", GetType(Decimal)))
        ' Defaults let a new row be added with only the fields that matter set. The numeric
        ' columns start at zero, and most text columns start empty or at zero text.
        tbl.Columns("bondetil_subtotal").DefaultValue = 0
        tbl.Columns("iteminventory_assid").DefaultValue = 0
        tbl.Columns("iteminventory_id").DefaultValue = ""
        tbl.Columns("iteminventory_name").DefaultValue = ""
        tbl.Columns("iteminventory_namereceipi").DefaultValue = 0
        tbl.Columns("iteminventoryunit_id").DefaultValue = "0"
        tbl.Columns("iteminventoryunit_idreceipi").DefaultValue = 0
        tbl.Columns("paym_gross").DefaultValue = 0
        tbl.Columns("paym_nettsales").DefaultValue = 0
        tbl.Columns("qty").DefaultValue = 0
        tbl.Columns("qtyreceipi").DefaultValue = 0
        tbl.Columns("region_id").DefaultValue = ""
        tbl.Columns("branch_id").DefaultValue = ""
        ' DBNull rather than a date, so a row with no bon_date set reads as null instead of some
        ' fixed date.
        tbl.Columns("bon_date").DefaultValue = DBNull.Value
        tbl.Columns("branch_name").DefaultValue = ""
        tbl.Columns("bondetil_subtotalbybranch").DefaultValue = 0
        tbl.Columns("grandtotal").DefaultValue = 0
        Return tbl
    End Function

    ''' <summary>
    ''' Limit variant: stores everything StartThreadFill and StartThreadFillLimit need. page and
    ''' Currpage are left at 0.
    ''' </summary>
    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As clsDataFiller, ByVal mprocedure As String, ByVal mcriteria As String, ByVal mchannel_id As String, ByVal mlimit As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)

        m_MainWindow = mainwindow
        wsDataset.Url = url

        ' The comparison is exact and case-sensitive. Any other text, even an empty string, builds
        ' a proxy from mproxyip and mproxyport.
        If mproxy <> "noproxy" Then
            ' CInt turns the port text into a number, for example "8080" becomes 8080. Empty or
            ' non-numeric text throws here, inside the constructor, before any thread starts.
            proxyObject = New WebProxy(mproxyip, CInt(mproxyport))
            ' Requests to local addresses skip the proxy and go direct.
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
    ''' Paging variant: the same setup as the limit constructor, but it stores the current page and
    ''' page value for StartThreadFillPage. limit is left at 0.
    ''' </summary>
    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As clsDataFiller, ByVal mprocedure As String, ByVal mcriteria As String, ByVal mchannel_id As String, ByVal mCurrPage As Integer, ByVal mPage As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)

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
        ' mCurrPage comes before mPage in the parameter list. DataFillPage later receives them in
        ' the same order: Currpage, then page.
        page = mPage
        Currpage = mCurrPage
        ds = mds

        musername = username
        mpassword = password

    End Sub

    ''' <summary>
    ''' The signature mirrors the three arguments passed to ReceiveThread: the DataSet, a finish
    ''' flag and a worker flag.
    ''' </summary>
    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

    ''' <summary>
    ''' Calls DataFill once with the procedure, criteria, channel and credentials, then tells the
    ''' window the fill is finished.
    ''' </summary>
    Public Sub StartThreadFill()
        ' The body ends with Exit While, and the Finally aborts the thread, so this loop makes one
        ' pass only.
        While(True)
            Try
                wsDataset.DataFill(ds, procedure, criteria, channel_id, musername, musername, mpassword)
                ' The finish and worker flags are True on both the success and the failure path.
                ' The window gets the same signal either way.
                m_MainWindow.ReceiveThread(ds, True, True)

                ' This pause runs only after a successful call and after the window has been
                ' notified.
                System.Threading.Thread.Sleep(1000)
            Catch e As Exception
                MessageBox.Show(e.Message)
                ' After the error text is shown, the window is still notified with whatever ds
                ' holds. A failed call never leaves ReceiveThread uncalled.
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                ' The current thread is always alive when it checks itself, so this always runs.
                ' Abort raises ThreadAbortException on the running thread, ending the method and
                ' the thread. Run the Start methods only on a thread created for them, never on
                ' the UI thread.
                If Thread.CurrentThread.IsAlive = True Then Thread.CurrentThread.Abort()
            End Try
            Exit While
        End While
    End Sub

    ''' <summary>
    ''' Fetches one page through DataFillPage, using the Currpage and page values from the paging
    ''' constructor. Notification and thread ending work as in StartThreadFill.
    ''' </summary>
    Public Sub StartThreadFillPage()
        While(True)
            Try
                ' If the limit constructor was used, both page values are 0 here.
                wsDataset.DataFillPage(ds, procedure, criteria, Currpage, page, channel_id, musername, musername, mpassword)
                m_MainWindow.ReceiveThread(ds, True, True)

                System.Threading.Thread.Sleep(1000)
            Catch e As Exception
                MessageBox.Show(e.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                If Thread.CurrentThread.IsAlive = True Then Thread.CurrentThread.Abort()
            End Try
            Exit While
        End While
    End Sub

    ''' <summary>
    ''' Fetches up to limit rows through DataFillLimit. Notification and thread ending work as in
    ''' StartThreadFill.
    ''' </summary>
    Public Sub StartThreadFillLimit()
        While(True)
            Try
                ' This call passes no username or password, only the procedure, criteria, limit
                ' and channel.
                wsDataset.DataFillLimit(ds, procedure, criteria, limit, channel_id)
                m_MainWindow.ReceiveThread(ds, True, True)

                System.Threading.Thread.Sleep(1000)
            Catch e As Exception
                MessageBox.Show(e.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                If Thread.CurrentThread.IsAlive = True Then Thread.CurrentThread.Abort()
            End Try
            Exit While
        End While
    End Sub

End Class

#If False Then ' Left out of the build: uiMstEmployee is not in this part.
''' <summary>
''' Loads one employee header by ID through uiMstEmployee_OpenRowHeader, then reports to the form
''' through receiveThread. The error handling and thread abort are the same as in clsThread.
''' </summary>
Public Class clsThread_OpenRowEmployee
    Private m_MainWindow As uiMstEmployee
    Private m_Args(1) As Object
    Private m_NotifyMainWindow As NotifyMainWindow
    Private wsDataset As New EMP01HR.wsHRMS.wsHRMS02
    Private channel_id As String
    Private musername As String
    Private mpassword As String
    Private ID As String

    Private limit As Integer
    Private ds As DataSet

    Friend proxyObject As WebProxy

    Private page As Integer
    Private Currpage As Integer

    Public Sub New(ByVal mID As String, ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiMstEmployee, ByVal mchannel_id As String, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)

        m_MainWindow = mainwindow
        wsDataset.Url = url

        If mproxy <> "noproxy" Then
            proxyObject = New WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        channel_id = mchannel_id
        ds = mds
        musername = username
        mpassword = password
        ID = mID
    End Sub

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

    Public Sub StartThreadOpenRowMaster()
        While(True)
            Try
                wsDataset.uiMstEmployee_OpenRowHeader(ds, ID, musername, musername, mpassword)
                m_MainWindow.receiveThread(ds, True, True)

                System.Threading.Thread.Sleep(1000)
            Catch e As Exception
                MessageBox.Show(e.Message)
                m_MainWindow.receiveThread(ds, True, True)
            Finally
                If Thread.CurrentThread.IsAlive = True Then Thread.CurrentThread.Abort()
            End Try
            Exit While
        End While
    End Sub
End Class
#End If

''' <summary>
''' Loads one employee-exit header by ID and reports it to its uiMstEmployeeExit form. The sequence
''' matches the other OpenRow classes: one service call, a notification on success or failure, then
''' the thread is aborted.
''' </summary>
Public Class clsThread_OpenRowEmployeeExit
    Private m_MainWindow As uiMstEmployeeExit
    Private m_Args(1) As Object
    Private m_NotifyMainWindow As NotifyMainWindow
    Private wsDataset As New EMP01HR.wsHRMS.wsHRMS02
    Private channel_id As String
    Private musername As String
    Private mpassword As String
    Private ID As String

    Private limit As Integer
    Private ds As DataSet

    Friend proxyObject As WebProxy

    Private page As Integer
    Private Currpage As Integer

    ''' <summary>
    ''' The setup is the same as in clsThread: the URL, an optional proxy unless "noproxy" is given,
    ''' and the credentials. Here the ID selects the record to open.
    ''' </summary>
    Public Sub New(ByVal mID As String, ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiMstEmployeeExit, ByVal mchannel_id As String, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)

        m_MainWindow = mainwindow
        wsDataset.Url = url

        If mproxy <> "noproxy" Then
            proxyObject = New WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        channel_id = mchannel_id
        ds = mds
        musername = username
        mpassword = password
        ID = mID
    End Sub

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

    Public Sub StartThreadOpenRowMaster()
        While(True)
            Try
                ' The ID is passed as text, exactly as it was given to the constructor.
                wsDataset.uiMstEmployeeExit_OpenRowHeader(ds, ID, musername, musername, mpassword)
                m_MainWindow.receiveThread(ds, True, True)

                System.Threading.Thread.Sleep(1000)
            Catch e As Exception
                MessageBox.Show(e.Message)
                m_MainWindow.receiveThread(ds, True, True)
            Finally
                ' As in clsThread, this ends the thread that runs StartThreadOpenRowMaster,
                ' whether the call succeeded or failed.
                If Thread.CurrentThread.IsAlive = True Then Thread.CurrentThread.Abort()
            End Try
            Exit While
        End While
    End Sub
End Class

#If False Then ' Left out of the build: uiMstEmployeeSalary and uiMstEmployeeTraining are in no part.
''' <summary>
''' Salary variant of the OpenRow pattern, keyed by ID and reporting to a uiMstEmployeeSalary form.
''' </summary>
Public Class clsThread_OpenRowEmployeeSalary
    Private m_MainWindow As uiMstEmployeeSalary
    Private m_Args(1) As Object
    Private m_NotifyMainWindow As NotifyMainWindow
    Private wsDataset As New EMP01HR.wsHRMS.wsHRMS02
    Private channel_id As String
    Private musername As String
    Private mpassword As String
    Private ID As String

    Private limit As Integer
    Private ds As DataSet

    Friend proxyObject As WebProxy

    Private page As Integer
    Private Currpage As Integer

    Public Sub New(ByVal mID As String, ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiMstEmployeeSalary, ByVal mchannel_id As String, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)

        m_MainWindow = mainwindow
        wsDataset.Url = url

        If mproxy <> "noproxy" Then
            proxyObject = New WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        channel_id = mchannel_id
        ds = mds
        musername = username
        mpassword = password
        ID = mID
    End Sub

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

    Public Sub StartThreadOpenRowMaster()
        While(True)
            Try
                wsDataset.uiMstEmployeeSalary_OpenRowHeader(ds, ID, musername, musername, mpassword)
                m_MainWindow.receiveThread(ds, True, True)

                System.Threading.Thread.Sleep(1000)
            Catch e As Exception
                MessageBox.Show(e.Message)
                m_MainWindow.receiveThread(ds, True, True)
            Finally
                If Thread.CurrentThread.IsAlive = True Then Thread.CurrentThread.Abort()
            End Try
            Exit While
        End While
    End Sub
End Class

''' <summary>
''' Training variant of the OpenRow pattern, keyed by ID and reporting to a uiMstEmployeeTraining
''' form.
''' </summary>
Public Class clsThread_OpenRowEmployeeTraining
    Private m_MainWindow As uiMstEmployeeTraining
    Private m_Args(1) As Object
    Private m_NotifyMainWindow As NotifyMainWindow
    Private wsDataset As New EMP01HR.wsHRMS.wsHRMS02
    Private channel_id As String
    Private musername As String
    Private mpassword As String
    Private ID As String

    Private limit As Integer
    Private ds As DataSet

    Friend proxyObject As WebProxy

    Private page As Integer
    Private Currpage As Integer

    Public Sub New(ByVal mID As String, ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiMstEmployeeTraining, ByVal mchannel_id As String, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)

        m_MainWindow = mainwindow
        wsDataset.Url = url

        If mproxy <> "noproxy" Then
            proxyObject = New WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        channel_id = mchannel_id
        ds = mds
        musername = username
        mpassword = password
        ID = mID
    End Sub

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

    Public Sub StartThreadOpenRowMaster()
        While(True)
            Try
                wsDataset.uiMstEmployeeTraining_OpenRowHeader(ds, ID, musername, musername, mpassword)
                m_MainWindow.receiveThread(ds, True, True)

                System.Threading.Thread.Sleep(1000)
            Catch e As Exception
                MessageBox.Show(e.Message)
                m_MainWindow.receiveThread(ds, True, True)
            Finally
                If Thread.CurrentThread.IsAlive = True Then Thread.CurrentThread.Abort()
            End Try
            Exit While
        End While
    End Sub
End Class
#End If

''' <summary>
''' Loads employee shift data for one year and month instead of one ID, then reports to its
''' uiMstEmployeeShift form. The flow is one call, a notification, then the thread is aborted.
''' </summary>
Public Class clsThread_OpenRowEmployeeShift
    Private m_MainWindow As uiMstEmployeeShift
    Private m_Args(1) As Object
    Private m_NotifyMainWindow As NotifyMainWindow
    Private wsDataset As New EMP01HR.wsHRMS.wsHRMS02
    Private channel_id As String
    Private musername As String
    Private mpassword As String
    Private Year As String
    Private Month As String

    Private limit As Integer
    Private ds As DataSet

    Friend proxyObject As WebProxy

    Private page As Integer
    Private Currpage As Integer

    ''' <summary>
    ''' The year and month come in as strings and are stored unchanged. No check happens here, so
    ''' bad values surface only when the service call fails.
    ''' </summary>
    Public Sub New(ByVal mYear As String, ByVal mMonth As String, ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiMstEmployeeShift, ByVal mchannel_id As String, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)

        m_MainWindow = mainwindow
        wsDataset.Url = url

        If mproxy <> "noproxy" Then
            proxyObject = New WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        channel_id = mchannel_id
        ds = mds
        musername = username
        mpassword = password
        Year = mYear
        Month = mMonth
    End Sub

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

    Public Sub StartThreadOpenRowMaster()
        While(True)
            Try
                ' Year and Month go to the service in that order, with no conversion.
                wsDataset.uiMstEmployeeShift_OpenRowHeader(ds, Year, Month, musername, musername, mpassword)
                m_MainWindow.receiveThread(ds, True, True)

                System.Threading.Thread.Sleep(1000)
            Catch e As Exception
                MessageBox.Show(e.Message)
                m_MainWindow.receiveThread(ds, True, True)
            Finally
                If Thread.CurrentThread.IsAlive = True Then Thread.CurrentThread.Abort()
            End Try
            Exit While
        End While
    End Sub
End Class

''' <summary>
''' Loads one reminder header, keyed by an ID that is stored as text but sent as a number.
''' </summary>
Public Class clsThread_OpenRowReminder
    Private m_MainWindow As uiMstEmployeeReminder
    Private m_Args(1) As Object
    Private m_NotifyMainWindow As NotifyMainWindow
    Private wsDataset As New EMP01HR.wsHRMS.wsHRMS02
    Private channel_id As String
    Private musername As String
    Private mpassword As String
    Private ID As String

    Private limit As Integer
    Private ds As DataSet

    Friend proxyObject As WebProxy

    Private page As Integer
    Private Currpage As Integer

    Public Sub New(ByVal mID As String, ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiMstEmployeeReminder, ByVal mchannel_id As String, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)

        m_MainWindow = mainwindow
        wsDataset.Url = url

        If mproxy <> "noproxy" Then
            proxyObject = New WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        channel_id = mchannel_id
        ds = mds
        musername = username
        mpassword = password
        ID = mID
    End Sub

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

    Public Sub StartThreadOpenRowMaster()
        While(True)
            Try
                ' CInt turns the stored ID into an Integer, for example "42" becomes 42.
                ' Non-numeric text throws inside the Try, so the error is shown and the form is
                ' still notified.
                wsDataset.uiMstEmployeeReminder_OpenRowHeader(ds, CInt(ID), musername, musername, mpassword)
                m_MainWindow.receiveThread(ds, True, True)

                System.Threading.Thread.Sleep(1000)
            Catch e As Exception
                MessageBox.Show(e.Message)
                m_MainWindow.receiveThread(ds, True, True)
            Finally
                ' As in the other classes, this ends the worker thread on both the success and the
                ' failure path.
                If Thread.CurrentThread.IsAlive = True Then Thread.CurrentThread.Abort()
            End Try
            Exit While
        End While
    End Sub
End Class
