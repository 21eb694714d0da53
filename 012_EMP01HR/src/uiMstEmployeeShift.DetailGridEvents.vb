' Lets a user pick a shift for each of up to 31 day columns of an employee detail grid, and
' declares the delegate signatures for the form's open-row, new, save and delete events. A click
' on a day cell calls Load_Shift and then copies the class member MstShift_ID into the clicked
' cell, so the cell gets whatever value Load_Shift leaves there. Clicks on the identity columns,
' the header row or any other column change nothing. The two year drop-down handlers are attached
' through Handles but have empty bodies.
Partial Public Class uiMstEmployeeShift
    Inherits EMP01HR.uiBase

    'master shift

    Public Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)
    ''' <summary>
    ''' Every delegate here except the before-new one takes the record id ByRef, so a handler that
    ''' assigns to id changes the caller's own variable rather than a copy.
    ''' </summary>
    Public Delegate Sub FormAfterOpenRowEventHandler(ByRef id As Object)
    ''' <summary>
    ''' The after-save handler receives the same ByRef id plus the uiBase.FormSaveResult passed
    ''' ByVal, so a handler can inspect the result but not replace it for the caller.
    ''' </summary>
    Public Delegate Sub FormAfterSaveEventHandler(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Public Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    ''' <summary>
    ''' Before-new is the only delegate with no parameters, so a handler gets no id to read or
    ''' replace.
    ''' </summary>
    Public Delegate Sub FormBeforeNewEventHandler()
    Public Delegate Sub FormBeforeOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormBeforeSaveEventHandler(ByRef id As Object)

#Region "Handles"
    'browse shiftfix to datagrid
    Private Sub DgvMstEmployeeShiftDetil_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstEmployeeShiftDetil.CellClick
        Dim STR As String = ""
        ' A RowIndex of -1 comes from a click on the column header row; leaving here stops
        ' Rows(e.RowIndex) from being indexed with -1, which would throw
        ' ArgumentOutOfRangeException.
        If e.RowIndex < 0 Then Exit Sub
        ' Each Case looks up a column by name and compares its Index with the clicked column, in
        ' written order, until one matches. For example, if employeeShift_3 sits at index 5 and
        ' the user clicks column 5, the employeeShift_1 and employeeShift_2 lookups miss and the
        ' third Case runs. Every column named in a Case up to the matching one must exist in the
        ' grid, because .Index is read from each lookup result.
        Select Case e.ColumnIndex
            ' The 31 day branches all follow the same order: Load_Shift runs first and MstShift_ID
            ' is read only afterwards. Swapping the two lines would write the value left over from
            ' an earlier click instead of the current one.
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_1").Index
                Load_Shift()
                ' The value goes only into the clicked row, so picking a shift for one employee's
                ' day leaves every other row untouched.
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_1").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_2").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_2").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_3").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_3").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_4").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_4").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_5").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_5").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_6").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_6").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_7").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_7").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_8").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_8").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_9").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_9").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_10").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_10").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_11").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_11").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_12").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_12").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_13").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_13").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_14").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_14").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_15").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_15").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_16").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_16").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_17").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_17").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_18").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_18").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_19").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_19").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_20").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_20").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_21").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_21").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_22").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_22").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_23").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_23").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_24").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_24").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_25").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_25").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_26").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_26").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_27").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_27").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_28").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_28").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_29").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_29").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_30").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_30").Value = MstShift_ID
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_31").Index
                Load_Shift()
                DgvMstEmployeeShiftDetil.Rows(e.RowIndex).Cells("employeeshift_31").Value = MstShift_ID
            ' The employee_id, employeeShift_id and employee_name branches are listed but empty,
            ' so clicking those cells, like clicking any column not named here, calls no code and
            ' changes no value.
            Case DgvMstEmployeeShiftDetil.Columns("employee_id").Index
            Case DgvMstEmployeeShiftDetil.Columns("employeeShift_id").Index
            Case DgvMstEmployeeShiftDetil.Columns("employee_name").Index


        End Select
    End Sub

#End Region

    ''' <summary>
    ''' Opening the year list raises DropDown, but the body is empty, so it loads nothing and
    ''' changes no other control.
    ''' </summary>
    Private Sub obj_Year_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Year.DropDown

    End Sub

    ''' <summary>
    ''' Choosing a year raises SelectedIndexChanged, but the body is empty, so it does not reload or
    ''' reset the detail grid.
    ''' </summary>
    Private Sub obj_Year_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Year.SelectedIndexChanged

    End Sub

End Class
