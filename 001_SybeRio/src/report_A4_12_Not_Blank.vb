''' <summary>
''' Report class that attaches a handler to its Detail section's Format event.
''' </summary>
Public Class report_A4_12_Not_Blank


    Private Sub Detail_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail.Format

    End Sub

End Class
