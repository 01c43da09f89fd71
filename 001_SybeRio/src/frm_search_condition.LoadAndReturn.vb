' Prepares the search-condition form, an MDI child, and passes its return button on to the main
' window. The Load handler works through each group on tab page tp_search_condition in a fixed
' order: customer, family, introducer, history, house, construction, appliance, subcontractor,
' diagnosis and pet. It fills each group's combo boxes from DataSet lookups or fixed lists, then
' resets that group's numbered condition rows and disables their lower selectors. While it runs,
' the form-level flags load_flg and mInitFlg are raised, and mInitFlg is lowered only after every
' step succeeds. Both handlers deal with any exception the same way: they log it, show the message
' built from code 90001, and then execute End, which terminates the whole application.
Partial Public Class frm_search_condition
    Inherits System.Windows.Forms.Form

#Region "全体制御"
    '=============================================================================
    '   機能: 行き戻るボタンのクリックイベント
    '   引数: ByVal sender As Object, ByVal e As System.EventArgs
    '   戻値: なし
    '=============================================================================
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Because End follows the error dialog, a failure here closes the program instead of
        ' leaving this form open.
        Try

            ' MdiParent is typed as Form, so this assignment narrows it implicitly. A parent of
            ' another type raises InvalidCastException, and no parent leaves mw as Nothing, which
            ' makes the next line throw; both cases land in the Catch block.
            Dim mw As MainWindow = Me.MdiParent
            ' The handler only forwards the click to the main window's method and changes no state
            ' of this form itself.
            mw.Event_顧客情報管理へ()

        Catch ex As Exception
            Dim logwk As New clsLog
            ' The message and stack trace go to the error log before the dialog appears, so the
            ' detail is kept even though End ends the process right afterwards.
            logwk.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))

            End
        End Try

    End Sub

    '=============================================================================
    '   機能: 検索条件画面 LOAD処理
    '   引数: ByVal sender As Object, ByVal e As System.EventArgs
    '   戻値: なし
    '=============================================================================
    Private Sub frm_search_condition_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' cont is the tab page's control collection. Each section finds its group box here by name
        ' (grp_customer, grp_house and so on) and then finds the child control by a name prefix
        ' plus a numeric suffix.
        Dim cont As TabPage.TabPageControlCollection

        Dim ds As DataSet
        ' uni is reused for two purposes: as a zero-based row index in the customer attribute
        ' loop, and as the one-based control-name suffix in every For uni = 1 To 1 loop.
        Dim uni As Integer
        Dim txt As String
        ' comKinds is a second clsCommonName instance used only for the construction-form list;
        ' comName serves every other common-name lookup below.
        Dim comKinds As clsCommonName     '共通項目名

        ' combo is reassigned for each looked-up control. Controls(name) returns Nothing for an
        ' unknown name, so a renamed designer control makes the following DataSource line throw
        ' NullReferenceException.
        Dim combo As ComboBox
        Dim comName As clsCommonName

        Try

            ' cont must be assigned before any lookup by group name. The two flags set right after
            ' it stay raised while the combos below are bound.
            cont = tp_search_condition.Controls
            '-----------------------------------------------
            '   画面初期処理
            '-----------------------------------------------
            'IEコンボ描画中フラグON
            load_flg = 1
            '再描画中フラグをON
            mInitFlg = True

