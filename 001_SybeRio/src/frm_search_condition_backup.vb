Imports System.Data.OleDb
Partial Public Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

#End Region

End Class
