''' <summary>
''' One postcard (100 x 148 mm) with zip, two address lines and the name, set in InitializeComponent.
''' </summary>
Public Class report_postcard

End Class
