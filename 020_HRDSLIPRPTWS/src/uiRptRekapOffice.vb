' Fetches an office salary recap for a chosen month and year on a background thread, turns each
' returned row into a clsSlipGaji object for the RDLC report, and lets the user export the same
' rows to CSV. RetrieveReport starts clsThreadRekapOffice, which is given this form, then pumps
' the message loop until the finish flag is set. ReceiveThread stores the dataset and the flags
' that this loop waits on. The retrieved table is kept in tbl_Export, so the Button1 handler
' exports whatever was last loaded.
Imports HRDSLIPRPTWS.clsUtil
Imports Microsoft.Reporting.WinForms
Imports HRDSLIPRPTWS.Datasource

Public Class uiRptRekapOffice
    Inherits HRDSLIPRPTWS.uiRptBase
    ''' <summary>
    ''' Service proxy whose Url is set on Load and passed to the worker thread, so the thread calls
    ''' the same endpoint.
    ''' </summary>
    Dim wsDataset As New HRDSALRPTWS.wsSalsummary.wsSalsummary
    Private WithEvents fLoadingIndicator As New frmLoading
    Dim dataset As DataSet
    Dim criteria As String
    ''' <summary>
    ''' worker and finish form the handshake between RetrieveReport's wait loop and ReceiveThread.
    ''' </summary>
    Public worker As Boolean = True
    Public finish As Boolean = False
    Dim tbl_MstMonth As New DataTable
    Dim tbl_Department As New DataTable
    Dim tbl_Export As New DataTable
    Public Overrides Function RetrieveReport() As ArrayList
        Dim objarrsltbl As New ArrayList
        Dim ds As New DataSet
        Dim dv As DataView
        Dim i As Integer
        Dim filterstring As String = ""
        Dim MdpObj As New clsSlipGaji
        Dim ReportParam As New ReportParameter
        Dim ReportParam2 As New ReportParameter
        Dim mypath As String
        Dim d_tgl As DateTime
        Dim Area As String
        Dim Dept As String
        Dim tbl As New DataTable

        filterstring = ""
        d_tgl = New DateTime(2000, obj_Month.SelectedValue, 1)
        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")
        fLoadingIndicator.Refresh()

        Try
            wsDataset.Timeout = 1000
            If Not dataset Is Nothing Then
                dataset.Clear()
            End If

            Dim threadPrint As Threading.Thread
            ' The thread task receives the empty ds, the service URL, this form, the month value,
            ' the year text, the channel, and the proxy and login settings.
            Dim threadTask As New clsThreadRekapOffice(ds, wsDataset.Url, Me, obj_Month.SelectedValue, obj_Year.Text, _CHANNEL, 0, proxy, proxyip, proxyport, UserNameweb, UserPassword)
            threadPrint = New Threading.Thread(AddressOf threadTask.RetrieveReport)
            threadPrint.IsBackground = True
            threadPrint.Start()

            ' DoEvents keeps the form responsive while waiting. The loop ends only after finish
            ' becomes True, which then sets worker to False.
            While worker = True
                Application.DoEvents()
                If finish = True Then
                    worker = False
                End If
            End While
            ' Resets the flags so the next call waits again.
            finish = False
            worker = True


            ' If no dataset arrived, tbl stays a new empty DataTable, so the loop below adds
            ' nothing and an empty list is returned.
            If Not (dataset Is Nothing) Then
                tbl = dataset.Tables(0)

            End If
            tbl.DefaultView.RowFilter = filterstring
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally

        End Try

        dv = tbl.DefaultView
        ' Kept for the CSV export button, including any rows the report shows.
        tbl_Export = tbl
        For i = 0 To dv.Count - 1
            MdpObj = New clsSlipGaji
            With MdpObj
                ' Each column falls back to an empty string for the name or 0 for amounts when
                ' read through IsDbNull. The "jumlah" column feeds jumlah_karyawan.
                .office_name = IsDbNull(dv(i)("office_name"), "")
                .Gaji_Pokok = IsDbNull(dv(i)("Gaji_Pokok"), 0)
                .Tunj_Jabatan = IsDbNull(dv(i)("Tunj_Jabatan"), 0)
                .Uang_Transport = IsDbNull(dv(i)("Uang_Transport"), 0)
                .Uang_makan = IsDbNull(dv(i)("Uang_makan"), 0)
                .UML = IsDbNull(dv(i)("UML"), 0)
                .total_benefit = IsDbNull(dv(i)("total_benefit"), 0)
                .take_home_pay = IsDbNull(dv(i)("take_home_pay"), 0)
                .jamsostek = IsDbNull(dv(i)("jamsostek"), 0)
                .Tunjangan_Kemahalan = IsDbNull(dv(i)("Tunjangan_Kemahalan"), 0)
                .Uang_Lembur = IsDbNull(dv(i)("Uang_Lembur"), 0)
                .jumlah_karyawan = IsDbNull(dv(i)("jumlah"), 0)
                ' Period fields take the month's display text and the year text, not the selected
                ' codes.
                .bulan = obj_Month.Text
                .tahun = obj_Year.Text
            End With
            objarrsltbl.Add(MdpObj)
            MdpObj = Nothing
        Next


        ReportParam = New ReportParameter("ReportTitle", "Report HRD")
        ReportParam2 = New ReportParameter("periode", "")

        Try
            Me.objReportViewer.LocalReport.SetParameters(New ReportParameter() {ReportParam})
            Me.objReportViewer.LocalReport.SetParameters(New ReportParameter() {ReportParam2})
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Hides the loading form whether or not setting the parameters succeeded.
            fLoadingIndicator.Hide()
        End Try
        Return objarrsltbl
    End Function
    ''' <summary>
    ''' Assigns the fields that RetrieveReport's wait loop reads.
    ''' </summary>
    Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        dataset = mds
        finish = mfinish
        worker = mworker
    End Sub
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub uiRptRekapOffice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Me.rptRdlcName = "HRDSLIPRPTWS.rptRekapOffice.rdlc"
        Me.DataSourceName = "HRDSLIPRPTWS_Datasource_clsSlipGaji"
        wsDataset.Url = ServiceUrl

        ' In VB, And binds tighter than Or. The month list is filled when a Browser exists and
        ' this control is named "MainControl", or when there is no Browser and the product is not
        ' "TransBrowser".
        If Not Browser Is Nothing And Me.Name = "MainControl" Or Browser Is Nothing And Application.ProductName <> "TransBrowser" Then
            DataFillFromCache(tbl_MstMonth, "gcMstGeneral_Select", "general_type = 'Month_name'", "")
            ComboLink(obj_Month, "general_code", "general_name", tbl_MstMonth, True)
        End If
        obj_Year.Items.Clear()

        ' Lists every year from 2010 through the year after the current one; for a current year N,
        ' the last entry is N+1.
        For i = 2010 To CInt(Date.Now.Year) + 1
            obj_Year.Items.Add(i)
        Next
    End Sub
    ''' <summary>
    ''' Returns True only when ConvertToCsv reports success. Returns False for an empty table, a
    ''' cancelled dialog, or a thrown error.
    ''' </summary>
    Private Function ExportCsv(ByVal dt As DataTable) As Boolean
        Dim fn As String = ""
        Dim tbl As New DataTable
        Dim R As Boolean = False
        Dim F As New SaveFileDialog

        With F

            .FileName = Me.Name & "1.csv"
            .DefaultExt = "csv"
            .Filter = "All Files (*.*)|*.*|CSV (*.csv)|*.csv|Text Files (*.txt)|*.txt"
            ' FilterIndex is 1-based, so 2 preselects the CSV filter.
            .FilterIndex = 2
            .Title = "Save File As"

        End With
        tbl = dt

        If (tbl IsNot Nothing) And (tbl.Rows.Count <> 0) Then

            If F.ShowDialog = Windows.Forms.DialogResult.OK Then
                fn = F.FileName

                Try
                    Me.Cursor = Cursors.WaitCursor
                    R = clsUtil.ConvertToCsv(tbl, fn)
                    If R Then
                        MessageBox.Show("Data Has Been Exported.")
                    Else
                        MessageBox.Show(" Failed to Export ", "Failed", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Catch ex As System.Exception
                    MessageBox.Show(" Failed to Export " & vbCrLf & " Message : " & ex.Message, "Failed", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Finally

                    Me.Cursor = Cursors.Arrow

                End Try

            End If

        End If

        Return R
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Before any retrieval, tbl_Export is an empty table, so no dialog opens.
        ExportCsv(tbl_Export)
    End Sub
End Class
