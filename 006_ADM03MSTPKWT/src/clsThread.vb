' Each class runs one lookup of a single master record through the wsHRMSdtl web service on a
' worker thread and passes the DataSet back to the form that created it. The constructor stores
' the record ID, the caller's DataSet, the credentials and the service URL, and can route the
' service through an HTTP proxy. StartThreadOpenRowMaster is the method the thread runs: it passes
' the stored DataSet to the form-specific OpenRowHeader method and then gives the same reference
' to the form's receiveThread. The classes differ only in the form type they report to and the
' service method they call.
Imports System.Threading
''' <summary>
''' Worker for the allowance form; the other classes below follow the same pattern for their own
''' forms.
''' </summary>
Public Class clsThread_OpenRowAllowance
    Dim m_MainWindow As uiMstAllowance
    Dim m_Args(1) As Object
    ''' <summary>
    ''' Has the same signature as the form's receiveThread (DataSet plus two flags), though the run
    ''' method below calls receiveThread directly.
    ''' </summary>
    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)
    Private m_NotifyMainWindow As NotifyMainWindow
    ''' <summary>
    ''' Each thread object gets its own service client, so the URL and proxy set in the constructor
    ''' apply to this instance only.
    ''' </summary>
    Private wsDataset As New wsHRMSdtl.wsHRMSdtl
    Dim channel_id As String
    Dim musername As String
    Dim mpassword As String
    Dim ID As String
    Dim limit As Integer
    Dim ds As DataSet
    Friend proxyObject As System.Net.WebProxy
    Dim page As Integer
    Dim Currpage As Integer

    ''' <summary>
    ''' Only the form reference is kept, so receiveThread later reaches the same form object the
    ''' caller passed in.
    ''' </summary>
    Public Sub New(ByVal mID As String, ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiMstAllowance, ByVal mchannel_id As String, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        m_MainWindow = mainwindow
        wsDataset.Url = url
        ' Any value other than exactly "noproxy" turns the proxy on, so mproxyip and mproxyport
        ' must then hold a host and a numeric port.
        If mproxy <> "noproxy" Then
            ' CInt turns a port such as "8080" into 8080; text that is not a number throws here,
            ' before any field below is assigned.
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport)) 'new proxy and port
            proxyObject.BypassProxyOnLocal = True 'proxy bypass
            wsDataset.Proxy = proxyObject 'calling proxy in proxy class
        End If
        channel_id = mchannel_id
        ' The caller's DataSet reference is kept as is, and the same reference is later passed to
        ' the service and back to the form.
        ds = mds
        musername = username
        mpassword = password
        ID = mID
    End Sub


    ''' <summary>
    ''' Meant to run as the thread's start method; each run does one service call and one callback
    ''' to the form.
    ''' </summary>
    Public Sub StartThreadOpenRowMaster()
        Do
            Try
                ' The user name is passed for two of the parameters, followed by the password.
                wsDataset.uiMstAllowance_OpenRowHeader(ds, ID, musername, musername, mpassword) 'load datasource
                ' Both flags are True on success and on failure, so the form gets the same signal
                ' in either case and must look at the DataSet itself to tell them apart.
                m_MainWindow.receiveThread(ds, True, True) 'send result
                ' The one-second pause comes after the form has been notified, so it only delays
                ' the Finally block below.
                System.Threading.Thread.Sleep(1000)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                ' The form is still notified after an error, with whatever the DataSet holds at
                ' that point, so it gets the same callback as on success.
                m_MainWindow.receiveThread(ds, True, True)
            Finally
                ' IsAlive is True for a running thread checking itself, so Abort is reached after
                ' every pass; on .NET Framework this raises ThreadAbortException and ends the
                ' thread, so the Do loop body does not run a second time.
                If System.Threading.Thread.CurrentThread.IsAlive() = True Then System.Threading.Thread.CurrentThread.Abort()
            End Try
        Loop
    End Sub

    
