' Presents the project hierarchy for one channel as an outline in a C1FlexGrid so the user can
' tick which projects count as requirements, and hands the ticked ids and names back to the
' caller. A caller creates the dialog with a DSN, passes the root project id, the current
' requirement string (ids joined by semicolons) and the channel through the three setter
' functions, then calls OpenDialog. Loading fills a DataTable through the owner and writes the
' root row into the grid, then its descendants depth-first. Every row whose id appears in the
' requirement string starts ticked and shaded. The close button joins the ticked rows back into
' the same semicolon format, while cancel returns without setting a result.
Imports C1.Win.C1FlexGrid

Public Class dlgRequirement
    Inherits dlgBase

    Const ConstEnableAccruedButton As Boolean = False
    Private mDSN As String
    Private mDataFiller As clsDataFiller
    Private myOwner As IWin32Window
    Private mChannel_id As String
    Private mproject_id As String
    Private mRequirement As String
    ''' <summary>
    ''' Requirement ids split from mRequirement on load; each node written to the grid is compared
    ''' against every entry to decide whether it starts ticked.
    ''' </summary>
    Private mRequirementcollection() As String
    Private objError As New ErrorProvider
    Private SOURCE As String
    ''' <summary>
    ''' Result handed back by OpenDialog; only btnclose_Click assigns it, so a dialog closed any
    ''' other way returns whatever it held before, Nothing on a fresh instance.
    ''' </summary>
    Private retObj As Object
    ''' <summary>
    ''' Builds the empty schema that receives rows from the project select procedure; the defaults
    ''' fill any column a new row leaves out. Column names here are the ones read by
    ''' uiTrnMaster_Project_NodeLoad and by the project_id and project_parent row filters.
    ''' </summary>
    Public Shared Function CreateTblMstProject() As DataTable
        Dim dt As DataTable
        dt = New DataTable

        With dt
            .Columns.Clear()
            .Columns.Add(New DataColumn("project_id", GetType(System.String)))
            .Columns.Add(New DataColumn("project_date", GetType(System.DateTime)))
            .Columns.Add(New DataColumn("project_name", GetType(System.String)))
            .Columns.Add(New DataColumn("project_descr", GetType(System.String)))
            .Columns.Add(New DataColumn("project_idr", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("project_foreign", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("project_foreignrate", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("project_createdate", GetType(System.DateTime)))
            .Columns.Add(New DataColumn("project_createby", GetType(System.String)))
            .Columns.Add(New DataColumn("project_modifydate", GetType(System.DateTime)))
            .Columns.Add(New DataColumn("project_modifyby", GetType(System.String)))
            .Columns.Add(New DataColumn("project_isclosed", GetType(System.Boolean)))
            .Columns.Add(New DataColumn("project_isgroup", GetType(System.Boolean)))
            .Columns.Add(New DataColumn("project_datestart", GetType(System.DateTime)))
            .Columns.Add(New DataColumn("project_duration", GetType(System.Int64)))
            .Columns.Add(New DataColumn("project_path", GetType(System.String)))
            .Columns.Add(New DataColumn("project_parent", GetType(System.String)))
            .Columns.Add(New DataColumn("project_requirement", GetType(System.String)))
            .Columns.Add(New DataColumn("project_type", GetType(System.String)))
            .Columns.Add(New DataColumn("currency_id", GetType(System.String)))
            .Columns.Add(New DataColumn("region_id", GetType(System.String)))
            .Columns.Add(New DataColumn("strukturunit_id", GetType(System.String)))
            .Columns.Add(New DataColumn("channel_id", GetType(System.String)))
            .Columns("project_id").DefaultValue = ""
            .Columns("project_date").DefaultValue = Now
            .Columns("project_name").DefaultValue = ""
            .Columns("project_descr").DefaultValue = ""
            .Columns("project_idr").DefaultValue = 0
            .Columns("project_foreign").DefaultValue = 0
            .Columns("project_foreignrate").DefaultValue = 0
            .Columns("project_createdate").DefaultValue = Now
            .Columns("project_createby").DefaultValue = ""
            .Columns("project_modifydate").DefaultValue = Now
            .Columns("project_modifyby").DefaultValue = ""
            .Columns("project_isclosed").DefaultValue = 0
            .Columns("project_isgroup").DefaultValue = 0
            .Columns("project_datestart").DefaultValue = Now
            .Columns("project_duration").DefaultValue = 0
            .Columns("project_path").DefaultValue = ""
            .Columns("project_parent").DefaultValue = ""
            .Columns("project_requirement").DefaultValue = ""
            .Columns("project_type").DefaultValue = ""
            .Columns("currency_id").DefaultValue = "0"
            .Columns("region_id").DefaultValue = "0"
            .Columns("strukturunit_id").DefaultValue = "0"
            .Columns("channel_id").DefaultValue = ""
        End With
        Return dt
    End Function
    Public ReadOnly Property DSN() As String
        Get
            DSN = mDSN
        End Get

    End Property
    ''' <summary>
    ''' Stores the connection string exposed by DSN; InitializeComponent runs first so designer
    ''' controls such as DgvMstProject exist before anything else touches them.
    ''' </summary>
    Public Sub New(ByVal dsn As String)
        MyBase.new()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        mDSN = dsn
    End Sub
    ''' <summary>
    ''' Builds an empty unit-conversion table holding an item, its unit ids and a decimal conversion
    ''' value, with blank or zero defaults.
    ''' </summary>
    Public Shared Function CreateTblMstUom() As DataTable
        Dim dt As DataTable
        dt = New DataTable

        With dt
            .Columns.Clear()
            .Columns.Add(New DataColumn("iteminventory_id", GetType(String)))
            .Columns.Add(New DataColumn("iteminventoryunit_id", GetType(String)))
            .Columns.Add(New DataColumn("iteminventoryunit_iduser", GetType(String)))
            .Columns.Add(New DataColumn("conv_value", GetType(Decimal)))

            .Columns("iteminventory_id").DefaultValue = ""
            .Columns("iteminventoryunit_id").DefaultValue = ""
            .Columns("iteminventoryunit_iduser").DefaultValue = ""
            .Columns("conv_value").DefaultValue = 0
        End With
        Return dt
    End Function

    ''' <summary>
    ''' Rebuilds a DataGridView with a tick column and two text columns bound by DataPropertyName;
    ''' AutoGenerateColumns is turned off so a bound source cannot add its own columns beside these.
    ''' The Boolean result is never assigned, so the function returns False.
    ''' </summary>
    Private Function FormatDgvTrnuom(ByRef objDgv As DataGridView) As Boolean
        With objDgv
            .Columns.Clear()
            .Columns.AddRange(CreateDataGridViewColumn(New System.Windows.Forms.DataGridViewCheckBoxColumn, _
                            "cpilih", "Check", "cpilih", 35), _
                      CreateDataGridViewColumn(New System.Windows.Forms.DataGridViewTextBoxColumn, _
                            "iteminventoryunittype_id", "Unit Type", "iteminventoryunittype_id", 100), _
                      CreateDataGridViewColumn(New System.Windows.Forms.DataGridViewTextBoxColumn, _
                            "iteminventoryunit_id", "Unit", "iteminventoryunit_id", 100) _
                      )
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
            .ReadOnly = True
        End With
    End Function
    ''' <summary>
    ''' Fills in the shared column settings and returns the same column object, which lets the calls
    ''' be nested directly inside Columns.AddRange; the overload below does the same for text
    ''' columns.
    ''' </summary>
    Function CreateDataGridViewColumn(ByVal col As DataGridViewCheckBoxColumn, _
           ByVal name As String, ByVal headertext As String, ByVal datapropertyname As String, _
           Optional ByVal width As Integer = 100) As DataGridViewCheckBoxColumn

        col.Name = name
        col.HeaderText = headertext
        col.DataPropertyName = datapropertyname
        col.Width = width
        col.Visible = True
        col.ReadOnly = False

        Return col
    End Function
    Function CreateDataGridViewColumn(ByVal col As DataGridViewTextBoxColumn, _
       ByVal name As String, ByVal headertext As String, ByVal datapropertyname As String, _
           Optional ByVal width As Integer = 100) As DataGridViewTextBoxColumn

        col.Name = name
        col.HeaderText = headertext
        col.DataPropertyName = datapropertyname
        col.Width = width
        col.Visible = True
        col.ReadOnly = False

        Return col
    End Function

    ''' <summary>
    ''' Setters to call before OpenDialog; the load handler reads these values when the form first
    ''' shows, so later changes do not alter the tree already built.
    ''' </summary>
    Public Function dlgSetDataProject_id(ByVal project_id As String) As Boolean
        mproject_id = project_id
    End Function
    Public Function dlgSetDataRequirement(ByVal Requirement As String) As Boolean
        mRequirement = Requirement
    End Function
    Public Function dlgSetChannelid(ByVal Channel_id As String) As Boolean
        mChannel_id = Channel_id
    End Function

    Private Function dlgTrnUom_Load() As Boolean
    End Function

    ''' <summary>
    ''' Resets the grid, splits the requirement string, fetches the channel's projects and writes
    ''' the chosen root plus its subtree. For example, with mRequirement "P1;P7" the collection
    ''' holds two ids and only rows with exactly those ids are ticked and shaded. Any exception is
    ''' shown in a message box and leaves whatever rows were already added.
    ''' </summary>
    Private Sub dlgRequirement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim presult As String = ""
        Dim dr As System.Data.DataRow
        Dim i As Integer
        Dim dv As New DataView
        format_DgvTree()
        tbl_MstProject.Clear()
        Try
            mRequirementcollection = Split(mRequirement, ";")
            ' The criteria argument is the empty presult; the channel id is what narrows the
            ' fetched projects.
            frmUI.DataFill(tbl_MstProject, "bgt03_MstProject_Select", presult, mChannel_id)

            ' Restricts the view to the root project; its descendants are reached later through
            ' project_parent filters in recursive.
            tbl_MstProject.DefaultView.RowFilter = " project_id='" & mproject_id & "'"
            dv = tbl_MstProject.DefaultView
            ' Row 0 is the header row left by format_DgvTree, so nodes start at grid row 1; from
            ' here row always points at the next grid row to fill.
            row = 1
            Dim j As Integer
            For i = 0 To dv.Count - 1
                dr = dv(i).Row
                uiTrnMaster_Project_NodeLoad(dr, 0)
                For j = 0 To mRequirementcollection.Length - 1
                    ' On an id match the tick column 18 is set and the row shaded, and
                    ' lastlevelselected keeps the deepest outline level ticked so far, read back
                    ' from the level column 24.
                    If dv(i)("project_id") = mRequirementcollection(j) Then
                        DgvMstProject(row, 18) = 1
                        DgvMstProject.Rows(row).StyleNew.BackColor = Color.Bisque
                        If lastlevelselected < CInt(DgvMstProject(row, 24)) Then
                            lastlevelselected = CInt(DgvMstProject(row, 24))
                        Else
                            Exit For
                        End If

                        Exit For
                    Else
                        ' While nothing ticked has been found, the outline is displayed at level
                        ' 0; this runs for each non-matching entry and repeats with the same
                        ' effect.
                        If lastlevelselected <= 0 Then
                            DgvMstProject.Tree.Show(0)
                        End If
                    End If
                Next
                ' Advancing before recursing puts the first child directly under its parent,
                ' giving a depth-first, pre-order row layout.
                row = row + 1
                recursive(dv(i)("project_id"), tbl_MstProject, 0)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Fields shared by the load handler and recursive: the project table, the next grid row to
    ''' fill, and the deepest level holding a ticked row. lastlevelselected is not reset on load, so
    ''' it only grows during the life of the instance.
    ''' </summary>
    Dim tbl_MstProject As DataTable = CreateTblMstProject()
    Dim row As Integer
    Dim lastlevelselected As Integer = 0
    ''' <summary>
    ''' Inserts an outline node at the current row and copies the project fields into fixed grid
    ''' columns whose order matches the captions set in format_DgvTree. Column 18 starts unticked,
    ''' 24 records the outline level used by the tick logic, and 25 is blanked. It does not advance
    ''' row; callers do that after setting the tick state.
    ''' </summary>
    Public Function uiTrnMaster_Project_NodeLoad(ByVal drow As DataRow, ByVal level As Integer) As Boolean
        DgvMstProject.Rows.InsertNode(row, level)

        DgvMstProject(row, 0) = drow("project_id")
        DgvMstProject(row, 1) = drow("project_date")
        DgvMstProject(row, 2) = drow("project_name")
        DgvMstProject(row, 3) = drow("project_descr")
        DgvMstProject(row, 4) = drow("project_idr")
        DgvMstProject(row, 5) = drow("project_foreign")
        DgvMstProject(row, 6) = drow("project_foreignrate")
        DgvMstProject(row, 7) = drow("project_createdate")
        DgvMstProject(row, 8) = drow("project_createby")
        DgvMstProject(row, 9) = drow("project_modifydate")
        DgvMstProject(row, 10) = drow("project_modifyby")
        DgvMstProject(row, 11) = drow("project_isclosed")
        DgvMstProject(row, 12) = drow("project_isgroup")
        DgvMstProject(row, 13) = drow("project_datestart")
        DgvMstProject(row, 14) = drow("project_duration")
        DgvMstProject(row, 15) = drow("project_datefinish")
        DgvMstProject(row, 16) = drow("project_path")
        DgvMstProject(row, 17) = drow("project_parent")
        DgvMstProject(row, 18) = 0
        DgvMstProject(row, 19) = drow("project_type")
        DgvMstProject(row, 20) = drow("currency_id")
        DgvMstProject(row, 21) = drow("region_id")
        DgvMstProject(row, 22) = drow("strukturunit_id")
        DgvMstProject(row, 23) = drow("channel_id")
        DgvMstProject(row, 24) = level
        DgvMstProject(row, 25) = ""

    End Function
    ''' <summary>
    ''' Writes each child of parent one level deeper, checks it against the requirement ids, then
    ''' descends into that child's own children before moving to the next sibling. The child call
    ''' gets tbl.Copy because RowFilter is set on the table's DefaultView, the same view this loop
    ''' reads; filtering this table again would change dv under the running loop.
    ''' </summary>
    Public Function recursive(ByVal parent As String, ByVal tbl As DataTable, ByVal level As Integer) As Boolean

        Dim presult As String = ""
        Dim nodelevel As Integer = 0
        Dim newnode As New TreeNode
        tbl.DefaultView.RowFilter = "project_parent='" & parent & "' "
        Dim dv As DataView = tbl.DefaultView
        For i As Integer = 0 To dv.Count - 1
            nodelevel = level + 1
            Dim dr As DataRow = dv(i).Row
            uiTrnMaster_Project_NodeLoad(dr, nodelevel)
            For j As Integer = 0 To mRequirementcollection.Length - 1
                If dv(i)("project_id") = mRequirementcollection(j) Then
                    DgvMstProject(row, 18) = 1
                    DgvMstProject.Rows(row).StyleNew.BackColor = Color.Bisque
                    If lastlevelselected < CInt(DgvMstProject(row, 24)) Then
                        lastlevelselected = CInt(DgvMstProject(row, 24))
                    Else
                        Exit For
                    End If

                    Exit For
                End If
            Next
            row = row + 1
            recursive(dv(i)("project_id"), tbl.Copy, nodelevel)
            ' Displays the outline at this node's level only while no ticked row deeper than it
            ' has been found. For example, after a tick at level 3 lastlevelselected is 3, so
            ' level 1 and 2 nodes skip the call and only nodes at level 3 or deeper still call
            ' Show.
            If lastlevelselected <= nodelevel Then
                DgvMstProject.Tree.Show(nodelevel)
            End If

        Next
        Return True
    End Function

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Clears the target table and delegates to mDataFiller with an empty final argument; the load
    ''' handler fetches through frmUI.DataFill instead.
    ''' </summary>
    Private Function DataFill(ByRef dt As DataTable, ByVal procedure As String, ByVal criteria As String, Optional ByVal channel_id As String = "") As Boolean
        dt.Clear()
        Return mDataFiller.DataFill(dt, procedure, criteria, channel_id, "")
    End Function

    ''' <summary>
    ''' Walks every row below the header and joins the id and name of each ticked row with
    ''' semicolons, the format the load handler splits. For example, ticked rows P1 Alpha and P7
    ''' Beta give requirement "P1;P7" and requirementname "Alpha;Beta"; with none ticked both
    ''' strings stay empty. The collection is stored in retObj before Close so OpenDialog can return
    ''' it once ShowDialog ends.
    ''' </summary>
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Try
            Dim return_collection As New Collection
            Dim i As Integer
            Dim strid As String = ""
            Dim strname As String = ""
            For i = 1 To DgvMstProject.Rows.Count - 1
                If DgvMstProject(i, 18) = True Then
                    If strid = "" Then
                        strid = DgvMstProject(i, 0)
                        strname = DgvMstProject(i, 2)
                    Else
                        strid = strid & ";" & DgvMstProject(i, 0)
                        strname = strname & ";" & DgvMstProject(i, 2)
                    End If
                End If
            Next

            return_collection.Add(strid, "requirement")
            return_collection.Add(strname, "requirementname")
            retObj = return_collection
            Me.Close()
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Sets or clears one cell's error text; a non-empty message is also shown in a message box and
    ''' returns True, while an empty one only clears the error and returns False.
    ''' </summary>
    Private Function dlgTrn_RowError(ByRef dgv As System.Windows.Forms.DataGridView, ByVal row_number As Integer, ByVal column_name As String, ByVal error_message As String) As Boolean
        Dim currentCellAddress As DataGridViewCell = dgv.Rows(row_number).Cells(column_name)
        currentCellAddress.ErrorText = error_message
        If Not error_message = "" Then
            MessageBox.Show(error_message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return True
        Else : Return False
        End If
    End Function
    ''' <summary>
    ''' Stores the owner as frmUI, which the load handler uses to fetch data, then blocks in
    ''' ShowDialog until the form closes and returns retObj, a Collection keyed requirement and
    ''' requirementname when closed through btnclose.
    ''' </summary>
    Public Function OpenDialog(ByVal owner As System.Windows.Forms.IWin32Window) As Object
        frmUI = owner
        Me.ShowDialog(owner)
        Return retObj
    End Function

    Private Sub DgvTrnOrder_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)

    End Sub

    Private Sub DgvTrnuom_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub DgvTrnOrderdetil_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)

    End Sub

    ''' <summary>
    ''' Closes without assigning retObj, so OpenDialog returns no new selection.
    ''' </summary>
    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Resets the grid to the header row alone and lays out the 26 columns that
    ''' uiTrnMaster_Project_NodeLoad fills; column 0 carries the outline tree. Columns 0, 2, 13, 14,
    ''' 15 and 18 stay visible and the rest are hidden by zero width.
    ''' </summary>
    Private Sub format_DgvTree()

        With DgvMstProject
            .Tree.Column = 0
            .Rows.Count = 1
            .Cols.Count = 26
            .Rows(0).Height = 30
            .Cols(0).Caption = "ID"
            .Cols(1).Caption = "project_date"
            .Cols(2).Caption = "Name"
            .Cols(3).Caption = "project_descr"
            .Cols(4).Caption = "project_idr"
            .Cols(5).Caption = "project_foreign"
            .Cols(6).Caption = "project_foreignrate"
            .Cols(7).Caption = "project_createdate"
            .Cols(8).Caption = "project_createby"
            .Cols(9).Caption = "project_modifydate"
            .Cols(10).Caption = "project_modifyby"
            .Cols(11).Caption = "project_isclosed"
            .Cols(12).Caption = "project_isgroup"
            .Cols(13).Caption = "Start"
            .Cols(14).Caption = "Duration"
            .Cols(15).Caption = "Finish"
            .Cols(16).Caption = "project_path"
            .Cols(17).Caption = "project_parent"
            .Cols(18).Caption = "Requirement"
            .Cols(19).Caption = "project_type"
            .Cols(20).Caption = "currency_id"
            .Cols(21).Caption = "region_id"
            .Cols(22).Caption = "strukturunit_id"
            .Cols(23).Caption = "channel_id"
            .Cols(24).Caption = "level"
            .Cols(25).Caption = "flag"
            .Cols(13).DataType = GetType(DateTime)
            .Cols(15).DataType = GetType(DateTime)
            ' Column 18 is typed Boolean so it renders as a tick box; the load code and
            ' btnclose_Click both treat it as the tick state.
            .Cols(18).DataType = GetType(Boolean)
            .Cols(0).Width = 120
            .Cols(2).Width = 400
            .Cols(13).Width = 70
            .Cols(1).Width = 0
            .Cols(3).Width = 0
            .Cols(4).Width = 0
            .Cols(5).Width = 0
            .Cols(6).Width = 0
            .Cols(7).Width = 0
            .Cols(8).Width = 0
            .Cols(9).Width = 0
            .Cols(10).Width = 0
            .Cols(11).Width = 0
            .Cols(12).Width = 0
            .Cols(16).Width = 0
            .Cols(17).Width = 0
            .Cols(19).Width = 0
            .Cols(20).Width = 0
            .Cols(21).Width = 0
            .Cols(22).Width = 0
            .Cols(23).Width = 0
            .Cols(24).Width = 0
            .Cols(25).Width = 0
            .Tree.Style = TreeStyleFlags.CompleteLeaf
            .Tree.LineStyle = Drawing2D.DashStyle.Solid
            .Tree.LineColor = Color.DarkGray
            .BackColor = Color.White
        End With
    End Sub

    Private Sub DgvMstProject_AfterRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles DgvMstProject.AfterRowColChange

    End Sub

    ''' <summary>
    ''' Keeps row shading in step with a hand edit: a cell that now equals True gets the same Bisque
    ''' colour as pre-ticked rows, anything else reverts to White.
    ''' </summary>
    Private Sub DgvMstProject_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles DgvMstProject.AfterEdit
        If DgvMstProject(e.Row, e.Col) = True Then
            DgvMstProject.Rows(e.Row).StyleNew.BackColor = Color.Bisque
        Else
            DgvMstProject.Rows(e.Row).StyleNew.BackColor = Color.White
        End If
    End Sub

End Class
