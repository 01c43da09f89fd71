''' <summary>
''' 営業情報（折衝中）の編集ダイアログ。OK のとき呼び出し元が一覧を更新する。
''' </summary>
Public Class frm_inquiry_edit

    Public select_business_cd As String
    Public select_customer_cd As String
    Public select_house_cd As String

End Class
