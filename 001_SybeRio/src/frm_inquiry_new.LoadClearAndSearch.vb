' Drives a new-inquiry entry form. On load it clears the form's top-level text and combo boxes,
' builds the year lists and today's reception date, and binds the master-data combos. The clear
' buttons reset the customer, house and introducer groups. The customer clear locks the house
' group through setControlEnabled, and the house clear unlocks it. The introducer searches fill
' the introducer fields straight from a single match, or through a selection dialog when several
' customers match. Every handler with a Try block logs unexpected errors, shows message 90001 and
' then ends the application.
Imports System.data.SqlClient
Imports zip_code_search.commonZip2ken


Partial Public Class frm_inquiry_new
    Inherits System.Windows.Forms.Form

#Region "初期処理"

    ''' <summary>
    ''' Runs once when the form loads, before the user can enter anything, so every list and default
    ''' below is ready for the clear and search handlers.
    ''' </summary>
    Private Sub frm_inquiry_new_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Me.Controls holds only the form's direct children, so text and combo boxes inside
            ' group boxes are not blanked here; the group clear methods handle those.
            For Each ctl As Control In Me.Controls
                If TypeOf ctl Is TextBox Then
                    ctl.Text = ""
                End If

                If TypeOf ctl Is ComboBox Then
                    ctl.Text = ""
                End If
            Next

            ' The leading empty item lets the user leave the year blank; clearHouseValue and
            ' clearCustomerValue later set Text to "" to match it.
            cmb_year.Items.Clear()
            cmb_year.Items.Add("")

            cmb_fiscal_year.Items.Clear()
            cmb_fiscal_year.Items.Add("")

            ' No empty item here, because the reception year always starts out as the current
            ' year.
            cmb_reception_year.Items.Clear()

            'コンボの生成
            Dim i As Integer
            '本年度から５年後までを選択可能とする
            For i = Now.Year + ADD_YEAR To START_YEAR Step -1
                ' Years are added newest first. For example, if Now.Year + ADD_YEAR is N and
                ' START_YEAR is N - 2, each of the three combos lists N, N - 1, N - 2 after any
                ' leading blank. If START_YEAR is greater, the loop adds nothing.
                cmb_year.Items.Add(i)
                cmb_fiscal_year.Items.Add(i)
                cmb_reception_year.Items.Add(i)
            Next

            ' Selects the blank item added above, so no fiscal year is preset.
            cmb_fiscal_year.SelectedItem = ""

            ' SelectedIndex 0 throws if a combo has no items, which would send control to the
            ' Catch block and end the application.
            cmb_sex.SelectedIndex = 0
            cmb_kind.SelectedIndex = 0

            cmb_reception_year.Text = Now.Year
            ' Pads to two digits so the text has the same form as the list entries. Month 3 gives
            ' "03", while month 11 stays "11".
            If Now.Month.ToString.Length = 1 Then
                cmb_reception_month.Text = "0" & Now.Month
            Else
                cmb_reception_month.Text = Now.Month
            End If

            ' Same padding for the day: day 7 gives "07".
            If Now.Day.ToString.Length = 1 Then
                cmb_reception_day.Text = "0" & Now.Day
            Else
                cmb_reception_day.Text = Now.Day
            End If

            Dim cn As New clsCommonName


            ' Each person combo binds the result of its own call. If two combos on one form were
            ' bound to the same table, WinForms would keep their selections in step.
            Dim receptionistDt As DataTable = mdl_GetMasterData.getPersonList_sp.Tables(0)
            Me.cmb_receptionist.DataSource = receptionistDt
            Me.cmb_receptionist.DisplayMember = "NAME"
            Me.cmb_receptionist.ValueMember = "PERSON_CD"

            Dim staffDt As DataTable = mdl_GetMasterData.getPersonList_sp.Tables(0)
            Me.cmb_salesman.DataSource = staffDt
            Me.cmb_salesman.DisplayMember = "NAME"
            Me.cmb_salesman.ValueMember = "PERSON_CD"


            ' No ValueMember is set for this and the following master combos, so SelectedValue
            ' returns the bound row rather than a code column.
            Dim constructionDt As DataTable = cn.getConstruction_sp.Tables(0)
            Me.cmb_construction_form.DataSource = constructionDt
            Me.cmb_construction_form.DisplayMember = "NAME"

            'コース
            Dim DrDt As DataTable = cn.getCourse_sp.Tables(0)
            Me.cmb_inquiry_div.DataSource = DrDt
            Me.cmb_inquiry_div.DisplayMember = "NAME"

            '顧客ランク
            Dim rank_list As DataTable = mdl_systemSQL.selectRank_sp.Tables(0)
            Me.cmb_rank.DataSource = rank_list
            Me.cmb_rank.DisplayMember = "RANK_NAME"

            '顧客検索部分のランク

            Dim DrDt_cus As DataTable = mdl_systemSQL.selectCustomerRank_sp.Tables(0)
            Me.cmb_cus_rank.DataSource = DrDt_cus
            Me.cmb_cus_rank.DisplayMember = "RANK_NAME"


            '担当営業
            Dim cus_staffDt As DataTable = mdl_GetMasterData.getPersonList_sp.Tables(0)
            Me.cmb_cus_salesman.DataSource = cus_staffDt
            Me.cmb_cus_salesman.DisplayMember = "NAME"
            Me.cmb_cus_salesman.ValueMember = "PERSON_CD"

            ' Attribute rows set the three attribute label captions. ATTRIBUTE_KEY 1, 2 and 3 go
            ' to lbl_attribute, lbl_attribute1 and lbl_attribute2. Other keys are ignored, and if
            ' a key appears twice the later row's caption wins.
            Dim dsAttribute As DataSet = mdl_systemSQL.selectCustomerAttribute("")
            If dsAttribute.Tables(0).Rows.Count > 0 Then
                For i = 0 To dsAttribute.Tables(0).Rows.Count - 1
                    ' CInt throws on a null or non-numeric key, which ends up in the Catch block
                    ' below.
                    Select Case CInt(dsAttribute.Tables(0).Rows(i)("ATTRIBUTE_KEY"))
                        Case 1
                            ' Item(0) takes the row's first column as the caption, whatever that
                            ' column is named.
                            Me.lbl_attribute.Text = dsAttribute.Tables(0).Rows(i).Item(0)
                        Case 2
                            Me.lbl_attribute1.Text = dsAttribute.Tables(0).Rows(i).Item(0)
                        Case 3
                            Me.lbl_attribute2.Text = dsAttribute.Tables(0).Rows(i).Item(0)
                    End Select

                Next

            End If

            Dim possessionDt As DataTable = cn.getLandholdingForm.Tables(0)
            Me.cmb_Possession.DataSource = possessionDt
            Me.cmb_Possession.DisplayMember = "NAME"

            '建物種別
            Dim buildingTypeDt As DataTable = cn.getBuildingForm.Tables(0)
            Me.cmb_building_type.DataSource = buildingTypeDt
            Me.cmb_building_type.DisplayMember = "NAME"

            'メーカー
            Dim makerDr As DataTable = cn.getHouseMaker.Tables(0)
            Me.cmb_maker.DataSource = makerDr
            Me.cmb_maker.DisplayMember = "NAME"


            'その他工法（構造）
            Dim buildingStructDt As DataTable = cn.getBuildingStructure.Tables(0)
            Me.cmb_building_structure.DataSource = buildingStructDt
            Me.cmb_building_structure.DisplayMember = "NAME"

            '平面プランタイプ
            Dim flatPlanTypeDt As DataTable = cn.getLayout.Tables(0)
            Me.cmb_layout.DataSource = flatPlanTypeDt
            Me.cmb_layout.DisplayMember = "NAME"

            '土地単位
            Dim landUnitDt As DataTable = cn.getLandUnit.Tables(0)

            Me.cmb_land_unit.DataSource = landUnitDt
            Me.cmb_land_unit.DisplayMember = "NAME"

            '建物単位
            Dim buildingUnitDt As DataTable = cn.getLandUnit.Tables(0)
            ' Filled from the same getLandUnit query as cmb_land_unit.
            Me.cmb_building_unit.DataSource = buildingUnitDt
            Me.cmb_building_unit.DisplayMember = "NAME"
        Catch ex As Exception

            ' Any failure during loading is written to the error log with its stack trace and
            ' shown to the user. The End statement then terminates the whole application, not just
            ' this form.
            Dim objErrLog As New clsLog

            objErrLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)

            Call mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))

            End

        End Try

    End Sub

