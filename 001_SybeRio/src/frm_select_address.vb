''' <summary>
''' 郵便番号に該当する住所が複数あるときの選択ダイアログ。dg_list は呼び出し元がバインドする。
''' </summary>
Public Class frm_select_address

    ' 戻り値：選択された住所
    Public select_address As String = ""

End Class
