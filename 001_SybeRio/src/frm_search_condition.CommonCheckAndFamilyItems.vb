' Adds customer-field input checks and the family-information part of the search-condition form to
' this partial class. checkCommon returns a one-line message when the chosen customer field is
' empty. The family check box enables the family controls. Choosing a field in cmb_Family1 runs
' setFamilyitems, which refills the condition list and shows only the matching input. For
' birthdays, setFamilyitems also opens frm_search_condition_range and stores the chosen range in
' hidden year, month, day and condition combos. setFamilyCondition later turns the checked family
' selection into a readable line in txt_SearchCondition and an SQL line in txt_searchSQL.
Partial Public Class frm_search_condition
    Inherits System.Windows.Forms.Form

	'エラーチェック
    Private Function checkCommon(ByVal itemNumber As Integer, ByVal selectindex As Integer) As String

        ' Checks one customer field, chosen by selectindex, in the row given by itemNumber. The
        ' control name is a prefix plus the number, e.g. itemNumber 2 with selectindex 0 reads
        ' txt_Common_name_2. Returns that field's message ending in vbCrLf when its Text is empty,
        ' otherwise an empty string. Index 12 and any index above 15 have no branch, so they
        ' always give an empty string.
        Dim retStr As String
        Dim txtStr As String

        Try

            retStr = ""
            '顧客コードのチェックはしない
            If selectindex = 0 Then
                ' Controls(name) returns Nothing when no control has that name, so a wrong
                ' itemNumber fails on .Text and ends up in the Catch below.
                txtStr = Me.grp_customer.Controls("txt_Common_name_" & itemNumber).Text
                If txtStr = "" Then retStr = retStr & "氏名が入力されていません。" & vbCrLf
            ElseIf selectindex = 1 Then
                txtStr = Me.grp_customer.Controls("txt_Common_name_kana_" & itemNumber).Text
                If txtStr = "" Then retStr = retStr & "カナが入力されていません。" & vbCrLf
            ElseIf selectindex = 2 Then
                ' For the split zip, phone, mobile, FAX and mail inputs only the _top_ part is
                ' tested, so an empty later part produces no message.
                If Me.grp_customer.Controls("txt_Common_zip_code_top_" & itemNumber).Text = "" Then
                    retStr = retStr & "郵便番号が入力されていません。" & vbCrLf
                End If
            ElseIf selectindex = 3 Then
                txtStr = Me.grp_customer.Controls("txt_Common_address1_" & itemNumber).Text
                If txtStr = "" Then retStr = retStr & "お客様住所が入力されていません。" & vbCrLf
            ElseIf selectindex = 4 Then
                txtStr = Me.grp_customer.Controls("txt_Common_address2_" & itemNumber).Text
                If txtStr = "" Then retStr = retStr & "マンション名などが入力されていません。" & vbCrLf
            ElseIf selectindex = 5 Then
                If Me.grp_customer.Controls("txt_Common_phone_top_" & itemNumber).Text = "" Then
                    retStr = retStr & "電話番号1が入力されていません。" & vbCrLf
                End If
            ElseIf selectindex = 6 Then
                If Me.grp_customer.Controls("txt_Common_mobile_top_" & itemNumber).Text = "" Then
                    retStr = retStr & "電話番号2が入力されていません。" & vbCrLf
                End If
            ElseIf selectindex = 7 Then
                If Me.grp_customer.Controls("txt_Common_fax_top_" & itemNumber).Text = "" Then
                    retStr = retStr & "FAXが入力されていません。" & vbCrLf
                End If
            ElseIf selectindex = 8 Then
                If Me.grp_customer.Controls("txt_Common_mail_top_" & itemNumber).Text = "" Then
                    retStr = retStr & "メールアドレスが入力されていません。" & vbCrLf
                End If
            ElseIf selectindex = 9 Then
                ' Birthday, sex and kind are judged here only by empty Text, like the other
                ' fields.
                If Me.grp_customer.Controls("txt_Common_birthday_" & itemNumber).Text = "" Then
                    retStr = retStr & "生年月日が正しくありません。" & vbCrLf
                End If
            ElseIf selectindex = 10 Then
                If Me.grp_customer.Controls("cmb_sex_" & itemNumber).Text = "" Then
                    retStr = retStr & "性別が正しくありません。" & vbCrLf
                End If
            ElseIf selectindex = 11 Then
                If Me.grp_customer.Controls("cmb_kind_" & itemNumber).Text = "" Then
                    retStr = retStr & "個人法人種別が正しくありません。" & vbCrLf
                End If
            ElseIf selectindex = 13 Then
                txtStr = Me.grp_customer.Controls("txt_salesman_name_" & itemNumber).Text
                If txtStr = "" Then retStr = retStr & "担当者が入力されていません。" & vbCrLf
            ElseIf selectindex = 14 Then
                txtStr = Me.grp_customer.Controls("txt_recognition_" & itemNumber).Text
                If txtStr = "" Then retStr = retStr & "顧客認識番号が入力されていません。" & vbCrLf
            ElseIf selectindex = 15 Then
                If Me.grp_customer.Controls("txt_Common_order_money_" & itemNumber).Text = "" Then
                    retStr = retStr & "受注金額累計が入力されていません。" & vbCrLf
                End If
            End If

            Return retStr

        Catch ex As Exception
            Dim log As clsLog = New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ' End after the dialog terminates the whole application, so the caller never receives
            ' a value after an exception.
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Function


    '家族情報チェックボックス押下時
    Private Sub chk_Family1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Family1.CheckedChanged
        ' The field combo, its condition combo and the family inputs follow the check box
        ' together, so unchecking leaves nothing editable, and setFamilyCondition then skips the
        ' family part.
        Me.cmb_Family1.Enabled = Me.chk_Family1.Checked
        Me.cmb_Family_Condition1.Enabled = Me.chk_Family1.Checked
        setFamilyItemEnable(1, Me.chk_Family1.Checked)
    End Sub

    '家族情報検索条件設定
    Private Sub setFamilyCondition()
        ' When chk_Family1 is checked, appends the family condition to the visible condition text
        ' and to the SQL text. wCondition and wSql start empty and are passed to
        ' setFamilyCondRange or setFamilyCond, and what they hold afterwards feeds the display
        ' line and the SQL line.
        Dim wCondition As String
        Dim wSql As String
        Dim wConditionText As String
        Try
            wCondition = ""
            wSql = ""
            wConditionText = ""

            If Me.chk_Family1.Checked = True Then
                '生年月日に対する処理（追加）
                If Me.cmb_Family1.SelectedIndex = 3 Then
                    ' Birthday (index 3) uses the range helper. Its display line shows the range
                    ' text that setFamilyitems wrote into txt_Family_birthday_1, since the
                    ' condition combo is hidden for that field.
                    setFamilyCondRange(Me.cmb_Family1.SelectedIndex, wCondition, wSql)
                    wConditionText = "家族情報：【" _
                                            & Me.cmb_Family1.Text & "】" _
                                            & Me.txt_Family_birthday_1.Text _
                                            & vbCrLf
                Else
                    ' Other fields pass row 1 and the chosen condition index. The display line
                    ' joins the bracketed field name, wCondition and the condition combo text.
                    setFamilyCond(1, Me.cmb_Family1.SelectedIndex, Me.cmb_Family_Condition1.SelectedIndex, wCondition, wSql)
                    wConditionText = "家族情報：【" _
                                            & Me.cmb_Family1.Text & "】" _
                                            & wCondition _
                                            & Me.cmb_Family_Condition1.Text _
                                            & vbCrLf
                End If

                ' InStr returns 0 only when this exact line is absent, so repeating the same
                ' selection adds neither a second display line nor a second SQL line. The SQL is
                ' appended only together with its display line.
                If InStr(Me.txt_SearchCondition.Text, wConditionText) = 0 Then
                    Me.txt_SearchCondition.Text = Me.txt_SearchCondition.Text & wConditionText
                    Me.txt_searchSQL.Text = Me.txt_searchSQL.Text & wSql & vbCrLf
                End If
            End If

        Catch ex As Exception
            Dim log As clsLog = New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    '家族情報項目選択時
    Private Sub cmb_Family1_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Family1.SelectionChangeCommitted
        ' SelectionChangeCommitted fires on a user choice, not when code sets SelectedIndex, so
        ' only a user choice rebuilds row 1.
        setFamilyitems(1, Me.cmb_Family1.SelectedIndex)
    End Sub

    '家族情報項目設定
    Private Sub setFamilyItemVisible(ByVal itemNumber As Integer, ByVal value As Boolean)
        Try

            ' Rows above 1 return at once, so only controls suffixed _1 are touched, and
            ' btn_Family_1 is toggled whenever this check is passed.
            If itemNumber > 1 Then
                Return
            End If

            ' Shows or hides every input of the row at once. setFamilyitems calls this with False
            ' first, then reveals just the one control the chosen field needs.
            Me.grp_family.Controls("txt_Family_name_" & itemNumber).Visible = value
            Me.grp_family.Controls("txt_Family_name_kana_" & itemNumber).Visible = value
            Me.grp_family.Controls("cmb_Family_relation_" & itemNumber).Visible = value
            Me.grp_family.Controls("cmb_Family_birthday_year_" & itemNumber).Visible = value
            Me.grp_family.Controls("lbl_Family_birthday_year_" & itemNumber).Visible = value
            Me.grp_family.Controls("cmb_Family_birthday_month_" & itemNumber).Visible = value
            Me.grp_family.Controls("lbl_Family_birthday_month_" & itemNumber).Visible = value
            Me.grp_family.Controls("cmb_Family_birthday_day_" & itemNumber).Visible = value
            Me.grp_family.Controls("lbl_Family_birthday_day_" & itemNumber).Visible = value
            Me.grp_family.Controls("cmb_Family_generation_" & itemNumber).Visible = value
            Me.grp_family.Controls("cmb_Family_sex_" & itemNumber).Visible = value
            Me.grp_family.Controls("cmb_Family_living_" & itemNumber).Visible = value
            Me.grp_family.Controls("txt_Family_birthday_" & itemNumber).Visible = value
            If itemNumber = 1 Then
                Me.grp_family.Controls("btn_Family_" & itemNumber).Visible = value
            End If

        Catch ex As Exception
            Dim log As clsLog = New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub


    '家族情報項目設定
    Private Sub setFamilyItemEnable(ByVal itemNumber As Integer, ByVal value As Boolean)
        Try
            ' Same row rule as setFamilyItemVisible: only row 1 changes. Enabled is also set on
            ' hidden controls, so a field shown later already matches the check box state.
            If itemNumber > 1 Then
                Return
            End If

            Me.grp_family.Controls("txt_Family_name_" & itemNumber).Enabled = value
            Me.grp_family.Controls("txt_Family_name_kana_" & itemNumber).Enabled = value
            Me.grp_family.Controls("cmb_Family_relation_" & itemNumber).Enabled = value
            Me.grp_family.Controls("cmb_Family_birthday_year_" & itemNumber).Enabled = value
            Me.grp_family.Controls("lbl_Family_birthday_year_" & itemNumber).Enabled = value
            Me.grp_family.Controls("cmb_Family_birthday_month_" & itemNumber).Enabled = value
            Me.grp_family.Controls("lbl_Family_birthday_month_" & itemNumber).Enabled = value
            Me.grp_family.Controls("cmb_Family_birthday_day_" & itemNumber).Enabled = value
            Me.grp_family.Controls("lbl_Family_birthday_day_" & itemNumber).Enabled = value
            Me.grp_family.Controls("cmb_Family_generation_" & itemNumber).Enabled = value
            Me.grp_family.Controls("cmb_Family_sex_" & itemNumber).Enabled = value
            Me.grp_family.Controls("cmb_Family_living_" & itemNumber).Enabled = value
            Me.grp_family.Controls("txt_Family_birthday_" & itemNumber).Enabled = value
            If itemNumber = 1 Then
                Me.grp_family.Controls("btn_Family_" & itemNumber).Enabled = value
            End If

        Catch ex As Exception
            Dim log As clsLog = New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub


    '家族情報項目選択時
    Private Sub setFamilyitems(ByVal itemNumber As Integer, ByVal selectindex As Integer)
        ' Rebuilds row itemNumber of the family section for field index selectindex. It refills
        ' the condition combo, hides every input, then places, clears and shows the one input the
        ' field needs. For the birthday field it also opens the date-range dialog at once and
        ' copies the result back.
        Dim condItem As System.Windows.Forms.ComboBox
        Dim frm_range As frm_search_condition_range
        Dim itemBase As Integer
        Dim itemPt As System.Drawing.Point


        Try

            If itemNumber > 1 Then
                Return
            End If

            itemPt = New System.Drawing.Point

            ' itemBase is the vertical offset of the row. Row 1 gets 0, so the input lands at
            ' (126,16) and the date button at (335,12).
            If itemNumber = 1 Then
                itemBase = 0
            ElseIf itemNumber = 2 Then
                itemBase = 20
            ElseIf itemNumber = 3 Then
                itemBase = 40
            End If


            '項目に関するコントロールの初期化/設定

            '条件
            condItem = Me.grp_family.Controls("cmb_Family_Condition" & itemNumber)
            ' Clearing first keeps options from the previously chosen field from piling up.
            condItem.Items.Clear()

            ' Name and kana (0, 1) get eight text-match options, birthday (3) gets four date
            ' options, and relation, generation, sex and living (2, 4, 5, 6) get only equal and
            ' not equal. This item order is the index setFamilyCondition later passes on.
            If selectindex = 0 Or selectindex = 1 Then
                condItem.Items.Add("を含む")
                condItem.Items.Add("を含まない")
                condItem.Items.Add("に等しい")
                condItem.Items.Add("に等しくない")
                condItem.Items.Add("で始まる")
                condItem.Items.Add("で始まらない")
                condItem.Items.Add("で終わる")
                condItem.Items.Add("で終わらない")
            ElseIf selectindex = 3 Then
                condItem.Items.Add("に等しい")
                condItem.Items.Add("に等しくない")
                condItem.Items.Add("より前")
                condItem.Items.Add("より後")
            ElseIf selectindex = 2 Or selectindex = 4 Or selectindex = 5 Or selectindex = 6 Then
                condItem.Items.Add("に等しい")
                condItem.Items.Add("に等しくない")
            End If
            ' selectindex must be 0 to 6. For any other value the list stays empty, setting
            ' SelectedIndex to 0 throws ArgumentOutOfRangeException, and the Catch ends the
            ' program.
            condItem.SelectedIndex = 0

            Me.grp_family.Controls("cmb_Family_Condition" & itemNumber).Visible = True

            ' The dialog is created on every call but shown only for the birthday field, and it is
            ' disposed once near the end.
            frm_range = New frm_search_condition_range()

            '項目
            Call setFamilyItemVisible(itemNumber, False)

            ' Text is reset so a value typed for another field never carries over. Sex and living
            ' start preset to 男 and 有 rather than blank.
            If selectindex = 0 Then
                itemPt.X = 126
                itemPt.Y = 16 + itemBase
                Me.grp_family.Controls("txt_Family_name_" & itemNumber).Location = itemPt
                Me.grp_family.Controls("txt_Family_name_" & itemNumber).Text = ""
                Me.grp_family.Controls("txt_Family_name_" & itemNumber).Visible = True
            ElseIf selectindex = 1 Then
                itemPt.X = 126
                itemPt.Y = 16 + itemBase
                Me.grp_family.Controls("txt_Family_name_kana_" & itemNumber).Location = itemPt
                Me.grp_family.Controls("txt_Family_name_kana_" & itemNumber).Text = ""
                Me.grp_family.Controls("txt_Family_name_kana_" & itemNumber).Visible = True
            ElseIf selectindex = 2 Then
                itemPt.X = 126
                itemPt.Y = 16 + itemBase
                Me.grp_family.Controls("cmb_Family_relation_" & itemNumber).Location = itemPt
                Me.grp_family.Controls("cmb_Family_relation_" & itemNumber).Text = ""
                Me.grp_family.Controls("cmb_Family_relation_" & itemNumber).Visible = True
            ElseIf selectindex = 3 Then
                itemPt.X = 126
                itemPt.Y = 16 + itemBase
                Me.grp_family.Controls("txt_Family_birthday_" & itemNumber).Location = itemPt
                Me.grp_family.Controls("txt_Family_birthday_" & itemNumber).Text = ""
                Me.grp_family.Controls("txt_Family_birthday_" & itemNumber).Visible = True
                ' The date button sits to the right of the birthday text box and slightly higher.
                ' The condition combo is hidden because the range dialog supplies the condition.
                itemPt.X = 335
                itemPt.Y = 12 + itemBase
                Me.grp_family.Controls("btn_Family_" & itemNumber).Location = itemPt
                Me.grp_family.Controls("btn_Family_" & itemNumber).Visible = True
                Me.grp_family.Controls("cmb_Family_Condition" & itemNumber).Visible = False
            ElseIf selectindex = 4 Then
                itemPt.X = 126
                itemPt.Y = 16 + itemBase
                Me.grp_family.Controls("cmb_Family_generation_" & itemNumber).Location = itemPt
                Me.grp_family.Controls("cmb_Family_generation_" & itemNumber).Text = ""
                Me.grp_family.Controls("cmb_Family_generation_" & itemNumber).Visible = True
            ElseIf selectindex = 5 Then
                itemPt.X = 126
                itemPt.Y = 16 + itemBase
                Me.grp_family.Controls("cmb_Family_sex_" & itemNumber).Location = itemPt
                Me.grp_family.Controls("cmb_Family_sex_" & itemNumber).Text = "男"
                Me.grp_family.Controls("cmb_Family_sex_" & itemNumber).Visible = True
            ElseIf selectindex = 6 Then
                itemPt.X = 126
                itemPt.Y = 16 + itemBase
                Me.grp_family.Controls("cmb_Family_living_" & itemNumber).Location = itemPt
                Me.grp_family.Controls("cmb_Family_living_" & itemNumber).Text = "有"
                Me.grp_family.Controls("cmb_Family_living_" & itemNumber).Visible = True
            End If

            '日付の設定（追加）
            If selectindex = 3 Then
                frm_range.mDataKbn = 0
                frm_range.mItemName = "生年月日"
                ' Controls lookup by name ignores case, so btn_family_ finds btn_Family_1, the
                ' same button placed above.
                Me.grp_family.Controls("btn_family_" & itemNumber).Text = "日付指定"

                ' Two range rows (0 and 1) are preloaded. Each gets -1 when txt_Common_birthday_1
                ' is empty. Otherwise each gets the current index of the hidden combos
                ' cmb_year_11/12, cmb_month_11/12, cmb_day_11/12 and cmb_condition11/12, so
                ' reopening the dialog shows the last range chosen.
                If Me.txt_Common_birthday_1.Text = "" Then
                    For i As Integer = 0 To 1
                        frm_range.mInitYearIndex(i) = -1
                        frm_range.mInitMonthIndex(i) = -1
                        frm_range.mInitDayIndex(i) = -1
                        frm_range.mInitDateConditionIndex(i) = -1
                    Next
                Else
                    For i As Integer = 0 To 1
                        frm_range.mInitYearIndex(i) = CType(Me.grp_family.Controls("cmb_year_" & i + 11), System.Windows.Forms.ComboBox).SelectedIndex
                        frm_range.mInitMonthIndex(i) = CType(Me.grp_family.Controls("cmb_month_" & i + 11), System.Windows.Forms.ComboBox).SelectedIndex
                        frm_range.mInitDayIndex(i) = CType(Me.grp_family.Controls("cmb_day_" & i + 11), System.Windows.Forms.ComboBox).SelectedIndex
                        frm_range.mInitDateConditionIndex(i) = CType(Me.grp_family.Controls("cmb_condition" & i + 11), System.Windows.Forms.ComboBox).SelectedIndex
                    Next
                End If
                ' Only OK changes anything. Cancel keeps the earlier range text and hidden combo
                ' values.
                If frm_range.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    SetHiddenCombo(Me.grp_family, 0, "cmb_Condition", 10)
                    ' The readable range goes into txt_Family_birthday_1, which setFamilyCondition
                    ' later copies into the display line.
                    Me.txt_Family_birthday_1.Text = DispDateRange(frm_range.mCondition, frm_range.mItem1, frm_range.mItem2, frm_range.mItem3)
                    ' Dialog control i maps to hidden control i+10, e.g. i = 1 copies the dialog's
                    ' cmb_year_1 into cmb_year_11. This matches the i+11 reads above with i = 0,
                    ' so writes and preloads use the same two combos.
                    For i As Integer = 1 To 2
                        CType(Me.grp_family.Controls("cmb_year_" & i + 10), System.Windows.Forms.ComboBox).SelectedIndex = CType(frm_range.pnl_Date.Controls("cmb_year_" & i), System.Windows.Forms.ComboBox).SelectedIndex
                        CType(Me.grp_family.Controls("cmb_month_" & i + 10), System.Windows.Forms.ComboBox).SelectedIndex = CType(frm_range.pnl_Date.Controls("cmb_month_" & i), System.Windows.Forms.ComboBox).SelectedIndex
                        CType(Me.grp_family.Controls("cmb_day_" & i + 10), System.Windows.Forms.ComboBox).SelectedIndex = CType(frm_range.pnl_Date.Controls("cmb_day_" & i), System.Windows.Forms.ComboBox).SelectedIndex
                        CType(Me.grp_family.Controls("cmb_condition" & i + 10), System.Windows.Forms.ComboBox).SelectedIndex = CType(frm_range.pnl_Date.Controls("cmb_Date_Condition" & i), System.Windows.Forms.ComboBox).SelectedIndex
                    Next
                End If
            End If
            frm_range.Dispose()

        Catch ex As Exception
            Dim log As clsLog = New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

End Class
