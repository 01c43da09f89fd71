Partial Public Class frm_business_list
    Inherits System.Windows.Forms.Form

    '営業情報ボタン押下時
    Private Sub btn_business_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_business.Click
        ' frm is the MDI parent cast to MainWindow, and every setting below goes to its
        ' frmInquiryNew instance. If this list is not an MDI child of a MainWindow, the first use
        ' of frm fails and the Catch ends the application.
        Dim frm As MainWindow
        Try
            frm = MdiParent
            Dim cls As New clsCommonName
            'frmInquiryNewの年月度を初期化する
            '誕生年/来場年度/会計年度
            frm.frmInquiryNew.cmb_year.Items.Clear()
            ' Each year list gets a blank first entry before the loop below adds the years, so
            ' index 0 of these lists means no year is chosen and selecting index 0 picks that
            ' blank.
            frm.frmInquiryNew.cmb_year.Items.Add("")
            frm.frmInquiryNew.cmb_year.SelectedItem = ""
            frm.frmInquiryNew.cmb_fiscal_year.Items.Clear()
            frm.frmInquiryNew.cmb_fiscal_year.Items.Add("")
            frm.frmInquiryNew.cmb_fiscal_year.SelectedItem = ""
            '所有形態
            frm.frmInquiryNew.cmb_Possession.DataSource = cls.getLandholdingForm.Tables(0)
            frm.frmInquiryNew.cmb_Possession.DisplayMember = "NAME"
            '建物種類
            frm.frmInquiryNew.cmb_building_type.DataSource = cls.getBuildingForm.Tables(0)
            frm.frmInquiryNew.cmb_building_type.DisplayMember = "NAME"
            'HOUSE メーカー
            frm.frmInquiryNew.cmb_maker.DataSource = cls.getHouseMaker.Tables(0)
            frm.frmInquiryNew.cmb_maker.DisplayMember = "NAME"
            '建物構造
            frm.frmInquiryNew.cmb_building_structure.DataSource = cls.getBuildingStructure.Tables(0)
            frm.frmInquiryNew.cmb_building_structure.DisplayMember = "NAME"
            '間取り
            frm.frmInquiryNew.cmb_layout.DataSource = cls.getLayout.Tables(0)
            frm.frmInquiryNew.cmb_layout.DisplayMember = "NAME"
            '土地面積単位
            frm.frmInquiryNew.cmb_land_unit.DataSource = cls.getLandUnit.Tables(0)
            frm.frmInquiryNew.cmb_land_unit.DisplayMember = "NAME"
            '建物面積単位
            frm.frmInquiryNew.cmb_building_unit.DataSource = cls.getLandUnit.Tables(0)
            frm.frmInquiryNew.cmb_building_unit.DisplayMember = "NAME"
            '来場年度
            frm.frmInquiryNew.cmb_reception_year.Items.Clear()
            ' Years run downward from Now.Year + ADD_YEAR to START_YEAR, so the newest year comes
            ' first in all three lists. If START_YEAR is above that upper bound, the loop adds
            ' nothing and the reception year list stays empty.
            For i As Integer = Now.Year + ADD_YEAR To START_YEAR Step -1
                frm.frmInquiryNew.cmb_year.Items.Add(i)
                frm.frmInquiryNew.cmb_fiscal_year.Items.Add(i)
                frm.frmInquiryNew.cmb_reception_year.Items.Add(i)
            Next
            '性別（男）
            frm.frmInquiryNew.cmb_sex.SelectedIndex = 0
            'お客様区分(個人)コンボボックス値設定
            frm.frmInquiryNew.cmb_kind.SelectedIndex = 0
            '来場日時（初期表示年月日）
            frm.frmInquiryNew.cmb_reception_year.Text = Now.Year
            ' This first date is set without zero padding. The clearing loops below may blank
            ' these boxes, and the padded date is written again after them.
            frm.frmInquiryNew.cmb_reception_month.Text = Now.Month
            frm.frmInquiryNew.cmb_reception_day.Text = Now.Day
            '担当者(受付)
            frm.frmInquiryNew.cmb_receptionist.DataSource = getPersonList_sp().Tables(0)
            frm.frmInquiryNew.cmb_receptionist.DisplayMember = "NAME"
            ' NAME is displayed while PERSON_CD becomes the SelectedValue, so code reading the
            ' choice gets the person code, not the name. The sales list below uses the same rule.
            frm.frmInquiryNew.cmb_receptionist.ValueMember = "PERSON_CD"
            '担当者(営業)
            frm.frmInquiryNew.cmb_salesman.DataSource = getPersonList_sp().Tables(0)
            frm.frmInquiryNew.cmb_salesman.DisplayMember = "NAME"
            frm.frmInquiryNew.cmb_salesman.ValueMember = "PERSON_CD"
            'デフォルト着工形態の値を設定
            frm.frmInquiryNew.cmb_construction_form.DataSource = cls.getConstruction_sp.Tables(0)
            frm.frmInquiryNew.cmb_construction_form.DisplayMember = "NAME"
            ' 引合区分
            frm.frmInquiryNew.cmb_inquiry_div.DataSource = cls.getCourse_sp.Tables(0)
            frm.frmInquiryNew.cmb_inquiry_div.DisplayMember = "NAME"
            ' 引合ランク
            frm.frmInquiryNew.cmb_rank.DataSource = selectRank_sp().Tables(0)
            frm.frmInquiryNew.cmb_rank.DisplayMember = "RANK_NAME"
            ' 顧客ランク
            frm.frmInquiryNew.cmb_cus_rank.DataSource = selectCustomerRank_sp().Tables(0)
            frm.frmInquiryNew.cmb_cus_rank.DisplayMember = "RANK_NAME"
            'お客様属性1～3
            Dim dg As DataSet
            ' Each row with ATTRIBUTE_KEY 1, 2 or 3 sets the matching label from the row's first
            ' column. Other keys are skipped, and a repeated key leaves the text of the last such
            ' row. A key that CInt cannot convert raises an exception into the Catch.
            dg = selectCustomerAttribute("")
            If dg.Tables(0).Rows.Count > 0 Then
                For i As Integer = 0 To dg.Tables(0).Rows.Count - 1
                    Select Case CInt(dg.Tables(0).Rows(i).Item("ATTRIBUTE_KEY"))
                        Case 1
                            frm.frmInquiryNew.lbl_attribute.Text = dg.Tables(0).Rows(i).Item(0)
                        Case 2
                            frm.frmInquiryNew.lbl_attribute1.Text = dg.Tables(0).Rows(i).Item(0)
                        Case 3
                            frm.frmInquiryNew.lbl_attribute2.Text = dg.Tables(0).Rows(i).Item(0)
                    End Select
                Next
            End If
            'タブの値をクリア
            For Each itm As Control In frm.frmInquiryNew.grp_customer.Controls
                If TypeOf (itm) Is TextBox Then
                    itm.Text = ""
                End If
                If TypeOf (itm) Is ComboBox Then
                    itm.Text = ""
                    Dim cmb As ComboBox
                    cmb = itm
                    If cmb.Items.Count > 0 Then
                        cmb.SelectedIndex = 0
                    End If
                End If
            Next
            ' The house, introducer and inquiry groups are cleared by the same rule, one loop per
            ' group.
            For Each itm As Control In frm.frmInquiryNew.grp_house.Controls
                If TypeOf (itm) Is TextBox Then
                    itm.Text = ""
                End If
                If TypeOf (itm) Is ComboBox Then
                    itm.Text = ""
                    Dim cmb As ComboBox
                    cmb = itm
                    If cmb.Items.Count > 0 Then
                        cmb.SelectedIndex = 0
                    End If
                End If
            Next
            For Each itm As Control In frm.frmInquiryNew.grp_introducer.Controls
                If TypeOf (itm) Is TextBox Then
                    itm.Text = ""
                End If
                If TypeOf (itm) Is ComboBox Then
                    itm.Text = ""
                    Dim cmb As ComboBox
                    cmb = itm
                    If cmb.Items.Count > 0 Then
                        cmb.SelectedIndex = 0
                    End If
                End If
            Next
            For Each itm As Control In frm.frmInquiryNew.grp_inquiry.Controls
                If TypeOf (itm) Is TextBox Then
                    itm.Text = ""
                End If
                If TypeOf (itm) Is ComboBox Then
                    itm.Text = ""
                    Dim cmb As ComboBox
                    cmb = itm
                    If cmb.Items.Count > 0 Then
                        cmb.SelectedIndex = 0
                    End If
                End If
            Next
            'デフォルト来場年月日
            frm.frmInquiryNew.cmb_reception_year.Text = Now.Year
            ' Month and day are zero-padded to two digits, so 5 March gives "03" and "05", while
            ' 12 stays "12". The year is written again because a clearing loop may have blanked
            ' it.
            If Now.Month.ToString.Length = 1 Then
                frm.frmInquiryNew.cmb_reception_month.Text = "0" & Now.Month
            Else
                frm.frmInquiryNew.cmb_reception_month.Text = Now.Month
            End If
            If Now.Day.ToString.Length = 1 Then
                frm.frmInquiryNew.cmb_reception_day.Text = "0" & Now.Day
            Else
                frm.frmInquiryNew.cmb_reception_day.Text = Now.Day
            End If
            ' These three entry fields are enabled explicitly before setControlEnabled(False) is
            ' called, so whatever that call sets is applied after them.
            frm.frmInquiryNew.txt_cust_name.Enabled = True
            frm.frmInquiryNew.txt_cust_name_kana.Enabled = True
            frm.frmInquiryNew.txt_house_name.Enabled = True
            frm.frmInquiryNew.setControlEnabled(False)
            'エラーメッセージをクリア
            frm.frmInquiryNew.lbl_msg.Text = ""
            'グリッドビューのスクロール位置を設定する
            If tab_search_list.SelectedIndex = 0 Then frm.frmInquiryNew.first_displayed_scrolling_row_index = dg_negotiations.FirstDisplayedScrollingRowIndex
            If tab_search_list.SelectedIndex = 1 Then frm.frmInquiryNew.first_displayed_scrolling_row_index = dg_order.FirstDisplayedScrollingRowIndex
            If tab_search_list.SelectedIndex = 2 Then frm.frmInquiryNew.first_displayed_scrolling_row_index = dg_delivery.FirstDisplayedScrollingRowIndex
            If tab_search_list.SelectedIndex = 3 Then frm.frmInquiryNew.first_displayed_scrolling_row_index = dg_cancel.FirstDisplayedScrollingRowIndex
            If tab_search_list.SelectedIndex = 4 Then frm.frmInquiryNew.first_displayed_scrolling_row_index = dg_all.FirstDisplayedScrollingRowIndex
            'フォーム起動処理
            frm.Event_新規営業情報登録フォーム()
        Catch ex As Exception
            ' Any exception is logged with its stack trace and shown, and End then terminates the
            ' whole application rather than returning to the list.
            Dim cls_log As New clsLog
            cls_log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    '検索条件クリアボタン押下時
    Private Sub btn_clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_clear.Click
        ' Unlike the clearing in the business button, combo boxes here are only reset to index 0
        ' and their text is not blanked. A combo with no items therefore keeps whatever was typed
        ' into it.
        Try
            '検索条件の項目をクリア
            For Each itm As Control In grp_search.Controls
                If TypeOf (itm) Is TextBox Then
                    itm.Text = ""
                End If
                If TypeOf (itm) Is ComboBox Then
                    Dim cmb As ComboBox
                    cmb = itm
                    If cmb.Items.Count > 0 Then
                        cmb.SelectedIndex = 0
                    End If
                End If
            Next
        Catch ex As Exception
            Dim cls_log As New clsLog
            cls_log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
    '検索ボタン押下時
    Private Sub btn_serch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_serch.Click
        ' Validation messages are collected in tmpStr and shown together in one dialog. The search
        ' runs only when no check has added a message.
        Try
            Dim tmpStr As String = ""
            Dim sqlWhere As String
            '日付1が入力されているかチェック
            If cmb_date_1.Text <> "" Then
                '日付1(年・月・日)のいづれも未入力の場合
                If (cmb_date1_year.Text = "") And (cmb_date1_month.Text = "") And (cmb_date1_day.Text = "") Then
                    tmpStr = tmpStr & "日付1を入力してください。" & vbCrLf
                End If
                '日付1が日付データとして正しくなければエラー
                If checkDate(cmb_date1_year.Text, cmb_date1_month.Text, cmb_date1_day.Text) <> 0 Then
                    ' A partly filled date does not raise the message above. It is reported here
                    ' only when checkDate returns something other than 0.
                    tmpStr = tmpStr & "日付1が正しくありません。" & vbCrLf
                End If

            End If
            '日付2が入力されているかチェック
            If cmb_date_2.Text <> "" Then
                '日付2(年・月・日)のいづれも未入力の場合
                If (cmb_date2_year.Text = "") And (cmb_date2_month.Text = "") And (cmb_date2_day.Text = "") Then
                    tmpStr = tmpStr & "日付2を入力してください。" & vbCrLf
                End If
                '日付2が日付データとして正しくなければエラー
                If checkDate(cmb_date2_year.Text, cmb_date2_month.Text, cmb_date2_day.Text) <> 0 Then
                    tmpStr = tmpStr & "日付2が正しくありません。" & vbCrLf
                End If
            End If
            '金額が入力されているかチェック
            If cmb_money.Text <> "" Then
                '数値部分が未入力の場合
                If txt_money.Text = "" Then
                    ' The empty check comes first, so isNumericWithMinus runs only on a non-empty
                    ' amount, and a non-zero result from it marks the amount as invalid.
                    tmpStr = tmpStr & "金額を入力してください。" & vbCrLf
                ElseIf isNumericWithMinus(txt_money.Text) <> 0 Then
                    tmpStr = tmpStr & "金額が正しくありません。" & vbCrLf
                End If
                '比較条件が未入力の場合
                If cmb_money_condition.Text = "" Then
                    ' This is the last check, so its message needs no trailing line break.
                    tmpStr = tmpStr & "金額の比較条件を選択してください。"
                End If
            End If
            'メッセージの文字列が長さがある場合、入力項目チェックNGのためエラーメッセージを表示
            If tmpStr <> "" Then
                ErrMsgDialog(tmpStr)
            Else
                '検索条件を作成するメソッド呼び出し
                sqlWhere = getWhereSentence()
                '検索条件WHERE句を、交渉データ一覧データビューに渡す
                negotiations_count = 0
                ' The same WHERE fragment feeds all five lists and both totals below. Each offset
                ' is zeroed before its refresh so every list opens on its first page.
                Call refreshNegoList(sqlWhere)
                '検索条件WHERE句を、受注データ一覧データビューに渡す
                order_count = 0
                Call refreshOrderList(sqlWhere)
                '検索条件WHERE句を、納品データ一覧データビューに渡す
                delivery_count = 0
                Call refreshDeliveryList(sqlWhere)
                '検索条件WHERE句を、キャンセルデータ一覧データビューに渡す
                cancel_count = 0
                Call refreshCancelList(sqlWhere)
                '検索条件WHERE句を、全データ一覧データビューに渡す
                all_count = 0
                Call refreshAllList(sqlWhere)
                Dim dsBusinessList As DataSet
                ' Both totals start at 0, so a search with no rows or a NULL sum shows
                ' formatMoney(0).
                Dim Estimate As Int64
                Dim Order As Int64
                Dim dt As DataTable
                '見積合計と受注合計の利益ビューに表示する値をクリア
                lbl_estimate_total.Text = ""
                lbl_order_total.Text = ""
                'データビューに表示されている行数を取得
                dt = dg_all.DataSource
                'データテーブルが存在しかつ行が存在する場合、見積合計金額と受注合計金額を取得する
                If Not IsNothing(dt) Then
                    ' The sums are queried only when the all-cases grid holds a DataTable with at
                    ' least one row. Otherwise both labels show the zero total.
                    If dt.Rows.Count > 0 Then
                        dsBusinessList = selectEstimateTotalmoney(sqlWhere)
                        '見積合計金額を所持している交渉ステータスが１つでもあればデータを取得する
                        If Not IsNothing(dsBusinessList) Then
                            ' A sum over no matching amounts comes back as DBNull, which leaves
                            ' the total at 0. CType to Int64 rounds a fractional sum to a whole
                            ' number.
                            If Not IsDBNull(dsBusinessList.Tables(0).Rows(0).Item(0)) Then
                                Estimate = CType(dsBusinessList.Tables(0).Rows(0).Item(0), Int64)
                            End If
                        End If
                        dsBusinessList = selectOrderTotalmoney(sqlWhere)
                        '受注合計金額を所持している交渉ステータスが１つでもあればデータを取得する
                        If Not IsNothing(dsBusinessList) Then
                            If Not IsDBNull(dsBusinessList.Tables(0).Rows(0).Item(0)) Then
                                Order = CType(dsBusinessList.Tables(0).Rows(0).Item(0), Int64)
                            End If
                        End If
                    End If
                End If
                '金額整形
                lbl_estimate_total.Text = formatMoney(Estimate)
                lbl_order_total.Text = formatMoney(Order)
                ' The summary is built from the displayed text of each box, one line per
                ' condition. It follows the Text of each box, while getWhereSentence follows
                ' SelectedIndex.
                Dim SearchString As String = ""
                '項目１検索メッセージ作成
                If cmb_item_1.Text <> "" Then
                    SearchString = SearchString & "検索条件：" & cmb_item_1.Text & "に" & txt_item_1_value.Text & "を含む" & vbCrLf
                End If
                '項目２検索メッセージ作成
                If cmb_item_2.Text <> "" Then
                    SearchString = SearchString & "検索条件：" & cmb_item_2.Text & "に" & txt_item_2_value.Text & "を含む" & vbCrLf
                End If
                '日付１検索メッセージ作成
                If cmb_date_1.Text <> "" Then
                    ' Date 1 reads 以降 and date 2 reads 以前, matching the >= and <= bounds that
                    ' getWhereSentence builds.
                    SearchString = SearchString & "検索条件：" & cmb_date_1.Text & "が" & cmb_date1_year.Text & "年" & cmb_date1_month.Text & "月" & cmb_date1_day.Text & "日以降" & vbCrLf
                End If
                '日付２検索メッセージ作成
                If cmb_date_2.Text <> "" Then
                    SearchString = SearchString & "検索条件：" & cmb_date_2.Text & "が" & cmb_date2_year.Text & "年" & cmb_date2_month.Text & "月" & cmb_date2_day.Text & "日以前" & vbCrLf
                End If
                '金額検索メッセージ作成
                If cmb_money.Text <> "" Then
                    ' The amount line joins the typed amount directly to the displayed text of the
                    ' chosen comparison, with no separator.
                    SearchString = SearchString & "検索条件：" & cmb_money.Text & "が" & txt_money.Text & cmb_money_condition.Text & vbCrLf
                End If
                '引合ランク検索メッセージ作成
                If cmb_rank.Text <> "" Then
                    SearchString = SearchString & "検索条件：ランクが" & cmb_rank.Text & "である" & vbCrLf
                End If
                '引合区分検索メッセージ作成
                If cmb_inquiry_kind.Text <> "" Then
                    SearchString = SearchString & "検索条件：引合区分が" & cmb_inquiry_kind.Text & "である" & vbCrLf
                End If
                '交渉ステータス検索メッセージ作成
                If cmb_status.Text <> "" Then
                    SearchString = SearchString & "検索条件：ステータスが" & cmb_status.Text & "である" & vbCrLf
                End If
                '検索メッセージを表示するテキストボックスの値をセット
                lbl_SearchString.Text = SearchString
                'ボタンのenabled制御
                btnEnable()
            End If
        Catch ex As Exception
            ' The search fails the same way as the other handlers: the error is logged, a message
            ' is shown and End terminates the application.
            Dim cls_log As New clsLog
            cls_log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub
End Class
