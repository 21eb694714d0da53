' Adds tree handling, printing and lookups to the project master form, whose grid DgvMstProject
' holds projects linked by a parent column and a dotted path column. The summing methods roll a
' summary column up the tree: SumChild totals one parent's children, SumParent writes that total
' onto the parent, and SumRecursive repeats this toward the root, stopping at parent "0".
' RowUpGrid moves a row, together with the rows under it, above its previous sibling, and both the
' up and down buttons go through it. Every grid edit here marks a row "update" unless its flag is
' already "new".
Partial Public Class uiTrnMaster_Project
    Inherits uiBase

    ''' <summary>
    ''' Signatures for the form's event hooks; the ones taking id pass it ByRef, so a handler can
    ''' replace the id the caller goes on to use.
    ''' </summary>
    Private Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)
    Private Delegate Sub FormAfterOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterRetriveEventHandler()
    Private Delegate Sub FormAfterSaveEventHandler()
    Private Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    Private Delegate Sub FormBeforeNewEventHandler()
    Private Delegate Sub FormBeforeOpenRowEventHandler(ByRef id As Object)
    Private Delegate Sub FormBeforeSaveEventHandler(ByRef id As Object)

    ''' <summary>
    ''' Returns whatever the template dialog returns, untyped; btnrestoretemplate_Click treats a
    ''' non-Nothing result as a Collection holding "projecttemplate_id".
    ''' </summary>
    Private Function dlgTemplate_Open()
        Dim newDlg As New dlg_template
        newDlg.StartPosition = FormStartPosition.CenterScreen
        newDlg.ShowInTaskbar = False
        newDlg.dlgSetChannelid(_CHANNEL)
        Dim retval = newDlg.OpenDialog(Me, Me, "")
        Return retval
    End Function
    ''' <summary>
    ''' Recomputes parent_id's total from its direct children, stores it on parent_id's own row,
    ''' then looks up that row's parent and recurses, so each ancestor up to the root is recomputed
    ''' in turn. Ends early with the default False when a parent of "0" is reached.
    ''' </summary>
    Friend Function uiTrnMaster_Project_SumRecursive(ByVal obj As C1.Win.C1FlexGrid.C1FlexGrid, ByVal parent_id As String, ByVal colID As Integer, ByVal colSummary As Integer, ByVal colParent As Integer) As Boolean
        Dim i As Integer
        Dim tParentId As String
        Dim tChild As Decimal
        Dim tChildId As String
        tParentId = ""
        tChild = uiTrnMaster_Project_SumChild(obj, parent_id, colParent, colSummary)
        uiTrnMaster_Project_SumParent(obj, parent_id, colID, colSummary, tChild)
        ' "0" is the root marker, so there is no row above to update.
        If parent_id = "0" Then Exit Function
        For i = obj.Rows.Fixed To obj.Rows.Count - 1
            If CStr(obj.Rows(i).Item(colID)) = parent_id Then
                ' parent_id is overwritten with the grandparent id, which becomes the next level
                ' to total.
                parent_id = obj.Rows(i).Item(colParent)
                If parent_id = "0" Then Exit Function
                uiTrnMaster_Project_SumRecursive(obj, parent_id, colID, colSummary, colParent)
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Writes the precomputed child total onto every row whose id equals parent, replacing the old
    ''' value rather than adding to it.
    ''' </summary>
    Friend Function uiTrnMaster_Project_SumParent(ByVal obj As C1.Win.C1FlexGrid.C1FlexGrid, ByVal parent As String, ByVal colID As Integer, ByVal colSummary As Integer, ByVal __tChild As Decimal) As Boolean
        Dim i As Integer
        For i = obj.Rows.Fixed To obj.Rows.Count - 1
            If parent = obj.Rows(i).Item(colID) Then
                obj.Rows(i).Item(colSummary) = __tChild
                ' Rows still flagged "new" keep that flag, so they are not demoted to updates.
                If obj.Rows(i).Item(col_flag) <> "new" Then obj.Rows(i).Item(col_flag) = "update"
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Adds up colSummary over all rows whose parent column equals parent; with children of 10 and
    ''' 5 under parent "7", it returns 15. With no children it returns 0.
    ''' </summary>
    Friend Function uiTrnMaster_Project_SumChild(ByVal obj As C1.Win.C1FlexGrid.C1FlexGrid, ByVal parent As String, ByVal colParent As Integer, ByVal colSummary As Integer) As Decimal
        Dim tChild As Decimal
        Dim i As Integer
        For i = obj.Rows.Fixed To obj.Rows.Count - 1
            If parent = obj.Rows(i).Item(colParent) Then
                tChild = tChild + obj.Rows(i).Item(colSummary)
            End If
        Next
        Return tChild
    End Function


    ''' <summary>
    ''' Loads every progress record for the project into a table and shows it in the selection
    ''' dialog. Always returns True; load or dialog errors only show a message box.
    ''' </summary>
    Private Function Load_ProjectProgress(ByVal project_id As String) As Boolean
        Dim objProjectProgress As New dlgSelect_ProjectProgress
        Dim retval
        Dim dtProjectProgress As New DataTable
        Dim FilterBy As String = ""
        ' Single quotes are doubled so the id cannot break out of the quoted filter literal.
        FilterBy = "A.project_id = '" & Replace(project_id, "'", "''") & "'"
        dtProjectProgress.Clear()
        Try
            DataFill(dtProjectProgress, "bgt03_MstProjectProgress_SelectAll", FilterBy, _CHANNEL)
            objProjectProgress.StartPosition = FormStartPosition.CenterScreen
            objProjectProgress.ShowInTaskbar = False
            retval = objProjectProgress.OpenDialog(dtProjectProgress, Me, Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Despite its name, this runs on the text box's TextChanged, so setting
    ''' obj_Strukturunit_id.Text from code, as the lookup button does, also lands here. The value
    ''' goes into grid row 1, the first row after one fixed header row.
    ''' </summary>
    Private Sub Cbo_Strukturunit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Strukturunit_id.TextChanged
        If DgvMstProject.Rows.Count > 1 Then
            DgvMstProject.Item(1, col_strukturunit_id) = obj_Strukturunit_id.Text
            If DgvMstProject.Item(1, col_flag) <> "new" Then DgvMstProject.Item(1, col_flag) = "update"
        End If
    End Sub

    Private Sub btnUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUP.Click
        Dim __parent As String = DgvMstProject.Rows(DgvMstProject.Row).Item(col_project_parent)
        RowUpGrid(DgvMstProject, DgvMstProject.Row)
    End Sub
    Private Sub btnDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDown.Click
        Dim __parent As String = DgvMstProject.Rows(DgvMstProject.Row).Item(col_project_parent)
        Dim i As Integer
        ' Looks below the current row for the next sibling and moves that sibling up, so the
        ' current row ends up one sibling lower. Nothing happens when no later sibling exists.
        For i = DgvMstProject.Row + 1 To DgvMstProject.Rows.Count - 1
            If DgvMstProject.Item(i, col_project_parent) = __parent Then
                RowUpGrid(DgvMstProject, i)
                Exit Sub
            End If
        Next
    End Sub
    Private Function RowUpGrid(ByVal obj As C1.Win.C1FlexGrid.C1FlexGrid, ByVal index As Integer) As Boolean
        Dim __row As DataRow
        Dim __project_path As String
        Dim __parent As String = obj.Rows(index).Item(col_project_parent)
        Dim __projectpath_current As String = obj.Rows(index).Item(col_project_path)
        Dim i As Integer
        Dim t As String
        Dim __step As Integer
        Dim __step_total As Integer
        ' Counts the row and the following rows whose path starts with its path, up to the first
        ' row that does not, so descendants travel with it. For example, index 5 with path "1.2"
        ' and rows 6 and 7 under it gives 3.
        For i = index To obj.Rows.Count - 1
            If Mid(obj.Rows(i).Item(col_project_path), 1, Len(__projectpath_current)) = __projectpath_current Then
                __step_total = __step_total + 1
            Else
                Exit For
            End If
        Next
        ' Walks back from index - 1 to the nearest row with the same parent, which is the previous
        ' sibling. For example, index 5 with its block of 3 and a sibling at row 3 moves rows 5 to
        ' 7 so they start at row 3.
        For __step = 1 To index
            i = index - __step
            If obj.Item(i, col_project_parent) = __parent Then
                ' The two rows swap their col_IDExt values so that this value follows the new
                ' order; both rows are then flagged so the change is kept.
                t = obj.Item(index, col_IDExt)
                obj.Item(index, col_IDExt) = obj.Item(i, col_IDExt)
                obj.Item(i, col_IDExt) = t
                If obj.Item(index, col_flag) <> "new" Then obj.Item(index, col_flag) = "update"
                If obj.Item(i, col_flag) <> "new" Then obj.Item(i, col_flag) = "update"
                obj.Rows.MoveRange(index, __step_total, i)
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Prints or previews the current project through a report class loaded by reflection from the
    ''' server's BG03PRN.ZIP, falling back to the local PrnMain when loading fails. Returns no
    ''' value, so callers get False.
    ''' </summary>
    Private Function uiTrnProject_Print(ByVal preview As Boolean) As Boolean
        Dim tabMain As FlatTabControl.FlatTabControl = ftabMain
        Dim ObjFrmPrint As New Microsoft.Reporting.WinForms.ReportViewer
        Dim FileReport As String = ""
        Dim objRpt As Object = Nothing
        Dim tReportfileName As String = ""
        Dim lLoad As Boolean = False
        Dim __Project_id As String = DgvMstProject.Item(DgvMstProject.Row, col_ID)
        ' The external load is tried only while ObjPrintForm is unset; once it is set, objRpt
        ' stays Nothing and every call builds a fresh PrnMain.
        If ObjPrintForm Is Nothing Then
            FileReport = DLLServer & "/BG03PRN.ZIP"
            Try
                Dim asy As System.Reflection.Assembly
                Dim asyFile As System.Reflection.Assembly
                tReportfileName = "BG03PRN.PrnMain"
                asyFile = System.Reflection.Assembly.LoadFrom(FileReport)
                asy = asyFile
                objRpt = asy.CreateInstance(tReportfileName)
                ' lLoad is True only when the assembly loaded and the named type was created.
                lLoad = Not objRpt Is Nothing
            Catch ex As Exception
                lLoad = False
            End Try
        End If
        Dim obj As Object = If(objRpt Is Nothing And Not lLoad, New clsPrintForm(), objRpt)
        Dim SelectedRowCollection As DataGridViewSelectedRowCollection = Nothing
        If preview = True Then
            If objRpt Is Nothing And Not lLoad Then
                ObjPrintForm = New PrnMain
                ObjPrintForm.Prepare(Me, __Project_id)
                ObjPrintForm.PreviewDocuments()
            Else
                obj = objRpt
                ' obj is typed Object, so Prepare and the print calls are late bound and resolved
                ' on the loaded type at run time.
                obj.Prepare(Me, __Project_id)
                obj.PreviewDocuments()
            End If
        Else
            If objRpt Is Nothing And Not lLoad Then
                ObjPrintForm = New PrnMain
                ObjPrintForm.Prepare(Me, __Project_id)
                ObjPrintForm.PrintDocuments()
            Else
                obj = objRpt
                obj.Prepare(Me, __Project_id)
                obj.PrintDocuments()
            End If
        End If
    End Function

    ''' <summary>
    ''' Copies the chosen template and its sub-templates into the grid, under the current row or as
    ''' a root when the grid holds only its header row.
    ''' </summary>
    Private Sub btnrestoretemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrestoretemplate.Click
        Dim project_id As String = ""
        Dim projectVtemplate As New DataTable
        Dim tdv As New DataView
        Dim parentdefault As String
        Dim parentlevel As Integer
        Dim parentaccount As String = ""
        Dim nextRow As Integer
        Dim dlgvalue
        Try

            dlgvalue = dlgTemplate_Open()
            If Not dlgvalue Is Nothing Then
                Dim col As Collection = dlgvalue
                project_id = col("projecttemplate_id")
            End If

            ' All templates are loaded, so recursive_Template finds the children. The view is
            ' narrowed to the chosen one.
            DataFill(projectVtemplate, "bgt03_MstProjectTemplate_Select", "", "")
            projectVtemplate.DefaultView.RowFilter = String.Format("projecttemplate_id='{0}'", project_id)
            tdv = projectVtemplate.DefaultView
            For i As Integer = 0 To tdv.Count - 1
                Dim row As DataRow

                ' An empty grid inserts at root level with parent "0"; otherwise the template goes
                ' one level below the current row and right after it.
                If DgvMstProject.Rows.Count < 2 Then
                    parentlevel = 0
                    parentaccount = "0"
                    nextRow = 0
                Else
                    parentlevel = DgvMstProject.Item(DgvMstProject.Row, col_level) + 1
                    parentaccount = DgvMstProject.Item(DgvMstProject.Row, col_ID)
                    ' nextRow keeps its previous value and adds the current row index again on
                    ' each pass. Starting from 0 with the current row at 3, the first pass inserts
                    ' at row 4.
                    nextRow = nextRow + DgvMstProject.Row
                End If
                row = tdv.Item(i).Row
                nextRow = nextRow + 1
                uiTrnMaster_Project_NodeLoadTemplate(nextRow, parentaccount, row, parentlevel)
                ' Children are found by template id in the full table, not in the filtered view.
                recursive_Template(nextRow, tdv.Item(i).Item("projecttemplate_id"), projectVtemplate, parentlevel)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DgvMstProject_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvMstProject.Click

    End Sub

    ''' <summary>
    ''' On a confirmed pick, setting the id text also fires the TextChanged handler, which copies
    ''' the id into the grid.
    ''' </summary>
    Private Sub obj_btn_strukturunittarget_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_btn_strukturunittarget.Click
        Dim tmpresult As Boolean
        Dim tmp_id_contents As String = ""
        Dim tmp_name_contents As String = ""
        Dim tmp_returnfields As String = ""
        Dim tmp_wherefilter As String = ""
        ' The columns argument pairs a field with its caption, as field,caption, and separates the
        ' pairs with "|".
        tmpresult = dlg_Open(tmp_id_contents, tmp_name_contents, "adm03_MstStrukturunit_Select", tmp_wherefilter, "strukturunit_id,StrukturUnit|strukturunit_name,Name", "")
        If tmpresult = True Then
            obj_Strukturunit_id.Text = tmp_id_contents
            obj_Strukturunit_name.Text = tmp_name_contents
        End If
    End Sub

    Private Sub obj_btn_project_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_btn_project.Click
        Dim tmpresult As Boolean
        Dim tmp_id_contents As String = ""
        Dim tmp_name_contents As String = ""
        Dim tmp_returnfields As String = ""
        ' Only root projects, those whose parent is '0', are offered for selection.
        Dim tmp_wherefilter As String = "project_parent='0'"
        tmpresult = dlg_Open(tmp_id_contents, tmp_name_contents, "bgt03_MstProject_Select", tmp_wherefilter, "project_id,Project ID|project_name,Name", _CHANNEL)
        If tmpresult = True Then
            obj_Project_id.Text = tmp_id_contents
            obj_Project_name.Text = tmp_name_contents
        End If
    End Sub


End Class
