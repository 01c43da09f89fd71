''' <summary>
''' Attaches an empty handler to Detail's Format event, so formatting changes nothing.
''' </summary>
Public Class report_A4_12_Blank

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

    End Sub

End Class
