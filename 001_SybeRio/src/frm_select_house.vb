''' <summary>
''' 顧客の物件の選択ダイアログ。Cancel 以外のとき呼び出し元が select_* を読む。
''' </summary>
Public Class frm_select_house

    ' 顧客コード
    Public customer_cd As String
    ' 戻り値
    Public select_house_cd As String
    Public select_house_name As String
    Public select_zip_code_top As String
    Public select_zip_code_bottom As String
    Public select_address1 As String
    Public select_address2 As String
    Public select_build_years As String
    Public select_phone_top As String
    Public select_phone_middle As String
    Public select_phone_bottom As String
    Public select_fax_top As String
    Public select_fax_middle As String
    Public select_fax_bottom As String
    Public select_memo As String
    Public select_possession As String
    Public select_building_type As String
    Public select_maker As String
    Public select_building_structure As String
    Public select_layout As String
    Public select_land_area As String
    Public select_land_unit As String
    Public select_building_area As String
    Public select_building_unit As String
    Public select_parking As String
    Public select_common_id As String

End Class