#Region " ■顧客情報 "
            ' Every section follows the same order: bind its lists, set its top selector to index
            ' 0, call its set...items routine with 0 for each numbered condition, then call its
            ' ...ItemEnable routine with False for each condition.
            ds = selectCustomerAttribute("")
            ' The Count check only skips the loop, which would run zero times anyway on an empty
            ' table, since 0 To -1 has no iterations.
            If ds.Tables(0).Rows.Count > 0 Then
                For uni = 0 To ds.Tables(0).Rows.Count - 1
                    ' Column 0 is converted implicitly to String. A DBNull in that column would
                    ' raise InvalidCastException and end loading through the Catch block.
                    txt = ds.Tables(0).Rows(uni).Item(0)
                    cmb_Common1.Items.Add(txt)
                Next
            End If

            '１番目の上位選択欄を初期化、下位選択欄と非活性化状態
            SetComboFirst("grp_customer", "cmb_year_", 0)
            'コンボボックスの値を初期化
            cmb_Common1.SelectedIndex = 0

            '------------------------------------
            '   コンボボックス　初期化
            '------------------------------------
            '第一条件　コンボボックス　初期化
            setCustomerItems(1, 0)
            '第二条件　コンボボックス　初期化
            setCustomerItems(2, 0)
            '第三条件　コンボボックス　初期化
            setCustomerItems(3, 0)

            ' ランク
            ds = selectCustomerRank()
            ' No ValueMember is set, so SelectedValue on this combo returns the selected row view
            ' rather than a single column value.
            cmb_customer_rank_1.DataSource = ds.Tables(0)
            cmb_customer_rank_1.DisplayMember = "RANK_NAME"

            '　共通項目　第一条件　の　下位選択欄　非活性化
            setCommonItemEnable(1, False)
            '　共通項目 第二条件　の　下位選択欄　非活性化
            setCommonItemEnable(2, False)
            '　共通項目 第三条件　の　下位選択欄　非活性化
            setCommonItemEnable(3, False)

            ' 営業担当者
            ds = getPersonListForCondition()
            ' The loop runs exactly once with uni = 1 and builds the name txt_salesman_name_1.
            ' Raising the upper bound binds further numbered controls, provided they exist in the
            ' group.
            For uni = 1 To 1
                combo = cont("grp_customer").Controls("txt_salesman_name_" & uni)
                ' Copy gives each combo its own DataTable. Combos bound to one shared table in the
                ' same BindingContext share a currency position, so selecting in one would move
                ' the others; the copy keeps each selection independent.
                combo.DataSource = ds.Tables(0).Copy
                combo.DisplayMember = "NAME"
            Next

#End Region

#Region " ■家族情報 "
            ' comName is created once here and reused by the family, history, house, appliance,
            ' subcontractor and diagnosis sections.
            comName = New clsCommonName
            '間柄
            ds = comName.getRelation
            ' Clearing Items first removes any design-time entries before the table is bound.
            cmb_Family_relation_1.Items.Clear()
            ' This table feeds only this combo, so it is bound directly without Copy.
            cmb_Family_relation_1.DataSource = ds.Tables(0)
            cmb_Family_relation_1.DisplayMember = "NAME"

            '１番目の上位選択欄を初期化、下位選択欄と非活性化状態
            SetComboFirst("grp_Family", "cmb_year_", 10)

            ' Items.Add appends to what the combo already holds, and no Clear precedes these fixed
            ' entries. Index 0 is 男 and index 1 is 女.
            cmb_Family_sex_1.Items.Add("男")
            cmb_Family_sex_1.Items.Add("女")

            ' Index 0 is 無 and index 1 is 有 for the living-together selector.
            cmb_Family_living_1.Items.Add("無")
            cmb_Family_living_1.Items.Add("有")

            ' These are fourteen bands in five-year steps. Index 0 is 0～4歳, index 12 is 60～64歳,
            ' and index 13 is the open band 65歳以上; SelectedIndex = 0 below therefore starts on the
            ' youngest band.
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

            'コンボボックスの値を初期化
            cmb_Family_generation_1.SelectedIndex = 0
            ' The top selector's index is set before setFamilyitems runs for conditions 1 and 2.
            cmb_Family1.SelectedIndex = 0

            '------------------------------------
            '   コンボボックス　初期化
            '------------------------------------
            '第一条件　コンボボックス　初期化
            setFamilyitems(1, 0)
            '第二条件　コンボボックス　初期化
            setFamilyitems(2, 0)

            '　共通項目　第一条件　の　下位選択欄　非活性化
            setFamilyItemEnable(1, False)
            '　共通項目 第二条件　の　下位選択欄　非活性化
            setFamilyItemEnable(2, False)

#End Region

