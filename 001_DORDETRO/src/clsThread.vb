''' <summary>
''' Fetches data from the HRMS web service and hands the DataSet back to a clsDataFiller. A
''' constructor stores the service URL, an optional proxy, the procedure name, criteria, channel,
''' credentials and either a row limit or paging values. One of the three Start methods is then run,
''' and each calls a different service fill method with those stored fields. Every Start method
''' calls m_MainWindow.ReceiveThread(ds, True, True) whether the service call succeeded or threw,
''' and its Finally block aborts the current thread, so the While loop completes only one pass.
''' </summary>
Public Class clsThread
    Private m_MainWindow As clsDataFiller
    Private m_Args As Object() = New Object(1) {}
    Private m_NotifyMainWindow As NotifyMainWindow
    ''' <summary>
    ''' Service client used by all three Start methods; its Url and Proxy are set once, in whichever
    ''' constructor runs.
    ''' </summary>
    Private wsDataset As New wsHRMS.wsHRMS02
    ''' <summary>
    ''' Request parameters copied from the constructor and passed unchanged to the service call.
    ''' </summary>
    Private procedure, criteria, channel_id As String
    Private musername As String
    Private mpassword As String

    ''' <summary>
    ''' Set only by the limit constructor; it stays 0 when the paging constructor is used.
    ''' </summary>
    Private limit As Integer
    Private ds As DataSet

    Friend proxyObject As Net.WebProxy

    ''' <summary>
    ''' Set only by the paging constructor; both stay 0 under the limit constructor.
    ''' </summary>
    Private page, Currpage As Integer

    ''' <summary>
    ''' Builds an empty table with 17 typed columns for sales detail rows, so that a row added
    ''' without values gets 0 in numeric columns, an empty string in most text columns and DBNull in
    ''' bon_date.
    ''' </summary>
    Private Function CreateTblTrnSalesPOS() As DataTable

        Dim MTable As DataTable = New DataTable
        MTable.Columns.Clear()

        MTable.Columns.Add(New DataColumn("bondetil_subtotal", GetType(System.Decimal)))
        MTable.Columns.Add(New DataColumn("iteminventory_assid", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("iteminventory_id", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("iteminventory_name", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("iteminventory_namereceipi", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("iteminventoryunit_id", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("iteminventoryunit_idreceipi", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("paym_gross", GetType(System.Decimal)))
        MTable.Columns.Add(New DataColumn("paym_nettsales", GetType(System.Decimal)))
        MTable.Columns.Add(New DataColumn("qty", GetType(System.Decimal)))
        MTable.Columns.Add(New DataColumn("qtyreceipi", GetType(System.Decimal)))
        MTable.Columns.Add(New DataColumn("region_id", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("branch_id", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("bon_date", GetType(System.DateTime)))
        MTable.Columns.Add(New DataColumn("branch_name", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("bondetil_subtotalbybranch", GetType(System.Decimal)))
        MTable.Columns.Add(New DataColumn("grandtotal", GetType(System.Decimal)))

        MTable.Columns("bondetil_subtotal").DefaultValue = 0
        ' iteminventory_assid is a String column, so the integer default is converted and new rows
        ' hold the text "0"; the same holds for iteminventory_namereceipi and
        ' iteminventoryunit_idreceipi below.
        MTable.Columns("iteminventory_assid").DefaultValue = 0
        MTable.Columns("iteminventory_id").DefaultValue = ""
        MTable.Columns("iteminventory_name").DefaultValue = ""
        MTable.Columns("iteminventory_namereceipi").DefaultValue = 0
        MTable.Columns("iteminventoryunit_id").DefaultValue = "0"
        MTable.Columns("iteminventoryunit_idreceipi").DefaultValue = 0
        MTable.Columns("paym_gross").DefaultValue = 0
        MTable.Columns("paym_nettsales").DefaultValue = 0
        MTable.Columns("qty").DefaultValue = 0
        MTable.Columns("qtyreceipi").DefaultValue = 0
        MTable.Columns("region_id").DefaultValue = ""
        MTable.Columns("branch_id").DefaultValue = ""
        ' DBNull rather than a date, so a row created without bon_date reads as null instead of
        ' some fixed date.
        MTable.Columns("bon_date").DefaultValue = System.DBNull.Value
        MTable.Columns("branch_name").DefaultValue = ""
        MTable.Columns("bondetil_subtotalbybranch").DefaultValue = 0
        MTable.Columns("grandtotal").DefaultValue = 0
        Return MTable
    End Function

    ''' <summary>
    ''' Limit constructor, supplying limit for StartThreadFillLimit. Any mproxy other than "noproxy"
    ''' builds a WebProxy from mproxyip and mproxyport; CInt throws if the port text is not numeric,
    ''' before the request fields are stored. BypassProxyOnLocal lets local addresses skip the
    ''' proxy.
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
    ''' Paging constructor with the same proxy handling; it supplies mCurrPage and mPage for
    ''' StartThreadFillPage and leaves limit at 0.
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
    ''' Parameters match ReceiveThread's DataSet, finish and worker arguments.
    ''' </summary>
    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

    ''' <summary>
    ''' Calls DataFill with the stored procedure, criteria, channel and credentials, then notifies
    ''' the window with finish and worker both True.
    ''' </summary>
    Public Sub StartThreadFill()
        While True
            Try
                wsDataset.DataFill(ds, procedure, criteria, channel_id, musername, musername, mpassword)
                m_MainWindow.ReceiveThread(ds, True, True)
                ' One-second pause after a successful notification, before the Finally block ends
                ' the thread.
                System.Threading.Thread.Sleep(1000)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                ' MessageBox.Show is modal, so this notification only follows once the message is
                ' closed; the window is told to finish either way.
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                ' IsAlive is True for the running thread, so Abort runs on every pass, and the
                ' resulting ThreadAbortException ends the loop after its first iteration.
                If Threading.Thread.CurrentThread.IsAlive = True Then
                    Threading.Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub

    ''' <summary>
    ''' Same flow as StartThreadFill, but DataFillPage also receives Currpage and then page.
    ''' </summary>
    Public Sub StartThreadFillPage()
        While True
            Try
                wsDataset.DataFillPage(ds, procedure, criteria, Currpage, page, channel_id, musername, musername, mpassword)
                m_MainWindow.ReceiveThread(ds, True, True)
                System.Threading.Thread.Sleep(1000)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                If Threading.Thread.CurrentThread.IsAlive = True Then
                    Threading.Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub

    ''' <summary>
    ''' Same flow using DataFillLimit with limit; this call passes no user name or password.
    ''' </summary>
    Public Sub StartThreadFillLimit()
        While True
            Try
                wsDataset.DataFillLimit(ds, procedure, criteria, limit, channel_id)
                m_MainWindow.ReceiveThread(ds, True, True)
                System.Threading.Thread.Sleep(1000)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally

                If Threading.Thread.CurrentThread.IsAlive = True Then
                    Threading.Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub


End Class
