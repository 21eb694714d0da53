Imports REC01HR.HRDBFillTableAdapters
Imports REC01HR.clsdataaccess
Imports REC01HR.clsPublic
Imports REC01HR.clsUtil

Partial Public Class uiMstRecruitment
    Inherits uiBase

    ''' <summary>
    ''' Builds a filter string from the checked search options and reloads tbl_MstRecruitment with
    ''' it through DataFill. Each enabled criterion is wrapped in parentheses and joined to the
    ''' earlier ones with AND. For example, with List_Criteria empty and ID and Office checked, the
    ''' result is " (idcrit) " &amp; " AND " &amp; " (officecrit) ".
    ''' </summary>
    Private Function uiMstRecruitment_Retrieve_() As Boolean
        Dim sWhere As String = ""
        Dim sSearch As TextBox, str_criteria, strKategori As String
        strKategori = cboCategories.SelectedItem
        Dim str_listcriteria As String = ""
        ' sSearch is a scratch TextBox reused by the office, division, department and unit
        ' filters. RefParser is called with a TextBox in every call here, so each combo value is
        ' copied into it first.
        sSearch = New TextBox
        ' List_Criteria seeds the string, so each criterion built below is ANDed onto it rather
        ' than replacing it.
        str_listcriteria = List_Criteria
        ' The selected category picks the column. ID and NIK go through RefParser, and NAME goes
        ' through RefParserLike. Any other category adds nothing, even when the box is checked.
        If chkCategories.Checked = True Then
            If strKategori = "ID" Then
                str_criteria = clsUtil.RefParser("Recruitment_id", txtSearch)
                If str_listcriteria = "" Then
                    str_listcriteria = " (" & str_criteria & ") "
                Else
                    str_listcriteria = str_listcriteria & " AND " & " (" & str_criteria & ") "
                End If
            End If

            If strKategori = "NIK" Then
                str_criteria = clsUtil.RefParser("Recruitment_personalid", txtSearch)
                If str_listcriteria = "" Then
                    str_listcriteria = " (" & str_criteria & ") "
                Else
                    str_listcriteria = str_listcriteria & " AND " & " (" & str_criteria & ") "
                End If
            End If

            If strKategori = "NAME" Then
                str_criteria = clsUtil.RefParserLike("Recruitment_name", txtSearch)
                If str_listcriteria = "" Then
                    str_listcriteria = " (" & str_criteria & ") "
                Else
                    str_listcriteria = str_listcriteria & " AND " & " (" & str_criteria & ") "
                End If

            End If
        End If

        'Office
        If chkOffice.Checked = True Then
            If cboOffice.SelectedValue = "0" Then
                sSearch.Text = "0"
            Else
                sSearch.Text = cboOffice.SelectedValue
            End If
            ' sSearch.Text was just set from the combo, so the criterion reflects the current
            ' selection even though the same TextBox served an earlier filter.
            str_criteria = clsUtil.RefParser("office_id", sSearch)
            If str_listcriteria = "" Then
                str_listcriteria = " (" & str_criteria & ") "
            Else
                str_listcriteria = str_listcriteria & " AND " & " (" & str_criteria & ") "
            End If

        End If

        'Division
        If chkDivision.Checked = True Then
            If cboDivision.SelectedValue = "0" Then
                sSearch.Text = "0"
            Else
                sSearch.Text = cboDivision.SelectedValue
            End If
            str_criteria = clsUtil.RefParser("division_id", sSearch)
            If str_listcriteria = "" Then
                str_listcriteria = " (" & str_criteria & ") "
            Else
                str_listcriteria = str_listcriteria & " AND " & " (" & str_criteria & ") "
            End If
        End If

        'Department
        If chkDepartment.Checked = True Then
            If cboDepartment.SelectedValue = "0" Then
                sSearch.Text = "0"
            Else
                sSearch.Text = cboDepartment.SelectedValue
            End If
            str_criteria = clsUtil.RefParser("department_id", sSearch)
            If str_listcriteria = "" Then
                str_listcriteria = " (" & str_criteria & ") "
            Else
                str_listcriteria = str_listcriteria & " AND " & " (" & str_criteria & ") "
            End If
        End If

        'Unit
        If chkUnit.Checked = True Then
            If cboUnit.SelectedValue = "0" Then
                sSearch.Text = "0"
            Else
                sSearch.Text = cboUnit.SelectedValue
            End If
            str_criteria = clsUtil.RefParser("unit_id", sSearch)
            If str_listcriteria = "" Then
                str_listcriteria = " (" & str_criteria & ") "
            Else
                str_listcriteria = str_listcriteria & " AND " & " (" & str_criteria & ") "
            End If
        End If

        'Advance Search
        If chkAdvSearch.Checked = True Then
            ' The advanced text is inserted as typed, wrapped in parentheses, and only when it is
            ' not blank after trimming.
            If Trim(txtAdvSearch.Text) <> "" Then
                str_criteria = " " & txtAdvSearch.Text & " "
                If str_listcriteria = "" Then
                    str_listcriteria = " (" & str_criteria & ") "
                Else
                    str_listcriteria = str_listcriteria & " AND " & " (" & str_criteria & ") "
                End If
            End If
        End If

        sWhere = str_listcriteria
        ' The grid table is cleared before the fill. If DataFill throws, the message box shows the
        ' error and the table stays empty.
        tbl_MstRecruitment.Clear()
        Try

            ' The combined criteria go as the where argument together with _company. If no option
            ' is checked and List_Criteria is empty, an empty string is passed.
            DataFill(tbl_MstRecruitment, "empMstRecruitment_Select", sWhere, _company)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Gathers the pending changes of the master temp table and five detail tables into one
    ''' DataSet, sends them to the web service in one call, then refreshes the local tables.
    ''' FormBeforeSave and FormAfterSave bracket the work, and FormAfterSave receives one of three
    ''' FormSaveResult values.
    ''' </summary>
    Private Function uiMstRecruitment_Save() As Boolean
        Dim ds As New DataSet
        Dim idx As Integer = 0
        Dim ChangesDT As DataTable
        Dim ChangesDT2 As DataTable
        Dim ChangesDT3 As DataTable
        Dim ChangesDT4 As DataTable
        Dim ChangesDT5 As DataTable
        Dim ChangesDT6 As DataTable
        Dim RowState As DataRowState
        Dim KeyValue As Object = New Object
        Dim row1stpos As Integer = 0
        Dim FormSaveResult As uiBase.FormSaveResult
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeSave(KeyValue)
        ' EndCurrentEdit commits an edit that is still in progress into the row. Without it,
        ' GetChanges would not see the value being typed.
        Me.BindingContext(tbl_MstRecruitment_Temp).EndCurrentEdit()
        ChangesDT = tbl_MstRecruitment_Temp.GetChanges

        'education
        DgvMstRecruitmenteducation.EndEdit()
        Me.BindingContext(tbl_MstRecruitmenteducation).EndCurrentEdit()
        ChangesDT2 = tbl_MstRecruitmenteducation.GetChanges

        'trainingexp
        DgvMstRecruitmenttrainingexp.EndEdit()
        Me.BindingContext(tbl_MstRecruitmenttrainingexp).EndCurrentEdit()
        ChangesDT3 = tbl_MstRecruitmenttrainingexp.GetChanges

        'family
        DgvMstRecruitmentfamily.EndEdit()
        Me.BindingContext(tbl_MstRecruitmentfamily).EndCurrentEdit()
        ChangesDT4 = tbl_MstRecruitmentfamily.GetChanges

        'workexp
        DgvMstRecruitmentworkexp.EndEdit()
        Me.BindingContext(tbl_MstRecruitmentworkexp).EndCurrentEdit()
        ChangesDT5 = tbl_MstRecruitmentworkexp.GetChanges

        'relation
        DgvMstRecruitmentrelation.EndEdit()
        Me.BindingContext(tbl_MstRecruitmentrelation).EndCurrentEdit()
        ChangesDT6 = tbl_MstRecruitmentrelation.GetChanges

        ' GetChanges returns Nothing for a table with no pending changes. The save goes ahead if
        ' any of the six tables has changes, and otherwise reports Nochanges.
        If Not (ChangesDT Is Nothing) Or Not (ChangesDT2 Is Nothing) Or Not (ChangesDT3 Is Nothing) Or Not (ChangesDT4 Is Nothing) Or Not (ChangesDT5 Is Nothing) Or Not (ChangesDT6 Is Nothing) Then

            Try
                ' Row 0 of the temp table is the record being edited. Its state and key are read
                ' even when only detail rows changed. An empty temp table makes this throw, which
                ' is reported as a save error.
                RowState = tbl_MstRecruitment_Temp.Rows(0).RowState
                KeyValue = tbl_MstRecruitment_Temp.Rows(0).Item("Recruitment_id")
                If Not (ChangesDT Is Nothing) Then
                    ds.Tables.Add(ChangesDT)
                    ds.Tables(ds.Tables.Count - 1).TableName = "tbl_MstRecruitment_Temp"
                End If
                If Not (ChangesDT2 Is Nothing) Then

                    ' Added rows in the live education table are stamped with the master key
                    ' KeyValue. Modified and deleted rows keep the key they already have.
                    For idx = 0 To tbl_MstRecruitmenteducation.Rows.Count - 1
                        If tbl_MstRecruitmenteducation.Rows(idx).RowState = DataRowState.Added Then
                            tbl_MstRecruitmenteducation.Rows(idx).Item("Recruitment_id") = KeyValue
                        End If
                    Next
                    ds.Tables.Add(ChangesDT2)
                    ' These table names are what the web service receives. The master name is also
                    ' used below to read the saved result back out of ds.
                    ds.Tables(ds.Tables.Count - 1).TableName = "tbl_MstRecruitmentEducation_Temp"
                End If

                If Not (ChangesDT3 Is Nothing) Then
                    For idx = 0 To tbl_MstRecruitmenttrainingexp.Rows.Count - 1
                        If tbl_MstRecruitmenttrainingexp.Rows(idx).RowState = DataRowState.Added Then
                            tbl_MstRecruitmenttrainingexp.Rows(idx).Item("Recruitment_id") = KeyValue
                        End If
                    Next
                    ds.Tables.Add(ChangesDT3)
                    ds.Tables(ds.Tables.Count - 1).TableName = "tbl_MstRecruitmenttrainingexp_Temp"
                End If

                If Not (ChangesDT4 Is Nothing) Then
                    For idx = 0 To tbl_MstRecruitmentfamily.Rows.Count - 1
                        If tbl_MstRecruitmentfamily.Rows(idx).RowState = DataRowState.Added Then
                            tbl_MstRecruitmentfamily.Rows(idx).Item("Recruitment_id") = KeyValue
                        End If
                    Next
                    ds.Tables.Add(ChangesDT4)
                    ds.Tables(ds.Tables.Count - 1).TableName = "tbl_MstRecruitmentfamily_Temp"
                End If

                If Not (ChangesDT5 Is Nothing) Then
                    For idx = 0 To tbl_MstRecruitmentworkexp.Rows.Count - 1
                        If tbl_MstRecruitmentworkexp.Rows(idx).RowState = DataRowState.Added Then
                            tbl_MstRecruitmentworkexp.Rows(idx).Item("Recruitment_id") = KeyValue
                        End If
                    Next
                    ds.Tables.Add(ChangesDT5)
                    ds.Tables(ds.Tables.Count - 1).TableName = "tbl_MstRecruitmentworkexp_Temp"
                End If

                If Not (ChangesDT6 Is Nothing) Then
                    For idx = 0 To tbl_MstRecruitmentrelation.Rows.Count - 1
                        If tbl_MstRecruitmentrelation.Rows(idx).RowState = DataRowState.Added Then
                            tbl_MstRecruitmentrelation.Rows(idx).Item("Recruitment_id") = KeyValue
                        End If
                    Next
                    ds.Tables.Add(ChangesDT6)
                    ds.Tables(ds.Tables.Count - 1).TableName = "tbl_MstRecruitmentrelation_Temp"
                End If

                ' A False return is turned into an exception, so it follows the same error path as
                ' a thrown failure.
                Dim bSucceed As Boolean = wsDataset.uiMstRecruitment_Save(ds, KeyValue, UserName)

                If Not (bSucceed) Then
                    Throw New Exception("Cannot Save Data")
                End If

                ' The temp table is replaced with the returned copy, and AcceptChanges clears its
                ' changed marks. KeyValue is then re-read, so FormAfterSave gets the key as it
                ' came back in ds.
                If Not (ChangesDT Is Nothing) Then
                    tbl_MstRecruitment_Temp.Clear()
                    tbl_MstRecruitment_Temp.Merge(ds.Tables("tbl_MstRecruitment_Temp"))
                    tbl_MstRecruitment_Temp.AcceptChanges()
                    KeyValue = tbl_MstRecruitment_Temp.Rows(0).Item("Recruitment_id")
                End If

                ' RowState was captured before the save. For an Added record, the saved row is
                ' merged into the grid table. For a Modified record, the row at the current
                ' position is removed first, so merging the saved copy does not leave two rows.
                If RowState = DataRowState.Added Then
                    tbl_MstRecruitment.Merge(tbl_MstRecruitment_Temp)
                    Me.BindingContext(tbl_MstRecruitment).Position = Me.BindingContext(tbl_MstRecruitment).Count
                ElseIf RowState = DataRowState.Modified Then
                    row1stpos = Me.BindingContext(tbl_MstRecruitment).Position
                    ' DefaultView(row1stpos) maps the binding position through the view, so the
                    ' row removed is the one shown at that position even when the view is sorted.
                    tbl_MstRecruitment.Rows.Remove(tbl_MstRecruitment.DefaultView(row1stpos).Row)
                    tbl_MstRecruitment.Merge(tbl_MstRecruitment_Temp)
                    Me.BindingContext(tbl_MstRecruitment).Position = Me.BindingContext(tbl_MstRecruitment).Count
                End If
                FormSaveResult = uiBase.FormSaveResult.SaveSuccess
                ' If True always holds, so the confirmation is always shown on success.
                If True Then MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                ' On any failure the local tables keep their pending changes, and the error text
                ' is appended to the message.
                FormSaveResult = uiBase.FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbNewLine & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
            End Try
        Else
            FormSaveResult = uiBase.FormSaveResult.Nochanges
            ' This message is shown when none of the six tables has pending changes.
            If True Then MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' FormAfterSave is raised on every path, with the result set by the success, error or
        ' no-changes branch.
        RaiseEvent FormAfterSave(KeyValue, FormSaveResult)
        Me.Cursor = Cursors.Arrow
    End Function

End Class
