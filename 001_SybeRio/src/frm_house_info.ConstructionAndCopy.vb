' Handles the house-information form's flows for starting a new construction inquiry, copying the
' customer's contact details into the house fields, and showing the stored house record. The
' new-construction handler fills an inquiry dialog. Only if that dialog returns OK does it open a
' construction-input dialog, keyed by the business code the first dialog leaves behind, and then
' reload the form's lists through AllRefresh. Every method reads the form's select_customer_cd
' and/or select_house_cd, so these must be set first. The two button handlers and setHouseCommon
' send any exception to the log, show an error dialog with code 90001 and call End, which stops
' the whole application.
Imports System.Data
Imports System.Data.SqlClient


Partial Public Class frm_house_info
    Inherits System.Windows.Forms.Form

    ' --------------------------------------------------
    ' 変数・定数宣言
    ' --------------------------------------------------


    ' --------------------------------------------------
    ' 家建築新規
    ' --------------------------------------------------

    Private Sub btn_construction_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_construction_new.Click

        ' Everything from building the inquiry dialog to the follow-up input dialog sits in one
        ' Try, so a failure at any step, including a data-access call, ends the application
        ' through the handler below.
        Try

            ' OBJCOM is the loop variable for the four group-clearing loops. count serves both as
            ' the year value in the year loops and as the row index in the attribute loop.
            Dim OBJCOM As Control
            Dim count As Integer
            Dim ds As DataSet

            '反響入力画面の生成
            Dim frm_construction As New frm_house_inquiry_new()

            'InputBox(入力欄)のクリア
            frm_construction.cmb_year.Items.Clear()
            ' The blank first entry, selected here, lets the year and fiscal-year combos start
            ' empty. The reception-year combo gets no blank entry, so its list begins with the
            ' latest year.
            frm_construction.cmb_year.Items.Add("")
            frm_construction.cmb_year.SelectedItem = ""
            frm_construction.cmb_fiscal_year.Items.Clear()
            frm_construction.cmb_fiscal_year.Items.Add("")
            frm_construction.cmb_fiscal_year.SelectedItem = ""
            frm_construction.cmb_reception_year.Items.Clear()

            'コンボボックスに値を設定する
            For count = Year(Now) + ADD_YEAR To START_YEAR Step -1
                ' The loop counts down from Year(Now) + ADD_YEAR to START_YEAR, so the newest year
                ' is listed first. If START_YEAR is above the upper bound, Step -1 adds no years.
                frm_construction.cmb_year.Items.Add(count)
                frm_construction.cmb_fiscal_year.Items.Add(count)
                frm_construction.cmb_reception_year.Items.Add(count)
            Next

            '性別
            frm_construction.cmb_sex.SelectedIndex = 0
            '種類
            frm_construction.cmb_kind.SelectedIndex = 0

            '受付日
            frm_construction.cmb_reception_year.Text = Now.Year
            ' This first date assignment is unpadded. The date is written again, zero-padded,
            ' after the clearing loops below.
            frm_construction.cmb_reception_month.Text = Now.Month
            frm_construction.cmb_reception_day.Text = Now.Day

            'リストデータ取得
            Dim frm_commonName As New clsCommonName

            '受付者
            frm_construction.cmb_receptionist.DataSource = getPersonList_sp.Tables(0)
            ' ValueMember PERSON_CD makes SelectedValue yield the person code while NAME is shown.
            ' The same applies to the other two person combos.
            frm_construction.cmb_receptionist.DisplayMember = "NAME"
            '【追加】　2007/6/8
            frm_construction.cmb_receptionist.ValueMember = "PERSON_CD"

            '営業担当
            frm_construction.cmb_salesman.DataSource = getPersonList_sp.Tables(0)
            frm_construction.cmb_salesman.DisplayMember = "NAME"
            '【追加】　2007/6/8
            frm_construction.cmb_salesman.ValueMember = "PERSON_CD"

            '建築内容
            frm_construction.cmb_construction_form.DataSource = frm_commonName.getConstruction_sp.Tables(0)
            ' Only DisplayMember is set here, so for this combo and the inquiry-type and rank
            ' combos, SelectedValue is the bound row rather than a single column.
            frm_construction.cmb_construction_form.DisplayMember = "NAME"

            '事案種別 
            frm_construction.cmb_inquiry_div.DataSource = frm_commonName.getCourse_sp.Tables(0)
            frm_construction.cmb_inquiry_div.DisplayMember = "NAME"

            'ランク
            frm_construction.cmb_rank.DataSource = selectRank_sp.Tables(0)
            frm_construction.cmb_rank.DisplayMember = "RANK_NAME"

            'お客様ランク
            frm_construction.cmb_cus_rank.DataSource = selectCustomerRank_sp.Tables(0)
            frm_construction.cmb_cus_rank.DisplayMember = "RANK_NAME"

            '営業担当
            frm_construction.cmb_cus_salesman.DataSource = getPersonList_sp.Tables(0)
            frm_construction.cmb_cus_salesman.DisplayMember = "NAME"
            '【追加】　2007/6/8
            frm_construction.cmb_cus_salesman.ValueMember = "PERSON_CD"

            'お客様属性
            ds = selectCustomerAttribute("")

            ' Each attribute row is routed by its ATTRIBUTE_KEY. Key 1, 2 or 3 puts the row's
            ' first column into the matching label, and any other key is skipped. A DBNull key
            ' makes CInt throw, which reaches the handler.
            If ds.Tables(0).Rows.Count > 0 Then
                For count = 0 To ds.Tables(0).Rows.Count - 1
                    Select Case CInt(ds.Tables(0).Rows(count).Item("ATTRIBUTE_KEY"))
                        Case 1
                            frm_construction.lbl_attribute.Text = ds.Tables(0).Rows(count).Item(0)
                        Case 2
                            frm_construction.lbl_attribute1.Text = ds.Tables(0).Rows(count).Item(0)
                        Case 3
                            frm_construction.lbl_attribute2.Text = ds.Tables(0).Rows(count).Item(0)
                    End Select
                Next
            End If


            '所有形態
            frm_construction.cmb_Possession.DataSource = frm_commonName.getLandholdingForm.Tables(0)
            frm_construction.cmb_Possession.DisplayMember = "NAME"

            '建物種類
            frm_construction.cmb_building_type.DataSource = frm_commonName.getBuildingForm.Tables(0)
            frm_construction.cmb_building_type.DisplayMember = "NAME"

            '建物メーカー
            frm_construction.cmb_maker.DataSource = frm_commonName.getHouseMaker.Tables(0)
            frm_construction.cmb_maker.DisplayMember = "NAME"

            '建物構造
            frm_construction.cmb_building_structure.DataSource = frm_commonName.getBuildingStructure.Tables(0)
            frm_construction.cmb_building_structure.DisplayMember = "NAME"

            '間取り
            frm_construction.cmb_layout.DataSource = frm_commonName.getLayout.Tables(0)
            frm_construction.cmb_layout.DisplayMember = "NAME"

            '敷地単位
            frm_construction.cmb_land_unit.DataSource = frm_commonName.getLandUnit.Tables(0)
            frm_construction.cmb_land_unit.DisplayMember = "NAME"

            '建物単位
            frm_construction.cmb_building_unit.DataSource = frm_commonName.getLandUnit.Tables(0)
            ' The building-unit combo is bound to the same getLandUnit list as the land-unit
            ' combo.
            frm_construction.cmb_building_unit.DisplayMember = "NAME"

            ' Each of the four group loops blanks every TextBox and ComboBox directly inside the
            ' group. A combo with items is then reset to index 0. Bound combos therefore show
            ' their first row, and a year combo with a blank entry shows that blank.
            For Each OBJCOM In frm_construction.grp_customer.Controls
                If TypeOf OBJCOM Is TextBox Then
                    OBJCOM.Text = ""
                End If
                If TypeOf OBJCOM Is ComboBox Then
                    OBJCOM.Text = ""
                    Dim OBJCBO As ComboBox = DirectCast(OBJCOM, ComboBox)
                    If OBJCBO.Items.Count > 0 Then
                        OBJCBO.SelectedIndex = 0
                    End If
                End If
            Next
            For Each OBJCOM In frm_construction.grp_house.Controls
                If TypeOf OBJCOM Is TextBox Then
                    OBJCOM.Text = ""
                End If
                If TypeOf OBJCOM Is ComboBox Then
                    OBJCOM.Text = ""
                    Dim OBJCBO As ComboBox = DirectCast(OBJCOM, ComboBox)
                    If OBJCBO.Items.Count > 0 Then
                        OBJCBO.SelectedIndex = 0
                    End If
                End If
            Next
            For Each OBJCOM In frm_construction.grp_introducer.Controls
                If TypeOf OBJCOM Is TextBox Then
                    OBJCOM.Text = ""
                End If
                If TypeOf OBJCOM Is ComboBox Then
                    OBJCOM.Text = ""
                    Dim OBJCBO As ComboBox = DirectCast(OBJCOM, ComboBox)
                    If OBJCBO.Items.Count > 0 Then
                        OBJCBO.SelectedIndex = 0
                    End If
                End If
            Next
            For Each OBJCOM In frm_construction.grp_inquiry.Controls
                If TypeOf OBJCOM Is TextBox Then
                    OBJCOM.Text = ""
                End If
                If TypeOf OBJCOM Is ComboBox Then
                    OBJCOM.Text = ""
                    Dim OBJCBO As ComboBox = DirectCast(OBJCOM, ComboBox)
                    If OBJCBO.Items.Count > 0 Then
                        OBJCBO.SelectedIndex = 0
                    End If
                End If
            Next

            '反響入力系
            '受付日
            frm_construction.cmb_reception_year.Text = Now.Year
            ' The reception date is applied again after the loops, because they blank the Text of
            ' every combo they reach. Month and day get a leading zero, so 5 March gives "03" and
            ' "05", while 12 stays "12".
            If Now.Month.ToString.Length = 1 Then
                frm_construction.cmb_reception_month.Text = "0" & CStr(Now.Month)
            Else
                frm_construction.cmb_reception_month.Text = Now.Month
            End If
            If Now.Day.ToString.Length = 1 Then
                frm_construction.cmb_reception_day.Text = "0" & CStr(Now.Day)
            Else
                frm_construction.cmb_reception_day.Text = Now.Day
            End If

            ' These pass the current customer and house keys to the dialog. insert_business_cd is
            ' reset to "" so that the value read back after ShowDialog comes only from this dialog
            ' run.
            frm_construction.select_customer_cd = select_customer_cd
            frm_construction.select_house_cd = select_house_cd
            frm_construction.insert_business_cd = ""

            '反響追加処理
            If frm_construction.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The construction-input dialog is built only when the inquiry dialog closed with
                ' OK.
                Dim frm_construction_input As New frm_construction_input()

                'InputBox(入力欄)のクリア
                frm_construction_input.cmb_est_year.Items.Clear()
                ' These three year lists are refilled with the same descending range but with no
                ' blank entry. Each then defaults to today's zero-padded date.
                frm_construction_input.cmb_kei_year.Items.Clear()
                frm_construction_input.cmb_delivery_year.Items.Clear()

                For count = Now.Year + ADD_YEAR To START_YEAR Step -1
                    frm_construction_input.cmb_est_year.Items.Add(count)
                    frm_construction_input.cmb_kei_year.Items.Add(count)
                    frm_construction_input.cmb_delivery_year.Items.Add(count)
                Next

                '工事種類別
                frm_construction_input.cmb_est_year.Text = Now.Year
                If Now.Month.ToString.Length = 1 Then
                    frm_construction_input.cmb_est_month.Text = "0" & CStr(Now.Month)
                Else
                    frm_construction_input.cmb_est_month.Text = Now.Month
                End If
                If Now.Day.ToString.Length = 1 Then
                    frm_construction_input.cmb_est_day.Text = "0" & CStr(Now.Day)
                Else
                    frm_construction_input.cmb_est_day.Text = Now.Day
                End If

                'フォロー

                frm_construction_input.cmb_kei_year.Text = Now.Year
                If Now.Month.ToString.Length = 1 Then
                    frm_construction_input.cmb_kei_month.Text = "0" & CStr(Now.Month)
                Else
                    frm_construction_input.cmb_kei_month.Text = Now.Month
                End If
                If Now.Day.ToString.Length = 1 Then
                    frm_construction_input.cmb_kei_day.Text = "0" & CStr(Now.Day)
                Else
                    frm_construction_input.cmb_kei_day.Text = Now.Day
                End If

                'デフォルト値(年、月、日)
                frm_construction_input.cmb_delivery_year.Text = Now.Year
                If Now.Month.ToString.Length = 1 Then
                    frm_construction_input.cmb_delivery_month.Text = "0" & CStr(Now.Month)
                Else
                    frm_construction_input.cmb_delivery_month.Text = Now.Month
                End If
                If Now.Day.ToString.Length = 1 Then
                    frm_construction_input.cmb_delivery_day.Text = "0" & CStr(Now.Day)
                Else
                    frm_construction_input.cmb_delivery_day.Text = Now.Day
                End If

                ' This links the input form to the business code that the inquiry dialog left in
                ' insert_business_cd. If the dialog never set it, the link is the "" set above.
                frm_construction_input.select_business_cd = frm_construction.insert_business_cd

                '反響追加処理
                If frm_construction_input.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' When the input is accepted, AllRefresh reloads the construction history,
                    ' appliance, trader and diagnosis lists for the current customer and house
                    ' pair.
                    AllRefresh()
                End If
                ' Forms shown with ShowDialog are not disposed when they close, so both dialogs
                ' are disposed explicitly once their results have been read.
                frm_construction_input.Dispose()

            End If
            frm_construction.Dispose()

        Catch ex As Exception

            ' The message and stack trace are written to the log before the error dialog appears.
            ' The End that follows terminates the application instead of returning to the form.
            Dim log As New clsLog()
            log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try

    End Sub

    ' --------------------------------------------------
    ' 工事案件追加
    ' --------------------------------------------------

    Private Sub btn_copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_copy.Click

        ' Copies the customer's postal code, two address lines, phone and fax into the house
        ' fields. Only row 0 of getCustomerInfo is used. An empty result makes Rows(0) throw,
        ' which reaches the handler.
        Try
            Dim ds As DataSet
            ds = getCustomerInfo(select_customer_cd)

            '2007/08/02 住所分割対応 start

            Dim i_full_str As String
            Dim i_earr() As String
            Dim phoneArr() As String
            Dim faxArr() As String

            ' When ZIP_CODE is null, both postal-code boxes keep whatever they already held.
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("ZIP_CODE")) Then

                i_full_str = CType(ds.Tables(0).Rows(0).Item("ZIP_CODE"), String)
                ' The code is split on hyphens. "123-4567" fills top "123" and bottom "4567",
                ' while "1234567" fills top and clears bottom. Three or more parts match neither
                ' branch and leave both boxes untouched.
                i_earr = i_full_str.Split("-"c)

                If i_earr.Length = 1 Then   '分割数1
                    Me.txt_zip_top.Text = i_earr(0)
                    Me.txt_zip_bottom.Text = ""
                ElseIf i_earr.Length = 2 Then   '分割数2
                    Me.txt_zip_top.Text = i_earr(0)
                    Me.txt_zip_bottom.Text = i_earr(1)
                End If

            End If

            '住所
            ' 2007/09/04 2次修正 全角設定による不具合対応 Start
            Me.txt_address.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ADDRESS1"))
            ' 2007/09/04 2次修正 全角設定による不具合対応 End

            Me.txt_address2.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ADDRESS2"))

            '2007/08/02 住所分割対応 end

            If Not IsDBNull(ds.Tables(0).Rows(0).Item("PHONE")) Then
                ' Each phone piece goes to its own box: "03-1234-5678" fills top, middle and
                ' bottom in order. Fewer parts clear the unused boxes. Four or more parts, or a
                ' null PHONE, leave all three boxes as they were.
                i_full_str = CType(ds.Tables(0).Rows(0).Item("PHONE"), String)

                phoneArr = i_full_str.Split("-"c)

                If phoneArr.Length = 1 Then
                    Me.txt_phone_top.Text = phoneArr(0)
                    Me.txt_phone_middle.Text = ""
                    Me.txt_phone_bottom.Text = ""
                End If
                If phoneArr.Length = 2 Then
                    Me.txt_phone_top.Text = phoneArr(0)
                    Me.txt_phone_middle.Text = phoneArr(1)
                    Me.txt_phone_bottom.Text = ""
                End If
                If phoneArr.Length = 3 Then
                    Me.txt_phone_top.Text = phoneArr(0)
                    Me.txt_phone_middle.Text = phoneArr(1)
                    Me.txt_phone_bottom.Text = phoneArr(2)
                End If
            End If

            If Not IsDBNull(ds.Tables(0).Rows(0).Item("FAX")) Then
                i_full_str = CType(ds.Tables(0).Rows(0).Item("FAX"), String)

                ' The fax is split exactly like the phone number, with the same one-, two- and
                ' three-part cases.
                faxArr = i_full_str.Split("-"c)

                If faxArr.Length = 1 Then
                    Me.txt_fax_top.Text = faxArr(0)
                    Me.txt_fax_middle.Text = ""
                    Me.txt_fax_bottom.Text = ""
                End If
                If faxArr.Length = 2 Then
                    Me.txt_fax_top.Text = faxArr(0)
                    Me.txt_fax_middle.Text = faxArr(1)
                    Me.txt_fax_bottom.Text = ""
                End If
                If faxArr.Length = 3 Then
                    Me.txt_fax_top.Text = faxArr(0)
                    Me.txt_fax_middle.Text = faxArr(1)
                    Me.txt_fax_bottom.Text = faxArr(2)
                End If
            End If

        Catch ex As Exception

            Dim log As New clsLog()
            log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try

    End Sub

    ' --------------------------------------------------
    ' 家建築表示
    ' --------------------------------------------------

    Private Sub setHouseCommon()

        ' Shows the stored house record for the current customer and house in the form's fields.
        ' Only row 0 of selectHouse_Common is read.
        Try

            Dim phoneArr() As String
            Dim faxArr() As String
            Dim zipArr() As String
            Dim ds As DataSet
            ' clearHouseInfo runs first because the split branches below write only the parts they
            ' have. With a one-part postal code, for example, txt_zip_bottom keeps whatever this
            ' call left in it.
            clearHouseInfo()

            '全体
            ds = selectHouse_Common(select_customer_cd, select_house_cd)

            '物件名
            Me.txt_object_name.Text = convertDBNull(ds.Tables(0).Rows(0).Item("HOUSE_NAME"))
            '郵便番号
            zipArr = (convertDBNull(ds.Tables(0).Rows(0).Item("ZIP_CODE"))).Split("-"c)
            ' The postal code is passed through convertDBNull before Split. An empty string splits
            ' into one empty part, so the top box gets "".
            If zipArr.Length = 1 Then
                Me.txt_zip_top.Text = zipArr(0)
            End If
            If zipArr.Length = 2 Then
                Me.txt_zip_top.Text = zipArr(0)
                Me.txt_zip_bottom.Text = zipArr(1)
            End If
            ' 2007/09/04 2次修正 全角設定による不具合対応 Start
            '住所
            Me.txt_address.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ADDRESS"))
            Me.txt_address2.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ADDRESS2"))
            ' 2007/09/04 2次修正 全角設定による不具合対応 End

            '電話番号
            phoneArr = (convertDBNull(ds.Tables(0).Rows(0).Item("PHONE"))).Split("-"c)
            ' A phone value with more than three hyphen-separated parts matches no branch, and all
            ' three phone boxes keep their earlier contents.
            If phoneArr.Length = 1 Then
                Me.txt_phone_top.Text = phoneArr(0)
            End If
            If phoneArr.Length = 2 Then
                Me.txt_phone_top.Text = phoneArr(0)
                Me.txt_phone_middle.Text = phoneArr(1)
            End If
            If phoneArr.Length = 3 Then
                Me.txt_phone_top.Text = phoneArr(0)
                Me.txt_phone_middle.Text = phoneArr(1)
                Me.txt_phone_bottom.Text = phoneArr(2)
            End If

            'FAX
            faxArr = (convertDBNull(ds.Tables(0).Rows(0).Item("FAX"))).Split("-"c)
            ' The fax is split the same way: one to three parts fill boxes from the top, and any
            ' other count writes nothing.
            If faxArr.Length = 1 Then
                Me.txt_fax_top.Text = faxArr(0)
            End If
            If faxArr.Length = 2 Then
                Me.txt_fax_top.Text = faxArr(0)
                Me.txt_fax_middle.Text = faxArr(1)
            End If
            If faxArr.Length = 3 Then
                Me.txt_fax_top.Text = faxArr(0)
                Me.txt_fax_middle.Text = faxArr(1)
                Me.txt_fax_bottom.Text = faxArr(2)
            End If

            '所有形態
            Me.cmb_Possession.Text = convertDBNull(ds.Tables(0).Rows(0).Item("POSSESSION"))
            '建物種類
            Me.cmb_building_type.Text = convertDBNull(ds.Tables(0).Rows(0).Item("BUILDING_TYPE"))
            '建物メーカー
            Me.cmb_maker.Text = convertDBNull(ds.Tables(0).Rows(0).Item("MAKER"))
            '建物構造
            Me.cmb_building_structure.Text = convertDBNull(ds.Tables(0).Rows(0).Item("BUILDING_STRUCTURE"))
            '建築年数
            Me.cmb_build_years.Text = convertDBNull(ds.Tables(0).Rows(0).Item("BUILD_YEARS"))
            '間取り
            Me.cmb_layout.Text = convertDBNull(ds.Tables(0).Rows(0).Item("LAYOUT"))
            '敷地面積
            Me.txt_land_area.Text = convertDBNull(ds.Tables(0).Rows(0).Item("LAND_AREA"))
            '敷地単位
            Me.cmb_land_unit.Text = convertDBNull(ds.Tables(0).Rows(0).Item("LAND_UNIT"))
            '建物面積
            Me.txt_building_area.Text = convertDBNull(ds.Tables(0).Rows(0).Item("BUILDING_AREA"))
            '建物単位
            Me.cmb_building_unit.Text = convertDBNull(ds.Tables(0).Rows(0).Item("BUILDING_UNIT"))
            '駐車台数
            Me.txt_parking.Text = convertDBNull(ds.Tables(0).Rows(0).Item("PARKING"))
            'メモ
            Me.txt_house_memo.Text = convertDBNull(ds.Tables(0).Rows(0).Item("MEMO"))
            '共用ID
            Me.txt_common_id.Text = convertDBNull(ds.Tables(0).Rows(0).Item("COMMON_ID"))

            ' setEnable is called with False only after every field has been filled. An exception
            ' above skips it.
            setEnable(False)

        Catch ex As Exception

            Dim log As New clsLog()
            log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try

    End Sub

    ' --------------------------------------------------
    ' タイトル表示
    ' --------------------------------------------------

    Private Sub setCustomerName()

        ' Builds the title from the current customer's name. This method has no Try, so an
        ' exception from getCustomerName propagates to the caller.
        Dim name As String = ""

        name = getCustomerName(select_customer_cd)
        ' The title reads as the name followed by 様の物件情報. An empty name leaves only that suffix.
        lbl_name.Text = name + "様の物件情報"

    End Sub


    ' --------------------------------------------------
    ' 全再表示処理
    ' --------------------------------------------------

    Private Sub AllRefresh()

        '工事履歴
        refresh_history(selectConstruction(select_customer_cd, select_house_cd, False))
        '実施物件
        refresh_appliance(selectApplianceList(select_customer_cd, select_house_cd))
        '取引状況
        refresh_trader(selectTraderList(select_customer_cd, select_house_cd))
        '診断情報
        refresh_Water(selectDiagnosisInfo(select_customer_cd, select_house_cd))

    End Sub

End Class
