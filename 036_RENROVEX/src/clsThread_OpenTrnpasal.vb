' Loads a single header row, identified by ID, through the wspasal service and returns it to a
' uiTrnPasal window. The constructor sets the service URL, optional proxy, DataSet, channel and
' credentials. StartThreadOpenRowMaster then makes one uiTrnPasal_OpenRowHeader call and hands the
' DataSet to receiveThread.
Imports Microsoft.VisualBasic
Imports System.Threading
Imports System.Net

''' <summary>
''' Class to fill data grid on thread
''' </summary>
Public Class clsThread_OpenTrnpasal

    Private m_MainWindow As uiTrnPasal
    Private m_Args(1) As Object
    Private m_NotifyMainWindow As NotifyMainWindow
    Private wsDataset As New wspasal.wspasal
    Private channel_id As String
    Private musername As String
    Private mpassword As String
    Private ID As String
    Private limit As Integer
    Private ds As DataSet
    Friend proxyObject As WebProxy
    Private page As Integer
    Private Currpage As Integer
    Public Sub New(ByVal mID As String, ByVal mds As DataSet, ByVal url As String, ByRef mainwindow As uiTrnPasal, ByVal mchannel_id As String, ByVal mproxy As String, ByVal mproxyip As String, ByVal mproxyport As String, ByVal username As String, ByVal password As String)

        m_MainWindow = mainwindow
        wsDataset.Url = url

        ' "noproxy" turns proxy use off; otherwise the port text must convert to Integer, or
        ' construction throws.
        If mproxy <> "noproxy" Then
            proxyObject = New WebProxy(mproxyip, CType(mproxyport, Integer))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If
        channel_id = mchannel_id
        ds = mds
        musername = username
        mpassword = password

        ID = mID

    End Sub

    Public Sub StartThreadOpenRowMaster()
        While True
            Try

                ' Whether this call succeeds or throws, receiveThread gets the DataSet with True,
                ' True. The Finally block then aborts the current thread, so the loop body runs
                ' only once.
                wsDataset.uiTrnPasal_OpenRowHeader(ds, ID, musername, musername, mpassword)

                m_MainWindow.receiveThread(ds, True, True)
                Thread.Sleep(1000)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                m_MainWindow.receiveThread(ds, True, True)
            Finally
                If Thread.CurrentThread.IsAlive Then
                    Thread.CurrentThread.Abort()
                End If
            End Try
        End While
    End Sub


    Private Delegate Sub NotifyMainWindow(ByVal ds As DataSet, ByVal finish As Boolean, ByVal worker As Boolean)
End Class
