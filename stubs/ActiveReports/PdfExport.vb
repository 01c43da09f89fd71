' Stand-in for DataDynamics ActiveReports 3 PDF export: writes the document's pages as a PDF with each text line in its box.
Imports System.ComponentModel
Imports System.Globalization
Imports DataDynamics.ActiveReports.Document

Namespace ActiveReports.Export.Pdf

    Public Class PdfExport
        Inherits Component

        ''' <summary>
        ''' Writes the pages to filePath. Text uses one Japanese font that is referenced, not embedded
        ''' (Adobe-Japan1, UCS-2 codes through UniJIS-UCS2-HW-H), with a ToUnicode map for text extraction.
        ''' </summary>
        Public Sub Export(ByVal document As Global.DataDynamics.ActiveReports.Document.Document, ByVal filePath As String)
            Dim pages As List(Of Page) = document.Pages
            Dim objs As New List(Of String)
            objs.Add("<< /Type /Catalog /Pages 2 0 R >>")
            objs.Add("<< /Type /Pages /Count " & pages.Count & " /Kids [" & String.Join(" ", Enumerable.Range(0, pages.Count).Select(Function(i) (7 + 2 * i) & " 0 R")) & "] >>")
            ' All text is set in this one font, which is named but not embedded, whatever
            ' font-family a text box's Style gives. ActiveReports' PDF export uses each control's
            ' own font.
            objs.Add("<< /Type /Font /Subtype /Type0 /BaseFont /MS-Mincho /Encoding /UniJIS-UCS2-HW-H /DescendantFonts [4 0 R] /ToUnicode 6 0 R >>")
            objs.Add("<< /Type /Font /Subtype /CIDFontType2 /BaseFont /MS-Mincho /CIDSystemInfo << /Registry (Adobe) /Ordering (Japan1) /Supplement 2 >> /FontDescriptor 5 0 R /DW 1000 /W [231 389 500 8719 8719 500] >>")
            objs.Add("<< /Type /FontDescriptor /FontName /MS-Mincho /Flags 6 /FontBBox [0 -141 1000 859] /ItalicAngle 0 /Ascent 859 /Descent -141 /CapHeight 769 /StemV 78 >>")
            Dim cmap As New StringBuilder("/CIDInit /ProcSet findresource begin 12 dict begin begincmap /CIDSystemInfo << /Registry (Adobe) /Ordering (UCS) /Supplement 0 >> def /CMapName /Adobe-Identity-UCS def /CMapType 2 def" & vbLf)
            cmap.Append("1 begincodespacerange <0000> <FFFF> endcodespacerange" & vbLf)
            For block As Integer = 0 To 255 Step 100
                Dim last As Integer = Math.Min(block + 99, 255)
                cmap.Append(last - block + 1 & " beginbfrange" & vbLf)
                For hi As Integer = block To last
                    cmap.AppendFormat("<{0:X2}00> <{0:X2}FF> <{0:X2}00>" & vbLf, hi)
                Next
                cmap.Append("endbfrange" & vbLf)
            Next
            cmap.Append("endcmap CMapName currentdict /CMap defineresource pop end end")
            objs.Add(Stream(cmap.ToString()))
            For Each p As Page In pages
                objs.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & N(p.Width * 72) & " " & N(p.Height * 72) & "] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (objs.Count + 2) & " 0 R >>")
                Dim content As New StringBuilder
                ' Only text lines are written. Borders and the other drawn content that
                ' ActiveReports exports never appear.
                For Each l As TextLine In p.Lines
                    Dim boxBottom As Single = (p.Height - l.BoxTop - l.BoxHeight) * 72
                    Dim baseline As Single = (p.Height - l.BoxTop) * 72 - l.Size * (0.88! + 1.2! * l.LineNo)
                    ' A half-width space is left as a gap: the substituted font has no glyph for its CID.
                    Dim hex As String = String.Concat(l.Text.Select(Function(c) If(c = " "c, "> -500 <", AscW(c).ToString("X4"))))
                    content.Append("q " & N(l.BoxLeft * 72) & " " & N(boxBottom) & " " & N(l.BoxWidth * 72) & " " & N(l.BoxHeight * 72) & " re W n ")
                    content.Append("BT /F1 " & N(l.Size) & " Tf " & N(l.BoxLeft * 72) & " " & N(baseline) & " Td [<" & hex & ">] TJ ET Q" & vbLf)
                Next
                objs.Add(Stream(content.ToString()))
            Next

            Using f As New FileStream(filePath, FileMode.Create, FileAccess.Write)
                Dim offsets As New List(Of Long)
                Dim write = Sub(s As String)
                                Dim b As Byte() = Encoding.ASCII.GetBytes(s)
                                f.Write(b, 0, b.Length)
                            End Sub
                write("%PDF-1.4" & vbLf)
                For i As Integer = 0 To objs.Count - 1
                    offsets.Add(f.Position)
                    write((i + 1) & " 0 obj" & vbLf & objs(i) & vbLf & "endobj" & vbLf)
                Next
                Dim xref As Long = f.Position
                write("xref" & vbLf & "0 " & (objs.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
                For Each o As Long In offsets
                    write(o.ToString("D10") & " 00000 n " & vbLf)
                Next
                write("trailer" & vbLf & "<< /Size " & (objs.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            End Using
        End Sub

        Private Shared Function Stream(ByVal data As String) As String
            Return "<< /Length " & Encoding.ASCII.GetByteCount(data) & " >>" & vbLf & "stream" & vbLf & data & vbLf & "endstream"
        End Function

        Private Shared Function N(ByVal v As Single) As String
            Return v.ToString("0.###", CultureInfo.InvariantCulture)
        End Function
    End Class

End Namespace
