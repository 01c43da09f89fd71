''' <summary>
''' Collects options for writing the records in dt_cus to a file chosen in a save dialog. The caller
''' sets dt_cus, sort_key_list and str_Kensaku before showing the form, because the output step
''' passes all three to clsOutput_Business.outputBusinesslist. A memo checkbox enables two radio
''' buttons. Choosing the date radio button enables From/To year, month and day combo boxes, whose
''' values become an INPUT_DATE range condition plus readable text appended to str_Kensaku.
''' Exceptions in loading or output are logged, shown, and then end the whole application.
''' </summary>
Public Class frm_output_list

    Public dt_cus As DataTable
    Public sort_key_list As ArrayList
    ''' <summary>
    ''' The date-range description is appended to whatever text the caller put here, with no
    ''' separator added.
    ''' </summary>
    Public str_Kensaku As String

    Private Sub frm_output_list_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            cmb_date1_year.Items.Clear()
            cmb_date2_year.Items.Clear()
            ' Years run downward, so index 0 holds Now.Year + ADD_YEAR. If START_YEAR is above
            ' that bound, nothing is added, and setting SelectedIndex to 0 throws into the Catch.
            For i As Integer = Now.Year + ADD_YEAR To START_YEAR Step -1

                cmb_date1_year.Items.Add(i)
                cmb_date2_year.Items.Add(i)

            Next

            cmb_date1_year.SelectedIndex = 0
            cmb_date2_year.SelectedIndex = 0


            ' Overrides the top entry just selected, so both boxes open on the current year.
            cmb_date1_year.Text = Now.Year
            cmb_date2_year.Text = Now.Year

            '////月情報を取得
            Dim cmb_date1_month_Len As Integer = Now.Month

            ' Pads single-digit months to two characters, e.g. month 3 becomes "03", so the text
            ' used later in the INPUT_DATE literal has a fixed width.
            If cmb_date1_month_Len.ToString.Length = 1 Then

                cmb_date1_month.Text = "0" & Now.Month
                cmb_date2_month.Text = "0" & Now.Month

            Else

                cmb_date1_month.Text = Now.Month
                cmb_date2_month.Text = Now.Month

            End If

            '////日情報を取得
            Dim cmb_date1_day_Len As Integer = Now.Day

            ' Same two-digit padding for the day, e.g. day 7 becomes "07".
            If cmb_date1_day_Len.ToString.Length = 1 Then

                cmb_date1_day.Text = "0" & Now.Day
                cmb_date2_day.Text = "0" & Now.Day

            Else

                cmb_date1_day.Text = Now.Day
                cmb_date2_day.Text = Now.Day

            End If

            '////ラジオボタン設定
            rb_all.Enabled = False
            ' The radio buttons stay disabled until the memo checkbox is ticked, and the date
            ' combos stay disabled until the date radio button is chosen.
            rb_date.Enabled = False

            '////コンボボックス設定
            cmb_date1_year.Enabled = False
            cmb_date1_month.Enabled = False
            cmb_date1_day.Enabled = False
            cmb_date2_year.Enabled = False
            cmb_date2_month.Enabled = False
            cmb_date2_day.Enabled = False

        Catch ex As Exception

            '////エラーログ出力
            Dim sysLog As clsLog = New clsLog
            sysLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ' The End statement after the message terminates the application, not just this form.
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try

    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click

        Me.Close()

    End Sub

    Private Sub cb_memo_ari_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_memo_ari.CheckedChanged

        ' Only the radio buttons follow the checkbox; the enabled state of the date combos is left
        ' as it was.
        If cb_memo_ari.Checked = True Then

            rb_all.Enabled = True
            rb_date.Enabled = True

        Else

            rb_all.Enabled = False
            rb_date.Enabled = False

        End If

    End Sub

    Private Sub rb_all_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_all.CheckedChanged

        cmb_date1_year.Enabled = False
        cmb_date1_month.Enabled = False
        cmb_date1_day.Enabled = False
        cmb_date2_year.Enabled = False
        cmb_date2_month.Enabled = False
        cmb_date2_day.Enabled = False

    End Sub

    Private Sub rb_date_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_date.CheckedChanged

        cmb_date1_year.Enabled = True
        cmb_date1_month.Enabled = True
        cmb_date1_day.Enabled = True
        cmb_date2_year.Enabled = True
        cmb_date2_month.Enabled = True
        cmb_date2_day.Enabled = True

    End Sub

    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click

        Try

            '************************************************************************
            '* 処理名  ：必須・文字数チェック
            '************************************************************************
            Dim ErrMessage As String
            ErrMessage = ""

            '////チェックスタート
            '★商談メモ日付チェック
            If cb_memo_ari.Checked = True Then

                If rb_date.Checked = True Then

                    ' Adds the missing-date message only when all six fields are empty. Both
                    ' ranges are still passed to checkDate afterwards.
                    If cmb_date1_year.Text = "" And cmb_date1_month.Text = "" And cmb_date1_day.Text = "" Then

                        If cmb_date2_year.Text = "" And cmb_date2_month.Text = "" And cmb_date2_day.Text = "" Then

                            ErrMessage = ErrMessage & "日付を入力してください。" & vbCrLf

                        End If

                    End If

                    ' Any nonzero result from checkDate counts as an invalid date.
                    If checkDate(cmb_date1_year.Text, cmb_date1_month.Text, cmb_date1_day.Text) <> 0 Then

                        ErrMessage = ErrMessage & "日付（From）が正しくありません。" & vbCrLf

                    End If

                    If checkDate(cmb_date2_year.Text, cmb_date2_month.Text, cmb_date2_day.Text) <> 0 Then

                        ErrMessage = ErrMessage & "日付（To）が正しくありません。" & vbCrLf

                    End If

                End If

            End If

            ' All messages are gathered first, so the user sees every problem in one dialog.
            If ErrMessage <> "" Then

                ErrMsgDialog(ErrMessage)

            Else

                '////出力処理
                Dim outputBusiness As New clsOutput_Business
                ' Cancelling either this confirmation or the save dialog does nothing and leaves
                ' the form open.
                If MsgBox("この操作は記録されます。", MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation, "帳票出力") = MsgBoxResult.Ok Then

                    If SaveFDlg.ShowDialog = Windows.Forms.DialogResult.OK Then

                        If SaveFDlg.FileName <> "" Then

                            Dim intret As Integer = 0

                            Dim new_memo_str As String = ""
                            Dim Datestr_From As String = ""
                            Dim Datestr_To As String = ""

                            If cb_memo_ari.Checked = True Then

                                If rb_date.Checked = True Then

                                    ' Only the year is tested for emptiness, and month and day are
                                    ' used as typed. For year Y, month 03 and day 07 this adds "
                                    ' AND INPUT_DATE >= 'Y/03/07'".
                                    If cmb_date1_year.Text <> "" Then

                                        new_memo_str = new_memo_str & " AND INPUT_DATE >= '" & cmb_date1_year.Text & "/" & cmb_date1_month.Text & "/" & cmb_date1_day.Text & "'"

                                        Datestr_From = cmb_date1_year.Text & "年" & cmb_date1_month.Text & "月" & cmb_date1_day.Text & "日"

                                    End If

                                    If cmb_date2_year.Text <> "" Then

                                        new_memo_str = new_memo_str & " AND INPUT_DATE <= '" & cmb_date2_year.Text & "/" & cmb_date2_month.Text & "/" & cmb_date2_day.Text & "'"

                                        Datestr_To = cmb_date2_year.Text & "年" & cmb_date2_month.Text & "月" & cmb_date2_day.Text & "日"

                                    End If

                                    ' Appended even if one side was left empty, so the text can
                                    ' show only one end of the range around "～".
                                    str_Kensaku = str_Kensaku & "商談メモ検索条件：商談メモ日付が" & Datestr_From & "～" & Datestr_To

                                End If

                            End If


                            ' new_memo_str is empty unless the date option is chosen. The checkbox
                            ' state is passed separately, so choosing "all" still sends True with
                            ' no date condition.
                            intret = outputBusiness.outputBusinesslist(dt_cus, SaveFDlg.FileName, str_Kensaku, cb_memo_ari.Checked, new_memo_str, sort_key_list)


                            ' A return value of 0 means success, and anything else is reported as
                            ' a failure.
                            If intret = 0 Then

                                MsgBox("ファイルの出力が完了しました。", MsgBoxStyle.Information, "帳票出力完了")

                            Else

                                MsgBox("ファイルの出力に失敗しました。", MsgBoxStyle.Information, "帳票出力失敗")
                            End If

                            ' The operation is logged whether the output succeeded or failed, and
                            ' then the form closes.
                            outLog(LOGIN_ID, "帳票出力", "営業検索結果帳票出力")

                            Me.Close()

                        Else
                            MsgBox("ファイルを選択してください。", MsgBoxStyle.Exclamation, "帳票出力")
                        End If

                    End If

                End If


            End If

        Catch ex As Exception

            '////エラーログ出力
            Dim sysLog As clsLog = New clsLog
            sysLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try

    End Sub
End Class
