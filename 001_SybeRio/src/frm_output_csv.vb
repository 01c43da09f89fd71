''' <summary>
''' Lets the user confirm that at least one item checkbox in grp_items is ticked and then pick a
''' save path. The path is stored in filename and the form closes with OK, while Cancel closes it
''' without a path.
''' </summary>
Public Class frm_output_csv
    ''' <summary>
    ''' Set only after the save dialog returns a non-empty name, so callers should read it only when
    ''' DialogResult is OK.
    ''' </summary>
    Public filename As String

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btn_output_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_output.Click
        Try
            Dim ckb As CheckBox
            Dim checked As Integer
            checked = 0
            ' Scans only the direct children of grp_items and stops at the first ticked box.
            For Each c As Control In Me.grp_items.Controls
                If TypeOf c Is CheckBox Then
                    ckb = c
                    If ckb.Checked = True Then checked = 1 : Exit For
                End If
            Next

            If checked = 0 Then
                MsgBox("１以上チェックを付けてください。", MsgBoxStyle.Exclamation, "出力項目選択")
                Exit Sub
            End If
            If SaveFDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If (SaveFDlg.FileName <> "") Then
                    Me.filename = SaveFDlg.FileName
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If
        Catch ex As Exception
            Dim cLog As New clsLog
            cLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ' After logging, End terminates the whole application.
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

End Class
