' Supplies the toolbar handlers and the load and save routines for a project tree edited in the
' C1FlexGrid DgvMstProject. Retrieve fills tbl_MstProject through DataFill and filters it to the
' project typed in obj_Project_id. It then lays each matching row into the grid as a level-0 node
' and calls recursive with its project_id, tracking the next grid row in the shared row field.
' Edited rows are marked in the col_flag column. Save sends rows flagged "new" or "update" to
' wsDataset, runs the deletions queued in tbl_MstProject_delete, then clears every flag. Grid row
' 0 is the header, so the data loops start at row 1.
Imports C1.Win.C1FlexGrid

Partial Public Class uiTrnMaster_Project
    Inherits GALREZA.uiBase

#Region "var"
  ''' <summary>
  ''' Raised at the end of a retrieve, and only when the whole load finishes without an exception.
  ''' </summary>
  Event FormAfterRetrive As FormAfterRetriveEventHandler

  'Constant Column
#End Region

#Region "Toolbar Implementation"
  ''' <summary>
  ''' The wait cursor covers the print call, and the boolean result comes from the base handler.
  ''' </summary>
  Public Overrides Function btnPrintPreview_Click() As Boolean
    Me.Cursor = Cursors.WaitCursor
    uiTrnProject_Print(True)
    Me.Cursor = Cursors.Arrow
    Return MyBase.btnPrintPreview_Click()
  End Function


    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    ''' <summary>
    ''' The new node goes one level below the selected row. For example, if row 3 has col_level 2, a
    ''' level-3 node is inserted relative to row 3. If the grid holds only the header row, the
    ''' selection is moved to row 0 and the level stays 0.
    ''' </summary>
    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Dim currentlevel As Integer = 0
        If DgvMstProject.Row <= 1 Then
            If DgvMstProject.Rows.Count < 2 Then
                DgvMstProject.Row = 0
            Else
                currentlevel = CInt(DgvMstProject.Item(DgvMstProject.Row, col_level) + 1)
            End If
        Else
            currentlevel = CInt(DgvMstProject.Item(DgvMstProject.Row, col_level) + 1)
        End If
        ' The result is taken from the base first-record handler, not from the insert.
        uiTrnMaster_Project_NodeInsert(currentlevel, "", DgvMstProject.Row)
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiTrnMaster_Project_NodeDelete(1)
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function


    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function


    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnNext_Click()
    End Function


    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function
#End Region

#Region "Function and Metod"

    ''' <summary>
    ''' Only col_ID is locked. Any other column passed in leaves the editing settings unchanged.
    ''' </summary>
    Public Overridable Sub Editable(ByVal col As Integer)
        Select Case col
            Case col_ID
                DgvMstProject.Cols(col_ID).AllowEditing = False
        End Select
    End Sub

    ''' <summary>
    ''' Group rows get bold Tahoma 8 and other rows regular Tahoma 8. Both kinds keep a white
    ''' background.
    ''' </summary>
    Public Overridable Sub SetColorGroup(ByVal mrow As Integer)
        If DgvMstProject.Item(mrow, col_project_isgroup) = True Then
            ' StyleNew gives the row its own style before Style.Font is set on the next line, so
            ' the font change applies to this row only.
            DgvMstProject.Rows(mrow).StyleNew.BackColor = Color.White
            DgvMstProject.Rows(mrow).Style.Font = New Font("Tahoma", 8, FontStyle.Bold)
        Else
            DgvMstProject.Rows(mrow).StyleNew.BackColor = Color.White
            DgvMstProject.Rows(mrow).Style.Font = New Font("Tahoma", 8, FontStyle.Regular)
        End If
    End Sub

#End Region

