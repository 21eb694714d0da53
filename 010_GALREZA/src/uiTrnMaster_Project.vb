Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid
Imports GALREZA.clsUtil
Imports System.Data
Imports System.Text
Imports System.Threading
Imports System.Data.SqlClient
Imports GALREZA.clsReport
Imports GALREZA.clsSecurity

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class uiTrnMaster_Project
    Inherits GALREZA.uiBase

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The DesignerGenerated attribute on the class makes the compiler expect this constructor to
    ''' call InitializeComponent, so keep that call if the constructor is edited.
    ''' </summary>
    Public Sub New()
        ' The base constructor must run before InitializeComponent, which calls BeginInit on
        ' tbl_MstSetting, tbl_MstUser and tbl_MstSettingProgram; this class does not declare
        ' those, so they come from uiBase.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose; on the finalizer path other managed
        ' objects may already be gone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base class is disposed last, after this form's own components.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uiTrnMaster_Project))
        Me.ftabMain = New FlatTabControl.FlatTabControl
        Me.ftabMain_Disabled = New System.Windows.Forms.TabPage
        Me.ftabMain_List = New System.Windows.Forms.TabPage
        Me.PnlDfMain = New System.Windows.Forms.Panel
        Me.DgvMstProject = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.PnlDfSearch = New System.Windows.Forms.Panel
        Me.obj_Strukturunit_name = New System.Windows.Forms.TextBox
        Me.obj_Strukturunit_id = New System.Windows.Forms.TextBox
        Me.obj_btn_strukturunittarget = New System.Windows.Forms.Button
        Me.btnDown = New System.Windows.Forms.Button
        Me.btnUP = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.obj_isapproved = New System.Windows.Forms.CheckBox
        Me.lbclose = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboSearchChannel = New System.Windows.Forms.ComboBox
        Me.chkSearchChannel = New System.Windows.Forms.CheckBox
        Me.Obj_Strukturunit = New System.Windows.Forms.ComboBox
        Me.obj_Project_name = New System.Windows.Forms.TextBox
        Me.obj_Project_id = New System.Windows.Forms.TextBox
        Me.obj_btn_project = New System.Windows.Forms.Button
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMstProject, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDfSearch.SuspendLayout()
        Me.SuspendLayout()
        '
        'ftabMain
        '
        Me.ftabMain.Controls.Add(Me.ftabMain_Disabled)
        Me.ftabMain.Controls.Add(Me.ftabMain_List)
        Me.ftabMain.Location = New System.Drawing.Point(3, 28)
        Me.ftabMain.myBackColor = System.Drawing.Color.White
        Me.ftabMain.Name = "ftabMain"
        Me.ftabMain.SelectedIndex = 0
        Me.ftabMain.Size = New System.Drawing.Size(747, 517)
        Me.ftabMain.TabIndex = 1
        '
        'ftabMain_Disabled
        '
        Me.ftabMain_Disabled.Location = New System.Drawing.Point(4, 25)
        Me.ftabMain_Disabled.Name = "ftabMain_Disabled"
        Me.ftabMain_Disabled.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabMain_Disabled.Size = New System.Drawing.Size(739, 488)
        Me.ftabMain_Disabled.TabIndex = 2
        Me.ftabMain_Disabled.Text = "Disabled"
        Me.ftabMain_Disabled.UseVisualStyleBackColor = True
        '
        'ftabMain_List
        '
        Me.ftabMain_List.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabMain_List.Controls.Add(Me.PnlDfMain)
        Me.ftabMain_List.Controls.Add(Me.PnlDfSearch)
        Me.ftabMain_List.Location = New System.Drawing.Point(4, 25)
        Me.ftabMain_List.Name = "ftabMain_List"
        Me.ftabMain_List.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabMain_List.Size = New System.Drawing.Size(739, 488)
        Me.ftabMain_List.TabIndex = 0
        Me.ftabMain_List.Text = "List"
        '
        'PnlDfMain
        '
        Me.PnlDfMain.Controls.Add(Me.DgvMstProject)
        Me.PnlDfMain.Location = New System.Drawing.Point(20, 131)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Size = New System.Drawing.Size(704, 296)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvMstProject
        '
        Me.DgvMstProject.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DgvMstProject.ColumnInfo = "6,0,0,0,0,85,Columns:0{Width:54;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.DgvMstProject.Cursor = System.Windows.Forms.Cursors.Default
        Me.DgvMstProject.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstProject.Location = New System.Drawing.Point(0, 0)
        Me.DgvMstProject.Name = "DgvMstProject"
        Me.DgvMstProject.Rows.Count = 1
        Me.DgvMstProject.Rows.DefaultSize = 17
        Me.DgvMstProject.Size = New System.Drawing.Size(704, 296)
        Me.DgvMstProject.StyleInfo = resources.GetString("DgvMstProject.StyleInfo")
        Me.DgvMstProject.TabIndex = 1
        '
        'PnlDfSearch
        '
        Me.PnlDfSearch.Controls.Add(Me.obj_Project_name)
        Me.PnlDfSearch.Controls.Add(Me.obj_Project_id)
        Me.PnlDfSearch.Controls.Add(Me.obj_btn_project)
        Me.PnlDfSearch.Controls.Add(Me.obj_Strukturunit_name)
        Me.PnlDfSearch.Controls.Add(Me.obj_Strukturunit_id)
        Me.PnlDfSearch.Controls.Add(Me.obj_btn_strukturunittarget)
        Me.PnlDfSearch.Controls.Add(Me.btnDown)
        Me.PnlDfSearch.Controls.Add(Me.btnUP)
        Me.PnlDfSearch.Controls.Add(Me.Label2)
        Me.PnlDfSearch.Controls.Add(Me.obj_isapproved)
        Me.PnlDfSearch.Controls.Add(Me.lbclose)
        Me.PnlDfSearch.Controls.Add(Me.Label1)
        Me.PnlDfSearch.Controls.Add(Me.cboSearchChannel)
        Me.PnlDfSearch.Controls.Add(Me.chkSearchChannel)
        Me.PnlDfSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDfSearch.Location = New System.Drawing.Point(3, 3)
        Me.PnlDfSearch.Name = "PnlDfSearch"
        Me.PnlDfSearch.Size = New System.Drawing.Size(733, 53)
        Me.PnlDfSearch.TabIndex = 0
        '
        'obj_Strukturunit_name
        '
        Me.obj_Strukturunit_name.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Strukturunit_name.Location = New System.Drawing.Point(175, 28)
        Me.obj_Strukturunit_name.Name = "obj_Strukturunit_name"
        Me.obj_Strukturunit_name.ReadOnly = True
        Me.obj_Strukturunit_name.Size = New System.Drawing.Size(114, 20)
        Me.obj_Strukturunit_name.TabIndex = 112
        '
        'obj_Strukturunit_id
        '
        Me.obj_Strukturunit_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Strukturunit_id.Location = New System.Drawing.Point(102, 28)
        Me.obj_Strukturunit_id.Name = "obj_Strukturunit_id"
        Me.obj_Strukturunit_id.ReadOnly = True
        Me.obj_Strukturunit_id.Size = New System.Drawing.Size(50, 20)
        Me.obj_Strukturunit_id.TabIndex = 111
        '
        'obj_btn_strukturunittarget
        '
        Me.obj_btn_strukturunittarget.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.obj_btn_strukturunittarget.Location = New System.Drawing.Point(153, 28)
        Me.obj_btn_strukturunittarget.Name = "obj_btn_strukturunittarget"
        Me.obj_btn_strukturunittarget.Size = New System.Drawing.Size(21, 20)
        Me.obj_btn_strukturunittarget.TabIndex = 110
        Me.obj_btn_strukturunittarget.UseVisualStyleBackColor = True
        '
        'btnDown
        '
        Me.btnDown.Image = CType(resources.GetObject("btnDown.Image"), System.Drawing.Image)
        Me.btnDown.Location = New System.Drawing.Point(320, 11)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(23, 29)
        Me.btnDown.TabIndex = 9
        Me.btnDown.UseVisualStyleBackColor = True
        '
        'btnUP
        '
        Me.btnUP.Image = CType(resources.GetObject("btnUP.Image"), System.Drawing.Image)
        Me.btnUP.Location = New System.Drawing.Point(295, 11)
        Me.btnUP.Name = "btnUP"
        Me.btnUP.Size = New System.Drawing.Size(23, 29)
        Me.btnUP.TabIndex = 8
        Me.btnUP.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(14, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 20)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Struktur Unit"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_isapproved
        '
        Me.obj_isapproved.AutoSize = True
        Me.obj_isapproved.Enabled = False
        Me.obj_isapproved.Location = New System.Drawing.Point(504, 5)
        Me.obj_isapproved.Name = "obj_isapproved"
        Me.obj_isapproved.Size = New System.Drawing.Size(72, 17)
        Me.obj_isapproved.TabIndex = 5
        Me.obj_isapproved.Text = "Approved"
        Me.obj_isapproved.UseVisualStyleBackColor = True
        '
        'lbclose
        '
        Me.lbclose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbclose.Location = New System.Drawing.Point(460, 28)
        Me.lbclose.Name = "lbclose"
        Me.lbclose.Size = New System.Drawing.Size(270, 18)
        Me.lbclose.TabIndex = 4
        Me.lbclose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(14, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 20)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Project ID"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSearchChannel
        '
        Me.cboSearchChannel.FormattingEnabled = True
        Me.cboSearchChannel.Location = New System.Drawing.Point(653, 3)
        Me.cboSearchChannel.Name = "cboSearchChannel"
        Me.cboSearchChannel.Size = New System.Drawing.Size(77, 21)
        Me.cboSearchChannel.TabIndex = 1
        '
        'chkSearchChannel
        '
        Me.chkSearchChannel.AutoSize = True
        Me.chkSearchChannel.Location = New System.Drawing.Point(582, 5)
        Me.chkSearchChannel.Name = "chkSearchChannel"
        Me.chkSearchChannel.Size = New System.Drawing.Size(65, 17)
        Me.chkSearchChannel.TabIndex = 0
        Me.chkSearchChannel.Text = "Channel"
        Me.chkSearchChannel.UseVisualStyleBackColor = True
        '
        'Obj_Strukturunit
        '
        Me.Obj_Strukturunit.FormattingEnabled = True
        Me.Obj_Strukturunit.Location = New System.Drawing.Point(102, 28)
        Me.Obj_Strukturunit.Name = "Obj_Strukturunit"
        Me.Obj_Strukturunit.Size = New System.Drawing.Size(210, 21)
        Me.Obj_Strukturunit.TabIndex = 6
        '
        'obj_Project_name
        '
        Me.obj_Project_name.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Project_name.Location = New System.Drawing.Point(175, 5)
        Me.obj_Project_name.Name = "obj_Project_name"
        Me.obj_Project_name.ReadOnly = True
        Me.obj_Project_name.Size = New System.Drawing.Size(114, 20)
        Me.obj_Project_name.TabIndex = 115
        '
        'obj_Project_id
        '
        Me.obj_Project_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Project_id.Location = New System.Drawing.Point(102, 5)
        Me.obj_Project_id.Name = "obj_Project_id"
        Me.obj_Project_id.ReadOnly = True
        Me.obj_Project_id.Size = New System.Drawing.Size(50, 20)
        Me.obj_Project_id.TabIndex = 114
        '
        'obj_btn_project
        '
        Me.obj_btn_project.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.obj_btn_project.Location = New System.Drawing.Point(153, 5)
        Me.obj_btn_project.Name = "obj_btn_project"
        Me.obj_btn_project.Size = New System.Drawing.Size(21, 20)
        Me.obj_btn_project.TabIndex = 113
        Me.obj_btn_project.UseVisualStyleBackColor = True
        '
        'uiTrnMaster_Project
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiTrnMaster_Project"
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMstProject, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDfSearch.ResumeLayout(False)
        Me.PnlDfSearch.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls; assigning a new object to one of
    ''' these fields moves its handlers to that object.
    ''' </summary>
    Friend WithEvents ftabMain As FlatTabControl.FlatTabControl
    Friend WithEvents ftabMain_List As System.Windows.Forms.TabPage
    Friend WithEvents PnlDfSearch As System.Windows.Forms.Panel
    Friend WithEvents PnlDfMain As System.Windows.Forms.Panel
    ''' <summary>
    ''' The channel checkbox and its combo sit together at the top right of the search panel, above
    ''' lbclose.
    ''' </summary>
    Friend WithEvents chkSearchChannel As System.Windows.Forms.CheckBox
    Friend WithEvents cboSearchChannel As System.Windows.Forms.ComboBox
