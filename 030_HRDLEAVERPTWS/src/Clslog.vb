' Appends timestamped lines to a per-day text file in one log folder, and saves or loads DataSets
' there as XML with schema through C1Zip compressing streams. The constructor creates the folder
' and fixes the path that the other methods put before their file names. A whole file can also be
' read into one string by chunked UTF-8 decoding. Two helpers split such text into CRLF lines and
' pipe-separated fields, where getlinecount gives the highest line index readtext accepts.
Imports System.io
Imports System.IO.File
Imports System.Text
Imports C1.C1Zip

Public Class Clslog

    Private sLogPath As String
    Private sLogFileName As String
    ''' <summary>
    ''' Shared by all instances, so Write calls from different Clslog objects in this process take
    ''' turns on the seek and write.
    ''' </summary>
    Private Shared ReadOnly oWriteLock As New Object

    Public Sub New(ByVal LogPath As String)
        If Not IO.Directory.Exists(LogPath) Then
            IO.Directory.CreateDirectory(LogPath)
        End If
        sLogPath = LogPath
    End Sub

    'by defalut file extension is .TXT 

    Public Sub Write(ByVal sMessage As String)


        Dim fs As IO.FileStream
        Dim sw As IO.StreamWriter

        ' One file per calendar day: an underscore, then two-digit day, two-digit month and
        ' four-digit year, so the first write after midnight starts a new file.
        Dim srFile As String = sLogPath & "\" & "_" & Format(Now(), "ddMMyyyy") & ".txt"

        fs = New IO.FileStream(srFile, IO.FileMode.OpenOrCreate, IO.FileAccess.ReadWrite, IO.FileShare.ReadWrite)
        sw = New IO.StreamWriter(fs)
        Dim myTime As New DateTime(Now.Ticks)

        SyncLock oWriteLock
            ' OpenOrCreate leaves the position at the start of an existing file, so seeking to the
            ' end is what keeps earlier lines from being overwritten.
            sw.BaseStream.Seek(0, IO.SeekOrigin.End)

            ' Milliseconds are not padded, so 09:05:03 with 7 ms prints as 09:05:03.7 and with 70
            ' ms as 09:05:03.70.
            sw.WriteLine(myTime.Date & " " & myTime.Hour.ToString.PadLeft(2, "0") & ":" & myTime.Minute.ToString.PadLeft(2, "0") & ":" & myTime.Second.ToString.PadLeft(2, "0") & "." & myTime.Millisecond & vbTab & "  :  " & sMessage)
            sw.Flush()

        End SyncLock
        sw.Close()
        sw = Nothing
        fs = Nothing
        myTime = Nothing
    End Sub

    Public Function write_filedat(ByVal ds As DataSet, ByVal filename As String) As Boolean

        Dim m_stream As FileStream
        Dim m_writer As C1ZStreamWriter


        m_stream = New FileStream(sLogPath & "\" & filename, FileMode.Create)
        Try
            m_writer = New C1ZStreamWriter(m_stream)
            ds.WriteXml(m_writer, XmlWriteMode.WriteSchema)
            m_writer.Close()
        Catch ex As Exception
            Throw
        Finally
            If m_stream.CanWrite Then m_stream.Flush()
            m_stream.Close()
            m_stream.Dispose()
        End Try
        Return True
    End Function
    ''' <summary>
    ''' A missing file sets isexist False, leaves ds untouched and still returns True; otherwise ds
    ''' is replaced only after a full read, though isexist becomes True even when the read throws.
    ''' </summary>
    Public Function read_filedat(ByRef ds As DataSet, ByVal filename As String, ByRef isexist As Boolean) As Boolean

        Dim m_stream As FileStream
        Dim m_reader As C1ZStreamReader

        Dim srFile As String = sLogPath & "\" & filename

        If Not File.Exists(srFile) Then
            isexist = False
        Else
            m_stream = New FileStream(srFile, FileMode.Open)
            m_reader = New C1ZStreamReader(m_stream)
            Try
                Dim loaded As New DataSet
                loaded.ReadXml(m_reader, XmlReadMode.ReadSchema)
                ds = loaded
            Catch ex As Exception
                Throw
            Finally
                isexist = True
                m_stream.Flush()
                m_stream.Close()
                m_stream.Dispose()
            End Try
        End If

        Return True
    End Function
    ''' <summary>
    ''' Reads 1025-byte chunks through one stateful decoder, so a multi-byte character split across
    ''' chunks still decodes whole; each chunk's text is prefixed by a space, so the result starts
    ''' with one.
    ''' </summary>
    Public Sub read(ByRef sMessage As String, ByVal path As String)
        Dim aFile As New FileStream(path, FileMode.Open, FileAccess.Read)
        Dim writeData(1024) As Byte
        Dim hexval As String = ""
        Dim sLine As String
        Dim sPath As String
        Dim utf As UTF8Encoding = New UTF8Encoding(True)

        sPath = path
        Try

            Dim dec As Decoder = utf.GetDecoder()
            Dim chars(utf.GetMaxCharCount(writeData.Length)) As Char
            Dim bytesRead As Integer = aFile.Read(writeData, 0, writeData.Length)
            Do While bytesRead > 0
                Dim charCount As Integer = dec.GetChars(writeData, 0, bytesRead, chars, 0)
                hexval = hexval & " " & New String(chars, 0, charCount)
                bytesRead = aFile.Read(writeData, 0, writeData.Length)
            Loop

            sMessage = hexval

        Catch ex As Exception
            Throw
        Finally
            aFile.Close()
        End Try
    End Sub
    'split file manual
    Public Function readtext(ByVal data As String, ByVal line As Integer) As String()
        Dim Values() As String
        Dim dataline() As String

        Try
            dataline = Split(data, vbCrLf)
            Values = Split(dataline(line), "|")
            Return Values
        Catch ex As Exception
            Throw
        Finally
        End Try
    End Function
    Public Function getlinecount(ByVal data As String) As Integer
        Dim dataline() As String

        Try
            dataline = Split(data, vbCrLf)
            ' Counts CRLF separators: text ending in its second vbCrLf gives 2, text without one
            ' gives 0.
            Return (dataline.Length - 1)
        Catch ex As Exception
            Throw
        Finally
        End Try
    End Function
End Class
