Partial Class frm_search_condition
    Inherits System.Windows.Forms.Form

End Class
