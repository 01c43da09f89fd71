' Builds and validates up to four construction search-condition rows inside grp_construction, each
' row numbered 1 to 4 and made of a field choice, an operator combo and a value control found by
' name plus the row number. setConstructionitems is driven by the chosen field index (0 to 9): it
' refills the row's operator combo with operators that suit that field type, calls
' setConstructionItemVisible with False for the row, then moves one value control (or a
' year/month/day set of combos and labels) into the row's slot and primes it. checkConstruction
' later reads those same named controls for the same field index and returns the accumulated error
' text, where an empty string means the row passed. Both methods log any exception, show a dialog
' and end the application. The appliance checkbox handler enables the first appliance row's
' controls to match its checked state.
Partial Public Class frm_search_condition_backup

    Inherits System.Windows.Forms.Form

#Region "条件チェック外観用"

    ''' <summary>
    ''' Sets up one condition row for the field at selectindex: fields 0 and 5 to 7 get eight
    ''' text-match operators, 4 and 9 get equal/not-equal, 3 and 8 (dates) add before/after, and 1
    ''' and 2 (amounts) add at-least/at-most. Any other index leaves the operator combo empty and
    ''' shows no value control. Whenever a list is filled, its first operator is preselected.
    ''' </summary>
    Private Sub setConstructionitems(ByVal itemNumber As Integer, ByVal selectindex As Integer)
        Try
            ' Vertical offset for the row: each row sits 20 pixels below the previous one, so row
            ' 3 gives 40 and its controls land at Y = 16 + 40 = 56. An itemNumber outside 1 to 4
            ' leaves offSet at 0, placing the controls on row 1's line.
            Dim offSet As Integer
            If itemNumber = 1 Then
                offSet = 0
            ElseIf itemNumber = 2 Then
                offSet = 20
            ElseIf itemNumber = 3 Then
                offSet = 40
            ElseIf itemNumber = 4 Then
                offSet = 60
            End If
            ' The combo is found by name, so the control names must end in the bare row number
            ' (cmb_construction_Condition1 to 4); a name that is not found gives Nothing, and the
            ' next line then throws into the Catch.
            Dim cmb_construction_Condition As ComboBox = grp_construction.Controls("cmb_construction_Condition" & itemNumber)
            ' Clearing first stops operators from a previously chosen field from piling up when
            ' the field is changed again.
            cmb_construction_Condition.Items.Clear()
            If selectindex = 0 _
             Or selectindex = 5 _
             Or selectindex = 6 _
             Or selectindex = 7 Then

                cmb_construction_Condition.Items.Add("を含む")
                cmb_construction_Condition.Items.Add("を含まない")
                cmb_construction_Condition.Items.Add("である")
                cmb_construction_Condition.Items.Add("でない")
                cmb_construction_Condition.Items.Add("で始まる")
                cmb_construction_Condition.Items.Add("で始まらない")
                cmb_construction_Condition.Items.Add("で終わる")
                cmb_construction_Condition.Items.Add("で終わらない")
                cmb_construction_Condition.SelectedIndex = 0
            ElseIf selectindex = 4 _
             Or selectindex = 9 Then

                cmb_construction_Condition.Items.Add("である")
                cmb_construction_Condition.Items.Add("でない")
                cmb_construction_Condition.SelectedIndex = 0

            ElseIf selectindex = 3 _
                Or selectindex = 8 Then

                ' Order matters here: checkConstruction treats SelectedIndex 0 and 1 (equal / not
                ' equal) as the only operators allowed with a partly filled date, so indexes 2 and
                ' 3 must stay the before/after operators.
                cmb_construction_Condition.Items.Add("である")
                cmb_construction_Condition.Items.Add("でない")
                cmb_construction_Condition.Items.Add("より前")
                cmb_construction_Condition.Items.Add("より後")
                cmb_construction_Condition.SelectedIndex = 0

            ElseIf selectindex = 1 _
             Or selectindex = 2 Then

                cmb_construction_Condition.Items.Add("以上")
                cmb_construction_Condition.Items.Add("以下")
                cmb_construction_Condition.Items.Add("である")
                cmb_construction_Condition.Items.Add("でない")
                cmb_construction_Condition.SelectedIndex = 0

            End If
            ' Called with False for the row before any value control is positioned and shown, so
            ' the row is reset before the branch below picks the control for this field.
            Call setConstructionItemVisible(itemNumber, False)

            ' Every value control is moved to X = 126 on the row's line; the date fields then lay
            ' out year combo, label, month combo, label, day combo and label at X 126, 174, 190,
            ' 230, 247 and 288.
            Dim tPoint As New Point
            If selectindex = 0 Then
                tPoint.X = 126
                tPoint.Y = 16 + offSet
                grp_construction.Controls("txt_construction_name_" & itemNumber).Location = tPoint
                ' Non-date value controls start empty, so checkConstruction reports them as not
                ' entered until the user types or picks something.
                grp_construction.Controls("txt_construction_name_" & itemNumber).Text = ""
                grp_construction.Controls("txt_construction_name_" & itemNumber).Visible = True
            ElseIf selectindex = 1 Then
                tPoint.X = 126
                tPoint.Y = 16 + offSet
                grp_construction.Controls("txt_estimated_money_" & itemNumber).Location = tPoint
                grp_construction.Controls("txt_estimated_money_" & itemNumber).Text = ""
                grp_construction.Controls("txt_estimated_money_" & itemNumber).Visible = True
            ElseIf selectindex = 2 Then
                tPoint.X = 126
                tPoint.Y = 16 + offSet
                grp_construction.Controls("txt_contract_money_" & itemNumber).Location = tPoint
                grp_construction.Controls("txt_contract_money_" & itemNumber).Text = ""
                grp_construction.Controls("txt_contract_money_" & itemNumber).Visible = True
            ElseIf selectindex = 3 Then

                tPoint.X = 126
                tPoint.Y = 16 + offSet
                grp_construction.Controls("cmb_contract_year_" & itemNumber).Location = tPoint
                ' Date fields default to today's date, with the year as the plain four-digit
                ' number.
                grp_construction.Controls("cmb_contract_year_" & itemNumber).Text = Now.Year
                grp_construction.Controls("cmb_contract_year_" & itemNumber).Visible = True

                tPoint.X = 174
                tPoint.Y = 16 + offSet
                grp_construction.Controls("lbl_contract_year_" & itemNumber).Location = tPoint
                grp_construction.Controls("lbl_contract_year_" & itemNumber).Visible = True

                tPoint.X = 190
                tPoint.Y = 16 + offSet
                grp_construction.Controls("cmb_contract_month_" & itemNumber).Location = tPoint
                ' The month is zero-padded to two characters: March gives "03", while November
                ' stays 11. The day combo below follows the same rule.
                grp_construction.Controls("cmb_contract_month_" & itemNumber).Text = IIf(Now.Month < 10, "0" & Now.Month, Now.Month)
                grp_construction.Controls("cmb_contract_month_" & itemNumber).Visible = True

                tPoint.X = 230
                tPoint.Y = 16 + offSet
                grp_construction.Controls("lbl_contract_month_" & itemNumber).Location = tPoint
                grp_construction.Controls("lbl_contract_month_" & itemNumber).Visible = True

                tPoint.X = 247
                tPoint.Y = 16 + offSet
                grp_construction.Controls("cmb_contract_day_" & itemNumber).Location = tPoint
                grp_construction.Controls("cmb_contract_day_" & itemNumber).Text = IIf(Now.Day < 10, "0" & Now.Day, Now.Day)
                grp_construction.Controls("cmb_contract_day_" & itemNumber).Visible = True

                tPoint.X = 288
                tPoint.Y = 16 + offSet
                grp_construction.Controls("lbl_contract_day_" & itemNumber).Location = tPoint
                grp_construction.Controls("lbl_contract_day_" & itemNumber).Visible = True
            ElseIf selectindex = 4 Then
                tPoint.X = 126
                tPoint.Y = 16 + offSet
                grp_construction.Controls("cmb_status_" & itemNumber).Location = tPoint
                grp_construction.Controls("cmb_status_" & itemNumber).Text = ""
                grp_construction.Controls("cmb_status_" & itemNumber).Visible = True
            ElseIf selectindex = 5 Then

                tPoint.X = 126
                tPoint.Y = 16 + offSet
                grp_construction.Controls("cmb_estimator_" & itemNumber).Location = tPoint
                grp_construction.Controls("cmb_estimator_" & itemNumber).Text = ""
                grp_construction.Controls("cmb_estimator_" & itemNumber).Visible = True
            ElseIf selectindex = 6 Then

                tPoint.X = 126
                tPoint.Y = 16 + offSet
                grp_construction.Controls("cmb_eigyo_tanto_" & itemNumber).Location = tPoint
                grp_construction.Controls("cmb_eigyo_tanto_" & itemNumber).Text = ""
                grp_construction.Controls("cmb_eigyo_tanto_" & itemNumber).Visible = True
            ElseIf selectindex = 7 Then

                tPoint.X = 126
                tPoint.Y = 16 + offSet
                grp_construction.Controls("cmb_uke_tanto_" & itemNumber).Location = tPoint
                grp_construction.Controls("cmb_uke_tanto_" & itemNumber).Text = ""
                grp_construction.Controls("cmb_uke_tanto_" & itemNumber).Visible = True
            ElseIf selectindex = 8 Then

                tPoint.X = 126
                tPoint.Y = 16 + offSet
                grp_construction.Controls("cmb_delivery_year_" & itemNumber).Location = tPoint
                ' Same layout and today-defaults as the contract date branch, applied to the
                ' delivery date controls.
                grp_construction.Controls("cmb_delivery_year_" & itemNumber).Text = Now.Year
                grp_construction.Controls("cmb_delivery_year_" & itemNumber).Visible = True

                tPoint.X = 174
                tPoint.Y = 16 + offSet
                grp_construction.Controls("lbl_delivery_year_" & itemNumber).Location = tPoint
                grp_construction.Controls("lbl_delivery_year_" & itemNumber).Visible = True

                tPoint.X = 190
                tPoint.Y = 16 + offSet
                grp_construction.Controls("cmb_delivery_month_" & itemNumber).Location = tPoint
                grp_construction.Controls("cmb_delivery_month_" & itemNumber).Text = IIf(Now.Month < 10, "0" & Now.Month, Now.Month)
                grp_construction.Controls("cmb_delivery_month_" & itemNumber).Visible = True

                tPoint.X = 230
                tPoint.Y = 16 + offSet
                grp_construction.Controls("lbl_delivery_month_" & itemNumber).Location = tPoint
                grp_construction.Controls("lbl_delivery_month_" & itemNumber).Visible = True

                tPoint.X = 247
                tPoint.Y = 16 + offSet
                grp_construction.Controls("cmb_delivery_day_" & itemNumber).Location = tPoint
                grp_construction.Controls("cmb_delivery_day_" & itemNumber).Text = IIf(Now.Day < 10, "0" & Now.Day, Now.Day)
                grp_construction.Controls("cmb_delivery_day_" & itemNumber).Visible = True

                tPoint.X = 288
                tPoint.Y = 16 + offSet
                grp_construction.Controls("lbl_delivery_day_" & itemNumber).Location = tPoint
                grp_construction.Controls("lbl_delivery_day_" & itemNumber).Visible = True
            ElseIf selectindex = 9 Then

                tPoint.X = 126
                tPoint.Y = 16 + offSet
                grp_construction.Controls("cmb_construction_form_" & itemNumber).Location = tPoint
                grp_construction.Controls("cmb_construction_form_" & itemNumber).Text = ""
                grp_construction.Controls("cmb_construction_form_" & itemNumber).Visible = True
            End If
        Catch ex As Exception
            ' Any failure is written to the error log with its stack trace and shown with message
            ' code 90001, and then End terminates the whole application instead of returning to
            ' the caller.
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
    ''' <summary>
    ''' Validates one row for the field at selectindex and returns every message joined with line
    ''' breaks; an empty result means the row is valid, and an index outside 0 to 9 also returns
    ''' empty. It must be given the same itemNumber and selectindex that setConstructionitems used,
    ''' because it reads the controls that call showed.
    ''' </summary>
    Private Function checkConstruction(ByVal itemNumber As Integer, ByVal selectindex As Integer) As String
        Try
            Dim errMsg As String = ""
            If selectindex = 0 Then
                If grp_construction.Controls("txt_construction_name_" & itemNumber).Text = "" Then
                    errMsg += "工事名が入力されていません。" + vbCrLf
                End If
            ElseIf selectindex = 1 Then
                If grp_construction.Controls("txt_estimated_money_" & itemNumber).Text = "" Then
                    errMsg += "見積金額が入力されていません。" + vbCrLf
                Else
                    ' The estimated amount is checked with checkSuuji and the contract amount
                    ' below with isNumericWithMinus; for both, a nonzero result counts as invalid.
                    If checkSuuji(grp_construction.Controls("txt_estimated_money_" & itemNumber).Text) <> 0 Then
                        errMsg += "見積金額は半角数字のみ入力可能です。" & vbCrLf
                    End If
                End If
            ElseIf selectindex = 2 Then
                If grp_construction.Controls("txt_contract_money_" & itemNumber).Text = "" Then
                    errMsg += "受注金額が入力されていません。" + vbCrLf
                Else
                    If isNumericWithMinus(grp_construction.Controls("txt_contract_money_" & itemNumber).Text) <> 0 Then
                        errMsg += "受注金額は半角数字のみ入力可能です。" + vbCrLf
                    End If

                End If
            ElseIf selectindex = 3 Then
                ' Contract date rules: when all three parts are filled, they must pass checkDate;
                ' when all three are empty, that is an error; a partial date is judged by which
                ' parts are present.
                If grp_construction.Controls("cmb_contract_year_" & itemNumber).Text <> "" _
                   And grp_construction.Controls("cmb_contract_month_" & itemNumber).Text <> "" _
                   And grp_construction.Controls("cmb_contract_day_" & itemNumber).Text <> "" Then
                    If checkDate(grp_construction.Controls("cmb_contract_year_" & itemNumber).Text, grp_construction.Controls("cmb_contract_month_" & itemNumber).Text, grp_construction.Controls("cmb_contract_day_" & itemNumber).Text) <> 0 Then
                        errMsg += "受注日が正しくありません。" + vbCrLf
                    End If
                ElseIf grp_construction.Controls("cmb_contract_year_" & itemNumber).Text = "" _
                    And grp_construction.Controls("cmb_contract_month_" & itemNumber).Text = "" _
                    And grp_construction.Controls("cmb_contract_day_" & itemNumber).Text = "" Then
                    errMsg += "受注日が正しくありません。" & vbCrLf
                Else
                    ' Year and day without a month are always rejected, whatever operator is
                    ' chosen.
                    If grp_construction.Controls("cmb_contract_year_" & itemNumber).Text <> "" _
                       And grp_construction.Controls("cmb_contract_day_" & itemNumber).Text <> "" Then
                        errMsg += "受注日が正しくありません。" + vbCrLf
                    ElseIf grp_construction.Controls("cmb_contract_month_" & itemNumber).Text <> "" _
                       And grp_construction.Controls("cmb_contract_day_" & itemNumber).Text <> "" Then
                        ' Month and day without a year pass only with operator index 0 or 1 (equal
                        ' / not equal); before/after (2 or 3) needs a full date. Example: month
                        ' 04, day 10, blank year and operator index 2 adds the error.
                        If CType(grp_construction.Controls("cmb_construction_Condition" & itemNumber), ComboBox).SelectedIndex > 1 Then
                            errMsg += "受注日が正しくありません。" + vbCrLf
                        End If
                    ElseIf grp_construction.Controls("cmb_contract_year_" & itemNumber).Text = "" _
                       And grp_construction.Controls("cmb_contract_day_" & itemNumber).Text = "" Then
                        ' Month alone follows the same operator rule as month plus day.
                        If CType(grp_construction.Controls("cmb_construction_Condition" & itemNumber), ComboBox).SelectedIndex > 1 Then
                            errMsg += "受注日が正しくありません。" + vbCrLf
                        End If
                    Else
                        ' The remaining cases are year alone, day alone, or year plus month. Only
                        ' day alone is tested here, and it is rejected for operator index 2 or 3,
                        ' so year alone and year plus month pass with any operator.
                        If grp_construction.Controls("cmb_contract_year_" & itemNumber).Text = "" _
                           And grp_construction.Controls("cmb_contract_month_" & itemNumber).Text = "" Then
                            If CType(grp_construction.Controls("cmb_construction_Condition" & itemNumber), ComboBox).SelectedIndex > 1 Then
                                errMsg += "受注日が正しくありません。" + vbCrLf
                            End If
                        End If
                    End If
                End If
            ElseIf selectindex = 4 Then

                ' The selection fields (4 to 7 and 9) only require a non-empty Text; the value
                ' itself is not compared with the combo's items.
                If grp_construction.Controls("cmb_status_" & itemNumber).Text = "" Then
                    errMsg += "ステータスが入力されていません。" + vbCrLf
                End If
            ElseIf selectindex = 5 Then

                If grp_construction.Controls("cmb_estimator_" & itemNumber).Text = "" Then
                    errMsg += "見積担当者が入力されていません。" + vbCrLf
                End If
            ElseIf selectindex = 6 Then

                If grp_construction.Controls("cmb_eigyo_tanto_" & itemNumber).Text = "" Then
                    errMsg += "営業担当者が入力されていません。" + vbCrLf
                End If
            ElseIf selectindex = 7 Then

                If grp_construction.Controls("cmb_uke_tanto_" & itemNumber).Text = "" Then
                    errMsg += "受付担当者が入力されていません。" + vbCrLf
                End If
            ElseIf selectindex = 8 Then

                ' The delivery date follows exactly the same rules as the contract date above,
                ' with its own controls and message.
                If grp_construction.Controls("cmb_delivery_year_" & itemNumber).Text <> "" _
                    And grp_construction.Controls("cmb_delivery_month_" & itemNumber).Text <> "" _
                    And grp_construction.Controls("cmb_delivery_day_" & itemNumber).Text <> "" Then
                    If checkDate(grp_construction.Controls("cmb_delivery_year_" & itemNumber).Text, grp_construction.Controls("cmb_delivery_month_" & itemNumber).Text, grp_construction.Controls("cmb_delivery_day_" & itemNumber).Text) <> 0 Then
                        errMsg += "引渡完了日が正しくありません。" + vbCrLf
                    End If
                ElseIf grp_construction.Controls("cmb_delivery_year_" & itemNumber).Text = "" _
                   And grp_construction.Controls("cmb_delivery_month_" & itemNumber).Text = "" _
                   And grp_construction.Controls("cmb_delivery_day_" & itemNumber).Text = "" Then
                    errMsg += "引渡完了日が正しくありません。" & vbCrLf
                Else
                    If grp_construction.Controls("cmb_delivery_year_" & itemNumber).Text <> "" _
                       And grp_construction.Controls("cmb_delivery_day_" & itemNumber).Text <> "" Then
                        errMsg += "引渡完了日が正しくありません。" + vbCrLf
                    ElseIf grp_construction.Controls("cmb_delivery_month_" & itemNumber).Text <> "" _
                       And grp_construction.Controls("cmb_delivery_day_" & itemNumber).Text <> "" Then
                        If CType(grp_construction.Controls("cmb_construction_Condition" & itemNumber), ComboBox).SelectedIndex > 1 Then
                            errMsg += "引渡完了日が正しくありません。" + vbCrLf
                        End If
                    ElseIf grp_construction.Controls("cmb_delivery_year_" & itemNumber).Text = "" _
                       And grp_construction.Controls("cmb_delivery_day_" & itemNumber).Text = "" Then
                        If CType(grp_construction.Controls("cmb_construction_Condition" & itemNumber), ComboBox).SelectedIndex > 1 Then
                            errMsg += "引渡完了日が正しくありません。" + vbCrLf
                        End If
                    Else
                        If grp_construction.Controls("cmb_delivery_year_" & itemNumber).Text = "" _
                           And grp_construction.Controls("cmb_delivery_month_" & itemNumber).Text = "" Then
                            If CType(grp_construction.Controls("cmb_construction_Condition" & itemNumber), ComboBox).SelectedIndex > 1 Then
                                errMsg += "引渡完了日が正しくありません。" + vbCrLf
                            End If
                        End If
                    End If
                End If
            ElseIf selectindex = 9 Then

                If grp_construction.Controls("cmb_construction_form_" & itemNumber).Text = "" Then
                    errMsg += "工事形態が入力されていません。" + vbCrLf
                End If
            End If
            ' Assigning to the function name sets the return value; after an exception this line
            ' is never reached, because the Catch ends the application.
            checkConstruction = errMsg
        Catch ex As Exception
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Function
#End Region

#Region "条件クリック"

#Region "機器"

    ''' <summary>
    ''' Turns the first appliance row on or off with its checkbox: its value combo and operator
    ''' combo are enabled only while the box is checked.
    ''' </summary>
    Private Sub chk_appliance1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_appliance1.CheckedChanged
        cmb_appliance1.Enabled = chk_appliance1.Checked
        cmb_appliance_Condition1.Enabled = chk_appliance1.Checked
        ' setApplianceItemEnable also receives row number 1 and the same checked state, keeping it
        ' in step with the two combos above.
        Call setApplianceItemEnable(1, chk_appliance1.Checked)
    End Sub

#End Region

#End Region

End Class
