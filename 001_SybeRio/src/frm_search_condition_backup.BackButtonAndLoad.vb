' Sets up a multi-section search condition screen shown as an MDI child, and hands control back to
' the parent window when Button2 is clicked. The Load handler first sets load_flg and then fills
' every section's combo boxes from lookup queries, fixed literal lists and descending year lists.
' It then puts each numbered condition row into a starting state: its selector combo goes to index
' 0, the section's set...items method is called with the row number and 0, and the section's
' set...ItemEnable method is called with False. Both handlers share one error path that logs the
' exception, shows a dialog built from message code 90001 and ends the application with End.
Option Strict Off
Option Explicit On

Imports System.Drawing.Color
Imports System.Drawing.Font
Imports System.Drawing.FontStyle
Imports System.Math
Imports Microsoft.VisualBasic.ControlChars

Partial Public Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

#Region " イベント定義 "
    '****************************************************************************
    '   機能 : 元の画面に戻るボタンがクリックされた時のイベント
    '   備考 : 
    '   引数 : sender : 呼出元
    '          e      : 処理イベントに渡されるデータ
    '**************************************************************************
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Any failure here, including a missing or wrongly typed MDI parent, goes to the Catch
        ' below and ends the application instead of leaving this form open.
        Try

            Dim kokyakukanri As MainWindow
            ' With Option Strict Off, the Form returned by MdiParent is narrowed to MainWindow at
            ' run time. A parent of another type raises InvalidCastException. A form shown without
            ' an MDI parent leaves kokyakukanri as Nothing, so the next call raises
            ' NullReferenceException.
            kokyakukanri = Me.MdiParent
            ' Navigation is delegated entirely to the parent window; this handler neither closes
            ' nor hides the current form itself.
            kokyakukanri.Event_顧客情報管理へ()

        Catch ex As Exception
            ' The log receives the full stack trace while the user only sees the coded message.
            ' End then terminates the whole process, so no Finally, FormClosing or further
            ' navigation code runs.
            Dim flog As New clsLog
            flog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try

    End Sub
    '****************************************************************************
    '   機能 : フォームロード時のイベント
    '   備考 : 
    '   引数 : sender : 呼出元
    '          e      : 処理イベントに渡されるデータ
    '**************************************************************************
    Private Sub frm_search_condition_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' One Try covers the whole load. An exception from any lookup query or control lookup
        ' therefore abandons the rest of the population and ends the application through the
        ' Catch.
        Try
            Dim cls_construction As clsCommonName
            Dim cmb_target As ComboBox
            Dim cls_com_name As clsCommonName
            Dim dt As DataSet
            Dim i As Integer
            Dim tmp_txt As String

            ' Set before any combo box is filled, so code that reads load_flg during the
            ' DataSource and SelectedIndex assignments below sees 1; nothing in this method resets
            ' it.
            load_flg = 1

            '------------------------2012.05.11 add----------------

            '出展ＩＤ
            dt = selectCustomerAttribute("")

            If dt.Tables(0).Rows.Count > 0 Then
                For i = 0 To dt.Tables(0).Rows.Count - 1
                    ' Column 0 of each row becomes the item text. With Option Strict Off, a DBNull
                    ' in that column cannot convert to String and raises InvalidCastException.
                    tmp_txt = dt.Tables(0).Rows(i).Item(0)
                    ' The same text goes into all three common-attribute combos, so their lists
                    ' stay identical and one index means the same attribute in each.
                    cmb_Common1.Items.Add(tmp_txt)
                    cmb_Common2.Items.Add(tmp_txt)
                    cmb_Common3.Items.Add(tmp_txt)
                Next i
            End If

            '挿入年度　
            cmb_year_1.Items.Clear()
            cmb_year_2.Items.Clear()
            cmb_year_3.Items.Clear()
            ' The empty string at index 0 gives every year combo a no-year choice ahead of the
            ' years, which are added as Integer values rather than strings.
            cmb_year_1.Items.Add("")
            cmb_year_2.Items.Add("")
            cmb_year_3.Items.Add("")
            ' For bounds are evaluated once, so the list runs from Now.Year + ADD_YEAR down to
            ' START_YEAR inclusive. For example, with a start of 2030 and START_YEAR of 2028, each
            ' combo holds the empty entry, 2030, 2029 and 2028. If START_YEAR exceeds the start,
            ' the loop adds nothing and only the empty entry remains.
            For i = Now.Year + ADD_YEAR To START_YEAR Step -1
                cmb_year_1.Items.Add(i)
                cmb_year_2.Items.Add(i)
                cmb_year_3.Items.Add(i)
            Next

            ' SelectedIndex = 0 needs at least one item. If the attribute query returned no rows
            ' and these combos have no other items, this throws and the Catch ends the
            ' application.
            cmb_Common1.SelectedIndex = 0
            cmb_Common2.SelectedIndex = 0
            cmb_Common3.SelectedIndex = 0

            ' Each row n receives the same index its selector was just set to. This pairing of
            ' index 0 with set...items(n, 0) repeats for every section below.
            setCustomerItems(1, 0)
            setCustomerItems(2, 0)
            setCustomerItems(3, 0)

            '客単価しらべ
            dt = selectCustomerRank()

            ' The first combo binds the original table and the others bind copies. Combo boxes
            ' bound to the same DataTable share one CurrencyManager from the form's
            ' BindingContext, so picking an entry in one would move the others.
            cmb_customer_rank_1.DataSource = dt.Tables(0)
            cmb_customer_rank_1.DisplayMember = "RANK_NAME"
            cmb_customer_rank_2.DataSource = dt.Tables(0).Copy
            cmb_customer_rank_2.DisplayMember = "RANK_NAME"
            cmb_customer_rank_3.DataSource = dt.Tables(0).Copy
            cmb_customer_rank_3.DisplayMember = "RANK_NAME"


            ' Called with False only after each row's lists and starting selection are in place.
            ' The same order is kept for every section that follows.
            setCommonItemEnable(1, False)
            setCommonItemEnable(2, False)
            setCommonItemEnable(3, False)

            '----------------------以下営業専用---------------
            '担当
            dt = getPersonListForCondition()
            For i = 1 To 3
                ' Controls are found by name inside grp_customer. Controls(name) returns Nothing
                ' for an unknown name, so CType yields Nothing and the DataSource assignment
                ' throws; a control of another type raises InvalidCastException. Despite the txt_
                ' prefix, these must be ComboBox controls.
                cmb_target = CType(Me.Controls("grp_customer").Controls("txt_salesman_name_" & i), ComboBox)
                cmb_target.DataSource = dt.Tables(0).Copy()
                cmb_target.DisplayMember = "NAME"
            Next
            '家族情報　続柄
            cls_com_name = New clsCommonName
            ' cls_com_name is created once here and reused for every later clsCommonName lookup in
            ' this method except the construction form list.
            dt = cls_com_name.getRelation()
            ' Items is cleared before DataSource is set because a bound ComboBox rejects direct
            ' changes to its Items collection. The clear only removes designer or earlier items.
            cmb_Family_relation_1.Items.Clear()
            cmb_Family_relation_1.DataSource = dt.Tables(0)
            cmb_Family_relation_1.DisplayMember = "NAME"
            cmb_Family_relation_2.Items.Clear()
            cmb_Family_relation_2.DataSource = dt.Tables(0).Copy
            cmb_Family_relation_2.DisplayMember = "NAME"

            '家族情報　誕生日について
            cmb_Family_birthday_year_1.Items.Clear()
            cmb_Family_birthday_year_2.Items.Clear()
            cmb_Family_birthday_year_1.Items.Add("")
            cmb_Family_birthday_year_2.Items.Add("")
            For i = Now.Year + ADD_YEAR To START_YEAR Step -1
                cmb_Family_birthday_year_1.Items.Add(i)
                cmb_Family_birthday_year_2.Items.Add(i)
            Next

            '家族情報　性別について

            cmb_Family_sex_1.Items.Add("男")
            cmb_Family_sex_1.Items.Add("女")
            cmb_Family_sex_2.Items.Add("男")
            cmb_Family_sex_2.Items.Add("女")

            '家族情報　同居について

            cmb_Family_living_1.Items.Add("無")
            cmb_Family_living_1.Items.Add("有")
            cmb_Family_living_2.Items.Add("無")
            cmb_Family_living_2.Items.Add("有")


            '家族情報　年代
            cmb_Family_generation_1.Items.Add("0～4歳")
            cmb_Family_generation_1.Items.Add("5～9歳")
            cmb_Family_generation_1.Items.Add("10～14歳")
            cmb_Family_generation_1.Items.Add("15～19歳")
            cmb_Family_generation_1.Items.Add("20～24歳")
            cmb_Family_generation_1.Items.Add("25～29歳")
            cmb_Family_generation_1.Items.Add("30～34歳")
            cmb_Family_generation_1.Items.Add("35～39歳")
            cmb_Family_generation_1.Items.Add("40～44歳")
            cmb_Family_generation_1.Items.Add("45～49歳")
            cmb_Family_generation_1.Items.Add("50～54歳")
            cmb_Family_generation_1.Items.Add("55～59歳")
            cmb_Family_generation_1.Items.Add("60～64歳")
            cmb_Family_generation_1.Items.Add("65歳以上")
            ' Index 0 selects the first band, so the generation combo starts on 0～4歳 rather than
            ' empty.
            cmb_Family_generation_1.SelectedIndex = 0

            cmb_Family_generation_2.Items.Add("0～4歳")
            cmb_Family_generation_2.Items.Add("5～9歳")
            cmb_Family_generation_2.Items.Add("10～14歳")
            cmb_Family_generation_2.Items.Add("15～19歳")
            cmb_Family_generation_2.Items.Add("20～24歳")
            cmb_Family_generation_2.Items.Add("25～29歳")
            cmb_Family_generation_2.Items.Add("30～34歳")
            cmb_Family_generation_2.Items.Add("35～39歳")
            cmb_Family_generation_2.Items.Add("40～44歳")
            cmb_Family_generation_2.Items.Add("45～49歳")
            cmb_Family_generation_2.Items.Add("50～54歳")
            cmb_Family_generation_2.Items.Add("55～59歳")
            cmb_Family_generation_2.Items.Add("60～64歳")
            cmb_Family_generation_2.Items.Add("65歳以上")
            cmb_Family_generation_2.SelectedIndex = 0

            ' The family and introducer sections have two rows each, so only two selectors are
            ' reset and two rows initialised.
            cmb_Family1.SelectedIndex = 0
            cmb_Family2.SelectedIndex = 0
            setFamilyitems(1, 0)
            setFamilyitems(2, 0)

            setFamilyItemEnable(1, False)
            setFamilyItemEnable(2, False)

            '紹介者情報
            cmb_introducer1.SelectedIndex = 0
            cmb_introducer2.SelectedIndex = 0
            setIntroduceritems(1, 0)
            setIntroduceritems(2, 0)

            setIntroducerItemEnable(1, False)
            setIntroducerItemEnable(2, False)

            '購買履歴情報
            cmb_history_year_1.Items.Clear()
            cmb_history_year_2.Items.Clear()
            cmb_history_year_1.Items.Add("")
            cmb_history_year_2.Items.Add("")
            For i = Now.Year + ADD_YEAR To START_YEAR Step -1
                cmb_history_year_1.Items.Add(i)
                cmb_history_year_2.Items.Add(i)
            Next

            '販売品種

            dt = cls_com_name.getSalesKind()
            cmb_histoy_kind_1.DataSource = dt.Tables(0)
            cmb_histoy_kind_1.DisplayMember = "NAME"
            cmb_histoy_kind_2.DataSource = dt.Tables(0).Copy
            cmb_histoy_kind_2.DisplayMember = "NAME"


            '販売担当(sales_man.datasource)
            dt = getPersonListForCondition()
            ' Unlike the other person combos, these two set ValueMember to PERSON_CD, so their
            ' SelectedValue is the person code. Person combos without a ValueMember return the
            ' bound DataRowView as SelectedValue.
            cmb_history_salesman_1.DataSource = dt.Tables(0)
            cmb_history_salesman_1.DisplayMember = "NAME"
            cmb_history_salesman_1.ValueMember = "PERSON_CD"
            cmb_history_salesman_2.DataSource = dt.Tables(0).Copy
            cmb_history_salesman_2.DisplayMember = "NAME"
            cmb_history_salesman_2.ValueMember = "PERSON_CD"

            cmb_history1.SelectedIndex = 0
            cmb_history2.SelectedIndex = 0
            setHistoryitems(1, 0)
            setHistoryitems(2, 0)

            setHistoryItemEnable(1, False)
            setHistoryItemEnable(2, False)

            '保有物件情報　保有形態
            dt = cls_com_name.getLandholdingForm()
            ' Each of the six property rows gets its own copy of the table. The building type,
            ' maker, structure, layout and unit combos that follow use the same group-and-name
            ' lookup pattern.
            For i = 1 To 6
                cmb_target = CType(Me.Controls("grp_house").Controls("cmb_house_Possession_" & i), ComboBox)
                cmb_target.DataSource = dt.Tables(0).Copy
                cmb_target.DisplayMember = "NAME"
            Next

            '保有物件情報　建物形態
            dt = cls_com_name.getBuildingForm()
            For i = 1 To 6
                cmb_target = CType(Me.Controls("grp_house").Controls("cmb_house_building_type_" & i), ComboBox)
                cmb_target.DataSource = dt.Tables(0).Copy
                cmb_target.DisplayMember = "NAME"
            Next

            '++++++++++++++++++++++2012.05.14 add start ++++++++++++++++++++++++++++++++++++++
            'メーカー
            dt = cls_com_name.getHouseMaker()
            For i = 1 To 6
                cmb_target = CType(Me.Controls("grp_house").Controls("cmb_house_maker_" & i), ComboBox)
                cmb_target.DataSource = dt.Tables(0).Copy
                cmb_target.DisplayMember = "NAME"
            Next
            '++++++++++++++++++++++++++++++ add end++++++++++++++++++++++++++++++++++++++++++

            '保有物件情報
            dt = cls_com_name.getBuildingStructure()
            For i = 1 To 6
                cmb_target = CType(Me.Controls("grp_house").Controls("cmb_house_building_structure_" & i), ComboBox)
                cmb_target.DataSource = dt.Tables(0).Copy
                cmb_target.DisplayMember = "NAME"
            Next

            '保有物件情報　建築年
            cmb_house_build_years_1.Items.Clear()
            cmb_house_build_years_2.Items.Clear()
            cmb_house_build_years_3.Items.Clear()
            cmb_house_build_years_4.Items.Clear()
            cmb_house_build_years_5.Items.Clear()
            cmb_house_build_years_6.Items.Clear()
            cmb_house_build_years_1.Items.Add("")
            cmb_house_build_years_2.Items.Add("")
            cmb_house_build_years_3.Items.Add("")
            cmb_house_build_years_4.Items.Add("")
            cmb_house_build_years_5.Items.Add("")
            cmb_house_build_years_6.Items.Add("")
            For i = Now.Year + ADD_YEAR To START_YEAR Step -1
                cmb_house_build_years_1.Items.Add(i)
                cmb_house_build_years_2.Items.Add(i)
                cmb_house_build_years_3.Items.Add(i)
                cmb_house_build_years_4.Items.Add(i)
                cmb_house_build_years_5.Items.Add(i)
                cmb_house_build_years_6.Items.Add(i)
            Next

            '間取(cmb_house_layout)
            dt = cls_com_name.getLayout()
            For i = 1 To 6
                cmb_target = CType(Me.Controls("grp_house").Controls("cmb_house_layout_" & i), ComboBox)
                cmb_target.DataSource = dt.Tables(0).Copy
                cmb_target.DisplayMember = "NAME"
            Next

            ' One unit table serves both the building unit and land unit combos of each row,
            ' giving twelve independent copies.
            dt = cls_com_name.getLandUnit()

            '単位　評　ｍ
            For i = 1 To 6
                cmb_target = CType(Me.Controls("grp_house").Controls("cmb_house_building_unit_" & i), ComboBox)
                cmb_target.DataSource = dt.Tables(0).Copy
                cmb_target.DisplayMember = "NAME"
                cmb_target = CType(Me.Controls("grp_house").Controls("cmb_house_land_unit_" & i), ComboBox)
                cmb_target.DataSource = dt.Tables(0).Copy
                cmb_target.DisplayMember = "NAME"
            Next

            ' All six house rows go through the same sequence: selector reset, item call with
            ' index 0, then the enable call.
            cmb_House1.SelectedIndex = 0
            cmb_House2.SelectedIndex = 0
            cmb_House3.SelectedIndex = 0
            cmb_House4.SelectedIndex = 0
            cmb_House5.SelectedIndex = 0
            cmb_House6.SelectedIndex = 0

            setHouseitems(1, 0)
            setHouseitems(2, 0)
            setHouseitems(3, 0)
            setHouseitems(4, 0)
            setHouseitems(5, 0)
            setHouseitems(6, 0)

            setHouseItemEnable(1, False)
            setHouseItemEnable(2, False)
            setHouseItemEnable(3, False)
            setHouseItemEnable(4, False)
            setHouseItemEnable(5, False)
            setHouseItemEnable(6, False)

            '契約年月日
            cmb_contract_year_1.Items.Clear()
            cmb_contract_year_2.Items.Clear()
            cmb_contract_year_3.Items.Clear()
            cmb_contract_year_4.Items.Clear()
            cmb_contract_year_1.Items.Add("")
            cmb_contract_year_2.Items.Add("")
            cmb_contract_year_3.Items.Add("")
            cmb_contract_year_4.Items.Add("")
            ' The contract and delivery year combos use the same descending range as the other
            ' year lists, each led by the empty entry.
            For i = Now.Year + ADD_YEAR To START_YEAR Step -1
                cmb_contract_year_1.Items.Add(i)
                cmb_contract_year_2.Items.Add(i)
                cmb_contract_year_3.Items.Add(i)
                cmb_contract_year_4.Items.Add(i)
            Next

            '引渡可能日
            cmb_delivery_year_1.Items.Clear()
            cmb_delivery_year_2.Items.Clear()
            cmb_delivery_year_3.Items.Clear()
            cmb_delivery_year_4.Items.Clear()
            cmb_delivery_year_1.Items.Add("")
            cmb_delivery_year_2.Items.Add("")
            cmb_delivery_year_3.Items.Add("")
            cmb_delivery_year_4.Items.Add("")
            For i = Now.Year + ADD_YEAR To START_YEAR Step -1
                cmb_delivery_year_1.Items.Add(i)
                cmb_delivery_year_2.Items.Add(i)
                cmb_delivery_year_3.Items.Add(i)
                cmb_delivery_year_4.Items.Add(i)
            Next

            '施工情報。。。。。。。。。。。。。。。
            '進捗
            dt = getStatus()
            For i = 1 To 4
                ' Status combos show STATUS_NAME but expose STATUS_CD as SelectedValue.
                cmb_target = CType(Me.Controls("grp_construction").Controls("cmb_status_" & i), ComboBox)
                cmb_target.DataSource = dt.Tables(0).Copy
                cmb_target.DisplayMember = "STATUS_NAME"
                cmb_target.ValueMember = "STATUS_CD"
            Next

            '施工形態
            cls_construction = New clsCommonName
            ' A separate clsCommonName instance serves this lookup. The resulting combos show NAME
            ' and expose SEQ as SelectedValue.
            dt = cls_construction.getConstruction(False)
            For i = 1 To 4
                cmb_target = CType(Me.Controls("grp_construction").Controls("cmb_construction_form_" & i), ComboBox)
                cmb_target.DataSource = dt.Tables(0).Copy
                cmb_target.DisplayMember = "NAME"
                cmb_target.ValueMember = "SEQ"
            Next

            '担当テーブル
            dt = getPersonListForCondition()

            '見積担当 (構文与える　省略)
            For i = 1 To 4
                cmb_target = CType(Me.Controls("grp_construction").Controls("cmb_estimator_" & i), ComboBox)
                cmb_target.DataSource = dt.Tables(0).Copy
                cmb_target.DisplayMember = "NAME"
            Next

            ' 営業担当 (構文与える　省略)
            For i = 1 To 4
                cmb_target = CType(Me.Controls("grp_construction").Controls("cmb_eigyo_tanto_" & i), ComboBox)
                cmb_target.DataSource = dt.Tables(0).Copy
                cmb_target.DisplayMember = "NAME"
            Next

            ' 施工担当 (構文与える　省略)
            For i = 1 To 4
                cmb_target = CType(Me.Controls("grp_construction").Controls("cmb_uke_tanto_" & i), ComboBox)
                cmb_target.DataSource = dt.Tables(0).Copy
                cmb_target.DisplayMember = "NAME"
            Next

            cmb_construction1.SelectedIndex = 0
            cmb_construction2.SelectedIndex = 0
            cmb_construction3.SelectedIndex = 0
            cmb_construction4.SelectedIndex = 0
            setConstructionitems(1, 0)
            setConstructionitems(2, 0)
            setConstructionitems(3, 0)
            setConstructionitems(4, 0)

            setConstructionItemEnable(1, False)
            setConstructionItemEnable(2, False)
            setConstructionItemEnable(3, False)
            setConstructionItemEnable(4, False)
            '+++++++++++++++++++++++++++2012.04.06 end++++++++++++++++++++++++++++

            '設備・メーカー・型番　機器 設備部位ハード設備部位 設備名(cmb_appliance_part)
            '++++++++++++++++++++++++++++++++++++++++++2012.04.06 start追加++++++++++++++++++++++++
            dt = cls_com_name.getPart()

            ' The part, maker and model lists are each fetched in full and independently; nothing
            ' here filters makers or models by the selected part.
            For i = 1 To 4
                cmb_target = CType(Me.Controls("grp_appliance").Controls("cmb_appliance_part_" & i), ComboBox)
                cmb_target.DataSource = dt.Tables(0).Copy
                cmb_target.DisplayMember = "NAME"
            Next

            'メーカー
            dt = cls_com_name.getMaker()

            For i = 1 To 4
                cmb_target = CType(Me.Controls("grp_appliance").Controls("cmb_appliance_maker_" & i), ComboBox)
                cmb_target.DataSource = dt.Tables(0).Copy
                cmb_target.DisplayMember = "NAME"
            Next

            '型番
            dt = cls_com_name.getAppliance()

            For i = 1 To 4
                cmb_target = CType(Me.Controls("grp_appliance").Controls("cmb_appliance_appliance_" & i), ComboBox)
                cmb_target.DataSource = dt.Tables(0).Copy
                cmb_target.DisplayMember = "NAME"
            Next

            cmb_appliance1.SelectedIndex = 0
            cmb_appliance2.SelectedIndex = 0
            cmb_appliance3.SelectedIndex = 0
            cmb_appliance4.SelectedIndex = 0
            setApplianceitems(1, 0)
            setApplianceitems(2, 0)
            setApplianceitems(3, 0)
            setApplianceitems(4, 0)
            setApplianceItemEnable(1, False)
            setApplianceItemEnable(2, False)
            setApplianceItemEnable(3, False)
            setApplianceItemEnable(4, False)

            '++++++++++++++++++++++++++++++++++++++++end++++++++++++++++++++++++++++++++++++++++++

            '協力業者(雇用形態、協力業者)
            '業種
            dt = cls_com_name.getTypeOfIndustry()
            For i = 1 To 4
                ' The four industry combos and the four trader combos below are filled the same
                ' way and bound by NAME only.
                cmb_target = CType(Me.Controls("grp_subcontractor").Controls("cmb_subcontractor_gyousyu_" & i), ComboBox)
                cmb_target.DataSource = dt.Tables(0).Copy
                cmb_target.DisplayMember = "NAME"
            Next

            '取引先（一部が流用で承い合わせ）
            dt = selectSubcontractorList("")
            For i = 1 To 4
                cmb_target = CType(Me.Controls("grp_subcontractor").Controls("cmb_subcontractor_trader_" & i), ComboBox)
                cmb_target.DataSource = dt.Tables(0).Copy
                cmb_target.DisplayMember = "NAME"
            Next

            cmb_subcontractor1.SelectedIndex = 0
            cmb_subcontractor2.SelectedIndex = 0
            cmb_subcontractor3.SelectedIndex = 0
            cmb_subcontractor4.SelectedIndex = 0
            setSubcontractoritems(1, 0)
            setSubcontractoritems(2, 0)
            setSubcontractoritems(3, 0)
            setSubcontractoritems(4, 0)

            setSubcontractorItemEnable(1, False)
            setSubcontractorItemEnable(2, False)
            setSubcontractorItemEnable(3, False)
            setSubcontractorItemEnable(4, False)

            '診断情報・問題点　診断日
            cmb_diagnosis_year_1.Items.Clear()
            cmb_diagnosis_year_2.Items.Clear()
            cmb_diagnosis_year_3.Items.Clear()
            cmb_diagnosis_year_4.Items.Clear()
            cmb_diagnosis_year_1.Items.Add("")
            cmb_diagnosis_year_2.Items.Add("")
            cmb_diagnosis_year_3.Items.Add("")
            cmb_diagnosis_year_4.Items.Add("")
            For i = Now.Year + ADD_YEAR To START_YEAR Step -1
                cmb_diagnosis_year_1.Items.Add(i)
                cmb_diagnosis_year_2.Items.Add(i)
                cmb_diagnosis_year_3.Items.Add(i)
                cmb_diagnosis_year_4.Items.Add(i)
            Next

            ' 担当
            dt = getPersonListForCondition()
            For i = 1 To 4
                ' The diagnosis person combos use a fresh person query rather than the table
                ' fetched for the construction section.
                cmb_target = CType(Me.Controls("grp_diagnosis").Controls("cmb_diagnosis_person_" & i), ComboBox)
                cmb_target.DataSource = dt.Tables(0).Copy
                cmb_target.DisplayMember = "NAME"
            Next

            '区分(一番目 cls_com_name.getWaterDiagnosis)

            dt = cls_com_name.getWaterDiagnosis()
            For i = 1 To 4
                cmb_target = CType(Me.Controls("grp_diagnosis").Controls("cmb_diagnosis_div1_" & i), ComboBox)
                cmb_target.DataSource = dt.Tables(0).Copy
                cmb_target.DisplayMember = "NAME"
                cmb_target.ValueMember = "SEQ"
            Next

            ' The second-level list is fetched once, using cmb_diagnosis_div1_1.SelectedValue at
            ' this point, which is the SEQ of the first diagnosis row, or Nothing if that table is
            ' empty. All four second-level combos get this same list, whatever rows 2 to 4 later
            ' select.
            dt = cls_com_name.getWaterAppliance(cmb_diagnosis_div1_1.SelectedValue)
            '（二番目）

            For i = 1 To 4
                cmb_target = CType(Me.Controls("grp_diagnosis").Controls("cmb_diagnosis_div2_" & i), ComboBox)
                cmb_target.DataSource = dt.Tables(0).Copy
                cmb_target.DisplayMember = "NAME"
                cmb_target.ValueMember = "SEQ"
            Next

            ' The four diagnosis rows follow the same reset, item call and enable sequence as the
            ' other sections.
            cmb_diagnosis1.SelectedIndex = 0
            cmb_diagnosis2.SelectedIndex = 0
            cmb_diagnosis3.SelectedIndex = 0
            cmb_diagnosis4.SelectedIndex = 0
            setDiagnosisitems(1, 0)
            setDiagnosisitems(2, 0)
            setDiagnosisitems(3, 0)
            setDiagnosisitems(4, 0)
            setDiagnosisItemEnable(1, False)
            setDiagnosisItemEnable(2, False)
            setDiagnosisItemEnable(3, False)
            setDiagnosisItemEnable(4, False)

            '補足ペット情報
            cmb_pet1.SelectedIndex = 0
            ' Only cmb_pet1 gets a starting selection and only row 1 gets the enable call, while
            ' setPetItems runs for rows 1 and 2.
            setPetItems(1, 0)
            setPetItems(2, 0)
            setPetItemEnable(1, False)


        Catch ex As Exception
            ' Same error path as the back button: log with stack trace, show the coded dialog,
            ' then End, so a load that fails part-way never shows a partly filled form.
            Dim flog As New clsLog
            flog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try

    End Sub

#End Region

End Class
