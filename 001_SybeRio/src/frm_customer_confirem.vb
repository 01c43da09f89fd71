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

    ''' <summary>
    ''' 確認した内容で顧客（TBL_CUSTOMER）と勤務先（TBL_JOB 家族コード "0"）を一つのトランザクションで登録し、顧客管理メニューへ戻る
    ''' </summary>
    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click
        Try
            ' One clsSQLEX instance carries both inserts in the same transaction, so the customer
            ' row and the job row are committed or rolled back together.
            Dim sqlex As New clsSQLEX
            ' customer_cd starts empty and is then passed to insertJobInfo, so the job row is
            ' keyed to the code produced for the new customer.
            Dim customer_cd As String = ""
            Dim ret As Integer

            sqlex.BeginTransaction()
            '顧客基本情報（顧客コードは insertCommon が採番する）
            ret = mdl_CunstomerSQL.insertCommon(sqlex, customer_cd, lbl_recognition.Text, txt_name.Text, txt_name_kana.Text, lbl_sex.Text, _
                                                lbl_birthday.Text, lbl_zip.Text, txt_address.Text, txt_address2.Text, lbl_phone.Text, lbl_fax.Text, _
                                                lbl_mobile.Text, lbl_mail.Text, lbl_kind.Text, txt_memo.Text, lbl_rank.Text, lbl_attribute_value.Text, _
                                                lbl_salesman_cd.Text, lbl_attribute_value1.Text, lbl_attribute_value2.Text)
            '勤務先情報
            If ret = 1 Then
                ' ret is overwritten here, so the check below reflects the last insert that ran;
                ' if insertCommon does not return 1, the job insert is skipped entirely.
                ret = mdl_CunstomerSQL.insertJobInfo(sqlex, customer_cd, "0", lbl_job.Text, lbl_corp_name.Text, lbl_section.Text, lbl_post.Text, _
                                                     lbl_job_zip.Text, txt_job_address.Text, txt_job_address2.Text, lbl_job_phone.Text, _
                                                     lbl_job_direct.Text, lbl_job_fax.Text, lbl_job_mail.Text, txt_job_memo.Text)
            End If

            ' The transaction commits only when ret is exactly 1; any other value rolls back both
            ' inserts and keeps this form open.
            If ret = 1 Then
                sqlex.CommitTransaction()
                ' The new code is put on the label and in the message before control moves to the
                ' customer management screen.
                lbl_customer_cd.Text = customer_cd
                MsgBox("顧客情報を登録しました。（顧客コード：" & customer_cd & "）", MsgBoxStyle.Information, "顧客情報登録完了")
                Dim mdi As MainWindow = MdiParent
                mdi.Event_顧客情報管理へ()
            Else
                sqlex.RollbackTransaction()
                mdl_Err.ErrMsgDialog("顧客情報の登録に失敗しました。")
            End If
        Catch ex As Exception
            Dim log As New clsLog

            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

End Class
