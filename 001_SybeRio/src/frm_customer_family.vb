''' <summary>
''' 家族情報の登録・修正ダイアログ。OK のとき呼び出し元が入力値を読む。
''' </summary>
Public Class frm_customer_family

    ' 顧客コード
    Public customer_cd As String
    ' 家族コード（修正時のみ）
    Public family_cd As String = ""

End Class
