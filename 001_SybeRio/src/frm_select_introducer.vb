''' <summary>
''' 紹介者の選択ダイアログ。Cancel 以外のとき呼び出し元が select_* を読む。
''' </summary>
Public Class frm_select_introducer

    ' 検索条件
    Public introducer_search_name As String = ""
    Public introducer_search_kana As String = ""
    ' 戻り値
    Public select_introducer_cd As String
    Public select_customer_cd As String
    Public select_name As String
    Public select_name_kana As String
    Public select_zip_code_top As String
    Public select_zip_code_bottom As String
    Public select_address1 As String
    Public select_address2 As String
    Public select_phone_top As String
    Public select_phone_middle As String
    Public select_phone_bottom As String
    Public select_mobile_top As String
    Public select_mobile_middle As String
    Public select_mobile_bottom As String
    Public select_fax_top As String
    Public select_fax_middle As String
    Public select_fax_bottom As String
    Public select_memo As String

End Class
