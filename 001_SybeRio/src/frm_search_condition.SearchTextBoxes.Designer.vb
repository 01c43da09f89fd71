Partial Class frm_search_condition
    Inherits System.Windows.Forms.Form

    Friend WithEvents txt_SearchCondition As System.Windows.Forms.TextBox
    Friend WithEvents txt_searchSQL As System.Windows.Forms.TextBox
End Class
