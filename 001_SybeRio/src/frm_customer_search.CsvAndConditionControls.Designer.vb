Partial Class frm_customer_search
    Inherits System.Windows.Forms.Form

    Friend WithEvents col_zip_code As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_corporation_kind As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmb_condition As System.Windows.Forms.ComboBox
    Friend WithEvents btn_csv As System.Windows.Forms.Button
End Class
