' Deletes the grid's current project row together with the run of rows directly below it whose
' level is greater than its own, that is, its subtree. Before removing them, it copies each of
' those rows field by field into tbl_MstProject_delete. Once the rows are gone, it calls
' SortIndex_Parent with the deleted row's parent id and -1. It then sets the group flag on the row
' the grid's cursor now points at, based on whether the next row is deeper, and marks that row for
' update unless it is new.
Partial Public Class uiTrnMaster_Project
    Inherits uiBase

#Region "Function"
    ''' <summary>
    ''' Works only on DgvMstProject.Row, the grid's current row. It reads no other input to choose
    ''' what to delete, and the return value is never assigned.
    ''' </summary>
    Public Function uiTrnMaster_Project_NodeDelete(ByVal level As Integer) As Boolean

        Dim idxchild As Integer, dr As DataRow, parentId As String
        Dim level_cur As Integer, i As Integer

        ' A larger level number means a deeper node. Rows with a level greater than this one are
        ' treated as descendants of the current row.
        level_cur = CInt(DgvMstProject(DgvMstProject.Row, col_level))

        'hapus node mulai dari row sampai node yang levelnya <= 

        'tentukan row terakhir
        idxchild = 0

        ' The parent is read here, before any rows are removed, because the current row is gone by
        ' the time SortIndex_Parent is called.
        parentId = CStr(DgvMstProject(DgvMstProject.Row, col_project_parent))

        With DgvMstProject
            ' Finds the index of the last descendant. For example, with Row=3 at level 1 and rows
            ' 4, 5 and 6 at levels 2, 3 and 1, idxchild becomes 4 and then 5, and the loop stops
            ' at row 6, so idxchild is 5.
            For i = .Row + 1 To .Rows.Count - 1

                ' A row at the same or a shallower level ends the subtree.
                If level_cur >= CInt(DgvMstProject(i, col_level)) Then
                    If idxchild <> 0 Then Exit For
                    ' If the very first following row ends the subtree, the current row has no
                    ' children and idxchild is set to Row itself. If the current row is the last
                    ' row, the loop body never runs and idxchild stays 0.
                    idxchild = .Row : Exit For
                Else
                    ' Each deeper row pushes the end of the subtree down to include it.
                    idxchild = i
                End If

            Next i
        End With
        ' Copies rows Row through idxchild, which is idxchild-Row+1 rows (3 rows, from 3 to 5, in
        ' the example above). When idxchild is 0 and Row is above 0, the upper bound is negative
        ' and nothing is copied here.
        For i = 0 To idxchild - DgvMstProject.Row
            dr = tbl_MstProject_delete.NewRow
            With DgvMstProject
                ' The plain numbers 0 to 9 and 16 are fixed column positions in the grid. The
                ' other columns are read through the col_ constants, so moving grid columns
                ' requires changing both the numbers and the constants.
                dr("project_id") = clsUtil.IsDbNull(.Item(.Row + i, 1), "")
                dr("project_idext") = clsUtil.IsDbNull(.Item(.Row + i, 3), "")
                dr("project_date") = clsUtil.IsDbNull(.Item(.Row + i, 2), DBNull.Value)
                dr("project_name") = clsUtil.IsDbNull(.Item(.Row + i, 0), "")
                dr("project_descr") = clsUtil.IsDbNull(.Item(.Row + i, 4), "")
                dr("project_createdate") = clsUtil.IsDbNull(.Item(.Row + i, 5), Now)
                dr("project_createby") = clsUtil.IsDbNull(.Item(.Row + i, 6), "")
                dr("project_modifydate") = clsUtil.IsDbNull(.Item(.Row + i, 7), DBNull.Value)
                dr("project_modifyby") = clsUtil.IsDbNull(.Item(.Row + i, 8), "")
                dr("project_isclosed") = clsUtil.IsDbNull(.Item(.Row + i, 9), 0)
                dr("project_isgroup") = clsUtil.IsDbNull(.Item(.Row + i, col_project_isgroup), 0)
                dr("project_datestart") = clsUtil.IsDbNull(.Item(.Row + i, col_Start), DBNull.Value)
                dr("project_duration") = clsUtil.IsDbNull(.Item(.Row + i, col_Duration), 0)
                dr("project_idr") = clsUtil.IsDbNull(.Item(.Row + i, col_project_idr), 0)
                dr("project_foreign") = clsUtil.IsDbNull(.Item(.Row + i, 16), 0)
                dr("project_foreignrate") = clsUtil.IsDbNull(.Item(.Row + i, col_project_foreignrate), 0)
                dr("project_path") = clsUtil.IsDbNull(.Item(.Row + i, col_project_path), "")
                dr("project_parent") = clsUtil.IsDbNull(.Item(.Row + i, col_project_parent), "")
                dr("project_requirement") = clsUtil.IsDbNull(.Item(.Row + i, col_Requirement), "")
                dr("project_type") = clsUtil.IsDbNull(.Item(.Row + i, col_project_type), "")
                dr("currency_id") = clsUtil.IsDbNull(.Item(.Row + i, col_currency_id), "")
                dr("region_id") = clsUtil.IsDbNull(.Item(.Row + i, col_region_id), "")
                dr("strukturunit_id") = clsUtil.IsDbNull(.Item(.Row + i, col_strukturunit_id), "")
                dr("channel_id") = clsUtil.IsDbNull(.Item(.Row + i, col_channel_id), "")

                dr("project_interval") = clsUtil.IsDbNull(.Item(.Row + i, col_LeadTime), 0)
                dr("project_qty") = clsUtil.IsDbNull(.Item(.Row + i, col_Qty), 0)
                dr("project_unitprice") = clsUtil.IsDbNull(.Item(.Row + i, col_Price), 0)
                dr("project_unitid") = clsUtil.IsDbNull(.Item(.Row + i, col_Unit), "")
                dr("projectprogress_percentage") = clsUtil.IsDbNull(.Item(.Row + i, col_Progress), 0)
                dr("projectprogress_date") = clsUtil.IsDbNull(.Item(.Row + i, col_ProgressDate), DBNull.Value)
                dr("project_idr_rev1") = clsUtil.IsDbNull(.Item(.Row + i, col_IdrRev1), 0)
                dr("project_foreign_rev1") = clsUtil.IsDbNull(.Item(.Row + i, col_ForeignRev1), 0)
                dr("project_foreignrate_rev1") = clsUtil.IsDbNull(.Item(.Row + i, col_RateRev1), 0)

                dr("project_idr_rev2") = clsUtil.IsDbNull(.Item(.Row + i, col_IdrRev2), 0)
                dr("project_foreign_rev2") = clsUtil.IsDbNull(.Item(.Row + i, col_ForeignRev2), 0)
                dr("project_foreignrate_rev2") = clsUtil.IsDbNull(.Item(.Row + i, col_RateRev2), 0)

                dr("project_isapproved") = clsUtil.IsDbNull(.Item(.Row + i, col_Approved), 0)
            End With
            ' Each staged row is added to the delete table before the grid rows are removed, while
            ' their cell values can still be read.
            tbl_MstProject_delete.Rows.Add(dr)
        Next i

        ' idxchild is 0 when the current row was the last row of the grid. In that case this block
        ' stages the last row, which is the current row.
        If idxchild = 0 Then
            dr = tbl_MstProject_delete.NewRow
            With DgvMstProject
                dr("project_id") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, 1), "")
                dr("project_idext") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, 3), "")
                dr("project_date") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, 2), DBNull.Value)
                dr("project_name") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, 0), "")
                dr("project_descr") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, 4), "")
                dr("project_createdate") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, 5), Now)
                dr("project_createby") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, 6), "")
                dr("project_modifydate") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, 7), DBNull.Value)
                dr("project_modifyby") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, 8), "")
                dr("project_isclosed") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, 9), 0)
                dr("project_isgroup") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, col_project_isgroup), 0)
                dr("project_datestart") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, col_Start), DBNull.Value)
                dr("project_duration") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, col_Duration), 0)
                dr("project_idr") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, col_project_idr), 0)
                dr("project_foreign") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, 16), 0)
                dr("project_foreignrate") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, col_project_foreignrate), 0)
                dr("project_path") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, col_project_path), "")
                dr("project_parent") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, col_project_parent), "")
                dr("project_requirement") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, col_Requirement), "")
                dr("project_type") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, col_project_type), "")
                dr("currency_id") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, col_currency_id), "0")
                dr("region_id") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, col_region_id), "")
                dr("strukturunit_id") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, col_strukturunit_id), "")
                dr("channel_id") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, col_channel_id), "")
                dr("project_interval") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, col_LeadTime), 0)
                dr("project_qty") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, col_Qty), 0)
                dr("project_unitprice") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, col_Price), 0)
                dr("project_unitid") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, col_Unit), "")

                dr("projectprogress_percentage") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, col_Progress), 0)
                dr("projectprogress_date") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, col_ProgressDate), DBNull.Value)

                dr("project_idr_rev1") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, col_IdrRev1), 0)
                dr("project_foreign_rev1") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, col_ForeignRev1), 0)
                dr("project_foreignrate_rev1") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, col_RateRev1), 0)

                dr("project_idr_rev2") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, col_IdrRev2), 0)
                dr("project_foreign_rev2") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, col_ForeignRev2), 0)
                dr("project_foreignrate_rev2") = clsUtil.IsDbNull(.Item(.Rows.Count - 1, col_RateRev2), 0)

                dr("project_isapproved") = .Item(.Rows.Count - 1, col_Approved)
            End With
            tbl_MstProject_delete.Rows.Add(dr)
        End If
        ' A subtree with children is removed in one call. For example, RemoveRange(3, 5-3+1)
        ' removes rows 3, 4 and 5.
        If idxchild > DgvMstProject.Row Then
            DgvMstProject.Rows.RemoveRange(DgvMstProject.Row, idxchild - DgvMstProject.Row + 1)
        ElseIf idxchild = 0 Or idxchild = DgvMstProject.Row Then
            DgvMstProject.Rows.Remove(DgvMstProject.Row)
        End If
        ' Skipped when the parent id is "0", which this code treats as having no parent.
        If parentId <> "0" Then SortIndex_Parent(parentId, -1)

        ' After the removal, DgvMstProject.Row refers to whichever row the grid's cursor now
        ' points at. That row's group flag may need recomputing because its children may have
        ' changed. Row 0 is left untouched.
        If DgvMstProject.Row > 0 Then
            ' If a row follows, the current row is a group exactly when that next row has a deeper
            ' level.
            If DgvMstProject.Rows.Count - 1 > DgvMstProject.Row Then
                If DgvMstProject(DgvMstProject.Row, col_level) < DgvMstProject(DgvMstProject.Row + 1, col_level) Then
                    DgvMstProject(DgvMstProject.Row, col_project_isgroup) = True
                Else
                    DgvMstProject(DgvMstProject.Row, col_project_isgroup) = False
                End If
            Else
                ' The last row cannot have children, so it is never marked as a group.
                DgvMstProject(DgvMstProject.Row, col_project_isgroup) = False
            End If
            ' Rows flagged "new" keep that flag. Any other row is flagged "update" so that its
            ' changed group flag is recorded.
            If DgvMstProject(DgvMstProject.Row, col_flag) <> "new" Then
                DgvMstProject(DgvMstProject.Row, col_flag) = "update"
            End If
        End If

    End Function

#End Region

End Class
