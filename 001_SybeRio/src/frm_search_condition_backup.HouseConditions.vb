' Manages a repeated block of property input controls inside grp_house and builds property search
' conditions from six selectable rows. setHouseItemVisible and setHouseItemEnable find every
' control of one numbered block by name and show, hide, enable or disable them together.
' setHouseCondition walks rows 1 to 6 in order and, for each checked row, calls setHouseCond and
' then appends one readable line to txt_SearchCondition and one SQL line to txt_searchSQL. The two
' boxes stay in step, because both appends are skipped when the readable line is already present.
' Any exception is logged, shown as message 90001, and ends the application.
Partial Public Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

#Region "物件情報項目表示処理"
    ''' <summary>
    ''' Each control name is a fixed prefix plus itemNumber, so itemNumber 3 gives
    ''' "txt_house_name_3". Controls(string) returns Nothing for an unknown name, so a missing
    ''' control throws when Visible is set. Controls earlier in the list keep their new state, and
    ''' the catch below ends the program.
    ''' </summary>
    Private Sub setHouseItemVisible(ByVal itemNumber As Integer, ByVal value As Boolean)
        Try
            grp_house.Controls("txt_house_name_" & itemNumber).Visible = value
            grp_house.Controls("txt_house_zip_top_" & itemNumber).Visible = value
            grp_house.Controls("lbl_house_zip_hihun_" & itemNumber).Visible = value
            grp_house.Controls("txt_house_zip_bottom_" & itemNumber).Visible = value
            grp_house.Controls("txt_house_address1_" & itemNumber).Visible = value
            grp_house.Controls("txt_house_address2_" & itemNumber).Visible = value
            grp_house.Controls("txt_house_phone_top_" & itemNumber).Visible = value
            grp_house.Controls("lbl_house_phone_hihun1_" & itemNumber).Visible = value
            grp_house.Controls("txt_house_phone_middle_" & itemNumber).Visible = value
            grp_house.Controls("lbl_house_phone_hihun2_" & itemNumber).Visible = value
            grp_house.Controls("txt_house_phone_bottom_" & itemNumber).Visible = value
            grp_house.Controls("txt_house_fax_top_" & itemNumber).Visible = value
            ' The fax hyphen labels use the names lbl_house_fax_top_hihun1_ and
            ' lbl_house_fax_top_hihun2_, unlike the phone labels, and lookups succeed only on an
            ' exact match.
            grp_house.Controls("lbl_house_fax_top_hihun1_" & itemNumber).Visible = value
            grp_house.Controls("txt_house_fax_middle_" & itemNumber).Visible = value
            grp_house.Controls("lbl_house_fax_top_hihun2_" & itemNumber).Visible = value
            grp_house.Controls("txt_house_fax_bottom_" & itemNumber).Visible = value
            grp_house.Controls("cmb_house_building_type_" & itemNumber).Visible = value
            grp_house.Controls("cmb_house_building_structure_" & itemNumber).Visible = value
            grp_house.Controls("cmb_house_layout_" & itemNumber).Visible = value
            grp_house.Controls("cmb_house_Possession_" & itemNumber).Visible = value
            grp_house.Controls("cmb_house_maker_" & itemNumber).Visible = value
            grp_house.Controls("cmb_house_build_years_" & itemNumber).Visible = value
            grp_house.Controls("txt_house_building_area_" & itemNumber).Visible = value
            grp_house.Controls("cmb_house_building_unit_" & itemNumber).Visible = value
            grp_house.Controls("txt_house_land_area_" & itemNumber).Visible = value
            grp_house.Controls("cmb_house_land_unit_" & itemNumber).Visible = value
            grp_house.Controls("txt_house_parking_" & itemNumber).Visible = value
            ' txt_common_id_ lacks the house_ prefix but still has to sit directly in grp_house,
            ' because only that collection is searched.
            grp_house.Controls("txt_common_id_" & itemNumber).Visible = value

        Catch ex As Exception
            ' The stack trace is written to the log before the dialog appears, so it is recorded
            ' even if the user closes the dialog. End then stops the whole application instead of
            ' returning to the caller.
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            '予期せぬエラーのため、処理を終了します
            End
        End Try
    End Sub
#End Region

