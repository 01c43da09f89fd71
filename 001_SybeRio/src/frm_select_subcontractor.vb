''' <summary>
''' 協力業者の選択ダイアログ（カナ検索）。
''' </summary>
Public Class frm_select_subcontractor

    ' 検索条件
    Public subcontractor_search_name_kana As String = ""
    ' 戻り値
    Public subcontractor_name As String
    Public subcontractor_phone As String

End Class
