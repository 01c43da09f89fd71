''' <summary>
''' Lets the user choose export items with the checkboxes in grp_items, requires at least one to be
''' checked, then asks for a save path through SaveFDlg. The chosen path is returned to the caller
''' in the public filename field with DialogResult OK, while Cancel returns without assigning
''' filename.
''' </summary>
Public Class frm_output_csv_layer_sample
    ' 戻り値１
    Public filename As String

    '------------------------------------------------------------------
    ' キャンセルボタンクリック時
    '------------------------------------------------------------------
    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        ' キャンセル
        Me.DialogResult = DialogResult.Cancel
    End Sub

    '------------------------------------------------------------------
    ' CSV出力ボタンクリック時
    '------------------------------------------------------------------
    Private Sub btn_output_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_output.Click
        Try
            ' 選択チェックボックス数
            Dim numChked As Integer = 0
            ' チェックボックスの数を数える
            For Each ctrl As Control In grp_items.Controls
                ' Only direct children of grp_items are examined, so checkboxes inside a nested
                ' container in the group are ignored.
                If TypeOf ctrl Is CheckBox Then
                    Dim chk As CheckBox = DirectCast(ctrl, CheckBox)
                    If chk.Checked = True Then
                        ' numChked acts as a flag rather than a count, becoming 1 at the first
                        ' checked box and stopping the loop.
                        numChked = 1
                        Exit For
                    End If
                End If
            Next
            If numChked = 0 Then
                MsgBox("１以上チェックを付けてください。", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "出力項目選択")
                Exit Sub
            End If

            ' CSVファイル保存ダイアログの保存ボタンクリック時
            If SaveFDlg.ShowDialog() = DialogResult.OK Then
                ' An OK with an empty file name sets nothing, so the form stays open for another
                ' attempt.
                If SaveFDlg.FileName <> "" Then
                    filename = SaveFDlg.FileName
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If

        Catch ex As Exception
            ' The error is logged and shown before End, which terminates the whole application.
            Dim log As New clsLog
            log.outErrLog(ex.Message & Chr(13) & Chr(10) & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
End Class
