' Implements the absence-upload screen as a partial form class. Each toolbar override sets and
' restores the cursor and then defers to the base form's handler. Load points the web service
' proxy at ServiceUrl, removes the list tab, sets the starting toolbar state and applies the
' layout. The tab-change handler then decides which toolbar buttons are enabled. The browse button
' opens a file dialog limited to CSV files and stores the chosen path and file name for the upload
' step.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Threading
Imports System.IO

Partial Public Class uiTrnAbsenceUpload

#Region " FORM VARIABLE DECLARATION "
    Private Const mUiName As String = "Absence Transaction"
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True

    ''' <summary>
    ''' Each event passes the record id ByRef, so a handler can replace the id the caller continues
    ''' with.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object) 'Delegate untuk deklarasi Save 
    Private Event FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult) 'Delegate untuk menampung semua nilai hasil 
    Private Event FormBeforeNew() 'Delegate untuk Deklarasi Penambahan data baru 
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

    ''' <summary>
    ''' Mirrors whether the search panel is showing; btnQuery_Click keeps the two in step.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    Private DATA_ISLOCKED As Boolean
    Private objFormError As New ErrorProvider
    Private tbl_MstEmployee_Temp_Size As Long
    Private tbl_Absence_Size As Long

    ''' <summary>
    ''' All three tables come from clsDataset factory methods, and the two employee tables use the
    ''' same one, so they start with the same columns.
    ''' </summary>
    Private tbl_MstEmployee As DataTable = clsDataset.CreateTblMstEmployee()
    Private tbl_MstEmployee_Temp As DataTable = clsDataset.CreateTblMstEmployee()
    Private tbl_Absence As DataTable = clsDataset.CreateTblAbsence()
    Private SheetName As String

    ''' <summary>
    ''' The proxy's Url is set in the Load handler, so any call made before Load would go to the
    ''' proxy's default address.
    ''' </summary>
    Friend wsDataset As New wsHRMS.wsHRMS02 'Deklarasi objek webservice yang ada di file *.asmx (server web service)
    ''' <summary>
    ''' WithEvents lets this class handle the loading form's events with Handles clauses.
    ''' </summary>
    Public WithEvents fLoadingIndicator As New frmLoading

#End Region

    Friend Page As Integer
    Private objThreadClass As clsThread_OpenRowAbsence
    Private objNewThread As Thread
    Private mdataset As DataSet
    Private worker As Boolean = True
    Private finish As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' Wired in code after InitializeComponent, because btnUpload does not exist until that
        ' call creates it.
        AddHandler btnUpload.Click, AddressOf btnUpload_Click
    End Sub

    Public Overrides Function btnQuery_Click() As Boolean
        ' Flips the panel's visibility. For example, a hidden panel becomes visible, which sets
        ' FILTER_QUERY_MODE to True and shows the Query button as checked.
        PnlDfSearch.Visible = Not PnlDfSearch.Visible
        If PnlDfSearch.Visible = True Then
            FILTER_QUERY_MODE = True
            Me.tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            Me.tbtnQuery.CheckState = CheckState.Unchecked
        End If

        Return MyBase.btnQuery_Click()
    End Function

    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' Moving to index 1 raises SelectedIndexChanged, which enables the data-entry buttons
        ' before the base handler runs.
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else
            Dim msg As String
            msg = "Data has been changed. " & vbCrLf & "Save data changes ?"
        End If
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    Public Overrides Function btnSave_Click() As Boolean
        ' The cursor is back to the arrow before the base call, so the base work runs with the
        ' normal cursor.
        Me.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function


    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnRowAdd_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnRowDel_Click()
    End Function


    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

#Region " FORM LOAD "
    Dim startpage As String
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _CHANNEL As String = "TTV"
    Private _CHANNEL_CANBE_CHANGED As Boolean = False
    Private _CHANNEL_CANBE_BROWSED As Boolean = False
    Private _CURRENCY As String

#End Region

