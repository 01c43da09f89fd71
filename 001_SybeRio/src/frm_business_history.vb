''' <summary>
''' 顧客の取引履歴一覧ダイアログ。dg_history は呼び出し元がバインドする。
''' </summary>
Public Class frm_business_history

    Public select_customer_cd As String
    Public select_customer_name As String
    Public select_customer_tel As String

End Class
