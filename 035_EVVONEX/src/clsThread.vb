' Runs web-service fetches for the medical screens on worker threads and hands the resulting
' DataSet back to the calling window. Each class gets a DataSet, service URL, window, optional
' proxy settings and credentials in its constructor and stores them in fields. Its parameterless
' Start methods are meant as thread entry points. Each Start method calls one wsMedical operation
' with those stored values, then calls the window's receiveThread with the same DataSet and True,
' True, whether the call succeeded or threw. The constructor must run before any Start method,
' since the Start methods read only the fields it sets.
Imports EVVONEX.wsMedical
Imports System.Threading

''' <summary>
''' Holds its window as uiMstmedicalplafon, so the receiveThread calls bind at compile time. The
''' Start methods cover header, detail, employee detail and limit fetches for one ID.
''' </summary>
Public Class clsThread_OpenRowmedicalplafon
    Private m_MainWindow As uiMstmedicalplafon
    Private m_Args(1) As Object
    Private m_NotifyMainWindow As NotifyMainWindow
    ''' <summary>
    ''' One service proxy per instance. The constructor sets its Url and, when needed, its Proxy
    ''' before any Start method uses it.
    ''' </summary>
    Private wsDataset As New EVVONEX.wsMedical.wsMedical
    Dim channel_id As String
    Dim musername, mpassword As String
    Dim ID As String
    Dim limit As Integer
    ''' <summary>
    ''' This is the caller's own DataSet, stored by reference. The worker passes this same object to
    ''' the service and back to the window and never creates its own.
    ''' </summary>
    Dim ds As DataSet
    Friend proxyObject As System.Net.WebProxy
    Dim page, Currpage As Integer

    ''' <summary>
    ''' Has the same shape as the window callback: a DataSet followed by the finish and worker
    ''' flags.
    ''' </summary>
    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

