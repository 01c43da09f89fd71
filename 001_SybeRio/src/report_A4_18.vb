''' <summary>
''' Eighteen labels (three columns of six, 70 x 42.3 mm) of four text boxes each; positions are
''' inches and are set in InitializeComponent.
''' </summary>
Public Class report_A4_18

End Class
