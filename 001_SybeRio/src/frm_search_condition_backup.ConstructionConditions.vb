' Shows, hides, enables or disables one numbered row of construction-information controls inside
' grp_construction, and turns up to four checked construction criteria into search conditions.
' Each criterion is appended twice: as a readable line in txt_SearchCondition and as a SQL
' fragment line in txt_searchSQL. The readable line is what blocks duplicates, so the two
' textboxes only grow together. Each method handles any exception the same way: it logs the
' exception, shows an error dialog, and ends the application.
Partial Public Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

    ''' <summary>工事名表示項目のVisible設定(ON/OFF)用メソッド</summary>
    ''' <param name="itemNumber">項目番号</param>
    ''' <param name="value">設定する値(ON/OFF)</param>
    Private Sub setConstructionItemVisible(ByVal itemNumber As Integer, ByVal value As Boolean)
        Try
            ' Controls are found by name in grp_construction's own Controls collection, with the
            ' row number added as a suffix; for example, itemNumber 3 gives
            ' "txt_construction_name_3". If a name is missing, the lookup returns Nothing and
            ' setting Visible throws. Controls earlier in the list keep their new state, and the
            ' rest stay unchanged.
            grp_construction.Controls("txt_construction_name_" & itemNumber).Visible = value
            grp_construction.Controls("txt_estimated_money_" & itemNumber).Visible = value
            grp_construction.Controls("txt_contract_money_" & itemNumber).Visible = value
            grp_construction.Controls("cmb_contract_year_" & itemNumber).Visible = value
            grp_construction.Controls("lbl_contract_year_" & itemNumber).Visible = value
            grp_construction.Controls("cmb_contract_month_" & itemNumber).Visible = value
            grp_construction.Controls("lbl_contract_month_" & itemNumber).Visible = value
            grp_construction.Controls("cmb_contract_day_" & itemNumber).Visible = value
            grp_construction.Controls("lbl_contract_day_" & itemNumber).Visible = value
            grp_construction.Controls("cmb_delivery_year_" & itemNumber).Visible = value
            grp_construction.Controls("lbl_delivery_year_" & itemNumber).Visible = value
            grp_construction.Controls("cmb_delivery_month_" & itemNumber).Visible = value
            grp_construction.Controls("lbl_delivery_month_" & itemNumber).Visible = value
            grp_construction.Controls("cmb_delivery_day_" & itemNumber).Visible = value
            grp_construction.Controls("lbl_delivery_day_" & itemNumber).Visible = value
            grp_construction.Controls("cmb_status_" & itemNumber).Visible = value
            grp_construction.Controls("cmb_estimator_" & itemNumber).Visible = value
            grp_construction.Controls("cmb_eigyo_tanto_" & itemNumber).Visible = value
            grp_construction.Controls("cmb_uke_tanto_" & itemNumber).Visible = value
            grp_construction.Controls("cmb_construction_form_" & itemNumber).Visible = value
        Catch ex As Exception
            ' The message and stack trace are logged, error code "90001" is shown in a dialog, and
            ' End then stops the whole application, so the caller never regains control.
            Dim cLog As New clsLog
            cLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>工事名表示項目のEnabled設定(ON/OFF)用メソッド</summary>
    ''' <param name="itemNumber">項目番号</param>
    ''' <param name="value">設定する値(ON/OFF)</param>
    Private Sub setConstructionItemEnable(ByVal itemNumber As Integer, ByVal value As Boolean)
        Try
            ' This uses the same control set and name suffix as the visibility method. If a
            ' control is added to a row, both lists need the same change.
            grp_construction.Controls("txt_construction_name_" & itemNumber).Enabled = value
            grp_construction.Controls("txt_estimated_money_" & itemNumber).Enabled = value
            grp_construction.Controls("txt_contract_money_" & itemNumber).Enabled = value
            grp_construction.Controls("cmb_contract_year_" & itemNumber).Enabled = value
            grp_construction.Controls("lbl_contract_year_" & itemNumber).Enabled = value
            grp_construction.Controls("cmb_contract_month_" & itemNumber).Enabled = value
            grp_construction.Controls("lbl_contract_month_" & itemNumber).Enabled = value
            grp_construction.Controls("cmb_contract_day_" & itemNumber).Enabled = value
            grp_construction.Controls("lbl_contract_day_" & itemNumber).Enabled = value
            grp_construction.Controls("cmb_delivery_year_" & itemNumber).Enabled = value
            grp_construction.Controls("lbl_delivery_year_" & itemNumber).Enabled = value
            grp_construction.Controls("cmb_delivery_month_" & itemNumber).Enabled = value
            grp_construction.Controls("lbl_delivery_month_" & itemNumber).Enabled = value
            grp_construction.Controls("cmb_delivery_day_" & itemNumber).Enabled = value
            grp_construction.Controls("lbl_delivery_day_" & itemNumber).Enabled = value
            grp_construction.Controls("cmb_status_" & itemNumber).Enabled = value
            grp_construction.Controls("cmb_estimator_" & itemNumber).Enabled = value
            grp_construction.Controls("cmb_eigyo_tanto_" & itemNumber).Enabled = value
            grp_construction.Controls("cmb_uke_tanto_" & itemNumber).Enabled = value
            grp_construction.Controls("cmb_construction_form_" & itemNumber).Enabled = value
        Catch ex As Exception
            ' Failures are handled the same way as in the visibility method: log, dialog, then the
            ' application terminates.
            Dim cLog As New clsLog
            cLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>工事情報　条件設定処理</summary>
    Private Sub setConstructionCondition()
        Try
            ' These three locals are declared once and shared by all four rows. Each row's header
            ' and SQL line are built from whatever setConstructionCond leaves in couditionValue
            ' and constructionSQLStr after that row's call.
            Dim couditionValue As String = ""
            Dim constructionSQLStr As String = ""
            Dim constructionSQLHeader As String = ""

            ' Rows 1 to 4 are handled in this fixed order, and only checked rows are used. Each
            ' row passes its number, its item combo's SelectedIndex, and its condition combo's
            ' SelectedIndex as a string; an unselected combo gives -1, which becomes "-1".
            If chk_construction1.Checked = True Then
                ' 工事情報　条件設定
                setConstructionCond(1, cmb_construction1.SelectedIndex, CStr(cmb_construction_Condition1.SelectedIndex), couditionValue, constructionSQLStr)

                ' The header joins the item text, couditionValue and the condition text. For
                ' example, item "A", value "B" and condition "C" give "工事情報：ABC" plus a newline.
                ' The newline keeps each condition on its own line in the display.
                constructionSQLHeader = "工事情報：" + cmb_construction1.Text + couditionValue + cmb_construction_Condition1.Text + vbNewLine
                ' 同じ条件を2回以上入れない
                If (InStr(txt_SearchCondition.Text, constructionSQLHeader) = 0) Then
                    txt_SearchCondition.Text = txt_SearchCondition.Text + constructionSQLHeader
                    txt_searchSQL.Text = txt_searchSQL.Text + constructionSQLStr + vbNewLine
                End If
            End If

            ' 工事情報　条件設定
            If chk_construction2.Checked = True Then
                ' 工事情報　条件設定
                setConstructionCond(2, cmb_construction2.SelectedIndex, CStr(cmb_construction_Condition2.SelectedIndex), couditionValue, constructionSQLStr)

                ' Row 2 follows the same steps as row 1, using its own combos.
                constructionSQLHeader = "工事情報：" + cmb_construction2.Text + couditionValue + cmb_construction_Condition2.Text + vbNewLine
                ' 同じ条件を2回以上入れない
                If (InStr(txt_SearchCondition.Text, constructionSQLHeader) = 0) Then
                    txt_SearchCondition.Text = txt_SearchCondition.Text + constructionSQLHeader
                    txt_searchSQL.Text = txt_searchSQL.Text + constructionSQLStr + vbNewLine
                End If
            End If

            ' 工事情報　条件設定
            If chk_construction3.Checked = True Then
                ' 工事情報　条件設定
                setConstructionCond(3, cmb_construction3.SelectedIndex, CStr(cmb_construction_Condition3.SelectedIndex), couditionValue, constructionSQLStr)

                ' Row 3 follows the same steps as row 1. Its SQL line is appended only if its
                ' header is new.
                constructionSQLHeader = "工事情報：" + cmb_construction3.Text + couditionValue + cmb_construction_Condition3.Text + vbNewLine
                ' 同じ条件を2回以上入れない
                If (InStr(txt_SearchCondition.Text, constructionSQLHeader) = 0) Then
                    txt_SearchCondition.Text = txt_SearchCondition.Text + constructionSQLHeader
                    txt_searchSQL.Text = txt_searchSQL.Text + constructionSQLStr + vbNewLine
                End If
            End If

            ' 工事情報　条件設定
            If chk_construction4.Checked = True Then
                ' 工事情報　条件設定
                setConstructionCond(4, cmb_construction4.SelectedIndex, CStr(cmb_construction_Condition4.SelectedIndex), couditionValue, constructionSQLStr)

                ' Row 4 is the last row checked. If its header matches one already added by an
                ' earlier row or an earlier call, it is skipped.
                constructionSQLHeader = "工事情報：" + cmb_construction4.Text + couditionValue + cmb_construction_Condition4.Text + vbNewLine
                ' 同じ条件を2回以上入れない
                If (InStr(txt_SearchCondition.Text, constructionSQLHeader) = 0) Then
                    txt_SearchCondition.Text = txt_SearchCondition.Text + constructionSQLHeader
                    txt_searchSQL.Text = txt_searchSQL.Text + constructionSQLStr + vbNewLine
                End If
            End If
        Catch ex As Exception
            ' Any failure while building conditions is logged, shown as error "90001", and then
            ' ends the application. Lines already appended to the textboxes by that point stay in
            ' place.
            Dim cLog As New clsLog
            cLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

End Class
