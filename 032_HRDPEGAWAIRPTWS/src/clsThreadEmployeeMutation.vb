''' <summary>
''' Runs the employee mutation report request against the wsPegawai web service on a worker thread
''' and returns the DataSet to a uiRptEmployeeMutation window. Filters (employee, department, unit,
''' bulan, tahun) and login details are all captured by the constructor, which also sets the
''' endpoint and optional proxy. RetrieveReport then reads only those fields. It makes a single
''' service call and reports back through the window's ReceiveThread with finish and worker both
''' True, whether the call succeeds or throws.
''' </summary>
Public Class clsThreadEmployeeMutation
    Private m_MainWindow As uiRptEmployeeMutation
    Private m_NotifyMainWindow As NotifyMainWindow
    Private m_Args() As Object = New Object(1) {}
    Private wsDataset As New wsReport.wsPegawai
    Private ds As DataSet
    Private limit As Integer
    Private procedure As String
    Private criteria As String
    Private channel_id As String
    Private musername As String
    Private mpassword As String
    Private ID As String
    Private date_from As Date
    Private date_to As Date
    Private iemployee_id As String
    Private idepartment_id As String
    Private iunit_id As String
    Private iBulan As Integer
    Private iTahun As Integer

    Friend proxyObject As System.Net.WebProxy


    Public Sub New(ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiRptEmployeeMutation, _
                  ByVal employee_id As String, ByVal department_id As String, ByVal unit_id As String, ByVal bulan As Integer, ByVal tahun As Integer, ByVal mchannel_id As String, ByVal mlimit As Integer, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, _
                  ByVal username As String, ByVal password As String)

        m_MainWindow = mainwindow
        ' Overrides the client's built-in address with the caller's URL.
        wsDataset.Url = url
        ' A proxy is used unless mproxy is exactly "noproxy". A non-numeric port makes CInt throw
        ' here, and BypassProxyOnLocal sends local addresses direct.
        If mproxy <> "noproxy" Then
            proxyObject = New System.Net.WebProxy(mproxyip, CInt(mproxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        ' Global for the process. It stops HTTP requests from pausing for a 100-Continue response
        ' before sending their bodies.
        Net.ServicePointManager.Expect100Continue = False

        date_from = date_from
        date_to = date_to

        channel_id = mchannel_id
        ds = mds
        limit = mlimit
        musername = username
        mpassword = password
        iBulan = bulan
        iTahun = tahun
        iemployee_id = employee_id
        idepartment_id = department_id
        iunit_id = unit_id

    End Sub

    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)
    Public Sub RetrieveReport()
        While (True)
            Try
                ' Argument order is employee, department, unit, then bulan before tahun, the same
                ' order the constructor receives them in.
                wsDataset.RetrieveReportEmployeeMutation(ds, iemployee_id, idepartment_id, iunit_id, iBulan, iTahun, musername, Me.musername, Me.mpassword)
                ' Called from the worker thread itself; the window gets the same ds reference on
                ' both the success path and the Catch path.
                m_MainWindow.ReceiveThread(ds, True, True)

                Threading.Thread.Sleep(1000)
                Exit Try

            Catch ex As Exception
                ' Shows the service or network error text, then notifies the window so it can
                ' finish its wait.
                MessageBox.Show(ex.Message)
                m_MainWindow.ReceiveThread(ds, True, True)
            Finally
                ' Aborts the current thread after the attempt, so the loop never repeats.
                If Threading.Thread.CurrentThread.IsAlive Then
                    Threading.Thread.CurrentThread.Abort()
                End If
            End Try
            Exit While
        End While
    End Sub

End Class
