Partial Class frm_search_condition_backup
	Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナによって生成されたコード "


#End Region

End Class
