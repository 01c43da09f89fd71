' Opens a shared range dialog from two buttons: one for a construction amount-or-date item, one
' for the diagnosis date. Each handler fills the dialog from hidden controls in its group and
' shows it modally. On OK it writes a summary into a visible text box and copies the dialog's
' values back into those hidden controls, which keep the range between openings. Construction uses
' control suffixes 51 and 52, and diagnosis uses 61 and 62. The dialog's own controls are numbered
' 1 and 2, so each copy adds the group's offset.
Option Explicit On
Option Strict On

Imports System.Data.OleDb

Partial Public Class frm_search_condition
    Inherits System.Windows.Forms.Form

    '施工の範囲指定ボタン押下時イベント
    Private Sub btn_Construction_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Construction_1.Click
        '範囲指定画面のインスタンスを生成
        Dim frmRange As New frm_search_condition_range
        Dim intIndex1 As Integer

        '範囲指定画面の条件を入力
        Select Case cmb_construction1.SelectedIndex - 1
            ' After the minus one, SelectedIndex 1 or 2 is an amount item and 3 or 8 is a date
            ' item; for example, index 3 gives Case 2. Any other index matches no case, so the
            ' dialog still opens, but no kind, item name or initial values are set here.
            Case 0, 1
                frmRange.mDataKbn = 1
                ' Only indices 1 and 2 reach this case: 1 gives the estimate amount name and 2 the
                ' order amount name.
                frmRange.mItemName = CStr(IIf(cmb_construction1.SelectedIndex = 1, "見積金額", "受注金額"))
                ' The caption changes before the dialog opens, so it stays changed even if the
                ' user cancels.
                grp_construction.Controls("btn_Construction_1").Text = "金額指定"
                ' An empty summary box means there is no earlier range, so the amounts are blank
                ' and the condition indices are -1 (nothing selected).
                If txt_Construction_order_money_1.Text = "" Then
                    For intIndex1 = 0 To 1
                        frmRange.mInitOrderMoney(intIndex1) = ""
                        frmRange.mInitMoneyConditionIndex(intIndex1) = -1
                    Next intIndex1
                Else
                    For intIndex1 = 0 To 1
                        ' Index 0 reads suffix 51 and index 1 reads suffix 52, the same hidden
                        ' controls that the OK branch below fills.
                        frmRange.mInitOrderMoney(intIndex1) = grp_construction.Controls("txt_order_money_" & CStr(intIndex1 + 51)).Text
                        frmRange.mInitMoneyConditionIndex(intIndex1) = CType(grp_construction.Controls("cmb_condition" & CStr(intIndex1 + 51)), ComboBox).SelectedIndex
                    Next intIndex1
                End If
            ' Index 3 names the order date and index 8 the handover completion date.
            Case 2, 7
                frmRange.mDataKbn = 0
                frmRange.mItemName = CStr(IIf(cmb_construction1.SelectedIndex = 3, "受注日", "引渡完了日"))
                grp_construction.Controls("btn_Construction_1").Text = "日付指定"
                ' This branch checks its own summary box, but combos cmb_condition51 and 52 serve
                ' both the amount and date branches, so they hold whichever was confirmed last.
                If txt_Construction_birthday_1.Text = "" Then
                    For intIndex1 = 0 To 1
                        frmRange.mInitYearIndex(intIndex1) = -1
                        frmRange.mInitMonthIndex(intIndex1) = -1
                        frmRange.mInitDayIndex(intIndex1) = -1
                        frmRange.mInitDateConditionIndex(intIndex1) = -1
                    Next intIndex1
                Else
                    For intIndex1 = 0 To 1
                        ' Each bound is kept as year, month and day combo indices, not a date
                        ' value, so it is restored exactly as it was picked.
                        frmRange.mInitYearIndex(intIndex1) = CType(grp_construction.Controls("cmb_year_" & CStr(intIndex1 + 51)), ComboBox).SelectedIndex
                        frmRange.mInitMonthIndex(intIndex1) = CType(grp_construction.Controls("cmb_month_" & CStr(intIndex1 + 51)), ComboBox).SelectedIndex
                        frmRange.mInitDayIndex(intIndex1) = CType(grp_construction.Controls("cmb_day_" & CStr(intIndex1 + 51)), ComboBox).SelectedIndex
                        frmRange.mInitDateConditionIndex(intIndex1) = CType(grp_construction.Controls("cmb_condition" & CStr(intIndex1 + 51)), ComboBox).SelectedIndex
                    Next intIndex1
                End If
        End Select
        '範囲指定画面をモーダル表示
        If frmRange.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            '範囲指定がＯＫだった場合
            Select Case cmb_construction1.SelectedIndex - 1
                ' The case is worked out again after the dialog closes; because the dialog was
                ' modal, the item combo could not change while it was open.
                Case 0, 1
                    'コンボボックスを非表示にする
                    SetHiddenCombo(grp_construction, 1, "cmb_Condition", 50)
                    '金額範囲指定画面での選択項目をテキストボックスに格納
                    grp_construction.Controls("txt_Construction_order_money_1").Text = DispMoneyRange(frmRange.mCondition, frmRange.mItem1)
                    '金額範囲指定画面での選択項目をフォームに格納
                    For intIndex1 = 1 To 2
                        ' Dialog boxes 1 and 2 map to hidden boxes 51 and 52. The dialog's
                        ' controls can still be read here because a form shown with ShowDialog is
                        ' not disposed when it closes.
                        grp_construction.Controls("txt_order_money_" & CStr(intIndex1 + 50)).Text = frmRange.pnl_Money.Controls("txt_order_money_" & CStr(intIndex1)).Text
                        CType(grp_construction.Controls("cmb_condition" & CStr(intIndex1 + 50)), ComboBox).SelectedIndex = CType(frmRange.pnl_Money.Controls("cmb_Money_Condition" & CStr(intIndex1)), ComboBox).SelectedIndex
                    Next intIndex1
                Case 2, 7
                    'コンボボックスを非表示にする
                    SetHiddenCombo(grp_construction, 0, "cmb_Condition", 50)
                    '日付範囲指定画面での選択項目をテキストボックスに格納
                    grp_construction.Controls("txt_Construction_birthday_1").Text = DispDateRange(frmRange.mCondition, frmRange.mItem1, frmRange.mItem2, frmRange.mItem3)
                    '日付範囲指定画面での選択項目をフォームに格納
                    For intIndex1 = 1 To 2
                        ' SelectedIndex is copied straight across, so the year, month and day
                        ' lists here must hold the same items in the same order as the dialog's;
                        ' an index of -1 clears the hidden combo.
                        CType(grp_construction.Controls("cmb_year_" & CStr(intIndex1 + 50)), ComboBox).SelectedIndex = CType(frmRange.pnl_Date.Controls("cmb_year_" & CStr(intIndex1)), ComboBox).SelectedIndex
                        CType(grp_construction.Controls("cmb_month_" & CStr(intIndex1 + 50)), ComboBox).SelectedIndex = CType(frmRange.pnl_Date.Controls("cmb_month_" & CStr(intIndex1)), ComboBox).SelectedIndex
                        CType(grp_construction.Controls("cmb_day_" & CStr(intIndex1 + 50)), ComboBox).SelectedIndex = CType(frmRange.pnl_Date.Controls("cmb_day_" & CStr(intIndex1)), ComboBox).SelectedIndex
                        CType(grp_construction.Controls("cmb_condition" & CStr(intIndex1 + 50)), ComboBox).SelectedIndex = CType(frmRange.pnl_Date.Controls("cmb_Date_Condition" & CStr(intIndex1)), ComboBox).SelectedIndex
                    Next intIndex1
            End Select
        End If
        ' The dialog is released only after its values have been read; on Cancel nothing was
        ' copied back.
        frmRange.Dispose()
    End Sub

    '診断日のボタン押下時イベント
    Private Sub btn_diagnosis_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_diagnosis_1.Click
        '日付範囲指定画面のインスタンスを生成
        Dim frmRange As New frm_search_condition_range
        Dim intIndex1 As Integer

        '日付範囲指定画面の条件を入力
        frmRange.mDataKbn = 0
        ' Diagnosis has a single fixed date item, so no index check is needed and the kind is
        ' always date (0).
        frmRange.mItemName = "診断日"
        grp_diagnosis.Controls("btn_diagnosis_1").Text = "日付指定"
        If txt_diagnosis_birthday_1.Text = "" Then
            For intIndex1 = 0 To 1
                frmRange.mInitYearIndex(intIndex1) = -1
                frmRange.mInitMonthIndex(intIndex1) = -1
                frmRange.mInitDayIndex(intIndex1) = -1
                frmRange.mInitDateConditionIndex(intIndex1) = -1
            Next intIndex1
        Else
            For intIndex1 = 0 To 1
                ' Indices 0 and 1 read suffixes 61 and 62.
                frmRange.mInitYearIndex(intIndex1) = CType(grp_diagnosis.Controls("cmb_year_" & CStr(intIndex1 + 61)), ComboBox).SelectedIndex
                frmRange.mInitMonthIndex(intIndex1) = CType(grp_diagnosis.Controls("cmb_month_" & CStr(intIndex1 + 61)), ComboBox).SelectedIndex
                frmRange.mInitDayIndex(intIndex1) = CType(grp_diagnosis.Controls("cmb_day_" & CStr(intIndex1 + 61)), ComboBox).SelectedIndex
                frmRange.mInitDateConditionIndex(intIndex1) = CType(grp_diagnosis.Controls("cmb_condition" & CStr(intIndex1 + 61)), ComboBox).SelectedIndex
            Next intIndex1
        End If
        '日付範囲指定画面をモーダル表示
        If frmRange.ShowDialog() = Windows.Forms.DialogResult.OK Then
            '日付範囲指定がＯＫだった場合
            'コンボボックスを非表示にする
            SetHiddenCombo(grp_diagnosis, 0, "cmb_Condition", 60)
            '日付範囲指定画面での選択項目をテキストボックスに格納
            grp_diagnosis.Controls("txt_diagnosis_birthday_1").Text = DispDateRange(frmRange.mCondition, frmRange.mItem1, frmRange.mItem2, frmRange.mItem3)
            '日付範囲指定画面での選択項目をフォームに格納
            For intIndex1 = 1 To 2
                ' Loop values 1 and 2 plus 60 give 61 and 62, the suffixes read when the dialog
                ' was filled.
                CType(grp_diagnosis.Controls("cmb_year_" & (intIndex1 + 60).ToString()), ComboBox).SelectedIndex = CType(frmRange.pnl_Date.Controls("cmb_year_" & CStr(intIndex1)), ComboBox).SelectedIndex
                CType(grp_diagnosis.Controls("cmb_month_" & (intIndex1 + 60).ToString()), ComboBox).SelectedIndex = CType(frmRange.pnl_Date.Controls("cmb_month_" & CStr(intIndex1)), ComboBox).SelectedIndex
                CType(grp_diagnosis.Controls("cmb_day_" & (intIndex1 + 60).ToString()), ComboBox).SelectedIndex = CType(frmRange.pnl_Date.Controls("cmb_day_" & CStr(intIndex1)), ComboBox).SelectedIndex
                CType(grp_diagnosis.Controls("cmb_condition" & (intIndex1 + 60).ToString()), ComboBox).SelectedIndex = CType(frmRange.pnl_Date.Controls("cmb_Date_Condition" & CStr(intIndex1)), ComboBox).SelectedIndex
            Next intIndex1
        End If
        frmRange.Dispose()
    End Sub
End Class
