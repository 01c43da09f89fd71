' Stand-in for Microsoft Excel: the object model the program drives by late binding (CreateObject("Excel.Application")); cells keep values and formulas, workbooks are read and saved as Excel 2003 XML spreadsheets.
Imports System.Runtime.InteropServices

<ProgId("Excel.Application")>
Public Class Application
    Friend Clipboard As Range
    Public ReadOnly Property Workbooks As Workbooks
    Public Property Visible As Boolean
    ''' <summary>
    ''' Nothing here reads DisplayAlerts. With it True, Excel asks before overwriting a file or
    ''' closing unsaved work, while this stub never asks.
    ''' </summary>
    Public Property DisplayAlerts As Boolean = True
    ' Excel 2003: its XML spreadsheet is the format this stand-in writes.
    Public ReadOnly Property Version As String = "11.0"

    Public Sub New()
        Workbooks = New Workbooks(Me)
    End Sub

    Public WriteOnly Property CutCopyMode As Object
        Set(value As Object)
            If Not CBool(value) Then Clipboard = Nothing
        End Set
    End Property

    Public Sub Quit()
        Workbooks.List.Clear()
    End Sub
End Class

Public Class Workbooks
    Friend ReadOnly List As New List(Of Workbook)
    Private ReadOnly App As Application

    Friend Sub New(app As Application)
        Me.App = app
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return List.Count
        End Get
    End Property

    ''' <summary>
    ''' Template is ignored and the new book always holds a single Sheet1. Excel uses Template, or
    ''' else its setting for sheets in a new workbook.
    ''' </summary>
    Public Function Add(Optional Template As Object = Nothing) As Workbook
        Dim wb As New Workbook(App)
        wb.Worksheets.List.Add(New Worksheet(wb, "Sheet1"))
        List.Add(wb)
        Return wb
    End Function

    Public Function Open(Filename As String) As Workbook
        Dim wb As New Workbook(App)
        wb.Load(Filename)
        List.Add(wb)
        Return wb
    End Function
End Class

