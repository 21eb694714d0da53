' Appends timestamped lines to a per-day text file in a log folder, and saves or loads DataSets as
' XML with schema through C1 zip streams in that same folder. The constructor creates the folder
' and stores the path that every other method builds its file names from. `read` loads any file
' into one string, and `readtext` and `getlinecount` split such text into CRLF lines and
' pipe-separated fields. `Write` appends under a lock shared by all instances, so concurrent
' appends to the day's file do not interleave.
Imports System.IO
Imports System.Text
Imports C1.C1Zip

Public Class Clslog
    Private sLogPath, sLogFileName As String
    ''' <summary>
    ''' Shared, so writers from different Clslog instances queue on the same lock. The file itself
    ''' is opened outside the lock with FileShare.ReadWrite.
    ''' </summary>
    Private Shared ReadOnly writeLock As New Object
    Public Sub New(ByVal LogPath As String)
        If System.IO.Directory.Exists(LogPath) = False Then
            System.IO.Directory.CreateDirectory(LogPath)
        End If
        Me.sLogPath = LogPath
    End Sub

    Sub Write(ByVal sMessage As String)
        ' The name is the folder, a backslash, an underscore, the day as ddMMyyyy and ".txt", so
        ' each calendar day gets its own file. This local hides the field of the same name.
        Dim sLogFileName As String = sLogPath & "\" & "_" & Format(Now, "ddMMyyyy") & ".txt"
        Dim fs As FileStream = New FileStream(sLogFileName, FileMode.OpenOrCreate, FileAccess.ReadWrite, FileShare.ReadWrite)
        Dim log As StreamWriter = New StreamWriter(fs)

        Dim dt As Date = Now

        Dim time As Date
        time = New Date(dt.Ticks)

        SyncLock writeLock
            ' OpenOrCreate leaves the position at the start, so without this seek the new line
            ' would overwrite the beginning of the file. It is done inside the lock so a line
            ' another writer just appended is not overwritten.
            log.BaseStream.Seek(0, SeekOrigin.End)
            ' Hours, minutes and seconds are padded to two digits, but milliseconds are not, so 5
            ' ms prints as ".5". The date part follows the current culture.
            log.WriteLine(time.Date & " " & time.Hour.ToString.PadLeft(2, "0"c) & ":" & time.Minute.ToString.PadLeft(2, "0"c) & ":" & time.Second.ToString.PadLeft(2, "0"c) & "." & time.Millisecond & vbTab & "  " & ":" & "  " & sMessage)
            log.Flush()
        End SyncLock

        log.Close()

        log = Nothing
        fs = Nothing
        time = Nothing
    End Sub
    Public Function write_filedat(ByVal ds As DataSet, ByVal filename As String) As Boolean
        Dim writer As C1ZStreamWriter
        ' FileMode.Create replaces any existing file of that name. The stream is opened before the
        ' Try, so a failure to open propagates without reaching the Finally.
        Dim fs As New FileStream(sLogPath & "\" & filename, FileMode.Create)
        Try
            writer = New C1ZStreamWriter(fs)
            ' WriteSchema stores column types along with the rows, so read_filedat can rebuild the
            ' same table structure with ReadSchema.
            ds.WriteXml(writer, XmlWriteMode.WriteSchema)
            writer.Close()
        Catch ex As Exception
            Throw
        Finally
            If fs.CanWrite Then fs.Flush()
            fs.Close()
            fs.Dispose()
        End Try
        ' The result is True whenever the method returns; failures surface as exceptions instead.
        Return True
    End Function
    ''' <summary>
    ''' If the file is missing, isexist becomes False, ds is left as passed, and the result is still
    ''' True.
    ''' </summary>
    Public Function read_filedat(ByRef ds As DataSet, ByVal filename As String, ByRef isexist As Boolean) As Boolean
        Dim sLogFileName As String = sLogPath & "\" & filename
        If System.IO.File.Exists(sLogFileName) = False Then
            isexist = False
        Else
            Dim fs As New FileStream(sLogFileName, FileMode.Open)
            Dim reader As New C1ZStreamReader(fs)
            Try
                Dim loaded As New DataSet
                loaded.ReadXml(reader, XmlReadMode.ReadSchema)
                ' The caller's DataSet is replaced only after the whole read succeeds, so a failed
                ' read leaves ds as it was.
                ds = loaded
            Catch ex As Exception
                Throw
            Finally
                ' This is set in the Finally, so isexist is True even when ReadXml throws, because
                ' the file did exist.
                isexist = True
                fs.Flush()
                fs.Close()
                fs.Dispose()
            End Try
        End If
        Return True
    End Function
    Public Sub read(ByRef sMessage As String, ByVal path As String)
        Dim fs As FileStream = New FileStream(path, FileMode.Open, FileAccess.Read)
        ' A VB array bound is the upper index, so this buffer holds 1025 bytes.
        Dim b(1024) As Byte
        Dim sData As String = ""
        Dim temp As New UTF8Encoding(True)
        ' The decoder keeps state between calls, so a multi-byte UTF-8 character split across two
        ' reads still decodes correctly.
        Dim dec As Decoder = temp.GetDecoder()
        Dim c(temp.GetMaxCharCount(b.Length)) As Char
        Dim sLogFileName As String
        sLogFileName = path
        Try
            Dim nRead As Integer = fs.Read(b, 0, b.Length)
            Do While (nRead > 0)
                Dim nChars As Integer = dec.GetChars(b, 0, nRead, c, 0)
                ' Each chunk is prefixed with a space, so the result starts with a space and gets
                ' an extra space at every 1025-byte boundary.
                sData = sData + " " + New String(c, 0, nChars)
                nRead = fs.Read(b, 0, b.Length)
            Loop
            sMessage = sData
        Catch
            Throw
        Finally
            fs.Close()
        End Try
    End Sub
    Public Function readtext(ByVal data As String, ByVal line As Integer) As String()
        Try
            Dim strstring() As String = Split(data, vbCrLf)
            Dim strstring1() As String = Split(strstring(line), "|")
            Return strstring1
        Catch ex As Exception
            Throw
        Finally

        End Try
    End Function
    Public Function getlinecount(ByVal data As String) As Integer
        Try
            Dim strstring() As String = Split(data, vbCrLf)
            ' The result is the number of CRLF separators. "a" & vbCrLf & "b" gives 1, and the
            ' same text with a trailing CRLF gives 2.
            Return strstring.Length - 1
        Catch ex As Exception
            Throw
        Finally

        End Try
    End Function
End Class
