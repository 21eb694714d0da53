' Fetches data tables from the wsADM03ITEMCLASS web service, optionally through an HTTP proxy, and
' binds them to combo boxes. DataFillUserParam reads a stored copy of a procedure's result through
' Clslog and sends its size to the service. If the size comes back equal, it keeps the copy;
' otherwise it takes the service's table and writes that back to the store. The combo helpers add
' a " -- PILIH -- " row whose value is "0". A loading form stays visible only while
' DataFillUserParam runs.
Imports System.DateTime
Imports System.Threading
Imports System.Web.Services
Imports System.Net
Imports System.Data
Imports ADM03ITEMCLASSWS.adm03itemclass

Partial Public Class clsDataFiller
    Dim mDSN As String
    Dim wsDataset As New ADM03ITEMCLASSWS.adm03itemclass.wsADM03ITEMCLASS
    Dim proxyObject As System.Net.WebProxy
    ''' <summary>
    ''' One loading form is shared by every call on this instance.
    ''' </summary>
    Dim WithEvents fLoadingIndicator As New frmLoading
    ''' <summary>
    ''' Reads and writes the stored copies that DataFillUserParam compares against.
    ''' </summary>
    Dim slog As New Clslog("c:\transbrowsertemp")
    ''thread
    Dim worker As Boolean = True
    Dim finish As Boolean = False
    Dim filesize As Double
    Dim objThreadClass As clsThread
    Dim objNewThread As Threading.Thread

    Dim mproxy As String
    Dim mproxyip As String
    Dim mproxyport As String
    Dim mdataset As DataSet
    Dim musername As String
    Dim mpassword As String
    Public Sub New(ByVal dsn As String, ByVal url As String, _
                                   ByVal proxy As String, _
                                   ByVal proxyip As String, _
                                   ByVal proxyport As String, _
                                   ByVal username As String, _
                                   ByVal password As String)

        mDSN = dsn
        wsDataset.Url = url
        mproxy = proxy
        mproxyip = proxyip
        mproxyport = proxyport
        ' The exact text "noproxy" turns the proxy off. Any other value needs proxyport to be an
        ' integer, because CInt throws otherwise.
        If proxy <> "noproxy" Then
            proxyObject = New System.Net.WebProxy(proxyip, CInt(proxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If
        musername = username
        mpassword = password

    End Sub

    Public Function DataFillUserParam _
    (ByRef datatable As DataTable, _
    ByVal procedure As String, _
    ByVal user As String, _
    ByVal criteria As String, Optional ByVal message As String = "") As Boolean
        Dim mds As New DataSet
        Dim pds As New DataSet
        Dim mismatch As Boolean
        Try
            fLoadingIndicator.Show()
            'Start Connection with DBCatch.pds
            fLoadingIndicator.SetMessage(message)
            fLoadingIndicator.Refresh()
            Application.DoEvents()
            Dim filesize As Double
            Dim rdbool As Boolean
            ' read_filedat fills pds and sets mismatch. A False return aborts the load before the
            ' service is called.
            rdbool = slog.read_filedat(pds, procedure, mismatch)
            If Not rdbool Then
                Throw New Exception("Cannot Read .Data")
            End If


            If mismatch = True Then
                ' Only a stored copy that read_filedat flagged through mismatch has its size sent.
                ' Otherwise 0 is sent, and the service result is always taken.
                filesize = clsUtil.GetDataTableSize(pds.Tables(0))
            Else
                filesize = 0
            End If

            ' The local filesize at 181 hides the field of the same name.
            wsDataset.DataFillUserParam(mds, procedure, user, criteria, filesize)
            If mismatch = True Then
                ' Example: if the stored table measures 2048 and filesize is still 2048 after the
                ' call, the stored table is returned. Any other value switches to the service's
                ' table.
                If filesize = clsUtil.GetDataTableSize(pds.Tables(0)) Then
                    fLoadingIndicator.SetMessage("Load data Catch ... ")
                    ' The caller's reference is replaced by a new table object, not filled in
                    ' place.
                    datatable = pds.Tables(0)
                Else
                    datatable = mds.Tables(0)
                    rdbool = slog.write_filedat(mds, procedure)
                    If Not rdbool Then
                        Throw New Exception("Cannot Write Data .Dat")
                    End If
                End If
            Else
                datatable = mds.Tables(0)
                rdbool = slog.write_filedat(mds, procedure)

                If Not rdbool Then
                    Throw New Exception("Cannot Write Data .Dat")
                End If
            End If

        Catch ex As Exception
            ' Errors reach the caller as exceptions, so True is only ever returned on success.
            Throw ex
        Finally
            ' The Finally block hides the indicator on success and on failure. DoEvents lets the
            ' form repaint before and after it is hidden.
            Application.DoEvents()
            fLoadingIndicator.Hide()
            Application.DoEvents()
        End Try
        Return True
    End Function

    Public Function DataFillForCombo(ByVal valuemember As String, ByVal displaymember As String, _
         ByRef datatable As DataTable, ByVal procedure As String, ByVal criteria As String, _
         Optional ByVal channel_id As String = "", Optional ByVal message As String = "") As Boolean
        ' A new table replaces the caller's reference. Both string columns default to "0", and the
        ' placeholder row is added before DataFill runs. With an empty procedure the table holds
        ' only the placeholder.
        datatable = New DataTable()
        datatable.Columns.Clear()
        datatable.Columns.Add(New DataColumn(valuemember, GetType(String)))
        datatable.Columns.Add(New DataColumn(displaymember, GetType(String)))
        datatable.Columns(valuemember).DefaultValue = "0"
        datatable.Columns(displaymember).DefaultValue = "0"

        Dim dr As DataRow
        dr = datatable.NewRow
        dr(valuemember) = "0"
        dr(displaymember) = " -- PILIH -- "
        datatable.Rows.InsertAt(dr, 0)
        If procedure <> "" Then
            DataFill(datatable, procedure, criteria, channel_id, message)
        End If
        Return True
    End Function


    Public Function ComboFill(ByRef combobox As ComboBox, ByVal valuemember As String, _
         ByVal displaymember As String, _
         ByRef datatable As DataTable, _
         ByVal procedure As String, _
         ByVal criteria As String, _
         Optional ByVal channel_id As String = "") As Boolean
        ' Clear removes rows but keeps the columns, so the table must already have valuemember and
        ' displaymember columns.
        datatable.Clear()

        Dim dr As DataRow
        dr = datatable.NewRow
        dr(valuemember) = "0"
        dr(displaymember) = " -- PILIH -- "
        datatable.Rows.InsertAt(dr, 0)
        If procedure <> "" Then
            DataFill(datatable, procedure, criteria, channel_id, "")
        End If
        ' DataSource is bound before ValueMember and DisplayMember, so the members are resolved
        ' against this table.
        combobox.DataSource = datatable
        combobox.ValueMember = valuemember
        combobox.DisplayMember = displaymember
        Return True
    End Function

    Public Function ComboFillUserParam(ByRef combobox As ComboBox, _
         ByVal valuemember As String, _
         ByVal displaymember As String, _
         ByRef datatable As DataTable, _
         ByVal procedure As String, _
         ByVal user As String, _
         ByVal criteria As String, _
         Optional ByVal message As String = "") As Boolean
        datatable.Clear()

        ' The placeholder is added after the fetch, because DataFillUserParam swaps in another
        ' table. A row inserted before the call would land in the discarded table.
        If procedure <> "" Then
            DataFillUserParam(datatable, procedure, user, criteria, message)
        End If
        Dim dr As DataRow
        dr = datatable.NewRow
        dr(valuemember) = "0"
        dr(displaymember) = " -- PILIH -- "
        datatable.Rows.InsertAt(dr, 0)
        combobox.DataSource = datatable
        combobox.ValueMember = valuemember
        combobox.DisplayMember = displaymember
        Return True
    End Function
    Public Function ComboLink(ByRef combobox As ComboBox, ByVal valuemember As String, _
         ByVal displaymember As String, _
         ByRef datatable As DataTable, _
         ByVal withOption As Boolean) As Boolean
        ' Each call with withOption True inserts another placeholder row into the same table.
        If withOption = True Then
            Dim dr As DataRow
            dr = datatable.NewRow
            dr(valuemember) = "0"
            dr(displaymember) = " -- PILIH -- "
            datatable.Rows.InsertAt(dr, 0)
        End If
        combobox.DataSource = datatable
        combobox.ValueMember = valuemember
        combobox.DisplayMember = displaymember
        Return True
    End Function
    ''' <summary>
    ''' Copies a dataset, the finish and worker flags and a size into the shared fields, overwriting
    ''' whatever was stored before.
    ''' </summary>
    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, _
    ByVal mworker As Boolean, ByVal mfilesize As Double)
        Try
            mdataset = mds
            finish = mfinish
            worker = mworker
            filesize = mfilesize
        Catch ex As Exception
        End Try


    End Sub
End Class
