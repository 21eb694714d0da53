' Gives a DataGridView a date column whose cells are edited with a DateTimePicker.
' DataGridViewCalendarColumn seeds its cell template with a CalendarCell and refuses any other
' cell type. CalendarEditingControl is the editor the grid hosts. It passes values to and from the
' grid as short-date strings, takes on the cell's font and colours, and marks the current cell
' dirty whenever the picked date changes so that the grid commits the edit.
Imports System.Windows.forms
Imports System.ComponentModel
Imports System.Drawing


Public Class DataGridViewCalendarColumn
    Inherits DataGridViewColumn

    Public Sub New()
        ' The CalendarCell passed to the base constructor becomes the template, so cells the
        ' column creates start out as CalendarCells.
        MyBase.New(New CalendarCell())
    End Sub

    Public Overrides Property CellTemplate() As DataGridViewCell
        Get
            Return MyBase.CellTemplate
        End Get
        Set(ByVal value As DataGridViewCell)

            ' Ensure that the cell used for the template is a CalendarCell.
            If (Not (value Is Nothing)) AndAlso _
                (Not GetType(CalendarCell).IsAssignableFrom(value.GetType())) Then
                ' Nothing is let through, and subclasses of CalendarCell also pass because
                ' IsAssignableFrom accepts derived types.
                Throw New InvalidCastException("Must be a CalendarCell")
            End If
            MyBase.CellTemplate = value

        End Set
    End Property


End Class


Friend Class CalendarEditingControl
    Inherits DateTimePicker
    Implements IDataGridViewEditingControl

    ''' <summary>
    ''' The hosting grid, assigned through EditingControlDataGridView; OnValueChanged calls back
    ''' into it.
    ''' </summary>
    Private dataGridViewControl As DataGridView
    ''' <summary>
    ''' Dirty flag that OnValueChanged sets and the grid reads or resets through
    ''' EditingControlValueChanged.
    ''' </summary>
    Private valueIsChanged As Boolean = False
    Private rowIndexNum As Integer

    Public Sub New()
        Me.Format = DateTimePickerFormat.Short
    End Sub

    Public Property EditingControlFormattedValue() As Object Implements _
            IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            ' The short-date text follows the current culture and drops the time of day.
            Return Me.Value.ToShortDateString()
        End Get
        Set(ByVal value As Object)
            If TypeOf value Is String Then
                ' Values that are not strings are ignored and the current date is kept;
                ' DateTime.Parse reads the text in the current culture and throws FormatException
                ' if it cannot be parsed.
                Me.Value = DateTime.Parse(CType(value, String))
            End If
        End Set
    End Property

    Public Function GetEditingControlFormattedValue(ByVal context As _
            DataGridViewDataErrorContexts) As Object Implements _
            IDataGridViewEditingControl.GetEditingControlFormattedValue

        Return Me.Value.ToShortDateString()

    End Function

    Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As _
            DataGridViewCellStyle) Implements _
            IDataGridViewEditingControl.ApplyCellStyleToEditingControl

        Me.Font = dataGridViewCellStyle.Font
        Me.CalendarForeColor = dataGridViewCellStyle.ForeColor
        Me.CalendarMonthBackground = dataGridViewCellStyle.BackColor
    End Sub

    Public Property EditingControlRowIndex() As Integer Implements _
            IDataGridViewEditingControl.EditingControlRowIndex
        Get
            Return rowIndexNum
        End Get
        Set(ByVal value As Integer)
            rowIndexNum = value
        End Set
    End Property

    Public Function EditingControlWantsInputKey(ByVal key As Keys, _
            ByVal dataGridViewWantsInputKey As Boolean) As Boolean _
            Implements IDataGridViewEditingControl.EditingControlWantsInputKey

        ' Let the DateTimePicker handle the keys listed.
        Select Case key And Keys.KeyCode
            Case Keys.Left, Keys.Up, Keys.Down, Keys.Right, Keys.Home, _
                Keys.End, Keys.PageDown, Keys.PageUp

                Return True
            Case Else
                Return False
        End Select

    End Function

    Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) _
            Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
        ' No preparation needs to be done.
    End Sub

    Public ReadOnly Property RepositionEditingControlOnValueChange() As Boolean Implements _
            IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            ' False tells the grid not to move or resize the editor when the date changes.
            Return False
        End Get
    End Property

    Public Property EditingControlDataGridView() As DataGridView Implements _
            IDataGridViewEditingControl.EditingControlDataGridView
        Get
            Return dataGridViewControl
        End Get
        Set(ByVal value As DataGridView)
            dataGridViewControl = value
        End Set
    End Property

    Public Property EditingControlValueChanged() As Boolean Implements _
            IDataGridViewEditingControl.EditingControlValueChanged
        Get
            Return valueIsChanged
        End Get
        Set(ByVal value As Boolean)
            valueIsChanged = value
        End Set
    End Property

    Public Overloads ReadOnly Property EditingPanelCursor() As Cursor Implements _
            IDataGridViewEditingControl.EditingPanelCursor
        Get
            Return MyBase.Cursor
        End Get
    End Property

    Protected Overrides Sub OnValueChanged(ByVal eventargs As EventArgs)
        ' Notify the DataGridView that the contents of the cell
        ' have changed.
        valueIsChanged = True
        ' Flagging the cell dirty makes the grid treat the edit as pending, so the new date is
        ' pushed back to the cell when the edit is committed.
        Me.EditingControlDataGridView.NotifyCurrentCellDirty(True)
        MyBase.OnValueChanged(eventargs)
    End Sub

End Class
