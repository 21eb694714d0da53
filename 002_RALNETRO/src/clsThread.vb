' Runs one web-service fill of a caller's DataSet and reports back to a clsDataFiller. A
' constructor points a wsHRMS.wsDalvoRio client at the given URL, optionally behind a proxy. It
' also stores the procedure, criteria, channel and credentials, plus either a row limit or page
' numbers. A StartThreadFill method then calls the matching service method with the stored DataSet
' and passes that field to ReceiveThread with finish and worker both True. Each start method must
' be paired with its constructor, since fields that constructor does not set stay 0, and each ends
' by aborting the thread that runs it.
Option Strict Off
Option Explicit On 

Imports System.Threading
Imports System.Data
Public Class clsThread

    Private Delegate Sub NotifyMainWindow(ByVal ds As System.Data.DataSet, ByVal finish As Boolean, ByVal worker As Boolean)
    Private m_MainWindow As clsDataFiller
    Private m_Args() As Object = New Object(1) {}
    Private m_NotifyMainWindow As NotifyMainWindow
    Private wsDataset As New wsHRMS.wsDalvoRio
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
    ''' Builds a sales table schema. The string columns iteminventory_assid,
    ''' iteminventory_namereceipi and iteminventoryunit_idreceipi get the number 0 as their default,
    ''' which each column stores as the text "0", matching the explicit "0" given to
    ''' iteminventoryunit_id.
    ''' </summary>
    Private Function CreateTblTrnSalesPOS() As DataTable
        CreateTblTrnSalesPOS = New DataTable
        With CreateTblTrnSalesPOS

            .Columns.Clear()
            .Columns.Add(New DataColumn("bondetil_subtotal", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("iteminventory_assid", GetType(System.String)))
            .Columns.Add(New DataColumn("iteminventory_id", GetType(System.String)))
            .Columns.Add(New DataColumn("iteminventory_name", GetType(System.String)))
            .Columns.Add(New DataColumn("iteminventory_namereceipi", GetType(System.String)))
            .Columns.Add(New DataColumn("iteminventoryunit_id", GetType(System.String)))
            .Columns.Add(New DataColumn("iteminventoryunit_idreceipi", GetType(System.String)))
            .Columns.Add(New DataColumn("paym_gross", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("paym_nettsales", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("qty", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("qtyreceipi", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("region_id", GetType(System.String)))
            .Columns.Add(New DataColumn("branch_id", GetType(System.String)))
            .Columns.Add(New DataColumn("bon_date", GetType(System.DateTime)))
            .Columns.Add(New DataColumn("branch_name", GetType(System.String)))
            .Columns.Add(New DataColumn("bondetil_subtotalbybranch", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("grandtotal", GetType(System.Decimal)))

            .Columns("bondetil_subtotal").DefaultValue = 0
            .Columns("iteminventory_assid").DefaultValue = 0
            .Columns("iteminventory_id").DefaultValue = ""
            .Columns("iteminventory_name").DefaultValue = ""
            .Columns("iteminventory_namereceipi").DefaultValue = 0

            .Columns("iteminventoryunit_id").DefaultValue = "0"
            .Columns("iteminventoryunit_idreceipi").DefaultValue = 0
            .Columns("paym_gross").DefaultValue = 0
            .Columns("paym_nettsales").DefaultValue = 0
            .Columns("qty").DefaultValue = 0
            .Columns("qtyreceipi").DefaultValue = 0
            .Columns("region_id").DefaultValue = ""

            .Columns("branch_id").DefaultValue = ""
            ' bon_date starts null, so a new row has no date until one is set.
            .Columns("bon_date").DefaultValue = DBNull.Value
            .Columns("branch_name").DefaultValue = ""
            .Columns("bondetil_subtotalbybranch").DefaultValue = 0
            .Columns("grandtotal").DefaultValue = 0
        End With
    End Function

    ''' <summary>
    ''' Constructor for StartThreadFill and StartThreadFillLimit. It stores mlimit but no page
    ''' numbers, so page and Currpage stay 0. mainwindow is taken ByRef but is only stored.
    ''' </summary>
    Public Sub New(ByVal mds As DataSet, ByVal url As String, _
                    ByRef mainwindow As clsDataFiller, _
                    ByVal mprocedure As String, ByVal mcriteria As String, ByVal mchannel_id As String, ByVal mlimit As Integer, _
                    ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, _
                    ByVal username As String, ByVal password As String)

        m_MainWindow = mainwindow
        wsDataset.Url = url
        ' Any value other than exactly "noproxy" builds a proxy, and the comparison is
        ' case-sensitive, so "NoProxy" does too. CInt throws on a port such as "80a", so a bad
        ' port fails the constructor. BypassProxyOnLocal sends requests for local addresses
        ' directly instead of through the proxy.
        If Not (mproxy = "noproxy") Then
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
    ''' Constructor for StartThreadFillPage. It stores Currpage and page but not limit, which stays
    ''' 0.
    ''' </summary>
    Public Sub New(ByVal mds As DataSet, ByVal url As String, _
                    ByRef mainwindow As clsDataFiller, _
                    ByVal mprocedure As String, ByVal mcriteria As String, ByVal mchannel_id As String, ByVal mCurrPage As Integer, ByVal mPage As Integer, _
                    ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, _
                    ByVal username As String, ByVal password As String)

        m_MainWindow = mainwindow
        wsDataset.Url = url
        If Not (mproxy = "noproxy") Then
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

        ' While (1) converts 1 to True, but the abort in Finally ends the thread on the first
        ' pass, so each call makes one service request.
        While (1)
            Try
                wsDataset.DataFill(ds, procedure, criteria, channel_id, musername, musername, mpassword)
                ' ReceiveThread is called directly on this thread, not through Invoke, so any
                ' control access inside it runs off the UI thread.
                m_MainWindow.ReceiveThread(ds, True, True)
                ' The one-second sleep delays the abort in Finally, keeping the thread alive for a
                ' second after the receiver has been told.
                Thread.Sleep(1000)
            Catch ex As Exception
                ' On any failure the message box is shown from this thread and the receiver is
                ' still called with the same ds and the same flags, so it gets no signal telling
                ' success from failure.
                MessageBox.Show(ex.Message())
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                ' IsAlive is always True for the thread running this code, so the abort always
                ' runs.
                If Thread.CurrentThread.IsAlive Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub

    Public Sub StartThreadFillPage()

        While (1)
            Try
                ' Sends Currpage and page from the second constructor; after the first constructor
                ' both are 0.
                wsDataset.DataFillPage(ds, procedure, criteria, Currpage, page, channel_id, musername, musername, mpassword)
                m_MainWindow.ReceiveThread(ds, True, True)
                Thread.Sleep(1000)
            Catch ex As Exception
                MessageBox.Show(ex.Message())
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                If Thread.CurrentThread.IsAlive Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub

    Public Sub StartThreadFillLimit()

        While (1)
            Try
                ' Sends the stored limit and channel, but no username or password.
                wsDataset.DataFillLimit(ds, procedure, criteria, limit, channel_id)
                m_MainWindow.ReceiveThread(ds, True, True)
                Thread.Sleep(1000)
            Catch ex As Exception
                MessageBox.Show(ex.Message())
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                If Thread.CurrentThread.IsAlive Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub

End Class
