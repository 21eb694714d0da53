Imports System.Text
Imports System.Security.Cryptography

Public Class MD5
    Private b As Byte()
    ' สร้าง instance ของ  encoder
    Private enc As New UTF8Encoding
    Private md5hash As New MD5CryptoServiceProvider
    Private rng As New RNGCryptoServiceProvider

    ''' <summary>
    ''' Yields MinValue to MaxValue minus one by reducing four random bytes modulo the range width;
    ''' an empty or reversed range yields MinValue.
    ''' </summary>
    Private Function NextRandom(ByVal MinValue As Integer, ByVal MaxValue As Integer) As Integer
        If MaxValue <= MinValue Then
            Return MinValue
        End If
        Dim Buffer(3) As Byte
        rng.GetBytes(Buffer)
        Return MinValue + CInt(BitConverter.ToUInt32(Buffer, 0) Mod CUInt(MaxValue - MinValue))
    End Function

    Public Function Encrypt(ByVal EncString As String)
        Dim Result As String
        Dim RndString As String
        Dim Junk As String = ""

        ' Stops at four characters, each a digit 0 to 8, since NextRandom excludes its upper
        ' bound.
        Do While Junk.Length <= 3
            Junk = Junk & NextRandom(0, 9)
        Loop

        b = enc.GetBytes(EncString + Junk)
        b = md5hash.ComputeHash(b)
        Result = BitConverter.ToString(b)

        Result = Result.Replace("-", Nothing)

        ' Picks a position from 4 to 31 within the 32-character hex digest.
        RndString = NextRandom(4, Result.Length)
        Result = Result.Insert(RndString, Junk)

        ' Pads to two digits, so 7 becomes "07", which Verify reads back at index 3.
        If RndString < 10 Then
            RndString = "0" + RndString
        End If

        Result = Result.Insert(3, RndString)

        Return Result
    End Function

    Public Function Verify(ByVal S As String, ByVal Hash As String) As Boolean

        Dim Result As String
        ' Undoes Encrypt in reverse: reads and removes the two-digit position, then takes and
        ' removes the four junk digits there before rehashing.
        Dim RndString As Double = Hash.Substring(3, 2)
        Dim Junk As String

        Hash = Hash.Remove(3, 2)
        Junk = Hash.Substring(RndString, 4)
        Hash = Hash.Remove(RndString, 4)
        b = enc.GetBytes(S + Junk)
        b = md5hash.ComputeHash(b)
        Result = BitConverter.ToString(b)
        Result = Result.Replace("-", Nothing)

        ' The comparison is case-sensitive, matching BitConverter's uppercase hex.
        If Result = Hash Then
            Return True
        ElseIf Result <> Hash Then
            Return False
        End If
        Return False

    End Function
End Class
