' Binds lookup tables to combo boxes, holds the settings for a web-service client, and compresses
' or decompresses byte arrays with GZip. The constructor sets the service URL and, unless told
' "noproxy", sends calls through an HTTP proxy. The fill methods clear a table, put a placeholder
' row at index 0 and then call DataFill for the named procedure. ComboFill and ComboLink also bind
' the table to a ComboBox. Decompress reads its result through ExtractBytesFromStream.
Option Explicit On

Imports System.Windows.Forms

Partial Public Class clsDataFiller
    Private mDSN As String ' Nama DSN
    ''' <summary>
    ''' This service client is shared by every call this instance makes; the constructor sets its
    ''' Url and, when a proxy is used, its Proxy.
    ''' </summary>
    Private wsDataset As New GALREZA.WSServices.wsBGT03
    Private mdataset As DataSet
    Private proxyObject As Net.WebProxy

    Dim WithEvents fLoadingIndicator As New frmLoading
    Dim worker As Boolean = True
    Dim finish As Boolean = False
    Dim objNewThread As System.Threading.Thread
    Dim mproxy, mproxyip, mproxyport, musername, mpassword As String

    Public Sub New(ByVal dsn As String, ByVal url As String, ByVal proxy As String, ByVal proxyip As String, ByVal proxyport As String, ByVal username As String, ByVal password As String)
        mDSN = dsn
        wsDataset.Url = url
        mproxy = proxy
        mproxyip = proxyip
        mproxyport = proxyport
        ' Any value other than the exact string "noproxy" turns the proxy on; proxyport must then
        ' parse as an integer, or CInt throws and construction fails.
        If proxy <> "noproxy" Then
            proxyObject = New Net.WebProxy(proxyip, CInt(proxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If
        musername = username
        mpassword = password
    End Sub

    ''' <summary>
    ''' The table must already have columns named by valuemember and displaymember, and Clear drops
    ''' its existing rows first; with an empty procedure the result is only the placeholder row.
    ''' </summary>
    Public Function DataFillForCombo(ByVal valuemember As String, ByVal displaymember As String, ByRef datatable As DataTable, ByVal procedure As String, ByVal criteria As String, Optional ByVal channel_id As String = "") As Boolean

        ' Kosongkan Datatable
        datatable.Clear()
        ' Buat Row baru, masukkan nilai  default.
        Dim myrow As DataRow = datatable.NewRow
        myrow.Item(valuemember) = "0"
        myrow(displaymember) = " -- PILIH -- "
        ' Index 0 puts the placeholder at the top of the list.
        datatable.Rows.InsertAt(myrow, 0)

        ' Fill Datatable
        If Not procedure = "" Then
            DataFill(datatable, procedure, criteria, channel_id, "")
        End If
        Return True

    End Function

    Public Function ComboFill(ByRef combobox As ComboBox, ByVal valuemember As String, ByVal displaymember As String, ByRef datatable As DataTable, ByVal procedure As String, ByVal criteria As String, Optional ByVal channel_id As String = "") As Boolean

        ' Kosongkan Datatable
        datatable.Clear()
        ' Buat Row baru, masukkan nilai  default.
        Dim myrow As DataRow = datatable.NewRow
        myrow.Item(valuemember) = "0"
        myrow(displaymember) = " -- PILIH -- "
        datatable.Rows.InsertAt(myrow, 0)

        ' Fill Datatable
        If Not procedure = "" Then
            DataFill(datatable, procedure, criteria, channel_id, "")
        End If

        ' The table is bound before ValueMember and DisplayMember are set, so both names are
        ' resolved against its columns.
        combobox.DataSource = datatable
        combobox.ValueMember = valuemember
        combobox.DisplayMember = displaymember
        Return True

    End Function
    ''' <summary>
    ''' Unlike ComboFill, this neither clears nor fills the table, so calling it twice with
    ''' withOption True leaves two placeholder rows.
    ''' </summary>
    Public Function ComboLink(ByRef combobox As ComboBox, ByVal valuemember As String, ByVal displaymember As String, ByRef datatable As DataTable, ByVal withOption As Boolean) As Boolean

        ' Tambahkin baris default hanya kalo withOption = True
        If withOption = True Then
            ' Buat Row baru, masukkan nilai  default.
            Dim myrow As DataRow = datatable.NewRow
            myrow.Item(valuemember) = "0"
            myrow(displaymember) = " -- PILIH -- "
            datatable.Rows.InsertAt(myrow, 0)
        End If

        combobox.DataSource = datatable
        combobox.ValueMember = valuemember
        combobox.DisplayMember = displaymember
        Return True

    End Function


    Public Function Compress(ByVal data() As Byte) As Byte()
        Dim outStream As System.IO.MemoryStream
        Dim zipStream As System.IO.Stream
        Dim cBytes() As Byte
        Dim binData() As Byte
        Try
            outStream = New System.IO.MemoryStream

            ' The last argument leaves outStream open when zipStream closes; Close must come first
            ' because it writes the final GZip block, and only then are the bytes read back.
            zipStream = New System.IO.Compression.GZipStream(outStream, System.IO.Compression.CompressionMode.Compress, True)
            zipStream.Write(data, 0, data.Length)
            zipStream.Close()

            outStream.Position = 0

            ' An upper bound of Length - 1 gives an array of exactly Length bytes; any exception
            ' returns Nothing instead of throwing.
            binData = New Byte(CInt(outStream.Length - 1)) {}
            outStream.Read(binData, 0, CInt(outStream.Length))

            cBytes = binData
        Catch ex As Exception
            cBytes = Nothing
        End Try
        Return cBytes
    End Function

    Public Function Decompress(ByVal data() As Byte) As Byte()
        Dim outStream As System.IO.MemoryStream
        Dim zipStream As System.IO.Stream
        Dim cBytes() As Byte

        Try
            outStream = New IO.MemoryStream(data)
            zipStream = New System.IO.Compression.GZipStream(outStream, System.IO.Compression.CompressionMode.Decompress)
            ' The compressed length is used as the chunk size for each read; data that is not
            ' valid GZip fails here, and Nothing is returned.
            cBytes = ExtractBytesFromStream(zipStream, data.Length)
        Catch ex As Exception
            cBytes = Nothing
        End Try

        Decompress = cBytes
    End Function

    ''' <summary>
    ''' For example, with dataBlock 10 and a 25-byte stream, the reads return 10, 10, 5 and 0, so
    ''' offset ends at 25 and the buffer is trimmed to 25 bytes; an empty stream ends at offset 0
    ''' and gives a zero-length array.
    ''' </summary>
    Public Function ExtractBytesFromStream(ByVal stream As System.IO.Stream, ByVal dataBlock As Integer) As Byte()

        Dim buffer() As Byte
        Try

            'below is the actual reading from stream with loop
            Dim bytesRead As Integer
            Dim offset As Integer = 0

            While True
                ' The upper bound offset + dataBlock leaves room for dataBlock bytes starting at
                ' offset, and Preserve keeps the bytes already read.
                ReDim Preserve buffer(offset + dataBlock)

                bytesRead = stream.Read(buffer, offset, dataBlock)
                If bytesRead = 0 Then Exit While
                offset += bytesRead
            End While

            ReDim Preserve buffer(offset - 1)

            ExtractBytesFromStream = buffer
        Catch ex As Exception
            ExtractBytesFromStream = Nothing
        End Try
    End Function

    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

End Class
