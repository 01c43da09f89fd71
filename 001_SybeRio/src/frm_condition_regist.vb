''' <summary>
''' 検索条件の保存名を入力するダイアログ。OK のとき呼び出し元が txt_condition を読む。
''' </summary>
Public Class frm_condition_regist

    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click
        ' A blank or whitespace-only name leaves DialogResult unset, so the modal dialog stays
        ' open for correction.
        If txt_condition.Text.Trim() = "" Then
            ErrMsgDialog("条件名を入力してください。")
            Exit Sub
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
