' Drives the project tree grid DgvMstProject on the project master form: it inserts template rows
' as tree nodes, reacts to cell edits by recalculating dates, currency amounts and parent totals,
' and opens lookup dialogs from cell buttons. Every row carries a col_flag of "new" or "update"
' and a col_level depth, and these decide how rows are saved and grouped. Ids come from the shared
' ID_Project counter in Get_ProjectID. Hierarchical codes come from Generate_ID.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid

Partial Public Class uiTrnMaster_Project
    Inherits uiBase

    ''' <summary>
    ''' Inserts a tree node at srow at the given level and fills it from a template DataRow, giving
    ''' it a freshly numbered project id. For a non-root parent, the path is copied from the row
    ''' directly above srow, so a child must be inserted right below a row that holds the parent's
    ''' path; the new path is that path with the new id appended. No return value is assigned, so
    ''' the function returns False.
    ''' </summary>
    Public Function uiTrnMaster_Project_NodeLoadTemplate(ByVal srow As Integer, ByVal parent As String, ByVal drow As DataRow, ByVal level As Integer) As Boolean
        Dim mproject_id, path As String

        ' Each call advances the shared ID_Project counter, so every inserted node uses up the
        ' next id.
        mproject_id = Get_ProjectID()
        If parent = "0" Then
            path = ""
            parent = "0"
        Else
            path = DgvMstProject(srow - 1, col_project_path)
        End If

        DgvMstProject.Rows.InsertNode(srow, level)

        DgvMstProject(srow, col_ID) = mproject_id
        DgvMstProject(srow, col_IDExt) = drow("projecttemplate_idext")
        DgvMstProject(srow, col_project_date) = drow("projecttemplate_date")
        DgvMstProject(srow, col_Name) = drow("projecttemplate_name")
        DgvMstProject(srow, col_project_descr) = drow("projecttemplate_descr")
        DgvMstProject(srow, col_project_createdate) = drow("projecttemplate_createdate")
        DgvMstProject(srow, col_project_createby) = drow("projecttemplate_createby")
        DgvMstProject(srow, col_project_modifydate) = drow("projecttemplate_modifydate")
        DgvMstProject(srow, col_project_modifyby) = drow("projecttemplate_modifyby")
        DgvMstProject(srow, col_project_isclosed) = drow("projecttemplate_isclosed")
        DgvMstProject(srow, col_project_isgroup) = drow("projecttemplate_isgroup")
        ' Start is reset to now and Finish is derived from it and the template duration, so
        ' template dates are not carried over.
        DgvMstProject(srow, col_Start) = Now
        DgvMstProject(srow, col_Duration) = drow("projecttemplate_duration")
        Finish_dateCalculate(srow)
        DgvMstProject(srow, col_project_idr) = drow("projecttemplate_idr")
        ' Column 16 holds the foreign-currency amount; AfterEdit multiplies it by
        ' col_project_foreignrate to fill col_project_idr.
        DgvMstProject(srow, 16) = drow("projecttemplate_foreign")
        DgvMstProject(srow, col_project_foreignrate) = drow("projecttemplate_foreignrate")
        DgvMstProject(srow, col_project_path) = path + mproject_id
        DgvMstProject(srow, col_project_parent) = parent
        DgvMstProject(srow, col_Requirement) = drow("projecttemplate_requirement")
        DgvMstProject(srow, col_project_type) = drow("projecttemplate_type")
        DgvMstProject(srow, col_currency_id) = drow("currency_id")
        DgvMstProject(srow, col_region_id) = drow("region_id")
        DgvMstProject(srow, col_strukturunit_id) = drow("strukturunit_id")
        DgvMstProject(srow, col_channel_id) = drow("channel_id")
        DgvMstProject(srow, col_level) = level
        ' A "new" flag is never overwritten by later edits.
        DgvMstProject(srow, col_flag) = "new"
        DgvMstProject(srow, col_LeadTime) = drow("projecttemplate_interval")
        DgvMstProject(srow, col_Qty) = drow("projecttemplate_qty")
        DgvMstProject(srow, col_Price) = drow("projecttemplate_unitprice")
        DgvMstProject(srow, col_Unit) = drow("projecttemplate_unitid")
        DgvMstProject(srow, col_Progress) = 0
        DgvMstProject(srow, col_ProgressDate) = Now
        DgvMstProject(srow, col_IdrRev1) = drow("projecttemplate_idr_rev1")
        DgvMstProject(srow, col_ForeignRev1) = drow("projecttemplate_foreign_rev1")
        DgvMstProject(srow, col_RateRev1) = drow("projecttemplate_foreignrate_rev1")
        DgvMstProject(srow, col_IdrRev2) = drow("projecttemplate_idr_rev2")
        DgvMstProject(srow, col_ForeignRev2) = drow("projecttemplate_foreign_rev2")
        DgvMstProject(srow, col_RateRev2) = drow("projecttemplate_foreignrate_rev2")
        DgvMstProject(srow, col_Approved) = drow("projecttemplate_isapproved")
        DgvMstProject(srow, col_ProgressDescription) = ""

    End Function

    ''' <summary>
    ''' Reacts to a committed cell edit by recomputing the values that depend on the edited column,
    ''' then updating the row's flag and group status, and finally calling calculate_subtotal for
    ''' the edited column.
    ''' </summary>
    Private Sub DgvMstProject_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles DgvMstProject.AfterEdit
        Dim vflexGrid As C1.Win.C1FlexGrid.C1FlexGrid = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
        Dim mDateAdd As DateTime

        Select Case e.Col
            Case col_Requirement, col_LeadTime
                If vflexGrid(e.Row, col_Requirement) <> "" Then
                    ' The start date is first moved back by the lead time in days before it goes
                    ' to StartdateRequirement; for example, a start of 10 Jan with a lead time of
                    ' 3 passes 7 Jan.
                    mDateAdd = DateAdd(DateInterval.Day, (vflexGrid(e.Row, col_LeadTime) * -1), CDate(vflexGrid(e.Row, col_Start)))
                    vflexGrid(e.Row, col_Start) = StartdateRequirement(mDateAdd, vflexGrid(e.Row, col_Requirement), vflexGrid(e.Row, col_LeadTime))
                    Finish_dateCalculate(e.Row)
                End If
            Case col_Qty, col_Price
                ' This only warns, and the quantity and price stay as entered; a budget of 1,000
                ' with qty 5 at 250 gives 1,250 and triggers the warning.
                If vflexGrid(e.Row, col_project_idr) < (vflexGrid(e.Row, col_Qty) * vflexGrid(e.Row, col_Price)) Then
                    MessageBox.Show(" Total harga melebihi Budget ...", "Warning")
                End If

            ' Editing the finish back-computes the start, and editing start or duration
            ' forward-computes the finish, so the user can fix either end.
            Case col_Finish
                Start_dateCalculate(e.Row)
            Case col_Start, col_Duration
                Finish_dateCalculate(e.Row)

            Case 16, col_project_foreignrate
                ' The IDR amount is the foreign amount times the rate, so 100 at 15,000 gives
                ' 1,500,000; the subtotal call then rolls it up into the parent rows.
                vflexGrid(vflexGrid.Row, col_project_idr) = vflexGrid(vflexGrid.Row, 16) * vflexGrid(vflexGrid.Row, col_project_foreignrate)
                calculate_subtotal(col_project_idr, e.Row, sender)
            Case col_ForeignRev1, col_RateRev1
                vflexGrid(vflexGrid.Row, col_IdrRev1) = vflexGrid(vflexGrid.Row, col_ForeignRev1) * vflexGrid(vflexGrid.Row, col_RateRev1)
                ' In this class calculate_subtotal only handles col_project_idr, so these revision
                ' calls total nothing unless a derived class overrides it.
                calculate_subtotal(col_IdrRev1, e.Row, sender)
            Case col_ForeignRev2, col_RateRev2
                vflexGrid(vflexGrid.Row, col_IdrRev2) = vflexGrid(vflexGrid.Row, col_ForeignRev2) * vflexGrid(vflexGrid.Row, col_RateRev2)
                calculate_subtotal(col_IdrRev2, e.Row, sender)
        End Select

        ' Every edit marks the row as "update". Rows flagged "new" keep that flag.
        If vflexGrid(vflexGrid.Row, col_flag) <> "new" Then
            vflexGrid(vflexGrid.Row, col_flag) = "update"
        End If

        ' A row is a group when the row right below it is one level deeper; the last row has no
        ' row below, so it is never a group.
        If vflexGrid.Rows.Count - 1 > DgvMstProject.Row Then
            If vflexGrid(vflexGrid.Row, col_level) < vflexGrid(vflexGrid.Row + 1, col_level) Then
                vflexGrid(vflexGrid.Row, col_project_isgroup) = True
            Else
                vflexGrid(vflexGrid.Row, col_project_isgroup) = False
            End If
        Else
            vflexGrid(vflexGrid.Row, col_project_isgroup) = False
        End If

        ' This final call only rolls totals up when the user typed directly into col_project_idr.
        calculate_subtotal(e.Col, e.Row, sender)
    End Sub

    ''' <summary>
    ''' Rolls a changed IDR amount up the tree: it sums the rows that share the edited row's parent
    ''' with uiTrnMaster_Project_SumChild, writes that total to the parent through
    ''' uiTrnMaster_Project_SumParent, and then walks toward the root with
    ''' uiTrnMaster_Project_SumRecursive. Other columns fall through the Select, and any exception
    ''' is swallowed without a message.
    ''' </summary>
    Public Overridable Function calculate_subtotal(ByVal mcol As Integer, ByVal mrow As Integer, ByVal sender As Object) As Boolean
        Dim mtotalvalue As Decimal
        Dim mcol_comparer, col_comparer_sum, level As Integer
        Dim mflex As C1.Win.C1FlexGrid.C1FlexGrid

        Dim mprojectparent As String

        Try
            Select Case mcol
                Case col_project_idr
                    mprojectparent = ""
                    mflex = sender
                    col_comparer_sum = col_project_idr
                    mcol_comparer = col_project_parent
                    ' level holds 1 and serves both as the level argument to the helpers and as
                    ' the column index the scan below compares with the parent value.
                    level = 1
                    mprojectparent = mflex.Rows.Item(mrow).Item(mcol_comparer)
                    mtotalvalue = uiTrnMaster_Project_SumChild(mflex, mprojectparent, mcol_comparer, col_comparer_sum)
                    uiTrnMaster_Project_SumParent(mflex, mprojectparent, level, col_comparer_sum, mtotalvalue)

                    ' A parent of "0" marks a top-level row, so there is nothing above it to
                    ' update.
                    If mprojectparent = "0" Then
                        Exit Function
                    End If
                    ' The scan runs forward once; on each row whose column 1 equals the current
                    ' parent, the target switches to that row's own parent and the totals above it
                    ' are recomputed, stopping at "0".
                    For i As Integer = mflex.Rows.Fixed To mflex.Rows.Count - 1
                        If CStr(mflex.Rows.Item(i).Item(level)) = mprojectparent Then
                            mprojectparent = mflex.Rows.Item(i).Item(mcol_comparer)
                            If mprojectparent = "0" Then
                                Exit Function
                            Else
                                uiTrnMaster_Project_SumRecursive(mflex, mprojectparent, level, col_comparer_sum, mcol_comparer)
                            End If
                        End If
                    Next i
            End Select

        Catch ex As Exception
        End Try

    End Function

    Private Sub DgvMstProject_BeforeDoubleClick(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.BeforeMouseDownEventArgs) Handles DgvMstProject.BeforeDoubleClick
        Dim vflexGrid As C1FlexGrid = CType(sender, C1FlexGrid)
        ' Passes the clicked grid's current column to Editable before the double-click edit
        ' begins.
        Editable(vflexGrid.Col)
    End Sub

    Private Sub DgvMstProject_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles DgvMstProject.BeforeRowColChange

    End Sub

    ''' <summary>
    ''' Opens the lookup that matches the clicked column and writes the choice back into the row;
    ''' every branch except col_Progress re-flags a saved row as "update", even when the dialog was
    ''' cancelled. Errors are shown in a message box.
    ''' </summary>
    Private Sub DgvMstProject_CellButtonClick(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles DgvMstProject.CellButtonClick
        Dim msub_id As Integer = 1, mcriteria, id, mname, name_id As String
        Dim mresult As Boolean
        Dim mcol As Collection
        Dim vflexGrid As C1.Win.C1FlexGrid.C1FlexGrid
        Dim tblItem As New DataTable
        Dim TblSearch As New DataTable
        Dim tblMaterial As DataTable = clsDataset.CreateTblTrnMaterialrequestdetil()
        Dim o As Object

        vflexGrid = sender
        mcriteria = ""
        name_id = ""

        Try
            Select Case e.Col
                Case col_Name
                    o = Open_Prod_Item()

                    If Not o Is Nothing Then
                        mcol = o
                        tblItem = CType(mcol("tblItem"), DataTable)
                        ' Only the first row of the returned item table is used.
                        vflexGrid(e.Row, col_Name) = tblItem.Rows(0).Item("iteminventory_name")
                    End If
                    If vflexGrid(e.Row, col_flag) <> "new" Then
                        vflexGrid(e.Row, col_flag) = "update"
                    End If

                Case col_RequirementName
                    Dim requirement As String = DgvMstProject(e.Row, col_Requirement)
                    Dim requirementname As String = DgvMstProject(e.Row, e.Col)

                    ' The dialog edits both values in place and gives back the originals on
                    ' cancel, so writing them back is harmless when nothing was chosen.
                    dlgRequirement_Open(requirement, requirementname)
                    vflexGrid(e.Row, col_Requirement) = requirement
                    vflexGrid(e.Row, e.Col) = requirementname
                    If vflexGrid(e.Row, col_flag) <> "new" Then
                        vflexGrid(e.Row, col_flag) = "update"
                    End If
                    If vflexGrid(e.Row, col_Requirement) <> "" Then
                        ' Unlike AfterEdit, the current start date goes to StartdateRequirement as
                        ' is, without subtracting the lead time first.
                        vflexGrid(e.Row, col_Start) = StartdateRequirement(vflexGrid(e.Row, col_Start), vflexGrid(e.Row, col_Requirement), vflexGrid(e.Row, col_LeadTime))
                    End If
                    Finish_dateCalculate(e.Row)
                Case col_Progress
                    Dim projectid As String = CStr(vflexGrid.Item(e.Row, col_ID))
                    Load_ProjectProgress(projectid)
                Case col_currency_id
                    ' Looks up currencies through adm03_MstCurrency_Select filtered by the current
                    ' user, with an empty channel; the format string holds column and caption
                    ' pairs separated by "|". An empty id leaves the current currency unchanged.
                    mresult = dlg_Open(id, mname, "adm03_MstCurrency_Select", "username='" + UserName + "'", _
                    "currency_id,Currency|currency_name,Name", "")
                    If mresult Then
                        If id <> "" Then
                            vflexGrid(e.Row, col_currency_id) = id
                        End If
                    End If
                    If vflexGrid(e.Row, col_flag) <> "new" Then
                        vflexGrid(e.Row, col_flag) = "update"
                    End If
                Case Else
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the requirement picker scoped to the project id in obj_Project_id, the current
    ''' requirement and the channel. On a result, the ByRef arguments receive the "requirement" and
    ''' "requirementname" entries; otherwise they keep the values they came in with. The return
    ''' value is never assigned.
    ''' </summary>
    Private Function dlgRequirement_Open(ByRef requirement As String, ByRef requirementname As String) As Boolean
        Dim dlg As New dlgRequirement(DSN)
        Dim o As Object
        Dim mcol As New Collection
        Dim vrequirement, vrequirementname As String

        vrequirement = requirement
        vrequirementname = requirementname
        dlg.ShowInTaskbar = False
        dlg.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        dlg.MinimizeBox = False
        dlg.MaximizeBox = False
        dlg.dlgSetDataProject_id(obj_Project_id.Text)
        dlg.dlgSetDataRequirement(requirement)
        dlg.dlgSetChannelid(_CHANNEL)
        o = dlg.OpenDialog(Me)

        If Not o Is Nothing Then
            mcol = o
            requirement = mcol("requirement")
            requirementname = mcol("requirementname")
        Else
            requirement = vrequirement
            requirementname = vrequirementname
        End If
    End Function

    Private Sub btnStandard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsavetemplate.Click
        uiTrnMaster_Project_SaveTemplate()
    End Sub

    ''' <summary>
    ''' On the first call, while ID_Project is empty, reads the next id from cp_Project_ID for the
    ''' channel; later calls increment it in memory without going back to the database. An empty
    ''' result leaves ID_Project empty, so the next call queries again. Errors are shown and then
    ''' rethrown.
    ''' </summary>
    Public Function Get_ProjectID() As String
        Dim tbl As New DataTable
        Dim mresult As String


        Try
            If ID_Project = "" Then
                DataFill(tbl, "cp_Project_ID", "", _CHANNEL)
                If tbl.Rows.Count > 0 Then
                    ID_Project = clsUtil.IsDbNull(tbl.Rows(0).Item("projectid"), "")
                Else
                    ID_Project = ""
                End If
            Else
                ' An id is a two-character prefix plus an 11-digit zero-padded counter:
                ' "AB00000000041" gives 41 + 1 = 42, which is padded to "0000000000042", cut to
                ' "00000000042", and rejoined as "AB00000000042". Ids shorter than 11 characters
                ' fail in Substring, and counters beyond Integer range overflow in CInt.
                mresult = "00000000000" + "" + CStr(CInt(ID_Project.Substring(Len(ID_Project) - 11, 11)) + 1)
                ID_Project = ID_Project.Substring(0, 2) + mresult.Substring(Len(mresult) - 11, 11)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Get Project ID")
            Throw
        End Try
        Return ID_Project
    End Function

    ''' <summary>
    ''' Builds a 13-character hierarchical code where each level adds two digits. A root, or the
    ''' first row of a near-empty grid, gets all zeros; a child of rowparent gets the parent's
    ''' prefix, the next free two-digit sibling number and zero padding. The parent value read at
    ''' the start is always replaced below.
    ''' </summary>
    Public Function Generate_ID(ByVal rowparent As Integer) As String
        Dim mresult As String
        Dim mvalue As Integer
        Dim mflex As C1FlexGrid = DgvMstProject
        Dim mparent As String = mflex(mflex.Row, col_project_parent)
        mvalue = 0
        Dim mparent_level As Integer
        Dim mstringfirst As String = ""
        'Determine parent
        If mflex.Rows.Count < 2 Then
            mparent = "0000000000000"
            mparent_level = 0
        Else
            If rowparent = 0 Then
                mparent = "0000000000000"
                mparent_level = 0
            Else
                mparent_level = mflex(rowparent, col_level)
                mparent = mflex(rowparent, 1)
                mresult = CDbl(Mid(mflex(rowparent, 1), mparent_level + 2 - 1, mparent_level + 2)) + 1
                ' For a parent at level L, the prefix is the first L*2 characters of its column 1
                ' code.
                mstringfirst = Mid(mparent, 1, mparent_level * 2)

                ' Scans the rows after the parent until one at the parent's level or shallower
                ' appears; each direct child raises mvalue above the number read from it. The
                ' slice starts at position L+1 and is L+2 characters wide, but only its last two
                ' digits survive below. For example, a level-1 parent "0300000000000" with
                ' children "0301000000000" and "0302000000000" gives the slices 301 and 302,
                ' mvalue ends at 303, and the new code is "0303000000000".
                For i As Integer = rowparent To mflex.Rows.Count - 2
                    If mparent_level + 1 = mflex(i + 1, col_level) Then
                        mparent = mflex(i + 1, 1)
                        If mvalue <= CInt(Mid(mparent, mparent_level + 2 - 1, mparent_level + 2)) Then
                            mvalue = CDbl(Mid(mparent, mparent_level + 2 - 1, mparent_level + 2)) + 1
                        End If
                        mstringfirst = Mid(mparent, 1, mparent_level * 2)
                    End If
                    If mparent_level + 1 > mflex(i + 1, col_level) Then
                        Exit For
                    End If
                Next

                ' With no children, the first child number is 01.
                If mvalue = 0 Then
                    mvalue = CInt("01")
                End If
                ' Padding with "00" and keeping the last two characters gives a two-digit segment,
                ' so 3 becomes "03"; a value of 100 or more keeps only its last two digits.
                mresult = "00" + CStr(mvalue)

                mparent = Mid(mstringfirst + Mid(mresult, Len(mresult) - 1, Len(mresult)) + "0000000000000", 1, 13)
            End If
        End If

        Return mparent
    End Function

    ''' <summary>
    ''' Shows the inventory item picker filtered by _ITEMINVENTORYTYPE and _ITEMINVENTORYSUBTYPE and
    ''' returns its result unchanged. CellButtonClick treats Nothing as a cancel and otherwise
    ''' expects a Collection holding a "tblItem" DataTable.
    ''' </summary>
    Friend Function Open_Prod_Item() As Object
        Dim fDLg As New dlgSelect_ItemInventory
        Dim o As Object

        fDLg.StartPosition = FormStartPosition.CenterScreen
        fDLg.ShowInTaskbar = False
        fDLg.dlgSetData(_ITEMINVENTORYTYPE, _ITEMINVENTORYSUBTYPE)
        o = fDLg.OpenDialog(Me, Me, "")
        Return o
    End Function

    ''' <summary>
    ''' Configures the generic lookup dialog with a stored procedure, filter criteria, a column
    ''' format and a channel. On a selection it copies the second and third items of the returned
    ''' Collection into id and name. It returns False on cancel or on any exception, leaving both
    ''' ByRef arguments unchanged.
    ''' </summary>
    Private Function dlg_Open(ByRef id As String, ByRef name As String, ByVal storeprocedure As String, ByVal criteria As String, ByVal formatstring As String, ByVal channel_id As String) As Boolean
        Dim odlg As New dlg
        Dim o As Object
        Dim mcol As New Collection

        Try
            odlg.ShowInTaskbar = False
            odlg.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            odlg.MinimizeBox = False
            odlg.MaximizeBox = False
            odlg.dlgSetChannelid(channel_id)
            odlg.dlgSetStoreProcedure(storeprocedure)
            odlg.dlgSetCriteria(criteria)
            odlg.dlgSetFormatString(formatstring)

            o = odlg.OpenDialog(Me, Me, "")
            If Not o Is Nothing Then
                mcol = o
                id = mcol(2)
                name = mcol(3)
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

End Class
