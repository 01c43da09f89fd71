''' <summary>
''' A dialog for entering or editing one subcontractor's name, kana name, address, zip code, phone,
''' FAX, mobile number and mail address. If select_subcontractor_cd is set before the form loads,
''' the Load handler fetches that subcontractor through mdl_systemSQL.selectSubcontractor and splits
''' each stored zip, phone and mail string across two or three text boxes; otherwise every box
''' starts empty. The register button runs every mdl_Common check and gathers all failures into one
''' dialog, setting DialogResult to OK only when none failed; this class saves nothing itself. Each
''' handler that catches an exception logs it, shows message 90001 and ends the whole process with
''' End.
''' </summary>
Public Class frm_subcontractor_regist

    '共通メソッド────────────────────────────────────────


    'イベント────────────────────────────────────────
    'はじめに
    '1.クラス内定数宣言
    '2.クラス内変数宣言
    '---------------------------------------
    '以下、イベントプロシージャ
    'なお、空のイベントプロシージャは置かないこと
    '順番は、基本的に発生順にソート
    '必要に応じて「'///  」のようにセクションを入れるとよい
    '3.基本中の基本
    'フォームロード（Me.Load）
    'フォームアクティベート（Me.Activate）
    'フォームディアクティベート（Me.Deactivate）
    'フォームクローズ（Me.Closed）
    '4.データ
    '5.コマンドボタン
    'クリック（Click）
    '6.テキストボックス
    'チェンジ（TextChanged）
    ' ''キープレス（KeyPress）
    '7.フォームコントロール
    'チェック（CheckedChanged）
    'セレクトインデックス（SelectedIndexChanged）
    'その他のイベント　それぞれのコントローラ別に

    '1.クラス内定数宣言────────────────────────────────────────

    '2.クラス内変数宣言────────────────────────────────────────

    '選択された協力業者CD
    Public select_subcontractor_cd As String

    '3.基本中の基本────────────────────────────────────────

    ''' <summary>
    ''' 閉じるボタンクリックイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click

        ' When the form is shown with ShowDialog, assigning DialogResult closes it, so the caller
        ' gets Cancel and no field is checked.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub


    '4.データ────────────────────────────────────────
    ''' <summary>
    ''' 登録ボタンクリックイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click
        ' The checks do not stop at the first failure: every check runs, so the user sees all
        ' problems in one dialog.
        Try

            ' An empty strError at the end means every check passed; each failed check appends one
            ' message line ending in vbCrLf.
            Dim strError As String = ""

            '入力チェック

            '協力業者名
            If txt_name.Text = "" Then
                ' Only the name is tested for blank here; whether a blank passes the other fields
                ' depends on the mdl_Common function that checks it returning 0.
                strError += "協力業者名が入力されていません。" & vbCrLf
            End If
            'かな名
            If mdl_Common.checkZenkakuKana(txt_name_kana.Text) <> 0 Then
                strError += "カナ名が正しくありません。" & vbCrLf
            End If
            '郵便番号
            If mdl_Common.checkSuuji(txt_zip_top.Text) <> 0 Then
                ' The two zip halves are checked separately, so if both halves are wrong the same
                ' message appears twice.
                strError += "郵便番号が正しくありません。" & vbCrLf
            End If
            '郵便番号
            If mdl_Common.checkSuuji(txt_zip_bottom.Text) <> 0 Then
                strError += "郵便番号が正しくありません。" & vbCrLf
            End If
            '電話番号
            If mdl_Common.checkPhoneNumder(txt_phone_top.Text, txt_phone_middle.Text, txt_phone_bottom.Text) <> 0 Then
                ' checkPhoneNumder judges the three parts together; the digit checks run only when
                ' it returns 0, so a missing number gives one message and no digit messages after
                ' it.
                strError += "電話番号を入力してください。" & vbCrLf
            Else
                '数字で入力されているか
                If mdl_Common.checkSuuji(txt_phone_top.Text) <> 0 Then
                    ' Each non-numeric part adds its own line, e.g. if the middle and bottom parts
                    ' are both non-numeric, two identical lines are added.
                    strError += "電話番号が正しくありません。" & vbCrLf
                End If
                '数字で入力されているか
                If mdl_Common.checkSuuji(txt_phone_middle.Text) <> 0 Then
                    strError += "電話番号が正しくありません。" & vbCrLf
                End If
                '数字で入力されているか
                If mdl_Common.checkSuuji(txt_phone_bottom.Text) <> 0 Then
                    strError += "電話番号が正しくありません。" & vbCrLf
                End If

            End If
            'FAX
            If mdl_Common.checkPhoneNumder(txt_fax_top.Text, txt_fax_middle.Text, txt_fax_bottom.Text) <> 0 Then
                ' FAX uses the same two-stage rule as the phone number: a combined check first,
                ' then per-part digit checks only if that passed.
                strError += "FAXを入力してください。" & vbCrLf
            Else
                '数字で入力されているか
                If mdl_Common.checkSuuji(txt_fax_top.Text) <> 0 Then
                    strError += "FAXが正しくありません。" & vbCrLf
                End If
                '数字で入力されているか
                If mdl_Common.checkSuuji(txt_fax_middle.Text) <> 0 Then
                    strError += "FAXが正しくありません。" & vbCrLf
                End If
                '数字で入力されているか
                If mdl_Common.checkSuuji(txt_fax_bottom.Text) <> 0 Then
                    strError += "FAXが正しくありません。" & vbCrLf
                End If

            End If
            '携帯番号
            If mdl_Common.checkPhoneNumder(txt_mobile_top.Text, txt_mobile_middle.Text, txt_mobile_bottom.Text) <> 0 Then
                ' Mobile follows the same two-stage rule, with its own messages.
                strError += "携帯電話番号を入力してください。" & vbCrLf
            Else
                '数字で入力されているか
                If mdl_Common.checkSuuji(txt_mobile_top.Text) <> 0 Then
                    strError += "携帯電話番号が正しくありません。" & vbCrLf
                End If
                '数字で入力されているか
                If mdl_Common.checkSuuji(txt_mobile_middle.Text) <> 0 Then
                    strError += "携帯電話番号が正しくありません。" & vbCrLf
                End If
                '数字で入力されているか
                If mdl_Common.checkSuuji(txt_mobile_bottom.Text) <> 0 Then
                    strError += "携帯電話番号が正しくありません。" & vbCrLf
                End If

            End If
            'メールアドレス
            If mdl_Common.checkMail(txt_mail_top.Text) <> 0 Then
                ' The mail address is entered as two halves, matching the '@' split done on load,
                ' and checkMail is applied to each half on its own.
                strError += "メールアドレスが正しくありません。" & vbCrLf
            End If
            'メールアドレス
            If mdl_Common.checkMail(txt_mail_bottom.Text) <> 0 Then
                strError += "メールアドレスが正しくありません。" & vbCrLf
            End If


            'エラーチェック
            If strError <> "" Then
                '入力チェックエラー時、エラー内容をダイアログに表示し、処理を抜ける
                mdl_Err.ErrMsgDialog(strError)
                ' Exit Sub leaves DialogResult unset, so the dialog stays open with the user's
                ' input for correction.
                Exit Sub
            Else
                '正常なら
                '結果にOKを返して終了
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If

        Catch ex As System.Exception
            ' Every caught exception takes the same path: log the message and stack trace through
            ' clsLog, show message 90001, then End, which stops the process at once without the
            ' normal form closing events.
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            '異常発生時はシステムを終了する
            End
        End Try
    End Sub

    ''' <summary>
    ''' 郵便番号ボタンクリックイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_zip_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_zip_search.Click
        Try
            ' The two zip halves are passed as typed; unlike the register button, this handler
            ' checks neither half before the lookup.
            mdl_Common.searchAddress(txt_zip_top.Text, txt_zip_bottom.Text, txt_address1.Text)

        Catch ex As System.Exception
            ' Same failure path as the register button: log, show 90001, terminate.
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            '異常発生時はシステムを終了する
            End
        End Try
    End Sub

    ''' <summary>
    ''' Every box is cleared first so that values already in the controls are not shown. The boxes
    ''' are then filled only when a code was supplied and found.
    ''' </summary>
    Private Sub frm_subcontractor_regist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            txt_address1.Text = ""
            txt_address2.Text = ""
            txt_code.Text = ""
            txt_fax_bottom.Text = ""
            txt_fax_middle.Text = ""
            txt_fax_top.Text = ""
            txt_mail_bottom.Text = ""
            txt_mail_top.Text = ""
            txt_mobile_bottom.Text = ""
            txt_mobile_middle.Text = ""
            txt_mobile_top.Text = ""
            txt_name.Text = ""
            txt_name_kana.Text = ""
            txt_phone_bottom.Text = ""
            txt_phone_middle.Text = ""
            txt_phone_top.Text = ""
            txt_zip_bottom.Text = ""
            txt_zip_top.Text = ""

            ' An empty code means a new entry, and the boxes stay blank. In VB a Nothing string
            ' compares equal to "", so a code that was never set also counts as new.
            If Me.select_subcontractor_cd <> "" Then
                '協力業者マスタより指定された協力業者を検索
                Dim dstData As DataSet = mdl_systemSQL.selectSubcontractor(Me.select_subcontractor_cd)
                ' Only exactly one matching row fills the form. Zero rows, or more than one, leave
                ' every box blank with no message.
                If dstData.Tables(0).Rows.Count = 1 Then
                    txt_name.Text = mdl_Common.convertDBNull(dstData.Tables(0).Rows(0).Item("NAME"))
                    txt_name_kana.Text = mdl_Common.convertDBNull(dstData.Tables(0).Rows(0).Item("NAME_KANA"))
                    txt_address1.Text = mdl_Common.convertDBNull(dstData.Tables(0).Rows(0).Item("ADDRESS1"))
                    txt_address2.Text = mdl_Common.convertDBNull(dstData.Tables(0).Rows(0).Item("ADDRESS2"))

                    ' The stored zip is split at '-': "123-4567" gives "123" and "4567" for the
                    ' two boxes, and "1234567" goes entirely into the top box. Three or more parts
                    ' match no branch, so both boxes stay blank.
                    Dim strEditData1 As String() = mdl_Common.convertDBNull(dstData.Tables(0).Rows(0).Item("ZIP_CODE")).Split("-"c)
                    If strEditData1.Length = 1 Then
                        txt_zip_top.Text = strEditData1(0)
                    ElseIf strEditData1.Length = 2 Then
                        txt_zip_top.Text = strEditData1(0)
                        txt_zip_bottom.Text = strEditData1(1)
                    End If
                    'TEL
                    Dim strEditData2 As String() = mdl_Common.convertDBNull(dstData.Tables(0).Rows(0).Item("PHONE")).Split("-"c)
                    ' The phone number may have up to three parts: "03-1234-5678" fills top,
                    ' middle and bottom, and "0312345678" fills only top. Four or more parts leave
                    ' all three boxes blank.
                    If strEditData2.Length = 1 Then
                        txt_phone_top.Text = strEditData2(0)
                    ElseIf strEditData2.Length = 2 Then
                        txt_phone_top.Text = strEditData2(0)
                        txt_phone_middle.Text = strEditData2(1)
                    ElseIf strEditData2.Length = 3 Then
                        txt_phone_top.Text = strEditData2(0)
                        txt_phone_middle.Text = strEditData2(1)
                        txt_phone_bottom.Text = strEditData2(2)
                    End If
                    'FAX
                    Dim strEditData3 As String() = mdl_Common.convertDBNull(dstData.Tables(0).Rows(0).Item("FAX")).Split("-"c)
                    ' FAX is split exactly like the phone number, with the same one-to-three part
                    ' rule.
                    If strEditData3.Length = 1 Then
                        txt_fax_top.Text = strEditData3(0)
                    ElseIf strEditData3.Length = 2 Then
                        txt_fax_top.Text = strEditData3(0)
                        txt_fax_middle.Text = strEditData3(1)
                    ElseIf strEditData3.Length = 3 Then
                        txt_fax_top.Text = strEditData3(0)
                        txt_fax_middle.Text = strEditData3(1)
                        txt_fax_bottom.Text = strEditData3(2)
                    End If
                    'MOBILE
                    Dim strEditData4 As String() = mdl_Common.convertDBNull(dstData.Tables(0).Rows(0).Item("MOBILE")).Split("-"c)
                    ' The mobile number is split the same way; any part that is not filled stays
                    ' "" from the clearing above.
                    If strEditData4.Length = 1 Then
                        txt_mobile_top.Text = strEditData4(0)
                    ElseIf strEditData4.Length = 2 Then
                        txt_mobile_top.Text = strEditData4(0)
                        txt_mobile_middle.Text = strEditData4(1)
                    ElseIf strEditData4.Length = 3 Then
                        txt_mobile_top.Text = strEditData4(0)
                        txt_mobile_middle.Text = strEditData4(1)
                        txt_mobile_bottom.Text = strEditData4(2)
                    End If
                    'MAIL
                    Dim strEditData5 As String() = mdl_Common.convertDBNull(dstData.Tables(0).Rows(0).Item("MAIL")).Split("@"c)
                    If strEditData5.Length = 1 Then
                        txt_mail_top.Text = strEditData5(0)
                    ElseIf strEditData5.Length = 2 Then
                        txt_mail_top.Text = strEditData5(0)
                        txt_mail_bottom.Text = strEditData5(1)
                    End If
                End If
            End If


        Catch ex As System.Exception
            ' A failure while loading, including a failing subcontractor lookup, ends the process
            ' after logging, so the form is never shown half-filled.
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            '異常発生時はシステムを終了する
            End
        End Try

    End Sub


    '---------------------------------------
    '5.コマンドボタン


    '6.テキストボックス
    '7.フォームコントロール

End Class
