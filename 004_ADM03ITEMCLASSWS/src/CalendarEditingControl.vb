'Represents a calendar text box control.
Class CalendarEditingControl
    Inherits DateTimePicker
    Implements IDataGridViewEditingControl

    ''' <summary>
    ''' Grid that hosts this control, assigned by the grid through EditingControlDataGridView.
    ''' OnValueChanged calls through it, so it has to be set before the picker's value changes.
    ''' </summary>
    Private dataGridViewControl As DataGridView
    ''' <summary>
    ''' Dirty flag that OnValueChanged sets to True; the grid reads and resets it through
    ''' EditingControlValueChanged.
    ''' </summary>
    Private valueIsChanged As Boolean = False
    Private rowIndexNum As Integer

    Public Sub New()
        ' Short format makes the picker show only the date, which matches the ToShortDateString
        ' text handed back to the grid.
        Me.Format = DateTimePickerFormat.Short
    End Sub

    Public Property EditingControlFormattedValue() As Object _
                Implements IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            ' The text is the date in the current culture's short date pattern, so any time of day
            ' is left out of the cell text.
            Return Me.Value.ToShortDateString()
        End Get
        Set(ByVal value As Object)
            ' Any value that is not a String is ignored and the date stays as it was.
            ' DateTime.Parse throws on text it cannot read as a date.
            If TypeOf value Is String Then
                Me.Value = DateTime.Parse(CStr(value))
            End If
        End Set
    End Property

    Public Function GetEditingControlFormattedValue(ByVal context As System.Windows.Forms.DataGridViewDataErrorContexts) As Object Implements System.Windows.Forms.IDataGridViewEditingControl.GetEditingControlFormattedValue
        ' Returns the same text as EditingControlFormattedValue, whatever the context flags are.
        Return Me.Value.ToShortDateString()
    End Function

    Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As System.Windows.Forms.DataGridViewCellStyle) Implements System.Windows.Forms.IDataGridViewEditingControl.ApplyCellStyleToEditingControl
        ' Only the font and the drop-down calendar's colours are taken from the cell style;
        ' alignment and the other style settings are ignored.
        Me.Font = dataGridViewCellStyle.Font
        Me.CalendarForeColor = dataGridViewCellStyle.ForeColor
        Me.CalendarMonthBackground = dataGridViewCellStyle.BackColor
    End Sub

    Public Property EditingControlRowIndex() As Integer Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlRowIndex
        Get
            Return rowIndexNum
        End Get
        Set(ByVal value As Integer)
            rowIndexNum = value
        End Set
    End Property

    Public Function EditingControlWantsInputKey(ByVal key As System.Windows.Forms.Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlWantsInputKey
        ' Let the DateTimePicker handle the keys listed.
        Select Case key And Keys.KeyCode
            ' The And with Keys.KeyCode strips Shift, Ctrl and Alt, so Shift+Left still matches
            ' Keys.Left. These navigation keys stay in the picker to move between date parts.
            ' Every other key, Tab and Enter included, goes to the grid whatever
            ' dataGridViewWantsInputKey says.
            Case Keys.Left, Keys.Up, Keys.Down, Keys.Right, _
                 Keys.Home, Keys.End, Keys.PageDown, Keys.PageUp
                Return True
            Case Else
                Return False
        End Select
    End Function

    Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements System.Windows.Forms.IDataGridViewEditingControl.PrepareEditingControlForEdit
        ' No preparation needs to be done.
    End Sub

    Public ReadOnly Property RepositionEditingControlOnValueChange() As Boolean Implements System.Windows.Forms.IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            ' The grid does not need to move or resize the editor when the date changes.
            Return False
        End Get
    End Property

    Public Property EditingControlDataGridView() As System.Windows.Forms.DataGridView Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlDataGridView
        Get
            Return dataGridViewControl
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridView)
            dataGridViewControl = value
        End Set
    End Property


    Public Property EditingControlValueChanged() As Boolean Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlValueChanged
        Get
            Return valueIsChanged
        End Get
        Set(ByVal value As Boolean)
            valueIsChanged = value
        End Set
    End Property

    Public ReadOnly Property EditingPanelCursor() As System.Windows.Forms.Cursor Implements System.Windows.Forms.IDataGridViewEditingControl.EditingPanelCursor
        Get
            ' The editing panel uses the picker's own cursor.
            Return MyBase.Cursor
        End Get
    End Property

    ''' <summary>
    ''' Marks the cell dirty before ValueChanged is raised, so the grid treats the edited date as a
    ''' pending change. The flag stays True until the grid clears it.
    ''' </summary>
    Protected Overrides Sub OnValueChanged(ByVal eventargs As System.EventArgs)
        ' Notify the DataGridView that the contents of the cell
        ' have changed.
        valueIsChanged = True
        Me.EditingControlDataGridView.NotifyCurrentCellDirty(True)
        MyBase.OnValueChanged(eventargs)
    End Sub

End Class