#Region " Fungsi Konstruktor class clsThread_OpenRow "

    ''' <summary>
    ''' Any mproxy value other than the exact string "noproxy" turns on a proxy built from mproxyip
    ''' and mproxyport. CInt converts the port text, so "8080" gives port 8080, while non-numeric
    ''' text throws before the remaining fields are stored. BypassProxyOnLocal sends requests to
    ''' local addresses straight to the service.
    ''' </summary>
    Public Sub New(ByVal mID As String, ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiMstmedicalplafon, ByVal mchannel_id As String, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        m_MainWindow = mainwindow
        wsDataset.Url = url
        If mproxy <> "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If
        channel_id = mchannel_id
        ds = mds
        musername = username
        mpassword = password
        ID = mID
    End Sub
#End Region

#Region " Fungsi Header Row Open Thread "
    Sub StartThreadOpenRowMaster()
reloads:
        Try

            ' Of the four Start methods in this class, this is the only one that sends channel_id
            ' along with ID and the credentials. The DataSet handed over here is the same object
            ' later passed to receiveThread.
            wsDataset.uiMstmedicalplafon_OpenRowheader(ds, ID, musername, musername, mpassword, channel_id)
            m_MainWindow.receiveThread(ds, True, True)
            Thread.Sleep(1000)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            m_MainWindow.receiveThread(ds, True, True)
        Finally
            ' Aborts the current worker thread once the pass is done, whether the service call
            ' succeeded or failed.
            If Threading.Thread.CurrentThread.IsAlive Then
                Threading.Thread.CurrentThread.Abort()
            End If
        End Try
        GoTo reloads
    End Sub
#End Region

#Region " Fungsi Detail Row Open Thread "
    ''' <summary>
    ''' Same pattern as StartThreadOpenRowMaster but calls the detail operation, which takes ID and
    ''' credentials but no channel_id.
    ''' </summary>
    Sub StartThreadOpenRowdetil()
reloads:
        Try

            wsDataset.uiMstEmployeeMedical_OpenRowDetil(ds, ID, musername, musername, mpassword)
            m_MainWindow.receiveThread(ds, True, True)
            Thread.Sleep(1000)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            m_MainWindow.receiveThread(ds, True, True)
        Finally
            If Threading.Thread.CurrentThread.IsAlive Then
                Threading.Thread.CurrentThread.Abort()
            End If
        End Try
        GoTo reloads
    End Sub
#End Region
    ''' <summary>
    ''' Same pattern, fetching the employee detail rows for ID into ds.
    ''' </summary>
    Sub StartThreadOpenRowdetilemployee()
reloads:
        Try

            wsDataset.uiMstEmployeeMedical_OpenRowDetilemployee(ds, ID, musername, musername, mpassword)
            m_MainWindow.receiveThread(ds, True, True)
            Thread.Sleep(1000)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            m_MainWindow.receiveThread(ds, True, True)
        Finally
            If Threading.Thread.CurrentThread.IsAlive Then
                Threading.Thread.CurrentThread.Abort()
            End If
        End Try
        GoTo reloads
    End Sub
    ''' <summary>
    ''' Same pattern, but the limit data comes from the reimbursement service operation rather than
    ''' a medical-master one.
    ''' </summary>
    Sub StartThreadOpenRowmedicallimit()
reloads:
        Try

            wsDataset.uiTrnReimbursement_OpenRowmedicallimit(ds, ID, musername, musername, mpassword)
            m_MainWindow.receiveThread(ds, True, True)
            Thread.Sleep(1000)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            m_MainWindow.receiveThread(ds, True, True)
        Finally
            If Threading.Thread.CurrentThread.IsAlive Then
                Threading.Thread.CurrentThread.Abort()
            End If
        End Try
        GoTo reloads
    End Sub

End Class

#Region "clsThread_OpenRowEmployee"

''' <summary>
''' Same fields and Start methods as clsThread_OpenRowmedicalplafon, except the window is held as
''' Object. receiveThread is therefore resolved at run time, and a window lacking that method raises
''' MissingMemberException at the callback.
''' </summary>
Public Class clsThread_OpenRowEmployeemedical
    Private m_MainWindow As Object
    Private m_Args(1) As Object
    Private m_NotifyMainWindow As NotifyMainWindow
    Private wsDataset As New EVVONEX.wsMedical.wsMedical
    Dim channel_id As String
    Dim musername, mpassword As String
    Dim ID As String
    Dim limit As Integer
    Dim ds As DataSet
    Friend proxyObject As System.Net.WebProxy
    Dim page, Currpage As Integer

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

#Region " Fungsi Konstruktor class clsThread_OpenRow "

    Public Sub New(ByVal mID As String, ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As Object, ByVal mchannel_id As String, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        m_MainWindow = mainwindow
        wsDataset.Url = url
        If mproxy <> "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If
        channel_id = mchannel_id
        ds = mds
        musername = username
        mpassword = password
        ID = mID
    End Sub
#End Region


#Region " Fungsi Header Row Open Thread "
    Sub StartThreadOpenRowMaster()
reloads:
        Try

            ' The header call here sends ID and credentials only, with no channel_id.
            wsDataset.uiMstEmployeeMedical_OpenRowHeader(ds, ID, musername, musername, mpassword)
            ' Late-bound call on the Object window, so the parameters are matched at run time.
            m_MainWindow.receiveThread(ds, True, True)
            Thread.Sleep(1000)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            m_MainWindow.receiveThread(ds, True, True)
        Finally
            If Threading.Thread.CurrentThread.IsAlive Then
                Threading.Thread.CurrentThread.Abort()
            End If
        End Try
        GoTo reloads
    End Sub
#End Region

#Region " Fungsi Detail Row Open Thread "
    Sub StartThreadOpenRowdetil()
reloads:
        Try

            wsDataset.uiMstEmployeeMedical_OpenRowDetil(ds, ID, musername, musername, mpassword)
            m_MainWindow.receiveThread(ds, True, True)
            Thread.Sleep(1000)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            m_MainWindow.receiveThread(ds, True, True)
        Finally
            If Threading.Thread.CurrentThread.IsAlive Then
                Threading.Thread.CurrentThread.Abort()
            End If
        End Try
        GoTo reloads
    End Sub
#End Region
    Sub StartThreadOpenRowdetilemployee()
reloads:
        Try

            wsDataset.uiMstEmployeeMedical_OpenRowDetilemployee(ds, ID, musername, musername, mpassword)
            m_MainWindow.receiveThread(ds, True, True)
            Thread.Sleep(1000)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            m_MainWindow.receiveThread(ds, True, True)
        Finally
            If Threading.Thread.CurrentThread.IsAlive Then
                Threading.Thread.CurrentThread.Abort()
            End If
        End Try
        GoTo reloads
    End Sub
    Sub StartThreadOpenRowmedicallimit()
reloads:
        Try

            wsDataset.uiTrnReimbursement_OpenRowmedicallimit(ds, ID, musername, musername, mpassword)
            m_MainWindow.receiveThread(ds, True, True)
            Thread.Sleep(1000)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            m_MainWindow.receiveThread(ds, True, True)
        Finally
            If Threading.Thread.CurrentThread.IsAlive Then
                Threading.Thread.CurrentThread.Abort()
            End If
        End Try
        GoTo reloads
    End Sub

End Class

#End Region


#Region "clsThread_OpenRowEmployee"

''' <summary>
''' Worker for a uiMstMedicalType window with only a header fetch. The window type is fixed, so
''' receiveThread binds at compile time.
''' </summary>
Public Class clsThread_OpenRowmedicaltype
    Private m_MainWindow As uiMstMedicalType
    Private m_Args(1) As Object
    Private m_NotifyMainWindow As NotifyMainWindow
    Private wsDataset As New EVVONEX.wsMedical.wsMedical
    Dim channel_id As String
    Dim musername, mpassword As String
    Dim ID As String
    Dim limit As Integer
    Dim ds As DataSet
    Friend proxyObject As System.Net.WebProxy
    Dim page, Currpage As Integer

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

#Region " Fungsi Konstruktor class clsThread_OpenRow "

    Public Sub New(ByVal mID As String, ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiMstMedicalType, ByVal mchannel_id As String, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        m_MainWindow = mainwindow
        wsDataset.Url = url
        If mproxy <> "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If
        channel_id = mchannel_id
        ds = mds
        musername = username
        mpassword = password
        ID = mID
    End Sub
#End Region

#Region " Fungsi Header Row Open Thread "
    Sub StartThreadOpenRowMaster()
reloads:
        Try

            ' Sends only channel_id and ID, in that order. The username and password stored by the
            ' constructor are not passed to this operation.
            wsDataset.uiMstMedicalType_OpenRowHeader(ds, channel_id, ID)
            m_MainWindow.receiveThread(ds, True, True)
            Thread.Sleep(1000)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            m_MainWindow.receiveThread(ds, True, True)
        Finally
            If Threading.Thread.CurrentThread.IsAlive Then
                Threading.Thread.CurrentThread.Abort()
            End If
        End Try
        GoTo reloads
    End Sub
#End Region


End Class

#End Region

#Region "clsThread_OpenRowEmployee"

''' <summary>
''' Worker for reimbursement screens with an Object window. It provides header, employee detail and
''' limit fetches, each resolving receiveThread at run time.
''' </summary>
Public Class clsThread_OpenRowreimburse
    Private m_MainWindow As Object
    Private m_Args(1) As Object
    Private m_NotifyMainWindow As NotifyMainWindow
    Private wsDataset As New EVVONEX.wsMedical.wsMedical
    Dim channel_id As String
    Dim musername, mpassword As String
    Dim ID As String
    Dim limit As Integer
    Dim ds As DataSet
    Friend proxyObject As System.Net.WebProxy
    Dim page, Currpage As Integer

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

#Region " Fungsi Konstruktor class clsThread_OpenRow "

    Public Sub New(ByVal mID As String, ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As Object, ByVal mchannel_id As String, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        m_MainWindow = mainwindow
        wsDataset.Url = url
        If mproxy <> "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If
        channel_id = mchannel_id
        ds = mds
        musername = username
        mpassword = password
        ID = mID
    End Sub
#End Region

#Region " Fungsi Header Row Open Thread "
    Sub StartThreadOpenRowMaster()
reloads:
        Try

            ' Fetches the reimbursement header for ID with credentials and no channel_id.
            wsDataset.uiTrnReimbursement_OpenRowHeader(ds, ID, musername, musername, mpassword)
            m_MainWindow.receiveThread(ds, True, True)
            Thread.Sleep(1000)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            m_MainWindow.receiveThread(ds, True, True)
        Finally
            If Threading.Thread.CurrentThread.IsAlive Then
                Threading.Thread.CurrentThread.Abort()
            End If
        End Try
        GoTo reloads
    End Sub
#End Region

    Sub StartThreadOpenRowdetilemployee()
reloads:
        Try

            ' Uses the reimbursement employee-detail operation, not the medical-master one used by
            ' the other classes.
            wsDataset.uiTrnReimbursement_OpenRowDetilemployee(ds, ID, musername, musername, mpassword)
            m_MainWindow.receiveThread(ds, True, True)
            Thread.Sleep(1000)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            m_MainWindow.receiveThread(ds, True, True)
        Finally
            If Threading.Thread.CurrentThread.IsAlive Then
                Threading.Thread.CurrentThread.Abort()
            End If
        End Try
        GoTo reloads
    End Sub
    Sub StartThreadOpenRowmedicallimit()
reloads:
        Try

            wsDataset.uiTrnReimbursement_OpenRowmedicallimit(ds, ID, musername, musername, mpassword)
            m_MainWindow.receiveThread(ds, True, True)
            Thread.Sleep(1000)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            m_MainWindow.receiveThread(ds, True, True)
        Finally
            If Threading.Thread.CurrentThread.IsAlive Then
                Threading.Thread.CurrentThread.Abort()
            End If
        End Try
        GoTo reloads
    End Sub

End Class

#End Region


#Region "clsThread"

''' <summary>
''' General fill worker that runs the stored procedure name and criteria string through DataFill,
''' DataFillPage or DataFillLimit. It then returns ds to the window's ReceiveThread, which is bound
''' late because the window is Object. Which constructor is used decides whether limit or the two
''' page values hold real values.
''' </summary>
Public Class clsThread
    Private m_MainWindow As Object
    Private m_Args(1) As Object
    Private m_NotifyMainWindow As NotifyMainWindow
    Private wsDataset As New EVVONEX.wsMedical.wsMedical
    Private wsDataset2 As New EVVONEX.wsMedical.wsMedical
    ''' <summary>
    ''' procedure and criteria are forwarded unchanged to the service on every Start method.
    ''' </summary>
    Dim procedure, criteria, channel_id As String
    Dim musername, mpassword As String
    Dim limit As Integer
    Dim ds As DataSet
    Friend proxyObject As System.Net.WebProxy
    Dim page, Currpage As Integer

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)

#Region " Fungsi Buat Temp Table yang Menyerupai TABLE PENJUALAN "

    ''' <summary>
    ''' Builds a new DataTable with 17 sales-style columns and gives each a default value. Decimal
    ''' columns default to 0, most string columns to empty text and bon_date to DBNull. Each call
    ''' returns a fresh table that is not attached to ds.
    ''' </summary>
    Private Function CreateTblTrnSalesPOS() As DataTable
        'Variabel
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
        tbl.Columns.Add(New DataColumn("bon_date", GetType(Date)))
        tbl.Columns.Add(New DataColumn("branch_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("bondetil_subtotalbybranch", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("grandtotal", GetType(Decimal)))

        tbl.Columns.Item("bondetil_subtotal").DefaultValue = 0
        tbl.Columns.Item("iteminventory_assid").DefaultValue = 0
        tbl.Columns.Item("iteminventory_id").DefaultValue = ""
        tbl.Columns.Item("iteminventory_name").DefaultValue = ""
        tbl.Columns.Item("iteminventory_namereceipi").DefaultValue = 0
        tbl.Columns.Item("iteminventoryunit_id").DefaultValue = "0"
        tbl.Columns.Item("iteminventoryunit_idreceipi").DefaultValue = 0
        tbl.Columns.Item("paym_gross").DefaultValue = 0
        tbl.Columns.Item("paym_nettsales").DefaultValue = 0
        tbl.Columns.Item("qty").DefaultValue = 0
        tbl.Columns.Item("qtyreceipi").DefaultValue = 0
        tbl.Columns.Item("region_id").DefaultValue = ""
        tbl.Columns.Item("branch_id").DefaultValue = ""
        ' Date columns have no natural empty value, so DBNull marks rows whose bon_date was never
        ' filled.
        tbl.Columns.Item("bon_date").DefaultValue = System.DBNull.Value
        tbl.Columns.Item("branch_name").DefaultValue = ""
        tbl.Columns.Item("bondetil_subtotalbybranch").DefaultValue = 0
        tbl.Columns.Item("grandtotal").DefaultValue = 0

        Return tbl
    End Function

#End Region

#Region " Fungsi Konstruktor class clsThread DataFillUp"

    ''' <summary>
    ''' Constructor for StartThreadFill and StartThreadFillLimit. It stores limit and leaves page
    ''' and Currpage at their Integer default of 0.
    ''' </summary>
    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As Object, ByVal mprocedure As String, ByVal mcriteria As String, ByVal mchannel_id As String, ByVal mlimit As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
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
    ''' Constructor for StartThreadFillPage. It stores both page values but leaves limit at 0, so
    ''' calling StartThreadFillLimit on an instance built here sends a limit of 0.
    ''' </summary>
    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As Object, ByVal mprocedure As String, ByVal mcriteria As String, ByVal mchannel_id As String, ByVal mCurrPage As Integer, ByVal mPage As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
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
#End Region

#Region " Fungsi Thread Fill Up"

    Sub StartThreadFill()
reloads:
        Try

            ' Sends procedure, criteria, channel_id and credentials with no paging or limit.
            wsDataset.DataFill(ds, procedure, criteria, channel_id, musername, musername, mpassword)
            ' ReceiveThread is looked up at run time on the Object window. VB late binding matches
            ' member names regardless of case, so a receiveThread method on the window is found.
            m_MainWindow.ReceiveThread(ds, True, True)
            Thread.Sleep(1000)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            m_MainWindow.ReceiveThread(ds, True, True)
        Finally
            If Threading.Thread.CurrentThread.IsAlive Then
                Threading.Thread.CurrentThread.Abort()
            End If
        End Try
        GoTo reloads
    End Sub

    Sub StartThreadFillPage()
reloads:
        Try

            ' Currpage and page go to the service in the same order the second constructor took
            ' them. Built with the first constructor, both are 0.
            wsDataset.DataFillPage(ds, procedure, criteria, Currpage, page, channel_id, musername, musername, mpassword)
            m_MainWindow.ReceiveThread(ds, True, True)

            Thread.Sleep(1000)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            m_MainWindow.ReceiveThread(ds, True, True)
        Finally
            If Threading.Thread.CurrentThread.IsAlive Then
                Threading.Thread.CurrentThread.Abort()
            End If
        End Try

        GoTo reloads

    End Sub

    Sub StartThreadFillLimit()
reloads:
        Try

            ' Takes limit and channel_id but no credentials. Only the first constructor sets limit
            ' to a caller value.
            wsDataset.DataFillLimit(ds, procedure, criteria, limit, channel_id)
            m_MainWindow.ReceiveThread(ds, True, True)
            Thread.Sleep(1000)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            m_MainWindow.ReceiveThread(ds, True, True)
        Finally
            If Threading.Thread.CurrentThread.IsAlive Then
                Threading.Thread.CurrentThread.Abort()
            End If
        End Try
        GoTo reloads
    End Sub

#End Region

End Class

#End Region
