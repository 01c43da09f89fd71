' Stand-in for DataDynamics ActiveReports 3: the run document, its pages and the text laid out on them.
Namespace ActiveReports.Document

    Public Enum PageOrientation
        Portrait = 1
    End Enum

    Public Class Document
        Public ReadOnly Property Pages As New List(Of Page)
    End Class

    ''' <summary>A page of paper size Width x Height (inches) holding the lines of text placed on it.</summary>
    Public Class Page
        Friend ReadOnly Width As Single
        Friend ReadOnly Height As Single
        Friend ReadOnly Lines As New List(Of TextLine)

        Friend Sub New(ByVal width As Single, ByVal height As Single)
            Me.Width = width
            Me.Height = height
        End Sub

        ''' <summary>
        ''' Breaks text into lines that fit the box width (full-width characters 1 em, half-width ones
        ''' 1/2 em) and places them from the box top; the box clips what runs past its bottom.
        ''' </summary>
        Friend Sub AddText(ByVal text As String, ByVal size As Single, ByVal left As Single, ByVal top As Single, ByVal width As Single, ByVal height As Single)
            Dim lineNo As Integer = 0
            For Each para As String In (text & "").Replace(vbCrLf, vbLf).Split(ChrW(10))
                Dim line As New StringBuilder
                Dim used As Single = 0
                For Each c As Char In para
                    Dim w As Single = EmWidth(c) * size / 72
                    If used + w > width AndAlso line.Length > 0 Then
                        Lines.Add(New TextLine(line.ToString(), size, left, top, width, height, lineNo))
                        lineNo += 1
                        line.Clear()
                        used = 0
                    End If
                    line.Append(c)
                    used += w
                Next
                If line.Length > 0 Then Lines.Add(New TextLine(line.ToString(), size, left, top, width, height, lineNo))
                lineNo += 1
            Next
        End Sub

        Friend Shared Function EmWidth(ByVal c As Char) As Single
            Dim u As Integer = AscW(c)
            Return If((u >= &H20 AndAlso u <= &H7E) OrElse (u >= &HFF61 AndAlso u <= &HFF9F), 0.5!, 1.0!)
        End Function
    End Class

    ''' <summary>One line of a text box: the box (inches from the page's top left) and the line's place in it.</summary>
    Friend Class TextLine
        Friend ReadOnly Text As String
        Friend ReadOnly Size As Single
        Friend ReadOnly BoxLeft, BoxTop, BoxWidth, BoxHeight As Single
        Friend ReadOnly LineNo As Integer

        Friend Sub New(ByVal text As String, ByVal size As Single, ByVal boxLeft As Single, ByVal boxTop As Single, ByVal boxWidth As Single, ByVal boxHeight As Single, ByVal lineNo As Integer)
            Me.Text = text
            Me.Size = size
            Me.BoxLeft = boxLeft
            Me.BoxTop = boxTop
            Me.BoxWidth = boxWidth
            Me.BoxHeight = boxHeight
            Me.LineNo = lineNo
        End Sub
    End Class

End Namespace
