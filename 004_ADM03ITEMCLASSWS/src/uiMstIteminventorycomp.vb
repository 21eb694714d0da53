' Form code for the item-inventory screen that drives a paged list toolbar and small field
' behaviours. The current page and the total page count are held as text in bnpage and
' bntotalPages. Each move handler changes bnpage and then calls uiMstIteminventory_Retrieve to
' reload that page. FormatToolbarList enables or disables the navigation buttons by comparing the
' two values. The delegates give the signatures for the form's before and after lifecycle events.
Partial Public Class uiMstIteminventory
    Inherits uiBase

    Public Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterLoadEventHandler()
    Public Delegate Sub FormAfterNewEventHandler(ByVal result As Object)
    Public Delegate Sub FormAfterOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterSaveEventHandler(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Public Delegate Sub FormBeforeAddRowEventHandler(ByVal result As Object)
    Public Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    Public Delegate Sub FormBeforeNewEventHandler(ByRef result As Object)
    Public Delegate Sub FormBeforeOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormBeforeSaveEventHandler(ByRef id As Object)

    Private Sub obj_Iteminventory_buypricedefault_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Iteminventory_buypricedefault.TextChanged

    End Sub
    Private Sub lnkClear_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkClear.LinkClicked
        Me.txtSearchAdv.Text = ""
    End Sub

    Private Function FormatToolbarList() As Boolean
        Me.bnList.Visible = True
        Me.bnpage.Enabled = True
        Me.bntotalPages.Enabled = True
        Me.bnRefresh.Enabled = True
        ' A page of 0 is shown as 1, so the comparisons below never treat page 0 as the current
        ' page.
        If Me.bnList.Items("bnpage").Text = 0 Then Me.bnList.Items("bnpage").Text = 1
        ' When the current page equals the total, there is nothing further to go to: with 3 of 3,
        ' Next and Last are disabled, while with 2 of 3 they stay enabled.
        If CInt(Me.bntotalPages.Text) = CInt(Me.bnpage.Text) Then
            Me.bnMoveLastItem.Enabled = False
            Me.bnMoveNextItem.Enabled = False
            Me.bnMoveLastItem.Enabled = False
        Else
            Me.bnMoveLastItem.Enabled = True
            Me.bnMoveNextItem.Enabled = True
            Me.bnMoveLastItem.Enabled = True
        End If

        ' Previous and First are enabled only past page 1, so page 1 disables both.
        If CInt(Me.bnpage.Text) > 1 Then
            Me.bnMovePreviousItem.Enabled = True
            Me.bnMoveFirstItem.Enabled = True
        Else
            Me.bnMovePreviousItem.Enabled = False
            Me.bnMoveFirstItem.Enabled = False
        End If
    End Function

    Private Sub bnMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The button is disabled while the page reloads so repeated clicks cannot queue extra
        ' retrievals. The Finally block re-enables it even after Exit Sub or a swallowed
        ' exception.
        Me.bnMovePreviousItem.Enabled = False
        Try
            If CInt(Me.bnpage.Text) <= 1 Then Exit Sub
            Me.bnpage.Text = CInt(Me.bnpage.Text) - 1
            Call uiMstIteminventory_Retrieve()
        Catch ex As Exception
        Finally
            Me.bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.bnMoveFirstItem.Enabled = False
        Try
            Me.bnpage.Text = 1
            Call uiMstIteminventory_Retrieve()
        Catch ex As Exception
        Finally
            Me.bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.bnMoveNextItem.Enabled = False
        Try
            ' With page 3 of 3 this exits without changing the page or reloading.
            If CInt(Me.bnpage.Text) >= CInt(Me.bntotalPages.Text) Then Exit Sub
            Me.bnpage.Text = CInt(Me.bnpage.Text) + 1
            Call uiMstIteminventory_Retrieve()
        Catch ex As Exception
        Finally
            Me.bnMoveNextItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.bnMoveLastItem.Enabled = False
        Try
            ' Jumps straight to the last page by copying the total page count into the page box.
            Me.bnpage.Text = CInt(Me.bntotalPages.Text)
            Call uiMstIteminventory_Retrieve()
        Catch ex As Exception
        Finally
            Me.bnMoveLastItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' An empty DataError handler stops the grid from showing its default error dialog for bad cell
    ''' values.
    ''' </summary>
    Private Sub DgvBeginBalaceInventory_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvBeginBalaceInventory.DataError

    End Sub

    ''' <summary>
    ''' The name is copied into the description only while the description is blank, so a
    ''' description the user typed is never overwritten.
    ''' </summary>
    Private Sub obj_Iteminventory_name_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Iteminventory_name.Validated
        Dim txt As TextBox = sender
        If obj_Iteminventory_descr.Text = "" Then obj_Iteminventory_descr.Text = txt.Text
    End Sub

    ''' <summary>
    ''' An empty DataError handler stops this grid's default error dialog as well.
    ''' </summary>
    Private Sub DgvMstIteminventorycomp_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvMstIteminventorycomp.DataError

    End Sub
End Class
