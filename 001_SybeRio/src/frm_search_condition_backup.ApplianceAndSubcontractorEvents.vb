' Builds the appliance and subcontractor condition rows of a search form and turns the appliance
' rows into display text and SQL fragments. Each group has four numbered rows, each with an enable
' checkbox, a field combo, a rule combo and per-field input controls found by name with the row
' number appended. When the user picks a field, setApplianceitems refills the rule combo with the
' rules that field allows and shows only that field's input at the row's height.
' setApplianceCondition then walks the checked rows, asks setApplianceCond for an SQL fragment,
' and appends each new condition to txt_SearchCondition and txt_searchSQL. Any exception is
' logged, shown in a dialog, and ends the application through End.
Partial Public Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 器具　条件チェックボックス変更イベント
    ''' </summary>
    ''' <param name="sender">イベント元オブジェクト</param>
    ''' <param name="e">イベントデータ</param>
    ''' <remarks></remarks>
    Private Sub chk_appliance2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_appliance2.CheckedChanged
        'チェックボックスの状態をもとに対象行の項目の使用可・不可を設定する
        cmb_appliance2.Enabled = chk_appliance2.Checked
        ' Unchecking row 2 disables its field combo, its rule combo and all five inputs together,
        ' and setApplianceCondition skips unchecked rows, so a disabled row adds nothing to the
        ' search.
        cmb_appliance_Condition2.Enabled = chk_appliance2.Checked

        '対象項目を使用不可とする
        setApplianceItemEnable(2, chk_appliance2.Checked)

    End Sub

    ''' <summary>
    ''' 器具　条件チェックボックス変更イベント
    ''' </summary>
    ''' <param name="sender">イベント元オブジェクト</param>
    ''' <param name="e">イベントデータ</param>
    ''' <remarks></remarks>
    Private Sub chk_appliance3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_appliance3.CheckedChanged
        'チェックボックスの状態をもとに対象行の項目の使用可・不可を設定する
        cmb_appliance3.Enabled = chk_appliance3.Checked
        ' Same pattern for row 3: the checkbox state is copied to both combos, and
        ' setApplianceItemEnable applies it to the row's five inputs by name.
        cmb_appliance_Condition3.Enabled = chk_appliance3.Checked

        '対象項目を使用不可とする
        setApplianceItemEnable(3, chk_appliance3.Checked)

    End Sub

    ''' <summary>
    ''' 器具　条件チェックボックス変更イベント
    ''' </summary>
    ''' <param name="sender">イベント元オブジェクト</param>
    ''' <param name="e">イベントデータ</param>
    ''' <remarks></remarks>
    Private Sub chk_appliance4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_appliance4.CheckedChanged
        'チェックボックスの状態をもとに対象行の項目の使用可・不可を設定する
        cmb_appliance4.Enabled = chk_appliance4.Checked
        ' Row 4 is the last appliance row; setApplianceItemEnable(4, ...) looks up the controls
        ' whose names end in "_4".
        cmb_appliance_Condition4.Enabled = chk_appliance4.Checked

        '各コントロール行を使用不可とする
        setApplianceItemEnable(4, chk_appliance4.Checked)

    End Sub

    ''' <summary>
    ''' 器具選択条件変更イベント
    ''' </summary>
    ''' <param name="sender">イベント元オブジェクト</param>
    ''' <param name="e">イベントデータ</param>
    ''' <remarks></remarks>
    Private Sub cmb_appliance1_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_appliance1.SelectionChangeCommitted
        ' SelectionChangeCommitted is raised only when the user commits a choice, not when code
        ' sets SelectedIndex, so the rule list and visible input are rebuilt only on a user
        ' selection. The row number passed here picks the row's controls and its vertical offset.
        setApplianceitems(1, Me.cmb_appliance1.SelectedIndex)

    End Sub

    ''' <summary>
    ''' 器具選択条件変更イベント
    ''' </summary>
    ''' <param name="sender">イベント元オブジェクト</param>
    ''' <param name="e">イベントデータ</param>
    ''' <remarks></remarks>
    Private Sub cmb_appliance2_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_appliance2.SelectionChangeCommitted
        setApplianceitems(2, Me.cmb_appliance2.SelectedIndex)

    End Sub

    ''' <summary>
    ''' 器具選択条件変更イベント
    ''' </summary>
    ''' <param name="sender">イベント元オブジェクト</param>
    ''' <param name="e">イベントデータ</param>
    ''' <remarks></remarks>
    Private Sub cmb_appliance3_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_appliance3.SelectionChangeCommitted
        setApplianceitems(3, Me.cmb_appliance3.SelectedIndex)

    End Sub

    ''' <summary>
    ''' 器具選択条件変更イベント
    ''' </summary>
    ''' <param name="sender">イベント元オブジェクト</param>
    ''' <param name="e">イベントデータ</param>
    ''' <remarks></remarks>
    Private Sub cmb_appliance4_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_appliance4.SelectionChangeCommitted
        ' SelectedIndex is -1 when nothing is selected; setApplianceitems then fills no rules and
        ' hides all inputs of row 4.
        setApplianceitems(4, Me.cmb_appliance4.SelectedIndex)

    End Sub

    ''' <summary>
    ''' 指定行の器具項目を非表示にする
    ''' </summary>
    ''' <param name="itemNumber">項目番号</param>
    ''' <param name="value">設定したい値</param>
    ''' <remarks></remarks>
    Private Sub setApplianceItemVisible(ByVal itemNumber As Integer, ByVal value As Boolean)
        ' Controls are looked up by name, so the designer names must follow prefix plus row
        ' number, for example "cmb_appliance_maker_" & 3 gives "cmb_appliance_maker_3". A name
        ' that is not found returns Nothing, and setting Visible on it throws, which lands in the
        ' Catch below.
        Try
            ' All five inputs get the same value; setApplianceitems calls this with False and then
            ' makes the one input for the chosen field visible again.
            Me.grp_appliance.Controls("txt_appliance_construction_name_" & itemNumber).Visible = value
            Me.grp_appliance.Controls("cmb_appliance_part_" & itemNumber).Visible = value
            Me.grp_appliance.Controls("cmb_appliance_maker_" & itemNumber).Visible = value
            Me.grp_appliance.Controls("cmb_appliance_appliance_" & itemNumber).Visible = value
            Me.grp_appliance.Controls("txt_appliance_article_num_" & itemNumber).Visible = value

        Catch ex As Exception
            'エラーログ出力
            Call New clsLog().outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            'エラーが発生しました。エラーNo.{0} （システム管理者へ連絡）
            Call mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))    'エラーダイアログ
            End
        End Try

    End Sub

    ''' <summary>
    ''' 指定行の器具項目を使用不可にする
    ''' </summary>
    ''' <param name="itemNumber">項目番号</param>
    ''' <param name="value">設定したい値</param>
    ''' <remarks></remarks>
    Private Sub setApplianceItemEnable(ByVal itemNumber As Integer, ByVal value As Boolean)
        Try
            ' Uses the same name pattern as setApplianceItemVisible; enabling all five at once is
            ' harmless because only one of them is visible at a time.
            Me.grp_appliance.Controls("txt_appliance_construction_name_" & itemNumber).Enabled = value
            Me.grp_appliance.Controls("cmb_appliance_part_" & itemNumber).Enabled = value
            Me.grp_appliance.Controls("cmb_appliance_maker_" & itemNumber).Enabled = value
            Me.grp_appliance.Controls("cmb_appliance_appliance_" & itemNumber).Enabled = value
            Me.grp_appliance.Controls("txt_appliance_article_num_" & itemNumber).Enabled = value

        Catch ex As Exception
            'エラーログ出力
            Call New clsLog().outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            'エラーが発生しました。エラーNo.{0} （システム管理者へ連絡）
            Call mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))    'エラーダイアログ
            End
        End Try

    End Sub

    ''' <summary>
    ''' 商品ステータスと商品数のチェック（CheckBoxのチェック状態による検索条件該当有無チェック）
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub setApplianceCondition()

        ' Shared by all four rows below. setApplianceCond empties this and searchSQL first and
        ' fills them only when selectindex and conditionindex match a branch, so a row with no
        ' selection leaves them empty.
        Dim inValue As String = "" '実際に入力された値（商品選択条件によって異なる）

        ' Reused for each row; setApplianceCond overwrites it before it is read.
        Dim searchSQL As String = "" '検索条件
        ' Display line for the current row, rebuilt per row and used both as text to append and as
        ' the key for the duplicate check.
        Dim searchCondition As String = "" '検索条件

        ' The four row blocks below are identical apart from the row number; a change to one
        ' should be made to all four.
        Try

            'CheckBoxがチェックされているレコードのみの処理
            If chk_appliance1.Checked Then
                'セット内容は以下の通り
                '　1：inValue・・・実際に入力された値
                '　2：searchSQL・・・実際に検索を行うためのSQL文
                setApplianceCond(1, cmb_appliance1.SelectedIndex, cmb_appliance_Condition1.SelectedIndex, inValue, searchSQL)
                ' Example: with field combo text A, entered value V and rule text R, the line is
                ' "器具情報：" followed by A, V, R and a line break.
                searchCondition = "器具情報：" & Me.cmb_appliance1.Text & inValue & Me.cmb_appliance_Condition1.Text & vbCrLf
                '検索条件が既にセットされている場合は、セットしない
                If InStr(txt_SearchCondition.Text, searchCondition) = 0 Then
                    '検索条件のセット
                    txt_SearchCondition.Text = txt_SearchCondition.Text & searchCondition
                    ' The SQL fragment is appended only when its display line is new, so calling
                    ' this again with the same rows adds no second copy of the fragment to
                    ' txt_searchSQL.
                    txt_searchSQL.Text = txt_searchSQL.Text & searchSQL & vbCrLf
                End If

            End If
            ' Each row is checked independently; rows 1 and 3 can be active while 2 and 4 are not.
            If chk_appliance2.Checked Then
                'セット内容は以下の通り
                '　1：inValue・・・実際に入力された値
                '　2：searchSQL・・・実際に検索を行うためのSQL文
                setAppliancecond(2, cmb_appliance2.SelectedIndex, cmb_appliance_Condition2.SelectedIndex, inValue, searchSQL)
                searchCondition = "器具情報：" & Me.cmb_appliance2.Text & inValue & Me.cmb_appliance_Condition2.Text & vbCrLf
                '検索条件が既にセットされている場合は、セットしない
                If InStr(txt_SearchCondition.Text, searchCondition) = 0 Then
                    '検索条件のセット
                    txt_SearchCondition.Text = txt_SearchCondition.Text & searchCondition
                    txt_searchSQL.Text = txt_searchSQL.Text & searchSQL & vbCrLf
                End If

            End If
            If chk_appliance3.Checked Then
                'セット内容は以下の通り
                '　1：inValue・・・実際に入力された値
                '　2：searchSQL・・・実際に検索を行うためのSQL文
                setAppliancecond(3, cmb_appliance3.SelectedIndex, cmb_appliance_Condition3.SelectedIndex, inValue, searchSQL)
                searchCondition = "器具情報：" & Me.cmb_appliance3.Text & inValue & Me.cmb_appliance_Condition3.Text & vbCrLf
                '検索条件が既にセットされている場合は、セットしない
                If InStr(txt_SearchCondition.Text, searchCondition) = 0 Then
                    '検索条件のセット
                    txt_SearchCondition.Text = txt_SearchCondition.Text & searchCondition
                    txt_searchSQL.Text = txt_searchSQL.Text & searchSQL & vbCrLf
                End If

            End If
            If chk_appliance4.Checked Then
                'セット内容は以下の通り
                '　1：inValue・・・実際に入力された値
                '　2：searchSQL・・・実際に検索を行うためのSQL文
                setAppliancecond(4, cmb_appliance4.SelectedIndex, cmb_appliance_Condition4.SelectedIndex, inValue, searchSQL)
                searchCondition = "器具情報：" & Me.cmb_appliance4.Text & inValue & Me.cmb_appliance_Condition4.Text & vbCrLf
                '検索条件が既にセットされている場合は、セットしない
                If InStr(txt_SearchCondition.Text, searchCondition) = 0 Then
                    '検索条件のセット
                    txt_SearchCondition.Text = txt_SearchCondition.Text & searchCondition
                    txt_searchSQL.Text = txt_searchSQL.Text & searchSQL & vbCrLf
                End If

            End If

        Catch ex As Exception
            'エラーログ出力
            Call New clsLog().outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            'エラーが発生しました。エラーNo.{0} （システム管理者へ連絡）
            Call mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))    'エラーダイアログ
            End
        End Try

    End Sub

    ''' <summary>
    ''' 器具による検索条件の取得、および器具会検索SQLの作成
    ''' </summary>
    ''' <param name="itemNumber">項目番号</param>
    ''' <param name="selectindex">項目選択条件（工事名などどの項目に対して検索を行うかを選択）</param>
    ''' <param name="conditionindex">検索条件（～にたいして、～である　等の検索条件）</param>
    ''' <param name="inputValue">テキストボックスまたはコンボボックスに入力（選択）された実際の条件（商品名が～である　といった場合の『商品』などの文字列）</param>
    ''' <param name="searchSQL">検索条件により実際に作成された検索SQL文字列</param>
    ''' <returns>検索条件</returns>
    ''' <remarks></remarks>
    Private Function setApplianceCond(ByVal itemNumber As Integer, ByVal selectindex As Integer, ByVal conditionindex As String, ByRef inputValue As String, ByRef searchSQL As String) As String

        ' Nothing assigns this variable below, so the function returns an empty string; the
        ' results come back through the ByRef inputValue and searchSQL.
        Dim condition As String = ""

        Try
            ' Both outputs are cleared first, so a field index outside 0–4 or an unmatched rule
            ' index returns them empty rather than holding the previous row's values.
            inputValue = ""
            searchSQL = ""
            ' Field indexes 0 to 4 mean construction name, part, maker, appliance and article
            ' number; setApplianceitems and checkAppliance use the same numbering. Every fragment
            ' begins with " AND " so it can be appended to an existing WHERE clause, and LIKE
            ' patterns declare # as the escape character, which escapeStrForLikeSearch must use
            ' for its escapes.
            If selectindex = 0 Then
                inputValue = Me.grp_appliance.Controls("txt_appliance_construction_name_" & itemNumber).Text

                ' conditionindex is declared as String but receives a SelectedIndex. Each =
                ' comparison converts it back to a number, so the -1 from an empty rule combo
                ' matches no branch and leaves searchSQL empty.
                If conditionindex = 0 Then
                    'を含む
                    searchSQL = " AND est.CONSTRUCTION_NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    'を含まない
                    searchSQL = " AND est.CONSTRUCTION_NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    '　である
                    searchSQL = " AND est.CONSTRUCTION_NAME = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    '　でない
                    searchSQL = " AND est.CONSTRUCTION_NAME <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    '　で始まる
                    searchSQL = " AND est.CONSTRUCTION_NAME LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    '　で始まらない
                    searchSQL = " AND est.CONSTRUCTION_NAME NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    '　で終わる
                    searchSQL = " AND est.CONSTRUCTION_NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    '　で終わらない
                    searchSQL = " AND est.CONSTRUCTION_NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If

            ElseIf selectindex = 1 Then
                ' Part reads from a combo's Text, so typed text is used as well as a selected
                ' item.
                inputValue = Me.grp_appliance.Controls("cmb_appliance_part_" & itemNumber).Text

                ' Part allows only equality and inequality, matching the two rules
                ' setApplianceitems lists for field 1: index 0 is "である", index 1 is "でない".
                If conditionindex = 0 Then
                    'である
                    searchSQL = " AND app.PART = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    'でない
                    searchSQL = " AND app.PART <> '" & escapeStr(inputValue) & "'"
                End If

            ElseIf selectindex = 2 Then
                inputValue = Me.grp_appliance.Controls("cmb_appliance_maker_" & itemNumber).Text

                ' Example: rule 4 with escaped text AB produces " AND app.MAKER LIKE 'AB%' ESCAPE
                ' '#'", and rule 7 produces " AND app.MAKER NOT LIKE '%AB' ESCAPE '#'".
                If conditionindex = 0 Then
                    'を含む
                    searchSQL = " AND app.MAKER LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    'を含まない
                    searchSQL = " AND app.MAKER NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    '　である
                    searchSQL = " AND app.MAKER = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    '　でない
                    searchSQL = " AND app.MAKER <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    '　で始まる
                    searchSQL = " AND app.MAKER LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    '　で始まらない
                    searchSQL = " AND app.MAKER NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    '　で終わる
                    searchSQL = " AND app.MAKER LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    '　で終わらない
                    searchSQL = " AND app.MAKER NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If

            ElseIf selectindex = 3 Then
                inputValue = Me.grp_appliance.Controls("cmb_appliance_appliance_" & itemNumber).Text

                ' Appliance also has only the two equality rules, in the order setApplianceitems
                ' adds them for field 3.
                If conditionindex = 0 Then
                    'である
                    searchSQL = " AND app.APPLIANCE = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    'でない
                    searchSQL = " AND app.APPLIANCE <> '" & escapeStr(inputValue) & "'"
                End If

            ElseIf selectindex = 4 Then
                inputValue = Me.grp_appliance.Controls("txt_appliance_article_num_" & itemNumber).Text

                ' Article number uses all eight rules, in the same index order as construction
                ' name and maker.
                If conditionindex = 0 Then
                    'を含む
                    searchSQL = " AND app.ARTICLE_NUM LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    'を含まない
                    searchSQL = " AND app.ARTICLE_NUM NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    '　である
                    searchSQL = " AND app.ARTICLE_NUM = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    '　でない
                    searchSQL = " AND app.ARTICLE_NUM <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    '　で始まる
                    searchSQL = " AND app.ARTICLE_NUM LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    '　で始まらない
                    searchSQL = " AND app.ARTICLE_NUM NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    '　で終わる
                    searchSQL = " AND app.ARTICLE_NUM LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    '　で終わらない
                    searchSQL = " AND app.ARTICLE_NUM NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If

            End If

            ' Reached only when no exception occurred; the Catch ends the application instead of
            ' returning.
            setApplianceCond = condition

        Catch ex As Exception
            'エラーログ出力
            Call New clsLog().outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            'エラーが発生しました。エラーNo.{0} （システム管理者へ連絡）
            Call mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))    'エラーダイアログ
            End
        End Try

    End Function

    ''' <summary>
    ''' 器具検索条件変更時の器具項目の設定
    ''' </summary>
    ''' <param name="itemNumber">項目番号</param>
    ''' <param name="selectindex">項目選択条件（工事名などどの項目に対して検索を行うかを選択）</param>
    ''' <remarks></remarks>
    Private Sub setApplianceitems(ByVal itemNumber As Integer, ByVal selectindex As Integer)
        ' Rule combo of the row, looked up by name and refilled each time the field changes.
        Dim condition As ComboBox
        Const first As Integer = 0
        ' Vertical offsets of 20 per row: rows 1 to 4 sit at 0, 20, 40 and 60 below the group's
        ' first row.
        Const second As Integer = 20
        Const third As Integer = 40
        Const fourth As Integer = 60

        ' Stays 0 for a row number outside 1–4, but the name lookups below then return Nothing and
        ' the Catch is reached.
        Dim firstTop As Integer

        Dim location As System.Drawing.Point = New System.Drawing.Point

        Try

            ' Example: row 3 gives firstTop = 40, so the shown input is placed at Y = 16 + 40 =
            ' 56.
            If itemNumber = 1 Then
                firstTop = first
            ElseIf itemNumber = 2 Then
                firstTop = second
            ElseIf itemNumber = 3 Then
                firstTop = third
            ElseIf itemNumber = 4 Then
                firstTop = fourth
            End If

            ' The rule combo name has no underscore before the number
            ' ("cmb_appliance_Condition3"), unlike the input control names.
            condition = Me.grp_appliance.Controls("cmb_appliance_Condition" & itemNumber)
            ' Clearing first stops rules from an earlier field from piling up when the user
            ' switches fields.
            condition.Items.Clear()

            ' The order of these adds sets each rule's index, and setApplianceCond maps the
            ' indexes 0 to 7 to SQL in exactly this order, so adding, removing or reordering a
            ' rule here needs the same change there.
            If selectindex = 0 Or selectindex = 4 Or selectindex = 2 Then
                condition.Items.Add("を含む")
                condition.Items.Add("を含まない")
                condition.Items.Add("である")
                condition.Items.Add("でない")
                condition.Items.Add("で始まる")
                condition.Items.Add("で始まらない")
                condition.Items.Add("で終わる")
                condition.Items.Add("で終わらない")
                ' Preselecting the first rule means a row with a chosen field always has a rule
                ' index that setApplianceCond matches.
                condition.SelectedIndex = 0
            ElseIf selectindex = 1 Or selectindex = 3 Then
                ' Fields 1 and 3 offer only these two rules, as indexes 0 and 1.
                condition.Items.Add("である")
                condition.Items.Add("でない")
                condition.SelectedIndex = 0
            End If


            ' All five inputs are hidden first, so after this block at most one input per row is
            ' visible; a field index of -1 leaves all of them hidden.
            Call setApplianceItemVisible(itemNumber, False)

            If selectindex = 0 Then
                ' Every input is moved to the same spot, X = 126 and Y = 16 + firstTop, so
                ' whichever one is shown sits in the same place on the row.
                location.X = 126
                location.Y = 16 + firstTop
                grp_appliance.Controls("txt_appliance_construction_name_" & itemNumber).Location = location
                ' The value is cleared when the field is chosen, so text typed for an earlier
                ' field is not carried into the new one.
                grp_appliance.Controls("txt_appliance_construction_name_" & itemNumber).Text = ""
                grp_appliance.Controls("txt_appliance_construction_name_" & itemNumber).Visible = True
            ElseIf selectindex = 1 Then
                location.X = 126
                location.Y = 16 + firstTop
                grp_appliance.Controls("cmb_appliance_part_" & itemNumber).Location = location
                grp_appliance.Controls("cmb_appliance_part_" & itemNumber).Text = ""
                grp_appliance.Controls("cmb_appliance_part_" & itemNumber).Visible = True
            ElseIf selectindex = 2 Then
                location.X = 126
                location.Y = 16 + firstTop
                grp_appliance.Controls("cmb_appliance_maker_" & itemNumber).Location = location
                grp_appliance.Controls("cmb_appliance_maker_" & itemNumber).Text = ""
                grp_appliance.Controls("cmb_appliance_maker_" & itemNumber).Visible = True
            ElseIf selectindex = 3 Then
                location.X = 126
                location.Y = 16 + firstTop
                grp_appliance.Controls("cmb_appliance_appliance_" & itemNumber).Location = location
                grp_appliance.Controls("cmb_appliance_appliance_" & itemNumber).Text = ""
                grp_appliance.Controls("cmb_appliance_appliance_" & itemNumber).Visible = True
            ElseIf selectindex = 4 Then
                location.X = 126
                location.Y = 16 + firstTop
                grp_appliance.Controls("txt_appliance_article_num_" & itemNumber).Location = location
                grp_appliance.Controls("txt_appliance_article_num_" & itemNumber).Text = ""
                grp_appliance.Controls("txt_appliance_article_num_" & itemNumber).Visible = True
            End If

        Catch ex As Exception
            'エラーログ出力
            Call New clsLog().outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            'エラーが発生しました。エラーNo.{0} （システム管理者へ連絡）
            Call mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))    'エラーダイアログ
            End
        End Try
    End Sub

    ''' <summary>
    ''' 器具項目チェック
    ''' </summary>
    ''' <param name="itemNumber">項目番号</param>
    ''' <param name="selectindex">項目選択条件（工事名などどの項目に対して検索を行うかを選択）</param>
    ''' <returns>チェック結果文字列</returns>
    ''' <remarks></remarks>
    Private Function checkAppliance(ByVal itemNumber As Integer, ByVal selectindex As Integer) As String
        ' Collects the message for the row; stays empty when the chosen field has a value.
        Dim condition As String = ""

        Try
            ' Only the input of the chosen field is checked, since the others are hidden; a field
            ' index outside 0–4 checks nothing and returns an empty string.
            If selectindex = 0 Then

                ' Only a fully empty Text fails; text made only of spaces passes this check.
                If Me.grp_appliance.Controls("txt_appliance_construction_name_" & itemNumber).Text = "" Then
                    condition &= "工事名が入力されていません。" & vbCrLf
                End If
            ElseIf selectindex = 1 Then

                If Me.grp_appliance.Controls("cmb_appliance_part_" & itemNumber).Text = "" Then
                    condition &= "部位が入力されていません。" & vbCrLf
                End If
            ElseIf selectindex = 2 Then

                If Me.grp_appliance.Controls("cmb_appliance_maker_" & itemNumber).Text = "" Then
                    condition &= "メーカーが入力されていません。" & vbCrLf
                End If
            ElseIf selectindex = 3 Then

                If Me.grp_appliance.Controls("cmb_appliance_appliance_" & itemNumber).Text = "" Then
                    condition &= "器具が入力されていません。" & vbCrLf
                End If
            ElseIf selectindex = 4 Then

                If Me.grp_appliance.Controls("txt_appliance_article_num_" & itemNumber).Text = "" Then
                    condition &= "品番が入力されていません。" & vbCrLf
                End If
            End If

            ' A non-empty result holds one message line ending in a line break, so results from
            ' several rows can be joined directly.
            checkAppliance = condition

        Catch ex As Exception
            'エラーログ出力
            Call New clsLog().outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            'エラーが発生しました。エラーNo.{0} （システム管理者へ連絡）
            Call mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))    'エラーダイアログ
            End
        End Try

    End Function

#Region "下請事業者グループ"


    ''' <summary>
    ''' 下請事業者　条件チェックボックス変更イベント
    ''' </summary>
    ''' <param name="sender">イベント元オブジェクト</param>
    ''' <param name="e">イベントデータ</param>
    ''' <remarks></remarks>
    Private Sub chk_subcontractor1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_subcontractor1.CheckedChanged
        'チェックボックスの状態をもとに対象行の項目の使用可・不可を設定する
        cmb_subcontractor1.Enabled = chk_subcontractor1.Checked
        ' Subcontractor rows follow the same enable rule as appliance rows, with
        ' setSubcontractorItemEnable setting the row's inputs.
        cmb_subcontractor_Condition1.Enabled = chk_subcontractor1.Checked

        '対象項目を使用不可とする
        setSubcontractorItemEnable(1, chk_subcontractor1.Checked)

    End Sub

    ''' <summary>
    ''' 下請事業者　条件チェックボックス変更イベント
    ''' </summary>
    ''' <param name="sender">イベント元オブジェクト</param>
    ''' <param name="e">イベントデータ</param>
    ''' <remarks></remarks>
    Private Sub chk_subcontractor2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_subcontractor2.CheckedChanged
        'チェックボックスの状態をもとに対象行の項目の使用可・不可を設定する
        cmb_subcontractor2.Enabled = chk_subcontractor2.Checked
        cmb_subcontractor_Condition2.Enabled = chk_subcontractor2.Checked

        '対象項目を使用不可とする
        setSubcontractorItemEnable(2, chk_subcontractor2.Checked)

    End Sub

    ''' <summary>
    ''' 下請事業者　条件チェックボックス変更イベント
    ''' </summary>
    ''' <param name="sender">イベント元オブジェクト</param>
    ''' <param name="e">イベントデータ</param>
    ''' <remarks></remarks>
    Private Sub chk_subcontractor3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_subcontractor3.CheckedChanged
        'チェックボックスの状態をもとに対象行の項目の使用可・不可を設定する
        cmb_subcontractor3.Enabled = chk_subcontractor3.Checked
        cmb_subcontractor_Condition3.Enabled = chk_subcontractor3.Checked

        '対象項目を使用不可とする
        setSubcontractorItemEnable(3, chk_subcontractor3.Checked)

    End Sub

    ''' <summary>
    ''' 下請事業者　条件チェックボックス変更イベント
    ''' </summary>
    ''' <param name="sender">イベント元オブジェクト</param>
    ''' <param name="e">イベントデータ</param>
    ''' <remarks></remarks>
    Private Sub chk_subcontractor4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_subcontractor4.CheckedChanged
        'チェックボックスの状態をもとに対象行の項目の使用可・不可を設定する
        cmb_subcontractor4.Enabled = chk_subcontractor4.Checked
        cmb_subcontractor_Condition4.Enabled = chk_subcontractor4.Checked

        '各コントロール行を使用不可にする
        setSubcontractorItemEnable(4, chk_subcontractor4.Checked)

    End Sub

    ''' <summary>
    ''' 下請事業者選択条件変更イベント
    ''' </summary>
    ''' <param name="sender">イベント元オブジェクト</param>
    ''' <param name="e">イベントデータ</param>
    ''' <remarks></remarks>
    Private Sub cmb_subcontractor1_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_subcontractor1.SelectedIndexChanged
        ' Unlike the appliance combos, these handlers are attached to SelectedIndexChanged, which
        ' also fires when code changes SelectedIndex, so setting a subcontractor field combo in
        ' code rebuilds its row too.
        setSubcontractoritems(1, Me.cmb_subcontractor1.SelectedIndex)

    End Sub

    ''' <summary>
    ''' 下請事業者選択条件変更イベント
    ''' </summary>
    ''' <param name="sender">イベント元オブジェクト</param>
    ''' <param name="e">イベントデータ</param>
    ''' <remarks></remarks>
    Private Sub cmb_subcontractor2_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_subcontractor2.SelectedIndexChanged
        setSubcontractoritems(2, Me.cmb_subcontractor2.SelectedIndex)

    End Sub

    ''' <summary>
    ''' 下請事業者選択条件変更イベント
    ''' </summary>
    ''' <param name="sender">イベント元オブジェクト</param>
    ''' <param name="e">イベントデータ</param>
    ''' <remarks></remarks>
    Private Sub cmb_subcontractor3_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_subcontractor3.SelectedIndexChanged
        setSubcontractoritems(3, Me.cmb_subcontractor3.SelectedIndex)

    End Sub

    ''' <summary>
    ''' 下請事業者選択条件変更イベント
    ''' </summary>
    ''' <param name="sender">イベント元オブジェクト</param>
    ''' <param name="e">イベントデータ</param>
    ''' <remarks></remarks>
    Private Sub cmb_subcontractor4_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_subcontractor4.SelectedIndexChanged
        setSubcontractoritems(4, Me.cmb_subcontractor4.SelectedIndex)

    End Sub

    ''' <summary>
    ''' 指定行の下請事業者項目を非表示にする
    ''' </summary>
    ''' <param name="itemNumber">項目番号</param>
    ''' <param name="value">設定したい値</param>
    ''' <remarks></remarks>
    Private Sub setSubcontractorItemVisible(ByVal itemNumber As Integer, ByVal value As Boolean)
        ' Same name-lookup pattern as setApplianceItemVisible, over the grp_subcontractor group's
        ' controls.
        Try
            Me.grp_subcontractor.Controls("txt_subcontractor_construction_" & itemNumber).Visible = value
            Me.grp_subcontractor.Controls("cmb_subcontractor_gyousyu_" & itemNumber).Visible = value
            Me.grp_subcontractor.Controls("cmb_subcontractor_trader_" & itemNumber).Visible = value
            Me.grp_subcontractor.Controls("txt_subcontractor_person_" & itemNumber).Visible = value
            ' The phone number is split over three text boxes with a label after the first and
            ' second, so all five controls are hidden or shown together to keep the number's parts
            ' in step.
            Me.grp_subcontractor.Controls("txt_subcontractor_phone_top_" & itemNumber).Visible = value
            Me.grp_subcontractor.Controls("lbl_subcontractor_phone_top_" & itemNumber).Visible = value
            Me.grp_subcontractor.Controls("txt_subcontractor_phone_middle_" & itemNumber).Visible = value
            Me.grp_subcontractor.Controls("lbl_subcontractor_phone_middle_" & itemNumber).Visible = value
            Me.grp_subcontractor.Controls("txt_subcontractor_phone_bottom_" & itemNumber).Visible = value

        Catch ex As Exception
            'エラーログ出力
            Call New clsLog().outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            'エラーが発生しました。エラーNo.{0} （システム管理者へ連絡）
            Call mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))    'エラーダイアログ
            End
        End Try

    End Sub

#End Region
End Class
