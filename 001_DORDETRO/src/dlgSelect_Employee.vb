' Lets the user pick one employee from a grid and returns that employee's identifying fields to
' the caller. Load lays out the grid. btn_Load fills tbl_MstEmployee and binds it to DgvEmployee.
' Each cell click marks only the clicked row in the check column, and OK copies the marked row
' into a keyed Collection stored in myRetObj before closing. Option Strict Off lets the Object
' cell values be compared with True and assigned to String variables without casts.
Option Strict Off

Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Public Class dlgSelect_Employee
  Inherits dlgBase
#Region " Private Variable "
  ''' <summary>
  ''' Holds the employee rows shown in DgvEmployee; btn_Load_Click refills it and makes it the
  ''' grid's data source.
  ''' </summary>
  Private tbl_MstEmployee As DataTable = clsDataset.CreateTblMstEmployee
  ''' <summary>
  ''' Second table with the same schema; the Load handler resets it to a single blank row.
  ''' </summary>
  Private tbl_MstEmployee_temp As DataTable = clsDataset.CreateTblMstEmployee
  Private mRequirement As String
  Private mRequirementname As String

#End Region
#Region " Private Function "
  ''' <summary>
  ''' Clears the columns before adding them, so a second call does not duplicate them. The check
  ''' column comes first and is what CellClick and dlgEmployee_Accept read; the other column names
  ''' are the keys used to read the selected row.
  ''' </summary>
  Private Function FormatDgvMstEmployee(ByRef objDgv As DataGridView) As Boolean
    Dim col As DataGridViewColumn
    col = Me.CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Employee_modifydate", "Employee_modifydate", "Employee_modifydate", 100)
    objDgv.Columns.Clear()
    With objDgv.Columns
      .AddRange(New DataGridViewColumn() {Me.CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "check", "Check", "check", 60), _
                                    Me.CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "ID", "employee_id", 100), _
                                    Me.CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_name", "Name", "employee_name", 100), _
                                    Me.CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_personalid", "NIK", "employee_personalid", 100), _
                                    Me.CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_gender", "Gender", "employee_gender", 100), _
                                    Me.CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "division_id", "Division", "division_id", 100), _
                                    Me.CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_id", "Department", "department_id", 100), _
                                    Me.CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "unit_id", "Unit", "unit_id", 100), _
                                    Me.CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "office_id", "Office", "office_id", 100), _
                                    Me.CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "company_id", "Company", "company_id", 100), _
                                    Me.CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_createdate", "Create date", "employee_createdate", 100), _
                                    Me.CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_modifyby", "Modify by", "employee_modifyby", 100), _
                                    Me.CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_modifydate", "Modify date", "employee_modifydate", 100), _
                                   Me.CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_createby", "Create by", "employee_createby", 100)})
    End With
    With objDgv
      ' Users can't add, delete or edit rows, and AutoGenerateColumns False keeps the bound table
      ' from adding columns beyond those defined above; because of ReadOnly, the check column is
      ' set in code by DgvEmployee_CellClick.
      .AllowUserToAddRows = False
      .AllowUserToDeleteRows = False
      .AllowUserToResizeRows = False
      .AutoGenerateColumns = False
      .ReadOnly = True
      .SelectionMode = DataGridViewSelectionMode.FullRowSelect
      ' The company and audit columns stay in the grid for binding but are hidden from view.
      .Columns("company_id").Visible = False
      .Columns("employee_createby").Visible = False
      .Columns("employee_createdate").Visible = False
      .Columns("employee_modifyby").Visible = False
      .Columns("employee_modifydate").Visible = False
    End With
  End Function
#End Region
#Region " Layout "
  Private Function InitLayoutUI() As Boolean
    Me.FormatDgvMstEmployee(DgvEmployee)
  End Function