#Region " ■紹介者情報 "
            '-----------------------------------------------
            '   改修名：顧客管理_検索機能改修_1805(見積依頼)
            '   概要：検索条件画面にて紹介者が検索できない不具合改修
            '-----------------------------------------------
            cmb_introducer1.SelectedIndex = 0
            ' The introducer section has two condition rows, like family and history. Customer has
            ' three; construction, appliance, subcontractor and diagnosis have four; house has
            ' six.
            setIntroduceritems(1, 0)
            setIntroduceritems(2, 0)

            ' Both introducer conditions start with their lower selectors disabled, matching the
            ' family and history sections.
            setIntroducerItemEnable(1, False)
            setIntroducerItemEnable(2, False)
            '-----------------------------------------------
            '   改修名：顧客管理_検索機能改修_1805(見積依頼)
            '   概要：検索条件画面にて紹介者が検索できない不具合改修 終
            '-----------------------------------------------

#End Region

#Region " ■履歴情報 "

            '１番目の上位選択欄を初期化、下位選択欄と非活性化状態
            SetComboFirst("grp_history", "cmb_year_", 20)

            ' 履歴項目
            ds = comName.getSalesKind
            ' This DataSet is used by this combo alone, so it is bound without Copy.
            cmb_histoy_kind_1.DataSource = ds.Tables(0)
            cmb_histoy_kind_1.DisplayMember = "NAME"

            ' 営業担当者
            ds = getPersonListForCondition()
            ' The person list is fetched again here rather than reusing the customer section's
            ' copy.
            cmb_history_salesman_1.DataSource = ds.Tables(0)
            cmb_history_salesman_1.DisplayMember = "NAME"
            ' PERSON_CD as ValueMember makes SelectedValue return the person code. The other
            ' person combos set only DisplayMember, so their SelectedValue is the row itself.
            cmb_history_salesman_1.ValueMember = "PERSON_CD"

            'コンボボックスの値を初期化
            cmb_history1.SelectedIndex = 0

            '------------------------------------
            '   コンボボックス　初期化
            '------------------------------------
            '第一条件　コンボボックス　初期化
            setHistoryitems(1, 0)
            '第二条件　コンボボックス　初期化
            setHistoryitems(2, 0)

            '　履歴項目　第一条件　の　下位選択欄　非活性化
            setHistoryItemEnable(1, False)
            '　履歴項目 第二条件　の　下位選択欄　非活性化
            setHistoryItemEnable(2, False)

#End Region

