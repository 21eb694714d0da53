' Fetches data from the wsCuti web service by procedure name and criteria, merges it into caller
' DataTables and binds those tables to combo boxes. The constructor sets the service URL, an
' optional proxy and the user name and password that each fill call passes on. The combo methods
' clear a table, insert a placeholder row with value "0" at the top, then fill and bind, so the
' placeholder precedes fetched rows. DataFill shows a shared loading form around its blocking
' call. GZip compress and decompress helpers return Nothing on failure instead of throwing.
Imports System.Data.SqlClient
Imports System
Imports C1.C1Zip

Partial Public Class clsDataFiller

#Region "Local Variables"
    Private mDSN As String
#End Region
    Private wsDataset As New wsreport.wsCuti
    Private mdataset As DataSet
    Private proxyObject As Net.WebProxy

    ''' <summary>
    ''' Created with the instance and reused by every DataFill call, which shows it before the
    ''' service call and hides it afterwards.
    ''' </summary>
    Private WithEvents fLoadingIndicator As frmLoading = New frmLoading
    Private worker As Boolean = True
    Private finish As Boolean = False
    Private objThreadClass As clsThread
    Private objNewThread As Threading.Thread
    Private mproxy As String
    Private mproxyip As String
    Private mproxyport As String
    Private musername As String
    Private mpassword As String
    Public Sub New(ByVal dsn As String, ByVal url As String, ByVal proxy As String, ByVal proxyip As String, ByVal proxyport As String, ByVal username As String, ByVal password As String)
        mDSN = dsn
        wsDataset.Url = url

        mproxy = proxy
        mproxyip = proxyip
        mproxyport = proxyport
        ' Any value other than exactly noproxy turns the proxy on; proxyport must convert to an
        ' Integer or CInt throws here.
        If proxy <> "noproxy" Then
            proxyObject = New System.Net.WebProxy(proxyip, CInt(proxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If
        ' Process-wide setting: requests send their body at once instead of waiting for a
        ' 100-Continue reply.
        System.Net.ServicePointManager.Expect100Continue = False

        musername = username
        mpassword = password
    End Sub

    ''' <summary>Fills datatable (keeping its columns and rows) from the service's procedure, showing the loading form.</summary>
    Public Function DataFill(ByRef datatable As DataTable, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, Optional ByVal message As String = "") As Boolean
        Dim ds As New DataSet
        ' Clone copies columns and constraints but no rows, so the service gets an empty table
        ' shaped like the caller's.
        ds.Tables.Add(datatable.Clone())
        fLoadingIndicator.SetMessage(message)
        fLoadingIndicator.Show()
        fLoadingIndicator.Refresh()
        Try
            wsDataset.DataFill(ds, procedure, criteria, channel_id, musername, musername, mpassword)
            ' With preserveChanges False, returned rows matching an existing primary key overwrite
            ' that row, others are appended, and returned columns the table lacks are added.
            datatable.Merge(ds.Tables(0), False, MissingSchemaAction.Add)
        Finally
            ' Hiding in Finally keeps the loading form from staying on screen when the call
            ' throws; the exception still reaches the caller.
            fLoadingIndicator.Hide()
        End Try
        Return True
    End Function

#Region "combobx"
    Public Function DataFillForCombo(ByVal valuemember As String, ByVal displaymember As String, ByRef datatable As DataTable, ByVal procedure As String, ByVal criteria As String, Optional ByVal channel_id As String = "") As Boolean
        ' Clear drops rows but keeps columns, so the placeholder sits at index 0 and is the only
        ' row when procedure is empty; both named columns must exist and accept "0".
        datatable.Clear()
        Dim dr As DataRow = datatable.NewRow
        dr(valuemember) = "0"
        dr(displaymember) = " -- PILIH -- "
        datatable.Rows.InsertAt(dr, 0)

        If procedure <> "" Then
            DataFill(datatable, procedure, criteria, channel_id, "")
        End If

        Return True
    End Function
    Public Function ComboFillUserParam(ByRef combobox As Windows.Forms.ComboBox, ByVal valuemember As String, ByVal displaymember As String, ByRef datatable As DataTable, ByVal procedure As String, ByVal user As String, ByVal criteria As String) As Boolean
        datatable.Clear()
        Dim dr As DataRow = datatable.NewRow
        dr(valuemember) = "0"
        dr(displaymember) = " -- PILIH -- "
        datatable.Rows.InsertAt(dr, 0)

        If procedure <> "" Then
            DataFillUserParam(datatable, procedure, user, criteria)
        End If

        combobox.DataSource = datatable
        combobox.ValueMember = valuemember
        combobox.DisplayMember = displaymember

        Return True
    End Function
    Public Function DataFillUserParam(ByRef datatable As DataTable, ByVal procedure As String, ByVal user As String, ByVal criteria As String) As Boolean
        Dim ds As New DataSet()
        ' Copy carries the rows too, so the placeholder added by ComboFillUserParam goes to the
        ' service with the table.
        Dim dt As DataTable = datatable.Copy
        Try

            ds.Tables.Add(dt)
            ' Renamed so the lookup after the call finds it by a fixed name whatever the caller's
            ' table was called.
            ds.Tables(0).TableName = "datatable"

            wsDataset.DataFillUserParam(ds, procedure, user, criteria, musername)
            ' Replaces the caller's reference with the table held in ds; through the ByRef chain
            ' ComboFillUserParam then binds that table.
            datatable = ds.Tables("datatable")
        Catch ex As Exception
            Throw ex
        Finally
        End Try
        Return True
    End Function
    Public Function ComboFill(ByRef combobox As Windows.Forms.ComboBox, ByVal valuemember As String, ByVal displaymember As String, ByRef datatable As DataTable, ByVal procedure As String, ByVal criteria As String, Optional ByVal channel_id As String = "") As Boolean
        datatable.Clear()
        Dim dr As DataRow = datatable.NewRow
        dr(valuemember) = "0"
        dr(displaymember) = " -- PILIH -- "
        datatable.Rows.InsertAt(dr, 0)

        If procedure <> "" Then
            DataFill(datatable, procedure, criteria, channel_id, "")
        End If

        ' Bound after filling so the control sees the placeholder and fetched rows together.
        combobox.DataSource = datatable
        combobox.ValueMember = valuemember
        combobox.DisplayMember = displaymember

        Return True
    End Function
    Public Function ComboLink(ByRef combobox As Windows.Forms.ComboBox, ByVal valuemember As String, ByVal displaymember As String, ByRef datatable As DataTable, ByVal withOption As Boolean) As Boolean
        ' Rows are not cleared here, so calling this twice with withOption True leaves two
        ' placeholder rows.
        If withOption Then
            Dim dr As DataRow = datatable.NewRow
            dr(valuemember) = "0"
            dr(displaymember) = " -- PILIH -- "
            datatable.Rows.InsertAt(dr, 0)
        End If

        combobox.DataSource = datatable
        combobox.ValueMember = valuemember
        combobox.DisplayMember = displaymember
        Return True
    End Function
#End Region

#Region "Compress"
    Public Function Compress(ByVal data() As Byte) As Byte()

        Try
            Dim outStream As New IO.MemoryStream
            Dim zipStream As IO.Stream = Nothing
            ' leaveOpen True keeps outStream readable after zipStream.Close, which must run first
            ' to write the last compressed block and GZip trailer.
            zipStream = New System.IO.Compression.GZipStream(outStream, System.IO.Compression.CompressionMode.Compress, True)
            zipStream.Write(data, 0, data.Length)
            zipStream.Close()
            outStream.Position = 0

            ' An upper bound of Length - 1 gives exactly Length elements, so the whole compressed
            ' stream is copied.
            Dim compressedData(CInt(outStream.Length - 1)) As Byte
            outStream.Read(compressedData, 0, CInt(outStream.Length))

            Return compressedData
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function Decompress(ByVal data() As Byte) As Byte()
        Try

            Dim compressedStream As New IO.MemoryStream(data)
            Dim decompressedStream As System.IO.Stream = Nothing
            decompressedStream = New System.IO.Compression.GZipStream(compressedStream, System.IO.Compression.CompressionMode.Decompress)
            ' The compressed length serves only as the growth step for the output array, not as a
            ' limit on its size.
            Dim decompressedData() As Byte = ExtractBytesFromStream(decompressedStream, data.Length)
            Return decompressedData
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Grows the array one block at a time until Read returns 0, then trims it to the bytes read;
    ''' with dataBlock 100 and reads of 100, 30 and 0, sizes go 101, 201, 231, then 130. An empty
    ''' stream gives a zero-length array.
    ''' </summary>
    Public Function ExtractBytesFromStream(ByVal stream As IO.Stream, ByVal dataBlock As Integer) As Byte()
        Try
            Dim data() As Byte
            Dim totalBytesRead As Integer = 0

            'Read until all data has been extracted from the stream, or
            'an error has occured.

            While True
                'Make space for a new block in the data array, and preserve
                'the data that was previously read by adding it to the new array.
                ReDim Preserve data(totalBytesRead + dataBlock)

                Dim bytesRead As Integer
                ' Read may return fewer than dataBlock bytes, so totalBytesRead, not the array
                ' size, marks where valid data ends.
                bytesRead = stream.Read(data, totalBytesRead, dataBlock)
                'If the stream has finished giving us data, make the array the
                'exact size of the amount of data read, and exit the loop.

                If Not (bytesRead <> 0) Then
                    ReDim Preserve data(totalBytesRead - 1)
                    Exit While
                End If

                totalBytesRead += bytesRead
            End While

            Return data
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
#End Region

    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        ' Only copies the three values into mdataset, finish and worker.
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub
End Class
