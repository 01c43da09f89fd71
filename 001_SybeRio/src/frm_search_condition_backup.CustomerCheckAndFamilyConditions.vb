' Validates and collects search conditions on this form, working on numbered rows of controls that
' are looked up by name. checkCommon reads the inputs of one customer row for the chosen item and
' returns either an error line or an empty string. Each family check box enables its row's item
' and condition combos and, through setFamilyItemEnable, the row's detail controls in grp_family.
' setFamilyCondition turns each checked family row into a readable keyword line in
' txt_SearchCondition and a matching SQL line in txt_searchSQL. Every method handles exceptions
' the same way: it logs the error, shows a 90001 dialog, then ends the program.
Partial Public Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks customer condition row itemNumber for the item chosen at selectindex. Each control is
    ''' found in grp_customer by a name prefix plus the row number, so renaming a control breaks its
    ''' lookup. The branches are exclusive, so the result is either empty or a single message ending
    ''' in a newline. Indexes with no branch, such as 12, are not checked and return an empty
    ''' string.
    ''' </summary>
    Private Function checkCommon(ByVal itemNumber As Integer, ByVal selectindex As Integer) As String
        Try
            Dim errMsg As String = ""
            Dim ret As String

            If selectindex = 0 Then '氏名

                ' Single text fields fail only when exactly empty, so a value of spaces counts as
                ' input.
                ret = grp_customer.Controls("txt_Common_name_" & itemNumber).Text
                If ret = "" Then
                    errMsg += "氏名が入力されていません。" & vbNewLine
                End If

            ElseIf selectindex = 1 Then '氏名カナ

                ret = grp_customer.Controls("txt_Common_name_kana_" & itemNumber).Text
                If ret = "" Then
                    errMsg += "カナが入力されていません。" & vbNewLine
                End If

            ElseIf selectindex = 2 Then '郵便番号
                ' Split fields such as zip, phones, FAX and mail fail only when every part is
                ' empty, so filling any one part is enough to pass.
                If grp_customer.Controls("txt_Common_zip_code_top_" & itemNumber).Text = "" And _
                    grp_customer.Controls("txt_Common_zip_code_bottom_" & itemNumber).Text = "" Then
                    errMsg += "郵便番号が入力されていません。" & vbNewLine
                End If
            ElseIf selectindex = 3 Then 'お客様住所1（都道府県～）

                ret = grp_customer.Controls("txt_Common_address1_" & itemNumber).Text
                If ret = "" Then
                    errMsg += "お客様住所が入力されていません。" & vbNewLine
                End If

            ElseIf selectindex = 4 Then 'お客様住所2

                ret = grp_customer.Controls("txt_Common_address2_" & itemNumber).Text
                If ret = "" Then
                    errMsg += "マンション名などが入力されていません。" & vbNewLine
                End If

            ElseIf selectindex = 5 Then ' 電話番号1
                If grp_customer.Controls("txt_Common_phone_top_" & itemNumber).Text = "" And _
                    grp_customer.Controls("txt_Common_phone_middle_" & itemNumber).Text = "" And _
                    grp_customer.Controls("txt_Common_phone_bottom_" & itemNumber).Text = "" Then
                    errMsg += "電話番号1が入力されていません。" & vbNewLine
                End If
            ElseIf selectindex = 6 Then ' 電話番号2
                If grp_customer.Controls("txt_Common_mobile_top_" & itemNumber).Text = "" And _
                    grp_customer.Controls("txt_Common_mobile_middle_" & itemNumber).Text = "" And _
                    grp_customer.Controls("txt_Common_mobile_bottom_" & itemNumber).Text = "" Then
                    errMsg += "電話番号2が入力されていません。" & vbNewLine
                End If
            ElseIf selectindex = 7 Then ' FAX
                If grp_customer.Controls("txt_Common_fax_top_" & itemNumber).Text = "" And _
                    grp_customer.Controls("txt_Common_fax_middle_" & itemNumber).Text = "" And _
                    grp_customer.Controls("txt_Common_fax_bottom_" & itemNumber).Text = "" Then
                    errMsg += "FAXが入力されていません。" & vbNewLine
                End If

            ElseIf selectindex = 8 Then 'mail
                If grp_customer.Controls("txt_Common_mail_top_" & itemNumber).Text = "" And _
                    grp_customer.Controls("txt_Common_mail_bottom_" & itemNumber).Text = "" Then
                    errMsg += "メールアドレスが入力されていません。" & vbNewLine
                End If


            ElseIf selectindex = 9 Then '生年月日（年月日）
                ' Traced through the branches below, which are tried in order: all three filled
                ' must pass checkDate, where a nonzero result means invalid. All empty is
                ' rejected. Year plus day without month is rejected. Month only, day only, or
                ' month plus day pass only while the row's condition combo is at index 0 or 1.
                ' Year plus month, or year alone, match no branch and pass. For example, year
                ' "1980" with empty month and day falls through every test and returns an empty
                ' string.
                If grp_customer.Controls("cmb_year_" & itemNumber).Text <> "" And _
                    grp_customer.Controls("cmb_month_" & itemNumber).Text <> "" And _
                    grp_customer.Controls("cmb_day_" & itemNumber).Text <> "" Then
                    If (checkDate(grp_customer.Controls("cmb_year_" & itemNumber).Text, grp_customer.Controls("cmb_month_" & itemNumber).Text, grp_customer.Controls("cmb_day_" & itemNumber).Text) <> 0) Then
                        errMsg += "生年月日が正しくありません。" & vbNewLine
                    End If
                ElseIf (grp_customer.Controls("cmb_year_" & itemNumber).Text = "" And _
                    grp_customer.Controls("cmb_month_" & itemNumber).Text = "" And _
                    grp_customer.Controls("cmb_day_" & itemNumber).Text = "") Then
                    errMsg += "生年月日が正しくありません。" & vbNewLine
                ElseIf (grp_customer.Controls("cmb_year_" & itemNumber).Text <> "" And _
                    grp_customer.Controls("cmb_day_" & itemNumber).Text <> "") Then
                    errMsg += "生年月日が正しくありません。" & vbNewLine
                ElseIf (grp_customer.Controls("cmb_month_" & itemNumber).Text <> "" And _
                    grp_customer.Controls("cmb_day_" & itemNumber).Text <> "") Then

                    ' The condition combo name has no underscore before the row number, unlike the
                    ' other control names in this method.
                    If CType(grp_customer.Controls("cmb_Common_Condition" & itemNumber), ComboBox).SelectedIndex > 1 Then
                        errMsg += "生年月日が正しくありません。" & vbNewLine
                    End If
                ElseIf (grp_customer.Controls("cmb_year_" & itemNumber).Text = "" And _
                    grp_customer.Controls("cmb_day_" & itemNumber).Text = "") Then

                    If CType(grp_customer.Controls("cmb_Common_Condition" & itemNumber), ComboBox).SelectedIndex > 1 Then
                        errMsg += "生年月日が正しくありません。" & vbNewLine
                    End If
                ElseIf (grp_customer.Controls("cmb_year_" & itemNumber).Text = "" And _
                   grp_customer.Controls("cmb_month_" & itemNumber).Text = "") Then
                    If CType(grp_customer.Controls("cmb_Common_Condition" & itemNumber), ComboBox).SelectedIndex > 1 Then
                        errMsg += "生年月日が正しくありません。" & vbNewLine
                    End If
                End If


            ElseIf selectindex = 10 Then '性別
                ' Only emptiness of the combo text is tested here; the value is not compared to
                ' any list.
                If grp_customer.Controls("cmb_sex_" & itemNumber).Text = "" Then '性別
                    errMsg += "性別が正しくありません。" & vbNewLine
                End If

            ElseIf selectindex = 11 Then '個人法人種別
                If grp_customer.Controls("cmb_kind_" & itemNumber).Text = "" Then '個人法人種別
                    errMsg += "個人法人種別が正しくありません。" & vbNewLine
                End If

            ElseIf selectindex = 13 Then '担当者
                ret = grp_customer.Controls("txt_salesman_name_" & itemNumber).Text
                If ret = "" Then
                    errMsg += "担当者が入力されていません。" & vbNewLine
                End If

            ElseIf selectindex = 14 Then '顧客認識番号
                ret = grp_customer.Controls("txt_recognition_" & itemNumber).Text
                If ret = "" Then
                    errMsg += "顧客認識番号が入力されていません。" & vbNewLine
                End If

            ElseIf selectindex = 15 Then '受注金額累計
                ' Emptiness is reported first; only a non-empty value is passed to
                ' isNumericWithMinus, and any nonzero result gives the half-width digits message.
                If grp_customer.Controls("txt_order_money_" & itemNumber).Text = "" Then
                    errMsg += "受注金額累計が入力されていません。" & vbNewLine
                Else
                    If isNumericWithMinus(grp_customer.Controls("txt_order_money_" & itemNumber).Text) <> 0 Then
                        errMsg += "受注金額累計は半角数字のみ入力可能です。" & vbNewLine
                    End If
                End If

            End If

            Return errMsg

        Catch ex As Exception
            Dim cls_log As New clsLog
            cls_log.outErrLog(ex.Message & vbNewLine & ex.StackTrace)

            ' After logging the message and stack trace and showing the dialog, End stops the
            ' whole program at once, so a failed check never returns to its caller.
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Function

    '家族情報
    Private Sub chk_Family1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Family1.CheckedChanged
        ' Row 1's item and condition combos and all its detail controls follow the check box
        ' state, so an unchecked row cannot be edited.
        cmb_Family1.Enabled = chk_Family1.Checked
        cmb_Family_Condition1.Enabled = chk_Family1.Checked
        Call setFamilyItemEnable(1, chk_Family1.Checked)

    End Sub

    Private Sub chk_Family2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Family2.CheckedChanged
        cmb_Family2.Enabled = chk_Family2.Checked
        cmb_Family_Condition2.Enabled = chk_Family2.Checked
        Call setFamilyItemEnable(2, chk_Family2.Checked)
    End Sub
    ''' <summary>
    ''' For each checked family row, calls setFamilyCond and appends the result to both text boxes.
    ''' The same sqlItem and searchSQL variables are handed to setFamilyCond for row 1 and then for
    ''' row 2.
    ''' </summary>
    Private Sub setFamilyCondition()
        Try
            Dim sqlItem As String = ""
            Dim searchSQL As String = ""
            Dim searchKeyword As String = ""

            If chk_Family1.Checked = True Then

                ' SQL及びキーワードを設定する
                Call setFamilyCond(1, cmb_Family1.SelectedIndex, cmb_Family_Condition1.SelectedIndex, sqlItem, searchSQL)

                ' The keyword line joins the item text, sqlItem as it stands after setFamilyCond,
                ' and the condition text. It ends with a newline so it is matched as a whole line.
                searchKeyword = "家族情報：" & cmb_Family1.Text & sqlItem & cmb_Family_Condition1.Text & vbNewLine
                'キーワードを設定する
                If InStr(txt_SearchCondition.Text, searchKeyword) = 0 Then

                    ' InStr returns 0 only when the keyword line is absent, so running this again
                    ' with unchanged selections adds nothing. The keyword and its SQL are appended
                    ' together, one line each, to keep the two boxes in step.
                    txt_SearchCondition.Text = txt_SearchCondition.Text & searchKeyword
                    txt_searchSQL.Text = txt_searchSQL.Text & searchSQL & vbNewLine

                End If
            End If

            If chk_Family2.Checked = True Then

                ' SQL及びキーワードを設定する
                Call setFamilyCond(2, cmb_Family2.SelectedIndex, cmb_Family_Condition2.SelectedIndex, sqlItem, searchSQL)

                ' Row 2 repeats row 1's steps with its own combos and the same duplicate check.
                searchKeyword = "家族情報：" & cmb_Family2.Text & sqlItem & cmb_Family_Condition2.Text & vbNewLine
                'キーワードを設定する
                If InStr(txt_SearchCondition.Text, searchKeyword) = 0 Then

                    txt_SearchCondition.Text = txt_SearchCondition.Text & searchKeyword
                    txt_searchSQL.Text = txt_searchSQL.Text & searchSQL & vbNewLine

                End If
            End If

        Catch ex As Exception
            Dim cls_log As New clsLog
            cls_log.outErrLog(ex.Message & vbNewLine & ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub


    Private Sub cmb_Family1_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Family1.SelectionChangeCommitted
        ' SelectionChangeCommitted fires only on a user selection, so setting cmb_Family1 from
        ' code does not call setFamilyitems.
        Call setFamilyitems(1, cmb_Family1.SelectedIndex)
    End Sub

    Private Sub cmb_Family2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Family2.SelectedIndexChanged
        ' SelectedIndexChanged fires for changes made in code as well as by the user, so any
        ' assignment to cmb_Family2.SelectedIndex also calls setFamilyitems.
        Call setFamilyitems(2, cmb_Family2.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Shows or hides the twelve detail controls of family row itemNumber in grp_family. These are
    ''' the name and kana boxes, relation, the birthday year, month and day combos with their
    ''' labels, generation, sex and living. A name that is not a direct child of grp_family makes
    ''' the indexer return Nothing, and the resulting exception ends the program through the handler
    ''' below.
    ''' </summary>
    Private Sub setFamilyItemVisible(ByVal itemNumber As Integer, ByVal value As Boolean)
        Try
            'Textboxの場合【F】
            grp_family.Controls("txt_Family_name_" & itemNumber).Visible = value
            grp_family.Controls("txt_Family_name_kana_" & itemNumber).Visible = value
            'ComboboxとLabelの場合【C_L】
            grp_family.Controls("cmb_Family_relation_" & itemNumber).Visible = value
            grp_family.Controls("cmb_Family_birthday_year_" & itemNumber).Visible = value
            grp_family.Controls("lbl_Family_birthday_year_" & itemNumber).Visible = value
            grp_family.Controls("cmb_Family_birthday_month_" & itemNumber).Visible = value
            grp_family.Controls("lbl_Family_birthday_month_" & itemNumber).Visible = value
            grp_family.Controls("cmb_Family_birthday_day_" & itemNumber).Visible = value
            grp_family.Controls("lbl_Family_birthday_day_" & itemNumber).Visible = value
            grp_family.Controls("cmb_Family_generation_" & itemNumber).Visible = value
            grp_family.Controls("cmb_Family_sex_" & itemNumber).Visible = value
            grp_family.Controls("cmb_Family_living_" & itemNumber).Visible = value
        Catch ex As Exception
            Dim cls_log As New clsLog
            cls_log.outErrLog(ex.Message & vbNewLine & ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Toggles Enabled on the same twelve controls that setFamilyItemVisible shows or hides. The
    ''' check-box handlers call it so that detail editing follows the row's check box.
    ''' </summary>
    Private Sub setFamilyItemEnable(ByVal itemNumber As Integer, ByVal value As Boolean)
        Try
            'Textboxの場合【F】
            grp_family.Controls("txt_Family_name_" & itemNumber).Enabled = value
            grp_family.Controls("txt_Family_name_kana_" & itemNumber).Enabled = value
            'ComboboxとLabelの場合【C_L】
            grp_family.Controls("cmb_Family_relation_" & itemNumber).Enabled = value
            grp_family.Controls("cmb_Family_birthday_year_" & itemNumber).Enabled = value
            grp_family.Controls("lbl_Family_birthday_year_" & itemNumber).Enabled = value
            grp_family.Controls("cmb_Family_birthday_month_" & itemNumber).Enabled = value
            grp_family.Controls("lbl_Family_birthday_month_" & itemNumber).Enabled = value
            grp_family.Controls("cmb_Family_birthday_day_" & itemNumber).Enabled = value
            grp_family.Controls("lbl_Family_birthday_day_" & itemNumber).Enabled = value
            grp_family.Controls("cmb_Family_generation_" & itemNumber).Enabled = value
            grp_family.Controls("cmb_Family_sex_" & itemNumber).Enabled = value
            grp_family.Controls("cmb_Family_living_" & itemNumber).Enabled = value
        Catch ex As Exception
            Dim cls_log As New clsLog
            cls_log.outErrLog(ex.Message & vbNewLine & ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

End Class