#Region " ■住宅情報 "

            ' Each house list comes from a separate comName call, and its table is copied into a
            ' single combo.
            ds = comName.getLandholdingForm
            For uni = 1 To 1
                combo = cont("grp_house").Controls("cmb_house_Possession_" & uni)
                combo.DataSource = ds.Tables(0).Copy
                combo.DisplayMember = "NAME"
            Next

            ds = comName.getBuildingForm
            For uni = 1 To 1
                combo = cont("grp_house").Controls("cmb_house_building_type_" & uni)
                combo.DataSource = ds.Tables(0).Copy
                combo.DisplayMember = "NAME"
            Next

            '==============================
            '　改修内容：建屋構造コンボ内の文言変更
            ds = comName.getHouseMaker
            For uni = 1 To 1
                combo = cont("grp_house").Controls("cmb_house_maker_" & uni)
                combo.DataSource = ds.Tables(0).Copy
                combo.DisplayMember = "NAME"
            Next

            ds = comName.getBuildingStructure
            For uni = 1 To 1
                combo = cont("grp_house").Controls("cmb_house_building_structure_" & uni)
                combo.DataSource = ds.Tables(0).Copy
                combo.DisplayMember = "NAME"
            Next

            '１番目の上位選択欄を初期化、下位選択欄と非活性化状態
            SetComboFirst("grp_house", "cmb_year_", 30)

            ds = comName.getLayout
            For uni = 1 To 1
                combo = cont("grp_house").Controls("cmb_house_layout_" & uni)
                combo.DataSource = ds.Tables(0).Copy
                combo.DisplayMember = "NAME"
            Next

            ds = comName.getLandUnit
            For uni = 1 To 1
                ' One getLandUnit table feeds two combos, the building unit and the land unit.
                ' Because each receives its own Copy, choosing a unit in one does not change the
                ' other.
                combo = cont("grp_house").Controls("cmb_house_building_unit_" & uni)
                combo.DataSource = ds.Tables(0).Copy
                combo.DisplayMember = "NAME"
                combo = cont("grp_house").Controls("cmb_house_land_unit_" & uni)
                combo.DataSource = ds.Tables(0).Copy
                combo.DisplayMember = "NAME"
            Next

            'コンボボックスの値を初期化
            cmb_House1.SelectedIndex = 0

            '------------------------------------
            '   コンボボックス　初期化
            '------------------------------------
            '第一条件　コンボボックス　初期化
            setHouseitems(1, 0)
            '第二条件　コンボボックス　初期化
            setHouseitems(2, 0)
            '第三条件　コンボボックス　初期化
            setHouseitems(3, 0)
            '第四条件　コンボボックス　初期化
            setHouseitems(4, 0)
            '第五条件　コンボボックス　初期化
            setHouseitems(5, 0)
            '第六条件　コンボボックス　初期化
            setHouseitems(6, 0)

            '　住宅情報 第一条件　の　下位選択欄　非活性化
            setHouseItemEnable(1, False)
            '　住宅情報 第二条件　の　下位選択欄　非活性化
            setHouseItemEnable(2, False)
            '　住宅情報 第三条件　の　下位選択欄　非活性化
            setHouseItemEnable(3, False)
            '　住宅情報 第四条件　の　下位選択欄　非活性化
            setHouseItemEnable(4, False)
            '　住宅情報 第五条件　の　下位選択欄　非活性化
            setHouseItemEnable(5, False)
            '　住宅情報 第六条件　の　下位選択欄　非活性化
            setHouseItemEnable(6, False)
#End Region

#Region " ■工事情報 "

            '１番目の上位選択欄を初期化、下位選択欄と非活性化状態
            SetComboFirst("grp_construction", "cmb_year_", 50)

            ' ステータス
            ds = getStatus()
            ' STATUS_NAME is shown and STATUS_CD is returned as SelectedValue for cmb_status_1.
            For uni = 1 To 1
                combo = cont("grp_construction").Controls("cmb_status_" & uni)
                combo.DataSource = ds.Tables(0).Copy
                combo.DisplayMember = "STATUS_NAME"
                combo.ValueMember = "STATUS_CD"
            Next

            ' 工事形態
            comKinds = New clsCommonName
            ' getConstruction is called with False through comKinds, and SEQ is used as the value
            ' column of the bound combo.
            ds = comKinds.getConstruction(False)
            For uni = 1 To 1
                combo = cont("grp_construction").Controls("cmb_construction_form_" & uni)
                combo.DataSource = ds.Tables(0).Copy
                combo.DisplayMember = "NAME"
                combo.ValueMember = "SEQ"
            Next

            ' One person list is fetched once and copied into three combos (estimator, sales and
            ' design). The per-combo Copy keeps their three selections from moving together.
            ds = getPersonListForCondition()
            '見積担当者
            For uni = 1 To 1
                combo = cont("grp_construction").Controls("cmb_estimator_" & uni)
                combo.DataSource = ds.Tables(0).Copy
                combo.DisplayMember = "NAME"
            Next

            '営業担当
            For uni = 1 To 1
                combo = cont("grp_construction").Controls("cmb_eigyo_tanto_" & uni)
                combo.DataSource = ds.Tables(0).Copy
                combo.DisplayMember = "NAME"
            Next

            '設計担当
            For uni = 1 To 1
                combo = cont("grp_construction").Controls("cmb_uke_tanto_" & uni)
                combo.DataSource = ds.Tables(0).Copy
                combo.DisplayMember = "NAME"
            Next


            'コンボボックスの値を初期化
            cmb_construction1.SelectedIndex = 0

            '------------------------------------
            '   コンボボックス　初期化
            '------------------------------------
            '第一条件　コンボボックス　初期化
            setConstructionitems(1, 0)
            '第二条件　コンボボックス　初期化
            setConstructionitems(2, 0)
            '第三条件　コンボボックス　初期化
            setConstructionitems(3, 0)
            '第四条件　コンボボックス　初期化
            setConstructionitems(4, 0)

            '　工事情報 第一条件　の　下位選択欄　非活性化
            setConstructionItemEnable(1, False)
            '　工事情報 第二条件　の　下位選択欄　非活性化
            setConstructionItemEnable(2, False)
            '　工事情報 第三条件　の　下位選択欄　非活性化
            setConstructionItemEnable(3, False)
            '　工事情報 第四条件　の　下位選択欄　非活性化
            setConstructionItemEnable(4, False)
