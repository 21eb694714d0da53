' Implements an absence-upload screen on top of uiBase, in which a CSV file is chosen and handed
' with a web-service proxy to uiTrnAbsenceUpload.UploadFile. The Load handler must run first,
' because it sets the proxy's Url before any upload can use it and sets the starting toolbar
' state. After that, switching tabs re-enables or disables toolbar buttons for each tab index.
' Most toolbar overrides only show a wait cursor, reset it and defer to the base class, so their
' result is whatever uiBase returns.
#Region " Imports "
Imports System.Data.SqlClient
Imports DORDETRO.clsMain
Imports DORDETRO.clsMainDB

#End Region

Public Class uiTrnAbsenceUploadV2
    Inherits uiBase

#Region " Class - Wide Variable "

    Private Const mUiName As String = "Absence Upload 2"
    Private Const SHOW_SAVE_CONFIRMATION = True

#End Region

#Region " Dataset "
    'uiControl Variable Declarations
    Private FILTER_QUERY_MODE As Boolean
    Private DATA_ISLOCKED As Boolean
#End Region

#Region " Interfaces "


    ''' <summary>
    ''' Toggles the search panel and keeps FILTER_QUERY_MODE and the toolbar button's check state
    ''' matching the panel's new visibility before the base handler runs.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean
        PnlDfSearch.Visible = Not (PnlDfSearch.Visible)
        If Me.PnlDfSearch.Visible Then
            FILTER_QUERY_MODE = True
            tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            tbtnQuery.CheckState = CheckState.Unchecked
        End If

        Return MyBase.btnQuery_Click()
    End Function

    Public Overrides Function btnNew_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor

        ' Setting SelectedIndex raises SelectedIndexChanged, so Case 1 there enables Save, Delete
        ' and the row buttons. This needs at least two pages left after Load removes the list
        ' page, since TabControl rejects an index past its last page.
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else
            'this is the condition raised when some data has been changed
            Dim msgOK = "Data has been changed. " & vbCrLf & "Save data changes ?"
        End If
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnNew_Click()
    End Function

    Public Overrides Function btnLoad_Click() As Boolean
        ' The wait cursor is reset before the base handler runs, so anything the base does happens
        ' under the arrow cursor; the same pattern repeats in the overrides below.
        Me.Cursor = Cursors.WaitCursor

        Me.Cursor = Cursors.Arrow

        Return MyBase.btnLoad_Click()
    End Function
    Public Overrides Function btnSave_Click() As Boolean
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

#End Region

#Region " Class - Wide Method "
    ''' <summary>
    ''' Called once from Load after the button states are set. It only captions and lays out
    ''' controls and does not touch Enabled.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        'Initialize User Interface Components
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

        ' AnchorStyles values are distinct bit flags (Top 1, Bottom 2, Left 4, Right 8), so adding
        ' them equals Or: 2+1+8+4 gives 15, all four edges. Adding the same flag twice would carry
        ' into another bit.
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False

        PnlDfMain.Dock = DockStyle.Fill

        DgvMstAbsenceUpload.Dock = DockStyle.Fill

        ' Hiding these keeps the row buttons out of sight even when SelectedIndexChanged later
        ' sets them Enabled.
        tbtnRowAdd.Visible = False
        tbtnRowDel.Visible = False
        ToolStripSeparator4.Visible = False

    End Function


#End Region

#Region " Class - Private Method "


    ''' <summary>
    ''' The order matters: the list page is removed and the proxy Url is set before the user can
    ''' reach the upload button.
    ''' </summary>
    Private Sub uiTrnAbsence_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' After this removal the remaining pages shift down, so the indices tested in
        ' SelectedIndexChanged refer to the pages that are left.
        ftabMain.TabPages.Remove(Me.ftabMain_List)

        wsDataset.Url = ServiceUrl

        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True

        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True
        InitLayoutUI()



        ' Both Or operands are evaluated (And and Or do not short-circuit), but each only compares
        ' with Nothing or strings. The start page is read when hosted as "MainControl" inside a
        ' Browser, or when standalone under any product name other than TransBrowser; otherwise
        ' startpage stays Nothing.
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            startpage = GetSetting("start_page")

        End If

    End Sub

    ''' <summary>
    ''' Any index outside 0 to 2 matches no case, so the button states are left as they were.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged

        'Make sure that there's no condition where the QueryMode isn't finished.
        Select Case ftabMain.SelectedIndex
            Case 0 ' List
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True

                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False

                ftabMain.TabPages(0).BackColor = Color.WhiteSmoke

            Case 1 ' Upload
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = False

                tbtnRowAdd.Enabled = True
                tbtnRowDel.Enabled = True

            Case 2 ' Detil
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False

                tbtnRowAdd.Enabled = True
                tbtnRowDel.Enabled = True

        End Select
    End Sub

    ''' <summary>
    ''' Neither case sets e.Cancel, so this handler lets every tab switch through.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting

        Select Case ftabMain.SelectedIndex
            Case 0   ' If we're still in the list, we can play it save

            Case 1    ' If we are in the detail, do something else

        End Select
    End Sub

