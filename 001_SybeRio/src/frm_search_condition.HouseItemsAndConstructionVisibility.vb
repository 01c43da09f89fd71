' Drives the house and construction parts of the search-condition form, where each search row is a
' set of controls found in grp_house or grp_construction by a base name plus the row number. When
' a house field is picked, setHouseitems fills that row's operator combo and empties and places
' the matching input. For the building-year field it also opens a range dialog and copies its year
' and condition picks into the combos numbered 31 and 32. checkHouse later reads the same named
' inputs and returns message text for empty or malformed values. The construction checkbox and
' field combo pass their state on to setConstructionItemEnable and setConstructionitems, while
' setConstructionItemVisible shows or hides a row's whole input set. Each method here that catches
' an exception logs it, shows message 90001 and ends the application.
Partial Public Class frm_search_condition

    ''' <summary>
    ''' Rebuilds row itemNumber of the house group for search field selectindex: refills the
    ''' operator combo, then empties, positions and shows the field's input. For the building-year
    ''' field (10) it also runs the range dialog straight away. Field numbers 0 to 15 match the
    ''' branches below; any other value still hides the inputs but leaves the operator combo empty
    ''' with no selection and shows no input.
    ''' </summary>
    Private Sub setHouseitems(ByVal itemNumber As Integer, ByVal selectindex As Integer)

        Try
            ' Only row 1 is handled; any larger row number returns with nothing changed.
            If 1 < itemNumber Then
                Exit Sub
            End If

            Dim cmb_temp As ComboBox
            Dim y As Integer
            Dim pos As New Point

            '項目のy座標を決定する
            If (itemNumber = 1) Then
                y = 0
            ElseIf (itemNumber = 2) Then
                y = 20
            ElseIf (itemNumber = 3) Then
                y = 40
            ElseIf (itemNumber = 4) Then
                y = 60
            ElseIf (itemNumber = 5) Then
                y = 80
            ElseIf (itemNumber = 6) Then
                y = 100
            End If

            ' The row's operator combo, found by name. The control collection's string lookup
            ' returns Nothing for an unknown name, which would raise an exception on the next line
            ' and land in the Catch.
            cmb_temp = CType(grp_house.Controls("cmb_House_Condition" & itemNumber), ComboBox)


            ' Cleared first so that switching fields never leaves operators from the previous
            ' field in the list.
            cmb_temp.Items.Clear()

            ' Free-text fields get all eight string operators, number-like text fields five, coded
            ' choices only equal and not equal, the year adds before and after, and the numeric
            ' fields start with at least and at most. SelectedIndex reports an operator's position
            ' in this list, so reordering the Add calls changes which index each operator has.
            If selectindex = 0 _
                Or selectindex = 2 _
                Or selectindex = 3 _
                Or selectindex = 8 _
                Or selectindex = 15 Then
                '物件名・物件住所１・物件住所２・ハウスメーカー・物件共通IDの場合
                cmb_temp.Items.Add("を含む")
                cmb_temp.Items.Add("を含まない")
                cmb_temp.Items.Add("に等しい")
                cmb_temp.Items.Add("に等しくない")
                cmb_temp.Items.Add("で始まる")
                cmb_temp.Items.Add("で始まらない")
                cmb_temp.Items.Add("で終わる")
                cmb_temp.Items.Add("で終わらない")
                ' Preselecting the first item means a row always carries an operator once its list
                ' is filled.
                cmb_temp.SelectedIndex = 0
            ElseIf selectindex = 1 _
                Or selectindex = 4 _
                Or selectindex = 5 Then
                '郵便番号・電話番号・FAXの場合
                cmb_temp.Items.Add("を含む")
                cmb_temp.Items.Add("を含まない")
                cmb_temp.Items.Add("に等しい")
                cmb_temp.Items.Add("に等しくない")
                cmb_temp.Items.Add("で始まる")
                cmb_temp.SelectedIndex = 0
            ElseIf selectindex = 6 _
                Or selectindex = 7 _
                Or selectindex = 9 _
                Or selectindex = 11 Then
                '所有形態・建物種類・建物構造・間取りの場合
                cmb_temp.Items.Add("に等しい")
                cmb_temp.Items.Add("に等しくない")
                cmb_temp.SelectedIndex = 0
            ElseIf selectindex = 10 Then
                '築年度の場合
                cmb_temp.Items.Add("に等しい")
                cmb_temp.Items.Add("に等しくない")
                '2009/03/04 追加
                cmb_temp.Items.Add("より前")
                cmb_temp.Items.Add("より後")
                cmb_temp.SelectedIndex = 0
            ElseIf selectindex = 12 _
                Or selectindex = 13 _
                Or selectindex = 14 Then
                '土地面積・建物面積・駐車場台数の場合
                cmb_temp.Items.Add("以上")
                cmb_temp.Items.Add("以下")
                '2009/03/04 追加
                cmb_temp.Items.Add("に等しい")
                cmb_temp.Items.Add("に等しくない")
                cmb_temp.SelectedIndex = 0
            End If


            ''新規コンボボックスを表示する
            grp_house.Controls("cmb_house_Condition" & itemNumber).Visible = True


            ' The dialog is only shown for building year (10). For the other fields it is created
            ' and disposed unused.
            Dim dialog As New frm_search_condition_range

            '入力項目を全て非表示にする
            setHouseItemVisible(itemNumber, False)

            ' Every input starts at X = 126 on the row's line. Clearing Text drops any value typed
            ' in for the previous field.
            If selectindex = 0 Then
                '物件名の場合
                pos.X = 126
                pos.Y = 16 + y
                grp_house.Controls("txt_house_name_" & itemNumber).Location = pos
                grp_house.Controls("txt_house_name_" & itemNumber).Text = ""
                grp_house.Controls("txt_house_name_" & itemNumber).Visible = True
            ElseIf selectindex = 1 Then
                '郵便番号の場合
                pos.X = 126
                pos.Y = 16 + y
                grp_house.Controls("txt_house_zip_top_" & itemNumber).Location = pos
                grp_house.Controls("txt_house_zip_top_" & itemNumber).Text = ""
                grp_house.Controls("txt_house_zip_top_" & itemNumber).Visible = True
            ElseIf selectindex = 2 Then
                '物件住所１の場合
                pos.X = 126
                pos.Y = 16 + y
                grp_house.Controls("txt_house_address1_" & itemNumber).Location = pos
                grp_house.Controls("txt_house_address1_" & itemNumber).Text = ""
                grp_house.Controls("txt_house_address1_" & itemNumber).Visible = True
            ElseIf selectindex = 3 Then
                '物件住所２の場合
                pos.X = 126
                pos.Y = 16 + y
                grp_house.Controls("txt_house_address2_" & itemNumber).Location = pos
                grp_house.Controls("txt_house_address2_" & itemNumber).Text = ""
                grp_house.Controls("txt_house_address2_" & itemNumber).Visible = True
            ElseIf selectindex = 4 Then
                '電話番号の場合
                pos.X = 126
                pos.Y = 16 + y
                grp_house.Controls("txt_house_phone_top_" & itemNumber).Location = pos
                grp_house.Controls("txt_house_phone_top_" & itemNumber).Text = ""
                grp_house.Controls("txt_house_phone_top_" & itemNumber).Visible = True
            ElseIf selectindex = 5 Then
                'FAXの場合
                pos.X = 126
                pos.Y = 16 + y
                grp_house.Controls("txt_house_fax_top_" & itemNumber).Location = pos
                grp_house.Controls("txt_house_fax_top_" & itemNumber).Text = ""
                grp_house.Controls("txt_house_fax_top_" & itemNumber).Visible = True
            ElseIf selectindex = 6 Then
                '所有形態の場合
                pos.X = 126
                pos.Y = 16 + y
                grp_house.Controls("cmb_house_Possession_" & itemNumber).Location = pos
                grp_house.Controls("cmb_house_Possession_" & itemNumber).Text = ""
                grp_house.Controls("cmb_house_Possession_" & itemNumber).Visible = True
            ElseIf selectindex = 7 Then
                '建物種類の場合
                pos.X = 126
                pos.Y = 16 + y
                grp_house.Controls("cmb_house_building_type_" & itemNumber).Location = pos
                grp_house.Controls("cmb_house_building_type_" & itemNumber).Text = ""
                grp_house.Controls("cmb_house_building_type_" & itemNumber).Visible = True
            ElseIf selectindex = 8 Then
                'ハウスメーカーの場合
                pos.X = 126
                pos.Y = 16 + y
                grp_house.Controls("cmb_house_maker_" & itemNumber).Location = pos
                grp_house.Controls("cmb_house_maker_" & itemNumber).Text = ""
                grp_house.Controls("cmb_house_maker_" & itemNumber).Visible = True
            ElseIf selectindex = 9 Then
                '建物構造の場合
                pos.X = 126
                pos.Y = 16 + y
                grp_house.Controls("cmb_house_building_structure_" & itemNumber).Location = pos
                grp_house.Controls("cmb_house_building_structure_" & itemNumber).Text = ""
                grp_house.Controls("cmb_house_building_structure_" & itemNumber).Visible = True
            ElseIf selectindex = 10 Then
                '築年度の場合
                pos.X = 126
                pos.Y = 16 + y

                grp_house.Controls("txt_House_birthday_" & itemNumber).Location = pos
                grp_house.Controls("txt_House_birthday_" & itemNumber).Text = ""
                grp_house.Controls("txt_House_birthday_" & itemNumber).Visible = True

                ' The range button sits at X = 335, 4 pixels higher than the text box (Y = 12 on
                ' row 1). The operator combo shown above is hidden again for this field.
                pos.X = 335
                pos.Y = 12 + y
                grp_house.Controls("btn_House_" & itemNumber).Location = pos
                grp_house.Controls("btn_House_" & itemNumber).Visible = True
                '条件のコンボは見えないようにする
                grp_house.Controls("cmb_House_Condition" & itemNumber).Visible = False

            ElseIf selectindex = 11 Then
                '間取りの場合
                pos.X = 126
                pos.Y = 16 + y
                grp_house.Controls("cmb_house_layout_" & itemNumber).Location = pos
                grp_house.Controls("cmb_house_layout_" & itemNumber).Text = ""
                grp_house.Controls("cmb_house_layout_" & itemNumber).Visible = True
            ElseIf selectindex = 12 Then
                '敷地面積の場合
                pos.X = 126
                pos.Y = 16 + y
                grp_house.Controls("txt_house_land_area_" & itemNumber).Location = pos
                grp_house.Controls("txt_house_land_area_" & itemNumber).Text = ""
                grp_house.Controls("txt_house_land_area_" & itemNumber).Visible = True

                ' Area fields pair the number box with a unit combo at X = 212 on the same line,
                ' so row 1 gets the box at (126, 16) and the unit at (212, 16).
                pos.X = 212
                pos.Y = 16 + y
                grp_house.Controls("cmb_house_land_unit_" & itemNumber).Location = pos
                grp_house.Controls("cmb_house_land_unit_" & itemNumber).Text = ""
                grp_house.Controls("cmb_house_land_unit_" & itemNumber).Visible = True
            ElseIf selectindex = 13 Then
                '建物面積の場合
                pos.X = 126
                pos.Y = 16 + y
                grp_house.Controls("txt_house_building_area_" & itemNumber).Location = pos
                grp_house.Controls("txt_house_building_area_" & itemNumber).Text = ""
                grp_house.Controls("txt_house_building_area_" & itemNumber).Visible = True

                pos.X = 212
                pos.Y = 16 + y
                grp_house.Controls("cmb_house_building_unit_" & itemNumber).Location = pos
                grp_house.Controls("cmb_house_building_unit_" & itemNumber).Text = ""
                grp_house.Controls("cmb_house_building_unit_" & itemNumber).Visible = True
            ElseIf selectindex = 14 Then
                '駐車場台数の場合
                pos.X = 126
                pos.Y = 16 + y
                grp_house.Controls("txt_house_parking_" & itemNumber).Location = pos
                grp_house.Controls("txt_house_parking_" & itemNumber).Text = ""
                grp_house.Controls("txt_house_parking_" & itemNumber).Visible = True
            ElseIf selectindex = 15 Then
                '物件共通IDの場合
                pos.X = 126
                pos.Y = 16 + y

                grp_house.Controls("txt_common_id_" & itemNumber).Location = pos
                grp_house.Controls("txt_common_id_" & itemNumber).Text = ""
                grp_house.Controls("txt_common_id_" & itemNumber).Visible = True
            End If

            If selectindex = 10 Then
                ' Only the building-year field uses the dialog. mDataKbn is set to 2 and the item
                ' label is passed before the dialog is shown.
                dialog.mDataKbn = 2
                dialog.mItemName = "築年度"
                grp_house.Controls("btn_house_" & itemNumber).Text = "日付指定"

                ' An empty year text means no range is set yet, so both ends get -1, the ComboBox
                ' value for no selection. Otherwise the earlier picks from the hidden combos are
                ' handed back in.
                If txt_House_birthday_1.Text = "" Then
                    For i As Integer = 0 To 1
                        dialog.mInitYearIndex(i) = -1
                        dialog.mInitDateConditionIndex(i) = -1
                    Next
                Else
                    For i As Integer = 0 To 1
                        ' In VB the & operator binds more loosely than +, so i + 31 is computed
                        ' first. i = 0 reads cmb_year_31 and cmb_condition31, and i = 1 reads
                        ' cmb_year_32 and cmb_condition32.
                        dialog.mInitYearIndex(i) = CType(grp_house.Controls("cmb_year_" & _
                            i + 31), ComboBox).SelectedIndex
                        dialog.mInitDateConditionIndex(i) = CType(grp_house.Controls("cmb_condition" & _
                            i + 31), ComboBox).SelectedIndex
                    Next
                End If


                ' Nothing is stored unless the user confirms with OK; on cancel the hidden combos
                ' keep their earlier values.
                If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    '全てのcmb_cons_conditを削除する
                    SetHiddenCombo(grp_house, 0, "cmb_Condition", 30)

                    '設定された年度を表示
                    txt_House_birthday_1.Text = DispNendoRange(dialog.mCondition, dialog.mItem1)

                    ''年度検索の場合
                    For i As Integer = 1 To 2
                        ' Copies both ends of the dialog's range into the hidden combos. i = 1
                        ' maps cmb_nendo_1 to cmb_year_31 and i = 2 maps cmb_nendo_2 to
                        ' cmb_year_32, the same controls that were read into the dialog above.
                        CType(grp_house.Controls("cmb_year_" & _
                        i + 30), ComboBox).SelectedIndex = CType(dialog.pnl_Nendo.Controls("cmb_nendo_" & i), ComboBox).SelectedIndex
                        CType(grp_house.Controls("cmb_condition" & _
                        i + 30), ComboBox).SelectedIndex = CType(dialog.pnl_Nendo.Controls("cmb_Nendo_Condition" & i), ComboBox).SelectedIndex
                    Next

                End If

            End If

            ' A form shown with ShowDialog is not disposed on close, so it is released here
            ' whether or not it was shown.
            dialog.Dispose()

        Catch ex As Exception
            ' Any failure is logged with its stack trace and reported with message code 90001,
            ' then End stops the whole application at once.
            Dim objLog As New clsLog()
            objLog.outErrLog(ex.Message + vbNewLine + ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub


    ''' <summary>
    ''' Returns the error text for row itemNumber under search field selectindex; an empty string
    ''' means the input passed. Unlike setHouseitems there is no row guard here. A field number
    ''' outside 0 to 15 returns an empty string.
    ''' </summary>
    Private Function checkHouse(ByVal itemNumber As Integer, ByVal selectindex As Integer) As String

        Try

            ' Each message ends with a newline, so results from several checks can be joined as
            ' they are.
            checkHouse = ""

            If selectindex = 0 Then
                '物件名の場合
                If grp_house.Controls("txt_house_name_" & itemNumber).Text = "" Then
                    checkHouse = checkHouse & "物件名が正しくありません。" + vbNewLine
                End If
            ElseIf selectindex = 1 Then
                '郵便番号の場合
                If grp_house.Controls("txt_house_zip_top_" & itemNumber).Text = "" Then
                    checkHouse = checkHouse & "郵便番号が入力されていません。" + vbNewLine
                End If
            ElseIf selectindex = 2 Then
                '物件住所１の場合
                Dim tmp As String
                tmp = grp_house.Controls("txt_house_address1_" & itemNumber).Text
                If tmp = "" Then
                    checkHouse = checkHouse & "物件住所が入力されていません。" + vbNewLine
                End If

            ElseIf selectindex = 3 Then
                '物件住所２の場合
                If grp_house.Controls("txt_house_address2_" & itemNumber).Text = "" Then
                    checkHouse = checkHouse & "マンション名などが入力されていません。" + vbNewLine
                End If
            ElseIf selectindex = 4 Then
                '電話番号の場合
                If grp_house.Controls("txt_house_phone_top_" & itemNumber).Text = "" Then
                    checkHouse = checkHouse & "電話番号が入力されていません。" + vbNewLine
                End If
            ElseIf selectindex = 5 Then
                'FAXの場合
                If grp_house.Controls("txt_house_fax_top_" & itemNumber).Text = "" Then
                    checkHouse = checkHouse & "FAXが入力されていません。" + vbNewLine
                End If
            ElseIf selectindex = 6 Then
                '所有形態の場合
                If grp_house.Controls("cmb_house_Possession_" & itemNumber).Text = "" Then
                    checkHouse = checkHouse & "所有形態が入力されていません。" + vbNewLine
                End If
            ElseIf selectindex = 7 Then
                '建物種類の場合
                If grp_house.Controls("cmb_house_building_type_" & itemNumber).Text = "" Then
                    checkHouse = checkHouse & "建築形態が入力されていません。" + vbNewLine
                End If
            ElseIf selectindex = 8 Then
                'ハウスメーカーの場合
                If grp_house.Controls("cmb_house_maker_" & itemNumber).Text = "" Then
                    checkHouse = checkHouse & "ハウスメーカーが入力されていません。" + vbNewLine
                End If
            ElseIf selectindex = 9 Then
                '建物構造の場合
                If grp_house.Controls("cmb_house_building_structure_" & itemNumber).Text = "" Then
                    checkHouse = checkHouse & "建築構造が入力されていません。" + vbNewLine
                End If
            ElseIf selectindex = 10 Then
                '築年度の場合
                If grp_house.Controls("txt_House_birthday_" & itemNumber).Text = "" Then
                    checkHouse = checkHouse & "築年度が入力されていません。" + vbNewLine
                End If
            ElseIf selectindex = 11 Then
                '間取りの場合
                If grp_house.Controls("cmb_house_layout_" & itemNumber).Text = "" Then
                    checkHouse = checkHouse & "間取りが入力されていません。" + vbNewLine
                End If
            ElseIf selectindex = 12 Then
                '敷地面積の場合
                If grp_house.Controls("txt_house_land_area_" & itemNumber).Text = "" Then
                    checkHouse = checkHouse & "土地面積が入力されていません。" + vbNewLine
                ElseIf isNumericWithPoint(grp_house.Controls("txt_house_land_area_" & itemNumber).Text) Then
                    checkHouse = checkHouse & "土地面積は半角数字とピリオドのみ入力可能です。" + vbNewLine
                End If
            ElseIf selectindex = 13 Then
                '建物面積の場合
                If grp_house.Controls("txt_house_building_area_" & itemNumber).Text = "" Then
                    checkHouse = checkHouse & "建築面積が入力されていません。" + vbNewLine
                ElseIf isNumericWithPoint(grp_house.Controls("txt_house_building_area_" & itemNumber).Text) Then
                    checkHouse = checkHouse & "建築面積は半角数字とピリオドのみ入力可能です。" + vbNewLine
                End If
            ElseIf selectindex = 14 Then
                '駐車場台数の場合
                If grp_house.Controls("txt_house_parking_" & itemNumber).Text = "" Then
                    checkHouse = checkHouse & "駐車場台数が入力されていません。" + vbNewLine
                ElseIf checkSuuji(grp_house.Controls("txt_house_parking_" & itemNumber).Text) Then
                    '空白とピリオドは入力不可にする
                    checkHouse = checkHouse & "駐車場台数は半角数字のみ入力可能です。" + vbNewLine
                    '2011/07/25 全角数字チェック
                Else
                    ' The text is converted to narrow width, and any difference means it held
                    ' full-width characters. For example, "１２" narrows to "12", so it is rejected.
                    Dim target As String = grp_house.Controls("txt_house_parking_" & itemNumber).Text
                    Dim changeTarget As String = StrConv(target, VbStrConv.Narrow)
                    If Not changeTarget = target Then
                        checkHouse = checkHouse & "駐車場台数は半角数字のみ入力可能です。" + vbNewLine
                    End If
                    '2011/07/25 全角数字チェック
                End If
            ElseIf selectindex = 15 Then
                '物件共通IDの場合
                If grp_house.Controls("txt_common_id_" & itemNumber).Text = "" Then
                    checkHouse = checkHouse & "物件共通IDが正しくありません。" + vbNewLine
                End If
            End If

        Catch ex As Exception
            ' After logging and the message, End terminates the application, so the Return below
            ' is never reached on an exception.
            Dim objLog As New clsLog()
            objLog.outErrLog(ex.Message + vbNewLine + ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

        Return checkHouse

    End Function

    ''' <summary>
    ''' The checkbox enables or disables construction row 1's field combo and its operator combo
    ''' together, then passes the same state to setConstructionItemEnable.
    ''' </summary>
    Private Sub chk_construction1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_construction1.CheckedChanged
        ''２００９年３月３日
        cmb_construction1.Enabled = chk_construction1.Checked
        cmb_construction_Condition1.Enabled = chk_construction1.Checked

        setConstructionItemEnable(1, chk_construction1.Checked)


    End Sub


    '' 工事下段の検索項目コンボボックス１・２の選択時
    Private Sub cmb_construction1_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_construction1.SelectionChangeCommitted
        ' SelectionChangeCommitted fires only on a user's pick, not when SelectedIndex is set in
        ' code, so setting the combo programmatically does not rebuild row 1.
        setConstructionitems(1, cmb_construction1.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Shows or hides every input of a construction row at once. Rows above 1 return with nothing
    ''' changed. Each name lookup must find its control, or the resulting exception reaches the
    ''' Catch and ends the application.
    ''' </summary>
    Private Sub setConstructionItemVisible(ByVal itemNumber As Integer, ByVal value As Boolean)

        Try
            If 1 < itemNumber Then
                Exit Sub
            End If


            grp_construction.Controls("txt_construction_name_" & itemNumber).Visible = value
            grp_construction.Controls("txt_estimated_money_" & itemNumber).Visible = value
            grp_construction.Controls("txt_contract_money_" & itemNumber).Visible = value
            grp_construction.Controls("cmb_contract_year_" & itemNumber).Visible = value
            grp_construction.Controls("lbl_contract_year_" & itemNumber).Visible = value
            grp_construction.Controls("cmb_contract_month_" & itemNumber).Visible = value
            grp_construction.Controls("lbl_contract_month_" & itemNumber).Visible = value
            grp_construction.Controls("cmb_contract_day_" & itemNumber).Visible = value
            grp_construction.Controls("lbl_contract_day_" & itemNumber).Visible = value
            grp_construction.Controls("cmb_delivery_year_" & itemNumber).Visible = value
            grp_construction.Controls("lbl_delivery_year_" & itemNumber).Visible = value
            grp_construction.Controls("cmb_delivery_month_" & itemNumber).Visible = value
            grp_construction.Controls("lbl_delivery_month_" & itemNumber).Visible = value
            grp_construction.Controls("cmb_delivery_day_" & itemNumber).Visible = value
            grp_construction.Controls("lbl_delivery_day_" & itemNumber).Visible = value
            grp_construction.Controls("cmb_status_" & itemNumber).Visible = value
            grp_construction.Controls("cmb_estimator_" & itemNumber).Visible = value
            grp_construction.Controls("cmb_eigyo_tanto_" & itemNumber).Visible = value
            grp_construction.Controls("cmb_uke_tanto_" & itemNumber).Visible = value
            grp_construction.Controls("cmb_construction_form_" & itemNumber).Visible = value
            grp_construction.Controls("txt_Construction_birthday_" & itemNumber).Visible = value
            grp_construction.Controls("txt_Construction_order_money_" & itemNumber).Visible = value
            ' The range button is toggled only for row 1; with the guard above, a row number of 0
            ' or below skips it.
            If itemNumber = 1 Then
                grp_construction.Controls("btn_Construction_" & itemNumber).Visible = value
            End If

        Catch ex As Exception
            ' Handled like the other methods: the error is logged, code 90001 is shown, then the
            ' application stops.
            Dim objLog As New clsLog()
            objLog.outErrLog(ex.Message + vbNewLine + ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

End Class
