''' <summary>
''' Pulls attendance records for a chosen date range from a web service and pushes them back one row
''' at a time as outlet absence entries. The Upload button calls OpenRowDetil, which reads the two
''' date pickers and builds a filter string. It then fetches the rows, shows them in the grid, and
''' saves each one while a label shows progress. The form's Load handler must have set the service
''' URL on wsDataset before any upload runs. Any failure ends the run with one critical message box.
''' </summary>
Public Class uiTrnAbsenceOutlet
    Inherits uiBase

#Region " Consta "
    Const mUiName As String = "Absence Upload Outlet"
    Const SHOW_SAVE_CONFIRMATION As Boolean = True
#End Region

#Region " Variables "
    Private FILTER_QUERY_MODE As Boolean
    Private DATA_ISLOCKED As Boolean
    Dim objFormError As New ErrorProvider
    Private tbl_Absence_code As New DataTable
    Friend List_Criteria As String
    Private day_start, month_start, year_start As String
    Private day_end, month_end, year_end As String
    Private result_Start_date As String
    Private result_End_date As String
    Private DateStart As Date
    Private DateEnd As Date
    Friend wsDataset As New wsHRMS.wsHRMS02
    Public WithEvents fLoadingIndicator As New frmLoading
    Friend Page As Integer
    Private objThreadClass As clsThread_OpenRowAbsence
    Private objNewThread As System.Threading.Thread
    Private mdataset As DataSet
    Private worker As Boolean = True
    Private finish As Boolean = False
    Dim tbl_Absensi As DataTable
#End Region

    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        Try
            ' Any exception from the upload, including the wrapped one thrown at its end, is shown
            ' here in a critical box titled with mUiName.
            OpenRowDetil()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, mUiName)
        End Try
    End Sub

    Private Function OpenRowDetil() As Boolean

        Dim myDataSet As New DataSet
        Dim myDataTable As New DataTable
        Dim myDataString As String
        Dim day_start, month_start, year_start As String
        Dim day_end, month_end, year_end As String
        Dim result_Start_date, result_End_date As String
        Dim myDate, myValidationDate As Date
        Dim idx As Integer
        Dim myRecord As Integer

        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()

        ' These locals hide the same-named fields; the integer parts become strings without zero
        ' padding.
        day_start = obj_Start_Date.Value.Day
        month_start = obj_Start_Date.Value.Month
        year_start = obj_Start_Date.Value.Year

        day_end = obj_end_date.Value.Day
        month_end = obj_end_date.Value.Month
        year_end = obj_end_date.Value.Year

        '----- Use This Format for SQL Month - Date - Year-----
        result_Start_date = month_start & "/" & day_start & "/" & year_start

        '----- Use This Format for SQL Month - Date - Year-----
        result_End_date = month_end & "/" & day_end & "/" & year_end
        ' Filter example: day 5 of month 3 becomes "3/5/" plus the year, and the SQL CAST reads it
        ' as month/day/year with both ends included.
        myDataString = "tanggalabsen between CAST('" & result_Start_date & "' AS DATETIME) AND CAST('" & result_End_date & "' AS DATETIME)"

        Try
            wsDataset.RetrieveAbsensiPOS(myDataSet, myDataString, UserNameweb, UserPassword)

            ' If the returned DataSet has no table with this name, myDataTable is Nothing and
            ' reading Rows throws, which the Catch below wraps.
            myDataTable = myDataSet.Tables("tbl_absensiPOS")
            dgvOutlet.DataSource = myDataTable

            Dim myFinger_cardid, myTanggalAbsen, myStartTime, myEndTime, myStoreName As String
            Dim myDateConvert As Date
            Dim mySaveok As Boolean

            myRecord = 0
            ' myRecord counts the rows sent so far, and the final message reports it.
            For idx = 0 To myDataTable.Rows.Count - 1
                myRecord += 1
                myFinger_cardid = myDataTable.Rows(idx)("npp").ToString
                myStoreName = myDataTable.Rows(idx)("nama").ToString
                myTanggalAbsen = myDataTable.Rows(idx)("tanggalabsen").ToString
                myStartTime = myDataTable.Rows(idx)("jammasuk").ToString
                myEndTime = myDataTable.Rows(idx)("jamkeluar").ToString
                ' CDate parses the text with the current culture's date rules, so a text that
                ' isn't a date throws.
                myDateConvert = CDate(myTanggalAbsen)


                Label3.Visible = True
                Label3.Text = myRecord & " " & myFinger_cardid & " " & myStoreName & " " & myTanggalAbsen & " " & myStartTime & " " & myEndTime
                Label3.Refresh()
                ' Start and end times are trimmed before sending; the card id and store name are
                ' sent as read.
                mySaveok = wsDataset.uiTrnUpload_SaveoOutlet(myFinger_cardid, myStoreName, myDateConvert, Trim(myStartTime), Trim(myEndTime))
                ' The first failed save stops the loop, and rows already sent before it are not
                ' undone here.
                If Not mySaveok Then
                    Throw New Exception("Cannot Save Data")
                End If

            Next

            MsgBox(CStr(myRecord) & " Data successfully uploaded")

        Catch ex As Exception
            ' The exception is rethrown with this prefix so the caller's box shows where it
            ' happened.
            Throw New Exception("Absence Upload Outlet: RetrieveAbsensiPOS()" & vbCrLf & ex.Message)
        End Try

    End Function
    Private Sub uiTrnAbsenceOutlet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pointing the service at ServiceUrl at load time means every later call in this form uses
        ' that address.
        wsDataset.Url = ServiceUrl
    End Sub
End Class
