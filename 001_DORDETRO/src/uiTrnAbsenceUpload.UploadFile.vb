Partial Public Class uiTrnAbsenceUpload

    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim count As Integer = UploadFile(wsDataset, txtexcelPath.Text)
        If count >= 0 Then MsgBox(count & " data uploaded")
    End Sub

    ''' <summary>
    ''' Sends each line of the .csv file (finger id, name, date, time in, time out) to the service
    ''' and returns how many were stored; a line whose finger id is not a number (a heading) is
    ''' passed over. -1 when the file cannot be read.
    ''' </summary>
    Friend Shared Function UploadFile(ByVal ws As wsHRMS.wsHRMS02, ByVal path As String) As Integer
        Dim count As Integer = 0
        Try
            For Each line As String In IO.File.ReadAllLines(path)
                Dim f() As String = line.Split(","c)
                If f.Length >= 5 AndAlso IsNumeric(Trim(f(0))) Then
                    If ws.uiTrnUpload_Save(Trim(f(0)), Trim(f(1)), Trim(f(2)), Trim(f(3)), Trim(f(4))) Then count += 1
                End If
            Next
        Catch ex As Exception
            MsgBox("Error On : " & ex.Source & vbCr & ex.Message)
            Return -1
        End Try
        Return count
    End Function
End Class
