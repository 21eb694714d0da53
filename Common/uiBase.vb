Imports System.Net
''' <summary>
''' Base of every uiXxx screen: the toolbar that calls the Overridable btnXxx_Click functions,
''' the values the shell (TransBrowser) hands in, program settings, and the data helpers that
''' fill tables through the service's generic methods.
''' </summary>
Partial Public Class uiBase
    Public Enum FormSaveResult
        SaveSuccess
        SaveError
        Nochanges
    End Enum

    ''' <summary>The tabs of a list/data screen once its disabled tab is removed.</summary>
    Public Enum TabPageType
        TabPageList = 0
        TabPageData = 1
    End Enum

    Public Property DSN As String = ""
    Public Property UserName As String = ""
    Public Property UserNameweb As String = ""
    Public Property UserPassword As String = ""
    Public Property ServiceUrl As String = ""
    Public Property SptServer As String = ""
    Public Property DllServer As String = ""
    Public Property proxy As String = "noproxy"
    Public Property proxyip As String = ""
    Public Property proxyport As Integer
    Public Property Browser As Object
    Public Property Parameter As String = ""
    Public Property WarningMessage As String = ""

#Region "Toolbar"
    Public Overridable Function btnNew_Click() As Boolean
        Return True
    End Function
    Public Overridable Function btnSave_Click() As Boolean
        Return True
    End Function
    Public Overridable Function btnDel_Click() As Boolean
        Return True
    End Function
    Public Overridable Function btnLoad_Click() As Boolean
        Return True
    End Function
    Public Overridable Function btnQuery_Click() As Boolean
        Return True
    End Function
    Public Overridable Function btnPrint_Click() As Boolean
        Return True
    End Function
    Public Overridable Function btnPrintPreview_Click() As Boolean
        Return True
    End Function
    Public Overridable Function btnRefresh_Click() As Boolean
        Return True
    End Function
    Public Overridable Function btnRowAdd_Click() As Boolean
        Return True
    End Function
    Public Overridable Function btnRowDel_Click() As Boolean
        Return True
    End Function
    Public Overridable Function btnFirst_Click() As Boolean
        Return True
    End Function
    Public Overridable Function btnPrev_Click() As Boolean
        Return True
    End Function
    Public Overridable Function btnNext_Click() As Boolean
        Return True
    End Function
    Public Overridable Function btnLast_Click() As Boolean
        Return True
    End Function

    Private Sub tbtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbtnNew.Click, tbtnSave.Click, tbtnDel.Click, _
            tbtnLoad.Click, tbtnQuery.Click, tbtnPrint.Click, tbtnPrintPreview.Click, tbtnRefresh.Click, tbtnRowAdd.Click, _
            tbtnRowDel.Click, tbtnFirst.Click, tbtnPrev.Click, tbtnNext.Click, tbtnLast.Click
        ' A toolbar click takes no focus: the control being edited writes a changed value to its
        ' binding first, as on .NET (Mono's EndCurrentEdit does not pull it, nor does its Validate).
        Dim active As Control = FocusedControl()
        If active IsNot Nothing Then WriteChangedValues(active)
        WriteCodeSetValues(Me)
        WatchCurrentRecords(Me)
        WarningMessage = ""
        Select Case CType(sender, ToolStripItem).Name
            Case "tbtnNew" : btnNew_Click()
            Case "tbtnSave" : btnSave_Click()
            Case "tbtnDel" : btnDel_Click()
            Case "tbtnLoad" : btnLoad_Click()
            Case "tbtnQuery" : btnQuery_Click()
            Case "tbtnPrint" : btnPrint_Click()
            Case "tbtnPrintPreview" : btnPrintPreview_Click()
            Case "tbtnRefresh" : btnRefresh_Click()
            Case "tbtnRowAdd" : btnRowAdd_Click()
            Case "tbtnRowDel"
                Dim shown As New Dictionary(Of DataGridViewRow, DataRowView)
                BoundRows(Me, shown)
                btnRowDel_Click()
                DeleteRowsGoneFromGrids(Me, shown)
            Case "tbtnFirst" : btnFirst_Click()
            Case "tbtnPrev" : btnPrev_Click()
            Case "tbtnNext" : btnNext_Click()
            Case "tbtnLast" : btnLast_Click()
        End Select
        ' A screen that stops an action says why in WarningMessage (a print with no row selected, say).
        If WarningMessage <> "" Then MsgBox(WarningMessage, MsgBoxStyle.Exclamation)
    End Sub

    Private Function FocusedControl() As Control
        Dim active As Control = Me.ActiveControl
        While TypeOf active Is ContainerControl AndAlso CType(active, ContainerControl).ActiveControl IsNot Nothing
            active = CType(active, ContainerControl).ActiveControl
        End While
        Return active
    End Function

    ''' <summary>
    ''' A closing form validates the control with the focus, as .NET's does; Mono's validates every control, and a box
    ''' never entered (an empty number bound to a numeric field) kept the screen from closing.
    ''' </summary>
    Public Overrides Function ValidateChildren() As Boolean
        Dim active As Control = FocusedControl()
        If active Is Nothing OrElse Not active.CausesValidation Then Return True
        Dim e As New System.ComponentModel.CancelEventArgs
        GetType(Control).GetMethod("OnValidating", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(active, New Object() {e})
        Return Not e.Cancel
    End Function

    ''' <summary>
    ''' Mono's BindingNavigator resets its position and count items and disables its move items on
    ''' every click when it has no BindingSource; the screens page with their own handlers, so those
    ''' roles are cleared. A row header click makes its row the current one, as on .NET.
    ''' Mono's DataGridView also generates the bound table's columns again when a screen clears them
    ''' to lay out its own, so grids stop generating while Load runs; a grid left with no columns
    ''' generates them again afterwards. A screen whose Load removes the selected tab page leaves, under
    ''' Mono, the page selected in its place hidden; it is shown, as on .NET. Mono draws a label's text
    ''' only in whole lines, and the 8.25pt font's substitute needs a taller line than the designers'
    ''' 13-pixel captions: such a label grows to one line, about its middle, so its caption shows.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        Dim grids As New List(Of DataGridView)
        AdaptToMono(Me, grids)
        MyBase.OnLoad(e)
        For Each grid As DataGridView In grids
            If grid.Columns.Count = 0 Then grid.AutoGenerateColumns = True
        Next
        ShowSelectedTabs(Me)
        WatchCurrentRecords(Me)
    End Sub

    Private Sub ShowSelectedTabs(ByVal parent As Control)
        For Each c As Control In parent.Controls
            Dim tabs As TabControl = TryCast(c, TabControl)
            If tabs IsNot Nothing AndAlso tabs.SelectedTab IsNot Nothing Then tabs.SelectedTab.Show()
            ShowSelectedTabs(c)
        Next
    End Sub

    Private Sub AdaptToMono(ByVal parent As Control, ByVal grids As List(Of DataGridView))
        For Each c As Control In parent.Controls
            Dim nav As BindingNavigator = TryCast(c, BindingNavigator)
            If nav IsNot Nothing AndAlso nav.BindingSource Is Nothing Then
                nav.BeginInit()
                nav.PositionItem = Nothing
                nav.CountItem = Nothing
                nav.MoveFirstItem = Nothing
                nav.MovePreviousItem = Nothing
                nav.MoveNextItem = Nothing
                nav.MoveLastItem = Nothing
                nav.AddNewItem = Nothing
                nav.DeleteItem = Nothing
                nav.EndInit()
            End If
            AddHandler c.DataBindings.CollectionChanged, AddressOf DataBindings_CollectionChanged
            Dim caption As Label = TryCast(c, Label)
            Dim line As Integer = If(caption Is Nothing OrElse caption.AutoSize, 0, TextRenderer.MeasureText("Ag", caption.Font).Height)
            If caption IsNot Nothing AndAlso caption.Height < line Then caption.SetBounds(caption.Left, caption.Top - (line - caption.Height) \ 2, caption.Width, line)
            Dim grid As DataGridView = TryCast(c, DataGridView)
            If grid IsNot Nothing Then AddHandler grid.MouseDown, AddressOf Grid_MouseDown
            If grid IsNot Nothing Then AddHandler grid.DataSourceChanged, AddressOf Grid_DataSourceChanged
            If grid IsNot Nothing Then AddHandler grid.CurrentCellChanged, AddressOf Grid_CurrentCellChanged
            If grid IsNot Nothing AndAlso grid.AutoGenerateColumns Then
                grid.AutoGenerateColumns = False
                grids.Add(grid)
            End If
            AdaptToMono(c, grids)
        Next
    End Sub

    ''' <summary>
    ''' A left click in a grid gives it the keyboard focus, as on .NET; Mono's grid gets it only while the screen's window
    ''' holds the focus, which a message box or the loading window takes away: what was typed next went nowhere.
    ''' Mono's grid, entering its new row, sets its list's position to that row's index before it adds the record; the
    ''' currency manager stops at its last record, and when that is a move the grid follows it off the new row: the
    ''' record it adds is not edited in the cell clicked, and the grid is left adding a row, so that the next record's
    ''' new row adds none and what is typed stays in its cell. A click in the new row makes the last record current
    ''' first, so that the position stays put, as on .NET.
    ''' </summary>
    Friend Shared Sub Grid_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim grid As DataGridView = CType(sender, DataGridView)
        Dim hit As DataGridView.HitTestInfo = grid.HitTest(e.X, e.Y)
        If e.Button = MouseButtons.Left AndAlso Not grid.ContainsFocus Then grid.Focus()
        If hit.Type = DataGridViewHitTestType.Cell AndAlso hit.RowIndex = grid.NewRowIndex AndAlso grid.DataSource IsNot Nothing AndAlso _
            grid.CurrentCell IsNot Nothing AndAlso grid.CurrentCell.RowIndex < hit.RowIndex - 1 Then grid.CurrentCell = grid(grid.CurrentCell.ColumnIndex, hit.RowIndex - 1)
        If hit.Type <> DataGridViewHitTestType.RowHeader OrElse hit.RowIndex < 0 OrElse (grid.CurrentCell IsNot Nothing AndAlso grid.CurrentCell.RowIndex = hit.RowIndex) Then Exit Sub
        Dim row As DataGridViewRow = grid.Rows(hit.RowIndex)
        grid.CurrentCell = If(grid.CurrentCell Is Nothing, row.Cells.Cast(Of DataGridViewCell).FirstOrDefault(Function(cell) cell.Visible), row.Cells(grid.CurrentCell.ColumnIndex))
    End Sub

    ''' <summary>
    ''' Mono's DataView reports a row added through AddNew as added once more when it is committed, and Mono's
    ''' grid then shows one row more than its list: a blank row that takes the next Row Delete or click. That
    ''' second row goes, so the grid shows its list's rows, as on .NET. A cell entered in a grid's new row (a
    ''' click, F2, Tab) makes Mono's grid remove that row for the record it adds, which cancels its new-row state:
    ''' the added record, left last, is taken for the new row again and another one is added, the first committed
    ''' and the cell typed into lost. The grid gets its new row back under the added record, which is committed (a
    ''' later cancel of that state would drop it with what was typed) and edited in the cell entered, as on .NET.
    ''' </summary>
    Private Sub Grid_DataSourceChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim grid As DataGridView = CType(sender, DataGridView)
        If grid.DataSource Is Nothing OrElse grid.BindingContext Is Nothing Then Exit Sub
        Dim cm As CurrencyManager = TryCast(grid.BindingContext(grid.DataSource, grid.DataMember), CurrencyManager)
        Dim list As System.ComponentModel.IBindingList = If(cm Is Nothing, Nothing, TryCast(cm.List, System.ComponentModel.IBindingList))
        If list Is Nothing OrElse Not WatchedLists.Add(New KeyValuePair(Of DataGridView, System.ComponentModel.IBindingList)(grid, list)) Then Exit Sub
        ' The grid's currency manager took the list's events first, so the grid has added its row when this runs.
        AddHandler list.ListChanged, Sub(s, args)
                                         If args.ListChangedType <> System.ComponentModel.ListChangedType.ItemAdded OrElse grid.DataSource Is Nothing OrElse _
                                             grid.BindingContext(grid.DataSource, grid.DataMember) IsNot cm OrElse cm.List IsNot list Then Exit Sub
                                         If grid.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow) > cm.Count Then grid.Rows.RemoveAt(cm.Count)
                                         Dim added As DataGridViewRow = If(grid.Rows.Count = 0, Nothing, grid.Rows(grid.Rows.Count - 1))
                                         Dim view As DataRowView = If(added Is Nothing, Nothing, TryCast(added.DataBoundItem, DataRowView))
                                         If Not grid.AllowUserToAddRows OrElse view Is Nothing OrElse Not view.IsNew Then Exit Sub
                                         grid.AllowUserToAddRows = False
                                         grid.AllowUserToAddRows = True
                                         view.EndEdit()
                                         If NewRowCells.ContainsKey(grid) AndAlso added.Cells(NewRowCells(grid)).Visible Then grid.CurrentCell = added.Cells(NewRowCells(grid))
                                     End Sub
    End Sub

    Private ReadOnly WatchedLists As New HashSet(Of KeyValuePair(Of DataGridView, System.ComponentModel.IBindingList))
    ''' <summary>The column of the cell last entered in each grid's new row.</summary>
    Private ReadOnly NewRowCells As New Dictionary(Of DataGridView, Integer)

    Private Sub Grid_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim grid As DataGridView = CType(sender, DataGridView)
        If grid.CurrentCell IsNot Nothing AndAlso grid.CurrentRow.IsNewRow AndAlso grid.CurrentRow.DataBoundItem Is Nothing Then NewRowCells(grid) = grid.CurrentCell.ColumnIndex
    End Sub

    ''' <summary>
    ''' A bound control shows what the code set into it (an employee picked in a dialog, a default
    ''' region, a password); .NET's EndCurrentEdit pulls every binding into the record, Mono's does
    ''' not, so each changed value is written here. A box that shows nothing of an empty date or flag
    ''' (an opened record's picker showing today, an unticked box), a combo with no item chosen and a
    ''' control not shown yet change nothing; a new record takes the date its picker shows.
    ''' </summary>
    Private Sub WriteCodeSetValues(ByVal parent As Control)
        For Each c As Control In parent.Controls
            If c.DataBindings.Count > 0 Then WriteChangedValues(c, True)
            WriteCodeSetValues(c)
        Next
    End Sub

    ''' <summary>
    ''' A value the code writes into the current record shows in the controls bound to that field, as .NET's currency
    ''' manager pushes a changed current item to them (Mono's does not for a record added through AddNew).
    ''' </summary>
    Private Sub WatchCurrentRecords(ByVal parent As Control)
        For Each c As Control In parent.Controls
            For Each b As Binding In c.DataBindings
                Dim cm As CurrencyManager = TryCast(b.BindingManagerBase, CurrencyManager)
                Dim view As DataView = If(cm Is Nothing, Nothing, TryCast(cm.List, DataView))
                If view Is Nothing OrElse view.Table Is Nothing OrElse Not WatchedRecords.Add(cm) Then Continue For
                AddHandler view.Table.ColumnChanged, Sub(s, args)
                                                         If cm.Position < 0 OrElse cm.Position >= cm.Count OrElse CType(cm.Current, DataRowView).Row IsNot args.Row Then Exit Sub
                                                         For Each bound As Binding In cm.Bindings
                                                             If Not String.Equals(bound.BindingMemberInfo.BindingField, args.Column.ColumnName, StringComparison.OrdinalIgnoreCase) Then Continue For
                                                             Try
                                                                 If Not Shows(CallByName(bound.Control, bound.PropertyName, CallType.Get), args.ProposedValue) Then bound.ReadValue()
                                                             Catch ex As Exception
                                                             End Try
                                                         Next
                                                     End Sub
            Next
            WatchCurrentRecords(c)
        Next
    End Sub

    Private ReadOnly WatchedRecords As New HashSet(Of CurrencyManager)

    Private Sub WriteChangedValues(ByVal c As Control, Optional ByVal bySetting As Boolean = False)
        For Each b As Binding In c.DataBindings
            WriteChangedValue(b, bySetting)
        Next
    End Sub

    ''' <summary>
    ''' Writes the binding's control value to the record when it differs from the record's. The write is made within an
    ''' edit of the record, as .NET's binding begins one: outside an edit, Mono's currency manager reads every bound
    ''' control back from the record, and a value the code set and not yet written was lost. A combo with no item chosen
    ''' writes nothing, when set or left, as .NET's binding writes no value the user did not choose. False when the value
    ''' does not parse.
    ''' </summary>
    Private Function WriteChangedValue(ByVal b As Binding, ByVal bySetting As Boolean) As Boolean
        If Not b.IsBinding OrElse b.BindingManagerBase Is Nothing OrElse b.BindingManagerBase.Position < 0 OrElse b.BindingManagerBase.Count = 0 Then Return True
        Dim view As DataRowView = TryCast(b.BindingManagerBase.Current, DataRowView)
        If view Is Nothing Then Return True
        Dim data As Object = view(b.BindingMemberInfo.BindingField)
        Dim value As Object = CallByName(b.Control, b.PropertyName, CallType.Get)
        Dim opened As Boolean = Not view.IsNew AndAlso view.Row.RowState <> DataRowState.Added
        If value Is Nothing OrElse (bySetting AndAlso (TypeOf data Is DBNull AndAlso (TypeOf value Is Boolean OrElse (opened AndAlso (TypeOf value Is Date OrElse TypeOf b.Control Is DateTimePicker))))) Then Return True
        ' Mono's combo shows its " -- PILIH -- " row for an empty value (NULL or ''), where .NET's shows no item: no item is chosen.
        If Convert.ToString(data) = "" AndAlso TypeOf b.Control Is ComboBox AndAlso b.Control.Text = " -- PILIH -- " Then Return True
        Dim shown As String = Convert.ToString(value)
        Dim format As String = PickerFormat(b)
        If format Is Nothing AndAlso b.FormattingEnabled Then format = b.FormatString
        Dim pushed As Object = If(TypeOf data Is DBNull AndAlso b.NullValue IsNot Nothing, b.NullValue, data)
        Dim stored As String = If(format <> "" AndAlso TypeOf pushed Is IFormattable, CType(pushed, IFormattable).ToString(format, Nothing), Convert.ToString(pushed))
        ' A value that does not parse stays out of the record, as .NET's binding does.
        Try
            If shown <> stored AndAlso Not Shows(value, data) Then
                view.BeginEdit()
                b.WriteValue()
            End If
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>The control's value stands for the stored one ("1/1/2020" for a date at midnight, "5000" for 5000.00).</summary>
    Private Shared Function Shows(ByVal value As Object, ByVal data As Object) As Boolean
        Try
            Return data IsNot Nothing AndAlso Not TypeOf data Is DBNull AndAlso Convert.ChangeType(value, data.GetType()).Equals(data)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Mono's DataGridView drops a bound row from the grid but not from its table, so after Row
    ''' Delete the table rows of the grid rows it dropped are deleted, as on .NET. Mono's DataBoundItem
    ''' goes by row index, so the dropped rows are told by the grid rows shown before the click.
    ''' </summary>
    Private Sub DeleteRowsGoneFromGrids(ByVal parent As Control, ByVal before As Dictionary(Of DataGridViewRow, DataRowView))
        For Each c As Control In parent.Controls
            Dim grid As DataGridView = TryCast(c, DataGridView)
            If grid IsNot Nothing AndAlso grid.DataSource IsNot Nothing Then
                Dim cm As CurrencyManager = TryCast(grid.BindingContext(grid.DataSource, grid.DataMember), CurrencyManager)
                Dim shown As Integer = grid.Rows.Cast(Of DataGridViewRow).Count(Function(r) r.DataBoundItem IsNot Nothing)
                If cm IsNot Nothing AndAlso (shown < cm.List.Count OrElse before.Any(Function(p) p.Value.IsNew AndAlso p.Value.DataView Is cm.List AndAlso Not grid.Rows.Contains(p.Key))) Then
                    For Each kv In before.Where(Function(p) p.Value.DataView Is cm.List AndAlso Not grid.Rows.Contains(p.Key) AndAlso _
                                                    p.Value.Row.RowState <> DataRowState.Deleted AndAlso (p.Value.IsNew OrElse p.Value.Row.RowState <> DataRowState.Detached)).ToList
                        ' A row added and not yet committed is dropped from the table, as .NET's grid cancels it.
                        If kv.Value.IsNew Then kv.Value.CancelEdit() Else kv.Value.Delete()
                    Next
                    ' Mono's grid drops one more row for each table row deleted here; the position is brought within
                    ' the rows it still shows, so the refresh that lays them out again can move there.
                    If cm.Position >= grid.Rows.Count Then cm.Position = grid.Rows.Count - 1
                    cm.Refresh()
                End If
            End If
            DeleteRowsGoneFromGrids(c, before)
        Next
    End Sub

    Private Sub BoundRows(ByVal parent As Control, ByVal rows As Dictionary(Of DataGridViewRow, DataRowView))
        For Each c As Control In parent.Controls
            Dim grid As DataGridView = TryCast(c, DataGridView)
            If grid IsNot Nothing AndAlso grid.DataSource IsNot Nothing Then
                For Each r As DataGridViewRow In grid.Rows
                    If TypeOf r.DataBoundItem Is DataRowView Then rows(r) = CType(r.DataBoundItem, DataRowView)
                Next
            End If
            BoundRows(c, rows)
        Next
    End Sub

    ''' <summary>
    ''' A formatted number such as "1,500.00" goes back into a numeric column as on .NET (Mono's
    ''' converters do not take the thousands separator). Mono's Binding constructors drop their
    ''' formattingEnabled argument; a binding given a format string was made with it, and .NET's binding
    ''' then refuses a number that does not parse: the record keeps its value and the box shows it again.
    ''' Mono's binding writes a box's value when the box is left even if the user changed nothing (an empty box
    ''' stored "" over NULL and marked the record changed); .NET's writes only a modified value, so the box's
    ''' binding writes on leaving only a value that differs from the record's, and keeps the box on one that
    ''' does not parse, as Mono's did.
    ''' </summary>
    Private Sub DataBindings_CollectionChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If e.Action = System.ComponentModel.CollectionChangeAction.Add Then
            Dim b As Binding = CType(e.Element, Binding)
            AddHandler b.Parse, AddressOf Binding_Parse
            AddHandler b.Format, AddressOf Binding_Format
            If b.DataSourceUpdateMode = DataSourceUpdateMode.OnValidation AndAlso b.Control IsNot Nothing Then
                b.DataSourceUpdateMode = DataSourceUpdateMode.Never
                AddHandler b.Control.Validating, Sub(s, args)
                                                     If Not WriteChangedValue(b, False) Then args.Cancel = True
                                                 End Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' A date bound to a DateTimePicker's Text is shown in the picker's own format and read back
    ''' as its Value, as on .NET (Mono's picker takes Text only in exactly that format).
    ''' </summary>
    Private Shared Function PickerFormat(ByVal binding As Binding) As String
        Dim picker As DateTimePicker = TryCast(binding.Control, DateTimePicker)
        If picker Is Nothing OrElse Not String.Equals(binding.PropertyName, "Text", StringComparison.OrdinalIgnoreCase) Then Return Nothing
        Dim dates As Globalization.DateTimeFormatInfo = Globalization.CultureInfo.CurrentCulture.DateTimeFormat
        Select Case picker.Format
            Case DateTimePickerFormat.Custom : Return picker.CustomFormat
            Case DateTimePickerFormat.Long : Return dates.LongDatePattern
            Case DateTimePickerFormat.Time : Return dates.LongTimePattern
            Case Else : Return dates.ShortDatePattern
        End Select
    End Function

    Private Sub Binding_Format(ByVal sender As Object, ByVal e As ConvertEventArgs)
        Dim format As String = PickerFormat(CType(sender, Binding))
        If format IsNot Nothing AndAlso TypeOf e.Value Is Date Then e.Value = CDate(e.Value).ToString(format)
        ' A number bound to a ComboBox's SelectedValue finds its item among text codes, as .NET's lookup converts it
        ' (Mono compares the value as it is, so a stored month 2 does not select the code "2").
        Dim combo As ComboBox = TryCast(CType(sender, Binding).Control, ComboBox)
        Dim first As DataRowView = If(combo Is Nothing OrElse combo.Items.Count = 0, Nothing, TryCast(combo.Items(0), DataRowView))
        If first IsNot Nothing AndAlso String.Equals(CType(sender, Binding).PropertyName, "SelectedValue", StringComparison.OrdinalIgnoreCase) _
            AndAlso first.Row.Table.Columns.Contains(combo.ValueMember) AndAlso first.Row.Table.Columns(combo.ValueMember).DataType Is GetType(String) _
            AndAlso e.Value IsNot Nothing AndAlso Not TypeOf e.Value Is String AndAlso Not TypeOf e.Value Is DBNull Then e.Value = Convert.ToString(e.Value)
        ' An empty flag shows an unticked box, as on .NET (Mono's binding throws converting DBNull to Boolean).
        If TypeOf e.Value Is DBNull AndAlso e.DesiredType Is GetType(Boolean) Then e.Value = False
    End Sub

    Private Sub Binding_Parse(ByVal sender As Object, ByVal e As ConvertEventArgs)
        If PickerFormat(CType(sender, Binding)) IsNot Nothing AndAlso e.DesiredType Is GetType(Date) Then
            e.Value = CType(CType(sender, Binding).Control, DateTimePicker).Value
            Exit Sub
        End If
        Dim text As String = TryCast(e.Value, String)
        If text Is Nothing Then Exit Sub
        Dim number As Decimal
        Dim b As Binding = CType(sender, Binding)
        If Not (e.DesiredType Is GetType(Decimal) OrElse e.DesiredType Is GetType(Double) OrElse e.DesiredType Is GetType(Single)) Then Exit Sub
        If text.Trim <> "" AndAlso Decimal.TryParse(text, Globalization.NumberStyles.Number, Globalization.CultureInfo.CurrentCulture, number) Then
            e.Value = Convert.ChangeType(number, e.DesiredType)
        ElseIf b.FormatString <> "" AndAlso TypeOf b.BindingManagerBase.Current Is DataRowView Then
            e.Value = CType(b.BindingManagerBase.Current, DataRowView)(b.BindingMemberInfo.BindingField)
            b.ReadValue()
        End If
    End Sub
#End Region

#Region "Parameters and settings"
    ''' <summary>
    ''' Parameter holds KEY=value pairs separated by ";" (as TransBrowser hands them in).
    ''' </summary>
    Public Function GetParameterCollection(ByVal param As String) As Collection
        Dim coll As New Collection
        For Each pair As String In Split(param & "", ";")
            Dim pos As Integer = InStr(pair, "=")
            If pos > 1 Then
                Dim key As String = Trim(Strings.Left(pair, pos - 1))
                If Not coll.Contains(key) Then coll.Add(Trim(Mid(pair, pos + 1)), key)
            End If
        Next
        Return coll
    End Function

    Public Function GetValueFromParameter(ByVal coll As Collection, ByVal key As String) As String
        If coll.Contains(key) Then Return CStr(coll(key))
        Return ""
    End Function

    Public Function GetBolValueFromParameter(ByVal coll As Collection, ByVal key As String) As Boolean
        Dim value As String = GetValueFromParameter(coll, key).ToUpper
        Return value = "TRUE" OrElse value = "1" OrElse value = "Y" OrElse value = "YES"
    End Function

    ''' <summary>
    ''' Loads the global settings and lays the program's own settings over them.
    ''' </summary>
    Public Function MergeProgramSetting(ByVal program_id As String) As Boolean
        tbl_MstSetting.Clear()
        tbl_MstSettingProgram.Clear()
        DataFill(tbl_MstSetting, "ms_MstSetting_Select", "")
        DataFill(tbl_MstSettingProgram, "ms_MstSettingProgram_Select", "program_id = '" & Replace(program_id, "'", "''") & "'")
        For Each prg As DataRow In tbl_MstSettingProgram.Rows
            Dim found() As DataRow = tbl_MstSetting.Select("setting_id = '" & Replace(CStr(prg("setting_id")), "'", "''") & "'")
            If found.Length > 0 Then
                found(0)("setting_value") = prg("setting_value")
            Else
                tbl_MstSetting.Rows.Add(prg("setting_id"), prg("setting_value"))
            End If
        Next
        tbl_MstSetting.AcceptChanges()
        Return True
    End Function

    Public Function GetSetting(ByVal setting_id As String) As String
        If Not tbl_MstSetting.Columns.Contains("setting_id") Then Return ""
        Dim found() As DataRow = tbl_MstSetting.Select("setting_id = '" & Replace(setting_id, "'", "''") & "'")
        If found.Length = 0 Then Return ""
        Return found(0)("setting_value").ToString
    End Function

    ''' <summary>value_if_null for Nothing or DBNull, else the value itself.</summary>
    Public Function IsDbNull(ByVal value As Object, ByVal value_if_null As Object) As Object
        If value Is Nothing OrElse value Is DBNull.Value Then Return value_if_null
        Return value
    End Function

    ''' <summary>The screens' one-argument IsDBNull, which the member above would otherwise hide.</summary>
    Public Function IsDbNull(ByVal value As Object) As Boolean
        Return Microsoft.VisualBasic.IsDBNull(value)
    End Function
#End Region

#Region "Data helpers"
    Private Function CreateService() As wsBase
        Dim ws As New wsBase
        ws.Url = ServiceUrl
        If proxy <> "noproxy" Then
            Dim proxyObject As New WebProxy(proxyip, proxyport)
            proxyObject.BypassProxyOnLocal = True
            ws.Proxy = proxyObject
        End If
        Return ws
    End Function

    ''' <summary>
    ''' Replaces datatable's rows with the first table the service returns, keeping its columns. A column the
    ''' load adds is shown by the grid columns of this screen laid out for it, as .NET's grid binds a column its
    ''' source gains (Mono's binds a grid column only as it is added or its grid bound).
    ''' </summary>
    Private Sub LoadResult(ByVal datatable As DataTable, ByVal ds As DataSet)
        Dim known As Integer = datatable.Columns.Count
        datatable.Clear()
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            datatable.Load(ds.Tables(0).CreateDataReader())
        End If
        If datatable.Columns.Count > known Then BindAddedColumns(Me, datatable, known)
    End Sub

    Private Sub BindAddedColumns(ByVal parent As Control, ByVal datatable As DataTable, ByVal first As Integer)
        For Each c As Control In parent.Controls
            Dim grid As DataGridView = TryCast(c, DataGridView)
            Dim cm As CurrencyManager = If(grid Is Nothing OrElse grid.DataSource Is Nothing, Nothing, TryCast(grid.BindingContext(grid.DataSource, grid.DataMember), CurrencyManager))
            If cm IsNot Nothing AndAlso TypeOf cm.List Is DataView AndAlso CType(cm.List, DataView).Table Is datatable Then
                For Each column As DataGridViewColumn In grid.Columns.Cast(Of DataGridViewColumn).Where(Function(col) datatable.Columns.IndexOf(col.DataPropertyName) >= first).ToList
                    Dim index As Integer = column.Index
                    grid.Columns.Remove(column)
                    grid.Columns.Insert(index, column)
                Next
            End If
            BindAddedColumns(c, datatable, first)
        Next
    End Sub

    Private Function RunWithLoading(ByVal message As String, ByVal work As Func(Of DataSet)) As DataSet
        Dim fLoading As New frmLoading
        Try
            fLoading.Show()
            fLoading.SetMessage(message)
            fLoading.Refresh()
            ' While the mouse press that started this fill is held (a combo list refilled in its DropDown handler), its
            ' release stays queued: handled here, before Mono's combo has marked its list open, it would leave the mouse
            ' with the combo, and the list would read the next click one combo height too low. The window then shows
            ' unpainted.
            If Control.MouseButtons = MouseButtons.None Then Application.DoEvents()
            Return work()
        Finally
            fLoading.Hide()
            fLoading.Dispose()
        End Try
    End Function

    Public Function DataFill(ByRef datatable As DataTable, ByVal procedure As String, ByVal criteria As String, _
                             Optional ByVal channel_id As String = "", Optional ByVal message As String = "") As Boolean
        Dim ds As DataSet = RunWithLoading(message, Function()
                                                        Dim mds As New DataSet
                                                        CreateService().DataFill(mds, procedure, criteria, channel_id, UserName, UserNameweb, UserPassword)
                                                        Return mds
                                                    End Function)
        LoadResult(datatable, ds)
        Return True
    End Function

    Public Function DataFillPage(ByRef datatable As DataTable, ByVal procedure As String, ByVal criteria As String, _
                                 ByVal currpage As Integer, ByVal pagesize As Integer, Optional ByVal channel_id As String = "", _
                                 Optional ByVal message As String = "") As Boolean
        Dim ds As DataSet = RunWithLoading(message, Function()
                                                        Dim mds As New DataSet
                                                        CreateService().DataFillPage(mds, procedure, criteria, currpage, pagesize, channel_id, UserName, UserNameweb, UserPassword)
                                                        Return mds
                                                    End Function)
        LoadResult(datatable, ds)
        Return True
    End Function

    ''' <summary>
    ''' Lookup tables that the screens read at Load; they are read again from the service each time.
    ''' </summary>
    Public Function DataFillFromCache(ByRef datatable As DataTable, ByVal procedure As String, Optional ByVal criteria As String = "", _
                                      Optional ByVal message As String = "") As Boolean
        ' A caller may hand in a table it has not created yet (006's uiMstWorkSchemaMonth); it gets a new one.
        If datatable Is Nothing Then datatable = New DataTable
        Return DataFill(datatable, procedure, criteria, "", message)
    End Function

    Public Function DataFillUserParam(ByRef datatable As DataTable, ByVal procedure As String, ByVal user As String, _
                                      ByVal criteria As String, Optional ByVal message As String = "") As Boolean
        Dim ds As DataSet = RunWithLoading(message, Function()
                                                        Dim mds As New DataSet
                                                        CreateService().DataFillUserParam(mds, procedure, user, criteria, 0)
                                                        Return mds
                                                    End Function)
        LoadResult(datatable, ds)
        Return True
    End Function

    ''' <summary>The " -- PILIH -- " row first in a combo's table, once (its columns text where the table has none yet).</summary>
    Private Shared Sub AddPlaceholder(ByVal datatable As DataTable, ByVal valuemember As String, ByVal displaymember As String)
        If Not datatable.Columns.Contains(valuemember) Then datatable.Columns.Add(valuemember, GetType(String))
        If Not datatable.Columns.Contains(displaymember) Then datatable.Columns.Add(displaymember, GetType(String))
        If datatable.Rows.Count > 0 AndAlso datatable.Rows(0).RowState <> DataRowState.Deleted AndAlso Convert.ToString(datatable.Rows(0)(displaymember)) = " -- PILIH -- " Then Exit Sub
        Dim dr As DataRow = datatable.NewRow
        dr(valuemember) = "0"
        dr(displaymember) = " -- PILIH -- "
        datatable.Rows.InsertAt(dr, 0)
    End Sub

    Public Function DataFillForCombo(ByVal valuemember As String, ByVal displaymember As String, ByRef datatable As DataTable, _
                                     ByVal procedure As String, ByVal criteria As String, _
                                     Optional ByVal channel_id As String = "", Optional ByVal message As String = "") As Boolean
        datatable.Clear()
        AddPlaceholder(datatable, valuemember, displaymember)
        If procedure <> "" Then DataFill(datatable, procedure, criteria, channel_id, message)
        AddPlaceholder(datatable, valuemember, displaymember)
        Return True
    End Function

    Public Function ComboFill(ByRef combobox As ComboBox, ByVal valuemember As String, ByVal displaymember As String, _
                              ByRef datatable As DataTable, ByVal procedure As String, ByVal criteria As String, _
                              Optional ByVal channel_id As String = "", Optional ByVal message As String = "") As Boolean
        DataFillForCombo(valuemember, displaymember, datatable, procedure, criteria, channel_id, message)
        Return ComboLink(combobox, valuemember, displaymember, datatable, False)
    End Function

    Public Function ComboFillUserParam(ByRef combobox As ComboBox, ByVal valuemember As String, ByVal displaymember As String, _
                                       ByRef datatable As DataTable, ByVal procedure As String, ByVal user As String, _
                                       ByVal criteria As String, Optional ByVal message As String = "") As Boolean
        datatable.Clear()
        AddPlaceholder(datatable, valuemember, displaymember)
        If procedure <> "" Then DataFillUserParam(datatable, procedure, user, criteria, message)
        Return ComboLink(combobox, valuemember, displaymember, datatable, True)
    End Function

    Public Function ComboLink(ByRef combobox As ComboBox, ByVal valuemember As String, ByVal displaymember As String, _
                              ByRef datatable As DataTable, Optional ByVal withOption As Boolean = True) As Boolean
        If withOption Then AddPlaceholder(datatable, valuemember, displaymember)
        combobox.DataSource = datatable
        combobox.ValueMember = valuemember
        combobox.DisplayMember = displaymember
        Return True
    End Function

    Public Function CreateDataGridViewColumn(ByVal column As DataGridViewColumn, ByVal name As String, ByVal header As String, _
                                             ByVal dataPropertyName As String, Optional ByVal width As Integer = 100) As DataGridViewColumn
        column.Name = name
        column.HeaderText = header
        column.DataPropertyName = dataPropertyName
        ' A width of 0 (the lookup dialogs' text columns) keeps the column's own width: Width cannot go below MinimumWidth.
        If width > 0 Then column.Width = width
        Return column
    End Function

    Public Function CreateDataGridViewComboBinding(ByVal dgv As DataGridView, ByVal columnName As String, ByVal valuemember As String, _
                                                   ByVal displaymember As String, ByVal datatable As DataTable) As Boolean
        Dim column As DataGridViewComboBoxColumn = TryCast(dgv.Columns(columnName), DataGridViewComboBoxColumn)
        If column Is Nothing Then Return False
        column.CellTemplate = New ComboValueCell
        column.DataSource = datatable
        column.ValueMember = valuemember
        column.DisplayMember = displaymember
        Return True
    End Function

    ''' <summary>
    ''' A grid combo cell that shows its item's DisplayMember and keeps its ValueMember, and whose editor
    ''' starts on the cell's item, as .NET's does (Mono's shows and stores the displayed text, and its
    ''' editor starts on the first item).
    ''' </summary>
    Private Class ComboValueCell
        Inherits DataGridViewComboBoxCell

        ''' <summary>The toMember of the item whose fromMember is value, or Nothing.</summary>
        Private Function Lookup(ByVal value As Object, ByVal fromMember As String, ByVal toMember As String) As Object
            Dim items As IList = If(TypeOf DataSource Is System.ComponentModel.IListSource, CType(DataSource, System.ComponentModel.IListSource).GetList(), TryCast(DataSource, IList))
            If items Is Nothing OrElse value Is Nothing OrElse TypeOf value Is DBNull Then Return Nothing
            For Each item As Object In items
                Dim members As System.ComponentModel.PropertyDescriptorCollection = System.ComponentModel.TypeDescriptor.GetProperties(item)
                If members(fromMember) IsNot Nothing AndAlso members(toMember) IsNot Nothing AndAlso _
                    Convert.ToString(members(fromMember).GetValue(item)) = Convert.ToString(value) Then Return members(toMember).GetValue(item)
            Next
            Return Nothing
        End Function

        Protected Overrides Function GetFormattedValue(ByVal value As Object, ByVal rowIndex As Integer, ByRef cellStyle As DataGridViewCellStyle, _
                                                       ByVal valueTypeConverter As System.ComponentModel.TypeConverter, _
                                                       ByVal formattedValueTypeConverter As System.ComponentModel.TypeConverter, _
                                                       ByVal context As DataGridViewDataErrorContexts) As Object
            Dim shown As Object = Lookup(value, ValueMember, DisplayMember)
            If shown IsNot Nothing Then Return Convert.ToString(shown)
            Return MyBase.GetFormattedValue(value, rowIndex, cellStyle, valueTypeConverter, formattedValueTypeConverter, context)
        End Function

        Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal cellStyle As DataGridViewCellStyle, _
                                                      ByVal formattedValueTypeConverter As System.ComponentModel.TypeConverter, _
                                                      ByVal valueTypeConverter As System.ComponentModel.TypeConverter) As Object
            Dim value As Object = Lookup(formattedValue, DisplayMember, ValueMember)
            If value IsNot Nothing Then Return value
            Return MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter)
        End Function

        Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
            MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
            CType(DataGridView.EditingControl, ComboBox).Text = Convert.ToString(initialFormattedValue)
        End Sub
    End Class
#End Region
End Class
