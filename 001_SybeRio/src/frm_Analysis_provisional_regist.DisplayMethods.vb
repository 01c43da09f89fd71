' Sets up and fills this order-entry form: one method resets direct child controls and loads every
' lookup list into the comboboxes, and another copies the form's customer fields (CUST_NAME,
' ZIP_CODE, PHONE and so on) into both the customer and house sections. setHomeData looks up the
' houses of the customer code on screen and, depending on the number of hits, disables the house
' section, fills it from the single row through setHomeSearchData, or lets the user pick one in
' frm_select_house. The clear methods reset one group box each, and setControlEnabled switches the
' house group's inputs and its two buttons together. SetInfoDisplay relies on lists loaded by
' ClearDisplay, for example the rank list needing at least two entries. On an exception, the
' try-protected methods log the error, show message 90001 and stop the application with End.
Partial Public Class frm_Analysis_provisional_regist
    Inherits System.Windows.Forms.Form

#Region "  メソッド  "

    '   機能      :   各コントロールの値をクリアする
    Private Sub ClearDisplay()
        '   各コントロールの値をクリアする
        For Each c As Control In Me.Controls
            ' Only the form's direct children are visited here; controls nested in group boxes are
            ' not reached by this loop, and the clear*Value methods below walk grp_customer,
            ' grp_house and grp_business separately.
            If TypeOf c Is System.Windows.Forms.TextBox Then
                c.Text = ""
            End If
            If TypeOf c Is System.Windows.Forms.ComboBox Then
                c.Text = ""
            End If
        Next

        Dim clsCommonName As clsCommonName
        Dim DS As DataSet

        Dim i As Integer
        '   年月日プルダウン作成
        Me.cmb_year.Items.Clear()
        ' The leading empty item lets the year stay blank; cmb_fiscal_year gets one as well, while
        ' the four date-year lists below start straight with the newest year.
        Me.cmb_year.Items.Add("")
        Me.cmb_fiscal_year.Items.Clear()
        Me.cmb_fiscal_year.Items.Add("")
        Me.cmb_reception_year.Items.Clear()     '   受付年
        Me.cmb_receptionist_year.Items.Clear()  '   担当者
        Me.cmb_order_year.Items.Clear()         '   契約年
        Me.cmb_delivery_year.Items.Clear()      '   出荷予定年

        ' Years are added newest first, from the current year plus ADD_YEAR down to START_YEAR;
        ' with ADD_YEAR = 1 and current year Y the first entry is Y+1, and if START_YEAR is above
        ' that start the loop adds nothing.
        For i = DateAndTime.Now.Year + ADD_YEAR To START_YEAR Step -1
            Me.cmb_year.Items.Add(i)
            Me.cmb_fiscal_year.Items.Add(i)
            Me.cmb_reception_year.Items.Add(i)
            Me.cmb_receptionist_year.Items.Add(i)
            Me.cmb_order_year.Items.Add(i)
            Me.cmb_delivery_year.Items.Add(i)
        Next
        ' Selects the empty item added above, so the fiscal year starts blank.
        Me.cmb_fiscal_year.SelectedItem = ""

        '   コンボボックスの初期値設定
        Me.cmb_sex.SelectedIndex = 0            '   性別プルダウン

        ' Setting index 0 needs the list to already hold at least one item; on an empty list this
        ' assignment throws.
        Me.cmb_kind.SelectedIndex = 0           '   区分

        ' The reception date defaults to today, written as text into the year, month and day
        ' comboboxes.
        Me.cmb_reception_year.Text = CStr(DateAndTime.Now.Year)

        '   受付月
        If DateAndTime.Now.Month.ToString().Length = 1 Then
            ' Month and day are zero padded to two digits: month 3 becomes "03", while 11 stays
            ' "11".
            Me.cmb_reception_month.Text = "0" & CStr(DateAndTime.Now.Month)
        Else
            Me.cmb_reception_month.Text = CStr(DateAndTime.Now.Month)
        End If

        '   受付日
        If DateAndTime.Now.Day.ToString().Length = 1 Then
            Me.cmb_reception_day.Text = "0" & CStr(DateAndTime.Now.Day)
        Else
            Me.cmb_reception_day.Text = CStr(DateAndTime.Now.Day)
        End If

        clsCommonName = New clsCommonName

        ' DisplayMember shows NAME, while SelectedValue yields PERSON_CD; the same binding pattern
        ' is repeated for the salesman and receptionist-name lists.
        Me.cmb_receptionist.DataSource = getPersonList_sp().Tables(0)
        Me.cmb_receptionist.DisplayMember = "NAME"
        Me.cmb_receptionist.ValueMember = "PERSON_CD"

        '   営業の下拵え
        Me.cmb_salesman.DataSource = getPersonList_sp().Tables(0)
        Me.cmb_salesman.DisplayMember = "NAME"
        Me.cmb_salesman.ValueMember = "PERSON_CD"

        ' No ValueMember is set for these lists, so SelectedValue returns the bound row itself and
        ' the choice is made and read through the displayed name, as SetInfoDisplay does with
        ' KJT_NAME and JNK_NAME.
        Me.cmb_construction_form.DataSource = clsCommonName.getConstruction_sp.Tables(0)
        Me.cmb_construction_form.DisplayMember = "NAME"

        Me.cmb_inquiry_div.DataSource = clsCommonName.getCourse_sp.Tables(0)
        Me.cmb_inquiry_div.DisplayMember = "NAME"
        '    Rank選択項目
        Me.cmb_rank.DataSource = selectRank_sp.Tables(0)
        Me.cmb_rank.DisplayMember = "RANK_NAME"

        Me.cmb_cus_rank.DataSource = selectCustomerRank_sp.Tables(0)
        Me.cmb_cus_rank.DisplayMember = "RANK_NAME"

        Me.cmb_cus_salesman.DataSource = getPersonList_sp.Tables(0)
        Me.cmb_cus_salesman.DisplayMember = "NAME"
        Me.cmb_cus_salesman.ValueMember = "PERSON_CD"

        Me.cmb_bui.DataSource = clsCommonName.getPart.Tables(0)
        Me.cmb_bui.DisplayMember = "NAME"
        ' Part values are keyed by SEQ rather than by name.
        Me.cmb_bui.ValueMember = "SEQ"

        ' Each attribute row's ATTRIBUTE_KEY picks the label that receives its text: keys 1, 2 and
        ' 3 map to the three labels, other keys are ignored, and with no rows the labels keep
        ' their current text; CInt throws if the key is DBNull.
        DS = selectCustomerAttribute("")

        If DS.Tables(0).Rows.Count > 0 Then
            Dim j As Integer

            For j = 0 To DS.Tables(0).Rows.Count - 1

                Select Case CInt(DS.Tables(0).Rows(j)("ATTRIBUTE_KEY"))
                    Case 1
                        ' Item(0) is the row's first column, so the query's column order decides
                        ' which text appears on the label.
                        Me.lbl_attribute.Text = CStr(DS.Tables(0).Rows(j).Item(0))
                    Case 2
                        Me.lbl_attribute1.Text = CStr(DS.Tables(0).Rows(j).Item(0))
                    Case 3
                        Me.lbl_attribute2.Text = CStr(DS.Tables(0).Rows(j).Item(0))
                End Select
            Next

        End If

        Me.cmb_Possession.DataSource = clsCommonName.getLandholdingForm.Tables(0)
        Me.cmb_Possession.DisplayMember = "NAME"

        Me.cmb_building_type.DataSource = clsCommonName.getBuildingForm.Tables(0)
        Me.cmb_building_type.DisplayMember = "NAME"

        Me.cmb_maker.DataSource = clsCommonName.getHouseMaker.Tables(0)
        Me.cmb_maker.DisplayMember = "NAME"

        Me.cmb_building_structure.DataSource = clsCommonName.getBuildingStructure.Tables(0)
        Me.cmb_building_structure.DisplayMember = "NAME"

        Me.cmb_layout.DataSource = clsCommonName.getLayout.Tables(0)
        Me.cmb_layout.DisplayMember = "NAME"

        Me.cmb_land_unit.DataSource = clsCommonName.getLandUnit.Tables(0)
        Me.cmb_land_unit.DisplayMember = "NAME"

        ' The building-unit list is loaded from the same land-unit query as cmb_land_unit.
        Me.cmb_building_unit.DataSource = clsCommonName.getLandUnit.Tables(0)
        Me.cmb_building_unit.DisplayMember = "NAME"

        '   担当者の下拵え
        Me.cmb_receptionist_name.DataSource = getPersonList_sp().Tables(0)
        Me.cmb_receptionist_name.DisplayMember = "NAME"
        Me.cmb_receptionist_name.ValueMember = "PERSON_CD"
    End Sub

    '   機能      :   orderの情報を一覧の項目に設定する
    '   備考      :   押された行番号チェック後のメソッド

    Private Sub SetInfoDisplay()
        ' ALLNum is reused as scratch for the zip code first and then the phone number.
        Dim ALLNum As String                '   基本住所分類
        Dim zip_code() As String            '   郵便番号
        Dim phone() As String               '   電話番号
        '   値を成約エリアにセット

        Me.txt_cust_name.Text = Me.CUST_NAME            '   顧客名
        Me.txt_cust_name_kana.Text = Me.CUST_NAME_KANA  '   顧客名かな

        ALLNum = Me.ZIP_CODE                            '   郵便番号
        ' The value is split on hyphens: "123-4567" gives top "123" and bottom "4567", a value
        ' without a hyphen goes whole into top, and three or more parts match neither branch, so
        ' both boxes keep their old text.
        zip_code = ALLNum.Split("-"c)
        If zip_code.Length = 1 Then
            Me.txt_cust_zip_top.Text = zip_code(0)
        ElseIf zip_code.Length = 2 Then
            Me.txt_cust_zip_top.Text = zip_code(0)
            Me.txt_cust_zip_bottom.Text = zip_code(1)
        End If

        Me.txt_cust_address1.Text = Me.ADDRESS1         '   住所1
        Me.txt_cust_address2.Text = Me.ADDRESS2         '   住所2

        ALLNum = Me.PHONE                               '   電話番号
        ' "012-345-6789" fills top, middle and bottom; one or two parts fill only the leading
        ' boxes, and four or more parts leave all three unchanged.
        phone = ALLNum.Split("-"c)
        If phone.Length = 1 Then
            Me.txt_cust_phone_top.Text = phone(0)
        ElseIf phone.Length = 2 Then
            Me.txt_cust_phone_top.Text = phone(0)
            Me.txt_cust_phone_middle.Text = phone(1)
        ElseIf phone.Length = 3 Then
            Me.txt_cust_phone_top.Text = phone(0)
            Me.txt_cust_phone_middle.Text = phone(1)
            Me.txt_cust_phone_bottom.Text = phone(2)
        End If

        ' The house name is built from the customer name followed by " 様邸".
        Me.txt_house_name.Text = Me.CUST_NAME & " 様邸"

        '   郵便番号
        If zip_code.Length = 1 Then
            ' The house section reuses the zip and phone arrays split above, so it mirrors the
            ' customer's address and phone.
            Me.txt_house_zip_top.Text = zip_code(0)
        ElseIf zip_code.Length = 2 Then
            Me.txt_house_zip_top.Text = zip_code(0)
            Me.txt_house_zip_bottom.Text = zip_code(1)
        End If

        Me.txt_house_address1.Text = Me.ADDRESS1            '   住所
        Me.txt_house_address2.Text = Me.ADDRESS2            '   住所

        '   電話番号
        If phone.Length = 1 Then
            Me.txt_house_phone_top.Text = phone(0)
        ElseIf phone.Length = 2 Then
            Me.txt_house_phone_top.Text = phone(0)
            Me.txt_house_phone_middle.Text = phone(1)
        ElseIf phone.Length = 3 Then
            Me.txt_house_phone_top.Text = phone(0)
            Me.txt_house_phone_middle.Text = phone(1)
            Me.txt_house_phone_bottom.Text = phone(2)
        End If

        ' 受付日転記
        Call splitDate(Me.RECEPTIONIST_DATE, Me.cmb_reception_year.Text, Me.cmb_reception_month.Text, Me.cmb_reception_day.Text)

        ' The receptionist and salesman comboboxes are both selected by RECEPTIONIST_NAME through
        ' their displayed text.
        Me.cmb_receptionist.Text = Me.RECEPTIONIST_NAME                    '   担当者名称

        Me.cmb_salesman.Text = Me.RECEPTIONIST_NAME                    '   担当者名称

        '    工種
        Me.cmb_construction_form.Text = Me.KJT_NAME

        '    区分
        Me.cmb_inquiry_div.Text = Me.JNK_NAME

        ' Index 1 is the second entry of the rank list loaded in ClearDisplay; this throws if that
        ' list has fewer than two rows.
        Me.cmb_rank.SelectedIndex = 1

        Me.cmb_bui.Text = Me.BUI_NAME

        Me.txt_construction_name.Text = Me.CONSTRUCTION_NAME '   商品名

        '   年月日を転記
        Call splitDate(Me.RECEPTIONIST_DATE, Me.cmb_receptionist_year.Text, Me.cmb_receptionist_month.Text, Me.cmb_receptionist_day.Text)

        '   先方担当者を転記
        Me.cmb_receptionist_name.Text = Me.RECEPTIONIST_NAME

        ' LAST_ORDER_MONEY and COST each fill both the current and the last order fields, and
        ' RECEPTIONIST_DATE is passed to splitDate for the reception, receptionist and order
        ' dates, while the delivery date uses DELIVERY_DATE.
        Me.txt_order_money.Text = Me.LAST_ORDER_MONEY   '    受注金額

        Me.txt_cost.Text = Me.COST  '    原価

        '   年月日を転記
        Call splitDate(Me.RECEPTIONIST_DATE, Me.cmb_order_year.Text, Me.cmb_order_month.Text, Me.cmb_order_day.Text)
        Me.txt_last_order_money.Text = Me.LAST_ORDER_MONEY   '    受注金額

        Me.txt_last_cost.Text = Me.COST  '    原価

        Call splitDate(Me.DELIVERY_DATE, Me.cmb_delivery_year.Text, Me.cmb_delivery_month.Text, Me.cmb_delivery_day.Text)

    End Sub

    '   機能      :   物件検索処理の制御
    Private Sub setHomeData()
        ' The flow is: blank customer code shows a message and stops; otherwise the houses found
        ' for that code decide between disabling, filling from one row, or a selection dialog.
        Try
            Dim frm_select_house As New frm_select_house
            Dim ds As DataSet

            '   顧客IDが空白の場合処理中断
            If Me.txt_cust_customer_cd.Text = "" Then
                ErrMsgDialog("物件が見つかりませんでした。")
                ' The dialog form is disposed here as well, because the Dispose at the end of the
                ' Try is skipped by this early exit.
                frm_select_house.Dispose()
                Exit Sub
            End If

            '   指定した顧客CD検索時にヒットした物件を抽出する
            ds = selectHouse(Me.txt_cust_customer_cd.Text)

            '物件枚数が0枚の場合
            If ds.Tables(0).Rows.Count = 0 Then
                '   物件情報をクリア
                setControlEnabled(False)
                ' With no house for this customer the house group has just been disabled and the
                ' notice cleared; the house fields keep whatever text they held.
                Me.lbl_msg.Text = ""
            ElseIf ds.Tables(0).Rows.Count = 1 Then
                '   物件が1件ヒットの場合
                setHomeSearchData(ds)
                ' With exactly one hit, setHomeSearchData fills the fields from that row, the
                ' group becomes editable except the house name, and the notice warns that edits
                ' will change the existing house record.
                setControlEnabled(True)
                Me.txt_house_name.Enabled = False
                Me.lbl_msg.Text = "既存の物件情報です。修正すると既存の物件情報が修正されます。"

            ElseIf ds.Tables(0).Rows.Count > 1 Then
                '   物件が複数件ヒットの場合
                frm_select_house.customer_cd = Me.txt_cust_customer_cd.Text

                '   初回画面表示
                If frm_select_house.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                    ' Any dialog result other than Cancel copies every selected house field from
                    ' the dialog into the house section.
                    Me.txt_house_cd.Text = frm_select_house.select_house_cd
                    Me.txt_house_name.Text = frm_select_house.select_house_name
                    Me.txt_house_zip_top.Text = frm_select_house.select_zip_code_top
                    Me.txt_house_zip_bottom.Text = frm_select_house.select_zip_code_bottom
                    Me.txt_house_address1.Text = frm_select_house.select_address1
                    Me.txt_house_address2.Text = frm_select_house.select_address2
                    Me.cmb_fiscal_year.Text = frm_select_house.select_build_years
                    Me.txt_house_phone_top.Text = frm_select_house.select_phone_top
                    Me.txt_house_phone_middle.Text = frm_select_house.select_phone_middle
                    Me.txt_house_phone_bottom.Text = frm_select_house.select_phone_bottom
                    Me.txt_house_fax_top.Text = frm_select_house.select_fax_top
                    Me.txt_house_fax_middle.Text = frm_select_house.select_fax_middle
                    Me.txt_house_fax_bottom.Text = frm_select_house.select_fax_bottom
                    Me.txt_house_memo.Text = frm_select_house.select_memo
                    Me.cmb_Possession.Text = frm_select_house.select_possession
                    Me.cmb_building_type.Text = frm_select_house.select_building_type
                    Me.cmb_maker.Text = frm_select_house.select_maker
                    Me.cmb_building_structure.Text = frm_select_house.select_building_structure
                    Me.cmb_layout.Text = frm_select_house.select_layout
                    Me.txt_land_area.Text = frm_select_house.select_land_area
                    Me.cmb_land_unit.Text = frm_select_house.select_land_unit
                    Me.txt_building_area.Text = frm_select_house.select_building_area
                    Me.cmb_building_unit.Text = frm_select_house.select_building_unit
                    Me.txt_parking.Text = frm_select_house.select_parking
                    Me.txt_common_id.Text = frm_select_house.select_common_id
                    setControlEnabled(True)
                    Me.txt_house_name.Enabled = False
                    Me.lbl_msg.Text = "既存の物件情報です。修正すると既存の物件情報が修正されます。"
                Else
                    ' On Cancel, a house name already on screen means a house is still loaded, so
                    ' the group stays editable with the notice; a blank name disables the group.
                    If Me.txt_house_name.Text = "" Then
                        '   キャンセルで終了した場合、選択されていない場合処理続行不可
                        setControlEnabled(False)
                        Me.lbl_msg.Text = ""
                    Else
                        setControlEnabled(True)
                        Me.txt_house_name.Enabled = False
                        Me.lbl_msg.Text = "既存の物件情報です。修正すると既存の物件情報が修正されます。"
                    End If
                End If
            End If
            ' Disposal runs on every path that leaves the Try normally; the Catch ends the program
            ' instead.
            frm_select_house.Dispose()
        Catch ex As Exception
            ' The error is logged with its stack trace, message 90001 is shown, and the End
            ' statement then terminates the whole application at once.
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    '   機能      :   指定した物件情報のレコードを検索する
    '   返り値    :   物件情報一覧
    Private Sub setHomeSearchData(ByVal ds As DataSet)

        ' Only row 0 is read, so the caller must pass a table with at least one row; CUSTOMER_CD
        ' goes through CStr, which throws on DBNull, while the other columns pass through
        ' convertDBNull.
        Try
            '   取得した物件情報を表示
            Me.txt_cust_customer_cd.Text = CStr(ds.Tables(0).Rows(0).Item("CUSTOMER_CD"))
            Me.txt_house_cd.Text = convertDBNull(ds.Tables(0).Rows(0).Item("HOUSE_CD"))
            Me.txt_house_name.Text = convertDBNull(ds.Tables(0).Rows(0).Item("HOUSE_NAME"))
            Dim ALLNum As String = convertDBNull(ds.Tables(0).Rows(0).Item("ZIP_CODE"))
            ' The house zip code is split on hyphens by the same one-or-two-part rule used in
            ' SetInfoDisplay.
            Dim zip_code() As String = ALLNum.Split("-"c)
            If zip_code.Length = 1 Then
                Me.txt_house_zip_top.Text = zip_code(0)
            ElseIf zip_code.Length = 2 Then
                Me.txt_house_zip_top.Text = zip_code(0)
                Me.txt_house_zip_bottom.Text = zip_code(1)
            End If

            Me.txt_house_address1.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ADDRESS"))
            Me.txt_house_address2.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ADDRESS2"))
            Me.cmb_fiscal_year.Text = convertDBNull(ds.Tables(0).Rows(0).Item("BUILD_YEARS"))
            ALLNum = convertDBNull(ds.Tables(0).Rows(0).Item("PHONE"))
            Dim phone() As String = ALLNum.Split("-"c)
            If phone.Length = 1 Then
                Me.txt_house_phone_top.Text = phone(0)
            ElseIf phone.Length = 2 Then
                Me.txt_house_phone_top.Text = phone(0)
                Me.txt_house_phone_middle.Text = phone(1)
            ElseIf phone.Length = 3 Then
                Me.txt_house_phone_top.Text = phone(0)
                Me.txt_house_phone_middle.Text = phone(1)
                Me.txt_house_phone_bottom.Text = phone(2)
            End If

            ALLNum = convertDBNull(ds.Tables(0).Rows(0).Item("FAX"))
            ' Fax numbers follow the phone rule: one to three hyphen-separated parts fill the
            ' leading boxes, and more parts leave them unchanged.
            Dim fax() As String = ALLNum.Split("-"c)
            If fax.Length = 1 Then
                Me.txt_house_fax_top.Text = fax(0)
            ElseIf fax.Length = 2 Then
                Me.txt_house_fax_top.Text = fax(0)
                Me.txt_house_fax_middle.Text = fax(1)
            ElseIf fax.Length = 3 Then
                Me.txt_house_fax_top.Text = fax(0)
                Me.txt_house_fax_middle.Text = fax(1)
                Me.txt_house_fax_bottom.Text = fax(2)
            End If

            ' The remaining house columns are copied by name; comboboxes receive the stored text
            ' rather than a selected index.
            Me.txt_house_memo.Text = convertDBNull(ds.Tables(0).Rows(0).Item("MEMO"))
            Me.cmb_Possession.Text = convertDBNull(ds.Tables(0).Rows(0).Item("POSSESSION"))
            Me.cmb_building_type.Text = convertDBNull(ds.Tables(0).Rows(0).Item("BUILDING_TYPE"))
            Me.cmb_maker.Text = convertDBNull(ds.Tables(0).Rows(0).Item("MAKER"))
            Me.cmb_building_structure.Text = convertDBNull(ds.Tables(0).Rows(0).Item("BUILDING_STRUCTURE"))
            Me.cmb_layout.Text = convertDBNull(ds.Tables(0).Rows(0).Item("LAYOUT"))
            Me.txt_land_area.Text = convertDBNull(ds.Tables(0).Rows(0).Item("LAND_AREA"))
            Me.cmb_land_unit.Text = convertDBNull(ds.Tables(0).Rows(0).Item("LAND_UNIT"))
            Me.txt_building_area.Text = convertDBNull(ds.Tables(0).Rows(0).Item("BUILDING_AREA"))
            Me.cmb_building_unit.Text = convertDBNull(ds.Tables(0).Rows(0).Item("BUILDING_UNIT"))
            Me.txt_parking.Text = convertDBNull(ds.Tables(0).Rows(0).Item("PARKING"))
            Me.txt_common_id.Text = convertDBNull(ds.Tables(0).Rows(0).Item("COMMON_ID"))

        Catch ex As Exception
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    '   機能      :   顧客にかかわるコントロールに設定された値を初期化する
    '   返り値    :   なし
    Public Sub clearCustomerValue()

        Try

            ' TextBoxes are emptied, and comboboxes are moved to their first item rather than
            ' blanked; a combobox with no items is left untouched.
            For Each c As Control In Me.grp_customer.Controls
                If TypeOf c Is System.Windows.Forms.TextBox Then
                    c.Text = ""
                End If
                If TypeOf c Is System.Windows.Forms.ComboBox Then
                    With CType(c, ComboBox)
                        If .Items.Count > 0 Then
                            .SelectedIndex = 0
                        End If
                    End With
                End If

            Next

            ' The birth-date comboboxes are set to empty text here, apart from the group loop.
            Me.cmb_year.Text = ""
            Me.cmb_month.Text = ""
            Me.cmb_day.Text = ""

            ' Clearing the customer also disables the house group and clears the notice, so house
            ' editing stays closed until setHomeData enables it again.
            Me.setControlEnabled(False)
            Me.lbl_msg.Text = ""

        Catch ex As Exception
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    '   機能      :   物件にかかわるコントロールに設定された値を初期化する
    '   返り値    :   なし
    Public Sub clearHouseValue()

        Try

            For Each c As Control In Me.grp_house.Controls
                If TypeOf c Is System.Windows.Forms.TextBox Then
                    c.Text = ""
                End If
                If TypeOf c Is System.Windows.Forms.ComboBox Then
                    With CType(c, ComboBox)
                        If .Items.Count > 0 Then
                            .SelectedIndex = 0
                        End If
                    End With
                End If

            Next

            ' The fiscal year is set to empty text after the loop has reset the group's
            ' comboboxes.
            Me.cmb_fiscal_year.Text = ""

        Catch ex As Exception
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    '   機能      :   紹介者にかかわるコントロールに設定された値を初期化する
    '   返り値    :   なし
    Public Sub clearIntroducerValue()

        Try

            ' The business group is reset by the same rule: TextBoxes emptied, non-empty
            ' comboboxes set to their first item.
            For Each c As Control In Me.grp_business.Controls
                If TypeOf c Is System.Windows.Forms.TextBox Then
                    c.Text = ""
                End If
                If TypeOf c Is System.Windows.Forms.ComboBox Then
                    With CType(c, ComboBox)
                        If .Items.Count > 0 Then
                            .SelectedIndex = 0
                        End If
                    End With
                End If

            Next

        Catch ex As Exception
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub


    '   機能      :   商談入力で使用する物件情報のenableを制御する
    '   返り値    :   なし
    '   備考      :   画面表示にも使用
    Public Sub setControlEnabled(ByVal value As Boolean)

        ' Only TextBoxes and ComboBoxes directly inside grp_house change state, together with the
        ' zip-search and address-copy buttons; other controls in the group are left as they are.
        For Each c As Control In Me.grp_house.Controls
            If TypeOf c Is System.Windows.Forms.TextBox Then
                c.Enabled = value
            End If
            If TypeOf c Is System.Windows.Forms.ComboBox Then
                c.Enabled = value
            End If
        Next

        Me.btn_house_zip_search.Enabled = value
        Me.btn_address_copy.Enabled = value

    End Sub

#End Region


End Class
