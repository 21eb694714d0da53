' Gives modal dialogs access to their owning uiBase form's connection string and data and grid
' helpers, passing each helper call straight on to that form. OpenDialog must run first: it
' records the owner as frmUI and copies its DSN before showing the dialog, and it returns whatever
' the dialog left in myRetObj. On load, the dialog walks its control tree so that bindings added
' from then on write to their source on each change. The same walk makes a left click on a grid's
' row header call that grid's CellClick handlers with column -1.
Imports System.Data.Sql
Imports System.Data.SqlClient


Public Class dlgBase

    Private mDSN As String
    Dim mChannel_id As String
    ''' <summary>
    ''' Returned by OpenDialog once the dialog closes, so the dialog's code sets it to pass back a
    ''' result; it stays Nothing if nothing does.
    ''' </summary>
    Public myRetObj As Object
    Private mFrmUi As uiBase
    Public frmOwner As Object

    Public ReadOnly Property DSN() As String
        Get
            Return mDSN
        End Get
    End Property
    ''' <summary>
    ''' Typed Object, so the helper calls below are resolved at run time against the uiBase kept in
    ''' mFrmUi. The setter throws InvalidCastException for anything that is not a uiBase.
    ''' </summary>
    Public Property frmUI() As Object
        Get
            Return mFrmUi
        End Get
        Set(ByVal ui As Object)
            mFrmUi = CType(ui, uiBase)

        End Set
    End Property

    ''' <summary>
    ''' The ui argument is not read; the owner itself becomes frmUI, so the owner must be a uiBase.
    ''' ShowDialog blocks until the dialog closes, and myRetObj is read only after that.
    ''' </summary>
    Public Function OpenDialog(ByVal owner As IWin32Window, ByVal ui As Object, ByVal channel_id As String) As Object
        mChannel_id = channel_id
        Me.frmUI = CType(owner, uiBase)
        mDSN = mFrmUi.DSN
        Me.ShowDialog(owner)
        Return Me.myRetObj
    End Function

    ''' <summary>
    ''' Each helper from here on needs frmUI, which is set in OpenDialog, so calling one before
    ''' OpenDialog finds no form to call.
    ''' </summary>
    Public Function ComboFill(ByRef combobox As ComboBox, ByVal valuemember As String, ByVal displaymember As String, ByRef dt As DataTable, ByVal procedure As String, ByVal criteria As String, Optional ByVal channel_id As String = "") As Boolean
        Return frmUI.ComboFill(combobox, valuemember, displaymember, dt, procedure, criteria, channel_id)
    End Function

    Public Function DataFill(ByRef datatable As DataTable, ByVal procedure As String, ByVal criteria As String, Optional ByVal channel_id As String = "") As Boolean
        Return frmUI.DataFill(datatable, procedure, criteria, channel_id)
    End Function

    Public Function ComboLink(ByRef combobox As ComboBox, ByVal valuemember As String, ByVal displaymember As String, ByRef datatable As DataTable, ByVal withOption As Boolean) As Boolean
        Return frmUI.ComboLink(combobox, valuemember, displaymember, datatable, withOption)
    End Function

    Public Function getSetting(ByVal setting_id As String) As String
        Return frmUI.GetSetting(setting_id)
    End Function

    Public Function CreateDataGridViewColumn(ByVal col As DataGridViewTextBoxColumn, ByVal name As String, ByVal headertext As String, ByVal datapropertyname As String, Optional ByVal width As Integer = 100) As DataGridViewTextBoxColumn
        Return frmUI.CreateDataGridViewColumn(col, name, headertext, datapropertyname, width)
    End Function
    Public Function CreateDataGridViewColumn(ByVal col As DataGridViewComboBoxColumn, ByVal name As String, ByVal headertext As String, ByVal datapropertyname As String, Optional ByVal width As Integer = 100) As DataGridViewComboBoxColumn
        Return frmUI.CreateDataGridViewColumn(col, name, headertext, datapropertyname, width)
    End Function
    Public Function CreateDataGridViewColumn(ByVal col As DataGridViewCheckBoxColumn, ByVal name As String, ByVal headertext As String, ByVal datapropertyname As String, Optional ByVal width As Integer = 100) As DataGridViewCheckBoxColumn
        Return frmUI.CreateDataGridViewColumn(col, name, headertext, datapropertyname, width)
    End Function
    ''' <summary>
    ''' Returns True whatever the owner's call reports.
    ''' </summary>
    Public Function CreateDataGridViewComboBinding(ByRef objDgv As DataGridView, ByVal columnname As String, ByVal datavalue As String, ByVal datamember As String, ByVal dt As DataTable) As Boolean
        frmUI.CreateDataGridViewComboBinding(objDgv, columnname, datavalue, datamember, dt)
        Return True
    End Function

    ''' <summary>
    ''' .NET's EndCurrentEdit pulls the values that code sets into a dialog's bound controls (channel, preset
    ''' type, picked row ...) into the result's row; Mono's does not, so each binding writes on change.
    ''' A row header click makes its row the current one and raises CellClick with column -1, as on .NET, where the
    ''' dialogs tick the row that OK takes; Mono's grid raises no CellClick there (its OnCellClick takes no column -1),
    ''' so the grid's CellClick handlers are called here.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        ' Runs before MyBase.OnLoad raises Load, so the handlers are in place when Load handlers
        ' add bindings. Bindings added before this point keep their own update mode.
        WatchBindings(Me)
        MyBase.OnLoad(e)
    End Sub

    Private Sub WatchBindings(ByVal parent As Control)
        ' Recurses into every control present at load time; controls added later are not watched.
        For Each c As Control In parent.Controls
            AddHandler c.DataBindings.CollectionChanged, AddressOf DataBindings_CollectionChanged
            ' Grid_MouseDown is a shared method on uiBase, so all dialogs use the same handler.
            If TypeOf c Is DataGridView Then AddHandler c.MouseDown, AddressOf uiBase.Grid_MouseDown
            If TypeOf c Is DataGridView Then AddHandler c.MouseClick, AddressOf Grid_MouseClick
            WatchBindings(c)
        Next
    End Sub

    Private Sub Grid_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim grid As DataGridView = CType(sender, DataGridView)
        Dim hit As DataGridView.HitTestInfo = grid.HitTest(e.X, e.Y)
        ' CellClickEvent is looked up as a private static key on DataGridView. If the type has no
        ' such field, key is Nothing and the method returns without raising anything.
        Dim key As Reflection.FieldInfo = GetType(DataGridView).GetField("CellClickEvent", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic)
        ' Acts only for a left click on a row header with a real row; a click on the column-header
        ' corner gives a RowIndex of -1.
        If e.Button <> MouseButtons.Left OrElse hit.Type <> DataGridViewHitTestType.RowHeader OrElse hit.RowIndex < 0 OrElse key Is Nothing Then Exit Sub
        ' The protected Events list of Component holds the grid's delegates, keyed by the field's
        ' value.
        Dim events As System.ComponentModel.EventHandlerList = CType(GetType(System.ComponentModel.Component).GetProperty("Events", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(grid, Nothing), System.ComponentModel.EventHandlerList)
        Dim handler As DataGridViewCellEventHandler = CType(events(key.GetValue(Nothing)), DataGridViewCellEventHandler)
        ' handler is Nothing when no CellClick handler is attached. With columnIndex -1, the
        ' handlers can tell a row-header click from a cell click.
        If handler IsNot Nothing Then handler(grid, New DataGridViewCellEventArgs(-1, hit.RowIndex))
    End Sub

    Private Sub DataBindings_CollectionChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        ' Only additions are changed. OnPropertyChanged writes the value to the source on every
        ' change of the control's property instead of on validation.
        If e.Action = System.ComponentModel.CollectionChangeAction.Add Then CType(e.Element, Binding).DataSourceUpdateMode = DataSourceUpdateMode.OnPropertyChanged
    End Sub

    Private Sub dlgBase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
