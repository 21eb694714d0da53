' Stand-in for ComponentOne's C1FlexGrid (C1.Win.C1FlexGrid), written from what the screens call:
' a tree grid built on a DataGridView. Grid row 0 is the fixed header row (its cells are the
' column captions), data rows start at Rows.Fixed = 1; there is no fixed column. Rows.InsertNode
' makes outline nodes: the Tree column is indented by level with a +/- box that folds a node's
' children, and Tree.Show(level) folds every node at that level or deeper. Cols(i).DataType
' converts what is stored (a Boolean column shows a check box that a click toggles), Width 0
' hides a column, a ComboList ending in "..." puts a button in the cell that raises
' CellButtonClick. Cells draw their own text, and the grid scrolls to its last columns past
' hidden ones (see HorizontalScrolled). Only the members that the parts call are here.
Imports System.Drawing.Drawing2D
Imports System.Reflection
Imports Microsoft.VisualBasic.CompilerServices

Namespace C1.Win.C1FlexGrid

    Public Enum TreeStyleFlags
        CompleteLeaf
    End Enum

    Public Enum SelectionModeEnum
        Row
    End Enum

    Namespace Util.BaseControls
        Public Enum BorderStyleEnum
            XpThemes
        End Enum
    End Namespace

    Public Class RowColEventArgs
        Inherits EventArgs

        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Col As Integer

        Friend Sub New(row As Integer, col As Integer)
            Me.Row = row
            Me.Col = col
        End Sub
    End Class

    Public Class RangeEventArgs
        Inherits EventArgs
    End Class

    Public Class BeforeMouseDownEventArgs
        Inherits EventArgs
    End Class

    ' What a row holds beside its cells: whether it is an outline node, its level, and whether
    ' its children are folded away.
    Friend Class NodeInfo
        Public Level As Integer
        Public Collapsed As Boolean
    End Class

    ' What a column holds beside the DataGridViewColumn itself.
    Friend Class ColumnExtra
        Public DataType As Type
        Public ComboList As String = ""
        Public AllowEditing As Boolean = True
    End Class

    Public Class C1FlexGrid
        Inherits DataGridView

        Private Const Indent As Integer = 16
        Private Const ButtonWidth As Integer = 18

        Private ReadOnly mRows As RowCollection
        Private ReadOnly mCols As ColumnCollection
        Private ReadOnly mTree As GridTree
        Private mRowWhenNone As Integer = -1

        Public Event AfterEdit As EventHandler(Of RowColEventArgs)
        Public Event CellButtonClick As EventHandler(Of RowColEventArgs)
        Public Event BeforeDoubleClick As EventHandler(Of BeforeMouseDownEventArgs)
        Public Event BeforeRowColChange As EventHandler(Of RangeEventArgs)
        Public Event AfterRowColChange As EventHandler(Of RangeEventArgs)

        Public Sub New()
            mRows = New RowCollection(Me)
            mCols = New ColumnCollection(Me)
            mTree = New GridTree(Me)
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToOrderColumns = False
            RowHeadersVisible = False
            MultiSelect = False
            EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            For Each bar As HScrollBar In Controls.OfType(Of HScrollBar)()
                AddHandler bar.Scroll, AddressOf HorizontalScrolled
            Next
        End Sub

        ' Mono's DataGridView scrolls by whole columns and counts the widths of hidden columns
        ' while it finds the first one to show, so a grid with hidden columns never reaches its
        ' last ones. After it, the first column shown is the first visible one that starts at or
        ' past the scroll offset, so the scroll bar's end shows the last column whole. .NET has no
        ' such field and scrolls by itself.
        Private Shared ReadOnly FirstColumnField As FieldInfo =
            GetType(DataGridView).GetField("first_col_index", BindingFlags.Instance Or BindingFlags.NonPublic)

        Private Sub HorizontalScrolled(sender As Object, e As ScrollEventArgs)
            If FirstColumnField Is Nothing Then Return
            Dim left As Integer = 0
            For Each c As DataGridViewColumn In Columns.Cast(Of DataGridViewColumn)().Where(Function(x) x.Visible).OrderBy(Function(x) x.DisplayIndex)
                If left >= e.NewValue Then
                    FirstColumnField.SetValue(Me, c.DisplayIndex)
                    Invalidate()
                    Return
                End If
                left += c.Width
            Next
        End Sub

        Public Shadows ReadOnly Property Rows As RowCollection
            Get
                Return mRows
            End Get
        End Property

        Public ReadOnly Property Cols As ColumnCollection
            Get
                Return mCols
            End Get
        End Property

        Public ReadOnly Property Tree As GridTree
            Get
                Return mTree
            End Get
        End Property

        Public Property AllowEditing As Boolean = True
        Public Property ShowSort As Boolean = True
        ' Serialized layout and styles as the designer wrote them; kept, not interpreted.
        Public Property ColumnInfo As String
        Public Property StyleInfo As String

        Public Shadows Property BackColor As Color
            Get
                Return DefaultCellStyle.BackColor
            End Get
            Set(value As Color)
                DefaultCellStyle.BackColor = value
                BackgroundColor = value
            End Set
        End Property

        Public Shadows WriteOnly Property BorderStyle As Util.BaseControls.BorderStyleEnum
            Set(value As Util.BaseControls.BorderStyleEnum)
                MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            End Set
        End Property

        Public Shadows WriteOnly Property SelectionMode As SelectionModeEnum
            Set(value As SelectionModeEnum)
                MyBase.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End Set
        End Property

        ' Row 0 is the header: reading or writing it reads or writes the column caption.
        Default Public Shadows Property Item(row As Integer, col As Integer) As Object
            Get
                If row = 0 Then Return mCols(col).Caption
                Return BaseRows(row - 1).Cells(col).Value
            End Get
            Set(value As Object)
                If row = 0 Then
                    mCols(col).Caption = If(value Is Nothing, "", value.ToString())
                Else
                    BaseRows(row - 1).Cells(col).Value = ToColumnType(value, col)
                End If
            End Set
        End Property

        ' The cursor row in grid numbering. Set to a fixed row (or with no data rows) the grid has
        ' no current cell and gives back the number it was set to.
        Public Property Row As Integer
            Get
                If CurrentCell IsNot Nothing Then Return CurrentCell.RowIndex + 1
                Return mRowWhenNone
            End Get
            Set(value As Integer)
                Dim col As Integer = CursorColumn()
                If value < 1 OrElse value >= mRows.Count OrElse col < 0 Then
                    mRowWhenNone = value
                    CurrentCell = Nothing
                    Return
                End If
                ShowRow(value - 1)
                CurrentCell = BaseRows(value - 1).Cells(col)
            End Set
        End Property

        Public ReadOnly Property Col As Integer
            Get
                If CurrentCell Is Nothing Then Return -1
                Return CurrentCell.ColumnIndex
            End Get
        End Property

        ' Empties every cell, the captions included, and drops the rows' own styles; the rows and
        ' columns themselves stay.
        Public Sub Clear()
            For Each r As DataGridViewRow In BaseRows
                For Each c As DataGridViewCell In r.Cells
                    c.Value = Nothing
                Next
                r.DefaultCellStyle = Nothing
            Next
            For Each c As DataGridViewColumn In Columns
                c.HeaderText = ""
            Next
        End Sub

        Friend ReadOnly Property BaseRows As DataGridViewRowCollection
            Get
                Return MyBase.Rows
            End Get
        End Property

        ' Rows wanted before any column exists (the designer sets Rows.Count first); they are
        ' added once Cols.Count makes columns.
        Friend Property RowsWanted As Integer

        Friend Function Info(col As Integer) As ColumnExtra
            Return DirectCast(Columns(col).Tag, ColumnExtra)
        End Function

        Friend Shared Function Node(r As DataGridViewRow) As NodeInfo
            Return TryCast(r.Tag, NodeInfo)
        End Function

        ' A value stored in a typed column is converted to that type, the VB way ("1" and 1 give
        ' True in a Boolean column); DBNull is stored as Nothing, and what will not convert is
        ' kept as it came.
        Friend Function ToColumnType(value As Object, col As Integer) As Object
            If value Is Nothing OrElse value Is DBNull.Value Then Return Nothing
            Dim t As Type = Info(col).DataType
            If t Is Nothing OrElse t.IsInstanceOfType(value) Then Return value
            If TypeOf value Is String AndAlso CStr(value).Trim() = "" Then Return Nothing
            Try
                Return Conversions.ChangeType(value, t)
            Catch ex As Exception
                Return value
            End Try
        End Function

        Private Function CursorColumn() As Integer
            If CurrentCell IsNot Nothing Then Return CurrentCell.ColumnIndex
            For Each c As DataGridViewColumn In Columns
                If c.Visible Then Return c.Index
            Next
            Return -1
        End Function

        Private Function Level(index As Integer) As Integer
            Dim n As NodeInfo = Node(BaseRows(index))
            Return If(n Is Nothing, Integer.MaxValue, n.Level)
        End Function

        Private Function HasChildNodes(index As Integer) As Boolean
            Return Node(BaseRows(index)) IsNot Nothing AndAlso index + 1 < BaseRows.Count AndAlso
                Level(index + 1) > Level(index)
        End Function

        ' Unfolds the nodes above a folded-away row so that it can take the cursor.
        Private Sub ShowRow(index As Integer)
            If BaseRows(index).Visible Then Return
            Dim lvl As Integer = Level(index)
            For i As Integer = index - 1 To 0 Step -1
                Dim n As NodeInfo = Node(BaseRows(i))
                If n IsNot Nothing AndAlso n.Level < lvl Then
                    n.Collapsed = False
                    lvl = n.Level
                End If
            Next
            UpdateOutline()
        End Sub

        ' A row shows unless a node above it, of a lower level, is folded. The cursor moves up to
        ' the nearest row still shown before its own row is hidden.
        Friend Sub UpdateOutline()
            Dim shown(BaseRows.Count - 1) As Boolean
            Dim foldedLevel As Integer = -1
            For i As Integer = 0 To BaseRows.Count - 1
                Dim lvl As Integer = Level(i)
                If foldedLevel >= 0 AndAlso lvl > foldedLevel Then Continue For
                shown(i) = True
                Dim n As NodeInfo = Node(BaseRows(i))
                foldedLevel = If(n IsNot Nothing AndAlso n.Collapsed, lvl, -1)
            Next
            For i As Integer = 0 To BaseRows.Count - 1
                If shown(i) AndAlso Not BaseRows(i).Visible Then BaseRows(i).Visible = True
            Next
            If CurrentCell IsNot Nothing AndAlso Not shown(CurrentCell.RowIndex) Then
                Dim i As Integer = CurrentCell.RowIndex
                Do While i > 0 AndAlso Not shown(i)
                    i -= 1
                Loop
                CurrentCell = If(shown(i), BaseRows(i).Cells(CurrentCell.ColumnIndex), Nothing)
            End If
            For i As Integer = 0 To BaseRows.Count - 1
                If Not shown(i) AndAlso BaseRows(i).Visible Then BaseRows(i).Visible = False
            Next
        End Sub

        Private Function HasButton(col As Integer) As Boolean
            Return Info(col).ComboList.EndsWith("...")
        End Function

        Private Function IsBoolean(col As Integer) As Boolean
            Return Info(col).DataType Is GetType(Boolean)
        End Function

        ' A cell is typed into when the grid and its column allow editing, unless it is a check
        ' box or a button-only ("...") cell.
        Private Function CanEdit(col As Integer) As Boolean
            Return AllowEditing AndAlso Info(col).AllowEditing AndAlso Not IsBoolean(col) AndAlso
                Info(col).ComboList <> "..."
        End Function

        Protected Overrides Sub OnCellBeginEdit(e As DataGridViewCellCancelEventArgs)
            If Not CanEdit(e.ColumnIndex) Then e.Cancel = True
            MyBase.OnCellBeginEdit(e)
        End Sub

        ' The editor hands back text; it is stored in the column's type before AfterEdit.
        Protected Overrides Sub OnCellEndEdit(e As DataGridViewCellEventArgs)
            MyBase.OnCellEndEdit(e)
            Dim cell As DataGridViewCell = BaseRows(e.RowIndex).Cells(e.ColumnIndex)
            cell.Value = ToColumnType(cell.Value, e.ColumnIndex)
            RaiseEvent AfterEdit(Me, New RowColEventArgs(e.RowIndex + 1, e.ColumnIndex))
        End Sub

        Protected Overrides Sub OnCellMouseClick(e As DataGridViewCellMouseEventArgs)
            MyBase.OnCellMouseClick(e)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse e.Button <> MouseButtons.Left Then Return
            Dim c As Integer = e.ColumnIndex
            If c = mTree.Column AndAlso HasChildNodes(e.RowIndex) Then
                Dim x As Integer = Level(e.RowIndex) * Indent
                If e.X >= x AndAlso e.X < x + Indent Then
                    Dim n As NodeInfo = Node(BaseRows(e.RowIndex))
                    n.Collapsed = Not n.Collapsed
                    UpdateOutline()
                    Return
                End If
            End If
            If HasButton(c) AndAlso e.X >= Columns(c).Width - ButtonWidth Then
                RaiseEvent CellButtonClick(Me, New RowColEventArgs(e.RowIndex + 1, c))
            ElseIf IsBoolean(c) AndAlso AllowEditing AndAlso Info(c).AllowEditing Then
                Dim cell As DataGridViewCell = BaseRows(e.RowIndex).Cells(c)
                cell.Value = Not (cell.Value IsNot Nothing AndAlso CBool(cell.Value))
                RaiseEvent AfterEdit(Me, New RowColEventArgs(e.RowIndex + 1, c))
            End If
        End Sub

        ' BeforeDoubleClick comes first, so a handler can still set AllowEditing for the cell.
        Protected Overrides Sub OnCellMouseDoubleClick(e As DataGridViewCellMouseEventArgs)
            RaiseEvent BeforeDoubleClick(Me, New BeforeMouseDownEventArgs())
            MyBase.OnCellMouseDoubleClick(e)
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso Not IsCurrentCellInEditMode AndAlso
                CanEdit(e.ColumnIndex) Then BeginEdit(True)
        End Sub

        Protected Overrides Sub OnCellLeave(e As DataGridViewCellEventArgs)
            RaiseEvent BeforeRowColChange(Me, New RangeEventArgs())
            MyBase.OnCellLeave(e)
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            RaiseEvent AfterRowColChange(Me, New RangeEventArgs())
        End Sub

        ' Draws the outline (indent and +/- box) in the tree column, check boxes in Boolean
        ' columns, the "..." button and every cell's text on one line (Mono's own cell painting
        ' draws no text in a row as low as the 17 pixels that the grids' designers give).
        Protected Overrides Sub OnCellPainting(e As DataGridViewCellPaintingEventArgs)
            MyBase.OnCellPainting(e)
            If e.Handled OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim c As Integer = e.ColumnIndex
            Dim isTree As Boolean = (c = mTree.Column AndAlso Node(BaseRows(e.RowIndex)) IsNot Nothing)

            Dim selected As Boolean = (e.State And DataGridViewElementStates.Selected) <> 0
            Dim g As Graphics = e.Graphics
            Using back As New SolidBrush(If(selected, e.CellStyle.SelectionBackColor, e.CellStyle.BackColor))
                g.FillRectangle(back, e.CellBounds)
            End Using
            Dim area As Rectangle = e.CellBounds
            area.Height -= 1
            If HasButton(c) Then
                Dim button As New Rectangle(area.Right - ButtonWidth, area.Top, ButtonWidth, area.Height)
                ControlPaint.DrawButton(g, button, ButtonState.Normal)
                TextRenderer.DrawText(g, "...", e.CellStyle.Font, button, SystemColors.ControlText,
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                area.Width -= ButtonWidth
            End If
            If isTree Then
                Dim lvl As Integer = Level(e.RowIndex)
                If HasChildNodes(e.RowIndex) Then
                    Dim box As New Rectangle(area.Left + lvl * Indent + 3, area.Top + (area.Height - 9) \ 2, 8, 8)
                    Using p As New Pen(mTree.LineColor) With {.DashStyle = mTree.LineStyle}
                        g.DrawRectangle(p, box)
                    End Using
                    Dim mid As Integer = box.Top + 4
                    g.DrawLine(Pens.Black, box.Left + 2, mid, box.Right - 2, mid)
                    If Node(BaseRows(e.RowIndex)).Collapsed Then
                        g.DrawLine(Pens.Black, box.Left + 4, box.Top + 2, box.Left + 4, box.Bottom - 2)
                    End If
                End If
                Dim shift As Integer = (lvl + 1) * Indent
                area = New Rectangle(area.Left + shift, area.Top, Math.Max(0, area.Width - shift), area.Height)
            End If
            If IsBoolean(c) Then
                Dim v As Object = e.Value
                Dim box As New Rectangle(area.Left + (area.Width - 13) \ 2, area.Top + (area.Height - 13) \ 2, 13, 13)
                ControlPaint.DrawCheckBox(g, box, If(v IsNot Nothing AndAlso CBool(v), ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
            Else
                Dim fore As Color = If(selected, e.CellStyle.SelectionForeColor, e.CellStyle.ForeColor)
                TextRenderer.DrawText(g, If(e.FormattedValue Is Nothing, "", e.FormattedValue.ToString()),
                                      e.CellStyle.Font, area, fore,
                                      TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            End If
            e.Paint(e.ClipBounds, DataGridViewPaintParts.Border)
            e.Handled = True
        End Sub

    End Class

    Public Class GridTree
        Private ReadOnly mGrid As C1FlexGrid
        Private mColumn As Integer = -1

        Friend Sub New(grid As C1FlexGrid)
            mGrid = grid
        End Sub

        Public Property Column As Integer
            Get
                Return mColumn
            End Get
            Set(value As Integer)
                mColumn = value
                mGrid.Invalidate()
            End Set
        End Property

        Public Property Style As TreeStyleFlags
        Public Property LineStyle As DashStyle = DashStyle.Solid
        Public Property LineColor As Color = Color.DarkGray

        ' Folds every node at level or deeper and unfolds those above it.
        Public Sub Show(level As Integer)
            For Each r As DataGridViewRow In mGrid.BaseRows
                Dim n As NodeInfo = C1FlexGrid.Node(r)
                If n IsNot Nothing Then n.Collapsed = (n.Level >= level)
            Next
            mGrid.UpdateOutline()
        End Sub
    End Class

    Public Class RowCollection
        Private ReadOnly mGrid As C1FlexGrid

        Friend Sub New(grid As C1FlexGrid)
            mGrid = grid
        End Sub

        Public ReadOnly Property Fixed As Integer
            Get
                Return 1
            End Get
        End Property

        ' Counts the header row too: Count = 1 leaves the header alone.
        Public Property Count As Integer
            Get
                Return mGrid.BaseRows.Count + 1
            End Get
            Set(value As Integer)
                Dim wanted As Integer = Math.Max(0, value - 1)
                Dim rows As DataGridViewRowCollection = mGrid.BaseRows
                ' Left with the header alone, the grid has no cursor: dropped before the rows go,
                ' since Mono's grid reads the current cell's row while that row is being removed.
                If wanted = 0 Then mGrid.Row = -1
                Do While rows.Count > wanted
                    rows.RemoveAt(rows.Count - 1)
                Loop
                If mGrid.ColumnCount = 0 Then
                    mGrid.RowsWanted = wanted
                ElseIf rows.Count < wanted Then
                    rows.Add(wanted - rows.Count)
                End If
            End Set
        End Property

        Public WriteOnly Property DefaultSize As Integer
            Set(value As Integer)
                mGrid.RowTemplate.Height = value
            End Set
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                Return New Row(mGrid, If(index = 0, Nothing, mGrid.BaseRows(index - 1)))
            End Get
        End Property

        ' Inserts an empty outline node at index, at the given level.
        Public Sub InsertNode(index As Integer, level As Integer)
            mGrid.BaseRows.Insert(index - 1, 1)
            mGrid.BaseRows(index - 1).Tag = New NodeInfo With {.Level = level}
            ' A grid without a cursor puts it on the first row that comes in; a cursor set to the
            ' header (Row = 0) stays there.
            If mGrid.CurrentCell Is Nothing AndAlso mGrid.Row < 0 Then mGrid.Row = 1
        End Sub

        Public Sub Remove(index As Integer)
            mGrid.BaseRows.RemoveAt(index - 1)
        End Sub

        Public Sub RemoveRange(index As Integer, count As Integer)
            For i As Integer = 1 To count
                mGrid.BaseRows.RemoveAt(index - 1)
            Next
        End Sub

        ' Moves count rows starting at index so that they start at indexNew, the rows between
        ' shifting over: MoveRange(5, 3, 3) puts rows 5 to 7 at 3 to 5 and rows 3, 4 at 6, 7.
        ' The rows' contents (cells, node, height, style) move; the DataGridView rows stay.
        Public Sub MoveRange(index As Integer, count As Integer, indexNew As Integer)
            Dim rows As DataGridViewRowCollection = mGrid.BaseRows
            Dim first As Integer = Math.Min(index, indexNew) - 1
            Dim last As Integer = Math.Max(index, indexNew) + count - 2
            Dim saved As New List(Of Object())
            For i As Integer = first To last
                Dim r As DataGridViewRow = rows(i)
                Dim values(r.Cells.Count - 1) As Object
                For c As Integer = 0 To values.Length - 1
                    values(c) = r.Cells(c).Value
                Next
                saved.Add(New Object() {values, r.Tag, r.Height, r.DefaultCellStyle.Clone()})
            Next
            Dim order As New List(Of Object())(saved)
            Dim block As List(Of Object()) = order.GetRange(index - 1 - first, count)
            order.RemoveRange(index - 1 - first, count)
            order.InsertRange(indexNew - 1 - first, block)
            For k As Integer = 0 To order.Count - 1
                Dim r As DataGridViewRow = rows(first + k)
                Dim values() As Object = DirectCast(order(k)(0), Object())
                For c As Integer = 0 To values.Length - 1
                    r.Cells(c).Value = values(c)
                Next
                r.Tag = order(k)(1)
                r.Height = CInt(order(k)(2))
                r.DefaultCellStyle = DirectCast(order(k)(3), DataGridViewCellStyle)
            Next
            mGrid.UpdateOutline()
        End Sub
    End Class

    ' One grid row; row 0 stands for the header, whose cells are the captions.
    Public Class Row
        Private ReadOnly mGrid As C1FlexGrid
        Private ReadOnly mRow As DataGridViewRow

        Friend Sub New(grid As C1FlexGrid, row As DataGridViewRow)
            mGrid = grid
            mRow = row
        End Sub

        Default Public Property Item(col As Integer) As Object
            Get
                If mRow Is Nothing Then Return mGrid.Cols(col).Caption
                Return mRow.Cells(col).Value
            End Get
            Set(value As Object)
                If mRow Is Nothing Then
                    mGrid.Cols(col).Caption = If(value Is Nothing, "", value.ToString())
                Else
                    mRow.Cells(col).Value = mGrid.ToColumnType(value, col)
                End If
            End Set
        End Property

        Public Property Height As Integer
            Get
                Return If(mRow Is Nothing, mGrid.ColumnHeadersHeight, mRow.Height)
            End Get
            Set(value As Integer)
                If mRow Is Nothing Then
                    mGrid.ColumnHeadersHeight = value
                Else
                    mRow.Height = value
                End If
            End Set
        End Property

        ' The row's own style; the DataGridView gives each row one, so Style and StyleNew agree.
        Public ReadOnly Property StyleNew As CellStyle
            Get
                Return New CellStyle(If(mRow Is Nothing, mGrid.ColumnHeadersDefaultCellStyle, mRow.DefaultCellStyle))
            End Get
        End Property

        Public ReadOnly Property Style As CellStyle
            Get
                Return StyleNew
            End Get
        End Property
    End Class

    Public Class ColumnCollection
        Private ReadOnly mGrid As C1FlexGrid

        Friend Sub New(grid As C1FlexGrid)
            mGrid = grid
        End Sub

        Public Property Count As Integer
            Get
                Return mGrid.ColumnCount
            End Get
            Set(value As Integer)
                Do While mGrid.ColumnCount > value
                    mGrid.Columns.RemoveAt(mGrid.ColumnCount - 1)
                Loop
                Do While mGrid.ColumnCount < value
                    mGrid.Columns.Add(New DataGridViewTextBoxColumn With {
                        .SortMode = DataGridViewColumnSortMode.NotSortable, .Tag = New ColumnExtra()})
                Loop
                If value > 0 AndAlso mGrid.RowsWanted > mGrid.BaseRows.Count Then
                    mGrid.BaseRows.Add(mGrid.RowsWanted - mGrid.BaseRows.Count)
                End If
                mGrid.RowsWanted = 0
            End Set
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                Return New Column(mGrid, mGrid.Columns(index))
            End Get
        End Property
    End Class

    Public Class Column
        Private ReadOnly mGrid As C1FlexGrid
        Private ReadOnly mCol As DataGridViewColumn

        Friend Sub New(grid As C1FlexGrid, col As DataGridViewColumn)
            mGrid = grid
            mCol = col
        End Sub

        Private ReadOnly Property Info As ColumnExtra
            Get
                Return DirectCast(mCol.Tag, ColumnExtra)
            End Get
        End Property

        Public Property Caption As String
            Get
                Return mCol.HeaderText
            End Get
            Set(value As String)
                mCol.HeaderText = value
            End Set
        End Property

        ' Width 0 hides the column; its cells stay readable.
        Public Property Width As Integer
            Get
                Return If(mCol.Visible, mCol.Width, 0)
            End Get
            Set(value As Integer)
                mCol.Visible = value > 0
                If value > 0 Then mCol.Width = value
            End Set
        End Property

        Public Property AllowEditing As Boolean
            Get
                Return Info.AllowEditing
            End Get
            Set(value As Boolean)
                Info.AllowEditing = value
            End Set
        End Property

        Public Property DataType As Type
            Get
                Return Info.DataType
            End Get
            Set(value As Type)
                Info.DataType = value
                mGrid.InvalidateColumn(mCol.Index)
            End Set
        End Property

        Public Property Format As String
            Get
                Return mCol.DefaultCellStyle.Format
            End Get
            Set(value As String)
                mCol.DefaultCellStyle.Format = value
            End Set
        End Property

        ' "..." gives the cell a button only, "|..." a button beside typed text.
        Public Property ComboList As String
            Get
                Return Info.ComboList
            End Get
            Set(value As String)
                Info.ComboList = If(value, "")
                mGrid.InvalidateColumn(mCol.Index)
            End Set
        End Property

        Public ReadOnly Property StyleNew As CellStyle
            Get
                Return New CellStyle(mCol.DefaultCellStyle)
            End Get
        End Property
    End Class

    Public Class CellStyle
        Private ReadOnly mStyle As DataGridViewCellStyle

        Friend Sub New(style As DataGridViewCellStyle)
            mStyle = style
        End Sub

        Public Property BackColor As Color
            Get
                Return mStyle.BackColor
            End Get
            Set(value As Color)
                mStyle.BackColor = value
            End Set
        End Property

        Public Property Font As Font
            Get
                Return mStyle.Font
            End Get
            Set(value As Font)
                mStyle.Font = value
            End Set
        End Property
    End Class

End Namespace
