Partial Public Class frm_search_condition_backup
    Inherits Form

    ''' <summary>
    ''' Resets every search row on the form to its starting state and reloads all lookup lists from
    ''' the database. When load_flg is 0 it returns at once and changes nothing. Each group of rows
    ''' follows the same order: bind its lists, select index 0 in the row's field selector, call the
    ''' matching set...items and set...ItemEnable helpers with that row number, then untick the
    ''' row's check box. Setting SelectedIndex from code does not raise SelectionChangeCommitted, so
    ''' the helpers are called here by hand.
    ''' </summary>
    Public Sub initAllItems()

        Try

            If load_flg = 0 Then
                Exit Sub
            End If

            ' Both the readable condition text and the accumulated SQL are emptied, so a reload
            ' also discards any conditions added so far.
            txt_SearchCondition.Text = ""
            txt_searchSQL.Text = ""

            ' The first 16 entries of each common selector are kept, and everything from index 16
            ' upward is removed so the attribute names below are not added twice. Removal counts
            ' down so the remaining indexes do not shift. Example: 20 items removes indexes 19,
            ' 18, 17 and 16, leaving 16.
            If Me.cmb_Common1.Items.Count > 16 Then
                For i = Me.cmb_Common1.Items.Count - 1 To 16 Step -1
                    Me.cmb_Common1.Items.RemoveAt(i)
                Next
            End If

            If Me.cmb_Common2.Items.Count > 16 Then
                For i = Me.cmb_Common2.Items.Count - 1 To 16 Step -1
                    Me.cmb_Common2.Items.RemoveAt(i)
                Next
            End If

            If Me.cmb_Common3.Items.Count > 16 Then
                For i = Me.cmb_Common3.Items.Count - 1 To 16 Step -1
                    Me.cmb_Common3.Items.RemoveAt(i)
                Next
            End If


            Dim ds As DataSet
            Dim catg As String
            ' The first column of each returned row is appended to all three common selectors at
            ' index 16 and up, in row order. An empty result leaves only the 16 fixed entries.
            ds = selectCustomerAttribute("")
            If ds.Tables(0).Rows.Count > 0 Then

                For i = 0 To ds.Tables(0).Rows.Count - 1
                    catg = ds.Tables(0).Rows(i).Item(0)
                    Me.cmb_Common1.Items.Add(catg)
                    Me.cmb_Common2.Items.Add(catg)
                    Me.cmb_Common3.Items.Add(catg)
                Next
            End If


            ds = selectCustomerRank()
            ' Only the first combo binds the original table, and the others bind copies. WinForms
            ' gives combos bound to the same table one shared position on the form, so without the
            ' copies, choosing a rank in one row would move the other rows too.
            Me.cmb_customer_rank_1.DataSource = ds.Tables(0)
            Me.cmb_customer_rank_1.DisplayMember = "RANK_NAME"
            Me.cmb_customer_rank_2.DataSource = ds.Tables(0).Copy()
            Me.cmb_customer_rank_2.DisplayMember = "RANK_NAME"
            Me.cmb_customer_rank_3.DataSource = ds.Tables(0).Copy()
            Me.cmb_customer_rank_3.DisplayMember = "RANK_NAME"


            ' Each common row starts on its first field. setCustomerItems prepares the detail
            ' inputs for that field before they are disabled and the row is unticked.
            Me.cmb_Common1.SelectedIndex = 0
            Me.cmb_Common2.SelectedIndex = 0
            Me.cmb_Common3.SelectedIndex = 0
            setCustomerItems(1, 0)
            setCustomerItems(2, 0)
            setCustomerItems(3, 0)
            setCommonItemEnable(1, False)
            setCommonItemEnable(2, False)
            setCommonItemEnable(3, False)
            chk_Common1.Checked = False
            chk_Common2.Checked = False
            chk_Common3.Checked = False


            ' One clsCommonName instance serves most of the lookup lists below.
            Dim objCmName As New clsCommonName

            ds = objCmName.getRelation()

            ' Both relation combos show the NAME column and no ValueMember is set, so the selected
            ' value is the whole row.
            Me.cmb_Family_relation_1.DataSource = ds.Tables(0)
            Me.cmb_Family_relation_1.DisplayMember = "NAME"
            Me.cmb_Family_relation_2.DataSource = ds.Tables(0).Copy
            Me.cmb_Family_relation_2.DisplayMember = "NAME"

            Me.cmb_Family1.SelectedIndex = 0
            Me.cmb_Family2.SelectedIndex = 0
            setFamilyitems(1, 0)
            setFamilyitems(2, 0)
            setFamilyItemEnable(1, False)
            setFamilyItemEnable(2, False)
            chk_Family1.Checked = False
            chk_Family2.Checked = False


            ' Introducer rows have no list binding here. They only get their selector reset,
            ' inputs prepared and disabled, and the check box cleared.
            Me.cmb_introducer1.SelectedIndex = 0
            Me.cmb_introducer2.SelectedIndex = 0
            setIntroduceritems(1, 0)
            setIntroduceritems(2, 0)
            setIntroducerItemEnable(1, False)
            setIntroducerItemEnable(2, False)
            chk_introducer1.Checked = False
            chk_introducer2.Checked = False


            ds = objCmName.getSalesKind

            Me.cmb_histoy_kind_1.DataSource = ds.Tables(0)
            Me.cmb_histoy_kind_1.DisplayMember = "NAME"
            Me.cmb_histoy_kind_2.DataSource = ds.Tables(0).Copy
            Me.cmb_histoy_kind_2.DisplayMember = "NAME"


            ds = getPersonListForCondition()

            ' Salesman combos display NAME but carry PERSON_CD as their selected value.
            Me.cmb_history_salesman_1.DataSource = ds.Tables(0)
            Me.cmb_history_salesman_1.DisplayMember = "NAME"
            Me.cmb_history_salesman_1.ValueMember = "PERSON_CD"
            Me.cmb_history_salesman_2.DataSource = ds.Tables(0).Copy
            Me.cmb_history_salesman_2.DisplayMember = "NAME"
            Me.cmb_history_salesman_2.ValueMember = "PERSON_CD"


            Me.cmb_history1.SelectedIndex = 0
            Me.cmb_history2.SelectedIndex = 0
            setHistoryitems(1, 0)
            setHistoryitems(2, 0)
            setHistoryItemEnable(1, False)
            setHistoryItemEnable(2, False)
            chk_history1.Checked = False
            chk_history2.Checked = False


            Dim cmb As ComboBox
            ds = objCmName.getLandholdingForm

            For i = 1 To 6
                ' The combo is found by name among the direct children of grp_house and cast to
                ' ComboBox. If the name is not found, the lookup gives Nothing, setting DataSource
                ' throws, and the handler below ends the program. Each of the six rows gets its
                ' own copy of the table.
                cmb = Me.Controls("grp_house").Controls("cmb_house_Possession_" & i)
                cmb.DataSource = ds.Tables(0).Copy
                cmb.DisplayMember = "NAME"
            Next
            ds = objCmName.getBuildingForm
            For i = 1 To 6
                cmb = Me.Controls("grp_house").Controls("cmb_house_building_type_" & i)
                cmb.DataSource = ds.Tables(0).Copy
                cmb.DisplayMember = "NAME"
            Next
            ds = objCmName.getHouseMaker
            For i = 1 To 6
                cmb = Me.Controls("grp_house").Controls("cmb_house_maker_" & i)
                cmb.DataSource = ds.Tables(0).Copy
                cmb.DisplayMember = "NAME"
            Next
            ds = objCmName.getBuildingStructure
            For i = 1 To 6
                cmb = Me.Controls("grp_house").Controls("cmb_house_building_structure_" & i)
                cmb.DataSource = ds.Tables(0).Copy
                cmb.DisplayMember = "NAME"
            Next
            ds = objCmName.getLayout
            For i = 1 To 6
                cmb = Me.Controls("grp_house").Controls("cmb_house_layout_" & i)
                cmb.DataSource = ds.Tables(0).Copy
                cmb.DisplayMember = "NAME"
            Next
            ' One land unit table feeds two combos per house row, one for building unit and one
            ' for land unit, so twelve combos in all. Each gets its own copy.
            ds = objCmName.getLandUnit

            For i = 1 To 6
                cmb = Me.Controls("grp_house").Controls("cmb_house_building_unit_" & i)
                cmb.DataSource = ds.Tables(0).Copy
                cmb.DisplayMember = "NAME"
                cmb = Me.Controls("grp_house").Controls("cmb_house_land_unit_" & i)
                cmb.DataSource = ds.Tables(0).Copy
                cmb.DisplayMember = "NAME"
            Next

            ' The six house rows are reset the same way as the common rows: select the first
            ' field, prepare its inputs, disable them, then untick.
            Me.cmb_House1.SelectedIndex = 0
            Me.cmb_House2.SelectedIndex = 0
            Me.cmb_House3.SelectedIndex = 0
            Me.cmb_House4.SelectedIndex = 0
            Me.cmb_House5.SelectedIndex = 0
            Me.cmb_House6.SelectedIndex = 0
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
            chk_House1.Checked = False
            chk_House2.Checked = False
            chk_House3.Checked = False
            chk_House4.Checked = False
            chk_House5.Checked = False
            chk_House6.Checked = False


            ' Status combos show STATUS_NAME and carry STATUS_CD as their value, for each of the
            ' four construction rows.
            ds = getStatus()
            For i = 1 To 4
                cmb = Me.Controls("grp_construction").Controls("cmb_status_" & i)
                cmb.DataSource = ds.Tables(0).Copy
                cmb.DisplayMember = "STATUS_NAME"
                cmb.ValueMember = "STATUS_CD"
            Next

            ' A second clsCommonName instance is used only for the construction form list, which
            ' is requested with False. Its combos carry SEQ as their value.
            Dim ins As New clsCommonName
            ds = ins.getConstruction(False)
            For i = 1 To 4
                cmb = Me.Controls("grp_construction").Controls("cmb_construction_form_" & i)
                cmb.DataSource = ds.Tables(0).Copy
                cmb.DisplayMember = "NAME"
                cmb.ValueMember = "SEQ"
            Next

            ' The person list is fetched once and copied into three kinds of combo per
            ' construction row: estimator, eigyo_tanto and uke_tanto. That makes twelve combos.
            ' None of them sets a ValueMember.
            ds = getPersonListForCondition()
            For i = 1 To 4
                cmb = Me.Controls("grp_construction").Controls("cmb_estimator_" & i)
                cmb.DataSource = ds.Tables(0).Copy
                cmb.DisplayMember = "NAME"
            Next
            For i = 1 To 4
                cmb = Me.Controls("grp_construction").Controls("cmb_eigyo_tanto_" & i)
                cmb.DataSource = ds.Tables(0).Copy
                cmb.DisplayMember = "NAME"
            Next
            For i = 1 To 4
                cmb = Me.Controls("grp_construction").Controls("cmb_uke_tanto_" & i)
                cmb.DataSource = ds.Tables(0).Copy
                cmb.DisplayMember = "NAME"
            Next

            Me.cmb_construction1.SelectedIndex = 0
            Me.cmb_construction2.SelectedIndex = 0
            Me.cmb_construction3.SelectedIndex = 0
            Me.cmb_construction4.SelectedIndex = 0
            setConstructionitems(1, 0)
            setConstructionitems(2, 0)
            setConstructionitems(3, 0)
            setConstructionitems(4, 0)
            setConstructionItemEnable(1, False)
            setConstructionItemEnable(2, False)
            setConstructionItemEnable(3, False)
            setConstructionItemEnable(4, False)
            chk_construction1.Checked = False
            chk_construction2.Checked = False
            chk_construction3.Checked = False
            chk_construction4.Checked = False

            ' The part, maker and appliance lists each fill one combo in each of the four
            ' appliance rows, with NAME shown.
            ds = objCmName.getPart

            For i = 1 To 4
                cmb = Me.Controls("grp_appliance").Controls("cmb_appliance_part_" & i)
                cmb.DataSource = ds.Tables(0).Copy
                cmb.DisplayMember = "NAME"
            Next
            ds = objCmName.getMaker

            For i = 1 To 4
                cmb = Me.Controls("grp_appliance").Controls("cmb_appliance_maker_" & i)
                cmb.DataSource = ds.Tables(0).Copy
                cmb.DisplayMember = "NAME"
            Next
            ds = objCmName.getAppliance

            For i = 1 To 4
                cmb = Me.Controls("grp_appliance").Controls("cmb_appliance_appliance_" & i)
                cmb.DataSource = ds.Tables(0).Copy
                cmb.DisplayMember = "NAME"
            Next

            Me.cmb_appliance1.SelectedIndex = 0
            Me.cmb_appliance2.SelectedIndex = 0
            Me.cmb_appliance3.SelectedIndex = 0
            Me.cmb_appliance4.SelectedIndex = 0
            setApplianceitems(1, 0)
            setApplianceitems(2, 0)
            setApplianceitems(3, 0)
            setApplianceitems(4, 0)
            setApplianceItemEnable(1, False)
            setApplianceItemEnable(2, False)
            setApplianceItemEnable(3, False)
            setApplianceItemEnable(4, False)
            chk_appliance1.Checked = False
            chk_appliance2.Checked = False
            chk_appliance3.Checked = False
            chk_appliance4.Checked = False


            ds = objCmName.getTypeOfIndustry

            For i = 1 To 4
                cmb = Me.Controls("grp_subcontractor").Controls("cmb_subcontractor_gyousyu_" & i)
                cmb.DataSource = ds.Tables(0).Copy
                cmb.DisplayMember = "NAME"
            Next

            ' The empty string is passed as the filter argument to selectSubcontractorList. Each
            ' of the four trader combos gets its own copy of the result.
            ds = selectSubcontractorList("")
            For i = 1 To 4
                cmb = Me.Controls("grp_subcontractor").Controls("cmb_subcontractor_trader_" & i)
                cmb.DataSource = ds.Tables(0).Copy
                cmb.DisplayMember = "NAME"
            Next


            Me.cmb_subcontractor1.SelectedIndex = 0
            Me.cmb_subcontractor2.SelectedIndex = 0
            Me.cmb_subcontractor3.SelectedIndex = 0
            Me.cmb_subcontractor4.SelectedIndex = 0
            setSubcontractoritems(1, 0)
            setSubcontractoritems(2, 0)
            setSubcontractoritems(3, 0)
            setSubcontractoritems(4, 0)
            setSubcontractorItemEnable(1, False)
            setSubcontractorItemEnable(2, False)
            setSubcontractorItemEnable(3, False)
            setSubcontractorItemEnable(4, False)
            chk_subcontractor1.Checked = False
            chk_subcontractor2.Checked = False
            chk_subcontractor3.Checked = False
            chk_subcontractor4.Checked = False

            ' The person list is fetched again here for the diagnosis person combos, separately
            ' from the fetch used for construction.
            ds = getPersonListForCondition()
            For i = 1 To 4
                cmb = Me.Controls("grp_diagnosis").Controls("cmb_diagnosis_person_" & i)
                cmb.DataSource = ds.Tables(0).Copy
                cmb.DisplayMember = "NAME"
            Next

            ' First level diagnosis combos carry SEQ as their value. This must be bound before the
            ' next step reads cmb_diagnosis_div1_1.SelectedValue.
            ds = objCmName.getWaterDiagnosis
            For i = 1 To 4
                cmb = Me.Controls("grp_diagnosis").Controls("cmb_diagnosis_div1_" & i)
                cmb.DataSource = ds.Tables(0).Copy
                cmb.DisplayMember = "NAME"
                cmb.ValueMember = "SEQ"
            Next

            ' The second level list is loaded for the value now selected in the first row's first
            ' level combo. After binding, that is normally the first row's SEQ. CStr turns Nothing
            ' into "" if that list is empty. All four rows then get copies of this one list,
            ' whatever their own first level selection is.
            ds = objCmName.getWaterAppliance(CStr(cmb_diagnosis_div1_1.SelectedValue))
            For i = 1 To 4
                cmb = Me.Controls("grp_diagnosis").Controls("cmb_diagnosis_div2_" & i)
                cmb.DataSource = ds.Tables(0).Copy
                cmb.DisplayMember = "NAME"
                cmb.ValueMember = "SEQ"
            Next
            Me.cmb_diagnosis1.SelectedIndex = 0
            Me.cmb_diagnosis2.SelectedIndex = 0
            Me.cmb_diagnosis3.SelectedIndex = 0
            Me.cmb_diagnosis4.SelectedIndex = 0
            setDiagnosisitems(1, 0)
            setDiagnosisitems(2, 0)
            setDiagnosisitems(3, 0)
            setDiagnosisitems(4, 0)
            setDiagnosisItemEnable(1, False)
            setDiagnosisItemEnable(2, False)
            setDiagnosisItemEnable(3, False)
            setDiagnosisItemEnable(4, False)
            chk_diagnosis1.Checked = False
            chk_diagnosis2.Checked = False
            chk_diagnosis3.Checked = False
            chk_diagnosis4.Checked = False

        Catch ex As Exception
            ' Any failure is written to the error log with its message and stack trace, and shown
            ' as message 90001. End then stops the whole application, so callers never see a
            ' partly reset form.
            Dim objDB As New clsLog
            objDB.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Adds the conditions from every ticked row to the search in two passes. First, each ticked
    ''' row is checked by its group's check function, given the row number and the selected field
    ''' index. Then, only if all rows are valid, every group's set...Condition routine runs.
    ''' Finally, all row check boxes are cleared.
    ''' </summary>
    Private Sub btn_Add_Condition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Add_Condition.Click
        Try
            ' Error texts from the check functions are joined together, so the user sees every
            ' invalid row in one dialog instead of one at a time.
            Dim ermsg As String = ""
            If Me.chk_Common1.Checked = True Then
                ermsg = ermsg & checkCommon(1, Me.cmb_Common1.SelectedIndex)
            End If
            If Me.chk_Common2.Checked = True Then
                ermsg = ermsg & checkCommon(2, Me.cmb_Common2.SelectedIndex)
            End If
            If Me.chk_Common3.Checked = True Then
                ermsg = ermsg & checkCommon(3, Me.cmb_Common3.SelectedIndex)
            End If

            If Me.chk_Family1.Checked = True Then
                ermsg = ermsg & checkFamily(1, Me.cmb_Family1.SelectedIndex)
            End If
            If Me.chk_Family2.Checked = True Then
                ermsg = ermsg & checkFamily(2, Me.cmb_Family2.SelectedIndex)
            End If

            If Me.chk_introducer1.Checked = True Then
                ermsg = ermsg & checkIntroducer(1, Me.cmb_introducer1.SelectedIndex)
            End If
            If Me.chk_introducer2.Checked = True Then
                ermsg = ermsg & checkIntroducer(2, Me.cmb_introducer2.SelectedIndex)
            End If


            If Me.chk_history1.Checked = True Then
                ermsg = ermsg & checkHistory(1, Me.cmb_history1.SelectedIndex)
            End If
            If Me.chk_history2.Checked = True Then
                ermsg = ermsg & checkHistory(2, Me.cmb_history2.SelectedIndex)
            End If

            If Me.chk_House1.Checked = True Then
                ermsg = ermsg & checkHouse(1, Me.cmb_House1.SelectedIndex)
            End If
            If Me.chk_House2.Checked = True Then
                ermsg = ermsg & checkHouse(2, Me.cmb_House2.SelectedIndex)
            End If
            If Me.chk_House3.Checked = True Then
                ermsg = ermsg & checkHouse(3, Me.cmb_House3.SelectedIndex)
            End If
            If Me.chk_House4.Checked = True Then
                ermsg = ermsg & checkHouse(4, Me.cmb_House4.SelectedIndex)
            End If
            If Me.chk_House5.Checked = True Then
                ermsg = ermsg & checkHouse(5, Me.cmb_House5.SelectedIndex)
            End If
            If Me.chk_House6.Checked = True Then
                ermsg = ermsg & checkHouse(6, Me.cmb_House6.SelectedIndex)
            End If

            If Me.chk_construction1.Checked = True Then
                ermsg = ermsg & checkConstruction(1, Me.cmb_construction1.SelectedIndex)
            End If
            If Me.chk_construction2.Checked = True Then
                ermsg = ermsg & checkConstruction(2, Me.cmb_construction2.SelectedIndex)
            End If
            If Me.chk_construction3.Checked = True Then
                ermsg = ermsg & checkConstruction(3, Me.cmb_construction3.SelectedIndex)
            End If
            If Me.chk_construction4.Checked = True Then
                ermsg = ermsg & checkConstruction(4, Me.cmb_construction4.SelectedIndex)
            End If

            If Me.chk_appliance1.Checked = True Then
                ermsg = ermsg & checkAppliance(1, Me.cmb_appliance1.SelectedIndex)
            End If
            If Me.chk_appliance2.Checked = True Then
                ermsg = ermsg & checkAppliance(2, Me.cmb_appliance2.SelectedIndex)
            End If
            If Me.chk_appliance3.Checked = True Then
                ermsg = ermsg & checkAppliance(3, Me.cmb_appliance3.SelectedIndex)
            End If
            If Me.chk_appliance4.Checked = True Then
                ermsg = ermsg & checkAppliance(4, Me.cmb_appliance4.SelectedIndex)
            End If

            If Me.chk_subcontractor1.Checked = True Then
                ermsg = ermsg & checkSubcontractor(1, Me.cmb_subcontractor1.SelectedIndex)
            End If
            If Me.chk_subcontractor2.Checked = True Then
                ermsg = ermsg & checkSubcontractor(2, Me.cmb_subcontractor2.SelectedIndex)
            End If
            If Me.chk_subcontractor3.Checked = True Then
                ermsg = ermsg & checkSubcontractor(3, Me.cmb_subcontractor3.SelectedIndex)
            End If
            If Me.chk_subcontractor4.Checked = True Then
                ermsg = ermsg & checkSubcontractor(4, Me.cmb_subcontractor4.SelectedIndex)
            End If

            If Me.chk_diagnosis1.Checked = True Then
                ermsg = ermsg & checkDiagnosis(1, Me.cmb_diagnosis1.SelectedIndex)
            End If
            If Me.chk_diagnosis2.Checked = True Then
                ermsg = ermsg & checkDiagnosis(2, Me.cmb_diagnosis2.SelectedIndex)
            End If
            If Me.chk_diagnosis3.Checked = True Then
                ermsg = ermsg & checkDiagnosis(3, Me.cmb_diagnosis3.SelectedIndex)
            End If
            If Me.chk_diagnosis4.Checked = True Then
                ermsg = ermsg & checkDiagnosis(4, Me.cmb_diagnosis4.SelectedIndex)
            End If

            ' Only the first pet row is validated here.
            If Me.chk_pet1.Checked = True Then
                ermsg = ermsg & checkPets(1, Me.cmb_pet1.SelectedIndex)
            End If

            ' Any non-empty error text stops the click before any set...Condition routine runs, so
            ' a failed validation adds no condition at all.
            If Not ermsg = "" Then
                ErrMsgDialog(ermsg)
                Exit Sub
            End If

            ' The set...Condition routines run in a fixed group order: common, family, introducer,
            ' history, house, construction, appliance, subcontractor, diagnosis, then pets. That
            ' order is the order their parts reach the condition and SQL text.
            setCommonCondition()
            setFamilyCondition()
            setintroducerCondition()
            setHistoryCondition()
            setHouseCondition()
            setConstructionCondition()
            setApplianceCondition()
            setSubcontractorCondition()
            setDiagnosisCondition()
            setPetCondition()

            ' Unticking the rows after a successful add lets the same values be entered fresh. For
            ' the common rows, the CheckedChanged handlers below also disable their selectors and
            ' detail inputs.
            Me.chk_Common1.Checked = False
            Me.chk_Common2.Checked = False
            Me.chk_Common3.Checked = False
            Me.chk_Family1.Checked = False
            Me.chk_Family2.Checked = False
            Me.chk_introducer1.Checked = False
            Me.chk_introducer2.Checked = False
            Me.chk_history1.Checked = False
            Me.chk_history2.Checked = False
            Me.chk_House1.Checked = False
            Me.chk_House2.Checked = False
            Me.chk_House3.Checked = False
            Me.chk_House4.Checked = False
            Me.chk_House5.Checked = False
            Me.chk_House6.Checked = False
            Me.chk_construction1.Checked = False
            Me.chk_construction2.Checked = False
            Me.chk_construction3.Checked = False
            Me.chk_construction4.Checked = False
            Me.chk_appliance1.Checked = False
            Me.chk_appliance2.Checked = False
            Me.chk_appliance3.Checked = False
            Me.chk_appliance4.Checked = False
            Me.chk_subcontractor1.Checked = False
            Me.chk_subcontractor2.Checked = False
            Me.chk_subcontractor3.Checked = False
            Me.chk_subcontractor4.Checked = False
            Me.chk_diagnosis1.Checked = False
            Me.chk_diagnosis2.Checked = False
            Me.chk_diagnosis3.Checked = False
            Me.chk_diagnosis4.Checked = False
            Me.chk_pet1.Checked = False
            Me.chk_pet2.Checked = False

        Catch ex As Exception
            ' The same log, message and End sequence as in initAllItems ends the application on
            ' any error during validation or condition building.
            Dim objDB As New clsLog
            objDB.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Clears only the accumulated condition text and SQL. Row selections, inputs and check boxes
    ''' keep their current state.
    ''' </summary>
    Private Sub btn_Clear_Condition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear_Condition.Click
        txt_SearchCondition.Text = ""
        txt_searchSQL.Text = ""
    End Sub

    ''' <summary>
    ''' Runs the accumulated SQL and shows the result on the customer search form owned by the MDI
    ''' parent. The condition and SQL texts are copied there so that form can show and register
    ''' them.
    ''' </summary>
    Private Sub btn_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Search.Click

        Try

            ' An empty condition text means no condition has been added, so no query runs.
            If txt_SearchCondition.Text = "" Then
                ErrMsgDialog("検索条件が設定されていません。")
                Exit Sub
            End If
            Dim ds As DataSet
            Dim mw As MainWindow
            ' The form must be an MDI child of MainWindow. If it is not, the parent is Nothing or
            ' the cast fails, the following lines throw, and the handler ends the program.
            mw = Me.MdiParent
            ' Event_顧客の一発検索フォーム is called before frmCustomerSearch is used, and
            ' refreshSearchCondition runs before the new labels are written.
            mw.Event_顧客の一発検索フォーム()
            mw.frmCustomerSearch.refreshSearchCondition()
            mw.frmCustomerSearch.lbl_searchSQL.Text = txt_searchSQL.Text
            mw.frmCustomerSearch.lbl_SearchCondition.Text = txt_SearchCondition.Text
            mw.frmCustomerSearch.btn_condition_regist.Enabled = True
            ' Earlier results are cleared before the new query runs. The query text is passed as
            ' is, with Nothing and False as the other two arguments.
            clearSearchList(mw)
            ds = select_search_condition(txt_searchSQL.Text, Nothing, False)

            ' Automatic column generation is turned off, so the grid shows only its predefined
            ' columns and does not add one for every column in the result.
            mw.frmCustomerSearch.dg_search.AutoGenerateColumns = False

            If ds.Tables.Count > 0 Then
                mw.frmCustomerSearch.dg_search.DataSource = ds.Tables(0)
                ' The row count is written as the hit count.
                mw.frmCustomerSearch.lbl_search_num.Text = ds.Tables(0).Rows.Count
            End If

            ' Every output and update button on the search form is enabled only when at least one
            ' customer matched, and disabled for zero rows.
            If ds.Tables(0).Rows.Count > 0 Then
                mw.frmCustomerSearch.btn_csv.Enabled = True
                mw.frmCustomerSearch.btn_print.Enabled = True
                mw.frmCustomerSearch.btn_check.Enabled = True
                mw.frmCustomerSearch.btn_uncheck.Enabled = True
                mw.frmCustomerSearch.btn_label_print.Enabled = True
                mw.frmCustomerSearch.btn_upd_rank.Enabled = True
                mw.frmCustomerSearch.btn_upd_attribute.Enabled = True
                mw.frmCustomerSearch.btn_intr_csv.Enabled = True
            Else
                mw.frmCustomerSearch.btn_csv.Enabled = False
                mw.frmCustomerSearch.btn_print.Enabled = False
                mw.frmCustomerSearch.btn_check.Enabled = False
                mw.frmCustomerSearch.btn_uncheck.Enabled = False
                mw.frmCustomerSearch.btn_label_print.Enabled = False
                mw.frmCustomerSearch.btn_upd_rank.Enabled = False
                mw.frmCustomerSearch.btn_upd_attribute.Enabled = False
                mw.frmCustomerSearch.btn_intr_csv.Enabled = False
            End If

            ' search_type 0 is set on the customer info form after each search from this screen.
            mw.frmCustomerInfo.search_type = 0

            ' The displayed search summary is the condition text with a fixed line appended after
            ' a line break, stating that all conditions must be met.
            mw.frmCustomerSearch.lbl_SearchString.Text = txt_SearchCondition.Text & vbCrLf & "すべての条件を満たして検索"
        Catch ex As Exception
            Dim objDB As New clsLog
            objDB.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Ticking a common row enables its field selector, its operator combo and, through
    ''' setCommonItemEnable, its detail inputs. Unticking disables all three.
    ''' </summary>
    Private Sub chk_Common1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Common1.CheckedChanged
        Me.cmb_Common1.Enabled = chk_Common1.Checked
        Me.cmb_Common_Condition1.Enabled = chk_Common1.Checked
        setCommonItemEnable(1, chk_Common1.Checked)
    End Sub

    Private Sub chk_Common2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Common2.CheckedChanged
        Me.cmb_Common2.Enabled = chk_Common2.Checked
        Me.cmb_Common_Condition2.Enabled = chk_Common2.Checked
        setCommonItemEnable(2, chk_Common2.Checked)
    End Sub

    Private Sub chk_Common3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Common3.CheckedChanged
        Me.cmb_Common3.Enabled = chk_Common3.Checked
        Me.cmb_Common_Condition3.Enabled = chk_Common3.Checked
        setCommonItemEnable(3, chk_Common3.Checked)
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user picks an item, not when SelectedIndex is
    ''' set in code. The detail inputs for the new field are rebuilt from the chosen index.
    ''' </summary>
    Private Sub cmb_Common1_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Common1.SelectionChangeCommitted
        setCustomerItems(1, cmb_Common1.SelectedIndex)
    End Sub

    Private Sub cmb_Common2_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Common2.SelectionChangeCommitted
        setCustomerItems(2, cmb_Common2.SelectedIndex)
    End Sub

    Private Sub cmb_Common3_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Common3.SelectionChangeCommitted
        setCustomerItems(3, cmb_Common3.SelectedIndex)
    End Sub
End Class
