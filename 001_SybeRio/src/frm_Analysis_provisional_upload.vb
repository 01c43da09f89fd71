''' <summary>
''' 分析対象追加データの CSV 取込ダイアログ。OK のとき呼び出し元が一覧を更新する。
''' </summary>
Public Class frm_Analysis_provisional_upload

End Class