#End Region

    Private Sub btnBrowseFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseFile.Click
        GetFile()
    End Sub

    ''' <summary>
    ''' The dialog accepts only .csv files. The result of ShowDialog is not checked, so on cancel
    ''' the textbox receives whatever FileName already held.
    ''' </summary>
    Private Sub GetFile()
        Try
            With BukaFile
                .Title = "Pilih File Excel"
                .CheckFileExists = True
                .CheckPathExists = True
                .Filter = "File Excel (*.csv)|*.csv"
                .ShowDialog()
                txtexcelPath.Text = .FileName
                ' Keeps only the file-name part, for example "D:\in\absence.csv" becomes
                ' "absence.csv".
                SheetName = System.IO.Path.GetFileName(.FileName)
            End With
        Catch Exp As Exception
            MsgBox("Error On : " & Exp.Source & Chr(13) & Exp.Message)
        End Try
    End Sub

    Private Sub WebBrowser1_Navigating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs)
        ' Mid is 1-based and returns a shorter string when the URL is under six characters. A
        ' "vbcode" URL in any letter case opens the file picker and cancels the navigation, so the
        ' page stays loaded.
        If Mid(e.Url.ToString, 1, 6).ToLower = "vbcode" Then
            Me.btnBrowseFile.PerformClick()
            e.Cancel = True
        End If
    End Sub

    'UPLOAD Button
    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        ' Uses the proxy whose Url was set in Load and the path typed or picked into the textbox.
        ' A negative count produces no message.
        Dim count As Integer = uiTrnAbsenceUpload.UploadFile(wsDataset, txtexcelPath.Text)
        If count >= 0 Then MsgBox(count & " data uploaded")
    End Sub

    ''' <summary>
    ''' The id parameters are ByRef, so a handler can replace the id that the raiser sees
    ''' afterwards.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

    Dim objFormError As New ErrorProvider

#Region " Dataset "
    Dim tbl_MstEmployee_Temp_Size, tbl_Absence_Size As Long
    ''' <summary>
    ''' The two employee tables come from the same factory, so they share a schema but are separate
    ''' instances.
    ''' </summary>
    Dim tbl_MstEmployee As DataTable = clsDataset.CreateTblMstEmployee()
    Dim tbl_MstEmployee_Temp As DataTable = clsDataset.CreateTblMstEmployee()
    Dim tbl_Absence As DataTable = clsDataset.CreateTblAbsence()
    ''' <summary>
    ''' Set by GetFile to the chosen file's name without its folder.
    ''' </summary>
    Dim SheetName As String

    ''' <summary>
    ''' Its Url is assigned from ServiceUrl in Load and it is passed to UploadFile.
    ''' </summary>
    Friend wsDataset As New wsHRMS.wsHRMS02

    Public WithEvents fLoadingIndicator As New frmLoading
    Friend Page As Integer
#End Region


    'Variable*
    Dim objThreadClass As clsThread_OpenRowAbsence
    Dim objNewThread As Threading.Thread
    Dim mdataset As DataSet
    Dim worker As Boolean = True
    Dim finish As Boolean = False
    ''' <summary>
    ''' Filled in Load only when the hosting condition there holds.
    ''' </summary>
    Dim startpage As String

    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _CHANNEL As String = "ZALRIMEX"
    Private _CHANNEL_CANBE_CHANGED As Boolean = False
    Private _CHANNEL_CANBE_BROWSED As Boolean = False
    Private _CURRENCY As String


End Class


#Region " Class - Thread "

#End Region
