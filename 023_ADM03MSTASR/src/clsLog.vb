' Writes timestamped lines to one text file per day in a folder that is created if missing. It
' also saves a DataSet as XML with its schema through C1 zip streams and reads it back. The
' remaining helpers read a whole file into a string and split that text into CRLF-separated lines
' and pipe-separated fields.
Imports System.IO
Imports C1.C1Zip

Public Class Clslog

    Dim sLogPath As String
    Dim sLogFileName As String
    ''' <summary>
    ''' The lock is shared, so seek-and-write steps from every instance on any thread run one at a
    ''' time.
    ''' </summary>
    Private Shared ReadOnly oLogLock As New Object

    Public Sub New(ByVal LogPath As String)
        If Directory.Exists(LogPath) Then
        Else
            Directory.CreateDirectory(LogPath)
        End If

        sLogPath = LogPath
    End Sub

    Public Sub Write(ByVal sMessage As String)

        Dim RightNow As System.DateTime
        Dim nFileName As String
        ' One file per day, named from the day, month and four-digit year behind a leading
        ' underscore.
        nFileName = sLogPath & "\_" & Format(Now, "ddMMyyyy") & ".txt"

        ' OpenOrCreate starts at position 0 and FileShare.ReadWrite lets other writers open the
        ' same file. The seek to the end inside the lock is what keeps lines appended instead of
        ' overwriting earlier text.
        Dim asd As New FileStream(nFileName, System.IO.FileMode.OpenOrCreate, FileAccess.ReadWrite, FileShare.ReadWrite)
        Dim sw As New StreamWriter(asd)

        RightNow = New Date(DateTime.Now.Ticks)

        SyncLock oLogLock
            sw.BaseStream.Seek(0, SeekOrigin.End)
            ' Hour, minute and second are padded to two digits but milliseconds are not, so
            ' 9:05:07 and 42 ms is written as 09:05:07.42.
            sw.WriteLine(RightNow.Date & " " & RightNow.Hour.ToString.PadLeft(2, "0") & ":" & RightNow.Minute.ToString.PadLeft(2, "0") & ":" & RightNow.Second.ToString.PadLeft(2, "0") & "." & RightNow.Millisecond & vbTab & "  :  " & sMessage)
            sw.Flush()
        End SyncLock

        sw.Close()
        sw = Nothing
        asd = Nothing

        RightNow = Nothing

    End Sub

    Public Function write_filedat(ByVal ds As DataSet, ByVal filename As String) As Boolean
        Dim stream As System.IO.Stream, writer As C1ZStreamWriter
        ' FileMode.Create empties any existing file with that name before writing.
        stream = New FileStream(sLogPath & "\" & filename, FileMode.Create)
        Try
            writer = New C1ZStreamWriter(stream)
            ' WriteSchema stores column types alongside the data, so read_filedat can rebuild them
            ' with ReadSchema.
            ds.WriteXml(writer, XmlWriteMode.WriteSchema)
        Catch ex As Exception
            Throw
        Finally
            stream.Flush()
            If writer IsNot Nothing Then writer.Close()
            stream.Close()
            stream.Dispose()
        End Try

        Return True
    End Function

    Public Function read_filedat(ByRef ds As DataSet, ByVal filename As String, ByRef isexist As Boolean) As Boolean
        Dim folder = sLogPath & "\" & filename

        ' When the file is missing, isexist becomes False, ds is left as it was, and the function
        ' still returns True.
        If System.IO.File.Exists(folder) = False Then
            isexist = False
        Else
            Dim stream As System.IO.Stream, reader As C1ZStreamReader
            stream = New FileStream(folder, FileMode.Open)
            reader = New C1ZStreamReader(stream)

            Try
                ds = New DataSet()
                ' The caller's ds variable is replaced by a new DataSet, so whatever it held
                ' before is dropped.
                ds.ReadXml(reader, XmlReadMode.ReadSchema)
            Catch ex As Exception
                Throw
            Finally
                isexist = True
                stream.Flush()
                stream.Close()
                stream.Dispose()
            End Try
        End If

        Return True
    End Function

    Public Sub read(ByRef sMessage As String, ByVal path As String)
        Dim fs As System.IO.FileStream = New FileStream(path, FileMode.Open, FileAccess.Read)
        ' A VB array declared with upper bound 1024 has 1025 bytes. Each chunk that is read is
        ' added with a leading space, so the result starts with a space and gains another one at
        ' every chunk boundary.
        Dim byData(1024) As Byte
        Dim sql As String = ""
        Dim encoding As New System.Text.UTF8Encoding(True)
        Dim coba As String
        coba = path
        Try
            Dim nRead As Integer = fs.Read(byData, 0, byData.Length)
            While nRead > 0
                sql = sql & " " & encoding.GetString(byData, 0, nRead)
                nRead = fs.Read(byData, 0, byData.Length)
            End While
            sMessage = sql
        Catch ex As Exception
            Throw
        Finally
            fs.Close()
        End Try

    End Sub

    Public Function readtext(ByVal data As String, ByVal line As Integer) As String()
        Try
            Dim arrdata As String()
            Dim arrdatatext As String()
            arrdata = Split(data, vbCrLf)
            arrdatatext = Split(arrdata(line), "|")
            readtext = arrdatatext
        Catch ex As Exception
            Throw
        Finally
        End Try
    End Function

    Public Function getlinecount(ByVal data As String) As Integer
        Try
            Dim arrdata As String()
            arrdata = Split(data, vbCrLf)
            ' The result is the number of CRLF separators. "a" CRLF "b" CRLF gives 3 pieces and so
            ' 2, while "a" CRLF "b" gives 1.
            getlinecount = arrdata.Length - 1
        Catch ex As Exception
            Throw
        Finally
        End Try
    End Function
End Class
