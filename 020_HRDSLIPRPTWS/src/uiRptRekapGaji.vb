' Builds a payroll recap report for the chosen department, month and year. RetrieveReport starts a
' clsThreadRekapGaji worker on a background thread, then pumps UI messages until ReceiveThread has
' stored a DataSet and set the completion flags. It maps each row of that DataSet's first table to
' a clsSlipGajiJt object and returns the list as report data. The same table is kept in tbl_Export
' so that Button1 can save it as CSV. The Load handler fills the month, department and year
' pickers and sets the RDLC and data source names.
Imports HRDSLIPRPTWS.clsUtil
Imports System.Threading
Imports System.IO

Public Class uiRptRekapGaji
    Inherits HRDSLIPRPTWS.uiRptBase

    ''' <summary>
    ''' Only this proxy's Url is used here: Load sets it, and RetrieveReport passes it to the worker
    ''' thread.
    ''' </summary>
    Private wsDataset As New HRDSALRPTWS.wsSalsummary.wsSalsummary
    Private WithEvents fLoadingIndicator As New frmLoading
    ''' <summary>
    ''' Filled only through ReceiveThread, and it stays Nothing until the first completed retrieval.
    ''' </summary>
    Dim dataset As DataSet
    Dim criteria As String

    ''' <summary>
    ''' Together with finish, this is the handshake RetrieveReport polls. Both must be back at True
    ''' and False before the next retrieval, or that wait would end at once.
    ''' </summary>
    Public worker As Boolean = True
    Public finish As Boolean = False
    Dim tbl_MstMonth As New DataTable
    Dim tbl_Department As New DataTable
    ''' <summary>
    ''' Holds a reference to the last retrieved table, not a copy. Before any retrieval it is an
    ''' empty table, so exporting it does nothing.
    ''' </summary>
    Dim tbl_Export As New DataTable
    Public Overrides Function RetrieveReport() As ArrayList
        Dim arrList As ArrayList = New ArrayList()
        Dim ds As New DataSet
        Dim dv As DataView
        Dim srcFilter As String
        Dim i As Integer
        Dim objBoQard As Datasource.clsSlipGajiJt = New Datasource.clsSlipGajiJt
        Dim mParam As Microsoft.Reporting.WinForms.ReportParameter = New Microsoft.Reporting.WinForms.ReportParameter()
        Dim mParamPeriode As Microsoft.Reporting.WinForms.ReportParameter = New Microsoft.Reporting.WinForms.ReportParameter

        Dim tableApproval As DataTable = New DataTable

        srcFilter = ""

        Me.fLoadingIndicator.Show()
        Me.fLoadingIndicator.SetMessage("")
        Me.fLoadingIndicator.Refresh()

        Try

            Try
                ' Clears the previous result so that stale rows are not shown if the new retrieval
                ' brings nothing back.
                If Not Me.dataset Is Nothing Then
                    Me.dataset.Clear()
                End If

                Dim objThread As Thread
                Dim objClass As New clsThreadRekapGaji(ds, wsDataset.Url, Me, Me.obj_department.SelectedValue, obj_Month.SelectedValue, obj_Year.Text, _CHANNEL, 0, proxy, proxyip, proxyport, UserNameweb, UserPassword)
                objThread = New Thread(AddressOf objClass.RetrieveReport)
                objThread.IsBackground = True
                objThread.Start()
                ' Calling DoEvents keeps the form and the loading indicator responsive while the
                ' background thread runs. The loop ends when ReceiveThread sets worker to False,
                ' or once it sets finish to True.
                While worker
                    Application.DoEvents()
                    If finish = True Then
                        worker = False
                    End If
                End While
                ' Resets the flags so that the next call waits again.
                worker = True
                finish = False

                ' If no DataSet arrived, tableApproval stays the empty table created above, so the
                ' loop below adds nothing and an empty list is returned.
                If Not Me.dataset Is Nothing Then
                    tableApproval = Me.dataset.Tables(0)
                End If

                tableApproval.DefaultView.RowFilter = srcFilter

            Catch ex As Exception
                ' Only the message is carried over to the outer handler, which shows it in a
                ' message box. The Finally block still hides the indicator.
                Throw New Exception(ex.Message)
            End Try

            dv = tableApproval.DefaultView
            tbl_Export = tableApproval
            For i = 0 To dv.Count - 1
                objBoQard = New Datasource.clsSlipGajiJt
                With objBoQard

                    ' Row numbers are 1-based: the first row in the view gets no = 1.
                    .no = i + 1
                    ' The IsDbNull helper puts "" in place of null text and 0 in place of null
                    ' amounts, so CDec always gets a value.
                    .department_name = IsDbNull(dv(i).Item("department_name"), "")
                    .employee_name = IsDbNull(dv(i).Item("employee_name"), "")
                    .position_name = IsDbNull(dv(i).Item("position_name"), "")
                    .unit_name = IsDbNull(dv(i).Item("unit_name"), "")
                    .employee_personalid = IsDbNull(dv(i).Item("employee_personalid"), "")
                    .Gaji_pokok = CDec(IsDbNull(dv(i).Item("Gaji_Pokok"), 0))
                    .UML = CDec(IsDbNull(dv(i).Item("UML"), 0))
                    .jamsostek = CDec(IsDbNull(dv(i).Item("jamsostek"), 0))
                    .Uang_Lembur = CDec(IsDbNull(dv(i).Item("Uang_Lembur"), 0))
                    ' Net salary is not taken from the data; it is always 0 here.
                    .salary_netto = 0

                    .Uang_makan = CDec(IsDbNull(dv(i).Item("Uang_makan"), 0))
                    .Uang_Transport = CDec(IsDbNull(dv(i).Item("Uang_Transport"), 0))
                    .Tunj_Jabatan = CDec(IsDbNull(dv(i).Item("Tunj_Jabatan"), 0))
                    .Tunjangan_Kemahalan = CDec(IsDbNull(dv(i).Item("Tunjangan_Kemahalan"), 0))
                    .pajak = CDec(IsDbNull(dv(i).Item("pajak"), 0))
                    .tunjangan_pajak = CDec(IsDbNull(dv(i).Item("tunjangan_pajak"), 0))
                    .pkp = CDec(IsDbNull(dv(i).Item("pkp"), 0))
                    .salary_bruto = CDec(IsDbNull(dv(i).Item("salary_bruto"), 0))
                    .take_home_pay = CDec(IsDbNull(dv(i).Item("take_home_pay"), 0))
                    ' The source column is employeerekening_no, not rekening_no.
                    .rekening_no = IsDbNull(dv(i).Item("employeerekening_no"), "")
                    .bank_name = IsDbNull(dv(i).Item("bank_name"), "")
                    ' Month and year come from the picker text, so every row carries the same
                    ' period.
                    .bulan = obj_Month.Text
                    .tahun = obj_Year.Text


                End With
                arrList.Add(objBoQard)
            Next


            mParam = New Microsoft.Reporting.WinForms.ReportParameter("ReportTitle", "Report HRD")
            mParamPeriode = New Microsoft.Reporting.WinForms.ReportParameter("periode", "")
            ' Each parameter is set in its own call. periode is always sent as an empty string.
            Me.objReportViewer.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {mParam})
            Me.objReportViewer.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {mParamPeriode})

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            fLoadingIndicator.Hide()
        End Try

        Return arrList

    End Function

    ''' <summary>
    ''' This is the completion hook for RetrieveReport's wait loop: it stores the DataSet and the
    ''' two flags that loop polls.
    ''' </summary>
    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        Me.dataset = mds
        Me.finish = mfinish
        Me.worker = mworker
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub uiRptSlipGaji_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        MyBase.Load

        rptRdlcName = "HRDSLIPRPTWS.RptRekapGaji.rdlc"
        DataSourceName = "HRDSLIPRPTWS_Datasource_clsSlipGaji"
        Me.wsDataset.Url = ServiceUrl
        ' And binds tighter than Or. The caches load either when a Browser exists and the control
        ' is named MainControl, or when there is no Browser and the product is not TransBrowser.
        If Not Browser Is Nothing And Me.Name = "MainControl" Or Browser Is Nothing And Application.ProductName <> "TransBrowser" Then


            Me.DataFillFromCache(Me.tbl_MstMonth, "gcMstGeneral_Select", "general_type = 'Month_name'", "")
            Me.DataFillFromCache(Me.tbl_Department, "gcMstDepartment_Select", "", "")


            ComboLink(Me.obj_Month, "general_code", "general_name", Me.tbl_MstMonth, True)
            ComboLink(Me.obj_department, "department_id", "department_name", Me.tbl_Department, True)


        End If
        ' Clearing first stops a repeated Load from adding the years twice. For a current year N,
        ' the list runs from 2012 to N+1.
        Me.obj_Year.Items.Clear()
        For i As Integer = 2012 To DateTime.Now.Year + 1
            obj_Year.Items.Add(i)
        Next




    End Sub

    Public Function ExportToCsv(ByVal dt As DataTable) As Boolean
        Dim sfd As New SaveFileDialog()
        Dim fileName As String = ""
        Dim table As New DataTable
        Dim hasil As Boolean = False

        With sfd
            .FileName = Me.Name & "1.csv"
            .DefaultExt = "csv"
            .Filter = "All Files (*.*)|*.*|CSV (*.csv)|*.csv|Text Files (*.txt)|*.txt"
            ' FilterIndex is 1-based, so 2 preselects the CSV entry.
            .FilterIndex = 2
            .Title = "Save File As"
        End With

        table = dt


        ' A null or empty table never opens the dialog, so the method returns False with no
        ' message. Cancelling the dialog also returns False.
        If Not table Is Nothing AndAlso table.Rows.Count <> 0 Then
            If sfd.ShowDialog() = DialogResult.OK Then
                fileName = sfd.FileName
                Try
                    Me.Cursor = Cursors.WaitCursor
                    hasil = clsUtil.ConvertToCsv(table, fileName)
                    If hasil Then
                        MessageBox.Show("Data Has Been Exported.")
                    Else
                        MessageBox.Show(" Failed to Export ", "Failed", MessageBoxButtons.OK, _
                        MessageBoxIcon.Information)
                    End If
                Catch ex As Exception
                    MessageBox.Show(" Failed to Export " & vbCrLf _
                    & " Message : " & ex.Message, "Failed", MessageBoxButtons.OK, _
                    MessageBoxIcon.Information)
                Finally
                    ' The cursor is restored even when ConvertToCsv throws.
                    Me.Cursor = Cursors.Arrow
                End Try
            End If
        End If

        ' This returns True only when the file was written.
        Return hasil
    End Function

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click


        ' Exports whatever the last RetrieveReport produced, not the filtered report rows.
        Me.ExportToCsv(Me.tbl_Export)

    End Sub
End Class
