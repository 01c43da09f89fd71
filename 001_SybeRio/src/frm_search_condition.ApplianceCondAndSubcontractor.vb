' Builds the appliance and subcontractor parts of a search form. For the appliance field chosen in
' a row, it shows the matching input control, fills the operator combo to suit that field, checks
' that the input is not empty, and turns field, operator and value into a SQL "AND" fragment. For
' subcontractors, a "use" checkbox enables the inputs, and one condition is appended as a readable
' summary and a SQL fragment to two text boxes, skipping a summary already present. Controls are
' looked up by a name prefix plus the row number, and the layout and enable helpers stop for row
' numbers above 1. Any exception is logged, shown with message 90001, and ends the program.
Partial Public Class frm_search_condition
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 器具部分の条件を設定する
    ''' </summary>
    ''' <param name="itemNumber"></param>
    ''' <param name="selectindex"></param>
    ''' <param name="conditionindex"></param>
    ''' <param name="inputValue"></param>
    ''' <param name="searchSQL"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function setApplianceCond(ByVal itemNumber As Integer, ByVal selectindex As Integer, ByVal conditionindex As String, ByRef inputValue As String, ByRef searchSQL As String) As String

        ' Results reach the caller through the ByRef parameters inputValue and searchSQL; the
        ' return value is errStr as initialised here.
        Dim errStr As String
        Dim Log As clsLog
        Try
            errStr = ""

            '工事名
            If selectindex = 0 Then
                ' The input is read by name, so itemNumber 1 reads
                ' "txt_appliance_construction_name_1". conditionindex is a String compared with
                ' numbers, so VB converts it, and the values follow the order of items that
                ' setApplianceitems adds to the operator combo: 0 contains, 1 not contains, 2
                ' equals, 3 not equal, 4 starts with, 5 does not start with, 6 ends with, 7 does
                ' not end with.
                inputValue = grp_appliance.Controls("txt_appliance_construction_name_" & itemNumber).Text
                If conditionindex = 0 Then
                    ' "Contains" wraps the escaped value in % on both sides. ESCAPE '#' makes #
                    ' the LIKE escape character in the pattern.
                    searchSQL = " AND est.CONSTRUCTION_NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND est.CONSTRUCTION_NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    ' Equal and not-equal use escapeStr instead of the LIKE escaper, because = and
                    ' <> treat % and _ as ordinary characters.
                    searchSQL = " AND est.CONSTRUCTION_NAME = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND est.CONSTRUCTION_NAME <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    ' "Starts with" puts % only after the value, so "ABC" becomes LIKE 'ABC%'.
                    searchSQL = " AND est.CONSTRUCTION_NAME LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND est.CONSTRUCTION_NAME NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    ' "Ends with" puts % only before the value, so "ABC" becomes LIKE '%ABC'.
                    searchSQL = " AND est.CONSTRUCTION_NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND est.CONSTRUCTION_NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If

                '部位
            ElseIf selectindex = 1 Then
                ' Part offers only two operators, matching the two combo items set up for
                ' selectindex 1. Any other conditionindex leaves searchSQL as the caller passed
                ' it.
                inputValue = grp_appliance.Controls("cmb_appliance_part_" & itemNumber).Text
                If conditionindex = 0 Then
                    searchSQL = " AND app.PART = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND app.PART <> '" & escapeStr(inputValue) & "'"
                End If

                'メーカー
            ElseIf selectindex = 2 Then
                ' Maker is filled from a combo box but still gets all eight text operators, like
                ' construction name and article number.
                inputValue = grp_appliance.Controls("cmb_appliance_maker_" & itemNumber).Text
                If conditionindex = 0 Then
                    searchSQL = " AND app.MAKER LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND app.MAKER NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND app.MAKER = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND app.MAKER <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND app.MAKER LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND app.MAKER NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND app.MAKER LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND app.MAKER NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If

                '器具
            ElseIf selectindex = 3 Then
                ' Appliance, like part, only supports equal or not equal against app.APPLIANCE.
                inputValue = grp_appliance.Controls("cmb_appliance_appliance_" & itemNumber).Text
                If conditionindex = 0 Then
                    searchSQL = " AND app.APPLIANCE = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND app.APPLIANCE <> '" & escapeStr(inputValue) & "'"
                End If

                '品番
            ElseIf selectindex = 4 Then
                ' Article number uses the same eight operators as construction name, but against
                ' the app alias, not est.
                inputValue = grp_appliance.Controls("txt_appliance_article_num_" & itemNumber).Text
                If conditionindex = 0 Then
                    searchSQL = " AND app.ARTICLE_NUM LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND app.ARTICLE_NUM NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND app.ARTICLE_NUM = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND app.ARTICLE_NUM <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND app.ARTICLE_NUM LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND app.ARTICLE_NUM NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND app.ARTICLE_NUM LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND app.ARTICLE_NUM NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If

            End If

            ' A selectindex outside 0 to 4 leaves both inputValue and searchSQL untouched.
            setApplianceCond = errStr
        Catch ex As Exception
            ' On failure the error is logged and shown, then End terminates the whole application,
            ' so the caller never receives an exception or a return value.
            Log = New clsLog
            Log.outErrLog(ex.Message + vbNewLine + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Function

    ''' <summary>
    ''' 器具検索用項目の初期値設定
    ''' </summary>
    ''' <param name="itemNumber"></param>
    ''' <param name="selectindex"></param>
    ''' <remarks></remarks>
    Private Sub setApplianceitems(ByVal itemNumber As Integer, ByVal selectindex As Integer)

        Dim cmb_condition As ComboBox                  '条件ComboBox
        Dim moveY As Integer                           '条件項目のy座標移動相対数
        Dim locationPt As Point
        Dim Log As clsLog

        Try
            '器具の条件は１つまで
            If itemNumber > 1 Then
                Exit Sub
            End If
            locationPt = New Point

            ' Each row sits 20 pixels below the one before. With itemNumber 1, moveY is 0, so the
            ' input is placed at Y 16.
            If itemNumber = 1 Then
                moveY = 0 'y座標移動相対数
            ElseIf itemNumber = 2 Then
                moveY = 20
            ElseIf itemNumber = 3 Then
                moveY = 40
            ElseIf itemNumber = 4 Then
                moveY = 60
            End If

            ' The cast needs the control named "cmb_appliance_Condition" plus the row number to be
            ' a ComboBox; otherwise the error path runs.
            cmb_condition = CType(grp_appliance.Controls("cmb_appliance_Condition" & itemNumber), ComboBox)
            '条件ComboBoxもクリアする
            cmb_condition.Items.Clear()
            '工事名・品番・メーカー選択時
            If selectindex = 0 Or selectindex = 4 Or selectindex = 2 Then
                cmb_condition.Items.Add("を含む")
                cmb_condition.Items.Add("を含まない")
                cmb_condition.Items.Add("に等しい")
                cmb_condition.Items.Add("に等しくない")
                cmb_condition.Items.Add("で始まる")
                cmb_condition.Items.Add("で始まらない")
                cmb_condition.Items.Add("で終わる")
                cmb_condition.Items.Add("で終わらない")
                ' Selecting index 0 makes "contains" the default, so a fresh field choice never
                ' has an empty operator.
                cmb_condition.SelectedIndex = 0
                '部位・器具選択時
            ElseIf selectindex = 1 Or selectindex = 3 Then
                ' Part and appliance get only equal and not equal, which are indexes 0 and 1 in
                ' setApplianceCond.
                cmb_condition.Items.Add("に等しい")
                cmb_condition.Items.Add("に等しくない")
                cmb_condition.SelectedIndex = 0
            End If

            '全コントロールの非表示
            setApplianceItemVisible(itemNumber, False)

            '工事名選択時
            If selectindex = 0 Then
                ' Every field input is placed at X 126 on the same row, so the one shown always
                ' occupies the same spot. Its text is cleared so a value typed under another field
                ' choice does not carry over.
                locationPt.X = 126
                '座標の垂直方向調整
                locationPt.Y = 16 + moveY
                grp_appliance.Controls("txt_appliance_construction_name_" & itemNumber).Location = locationPt
                '工事名
                grp_appliance.Controls("txt_appliance_construction_name_" & itemNumber).Text = ""
                grp_appliance.Controls("txt_appliance_construction_name_" & itemNumber).Visible = True
                '部位選択時
            ElseIf selectindex = 1 Then
                locationPt.X = 126
                '座標の垂直方向調整
                locationPt.Y = 16 + moveY
                grp_appliance.Controls("cmb_appliance_part_" & itemNumber).Location = locationPt
                '部位
                grp_appliance.Controls("cmb_appliance_part_" & itemNumber).Text = ""
                grp_appliance.Controls("cmb_appliance_part_" & itemNumber).Visible = True
                'メーカー選択時
            ElseIf selectindex = 2 Then
                locationPt.X = 126
                '座標の垂直方向調整
                locationPt.Y = 16 + moveY
                grp_appliance.Controls("cmb_appliance_maker_" & itemNumber).Location = locationPt
                'メーカー
                grp_appliance.Controls("cmb_appliance_maker_" & itemNumber).Text = ""
                grp_appliance.Controls("cmb_appliance_maker_" & itemNumber).Visible = True
                '器具選択時
            ElseIf selectindex = 3 Then
                locationPt.X = 126
                '座標の垂直方向調整
                locationPt.Y = 16 + moveY
                grp_appliance.Controls("cmb_appliance_appliance_" & itemNumber).Location = locationPt
                '器具
                grp_appliance.Controls("cmb_appliance_appliance_" & itemNumber).Text = ""
                grp_appliance.Controls("cmb_appliance_appliance_" & itemNumber).Visible = True
                '品番選択時
            ElseIf selectindex = 4 Then
                locationPt.X = 126
                '座標の垂直方向調整
                locationPt.Y = 16 + moveY
                grp_appliance.Controls("txt_appliance_article_num_" & itemNumber).Location = locationPt
                '品番
                grp_appliance.Controls("txt_appliance_article_num_" & itemNumber).Text = ""
                grp_appliance.Controls("txt_appliance_article_num_" & itemNumber).Visible = True
            End If

        Catch ex As Exception
            Log = New clsLog
            Log.outErrLog(ex.Message + vbNewLine + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' 器具を検索する場合にチェックする必須項目
    ''' </summary>
    ''' <param name="itemNumber"></param>
    ''' <param name="selectindex"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function checkAppliance(ByVal itemNumber As Integer, ByVal selectindex As Integer) As String

        Dim errStr As String
        Dim Log As clsLog
        Try
            ' Only the input for the chosen field is checked, so the result holds at most one
            ' message. An empty string means the input is filled, and so does an unknown
            ' selectindex.
            errStr = ""
            '工事名選択時
            If selectindex = 0 Then
                ' Only an exactly empty Text counts as missing; text made of spaces passes.
                If grp_appliance.Controls("txt_appliance_construction_name_" & itemNumber).Text = "" Then
                    errStr = errStr + "工事名が入力されていません。" + vbNewLine
                End If
                '部位選択時
            ElseIf selectindex = 1 Then
                If grp_appliance.Controls("cmb_appliance_part_" & itemNumber).Text = "" Then
                    errStr = errStr + "部位が入力されていません。" + vbNewLine
                End If
                'メーカー選択時
            ElseIf selectindex = 2 Then
                If grp_appliance.Controls("cmb_appliance_maker_" & itemNumber).Text = "" Then
                    errStr = errStr + "メーカーが入力されていません。" + vbNewLine
                End If
                '器具選択時
            ElseIf selectindex = 3 Then
                If grp_appliance.Controls("cmb_appliance_appliance_" & itemNumber).Text = "" Then
                    errStr = errStr + "器具が入力されていません。" + vbNewLine
                End If
                '品番選択時
            ElseIf selectindex = 4 Then
                If grp_appliance.Controls("txt_appliance_article_num_" & itemNumber).Text = "" Then
                    errStr = errStr + "品番が入力されていません。" + vbNewLine
                End If
            End If

            checkAppliance = errStr
        Catch ex As Exception
            Log = New clsLog
            Log.outErrLog(ex.Message + vbNewLine + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Function

    ''' <summary>
    ''' 「使う」チェックボックス押下イベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chk_subcontractor1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_subcontractor1.CheckedChanged
        ' The checkbox turns on or off the field combo, the operator combo and all five inputs
        ' together.
        cmb_subcontractor1.Enabled = chk_subcontractor1.Checked
        cmb_subcontractor_Condition1.Enabled = chk_subcontractor1.Checked
        setSubcontractorItemEnable(1, chk_subcontractor1.Checked)
    End Sub

    ''' <summary>
    ''' 項目名コンボボックス選択変更確定後のイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmb_subcontractor1_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_subcontractor1.SelectedIndexChanged
        ' It handles SelectedIndexChanged, not SelectionChangeCommitted, so it also runs when code
        ' sets SelectedIndex, not only when the user commits a choice.
        setSubcontractoritems(1, cmb_subcontractor1.SelectedIndex)
    End Sub

    ''' <summary>
    ''' 協力業者検索用項目の非表示設定
    ''' </summary>
    ''' <param name="itemNumber"></param>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Private Sub setSubcontractorItemVisible(ByVal itemNumber As Integer, ByVal value As Boolean)

        Try
            '協力業者の条件は１つまで
            If itemNumber > 1 Then
                Exit Sub
            End If
            ' All five subcontractor inputs are shown or hidden together, whatever field is
            ' selected.
            grp_subcontractor.Controls("txt_subcontractor_construction_" & itemNumber).Visible = value
            grp_subcontractor.Controls("cmb_subcontractor_gyousyu_" & itemNumber).Visible = value
            grp_subcontractor.Controls("cmb_subcontractor_trader_" & itemNumber).Visible = value
            grp_subcontractor.Controls("txt_subcontractor_person_" & itemNumber).Visible = value
            grp_subcontractor.Controls("txt_subcontractor_phone_top_" & itemNumber).Visible = value

        Catch ex As Exception
            Dim Log As clsLog = New clsLog
            Log.outErrLog(ex.Message + vbNewLine + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' 協力業者検索用項目の入力可否設定(使うチェックボックス)
    ''' </summary>
    ''' <param name="itemNumber"></param>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Private Sub setSubcontractorItemEnable(ByVal itemNumber As Integer, ByVal value As Boolean)

        Try
            '協力業者の条件は１つまで
            If itemNumber > 1 Then
                Exit Sub
            End If
            ' Enabling follows the same five controls as setSubcontractorItemVisible, so the two
            ' lists must be changed together.
            grp_subcontractor.Controls("txt_subcontractor_construction_" & itemNumber).Enabled = value
            grp_subcontractor.Controls("cmb_subcontractor_gyousyu_" & itemNumber).Enabled = value
            grp_subcontractor.Controls("cmb_subcontractor_trader_" & itemNumber).Enabled = value
            grp_subcontractor.Controls("txt_subcontractor_person_" & itemNumber).Enabled = value
            grp_subcontractor.Controls("txt_subcontractor_phone_top_" & itemNumber).Enabled = value

        Catch ex As Exception
            Dim Log As clsLog = New clsLog
            Log.outErrLog(ex.Message + vbNewLine + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' 協力業者検索の場合の検索条件設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub setSubcontractorCondition()

        Dim inputValue As String
        Dim searchSQL As String
        Dim searchCon As String
        Dim Log As clsLog

        Try
            ' These start empty, so setSubcontractorCond receives empty ByRef values to fill.
            inputValue = ""
            searchSQL = ""
            searchCon = ""
            '検索条件を一つずつ設定する
            If chk_subcontractor1.Checked = True Then
                '条件設定
                setSubcontractorCond(1, cmb_subcontractor1.SelectedIndex, cmb_subcontractor_Condition1.SelectedIndex, inputValue, searchSQL)
                ' The summary is the label 協力業者情報, the field name in 【】, then the value, then the
                ' operator text, ending with a newline.
                searchCon = "協力業者情報：【" & cmb_subcontractor1.Text & "】" & inputValue & cmb_subcontractor_Condition1.Text & vbNewLine
                '同じ条件を繰り返し設定させないためのチェック
                If InStr(Me.txt_SearchCondition.Text, searchCon) = 0 Then
                    'ValidateがEnterキーを押されたときに発生するため最後に設定
                    Me.txt_SearchCondition.Text = Me.txt_SearchCondition.Text & searchCon
                    ' Each SQL fragment goes on its own line, and it is appended in the same step
                    ' as its summary, so the two text boxes stay in step.
                    Me.txt_searchSQL.Text = Me.txt_searchSQL.Text & searchSQL & vbNewLine
                End If
            End If

        Catch ex As Exception
            Log = New clsLog
            Log.outErrLog(ex.Message + vbNewLine + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub


End Class