Public Class Workbook
    Friend ReadOnly App As Application
    Friend FullName As String
    Public ReadOnly Property Worksheets As New Sheets
    Private Shared ReadOnly ss As XNamespace = "urn:schemas-microsoft-com:office:spreadsheet"

    Friend Sub New(app As Application)
        Me.App = app
    End Sub

    ''' <summary>
    ''' Leaving out SaveChanges closes without saving, where Excel asks the user whether to save a
    ''' changed book.
    ''' </summary>
    Public Sub Close(Optional SaveChanges As Object = False)
        If CBool(SaveChanges) Then Save(FullName)
        App.Workbooks.List.Remove(Me)
    End Sub

    ' Every file format number is written as an XML spreadsheet.
    Friend Sub Save(path As String)
        Dim root As New XElement(ss + "Workbook", New XAttribute(XNamespace.Xmlns + "ss", ss.NamespaceName), New XAttribute("xmlns", ss.NamespaceName),
            New XElement(ss + "Styles", New XElement(ss + "Style", New XAttribute(ss + "ID", "d"), New XElement(ss + "NumberFormat", New XAttribute(ss + "Format", "yyyy/m/d")))))
        For Each ws In Worksheets.List
            Dim table As New XElement(ss + "Table")
            For Each row In ws.Data.Keys.GroupBy(Function(k) k \ Worksheet.KeyBase).OrderBy(Function(g) g.Key)
                Dim xr As New XElement(ss + "Row", New XAttribute(ss + "Index", row.Key))
                For Each k In row.OrderBy(Function(x) x)
                    Dim v = ws.Data(k), c = CInt(k Mod Worksheet.KeyBase)
                    Dim xc As New XElement(ss + "Cell", New XAttribute(ss + "Index", c))
                    Select Case Type.GetTypeCode(v.GetType())
                        Case TypeCode.String
                            If v.StartsWith("=") Then
                                xc.Add(New XAttribute(ss + "Formula", Formulas.ToR1C1(v)))
                            Else
                                xc.Add(New XElement(ss + "Data", New XAttribute(ss + "Type", "String"), v))
                            End If
                        Case TypeCode.Boolean
                            xc.Add(New XElement(ss + "Data", New XAttribute(ss + "Type", "Boolean"), If(v, "1", "0")))
                        Case TypeCode.DateTime
                            xc.Add(New XAttribute(ss + "StyleID", "d"), New XElement(ss + "Data", New XAttribute(ss + "Type", "DateTime"), CDate(v).ToString("yyyy-MM-ddTHH:mm:ss.fff")))
                        Case TypeCode.Byte To TypeCode.Decimal
                            xc.Add(New XElement(ss + "Data", New XAttribute(ss + "Type", "Number"), Convert.ToString(v, CultureInfo.InvariantCulture)))
                        Case Else
                            xc.Add(New XElement(ss + "Data", New XAttribute(ss + "Type", "String"), v.ToString()))
                    End Select
                    xr.Add(xc)
                Next
                table.Add(xr)
            Next
            root.Add(New XElement(ss + "Worksheet", New XAttribute(ss + "Name", ws.Name), table))
        Next
        Dim doc As New XDocument(New XDeclaration("1.0", "UTF-8", Nothing), New XProcessingInstruction("mso-application", "progid=""Excel.Sheet"""), root)
        Using w = Xml.XmlWriter.Create(path, New Xml.XmlWriterSettings With {.Indent = True, .NewLineHandling = Xml.NewLineHandling.Entitize, .Encoding = New Text.UTF8Encoding(False)})
            doc.Save(w)
        End Using
    End Sub

    Friend Sub Load(path As String)
        FullName = path
        For Each xw In XDocument.Load(path).Root.Elements(ss + "Worksheet")
            Dim ws As New Worksheet(Me, xw.Attribute(ss + "Name").Value)
            Worksheets.List.Add(ws)
            Dim r = 0
            For Each xr In xw.Elements(ss + "Table").Elements(ss + "Row")
                r = If(xr.Attribute(ss + "Index") Is Nothing, r + 1, CInt(xr.Attribute(ss + "Index").Value))
                Dim c = 0
                For Each xc In xr.Elements(ss + "Cell")
                    c = If(xc.Attribute(ss + "Index") Is Nothing, c + 1, CInt(xc.Attribute(ss + "Index").Value))
                    Dim f = xc.Attribute(ss + "Formula"), d = xc.Element(ss + "Data")
                    If f IsNot Nothing Then
                        ws.SetCell(r, c, Formulas.FromR1C1(f.Value, r, c))
                    ElseIf d IsNot Nothing Then
                        Select Case d.Attribute(ss + "Type").Value
                            Case "Number" : ws.SetCell(r, c, Double.Parse(d.Value, CultureInfo.InvariantCulture))
                            Case "DateTime" : ws.SetCell(r, c, Date.Parse(d.Value, CultureInfo.InvariantCulture))
                            Case "Boolean" : ws.SetCell(r, c, d.Value = "1")
                            Case Else : ws.SetCell(r, c, d.Value)
                        End Select
                    End If
                    If xc.Attribute(ss + "MergeAcross") IsNot Nothing Then c += CInt(xc.Attribute(ss + "MergeAcross").Value)
                Next
            Next
        Next
    End Sub
End Class

Public Class Sheets
    Friend ReadOnly List As New List(Of Worksheet)

    ''' <summary>
    ''' Index must be a 1-based position. Excel also accepts a sheet name here, which CInt cannot
    ''' convert.
    ''' </summary>
    Default Public ReadOnly Property Item(Index As Object) As Worksheet
        Get
            Return List(CInt(Index) - 1)
        End Get
    End Property

    Public ReadOnly Property Count As Integer
        Get
            Return List.Count
        End Get
    End Property
End Class

