' Adds the introducer and history rows to the search-condition form's criteria. setIntroduceritems
' rebuilds the operator combo for one of three introducer rows, hides that row's inputs through
' setIntroducerItemVisible, then places, clears and shows only the inputs for the chosen field.
' checkIntroducer validates the same row and field pair and returns the error text. The history
' checkboxes enable or disable their rows, and a committed history selection calls
' setHistoryitems. setHistoryCondition appends each checked history row to both the readable
' condition box and the SQL box. The methods that have a Try block log the exception, show an
' error built from code 90001 and end the application.
Partial Public Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

#Region "メソッド"

#Region "検索条件画面 紹介者関連"

    '''-----------------------------------------------------------------------
    ''' <summary>
    '''     紹介者情報の初期設定を行います。
    ''' </summary>
    ''' <param name="itemNumber">コントロールのインデックス</param>
    ''' <param name="selectindex">読み込んだデータの番号</param>
    '''-----------------------------------------------------------------------
    Private Sub setIntroduceritems(ByVal itemNumber As Integer, ByVal selectindex As Integer)
        ' Each control is looked up by a name built from a prefix plus itemNumber. Any exception
        ' raised here, including one caused by a name that does not resolve to a control, goes to
        ' the Catch block, which ends the program.
        Try
            Dim cmbtarget As ComboBox
            Dim plus As Integer
            Dim pt As New Point

            ' plus is the vertical offset for the row: row 1 adds 0, row 2 adds 20 and row 3 adds
            ' 40. Every control placed below therefore lands at Y = 16, 36 or 56. Any other
            ' itemNumber leaves plus at 0.
            If itemNumber = 1 Then
                plus = 0
            ElseIf itemNumber = 2 Then
                plus = 20
            ElseIf itemNumber = 3 Then
                plus = 40
            End If

            '---コンボボックスの初期化

            cmbtarget = CType(grp_introducer.Controls("cmb_introducer_Condition" & itemNumber), ComboBox)
            ' The list is cleared first so that repeated calls for the same row replace the
            ' operator choices instead of adding to them.
            cmbtarget.Items.Clear()

            ' Fields 1, 2, 4 and 5 are single text boxes (name, kana, address1, address2). They
            ' get all eight operators: contains, does not contain, equals, does not equal, starts
            ' with, does not start with, ends with, does not end with.
            If selectindex = 1 Or selectindex = 2 Or selectindex = 4 Or selectindex = 5 Then
                cmbtarget.Items.Add("を含む")
                cmbtarget.Items.Add("を含まない")
                cmbtarget.Items.Add("である")
                cmbtarget.Items.Add("でない")
                cmbtarget.Items.Add("で始まる")
                cmbtarget.Items.Add("で始まらない")
                cmbtarget.Items.Add("で終わる")
                cmbtarget.Items.Add("で終わらない")
            ElseIf selectindex = 3 Or selectindex = 6 Or selectindex = 7 Or selectindex = 8 Then
                cmbtarget.Items.Add("を含む")
                cmbtarget.Items.Add("を含まない")
                cmbtarget.Items.Add("である")
                cmbtarget.Items.Add("でない")
                cmbtarget.Items.Add("で始まる")
            ElseIf selectindex = 0 Then
                cmbtarget.Items.Add("である")
                cmbtarget.Items.Add("でない")
            End If
            ' The first operator is always preselected. If selectindex is outside 0–8, no items
            ' were added, and setting index 0 on an empty ComboBox throws
            ' ArgumentOutOfRangeException, which goes to the Catch block.
            cmbtarget.SelectedIndex = 0

            ' All of this row's inputs are hidden before the chosen field's controls are shown.
            ' Without this step, inputs from the field selected earlier would stay visible at the
            ' same position.
            setIntroducerItemVisible(itemNumber, False)

            '見えるものを見えるようにする
            If selectindex = 0 Then

                ' Every branch places its first control at X = 126 on the row's line, empties it
                ' and makes it visible. As a result, a newly chosen field never carries over text
                ' from an earlier use.
                pt.X = 126
                pt.Y = 16 + plus
                grp_introducer.Controls("txt_intr_customer_cd_" & itemNumber).Location = pt
                grp_introducer.Controls("txt_intr_customer_cd_" & itemNumber).Text = ""
                grp_introducer.Controls("txt_intr_customer_cd_" & itemNumber).Visible = True

            ElseIf selectindex = 1 Then
                pt.X = 126
                pt.Y = 16 + plus
                grp_introducer.Controls("txt_intr_name_" & itemNumber).Location = pt
                grp_introducer.Controls("txt_intr_name_" & itemNumber).Text = ""
                grp_introducer.Controls("txt_intr_name_" & itemNumber).Visible = True

            ElseIf selectindex = 2 Then
                pt.X = 126
                pt.Y = 16 + plus
                grp_introducer.Controls("txt_intr_name_kana_" & itemNumber).Location = pt
                grp_introducer.Controls("txt_intr_name_kana_" & itemNumber).Text = ""
                grp_introducer.Controls("txt_intr_name_kana_" & itemNumber).Visible = True

            ElseIf selectindex = 3 Then
                pt.X = 126
                pt.Y = 16 + plus
                ' The zip code is two boxes with a hyphen label between them, all on one line. The
                ' top box starts at X 126, the hyphen at 174 and the bottom box at 192. The labels
                ' are only moved and shown; their text is not reset.
                grp_introducer.Controls("txt_intr_zip_top_" & itemNumber).Location = pt
                grp_introducer.Controls("txt_intr_zip_top_" & itemNumber).Text = ""
                grp_introducer.Controls("txt_intr_zip_top_" & itemNumber).Visible = True
                pt.X = 174
                pt.Y = 16 + plus
                grp_introducer.Controls("lbl_intr_zip_hihun_" & itemNumber).Location = pt
                grp_introducer.Controls("lbl_intr_zip_hihun_" & itemNumber).Visible = True
                pt.X = 192
                pt.Y = 16 + plus
                grp_introducer.Controls("txt_intr_zip_bottom_" & itemNumber).Location = pt
                grp_introducer.Controls("txt_intr_zip_bottom_" & itemNumber).Text = ""
                grp_introducer.Controls("txt_intr_zip_bottom_" & itemNumber).Visible = True

            ElseIf selectindex = 4 Then
                pt.X = 126
                pt.Y = 16 + plus
                grp_introducer.Controls("txt_intr_address1_" & itemNumber).Location = pt
                grp_introducer.Controls("txt_intr_address1_" & itemNumber).Text = ""
                grp_introducer.Controls("txt_intr_address1_" & itemNumber).Visible = True

            ElseIf selectindex = 5 Then
                pt.X = 126
                pt.Y = 16 + plus
                grp_introducer.Controls("txt_intr_address2_" & itemNumber).Location = pt
                grp_introducer.Controls("txt_intr_address2_" & itemNumber).Text = ""
                grp_introducer.Controls("txt_intr_address2_" & itemNumber).Visible = True

            ElseIf selectindex = 6 Then
                ' The phone entry uses three boxes at X 126, 187 and 248, with hyphen labels at
                ' 168 and 229. The fax and mobile branches below reuse exactly these coordinates
                ' with their own control names.
                pt.X = 126
                pt.Y = 16 + plus
                grp_introducer.Controls("txt_intr_phone_top_" & itemNumber).Location = pt
                grp_introducer.Controls("txt_intr_phone_top_" & itemNumber).Text = ""
                grp_introducer.Controls("txt_intr_phone_top_" & itemNumber).Visible = True
                pt.X = 168
                pt.Y = 16 + plus
                grp_introducer.Controls("lbl_intr_phone_hihun1_" & itemNumber).Location = pt
                grp_introducer.Controls("lbl_intr_phone_hihun1_" & itemNumber).Visible = True
                pt.X = 187
                pt.Y = 16 + plus
                grp_introducer.Controls("txt_intr_phone_middle_" & itemNumber).Location = pt
                grp_introducer.Controls("txt_intr_phone_middle_" & itemNumber).Text = ""
                grp_introducer.Controls("txt_intr_phone_middle_" & itemNumber).Visible = True
                pt.X = 229
                pt.Y = 16 + plus
                grp_introducer.Controls("lbl_intr_phone_hihun2_" & itemNumber).Location = pt
                grp_introducer.Controls("lbl_intr_phone_hihun2_" & itemNumber).Visible = True
                pt.X = 248
                pt.Y = 16 + plus
                grp_introducer.Controls("txt_intr_phone_bottom_" & itemNumber).Location = pt
                grp_introducer.Controls("txt_intr_phone_bottom_" & itemNumber).Text = ""
                grp_introducer.Controls("txt_intr_phone_bottom_" & itemNumber).Visible = True

            ElseIf selectindex = 7 Then
                pt.X = 126
                pt.Y = 16 + plus
                ' Fax entry, built like the phone entry: three boxes and two hyphen labels, each
                ' moved to the row's Y, with the boxes cleared.
                grp_introducer.Controls("txt_intr_fax_top_" & itemNumber).Location = pt
                grp_introducer.Controls("txt_intr_fax_top_" & itemNumber).Text = ""
                grp_introducer.Controls("txt_intr_fax_top_" & itemNumber).Visible = True
                pt.X = 168
                pt.Y = 16 + plus
                grp_introducer.Controls("lbl_intr_fax_hihun1_" & itemNumber).Location = pt
                grp_introducer.Controls("lbl_intr_fax_hihun1_" & itemNumber).Visible = True
                pt.X = 187
                pt.Y = 16 + plus
                grp_introducer.Controls("txt_intr_fax_middle_" & itemNumber).Location = pt
                grp_introducer.Controls("txt_intr_fax_middle_" & itemNumber).Text = ""
                grp_introducer.Controls("txt_intr_fax_middle_" & itemNumber).Visible = True
                pt.X = 229
                pt.Y = 16 + plus
                grp_introducer.Controls("lbl_intr_fax_hihun2_" & itemNumber).Location = pt
                grp_introducer.Controls("lbl_intr_fax_hihun2_" & itemNumber).Visible = True
                pt.X = 248
                pt.Y = 16 + plus
                grp_introducer.Controls("txt_intr_fax_bottom_" & itemNumber).Location = pt
                grp_introducer.Controls("txt_intr_fax_bottom_" & itemNumber).Text = ""
                grp_introducer.Controls("txt_intr_fax_bottom_" & itemNumber).Visible = True

            ElseIf selectindex = 8 Then
                pt.X = 126
                pt.Y = 16 + plus
                ' Mobile entry, built like the phone entry. Its controls use the
                ' "txt_intr_mobile_" and "lbl_intr_mobile_" prefixes plus the row number.
                grp_introducer.Controls("txt_intr_mobile_top_" & itemNumber).Location = pt
                grp_introducer.Controls("txt_intr_mobile_top_" & itemNumber).Text = ""
                grp_introducer.Controls("txt_intr_mobile_top_" & itemNumber).Visible = True
                pt.X = 168
                pt.Y = 16 + plus
                grp_introducer.Controls("lbl_intr_mobile_hihun1_" & itemNumber).Location = pt
                grp_introducer.Controls("lbl_intr_mobile_hihun1_" & itemNumber).Visible = True
                pt.X = 187
                pt.Y = 16 + plus
                grp_introducer.Controls("txt_intr_mobile_middle_" & itemNumber).Location = pt
                grp_introducer.Controls("txt_intr_mobile_middle_" & itemNumber).Text = ""
                grp_introducer.Controls("txt_intr_mobile_middle_" & itemNumber).Visible = True
                pt.X = 229
                pt.Y = 16 + plus
                grp_introducer.Controls("lbl_intr_mobile_hihun2_" & itemNumber).Location = pt
                grp_introducer.Controls("lbl_intr_mobile_hihun2_" & itemNumber).Visible = True
                pt.X = 248
                pt.Y = 16 + plus
                grp_introducer.Controls("txt_intr_mobile_bottom_" & itemNumber).Location = pt
                grp_introducer.Controls("txt_intr_mobile_bottom_" & itemNumber).Text = ""
                grp_introducer.Controls("txt_intr_mobile_bottom_" & itemNumber).Visible = True

            End If
        Catch ex As Exception

            ' エラー内容をログに出力
            Dim log As New clsLog
            ' The message and stack trace are logged before the dialog appears. The End statement
            ' that follows stops the whole application immediately, so no caller ever resumes
            ' after a failure here.
            log.outErrLog(ex.Message & vbNewLine & ex.StackTrace)

            ' エラーメッセージの表示
            Call ErrMsgDialog_2(getErrMsg("90001", ex))

            ' アプリケーションを終了
            End

        End Try
    End Sub

    ''' <summary>
    ''' 紹介者情報の入力チェックを行います。
    ''' </summary>
    Private Function checkIntroducer(ByVal itemNumber As Integer, ByVal selectindex As Integer) As String
        ' The method returns an empty string when the input is acceptable. Otherwise it returns
        ' message text ending in vbNewLine. Because only one selectindex branch runs, at most one
        ' message is produced per call. An unmatched selectindex returns "".
        Try
            Dim errMsgs As String = ""
            Dim errMsgTmp As String = ""
            Dim tmps As String = ""

            If selectindex = 0 Then
                ' For customer code, an empty box gives the "missing" message. A nonzero result
                ' from checkSuuji gives the half-width-digits message. Otherwise the narrow-width
                ' check below runs.
                errMsgTmp = grp_introducer.Controls("txt_intr_customer_cd_" & itemNumber).Text
                If errMsgTmp = "" Then
                    errMsgs = errMsgs + "顧客コードが入力されていません。" & vbNewLine
                ElseIf checkSuuji(errMsgTmp) <> 0 Then
                    errMsgs = errMsgs + "顧客コードは半角数字のみ入力可能です。" & vbNewLine
                Else
                    ' StrConv with VbStrConv.Narrow turns wide characters into their narrow forms.
                    ' For example, full-width "１２３" becomes "123", which differs from the input,
                    ' so the half-width-digits message is added even though checkSuuji accepted
                    ' the text.
                    tmps = StrConv(errMsgTmp, VbStrConv.Narrow, 0)
                    If tmps <> errMsgTmp Then
                        errMsgs = errMsgs + "顧客コードは半角数字のみ入力可能です。" & vbNewLine
                    End If
                End If
            ElseIf selectindex = 1 Then
                errMsgTmp = grp_introducer.Controls("txt_intr_name_" & itemNumber).Text
                If errMsgTmp = "" Then
                    errMsgs = errMsgs + "氏名が入力されていません。" & vbNewLine
                End If
            ElseIf selectindex = 2 Then
                errMsgTmp = grp_introducer.Controls("txt_intr_name_kana_" & itemNumber).Text
                If errMsgTmp = "" Then
                    errMsgs = errMsgs + "カナが入力されていません。" & vbNewLine
                End If
            ElseIf selectindex = 3 Then
                ' The zip check fails only when both parts are empty. Filling either part alone
                ' passes. And evaluates both operands, so both controls are read.
                If grp_introducer.Controls("txt_intr_zip_top_" & itemNumber).Text = "" _
                    And grp_introducer.Controls("txt_intr_zip_bottom_" & itemNumber).Text = "" Then
                    errMsgs = errMsgs + "郵便番号が入力されていません。" & vbNewLine
                End If
            ElseIf selectindex = 4 Then
                errMsgTmp = grp_introducer.Controls("txt_intr_address1_" & itemNumber).Text
                If errMsgTmp = "" Then
                    errMsgs = errMsgs + "紹介者住所が入力されていません。" & vbNewLine
                End If
            ElseIf selectindex = 5 Then
                errMsgTmp = grp_introducer.Controls("txt_intr_address2_" & itemNumber).Text
                If errMsgTmp = "" Then
                    errMsgs = errMsgs + "マンション名などが入力されていません。" & vbNewLine
                End If
            ElseIf selectindex = 6 Then
                ' The phone check fails only when all three parts are empty. A partly filled
                ' number such as just the top part passes this check.
                If grp_introducer.Controls("txt_intr_phone_top_" & itemNumber).Text = "" _
                    And grp_introducer.Controls("txt_intr_phone_middle_" & itemNumber).Text = "" _
                    And grp_introducer.Controls("txt_intr_phone_bottom_" & itemNumber).Text = "" Then
                    errMsgs = errMsgs + "電話番号1が入力されていません。" & vbNewLine
                End If
            ElseIf selectindex = 7 Then
                ' Fax follows the same rule: an error is reported only when all three parts are
                ' blank.
                If grp_introducer.Controls("txt_intr_fax_top_" & itemNumber).Text = "" _
                    And grp_introducer.Controls("txt_intr_fax_middle_" & itemNumber).Text = "" _
                    And grp_introducer.Controls("txt_intr_fax_bottom_" & itemNumber).Text = "" Then
                    errMsgs = errMsgs + "FAXが入力されていません。" & vbNewLine
                End If
            ElseIf selectindex = 8 Then
                ' Mobile follows the same all-blank rule. Its message refers to it as phone number
                ' 2.
                If grp_introducer.Controls("txt_intr_mobile_top_" & itemNumber).Text = "" _
                    And grp_introducer.Controls("txt_intr_mobile_middle_" & itemNumber).Text = "" _
                    And grp_introducer.Controls("txt_intr_mobile_bottom_" & itemNumber).Text = "" Then
                    errMsgs = errMsgs + "電話番号2が入力されていません。" & vbNewLine
                End If

            End If
            ' The result is returned by assigning to the function name. The Catch path does not
            ' return, because End terminates the application.
            checkIntroducer = errMsgs

        Catch ex As Exception

            ' エラー内容をログに出力
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbNewLine & ex.StackTrace)

            ' エラーメッセージの表示
            Call ErrMsgDialog_2(getErrMsg("90001", ex))

            ' アプリケーションを終了
            End

        End Try
    End Function

