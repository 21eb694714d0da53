' Runs one wsPegawai data fetch on a worker thread and hands the DataSet back to a window object.
' A constructor stores the service address, an optional proxy, the procedure, criteria, channel id
' and credentials, plus either a row limit or two paging numbers. The caller then starts one of
' the three StartThreadFill methods on a thread. Each method calls its matching service method
' with ds and passes ds to the window's ReceiveThread, whether or not the call threw. It then
' aborts its own thread.
Imports System.Threading
Imports System.Net
Imports System.Web.Services.Protocols
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient
Imports System.io
Imports System.text
Public Class clsThread
    'Variables used by this class
    Private m_MainWindow As Object
    Private m_Args(1) As Object
    Private m_NotifyMainWindow As NotifyMainWindow
    Private wsDataset As New HRDPEGAWAIRPTWS.wsReport.wsPegawai
    Private procedure As String
    Private criteria As String
    Private channel_id As String
    Private musername As String
    Private mpassword As String
    ''' <summary>
    ''' Only the first constructor sets limit. After the paging constructor it stays 0, and
    ''' StartThreadFillLimit would send 0.
    ''' </summary>
    Private limit As Int32
    Private ds As DataSet = New DataSet
    Friend proxyObject As WebProxy
    ''' <summary>
    ''' page and Currpage are set only by the paging constructor and stay 0 after the other one.
    ''' </summary>
    Private page As Integer
    Private Currpage As Integer

    ''' <summary>
    ''' Builds an empty 17-column table of amounts, item fields and branch fields, and gives every
    ''' column a default so a row made with NewRow starts filled instead of DBNull. Numeric 0
    ''' defaults given to String columns are converted to the column type on assignment, so those
    ''' columns start as the text "0".
    ''' </summary>
    Private Function CreateTblTrnSalesPOS() As DataTable
        Dim tbl As DataTable = New DataTable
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
        tbl.Columns.Add(New DataColumn("bon_date", GetType(Date)))
        tbl.Columns.Add(New DataColumn("branch_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("bondetil_subtotalbybranch", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("grandtotal", GetType(Decimal)))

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
        tbl.Columns("region_id").DefaultValue = 0
        tbl.Columns("branch_id").DefaultValue = 0
        ' bon_date is the one column defaulting to DBNull, so a new row has no date until one is
        ' set.
        tbl.Columns("bon_date").DefaultValue = DBNull.Value
        tbl.Columns("branch_name").DefaultValue = "0"
        tbl.Columns("bondetil_subtotalbybranch").DefaultValue = 0
        tbl.Columns("grandtotal").DefaultValue = 0

        Return tbl
    End Function

    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As Object, ByVal mprocedure As String, ByVal mcriteria As String, _
                   ByVal mchannel_id As String, ByVal mlimit As Int32, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, _
                   ByVal username As String, ByVal password As String)

        m_MainWindow = mainwindow
        wsDataset.Url = url
        ' Any mproxy text other than exactly "noproxy" turns the proxy on. CInt turns "8080" into
        ' port 8080 but throws an InvalidCastException on non-numeric text such as "". Local
        ' addresses skip the proxy.
        If mproxy <> "noproxy" Then
            proxyObject = New WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If
        ' This is a process-wide setting: service points created afterwards send request bodies
        ' without waiting for a 100-Continue reply.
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
    ''' This paging overload stores Currpage and page for StartThreadFillPage instead of a limit.
    ''' Unlike the other overload, it leaves Expect100Continue as it is.
    ''' </summary>
    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As Object, ByVal mprocedure As String, ByVal mcriteria As String, _
                  ByVal mchannel_id As String, ByVal mCurrPage As Integer, ByVal mPage As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, _
                  ByVal username As String, ByVal password As String)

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
        page = mPage
        Currpage = mCurrPage
        ds = mds
        musername = username
        mpassword = password
    End Sub

    ''' <summary>
    ''' Thread entry point for the plain fill, which sends procedure, criteria and channel id with
    ''' the stored credentials.
    ''' </summary>
    Public Sub StartThreadFill()
        Do
            Try
                wsDataset.DataFill(ds, procedure, criteria, channel_id, musername, musername, mpassword)

                ' Both flags are True here and in the Catch, so ReceiveThread gets the same
                ' arguments whether the fetch worked or not.
                m_MainWindow.ReceiveThread(ds, True, True)
                Thread.Sleep(1000)

            Catch ex As Exception
                ' The error text is shown from this worker thread. ds then goes to the window in
                ' whatever state the failed call left it.
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                ' Aborting the running thread ends the Do loop after a single pass, however the
                ' Try finished.
                If Thread.CurrentThread.IsAlive Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        Loop While True
    End Sub

    Public Sub StartThreadFillLimit()
        Do
            Try
                ' Same flow as StartThreadFill, with the stored limit added.
                wsDataset.DataFillLimit(ds, procedure, criteria, limit, channel_id, musername, musername, mpassword)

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
        Loop While True
    End Sub

    Public Sub StartThreadFillPage()
        Do
            Try
                ' Same flow again, passing Currpage and page.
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
        Loop While True
    End Sub

    ''' <summary>
    ''' The parameters mirror the ReceiveThread calls: the data set, then two flags that are always
    ''' True here.
    ''' </summary>
    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

End Class
