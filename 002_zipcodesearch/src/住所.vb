''' <summary>
''' One address row, filled while parsing and inserted as one table row.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Public Class 住所
    Public 郵便番号 As String
    Public 都道府県 As String
    Public 市区町村 As String
    Public 地名 As String


End Class
