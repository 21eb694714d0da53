' Builds a per-unit salary summary report for a chosen month and year. RetrieveReport starts a
' clsThreadRekapOutlet worker on a background thread, then keeps the UI loop running until the
' dataset and the worker/finish flags arrive through ReceiveThread. The first table of that
' dataset is mapped row by row into clsSlipGaji objects for the report viewer. The same table is
' kept in tbl_Export so the button can save it as CSV. The load handler fills the month and year
' choices that RetrieveReport reads.
Imports clsInsertApps
Imports C1.C1Zip
Imports System
Imports System.IO
Imports System.Web.Services.Protocols
Imports Microsoft.Reporting.WinForms

Public Class uiRptRekapOutlet
    Dim wsDataset As New HRDSALRPTWS.wsSalsummary.wsSalsummary
    Private WithEvents fLoadingIndicator As New frmLoading
    Dim dataset As DataSet
    Dim criteria As String

    ''' <summary>
    ''' Handshake flags with the worker thread: the wait loop runs while worker is True and stops on
    ''' the pass after finish becomes True.
    ''' </summary>
    Public worker As Boolean = True
    Public finish As Boolean = False

    Dim tbl_MstMonth As New DataTable
   
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        
    End Sub

    Dim tbl_Department As New DataTable
    Dim tbl_Export As New DataTable

    Private Sub uiRptRekapOutlet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        rptRdlcName = "HRDSLIPRPTWS.rptRekapOutlet.rdlc"
        DataSourceName = "HRDSLIPRPTWS_Datasource_clsSlipGaji"
        wsDataset.Url = ServiceUrl
        ' And binds tighter than Or, so months are loaded either when hosted in a browser under
        ' the name MainControl, or when there is no browser and the product is not TransBrowser.
        If Not Browser Is Nothing And Me.Name = "MainControl" Or Browser Is Nothing And Not Application.ProductName = "TransBrowser" Then
            DataFillFromCache(tbl_MstMonth, "gcMstGeneral_Select", "general_type = '" & "Month_name" & "'", "")
            Me.ComboLink(obj_Month, "general_code", "general_name", tbl_MstMonth, True)
          
        End If

        obj_Year.Items.Clear()
        ' Offers every year from 2010 up to the current year plus one.
        For i = 2010 To Date.Now.Year + 1
            obj_Year.Items.Add(i)
        Next
    End Sub


    Public Overrides Function RetrieveReport() As System.Collections.ArrayList
        Dim tblCollection As New ArrayList
        Dim SDataset As DataSet = New DataSet
        Dim dt As DataView
        Dim criteria As String = ""
        Dim i As Integer
        Dim mdl As New Datasource.clsSlipGaji
        Dim p2 As ReportParameter = New ReportParameter
        Dim p3 As ReportParameter = New ReportParameter
        Dim tempDate As Date
        ' Uses year 2000 only to check the month; an empty selection gives CInt 0, and New Date
        ' then throws outside the inner Try.
        tempDate = New Date(2000, CInt(obj_Month.SelectedValue), 1)

        Dim DtTempDetail As New DataTable

        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")
        fLoadingIndicator.Refresh()
        Try
            Try
                ' Empties the previous result so stale rows are not shown if no new dataset
                ' arrives.
                If Not dataset Is Nothing Then dataset.Clear()
                Dim thread As Threading.Thread
                ' The worker gets this form, the service URL, the selected period, the channel and
                ' the proxy and login settings.
                Dim imp As clsThreadRekapOutlet = New clsThreadRekapOutlet(SDataset, wsDataset.Url, Me, obj_Month.SelectedValue, obj_Year.Text, _CHANNEL, 0, proxy, proxyip, proxyport, UserNameweb, UserPassword)
                thread = New Threading.Thread(AddressOf imp.RetrieveReport)
                thread.IsBackground = True
                thread.Start()

                ' Pumps UI messages while waiting so the form stays responsive; ReceiveThread can
                ' end the loop by setting finish to True or worker to False.
                While worker
                    Application.DoEvents()
                    If finish = True Then
                        worker = False
                    End If
                End While
                ' Restores the flags so the next call waits again.
                worker = True
                finish = False

                ' When no dataset came back, DtTempDetail stays an empty table and the report gets
                ' zero rows.
                If Not dataset Is Nothing Then
                    DtTempDetail = dataset.Tables(0)
                End If



                ' criteria is always an empty string here, so every row stays visible.
                DtTempDetail.DefaultView.RowFilter = criteria

            Catch ex As Exception
                ' Only the message survives; the outer Catch shows it and the empty or partial
                ' collection is still returned.
                Throw New Exception(ex.Message)
            Finally


            End Try


            dt = DtTempDetail.DefaultView
            tbl_Export = DtTempDetail
            ' Null cells become "" or 0. The source column jumlah fills jumlah_karyawan, and each
            ' row is stamped with the chosen month name and year text.
            For i = 0 To dt.Count - 1
                mdl = New Datasource.clsSlipGaji
                With mdl
                    .unit_name = clsUtil.IsDbNull(dt.Item(i).Item("unit_name"), "")
                    .Gaji_Pokok = clsUtil.IsDbNull(dt.Item(i).Item("Gaji_Pokok"), 0)
                    .Tunj_Jabatan = clsUtil.IsDbNull(dt.Item(i).Item("Tunj_Jabatan"), 0)
                    .Uang_Transport = clsUtil.IsDbNull(dt.Item(i).Item("Uang_Transport"), 0)
                    .Uang_makan = clsUtil.IsDbNull(dt.Item(i).Item("Uang_makan"), 0)
                    .UML = clsUtil.IsDbNull(dt.Item(i).Item("UML"), 0)
                    .total_benefit = clsUtil.IsDbNull(dt.Item(i).Item("total_benefit"), 0)
                    .take_home_pay = clsUtil.IsDbNull(dt.Item(i).Item("take_home_pay"), 0)
                    .jamsostek = clsUtil.IsDbNull(dt.Item(i).Item("jamsostek"), 0)
                    .Tunjangan_Kemahalan = clsUtil.IsDbNull(dt.Item(i).Item("Tunjangan_Kemahalan"), 0)
                    .Uang_Lembur = clsUtil.IsDbNull(dt.Item(i).Item("Uang_Lembur"), 0)
                    .jumlah_karyawan = clsUtil.IsDbNull(dt.Item(i).Item("jumlah"), 0)
                    .bulan = obj_Month.Text
                    .tahun = obj_Year.Text
                End With
                tblCollection.Add(mdl)
            Next

            p2 = New ReportParameter("ReportTitle", "Report HRD")
            p3 = New ReportParameter("periode", "Periode")
            Me.objReportViewer.LocalReport.SetParameters(New ReportParameter() {p2})
            Me.objReportViewer.LocalReport.SetParameters(New ReportParameter() {p3})
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on success and failure alike, so the loading form never stays open.
            fLoadingIndicator.Hide()
        End Try

        Return tblCollection
    End Function


    ''' <summary>
    ''' Entry point the worker uses to hand back its dataset and flag values; it sets fields read by
    ''' the wait loop on the UI thread.
    ''' </summary>
    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        dataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    ''' <summary>
    ''' Returns True only when the conversion reports success. An empty table or a cancelled dialog
    ''' returns False with no message.
    ''' </summary>
    Private Function ExportCsv(ByVal dt As DataTable) As Boolean
        Dim csvLocation As String = ""
        Dim DtTemp As DataTable = New DataTable
        Dim saveFile As SaveFileDialog
        Dim success As Boolean = False

        saveFile = New SaveFileDialog

        With saveFile
            .FileName = Me.Name & "1" & ".csv"
            .DefaultExt = "csv"
            .Filter = "All Files (*.*)|*.*|CSV (*.csv)|*.csv|Text Files (*.txt)|*.txt"
            ' FilterIndex is one-based, so 2 preselects the CSV filter.
            .FilterIndex = 2
            .Title = "Save File As"
        End With

        DtTemp = dt

        If Not DtTemp Is Nothing And DtTemp.Rows.Count <> 0 Then
            If saveFile.ShowDialog = DialogResult.OK Then
                csvLocation = saveFile.FileName
                Try
                    Me.Cursor = Cursors.WaitCursor
                    success = clsUtil.ConvertToCsv(DtTemp, csvLocation)
                    If success Then
                        MessageBox.Show("Data Has Been Exported.")
                    Else
                        MessageBox.Show(" Failed to Export ", "Failed", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Catch ex As Exception
                    MessageBox.Show(" Failed to Export " & vbCrLf & " Message : " & ex.Message, "Failed", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Finally
                    Me.Cursor = Cursors.Arrow
                End Try

            End If
        End If
        Return success
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Exports the last retrieved table as a whole, not the filtered view.
        ExportCsv(tbl_Export)
    End Sub
End Class
