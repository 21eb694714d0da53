' Builds a department summary salary report for a chosen month and year and can export the same
' rows to CSV. RetrieveReport starts a background thread with the web service URL, period and
' connection settings, then waits until ReceiveThread stores the returned DataSet and sets the
' finish or worker flags. The first table of that DataSet becomes one clsSlipGaji object per row
' for the report viewer. It is also kept in tbl_Export, which the export button later writes out.
Imports HRDSLIPRPTWS.clsUtil
Imports Microsoft.Reporting.WinForms

Public Class uiRptRekapDeptHO
    ''' <summary>
    ''' Its Url is set from ServiceUrl on load and passed to the retrieval thread on each run.
    ''' </summary>
    Dim wsDataset As New HRDSALRPTWS.wsSalsummary.wsSalsummary
    Private WithEvents fLoadingIndicator As New frmLoading
    Dim dataset As DataSet
    Dim criteria As String

    ''' <summary>
    ''' worker and finish are shared with ReceiveThread. Retrieval waits while worker is True and
    ''' stops once finish becomes True.
    ''' </summary>
    Public worker As Boolean = True
    Public finish As Boolean = False
    Dim tbl_MstMonth As New DataTable
    Dim tbl_Department As New DataTable
    Dim tbl_Export As New DataTable
    Public Overrides Function RetrieveReport() As System.Collections.ArrayList
        Dim myArrayList As New ArrayList
        Dim ds As New DataSet
        Dim dvRekap As DataView
        Dim sFilter As String
        Dim xs As Integer
        Dim obj As New Datasource.clsSlipGaji
        Dim param1 As ReportParameter = New ReportParameter
        Dim param2 As ReportParameter = New ReportParameter

        Dim dt_Rpt As New DataTable
        sFilter = ""


        Dim temp_date As New DateTime(2000, obj_Month.SelectedValue, 1)
        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")
        fLoadingIndicator.Refresh()
        Try
            'kalo datanya sudah ada maka di clear terlebih dahulu
            Try
                If Not dataset Is Nothing Then
                    dataset.Clear()
                End If
                Dim thread As New clsThreadRekapDeptHO(ds, _
                                                             wsDataset.Url, Me, _
                                                             obj_Month.SelectedValue, obj_Year.Text, _
                                                             _CHANNEL, _
                                                             0, _
                                                             proxy, proxyip, proxyport, UserNameweb, UserPassword)
                Dim thread1 As New Threading.Thread(AddressOf thread.RetrieveReport)


                thread1.IsBackground = True
                thread1.Start()

                ' DoEvents keeps the form responsive while the flags are polled. The loop ends
                ' when ReceiveThread sets finish to True or worker to False.
                While worker
                    System.Windows.Forms.Application.DoEvents()
                    If finish Then
                        worker = False
                    End If
                End While
                ' Resetting both flags lets the next call to RetrieveReport wait again instead of
                ' returning at once.
                worker = True
                finish = False

                ' If no DataSet arrived, dt_Rpt stays an empty new table, so the report gets an
                ' empty list.
                If Not dataset Is Nothing Then
                    dt_Rpt = dataset.Tables(0)
                End If

                ' sFilter is empty here, so the view keeps every row.
                dt_Rpt.DefaultView.RowFilter = sFilter
            Catch ex As Exception
                Throw New Exception(ex.Message)
            Finally
            End Try
            dvRekap = dt_Rpt.DefaultView
            ' The same table is kept for the CSV export, so an export writes the rows shown in the
            ' last report.
            tbl_Export = dt_Rpt

            For xs = 0 To dvRekap.Count - 1

                obj = New Datasource.clsSlipGaji
                With obj
                    ' Each column goes through IsDbNull with an empty string or zero as the second
                    ' argument. The row count comes from the "jumlah" column.
                    .department_name = IsDbNull(dvRekap(xs)("department_name"), "")
                    .Gaji_Pokok = IsDbNull(dvRekap(xs)("Gaji_Pokok"), 0)
                    .Tunj_Jabatan = IsDbNull(dvRekap(xs)("Tunj_Jabatan"), 0)
                    .Uang_Transport = IsDbNull(dvRekap(xs)("Uang_Transport"), 0)
                    .Uang_makan = IsDbNull(dvRekap(xs)("Uang_makan"), 0)
                    .UML = IsDbNull(dvRekap(xs)("UML"), 0)
                    .total_benefit = IsDbNull(dvRekap(xs)("total_benefit"), 0)
                    .take_home_pay = IsDbNull(dvRekap(xs)("take_home_pay"), 0)
                    .jamsostek = IsDbNull(dvRekap(xs)("jamsostek"), 0)
                    .Tunjangan_Kemahalan = IsDbNull(dvRekap(xs)("Tunjangan_Kemahalan"), 0)
                    .Uang_Lembur = IsDbNull(dvRekap(xs)("Uang_Lembur"), 0)
                    .jumlah_karyawan = IsDbNull(dvRekap(xs)("jumlah"), 0)
                    .bulan = obj_Month.Text
                    .tahun = obj_Year.Text

                End With
                myArrayList.Add(obj)

            Next
            param1 = New ReportParameter("ReportTitle", "Report HRD")
            param2 = New ReportParameter("periode", "")

            ' The two parameters are set in separate calls, one parameter per call.
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {param1})
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {param2})

        Catch ex As Exception
            ' Any failure, including one rethrown from the retrieval block, ends up here as a
            ' message box. The list built so far is still returned.
            MessageBox.Show(ex.Message, "Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            fLoadingIndicator.Hide()
        End Try
        Return myArrayList
    End Function
    ''' <summary>
    ''' Stores the thread's result and the flag values that release the wait loop in RetrieveReport.
    ''' </summary>
    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        dataset = mds
        finish = mfinish
        worker = mworker

    End Sub
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub uiRptRekapDeptHO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        rptRdlcName = "HRDSLIPRPTWS.rptRekapDeptHO.rdlc"
        DataSourceName = "HRDSLIPRPTWS_Datasource_clsSlipGaji"
        wsDataset.Url = ServiceUrl
        ' And binds tighter than Or, so the month list is filled when a Browser exists and the
        ' control is named MainControl, or when there is no Browser and the product is not
        ' TransBrowser.
        If Not Browser Is Nothing And Me.Name = "MainControl" Or Browser Is Nothing And Application.ProductName <> "TransBrowser" Then

            'Contoh Pengisian ComboBox
            DataFillFromCache(tbl_MstMonth, "gcMstGeneral_Select", "general_type = 'Month_name'", "")
            ComboLink(obj_Month, "general_code", "general_name", tbl_MstMonth, True)



        End If
        obj_Year.Items.Clear()
        ' The year list runs from 2010 through one year past the current year.
        For i = 2010 To Now.Year + 1
            obj_Year.Items.Add(i)
        Next
    End Sub

    Private Function ExportCsv(ByVal dt As DataTable) As Boolean
        Dim filename As String = ""
        Dim dtb As New DataTable
        Dim bok As Boolean = False
        Dim sDlg As New SaveFileDialog
        With sDlg
            .FileName = Me.Name & "1.csv"
            .DefaultExt = "csv"
            .Filter = "All Files (*.*)|*.*|CSV (*.csv)|*.csv|Text Files (*.txt)|*.txt"
            .FilterIndex = 2
            .Title = "Save File As"
        End With
        dtb = dt
        ' The save dialog opens only for a table with rows. The function returns False when the
        ' table is empty or the dialog is cancelled.
        If Not dtb Is Nothing And Not dtb.Rows.Count = 0 AndAlso sDlg.ShowDialog() = DialogResult.OK Then
            filename = sDlg.FileName
            Try
                Cursor = Cursors.WaitCursor
                bok = ConvertToCsv(dtb, filename)
                If bok Then
                    MessageBox.Show("Data Has Been Exported.")
                Else
                    MessageBox.Show(" Failed to Export ", "Failed", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Catch ex As Exception
                MessageBox.Show(" Failed to Export " & vbCrLf + " Message : " & ex.Message, "Failed", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Finally
                ' The arrow cursor is restored whether the conversion succeeded, failed or threw.
                Cursor = Cursors.Arrow
            End Try
        End If
        Return bok
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' This exports the table from the most recent RetrieveReport, which is empty until a
        ' report has been run.
        ExportCsv(tbl_Export)
    End Sub
End Class