#End Region

#Region "検索条件画面に履歴情報を追加する。"
    '''--------------------------------------------------------------
    ''' <summary>
    '''     チェックボックスのチェック状態が変更された時の処理を行う。
    ''' </summary>
    '''--------------------------------------------------------------
    Private Sub chk_history1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_history1.CheckedChanged
        ' Turning history row 1 on or off sets Enabled on its field combo, its operator combo and
        ' the nine date, kind, subject and salesman controls, all to the same value.
        cmb_history1.Enabled = chk_history1.Checked
        cmb_history_Condition1.Enabled = chk_history1.Checked
        setHistoryItemEnable(1, chk_history1.Checked)
    End Sub

    '''--------------------------------------------------------------
    ''' <summary>
    '''     チェックボックスのチェック状態が変更された時の処理を行う。
    ''' </summary>
    '''--------------------------------------------------------------
    Private Sub chk_history2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_history2.CheckedChanged
        ' This does the same for history row 2, using the controls numbered 2.
        cmb_history2.Enabled = chk_history2.Checked
        cmb_history_Condition2.Enabled = chk_history2.Checked
        setHistoryItemEnable(2, chk_history2.Checked)
    End Sub

    '''--------------------------------------------------------------
    ''' <summary>
    '''     履歴選択1のコンボボックスでセル選択変更時の処理を行う。
    ''' </summary>
    '''--------------------------------------------------------------
    Private Sub cmb_history1_SelectionChangeCommitted(sender As System.Object, e As System.EventArgs) Handles cmb_history1.SelectionChangeCommitted
        ' SelectionChangeCommitted fires only when the user commits a choice, not when code sets
        ' SelectedIndex. Because of this, changing the index programmatically does not rebuild the
        ' row through setHistoryitems.
        setHistoryitems(1, cmb_history1.SelectedIndex)
    End Sub

    '''--------------------------------------------------------------
    ''' <summary>
    '''     履歴選択2のコンボボックスでセル選択変更時の処理を行う。
    ''' </summary>
    '''--------------------------------------------------------------
    Private Sub cmb_history2_SelectionChangeCommitted(sender As System.Object, e As System.EventArgs) Handles cmb_history2.SelectionChangeCommitted
        setHistoryitems(2, cmb_history2.SelectedIndex)
    End Sub

    '''--------------------------------------------------------------
    ''' <summary>
    '''     履歴情報の設定を行う。
    ''' </summary>
    '''--------------------------------------------------------------
    Private Sub setHistoryItemVisible(ByVal itemNumber As Integer, ByVal value As Boolean)
        Try
            ' The nine controls are reached by name plus row number, so these strings must match
            ' the designer names exactly, including "cmb_histoy_kind_". Labels are switched
            ' together with their combos so that a date never appears half shown.
            grp_history.Controls("cmb_history_year_" & itemNumber).Visible = value
            grp_history.Controls("lbl_history_year_" & itemNumber).Visible = value
            grp_history.Controls("cmb_history_month_" & itemNumber).Visible = value
            grp_history.Controls("lbl_history_month_" & itemNumber).Visible = value
            grp_history.Controls("cmb_history_day_" & itemNumber).Visible = value
            grp_history.Controls("lbl_history_day_" & itemNumber).Visible = value
            grp_history.Controls("cmb_histoy_kind_" & itemNumber).Visible = value
            grp_history.Controls("txt_history_subject_" & itemNumber).Visible = value
            grp_history.Controls("cmb_history_salesman_" & itemNumber).Visible = value
        Catch ex As Exception

            ' エラー内容をログに出力
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbNewLine & ex.StackTrace)

            ' エラーメッセージの表示
            Call ErrMsgDialog_2(getErrMsg("90001", ex))

            ' アプリケーションを終了
            End

        End Try
    End Sub

    ''' <summary>
    ''' Toggles Enabled on the same nine controls of one history row that setHistoryItemVisible
    ''' shows or hides. It is called from the history checkbox handlers with the checkbox state.
    ''' </summary>
    Private Sub setHistoryItemEnable(ByVal itemNumber As Integer, ByVal value As Boolean)
        Try
            grp_history.Controls("cmb_history_year_" & itemNumber).Enabled = value
            grp_history.Controls("lbl_history_year_" & itemNumber).Enabled = value
            grp_history.Controls("cmb_history_month_" & itemNumber).Enabled = value
            grp_history.Controls("lbl_history_month_" & itemNumber).Enabled = value
            grp_history.Controls("cmb_history_day_" & itemNumber).Enabled = value
            grp_history.Controls("lbl_history_day_" & itemNumber).Enabled = value
            grp_history.Controls("cmb_histoy_kind_" & itemNumber).Enabled = value
            grp_history.Controls("txt_history_subject_" & itemNumber).Enabled = value
            grp_history.Controls("cmb_history_salesman_" & itemNumber).Enabled = value
        Catch ex As Exception

            ' エラー内容をログに出力
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbNewLine & ex.StackTrace)

            ' エラーメッセージの表示
            Call ErrMsgDialog_2(getErrMsg("90001", ex))

            ' アプリケーションを終了
            End

        End Try
    End Sub

    '''-----------------------------------------------------------------------
    ''' <summary>
    '''     検索条件に履歴情報を追加する。
    ''' </summary>
    '''-----------------------------------------------------------------------
    Private Sub setHistoryCondition()
        Try
            Dim tmpCond As String = ""
            Dim tmpSql As String = ""
            Dim tmp As String = ""

            ' Only checked rows contribute. Unchecked rows are skipped even if their combos hold a
            ' selection.
            If chk_history1.Checked = True Then
                ' The operator index is passed as a string. tmpCond and tmpSql are then used to
                ' build the display line and the SQL fragment for this row.
                setHistoryCond(1, cmb_history1.SelectedIndex, CStr(cmb_history_Condition1.SelectedIndex), tmpCond, tmpSql)
                ' The display line is "履歴情報：" followed by the field text, tmpCond, the operator
                ' text and a newline. This whole string is also used as the duplicate-detection
                ' key.
                tmp = "履歴情報：" & cmb_history1.Text & tmpCond & cmb_history_Condition1.Text & vbNewLine
                ' InStr returns 0 when the line is not already in the condition box, so an
                ' identical condition is never added twice. The SQL fragment is appended only in
                ' this same branch, which keeps the two boxes in step.
                If InStr(txt_SearchCondition.Text, tmp) = 0 Then
                    txt_SearchCondition.Text = txt_SearchCondition.Text & tmp
                    txt_searchSQL.Text = txt_searchSQL.Text & tmpSql & vbNewLine
                End If
            End If

            If chk_history2.Checked = True Then
                ' Row 2 is handled exactly like row 1 and reuses the same tmpCond, tmpSql and tmp
                ' variables. Its line is appended after row 1's.
                setHistoryCond(2, cmb_history2.SelectedIndex, CStr(cmb_history_Condition2.SelectedIndex), tmpCond, tmpSql)
                tmp = "履歴情報：" & cmb_history2.Text & tmpCond & cmb_history_Condition2.Text & vbNewLine
                If InStr(txt_SearchCondition.Text, tmp) = 0 Then
                    txt_SearchCondition.Text = txt_SearchCondition.Text & tmp
                    txt_searchSQL.Text = txt_searchSQL.Text & tmpSql & vbNewLine
                End If
            End If
        Catch ex As Exception

            ' エラー内容をログに出力
            Dim log As New clsLog
            ' Failures while building history conditions are logged with their stack trace. The
            ' dialog and End that follow then stop the application.
            log.outErrLog(ex.Message & vbNewLine & ex.StackTrace)

            ' エラーメッセージの表示
            Call ErrMsgDialog_2(getErrMsg("90001", ex))

            ' アプリケーションを終了
            End

        End Try
    End Sub

#End Region


#End Region

End Class
