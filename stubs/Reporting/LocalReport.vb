' Stand-in for Microsoft's ReportViewer local reports (Microsoft.Reporting.WinForms.LocalReport
' and the types around it). No report renderer is rebuilt: the .rdlc layout is not read (a missing
' definition or embedded resource is no error), and the report's content is what it was given:
' its parameters, then each data source (and what SubreportProcessing adds) as a table.
' GetTotalPages counts those tables; Render writes the same content as text lines on pages, to
' PDF through PDFsharp, to PNG pages for "Image", and as plain UTF-8 text for any other format.
' Only the members that the parts call are here.
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Text
Imports Microsoft.VisualBasic.CompilerServices
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf

Namespace Microsoft.Reporting.WinForms

    Public Class ReportParameter
        Public ReadOnly Name As String
        Friend ReadOnly Value As String

        Public Sub New()
        End Sub

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Public Sub New(name As String, value As String)
            Me.Name = name
            Me.Value = value
        End Sub
    End Class

    Public Class ReportParameterCollection
        Inherits ObjectModel.Collection(Of ReportParameter)
    End Class

    ' Value is a DataTable (or DataView), or a list of objects whose properties are the columns.
    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object

        Public Sub New()
        End Sub

        Public Sub New(name As String, value As Object)
            Me.Name = name
            Me.Value = value
        End Sub

        Friend Function ToTable() As DataTable
            If TypeOf Value Is DataTable Then Return DirectCast(Value, DataTable)
            If TypeOf Value Is DataView Then Return DirectCast(Value, DataView).ToTable()
            Dim table As New DataTable(Name)
            Dim items As IEnumerable = TryCast(Value, IEnumerable)
            If items Is Nothing OrElse TypeOf Value Is String Then Return table
            Dim props As PropertyDescriptorCollection = Nothing
            For Each item As Object In items
                If props Is Nothing Then
                    props = TypeDescriptor.GetProperties(item)
                    For Each p As PropertyDescriptor In props
                        table.Columns.Add(p.Name, If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType))
                    Next
                End If
                Dim row As DataRow = table.NewRow()
                For Each p As PropertyDescriptor In props
                    row(p.Name) = If(p.GetValue(item), DBNull.Value)
                Next
                table.Rows.Add(row)
            Next
            Return table
        End Function
    End Class

    Public Class ReportDataSourceCollection
        Inherits ObjectModel.Collection(Of ReportDataSource)
    End Class

    Public Class Warning
    End Class

    Public Class SubreportProcessingEventArgs
        Inherits EventArgs

        Public ReadOnly Property DataSources As New ReportDataSourceCollection
    End Class

    Public Delegate Sub SubreportProcessingEventHandler(sender As Object, e As SubreportProcessingEventArgs)

    Public Delegate Function CreateStreamCallback(name As String, extension As String, encoding As Encoding,
                                                  mimeType As String, willSeek As Boolean) As Stream

    Public Class LocalReport
        Private Const LinesPerPage As Integer = 52
        Private Const CharsPerLine As Integer = 155
        Private Const PageWidth As Double = 842   ' A4 landscape, in points
        Private Const PageHeight As Double = 595
        Private Const Margin As Double = 36
        Private Const LineHeight As Double = 10

        Private Shared ReadOnly FontLock As New Object
        Private mSubreportCount As Integer

        Public ReadOnly Property DataSources As New ReportDataSourceCollection
        Public Property ReportEmbeddedResource As String
        Public Property EnableExternalImages As Boolean
        Public Property EnableHyperlinks As Boolean
        Public Event SubreportProcessing As SubreportProcessingEventHandler

        Friend ReadOnly Property Parameters As New List(Of ReportParameter)

        ' The layout is not drawn, so the definition is not read; Nothing (no such resource) is fine.
        Public Sub LoadReportDefinition(definition As Stream)
        End Sub

        ' A parameter given again replaces the earlier one of that name; nameless ones are dropped.
        Public Sub SetParameters(parameters As IEnumerable(Of ReportParameter))
            For Each p As ReportParameter In parameters
                SetParameters(p)
            Next
        End Sub

        Public Sub SetParameters(parameter As ReportParameter)
            If String.IsNullOrEmpty(parameter.Name) Then Return
            Dim i As Integer = Parameters.FindIndex(Function(p) String.Equals(p.Name, parameter.Name, StringComparison.OrdinalIgnoreCase))
            If i >= 0 Then Parameters(i) = parameter Else Parameters.Add(parameter)
        End Sub

        ' One page per table the report shows, at least one.
        Public Function GetTotalPages() As Integer
            Return Math.Max(1, DataSources.Count + mSubreportCount)
        End Function

        ' The data sources, then those that the SubreportProcessing handlers add, as named tables.
        Friend Function Sections() As List(Of KeyValuePair(Of String, DataTable))
            Dim all As New List(Of ReportDataSource)(DataSources)
            mSubreportCount = 0
            If SubreportProcessingEvent IsNot Nothing Then
                Dim e As New SubreportProcessingEventArgs()
                RaiseEvent SubreportProcessing(Me, e)
                all.AddRange(e.DataSources)
                mSubreportCount = e.DataSources.Count
            End If
            Return all.Select(Function(ds) New KeyValuePair(Of String, DataTable)(ds.Name, ds.ToTable())).ToList()
        End Function

        Public Function Render(format As String, deviceInfo As String, ByRef mimeType As String, ByRef encoding As String,
                               ByRef fileNameExtension As String, ByRef streams As String(), ByRef warnings As Warning()) As Byte()
            streams = New String() {}
            warnings = New Warning() {}
            Dim pages As List(Of List(Of String)) = TextPages()
            If String.Equals(format, "PDF", StringComparison.OrdinalIgnoreCase) Then
                mimeType = "application/pdf"
                fileNameExtension = "pdf"
                Return RenderPdf(pages)
            End If
            mimeType = "text/plain"
            encoding = "utf-8"
            fileNameExtension = "txt"
            Return System.Text.Encoding.UTF8.GetBytes(String.Join(vbCrLf, pages.SelectMany(Function(p) p)))
        End Function

        ' "Image" gives one PNG stream per page (Mono's GDI+ cannot record EMF); any other format
        ' goes to a single stream as the Byte() form renders it.
        Public Sub Render(format As String, deviceInfo As String, createStream As CreateStreamCallback, ByRef warnings As Warning())
            If Not String.Equals(format, "Image", StringComparison.OrdinalIgnoreCase) Then
                Dim mimeType As String = Nothing, encoding As String = Nothing, extension As String = Nothing
                Dim bytes() As Byte = Render(format, deviceInfo, mimeType, encoding, extension, Nothing, warnings)
                createStream("report", extension, Nothing, mimeType, False).Write(bytes, 0, bytes.Length)
                Return
            End If
            warnings = New Warning() {}
            Dim pages As List(Of List(Of String)) = TextPages()
            For n As Integer = 0 To pages.Count - 1
                Dim stream As Stream = createStream("report_" & (n + 1), "png", Nothing, "image/png", False)
                Using page As New Bitmap(CInt(PageWidth * 96 / 72), CInt(PageHeight * 96 / 72))
                    page.SetResolution(96, 96)
                    Using g As Graphics = Graphics.FromImage(page), font As New Font(FontFamily.GenericMonospace, 8)
                        g.Clear(Color.White)
                        For i As Integer = 0 To pages(n).Count - 1
                            g.DrawString(pages(n)(i), font, Brushes.Black, CSng(Margin * 96 / 72), CSng((Margin + i * LineHeight) * 96 / 72))
                        Next
                    End Using
                    page.Save(stream, ImageFormat.Png)
                End Using
            Next
        End Sub

        ' The content as monospaced lines: "name: value" per parameter, then each table under its
        ' name, columns cut to 30 characters, lines wrapped at the page width, 52 lines a page.
        Private Function TextPages() As List(Of List(Of String))
            Dim lines As New List(Of String)
            For Each p As ReportParameter In Parameters
                lines.Add(p.Name & ": " & p.Value)
            Next
            For Each section As KeyValuePair(Of String, DataTable) In Sections()
                Dim table As DataTable = section.Value
                Dim cells As New List(Of String())
                cells.Add(table.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray())
                For Each r As DataRow In table.Rows
                    cells.Add(r.ItemArray.Select(AddressOf CellText).ToArray())
                Next
                Dim widths() As Integer = Enumerable.Range(0, table.Columns.Count).Select(
                    Function(c) Math.Min(30, cells.Max(Function(line) line(c).Length))).ToArray()
                lines.Add("")
                lines.Add("[" & section.Key & "]")
                For i As Integer = 0 To cells.Count - 1
                    lines.Add(String.Join("  ", cells(i).Select(Function(v, c) Left(v, widths(c)).PadRight(widths(c)))).TrimEnd())
                    If i = 0 Then lines.Add(New String("-"c, Math.Min(CharsPerLine, widths.Sum() + 2 * Math.Max(0, widths.Length - 1))))
                Next
            Next
            lines = lines.SelectMany(Function(l) Enumerable.Range(0, Math.Max(1, (l.Length + CharsPerLine - 1) \ CharsPerLine)).Select(
                Function(k) Mid(l, k * CharsPerLine + 1, CharsPerLine))).ToList()
            Dim pages As New List(Of List(Of String))
            For i As Integer = 0 To Math.Max(0, lines.Count - 1) Step LinesPerPage
                pages.Add(lines.Skip(i).Take(LinesPerPage).ToList())
            Next
            Return pages
        End Function

        ' Dates and numbers as VB writes them (a date at midnight without its time).
        Private Shared Function CellText(value As Object) As String
            If value Is DBNull.Value Then Return ""
            If TypeOf value Is IConvertible Then Return Conversions.ToString(value)
            Return value.ToString()
        End Function

        Private Shared Function RenderPdf(pages As List(Of List(Of String))) As Byte()
            SyncLock FontLock
                If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New MonoFontResolver()
            End SyncLock
            Using doc As New PdfDocument(), output As New MemoryStream()
                ' Uncompressed: PDFsharp's deflate checksums come out wrong under Mono.
                doc.Options.NoCompression = True
                doc.Options.CompressContentStreams = False
                Dim font As New XFont("Courier New", 8)
                For Each lines As List(Of String) In pages
                    Dim page As PdfPage = doc.AddPage()
                    page.Width = XUnit.FromPoint(PageWidth)
                    page.Height = XUnit.FromPoint(PageHeight)
                    Using gfx As XGraphics = XGraphics.FromPdfPage(page)
                        For i As Integer = 0 To lines.Count - 1
                            gfx.DrawString(lines(i), font, XBrushes.Black, Margin, Margin + (i + 1) * LineHeight)
                        Next
                    End Using
                Next
                doc.Save(output, False)
                Return output.ToArray()
            End Using
        End Function

        ' PDFsharp finds no system fonts off Windows: every face is one monospaced TrueType file,
        ' Debian's DejaVu Sans Mono, or Courier New on Windows.
        Private NotInheritable Class MonoFontResolver
            Implements IFontResolver

            Private Shared ReadOnly Candidates As String() = {
                "/usr/share/fonts/truetype/dejavu/DejaVuSansMono.ttf",
                Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "cour.ttf")}

            Public Function ResolveTypeface(familyName As String, bold As Boolean, italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
                Return New FontResolverInfo("ReportMono")
            End Function

            Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
                Dim found As String = Candidates.FirstOrDefault(AddressOf File.Exists)
                If found Is Nothing Then Throw New FileNotFoundException("No monospaced font for the PDF: " & Candidates(0))
                Return File.ReadAllBytes(found)
            End Function
        End Class
    End Class

End Namespace

Namespace Microsoft.Reporting.WebForms

    ' The web-forms LocalReport that 025 creates; it works as the WinForms one does.
    Public Class LocalReport
        Inherits Global.Microsoft.Reporting.WinForms.LocalReport
    End Class

End Namespace