#End Region

#Region "共通部品"

    ''' <summary>
    ''' Shared by the cancel and business-list buttons. It asks the MDI parent to show the business
    ''' list form, then restores that list's scroll position from
    ''' first_displayed_scrolling_row_index.
    ''' </summary>
    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click, btn_business_list.Click

        Try
            Dim objParentForm As MainWindow
            ' Assigning MdiParent to a MainWindow variable fails with an exception if the form is
            ' not hosted in a MainWindow.
            objParentForm = Me.MdiParent
            objParentForm.Event_営業情報一覧フォーム()

            ' Tab index 0 to 4 selects dg_negotiations, dg_order, dg_delivery, dg_cancel or
            ' dg_all. Any other tab index leaves scrolling unchanged.
            If objParentForm.frmBusinessList.tab_search_list.SelectedIndex = 0 Then
                ' Setting FirstDisplayedScrollingRowIndex outside the grid's rows throws, so the
                ' stored index must be from 0 to RowCount - 1. With 10 rows, index 9 is applied,
                ' while 10 or -1 is skipped.
                If objParentForm.frmBusinessList.dg_negotiations.RowCount > first_displayed_scrolling_row_index And first_displayed_scrolling_row_index >= 0 Then
                    objParentForm.frmBusinessList.dg_negotiations.FirstDisplayedScrollingRowIndex = first_displayed_scrolling_row_index
                End If
            ElseIf objParentForm.frmBusinessList.tab_search_list.SelectedIndex = 1 Then
                If objParentForm.frmBusinessList.dg_order.RowCount > first_displayed_scrolling_row_index And first_displayed_scrolling_row_index >= 0 Then
                    objParentForm.frmBusinessList.dg_order.FirstDisplayedScrollingRowIndex = first_displayed_scrolling_row_index
                End If
            ElseIf objParentForm.frmBusinessList.tab_search_list.SelectedIndex = 2 Then
                If objParentForm.frmBusinessList.dg_delivery.RowCount > first_displayed_scrolling_row_index And first_displayed_scrolling_row_index >= 0 Then
                    objParentForm.frmBusinessList.dg_delivery.FirstDisplayedScrollingRowIndex = first_displayed_scrolling_row_index
                End If
            ElseIf objParentForm.frmBusinessList.tab_search_list.SelectedIndex = 3 Then
                If objParentForm.frmBusinessList.dg_cancel.RowCount > first_displayed_scrolling_row_index And first_displayed_scrolling_row_index >= 0 Then
                    objParentForm.frmBusinessList.dg_cancel.FirstDisplayedScrollingRowIndex = first_displayed_scrolling_row_index
                End If
            ElseIf objParentForm.frmBusinessList.tab_search_list.SelectedIndex = 4 Then
                If objParentForm.frmBusinessList.dg_all.RowCount > first_displayed_scrolling_row_index And first_displayed_scrolling_row_index >= 0 Then
                    objParentForm.frmBusinessList.dg_all.FirstDisplayedScrollingRowIndex = first_displayed_scrolling_row_index
                End If
            End If

        Catch ex As Exception

            Dim objErrLog As New clsLog

            objErrLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)

            Call mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))

            End

        End Try
    End Sub

#End Region

#Region "郵便番号入力"

    ''' <summary>
    ''' 顧客郵便番号検索処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_customer_zip_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_customer_zip_search.Click
        Try
            ' Passes the customer block's two zip parts and first address line to the shared
            ' address lookup. The house and introducer handlers below do the same for their own
            ' fields.
            mdl_Common.searchAddress(txt_cust_zip_top.Text, txt_cust_zip_bottom.Text, txt_cust_address1.Text)
        Catch ex As Exception
            Dim objErrLog As New clsLog

            objErrLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)

            Call mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))

            End
        End Try
    End Sub

    ''' <summary>
    ''' 物件情報郵便番号検索処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_house_zip_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_house_zip_search.Click
        Try
            mdl_Common.searchAddress(txt_house_zip_top.Text, txt_house_zip_bottom.Text, txt_house_address1.Text)
        Catch ex As Exception
            Dim objErrLog As New clsLog

            objErrLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            Call mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))

            End

        End Try
    End Sub

    ''' <summary>
    ''' 紹介者郵便番号検索処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_intr_zip_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_intr_zip_search.Click
        Try
            mdl_Common.searchAddress(txt_intr_zip_top.Text, txt_intr_zip_bottom.Text, txt_intr_address1.Text)
        Catch ex As Exception
            Dim objErrLog As New clsLog

            objErrLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)

            Call mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))

            End

        End Try
    End Sub

#End Region

#Region "クリアボタン"
    ''' <summary>
    ''' 顧客情報クリア
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub clearCustomerValue()
        Try

            ' Only direct children of grp_customer are reset. Text boxes are emptied, and combo
            ' boxes move to their first item, which for bound combos is the first master row.
            For Each ctl As Control In grp_customer.Controls
                If TypeOf ctl Is TextBox Then
                    ctl.Text = ""
                ElseIf TypeOf ctl Is ComboBox Then
                    Dim ComboCtl As ComboBox
                    ComboCtl = CType(ctl, ComboBox)
                    ' Combos with no items are skipped, because SelectedIndex 0 would throw on
                    ' them.
                    If ComboCtl.Items.Count > 0 Then
                        ComboCtl.SelectedIndex = 0
                    End If

                End If
            Next


            ' The date combos are blanked after the loop, so the first-item selection above does
            ' not leave a date behind.
            cmb_year.Text = ""
            cmb_month.Text = ""
            cmb_day.Text = ""

            ' Clearing the customer also locks the house group until the house clear button
            ' unlocks it.
            setControlEnabled(False)

            lbl_msg.Text = ""

        Catch ex As Exception

            Dim objErrLog As New clsLog

            objErrLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)

            Call mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))

            End

        End Try

    End Sub
    ''' <summary>
    ''' Resets grp_house's direct text and combo children in the same way as clearCustomerValue, but
    ''' does not change whether those controls are enabled; callers decide that.
    ''' </summary>
    Public Sub clearHouseValue()

        Try

            For Each ctl As Control In grp_house.Controls
                If TypeOf ctl Is TextBox Then
                    ctl.Text = ""
                ElseIf TypeOf ctl Is ComboBox Then
                    Dim ComboCtl As ComboBox
                    ComboCtl = CType(ctl, ComboBox)
                    If ComboCtl.Items.Count > 0 Then
                        ComboCtl.SelectedIndex = 0
                    End If

                End If
            Next
            ' Blanks the fiscal year after the loop, overriding the first-item selection.
            cmb_fiscal_year.Text = ""

        Catch ex As Exception

            Dim objErrLog As New clsLog

            objErrLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)

            Call mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))

            End

        End Try
    End Sub
    ''' <summary>
    ''' 紹介者情報クリア
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub clearIntroducerValue()

        Try

            ' Same reset for the introducer group. It does not touch txt_introducer_cd or
            ' txt_customer_code unless they sit inside grp_introducer.
            For Each ctl As Control In grp_introducer.Controls
                If TypeOf ctl Is TextBox Then
                    ctl.Text = ""
                ElseIf TypeOf ctl Is ComboBox Then
                    Dim ComboCtl As ComboBox
                    ComboCtl = CType(ctl, ComboBox)
                    If ComboCtl.Items.Count > 0 Then
                        ComboCtl.SelectedIndex = 0
                    End If

                End If
            Next


        Catch ex As Exception

            Dim objErrLog As New clsLog

            objErrLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)

            Call mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))

            End

        End Try
    End Sub
    ''' <summary>
    ''' 顧客情報クリアボタン
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_cust_clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cust_clear.Click
        ' Order matters: clearCustomerValue disables the house group first, then clearHouseValue
        ' empties it, so the house fields end up blank and locked.
        clearCustomerValue()
        clearHouseValue()
        ' The name and kana boxes are re-enabled explicitly, because the group clear only resets
        ' their text.
        txt_cust_name.Enabled = True
        txt_cust_name_kana.Enabled = True

    End Sub

    ''' <summary>
    ''' 物件情報クリアボタン
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_house_clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_house_clear.Click
        ' The modal notice appears before anything is cleared. The user can only acknowledge it,
        ' so the clear always follows.
        MsgBox("物件情報を新規の物件情報として登録します。", MsgBoxStyle.Information, "物件新規登録")
        clearHouseValue()
        ' Unlocks the house fields that clearCustomerValue may have disabled, so a fresh property
        ' can be entered.
        setControlEnabled(True)
        lbl_msg.Text = "物件情報を新規の物件情報として登録します。"

    End Sub
    ''' <summary>
    ''' 紹介者情報クリアボタン
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_intr_clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_intr_clear.Click
        clearIntroducerValue()
    End Sub

    ''' <summary>
    ''' 住所コピーボタン
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_address_copy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_address_copy.Click

        ' Overwrites the house zip and both address lines with the customer's values without
        ' checking them. Other house fields are left unchanged.
        txt_house_zip_top.Text = txt_cust_zip_top.Text
        txt_house_zip_bottom.Text = txt_cust_zip_bottom.Text
        txt_house_address1.Text = txt_cust_address1.Text
        txt_house_address2.Text = txt_cust_address2.Text

    End Sub

#End Region

#Region "物件情報入力可不能"

    ''' <param name="value">Booleanタイプ</param>
    ''' <remarks></remarks>
    Public Sub setControlEnabled(ByVal value As Boolean)
        ' Only TextBox and ComboBox children of grp_house change. Labels and other controls in the
        ' group keep their state.
        For Each ctl As Control In grp_house.Controls
            If TypeOf ctl Is TextBox Then
                ctl.Enabled = value
            End If
            If TypeOf ctl Is ComboBox Then
                ctl.Enabled = value
            End If
        Next
        ' These two buttons are toggled separately because the loop above only touches text and
        ' combo boxes.
        btn_house_zip_search.Enabled = value
        btn_address_copy.Enabled = value
    End Sub

#End Region

#Region "検索ボタン"
    ''' <summary>
    ''' Looks up introducer candidates by name. No match shows a message, one match is applied
    ''' directly, and several matches open a selection dialog. The kana and code handlers below
    ''' follow the same steps.
    ''' </summary>
    Private Sub btn_cus_search_name_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cus_search_name.Click
        Try

            Dim selectDs As DataSet
            Dim cusList As New frm_selectCustomer

            ' The dialog is created and coloured before the input check, although it is only shown
            ' when there are several matches.
            cusList.BackColor = Color.FromArgb(255, 230, 230)

            ' An empty name stops the search before any query runs.
            If Me.txt_intr_customer_name.Text = "" Then
                ErrMsgDialog("紹介者氏名を入力して紹介者氏名検索ボタンを押してください。")
                Exit Sub
            End If
            ' Only the first table of the result is examined by the row-count branches below.
            selectDs = selectCustomerFromIntroducerName(Me.txt_intr_customer_name.Text)

            If selectDs.Tables(0).Rows.Count = 0 Then
                ErrMsgDialog("紹介者が見つかりませんでした。")
                Exit Sub
            End If

            ' With exactly one row, setIntroducerSearchData fills the fields directly and no
            ' dialog is shown.
            If selectDs.Tables(0).Rows.Count = 1 Then
                setIntroducerSearchData(selectDs, True)
                Exit Sub
            End If

            '複数レコードある場合
            If selectDs.Tables(0).Rows.Count > 1 Then
                cusList.customer_search_name = Me.txt_intr_customer_name.Text
                cusList.from_name = "frm_inquiry_new"

                ' Closing the dialog with its close button also returns Cancel, so only an
                ' explicit choice copies the selection into the introducer fields.
                If cusList.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                    ' An introducer code of 0 is shown as an empty box instead of "0".
                    If cusList.select_introducer_cd = 0 Then
                        txt_introducer_cd.Text = ""
                    Else
                        txt_introducer_cd.Text = cusList.select_introducer_cd
                    End If
                    Me.txt_customer_code.Text = cusList.select_customer_cd
                    Me.txt_intr_name.Text = cusList.select_name
                    Me.txt_intr_name_kana.Text = cusList.select_name_kana
                    Me.txt_intr_zip_top.Text = cusList.select_zip_code_top
                    Me.txt_intr_zip_bottom.Text = cusList.select_zip_code_bottom
                    Me.txt_intr_address1.Text = cusList.select_address1
                    Me.txt_intr_address2.Text = cusList.select_address2
                    Me.txt_intr_phone_top.Text = cusList.select_phone_top
                    Me.txt_intr_phone_middle.Text = cusList.select_phone_middle
                    Me.txt_intr_phone_bottom.Text = cusList.select_phone_bottom
                    Me.txt_intr_mobile_top.Text = cusList.select_mobile_top
                    Me.txt_intr_mobile_middle.Text = cusList.select_mobile_middle
                    Me.txt_intr_mobile_bottom.Text = cusList.select_mobile_bottom
                    Me.txt_intr_fax_top.Text = cusList.select_fax_top
                    Me.txt_intr_fax_middle.Text = cusList.select_fax_middle
                    Me.txt_intr_fax_bottom.Text = cusList.select_fax_bottom
                    Me.txt_intr_memo.Text = cusList.select_memo

                End If
            End If
        Catch ex As Exception
            Dim objErrLog As New clsLog

            objErrLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)

            Call mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))

            End
        End Try
    End Sub
    ''' <summary>
    ''' Same steps as the name search, but it matches on the kana text and passes it to the dialog
    ''' as customer_search_kana.
    ''' </summary>
    Private Sub btn_cus_search_kana_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cus_search_kana.Click
        Try

            Dim selectDs As DataSet
            Dim cusList As New frm_selectCustomer

            cusList.BackColor = Color.FromArgb(255, 230, 230)


            If Me.txt_intr_customer_kana.Text = "" Then
                ErrMsgDialog("紹介者氏名を入力して紹介者カナ検索ボタンを押してください。")
                Exit Sub
            End If

            selectDs = selectCustomerFromIntroducerKana(Me.txt_intr_customer_kana.Text)

            If selectDs.Tables(0).Rows.Count = 0 Then
                ErrMsgDialog("紹介者が見つかりませんでした。")
                Exit Sub
            End If

            If selectDs.Tables(0).Rows.Count = 1 Then
                setIntroducerSearchData(selectDs, True)
                Exit Sub
            End If

            '複数レコードある場合
            If selectDs.Tables(0).Rows.Count > 1 Then
                ' The dialog receives the kana term and this form's name, apparently so it can run
                ' its own search and know which form opened it.
                cusList.customer_search_kana = Me.txt_intr_customer_kana.Text
                cusList.from_name = "frm_inquiry_new"

                If cusList.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                    If cusList.select_introducer_cd = 0 Then
                        txt_introducer_cd.Text = ""
                    Else
                        txt_introducer_cd.Text = cusList.select_introducer_cd
                    End If
                    Me.txt_customer_code.Text = cusList.select_customer_cd
                    Me.txt_intr_name.Text = cusList.select_name
                    Me.txt_intr_name_kana.Text = cusList.select_name_kana
                    Me.txt_intr_zip_top.Text = cusList.select_zip_code_top
                    Me.txt_intr_zip_bottom.Text = cusList.select_zip_code_bottom
                    Me.txt_intr_address1.Text = cusList.select_address1
                    Me.txt_intr_address2.Text = cusList.select_address2
                    Me.txt_intr_phone_top.Text = cusList.select_phone_top
                    Me.txt_intr_phone_middle.Text = cusList.select_phone_middle
                    Me.txt_intr_phone_bottom.Text = cusList.select_phone_bottom
                    Me.txt_intr_mobile_top.Text = cusList.select_mobile_top
                    Me.txt_intr_mobile_middle.Text = cusList.select_mobile_middle
                    Me.txt_intr_mobile_bottom.Text = cusList.select_mobile_bottom
                    Me.txt_intr_fax_top.Text = cusList.select_fax_top
                    Me.txt_intr_fax_middle.Text = cusList.select_fax_middle
                    Me.txt_intr_fax_bottom.Text = cusList.select_fax_bottom
                    Me.txt_intr_memo.Text = cusList.select_memo

                End If
            End If
        Catch ex As Exception
            Dim objErrLog As New clsLog

            objErrLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)

            Call mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))

            End
        End Try
    End Sub
    ''' <summary>
    ''' Same steps as the name search, keyed on the customer code typed into txt_intr_customer_cd.
    ''' </summary>
    Private Sub btn_cus_search_cd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cus_search_cd.Click
        Try

            Dim selectDs As DataSet
            Dim cusList As New frm_selectCustomer

            cusList.BackColor = Color.FromArgb(255, 230, 230)


            If Me.txt_intr_customer_cd.Text = "" Then
                ErrMsgDialog("顧客コードを入力して紹介者顧客コード検索ボタンを押してください。")
                Exit Sub
            End If


            ' The code is passed as typed. A non-numeric entry reaches the query unchanged, and
            ' any resulting exception goes to the Catch block, which ends the application.
            selectDs = selectCustomerFromIntroducerCode(Me.txt_intr_customer_cd.Text)

            If selectDs.Tables(0).Rows.Count = 0 Then
                ErrMsgDialog("紹介者が見つかりませんでした。")
                Exit Sub
            End If

            If selectDs.Tables(0).Rows.Count = 1 Then
                setIntroducerSearchData(selectDs, True)
                Exit Sub
            End If

            '複数レコードある場合
            If selectDs.Tables(0).Rows.Count > 1 Then
                cusList.customer_search_code = Me.txt_intr_customer_cd.Text
                cusList.from_name = "frm_inquiry_new"

                ' On a confirmed choice, every introducer field is overwritten with the selected
                ' customer's values, including empty ones.
                If cusList.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                    If cusList.select_introducer_cd = 0 Then
                        txt_introducer_cd.Text = ""
                    Else
                        txt_introducer_cd.Text = cusList.select_introducer_cd
                    End If
                    Me.txt_customer_code.Text = cusList.select_customer_cd
                    Me.txt_intr_name.Text = cusList.select_name
                    Me.txt_intr_name_kana.Text = cusList.select_name_kana
                    Me.txt_intr_zip_top.Text = cusList.select_zip_code_top
                    Me.txt_intr_zip_bottom.Text = cusList.select_zip_code_bottom
                    Me.txt_intr_address1.Text = cusList.select_address1
                    Me.txt_intr_address2.Text = cusList.select_address2
                    Me.txt_intr_phone_top.Text = cusList.select_phone_top
                    Me.txt_intr_phone_middle.Text = cusList.select_phone_middle
                    Me.txt_intr_phone_bottom.Text = cusList.select_phone_bottom
                    Me.txt_intr_mobile_top.Text = cusList.select_mobile_top
                    Me.txt_intr_mobile_middle.Text = cusList.select_mobile_middle
                    Me.txt_intr_mobile_bottom.Text = cusList.select_mobile_bottom
                    Me.txt_intr_fax_top.Text = cusList.select_fax_top
                    Me.txt_intr_fax_middle.Text = cusList.select_fax_middle
                    Me.txt_intr_fax_bottom.Text = cusList.select_fax_bottom
                    Me.txt_intr_memo.Text = cusList.select_memo

                End If
            End If
        Catch ex As Exception
            Dim objErrLog As New clsLog

            objErrLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)

            Call mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))

            End
        End Try
    End Sub

#End Region

End Class
