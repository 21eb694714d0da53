' Builds and maintains a project tree in the DgvMstProject grid. Each row is a node carrying its
' ID, parent ID, path, level, dates, amounts and a change flag. Stored rows enter depth-first
' through recursive, or recursive_Template for template rows; each call filters a DataTable by
' parent and places every child directly before its own subtree. NodeInsert adds one blank node
' below the current row, while recursive and NodeLoad share the class-level row counter, which
' recursive advances per node. The date helpers keep Start, Duration and Finish consistent and
' mark the current row as "update".
Imports GALREZA.ModTable
Imports GALREZA.ModFunction
Imports GALREZA.ModConstanta
Imports GALREZA.ModFixedAsset

Partial Public Class uiTrnMaster_Project
    Inherits GALREZA.uiBase

#Region " Public Variable "

#End Region

#Region " Constanta "
    'kolom


#End Region

#Region " NodeInsert "
    ''' <summary>
    ''' Inserts a new child node directly below the grid's current row at the given level, fills it
    ''' with defaults and makes it the current row. rowparent is the grid row of the parent; 0 means
    ''' a top-level node, stored with parent "0" and an empty path prefix. The function never sets a
    ''' return value, so it returns False.
    ''' </summary>
    Public Function uiTrnMaster_Project_NodeInsert(ByVal level As Integer, ByVal project_name As String, ByVal rowparent As Integer) As Boolean


        Dim rowselect As Integer
        Dim projectid, parent As String
        parent = ""
        projectid = ""
        Dim rowcount As Integer = DgvMstProject.Rows.Count - 1
        rowselect = DgvMstProject.Row + 1
        DgvMstProject.Rows.InsertNode(DgvMstProject.Row + 1, level)

        rowcount = DgvMstProject.Rows.Count - 1
        rowselect = DgvMstProject.Row + 1

        ' Read before the rowparent check so that a non-root parent's ID is used; for rowparent 0
        ' it is replaced by "0" below.
        parent = DgvMstProject(rowparent, col_ID)

        If rowparent = 0 Then
            projectid = ""
            parent = "0"
        Else
            ' The parent's path becomes the prefix of the new node's path; for example, parent
            ' path "P1" and new ID "P7" give "P1P7" further down.
            projectid = DgvMstProject(rowparent, col_project_path)
        End If

        ' After the insert a row exists at Row+1, so this moves the current row onto the new node,
        ' and every write that follows goes to DgvMstProject.Row.
        If rowcount >= rowselect Then
            DgvMstProject.Rows(DgvMstProject.Row + 1).Height = 30
            DgvMstProject.Row = DgvMstProject.Row + 1
        End If

        DgvMstProject(DgvMstProject.Row, col_ID) = ""
        DgvMstProject(DgvMstProject.Row, col_IDExt) = ""
        DgvMstProject(DgvMstProject.Row, col_project_date) = Now
        DgvMstProject(DgvMstProject.Row, col_Name) = project_name
        DgvMstProject(DgvMstProject.Row, col_project_descr) = ""
        DgvMstProject(DgvMstProject.Row, col_project_createdate) = Now
        DgvMstProject(DgvMstProject.Row, col_project_createby) = ""
        DgvMstProject(DgvMstProject.Row, col_project_modifydate) = Now
        DgvMstProject(DgvMstProject.Row, col_project_modifyby) = ""
        DgvMstProject(DgvMstProject.Row, col_project_isclosed) = 0
        DgvMstProject(DgvMstProject.Row, col_project_isgroup) = 0
        DgvMstProject(DgvMstProject.Row, col_Start) = Now
        DgvMstProject(DgvMstProject.Row, col_Duration) = 0
        DgvMstProject(DgvMstProject.Row, col_Finish) = Now
        DgvMstProject(DgvMstProject.Row, col_project_idr) = 0 'cost
        DgvMstProject(DgvMstProject.Row, 16) = 0
        DgvMstProject(DgvMstProject.Row, col_project_foreignrate) = 1
        DgvMstProject(DgvMstProject.Row, col_project_path) = projectid
        DgvMstProject(DgvMstProject.Row, col_project_parent) = parent

        DgvMstProject(DgvMstProject.Row, col_Requirement) = ""
        DgvMstProject(DgvMstProject.Row, col_project_type) = ""

        DgvMstProject(DgvMstProject.Row, col_currency_id) = Domestic_Currency
        DgvMstProject(DgvMstProject.Row, col_region_id) = ""
        DgvMstProject(DgvMstProject.Row, col_strukturunit_id) = ""
        DgvMstProject(DgvMstProject.Row, col_channel_id) = _CHANNEL
        DgvMstProject(DgvMstProject.Row, col_level) = level
        DgvMstProject(DgvMstProject.Row, col_flag) = "new"

        DgvMstProject(DgvMstProject.Row, col_LeadTime) = 0
        ' Marks the parent as a group at once; the check at the end recomputes the flag from the
        ' row that follows the parent.
        If rowparent > 0 Then DgvMstProject(rowparent, col_project_isgroup) = True
        DgvMstProject(DgvMstProject.Row, col_Qty) = 0
        DgvMstProject(DgvMstProject.Row, col_Price) = 0
        DgvMstProject(DgvMstProject.Row, col_Unit) = ""
        DgvMstProject(DgvMstProject.Row, col_Progress) = 0
        DgvMstProject(DgvMstProject.Row, col_ProgressDate) = Now
        DgvMstProject(DgvMstProject.Row, col_IdrRev1) = 0
        DgvMstProject(DgvMstProject.Row, col_ForeignRev1) = 0 'foreign
        DgvMstProject(DgvMstProject.Row, col_RateRev1) = 0

        DgvMstProject(DgvMstProject.Row, col_IdrRev2) = 0
        DgvMstProject(DgvMstProject.Row, col_ForeignRev2) = 0 'foreign
        DgvMstProject(DgvMstProject.Row, col_RateRev2) = 0
        DgvMstProject(DgvMstProject.Row, col_Approved) = 0

        ' The real ID is assigned only after the defaults, so col_ID is briefly empty; the path is
        ' then rebuilt as parent path plus this ID.
        Dim id As String = Get_ProjectID()
        DgvMstProject(DgvMstProject.Row, col_ID) = id
        DgvMstProject(DgvMstProject.Row, col_project_path) = projectid & id
        DgvMstProject(DgvMstProject.Row, col_IDExt) = 0
        DgvMstProject(DgvMstProject.Row, col_flag) = "new"

        ' Adds 1 to the value in column 3 for each row from the new row downward that has this
        ' parent, the new row included.
        SortIndex_Parent(parent, 1)

        ' A parent stays a group only if the row right after it is deeper; if the parent is the
        ' last row it is set to False. Tree.Show then expands the outline to the new node's level.
        If rowparent > 0 Then
            If DgvMstProject.Rows.Count - 1 > rowparent Then
                If DgvMstProject(rowparent, col_level) < DgvMstProject(rowparent + 1, col_level) Then
                    DgvMstProject(rowparent, col_project_isgroup) = True
                Else
                    DgvMstProject(rowparent, col_project_isgroup) = False

                End If
            Else
                DgvMstProject(rowparent, col_project_isgroup) = False
            End If
            DgvMstProject.Tree.Show(level)
        End If
    End Function