Public Class Worksheet
    ''' <summary>
    ''' MaxRow and MaxCol are the grid of Excel 2007 and later, so Rows and open-ended addresses
    ''' such as "1:1" or "A:A" reach past the 65536 rows and 256 columns of the Excel 2003 that
    ''' Version reports.
    ''' </summary>
    Friend Const KeyBase As Long = 20000, MaxRow As Integer = 1048576, MaxCol As Integer = 16384
    Friend ReadOnly Book As Workbook
    ' Cells by row * KeyBase + column: a value, or a formula kept as its text ("=...").
    Friend ReadOnly Data As New Dictionary(Of Long, Object)
    Friend Selection As Range
    Public Property Name As String
    Public ReadOnly Property ChartObjects As New ChartObjects

    Friend Sub New(book As Workbook, name As String)
        Me.Book = book
        Me.Name = name
    End Sub

    ''' <summary>
    ''' Excel raises an error for a row or column below 1 or past the grid. This stub builds the
    ''' range without checking.
    ''' </summary>
    Public ReadOnly Property Cells(RowIndex As Integer, ColumnIndex As Integer) As Range
        Get
            Return New Range(Me, RowIndex, ColumnIndex, RowIndex, ColumnIndex)
        End Get
    End Property

    Public ReadOnly Property Rows(RowIndex As Integer) As Range
        Get
            Return New Range(Me, RowIndex, 1, RowIndex, MaxCol)
        End Get
    End Property

    ' "A1", "A4:S6", "1:1"; of an address with several areas ("A5:A11,C5:C11") the first is used.
    Public ReadOnly Property Range(Cell1 As String) As Range
        Get
            Dim refs = Cell1.Split(","c)(0).Replace("$", "").Split(":"c)
            Dim m1 = Regex.Match(refs(0), "^([A-Za-z]*)(\d*)$"), m2 = Regex.Match(refs(refs.Length - 1), "^([A-Za-z]*)(\d*)$")
            Return New Range(Me, If(m1.Groups(2).Value = "", 1, CInt(m1.Groups(2).Value)), If(m1.Groups(1).Value = "", 1, Formulas.ColumnNumber(m1.Groups(1).Value)),
                             If(m2.Groups(2).Value = "", MaxRow, CInt(m2.Groups(2).Value)), If(m2.Groups(1).Value = "", MaxCol, Formulas.ColumnNumber(m2.Groups(1).Value)))
        End Get
    End Property

    Public Sub Copy(Optional Before As Object = Nothing, Optional After As Object = Nothing)
        Dim list = Book.Worksheets.List, n = 2
        While list.Any(Function(s) s.Name = Name & " (" & n & ")")
            n += 1
        End While
        Dim ws As New Worksheet(Book, Name & " (" & n & ")")
        For Each kv In Data
            ws.Data.Add(kv.Key, kv.Value)
        Next
        If After IsNot Nothing Then list.Insert(list.IndexOf(After) + 1, ws) Else list.Insert(list.IndexOf(Before), ws)
    End Sub

    ''' <summary>
    ''' Excel refuses to delete a workbook's only visible sheet and, with DisplayAlerts on, asks
    ''' first. Here the sheet is removed in every case.
    ''' </summary>
    Public Sub Delete()
        Book.Worksheets.List.Remove(Me)
    End Sub

    Public Sub [Select](Optional Replace As Object = Nothing)
    End Sub

    ' Pastes what Range.Copy put on the clipboard at the selected cell, blanks included.
    Public Sub Paste()
        Dim src = Book.App.Clipboard, dst = Selection
        Dim rows = src.Row2 - src.Row1, cols = Math.Min(src.Col2 - src.Col1, MaxCol - dst.Col1)
        Dim cells = src.Sheet.KeysIn(src.Row1, src.Col1, src.Row1 + rows, src.Col1 + cols).ToDictionary(Function(k) k, Function(k) src.Sheet.Data(k))
        For Each k In KeysIn(dst.Row1, dst.Col1, dst.Row1 + rows, dst.Col1 + cols).ToList()
            Data.Remove(k)
        Next
        For Each kv In cells
            SetCell(CInt(kv.Key \ KeyBase) - src.Row1 + dst.Row1, CInt(kv.Key Mod KeyBase) - src.Col1 + dst.Col1, kv.Value)
        Next
    End Sub

    ' Saves the whole workbook, as Excel does.
    Public Sub SaveAs(Filename As String, Optional FileFormat As Object = Nothing)
        ' FullName keeps the path the book was opened from, so a later Close(True) writes there.
        ' Excel's SaveAs makes the new path the book's FullName.
        Book.Save(Filename)
    End Sub

    Friend Function GetCell(r As Integer, c As Integer) As Object
        Dim v As Object = Nothing
        Data.TryGetValue(r * KeyBase + c, v)
        Return v
    End Function

    Friend Sub SetCell(r As Integer, c As Integer, v As Object)
        If v Is Nothing OrElse TypeOf v Is DBNull OrElse (TypeOf v Is String AndAlso v = "") Then
            Data.Remove(r * KeyBase + c)
        Else
            Data(r * KeyBase + c) = v
        End If
    End Sub

    Friend Function KeysIn(r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer) As IEnumerable(Of Long)
        Return Data.Keys.Where(Function(k) k \ KeyBase >= r1 AndAlso k \ KeyBase <= r2 AndAlso k Mod KeyBase >= c1 AndAlso k Mod KeyBase <= c2)
    End Function

    ' Moves the cells of columns c1..c2 from row fromRow down by count rows, or up when count is
    ' negative (rows fromRow .. fromRow - count - 1 are dropped). Formulas are not rewritten.
    Friend Sub ShiftRows(fromRow As Integer, count As Integer, c1 As Integer, c2 As Integer)
        Dim moved As New Dictionary(Of Long, Object)
        For Each k In KeysIn(fromRow, c1, MaxRow, c2).ToList()
            If count > 0 OrElse k \ KeyBase >= fromRow - count Then moved(k + count * KeyBase) = Data(k)
            Data.Remove(k)
        Next
        For Each kv In moved
            Data(kv.Key) = kv.Value
        Next
    End Sub
End Class

Public Class Range
    Friend ReadOnly Sheet As Worksheet
    Friend ReadOnly Row1, Col1, Row2, Col2 As Integer
    Public Property NumberFormat As Object
    Public Property NumberFormatLocal As Object
    Public ReadOnly Property Font As New Font
    Public ReadOnly Property Borders As New Borders
    Public ReadOnly Property Interior As New Interior

    Friend Sub New(sheet As Worksheet, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
        Me.Sheet = sheet
        Row1 = Math.Min(r1, r2) : Row2 = Math.Max(r1, r2) : Col1 = Math.Min(c1, c2) : Col2 = Math.Max(c1, c2)
    End Sub

    ' One cell gives its value (a formula's text, not evaluated); several give a 1-based 2-D array.
    ' A 2-D array fills the range from its top left corner (as far as both reach); any other value
    ' goes into every cell. As in Excel, a string starting with "=" is a formula and a string that
    ' reads as a number is stored as that number.
    Public Property Value As Object
        Get
            If Row1 = Row2 AndAlso Col1 = Col2 Then Return Sheet.GetCell(Row1, Col1)
            Dim a = Array.CreateInstance(GetType(Object), {Row2 - Row1 + 1, Col2 - Col1 + 1}, {1, 1})
            For r = Row1 To Row2
                For c = Col1 To Col2
                    a.SetValue(Sheet.GetCell(r, c), r - Row1 + 1, c - Col1 + 1)
                Next
            Next
            Return a
        End Get
        Set(value As Object)
            Dim a = TryCast(value, Array)
            If a IsNot Nothing AndAlso a.Rank = 2 Then
                For i = 0 To Math.Min(a.GetLength(0), Row2 - Row1 + 1) - 1
                    For j = 0 To Math.Min(a.GetLength(1), Col2 - Col1 + 1) - 1
                        Sheet.SetCell(Row1 + i, Col1 + j, Entered(a.GetValue(a.GetLowerBound(0) + i, a.GetLowerBound(1) + j)))
                    Next
                Next
            Else
                For r = Row1 To Row2
                    For c = Col1 To Col2
                        Sheet.SetCell(r, c, Entered(value))
                    Next
                Next
            End If
        End Set
    End Property

    Private Shared Function Entered(v As Object) As Object
        Dim d As Double
        ' Only numeric strings are converted. Excel also turns strings that read as dates into
        ' date values, which this stub keeps as text.
        If TypeOf v Is String AndAlso Double.TryParse(v, NumberStyles.Float, CultureInfo.InvariantCulture, d) AndAlso Not Double.IsNaN(d) AndAlso Not Double.IsInfinity(d) Then Return d
        Return v
    End Function

    Public Property Formula As Object
        Get
            ' Only the top-left cell is read. For a range of several cells, Excel returns an array
            ' of each cell's formula.
            Return Convert.ToString(Sheet.GetCell(Row1, Col1), CultureInfo.InvariantCulture)
        End Get
        Set(value As Object)
            Me.Value = value
        End Set
    End Property

    ' Shifts down (Excel's xlShiftDown, the only direction the program uses).
    Public Sub Insert(Optional Shift As Object = Nothing, Optional CopyOrigin As Object = Nothing)
        Sheet.ShiftRows(Row1, Row2 - Row1 + 1, Col1, Col2)
    End Sub

    ''' <summary>
    ''' Shift is ignored and cells always move up. Excel moves them left when given xlShiftToLeft.
    ''' </summary>
    Public Sub Delete(Optional Shift As Object = Nothing)
        Sheet.ShiftRows(Row1, Row1 - Row2 - 1, Col1, Col2)
    End Sub

    Public Sub ClearContents()
        For Each k In Sheet.KeysIn(Row1, Col1, Row2, Col2).ToList()
            Sheet.Data.Remove(k)
        Next
    End Sub

    Public Sub Copy()
        Sheet.Book.App.Clipboard = Me
    End Sub

    Public Sub [Select]()
        Sheet.Selection = Me
    End Sub
