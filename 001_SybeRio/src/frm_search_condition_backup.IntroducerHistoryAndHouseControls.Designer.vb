Partial Class frm_search_condition_backup
	Inherits System.Windows.Forms.Form

End Class
