''' <summary>
''' 顧客情報登録確認。frm_customer_regist が入力内容を書き込んでから表示する。
''' </summary>
Public Class frm_customer_confirem

    ''' <summary>
    ''' 顧客情報登録フォームに戻る
    ''' </summary>
    Private Sub btn_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_back.Click
        Try
            Dim mdi As MainWindow = MdiParent

            mdi.Event_顧客の登録フォーム()
        Catch ex As Exception
            Dim log As New clsLog

            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

End Class
