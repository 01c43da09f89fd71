''' <summary>
''' 引合情報の表示ダイアログ（参照のみ）。
''' </summary>
Public Class frm_inquiry_view

    Public select_business_cd As String

End Class