#Region " 物件情報項目使用可不能設定"
    ''' <summary>
    ''' This uses the same name lookup and the same control list as setHouseItemVisible, but sets
    ''' Enabled. Any control added to one list has to be added to the other so that a block keeps a
    ''' consistent state.
    ''' </summary>
    Private Sub setHouseItemEnable(ByVal itemNumber As Integer, ByVal value As Boolean)
        Try
            grp_house.Controls("txt_house_name_" & itemNumber).Enabled = value
            grp_house.Controls("txt_house_zip_top_" & itemNumber).Enabled = value
            grp_house.Controls("lbl_house_zip_hihun_" & itemNumber).Enabled = value
            grp_house.Controls("txt_house_zip_bottom_" & itemNumber).Enabled = value
            grp_house.Controls("txt_house_address1_" & itemNumber).Enabled = value
            grp_house.Controls("txt_house_address2_" & itemNumber).Enabled = value
            grp_house.Controls("txt_house_phone_top_" & itemNumber).Enabled = value
            grp_house.Controls("lbl_house_phone_hihun1_" & itemNumber).Enabled = value
            grp_house.Controls("txt_house_phone_middle_" & itemNumber).Enabled = value
            grp_house.Controls("lbl_house_phone_hihun2_" & itemNumber).Enabled = value
            grp_house.Controls("txt_house_phone_bottom_" & itemNumber).Enabled = value
            grp_house.Controls("txt_house_fax_top_" & itemNumber).Enabled = value
            grp_house.Controls("lbl_house_fax_top_hihun1_" & itemNumber).Enabled = value
            grp_house.Controls("txt_house_fax_middle_" & itemNumber).Enabled = value
            grp_house.Controls("lbl_house_fax_top_hihun2_" & itemNumber).Enabled = value
            grp_house.Controls("txt_house_fax_bottom_" & itemNumber).Enabled = value
            grp_house.Controls("cmb_house_building_type_" & itemNumber).Enabled = value
            grp_house.Controls("cmb_house_building_structure_" & itemNumber).Enabled = value
            grp_house.Controls("cmb_house_layout_" & itemNumber).Enabled = value
            grp_house.Controls("cmb_house_Possession_" & itemNumber).Enabled = value
            grp_house.Controls("cmb_house_maker_" & itemNumber).Enabled = value
            grp_house.Controls("cmb_house_build_years_" & itemNumber).Enabled = value
            grp_house.Controls("txt_house_building_area_" & itemNumber).Enabled = value
            grp_house.Controls("cmb_house_building_unit_" & itemNumber).Enabled = value
            grp_house.Controls("txt_house_land_area_" & itemNumber).Enabled = value
            grp_house.Controls("cmb_house_land_unit_" & itemNumber).Enabled = value
            grp_house.Controls("txt_house_parking_" & itemNumber).Enabled = value
            grp_house.Controls("txt_common_id_" & itemNumber).Enabled = value

        Catch ex As Exception
            ' A failed lookup is handled the same way as in setHouseItemVisible: log, dialog, then
            ' end the application.
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            '予期せぬエラーのため、処理を終了します
            End
        End Try
    End Sub
#End Region

#Region "検索物件情報条件追加処理"
    ''' <summary>
    ''' 検索物件情報条件追加処理
    ''' </summary>
    ''' <remarks>物件選択チェックボックスに基づき、物件選択の欄に入っているものをテキストボックスに追加する</remarks>
    Private Sub setHouseCondition()

        Try
            ' These three work variables are declared once and reused for all six rows.
            ' wSearchCond is fully rebuilt for each checked row, while wInternalName and
            ' wSearchSQL are passed to setHouseCond before they are read.
            Dim wInternalName As String = ""
            Dim wSearchSQL As String = ""
            Dim wSearchCond As String = ""
            ' Row 1 passes its row number, the item's SelectedIndex and the condition's
            ' SelectedIndex as a string. An empty condition combo gives "-1".
            If chk_House1.Checked = True Then
                setHouseCond(1, cmb_House1.SelectedIndex, CStr(cmb_House_Condition1.SelectedIndex), wInternalName, wSearchSQL)
                ' The readable line is the fixed label, the item text, wInternalName, the
                ' condition text and a newline. For example, item "A", an empty internal name and
                ' condition "B" give "物件情報：AB" followed by a newline.
                wSearchCond = "物件情報：" & cmb_House1.Text & wInternalName & cmb_House_Condition1.Text & vbNewLine
                ' 重複チェック
                If InStr(txt_SearchCondition.Text, wSearchCond) = 0 Then
                    txt_SearchCondition.Text = txt_SearchCondition.Text & wSearchCond
                    ' Each SQL fragment gets its own line, in the same order as its readable
                    ' condition.
                    txt_searchSQL.Text = txt_searchSQL.Text & wSearchSQL & vbNewLine
                End If
            End If
            ' Rows 2 to 6 repeat row 1 with their own checkbox and combos. Rows are handled in
            ' number order, so the lines appear in that order.
            If chk_House2.Checked = True Then
                setHouseCond(2, cmb_House2.SelectedIndex, CStr(cmb_House_Condition2.SelectedIndex), wInternalName, wSearchSQL)
                wSearchCond = "物件情報：" & cmb_House2.Text & wInternalName & cmb_House_Condition2.Text & vbNewLine
                ' 重複チェック
                If InStr(txt_SearchCondition.Text, wSearchCond) = 0 Then
                    txt_SearchCondition.Text = txt_SearchCondition.Text & wSearchCond
                    txt_searchSQL.Text = txt_searchSQL.Text & wSearchSQL & vbNewLine
                End If
            End If
            If chk_House3.Checked = True Then
                setHouseCond(3, cmb_House3.SelectedIndex, CStr(cmb_House_Condition3.SelectedIndex), wInternalName, wSearchSQL)
                wSearchCond = "物件情報：" & cmb_House3.Text & wInternalName & cmb_House_Condition3.Text & vbNewLine
                ' 重複チェック
                If InStr(txt_SearchCondition.Text, wSearchCond) = 0 Then
                    txt_SearchCondition.Text = txt_SearchCondition.Text & wSearchCond
                    txt_searchSQL.Text = txt_searchSQL.Text & wSearchSQL & vbNewLine
                End If
            End If
            If chk_House4.Checked = True Then
                ' If row 4 builds the same readable line as an earlier checked row, its SQL is
                ' dropped even when wSearchSQL differs.
                setHouseCond(4, cmb_House4.SelectedIndex, CStr(cmb_House_Condition4.SelectedIndex), wInternalName, wSearchSQL)
                wSearchCond = "物件情報：" & cmb_House4.Text & wInternalName & cmb_House_Condition4.Text & vbNewLine
                ' 重複チェック
                If InStr(txt_SearchCondition.Text, wSearchCond) = 0 Then
                    txt_SearchCondition.Text = txt_SearchCondition.Text & wSearchCond
                    txt_searchSQL.Text = txt_searchSQL.Text & wSearchSQL & vbNewLine
                End If
            End If
            If chk_House5.Checked = True Then
                setHouseCond(5, cmb_House5.SelectedIndex, CStr(cmb_House_Condition5.SelectedIndex), wInternalName, wSearchSQL)
                wSearchCond = "物件情報：" & cmb_House5.Text & wInternalName & cmb_House_Condition5.Text & vbNewLine
                ' 重複チェック
                If InStr(txt_SearchCondition.Text, wSearchCond) = 0 Then
                    txt_SearchCondition.Text = txt_SearchCondition.Text & wSearchCond
                    txt_searchSQL.Text = txt_searchSQL.Text & wSearchSQL & vbNewLine
                End If
            End If
            If chk_House6.Checked = True Then
                ' Row 6 is the last row, and there is no loop, so a seventh row would need its own
                ' block here.
                setHouseCond(6, cmb_House6.SelectedIndex, CStr(cmb_House_Condition6.SelectedIndex), wInternalName, wSearchSQL)
                wSearchCond = "物件情報：" & cmb_House6.Text & wInternalName & cmb_House_Condition6.Text & vbNewLine
                ' 重複チェック
                If InStr(txt_SearchCondition.Text, wSearchCond) = 0 Then
                    txt_SearchCondition.Text = txt_SearchCondition.Text & wSearchCond
                    txt_searchSQL.Text = txt_searchSQL.Text & wSearchSQL & vbNewLine
                End If
            End If

        Catch ex As Exception
            ' Any failure while building conditions, including inside setHouseCond, ends the
            ' application after logging. Appends already made for earlier rows stay in the text
            ' boxes until then.
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            '予期せぬエラーのため、処理を終了します
            End
        End Try

    End Sub
#End Region

End Class
