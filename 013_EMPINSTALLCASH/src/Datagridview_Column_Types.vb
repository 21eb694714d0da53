Imports System.Windows.Forms
Imports System.ComponentModel

''' <summary>
''' Grid column whose cells are CalendarCell, edited in place with a date picker.
''' </summary>
Public Class DataGridViewCalendarColumn
    Inherits DataGridViewColumn
    Public Sub New()
        ' This CalendarCell becomes the template that the grid clones for every new row in the
        ' column.
        MyBase.New(New CalendarCell)
    End Sub

    Public Overrides Property CellTemplate() As DataGridViewCell
        Get
            Return MyBase.CellTemplate
        End Get
        Set(ByVal value As DataGridViewCell)
            'Ensure that the cell used for the template is 
            'a CalendarCell.
            If Not value Is Nothing AndAlso _
            Not GetType(CalendarCell).IsAssignableFrom(value.GetType) Then
                Throw New InvalidCastException("Must be a CalendarCell")
            End If
            ' Nothing is accepted here and clears the template.
            MyBase.celltemplate = value
        End Set
    End Property
End Class

Public Class CalendarCell
    Inherits DataGridViewTextBoxCell

    ''' <summary>
    ''' "d" shows the value as a short date in the current culture.
    ''' </summary>
    Public Sub New()
        'Use the short date format.
        Me.style.Format = "d"
    End Sub

    Public Overrides Sub InitializeEditingControl( _
        ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, _
        ByVal dataGridViewCellStyle As DataGridViewCellStyle)
        ' The grid builds the editing control from EditType, so this cast holds only while
        ' EditType returns CalendarEditingControl. The text box cell's base places a control not placed
        ' yet; Mono's grid has placed it already, and there the base would put a text box in its stead.
        If DataGridView.EditingControl.Parent Is Nothing Then
            MyBase.InitializeEditingControl( _
                rowIndex, initialFormattedValue, dataGridViewCellStyle)
        End If
        Dim ctl As CalendarEditingControl = CType(DataGridView.EditingControl, CalendarEditingControl)
        ' The date set below reports to the grid, which Mono's grid hands to the control only after this.
        ctl.EditingControlDataGridView = DataGridView
        'Use the default row value when Value is not valid.
        If Me.Value Is Nothing OrElse Microsoft.VisualBasic.IsDBNull(Me.Value) Then
            ' An empty or DBNull cell opens at DefaultNewRowValue, because a DateTimePicker cannot
            ' hold an empty value.
            ctl.Value = CDate(Me.DefaultNewRowValue)
        Else
            ctl.Value = CDate(Me.Value)
        End If
        ' The date set here is no edit of the cell (.NET ignores the changes made while it initialises the control).
        ctl.EditingControlValueChanged = False
        DataGridView.NotifyCurrentCellDirty(False)
    End Sub

    'Return the type of the editing contol that CalendarCell uses.
    Public Overrides ReadOnly Property EditType() As Type
        Get
            Return GetType(CalendarEditingControl)
        End Get
    End Property

    'Return the type of the value that CalendarCell contains.

    Public Overrides ReadOnly Property ValueType() As Type
        Get
            Return GetType(Date)
        End Get
    End Property

    'Use the current date for the default value.
    Public Overrides ReadOnly Property DefaultNewRowValue() As Object
        Get
            ' Date.Now includes the time of day, which the short-date format hides but keeps in
            ' the value.
            Return Date.Now
        End Get
    End Property
End Class

Class CalendarEditingControl
    Inherits DateTimePicker
    Implements System.Windows.Forms.IDataGridViewEditingControl
    Private dataGridViewControl As DataGridView
    Private valueIsChanged As Boolean = False
    Private rowIndexNum As Integer

    Public Sub New()
        Me.Format = DateTimePickerFormat.Short
    End Sub

    Public Property EditingControlFormattedValue() As Object _
        Implements IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            ' The string carries no time of day, so text passed back through here loses any time
            ' part.
            Return Me.Value.ToShortDateString()
        End Get
        Set(ByVal value As Object)
            If TypeOf value Is String Then
                ' Non-string values are ignored, and DateTime.Parse throws FormatException on text
                ' it cannot read.
                Me.Value = DateTime.Parse(CType(value, String))
            End If
        End Set
    End Property

    Public Function GetEditingControlFormattedValue( _
        ByVal context As DataGridViewDataErrorContexts) As Object _
        Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
        Return Value.ToShortDateString()
    End Function

    Public Sub ApplyCellStyleToEditingControl( _
        ByVal dataGridViewCellStyle As DataGridViewCellStyle) _
        Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
        Me.Font = dataGridViewCellStyle.Font
        Me.CalendarForeColor = dataGridViewCellStyle.ForeColor
        Me.CalendarMonthBackground = dataGridViewCellStyle.BackColor
    End Sub

    Public Property EditingControlRowIndex() As Integer _
        Implements IDataGridViewEditingControl.EditingControlRowIndex
        Get
            Return rowIndexNum
        End Get
        Set(ByVal value As Integer)
            rowIndexNum = value
        End Set
    End Property

    Public Function EditingControlWantsInputKey( _
        ByVal key As Keys, ByVal dataGridViewWantsInputKey As Boolean) _
        As Boolean Implements IDataGridViewEditingControl. _
        EditingControlWantsInputKey
        ' Let the DateTimePicker handle the keys listed.
        Select Case key And Keys.KeyCode
            ' Masking with Keys.KeyCode drops modifiers, so Shift or Ctrl with these keys also
            ' stays in the picker.
            Case Keys.Left, Keys.Up, Keys.Down, Keys.Right, _
            Keys.Home, Keys.End, Keys.PageDown, Keys.PageUp
                Return True
            Case Else
                ' All other keys go to the grid, whatever dataGridViewWantsInputKey says.
                Return False
        End Select
    End Function

    Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) _
        Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
        ' No preparation needs to be done.
    End Sub

    Public ReadOnly Property RepositionEditingControlOnValueChange() _
        As Boolean Implements _
        IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            ' The control keeps its size and position when the date changes.
            Return False
        End Get
    End Property

    Public Property EditingControlDataGridView() As DataGridView _
        Implements IDataGridViewEditingControl.EditingControlDataGridView
        Get
            Return dataGridViewControl
        End Get
        Set(ByVal value As DataGridView)
            dataGridViewControl = value
        End Set
    End Property

    Public Property EditingControlValueChanged() As Boolean _
        Implements IDataGridViewEditingControl.EditingControlValueChanged
        Get
            Return valueIsChanged
        End Get
        Set(ByVal value As Boolean)
            valueIsChanged = value
        End Set
    End Property

    Public ReadOnly Property EditingPanelCursor() As Cursor _
        Implements IDataGridViewEditingControl.EditingPanelCursor
        Get
            Return MyBase.Cursor
        End Get
    End Property

    Protected Overrides Sub OnValueChanged(ByVal eventargs As EventArgs)
        ' Notify the DataGridView that the contents of the cell have changed.
        valueIsChanged = True
        ' Marking the cell dirty makes the grid treat the picker's value as a pending edit to
        ' commit.
        Me.EditingControlDataGridView.NotifyCurrentCellDirty(True)
        MyBase.OnValueChanged(eventargs)
    End Sub
End Class
