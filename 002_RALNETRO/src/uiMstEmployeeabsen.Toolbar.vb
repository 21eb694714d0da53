Imports System.Windows.Forms

Imports Microsoft.VisualBasic.CompilerServices


Partial Public Class uiMstEmployeeabsen
  Inherits uiBase

#Region "Events using function implementation"
#End Region

  ''' <summary>
  ''' Each click opens or closes the search panel, so two clicks in a row bring it back to where it
  ''' was.
  ''' </summary>
  Public Overrides Function btnQuery_Click() As Boolean
    ''to open and close panel DfSearch 
    PnlDfSearch.Visible = Not PnlDfSearch.Visible

    ' FILTER_QUERY_MODE and the toolbar check state follow the panel's new visibility, so the
    ' filter mode always matches what the user sees.
    If PnlDfSearch.Visible Then
      ''to set condition open when PnlDfSearch is true
      FILTER_QUERY_MODE = True

      ''to change toolstrip image
      tbtnQuery.CheckState = CheckState.Checked
    Else
      ''to set condition when PnlDfSearch is false
      FILTER_QUERY_MODE = False

      ''to change toolstrip image
      tbtnQuery.CheckState = CheckState.Unchecked
    End If

    ' The base handler runs only after the mode flag is set, so it sees the new state.
    Return MyBase.btnQuery_Click()
  End Function

  Public Overrides Function btnNew_Click() As Boolean
    ' The wait cursor is reset only on the normal return paths of this handler. The other handlers
    ' below follow the same pattern: set the wait cursor, run their routine, reset it, then return
    ' the base result.
    Me.Cursor = Cursors.WaitCursor

    ' Coming from the first tab, the form only switches to the second tab and no save prompt is
    ' shown; from any other tab the user is asked first.
    If ftabMain.SelectedIndex = 0 Then
      ftabMain.SelectedIndex = 1
    Else
      Dim strMsg As String

      strMsg = "Data has been changed. " & vbNewLine _
             & "Save data changes ?"

      ''to check if user want to save or not when data has been changed
      Dim bFlag As Boolean
      bFlag = uiMstAbsen_ConfirmSaveBeforeMove(strMsg)
      ' When the confirmation returns False no new entry is made, and the cursor is restored here
      ' because the reset further down is not reached.
      If bFlag = False Then
        Me.Cursor = Cursors.Arrow
        Return False
      End If
    End If

    ' The order is fixed: the new entry is prepared first, then the employees are loaded.
    uiMstAbsen_NewData()

    ''enambel load employee
    Load_Employee()

    Me.Cursor = Cursors.Arrow
    Return MyBase.btnNew_Click()
  End Function

  Public Overrides Function btnLoad_Click() As Boolean
    Me.Cursor = Cursors.WaitCursor

    ''enambel function retrieve
    uiMstAbsen_Retrieve()

    Me.Cursor = Cursors.Arrow
    Return MyBase.btnLoad_Click()
  End Function

  Public Overrides Function btnSave_Click() As Boolean
    ' When validation reports an error, the save routine and the base handler are both skipped and
    ' True is returned at once, so the caller cannot tell this from the base result.
    If uiMstAbsen_FormError() Then
      Return True
    Else
      Me.Cursor = Cursors.WaitCursor

      ''enambel function Save
      uiMstAbsen_Save()

      Me.Cursor = Cursors.Arrow
      Return MyBase.btnSave_Click()
    End If
  End Function

  Public Overrides Function btnPrint_Click() As Boolean
    Me.Cursor = Cursors.WaitCursor

    ''enambel function print
    uiMstAbsen_Print(True)

    Me.Cursor = Cursors.Arrow
    Return MyBase.btnPrint_Click()
  End Function

  Public Overrides Function btnDel_Click() As Boolean
    Me.Cursor = Cursors.WaitCursor

    ''enambel function delete
    uiMstAbsen_Delete()

    Me.Cursor = Cursors.Arrow
    Return MyBase.btnDel_Click()
  End Function

  Public Overrides Function btnRowAdd_Click() As Boolean
    Me.Cursor = Cursors.WaitCursor

    ''enambel function add new row
    uiMstAbsen_RowDetilAdd()

    Me.Cursor = Cursors.Arrow
    Return MyBase.btnFirst_Click()
  End Function

  Public Overrides Function btnRowDel_Click() As Boolean
    Me.Cursor = Cursors.WaitCursor

    ''enambel function delete row
    uiMstAbsen_RowDetilDelete()

    Me.Cursor = Cursors.Arrow
    Return MyBase.btnFirst_Click()
  End Function

  Public Overrides Function btnFirst_Click() As Boolean
    Me.Cursor = Cursors.WaitCursor

    ''enambel function First
    uiMstAbsen_First()

    Me.Cursor = Cursors.Arrow
    Return MyBase.btnFirst_Click()
  End Function

  Public Overrides Function btnPrev_Click() As Boolean
    Me.Cursor = Cursors.WaitCursor

    ''enambel function Prev
    uiMstAbsen_Prev()

    Me.Cursor = Cursors.Arrow
    Return MyBase.btnPrev_Click()
  End Function

  Public Overrides Function btnNext_Click() As Boolean
    Me.Cursor = Cursors.WaitCursor

    ''enambel function Next
    uiMstAbsen_Next()

    Me.Cursor = Cursors.Arrow
    Return MyBase.btnNext_Click()
  End Function

  Public Overrides Function btnLast_Click() As Boolean
    Me.Cursor = Cursors.WaitCursor

    ''enambel function Last
    uiMstAbsen_Last()

    Me.Cursor = Cursors.Arrow
    Return MyBase.btnLast_Click()
  End Function


End Class
