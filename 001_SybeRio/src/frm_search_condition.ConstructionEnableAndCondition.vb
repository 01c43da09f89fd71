' Builds part of the search form's construction-information filter. One routine switches the
' enabled state of every control in one numbered construction row. The other routine reads the
' first construction criterion, if its checkbox is ticked. It turns that criterion into a display
' line and a SQL fragment through helper routines. It then appends both to the accumulated
' condition and SQL text boxes. Both routines end the application on any exception.
Option Strict On

Partial Public Class frm_search_condition

    ''' <summary>
    ''' 指定したNoの工事情報の項目をEnable
    ''' </summary>
    ''' <param name="itemNumber">工事情報項目NO</param>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Private Sub setConstructionItemEnable(ByVal itemNumber As Integer, ByVal value As Boolean)

        Try
            ' Only numbers 1 and below continue, so any higher row number leaves every control
            ' untouched.
            If (itemNumber > 1) Then
                Return
            End If

            '工事情報XXの項目をEnableとする
            'TextBox
            grp_construction.Controls.Item("txt_construction_name_" & CStr(itemNumber)).Enabled = value
            ' Each control is looked up by name as prefix plus number, for example
            ' txt_estimated_money_1. A missing name yields no control, so setting Enabled raises
            ' an exception and lands in the handler below.
            grp_construction.Controls.Item("txt_estimated_money_" & CStr(itemNumber)).Enabled = value
            grp_construction.Controls.Item("txt_contract_money_" & CStr(itemNumber)).Enabled = value

            '日付入力
            'CombBox
            grp_construction.Controls.Item("cmb_contract_year_" & CStr(itemNumber)).Enabled = value
            'Label
            grp_construction.Controls.Item("lbl_contract_year_" & CStr(itemNumber)).Enabled = value
            'CombBox
            grp_construction.Controls.Item("cmb_contract_month_" & CStr(itemNumber)).Enabled = value
            'Label
            grp_construction.Controls.Item("lbl_contract_month_" & CStr(itemNumber)).Enabled = value
            'CombBox
            grp_construction.Controls.Item("cmb_contract_day_" & CStr(itemNumber)).Enabled = value
            'Label
            grp_construction.Controls.Item("lbl_contract_day_" & CStr(itemNumber)).Enabled = value
            'CombBox
            grp_construction.Controls.Item("cmb_delivery_year_" & CStr(itemNumber)).Enabled = value
            'Label
            grp_construction.Controls.Item("lbl_delivery_year_" & CStr(itemNumber)).Enabled = value
            'CombBox
            grp_construction.Controls.Item("cmb_delivery_month_" & CStr(itemNumber)).Enabled = value
            'Label
            grp_construction.Controls.Item("lbl_delivery_month_" & CStr(itemNumber)).Enabled = value
            'CombBox
            grp_construction.Controls.Item("cmb_delivery_day_" & CStr(itemNumber)).Enabled = value
            'Label
            grp_construction.Controls.Item("lbl_delivery_day_" & CStr(itemNumber)).Enabled = value
            'CombBox
            grp_construction.Controls.Item("cmb_status_" & CStr(itemNumber)).Enabled = value
            'CombBox
            grp_construction.Controls.Item("cmb_estimator_" & CStr(itemNumber)).Enabled = value
            'CombBox
            grp_construction.Controls.Item("cmb_eigyo_tanto_" & CStr(itemNumber)).Enabled = value
            'CombBox
            grp_construction.Controls.Item("cmb_uke_tanto_" & CStr(itemNumber)).Enabled = value
            'CombBox
            grp_construction.Controls.Item("cmb_construction_form_" & CStr(itemNumber)).Enabled = value

        Catch ex As Exception
            '2010/06/01 ロギング処理追加
            'エラーログの書き出し
            Dim log As New clsLog
            ' The message and the stack trace are written together, separated by a line break.
            log.outErrLog(ex.Message + ControlChars.CrLf + ex.StackTrace)

            ' End stops the whole process after the dialog, so callers never regain control after
            ' a failure.
            ErrMsgDialog_2(getErrMsg("90001", ex))  '90001 = 予期せぬエラーが発生しました。
            'どの画面から発生した場合にも対応している必要があるため終了。
            End
        End Try

    End Sub

    ''' <summary>
    ''' 工事情報の検索条件をセット
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub setConstructionCondition()

        Try
            '工事情報追加用SQL文
            Dim construction_AddSql1 As String = ""
            ' The two SQL strings and the display text start empty and are passed to the helpers
            ' or filled in per case before they are appended.
            Dim construction_AddSql2 As String = ""
            Dim construction_AddText1 As String = ""

            If chk_construction1.Checked = True Then

                ' The offset makes index 1 map to case 0, index 3 map to case 2, and index 8 map
                ' to case 7. Index 0 becomes -1 and falls to Case Else. The helpers still receive
                ' the raw SelectedIndex.
                Select Case cmb_construction1.SelectedIndex - 1

                    '対象工事額
                    ' 2012/10/04 見積もり金額条件追加から>=に
                    Case 0, 1

                        setConstructionCondRange(cmb_construction1.SelectedIndex, construction_AddSql1, construction_AddSql2)
                        ' Money criteria show the entered amount text rather than a helper-built
                        ' string.
                        construction_AddText1 = "工事情報：【" & cmb_construction1.Text & "】" & txt_Construction_order_money_1.Text & ControlChars.CrLf

                        '工事情報設定値
                        '生年月日
                    Case 2, 7
                        setConstructionCondRange(cmb_construction1.SelectedIndex, construction_AddSql1, construction_AddSql2)
                        ' Indexes 3 and 8 display the birthday-style text box value.
                        construction_AddText1 = "工事情報：【" & cmb_construction1.Text & "】" & txt_Construction_birthday_1.Text & ControlChars.CrLf

                    Case Else

                        '工事情報の検索用文字列をセット
                        setConstructionCond(1, cmb_construction1.SelectedIndex, CStr(cmb_construction_Condition1.SelectedIndex), construction_AddSql1, construction_AddSql2)
                        ' Here the display line embeds construction_AddSql1 followed by the chosen
                        ' operator's text.
                        construction_AddText1 = "工事情報：【" & cmb_construction1.Text & "】" & construction_AddSql1 & cmb_construction_Condition1.Text & ControlChars.CrLf

                End Select

                ' InStr returns 0 when the line is absent, so an identical criterion is added only
                ' once. The SQL fragment is appended under the same test, which keeps both boxes
                ' in step.
                If InStr(txt_SearchCondition.Text, construction_AddText1) = 0 Then
                    txt_SearchCondition.Text = txt_SearchCondition.Text & construction_AddText1
                    txt_searchSQL.Text = txt_searchSQL.Text & construction_AddSql2 & ControlChars.CrLf
                End If

            End If

        Catch ex As Exception
            '2010/06/01 ロギング処理追加
            'エラーログの書き出し
            Dim log As New clsLog
            ' As in setConstructionItemEnable, the error is logged and shown, and then End
            ' terminates the application.
            log.outErrLog(ex.Message + ControlChars.CrLf + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))  '90001 = 予期せぬエラーが発生しました。
            'どの画面から発生した場合にも対応している必要があるため終了。
            End
        End Try

    End Sub

End Class