End Class

' Formatting and charts: accepted and not kept.
Public Class Font
    Public Property Bold As Boolean
    Public Property Size As Double
End Class

Public Class Borders
    Public Property LineStyle As Object
    Default Public ReadOnly Property Item(Index As Object) As Border
        Get
            Return New Border
        End Get
    End Property
End Class

Public Class Border
    Public Property LineStyle As Object
End Class

Public Class Interior
    Public Property ColorIndex As Object
End Class

Public Class ChartObjects
    Public Function Add(Left As Double, Top As Double, Width As Double, Height As Double) As ChartObject
        Return New ChartObject
    End Function
End Class

Public Class ChartObject
    Public ReadOnly Property Chart As New Chart
End Class

Public Class Chart
    Public ReadOnly Property ChartArea As New ChartArea
    Public ReadOnly Property ChartTitle As New ChartTitle
    Public ReadOnly Property Axes As New Axes
    Public Property HasLegend As Boolean
    Public Property HasTitle As Boolean
    Public Property ChartType As Integer

    Public Sub SetSourceData(Source As Object, Optional PlotBy As Object = Nothing)
    End Sub

    Public Sub ApplyDataLabels(Optional Type As Object = Nothing)
    End Sub

    Public Function SeriesCollection(Optional Index As Object = Nothing) As Series
        Return New Series
    End Function
