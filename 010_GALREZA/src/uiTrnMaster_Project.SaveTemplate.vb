' Copies the project grid's rows into a new template table and passes it, with an open connection
' and transaction, to the same-named overload that writes it. The transaction is committed when
' nothing throws and rolled back otherwise. FormBeforeSave and FormAfterSave bracket the work, and
' the wait cursor stays on until the end. The overload's result is returned, or False when an
' error is caught.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class uiTrnMaster_Project
    Inherits uiBase

    Private Function uiTrnMaster_Project_SaveTemplate() As Boolean
        Dim Cnn As New OleDbConnection(DSN)
        Dim Trans As OleDbTransaction

        Dim tblTemplate As DataTable = CreateTblMstProjectTemplate()
        Dim rTemplate As DataRow

        Dim i As Integer
        Dim Saved As Boolean

        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeSave("")

        Try
            Cnn.Open()
            ' If opening or starting the transaction fails, the connection is closed, the cursor
            ' restored and the exception rethrown, so FormAfterSave is not raised in that case.
            Trans = Cnn.BeginTransaction
        Catch
            Cnn.Close()
            Me.Cursor = Cursors.Arrow
            Throw
        End Try

        Try
            With DgvMstProject
                ' The loop starts at 1, so grid row 0 is skipped and the last row is included; a
                ' grid with one row or none leaves the table empty.
                For i = 1 To .Rows.Count - 1
                    rTemplate = tblTemplate.NewRow
                    ' Fixed cell indices (0 to 9 and 16) are mixed with named column constants, so
                    ' changing the grid's column order changes what lands in each field.
                    rTemplate("projecttemplate_id") = clsUtil.IsDbNull(.Item(i, 1), "")
                    rTemplate("projecttemplate_idext") = clsUtil.IsDbNull(.Item(i, 3), 1)
                    rTemplate("projecttemplate_date") = clsUtil.IsDbNull(.Item(i, 2), DBNull.Value)
                    rTemplate("projecttemplate_name") = clsUtil.IsDbNull(.Item(i, 0), "")
                    rTemplate("projecttemplate_descr") = clsUtil.IsDbNull(.Item(i, 4), "")
                    rTemplate("projecttemplate_createdate") = clsUtil.IsDbNull(.Item(i, 5), Now)
                    rTemplate("projecttemplate_createby") = clsUtil.IsDbNull(.Item(i, 6), "")
                    rTemplate("projecttemplate_modifydate") = clsUtil.IsDbNull(.Item(i, 7), DBNull.Value)
                    rTemplate("projecttemplate_modifyby") = clsUtil.IsDbNull(.Item(i, 8), "")
                    rTemplate("projecttemplate_isclosed") = clsUtil.IsDbNull(.Item(i, 9), 0)
                    rTemplate("projecttemplate_isgroup") = clsUtil.IsDbNull(.Item(i, col_project_isgroup), 0)
                    rTemplate("projecttemplate_datestart") = clsUtil.IsDbNull(.Item(i, col_Start), DBNull.Value)
                    rTemplate("projecttemplate_duration") = clsUtil.IsDbNull(.Item(i, col_Duration), 0)
                    rTemplate("projecttemplate_idr") = clsUtil.IsDbNull(.Item(i, col_project_idr), 0)
                    rTemplate("projecttemplate_foreign") = clsUtil.IsDbNull(.Item(i, 16), 0)
                    rTemplate("projecttemplate_foreignrate") = clsUtil.IsDbNull(.Item(i, col_project_foreignrate), 0)
                    rTemplate("projecttemplate_path") = clsUtil.IsDbNull(.Item(i, col_project_path), "")
                    rTemplate("projecttemplate_parent") = clsUtil.IsDbNull(.Item(i, col_project_parent), "")
                    rTemplate("projecttemplate_requirement") = clsUtil.IsDbNull(.Item(i, col_Requirement), "")
                    rTemplate("projecttemplate_type") = clsUtil.IsDbNull(.Item(i, col_project_type), "")
                    rTemplate("currency_id") = clsUtil.IsDbNull(.Item(i, col_currency_id), "0")
                    rTemplate("region_id") = clsUtil.IsDbNull(.Item(i, col_region_id), "")
                    ' This value comes from the form's text box, not the grid, so every row gets
                    ' the same value.
                    rTemplate("strukturunit_id") = obj_Strukturunit_id.Text
                    rTemplate("channel_id") = clsUtil.IsDbNull(.Item(i, col_channel_id), "")
                    rTemplate("projecttemplate_interval") = clsUtil.IsDbNull(.Item(i, col_LeadTime), 0)
                    rTemplate("projecttemplate_qty") = clsUtil.IsDbNull(.Item(i, col_Qty), 0)
                    rTemplate("projecttemplate_unitprice") = clsUtil.IsDbNull(.Item(i, col_Price), 0)
                    rTemplate("projecttemplate_unitid") = clsUtil.IsDbNull(.Item(i, col_Unit), "")
                    rTemplate("projectprogress_percentage") = clsUtil.IsDbNull(.Item(i, col_Progress), 0)
                    ' The fallback here is the cell at column 2, the same one mapped to
                    ' projecttemplate_date above, rather than a constant.
                    rTemplate("projectprogress_date") = clsUtil.IsDbNull(.Item(i, col_ProgressDate), .Item(i, 2))
                    rTemplate("projecttemplate_idr_rev1") = clsUtil.IsDbNull(.Item(i, col_IdrRev1), 0)
                    rTemplate("projecttemplate_foreign_rev1") = clsUtil.IsDbNull(.Item(i, col_ForeignRev1), 0)
                    rTemplate("projecttemplate_foreignrate_rev1") = clsUtil.IsDbNull(.Item(i, col_RateRev1), 0)
                    rTemplate("projecttemplate_idr_rev2") = clsUtil.IsDbNull(.Item(i, col_IdrRev2), 0)
                    rTemplate("projecttemplate_foreign_rev2") = clsUtil.IsDbNull(.Item(i, col_ForeignRev2), 0)
                    rTemplate("projecttemplate_foreignrate_rev2") = clsUtil.IsDbNull(.Item(i, col_RateRev2), 0)
                    rTemplate("projecttemplate_isapproved") = clsUtil.IsDbNull(.Item(i, col_Approved), 0)
                    rTemplate("projectprogress_descr") = clsUtil.IsDbNull(.Item(i, col_ProgressDescription), 0)
                    tblTemplate.Rows.Add(rTemplate)
                    ' SetAdded only works on an Unchanged row, so AcceptChanges first moves the
                    ' row out of the Added state that Rows.Add gave it, and SetAdded then returns
                    ' it to Added.
                    rTemplate.AcceptChanges()
                    rTemplate.SetAdded()
                Next
            End With

            ' Any exception from the overload skips the commit and reaches the Catch below.
            Saved = uiTrnMaster_Project_SaveTemplate(Cnn, Trans, tblTemplate)

            ' The commit is reached whenever the overload does not throw, even if it returned
            ' False.
            Trans.Commit()

            MessageBox.Show("Template Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' Errors while reading the grid also land here, and Saved then stays False.
            Trans.Rollback()
            MessageBox.Show("Template Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cnn.Close()
        End Try

        ' Raised after both a committed and a rolled-back save, but not after a failed open.
        RaiseEvent FormAfterSave()

        Me.Cursor = Cursors.Arrow

        Return Saved
    End Function

End Class
