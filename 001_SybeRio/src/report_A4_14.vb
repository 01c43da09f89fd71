''' <summary>
''' Declares the public class report_A4_14; this declaration itself adds no members.
''' </summary>
Public Class report_A4_14

End Class