#End Region

#Region " ■機器情報 "
            ' 機器部位
            ds = comName.getPart
            For uni = 1 To 1
                combo = cont("grp_appliance").Controls("cmb_appliance_part_" & uni)
                combo.DataSource = ds.Tables(0).Copy
                combo.DisplayMember = "NAME"
            Next

            ' 機器メーカー
            ds = comName.getMaker
            For uni = 1 To 1
                combo = cont("grp_appliance").Controls("cmb_appliance_maker_" & uni)
                combo.DataSource = ds.Tables(0).Copy
                combo.DisplayMember = "NAME"
            Next

            ' 機器品名
            ds = comName.getAppliance
            For uni = 1 To 1
                combo = cont("grp_appliance").Controls("cmb_appliance_appliance_" & uni)
                combo.DataSource = ds.Tables(0).Copy
                combo.DisplayMember = "NAME"
            Next

            'コンボボックスの値を初期化
            cmb_appliance1.SelectedIndex = 0

            '------------------------------------
            '   コンボボックス　初期化
            '------------------------------------
            '第一条件　コンボボックス　初期化
            setApplianceitems(1, 0)
            '第二条件　コンボボックス　初期化
            setApplianceitems(2, 0)
            '第三条件　コンボボックス　初期化
            setApplianceitems(3, 0)
            '第四条件　コンボボックス　初期化
            setApplianceitems(4, 0)

            '　機器情報 第一条件　の　下位選択欄　非活性化
            setApplianceItemEnable(1, False)
            '　機器情報 第二条件　の　下位選択欄　非活性化
            setApplianceItemEnable(2, False)
            '　機器情報 第三条件　の　下位選択欄　非活性化
            setApplianceItemEnable(3, False)
            '　機器情報 第四条件　の　下位選択欄　非活性化
            setApplianceItemEnable(4, False)

#End Region

#Region " ■下請情報 "

            ' 業種
            ds = comName.getTypeOfIndustry
            For uni = 1 To 1
                combo = cont("grp_subcontractor").Controls("cmb_subcontractor_gyousyu_" & uni)
                combo.DataSource = ds.Tables(0).Copy
                combo.DisplayMember = "NAME"
            Next

            ' 業者
            ds = selectSubcontractorList("")
            For uni = 1 To 1
                combo = cont("grp_subcontractor").Controls("cmb_subcontractor_trader_" & uni)
                combo.DataSource = ds.Tables(0).Copy
                combo.DisplayMember = "NAME"
            Next

            'コンボボックスの値を初期化
            cmb_subcontractor1.SelectedIndex = 0

            '------------------------------------
            '   コンボボックス　初期化
            '------------------------------------
            '第一条件　コンボボックス　初期化
            setSubcontractoritems(1, 0)
            '第二条件　コンボボックス　初期化
            setSubcontractoritems(2, 0)
            '第三条件　コンボボックス　初期化
            setSubcontractoritems(3, 0)
            '第四条件　コンボボックス　初期化
            setSubcontractoritems(4, 0)


            '　下請情報 第一条件　の　下位選択欄　非活性化
            setSubcontractorItemEnable(1, False)
            '　下請情報 第二条件　の　下位選択欄　非活性化
            setSubcontractorItemEnable(2, False)
            '　下請情報 第三条件　の　下位選択欄　非活性化
            setSubcontractorItemEnable(3, False)
            '　下請情報 第四条件　の　下位選択欄　非活性化
            setSubcontractorItemEnable(4, False)


