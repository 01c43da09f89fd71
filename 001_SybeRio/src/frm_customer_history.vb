''' <summary>
''' 販売履歴の登録・修正ダイアログ。OK のとき呼び出し元が入力値を読む。
''' </summary>
Public Class frm_customer_history

    ' 顧客コード
    Public customer_cd As String
    ' 履歴コード（修正時のみ）
    Public history_cd As String = ""

End Class
