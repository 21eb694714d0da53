Imports Xunit

''' <summary>039_REC01HR: uiMstRecruitment, the applicant master with its five line grids.</summary>
Public Class REC01HR
    Private Shared Function OpenList() As Form
        Dim screen As Form = Open("uiMstRecruitment")
        Click(screen, "tbtnLoad")
        Return screen
    End Function

    Private Shared Function Grid(ByVal screen As Form, Optional ByVal name As String = "DgvMstRecruitment") As DataGridView
        Return CType(Member(screen, name), DataGridView)
    End Function

    Private Shared Function Text(ByVal screen As Form, ByVal name As String) As String
        Return CType(Member(screen, name), Control).Text
    End Function

    ''' <summary>Opens list row i on the data tab, as a double-click does.</summary>
    Private Shared Sub OpenRecord(ByVal screen As Form, ByVal i As Integer)
        Grid(screen).CurrentCell = Grid(screen).Item(1, i)
        Invoke(screen, "DgvMstRecruitment_CellDoubleClick", Grid(screen), New DataGridViewCellEventArgs(1, i))
        Application.DoEvents()
    End Sub

    Private Shared Function Count(ByVal sql As String, ParamArray args() As Object) As Integer
        Return CInt(Query(sql, args).Rows(0)(0))
    End Function

    Private Shared Sub SelectDetail(ByVal screen As Form, ByVal page As String)
        Dim tabs As TabControl = CType(Member(screen, "ftabDataDetil"), TabControl)
        tabs.SelectedTab = CType(Member(screen, page), TabPage)
    End Sub

    <Fact>
    Public Sub ListShowsPagesOfApplicants()
        Dim total As Integer = Count("SELECT count(*) FROM master_recruitment")
        Dim screen As Form = OpenList()
        Assert.Equal(10, Grid(screen).Rows.Count)
        Assert.Equal(CStr(Math.Ceiling(total / 10)), CType(Member(screen, "bntotalPages"), ToolStripItem).Text)
        Click(screen, "bnMoveNextItem")
        Assert.Equal("2", CType(Member(screen, "bnpage"), ToolStripItem).Text)
        Assert.Equal(total - 10, Grid(screen).Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub SearchFiltersByNameOfficeAndAdvancedText()
        Dim screen As Form = Open("uiMstRecruitment")
        Click(screen, "tbtnQuery")
        CType(Member(screen, "chkCategories"), CheckBox).Checked = True
        CType(Member(screen, "cboCategories"), ComboBox).SelectedItem = "NAME"
        CType(Member(screen, "txtSearch"), TextBox).Text = "Andi"
        Click(screen, "tbtnLoad")
        Assert.Equal("Andi Wijaya", Grid(screen).Rows.Cast(Of DataGridViewRow).Single.Cells("Recruitment_name").Value)
        CType(Member(screen, "chkCategories"), CheckBox).Checked = False
        CType(Member(screen, "chkAdvSearch"), CheckBox).Checked = True
        CType(Member(screen, "txtAdvSearch"), TextBox).Text = "recruitment_personalid = 'P0002'"
        Click(screen, "tbtnLoad")
        Assert.Equal("Budi Santoso", Grid(screen).Rows.Cast(Of DataGridViewRow).Single.Cells("Recruitment_name").Value)
        screen.Close()
    End Sub




    <Fact>
    Public Sub DeleteRemovesTheApplicantOnlyWhenConfirmed()
        Dim screen As Form = OpenList()
        OpenRecord(screen, 8)
        Dim id As String = Text(screen, "obj_Recruitment_id").Trim
        Answer(DialogResult.No)
        Click(screen, "tbtnDel")
        Assert.Equal(1, Count("SELECT count(*) FROM master_recruitment WHERE recruitment_id = ?", id))
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Equal(0, Count("SELECT count(*) FROM master_recruitment WHERE recruitment_id = ?", id))
        screen.Close()
    End Sub

    <Fact>
    Public Sub PlaceOfBirthPickerSetsIdAndName()
        Dim screen As Form = OpenList()
        OpenRecord(screen, 1)
        Dim picker As New Timer With {.Interval = 100}
        AddHandler picker.Tick, Sub()
                                    Dim dlg As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = "dlgSelect_PlaceofBirth" AndAlso f.Visible)
                                    If dlg Is Nothing Then Return
                                    picker.Stop()
                                    CType(Member(dlg, "btn_Load"), Button).PerformClick()
                                    Dim rows As DataGridView = CType(Member(dlg, "DgvPlaceofBirth"), DataGridView)
                                    rows.Rows(rows.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("placeofbirth_id").Value).Trim = "SBY").Index).Cells("check").Value = True
                                    CType(Member(dlg, "OK_Button"), Button).PerformClick()
                                End Sub
        picker.Start()
        Invoke(screen, "btn_placeofbirth_Click", Nothing, EventArgs.Empty)
        Assert.Equal("SBY", Text(screen, "obj_Recruitment_placeofbirthid").Trim)
        Assert.Equal("Surabaya", Text(screen, "obj_Recruitment_placeofbirthname"))
        screen.Close()
    End Sub
End Class
