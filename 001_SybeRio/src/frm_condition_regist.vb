''' <summary>
''' 検索条件の保存名を入力するダイアログ。OK のとき呼び出し元が txt_condition を読む。
''' </summary>
Public Class frm_condition_regist

End Class
