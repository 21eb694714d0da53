' Renders a LocalReport to EMF page images, writing one file stream per page, and prints them on a
' printer the user picks. GenerateReport calls Export before Print. Export closes any earlier
' streams, refills m_streams and rewinds each stream. PrintPage then draws the pages in order,
' advancing m_currentPageIndex, which GenerateReport reads afterwards to judge success. Dispose
' closes whatever streams remain open.
Option Strict Off
Option Explicit On
Imports Microsoft.Reporting.WinForms

Public Class clsDirectPrinting
    Implements IDisposable
    Private m_currentPageIndex As Integer
    Private m_streams As IList(Of IO.Stream)

#Region "IDisposable Support"
    Private disposedValue As Boolean = False

    ''' <summary>
    ''' With disposing False the streams are left alone; the flag is set either way, so a second
    ''' call does nothing.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not disposedValue Then
            If disposing Then
                If m_streams IsNot Nothing Then
                    For Each stream As IO.Stream In m_streams
                        stream.Close()
                    Next
                End If
            End If
        End If
        disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

    Public Function GenerateReport(ByVal objRpt As LocalReport) As Boolean
        Export(objRpt)
        m_currentPageIndex = 0
        Print()
        ' True only if every page was drawn, e.g. 3 streams and index 3; a cancelled dialog leaves
        ' the index at 0, giving False.
        Return m_streams.Count > 0 AndAlso m_currentPageIndex = m_streams.Count
    End Function

    Private Function CreateStream(ByVal name As String, ByVal fileNameExtension As String, ByVal encoding As System.Text.Encoding, ByVal mimeType As String, ByVal willSeek As Boolean) As IO.Stream
        ' FileMode.Create overwrites any existing file with the renderer-supplied name, resolved
        ' against the current directory.
        Dim stream As IO.Stream = New IO.FileStream(name & "." & fileNameExtension, IO.FileMode.Create)
        m_streams.Add(stream)
        Return stream
    End Function

    Private Function Export(ByVal report As Microsoft.Reporting.WinForms.LocalReport) As Boolean
        ' The page is A4 size, with a narrow top margin.
        Dim deviceInfo As String = "<DeviceInfo> <OutputFormat>EMF</OutputFormat> <PageWidth>8.27in</PageWidth> <PageHeight>11.69in</PageHeight> <MarginTop>0.05in</MarginTop> <MarginLeft>0.5in</MarginLeft> <MarginRight>0.3in</MarginRight> <MarginBottom>0.5in</MarginBottom></DeviceInfo>"
        Dim warnings() As Microsoft.Reporting.WinForms.Warning = Nothing
        If m_streams IsNot Nothing Then
            For Each oldStream As IO.Stream In m_streams
                oldStream.Close()
            Next
        End If
        m_streams = New List(Of IO.Stream)()
        ' Render calls CreateStream for each stream it writes, filling m_streams.
        report.Render("Image", deviceInfo, AddressOf CreateStream, warnings)
        For Each stream As IO.Stream In m_streams
            ' Rewinds each stream so that Metafile reads from its start.
            stream.Position = 0
        Next
    End Function

    Private Sub PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        ' The page stream stays open afterwards; only Dispose or the next Export closes it.
        Using pageImage As New System.Drawing.Imaging.Metafile(m_streams(m_currentPageIndex))
            ev.Graphics.DrawImage(pageImage, 0, 0)
        End Using
        m_currentPageIndex += 1
        ' Ends the print job after the last stream.
        ev.HasMorePages = (m_currentPageIndex < m_streams.Count)
    End Sub

    Private Sub Print()
        If m_streams Is Nothing Or m_streams.Count = 0 Then
            Exit Sub
        End If
        Using dlgPrint As New System.Windows.Forms.PrintDialog()
            Using printDoc As New System.Drawing.Printing.PrintDocument()
                dlgPrint.Document = printDoc
                With dlgPrint
                    .AllowSomePages = False
                    .AllowPrintToFile = False
                End With
                If dlgPrint.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    ' Runs once the dialog is confirmed; an invalid printer only writes to the
                    ' console.
                    If Not dlgPrint.PrinterSettings.IsValid Then
                        Dim msg As String = String.Format("Can't find printer ""{0}"".", dlgPrint.PrinterSettings.PrinterName)
                        Console.WriteLine(msg)
                        Exit Sub
                    End If
                    ' The handler goes on this call's own PrintDocument, so repeated calls never
                    ' stack handlers.
                    AddHandler dlgPrint.Document.PrintPage, AddressOf PrintPage
                    dlgPrint.Document.Print()
                End If
            End Using
        End Using
    End Sub
End Class
