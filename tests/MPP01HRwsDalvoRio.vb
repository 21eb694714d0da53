Imports System.ComponentModel
Imports MPP01HR.wsDalvoRio
Imports Xunit

''' <summary>019_MPP01HRwsDalvoRio: the wsDalvoRio proxy, called as the screens call it.</summary>
Public Class MPP01HRwsDalvoRio
    ''' <summary>
    ''' Each test gets a new proxy pointed at the "ServiceUrl" setting of the browser form, so the
    ''' calls reach the same service the screens use.
    ''' </summary>
    Private Shared Function Proxy() As wsDalvoRio
        Return New wsDalvoRio With {.Url = TransBrowser.frmBrowser.Setting("ServiceUrl")}
    End Function

    ''' <summary>Runs start and waits (pumping messages) for the Completed event's arguments.</summary>
    Private Shared Function Await(Of T As AsyncCompletedEventArgs)(ByVal start As Action(Of Action(Of Object, T))) As T
        ' result stays Nothing until the callback passed to start stores the Completed event's
        ' arguments. That change is the only signal the loop waits on.
        Dim result As T = Nothing
        start(Sub(s, e) result = e)
        ' DoEvents lets the message loop deliver the Completed event that fills result. The 10 ms
        ' sleep keeps the 20-second wait from spinning the CPU.
        Dim limit As Date = Now.AddSeconds(20)
        While result Is Nothing AndAlso Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        ' If the 20 seconds pass without the Completed event, result is still Nothing and reading
        ' its Error throws, so the test fails here. Otherwise any error the service reported fails
        ' the assertion, and the caller gets arguments with a usable Result.
        Assert.Null(result.Error)
        Return result
    End Function

    <Fact>
    Public Sub FoundationCallsAnswerThroughTheProxy()
        Dim ws As wsDalvoRio = Proxy()
        Dim ds As New DataSet, slength As Double
        ' The where clause "salary_id = 'S01'" narrows gc_Mstgaji_SelectComboDefault to a single
        ' row. Both the boolean result and that row count are checked.
        Assert.True(ws.DataFill(ds, "gc_Mstgaji_SelectComboDefault", "salary_id = 'S01'", "", "admin", "", ""))
        Assert.Equal(1, ds.Tables(0).Rows.Count)
        ds = New DataSet
        ' Without a where clause the same procedure returns at least two rows, and slength is
        ' filled through the ByRef argument. Before the call it is only declared.
        Assert.True(ws.DataFillUserParam(ds, "gc_Mstgaji_SelectComboDefault", "admin", "", slength))
        Assert.True(slength > 0 AndAlso ds.Tables(0).Rows.Count >= 2)
    End Sub

    <Fact>
    Public Sub UploadAbsenInsertsThenUpdatesTheMonthByNik()
        Dim ws As wsDalvoRio = Proxy()
        ' Both saves use NIK "2018.002", year 2031 and month 5. The second differs only in the
        ' seventh argument (0 to 1) and the tenth (20 to 19). The row read back holds 19 in hdr,
        ' so it carries the second call's values.
        Assert.True(ws.uiMstUpload_SaveAbsen("2018.002", "2031", "5", 1, 0, 2, 0, 0, 0, 20, 12, 2, 10, 0, 0, 3, 0, "S02", "admin"))
        Assert.True(ws.uiMstUpload_SaveAbsen("2018.002", "2031", "5", 1, 0, 2, 1, 0, 0, 19, 12, 2, 10, 0, 0, 3, 0, "S02", "admin"))
        ' The row is looked up by 'E0002', the employee the NIK "2018.002" was saved for. Rows(0)
        ' throws if no row was stored.
        Dim row As DataRow = Query("SELECT * FROM master_absen WHERE employee_personalid = 'E0002' AND tahun = '2031' AND bulan = '5'").Rows(0)
        Assert.Equal(19D, CDec(row("hdr")))
        Assert.Equal(2D, CDec(row("cuti")))
        Assert.Equal("admin", CStr(row("absen_modifyby")))
    End Sub

    <Fact>
    Public Sub LemburMonthIsSavedReadAndChecked()
        Dim ws As wsDalvoRio = Proxy(), ds As New DataSet
        ' Getlembur must be False before the save and True after it, for the same year, month and
        ' department. This shows the save created that month.
        Assert.False(ws.Getlembur("2032", "1", "DEP2"))
        ' Opening the detail of E0002 gives ds the tbl_MstLembur table. The row added next fills
        ' its columns in order: employee, year, month, department, then two numbers.
        ws.uiMstlembur_OpenRowDetil(ds, "E0002")
        ds.Tables(0).Rows.Add("E0002", "2032", "1", "DEP2", 4, 40000)
        Assert.True(ws.uiMstlembur_Save(ds, "E0002", "admin"))
        Assert.True(ws.Getlembur("2032", "1", "DEP2"))
        ' Reopening reloads the lines from the service. The saved 2032 line must carry the saving
        ' user in lembur_createby.
        ws.uiMstlembur_OpenRowDetil(ds, "E0002")
        Assert.Equal("admin", ds.Tables("tbl_MstLembur").Select("tahun = '2032'")(0)("lembur_createby"))
    End Sub

    <Fact>
    Public Sub InputAbsenRowIsModified()
        Dim ws As wsDalvoRio = Proxy(), ds As New DataSet
        ws.uiInputAbsen_OpenRowHeader(ds, "E0001", "admin", "", "")
        Assert.Equal("Budi Santoso", ds.Tables(0).Rows(0)("employee_name"))
        ' The detail table tbl_InputAbsen is added to the same DataSet as the header. The 2024/1
        ' line is edited in place, so Save receives it as a modified row rather than a new one.
        ws.uiInputabsen_OpenRowDetil(ds, "E0001")
        ds.Tables("tbl_InputAbsen").Select("tahun = '2024' AND bulan = '1'")(0)("izin") = 2
        Assert.True(ws.uiInputabsen_Save(ds, "E0001", "admin"))
        ' The stored izin is read from the database to confirm the edit reached master_inputabsen.
        Assert.Equal(2D, CDec(Query("SELECT izin FROM master_inputabsen WHERE employee_id = 'E0001' AND tahun = '2024' AND bulan = '1'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub GajiSchemeIsSavedWithItsLinesAndDeleted()
        Dim ws As wsDalvoRio = Proxy(), ds As New DataSet, lines As New DataSet
        ' The header and the lines are opened into separate DataSets. The lines table is then
        ' copied into ds, because a DataTable can belong to only one DataSet, and Save receives
        ' both tables in one DataSet.
        ws.uiMstgaji_OpenRowHeader(ds, "S09", "admin", "", "")
        ws.uiMstgaji_OpenRowDetil(lines, "S09")
        ds.Tables(0).Rows.Add("S09", "Gaji Proyek", 0)
        ds.Tables.Add(lines.Tables(0).Copy())
        ' The first column is passed as DBNull for the new line. The line belongs to S09 with
        ' department DEP2 and unit UNT2.
        ds.Tables("tbl_MstGajiDetil").Rows.Add(DBNull.Value, "S09", "DEP2", "UNT2", "Gaji Pokok", 4000000)
        Assert.True(ws.uiMstgaji_Save(ds, "S09", "admin"))
        ' GetGajidtl is True while S09 has a line for DEP2/UNT2 and False after the delete.
        ' Together with the row count of 0, this shows the delete also removed the scheme's lines.
        Assert.True(ws.GetGajidtl("DEP2", "UNT2"))
        Assert.True(ws.uiMstgaji_DeleteRow("S09"))
        Assert.Equal(0, Query("SELECT * FROM master_gajidetil WHERE salary_id = 'S09'").Rows.Count)
        Assert.False(ws.GetGajidtl("DEP2", "UNT2"))
    End Sub

    <Fact>
    Public Sub SalaryAndMppRecordsAreCreatedOpenedAndDeleted()
        Dim ws As wsDalvoRio = Proxy(), ds As New DataSet, mpp As New DataSet
        ' Opening header 0 gives the tbl_MstSalary shape. The added row uses 0 as its salary_id,
        ' and Save is called with "0" for the new record.
        ws.uiMstsalary_OpenRowHeader(ds, 0, "admin", "", "")
        ds.Tables(0).Rows.Add(0, "E0002", "DEP2", "UNT2", 3000000)
        Assert.True(ws.uiMstSalary_Save(ds, "0", "admin"))
        ' The test relies on Save writing the stored salary_id back into the row of ds. That id is
        ' then used to reopen and delete the record.
        Dim id As Integer = CInt(ds.Tables("tbl_MstSalary").Rows(0)("salary_id"))
        ws.uiMstsalary_OpenRowHeader(ds, id, "admin", "", "")
        ' Trim removes padding around the stored employee_id before it is compared.
        Assert.Equal("E0002", CStr(ds.Tables(0).Rows(0)("employee_id")).Trim)
        Assert.True(ws.uiMstSalary_DeleteRow(CStr(id)))
        ws.uiMstMpp_OpenRowHeader(mpp, 1, "admin", "", "")
        mpp.Tables(0).Rows(0)("mpp_jumlah") = 5
        Assert.True(ws.uiMstMpp_Save(mpp, "1", "admin"))
        ' The save of MPP record 1 is checked by reading mpp_jumlah straight from master_mpp.
        Assert.Equal(5, CInt(Query("SELECT mpp_jumlah FROM master_mpp WHERE mpp_id = 1").Rows(0)(0)))
        Assert.True(ws.Getmpp("2024", "1", "UNT1"))
        ' Deleting an id that does not exist must return False, not True.
        Assert.False(ws.uiMstMpp_DeleteRow("999"))
    End Sub

    <Fact>
    Public Sub NonReportsListTheEmployeesWithoutAttendanceOrSalary()
        Dim ws As wsDalvoRio = Proxy(), ds As New DataSet
        ' has reads ds each time it is called. Because ds is reused, each assertion sees only what
        ' the retrieval just before it left in the first table, and an id counts only if it
        ' appears exactly once.
        Dim has = Function(id As String) ds.Tables(0).Select("employee_id = '" & id & "'").Length = 1
        ' Department "0" for month 7 of 2033 must list both employees. DEP1 for March 2024 must
        ' list neither.
        ws.RetrieveReportnonAbsen(ds, "0", "7", "2033", "admin", "", "")
        Assert.True(has("E0001") AndAlso has("E0002"))
        ws.RetrieveReportnonAbsen(ds, "DEP1", "3", "2024", "admin", "", "")
        Assert.False(has("E0001") OrElse has("E0002"))
        ' The salary report for DEP2/UNT2 must list E0002. DEP1 with unit "0" must not list E0001.
        ws.RetrieveReportnonsalary(ds, "DEP2", "UNT2", "admin", "", "")
        Assert.True(has("E0002"))
        ws.RetrieveReportnonsalary(ds, "DEP1", "0", "admin", "", "")
        Assert.False(has("E0001"))
    End Sub

    <Fact>
    Public Sub AsyncCallsRaiseTheirCompletedArguments()
        Dim ws As wsDalvoRio = Proxy()
        ' The lambda passed as start attaches a handler that forwards the event arguments to h. It
        ' does this before starting the async call, so the Completed event cannot fire before
        ' anything listens.
        Assert.False(String.IsNullOrEmpty(Await(Of HelloWorldCompletedEventArgs)(Sub(h)
                                                                                      AddHandler ws.HelloWorldCompleted, Sub(s, e) h(s, e)
                                                                                      ws.HelloWorldAsync()
                                                                                  End Sub).Result))
        ' The Completed arguments carry the DataSet the service filled in their dataset member.
        ' The test checks it holds one tbl_MstMpp row for record 1.
        Dim opened = Await(Of uiMstMpp_OpenRowHeaderCompletedEventArgs)(Sub(h)
                                                                             AddHandler ws.uiMstMpp_OpenRowHeaderCompleted, Sub(s, e) h(s, e)
                                                                             ws.uiMstMpp_OpenRowHeaderAsync(New DataSet, 1, "admin", "", "")
                                                                         End Sub)
        Assert.True(opened.Result)
        Assert.Equal(1, opened.dataset.Tables("tbl_MstMpp").Rows.Count)
        Dim saved = Await(Of uiMstMpp_SaveCompletedEventArgs)(Sub(h)
                                                                   AddHandler ws.uiMstMpp_SaveCompleted, Sub(s, e) h(s, e)
                                                                   ' The DataSet returned by the async open is passed
                                                                   ' straight into the async save. The save must report
                                                                   ' True and return an objdst.
                                                                   ws.uiMstMpp_SaveAsync(opened.dataset, "1", "admin")
                                                               End Sub)
        Assert.True(saved.Result AndAlso saved.objdst IsNot Nothing)
        Dim filled = Await(Of DataFillUserParamCompletedEventArgs)(Sub(h)
                                                                        AddHandler ws.DataFillUserParamCompleted, Sub(s, e) h(s, e)
                                                                        ' slength is sent as 0. The Completed arguments
                                                                        ' carry the filled length, which must be positive,
                                                                        ' together with at least two rows.
                                                                        ws.DataFillUserParamAsync(New DataSet, "gc_Mstgaji_SelectComboDefault", "admin", "", 0)
                                                                    End Sub)
        Assert.True(filled.Result AndAlso filled.slength > 0 AndAlso filled.dataset.Tables(0).Rows.Count >= 2)
    End Sub
End Class