End Class
''' <summary>
''' Same worker pattern as the allowance class, here reporting to the area form.
''' </summary>
Public Class clsThread_OpenRowArea
    Dim m_MainWindow As uiMstArea
    Dim m_Args(1) As Object
    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)
    Private m_NotifyMainWindow As NotifyMainWindow
    Private wsDataset As New wsHRMSdtl.wsHRMSdtl
    Dim channel_id As String
    Dim musername As String
    Dim mpassword As String
    Dim ID As String
    Dim limit As Integer
    Dim ds As DataSet
    Friend proxyObject As System.Net.WebProxy
    Dim page As Integer
    Dim Currpage As Integer

    ''' <summary>
    ''' Same setup as the allowance constructor: a proxy is built only when mproxy is not "noproxy",
    ''' and a port that is not a number throws before the fields are set.
    ''' </summary>
    Public Sub New(ByVal mID As String, ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiMstArea, ByVal mchannel_id As String, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        m_MainWindow = mainwindow
        wsDataset.Url = url
        If mproxy <> "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport)) 'new proxy and port
            proxyObject.BypassProxyOnLocal = True 'proxy bypass
            wsDataset.Proxy = proxyObject 'calling proxy in proxy class
        End If
        channel_id = mchannel_id
        ds = mds
        musername = username
        mpassword = password
        ID = mID
    End Sub

    ''' <summary>
    ''' One area lookup per thread run, with the same callback and abort order as the allowance
    ''' class.
    ''' </summary>
    Public Sub StartThreadOpenRowMaster()
        Do
            Try
                wsDataset.uiMstArea_OpenRowHeader(ds, ID, musername, musername, mpassword) 'load datasource
                m_MainWindow.receiveThread(ds, True, True) 'Kembalikan Hasil
                System.Threading.Thread.Sleep(1000)
            Catch ex As Exception
                ' After the error message is shown, the form still receives the DataSet so it gets
                ' the same callback as on success.
                MessageBox.Show(ex.Message)
                m_MainWindow.receiveThread(ds, True, True)
            Finally
                If System.Threading.Thread.CurrentThread.IsAlive() = True Then System.Threading.Thread.CurrentThread.Abort()
            End Try
        Loop
    End Sub
End Class
''' <summary>
''' Same worker pattern, reporting to the department form.
''' </summary>
Public Class clsThread_OpenRowDepartment
    Dim m_MainWindow As uiMstDepartment
    Dim m_Args(1) As Object
    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)
    Private m_NotifyMainWindow As NotifyMainWindow
    Private wsDataset As New wsHRMSdtl.wsHRMSdtl
    Dim channel_id As String
    Dim musername As String
    Dim mpassword As String
    Dim ID As String
    Dim limit As Integer
    Dim ds As DataSet
    Friend proxyObject As System.Net.WebProxy
    Dim page As Integer
    Dim Currpage As Integer

    Public Sub New(ByVal mID As String, ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiMstDepartment, ByVal mchannel_id As String, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        m_MainWindow = mainwindow
        wsDataset.Url = url
        If mproxy <> "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport)) 'new proxy and port
            proxyObject.BypassProxyOnLocal = True 'proxy bypass
            wsDataset.Proxy = proxyObject 'calling proxy in proxy class
        End If
        channel_id = mchannel_id
        ds = mds
        musername = username
        mpassword = password
        ID = mID
    End Sub

    ''' <summary>
    ''' Runs the department lookup once and then reports back, with the same order of steps as the
    ''' allowance class.
    ''' </summary>
    Public Sub StartThreadOpenRowMaster()
        Do
            Try
                ' The service method used here is uiMstDepartement_OpenRowHeader, spelled this way
                ' in the call.
                wsDataset.uiMstDepartement_OpenRowHeader(ds, ID, musername, musername, mpassword) 'load datasource
                m_MainWindow.receiveThread(ds, True, True) 'Kembalikan Hasil
                System.Threading.Thread.Sleep(1000)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.receiveThread(ds, True, True)
            Finally
                ' Reached after both success and error paths, so the thread ends after a single
                ' pass in either case.
                If System.Threading.Thread.CurrentThread.IsAlive() = True Then System.Threading.Thread.CurrentThread.Abort()
            End Try
        Loop
    End Sub
End Class
''' <summary>
''' Same worker pattern, reporting to the division form.
''' </summary>
Public Class clsThread_OpenRowDivision
    Dim m_MainWindow As uiMstDivision
    Dim m_Args(1) As Object
    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)
    Private m_NotifyMainWindow As NotifyMainWindow
    Private wsDataset As New wsHRMSdtl.wsHRMSdtl
    Dim channel_id As String
    Dim musername As String
    Dim mpassword As String
    Dim ID As String
    Dim limit As Integer
    Dim ds As DataSet
    Friend proxyObject As System.Net.WebProxy
    Dim page As Integer
    Dim Currpage As Integer

    Public Sub New(ByVal mID As String, ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiMstDivision, ByVal mchannel_id As String, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        m_MainWindow = mainwindow
        wsDataset.Url = url
        If mproxy <> "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport)) 'new proxy and port
            proxyObject.BypassProxyOnLocal = True 'proxy bypass
            wsDataset.Proxy = proxyObject 'calling proxy in proxy class
        End If
        channel_id = mchannel_id
        ds = mds
        musername = username
        mpassword = password
        ID = mID
    End Sub

    ''' <summary>
    ''' Runs the division lookup once, notifies the form, pauses one second, then the Finally block
    ''' ends the thread.
    ''' </summary>
    Public Sub StartThreadOpenRowMaster()
        Do
            Try
                wsDataset.uiMstDivision_OpenRowHeader(ds, ID, musername, musername, mpassword) 'load datasource
                m_MainWindow.receiveThread(ds, True, True) 'Kembalikan Hasil
                System.Threading.Thread.Sleep(1000)
            Catch ex As Exception
                ' After the error message is shown, the division form is still called with the
                ' DataSet, so it gets the same callback as on success.
                MessageBox.Show(ex.Message)
                m_MainWindow.receiveThread(ds, True, True)
            Finally
                If System.Threading.Thread.CurrentThread.IsAlive() = True Then System.Threading.Thread.CurrentThread.Abort()
            End Try
        Loop
    End Sub
End Class
''' <summary>
''' Same worker pattern, reporting to the employee type form.
''' </summary>
Public Class clsThread_OpenRowEmployeeType
    Dim m_MainWindow As uiMstEmployeetype
    Dim m_Args(1) As Object
    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)
    Private m_NotifyMainWindow As NotifyMainWindow
    Private wsDataset As New wsHRMSdtl.wsHRMSdtl
    Dim channel_id As String
    Dim musername As String
    Dim mpassword As String
    Dim ID As String
    Dim limit As Integer
    Dim ds As DataSet
    Friend proxyObject As System.Net.WebProxy
    Dim page As Integer
    Dim Currpage As Integer

    Public Sub New(ByVal mID As String, ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiMstEmployeetype, ByVal mchannel_id As String, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        m_MainWindow = mainwindow
        wsDataset.Url = url
        If mproxy <> "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport)) 'new proxy and port
            proxyObject.BypassProxyOnLocal = True 'proxy bypass
            wsDataset.Proxy = proxyObject 'calling proxy in proxy class
        End If
        channel_id = mchannel_id
        ds = mds
        musername = username
        mpassword = password
        ID = mID
    End Sub

    ''' <summary>
    ''' One employee type lookup per thread run, with the same callback order as the classes above.
    ''' </summary>
    Public Sub StartThreadOpenRowMaster()
        Do
            Try
                wsDataset.uiMstEmployeeType_OpenRowHeader(ds, ID, musername, musername, mpassword) 'load datasource
                m_MainWindow.receiveThread(ds, True, True) 'Kembalikan Hasil
                System.Threading.Thread.Sleep(1000)
            Catch ex As Exception
                ' After the message, the form is still notified, so it gets the same callback as
                ' on success.
                MessageBox.Show(ex.Message)
                m_MainWindow.receiveThread(ds, True, True)
            Finally
                If System.Threading.Thread.CurrentThread.IsAlive() = True Then System.Threading.Thread.CurrentThread.Abort()
            End Try
        Loop
    End Sub
End Class
''' <summary>
''' Same worker pattern, reporting to the grade form.
''' </summary>
Public Class clsThread_OpenRowGrade
    Dim m_MainWindow As uiMstGrade
    Dim m_Args(1) As Object
    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)
    Private m_NotifyMainWindow As NotifyMainWindow
    Private wsDataset As New wsHRMSdtl.wsHRMSdtl
    Dim channel_id As String
    Dim musername As String
    Dim mpassword As String
    Dim ID As String
    Dim limit As Integer
    Dim ds As DataSet
    Friend proxyObject As System.Net.WebProxy
    Dim page As Integer
    Dim Currpage As Integer

    Public Sub New(ByVal mID As String, ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiMstGrade, ByVal mchannel_id As String, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)
        m_MainWindow = mainwindow
        wsDataset.Url = url
        If mproxy <> "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport)) 'new proxy and port
            proxyObject.BypassProxyOnLocal = True 'proxy bypass
            wsDataset.Proxy = proxyObject 'calling proxy in proxy class
        End If
        channel_id = mchannel_id
        ds = mds
        musername = username
        mpassword = password
        ID = mID
    End Sub

    ''' <summary>
    ''' Runs the grade lookup once and hands the DataSet to the grade form, then the thread ends in
    ''' the Finally block.
    ''' </summary>
    Public Sub StartThreadOpenRowMaster()
        Do
            Try
                wsDataset.uiMstGrade_OpenRowHeader(ds, ID, musername, musername, mpassword) 'load datasource
                m_MainWindow.receiveThread(ds, True, True) 'Kembalikan Hasil
                System.Threading.Thread.Sleep(1000)
            Catch ex As Exception
                ' After the message, the grade form is still passed the DataSet, so it gets the
                ' same callback as on success.
                MessageBox.Show(ex.Message)
                m_MainWindow.receiveThread(ds, True, True)
            Finally
                If System.Threading.Thread.CurrentThread.IsAlive() = True Then System.Threading.Thread.CurrentThread.Abort()
            End Try
        Loop
    End Sub
End Class
