' Builds an employee list report. RetrieveReport starts a clsThreadPegawai worker on a background
' thread and pumps UI messages while it waits. The worker hands back a DataSet through
' ReceiveThread or ReceiveThreadByte and sets the finish and worker flags, which ends the wait.
' RetrieveReport then maps each row of the first table into a Datasource.clsPegawai item and sets
' the title and period report parameters. The Load handler must run first, because it sets the
' RDLC name, the data source name and the service URL that RetrieveReport passes to the worker.
Imports System.Threading

Public Class uiRptPegawai
    ''' <summary>
    ''' Web service proxy. Its Url, set in Load, is the only part of it that is handed to the worker
    ''' thread.
    ''' </summary>
    Private wsDataset As New HRDPEGAWAIRPTWS.wsReport.wsPegawai
    ''' <summary>
    ''' Filled by ReceiveThreadByte and cleared at the start of every retrieval; RetrieveReport
    ''' never maps this field into report rows.
    ''' </summary>
    Public dataset As DataSet
    ''' <summary>
    ''' Result set handed back through ReceiveThread; only its first table feeds the report rows.
    ''' </summary>
    Private mdataset As DataSet
    ''' <summary>
    ''' worker and finish are the handshake with the background thread. The wait loop runs while
    ''' worker is True and ends once finish turns True or a callback sets worker to False.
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
        Dim MyData As New Datasource.clsPegawai
        Dim rparam1, rparam2 As New Microsoft.Reporting.WinForms.ReportParameter
        Dim dtData As New DataTable

        strFilter = ""

        ' The loading form is shown before the wait and hidden in the outer Finally, so it closes
        ' on both success and error.
        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")
        fLoadingIndicator.Refresh()
        Try

            Try
                If dataset Is Nothing = False Then
                    dataset.Clear()
                End If
                ' The worker gets the service URL, the connection settings and a reference to this
                ' form, which it uses to call back with the result.
                Dim thwa As New clsThreadPegawai(data, wsDataset.Url, Me, "", "", "", 0, proxy, proxyip, proxyport, UserNameweb, UserPassword)

                Dim th As New Thread(AddressOf thwa.RetrieveReport)
                th.IsBackground = True
                th.Start()
                ' Application.DoEvents keeps the form responsive while the UI thread polls the
                ' flags that the worker's callback sets from its own thread.
                While worker = True
                    Application.DoEvents()
                    If finish = True Then
                        worker = False
                    End If
                End While

                ' Resetting both flags means the next RetrieveReport call starts with worker True
                ' and finish False. Without this, the next wait loop would exit at once.
                worker = True
                finish = False

                ' If no DataSet came back, dtData stays the new empty table. The view then has
                ' zero rows and an empty list is returned.
                If mdataset Is Nothing = False Then
                    dtData = mdataset.Tables(0)
                End If
                ' An empty filter shows every row and clears any filter left on the table's
                ' DefaultView.
                dtData.DefaultView.RowFilter = strFilter
            Catch ex As Exception
                ' Only the message survives the rethrow. The outer handler shows it, and the
                ' method returns the list, which is still empty at this point.
                Throw New Exception(ex.Message)
            Finally
            End Try


            dvTmp = dtData.DefaultView

            For iIdx = 0 To dvTmp.Count - 1

                MyData = New Datasource.clsPegawai

                With MyData
                    ' Running number starting at 1: the first row of the view gets 1 and the tenth
                    ' gets 10.
                    .no = iIdx + 1
                    .employee_id = clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_id"), "")
                    .employee_name = clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_name"), "")
                    .employee_personalid = clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_personalid"), "")
                    ' A DBNull date is replaced with 1900-01-01 rather than taking the ""
                    ' fallback, so the Date field always gets a date value.
                    If (dvTmp(iIdx).Item("employee_entrydate") Is DBNull.Value = False) Then
                        .employee_entrydate = CType(clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_entrydate"), ""), Date)
                    Else
                        .employee_entrydate = CType("1900-01-01", Date)
                    End If

                    If (dvTmp(iIdx).Item("employee_dateofbirth") Is DBNull.Value = False) Then
                        .employee_dateofbirth = CType(clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_dateofbirth"), ""), Date)
                    Else
                        .employee_dateofbirth = CType("1900-01-01", Date)
                    End If

                    .employee_placeofbirthid = clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_placeofbirthid"), "")
                    .employee_gender = clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_gender"), "")
                    .employee_religion = clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_religion"), "")
                    .employee_bloodtype = clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_bloodtype"), "")
                    .employee_citizenship = clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_citizenship"), "")
                    .employee_jamsostek = clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_jamsostek"), "")
                    .employee_fingerid = clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_fingerid"), "")
                    .employee_idno = clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_idno"), "")
                    .employee_address1 = clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_address1"), "")
                    .employee_address2 = clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_address2"), "")
                    .employee_notelp1 = clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_notelp1"), "")
                    .employee_notelp2 = clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_notelp2"), "")
                    .employee_npwp = clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_npwp"), "")
                    ' From here on most fields take the *_name columns; for example grade_id
                    ' receives grade_name and ptkp_id receives ptkp_name.
                    .division = clsUtil.IsDbNull(dvTmp(iIdx).Item("division_name"), "")
                    .department = clsUtil.IsDbNull(dvTmp(iIdx).Item("department_name"), "")
                    .unit = clsUtil.IsDbNull(dvTmp(iIdx).Item("unit_name"), "")
                    .grade_id = clsUtil.IsDbNull(dvTmp(iIdx).Item("grade_name"), "")
                    .race_id = clsUtil.IsDbNull(dvTmp(iIdx).Item("race_name"), "")
                    .position = clsUtil.IsDbNull(dvTmp(iIdx).Item("position_name"), "")
                    .employee_deleted = clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_deleted"), "")
                    .employeetype_id = clsUtil.IsDbNull(dvTmp(iIdx).Item("employeetype_name"), "")
                    .employeetypedetail_id = clsUtil.IsDbNull(dvTmp(iIdx).Item("employeetypedetail_name"), "")
                    .ptkp_id = clsUtil.IsDbNull(dvTmp(iIdx).Item("ptkp_name"), "")

                    .employee_jamsostekflag = clsUtil.IsDbNull(dvTmp(iIdx).Item("employee_jamsostekflag"), "")
                End With

                alretdata.Add(MyData)

            Next
            rparam1 = New Microsoft.Reporting.WinForms.ReportParameter("ReportTitle", "LAPORAN DATA KARYAWAN")
            ' The period is today's date with the time part dropped, passed as the parameter's
            ' value.
            rparam2 = New Microsoft.Reporting.WinForms.ReportParameter("periode", Now.Date)

            ' Each call sets one parameter, so the title and the period are applied in two
            ' separate steps.
            objReportViewer.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {rparam1})
            objReportViewer.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {rparam2})

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            fLoadingIndicator.Hide()
        End Try
        Return alretdata
    End Function
#End Region


    ''' <summary>
    ''' Callback from the worker. It stores the DataSet for RetrieveReport and sets the flags that
    ''' end the wait loop.
    ''' </summary>
    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker

    End Sub

    ''' <summary>
    ''' Same handshake as ReceiveThread, but the result goes into the public dataset field, which
    ''' RetrieveReport does not map into report rows.
    ''' </summary>
    Public Sub ReceiveThreadByte(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        dataset = mds
        finish = mfinish
        worker = mworker

    End Sub

    ''' <summary>
    ''' Sets the embedded RDLC, the data source name it binds to and the service URL before any
    ''' retrieval reads them.
    ''' </summary>
    Private Sub uiRptPegawai_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rptRdlcName = "HRDPEGAWAIRPTWS.RptPegawai.rdlc"
        DataSourceName = "HRDPEGAWAIRPTWS_Datasource_clsPegawai"
        wsDataset.Url = ServiceUrl
    End Sub
End Class