#End Region

#Region "Declaration"
    Private Const mUiName As String = "Master Project"
    ''' <summary>
    ''' A constant rather than a setting, so turning the confirmation off means editing this line.
    ''' </summary>
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True
    Friend WithEvents ObjPrintForm As clsPrintForm

    ''' <summary>
    ''' Both flags start as False, the default for Boolean, until code sets them.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    Private DATA_ISLOCKED As Boolean
    Private objFormError As New ErrorProvider

    ''' <summary>
    ''' Starts at 0, the default for Long.
    ''' </summary>
    Dim tbl_MstProject_Temp_Size As Long
    ''' <summary>
    ''' Field initializers run after the base constructor but before InitializeComponent, so
    ''' CreateTblMstProject must not touch any of this form's controls.
    ''' </summary>
    Dim tbl_MstProject As DataTable = CreateTblMstProject()
    ''' <summary>
    ''' It shares its schema with tbl_MstProject, so rows can be imported between the two without
    ''' column mapping.
    ''' </summary>
    Dim tbl_MstProject_Temp As DataTable = CreateTblMstProject()
    ''' <summary>
    ''' These tables start with no columns; each gets its schema from whatever fills it.
    ''' </summary>
    Dim tbl_MstRegion As New DataTable
    Dim tbl_MstStrukturUnit As New DataTable
    Dim tbl_MstStrukturUnitGrid As New DataTable
    Dim tbl_MstCurrency As New DataTable
    Dim tbl_MstProject_Parent As New DataTable
    Dim tbl_MstProject_cbo As New DataTable

    Dim row As Integer          'Dim for handle row on grid'
    ''' <summary>
    ''' Friend, so other code in the assembly can read or set these; they start at 0 and False.
    ''' </summary>
    Friend Project_Status As Integer
    Friend Project_isapproved As Boolean
    ''' <summary>
    ''' Built by the same CreateTblMstProject call as the main and temp tables.
    ''' </summary>
    Dim tbl_MstProject_delete As DataTable = CreateTblMstProject()
    ''' <summary>
    ''' These toolbar buttons are created with the form rather than in InitializeComponent, so they
    ''' exist even before the designer code runs.
    ''' </summary>
    Friend WithEvents btnsavetemplate As New ToolStripButton
    Friend WithEvents btnrestoretemplate As New ToolStripButton
    ''' <summary>
    ''' Unlike Domestic_Currency below, this starts as an empty string rather than Nothing.
    ''' </summary>
    Dim ID_Project As String = ""

