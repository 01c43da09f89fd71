''' <summary>
''' 物件の機器情報の登録・修正ダイアログ。OK のとき呼び出し元が入力値を読む。
''' </summary>
Public Class frm_appliance

    Public select_customer_cd As String
    Public select_house_cd As String
    Public select_business_cd As String
    ' 連番（修正時のみ）
    Public select_sequence_num As String

End Class