#End Region

#Region " Recursive "
    ''' <summary>
    ''' Loads the children of parent from tbl into the grid depth-first, starting at the shared row
    ''' counter, each child at level+1 and followed at once by its own subtree. Example: parent "0"
    ''' loads root nodes at level 1, each followed by its children at level 2. It returns True once
    ''' the children are placed.
    ''' </summary>
    Function recursive(ByVal parent As String, ByVal tbl As DataTable, ByVal level As Integer) As Boolean

        Dim i As Integer
        Dim code As String = ""

        Dim node As New TreeNode
        Dim dr As DataRow
        Dim dv As DataView
        Dim lvl As Integer = 0
        ' The filter sits on the table's shared DefaultView, so the recursive call below gets
        ' tbl.Copy; filtering the same table would change dv while this loop still iterates it.
        tbl.DefaultView.RowFilter = "project_parent='" & parent & "' "
        dv = tbl.DefaultView
        For i = 0 To dv.Count - 1
            lvl = level + 1
            dr = dv(i).Row

            uiTrnMaster_Project_NodeLoad(dr, lvl)

            DgvMstProject.Rows(row).Height = 30
            SetColorGroup(row)
            ' Advances the shared counter so the next node, whether child or sibling, lands on the
            ' following grid row.
            row = row + 1
            recursive(dv(i).Item("project_id"), tbl.Copy, lvl)
            DgvMstProject.Tree.Show(lvl)
        Next i
        Return True
    End Function
#End Region

