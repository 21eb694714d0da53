' Loads the first worksheet of a user-chosen .xls workbook into DataGridView1. Button1 puts the
' path picked in BukaFile into TextBox1, and Button2 reads that path through the Jet OLE DB
' provider.
Imports System.Data.OleDb

Public Class uiUploadData
  

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    Try
      With BukaFile

        'format pesan judul browser
        .Title = "Pilih File Excel"

        'format agar pilih file yang sudah ada
        .CheckFileExists = True

        'format agar pilih path yang sudah ada
        .CheckPathExists = True

        'format filter hanya file Excel bertipe xls
        .Filter = "File Excel (*.xls)|*.xls"

        If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
          TextBox1.Text = .FileName
        End If

      End With
    Catch ex As Exception
      MsgBox("Error On : " & ex.Source & vbCr & ex.Message)
      Exit Sub
    End Try
  End Sub

  Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

    Dim MyDa As New OleDbDataAdapter
    Dim MyCn As OleDbConnection
    Dim Myds As New DataSet
    If TextBox1.Text <> "" Then
      ' Jet 4.0 with Excel 8.0 treats the workbook as a database, and [Sheet1$] selects every row
      ' of the sheet named Sheet1; an empty TextBox1 skips the load.
      MyCn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & TextBox1.Text & ";Extended Properties = Excel 8.0;")
      Try
        MyCn.Open()
        Dim MyCmd As New OleDbCommand("select * from [Sheet1$]", MyCn)
        MyDa.SelectCommand = MyCmd
        MyDa.Fill(Myds)
        DataGridView1.DataSource = Myds.Tables(0)
      Catch ex As Exception
        MsgBox("Error On : " & ex.Source & vbCr & ex.Message)
      Finally
        ' Closes the connection whether the fill succeeded or failed.
        MyCn.Close()
      End Try
    End If
  End Sub
End Class
