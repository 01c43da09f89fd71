''' <summary>
''' 営業情報（延期）ダイアログ。OK のとき呼び出し元が一覧を更新する。
''' </summary>
Public Class frm_postponement

    Public select_business_cd As String

End Class
