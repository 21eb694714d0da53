' Runs one call to the wsAbsensi web service on a worker thread and hands the resulting DataSet
' back to a clsDataFiller window. A constructor stores the endpoint, an optional proxy, the query
' arguments and the credentials. The caller then runs the Start method that matches the
' constructor it used: StartThreadFill or StartThreadFillLimit after the first constructor,
' StartThreadFillPage after the second. Each Start method calls the service, then calls
' ReceiveThread, and ends its own thread in its Finally block.
Imports System.Windows.Forms
Imports System.Threading
Imports System.Net.Mail

Public Class clsThread

    Private m_MainWindow As clsDataFiller
    ''' <summary>
    ''' New Object(1) allocates two slots, at indexes 0 and 1.
    ''' </summary>
    Private m_Args() As Object = New Object(1) {}
    Private m_NotifyMainWindow As NotifyMainWindow
    Private wsDataset As New wsReportAbs.wsAbsensi
    Private procedure As String
    Private criteria As String
    Private channel_id As String
    Private musername As String
    Private mpassword As String
    Private limit As Integer
    ''' <summary>
    ''' Starts as an empty DataSet, but both constructors replace it with the caller's instance. The
    ''' service call and ReceiveThread therefore both work on the object the caller passed in.
    ''' </summary>
    Dim ds As New DataSet
    Friend proxyObject As System.Net.WebProxy
    ''' <summary>
    ''' page and Currpage are set only by the paging constructor. With the other constructor they
    ''' stay 0.
    ''' </summary>
    Private page As Integer
    Private Currpage As Integer
    ''' <summary>
    ''' Builds an empty 17-column table of item, unit, quantity, payment, region, branch, date and
    ''' total fields. Rows added later take the defaults set below for any column left unset, and
    ''' bon_date defaults to DBNull rather than a date.
    ''' </summary>
    Private Function CreateTblTrnSalesPOS() As DataTable
        Dim SourceTable As New DataTable
        SourceTable.Columns.Clear()
        SourceTable.Columns.Add(New DataColumn("bondetil_subtotal", GetType(Decimal)))
        SourceTable.Columns.Add(New DataColumn("iteminventory_assid", GetType(String)))
        SourceTable.Columns.Add(New DataColumn("iteminventory_id", GetType(String)))
        SourceTable.Columns.Add(New DataColumn("iteminventory_name", GetType(String)))
        SourceTable.Columns.Add(New DataColumn("iteminventory_namereceipi", GetType(String)))
        SourceTable.Columns.Add(New DataColumn("iteminventoryunit_id", GetType(String)))
        SourceTable.Columns.Add(New DataColumn("iteminventoryunit_idreceipi", GetType(String)))
        SourceTable.Columns.Add(New DataColumn("paym_gross", GetType(Decimal)))
        SourceTable.Columns.Add(New DataColumn("paym_nettsales", GetType(Decimal)))
        SourceTable.Columns.Add(New DataColumn("qty", GetType(Decimal)))
        SourceTable.Columns.Add(New DataColumn("qtyreceipi", GetType(Decimal)))
        SourceTable.Columns.Add(New DataColumn("region_id", GetType(String)))
        SourceTable.Columns.Add(New DataColumn("branch_id", GetType(String)))
        SourceTable.Columns.Add(New DataColumn("bon_date", GetType(Date)))
        SourceTable.Columns.Add(New DataColumn("branch_name", GetType(String)))
        SourceTable.Columns.Add(New DataColumn("bondetil_subtotalbybranch", GetType(Decimal)))
        SourceTable.Columns.Add(New DataColumn("grandtotal", GetType(Decimal)))
        SourceTable.Columns.Item("bondetil_subtotal").DefaultValue = 0
        SourceTable.Columns.Item("iteminventory_assid").DefaultValue = 0
        SourceTable.Columns.Item("iteminventory_id").DefaultValue = ""
        SourceTable.Columns.Item("iteminventory_name").DefaultValue = ""
        SourceTable.Columns.Item("iteminventory_namereceipi").DefaultValue = 0
        SourceTable.Columns.Item("iteminventoryunit_id").DefaultValue = "0"
        SourceTable.Columns.Item("iteminventoryunit_idreceipi").DefaultValue = 0
        SourceTable.Columns.Item("paym_gross").DefaultValue = 0
        SourceTable.Columns.Item("paym_nettsales").DefaultValue = 0
        SourceTable.Columns.Item("qty").DefaultValue = 0
        SourceTable.Columns.Item("qtyreceipi").DefaultValue = 0
        SourceTable.Columns.Item("region_id").DefaultValue = 0
        SourceTable.Columns.Item("branch_id").DefaultValue = 0
        SourceTable.Columns.Item("bon_date").DefaultValue = DBNull.Value
        SourceTable.Columns.Item("branch_name").DefaultValue = "0"
        SourceTable.Columns.Item("bondetil_subtotalbybranch").DefaultValue = 0
        SourceTable.Columns.Item("grandtotal").DefaultValue = 0
        Return SourceTable
    End Function
    ''' <summary>
    ''' Constructor for the DataFill and DataFillLimit runs. It sets limit but leaves page and
    ''' Currpage at 0.
    ''' </summary>
    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As clsDataFiller, ByVal mprocedure As String, ByVal mcriteria As String, ByVal mchannel_id As String, ByVal mlimit As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        m_MainWindow = mainwindow
        wsDataset.Url = url
        ' Any mproxy value other than "noproxy" sends calls through a proxy at mproxyip and
        ' mproxyport, and local addresses bypass that proxy. CInt throws if the port text is not
        ' numeric, so a blank port with the proxy enabled fails here.
        If mproxy <> "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If
        ' This is a process-wide setting. From this point on, HTTP POSTs send their body at once
        ' instead of first waiting for a 100-Continue reply, and that applies to every request in
        ' the process, not only to this service.
        System.Net.ServicePointManager.Expect100Continue = False
        procedure = mprocedure
        criteria = mcriteria
        channel_id = mchannel_id
        ds = mds
        limit = mlimit
        musername = username
        mpassword = password
    End Sub
    ''' <summary>
    ''' Constructor for the DataFillPage run. It sets Currpage and page but leaves limit at 0, and
    ''' it does not touch the Expect100Continue setting.
    ''' </summary>
    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As clsDataFiller, ByVal mprocedure As String, ByVal mcriteria As String, ByVal mchannel_id As String, ByVal mCurrPage As Integer, ByVal mPage As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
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
    ''' <summary>
    ''' Meant to be a worker thread's entry point. It calls DataFill, passes ds to the window with
    ''' both flags True, and pauses one second before the Finally block runs.
    ''' </summary>
    Public Sub StartThreadFill()
        Do While (True)
            Try
                wsDataset.DataFill(ds, procedure, criteria, channel_id, musername, musername, mpassword)
                m_MainWindow.ReceiveThread(ds, True, True)
                System.Threading.Thread.Sleep(1000)

                'Trying to kill the thread
            Catch ex As Exception
                ' On any failure the message is shown and ReceiveThread is still called with the
                ' same flags, so the window is notified either way. In that case ds holds whatever
                ' the failed call left in it.
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                ' CurrentThread is the thread running this method, so the check holds and Abort is
                ' requested as the Finally block runs. The exception that follows leaves the Do
                ' loop, so it gets no second pass.
                If System.Threading.Thread.CurrentThread.IsAlive Then
                    System.Threading.Thread.CurrentThread.Abort()
                End If
            End Try
        Loop
    End Sub
    Public Sub StartThreadFillLimit()
        Do While (True)
            Try
                ' Same pattern as StartThreadFill, except that DataFillLimit also receives the row
                ' limit set by the first constructor.
                wsDataset.DataFillLimit(ds, procedure, criteria, limit, channel_id, musername, musername, mpassword)
                m_MainWindow.ReceiveThread(ds, True, True)
                System.Threading.Thread.Sleep(1000)

                'Trying to kill the thread
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                If System.Threading.Thread.CurrentThread.IsAlive Then
                    System.Threading.Thread.CurrentThread.Abort()
                End If
            End Try
        Loop
    End Sub
    Public Sub StartThreadFillPage()
        Do While (True)
            Try
                ' Sends Currpage and page from the paging constructor. If the object was built
                ' with the other constructor, both values are 0.
                wsDataset.DataFillPage(ds, procedure, criteria, Currpage, page, channel_id, musername, musername, mpassword)
                m_MainWindow.ReceiveThread(ds, True, True)
                System.Threading.Thread.Sleep(1000)

                'Trying to kill the thread
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                If System.Threading.Thread.CurrentThread.IsAlive Then
                    System.Threading.Thread.CurrentThread.Abort()
                End If
            End Try
        Loop
    End Sub
    ''' <summary>
    ''' Its parameters mirror the three arguments that ReceiveThread receives: the dataset, a finish
    ''' flag and a worker flag.
    ''' </summary>
    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)
End Class
