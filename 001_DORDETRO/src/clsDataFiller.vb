' Wraps a web-service client and fills DataTables and ComboBoxes from it. The constructor points
' the client at a URL and, optionally, a proxy. The combo helpers put a placeholder row with value
' "0" and display text " -- PILIH -- " at index 0 before DataFill adds the rows from the
' procedure. ReceiveThread overwrites the shared dataset and the finish and worker flags.
Imports System.Net
Imports System.data
Imports System.data.sqlclient
Imports System.Windows.Forms

Partial Public Class clsDataFiller
    Dim mDSN As String
    Dim wsDataset As New wsHRMS.wsHRMS02
    Dim mdataset As Dataset
    Dim proxyObject As System.Net.WebProxy
    Private WithEvents fLoadingIndicator As New frmLoading
    ''' <summary>
    ''' Starts as True and finish starts as False; only ReceiveThread changes either flag here.
    ''' </summary>
    Dim worker As Boolean = True
    Dim finish As Boolean = False


    Dim objThreadClass As clsThread
    Dim objNewThread As System.Threading.Thread
    Dim mproxy, mproxyip, mproxyport, musername, mpassword As String

    Public Sub New(ByVal dsn As String, ByVal url As String, ByVal proxy As String, ByVal proxyip As String, ByVal proxyport As String, ByVal username As String, ByVal password As String)
        mDSN = dsn
        wsDataset.Url = url
        mproxy = proxy
        mproxyip = proxyip
        mproxyport = proxyport

        ' Any value other than exactly "noproxy" (the comparison is case-sensitive) turns the
        ' proxy on; CInt throws if the port text is not numeric, and local addresses skip the
        ' proxy.
        If proxy <> "noproxy" Then
            proxyObject = New System.Net.WebProxy(proxyip, CInt(proxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If
        musername = username
        mpassword = password
    End Sub


    Public Function DataFillForCombo(ByVal valuemember As String, ByVal displaymember As String, ByRef datatable As DataTable, ByVal procedure As String, ByVal criteria As String, Optional ByVal channel_id As String = "") As Boolean
        ' Clearing first means repeated calls do not pile up old rows; with an empty procedure the
        ' table holds only the placeholder. Both column names must already exist in the table.
        datatable.Clear()
        Dim tempRow As DataRow
        tempRow = datatable.NewRow()
        tempRow(valuemember) = "0"
        tempRow(displaymember) = " -- PILIH -- "

        datatable.Rows.InsertAt(tempRow, 0)
        If procedure <> "" Then
            DataFill(datatable, procedure, criteria, channel_id, "")
        End If
        Return True
    End Function


    Public Function ComboFill(ByRef combobox As ComboBox, ByVal valuemember As String, ByVal displaymember As String, ByRef datatable As DataTable, ByVal procedure As String, ByVal criteria As String, Optional ByVal channel_id As String = "") As Boolean
        datatable.Clear()
        Dim tempRow As DataRow
        tempRow = datatable.NewRow()
        tempRow(valuemember) = "0"
        tempRow(displaymember) = " -- PILIH -- "

        datatable.Rows.InsertAt(tempRow, 0)
        If procedure <> "" Then
            DataFill(datatable, procedure, criteria, channel_id, "")
        End If
        ' The table is bound as DataSource before the member names are set, so the names resolve
        ' against its columns.
        combobox.DataSource = datatable
        combobox.ValueMember = valuemember
        combobox.DisplayMember = displaymember
        Return True
    End Function

    Public Function ComboLink(ByRef combobox As ComboBox, ByVal valuemember As String, ByVal displaymember As String, ByRef datatable As DataTable, ByVal withOption As Boolean) As Boolean

        ' The table is not cleared here, so each call with withOption True adds another
        ' placeholder row at index 0.
        If withOption = True Then
            Dim tempRow As DataRow
            tempRow = datatable.NewRow()
            tempRow(valuemember) = "0"
            tempRow(displaymember) = " -- PILIH -- "
            datatable.Rows.InsertAt(tempRow, 0)
        End If
        combobox.DataSource = datatable
        combobox.ValueMember = valuemember
        combobox.DisplayMember = displaymember

        Return True
    End Function


    ''' <summary>
    ''' Copies the dataset reference and both flags into the instance fields with no locking.
    ''' </summary>
    Public Sub ReceiveThread(ByVal mds As Dataset, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

End Class
