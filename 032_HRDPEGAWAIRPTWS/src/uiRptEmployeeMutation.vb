' Builds the employee mutation report. RetrieveReport starts a clsThreadEmployeeMutation worker
' with the combo selections and then pumps UI messages until ReceiveThread sets finish. It turns
' the first table of the returned DataSet into clsEmployeeMutation objects and sets the viewer
' parameters. The Load handler fills the combos and year list that RetrieveReport reads.
Imports System.Data
Imports System.Threading
Imports Microsoft.Reporting.WinForms

Public Class uiRptEmployeeMutation
    Private wsDataset As New wsReport.wsPegawai
    Private WithEvents fLoadingIndicator As New frmLoading

    Private dataset As DataSet
    Private criteria As String
    ''' <summary>
    ''' worker and finish are the handshake for the wait loop in RetrieveReport, which keeps
    ''' spinning while worker is True and stops once finish is True; ReceiveThread sets both.
    ''' </summary>
    Public worker As Boolean = True
    Public finish As Boolean = False

    Private tbl_MstMonth As New DataTable
    Private tbl_MstEmployee As New DataTable
    Private tbl_Department As New DataTable
    Private tbl_Unit As New DataTable
    ''' <summary>
    ''' Holds the last result table shown, replaced on every RetrieveReport call.
    ''' </summary>
    Private tbl_Export As New DataTable

    Public Overrides Function RetrieveReport() As System.Collections.ArrayList
        Dim arrParam As New ArrayList
        Dim dsResult As New DataSet

        Dim dtView As DataView
        Dim filter As String
        Dim i As Integer
        Dim objParam As Datasource.clsEmployeeMutation = New Datasource.clsEmployeeMutation
        Dim rvReportParameter As ReportParameter = New ReportParameter
        Dim rvPeriodeParameter As ReportParameter = New ReportParameter
        Dim tblResult As DataTable = New DataTable

        filter = ""

        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")
        fLoadingIndicator.Refresh()

        Try
            Try
                ' Empties the previous result before the new request; ReceiveThread later replaces
                ' the reference itself.
                If Not dataset Is Nothing Then dataset.Clear()
                ' The worker gets the selected employee, department, unit and month values, the
                ' year text, the channel, proxy settings and credentials, plus this form, whose
                ' ReceiveThread stores the result.
                Dim objThread As New clsThreadEmployeeMutation(dsResult, wsDataset.Url, Me, obj_Employee.SelectedValue, obj_Department.SelectedValue, obj_Unit.SelectedValue, obj_bulan.SelectedValue, obj_tahun.Text, _CHANNEL, 0, proxy, proxyip, proxyport, UserNameweb, UserPassword)
                Dim tReceive As New System.Threading.Thread(AddressOf objThread.RetrieveReport)
                tReceive.IsBackground = True
                tReceive.Start()

                ' DoEvents keeps the loading form painting while the background thread runs; the
                ' loop ends only after finish becomes True.
                While worker = True
                    System.Windows.Forms.Application.DoEvents()
                    If Me.finish = True Then worker = False
                End While

                ' Resets both flags so the next call waits again instead of exiting at once.
                worker = True
                Me.finish = False

                ' If no DataSet arrived, tblResult stays the empty table created above, so the
                ' loop below adds nothing and an empty list is returned.
                If Not dataset Is Nothing Then tblResult = dataset.Tables(0)
                ' filter is always empty here, so no rows are hidden.
                tblResult.DefaultView.RowFilter = filter
            Catch ex As Exception
                ' Only the message survives; the outer Catch shows it and arrParam is still
                ' returned.
                Throw New Exception(ex.Message)
            Finally
            End Try

            dtView = tblResult.DefaultView

            tbl_Export = tblResult

            ' Each visible row becomes one clsEmployeeMutation; IsDbNull(value, default) supplies
            ' the default for null text fields.
            For i = 0 To dtView.Count - 1
                objParam = New Datasource.clsEmployeeMutation

                With objParam
                    .employee_name = IsDbNull(dtView(i)("employee_name"), "")
                    .employee_personalid = IsDbNull(dtView(i)("employee_personalid"), "")
                    .position_name = IsDbNull(dtView(i)("position_name"), "")
                    ' A null mutation date becomes the string "1900-01-01" instead of the empty
                    ' default, and the same holds for the effective and end dates below.
                    If dtView(i)("employeemutation_date") Is DBNull.Value = False Then
                        .employeemutation_date = IsDbNull(dtView(i)("employeemutation_date"), "")
                    Else
                        .employeemutation_date = "1900-01-01"
                    End If
                    If dtView(i)("employeemutation_effectivedate") Is DBNull.Value = False Then
                        .employeemutation_effectivedate = IsDbNull(dtView(i)("employeemutation_effectivedate"), "")
                    Else
                        .employeemutation_effectivedate = "1900-01-01"
                    End If
                    If dtView(i)("employeemutation_enddate") Is DBNull.Value = False Then
                        .employeemutation_enddate = IsDbNull(dtView(i)("employeemutation_enddate"), "")
                    Else
                        .employeemutation_enddate = "1900-01-01"
                    End If
                    .office_name = IsDbNull(dtView(i)("office_name"), "")
                    .division_name = IsDbNull(dtView(i)("division_name"), "")
                    .department_name = IsDbNull(dtView(i)("department_name"), "")
                    .unit_name = IsDbNull(dtView(i)("unit_name"), "")
                End With

                arrParam.Add(objParam)
            Next

            rvReportParameter = New ReportParameter("ReportTitle", "LAPORAN DATA KARYAWAN MUTASI")
            rvPeriodeParameter = New ReportParameter("periode", "")

            ' Each SetParameters call sets one parameter, so title and period are applied in two
            ' separate calls.
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {rvReportParameter})
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {rvPeriodeParameter})
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            fLoadingIndicator.Hide()
        End Try

        Return arrParam
    End Function

    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        dataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    Private Sub uiRptEmployeeMutation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim intRow As Integer

        rptRdlcName = "HRDPEGAWAIRPTWS.RptEmployeeMutation.rdlc"
        DataSourceName = "HRDPEGAWAIRPTWS_Datasource_clsEmployeeMutation"

        wsDataset.Url = ServiceUrl
        ' And binds tighter than Or, so the combos load when a Browser exists and the control is
        ' named MainControl, or when there is no Browser and the product is not TransBrowser.
        If Not Browser Is Nothing And Me.Name = "MainControl" Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            DataFillFromCache(tbl_MstMonth, "gcMstGeneral_Select", "general_type = 'Month_name'")
            DataFillFromCache(tbl_MstEmployee, "empMstEmployee_Select", "")
            DataFillFromCache(tbl_Department, "gcMstDepartment_Select", "")
            DataFillFromCache(tbl_Unit, "gcMstUnit_Select", "")

            ComboLink(obj_bulan, "general_code", "general_name", tbl_MstMonth, True)
            ComboLink(obj_Employee, "employee_id", "employee_name", tbl_MstEmployee, True)
            ComboLink(obj_Department, "department_id", "department_name", tbl_Department, True)
            ComboLink(obj_Unit, "unit_id", "unit_name", tbl_Unit, True)
        End If

        obj_tahun.Items.Clear()
        ' Lists every year from 2012 through next year, so a current year Y gives Y − 2010
        ' entries.
        For intRow = 2012 To DateTime.Now.Year + 1
            obj_tahun.Items.Add(intRow)
        Next
    End Sub

End Class
