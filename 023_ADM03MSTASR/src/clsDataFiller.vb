' Fills DataTables and ComboBoxes through a web service client whose address and optional proxy
' are set once in the constructor. ComboFill and DataFillForCombo both reset the table, put a
' placeholder row at index 0 and then append rows through DataFill. ComboLink binds a table that
' is already filled and can add the same placeholder. ReceiveThread stores a DataSet and two flags
' into fields that this class shares with its thread and loading-form members.
Imports System.Data

Imports System.Data.SqlClient
Imports System.Threading
Imports ADM03MSTASR.wsDalvoRio
Imports System.net.NetworkCredential

Partial Public Class clsDataFiller
    Dim mDSN As String
    ''' <summary>
    ''' The service client is created together with this object, so the constructor only has to
    ''' adjust its Url and Proxy.
    ''' </summary>
    Dim wsDataset As New wsDalvoRio.wsDalvoRio
    Dim mdataset As DataSet
    Dim proxyObject As System.Net.WebProxy

    Dim WithEvents fLoadingIndicator As frmLoading = New frmLoading
    ''' <summary>
    ''' worker starts True and finish starts False, and within this class only ReceiveThread changes
    ''' either flag.
    ''' </summary>
    Dim worker As Boolean = True
    Dim finish As Boolean = False

#Region "clsThread Object Declaration"
    Dim objThreadClass As clsThread
#End Region

#Region "Thread Object Declaration"
    Dim objNewThread As Thread
#End Region

    Dim mproxy As String
    Dim mproxyip As String
    Dim mproxyport As String
    Dim musername As String
    Dim mpassword As String

    ''' <summary>
    ''' Constructor clsDataFiller
    ''' </summary>
    Public Sub New(ByVal dsn As String, ByVal url As String, ByVal proxy As String, ByVal proxyip As String, ByVal proxyport As String, ByVal username As String, ByVal password As String)
        mDSN = dsn
        wsDataset.Url = url

        mproxy = proxy
        mproxyip = proxyip
        mproxyport = proxyport
        ' Any value other than exactly "noproxy" turns the proxy on. proxyport must convert to an
        ' integer, for example "3128" becomes 3128; otherwise CInt throws before the proxy is
        ' assigned.
        If proxy <> "noproxy" Then
            proxyObject = New System.Net.WebProxy(proxyip, CInt(proxyport))
            ' Requests to local addresses skip the proxy and go straight to the service.
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        musername = username
        mpassword = password

    End Sub

#Region "Complete Combobox"

    ''' <summary>
    ''' Fungsi untuk mengisikan combobox
    ''' </summary>
    Public Function DataFillForCombo(ByVal valuemember As String, ByVal displaymember As String, ByRef datatable As DataTable, _
                                     ByVal procedure As String, ByVal criteria As String, Optional ByVal channel_id As String = "") As Boolean
        ' Clearing first means the placeholder is always the top row and rows from an earlier fill
        ' do not pile up. The table must already have columns named by valuemember and
        ' displaymember, or the Item assignments fail.
        datatable.Clear()
        Dim newrow As DataRow = datatable.NewRow
        newrow.Item(valuemember) = "0"
        newrow.Item(displaymember) = " -- PILIH -- "
        datatable.Rows.InsertAt(newrow, 0)
        ' When procedure is empty, the table holds only the placeholder row, so the combo shows
        ' just that one choice.
        If procedure <> "" Then
            DataFill(datatable, procedure, criteria, channel_id, "")
        End If

        Return True
    End Function

    ''' <summary>
    ''' Fungsi filling combobox
    ''' </summary>
    ''' <param name="procedure">Nama procedure untuk mendapatkan data yang akan ditampilkan</param>
    ''' <param name="criteria">Kriteria data yang akan ditampilkan</param>
    ''' <param name="channel_id">ChannelID</param>
    Public Function ComboFill(ByRef combobox As ComboBox, ByVal valuemember As String, ByVal displaymember As String, ByRef datatable As DataTable, _
                              ByVal procedure As String, ByVal criteria As String, Optional ByVal channel_id As String = "") As Boolean
        datatable.Clear()
        Dim newrow As DataRow = datatable.NewRow
        newrow.Item(valuemember) = "0"
        newrow.Item(displaymember) = " -- PILIH -- "
        datatable.Rows.InsertAt(newrow, 0)
        If procedure <> "" Then
            DataFill(datatable, procedure, criteria, channel_id, "")
        End If
        ' The table is bound only after it is filled, and ValueMember and DisplayMember are set
        ' afterwards to name columns of that bound table.
        combobox.DataSource = datatable
        combobox.ValueMember = valuemember
        combobox.DisplayMember = displaymember

        Return True
    End Function

    ''' <summary>
    ''' Filling combobox dari Datatable yang sudah ter set
    ''' </summary>
    Public Function ComboLink(ByRef combobox As ComboBox, ByVal valuemember As String, ByVal displaymember As String, ByRef datatable As DataTable, ByVal withOption As Boolean) As Boolean
        ' ComboLink does not clear the table. Calling it twice with withOption True puts two
        ' placeholder rows at the top.
        If withOption Then
            Dim newrow As DataRow = datatable.NewRow
            newrow.Item(valuemember) = "0"
            newrow.Item(displaymember) = " -- PILIH -- "
            datatable.Rows.InsertAt(newrow, 0)
        End If
        combobox.DataSource = datatable
        combobox.ValueMember = valuemember
        combobox.DisplayMember = displaymember
        Return True
    End Function
#End Region

#Region "Background process"

    ''' <summary>
    ''' Overwrites mdataset, finish and worker with the values passed in, replacing whatever they
    ''' held before.
    ''' </summary>
    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

#End Region

End Class
