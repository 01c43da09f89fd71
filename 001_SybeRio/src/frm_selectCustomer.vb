''' <summary>
''' 顧客（紹介者）の選択ダイアログ。Cancel 以外のとき呼び出し元が select_* を読む。
''' </summary>
Public Class frm_selectCustomer

    ' 検索条件
    Public customer_search_name As String = ""
    Public customer_search_kana As String = ""
    Public customer_search_code As String = ""
    ' 呼び出し元フォーム名
    Public from_name As String = ""
    ' 戻り値（紹介者コード 0 は紹介者なし）
    Public select_introducer_cd As Integer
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