#Region " Initialize Layout and Components "

    Private Function InitLayoutUI() As Boolean
        '================== Tooltips Indicator ================
        tbtnNew.Text = "New Data"
        tbtnSave.Text = "Save"
        tbtnPrint.Text = "Print"
        tbtnPrintPreview.Text = "Preview"
        tbtnDel.Text = "Delete"
        tbtnLoad.Text = "Load Data"
        tbtnQuery.Text = "Query"
        tbtnRefresh.Text = "Refresh"
        tbtnRowAdd.Text = "Add Row"
        tbtnRowDel.Text = "Del Row"
        tbtnFirst.Text = "First"
        tbtnLast.Text = "Last"
        tbtnNext.Text = "Next"
        tbtnPrev.Text = "Previous"
        ' The AnchorStyles values are separate bit flags, so adding them works like Or. Anchored
        ' on all four sides, the tab control stretches with the form.
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left
        '================== Container Position & Behavior =====================
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill
        DgvMstAbsenceUpload.Dock = DockStyle.Fill
        tbtnRowAdd.Visible = False
        tbtnRowDel.Visible = False
        ToolStripSeparator4.Visible = False
    End Function

#End Region

#Region " FORM EVENTS "

    Private Sub uiTrnAbsence_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' After this removal, the indices tested in SelectedIndexChanged refer to the tab pages
        ' that remain.
        ftabMain.TabPages.Remove(ftabMain_List)
        wsDataset.Url = ServiceUrl
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True

        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False

        '==============================================================
        '=========== STANDARD : Jika ada transaksi auto query =========
        '==============================================================
        tbtnQuery.Enabled = True

        ' Runs after the toolbar Enabled flags are set, and only changes captions, docking,
        ' visibility and anchors.
        Call InitLayoutUI()
        ' And binds tighter than Or, so this reads as (browser present and form named MainControl)
        ' or (no browser and product not TransBrowser). Both sides are always evaluated because
        ' And and Or do not short-circuit.
        If Not Browser Is Nothing And Me.Name = "MainControl" Or Browser Is Nothing And Not Application.ProductName = "TransBrowser" Then 'Bila browser dibuka di form ini maka tidak membuka data terakhri di tarik dari register table
            startpage = GetSetting("start_page")
        End If
    End Sub

#End Region

#Region "Interface Custome Event and Change Form Behavior"

    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        ' Tab 0 allows only Load and Query. Tab 1 adds Save, Delete and row editing and turns off
        ' Query. Tab 2 is like tab 1 but also turns off Load.
        Select Case ftabMain.SelectedIndex
            Case 0
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False
                ftabMain.TabPages(0).BackColor = System.Drawing.Color.WhiteSmoke
            Case 1 'Data Entry
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = True
                tbtnRowDel.Enabled = True
            Case 2 'Opening
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = True
                tbtnRowDel.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Selecting fires before the switch, so SelectedIndex here still holds the tab being left. No
    ''' case cancels the change.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case ftabMain.SelectedIndex
            Case 0
            Case 1 'Data Entry
        End Select
    End Sub

#End Region

    Private Sub btnBrowseFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseFile.Click
        GetFile()
    End Sub

    Private Sub GetFile()
        Try
            With BukaFile
                .Title = "Pilih File Excel"
                ' With both checks on, the dialog itself rejects a typed path that does not exist,
                ' so FileName never names a missing file.
                .CheckFileExists = True
                .CheckPathExists = True
                .Filter = "File Excel (*.csv)|*.csv"
                .ShowDialog()
                ' The text box shows whatever FileName holds once the dialog closes.
                Me.txtexcelPath.Text = .FileName
                ' Keeps only the file name with its extension. For example, C:\data\abs.csv gives
                ' abs.csv.
                Me.SheetName = IO.Path.GetFileName(.FileName)

            End With
        Catch ex As Exception
            ' Any dialog error is reported to the user with its source instead of escaping the
            ' click handler.
            MsgBox("Error On : " & ex.Source & vbCr & ex.Message)
        End Try
    End Sub

    Private Sub WebBrowser1_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs)
        ' Mid is 1-based, so this compares the first six characters in lower case. A URL such as
        ' VBCode:open matches: the page's link opens the file dialog, and setting Cancel stops the
        ' browser from navigating.
        If Mid(e.Url.ToString, 1, 6).ToLower = "vbcode" Then
            btnBrowseFile.PerformClick()
            e.Cancel = True
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