#Region " recursive_Template "
    ''' <summary>
    ''' Works like recursive but for template rows keyed by projecttemplate_parent, and is
    ''' positioned by srow passed down instead of the shared counter. Each child in one call is
    ''' loaded at srow+1, and NodeLoadTemplate does the insert.
    ''' </summary>
    Function recursive_Template(ByVal srow As Integer, ByVal parent As String, ByVal tbl As DataTable, ByVal level As Integer) As Boolean

        Dim i As Integer
        Dim code As String = ""

        Dim node As New TreeNode
        Dim dr As DataRow
        Dim dv As DataView
        Dim lvl As Integer = 0
        srow = srow + 1

        tbl.DefaultView.RowFilter = "projecttemplate_parent='" & parent & "' "
        dv = tbl.DefaultView
        For i = 0 To dv.Count - 1
            lvl = level + 1
            dr = dv(i).Row
            ' The parent ID comes from the grid row just above the insert position, not from the
            ' template, so children attach to IDs already placed in the grid.
            parent = DgvMstProject(srow - 1, col_ID)
            uiTrnMaster_Project_NodeLoadTemplate(srow, parent, dr, lvl)

            DgvMstProject.Rows(srow).Height = 30
            SetColorGroup(srow)

            ' The next call adds 1 to srow, so this child's descendants are placed starting one
            ' row below it.
            recursive_Template(srow, dv(i).Item("projecttemplate_id"), tbl.Copy, lvl)
            DgvMstProject.Tree.Show(lvl)
        Next i
        Return True
    End Function
#End Region

#Region " SortIndex Detail "
    ''' <summary>
    ''' Adds variabel to column 3 of each row, from the current row to the last, whose parent equals
    ''' parent; rows above the current row are left unchanged. Example: sibling values 2 and 3
    ''' become 3 and 4 with variabel 1. No return value is set.
    ''' </summary>
    Function SortIndex_Parent(ByVal parent As String, ByVal variabel As Integer) As Boolean
        Dim i, ii As Integer
        With DgvMstProject
            ii = 0

            For i = .Row To .Rows.Count - 1

                If .Item(i, col_project_parent) = parent Then
                    .Item(i, 3) = .Item(i, 3) + variabel
                End If

            Next i
        End With


    End Function
#End Region