#Region "Private Function"
    ''' <summary>
    ''' Adding AnchorStyles values with += only works because each flag is distinct and added once.
    ''' The tab control ends up anchored to all four sides.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        'Set the initial layout for tab control
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill
        DgvMstProject.Dock = DockStyle.Fill
        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = False
    End Function

    ''' <summary>
    ''' Raises FormBeforeNew before clearing, so handlers still see the old data.
    ''' </summary>
    Private Function uiTrnMaster_Project_NewData() As Boolean
        RaiseEvent FormBeforeNew()
        tbl_MstProject.Clear()
        ' Cuts the grid back to its header row.
        DgvMstProject.Rows.Count = 1
        obj_Project_id.Text = ""
    End Function

    ''' <summary>
    ''' Every call starts from an empty grid and empty tables, including the pending-delete list.
    ''' Deletions queued before a reload are therefore dropped.
    ''' </summary>
    Friend Function uiTrnMaster_Project_Retrieve() As Boolean
        Dim projectid As String = ""
        Dim dr As DataRow
        Dim dv As New DataView
        tbl_MstProject_delete.Clear()
        tbl_MstProject.Clear()
        DgvMstProject.Clear()
        format_DgvTree()
        ' With no project id, the method stops here and leaves the grid empty.
        If obj_Project_id.Text = "" Then
            Exit Function
        End If
        Try
            ' projectid is still "" when passed here. The rows are narrowed to one project by the
            ' RowFilter below.
            DataFill(tbl_MstProject, "bgt03_MstProjectProgress_Select", projectid, cboSearchChannel.SelectedValue)
            ' Single quotes are doubled so that an id containing a quote stays a valid filter
            ' literal.
            tbl_MstProject.DefaultView.RowFilter = " project_id='" & Replace(obj_Project_id.Text, "'", "''") & "'"
            dv = tbl_MstProject.DefaultView
            ' row is the class-level cursor for the next grid row. It starts at 1, below the
            ' header.
            row = 1
            For i As Integer = 0 To dv.Count - 1 Step 1
                dr = dv(i).Row
                ' Status, approval and unit are read from dv(0), so each pass sets the same values
                ' from the first filtered row.
                Project_Status = dv(0)("project_isclosed")
                Project_isapproved = dv(0)("project_isapproved")
                obj_Strukturunit_id.Text = dv(0)("strukturunit_id")

                obj_isapproved.Checked = Project_isapproved
                ' Values outside 0–3 leave the label unchanged. For example, 2 gives "Closed |
                ' Closed | Open".
                Select Case CInt(dv(0)("project_isclosed"))
                    Case 0
                        lbclose.Text = "Status Budget : Open | N/A | N/A"
                    Case 1
                        lbclose.Text = "Status Budget : Closed | Open | N/A"
                    Case 2
                        lbclose.Text = "Status Budget : Closed | Closed | Open"
                    Case 3
                        lbclose.Text = "Status Budget : Closed | Closed | Closed"
                End Select

                ' Each filtered row is loaded at level 0, styled by its group flag, and then row
                ' is advanced before recursive runs for its project_id.
                uiTrnMaster_Project_NodeLoad(dr, 0)
                DgvMstProject.Rows(row).Height = col_region_id
                SetColorGroup(row)
                row += 1
                recursive(dv(i)("project_id"), tbl_MstProject, 0)
                DgvMstProject.Tree.Show(0)
            Next
            RaiseEvent FormAfterRetrive()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Only rows flagged "new" or "update" are sent. Rows without a flag are skipped even if their
    ''' cells differ from the database.
    ''' </summary>
    Private Function uiTrnMaster_Project_Save() As Boolean
        Dim dtupdate As DataTable = CreateTblMstProject()
        Dim currrow As DataRow
        Dim i, j As Integer
        Dim projectid As String
        Dim iStop As Boolean
        Dim ds As New DataSet
        projectid = ""
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeSave("")
        Try
            With DgvMstProject
                For j = 1 To DgvMstProject.Rows.Count - 1
                    If DgvMstProject.Item(j, col_flag) = "new" Or DgvMstProject.Item(j, col_flag) = "update" Then

                        currrow = dtupdate.NewRow

                        ' Each cell is passed to clsUtil.IsDbNull together with a fallback value
                        ' chosen per column, such as "", 0, Now() or DBNull.Value.
                        currrow("project_id") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_ID), "")
                        currrow("project_idext") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_IDExt), 1)
                        currrow("project_date") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_project_date), DBNull.Value)
                        currrow("project_name") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_Name), "")
                        currrow("project_descr") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_project_descr), "")
                        currrow("project_createdate") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_project_createdate), Now())
                        currrow("project_createby") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_project_createby), "")
                        currrow("project_modifydate") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_project_modifydate), DBNull.Value)
                        currrow("project_modifyby") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_project_modifyby), "")
                        currrow("project_isclosed") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_project_isclosed), 0)
                        currrow("project_isgroup") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_project_isgroup), 0)
                        currrow("project_datestart") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_Start), DBNull.Value)
                        currrow("project_weight") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_project_weight), DBNull.Value)
                        currrow("project_duration") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_Duration), 0)
                        currrow("project_idr") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_project_idr), 0)
                        currrow("project_foreign") = clsUtil.IsDbNull(DgvMstProject.Item(j, 16), 0)
                        currrow("project_foreignrate") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_project_foreignrate), 0)
                        currrow("project_path") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_project_path), "")
                        currrow("project_parent") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_project_parent), "")
                        currrow("project_requirement") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_Requirement), "")
                        currrow("project_type") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_project_type), "")
                        currrow("currency_id") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_currency_id), "0")
                        currrow("region_id") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_region_id), "")
                        ' The unit comes from the header text box, so every saved row gets the
                        ' same strukturunit_id.
                        currrow("strukturunit_id") = obj_Strukturunit_id.Text
                        currrow("channel_id") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_channel_id), "")
                        currrow("project_interval") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_LeadTime), 0)
                        currrow("project_qty") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_Qty), 0)
                        currrow("project_unitprice") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_Price), 0)
                        currrow("project_unitid") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_Unit), "")
                        currrow("projectprogress_percentage") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_Progress), 0)
                        ' When the progress date is empty, the fallback is the row's project_date
                        ' cell.
                        currrow("projectprogress_date") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_ProgressDate), DgvMstProject.Item(j, col_project_date))
                        currrow("project_idr_rev1") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_IdrRev1), 0)
                        currrow("project_foreign_rev1") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_ForeignRev1), 0)
                        currrow("project_foreignrate_rev1") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_RateRev1), 0)
                        currrow("project_idr_rev2") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_IdrRev2), 0)
                        currrow("project_foreign_rev2") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_ForeignRev2), 0)
                        currrow("project_foreignrate_rev2") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_RateRev2), 0)
                        currrow("project_isapproved") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_Approved), 0)
                        currrow("projectprogress_descr") = clsUtil.IsDbNull(DgvMstProject.Item(j, col_ProgressDescription), 0)
                        dtupdate.Rows.Add(currrow)
                        ' Rows.Add leaves the row in the Added state. AcceptChanges makes it
                        ' Unchanged, because SetAdded and SetModified only accept Unchanged rows.
                        ' The explicit state then tells the receiver whether to insert or update.
                        currrow.AcceptChanges()
                        If (DgvMstProject.Item(j, col_flag) = "new") Then
                            currrow.SetAdded()
                        ElseIf (DgvMstProject.Item(j, col_flag) = "update") Then
                            currrow.SetModified()
                        End If
                    End If
                Next
            End With

            ' Queued deletions run one id at a time, before the master save call.
            For i = 0 To tbl_MstProject_delete.Rows.Count - 1 Step 1
                uiTrnMaster_Project_DeleteRow(tbl_MstProject_delete.Rows(i)("project_id"))
            Next

            ds.Tables.Add(dtupdate)

            ' A False result is turned into an exception so that it reaches the same error message
            ' as other failures.
            iStop = wsDataset.uiTrnMaster_Project_SaveMaster(projectid, ds, UserName, UserNameweb, UserPassword)
            If Not iStop Then
                Throw New Exception("Cannot Save Data")
            End If
            ' tbl_MstProject_Temp is accepted and then merged into tbl_MstProject, and the binding
            ' position is moved to Count.
            tbl_MstProject_Temp.AcceptChanges()

            Dim posNow As Integer
            posNow = Me.BindingContext(tbl_MstProject).Position
            tbl_MstProject.Merge(tbl_MstProject_Temp)
            Me.BindingContext(tbl_MstProject).Position = Me.BindingContext(tbl_MstProject).Count
            ' Flags are cleared only after a successful save. After a failure they stay set, and
            ' the next save resends the same rows.
            For i = 1 To DgvMstProject.Rows.Count - 1
                DgvMstProject.Item(i, col_flag) = ""
            Next
            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try
        ' FormAfterSave and the cursor reset run after the Try block, so they happen whether or
        ' not the save succeeded.
        RaiseEvent FormAfterSave()
        Me.Cursor = Cursors.Arrow
    End Function

#End Region

End Class
