' Puts the search-condition form back to its starting state. It clears the condition and SQL text
' boxes, rebinds each group's drop-down lists to fresh master-data query results, and then runs a
' fixed pattern per group: select index 0 in the group selector, call its set…items routine for
' each row with index 0, disable those rows, and clear the group check box. mInitFlg is True from
' just before the reset until it finishes without error, and a load_flg of 0 makes the method
' return before anything changes. Any exception is logged, shown in an error dialog, and the
' application is ended.
Imports zip_code_search
Imports SybeRio.mdl_Common

Partial Public Class frm_search_condition
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Can be re-run on the same form. Fixed entries are trimmed before appending, and every data
    ''' source is replaced rather than added to.
    ''' </summary>
    Public Sub initAllItems()

        Dim pCol As TabPage.TabPageControlCollection
        Dim pName As clsCommonName
        Dim pCombo As ComboBox
        Dim pName2 As clsCommonName
        Dim pDs As DataSet
        Dim i As Integer
        Dim strSelect As String

        Try
            ' Controls inside the group boxes are found by building name strings such as
            ' "grp_house" and "cmb_house_maker_1". If a name matches no control, Nothing comes
            ' back and setting DataSource on it throws, which sends control to the Catch block
            ' below.
            pCol = Me.tp_search_condition.Controls

            ' Returning here happens before mInitFlg is set, so an early exit leaves that flag as
            ' it was.
            If load_flg = 0 Then Exit Sub
            mInitFlg = True

            txt_SearchCondition.Text = ""
            txt_searchSQL.Text = ""

            ' The first 16 entries of cmb_Common1 stay fixed. Everything from index 16 upward was
            ' appended by an earlier run. Stepping down from the end keeps each remaining index
            ' valid: with 20 items, indices 19, 18, 17 and 16 are removed and 16 remain.
            If Me.cmb_Common1.Items.Count > 16 Then
                For i = Me.cmb_Common1.Items.Count - 1 To 16 Step -1
                    Me.cmb_Common1.Items.RemoveAt(i)
                Next
            End If
            ' The first column of each customer-attribute row is appended as text after the 16
            ' fixed entries. An empty result adds nothing.
            pDs = mdl_systemSQL.selectCustomerAttribute("")

            If pDs.Tables(0).Rows.Count > 0 Then
                For i = 0 To pDs.Tables(0).Rows.Count - 1
                    strSelect = CStr(pDs.Tables(0).Rows(i).Item(0))

                    Me.cmb_Common1.Items.Add(strSelect)
                Next
            End If
            pDs = mdl_systemSQL.selectCustomerRank()
            ' Each query returns a new DataSet, so binding its table directly, without Copy,
            ' shares it with no other combo.
            Me.cmb_customer_rank_1.DataSource = pDs.Tables(0)
            Me.cmb_customer_rank_1.DisplayMember = "RANK_NAME"

            ' Index 0 needs at least one item in the list, which the 16 fixed entries provide.
            Me.cmb_Common1.SelectedIndex = 0

            ' Customer rows 1 to 3 are each reset to index 0 and then disabled, in that order.
            Call setCustomerItems(1, 0)   '共通項目対応
            Call setCustomerItems(2, 0)   '共通項目対応
            Call setCustomerItems(3, 0)   '共通項目対応
            Call setCommonItemEnable(1, False)
            Call setCommonItemEnable(2, False)
            Call setCommonItemEnable(3, False)

            Me.chk_Common1.Checked = False

            pDs = mdl_GetMasterData.getPersonListForCondition

            ' The loop runs exactly once, with i = 1, so the name becomes "txt_salesman_name_1".
            ' The found control is used as a ComboBox.
            For i = 1 To 1 Step 1
                pCombo = pCol("grp_customer").Controls("txt_salesman_name_" & i)
                ' Each combo gets its own Copy of the table. Combos bound to the same DataTable
                ' share one CurrencyManager in the form's BindingContext, so their selections
                ' would move together.
                pCombo.DataSource = pDs.Tables(0).Copy()
                pCombo.DisplayMember = "NAME"
            Next
            ' One clsCommonName instance serves every later master-list call except
            ' getConstruction.
            pName2 = New clsCommonName

            pDs = pName2.getRelation

            Me.cmb_Family_relation_1.DataSource = pDs.Tables(0)
            Me.cmb_Family_relation_1.DisplayMember = "NAME"

            ' Family rows 1 and 2 follow the same reset-then-disable pattern as the customer rows.
            Me.cmb_Family1.SelectedIndex = 0
            Call setFamilyitems(1, 0)  '家族項目対応
            Call setFamilyitems(2, 0)  '家族項目対応
            Call setFamilyItemEnable(1, False)
            Call setFamilyItemEnable(2, False)

            Me.chk_Family1.Checked = False

            Me.cmb_introducer1.SelectedIndex = 0
            Call setIntroduceritems(1, 0)  '紹介者項目対応
            Call setIntroduceritems(2, 0)  '紹介者項目対応
            Call setIntroducerItemEnable(1, False)
            Call setIntroducerItemEnable(2, False)
            Me.chk_introducer1.Checked = False

            pDs = pName2.getSalesKind()
            Me.cmb_histoy_kind_1.DataSource = pDs.Tables(0)
            Me.cmb_histoy_kind_1.DisplayMember = "NAME"

            ' The person list is queried again rather than reused, so this table is bound to
            ' cmb_history_salesman_1 alone. Its ValueMember is PERSON_CD, unlike the other person
            ' combos, which set only DisplayMember.
            pDs = mdl_GetMasterData.getPersonListForCondition

            Me.cmb_history_salesman_1.DataSource = pDs.Tables(0)
            Me.cmb_history_salesman_1.DisplayMember = "NAME"
            Me.cmb_history_salesman_1.ValueMember = "PERSON_CD"

            Me.cmb_history1.SelectedIndex = 0
            Call setHistoryitems(1, 0)  '履歴項目対応
            Call setHistoryitems(2, 0)  '履歴項目対応
            Call setHistoryItemEnable(1, False)
            Call setHistoryItemEnable(2, False)

            Me.chk_history1.Checked = False

            ' Each house list below is copied into its single numbered combo inside grp_house.
            pDs = pName2.getLandholdingForm

            For i = 1 To 1 Step 1
                pCombo = pCol("grp_house").Controls("cmb_house_Possession_" & i)
                pCombo.DataSource = pDs.Tables(0).Copy

                pCombo.DisplayMember = "NAME"
            Next

            pDs = pName2.getBuildingForm

            For i = 1 To 1 Step 1
                pCombo = pCol("grp_house").Controls("cmb_house_building_type_" & i)
                pCombo.DataSource = pDs.Tables(0).Copy
                pCombo.DisplayMember = "NAME"
            Next

            pDs = pName2.getHouseMaker

            For i = 1 To 1 Step 1
                pCombo = pCol("grp_house").Controls("cmb_house_maker_" & i)
                pCombo.DataSource = pDs.Tables(0).Copy
                pCombo.DisplayMember = "NAME"
            Next

            pDs = pName2.getBuildingStructure

            For i = 1 To 1 Step 1
                pCombo = pCol("grp_house").Controls("cmb_house_building_structure_" & i)
                pCombo.DataSource = pDs.Tables(0).Copy
                pCombo.DisplayMember = "NAME"
            Next

            pDs = pName2.getLayout

            For i = 1 To 1 Step 1
                pCombo = pCol("grp_house").Controls("cmb_house_layout_" & i)
                pCombo.DataSource = pDs.Tables(0).Copy
                pCombo.DisplayMember = "NAME"
            Next

            pDs = pName2.getLandUnit

            ' One land-unit result feeds two combos, building unit and land unit. Each gets its
            ' own Copy so the two selections stay independent.
            For i = 1 To 1 Step 1
                pCombo = pCol("grp_house").Controls("cmb_house_building_unit_" & i)
                pCombo.DataSource = pDs.Tables(0).Copy
                pCombo.DisplayMember = "NAME"
                pCombo = pCol("grp_house").Controls("cmb_house_land_unit_" & i)
                pCombo.DataSource = pDs.Tables(0).Copy
                pCombo.DisplayMember = "NAME"
            Next

            ' The house group has six rows, each reset and then disabled.
            Me.cmb_House1.SelectedIndex = 0
            Call setHouseitems(1, 0)  '物件項目対応
            Call setHouseitems(2, 0)  '物件項目対応
            Call setHouseitems(3, 0)  '物件項目対応
            Call setHouseitems(4, 0)  '物件項目対応
            Call setHouseitems(5, 0)  '物件項目対応
            Call setHouseitems(6, 0)  '物件項目対応
            Call setHouseItemEnable(1, False)
            Call setHouseItemEnable(2, False)
            Call setHouseItemEnable(3, False)
            Call setHouseItemEnable(4, False)
            Call setHouseItemEnable(5, False)
            Call setHouseItemEnable(6, False)

            Me.chk_House1.Checked = False

            ' Status combos bind STATUS_NAME for display and STATUS_CD as the value.
            pDs = mdl_GetMasterData.getStatus

            For i = 1 To 1 Step 1
                pCombo = pCol("grp_construction").Controls("cmb_status_" & i)
                pCombo.DataSource = pDs.Tables(0).Copy
                pCombo.DisplayMember = "STATUS_NAME"
                pCombo.ValueMember = "STATUS_CD"
            Next

            ' A second clsCommonName instance is used only for getConstruction(False).
            pName = New clsCommonName

            pDs = pName.getConstruction(False)

            For i = 1 To 1 Step 1
                pCombo = pCol("grp_construction").Controls("cmb_construction_form_" & i)
                pCombo.DataSource = pDs.Tables(0).Copy
                pCombo.DisplayMember = "NAME"
                pCombo.ValueMember = "SEQ"
            Next
            ' One person-list result is copied into three combos: estimator, eigyo tanto and uke
            ' tanto. The copies keep their selections independent.
            pDs = mdl_GetMasterData.getPersonListForCondition
            For i = 1 To 1 Step 1
                pCombo = pCol("grp_construction").Controls("cmb_estimator_" & i)
                pCombo.DataSource = pDs.Tables(0).Copy
                pCombo.DisplayMember = "NAME"
            Next
            For i = 1 To 1 Step 1
                pCombo = pCol("grp_construction").Controls("cmb_eigyo_tanto_" & i)
                pCombo.DataSource = pDs.Tables(0).Copy
                pCombo.DisplayMember = "NAME"
            Next
            For i = 1 To 1 Step 1
                pCombo = pCol("grp_construction").Controls("cmb_uke_tanto_" & i)
                pCombo.DataSource = pDs.Tables(0).Copy
                pCombo.DisplayMember = "NAME"
            Next

            ' Construction rows 1 to 4 are reset to index 0 and disabled.
            Me.cmb_construction1.SelectedIndex = 0  '工事項目対応
            Call setConstructionitems(1, 0)  '工事項目対応
            Call setConstructionitems(2, 0)  '工事項目対応
            Call setConstructionitems(3, 0)  '工事項目対応
            Call setConstructionitems(4, 0)  '工事項目対応
            Call setConstructionItemEnable(1, False)
            Call setConstructionItemEnable(2, False)
            Call setConstructionItemEnable(3, False)
            Call setConstructionItemEnable(4, False)

            Me.chk_construction1.Checked = False

            ' The three appliance lists (part, maker, appliance) each fill one combo in
            ' grp_appliance.
            pDs = pName2.getPart

            For i = 1 To 1 Step 1
                pCombo = pCol("grp_appliance").Controls("cmb_appliance_part_" & i)
                pCombo.DataSource = pDs.Tables(0).Copy
                pCombo.DisplayMember = "NAME"
            Next

            pDs = pName2.getMaker

            For i = 1 To 1 Step 1
                pCombo = pCol("grp_appliance").Controls("cmb_appliance_maker_" & i)
                pCombo.DataSource = pDs.Tables(0).Copy
                pCombo.DisplayMember = "NAME"
            Next

            pDs = pName2.getAppliance

            For i = 1 To 1 Step 1
                pCombo = pCol("grp_appliance").Controls("cmb_appliance_appliance_" & i)
                pCombo.DataSource = pDs.Tables(0).Copy
                pCombo.DisplayMember = "NAME"
            Next

            Me.cmb_appliance1.SelectedIndex = 0
            Call setApplianceitems(1, 0)  '設置機器項目対応
            Call setApplianceitems(2, 0)  '設置機器項目対応
            Call setApplianceitems(3, 0)  '設置機器項目対応
            Call setApplianceitems(4, 0)  '設置機器項目対応
            Call setApplianceItemEnable(1, False)
            Call setApplianceItemEnable(2, False)
            Call setApplianceItemEnable(3, False)
            Call setApplianceItemEnable(4, False)

            Me.chk_appliance1.Checked = False

            pDs = pName2.getTypeOfIndustry

            For i = 1 To 1 Step 1
                pCombo = pCol("grp_subcontractor").Controls("cmb_subcontractor_gyousyu_" & i)
                pCombo.DataSource = pDs.Tables(0).Copy
                pCombo.DisplayMember = "NAME"
            Next

            ' The subcontractor list is loaded with an empty-string argument, as the
            ' customer-attribute query was.
            pDs = mdl_systemSQL.selectSubcontractorList("")
            For i = 1 To 1 Step 1
                pCombo = pCol("grp_subcontractor").Controls("cmb_subcontractor_trader_" & i)
                pCombo.DataSource = pDs.Tables(0).Copy
                pCombo.DisplayMember = "NAME"
            Next


            Me.cmb_subcontractor1.SelectedIndex = 0
            Call setSubcontractoritems(1, 0)  '業者項目対応
            Call setSubcontractoritems(2, 0)  '業者項目対応
            Call setSubcontractoritems(3, 0)  '業者項目対応
            Call setSubcontractoritems(4, 0)  '業者項目対応
            Call setSubcontractorItemEnable(1, False)
            Call setSubcontractorItemEnable(2, False)
            Call setSubcontractorItemEnable(3, False)
            Call setSubcontractorItemEnable(4, False)

            Me.chk_subcontractor1.Checked = False

            ' The diagnosis person combo is bound to a fresh query result, then copied like the
            ' other person combos.
            pDs = mdl_GetMasterData.getPersonListForCondition

            For i = 1 To 1 Step 1
                pCombo = pCol("grp_diagnosis").Controls("cmb_diagnosis_person_" & i)
                pCombo.DataSource = pDs.Tables(0).Copy
                pCombo.DisplayMember = "NAME"
            Next

            pDs = pName2.getWaterDiagnosis

            For i = 1 To 1 Step 1
                ' div1 must be bound before div2 is loaded, because the next query reads div1's
                ' SelectedValue, which is its SEQ.
                pCombo = pCol("grp_diagnosis").Controls("cmb_diagnosis_div1_" & i)
                pCombo.DataSource = pDs.Tables(0).Copy
                pCombo.DisplayMember = "NAME"
                pCombo.ValueMember = "SEQ"
            Next

            ' The div2 list is filtered by the SEQ of div1's current entry. If div1 has no
            ' selection, SelectedValue is Nothing and CStr passes an empty string.
            pDs = pName2.getWaterAppliance(CStr(Me.cmb_diagnosis_div1_1.SelectedValue))

            For i = 1 To 1 Step 1
                pCombo = pCol("grp_diagnosis").Controls("cmb_diagnosis_div2_" & i)
                pCombo.DataSource = pDs.Tables(0).Copy
                pCombo.DisplayMember = "NAME"
                pCombo.ValueMember = "SEQ"
            Next

            ' Diagnosis rows 1 to 4 are reset and then disabled.
            Me.cmb_diagnosis1.SelectedIndex = 0    '診断要否項目対応

            Call setDiagnosisitems(1, 0)  '診断項目対応
            Call setDiagnosisitems(2, 0)  '診断項目対応
            Call setDiagnosisitems(3, 0)  '診断項目対応
            Call setDiagnosisitems(4, 0)  '診断項目対応
            Call setDiagnosisItemEnable(1, False)
            Call setDiagnosisItemEnable(2, False)
            Call setDiagnosisItemEnable(3, False)
            Call setDiagnosisItemEnable(4, False)


            Me.chk_diagnosis1.Checked = False

            ' Both pet check boxes are cleared and pet rows 1 and 2 are reset, but only row 1 is
            ' passed to setPetItemEnable.
            Me.chk_pet1.Checked = False
            Me.chk_pet2.Checked = False
            Me.cmb_pet1.SelectedIndex = 0
            Call setPetItems(1, 0)
            Call setPetItems(2, 0)
            setPetItemEnable(1, False)

            ' The result count is blanked and the search button disabled before the search history
            ' is loaded.
            Me.lbl_rc_count.Text = ""
            SetBtnSearchEnabled(False)
            SetSearchHistory()

            ' 初期表示はデフォルトタブで。
            TabControl1.SelectedIndex = 0
            ' This is reached only on the success path. After an error the process ends, so the
            ' flag is never cleared there.
            mInitFlg = False
        Catch ex As Exception
            '予期せぬエラーが発生しました。
            Dim pLog As New clsLog
            ' Message and stack trace are written to the error log before the dialog is shown. The
            ' following End stops the application at once, without further form events.
            pLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ' The dialog text comes from message code "90001" combined with the exception.
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

End Class
