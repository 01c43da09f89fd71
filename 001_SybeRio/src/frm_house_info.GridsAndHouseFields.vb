' Handles the house-information screen's buttons, grids and tabs. It creates, edits and deletes
' diagnosis, appliance and subcontractor rows, opens the dialog matching a construction-history
' row's status, looks up addresses by postal code, resets or enables the house fields, and
' owner-draws the tabs. Edits follow one pattern: a modal dialog is primed with this form's
' select_customer_cd, select_house_cd and the row's keys, and only after OK is a clsSQLEX
' transaction begun, the insert or update run, and the matching grid reloaded once the transaction
' commits. Deletions ask for confirmation, call a delete routine that takes no transaction object,
' and reload the affected grid. Each event handler logs any exception, shows an error dialog and
' then ends the application.
Partial Public Class frm_house_info
    Inherits System.Windows.Forms.Form


#Region "住宅情報　新規ボタン処理"
    ''' <summary>
    ''' Opens an empty frm_water dialog and, on OK, inserts its values as a new diagnosis row for
    ''' the currently selected customer and house inside a single transaction.
    ''' </summary>
    Private Sub btn_diagnosis_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_diagnosis_new.Click
        '//*―――――――――――――――――――――――――――――――――
        '//　機能：住宅情報　新規ボタン処理
        '//　引数：sender　：呼び出し元
        '//　　　：e　　   : イベント
        '//　戻値：なし
        '//*―――――――――――――――――――――――――――――――――

        Try
            Dim frm_Diagnosis As New frm_water()
            ' Nothing is written unless the dialog returns OK; cancelling only disposes the dialog
            ' below.
            If frm_Diagnosis.ShowDialog = DialogResult.OK Then
                Dim clsSql As New clsSQLEX()
                ' The date is joined from the three combo texts without padding, so year "Y",
                ' month "4" and day "1" give "Y/4/1"; whatever format the combos hold is passed
                ' through unchanged.
                Dim diagnosis_date As String = frm_Diagnosis.cmb_year.Text + "/" + frm_Diagnosis.cmb_month.Text + "/" + frm_Diagnosis.cmb_day.Text
                clsSql.BeginTransaction()
                Dim ret As Integer = mdl_CunstomerSQL.insertDiagnosisInfo(clsSql, select_customer_cd, select_house_cd, _
                                                                     diagnosis_date, frm_Diagnosis.cmb_div1.Text,
                                                                    frm_Diagnosis.cmb_div2.Text,
                                                                    frm_Diagnosis.txt_contents.Text,
                                                                    frm_Diagnosis.cmb_person.SelectedValue)
                ' Only a return value of exactly 1 commits; any other value, such as 0 or 2, rolls
                ' the insert back and leaves the diagnosis grid unrefreshed.
                If (ret = 1) Then
                    clsSql.CommitTransaction()
                    ' The grid is reloaded only after the commit, so it never shows an insert that
                    ' was rolled back.
                    refresh_Water(selectDiagnosisInfo(select_customer_cd, select_house_cd))
                Else
                    clsSql.RollbackTransaction()
                End If
            End If
            ' Reached on both OK and Cancel, so the dialog is released whichever button closed it.
            frm_Diagnosis.Dispose()
        Catch ex As Exception
            ' Logs the message and stack trace separated by CR LF, shows error 90001, and then the
            ' End statement that follows terminates the whole application, so any exception here
            ' is fatal rather than recoverable.
            Dim clsLog As New clsLog()
            clsLog.outErrLog(ex.Message + Chr(13) + Chr(10) + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try


    End Sub
#End Region


#Region "郵便番号　検索ボタン処理"
    Private Sub btn_search_zip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_search_zip.Click
        '//*―――――――――――――――――――――――――――――――――
        '//　機能：郵便番号　検索ボタン処理
        '//　引数：sender　：呼び出し元
        '//　　　：e　　   : イベント
        '//　戻値：なし
        '//*―――――――――――――――――――――――――――――――――

        Try
            ' Hands the upper and lower postal-code fields and the current address text to
            ' mdl_Common.searchAddress; any lookup behaviour lives there.
            mdl_Common.searchAddress(txt_zip_top.Text, txt_zip_bottom.Text, txt_address.Text)
        Catch ex As Exception
            Dim clsLog As New clsLog()
            clsLog.outErrLog(ex.Message + Chr(13) + Chr(10) + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub
#End Region


#Region "住宅情報　テキストボックス、コンボボックスの使用可否設定処理"
    ''' <summary>
    ''' Enables or disables only the TextBox, ComboBox and Button controls placed directly on
    ''' pnl_house; other control types, and controls inside nested containers, keep their state
    ''' because Controls lists direct children only.
    ''' </summary>
    Public Sub setEnable(ByVal value As Boolean)
        '//*―――――――――――――――――――――――――――――――――
        '//　機能：住宅情報　テキストボックス、コンボボックスの使用可否設定処理
        '//　引数：value　：使用可否フラグ（trueなら使用可）
        '//　戻値：なし
        '//*―――――――――――――――――――――――――――――――――

        For Each ctl As Control In pnl_house.Controls
            If TypeOf ctl Is TextBox Then
                ctl.Enabled = value
            End If
            If TypeOf ctl Is ComboBox Then
                ctl.Enabled = value
            End If
            If TypeOf ctl Is Button Then
                ctl.Enabled = value
            End If
        Next

    End Sub
#End Region

#Region "住宅情報　クリア処理"
    ''' <summary>
    ''' Rebinds every lookup combo from clsCommonName, rebuilds the build-year list, then blanks the
    ''' text boxes and moves each combo to its first entry. Binding has to come first so the reset
    ''' loop sees filled combos.
    ''' </summary>
    Public Sub clearHouseInfo()
        '//*―――――――――――――――――――――――――――――――――
        '//　機能：住宅情報　クリア処理
        '//　引数：なし
        '//　戻値：なし
        '//*―――――――――――――――――――――――――――――――――

        Try
            Dim clsCname As New clsCommonName()
            ' Each lookup combo shows the NAME column of the first table returned by its
            ' clsCommonName query.
            cmb_Possession.DataSource = clsCname.getLandholdingForm().Tables(0)
            cmb_Possession.DisplayMember = "NAME"
            cmb_building_type.DataSource = clsCname.getBuildingForm().Tables(0)
            cmb_building_type.DisplayMember = "NAME"
            cmb_maker.DataSource = clsCname.getHouseMaker().Tables(0)
            cmb_maker.DisplayMember = "NAME"
            cmb_building_structure.DataSource = clsCname.getBuildingStructure().Tables(0)
            cmb_building_structure.DisplayMember = "NAME"
            cmb_layout.DataSource = clsCname.getLayout().Tables(0)
            cmb_layout.DisplayMember = "NAME"
            ' The year list is rebuilt from scratch on each call, so repeated clears do not add
            ' duplicate years.
            cmb_build_years.Items.Clear()
            cmb_build_years.Items.Add("")
            ' Years run downward from the current year to START_YEAR, after a leading blank entry:
            ' with current year Y the list is "", Y, Y-1, …, START_YEAR. If START_YEAR is later
            ' than Y, only the blank entry remains.
            For year As Integer = Now.Year To START_YEAR Step -1
                cmb_build_years.Items.Add(year)
            Next
            cmb_land_unit.DataSource = clsCname.getLandUnit().Tables(0)
            cmb_land_unit.DisplayMember = "NAME"
            ' The building-area unit combo is filled from the same getLandUnit query as the land
            ' unit combo, through its own call.
            cmb_building_unit.DataSource = clsCname.getLandUnit().Tables(0)
            cmb_building_unit.DisplayMember = "NAME"

            ' Runs after all combos are bound, so index 0 selects the first bound row, or the
            ' blank entry for the year list.
            For Each ctl As Control In pnl_house.Controls
                If TypeOf ctl Is TextBox Then
                    ctl.Text = ""
                End If
                If TypeOf ctl Is ComboBox Then
                    Dim cmb As ComboBox = CType(ctl, ComboBox)
                    ' Setting SelectedIndex to 0 on an empty combo would throw
                    ' ArgumentOutOfRangeException, so combos with no items are left alone.
                    If (cmb.Items.Count > 0) Then
                        cmb.SelectedIndex = 0
                    End If
                End If
            Next
        Catch ex As Exception
            Dim clsLog As New clsLog()
            clsLog.outErrLog(ex.Message + Chr(13) + Chr(10) + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub
#End Region


#Region "診断情報一覧セルクリック処理"
    ''' <summary>
    ''' Dispatches on the clicked column name: the edit column opens frm_water for the row's
    ''' sequence number and updates it on OK; the delete column asks for confirmation and deletes
    ''' it. The RowIndex &gt;= 0 test keeps header-row clicks, which report -1, from being treated
    ''' as data rows.
    ''' </summary>
    Private Sub dg_diagnosis_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_diagnosis.CellContentClick
        '//*―――――――――――――――――――――――――――――――――
        '//　機能：診療情報一覧セルクリック処理
        '//　引数：sender　：呼び出し元
        '//　　　：e 　　 : イベント
        '//　戻値：なし
        '//*―――――――――――――――――――――――――――――――――

        Try
            '編集ボタン押された時の処理
            If dg_diagnosis.Columns(e.ColumnIndex).Name = "col_diagnosis_edit" And _
                e.RowIndex >= 0 Then
                Dim frm_Diagnosis As New frm_water()
                ' The row's sequence number is read once and used both to prime the dialog and as
                ' the key of the update, so the updated row is the one whose dialog was shown.
                Dim diagnosis_seq As String = dg_diagnosis.Rows(e.RowIndex).Cells("col_diagnosis_sequence_num").Value
                frm_Diagnosis.select_customer_cd = Me.select_customer_cd
                frm_Diagnosis.select_house_cd = Me.select_house_cd
                frm_Diagnosis.select_sequence_num = diagnosis_seq

                If frm_Diagnosis.ShowDialog = DialogResult.OK Then
                    Dim clsSql As New clsSQLEX()
                    Dim diagnosis_date As String = frm_Diagnosis.cmb_year.Text + "/" + frm_Diagnosis.cmb_month.Text + "/" + frm_Diagnosis.cmb_day.Text
                    clsSql.BeginTransaction()
                    Dim ret As Integer = mdl_CunstomerSQL.updateDiagnosisInfo(clsSql, select_customer_cd, select_house_cd, _
                                                                         diagnosis_seq, diagnosis_date, frm_Diagnosis.cmb_div1.Text,
                                                                        frm_Diagnosis.cmb_div2.Text,
                                                                        frm_Diagnosis.txt_contents.Text,
                                                                        frm_Diagnosis.cmb_person.SelectedValue)
                    ' Same rule as the insert: only a return of exactly 1 commits and refreshes;
                    ' anything else rolls back.
                    If (ret <> 1) Then
                        clsSql.RollbackTransaction()
                    Else
                        clsSql.CommitTransaction()
                        refresh_Water(selectDiagnosisInfo(select_customer_cd, select_house_cd))
                    End If
                End If

            ElseIf dg_diagnosis.Columns(e.ColumnIndex).Name = "col_diagnosis_del" And _
                e.RowIndex >= 0 Then
                '削除ボタン押された時の処理
                If MsgBox("削除しますか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton1 Or MsgBoxStyle.Question, "診断情報削除確認") = MsgBoxResult.Ok Then
                    ' Deletion runs through deleteDiagnosis without a clsSQLEX transaction, and
                    ' its result is not checked; the grid is reloaded either way.
                    Dim dlt_seq As String = dg_diagnosis.Rows(e.RowIndex).Cells("col_diagnosis_sequence_num").Value
                    mdl_CunstomerSQL.deleteDiagnosis(select_customer_cd, select_house_cd, dlt_seq)
                    refresh_Water(selectDiagnosisInfo(select_customer_cd, select_house_cd))
                End If
            End If
        Catch ex As Exception
            Dim clsLog As New clsLog()
            clsLog.outErrLog(ex.Message + Chr(13) + Chr(10) + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub
#End Region


#Region "工事履歴情報一覧クリック処理"
    ''' <summary>
    ''' Handles three kinds of button column on the construction-history grid: edit opens a dialog
    ''' chosen by the row's status, file opens the file selector for the row's business code, and
    ''' delete removes the row's inquiry data after confirmation.
    ''' </summary>
    Private Sub dg_history_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_history.CellContentClick

        '//*―――――――――――――――――――――――――――――――――
        '//　機能：工事履歴情報一覧クリック処理
        '//　引数：sender　：呼び出し元
        '//　　　：e 　　 : イベント
        '//　戻値：なし
        '//*―――――――――――――――――――――――――――――――――

        Try
            '編集ボタン押された時の処理
            If dg_history.Columns(e.ColumnIndex).Name = "col_history_edit" And _
                e.RowIndex >= 0 Then

                ' Each status is tested in its own If, not ElseIf, and the col_status value is
                ' compared with each STATUS_ constant in turn; a status matching none of them
                ' opens no dialog but still triggers the refresh below.
                If dg_history.Rows(e.RowIndex).Cells("col_status").Value = STATUS_NEGOTIATIONS Then
                    Dim frm_inquiry_edit As New frm_inquiry_edit()
                    frm_inquiry_edit.select_business_cd = dg_history.Rows(e.RowIndex).Cells("col_history_business_cd").Value
                    frm_inquiry_edit.select_customer_cd = select_customer_cd
                    frm_inquiry_edit.select_house_cd = select_house_cd
                    ' The inquiry editor receives display values from this form: the held customer
                    ' name and phone number and the house name currently typed in txt_object_name.
                    frm_inquiry_edit.lbl_coustomer_name.Text = select_customer_name
                    frm_inquiry_edit.lbl_phone.Text = select_customer_tel
                    frm_inquiry_edit.lbl_house_name.Text = txt_object_name.Text

                    ' The dialog result is not acted on here; every status dialog is only shown
                    ' and then disposed.
                    If frm_inquiry_edit.ShowDialog() = DialogResult.OK Then
                    End If
                    frm_inquiry_edit.Dispose()
                End If
                If dg_history.Rows(e.RowIndex).Cells("col_status").Value = STATUS_ORDER Then
                    Dim frm_order As New frm_order()
                    frm_order.select_business_cd = dg_history.Rows(e.RowIndex).Cells("col_history_business_cd").Value
                    If frm_order.ShowDialog() = DialogResult.OK Then
                    End If
                    frm_order.Dispose()
                End If
                If dg_history.Rows(e.RowIndex).Cells("col_status").Value = STATUS_DELIVERY Then
                    Dim frm_delivery As New frm_delivery()
                    frm_delivery.select_business_cd = dg_history.Rows(e.RowIndex).Cells("col_history_business_cd").Value
                    If frm_delivery.ShowDialog() = DialogResult.OK Then
                    End If
                    frm_delivery.Dispose()
                End If
                If dg_history.Rows(e.RowIndex).Cells("col_status").Value = STATUS_CANCEL Then
                    Dim frm_cancel As New frm_cancel()
                    frm_cancel.select_business_cd = dg_history.Rows(e.RowIndex).Cells("col_history_business_cd").Value

                    If frm_cancel.ShowDialog() = DialogResult.OK Then
                    End If
                    frm_cancel.Dispose()
                End If
                If dg_history.Rows(e.RowIndex).Cells("col_status").Value = STATUS_STOP Then
                    Dim frm_stop As New frm_stop()
                    frm_stop.select_business_cd = dg_history.Rows(e.RowIndex).Cells("col_history_business_cd").Value
                    If frm_stop.ShowDialog() = DialogResult.OK Then
                    End If
                    frm_stop.Dispose()
                End If
                If dg_history.Rows(e.RowIndex).Cells("col_status").Value = STATUS_DEFERMENT Then
                    Dim frm_postponement As New frm_postponement()
                    frm_postponement.select_business_cd = dg_history.Rows(e.RowIndex).Cells("col_history_business_cd").Value
                    If frm_postponement.ShowDialog() = DialogResult.OK Then
                    End If
                    frm_postponement.Dispose()
                End If
                ' After any edit click, whatever the status and whatever the dialog returned, the
                ' whole screen, the house common data and the customer name are refreshed, so
                ' changes made inside the dialogs appear here.
                AllRefresh()
                setHouseCommon()
                setCustomerName()

            ElseIf dg_history.Columns(e.ColumnIndex).Name = "col_history_file" And _
               e.RowIndex >= 0 Then
                '工事ファイル選択

                Dim frm_file_select As New frm_file_select()
                ' Only the business code is passed; the file selector gets no customer or house
                ' code.
                frm_file_select.select_business_cd = dg_history.Rows(e.RowIndex).Cells("col_history_business_cd").Value
                If frm_file_select.ShowDialog() = DialogResult.OK Then
                End If
                frm_file_select.Dispose()


            ElseIf dg_history.Columns(e.ColumnIndex).Name = "col_del" And _
                e.RowIndex >= 0 Then
                '削除ボタン押された時の処理
                If MsgBox("工事名 " & dg_history.Rows(e.RowIndex).Cells("col_history_construction_name").Value & " の工事履歴情報を削除します。よろしいですか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton1 Or MsgBoxStyle.Question, "工事履歴情報削除確認") = MsgBoxResult.Ok Then
                    ' Deletes by the row's business code, then reloads only the history grid, not
                    ' the other grids as the edit path's AllRefresh does.
                    deleteAll_Inquiry(dg_history.Rows(e.RowIndex).Cells("col_history_business_cd").Value)
                    refresh_history(selectConstruction(select_customer_cd, select_house_cd, False))
                End If
            End If
        Catch ex As Exception
            Dim clsLog As New clsLog()
            clsLog.outErrLog(ex.Message + Chr(13) + Chr(10) + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
#End Region


#Region "器具情報一覧クリック処理"
    ''' <summary>
    ''' Edit opens frm_appliance for the row identified by business code and sequence number and
    ''' updates it on OK; delete confirms by appliance name, deletes and reports completion.
    ''' </summary>
    Private Sub dg_appliance_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_appliance.CellContentClick
        '//*―――――――――――――――――――――――――――――――――
        '//　機能：器具情報一覧クリック処理
        '//　引数：sender　：呼び出し元
        '//　　　：e 　　 : イベント
        '//　戻値：なし
        '//*―――――――――――――――――――――――――――――――――

        Try
            '編集ボタン押された時の処理
            If dg_appliance.Columns(e.ColumnIndex).Name = "col_appliance_edit" And _
                e.RowIndex >= 0 Then
                Dim frm_appliance As New frm_appliance()

                ' Business code and sequence number together identify the appliance row, and the
                ' same pair keys both the dialog and the update.
                Dim jigyou_cd As String = dg_appliance.Rows(e.RowIndex).Cells("col_appliance_business_cd").Value
                Dim sub_num As String = dg_appliance.Rows(e.RowIndex).Cells("col_appliance_sequence_num").Value
                frm_appliance.select_customer_cd = select_customer_cd
                frm_appliance.select_house_cd = select_house_cd
                frm_appliance.select_business_cd = jigyou_cd
                frm_appliance.select_sequence_num = sub_num
                ' The update below keys on the grid's business code and never reads this combo, so
                ' it is locked to stop the user choosing a construction that would not be saved.
                frm_appliance.cmb_construction_name.Enabled = False
                If frm_appliance.ShowDialog = DialogResult.OK Then
                    Dim cls As New clsSQLEX()
                    cls.BeginTransaction()
                    Dim rtn = updateAppliance(cls, jigyou_cd, sub_num, frm_appliance.cmb_part.Text, _
                                              frm_appliance.cmb_appliance.Text, frm_appliance.cmb_maker.Text, _
                                              frm_appliance.cmb_article_num.Text, frm_appliance.txt_color.Text, _
                                              frm_appliance.txt_memo.Text, frm_appliance.cmb_product_name.Text)
                    ' Rolls back unless updateAppliance returns exactly 1; the grid is reloaded
                    ' only after a commit.
                    If (rtn <> 1) Then
                        cls.RollbackTransaction()
                    Else
                        cls.CommitTransaction()
                        refresh_appliance(selectApplianceList(select_customer_cd, select_house_cd))
                    End If
                End If

            ElseIf dg_appliance.Columns(e.ColumnIndex).Name = "col_appliance_del" And _
                e.RowIndex >= 0 Then
                ' A null or empty appliance name falls back to the generic label "器具情報", so both
                ' the confirmation and the completion messages always name something.
                Dim appliancs_name As String = convertDBNull(dg_appliance.Rows(e.RowIndex).Cells("col_appliance_name").Value)
                If (appliancs_name = "") Then
                    appliancs_name = "器具情報"
                End If
                '削除ボタン押された時の処理
                If (MsgBox(appliancs_name + "を削除します。よろしいですか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton1 Or MsgBoxStyle.Question, "器具情報削除確認") = MsgBoxResult.Ok) Then

                    Dim jigyou_cd As String = dg_appliance.Rows(e.RowIndex).Cells("col_appliance_business_cd").Value
                    Dim sub_num As String = dg_appliance.Rows(e.RowIndex).Cells("col_appliance_sequence_num").Value
                    ' The completion message is shown after the grid reload whatever
                    ' deleteAppliance did, since its result is not examined.
                    deleteAppliance(jigyou_cd, sub_num)
                    refresh_appliance(selectApplianceList(select_customer_cd, select_house_cd))
                    MsgBox(appliancs_name + "を削除しました。", MsgBoxStyle.Information, " 器具情報削除完了")

                End If
            End If
        Catch ex As Exception
            Dim clsLog As New clsLog()
            clsLog.outErrLog(ex.Message + Chr(13) + Chr(10) + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
#End Region


#Region "協力業者一覧クリック処理"
    ''' <summary>
    ''' Mirrors the appliance grid: edit opens frm_trader keyed by business code and sequence number
    ''' and updates on OK; delete confirms by subcontractor name, deletes and reports completion.
    ''' </summary>
    Private Sub dg_trader_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_trader.CellContentClick
        '//*―――――――――――――――――――――――――――――――――
        '//　機能：協力業者一覧クリック処理
        '//　引数：sender　：呼び出し元
        '//　　　：e 　　 : イベント
        '//　戻値：なし
        '//*―――――――――――――――――――――――――――――――――

        Try
            '編集ボタン押された時の処理
            If dg_trader.Columns(e.ColumnIndex).Name = "col_trader_edit" And _
                e.RowIndex >= 0 Then
                Dim frm_trader As New frm_trader()

                Dim jigyou_cd As String = dg_trader.Rows(e.RowIndex).Cells("col_trader_business_cd").Value
                Dim sub_num As String = dg_trader.Rows(e.RowIndex).Cells("col_trader_sequence_num").Value
                frm_trader.select_customer_cd = select_customer_cd
                frm_trader.select_house_cd = select_house_cd
                frm_trader.select_business_cd = jigyou_cd
                frm_trader.select_sequence_num = sub_num
                ' Locked for the same reason as the appliance construction combo: the update keys
                ' on the grid's business code, not on this selection.
                frm_trader.cmb_construction.Enabled = False
                If frm_trader.ShowDialog = DialogResult.OK Then
                    Dim cls As New clsSQLEX()
                    cls.BeginTransaction()
                    ' The phone number is sent as three parts joined with hyphens, so empty fields
                    ' still give "--" rather than an empty string; the order amount is passed as
                    ' raw text.
                    Dim rtn = updateTrader(cls, jigyou_cd, sub_num, frm_trader.cmb_gyousyu.Text, _
                                              frm_trader.cmb_trader.Text, _
                                              frm_trader.txt_person.Text, _
                                              frm_trader.txt_phone_top.Text + "-" + frm_trader.txt_phone_middle.Text + "-" + frm_trader.txt_phone_bottom.Text, _
                                              frm_trader.txt_memo.Text, frm_trader.txt_order_money.Text)

                    If (rtn <> 1) Then
                        cls.RollbackTransaction()
                    Else
                        cls.CommitTransaction()
                        refresh_trader(selectTraderList(select_customer_cd, select_house_cd))
                    End If
                End If

            ElseIf dg_trader.Columns(e.ColumnIndex).Name = "col_trader_del" And _
                e.RowIndex >= 0 Then
                ' Unlike the appliance branch, an empty subcontractor name is not replaced, so the
                ' messages then begin directly with "を削除します".
                Dim appliancs_name As String = convertDBNull(dg_trader.Rows(e.RowIndex).Cells("col_trader_subcontractor_name").Value)
                '削除ボタン押された時の処理
                If (MsgBox(appliancs_name + "を削除します。よろしいですか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton1 Or MsgBoxStyle.Question, "協力業者情報削除確認") = MsgBoxResult.Ok) Then

                    Dim jigyou_cd As String = dg_trader.Rows(e.RowIndex).Cells("col_trader_business_cd").Value
                    Dim sub_num As String = dg_trader.Rows(e.RowIndex).Cells("col_trader_sequence_num").Value
                    deleteTrader(jigyou_cd, sub_num)
                    refresh_trader(selectTraderList(select_customer_cd, select_house_cd))
                    MsgBox(appliancs_name + "を削除しました。", MsgBoxStyle.Information, "協力業者情報削除確認完了")

                End If
            End If
        Catch ex As Exception
            Dim clsLog As New clsLog()
            clsLog.outErrLog(ex.Message + Chr(13) + Chr(10) + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
#End Region


#Region "タブのカラー変更処理"
    ''' <summary>
    ''' Paints each tab's header: a semi-transparent light-blue background for the selected tab,
    ''' Gainsboro for the others, with black text centred in the tab bounds. It runs once per tab
    ''' whenever the control owner-draws its headers.
    ''' </summary>
    Private Sub tab_house_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles tab_house.DrawItem
        '//*―――――――――――――――――――――――――――――――――
        '//　機能：タブのカラー変更処理
        '//　引数：sender　：呼び出し元
        '//　　　：e 　　 : イベント
        '//　戻値：なし
        '//*―――――――――――――――――――――――――――――――――

        Try
            ' The tab control is taken from sender, and e.Index selects which page's caption is
            ' being drawn.
            Dim objTab As System.Windows.Forms.TabControl = CType(sender, System.Windows.Forms.TabControl)
            Dim tabTxt As String = objTab.TabPages(e.Index).Text
            ' Alpha 100 out of 255 makes the selected-tab fill partly transparent over whatever is
            ' drawn beneath.
            Dim myBrush As New System.Drawing.SolidBrush( _
              System.Drawing.Color.FromArgb(100, 130, 195, 240))
            Dim sfText As Brush
            Dim sfColor As Brush
            ' The comparison is exact, so a state that combines Selected with any other flag is
            ' drawn with the unselected colours.
            If e.State = DrawItemState.Selected Then
                ' Brushes.Black and Brushes.Gainsboro are shared system brushes and must not be
                ' disposed. Of the brushes only myBrush, which is created on every draw, is released
                ' below.
                sfText = Brushes.Black
                sfColor = myBrush
            Else
                sfText = Brushes.Black
                sfColor = Brushes.Gainsboro
            End If

            'StringFormatオブジェクトの作成
            Dim sf As New System.Drawing.StringFormat()
            ' Centring on both axes places the caption in the middle of the tab rectangle
            ' horizontally and vertically.
            sf.Alignment = System.Drawing.StringAlignment.Center
            sf.LineAlignment = System.Drawing.StringAlignment.Center

            '背景色の描画
            e.Graphics.FillRectangle(sfColor, e.Bounds)

            'タブのテキストを描く
            Dim recF As New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height)
            ' Text is drawn after the fill so the background does not cover it.
            e.Graphics.DrawString(tabTxt, e.Font, sfText, recF, sf)

            'リソースを解放する
            myBrush.Dispose()
            ' The StringFormat is created on every draw, so it is released here along with
            ' myBrush.
            sf.Dispose()
        Catch ex As Exception
            Dim clsLog As New clsLog()
            clsLog.outErrLog(ex.Message + Chr(13) + Chr(10) + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub
#End Region


End Class
