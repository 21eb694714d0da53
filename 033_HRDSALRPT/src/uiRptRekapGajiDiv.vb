' Builds a salary recap report for one division, month and year. RetrieveReport starts a
' background thread to fetch the data and pumps UI messages until the shared worker and finish
' flags show it is done. It then turns each row of the first returned table into a clsSalsummary
' object for the report viewer. ReceiveThread stores the returned DataSet and sets those flags.
' The load handler fills the month, division and year choices, and Button1 exports the table last
' loaded by RetrieveReport to CSV.
Imports Microsoft.Reporting.WinForms

Public Class uiRptRekapGajiDiv
    Inherits uiRptBase

    Dim wsDataset As New HRDSALRPT.wsRekapSal.wsRekapSal
    Private WithEvents fLoadingIndicator As New frmLoading
    Private dataset As DataSet
    Private criteria As String
    ''' <summary>
    ''' Polled by the wait loop in RetrieveReport: it stays True while waiting, and the loop clears
    ''' it once finish turns True; ReceiveThread can also set it directly.
    ''' </summary>
    Public worker As Boolean = True
    Public finish As Boolean = False

    Dim tbl_MstMonth As New DataTable
    Dim tbl_Division As New DataTable
    Dim tbl_Unit As New DataTable
    Dim tbl_Export As New DataTable
    Public Overrides Function RetrieveReport() As ArrayList
        RetrieveReport = New ArrayList

        Dim ds As New DataSet
        Dim dv As DataView
        Dim no As Integer

        Dim rekapsal As New Datasource.clsSalsummary
        Dim RptParam_reporttitle As New ReportParameter
        Dim RptParam_periode As New ReportParameter
        Dim dt As New DataTable
        Dim filterby As String

        filterby = ""

        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")
        fLoadingIndicator.Refresh()

        Try
            Try
                ' Empties the DataSet from the previous run; on the first run the field is still
                ' Nothing and this is skipped.
                If Not dataset Is Nothing Then dataset.Clear()

                ' Me is passed so the thread object holds a reference back to this control; the
                ' filters are read from the combo boxes here, on the UI thread, before the thread
                ' starts.
                Dim threadRekap As New clsThreadRekapDiv( _
                                                    ds, _
                                                    wsDataset.Url, _
                                                    Me, _
                                                    obj_division.SelectedValue, _
                                                    obj_Month.SelectedValue, _
                                                    obj_Year.Text, _
                                                    _CHANNEL, _
                                                    0, _
                                                    proxy, proxyip, proxyport, UserNameweb, UserPassword)
                Dim t As New System.Threading.Thread(New System.Threading.ThreadStart(AddressOf threadRekap.RetrieveReport))
                t.IsBackground = True
                t.Start()
                ' Busy-waits on the UI thread, and DoEvents keeps the form and loading indicator
                ' repainting until finish or worker is changed through ReceiveThread.
                While worker = True
                    System.Windows.Forms.Application.DoEvents()
                    If finish = True Then worker = False
                End While
                ' Resets both flags so the next RetrieveReport call waits again instead of leaving
                ' the loop at once.
                worker = True
                finish = False

                ' If ReceiveThread never supplied a DataSet, dt stays the new empty table, so the
                ' row loop below adds nothing and the report gets an empty list.
                If Not dataset Is Nothing Then
                    dt = dataset.Tables(0)
                End If
                dt.DefaultView.RowFilter = filterby

            Catch ex As Exception
                ' Rethrows with the same message so the outer Catch shows it in a single message
                ' box.
                Throw New Exception(ex.Message)
            Finally
            End Try

            dv = dt.DefaultView
            ' Keeps the same table that feeds the report, so the CSV export matches what was last
            ' shown.
            tbl_Export = dt
            For no = 0 To dv.Count - 1
                rekapsal = New Datasource.clsSalsummary
                With rekapsal
                    ' Row numbers are 1-based for display while the view index starts at 0.
                    .no = no + 1
                    .employee_personalid = CType(IsDbNull(dv(no)("employee_personalid"), ""), String)
                    .employee_name = CType(IsDbNull(dv(no)("employee_name"), ""), String)
                    .rekening_no = CType(IsDbNull(dv(no)("employeerekening_no"), ""), String)

                    .division_name = CType(IsDbNull(dv(no)("division_name"), ""), String)
                    .department_name = CType(IsDbNull(dv(no)("department_name"), ""), String)
                    .unit_name = CType(IsDbNull(dv(no)("unit_name"), ""), String)
                    .position_name = CType(IsDbNull(dv(no)("position_name"), ""), String)
                    .employee_entrydate = CType(IsDbNull(dv(no)("employee_entrydate"), ""), String)
                    .employee_outdate = CType(IsDbNull(dv(no)("employee_outdate"), ""), String)

                    ' Each numeric column goes through the two-argument IsDbNull helper with a
                    ' fallback of 0, and each text column above with a fallback of "".
                    .Gaji_pokok = IsDbNull(dv(no)("upah"), 0)
                    .Uang_Lembur = IsDbNull(dv(no)("Uang_Lembur"), 0)
                    .pot_kehadiran = IsDbNull(dv(no)("Pot_kehadiran"), 0)

                    .UML = IsDbNull(dv(no)("UML"), 0)
                    .Tunj_Jabatan = IsDbNull(dv(no)("Tunj_Jabatan"), 0)
                    .Tunjangan_Kemahalan = IsDbNull(dv(no)("Tunjangan_Kemahalan"), 0)
                    .Fixed_Over_Time = IsDbNull(dv(no)("Fixed_Over_Time"), 0)
                    .Lain_lain_penambah = IsDbNull(dv(no)("Lain_lain_penambah"), 0)

                    .insentif = IsDbNull(dv(no)("insentif"), 0)
                    .salary_bruto = IsDbNull(dv(no)("salary_bruto"), 0)
                    ' Kerajinan and BPJS are first compared with DBNull.Value and set to 0
                    ' directly when null, so the helper only sees non-null values for these two.
                    If Not dv(no)("Kerajinan") Is DBNull.Value Then
                        .kerajinan = IsDbNull(dv(no)("Kerajinan"), 0)
                    Else
                        .kerajinan = 0
                    End If
                    If Not dv(no)("BPJS") Is DBNull.Value Then
                        .bpjs = IsDbNull(dv(no)("BPJS"), 0)
                    Else
                        .bpjs = 0
                    End If

                    .iuran_koperasi = IsDbNull(dv(no)("iuran_koperasi"), 0)
                    .koperasi_wajib = IsDbNull(dv(no)("koperasi_wajib"), 0)
                    .pinjaman = IsDbNull(dv(no)("pinjaman"), 0)
                    .potongan_lain = IsDbNull(dv(no)("potongan_lain"), 0)
                    .jamsostek = IsDbNull(dv(no)("jamsostek"), 0)
                    .take_home_pay = IsDbNull(dv(no)("take_home_pay"), 0)
                    .pkp = IsDbNull(dv(no)("pkp"), 0)
                    .pajak = IsDbNull(dv(no)("pajak"), 0)

                    .BPJS_Pensiun_Kryw = IsDbNull(dv(no)("BPJS_Pensiun_kryw"), 0)
                    .jkk = IsDbNull(dv(no)("jkk"), 0)
                    .premi_rapel = IsDbNull(dv(no)("premi_rapel"), 0)
                    .biaya_jabatan = IsDbNull(dv(no)("biaya_jabatan"), 0)
                    .BPJS_Pensiun_Prsh = IsDbNull(dv(no)("BPJS_Pensiun_Prsh"), 0)
                    .jkm = IsDbNull(dv(no)("jkm"), 0)
                    .rapel_upah = IsDbNull(dv(no)("rapel_upah"), 0)
                    .jht = IsDbNull(dv(no)("jht"), 0)


                    ' Month and year come from the selection on screen, not from the row, so every
                    ' row carries the same period.
                    .bulan = obj_Month.Text
                    .tahun = obj_Year.Text

                    .hdr = IsDbNull(dv(no)("hdr"), 0)
                    .jmljamlembur = IsDbNull(dv(no)("jmljamlembur"), 0)


                End With
                RetrieveReport.Add(rekapsal)
            Next
            RptParam_reporttitle = New ReportParameter("ReportTitle", "Report HRD")
            RptParam_periode = New ReportParameter("periode", "")
            ' The title and period parameters are set in two separate calls.
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {RptParam_reporttitle})

            objReportViewer.LocalReport.SetParameters(New ReportParameter() {RptParam_periode})

        Catch ex As Exception
            MessageBox.Show(" Failed to Load Report " & vbCrLf & " Message : " & ex.Message, "Failed", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' Runs whether retrieval succeeded or not, so the loading indicator is never left on
            ' screen.
            fLoadingIndicator.Hide()
        End Try
    End Function

    ''' <summary>
    ''' Hands the result and both flags back to this control; setting mfinish to True lets the wait
    ''' loop in RetrieveReport end.
    ''' </summary>
    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        dataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub uiRptSlipGaji_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        ' These names tie the report definition to the clsSalsummary objects returned by
        ' RetrieveReport.
        rptRdlcName = "HRDSALRPT.rptRekapGajiDivisi.rdlc"
        DataSourceName = "HRDSALRPT_Datasource_clsSalsummary"

        wsDataset.Url = ServiceUrl

        ' Month and division lists are filled from the cache only when hosted in a Browser as
        ' "MainControl", or when there is no Browser and the application is not TransBrowser;
        ' otherwise the combos stay empty.
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or _
            (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then
            DataFillFromCache(tbl_MstMonth, "gcMstGeneral_Select", "general_type = 'Month_name'", "")
            DataFillFromCache(tbl_Division, "gcMstDivision_Select", "", "")

            ComboLink(obj_Month, "general_code", "general_name", tbl_MstMonth, True)
            ComboLink(obj_division, "division_id", "division_name", tbl_Division, True)

        End If
        ' Cleared first so that loading again does not add the years twice.
        obj_Year.Items.Clear()


        ' If the current year is Y, the list runs from 2012 to Y+1, which gives Y-2010 entries.
        For i = 2012 To Date.Now.Year + 1
            obj_Year.Items.Add(i)
        Next


    End Sub

    Function ExportToCsv(ByVal dt As DataTable) As Boolean
        Dim fname As String = ""
        Dim dtcsv As New System.Data.DataTable
        Dim bval As Boolean = False
        Dim sdl As New System.Windows.Forms.SaveFileDialog

        With sdl
            ' The default name is the control's Name followed by "1.csv", for example
            ' "uiRptRekapGajiDiv1.csv".
            .FileName = Name & "1.csv"
            .DefaultExt = "csv"
            .Filter = "All Files (*.*)|*.*|CSV (*.csv)|*.csv|Text Files (*.txt)|*.txt"
            ' FilterIndex is 1-based, so 2 selects the CSV entry of the filter string.
            .FilterIndex = 2
            .Title = "Save File As"
        End With

        dtcsv = dt

        ' The save dialog only opens when the table has rows; before any retrieval tbl_Export is
        ' an empty table, so nothing happens.
        If Not dtcsv Is Nothing And Not dtcsv.Rows.Count = 0 Then

            If sdl.ShowDialog = Windows.Forms.DialogResult.OK Then
                fname = sdl.FileName
                Try
                    Me.Cursor = Cursors.WaitCursor

                    bval = clsUtil.ConvertToCsv(dtcsv, fname)

                    MessageBox.Show("Data Has Been Exported.")

                Catch ex As Exception
                    MessageBox.Show(" Failed to Export " & vbCrLf & " Message : " & ex.Message, "Failed", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Finally
                    ' The cursor is restored whether the conversion succeeded or threw.
                    Me.Cursor = Cursors.Arrow
                End Try
            End If
        End If
        ' The dialog is disposed in every path, including when nothing was exported.
        sdl.Dispose()
        Return True
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Exports whatever RetrieveReport last stored, not the current combo selection.
        ExportToCsv(tbl_Export)
    End Sub
End Class
