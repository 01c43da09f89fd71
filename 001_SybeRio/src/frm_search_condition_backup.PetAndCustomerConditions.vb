' Turns the pet and customer-basic condition rows on the form into search conditions, and shows or
' enables one numbered set of customer input controls. setPetCondition and setCommonCondition
' check numbered condition rows. For each checked row they call setPetCond or setCommonCond, then
' append a readable line to txt_SearchCondition and a SQL fragment to txt_searchSQL, so the two
' text boxes grow together. setCommonItemVisible and setCommonItemEnable find the customer
' controls inside grp_customer by name, adding the item number to each base name. Every method
' here handles an exception the same way: it logs the message and stack trace through clsLog,
' shows message 90001 and ends the application.
Partial Public Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles two pet rows. Row 1 takes its field index from cmb_pet1, while row 2 always passes
    ''' field index 0 and labels itself with lbl_pet_cond instead of a combo box.
    ''' </summary>
    Private Sub setPetCondition()
        Try
            ' The three strings are declared once and reused by both rows. strConditionLabel and
            ' strConditionSQL are read straight after each setPetCond call, so this method depends
            ' on that call writing the label fragment and the SQL fragment into them.
            Dim strConditionLabel As String = ""
            Dim strConditionSQL As String = ""
            Dim strConditionDetermine As String = ""

            'ペット情報①
            If chk_pet1.Checked = True Then
                ' The arguments are the row number, the selected field index and the selected
                ' condition index. SelectedIndex is -1 when nothing is chosen, and that value is
                ' passed on unchanged.
                setPetCond(1, cmb_pet1.SelectedIndex, cmb_Pet_Condition1.SelectedIndex, strConditionLabel, strConditionSQL)

                'ラベル判定用
                strConditionDetermine = "ペット情報：" & cmb_pet1.Text & strConditionLabel & cmb_Pet_Condition1.Text & vbNewLine


                ' InStr returns 0 only when the text is absent, so a row is added once. For
                ' example, if the box already holds this exact 'ペット情報：' line ending in a newline,
                ' InStr gives 1 or more and nothing is appended. Duplicates are judged on the
                ' readable text alone; the SQL is never compared.
                If InStr(txt_SearchCondition.Text, strConditionDetermine) = 0 Then
                    ' The label and the SQL are appended in the same branch, each ending in a
                    ' newline. So line n of txt_SearchCondition matches line n of txt_searchSQL,
                    ' as long as neither fragment holds a line break of its own.
                    txt_SearchCondition.Text = txt_SearchCondition.Text & strConditionDetermine
                    txt_searchSQL.Text = txt_searchSQL.Text & strConditionSQL & vbNewLine
                End If

            End If

            'ペット情報②
            If chk_pet2.Checked = True Then
                ' Row 2 has no field combo box, so its readable line uses the text of
                ' lbl_pet_cond. That makes the duplicate check below depend only on the chosen
                ' condition while the label text stays the same.
                setPetCond(2, 0, cmb_Pet_Condition2.SelectedIndex, strConditionLabel, strConditionSQL)

                'ラベル判定用
                strConditionDetermine = "ペット情報：" & lbl_pet_cond.Text & cmb_Pet_Condition2.Text & vbNewLine

                If InStr(txt_SearchCondition.Text, strConditionDetermine) = 0 Then
                    txt_SearchCondition.Text = txt_SearchCondition.Text & strConditionDetermine
                    txt_searchSQL.Text = txt_searchSQL.Text & strConditionSQL & vbNewLine
                End If

            End If

        Catch ex As Exception
            ' A failure in either row is logged with its stack trace and reported as message
            ' 90001. The End statement then stops the whole application, so the caller never
            ' resumes after an error here.
            Dim objErrLog As New clsLog
            objErrLog.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            'エラーメッセージ表示
            ErrMsgDialog_2(getErrMsg("90001", ex))
            'システムを終了します
            End
        End Try

    End Sub

    ''' <summary>
    ''' Follows the pet pattern for three customer-basic rows. Unlike pet row 2, every row here
    ''' takes its field from its own combo box, cmb_Common1 to cmb_Common3.
    ''' </summary>
    Private Sub setCommonCondition()
        Try
            Dim strConditionLabel As String = ""
            Dim strConditionSQL As String = ""
            Dim strConditionDetermine As String = ""

            '顧客基本情報①
            If chk_Common1.Checked = True Then
                ' The row number tells setCommonCond which of the three rows it is building. The
                ' field index and condition index come straight from that row's combo boxes.
                setCommonCond(1, cmb_Common1.SelectedIndex, cmb_Common_Condition1.SelectedIndex, strConditionLabel, strConditionSQL)

                'ラベル判定用
                strConditionDetermine = "顧客基本情報：" & cmb_Common1.Text & strConditionLabel & cmb_Common_Condition1.Text & vbNewLine

                ' Two checked rows that pick the same field, label fragment and condition produce
                ' the same readable line. The second row is then skipped, and so is its SQL.
                If InStr(txt_SearchCondition.Text, strConditionDetermine) = 0 Then
                    txt_SearchCondition.Text = txt_SearchCondition.Text & strConditionDetermine
                    txt_searchSQL.Text = txt_searchSQL.Text & strConditionSQL & vbNewLine
                End If

            End If

            '顧客基本情報②
            If chk_Common2.Checked = True Then
                setCommonCond(2, cmb_Common2.SelectedIndex, cmb_Common_Condition2.SelectedIndex, strConditionLabel, strConditionSQL)

                'ラベル判定用
                strConditionDetermine = "顧客基本情報：" & cmb_Common2.Text & strConditionLabel & cmb_Common_Condition2.Text & vbNewLine

                If InStr(txt_SearchCondition.Text, strConditionDetermine) = 0 Then
                    txt_SearchCondition.Text = txt_SearchCondition.Text & strConditionDetermine
                    txt_searchSQL.Text = txt_searchSQL.Text & strConditionSQL & vbNewLine
                End If

            End If

            '顧客基本情報③
            If chk_Common3.Checked = True Then
                setCommonCond(3, cmb_Common3.SelectedIndex, cmb_Common_Condition3.SelectedIndex, strConditionLabel, strConditionSQL)

                'ラベル判定用
                strConditionDetermine = "顧客基本情報：" & cmb_Common3.Text & strConditionLabel & cmb_Common_Condition3.Text & vbNewLine

                If InStr(txt_SearchCondition.Text, strConditionDetermine) = 0 Then
                    txt_SearchCondition.Text = txt_SearchCondition.Text & strConditionDetermine
                    txt_searchSQL.Text = txt_searchSQL.Text & strConditionSQL & vbNewLine
                End If

            End If

        Catch ex As Exception
            ' Same handling as the pet rows: log, message 90001, then the application ends.
            Dim objErrLog As New clsLog
            objErrLog.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            'エラーメッセージ表示
            ErrMsgDialog_2(getErrMsg("90001", ex))
            'システムを終了します
            End
        End Try


    End Sub
    ''' <summary>
    ''' Sets Visible on every input and separator label of customer item itemNumber. Each name is a
    ''' base name plus the number, so itemNumber 2 reaches txt_Common_name_2, cmb_year_2 and so on.
    ''' Controls(name) searches only the direct children of grp_customer and gives Nothing for an
    ''' unknown name. A missing or nested control therefore raises a NullReferenceException and
    ''' lands in the handler.
    ''' </summary>
    Private Sub setCommonItemVisible(ByVal itemNumber As Integer, ByVal value As Boolean)
        ' Controls are changed one at a time. If a lookup fails partway, the controls before it
        ' already hold the new value when the handler ends the program.
        Try
            '名
            grp_customer.Controls("txt_Common_name_" & itemNumber).Visible = value
            'メイフリガナ
            grp_customer.Controls("txt_Common_name_kana_" & itemNumber).Visible = value
            '郵便番号上
            grp_customer.Controls("txt_Common_zip_code_top_" & itemNumber).Visible = value
            '郵便番号下
            grp_customer.Controls("txt_Common_zip_code_bottom_" & itemNumber).Visible = value
            'ー
            grp_customer.Controls("lbl_Common_zip_code_hihun_" & itemNumber).Visible = value
            '住所①
            grp_customer.Controls("txt_Common_address1_" & itemNumber).Visible = value
            '住所②
            grp_customer.Controls("txt_Common_address2_" & itemNumber).Visible = value
            '電話番号上
            grp_customer.Controls("txt_Common_phone_top_" & itemNumber).Visible = value
            '電話番号中
            grp_customer.Controls("txt_Common_phone_middle_" & itemNumber).Visible = value
            '電話番号下
            grp_customer.Controls("txt_Common_phone_bottom_" & itemNumber).Visible = value
            'ー
            grp_customer.Controls("txt_Common_phone_hihun1_" & itemNumber).Visible = value
            'ー
            grp_customer.Controls("txt_Common_phone_hihun2_" & itemNumber).Visible = value
            '携帯番号上
            grp_customer.Controls("txt_Common_mobile_top_" & itemNumber).Visible = value
            '携帯番号中
            grp_customer.Controls("txt_Common_mobile_middle_" & itemNumber).Visible = value
            '携帯番号下
            grp_customer.Controls("txt_Common_mobile_bottom_" & itemNumber).Visible = value
            'ー
            grp_customer.Controls("lbl_Common_mobile_hihun1_" & itemNumber).Visible = value
            'ー
            grp_customer.Controls("lbl_Common_mobile_hihun2_" & itemNumber).Visible = value
            'FAX番号上
            grp_customer.Controls("txt_Common_fax_top_" & itemNumber).Visible = value
            'FAX番号中
            grp_customer.Controls("txt_Common_fax_middle_" & itemNumber).Visible = value
            'FAX番号下
            grp_customer.Controls("txt_Common_fax_bottom_" & itemNumber).Visible = value
            'ー
            grp_customer.Controls("lbl_Common_fax_hihun1_" & itemNumber).Visible = value
            'ー
            grp_customer.Controls("lbl_Common_fax_hihun2_" & itemNumber).Visible = value
            'メールアドレス上
            grp_customer.Controls("txt_Common_mail_top_" & itemNumber).Visible = value
            '@
            grp_customer.Controls("lbl_Common_at_" & itemNumber).Visible = value
            'メールアドレス下
            grp_customer.Controls("txt_Common_mail_bottom_" & itemNumber).Visible = value
            '誕生日年
            grp_customer.Controls("cmb_year_" & itemNumber).Visible = value
            '年
            grp_customer.Controls("lbl_year_" & itemNumber).Visible = value
            '月
            grp_customer.Controls("cmb_month_" & itemNumber).Visible = value
            '月
            grp_customer.Controls("lbl_month_" & itemNumber).Visible = value
            '日
            grp_customer.Controls("cmb_day_" & itemNumber).Visible = value
            '日
            grp_customer.Controls("lbl_day_" & itemNumber).Visible = value
            '性別
            grp_customer.Controls("cmb_sex_" & itemNumber).Visible = value
            '顧客種別
            grp_customer.Controls("cmb_kind_" & itemNumber).Visible = value
            '顧客ランク
            grp_customer.Controls("cmb_customer_rank_" & itemNumber).Visible = value
            '属性項目
            grp_customer.Controls("cmb_attribute_" & itemNumber).Visible = value
            '属性項目１
            grp_customer.Controls("cmb_attribute1_" & itemNumber).Visible = value
            '属性項目２
            grp_customer.Controls("cmb_attribute2_" & itemNumber).Visible = value
            '担当名
            grp_customer.Controls("txt_salesman_name_" & itemNumber).Visible = value
            '面談回数
            grp_customer.Controls("txt_recognition_" & itemNumber).Visible = value
            '累計成約額
            grp_customer.Controls("txt_order_money_" & itemNumber).Visible = value
        Catch ex As Exception
            ' Any bad itemNumber or control name ends here and stops the application.
            Dim objErrLog As New clsLog
            objErrLog.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            'エラーメッセージ表示
            ErrMsgDialog_2(getErrMsg("90001", ex))
            'システムを終了します
            End
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors setCommonItemVisible over the same list of names but sets Enabled. Keeping both
    ''' lists identical means showing an item and enabling it affect exactly the same controls.
    ''' </summary>
    Private Sub setCommonItemEnable(ByVal itemNumber As Integer, ByVal value As Boolean)
        ' The separator and unit labels are disabled too, so they grey out together with their
        ' fields.
        Try
            '名
            grp_customer.Controls("txt_Common_name_" & itemNumber).Enabled = value
            'メイフリガナ
            grp_customer.Controls("txt_Common_name_kana_" & itemNumber).Enabled = value
            '郵便番号上
            grp_customer.Controls("txt_Common_zip_code_top_" & itemNumber).Enabled = value
            '郵便番号下
            grp_customer.Controls("txt_Common_zip_code_bottom_" & itemNumber).Enabled = value
            'ー
            grp_customer.Controls("lbl_Common_zip_code_hihun_" & itemNumber).Enabled = value
            '住所①
            grp_customer.Controls("txt_Common_address1_" & itemNumber).Enabled = value
            '住所②
            grp_customer.Controls("txt_Common_address2_" & itemNumber).Enabled = value
            '電話番号上
            grp_customer.Controls("txt_Common_phone_top_" & itemNumber).Enabled = value
            '電話番号中
            grp_customer.Controls("txt_Common_phone_middle_" & itemNumber).Enabled = value
            '電話番号下
            grp_customer.Controls("txt_Common_phone_bottom_" & itemNumber).Enabled = value
            'ー
            grp_customer.Controls("txt_Common_phone_hihun1_" & itemNumber).Enabled = value
            'ー
            grp_customer.Controls("txt_Common_phone_hihun2_" & itemNumber).Enabled = value
            '携帯番号上
            grp_customer.Controls("txt_Common_mobile_top_" & itemNumber).Enabled = value
            '携帯番号中
            grp_customer.Controls("txt_Common_mobile_middle_" & itemNumber).Enabled = value
            '携帯番号下
            grp_customer.Controls("txt_Common_mobile_bottom_" & itemNumber).Enabled = value
            'ー
            grp_customer.Controls("lbl_Common_mobile_hihun1_" & itemNumber).Enabled = value
            'ー
            grp_customer.Controls("lbl_Common_mobile_hihun2_" & itemNumber).Enabled = value
            'FAX番号上
            grp_customer.Controls("txt_Common_fax_top_" & itemNumber).Enabled = value
            'FAX番号中
            grp_customer.Controls("txt_Common_fax_middle_" & itemNumber).Enabled = value
            'FAX番号下
            grp_customer.Controls("txt_Common_fax_bottom_" & itemNumber).Enabled = value
            'ー
            grp_customer.Controls("lbl_Common_fax_hihun1_" & itemNumber).Enabled = value
            'ー
            grp_customer.Controls("lbl_Common_fax_hihun2_" & itemNumber).Enabled = value
            'メールアドレス上
            grp_customer.Controls("txt_Common_mail_top_" & itemNumber).Enabled = value
            '@
            grp_customer.Controls("lbl_Common_at_" & itemNumber).Enabled = value
            'メールアドレス下
            grp_customer.Controls("txt_Common_mail_bottom_" & itemNumber).Enabled = value
            '誕生日年
            grp_customer.Controls("cmb_year_" & itemNumber).Enabled = value
            '年
            grp_customer.Controls("lbl_year_" & itemNumber).Enabled = value
            '月
            grp_customer.Controls("cmb_month_" & itemNumber).Enabled = value
            '月
            grp_customer.Controls("lbl_month_" & itemNumber).Enabled = value
            '日
            grp_customer.Controls("cmb_day_" & itemNumber).Enabled = value
            '日
            grp_customer.Controls("lbl_day_" & itemNumber).Enabled = value
            '性別
            grp_customer.Controls("cmb_sex_" & itemNumber).Enabled = value
            '顧客種別
            grp_customer.Controls("cmb_kind_" & itemNumber).Enabled = value
            '顧客ランク
            grp_customer.Controls("cmb_customer_rank_" & itemNumber).Enabled = value
            '属性項目
            grp_customer.Controls("cmb_attribute_" & itemNumber).Enabled = value
            '属性項目１
            grp_customer.Controls("cmb_attribute1_" & itemNumber).Enabled = value
            '属性項目２
            grp_customer.Controls("cmb_attribute2_" & itemNumber).Enabled = value
            '担当名
            grp_customer.Controls("txt_salesman_name_" & itemNumber).Enabled = value
            '面談回数
            grp_customer.Controls("txt_recognition_" & itemNumber).Enabled = value
            '累計成約額
            grp_customer.Controls("txt_order_money_" & itemNumber).Enabled = value
        Catch ex As Exception
            ' Same handling as the other methods: log, message 90001, then End.
            Dim objErrLog As New clsLog
            objErrLog.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            'エラーメッセージ表示
            ErrMsgDialog_2(getErrMsg("90001", ex))
            'システムを終了します
            End
        End Try
    End Sub
End Class
