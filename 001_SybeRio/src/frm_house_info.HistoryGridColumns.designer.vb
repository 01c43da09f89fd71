Partial Class frm_house_info
    Inherits System.Windows.Forms.Form

    Friend WithEvents col_history_construction_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_construction_form As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_delivery_date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_history_business_cd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbl_name As System.Windows.Forms.Label
End Class
