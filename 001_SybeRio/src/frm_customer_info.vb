' Partial Windows Forms class whose public fields let other code read or set the form's state
' directly.
Partial Public Class frm_customer_info
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Public search_type As Integer
    Public open_form_name As String

    Public first_displayed_scrolling_row_index As Integer   '一覧のスクロール位置　20081009

End Class
