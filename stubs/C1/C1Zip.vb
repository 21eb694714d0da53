' Stand-in for ComponentOne's C1Zip streams (C1.C1Zip), as the parts' log caches use them:
' C1ZStreamWriter deflates what is written through it into the stream it wraps, C1ZStreamReader
' inflates it back; raw deflate from System.IO.Compression. Only the members the parts call.
Imports System.IO
Imports System.IO.Compression

Namespace C1.C1Zip

    ' The callers never close the writer, only the file under it, after DataSet.WriteXml has
    ' flushed it. So Flush writes the whole compressed image of what was written so far, over
    ' what an earlier Flush wrote; an unseekable stream gets it once, when the writer is closed.
    Public Class C1ZStreamWriter
        Inherits Stream

        Private ReadOnly mBase As Stream
        Private ReadOnly mStart As Long
        Private ReadOnly mData As New MemoryStream()
        Private mPending As Boolean

        Public Sub New(baseStream As Stream)
            mBase = baseStream
            If baseStream.CanSeek Then mStart = baseStream.Position
        End Sub

        Public Overrides Sub Write(buffer() As Byte, offset As Integer, count As Integer)
            mData.Write(buffer, offset, count)
            mPending = True
        End Sub

        Public Overrides Sub Flush()
            If mPending AndAlso mBase.CanSeek Then WriteCompressed()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso mPending Then WriteCompressed()
            MyBase.Dispose(disposing)
        End Sub

        Private Sub WriteCompressed()
            If mBase.CanSeek Then mBase.Position = mStart
            Using deflater As New DeflateStream(mBase, CompressionMode.Compress, True)
                mData.WriteTo(deflater)
            End Using
            If mBase.CanSeek Then mBase.SetLength(mBase.Position)
            mBase.Flush()
            mPending = False
        End Sub

        Public Overrides ReadOnly Property CanRead As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property CanSeek As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property CanWrite As Boolean
            Get
                Return True
            End Get
        End Property

        Public Overrides ReadOnly Property Length As Long
            Get
                Return mData.Length
            End Get
        End Property

        Public Overrides Property Position As Long
            Get
                Return mData.Length
            End Get
            Set(value As Long)
                Throw New NotSupportedException()
            End Set
        End Property

        Public Overrides Function Read(buffer() As Byte, offset As Integer, count As Integer) As Integer
            Throw New NotSupportedException()
        End Function

        Public Overrides Function Seek(offset As Long, origin As SeekOrigin) As Long
            Throw New NotSupportedException()
        End Function

        Public Overrides Sub SetLength(value As Long)
            Throw New NotSupportedException()
        End Sub
    End Class

    Public Class C1ZStreamReader
        Inherits Stream

        Private ReadOnly mInflater As DeflateStream

        Public Sub New(baseStream As Stream)
            mInflater = New DeflateStream(baseStream, CompressionMode.Decompress, True)
        End Sub

        Public Overrides Function Read(buffer() As Byte, offset As Integer, count As Integer) As Integer
            Return mInflater.Read(buffer, offset, count)
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then mInflater.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Public Overrides ReadOnly Property CanRead As Boolean
            Get
                Return True
            End Get
        End Property

        Public Overrides ReadOnly Property CanSeek As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property CanWrite As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property Length As Long
            Get
                Throw New NotSupportedException()
            End Get
        End Property

        Public Overrides Property Position As Long
            Get
                Throw New NotSupportedException()
            End Get
            Set(value As Long)
                Throw New NotSupportedException()
            End Set
        End Property

        Public Overrides Sub Flush()
        End Sub

        Public Overrides Function Seek(offset As Long, origin As SeekOrigin) As Long
            Throw New NotSupportedException()
        End Function

        Public Overrides Sub SetLength(value As Long)
            Throw New NotSupportedException()
        End Sub

        Public Overrides Sub Write(buffer() As Byte, offset As Integer, count As Integer)
            Throw New NotSupportedException()
        End Sub
    End Class

End Namespace
