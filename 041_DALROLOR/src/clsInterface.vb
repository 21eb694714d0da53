' Fills DataTables and combo boxes from a web service, and runs service fills on worker threads.
' clsDataFiller keeps the connection settings (service URL, optional proxy and credentials). It
' builds combo sources whose first row is a placeholder with value "0". clsThread carries the
' parameters of one request. It calls the service's DataFill, DataFillLimit or DataFillPage and
' hands the DataSet back through clsDataFiller.ReceiveThread, which stores it with the finish and
' worker flags. Build clsThread with the limit constructor before StartThreadFillLimit and with
' the page constructor before StartThreadFillPage.
Imports Microsoft.Reporting.WinForms
Partial Public Class clsDataFiller

    Public mDSN As String
    Public wsDataset As New td03bd.wsTD03BD
    Public proxyObject As System.Net.WebProxy
    Public mdataset As DataSet

    Private WithEvents fLoadingIndicator As New frmLoading
    ''' <summary>
    ''' The worker and finish flags start as True and False; ReceiveThread overwrites them, and
    ''' every shown caller passes True for both.
    ''' </summary>
    Private worker As Boolean = True
    Private finish As Boolean = False
    Private objThreadClass As clsThread
    Private objNewThread As Threading.Thread

    ''' <summary>
    ''' The raw proxy strings are kept next to proxyObject and match the proxy parameters that
    ''' clsThread's constructors take.
    ''' </summary>
    Public mproxy, mproxyip, mproxyport As String
    Public musername As String
    Public mpassword As String

    ''' <summary>
    ''' "noproxy" leaves the service's default proxy in place. Otherwise the port string is
    ''' converted with CType, so "3128" becomes 3128, and text that is not a number throws here.
    ''' </summary>
    Public Sub New(ByVal dsn As String, ByVal url As String, ByVal proxy As String, ByVal proxyip As String, ByVal proxyport As String, ByVal username As String, ByVal password As String)
        mDSN = dsn
        wsDataset.Url = url

        mproxy = proxy
        mproxyip = proxyip
        mproxyport = proxyport

        musername = username
        mpassword = password

        If Not proxy = "noproxy" Then
            proxyObject = New System.Net.WebProxy(proxyip, CType(proxyport, Integer))
            ' Requests to local addresses go direct instead of through the proxy.
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If
    End Sub

    ''' <summary>
    ''' Replaces whatever table the caller passed with a new table of two String columns, both named
    ''' by the caller. If procedure is empty, the table holds only the placeholder row. The function
    ''' returns True in every case that does not throw.
    ''' </summary>
    Public Function DataFillForCombo(ByVal valuemember As String, ByVal displaymember As String, ByRef datatable As DataTable, ByVal procedure As String, ByVal criteria As String, Optional ByVal channel_id As String = "", Optional ByVal message As String = "") As Boolean

        datatable = New DataTable()
        datatable.Columns.Clear()
        datatable.Columns.Add(New DataColumn(valuemember, GetType(String)))
        datatable.Columns.Add(New DataColumn(displaymember, GetType(String)))
        ' Rows added later without a value for these columns get "0".
        datatable.Columns(valuemember).DefaultValue = "0"
        datatable.Columns(displaymember).DefaultValue = "0"

        Dim dr As DataRow = datatable.NewRow

        dr(valuemember) = "0"
        dr(displaymember) = " -- PILIH -- "

        ' The placeholder goes in at index 0 before the fill, so it is already present when
        ' DataFill adds the fetched rows.
        datatable.Rows.InsertAt(dr, 0)

        If Not procedure = "" Then
            Me.DataFill(datatable, procedure, criteria, channel_id, message)

        End If

        Return True
    End Function

    ''' <summary>
    ''' Unlike DataFillForCombo, this reuses the caller's table. Clear removes rows but keeps
    ''' columns, so the table must already exist and have the valuemember and displaymember columns,
    ''' or the placeholder assignment throws.
    ''' </summary>
    Public Function ComboFill(ByRef combobox As Windows.Forms.ComboBox, ByVal valuemember As String, ByVal displaymember As String _
                                        , ByRef datatable As DataTable, ByVal procedure As String, ByVal criteria As String _
                                        , Optional ByVal channel_id As String = "", Optional ByVal message As String = "") As Boolean

        datatable.Clear()

        Dim dr As DataRow = datatable.NewRow

        dr(valuemember) = "0"
        dr(displaymember) = " -- PILIH -- "

        datatable.Rows.InsertAt(dr, 0)


        If Not procedure = "" Then
            Me.DataFill(datatable, procedure, criteria, channel_id, message)

        End If

        ' The combo is bound only after the placeholder and fill are done. ValueMember and
        ' DisplayMember must name columns of the bound table.
        combobox.DataSource = datatable
        combobox.ValueMember = valuemember
        combobox.DisplayMember = displaymember


        Return True
    End Function

    ''' <summary>
    ''' Binds a table that is already filled, without clearing it. With withOption set, the
    ''' placeholder is inserted at the top, so calling this twice on the same table adds two
    ''' placeholder rows.
    ''' </summary>
    Public Function ComboLink(ByRef combobox As Windows.Forms.ComboBox, ByVal valuemember As String, ByVal displaymember As String _
                                         , ByRef datatable As DataTable, ByVal withOption As Boolean) As Boolean

        If withOption Then
            Dim dr As DataRow = datatable.NewRow

            dr(valuemember) = "0"
            dr(displaymember) = " -- PILIH -- "

            datatable.Rows.InsertAt(dr, 0)
        End If

        combobox.DataSource = datatable
        combobox.ValueMember = valuemember
        combobox.DisplayMember = displaymember

        Return True
    End Function


    ''' <summary>
    ''' Called from the worker thread by clsThread. It only assigns fields and touches no control,
    ''' and there is no locking around these writes.
    ''' </summary>
    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)

        mdataset = mds
        finish = mfinish
        worker = mworker

    End Sub


End Class
''' <summary>
''' Runs one web service fill for clsDataFiller. The constructor fixes the procedure, criteria,
''' channel, credentials and either a row limit or page numbers, and a StartThread method is meant
''' to run as a thread's entry point.
''' </summary>
Public Class clsThread
    Private m_MainWindow As clsDataFiller
    Private m_Args As Object() = New Object(1) {}
    Private m_NotifyMainWindow As NotifyMainWindow
    Private wsDataset As New td03bd.wsTD03BD
    Private procedure As String
    Private criteria As String
    Private channel_id As String
    Private musername As String
    Private mpassword As String
    Private limit As Integer
    Private ds As DataSet
    Friend proxyObject As System.Net.WebProxy
    Private page As Integer
    Private Currpage As Integer

    ''' <summary>
    ''' Same signature as clsDataFiller.ReceiveThread.
    ''' </summary>
    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

    ''' <summary>
    ''' Returns a new, empty table with 17 columns and their default values. bon_date defaults to
    ''' DBNull, so rows added without a date stay null rather than getting a date.
    ''' </summary>
    Private Function CreateTblTrnSalesPOS() As DataTable
        Dim dt As New DataTable
        dt.Columns.Clear()

        dt.Columns.Add(New DataColumn("bondetil_subtotal", GetType(Decimal)))
        dt.Columns.Add(New DataColumn("iteminventory_assid", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventory_id", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventory_name", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventory_namereceipi", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventoryunit_id", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventoryunit_idreceipi", GetType(String)))
        dt.Columns.Add(New DataColumn("paym_gross", GetType(Decimal)))
        dt.Columns.Add(New DataColumn("paym_nettsales", GetType(Decimal)))
        dt.Columns.Add(New DataColumn("qty", GetType(Decimal)))
        dt.Columns.Add(New DataColumn("qtyreceipi", GetType(Decimal)))
        dt.Columns.Add(New DataColumn("region_id", GetType(String)))
        dt.Columns.Add(New DataColumn("branch_id", GetType(String)))
        dt.Columns.Add(New DataColumn("bon_date", GetType(Date)))
        dt.Columns.Add(New DataColumn("branch_name", GetType(String)))
        dt.Columns.Add(New DataColumn("bondetil_subtotalbybranch", GetType(Decimal)))
        dt.Columns.Add(New DataColumn("grandtotal", GetType(Decimal)))

        dt.Columns("bondetil_subtotal").DefaultValue = 0
        dt.Columns("iteminventory_assid").DefaultValue = 0
        dt.Columns("iteminventory_id").DefaultValue = ""
        dt.Columns("iteminventory_name").DefaultValue = ""
        dt.Columns("iteminventory_namereceipi").DefaultValue = 0
        dt.Columns("iteminventoryunit_id").DefaultValue = "0"
        dt.Columns("iteminventoryunit_idreceipi").DefaultValue = 0
        dt.Columns("paym_gross").DefaultValue = 0
        dt.Columns("paym_nettsales").DefaultValue = 0
        dt.Columns("qty").DefaultValue = 0
        dt.Columns("qtyreceipi").DefaultValue = 0
        dt.Columns("region_id").DefaultValue = 0
        dt.Columns("branch_id").DefaultValue = 0
        dt.Columns("bon_date").DefaultValue = DBNull.Value
        dt.Columns("branch_name").DefaultValue = "0"
        dt.Columns("bondetil_subtotalbybranch").DefaultValue = 0
        dt.Columns("grandtotal").DefaultValue = 0

        Return dt
    End Function

    ''' <summary>
    ''' The limit constructor, for StartThreadFillLimit; page and Currpage stay 0. The proxy setup
    ''' matches clsDataFiller's.
    ''' </summary>
    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As clsDataFiller, ByVal mprocedure As String, ByVal mcriteria As String, ByVal mchannel_id As String, ByVal mlimit As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)


        m_MainWindow = mainwindow
        wsDataset.Url = url

        If Not mproxy = "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CType(mproxyport, Integer))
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
    ''' The page constructor, for StartThreadFillPage; limit stays 0. mCurrPage is stored in
    ''' Currpage and mPage in page, and they go to DataFillPage in that order.
    ''' </summary>
    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As clsDataFiller, ByVal mprocedure As String, ByVal mcriteria As String, ByVal mchannel_id As String, ByVal mCurrPage As Integer, ByVal mPage As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)


        m_MainWindow = mainwindow
        wsDataset.Url = url

        If Not mproxy = "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CType(mproxyport, Integer))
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
    ''' <summary>
    ''' Makes one pass. On success the filled ds is handed back and the thread sleeps one second. On
    ''' an exception the message is shown and ReceiveThread is still called, so the caller sees
    ''' finish as True either way.
    ''' </summary>
    Public Sub StartThreadFill()
        While (True)
            Try
                wsDataset.DataFill(ds, procedure, criteria, channel_id, musername, musername, mpassword)
                m_MainWindow.ReceiveThread(ds, True, True)
                Threading.Thread.Sleep(1000)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                ' Abort raises ThreadAbortException on this thread, which ends it from the Finally
                ' block.
                If Threading.Thread.CurrentThread.IsAlive Then
                    Threading.Thread.CurrentThread.Abort()
                End If
            End Try
            Exit While
        End While
    End Sub
    ''' <summary>
    ''' There is no Try and no Exit While here. The fill repeats every second, with ReceiveThread
    ''' called after each pass, until the thread is stopped. A service exception leaves the method
    ''' without a final ReceiveThread call.
    ''' </summary>
    Public Sub StartThreadFillLimit()
        While (True)
            wsDataset.DataFillLimit(ds, procedure, criteria, limit, channel_id, musername, musername, mpassword)
            m_MainWindow.ReceiveThread(ds, True, True)
            Threading.Thread.Sleep(1000)
        End While
    End Sub
    ''' <summary>
    ''' Same single-pass flow as StartThreadFill, but it asks the service for the page given by
    ''' Currpage and page.
    ''' </summary>
    Public Sub StartThreadFillPage()
        While (True)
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
            Exit While
        End While
    End Sub

End Class
