' Builds a report for a chosen month and year. RetrieveReport passes obj_bulan.Value and the year
' typed in obj_tahun to a clsThreadPegawaiMasuk worker on a background thread. It pumps messages
' until ReceiveThread delivers a DataSet and sets the flags. It then maps each row into a
' Datasource.clsPGturnover item and sets the title and period parameters. Load supplies the RDLC
' name, data source name and service URL beforehand.
Imports System.Threading

Public Class uiRptPegawaiMasuk
    Private wsDataset As New HRDPEGAWAIRPTWS.wsReport.wsPegawai
    Public dataset As DataSet
    Private mdataset As DataSet
    ''' <summary>
    ''' Handshake flags with the worker: the wait ends when finish becomes True or worker becomes
    ''' False, and both are reset after each wait.
    ''' </summary>
    Public worker As Boolean = True
    Public finish As Boolean = False
    Private criteria, procedure As String
    Private WithEvents fLoadingIndicator As New frmLoading

#Region "Overriden Function "
    Public Overrides Function RetrieveReport() As System.Collections.ArrayList
        Dim alretdata As New ArrayList

        Dim data As New DataSet
        Dim dvTmp As DataView
        Dim strFilter As String
        Dim iIdx As Integer
        Dim MyData As New Datasource.clsPGturnover
        Dim rparam1, rparam2 As New Microsoft.Reporting.WinForms.ReportParameter
        Dim dtData As New DataTable

        strFilter = ""

        ' The loading form stays up for the whole retrieval; the outer Finally hides it even after
        ' an error.
        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")
        fLoadingIndicator.Refresh()
        Try

            Try
                If dataset Is Nothing = False Then
                    dataset.Clear()
                End If
                ' The year is parsed with CInt inside the inner Try. Non-numeric year text throws
                ' here, the error is rethrown, and the outer Catch shows it and returns an empty
                ' list.
                Dim thwa As New clsThreadPegawaiMasuk(data, wsDataset.Url, Me, "", obj_bulan.Value, CInt(obj_tahun.Text), 0, proxy, proxyip, proxyport, UserNameweb, UserPassword)

                Dim th As New Thread(AddressOf thwa.RetrieveReport)
                th.IsBackground = True
                th.Start()
                ' Polls the flags set by the worker's callback while Application.DoEvents keeps
                ' the UI alive.
                While worker = True
                    Application.DoEvents()
                    If finish = True Then
                        worker = False
                    End If
                End While

                ' Resets the flags so a second report run waits again instead of finishing
                ' immediately.
                worker = True
                finish = False

                ' With no DataSet returned, the empty new DataTable leaves the loop below with
                ' nothing to add.
                If mdataset Is Nothing = False Then
                    dtData = mdataset.Tables(0)
                End If
                dtData.DefaultView.RowFilter = strFilter
            Catch ex As Exception
                Throw New Exception(ex.Message)
            Finally
            End Try


            dvTmp = dtData.DefaultView

            For iIdx = 0 To dvTmp.Count - 1

                MyData = New Datasource.clsPGturnover

                With MyData
                    ' Running number starting at 1, in the order of the view.
                    .no = iIdx + 1
                    .employee_personalid = clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_personalid"), "")
                    .employee_name = clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_name"), "")
                    .employee_gender = clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_gender"), "")
                    .employee_address1 = clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_address1"), "")
                    .employee_notelp1 = clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_notelp1"), "")
                    .employee_notelp2 = clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_notelp2"), "")
                    ' Entry and out dates are copied as returned, with a "" fallback and no
                    ' 1900-01-01 substitution.
                    .employee_entrydate = clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_entrydate"), "")

                    .employee_outdate = clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_outdate"), "")
                    .department = clsUtil.IsDbNull(dvTmp(iIdx).Item("department_name"), "")
                    .position = clsUtil.IsDbNull(dvTmp(iIdx).Item("position_name"), "")
                    .office = clsUtil.IsDbNull(dvTmp(iIdx).Item("office_name"), "")
                    .division = clsUtil.IsDbNull(dvTmp(iIdx).Item("division_name"), "")
                    .unit = clsUtil.IsDbNull(dvTmp(iIdx).Item("unit_name"), "")
                    .status = clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_status"), "")

                End With

                alretdata.Add(MyData)

            Next
            rparam1 = New Microsoft.Reporting.WinForms.ReportParameter("ReportTitle", "LAPORAN DATA KARYAWAN MASUK PERBULAN")
            ' The period text is the month's display text and the year text joined by a single
            ' space.
            rparam2 = New Microsoft.Reporting.WinForms.ReportParameter("periode", obj_bulan.Text & " " & obj_tahun.Text)

            objReportViewer.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {rparam1})
            objReportViewer.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {rparam2})

        Catch ex As Exception
            ' Errors appear in an error box captioned with the form's title; the list returned is
            ' whatever was built before the failure.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            fLoadingIndicator.Hide()
        End Try
        Return alretdata
    End Function
#End Region


    ''' <summary>
    ''' Worker callback: the DataSet stored here is what RetrieveReport reads after the wait.
    ''' </summary>
    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker

    End Sub

    ''' <summary>
    ''' Stores the result in the public dataset field, which the row mapping does not read.
    ''' </summary>
    Public Sub ReceiveThreadByte(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        dataset = mds
        finish = mfinish
        worker = mworker

    End Sub

    Private Sub uiRptPegawaiMasuk_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This RDLC name and data source name must match the clsPGturnover items that
        ' RetrieveReport returns.
        rptRdlcName = "HRDPEGAWAIRPTWS.RptPGTunrover.rdlc"
        DataSourceName = "HRDPEGAWAIRPTWS_Datasource_clsPGturnover"
        wsDataset.Url = ServiceUrl
    End Sub
End Class
