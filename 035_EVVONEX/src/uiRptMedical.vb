' Medical reimbursement report form for a single employee and year. The constructor points the
' report machinery at the embedded rptmedical.rdlc and its datasource name. RetrieveReport runs
' the stored procedure mdc_rptmedical with the objid and objyear text boxes and turns each result
' row into a Datasource.clsMedical object. The Report override repeats the base viewer build and
' swap but sets no channel header parameters, and btnLoad_Click renders through it.
Imports System.Reflection
Imports Microsoft.Reporting.WinForms
Imports System.Collections


''' -----------------------------------------------------------------------------
''' <summary>
''' uiRptMedical
''' </summary>
''' -----------------------------------------------------------------------------
Public Class uiRptMedical

    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' UI Variable for Report
        rptRdlcName = "EVVONEX.rptmedical.rdlc"
        ' Must match the dataset name declared in rptmedical.rdlc, since Report binds the
        ' clsMedical list under this name.
        DataSourceName = "EVVONEX_Datasource_clsMedical"

    End Sub
  
    Private sele As Integer

    ''' <summary>
    ''' Report resolves to the override below; first and prev are disabled because the new viewer
    ''' starts on page 1.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean

        Cursor = Cursors.WaitCursor

        Report()

        Cursor = Cursors.Arrow
        tbtnPrev.Enabled = False
        tbtnFirst.Enabled = False

        Return MyBase.btnLoad_Click()
    End Function

    ''' <summary>
    ''' Opens its own OleDb connection from DSN for each call, so every load queries the database
    ''' again.
    ''' </summary>
    Public Overrides Function RetrieveReport() As System.Collections.ArrayList
        Dim vSQL As String
        Dim strConnString As String = DSN
        Dim oConn As New OleDb.OleDbConnection(strConnString)
        Dim oda As New OleDb.OleDbDataAdapter
        Dim ocmd As New OleDb.OleDbCommand
        Dim collReportSource As New ArrayList
        Dim clsDataSource As New Datasource.clsMedical()
        Dim dtb As New DataTable()
        Dim dtv As DataView
        vSQL = ""
        Dim i As Integer
        Dim Errorinfo As String = ""

        ' The connection is opened outside the Try, but the Finally below disposes it whether the
        ' fill succeeds or fails.
        oConn.Open()

        ' OleDb stored-procedure parameters bind by position, so the Add order must follow the
        ' procedure's parameter order.
        ocmd = New OleDb.OleDbCommand("mdc_rptmedical", oConn)
        ocmd.Parameters.Add("@employee_id", OleDb.OleDbType.VarWChar)
        ocmd.Parameters("@employee_id").Value = objid.Text

        ocmd.Parameters.Add("@employeemedical_year", OleDb.OleDbType.VarWChar)
        ocmd.Parameters("@employeemedical_year").Value = objyear.Text

        ' Allows up to 600 seconds for the procedure to run.
        ocmd.CommandTimeout = 600
        ocmd.CommandType = CommandType.StoredProcedure


        dtb.Clear()
        oda = New OleDb.OleDbDataAdapter(ocmd)
        Try
            oda.Fill(dtb)
            dtv = dtb.DefaultView

            ' Maps each row to a clsMedical; DBNull becomes "" for text and 0 for amounts, e.g. a
            ' null medicalreimbursement_sisa yields 0.0.
            For i = 0 To dtv.Count - 1 Step +1
                ' A new instance per row is needed; reusing one object would fill the list with
                ' references to the last row.
                clsDataSource = New Datasource.clsMedical()

                With clsDataSource
                    .employee_id = CStr(clsUtil.IsDbNull(dtv(i).Item("employee_id"), ""))
                    .employee_name = CStr(clsUtil.IsDbNull(dtv(i).Item("employee_name"), ""))
                    .medicaltype_name = CStr(clsUtil.IsDbNull(dtv(i).Item("medicaltype_name"), ""))
                    .employeemedical_year = CStr(clsUtil.IsDbNull(dtv(i).Item("employeemedical_year"), ""))
                    .employeemedical_amount = CDbl(clsUtil.IsDbNull(dtv(i).Item("employeemedical_amount"), 0))
                    .medicalreimbursement_totaluse = CDbl(clsUtil.IsDbNull(dtv(i).Item("medicalreimbursement_totaluse"), 0))
                    .medicalreimbursement_sisa = CDbl(clsUtil.IsDbNull(dtv(i).Item("medicalreimbursement_sisa"), 0))
                End With

                collReportSource.Add(clsDataSource)
            Next
        Catch ex As Exception
            ' The caller gets a plain Exception that carries only the original message.
            Throw New Exception(ex.Message)
        Finally
            oConn.Dispose()
        End Try

        Return collReportSource
    End Function

    ''' <summary>
    ''' Unlike the base, sets no report parameters, so rptmedical.rdlc needs no channel header
    ''' parameters.
    ''' </summary>
    Public Overrides Function Report() As Boolean

        '
        '  STEP 2 : Declare Variable on Data Solution Form
        '
        Dim strAssembly As Assembly
        Dim objReportDataSource As ReportDataSource
        Dim Cetakan As Boolean
        Dim Errorinfo As String = ""

        Dim arlReportSource As ArrayList

        Dim strSolutionName As String = (MyClass.GetType.Assembly.GetName().Name.ToString())
        strAssembly = MyClass.GetType.Assembly
        objReportDataSource = New ReportDataSource
        arlReportSource = New ArrayList

        '
        '  STEP 3 : Clear Report on Report Viewers
        '
        objReportViewer = New Microsoft.Reporting.WinForms.ReportViewer
        objReportViewer.LocalReport.DataSources.Clear()
        objReportViewer.LocalReport.EnableExternalImages = True
        objReportViewer.Name = "ReportViewer1"

        '
        '  STEP 4 : Load Report Definition into objRefportViewer Object
        '
        Using rdlcStream As IO.Stream = strAssembly.GetManifestResourceStream(rptRdlcName)
            objReportViewer.LocalReport.LoadReportDefinition(rdlcStream)
        End Using

        '
        ' STEP 5 : Call Retrieve Report on Filed Code
        '
        arlReportSource = RetrieveReport()

        '
        '  STEP 7 : Datasource for definition Report
        '
        objReportDataSource.Name = DataSourceName
        objReportDataSource.Value = arlReportSource
        objReportViewer.LocalReport.DataSources.Add(objReportDataSource)

        objReportViewer.RefreshReport()
        Panel1.SuspendLayout()
        Panel1.Controls.Remove(ReportViewer1)
        ' The null check lets the swap work even when no previous viewer is present.
        If ReportViewer1 IsNot Nothing Then ReportViewer1.Dispose()
        ReportViewer1 = Nothing
        ReportViewer1 = objReportViewer
        Panel1.Controls.Add(ReportViewer1)
        ReportViewer1.Dock = DockStyle.Fill
        Panel1.ResumeLayout()
        Return Cetakan

    End Function

End Class
