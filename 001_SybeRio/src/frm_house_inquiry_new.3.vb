Partial Public Class frm_house_inquiry_new
    Inherits System.Windows.Forms.Form

    Private Sub btn_cus_search_cd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ds As DataSet
        Dim frmCus As frm_selectCustomer

        Try
            frmCus = New frm_selectCustomer()
            '背景色設定
            frmCus.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))

            '紹介者顧客コードの入力チェック
            If txt_intr_customer_cd.Text = "" Then
                ' Only an empty string is refused here; a code made of spaces still goes on to the
                ' search.
                mdl_Err.ErrMsgDialog("顧客コードを入力して紹介者顧客コード検索ボタンを押してください。")
                Exit Sub
            End If

            '紹介者データセットの作成
            ds = selectCustomerFromIntroducerCode(txt_intr_customer_cd.Text)

            '紹介者データの件数で処理を分ける
            If ds.Tables(0).Rows.Count = 0 Then
                '紹介者データなしでメッセージを表示する。
                mdl_Err.ErrMsgDialog("紹介者が見つかりませんでした。")
            ElseIf ds.Tables(0).Rows.Count = 1 Then
                '紹介者データが１件ヒットでデータをセットする
                Call setIntroducerSearchData(ds)
            ElseIf ds.Tables(0).Rows.Count > 1 Then
                ' The picker gets only the searched code and the caller's name, not the rows
                ' already found in ds.
                frmCus.customer_search_code = txt_intr_customer_cd.Text
                frmCus.from_name = "frm_inquiry_new"
                ' Any result other than Cancel copies the picked customer's fields into this form.
                If Not frmCus.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                    ' A zero introducer code from the picker leaves the field blank rather than
                    ' showing 0.
                    If frmCus.select_introducer_cd = 0 Then
                        txt_introducer_cd.Text = ""
                    Else
                        txt_introducer_cd.Text = frmCus.select_introducer_cd
                    End If
                    ' The picked code goes into txt_customer_code, so the text typed into
                    ' txt_intr_customer_cd stays as entered.
                    txt_customer_code.Text = frmCus.select_customer_cd
                    txt_intr_name.Text = frmCus.select_name
                    txt_intr_name_kana.Text = frmCus.select_name_kana
                    txt_intr_zip_top.Text = frmCus.select_zip_code_top
                    txt_intr_zip_bottom.Text = frmCus.select_zip_code_bottom
                    txt_intr_address1.Text = frmCus.select_address1
                    txt_intr_address2.Text = frmCus.select_address2
                    txt_intr_phone_top.Text = frmCus.select_phone_top
                    txt_intr_phone_middle.Text = frmCus.select_phone_middle
                    txt_intr_phone_bottom.Text = frmCus.select_phone_bottom
                    txt_intr_mobile_top.Text = frmCus.select_mobile_top
                    txt_intr_mobile_middle.Text = frmCus.select_mobile_middle
                    txt_intr_mobile_bottom.Text = frmCus.select_mobile_bottom
                    txt_intr_fax_top.Text = frmCus.select_fax_top
                    txt_intr_fax_middle.Text = frmCus.select_fax_middle
                    txt_intr_fax_bottom.Text = frmCus.select_fax_bottom
                    txt_intr_memo.Text = frmCus.select_memo
                End If
            End If

        Catch ex As Exception
            ' The message and stack trace are logged before the dialog is shown, and the
            ' application ends after it, so any failure in this handler, including inside the
            ' picker, closes the program.
            Dim log As clsLog = New clsLog()
            log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

End Class