#End Region

#Region " ■診断結果 "

            '１番目の上位選択欄を初期化、下位選択欄と非活性化状態
            SetComboFirst("grp_diagnosis", "cmb_year_", 60)

            ' The diagnosis section fetches its own person list, which feeds only
            ' cmb_diagnosis_person_1.
            ds = getPersonListForCondition()
            '診断者
            For uni = 1 To 1
                combo = cont("grp_diagnosis").Controls("cmb_diagnosis_person_" & uni)
                combo.DataSource = ds.Tables(0).Copy
                combo.DisplayMember = "NAME"
            Next

            '診断区分1
            ds = comName.getWaterDiagnosis
            For uni = 1 To 1
                combo = cont("grp_diagnosis").Controls("cmb_diagnosis_div1_" & uni)
                combo.DataSource = ds.Tables(0).Copy
                combo.DisplayMember = "NAME"
                ' SEQ as ValueMember matters for the next block, which reads this combo's
                ' SelectedValue.
                combo.ValueMember = "SEQ"
            Next

            '診断区分2
            ds = comName.getWaterAppliance(cmb_diagnosis_div1_1.SelectedValue)
            ' The div2 list depends on the div1 binding just above: it passes whatever SEQ div1
            ' has selected at this point. Moving this block before the div1 binding would pass a
            ' value that no longer comes from that table.
            For uni = 1 To 1
                combo = cont("grp_diagnosis").Controls("cmb_diagnosis_div2_" & uni)
                combo.DataSource = ds.Tables(0).Copy
                combo.DisplayMember = "NAME"
                combo.ValueMember = "SEQ"
            Next

            'コンボボックスの値を初期化
            cmb_diagnosis1.SelectedIndex = 0

            '------------------------------------
            '   コンボボックス　初期化
            '------------------------------------
            '第一条件　コンボボックス　初期化
            setDiagnosisitems(1, 0)
            '第二条件　コンボボックス　初期化
            setDiagnosisitems(2, 0)
            '第三条件　コンボボックス　初期化
            setDiagnosisitems(3, 0)
            '第四条件　コンボボックス　初期化
            setDiagnosisitems(4, 0)

            '　診断結果 第一条件　の　下位選択欄　非活性化
            setDiagnosisItemEnable(1, False)
            '　診断結果 第二条件　の　下位選択欄　非活性化
            setDiagnosisItemEnable(2, False)
            '　診断結果 第三条件　の　下位選択欄　非活性化
            setDiagnosisItemEnable(3, False)
            '　診断結果 第四条件　の　下位選択欄　非活性化
            setDiagnosisItemEnable(4, False)

#End Region

#Region " ■ペット "
            ' Both pet checkboxes are cleared explicitly, whatever state the designer left them
            ' in.
            chk_pet1.Checked = False
            chk_pet2.Checked = False
            cmb_pet1.SelectedIndex = 0
            ' Two pet condition rows are set up, but only the first has its lower selectors
            ' disabled here.
            setPetItems(1, 0)
            setPetItems(2, 0)

            '　ペット 第一条件　の　下位選択欄　非活性化
            setPetItemEnable(1, False)
#End Region

            '検索件数表示欄を初期化
            lbl_rc_count.Text = ""
            '検索ボタンの利用可否を設定
            SetBtnSearchEnabled(False)
            '履歴のセット
            SetSearchHistory()

            ' The first tab is shown, whatever tab the designer left selected.
            Me.TabControl1.SelectedIndex = 0

            '再描画中フラグOFF
            mInitFlg = False

        Catch ex As Exception
            Dim logwk As New clsLog
            ' Same handling as the click handler: the error is logged and shown, then End stops
            ' the application. mInitFlg therefore stays True on this path only until the process
            ' ends.
            logwk.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))

            End
        End Try

    End Sub

#End Region

End Class
