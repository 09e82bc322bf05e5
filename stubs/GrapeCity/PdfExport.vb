' Stand-in for GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport, which cannot be had here.
' Export writes a real PDF: each page is drawn with System.Drawing at 192 dpi and stored as a
' grey image; every Label's text is also written, invisible, at its place on the page as PDF text
' (Identity-H with a ToUnicode map), so the text can be searched and read back (pdftotext).
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.IO.Compression
Imports System.Text
Imports GrapeCity.ActiveReports.SectionReportModel

Namespace GrapeCity.ActiveReports.Export.Pdf.Section

    Public Class PdfExport

        Private Const Scale As Integer = 2
        Private Const PtPerPx As Single = 0.75F

        Private out As Stream
        Private ReadOnly offsets As New List(Of Long)

        ''' <summary>
        ''' Each page is written as a greyscale picture with the Labels' text laid invisibly over
        ''' it, unlike ActiveReports' PDF export, which writes text and drawings as vector content
        ''' and keeps their colours.
        ''' </summary>
        Public Sub Export(document As Document.SectionDocument, filePath As String)
            Dim pages = document.Pages
            Using fs As New FileStream(filePath, FileMode.Create)
                out = fs
                offsets.Clear()
                Write("%PDF-1.4" & vbLf)
                ' 1 カタログ, 2 ページ一覧, 3-6 フォント, ページごとに ページ・内容・画像
                Dim kids As New StringBuilder()
                For i As Integer = 0 To pages.Count - 1
                    kids.Append(7 + i * 3 & " 0 R ")
                Next
                WriteObj("<< /Type /Catalog /Pages 2 0 R >>")
                WriteObj("<< /Type /Pages /Kids [" & kids.ToString() & "] /Count " & pages.Count & " >>")
                WriteObj("<< /Type /Font /Subtype /Type0 /BaseFont /Gothic /Encoding /Identity-H /DescendantFonts [4 0 R] /ToUnicode 5 0 R >>")
                WriteObj("<< /Type /Font /Subtype /CIDFontType2 /BaseFont /Gothic /CIDSystemInfo << /Registry (Adobe) /Ordering (Identity) /Supplement 0 >> " &
                         "/FontDescriptor 6 0 R /DW 1000 /W [32 126 500 65377 65439 500] /CIDToGIDMap /Identity >>")
                WriteStreamObj("", Encoding.ASCII.GetBytes(ToUnicodeMap()))
                WriteObj("<< /Type /FontDescriptor /FontName /Gothic /Flags 4 /FontBBox [0 -120 1000 880] /ItalicAngle 0 /Ascent 880 /Descent -120 /CapHeight 700 /StemV 80 >>")
                Dim w As Single = SectionReport.PageWidth * PtPerPx
                Dim h As Single = SectionReport.PageHeight * PtPerPx
                For i As Integer = 0 To pages.Count - 1
                    Dim n As Integer = 7 + i * 3
                    ' Every page gets an A4 media box here, whatever the report's page settings,
                    ' while ActiveReports takes the page size from the report.
                    WriteObj("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & Num(w) & " " & Num(h) & "] /Contents " & n + 1 & " 0 R " &
                             "/Resources << /Font << /F1 3 0 R >> /XObject << /Im1 " & n + 2 & " 0 R >> >> >>")
                    WriteStreamObj("", Encoding.ASCII.GetBytes(PageContent(pages(i), w, h)))
                    Dim pw As Integer, ph As Integer
                    Dim grey = DrawPage(pages(i), pw, ph)
                    WriteStreamObj("/Type /XObject /Subtype /Image /Width " & pw & " /Height " & ph & " /ColorSpace /DeviceGray /BitsPerComponent 8 /Filter /FlateDecode", Zlib(grey))
                Next
                Dim xref As Long = out.Position
                Dim sb As New StringBuilder("xref" & vbLf & "0 " & offsets.Count + 1 & vbLf & "0000000000 65535 f " & vbLf)
                For Each o In offsets
                    sb.Append(o.ToString("0000000000") & " 00000 n " & vbLf)
                Next
                sb.Append("trailer" & vbLf & "<< /Size " & offsets.Count + 1 & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
                Write(sb.ToString())
            End Using
        End Sub

        ''' <summary>ページの画像（灰色 8bit）</summary>
        Private Function DrawPage(page As Document.Page, ByRef pw As Integer, ByRef ph As Integer) As Byte()
            pw = SectionReport.PageWidth * Scale
            ph = SectionReport.PageHeight * Scale
            Using bmp As New Bitmap(pw, ph, PixelFormat.Format24bppRgb)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    g.ScaleTransform(Scale, Scale)
                    g.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
                    g.PixelOffsetMode = Drawing2D.PixelOffsetMode.Half
                    For Each ctl In page.Controls
                        If ctl.Visible Then ctl.Draw(g, page.Offset)
                    Next
                End Using
                Dim data = bmp.LockBits(New Rectangle(0, 0, pw, ph), ImageLockMode.ReadOnly, PixelFormat.Format24bppRgb)
                Dim raw(data.Stride * ph - 1) As Byte
                Runtime.InteropServices.Marshal.Copy(data.Scan0, raw, 0, raw.Length)
                bmp.UnlockBits(data)
                Dim grey(pw * ph - 1) As Byte
                For y As Integer = 0 To ph - 1
                    For x As Integer = 0 To pw - 1
                        Dim p As Integer = y * data.Stride + x * 3
                        grey(y * pw + x) = CByte((raw(p) * 114 + raw(p + 1) * 587 + raw(p + 2) * 299) \ 1000)
                    Next
                Next
                Return grey
            End Using
        End Function

        ''' <summary>画像を敷き、その上に見えない文字（Tr 3）を置く</summary>
        Private Function PageContent(page As Document.Page, w As Single, h As Single) As String
            Dim sb As New StringBuilder("q " & Num(w) & " 0 0 " & Num(h) & " 0 0 cm /Im1 Do Q" & vbLf)
            For Each lbl In page.Controls.OfType(Of Label)()
                If Not lbl.Visible OrElse lbl.Text.Length = 0 Then Continue For
                Dim size As Single = lbl.Font.SizeInPoints
                Dim baseline As Single = (lbl.Top - page.Offset) * PtPerPx + size * 0.88F
                sb.Append("BT 3 Tr /F1 " & Num(size) & " Tf 1 0 0 1 " & Num(lbl.Left * PtPerPx) & " " & Num(h - baseline) & " Tm <")
                For Each c As Char In lbl.Text
                    sb.Append(AscW(c).ToString("X4"))
                Next
                sb.Append("> Tj ET" & vbLf)
            Next
            Return sb.ToString()
        End Function

        ''' <summary>符号 = UTF-16 の値</summary>
        Private Shared Function ToUnicodeMap() As String
            Dim sb As New StringBuilder("/CIDInit /ProcSet findresource begin 12 dict begin begincmap" & vbLf &
                "/CIDSystemInfo << /Registry (Adobe) /Ordering (UCS) /Supplement 0 >> def /CMapName /Adobe-Identity-UCS def /CMapType 2 def" & vbLf &
                "1 begincodespacerange <0000> <FFFF> endcodespacerange" & vbLf)
            For hi As Integer = 0 To 255
                If hi Mod 100 = 0 Then sb.Append(Math.Min(100, 256 - hi) & " beginbfrange" & vbLf)
                sb.Append(String.Format("<{0:X2}00> <{0:X2}FF> <{0:X2}00>", hi) & vbLf)
                If hi Mod 100 = 99 OrElse hi = 255 Then sb.Append("endbfrange" & vbLf)
            Next
            sb.Append("endcmap CMapName currentdict /CMap defineresource pop end end" & vbLf)
            Return sb.ToString()
        End Function

        Private Shared Function Zlib(data As Byte()) As Byte()
            Using ms As New MemoryStream()
                ms.WriteByte(&H78) : ms.WriteByte(&H9C)
                Using ds As New DeflateStream(ms, CompressionMode.Compress, True)
                    ds.Write(data, 0, data.Length)
                End Using
                Dim a As Long = 1, b As Long = 0
                For Each d In data
                    a = (a + d) Mod 65521
                    b = (b + a) Mod 65521
                Next
                Dim adler As Long = (b << 16) Or a
                For s As Integer = 24 To 0 Step -8
                    ms.WriteByte(CByte((adler >> s) And &HFF))
                Next
                Return ms.ToArray()
            End Using
        End Function

        Private Shared Function Num(v As Single) As String
            Return v.ToString("0.##", Globalization.CultureInfo.InvariantCulture)
        End Function

        Private Sub Write(s As String)
            Dim b = Encoding.ASCII.GetBytes(s)
            out.Write(b, 0, b.Length)
        End Sub

        Private Sub WriteObj(body As String)
            offsets.Add(out.Position)
            Write(offsets.Count & " 0 obj" & vbLf & body & vbLf & "endobj" & vbLf)
        End Sub

        Private Sub WriteStreamObj(dict As String, data As Byte())
            offsets.Add(out.Position)
            Write(offsets.Count & " 0 obj" & vbLf & "<< " & dict & " /Length " & data.Length & " >>" & vbLf & "stream" & vbLf)
            out.Write(data, 0, data.Length)
            Write(vbLf & "endstream" & vbLf & "endobj" & vbLf)
        End Sub

    End Class

End Namespace