End Class

Public Class ChartArea
    Public ReadOnly Property Font As New Font
End Class

Public Class ChartTitle
    Public Property Text As String
End Class

Public Class Series
    Public Sub ApplyDataLabels(Optional Type As Object = Nothing)
    End Sub
End Class

Public Class Axes
    Default Public ReadOnly Property Item(Index As Object) As Axis
        Get
            Return New Axis
        End Get
    End Property
End Class

Public Class Axis
    Public Property MajorUnit As Double
    Public Property MaximumScale As Double
End Class

' A1 references in memory; the XML spreadsheet keeps formulas in R1C1 form.
Friend Module Formulas
    Friend Function ColumnNumber(letters As String) As Integer
        Dim n = 0
        For Each ch In letters.ToUpperInvariant()
            n = n * 26 + AscW(ch) - 64
        Next
        Return n
    End Function

    Friend Function ColumnLetters(n As Integer) As String
        Dim s = ""
        While n > 0
            s = ChrW(65 + (n - 1) Mod 26) & s
            n = (n - 1) \ 26
        End While
        Return s
    End Function

    ' Only the parts outside string literals ("...") are rewritten.
    Private Function OutsideQuotes(f As String, rewrite As Func(Of String, String)) As String
        Dim parts = f.Split(""""c)
        For i = 0 To parts.Length - 1 Step 2
            parts(i) = rewrite(parts(i))
        Next
        Return String.Join("""", parts)
    End Function

    Friend Function ToR1C1(f As String) As String
        ' Every reference is written as an absolute RnCm with its $ marks dropped, and FromR1C1
        ' turns RnCm back into A1 without $. Excel's XML spreadsheet keeps relative references as
        ' R[n]C[m] and absolute ones as RnCm.
        Return OutsideQuotes(f, Function(p) Regex.Replace(p, "(?<![A-Za-z0-9_.])\$?([A-Z]{1,3})\$?([0-9]+)(?![A-Za-z0-9_(])",
                                                          Function(m) "R" & m.Groups(2).Value & "C" & ColumnNumber(m.Groups(1).Value)))
    End Function

    Friend Function FromR1C1(f As String, row As Integer, col As Integer) As String
        Return OutsideQuotes(f, Function(p) Regex.Replace(p, "(?<![A-Za-z0-9_.])R(\[-?\d+\]|\d+)?C(\[-?\d+\]|\d+)?(?![A-Za-z0-9_(])",
            Function(m) ColumnLetters(Part(m.Groups(2).Value, col)) & Part(m.Groups(1).Value, row)))
    End Function

    ' "" is the cell's own row/column, "[n]" relative to it, "n" absolute.
    Private Function Part(s As String, here As Integer) As Integer
        If s = "" Then Return here
        If s.StartsWith("[") Then Return here + CInt(s.Trim("["c, "]"c))
        Return CInt(s)
    End Function
End Module
