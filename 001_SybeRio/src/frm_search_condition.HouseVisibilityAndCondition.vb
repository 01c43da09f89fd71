' Shows, hides, enables or disables the first row of house-information inputs inside grp_house,
' and turns the row-1 house choices into a search condition line and a SQL line. Each input is
' found by its name, built from a fixed prefix plus the row number. setHouseCondition reads
' chk_House1 and its combo boxes, passes empty strings to setHouseCondRange or setHouseCond, and
' then appends them to txt_SearchCondition and txt_searchSQL. In every method, any exception is
' logged, shown in a dialog, and then ends the whole program with End.
Option Strict Off
Option Explicit On

Partial Public Class frm_search_condition
    Inherits System.Windows.Forms.Form

    Private Sub setHouseItemVisible(ByVal itemNumber As Integer, ByVal value As Boolean)
        Try
            ' Only rows up to 1 are handled, and any larger number returns with nothing changed.
            ' For 0 or a negative number, names such as "txt_house_name_0" are looked up, and a
            ' missing control leads to an exception and program exit.
            If itemNumber > 1 Then
                Exit Sub
            End If
            ' The string indexer searches only the direct children of grp_house, and row 1 gives
            ' "txt_house_name_1". If no control has that name it returns Nothing, so setting
            ' Visible throws.
            grp_house.Controls("txt_house_name_" & itemNumber).Visible = value
            grp_house.Controls("txt_house_zip_top_" & itemNumber).Visible = value
            grp_house.Controls("txt_house_address1_" & itemNumber).Visible = value
            grp_house.Controls("txt_house_address2_" & itemNumber).Visible = value
            grp_house.Controls("txt_house_phone_top_" & itemNumber).Visible = value
            grp_house.Controls("txt_house_fax_top_" & itemNumber).Visible = value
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
            grp_house.Controls("txt_common_id_" & itemNumber).Visible = value
            ' The birthday box is shown or hidden here, while setHouseItemEnable leaves its
            ' Enabled state as it is.
            grp_house.Controls("txt_house_birthday_" & itemNumber).Visible = value
            ' The button is toggled only for row 1, so a row number below 1 skips it.
            If itemNumber = 1 Then
                grp_house.Controls("btn_house_" & itemNumber).Visible = value
            End If
        Catch ex As Exception
            ' Logs the message and stack trace, shows the "90001" error text, and End then stops
            ' the application at once.
            Dim log As New clsLog
            log.outErrLog(ex.Message + vbNewLine + ex.StackTrace)
            Call mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub setHouseItemEnable(ByVal itemNumber As Integer, ByVal value As Boolean)
        Try
            If itemNumber > 1 Then
                Exit Sub
            End If
            ' Covers the same controls as setHouseItemVisible except the birthday box and the
            ' button.
            grp_house.Controls("txt_house_name_" & itemNumber).Enabled = value
            grp_house.Controls("txt_house_zip_top_" & itemNumber).Enabled = value
            grp_house.Controls("txt_house_address1_" & itemNumber).Enabled = value
            grp_house.Controls("txt_house_address2_" & itemNumber).Enabled = value
            grp_house.Controls("txt_house_phone_top_" & itemNumber).Enabled = value
            grp_house.Controls("txt_house_fax_top_" & itemNumber).Enabled = value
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
            Dim log As New clsLog
            log.outErrLog(ex.Message + vbNewLine + ex.StackTrace)
            Call mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ' ==============================================================================
    '  機能: 物件基本情報 1の検索条件と検索SQLの取得(* 2008-08-06迄)
    '  引数: ---
    '  戻値: ---
    '
    '  機能説明:
    '  物件基本情報 1の検索条件と検索SQLの取得(* 2008-08-06迄)
    '
    ' ==============================================================================
    Private Sub setHouseCondition()
        Try
            ' All three strings start empty, and the calls below fill searchCondition and
            ' searchSQL before they are used.
            Dim searchCondition As String = ""
            Dim searchSQL As String = ""
            Dim tmpSearchCondition As String = ""

            ' When the box is unchecked, nothing is added to either output box.
            If chk_House1.Checked = True Then
                Select Case cmb_House1.SelectedIndex
                    ' Item index 10 takes the range path. For it, the display line uses the
                    ' birthday box text instead of the condition combo, giving the form
                    ' "物件基本情報：【item】" followed by the birthday text.
                    Case 10
                        Call setHouseCondRange(cmb_House1.SelectedIndex, searchCondition, searchSQL)
                        tmpSearchCondition = "物件基本情報：【" & cmb_House1.Text & "】" & txt_House_birthday_1.Text & vbNewLine
                    Case Else
                        ' Passes row 1, the chosen item index and the condition combo's index as a
                        ' string, for example "2" for the third entry.
                        Call setHouseCond(1, _
                                          cmb_House1.SelectedIndex, _
                                          CStr(cmb_House_Condition1.SelectedIndex), _
                                          searchCondition, _
                                          searchSQL)
                        tmpSearchCondition = "物件基本情報：【" & cmb_House1.Text & "】" & searchCondition & cmb_House_Condition1.Text & vbNewLine
                End Select

                ' Exact-match duplicate check: if the same display line is already present,
                ' neither it nor its SQL is appended again. This keeps one SQL line per condition
                ' line in the two boxes.
                If InStr(txt_SearchCondition.Text, tmpSearchCondition) = 0 Then
                    txt_SearchCondition.Text += tmpSearchCondition
                    txt_searchSQL.Text += searchSQL & vbNewLine
                End If
            End If
        Catch ex As Exception
            ' Same error handling as the other methods: the error is logged, shown as "90001", and
            ' the program ends.
            Dim log As New clsLog
            log.outErrLog(ex.Message + vbNewLine + ex.StackTrace)
            Call mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            End
        End Try
    End Sub
End Class