#End Region

    ''' <summary>
    ''' Starts as Nothing, so a comparison with an empty string or a call on it behaves differently
    ''' until a value is assigned.
    ''' </summary>
    Friend Domestic_Currency As String

    ''' <summary>
    ''' The proxy object is built with every form instance, before InitializeComponent runs.
    ''' </summary>
    Friend wsDataset As New GALREZA.WSServices.wsBGT03
    ''' <summary>
    ''' Stays Nothing until something assigns it.
    ''' </summary>
    Friend proxyObject As System.Net.WebProxy

    Dim objNewThread As Thread
    Private mdataset As DataSet
    ''' <summary>
    ''' worker starts True and finish starts False.
    ''' </summary>
    Private worker As Boolean = True
    Private finish As Boolean = False

#Region "DGV"

    ''' <summary>
    ''' Grid column indices run from 0 to 42, each used exactly once. Declaration order differs from
    ''' position (col_Name is 0, col_ID is 1), so rely on the value. A new column needs an unused
    ''' index.
    ''' </summary>
    Friend Const col_ID As Integer = 1
    ''' <summary>
    ''' col_IDExt takes 3, the slot after col_project_date, because col_Name and col_ID hold 0 and
    ''' 1.
    ''' </summary>
    Friend Const col_IDExt As Integer = 3

    Friend Const col_project_date As Integer = 2
    Friend Const col_Name As Integer = 0
    Friend Const col_project_descr As Integer = 4
    Friend Const col_project_createdate As Integer = 5
    Friend Const col_project_createby As Integer = 6
    Friend Const col_project_modifydate As Integer = 7
    Friend Const col_project_modifyby As Integer = 8
    Friend Const col_project_isclosed As Integer = 9
    Friend Const col_project_isgroup As Integer = 10
    Friend Const col_project_weight As Integer = 11
    ''' <summary>
    ''' Start, Duration and Finish are the consecutive columns 12, 13 and 14.
    ''' </summary>
    Friend Const col_Start As Integer = 12
    Friend Const col_Duration As Integer = 13
    Friend Const col_Finish As Integer = 14
    ''' <summary>
    ''' The amounts come as idr, foreign and rate triples: base at 15 to 17, Rev1 at 18 to 20, Rev2
    ''' at 21 to 23. The matching column of the next revision is therefore 3 higher, so col_IdrRev2
    ''' minus col_project_idr is 6.
    ''' </summary>
    Friend Const col_project_idr As Integer = 15
    Friend Const col_project_foreign As Integer = 16
    Friend Const col_project_foreignrate As Integer = 17
    Friend Const col_IdrRev1 As Integer = 18
    Friend Const col_ForeignRev1 As Integer = 19
    Friend Const col_RateRev1 As Integer = 20
    Friend Const col_IdrRev2 As Integer = 21
    Friend Const col_ForeignRev2 As Integer = 22
    Friend Const col_RateRev2 As Integer = 23
    Friend Const col_project_path As Integer = 24
    Friend Const col_project_parent As Integer = 25
    Friend Const col_RequirementName As Integer = 26
    Friend Const col_Requirement As Integer = 27


    ''' <summary>
    ''' The numbering continues from col_Requirement at 27 with no gap.
    ''' </summary>
    Friend Const col_project_type As Integer = 28
    Friend Const col_currency_id As Integer = 29
    Friend Const col_region_id As Integer = 30
    Friend Const col_strukturunit_id As Integer = 31
    Friend Const col_channel_id As Integer = 32
    Friend Const col_level As Integer = 33
    Friend Const col_flag As Integer = 34
    Friend Const col_LeadTime As Integer = 35
    Friend Const col_Qty As Integer = 36
    Friend Const col_Price As Integer = 37
    Friend Const col_Unit As Integer = 38
    Friend Const col_Progress As Integer = 39
    Friend Const col_ProgressDate As Integer = 40
    Friend Const col_ProgressDescription As Integer = 41
    ''' <summary>
    ''' 42 is the highest index, so the grid needs at least 43 columns before every constant can be
    ''' used.
    ''' </summary>
    Friend Const col_Approved As Integer = 42
#End Region

    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    ''' <summary>
    ''' The channel starts as "KSN" and the inventory type as "AST", so both are non-empty before
    ''' anything assigns them; the inventory subtype starts empty.
    ''' </summary>
    Private _CHANNEL As String = "KSN"
    ''' <summary>
    ''' Both channel flags default to False until something sets them.
    ''' </summary>
    Private _CHANNEL_CANBE_CHANGED As Boolean = False
    Private _CHANNEL_CANBE_BROWSED As Boolean = False
    Private _ITEMINVENTORYTYPE As String = "AST"
    Private _ITEMINVENTORYSUBTYPE As String = ""

    Friend WithEvents DgvMstProject As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' It has no text at design time and is right-aligned in a 270-pixel-wide box, so any text set
    ''' later grows leftward from x 730.
    ''' </summary>
    Friend WithEvents lbclose As System.Windows.Forms.Label
    Friend WithEvents ftabMain_Disabled As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Disabled at design time, so the user cannot toggle it; only code can change its Checked
    ''' state.
    ''' </summary>
    Friend WithEvents obj_isapproved As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Obj_Strukturunit As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Both arrow buttons have no text and load their images from the form's resources.
    ''' </summary>
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents btnUP As System.Windows.Forms.Button
    ''' <summary>
    ''' The struktur unit id box at x 102, the button at 153 and the name box at 175 repeat the
    ''' project row's layout one line lower, at y 28 instead of y 5. Both text boxes are read-only.
    ''' </summary>
    Friend WithEvents obj_Strukturunit_name As System.Windows.Forms.TextBox
    Friend WithEvents obj_Strukturunit_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_btn_strukturunittarget As System.Windows.Forms.Button
    Friend WithEvents obj_Project_name As System.Windows.Forms.TextBox
    Friend WithEvents obj_Project_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_btn_project As System.Windows.Forms.Button
End Class
