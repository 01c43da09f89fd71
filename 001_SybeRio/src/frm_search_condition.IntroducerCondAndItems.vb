' Builds the introducer part of a search query's WHERE clause from rows of input controls inside
' grp_introducer, and keeps those controls in step with the field the user picks. Each row's
' controls are found by a name prefix plus the row number. setIntroduceritems fills the row's
' condition combo and shows the one textbox for the chosen field. checkIntroducer turns an empty
' or malformed textbox into message lines, and setintroducerCond reads the same textbox and
' appends an " AND ..." fragment whose operator is the combo position. On any exception each
' method logs it, shows an error dialog and ends the application. Two further handlers enable the
' history row 1 controls and refresh its items.
Partial Public Class frm_search_condition
    Inherits System.Windows.Forms.Form

    ' 機能：Where句の作成（紹介者関連）
    Private Function setintroducerCond(ByVal itemNumber As Integer, ByVal selectindex As Integer, ByVal conditionindex As String, ByRef inputValue As String, ByRef searchSQL As String) As String

        ' selectindex picks the column (0 customer code, 1 NAME, 2 NAME_KANA, 3 ZIP_CODE, 4
        ' ADDRESS1, 5 ADDRESS2, 6 PHONE, 7 FAX, 8 MOBILE) and conditionindex picks the operator by
        ' its position in the condition combo. The textbox text goes to inputValue and the
        ' fragment to searchSQL, both ByRef. If conditionindex matches no branch, searchSQL keeps
        ' whatever value the caller passed in.
        Try

            ' ret stays empty for fields 0, 1, 2, 4 and 5. For fields 3, 6, 7 and 8 it is set to
            ' the textbox text, so the function returns raw text only for zip, phone, fax and
            ' mobile.
            Dim ret As String = ""

            ' The customer code offers only two operators, equals and not equals. They match the
            ' two items setIntroduceritems loads for field 0.
            If selectindex = 0 Then

                inputValue = grp_introducer.Controls("txt_intr_customer_cd_" & itemNumber).Text

                ' conditionindex is a String compared with integer literals, so VB converts it:
                ' "0" matches 0. Non-numeric text would throw and end up in the Catch block.
                If conditionindex = 0 Then
                    searchSQL = _
                                " AND intr.INTRODUCER_CUSTOMER_CD = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = _
                                " AND intr.INTRODUCER_CUSTOMER_CD <> '" & escapeStr(inputValue) & "'"
                End If

            ElseIf selectindex = 1 Then


                inputValue = grp_introducer.Controls("txt_intr_name_" & itemNumber).Text

                ' Branches 0 to 7 follow the order of the eight combo entries: contains, not
                ' contains, equals, not equals, starts with, not starts with, ends with, not ends
                ' with. Contains puts % on both sides, starts-with only after the text and
                ' ends-with only before it.
                If conditionindex = 0 Then
                    ' The LIKE cases pass the value through escapeStrForLikeSearch with ESCAPE '#';
                    ' the equals and not equals cases use escapeStr.
                    searchSQL = _
                                " AND intr.NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = _
                                " AND intr.NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = _
                                " AND intr.NAME = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = _
                                " AND intr.NAME <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    ' Example with E standing for escapeStrForLikeSearch's result: conditionindex
                    ' 4 yields " AND intr.NAME LIKE 'E%' ESCAPE '#'", which matches names
                    ' beginning with the input.
                    searchSQL = _
                                " AND intr.NAME LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = _
                                " AND intr.NAME NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = _
                                " AND intr.NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = _
                                " AND intr.NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If


            ElseIf selectindex = 2 Then

                ' ret is still empty at this point, so the prefix adds nothing and inputValue is
                ' just the kana text.
                inputValue = ret & grp_introducer.Controls("txt_intr_name_kana_" & itemNumber).Text

                ' Uses the same eight operators and wildcard placement as the NAME branch above.
                If conditionindex = 0 Then
                    searchSQL = _
                                " AND intr.NAME_KANA LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = _
                                " AND intr.NAME_KANA NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = _
                                " AND intr.NAME_KANA = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = _
                                " AND intr.NAME_KANA <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = _
                                " AND intr.NAME_KANA LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = _
                                " AND intr.NAME_KANA NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = _
                                " AND intr.NAME_KANA LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = _
                                " AND intr.NAME_KANA NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If


            ElseIf selectindex = 3 Then

                ' inputValue and ret both receive the same zip text. ret is what the function
                ' returns.
                inputValue = grp_introducer.Controls("txt_intr_zip_top_" & itemNumber).Text

                Dim zipcode1 As String = ""
                ret = grp_introducer.Controls("txt_intr_zip_top_" & itemNumber).Text
                ' The zip text goes through escapeStr only. The patterns below carry no ESCAPE '#'
                ' clause, unlike the name and address fields.
                zipcode1 = escapeStr(ret)
                ' Only indices 0 to 4 are handled here, matching the five entries
                ' setIntroduceritems loads for zip, phone, fax and mobile. There is no
                ' not-starts-with or ends-with form.
                If conditionindex = 0 Then
                    searchSQL = _
                                " AND intr.ZIP_CODE LIKE '%" & zipcode1 & "%'"
                ElseIf conditionindex = 1 Then
                    searchSQL = _
                                " AND intr.ZIP_CODE NOT LIKE '%" & zipcode1 & "%'"
                ElseIf conditionindex = 2 Then
                    searchSQL = _
                                " AND intr.ZIP_CODE = '" & zipcode1 & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = _
                                " AND intr.ZIP_CODE <> '" & zipcode1 & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = _
                                " AND intr.ZIP_CODE LIKE '" & zipcode1 & "%'"
                End If

            ElseIf selectindex = 4 Then

                inputValue = grp_introducer.Controls("txt_intr_address1_" & itemNumber).Text

                ' ADDRESS1 uses the same eight operators and escaping as NAME.
                If conditionindex = 0 Then
                    searchSQL = _
                                " AND intr.ADDRESS1 LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = _
                                " AND intr.ADDRESS1 NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = _
                                " AND intr.ADDRESS1 = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = _
                                " AND intr.ADDRESS1 <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = _
                                " AND intr.ADDRESS1 LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = _
                                " AND intr.ADDRESS1 NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = _
                                " AND intr.ADDRESS1 LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = _
                                " AND intr.ADDRESS1 NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If

            ElseIf selectindex = 5 Then

                inputValue = grp_introducer.Controls("txt_intr_address2_" & itemNumber).Text

                ' ADDRESS2 follows the ADDRESS1 pattern exactly, with only the column and textbox
                ' changed.
                If conditionindex = 0 Then
                    searchSQL = _
                                " AND intr.ADDRESS2 LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = _
                                " AND intr.ADDRESS2 NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = _
                                " AND intr.ADDRESS2 = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = _
                                " AND intr.ADDRESS2 <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = _
                                " AND intr.ADDRESS2 LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = _
                                " AND intr.ADDRESS2 NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = _
                                " AND intr.ADDRESS2 LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = _
                                " AND intr.ADDRESS2 NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If

            ElseIf selectindex = 6 Then

                ' Phone follows the zip pattern: escapeStr only, five operators, and the raw text
                ' returned through ret.
                inputValue = grp_introducer.Controls("txt_intr_phone_top_" & itemNumber).Text

                Dim telnum1 As String = ""
                ret = grp_introducer.Controls("txt_intr_phone_top_" & itemNumber).Text
                telnum1 = escapeStr(ret)
                If conditionindex = 0 Then
                    searchSQL = _
                                " AND intr.PHONE LIKE '%" & telnum1 & "%'"
                ElseIf conditionindex = 1 Then
                    searchSQL = _
                                " AND intr.PHONE NOT LIKE '%" & telnum1 & "%'"
                ElseIf conditionindex = 2 Then
                    searchSQL = _
                                " AND intr.PHONE = '" & telnum1 & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = _
                                " AND intr.PHONE <> '" & telnum1 & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = _
                                " AND intr.PHONE LIKE '" & telnum1 & "%'"
                End If

            ElseIf selectindex = 7 Then

                ' FAX follows the zip pattern with its own textbox and column.
                inputValue = grp_introducer.Controls("txt_intr_fax_top_" & itemNumber).Text

                Dim faxnum1 As String = ""
                ret = grp_introducer.Controls("txt_intr_fax_top_" & itemNumber).Text
                faxnum1 = escapeStr(ret)
                If conditionindex = 0 Then
                    searchSQL = _
                                " AND intr.FAX LIKE '%" & faxnum1 & "%'"
                ElseIf conditionindex = 1 Then
                    searchSQL = _
                                " AND intr.FAX NOT LIKE '%" & faxnum1 & "%'"
                ElseIf conditionindex = 2 Then
                    searchSQL = _
                                " AND intr.FAX = '" & faxnum1 & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = _
                                " AND intr.FAX <> '" & faxnum1 & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = _
                                " AND intr.FAX LIKE '" & faxnum1 & "%'"
                End If

            ElseIf selectindex = 8 Then

                ' MOBILE follows the zip pattern with its own textbox and column.
                inputValue = grp_introducer.Controls("txt_intr_mobile_top_" & itemNumber).Text

                Dim mobilenum1 As String = ""
                ret = grp_introducer.Controls("txt_intr_mobile_top_" & itemNumber).Text
                mobilenum1 = escapeStr(ret)
                If conditionindex = 0 Then
                    searchSQL = _
                                " AND intr.MOBILE LIKE '%" & mobilenum1 & "%'"
                ElseIf conditionindex = 1 Then
                    searchSQL = _
                                " AND intr.MOBILE NOT LIKE '%" & mobilenum1 & "%'"
                ElseIf conditionindex = 2 Then
                    searchSQL = _
                                " AND intr.MOBILE = '" & mobilenum1 & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = _
                                " AND intr.MOBILE <> '" & mobilenum1 & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = _
                                " AND intr.MOBILE LIKE '" & mobilenum1 & "%'"
                End If
            End If

            ' Returns an empty string for the text fields and the raw textbox text for zip, phone,
            ' fax and mobile. The SQL itself is delivered through searchSQL.
            Return ret

        Catch ex As Exception
            ' Logs the message and stack trace, shows the dialog for message code 90001, then End
            ' terminates the whole application. No caller ever sees the exception or a return
            ' value.
            Dim log As New clsLog
            log.outErrLog(ex.Message & ControlChars.NewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Function

    ' 機能：条件の内容によって項目を表示
    Private Sub setIntroduceritems(ByVal itemNumber As Integer, ByVal selectindex As Integer)

        ' Rebuilds the row's condition combo for the chosen field. It then moves, clears and shows
        ' that field's textbox. Must run whenever the field selection changes, so the combo
        ' positions line up with the conditionindex branches in setintroducerCond.
        Try

            ' Only row 1 proceeds. A call for any higher row returns without touching any control.
            If itemNumber > 1 Then
                Exit Sub
            End If

            'コントロールオブジェクト定義
            Dim cntObj As ComboBox

            'コントロールオブジェクトに設定するポジション
            Dim pos As New Point
            ' Vertical offset for the row, in steps of 20 pixels. Row 1 gets 0, so its textbox
            ' lands at (126, 16).
            Dim setPosY As Integer
            If itemNumber = 1 Then
                setPosY = 0
            ElseIf itemNumber = 2 Then
                setPosY = 20
            ElseIf itemNumber = 3 Then
                setPosY = 40
            End If

            cntObj = grp_introducer.Controls("cmb_introducer_Condition" & itemNumber)
            ' The list is cleared before refilling so repeated field changes do not pile up
            ' entries. Each item's position becomes the conditionindex read by setintroducerCond.
            cntObj.Items.Clear()

            ' The free-text fields (name, kana, address 1 and 2) get all eight operators,
            ' including the not-starts-with and ends-with forms.
            If selectindex = 1 _
            Or selectindex = 2 _
            Or selectindex = 4 _
            Or selectindex = 5 Then

                cntObj.Items.Add("を含む")
                cntObj.Items.Add("を含まない")
                cntObj.Items.Add("に等しい")
                cntObj.Items.Add("に等しくない")
                cntObj.Items.Add("で始まる")
                cntObj.Items.Add("で始まらない")
                cntObj.Items.Add("で終わる")
                cntObj.Items.Add("で終わらない")

            ElseIf selectindex = 3 _
            Or selectindex = 6 _
            Or selectindex = 7 _
            Or selectindex = 8 Then

                ' Zip, phone, fax and mobile get only the first five operators, matching the five
                ' branches setintroducerCond handles for them.
                cntObj.Items.Add("を含む")
                cntObj.Items.Add("を含まない")
                cntObj.Items.Add("に等しい")
                cntObj.Items.Add("に等しくない")
                cntObj.Items.Add("で始まる")

            ElseIf selectindex = 0 Then

                ' Customer code gets only equality, so index 0 means = and index 1 means <>.
                cntObj.Items.Add("に等しい")
                cntObj.Items.Add("に等しくない")

            End If

            ' Resets the row to its first operator. A selectindex outside 0 to 8 leaves the list
            ' empty, and setting index 0 on an empty combo throws ArgumentOutOfRangeException,
            ' which reaches the Catch block.
            cntObj.SelectedIndex = 0

            'テキストを非表示化
            setIntroducerItemVisible(itemNumber, False)

            ' All of the row's textboxes are hidden just before this (the call commented as hiding
            ' the texts). Each branch then places only the chosen one at the same spot, empties it
            ' and shows it, so stale input from an earlier field choice never carries over.
            If selectindex = 0 Then

                pos.X = 126
                pos.Y = 16 + setPosY


                ' The ControlCollection string indexer returns Nothing when no control has that
                ' name. A row number without matching controls would therefore fail on Location
                ' with a NullReferenceException.
                grp_introducer.Controls("txt_intr_customer_cd_" & itemNumber).Location = pos
                grp_introducer.Controls("txt_intr_customer_cd_" & itemNumber).Text = ""
                grp_introducer.Controls("txt_intr_customer_cd_" & itemNumber).Visible = True

            ElseIf selectindex = 1 Then


                pos.X = 126
                pos.Y = 16 + setPosY

                grp_introducer.Controls("txt_intr_name_" & itemNumber).Location = pos
                grp_introducer.Controls("txt_intr_name_" & itemNumber).Text = ""
                grp_introducer.Controls("txt_intr_name_" & itemNumber).Visible = True

            ElseIf selectindex = 2 Then

                pos.X = 126
                pos.Y = 16 + setPosY

                grp_introducer.Controls("txt_intr_name_kana_" & itemNumber).Location = pos
                grp_introducer.Controls("txt_intr_name_kana_" & itemNumber).Text = ""
                grp_introducer.Controls("txt_intr_name_kana_" & itemNumber).Visible = True

            ElseIf selectindex = 3 Then

                pos.X = 126
                pos.Y = 16 + setPosY

                grp_introducer.Controls("txt_intr_zip_top_" & itemNumber).Location = pos
                grp_introducer.Controls("txt_intr_zip_top_" & itemNumber).Text = ""
                grp_introducer.Controls("txt_intr_zip_top_" & itemNumber).Visible = True


            ElseIf selectindex = 4 Then

                pos.X = 126
                pos.Y = 16 + setPosY

                grp_introducer.Controls("txt_intr_address1_" & itemNumber).Location = pos
                grp_introducer.Controls("txt_intr_address1_" & itemNumber).Text = ""
                grp_introducer.Controls("txt_intr_address1_" & itemNumber).Visible = True

            ElseIf selectindex = 5 Then

                pos.X = 126
                pos.Y = 16 + setPosY

                grp_introducer.Controls("txt_intr_address2_" & itemNumber).Location = pos
                grp_introducer.Controls("txt_intr_address2_" & itemNumber).Text = ""
                grp_introducer.Controls("txt_intr_address2_" & itemNumber).Visible = True

            ElseIf selectindex = 6 Then

                pos.X = 126
                pos.Y = 16 + setPosY

                grp_introducer.Controls("txt_intr_phone_top_" & itemNumber).Location = pos
                grp_introducer.Controls("txt_intr_phone_top_" & itemNumber).Text = ""
                grp_introducer.Controls("txt_intr_phone_top_" & itemNumber).Visible = True

            ElseIf selectindex = 7 Then

                pos.X = 126
                pos.Y = 16 + setPosY

                grp_introducer.Controls("txt_intr_fax_top_" & itemNumber).Location = pos
                grp_introducer.Controls("txt_intr_fax_top_" & itemNumber).Text = ""
                grp_introducer.Controls("txt_intr_fax_top_" & itemNumber).Visible = True

            ElseIf selectindex = 8 Then

                pos.X = 126
                pos.Y = 16 + setPosY

                grp_introducer.Controls("txt_intr_mobile_top_" & itemNumber).Location = pos
                grp_introducer.Controls("txt_intr_mobile_top_" & itemNumber).Text = ""
                grp_introducer.Controls("txt_intr_mobile_top_" & itemNumber).Visible = True

            End If

        Catch ex As Exception
            ' Same error path as the other methods: log, show dialog 90001, then terminate.
            Dim log As New clsLog
            log.outErrLog(ex.Message & ControlChars.NewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ' 機能：紹介者検索条件が入力されているかチェックする
    Private Function checkIntroducer(ByVal itemNumber As Integer, ByVal selectindex As Integer) As String

        ' Checks the textbox of the chosen field and returns the problems as message lines. An
        ' empty result means the row is ready for setintroducerCond.
        Try

            ' Each message ends with vbCrLf, so results from several rows can be appended into one
            ' multi-line message.
            Dim ret As String = ""

            Dim introducer As String

            If selectindex = 0 Then

                introducer = grp_introducer.Controls("txt_intr_customer_cd_" & itemNumber).Text
                If introducer = "" Then
                    ret = ret & "顧客コードが入力されていません。" & vbCrLf
                Else
                    ' A True result from checkSuuji adds the digits-only message. The width check
                    ' below then runs only when checkSuuji returns False.
                    If checkSuuji(introducer) Then
                        ret = ret & "顧客コードは半角数字のみ入力可能です。" & vbCrLf
                    Else
                        ' StrConv with Narrow turns full-width characters into half-width ones. If
                        ' the result differs from the input, the input held full-width characters.
                        ' Example: "１２" narrows to "12", which differs, so the message is added.
                        If StrConv(introducer, VbStrConv.Narrow) <> introducer Then
                            ret = ret & "顧客コードは半角数字のみ入力可能です。" & vbCrLf
                        End If
                    End If
                End If

            ElseIf selectindex = 1 Then

                introducer = grp_introducer.Controls("txt_intr_name_" & itemNumber).Text
                If introducer = "" Then
                    ret = ret & "氏名が入力されていません。" & vbCrLf
                End If

            ElseIf selectindex = 2 Then

                introducer = grp_introducer.Controls("txt_intr_name_kana_" & itemNumber).Text
                If introducer = "" Then
                    ret = ret & "カナが入力されていません。" & vbCrLf
                End If

            ElseIf selectindex = 3 Then

                ' Zip, phone, fax and mobile are checked only for emptiness. Their content is not
                ' checked here.
                If grp_introducer.Controls("txt_intr_zip_top_" & itemNumber).Text = "" Then
                    ret = ret & "郵便番号が入力されていません。" & vbCrLf
                End If

            ElseIf selectindex = 4 Then

                introducer = grp_introducer.Controls("txt_intr_address1_" & itemNumber).Text
                If introducer = "" Then
                    ret = ret & "紹介者住所が入力されていません。" & vbCrLf
                End If

            ElseIf selectindex = 5 Then

                introducer = grp_introducer.Controls("txt_intr_address2_" & itemNumber).Text
                If introducer = "" Then
                    ret = ret & "マンション名などが入力されていません。" & vbCrLf
                End If

            ElseIf selectindex = 6 Then

                If grp_introducer.Controls("txt_intr_phone_top_" & itemNumber).Text = "" Then
                    ret = ret & "電話番号1が入力されていません。" & vbCrLf
                End If

            ElseIf selectindex = 7 Then

                If grp_introducer.Controls("txt_intr_fax_top_" & itemNumber).Text = "" Then
                    ret = ret & "FAXが入力されていません。" & vbCrLf
                End If

            ElseIf selectindex = 8 Then

                If grp_introducer.Controls("txt_intr_mobile_top_" & itemNumber).Text = "" Then
                    ret = ret & "電話番号2が入力されていません。" & vbCrLf
                End If
            End If

            ' Returns the accumulated messages, at most one per call, since each branch adds no
            ' more than one line.
            Return ret

        Catch ex As Exception
            ' Same error path as the other methods: log, dialog 90001, then terminate.
            Dim log As New clsLog
            log.outErrLog(ex.Message & ControlChars.NewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Function

#Region "チェックボックスのチェックが変更されたら、アイテムを操作不可にする"
    ' 機能：チェックボックスのチェックが変更されたら、アイテムを操作不可にする
    Private Sub chk_history1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_history1.CheckedChanged

        ' The field combo and the condition combo are enabled only while the checkbox is checked,
        ' so unchecking it disables both.
        cmb_history1.Enabled = chk_history1.Checked
        cmb_history_Condition1.Enabled = chk_history1.Checked

        ' Passes row 1 and the same checked state, so that row's remaining controls follow the
        ' checkbox together with the two combos.
        setHistoryItemEnable(1, chk_history1.Checked)
    End Sub
#End Region

#Region "履歴１アイテム選択変更時"
    ' 機能：履歴アイテム選択変更時
    Private Sub cmb_history1_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_history1.SelectionChangeCommitted
        'プルダウンの処理
        setHistoryitems(1, cmb_history1.SelectedIndex)
    End Sub
#End Region


End Class