#End Region
#Region " Public Function "
  ''' <summary>
  ''' Only stores the id in mRequirement; the Boolean result is never assigned, so it returns False.
  ''' </summary>
  Public Function dlgSetDataRequirement(ByVal requirement_id As String) As Boolean
    mRequirement = requirement_id

  End Function

#End Region
#Region " Events "
  Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
    Try
      ' Any exception while reading the selected row is shown to the user and the dialog stays
      ' open.
      Me.dlgEmployee_Accept()
    Catch ex As Exception
      MessageBox.Show(ex.Message)
    End Try


  End Sub

  Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
    ' Closes with DialogResult Cancel without building a return collection.
    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub

  Private Sub dlgSelect_Employee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    'Buffer requirement kosong
    tbl_MstEmployee_temp.Clear()

    ' The first EndCurrentEdit commits any pending edit, AddNew appends a blank row through the
    ' currency manager, and the second EndCurrentEdit commits it, leaving the cleared table with
    ' exactly one empty row.
    Me.BindingContext(tbl_MstEmployee_temp).EndCurrentEdit()
    Me.BindingContext(tbl_MstEmployee_temp).AddNew()
    Me.BindingContext(tbl_MstEmployee_temp).EndCurrentEdit()
    InitLayoutUI()
  End Sub

  Private Sub btn_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Load.Click
    Dim sFilter As String = ""
    Try
      ' Fills tbl_MstEmployee through frmUI.DataFill with empMstEmployee_Select and two empty
      ' arguments, then binds it; if the fill throws, the message is shown and the grid keeps its
      ' previous source.
      frmUI.DataFill(tbl_MstEmployee, "empMstEmployee_Select", "", "")
      Me.DgvEmployee.DataSource = Me.tbl_MstEmployee

    Catch exc As Exception
      MsgBox(exc.Message)

    End Try

  End Sub

  Private Sub DgvEmployee_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvEmployee.CellClick
    Dim i As Integer
    ' Works like a radio group: every check cell is cleared, then only the clicked row is set.
    ' Clicking row 2 of five rows leaves row 2 True and rows 0, 1, 3 and 4 False; a header click
    ' arrives with RowIndex -1, so all rows end unchecked.
    For i = 0 To Me.DgvEmployee.Rows.Count - 1
      Me.DgvEmployee.Rows(i).Cells("check").Value = False
    Next

    For i = 0 To Me.DgvEmployee.Rows.Count - 1
      If i = e.RowIndex Then
        Me.DgvEmployee.Rows(e.RowIndex).Cells("check").Value = True
      End If
    Next

  End Sub

#End Region

#Region "Accept"
  Private Function dlgEmployee_Accept() As Boolean
    Dim i As Integer
    Dim pColl As New Collection

    Dim unitid As Integer
    Dim Employeeid As String = ""
    Dim EmployeeName As String = ""
    Dim NIK As String = ""
    Dim Division As String = ""
    Dim Department As String = ""
    Dim Unit As String = ""
    Dim Office As String = ""

    ' Keeps the index of the last checked row, and CellClick allows at most one. When none is
    ' checked, unitid stays 0 and the first row is read; with an empty grid Rows(0) throws, and
    ' OK_Button_Click shows the message.
    For i = 0 To Me.DgvEmployee.RowCount - 1
      If Me.DgvEmployee.Rows(i).Cells("check").Value = True Then
        unitid = i
      End If

    Next


    ' Each cell value goes into pColl under a key matching its column name, so the caller can read
    ' fields by name, for example pColl("Employee_id").
    Employeeid = Me.DgvEmployee.Rows(unitid).Cells("Employee_id").Value
    pColl.Add(Employeeid, "Employee_id")
    EmployeeName = Me.DgvEmployee.Rows(unitid).Cells("Employee_name").Value
    pColl.Add(EmployeeName, "Employee_name")
    NIK = Me.DgvEmployee.Rows(unitid).Cells("Employee_personalid").Value
    pColl.Add(NIK, "Employee_personalid")
    Office = Me.DgvEmployee.Rows(unitid).Cells("Office_id").Value
    pColl.Add(Office, "Office_id")
    Division = Me.DgvEmployee.Rows(unitid).Cells("Division_id").Value
    pColl.Add(Division, "Division_id")
    Department = Me.DgvEmployee.Rows(unitid).Cells("Department_id").Value
    pColl.Add(Department, "Department_id")
    Unit = Me.DgvEmployee.Rows(unitid).Cells("Unit_id").Value
    pColl.Add(Unit, "Unit_id")

    ' The collection becomes the dialog's return object through myRetObj from dlgBase before the
    ' dialog closes.
    Me.myRetObj = pColl
    Me.Close()
  End Function
#End Region


End Class
