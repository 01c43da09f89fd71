' Stand-in for DataDynamics ActiveReports 3: a report of sections holding text boxes; Run lays them out on one page.
Imports System.ComponentModel
Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace ActiveReports

    Public Class ActiveReport3
        Inherits Component
        Implements ISupportInitialize

        Public Property MasterReport As Boolean
        Public Property PrintWidth As Single
        Public ReadOnly Property PageSettings As New PageSettings
        Public ReadOnly Property Sections As New List(Of Section)
        Public ReadOnly Property StyleSheet As New List(Of Global.DDCssLib.StyleSheetRule)
        Public ReadOnly Property Document As New Global.DataDynamics.ActiveReports.Document.Document

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' Formats each section and lays its text boxes out on a new page: the page header under the
        ''' top margin, the detail below it, the page footer above the bottom margin (inches).
        ''' </summary>
        Public Sub Run()
            Dim ps As PageSettings = Me.PageSettings
            Dim page As New Global.DataDynamics.ActiveReports.Document.Page(ps.PaperWidth, ps.PaperHeight)
            Dim normal = StyleSheet.FirstOrDefault(Function(r) r.Name = "Normal")
            Dim defaultSize As Single = FontSize(If(normal Is Nothing, "", normal.RuleText), 10)
            Dim headerHeight As Single = Sections.Where(Function(s) TypeOf s Is PageHeader AndAlso s.Visible).Sum(Function(s) s.Height)
            ' Each section is formatted and placed once, so the detail appears a single time on
            ' one page. ActiveReports repeats the detail for each record of its data source and
            ' adds pages as needed.
            For Each s As Section In Sections
                s.OnFormat()
                If Not s.Visible Then Continue For
                Dim top As Single = ps.Margins.Top
                If TypeOf s Is PageFooter Then
                    top = ps.PaperHeight - ps.Margins.Bottom - s.Height
                ElseIf Not TypeOf s Is PageHeader Then
                    top += headerHeight
                End If
                ' Only TextBox controls reach the page. ActiveReports also renders labels, lines,
                ' pictures and its other controls.
                For Each t As TextBox In s.Controls.OfType(Of TextBox)()
                    page.AddText(t.Text, FontSize(t.Style, defaultSize), ps.Margins.Left + t.Left, top + t.Top, t.Width, t.Height)
                Next
            Next
            Document.Pages.Clear()
            Document.Pages.Add(page)
        End Sub

        Friend Shared Function FontSize(ByVal style As String, ByVal defaultSize As Single) As Single
            Dim m As Match = Regex.Match(style & "", "font-size:\s*([0-9.]+)pt")
            Return If(m.Success, Single.Parse(m.Groups(1).Value, CultureInfo.InvariantCulture), defaultSize)
        End Function
    End Class

    Public Class PageSettings
        Public Property DefaultPaperSize As Boolean = True
        Public Property Duplex As System.Drawing.Printing.Duplex
        Public ReadOnly Property Margins As New Margins
        Public Property Orientation As Global.DataDynamics.ActiveReports.Document.PageOrientation
        Public Property PaperKind As System.Drawing.Printing.PaperKind = System.Drawing.Printing.PaperKind.Letter
        Public Property PaperWidth As Single = 8.5!
        Public Property PaperHeight As Single = 11.0!
    End Class

    Public Class Margins
        Public Property Top As Single = 1.0!
        Public Property Bottom As Single = 1.0!
        Public Property Left As Single = 1.0!
        Public Property Right As Single = 1.0!
    End Class

    Public MustInherit Class Section
        Public Property Name As String
        Public Property Height As Single
        Public Property Visible As Boolean = True
        Public ReadOnly Property Controls As New List(Of ARControl)
        Public Event Format As EventHandler

        Friend Sub OnFormat()
            RaiseEvent Format(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class PageHeader
        Inherits Section
    End Class

    Public Class Detail
        Inherits Section
        Public Property ColumnSpacing As Single
    End Class

    Public Class PageFooter
        Inherits Section
    End Class

    Public Class ARControl
        Public Property Name As String
        Public Property Left As Single
        Public Property Top As Single
        Public Property Width As Single
        Public Property Height As Single
    End Class

    Public Class TextBox
        Inherits ARControl
        Implements ISupportInitialize

        ''' <summary>
        ''' Border settings are kept but never drawn by Run or by the PDF export, whereas
        ''' ActiveReports draws a control's borders.
        ''' </summary>
        Public ReadOnly Property Border As New Border
        Public Property Text As String = ""
        ''' <summary>CSS-like text: font-size (pt) and font-family are used.</summary>
        Public Property Style As String = ""

        ''' <summary>Read from and written to Style, as the designer's Style and the code's Font are the same setting.</summary>
        Public Property Font As Font
            Get
                Dim m As Match = Regex.Match(Style, "font-family:\s*([^;]+);")
                Return New Font(If(m.Success, m.Groups(1).Value.Trim(), "MS UI Gothic"), ActiveReport3.FontSize(Style, 10))
            End Get
            Set(ByVal value As Font)
                Style = "font-size: " & value.SizeInPoints.ToString(CultureInfo.InvariantCulture) & "pt; font-family: " & value.OriginalFontName & "; "
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Enum BorderLineStyle
        None
    End Enum

    Public Class Border
        Public Property TopColor As Color
        Public Property TopStyle As BorderLineStyle
        Public Property BottomColor As Color
        Public Property BottomStyle As BorderLineStyle
        Public Property LeftColor As Color
        Public Property LeftStyle As BorderLineStyle
        Public Property RightColor As Color
        Public Property RightStyle As BorderLineStyle
    End Class

End Namespace

Namespace Global.DDCssLib

    Public Class StyleSheetRule
        Public ReadOnly RuleText As String
        Public ReadOnly Name As String
        Public ReadOnly BaseName As String

        Public Sub New(ByVal ruleText As String, ByVal name As String, Optional ByVal baseName As String = "")
            Me.RuleText = ruleText
            Me.Name = name
            Me.BaseName = baseName
        End Sub
    End Class

End Namespace