#Region " Finish_dateCalculate "
    ''' <summary>
    ''' Sets Finish to Start plus Duration whole days on row srow; for example, Start 1 March with
    ''' Duration 5 gives 6 March. The flag is read and written on the current grid row, not on srow,
    ''' and a "new" row keeps "new".
    ''' </summary>
    Function Finish_dateCalculate(ByVal srow As Integer) As Boolean
        Dim datas As Date = DgvMstProject(srow, col_Start)
        datas = DateAdd(DateInterval.Day, CInt(DgvMstProject(srow, col_Duration)), datas)

        If DgvMstProject(DgvMstProject.Row, col_flag) <> "new" Then
            DgvMstProject(DgvMstProject.Row, col_flag) = "update"
        End If
        DgvMstProject(srow, col_Finish) = datas
    End Function
#End Region

#Region " Start_dateCalculate "
    ''' <summary>
    ''' Inverse of Finish_dateCalculate: Start becomes Finish minus Duration days, so Finish 6 March
    ''' with Duration 5 gives 1 March. The flag is handled the same way.
    ''' </summary>
    Function Start_dateCalculate(ByVal srow As Integer) As Boolean
        Dim datas As Date = DgvMstProject(srow, col_Finish)
        datas = DateAdd(DateInterval.Day, CInt(DgvMstProject(srow, col_Duration)) * -1, datas)
        If DgvMstProject(DgvMstProject.Row, col_flag) <> "new" Then
            DgvMstProject(DgvMstProject.Row, col_flag) = "update"
        End If
        DgvMstProject(srow, col_Start) = datas
    End Function
#End Region

#Region " StartdateRequirement "
    ''' <summary>
    ''' Returns a prerequisite's start date plus days. requirement is a semicolon-separated list of
    ''' node IDs, and each grid row from 1 is checked against every ID, so the last matching row in
    ''' grid order sets the date. Example: "A;B" with B below A and days 2 yields B's Start plus 2
    ''' days. With no match, the passed date is simply shifted by days.
    ''' </summary>
    Function StartdateRequirement(ByVal sStarddate As Date, ByVal requirement As String, ByVal days As Integer) As Date
        Dim alines() As String
        alines = Split(requirement, ";")

        ' Any exception is swallowed and the date is returned as it stood, which skips the days
        ' offset if the failure came before it.
        Try
            For icols As Integer = 1 To DgvMstProject.Rows.Count - 1
                For i As Integer = 0 To alines.Length - 1
                    If DgvMstProject(icols, col_ID) = alines(i) Then
                        sStarddate = DgvMstProject(icols, col_Start)
                    End If
                Next i
            Next


            sStarddate = DateAdd(DateInterval.Day, days, sStarddate)
        Catch ex As Exception

        End Try
        Return sStarddate
    End Function
#End Region

#Region " uiTrnMaster_Project_NodeLoad "
    ''' <summary>
    ''' Inserts one grid node at the shared row position and copies a loaded data row into it,
    ''' column by column. The flag is set to empty, unlike the "new" and "update" values the other
    ''' methods write, and the level comes from the caller rather than from the data.
    ''' </summary>
    Function uiTrnMaster_Project_NodeLoad(ByVal drow As DataRow, ByVal level As Integer) As Boolean


        DgvMstProject.Rows.InsertNode(row, level)

        DgvMstProject(row, col_ID) = drow("project_id")
        DgvMstProject(row, col_IDExt) = drow("project_idext")
        DgvMstProject(row, col_project_date) = drow("project_date")
        DgvMstProject(row, col_Name) = drow("project_name")
        DgvMstProject(row, col_project_descr) = drow("project_descr")
        DgvMstProject(row, col_project_createdate) = drow("project_createdate")
        DgvMstProject(row, col_project_createby) = drow("project_createby")
        DgvMstProject(row, col_project_modifydate) = drow("project_modifydate")
        DgvMstProject(row, col_project_modifyby) = drow("project_modifyby")
        DgvMstProject(row, col_project_isclosed) = drow("project_isclosed")
        DgvMstProject(row, col_project_isgroup) = drow("project_isgroup")
        DgvMstProject(row, col_Start) = drow("project_datestart")
        DgvMstProject(row, col_Duration) = drow("project_duration")
        DgvMstProject(row, col_Finish) = drow("project_datefinish")
        DgvMstProject(row, col_project_idr) = drow("project_idr")  'cost
        ' Column 16 is written by index and receives project_foreign here, while NodeInsert fills
        ' the same column with 0.
        DgvMstProject(row, 16) = drow("project_foreign")
        DgvMstProject(row, col_project_foreignrate) = drow("project_foreignrate")
        DgvMstProject(row, col_project_path) = drow("project_path")
        DgvMstProject(row, col_project_parent) = drow("project_parent")
        DgvMstProject(row, col_Requirement) = drow("project_requirement")
        DgvMstProject(row, col_project_type) = drow("project_type")
        DgvMstProject(row, col_currency_id) = drow("currency_id")
        DgvMstProject(row, col_region_id) = drow("region_id")
        DgvMstProject(row, col_strukturunit_id) = drow("strukturunit_id")
        DgvMstProject(row, col_channel_id) = drow("channel_id")
        DgvMstProject(row, col_level) = level
        DgvMstProject(row, col_flag) = ""
        DgvMstProject(row, col_LeadTime) = drow("project_interval")
        DgvMstProject(row, col_Qty) = drow("project_qty")
        DgvMstProject(row, col_Price) = drow("project_unitprice")
        DgvMstProject(row, col_Unit) = drow("project_unitid")
        DgvMstProject(row, col_Progress) = drow("projectprogress_percentage")
        DgvMstProject(row, col_ProgressDate) = drow("projectprogress_date")
        DgvMstProject(row, col_IdrRev1) = drow("project_idr_rev1")
        DgvMstProject(row, col_ForeignRev1) = drow("project_foreign_rev1") 'foreign
        DgvMstProject(row, col_RateRev1) = drow("project_foreignrate_rev1")

        DgvMstProject(row, col_IdrRev2) = drow("project_idr_rev2")
        DgvMstProject(row, col_ForeignRev2) = drow("project_foreign_rev2") 'foreign
        DgvMstProject(row, col_RateRev2) = drow("project_foreignrate_rev2")
        DgvMstProject(row, col_Approved) = drow("project_isapproved")

        DgvMstProject(row, col_ProgressDescription) = drow("projectprogress_descr")
        DgvMstProject(row, col_RequirementName) = drow("requirement_name")
        DgvMstProject(row, col_project_weight) = drow("project_weight")

    End Function
#End Region

End Class
