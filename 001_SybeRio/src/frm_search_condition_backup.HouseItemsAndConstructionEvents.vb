' Builds the search-condition rows for house data and handles the construction rows on this form.
' setHouseitems runs when a row's field changes: it refills that row's operator combo and places,
' clears and shows the input controls for the chosen field. checkHouse later reads those same
' controls and returns error text for the row. Both find controls in grp_house by a name prefix
' joined to the row number, so designer control names must follow that pattern. The construction
' handlers toggle rows 1–4 and pass the user's field choice to setConstructionitems. Both methods
' log any exception, show a dialog and end the application.
Imports SybeRio.mdl_Common

Partial Public Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

#Region "関数"

#Region "設備情報関連の設定"
    ''' <summary>
    ''' Sets up house condition row itemNumber for field code selectindex (0–15, in the order of the
    ''' table below). The steps run in a fixed order: compute the row's vertical offset, rebuild the
    ''' operator list, call setHouseItemVisible with False for the row, then place and show only the
    ''' controls for the chosen field. A selectindex outside 0–15, such as -1, leaves the operator
    ''' list empty with no selection and shows no input control.
    ''' </summary>
    Private Sub setHouseitems(ByVal itemNumber As Integer, ByVal selectindex As Integer)
        Try
            Dim cmb_conditionAdd As ComboBox
            Dim move As Integer
            Dim mypoint As Point

            mypoint = New Point

            'コントロールが配置されている場所による移動先のセット
            If itemNumber = 1 Then
                ' The offset is 20 pixels per row below row 1, that is 20 * (itemNumber - 1), so
                ' row 4 gets 60. An itemNumber outside 1–6 matches no branch and leaves move at 0.
                move = 0
            ElseIf itemNumber = 2 Then
                move = 20
            ElseIf itemNumber = 3 Then
                move = 40
            ElseIf itemNumber = 4 Then
                move = 60
            ElseIf itemNumber = 5 Then
                move = 80
            ElseIf itemNumber = 6 Then
                move = 100
            End If

            ' The operator combo uses the prefix "cmb_House_Condition" with the row number
            ' appended directly, e.g. "cmb_House_Condition2". The input controls further down use
            ' a trailing underscore instead, e.g. "txt_house_name_2". If no control has the key,
            ' the lookup yields Nothing, the Items call below throws, and the Catch block ends the
            ' application.
            cmb_conditionAdd = grp_house.Controls("cmb_House_Condition" & itemNumber)

            '以下に従って条件の値をセット
            '条件　　　　　　　　　　　　値
            '-----------------------------------------
            '物件名　　　　　　　　　　　0
            '郵便番号　　　　　　　　　　1
            '住所　　　　　　　　　　　　2
            'マンション名などの条件　　　3
            '電話番号　　　　　　　　　　4
            'FAX
            '所有形態
            '建築形態
            'ハウスメーカー
            '建築構造
            '築年度
            '間取り
            '土地面積
            '建築面積
            '駐車場台数

            '設定されている値をクリアする
            cmb_conditionAdd.Items.Clear()

            '項目追加
            '条件が物件名、住所、マンション名・・・の場合
            If selectindex = 0 Or selectindex = 2 Or selectindex = 3 Or selectindex = 8 Or selectindex = 15 Then
                ' Fields 0, 2, 3, 8 and 15 get all eight string-match operators. Field 8 gets
                ' these text operators although its input control is a cmb_ combo. SelectedIndex =
                ' 0 makes "を含む" the default in every refill, so an operator chosen earlier for the
                ' row is not kept.
                cmb_conditionAdd.Items.Add("を含む")
                cmb_conditionAdd.Items.Add("を含まない")
                cmb_conditionAdd.Items.Add("である")
                cmb_conditionAdd.Items.Add("でない")
                cmb_conditionAdd.Items.Add("で始まる")
                cmb_conditionAdd.Items.Add("で始まらない")
                cmb_conditionAdd.Items.Add("で終わる")
                cmb_conditionAdd.Items.Add("で終わらない")
                cmb_conditionAdd.SelectedIndex = 0
            ElseIf selectindex = 1 Or selectindex = 4 Or selectindex = 5 Then
                '条件が郵便番号、電話番号、FAX
                cmb_conditionAdd.Items.Add("を含む")
                ' These are the first five entries of the eight-operator list in the same order,
                ' so indexes 0–4 name the same operator text for both groups. Only the negated
                ' start and the end-match operators are left out.
                cmb_conditionAdd.Items.Add("を含まない")
                cmb_conditionAdd.Items.Add("である")
                cmb_conditionAdd.Items.Add("でない")
                cmb_conditionAdd.Items.Add("で始まる")
                cmb_conditionAdd.SelectedIndex = 0
            ElseIf selectindex = 6 Or selectindex = 7 Or selectindex = 9 Or selectindex = 11 Then
                '条件が所有形態、建築形態・・・
                cmb_conditionAdd.Items.Add("である")
                ' Fields 6, 7, 9 and 11 offer only equality and inequality. Here index 0 is "である",
                ' whereas index 0 is "を含む" for the text fields, so the same SelectedIndex means a
                ' different operator depending on the field group.
                cmb_conditionAdd.Items.Add("でない")
                cmb_conditionAdd.SelectedIndex = 0
            ElseIf selectindex = 10 Then
                '条件が築年度
                cmb_conditionAdd.Items.Add("である")
                ' Build year adds "より前" and "より後" after the two equality operators, at indexes 2
                ' and 3.
                cmb_conditionAdd.Items.Add("でない")
                cmb_conditionAdd.Items.Add("より前")
                cmb_conditionAdd.Items.Add("より後")
                cmb_conditionAdd.SelectedIndex = 0
            ElseIf selectindex = 12 Or selectindex = 13 Or selectindex = 14 Then
                '条件が土地面積、建築面積、駐車場台数
                cmb_conditionAdd.Items.Add("以上")
                ' For the numeric fields "以上" comes first, so it is the default, and "である" sits at
                ' index 2 as in the text list. An operator's index therefore depends on which
                ' group the field belongs to.
                cmb_conditionAdd.Items.Add("以下")
                cmb_conditionAdd.Items.Add("である")
                cmb_conditionAdd.Items.Add("でない")
                cmb_conditionAdd.SelectedIndex = 0
            End If

            '選択された項目のコントロールをセットし、非表示にしておく
            setHouseItemVisible(itemNumber, False)

            ' Exactly one branch below runs for a valid selectindex. Single-part inputs all start
            ' at X = 126. Every control gets Y = 16 + move, so row 1 sits at 16 and row 6 at 116.
            If selectindex = 0 Then
                '物件名の場合のコントロールセット--------------------------
                '位置指定
                mypoint.X = 126
                mypoint.Y = 16 + move
                ' mypoint is a Point structure, so assigning it to Location copies the
                ' coordinates. Changing mypoint later for the next control does not move a control
                ' already placed.
                grp_house.Controls("txt_house_name_" & itemNumber).Location = mypoint
                'テキストボックスクリア
                grp_house.Controls("txt_house_name_" & itemNumber).Text = ""
                '表示
                grp_house.Controls("txt_house_name_" & itemNumber).Visible = True
                '---------------------------------------------------------
            ElseIf selectindex = 1 Then
                '郵便番号の場合のコントロールセット------------------------
                '位置指定
                mypoint.X = 126
                mypoint.Y = 16 + move
                ' The postal code is laid out as top box at 126, hyphen label at 174 and bottom
                ' box at 192, all on one line. For row 4 all three get Y = 16 + 60 = 76.
                grp_house.Controls("txt_house_zip_top_" & itemNumber).Location = mypoint
                'テキストボックスクリア
                grp_house.Controls("txt_house_zip_top_" & itemNumber).Text = ""
                '表示
                grp_house.Controls("txt_house_zip_top_" & itemNumber).Visible = True
                '位置指定
                mypoint.X = 174
                mypoint.Y = 16 + move
                ' The hyphen label is only moved and shown. Its text is left as is because it is
                ' fixed punctuation, not user input.
                grp_house.Controls("lbl_house_zip_hihun_" & itemNumber).Location = mypoint
                '表示
                grp_house.Controls("lbl_house_zip_hihun_" & itemNumber).Visible = True
                '位置指定
                mypoint.X = 192
                mypoint.Y = 16 + move
                grp_house.Controls("txt_house_zip_bottom_" & itemNumber).Location = mypoint
                'テキストボックスクリア
                grp_house.Controls("txt_house_zip_bottom_" & itemNumber).Text = ""
                '表示
                grp_house.Controls("txt_house_zip_bottom_" & itemNumber).Visible = True
                '----------------------------------------------------------
            ElseIf selectindex = 2 Then
                '住所の場合のコントロールセット-----------------------------
                '位置指定
                mypoint.X = 126
                mypoint.Y = 16 + move
                grp_house.Controls("txt_house_address1_" & itemNumber).Location = mypoint
                'テキストボックスクリア
                grp_house.Controls("txt_house_address1_" & itemNumber).Text = ""
                '表示
                grp_house.Controls("txt_house_address1_" & itemNumber).Visible = True
                '----------------------------------------------------------
            ElseIf selectindex = 3 Then
                'マンション名などの場合のコントロールセット-----------------
                '位置指定
                mypoint.X = 126
                mypoint.Y = 16 + move
                grp_house.Controls("txt_house_address2_" & itemNumber).Location = mypoint
                'テキストボックスクリア
                grp_house.Controls("txt_house_address2_" & itemNumber).Text = ""
                '表示
                grp_house.Controls("txt_house_address2_" & itemNumber).Visible = True
                '----------------------------------------------------------
            ElseIf selectindex = 4 Then
                '電話番号の場合のコントロールセット------------------------
                '位置指定
                mypoint.X = 126
                mypoint.Y = 16 + move
                ' The phone number uses three boxes at X = 126, 182 and 239, with hyphen labels
                ' between them at 167 and 223.
                grp_house.Controls("txt_house_phone_top_" & itemNumber).Location = mypoint
                'テキストボックスクリア
                grp_house.Controls("txt_house_phone_top_" & itemNumber).Text = ""
                '表示
                grp_house.Controls("txt_house_phone_top_" & itemNumber).Visible = True
                '位置指定
                mypoint.X = 167
                mypoint.Y = 16 + move
                grp_house.Controls("lbl_house_phone_hihun1_" & itemNumber).Location = mypoint
                '表示
                grp_house.Controls("lbl_house_phone_hihun1_" & itemNumber).Visible = True
                '位置指定
                mypoint.X = 182
                mypoint.Y = 16 + move
                grp_house.Controls("txt_house_phone_middle_" & itemNumber).Location = mypoint
                'テキストボックスクリア
                grp_house.Controls("txt_house_phone_middle_" & itemNumber).Text = ""
                '表示
                grp_house.Controls("txt_house_phone_middle_" & itemNumber).Visible = True
                '位置指定
                mypoint.X = 223
                mypoint.Y = 16 + move
                grp_house.Controls("lbl_house_phone_hihun2_" & itemNumber).Location = mypoint
                '表示
                grp_house.Controls("lbl_house_phone_hihun2_" & itemNumber).Visible = True
                '位置指定
                mypoint.X = 239
                mypoint.Y = 16 + move
                grp_house.Controls("txt_house_phone_bottom_" & itemNumber).Location = mypoint
                'テキストボックスクリア
                grp_house.Controls("txt_house_phone_bottom_" & itemNumber).Text = ""
                '表示
                grp_house.Controls("txt_house_phone_bottom_" & itemNumber).Visible = True
                '----------------------------------------------------------
            ElseIf selectindex = 5 Then
                'FAXの場合のコントロールセット-----------------------------
                '位置指定
                mypoint.X = 126
                mypoint.Y = 16 + move
                ' FAX reuses the phone layout's X positions. Its hyphen labels are named
                ' "lbl_house_fax_top_hihun1_" and "lbl_house_fax_top_hihun2_", so a renamed
                ' designer control must keep those exact prefixes.
                grp_house.Controls("txt_house_fax_top_" & itemNumber).Location = mypoint
                'テキストボックスクリア
                grp_house.Controls("txt_house_fax_top_" & itemNumber).Text = ""
                '表示
                grp_house.Controls("txt_house_fax_top_" & itemNumber).Visible = True
                '位置指定
                mypoint.X = 167
                mypoint.Y = 16 + move
                grp_house.Controls("lbl_house_fax_top_hihun1_" & itemNumber).Location = mypoint
                '表示
                grp_house.Controls("lbl_house_fax_top_hihun1_" & itemNumber).Visible = True
                '位置指定
                mypoint.X = 182
                mypoint.Y = 16 + move
                grp_house.Controls("txt_house_fax_middle_" & itemNumber).Location = mypoint
                'テキストボックスクリア
                grp_house.Controls("txt_house_fax_middle_" & itemNumber).Text = ""
                '表示
                grp_house.Controls("txt_house_fax_middle_" & itemNumber).Visible = True
                '位置指定
                mypoint.X = 223
                mypoint.Y = 16 + move
                grp_house.Controls("lbl_house_fax_top_hihun2_" & itemNumber).Location = mypoint
                '表示
                grp_house.Controls("lbl_house_fax_top_hihun2_" & itemNumber).Visible = True
                '位置指定
                mypoint.X = 239
                mypoint.Y = 16 + move
                grp_house.Controls("txt_house_fax_bottom_" & itemNumber).Location = mypoint
                'テキストボックスクリア
                grp_house.Controls("txt_house_fax_bottom_" & itemNumber).Text = ""
                '表示
                grp_house.Controls("txt_house_fax_bottom_" & itemNumber).Visible = True
                '----------------------------------------------------------
            ElseIf selectindex = 6 Then
                '所有形態の場合のコントロールセット------------------------
                '位置指定
                mypoint.X = 126
                mypoint.Y = 16 + move
                ' Setting Text on a combo resets only the shown or typed value and keeps its item
                ' list. checkHouse then treats the empty Text as not entered until the user picks
                ' or types something.
                grp_house.Controls("cmb_house_Possession_" & itemNumber).Location = mypoint
                'テキストボックスクリア
                grp_house.Controls("cmb_house_Possession_" & itemNumber).Text = ""
                '表示
                grp_house.Controls("cmb_house_Possession_" & itemNumber).Visible = True
                '----------------------------------------------------------
            ElseIf selectindex = 7 Then
                '建築形態の場合のコントロールセット------------------------
                '位置指定
                mypoint.X = 126
                mypoint.Y = 16 + move
                ' Same pattern as field 6: the combo is found by its name prefix plus row number,
                ' moved to the first column, emptied and shown.
                grp_house.Controls("cmb_house_building_type_" & itemNumber).Location = mypoint
                'テキストボックスクリア
                grp_house.Controls("cmb_house_building_type_" & itemNumber).Text = ""
                '表示
                grp_house.Controls("cmb_house_building_type_" & itemNumber).Visible = True
                '----------------------------------------------------------
            ElseIf selectindex = 8 Then
                'ハウスメーカーの場合のコントロールセット-------------------
                '位置指定
                mypoint.X = 126
                mypoint.Y = 16 + move
                ' Field 8 is entered through a combo but matched with the eight text operators set
                ' above.
                grp_house.Controls("cmb_house_maker_" & itemNumber).Location = mypoint
                'テキストボックスクリア
                grp_house.Controls("cmb_house_maker_" & itemNumber).Text = ""
                '表示
                grp_house.Controls("cmb_house_maker_" & itemNumber).Visible = True
                '----------------------------------------------------------
            ElseIf selectindex = 9 Then
                '建築構造の場合のコントロールセット------------------------
                '位置指定
                mypoint.X = 126
                mypoint.Y = 16 + move
                grp_house.Controls("cmb_house_building_structure_" & itemNumber).Location = mypoint
                'テキストボックスクリア
                grp_house.Controls("cmb_house_building_structure_" & itemNumber).Text = ""
                '表示
                grp_house.Controls("cmb_house_building_structure_" & itemNumber).Visible = True
                '----------------------------------------------------------
            ElseIf selectindex = 10 Then
                '築年度の場合のコントロールセット----------------------------
                '位置指定
                mypoint.X = 126
                mypoint.Y = 16 + move
                ' Build year is a combo here, and its operators at indexes 2 and 3 compare before
                ' or after the chosen value.
                grp_house.Controls("cmb_house_build_years_" & itemNumber).Location = mypoint
                'テキストボックスクリア
                grp_house.Controls("cmb_house_build_years_" & itemNumber).Text = ""
                '表示
                grp_house.Controls("cmb_house_build_years_" & itemNumber).Visible = True
                '----------------------------------------------------------
            ElseIf selectindex = 11 Then
                '間取りの場合のコントロールセット--------------------------
                '位置指定
                mypoint.X = 126
                mypoint.Y = 16 + move
                grp_house.Controls("cmb_house_layout_" & itemNumber).Location = mypoint
                'テキストボックスクリア
                grp_house.Controls("cmb_house_layout_" & itemNumber).Text = ""
                '表示
                grp_house.Controls("cmb_house_layout_" & itemNumber).Visible = True
                '----------------------------------------------------------
            ElseIf selectindex = 12 Then
                '土地面積の場合のコントロールセット------------------------
                '位置指定
                mypoint.X = 126
                mypoint.Y = 16 + move
                ' Area fields pair a value box at X = 126 with a unit combo at X = 212 on the same
                ' line.
                grp_house.Controls("txt_house_land_area_" & itemNumber).Location = mypoint
                'テキストボックスクリア
                grp_house.Controls("txt_house_land_area_" & itemNumber).Text = ""
                '表示
                grp_house.Controls("txt_house_land_area_" & itemNumber).Visible = True
                '位置指定
                mypoint.X = 212
                mypoint.Y = 16 + move
                ' The unit combo is cleared and shown as well, but checkHouse validates only the
                ' area text, so an empty unit passes validation.
                grp_house.Controls("cmb_house_land_unit_" & itemNumber).Location = mypoint
                'テキストボックスクリア
                grp_house.Controls("cmb_house_land_unit_" & itemNumber).Text = ""
                '表示
                grp_house.Controls("cmb_house_land_unit_" & itemNumber).Visible = True
                '----------------------------------------------------------
            ElseIf selectindex = 13 Then
                '建築面積の場合のコントロールセット------------------------
                '位置指定
                mypoint.X = 126
                mypoint.Y = 16 + move
                grp_house.Controls("txt_house_building_area_" & itemNumber).Location = mypoint
                'テキストボックスクリア
                grp_house.Controls("txt_house_building_area_" & itemNumber).Text = ""
                '表示
                grp_house.Controls("txt_house_building_area_" & itemNumber).Visible = True
                '位置指定
                mypoint.X = 212
                mypoint.Y = 16 + move
                ' Building area mirrors land area: value box at 126 and unit combo at 212, both
                ' cleared.
                grp_house.Controls("cmb_house_building_unit_" & itemNumber).Location = mypoint
                'テキストボックスクリア
                grp_house.Controls("cmb_house_building_unit_" & itemNumber).Text = ""
                '表示
                grp_house.Controls("cmb_house_building_unit_" & itemNumber).Visible = True
                '----------------------------------------------------------
            ElseIf selectindex = 14 Then
                '駐車場台数の場合のコントロールセット----------------------
                '位置指定
                mypoint.X = 126
                mypoint.Y = 16 + move
                ' Parking count has only a value box and no unit control.
                grp_house.Controls("txt_house_parking_" & itemNumber).Location = mypoint
                'テキストボックスクリア
                grp_house.Controls("txt_house_parking_" & itemNumber).Text = ""
                '表示
                grp_house.Controls("txt_house_parking_" & itemNumber).Visible = True
                '----------------------------------------------------------
            ElseIf selectindex = 15 Then
                '物件共通IDの場合のコントロールセット---------------------
                '位置指定
                mypoint.X = 126
                mypoint.Y = 16 + move
                ' The common ID box uses the "txt_common_id_" prefix, without "house". It gets the
                ' text operators set above for index 15.
                grp_house.Controls("txt_common_id_" & itemNumber).Location = mypoint
                'テキストボックスクリア
                grp_house.Controls("txt_common_id_" & itemNumber).Text = ""
                '表示
                grp_house.Controls("txt_common_id_" & itemNumber).Visible = True
                '----------------------------------------------------------
            End If

        Catch oExcept As Exception
            ' The exception message and stack trace go to the log first, then the error dialog is
            ' shown with code "90001". The End statement then terminates the whole application, so
            ' the caller never regains control after a failure here.
            Dim errLog As New clsLog
            errLog.outErrLog(oExcept.Message + vbCrLf + oExcept.StackTrace)
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", oExcept))
            End
        End Try
    End Sub
#End Region

#Region "設備情報の入力チェック"
    ''' <summary>
    ''' Returns "" when row itemNumber's input for field selectindex passes, otherwise one message
    ''' ending in vbCrLf. Callers can join the results of several rows and show them together. The
    ''' ElseIf chain and the inner If/ElseIf/Else mean one call adds at most one message. A
    ''' selectindex outside 0–15 checks nothing and returns "".
    ''' </summary>
    Private Function checkHouse(ByVal itemNumber As Integer, ByVal selectindex As Integer) As String
        Try

            Dim strErrMsg As String
            Dim HouseZip As String
            Dim sStr As String
            Dim sStr2 As String

            ' Starting from the empty string is what makes a valid row or an unknown field index
            ' return "".
            strErrMsg = ""
            '物件名
            If selectindex = 0 Then
                If grp_house.Controls("txt_house_name_" & itemNumber).Text = "" Then
                    strErrMsg = strErrMsg + "物件名が正しくありません。" + vbCrLf
                End If
                '郵便番号
            ElseIf selectindex = 1 Then
                ' An error is raised only when both halves are empty. For example, top "123" with
                ' an empty bottom passes, so a partial postal code is accepted.
                If grp_house.Controls("txt_house_zip_top_" & itemNumber).Text = "" And grp_house.Controls("txt_house_zip_bottom_" & itemNumber).Text = "" Then
                    strErrMsg = strErrMsg + "郵便番号が入力されていません。" + vbCrLf
                End If
            ElseIf selectindex = 2 Then
                '物件住所
                HouseZip = grp_house.Controls("txt_house_address1_" & itemNumber).Text
                ' HouseZip here holds the text of the address box, not a postal code.
                If HouseZip = "" Then
                    strErrMsg = strErrMsg + "物件住所が入力されていません。" + vbCrLf
                End If
                'マンション名など
            ElseIf selectindex = 3 Then
                If grp_house.Controls("txt_house_address2_" & itemNumber).Text = "" Then
                    strErrMsg = strErrMsg + "マンション名などが入力されていません。" + vbCrLf
                End If
            ElseIf selectindex = 4 Then
                '電話番号
                If grp_house.Controls("txt_house_phone_top_" & itemNumber).Text = "" And grp_house.Controls("txt_house_phone_middle_" & itemNumber).Text = "" And grp_house.Controls("txt_house_phone_bottom_" & itemNumber).Text = "" Then
                    ' Reached only when all three parts are blank. Any single filled part, e.g.
                    ' only the middle digits, passes.
                    strErrMsg = strErrMsg + "電話番号が入力されていません。" + vbCrLf
                End If
            ElseIf selectindex = 5 Then
                'FAX
                If grp_house.Controls("txt_house_fax_top_" & itemNumber).Text = "" And grp_house.Controls("txt_house_fax_middle_" & itemNumber).Text = "" And grp_house.Controls("txt_house_fax_bottom_" & itemNumber).Text = "" Then
                    strErrMsg = strErrMsg + "FAXが入力されていません。" + vbCrLf
                End If
            ElseIf selectindex = 6 Then
                ' Combo fields 6–11 are checked only for empty Text. A typed value that is not one
                ' of the combo's items still passes.
                If grp_house.Controls("cmb_house_Possession_" & itemNumber).Text = "" Then
                    strErrMsg = strErrMsg + "所有形態が入力されていません。" + vbCrLf
                End If
            ElseIf selectindex = 7 Then
                If grp_house.Controls("cmb_house_building_type_" & itemNumber).Text = "" Then
                    strErrMsg = strErrMsg + "建築形態が入力されていません。" + vbCrLf
                End If
            ElseIf selectindex = 8 Then
                If grp_house.Controls("cmb_house_maker_" & itemNumber).Text = "" Then
                    strErrMsg = strErrMsg + "ハウスメーカーが入力されていません。" + vbCrLf
                End If
            ElseIf selectindex = 9 Then
                If grp_house.Controls("cmb_house_building_structure_" & itemNumber).Text = "" Then
                    strErrMsg = strErrMsg + "建築構造が入力されていません。" + vbCrLf
                End If
            ElseIf selectindex = 10 Then
                If grp_house.Controls("cmb_house_build_years_" & itemNumber).Text = "" Then
                    strErrMsg = strErrMsg + "築年度が入力されていません。" + vbCrLf
                End If
            ElseIf selectindex = 11 Then
                If grp_house.Controls("cmb_house_layout_" & itemNumber).Text = "" Then
                    strErrMsg = strErrMsg + "間取りが入力されていません。" + vbCrLf
                End If
            ElseIf selectindex = 12 Then
                If grp_house.Controls("txt_house_land_area_" & itemNumber).Text = "" Then
                    strErrMsg = strErrMsg + "土地面積が入力されていません。" + vbCrLf
                ElseIf isNumericWithPoint(grp_house.Controls("txt_house_land_area_" & itemNumber).Text) <> 0 Then
                    strErrMsg = strErrMsg + "土地面積は半角数字とピリオドのみ入力可能です。" + vbCrLf
                End If
            ElseIf selectindex = 13 Then
                If grp_house.Controls("txt_house_building_area_" & itemNumber).Text = "" Then
                    strErrMsg = strErrMsg + "建築面積が入力されていません。" + vbCrLf
                ElseIf isNumericWithPoint(grp_house.Controls("txt_house_building_area_" & itemNumber).Text) <> 0 Then
                    strErrMsg = strErrMsg + "建築面積は半角数字とピリオドのみ入力可能です。" + vbCrLf
                End If
            ElseIf selectindex = 14 Then
                If grp_house.Controls("txt_house_parking_" & itemNumber).Text = "" Then
                    strErrMsg = strErrMsg + "駐車場台数が入力されていません。" + vbCrLf
                ElseIf checkSuuji(grp_house.Controls("txt_house_parking_" & itemNumber).Text) <> 0 Then
                    strErrMsg = strErrMsg + "駐車場台数は半角数字のみ入力可能です。" + vbCrLf
                Else
                    ' 20060320 入力チェックの追加
                    sStr = grp_house.Controls("txt_house_parking_" & itemNumber).Text
                    ' StrConv with VbStrConv.Narrow turns full-width characters into half-width
                    ' ones. If the result differs from the input, the text held wide characters.
                    ' For example, a full-width "３" becomes "3" and is rejected here even after
                    ' passing checkSuuji.
                    sStr2 = StrConv(sStr, VbStrConv.Narrow, 0)
                    If (sStr2 <> sStr) Then
                        strErrMsg = strErrMsg + "駐車場台数は半角数字のみ入力可能です。" + vbCrLf

                    End If

                End If
            ElseIf selectindex = 15 Then
                ' The common ID is checked only for emptiness, with no format check.
                If grp_house.Controls("txt_common_id_" & itemNumber).Text = "" Then
                    strErrMsg = strErrMsg + "物件共通IDが正しくありません。" + vbCrLf
                End If
            End If
            ' Assigning to the function name sets the return value. It is reached only when no
            ' exception occurs, because the Catch path ends the application.
            checkHouse = strErrMsg

        Catch oExcept As Exception
            ' Same handling as in setHouseitems: log, dialog with code "90001", then End. A
            ' validation failure caused by an exception therefore never returns error text to the
            ' caller.
            Dim errLog As New clsLog
            errLog.outErrLog(oExcept.Message + vbCrLf + oExcept.StackTrace)
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", oExcept))
            End
        End Try
    End Function
#End Region

#End Region

#Region "工事関連"
    ''' <summary>
    ''' Keeps construction row 1's field combo and operator combo enabled exactly while the checkbox
    ''' is checked. It then passes row number 1 and the same state to setConstructionItemEnable.
    ''' Rows 2–4 repeat this with their own controls, so construction rows run 1–4 while house rows
    ''' run 1–6.
    ''' </summary>
    Private Sub chk_construction1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_construction1.CheckedChanged
        cmb_construction1.Enabled = chk_construction1.Checked
        cmb_construction_Condition1.Enabled = chk_construction1.Checked
        setConstructionItemEnable(1, chk_construction1.Checked)
    End Sub

    ''' <summary>
    ''' Row 2 version of the same enable toggle. The row number passed must match the controls named
    ''' with 2.
    ''' </summary>
    Private Sub chk_construction2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_construction2.CheckedChanged
        cmb_construction2.Enabled = chk_construction2.Checked
        cmb_construction_Condition2.Enabled = chk_construction2.Checked
        setConstructionItemEnable(2, chk_construction2.Checked)
    End Sub

    ''' <summary>
    ''' Row 3 version of the same enable toggle.
    ''' </summary>
    Private Sub chk_construction3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_construction3.CheckedChanged
        cmb_construction3.Enabled = chk_construction3.Checked
        cmb_construction_Condition3.Enabled = chk_construction3.Checked
        setConstructionItemEnable(3, chk_construction3.Checked)
    End Sub

    ''' <summary>
    ''' Row 4 version of the same enable toggle.
    ''' </summary>
    Private Sub chk_construction4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_construction4.CheckedChanged
        cmb_construction4.Enabled = chk_construction4.Checked
        cmb_construction_Condition4.Enabled = chk_construction4.Checked
        setConstructionItemEnable(4, chk_construction4.Checked)
    End Sub
#End Region

    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user commits a choice, not when code sets
    ''' SelectedIndex. Setting a row's field from code therefore does not call setConstructionitems.
    ''' The combo's current SelectedIndex is passed as the field code, and it can be -1 if nothing
    ''' is selected.
    ''' </summary>
    Private Sub cmb_construction1_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_construction1.SelectionChangeCommitted
        setConstructionitems(1, cmb_construction1.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Same delegation for construction row 2.
    ''' </summary>
    Private Sub cmb_construction2_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_construction2.SelectionChangeCommitted
        setConstructionitems(2, cmb_construction2.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Same delegation for construction row 3.
    ''' </summary>
    Private Sub cmb_construction3_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_construction3.SelectionChangeCommitted
        setConstructionitems(3, cmb_construction3.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Same delegation for construction row 4, the last construction row handled here.
    ''' </summary>
    Private Sub cmb_construction4_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_construction4.SelectionChangeCommitted
        setConstructionitems(4, cmb_construction4.SelectedIndex)
    End Sub
End Class
