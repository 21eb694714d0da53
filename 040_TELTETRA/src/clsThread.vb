' Runs one web-service fetch on a worker thread and hands the filled DataSet back to a
' clsDataFiller through ReceiveThread. One constructor stores a row limit, the other a current
' page and a page size; the caller then runs the matching StartThread method on a thread. The
' service client gets its URL and an optional proxy once, in the constructor. Each StartThread
' method notifies the receiver after either success or failure, then aborts its own thread, so its
' While loop body does not repeat.
Imports System.Threading

Public Class clsThread
    ''' <summary>
    ''' Receiver of the result; ReceiveThread is called on it directly from the worker thread.
    ''' </summary>
    Private m_MainWindow As clsDataFiller
    Private m_Args() As Object = New Object(1) {}
    Private m_NotifyMainWindow As NotifyMainWindow
    ''' <summary>
    ''' Each instance has its own service client, so the URL and proxy set here affect only this
    ''' fetch.
    ''' </summary>
    Private wsDataset As New wsDalvoRio.wsDalvoRio
    Private procedure As String
    Private criteria As String
    Private channel_id As String
    Private musername As String
    Private mpassword As String
    ''' <summary>
    ''' Set only by the first constructor and read only by StartThreadFillLimit.
    ''' </summary>
    Private limit As Integer
    Private ds As DataSet
    Friend proxyObject As System.Net.WebProxy
    ''' <summary>
    ''' Page and current page are set only by the paging constructor and read only by
    ''' StartThreadFillPage.
    ''' </summary>
    Private page As Integer
    Private Currpage As Integer

    ''' <summary>
    ''' Builds an empty 17-column table. With these defaults, a row added without values gets 0 in
    ''' its numeric columns, "" in most string columns and DBNull in bon_date. The string columns
    ''' iteminventory_assid, iteminventory_namereceipi and iteminventoryunit_idreceipi are given 0,
    ''' which they hold as the text "0".
    ''' </summary>
    Private Function CreateTblTrnSalesPOS() As DataTable

        Dim tbl1 As New DataTable

        tbl1.Columns.Clear()

        tbl1.Columns.Add(New DataColumn("bondetil_subtotal", GetType(System.Decimal)))
        tbl1.Columns.Add(New DataColumn("iteminventory_assid", GetType(System.String)))
        tbl1.Columns.Add(New DataColumn("iteminventory_id", GetType(System.String)))
        tbl1.Columns.Add(New DataColumn("iteminventory_name", GetType(System.String)))
        tbl1.Columns.Add(New DataColumn("iteminventory_namereceipi", GetType(System.String)))
        tbl1.Columns.Add(New DataColumn("iteminventoryunit_id", GetType(System.String)))
        tbl1.Columns.Add(New DataColumn("iteminventoryunit_idreceipi", GetType(System.String)))
        tbl1.Columns.Add(New DataColumn("paym_gross", GetType(System.Decimal)))
        tbl1.Columns.Add(New DataColumn("paym_nettsales", GetType(System.Decimal)))
        tbl1.Columns.Add(New DataColumn("qty", GetType(System.Decimal)))
        tbl1.Columns.Add(New DataColumn("qtyreceipi", GetType(System.Decimal)))
        tbl1.Columns.Add(New DataColumn("region_id", GetType(System.String)))
        tbl1.Columns.Add(New DataColumn("branch_id", GetType(System.String)))
        tbl1.Columns.Add(New DataColumn("bon_date", GetType(System.DateTime)))
        tbl1.Columns.Add(New DataColumn("branch_name", GetType(System.String)))
        tbl1.Columns.Add(New DataColumn("bondetil_subtotalbybranch", GetType(System.Decimal)))
        tbl1.Columns.Add(New DataColumn("grandtotal", GetType(System.Decimal)))

        tbl1.Columns("bondetil_subtotal").DefaultValue = 0
        tbl1.Columns("iteminventory_assid").DefaultValue = 0
        tbl1.Columns("iteminventory_id").DefaultValue = ""
        tbl1.Columns("iteminventory_name").DefaultValue = ""
        tbl1.Columns("iteminventory_namereceipi").DefaultValue = 0
        tbl1.Columns("iteminventoryunit_id").DefaultValue = "0"
        tbl1.Columns("iteminventoryunit_idreceipi").DefaultValue = 0
        tbl1.Columns("paym_gross").DefaultValue = 0
        tbl1.Columns("paym_nettsales").DefaultValue = 0
        tbl1.Columns("qty").DefaultValue = 0
        tbl1.Columns("qtyreceipi").DefaultValue = 0
        tbl1.Columns("region_id").DefaultValue = ""
        tbl1.Columns("branch_id").DefaultValue = ""
        tbl1.Columns("bon_date").DefaultValue = DBNull.Value
        tbl1.Columns("branch_name").DefaultValue = ""
        tbl1.Columns("bondetil_subtotalbybranch").DefaultValue = 0
        tbl1.Columns("grandtotal").DefaultValue = 0

        Return tbl1

    End Function

    ''' <summary>
    ''' Limit variant. Any mproxy other than exactly "noproxy" turns the proxy on, and a non-numeric
    ''' mproxyport makes CInt throw. BypassProxyOnLocal sends local addresses directly.
    ''' </summary>
    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As clsDataFiller, ByVal mprocedure As String, ByVal mcriteria As String, ByVal mchannel_id As String, ByVal mlimit As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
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
        ds = mds
        limit = mlimit
        musername = username
        mpassword = password
    End Sub
    ''' <summary>
    ''' Paging variant: mCurrPage comes before mPage in the argument list, and limit stays 0.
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
    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

    Public Sub StartThreadFill()
        While True
            Try
                wsDataset.DataFill(ds, procedure, criteria, channel_id, musername, musername, mpassword)
                ' Both flags are True here and in the Catch, so the receiver cannot tell success
                ' from failure by them. On failure, ds holds whatever the service left in it.
                m_MainWindow.ReceiveThread(ds, True, True)
                Thread.Sleep(1000)
            Catch ex As Exception
                ' The message box is shown from the worker thread and blocks it until dismissed;
                ' only then is the receiver notified.
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                ' The Finally runs after either path and ends the thread, so the loop does not run
                ' a second time. The one-second Sleep only delays that end.
                If (Thread.CurrentThread.IsAlive) Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub
    Public Sub StartThreadFillPage()
        While True
            Try
                ' Currpage and page are passed in that order, after the criteria.
                wsDataset.DataFillPage(ds, procedure, criteria, Currpage, page, channel_id, musername, musername, mpassword)
                m_MainWindow.ReceiveThread(ds, True, True)
                Thread.Sleep(1000)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                If (Thread.CurrentThread.IsAlive) Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub
    Public Sub StartThreadFillLimit()
        While True
            Try
                ' Unlike the other two fetches, this one sends no credentials.
                wsDataset.DataFillLimit(ds, procedure, criteria, limit, channel_id)
                m_MainWindow.ReceiveThread(ds, True, True)
                Thread.Sleep(1000)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                If (Thread.CurrentThread.IsAlive) Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub
End Class
