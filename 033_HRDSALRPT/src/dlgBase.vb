''' <summary>
''' A modal dialog base that borrows its owner form's data source and helper routines. OpenDialog
''' records the channel id, stores the owner as a uiBase through frmUI, copies that form's DSN,
''' shows itself modally, and after it closes returns whatever myRetObj then holds. The combo,
''' setting and grid-column helpers all forward to the stored form, so they work only once
''' OpenDialog or a direct frmUI assignment has set it.
''' </summary>
Public Class dlgBase
    Private mDSN As String
    Private mDataFiller As clsDataFiller
    Private mChannel_id As String
    Public myRetObj As Object
    Private mFrmUi As uiBase
    Public frmOwner As Object

    Overloads Function OpenDialog(ByVal owner As System.Windows.Forms.IWin32Window, ByVal ui As Object, ByVal channel_id As String) As Object
        Me.mChannel_id = channel_id
        ' The owner must be a uiBase, or CType throws InvalidCastException; the setter fills
        ' mFrmUi, which the next line reads, so this must run first.
        Me.frmUI = CType(owner, uiBase)
        ' The DSN is copied once here, so later changes on the owner's DSN are not seen through
        ' the DSN property.
        mDSN = Me.mFrmUi.DSN
        ' ShowDialog blocks until the dialog closes, so myRetObj must be set by the dialog's own
        ' code before it closes, or the caller gets Nothing.
        Me.ShowDialog(owner)
        Return Me.myRetObj
    End Function
    Public ReadOnly Property DSN() As String
        Get
            Return mDSN
        End Get
    End Property
    ''' <summary>
    ''' Typed as Object, so the helper calls made through it below are resolved late, at run time.
    ''' </summary>
    Public Property frmUI() As Object
        Get
            Return mFrmUi
        End Get
        Set(ByVal Value As Object)
            mFrmUi = CType(Value, uiBase)
        End Set
    End Property

#Region "function from dlgbase"
    Public Function ComboFill(ByRef combobox As System.Windows.Forms.ComboBox, ByVal valuemember As String, _
                              ByVal displaymember As String, ByRef dt As DataTable, _
                              ByVal procedure As String, ByVal criteria As String, Optional ByVal channel_id As String = "") As Boolean
        ' channel_id is passed as given, defaulting to an empty string, and is not replaced by the
        ' stored mChannel_id.
        Return Me.frmUI.ComboFill(combobox, valuemember, displaymember, dt, procedure, criteria, channel_id)
    End Function
    Public Function ComboLink(ByRef combobox As System.Windows.Forms.ComboBox, ByVal valuemember As String, _
                              ByVal displaymember As String, ByRef datatable As DataTable, ByVal withOption As Boolean) As Boolean
        Return Me.frmUI.ComboLink(combobox, valuemember, displaymember, datatable, withOption)
    End Function

    Public Function getSetting(ByVal setting_id As String) As String
        Return Me.frmUI.GetSetting(setting_id)
    End Function

    Public Function CreateDataGridViewColumn(ByVal col As DataGridViewTextBoxColumn, ByVal name As String, ByVal headertext As String, ByVal datapropertyname As String, Optional ByVal width As Integer = 100) As DataGridViewTextBoxColumn
        Return Me.frmUI.CreateDataGridViewColumn(col, name, headertext, datapropertyname, width)
    End Function
    Public Function CreateDataGridViewColumn(ByVal col As DataGridViewComboBoxColumn, ByVal name As String, ByVal headertext As String, ByVal datapropertyname As String, Optional ByVal width As Integer = 100) As DataGridViewComboBoxColumn
        Return Me.frmUI.CreateDataGridViewColumn(col, name, headertext, datapropertyname, width)
    End Function
    Public Function CreateDataGridViewColumn(ByVal col As DataGridViewCheckBoxColumn, ByVal name As String, ByVal headertext As String, ByVal datapropertyname As String, Optional ByVal width As Integer = 100) As DataGridViewCheckBoxColumn
        Return Me.frmUI.CreateDataGridViewColumn(col, name, headertext, datapropertyname, width)
    End Function
    Public Function CreateDataGridViewComboBinding(ByRef objDgv As DataGridView, ByVal columnname As String, ByVal datavalue As String, ByVal datamember As String, ByVal dt As DataTable) As Boolean
        ' The owner's result is not kept, so this method returns True whenever the call does not
        ' throw.
        Me.frmUI.CreateDataGridViewComboBinding(objDgv, columnname, datavalue, datamember, dt)
        Return True
    End Function

#End Region

    Private Sub dlgBase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
