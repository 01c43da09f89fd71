Partial Public Class frm_search_condition
    Inherits System.Windows.Forms.Form

    '顧客コードリスト
    '検索履歴SQLリスト
    'Not条件フラグ

    ''' <summary>
    ''' 検索条件取得処理
    ''' </summary>
    ''' <param name="year">西暦年</param>
    ''' <param name="month">西暦月</param>
    ''' <param name="day">西暦日</param>
    ''' <returns>0: なし 1: 年検索 2: 月検索 3: 日検索 4: 年月検索 5: 月日検索 6: 年月日検索</returns>
    Private Function getSearchType(ByVal year As String, ByVal month As String, ByVal day As String, ByRef input_value As String) As Integer
        ' The combinations are tested before the single parts, so year plus month wins over year
        ' alone; for example "2020","3","" returns 4 with input_value "2020/3". Year and day
        ' without a month match no branch and fall to Else, returning 0 just like all-empty, and
        ' on every 0 result input_value is left as the caller passed it.
        If year <> "" And month <> "" And day <> "" Then
            input_value = year & "/" & month & "/" & day
            Return 6
        ElseIf year <> "" And month <> "" Then
            input_value = year & "/" & month
            Return 4
        ElseIf month <> "" And day <> "" Then
            input_value = month & "/" & day
            Return 5
        ElseIf year = "" And month = "" And day = "" Then
            Return 0
        ElseIf month = "" And day = "" Then
            input_value = year
            Return 1
        ElseIf year = "" And day = "" Then
            input_value = month
            Return 2
        ElseIf year = "" And month = "" Then
            input_value = day
            Return 3
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' 1件も該当顧客がいなかったら、メッセージを出し処理を抜ける。
    ''' 検索画面に飛んで、検索処理を行う。
    ''' </summary>
    Private Sub btn_to_view_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_to_view.Click
        ' Shows the accumulated customer IDs on the customer search form. It does nothing while
        ' mCustomerIdList is empty, then fills that form from the ID list and optionally saves the
        ' condition set. Any exception is logged with its stack trace and shown as error 90001,
        ' and End then terminates the whole application rather than returning to this form.
        Try
            '1件も該当顧客がいなかったら、メッセージを出し処理を抜ける。
            If mCustomerIdList.Count = 0 Then
                ErrMsgDialog("条件に該当する顧客はありません。")
                Exit Sub
            End If
            '検索画面に飛んで、検索処理を行う。
            Dim mf As MainWindow = Me.MdiParent
            ' The search form is brought up and its previous list cleared before the new result is
            ' bound, so rows and totals from an earlier search are not left on screen.
            mf.Event_顧客の一発検索フォーム()
            clearSearchList(mf)
            mf.frmCustomerSearch.dg_search.Refresh()
            mf.frmCustomerSearch.lbl_total.Text = ""
            ' lsql is passed in empty and then copied to lbl_searchSQL, so any SQL text the search
            ' writes back into it is what the label shows.
            Dim lsql As String = ""
            Dim ds As DataSet = SearchCustomerByCustomerIdList(mCustomerIdList, lsql)
            mf.frmCustomerSearch.lbl_searchSQL.Text = lsql
            '検索条件の保存（frm_condition_regist）に渡す条件と保存ボタン
            mf.frmCustomerSearch.lbl_SearchCondition.Text = txt_SearchCondition.Text
            mf.frmCustomerSearch.btn_condition_regist.Enabled = True
            mf.frmCustomerSearch.dg_search.AutoGenerateColumns = False
            ' AutoGenerateColumns is turned off first so only the columns defined on dg_search
            ' appear; binding and the count label are set only when the search returned a table.
            If ds.Tables.Count > 0 Then
                mf.frmCustomerSearch.dg_search.DataSource = ds.Tables(0)
                mf.frmCustomerSearch.lbl_search_num.Text = ds.Tables(0).Rows.Count
            End If
            ' The output and update buttons follow the row count, so an empty result leaves CSV,
            ' printing, checking, rank, attribute and label actions disabled.
            If ds.Tables(0).Rows.Count > 0 Then
                mf.frmCustomerSearch.btn_csv.Enabled = True
                mf.frmCustomerSearch.btn_print.Enabled = True
                mf.frmCustomerSearch.btn_check.Enabled = True
                mf.frmCustomerSearch.btn_uncheck.Enabled = True
                mf.frmCustomerSearch.btn_label_print.Enabled = True
                mf.frmCustomerSearch.btn_upd_rank.Enabled = True
                mf.frmCustomerSearch.btn_upd_attribute.Enabled = True
                mf.frmCustomerSearch.btn_intr_csv.Enabled = True
            Else
                mf.frmCustomerSearch.btn_csv.Enabled = False
                mf.frmCustomerSearch.btn_print.Enabled = False
                mf.frmCustomerSearch.btn_check.Enabled = False
                mf.frmCustomerSearch.btn_uncheck.Enabled = False
                mf.frmCustomerSearch.btn_label_print.Enabled = False
                mf.frmCustomerSearch.btn_upd_rank.Enabled = False
                mf.frmCustomerSearch.btn_upd_attribute.Enabled = False
                mf.frmCustomerSearch.btn_intr_csv.Enabled = False
            End If
            '名刺のリンクから来たものではない事を示す
            mf.frmCustomerInfo.search_type = 0

            Dim srh_str As String = ""
            ' mSearchMode 1 pairs with "match all conditions" and 2 with "match any condition";
            ' dg_history_CellContentClick uses the same values to narrow or widen mCustomerIdList.
            If mSearchMode = 1 Then
                srh_str = "すべての条件を満たして検索"
            ElseIf mSearchMode = 2 Then
                srh_str = "いずれかの条件を満たして検索"
            End If
            mf.frmCustomerSearch.lbl_SearchString.Text = txt_SearchCondition.Text

            '検索条件を登録する。
            If chk_reg_condition.Checked = True Then
                ' The three lists are parallel: each history search click adds exactly one entry
                ' to each, so index n in the SQL, Japanese and negation lists describes the same
                ' condition.
                InsertNewSearchCondition(LOGIN_ID, mSearchConditionListEn, mSearchConditionListJp, mSearchConditionNoList)
            End If

        Catch ex As Exception
            ' Same handling as the other handlers here: log, show error 90001, then End stops the
            ' application.
            Dim l As New clsLog
            l.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub btn_delete_his_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delete_his.Click
        ' Deletes the user's whole search history; passing empty search number and sub-number
        ' differs from the single-row delete in dg_history_CellContentClick, which passes the
        ' row's own numbers. The grid is reloaded only when the user confirms with OK.
        Dim res As MsgBoxResult
        res = MsgBox("一度削除した検索履歴は元に戻すことはできません。" & vbNewLine & "よろしいですか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation, "検索履歴削除確認")
        If res = MsgBoxResult.Ok Then
            DeleteSearchHistory(LOGIN_ID, "", "")
            SetSearchHistory()
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' 検索履歴セット
    ''' </summary>
    Private Sub SetSearchHistory()

        Try
            ' Loads LOGIN_ID's history into dg_history; with AutoGenerateColumns off only the
            ' designer columns show, and if no table comes back the previous DataSource stays
            ' bound.
            Dim ds As DataSet = GetSearchHistory(LOGIN_ID)
            dg_history.AutoGenerateColumns = False
            If ds.Tables.Count > 0 Then
                dg_history.DataSource = ds.Tables(0)
            End If
        Catch ex As Exception
            Dim l As New clsLog
            l.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub dg_history_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles dg_history.DataBindingComplete
        ' Shades rows by the parity of col_search_no so rows sharing a search number get the same
        ' colour and consecutive numbers alternate; for example 4 Mod 2 = 0 gives (255,230,180)
        ' and 5 gives (255,255,215). Odd rows set only BackColor, so when selected they show the
        ' grid's default selection colour.
        Dim row_cnt As Integer = dg_history.Rows.Count
        For i As Integer = 0 To row_cnt - 1 Step 1
            If CInt(dg_history.Rows(i).Cells("col_search_no").Value) Mod 2 = 0 Then
                dg_history.Rows(i).Cells("col_search_condition_jp").Style.BackColor = Color.FromArgb(255, 230, 180)
                dg_history.Rows(i).Cells("col_search_condition_jp").Style.SelectionBackColor = Color.FromArgb(255, 230, 180)
                dg_history.Rows(i).Cells("col_save_date_time").Style.BackColor = Color.FromArgb(255, 230, 180)
                dg_history.Rows(i).Cells("col_save_date_time").Style.SelectionBackColor = Color.FromArgb(255, 230, 180)
            Else
                dg_history.Rows(i).Cells("col_search_condition_jp").Style.BackColor = Color.FromArgb(255, 255, 215)
                dg_history.Rows(i).Cells("col_save_date_time").Style.BackColor = Color.FromArgb(255, 255, 215)
            End If
        Next
    End Sub

    Private Sub dg_history_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_history.CellContentClick
        Try
            ' Handles the two button columns, col_search and col_delete; RowIndex >= 0 ignores
            ' clicks on the header row.
            If dg_history.Columns(e.ColumnIndex).Name = "col_search" And e.RowIndex >= 0 Then
                '検索種類が選択されていない場合、メッセージ表示
                If mSearchMode = 0 Then
                    ErrMsgDialog_2("「検索」ボタンは、［1］の検索方法を選択してからクリックするようにしてください。")
                    Exit Sub
                End If
                If mSearchMode = 1 Or mSearchMode = 2 Then
                    Dim sqlStr_en As String = dg_history.Rows(e.RowIndex).Cells("col_search_condition_en").Value
                    ' Line feeds are stripped so the condition occupies one line of
                    ' txt_SearchCondition. The duplicate test is a substring match, so a condition
                    ' whose text appears anywhere inside the box is also refused.
                    Dim sqlStr_jp As String = Replace(dg_history.Rows(e.RowIndex).Cells("col_search_condition_jp").Value, vbLf, "")
                    If txt_SearchCondition.Text.IndexOf(sqlStr_jp) > -1 Then
                        ErrMsgDialog_2("同じ条件を2重に設定することはできません。")
                        Exit Sub
                    End If
                    ' Each condition is appended followed by vbNewLine, so the text always ends
                    ' with a line break and Split leaves an empty last element. That is why
                    ' list_jp(Length - 2) is the condition just added: with "A" and "B" added, the
                    ' split gives "A","B","" and index 1 is "B".
                    txt_SearchCondition.Text = txt_SearchCondition.Text & sqlStr_jp & vbNewLine
                    txt_searchSQL.Text = sqlStr_en

                    If mSearchMode = 1 Then
                        Dim NOTflg As Boolean = False
                        Dim list_jp() As String = Split(txt_SearchCondition.Text, vbNewLine)
                        mSearchConditionListEn.Add(txt_searchSQL.Text)
                        mSearchConditionListJp.Add(list_jp(list_jp.Length - 2))
                        ' A condition counts as negated (flag "1") only when its Japanese text
                        ' ends in ない and its SQL contains no WHERE.
                        If list_jp(list_jp.Length - 2).EndsWith("ない") And sqlStr_en.IndexOf("WHERE") = -1 Then
                            mSearchConditionNoList.Add("1")
                            NOTflg = True
                        Else
                            mSearchConditionNoList.Add("0")
                            NOTflg = False
                        End If

                        ' The SQL is turned into its positive form so matching customers can be
                        ' fetched and then removed.
                        Dim whereStr As String = txt_searchSQL.Text
                        Dim whereString As String = ""
                        If list_jp(list_jp.Length - 2).EndsWith("等しくない") And sqlStr_en.IndexOf("<>") > -1 Then
                            ' Replaces <> with =; for "A <> 'x'", IndexOf gives 2, Left keeps "A "
                            ' and Right keeps the last 4 characters " 'x'", giving "A  =  'x'".
                            whereString = Strings.Left(whereStr, whereStr.IndexOf("<>")) & " = " & Strings.Right(whereStr, whereStr.Length - (whereStr.IndexOf("<>") + 2))
                        ElseIf list_jp(list_jp.Length - 2).EndsWith("等しくない") And list_jp(list_jp.Length - 2).IndexOf("年代") > -1 Then
                            Dim arg() As String = Strings.Split(whereStr, " OR ")
                            ' Rewrites an age-band exclusion "C > 30 OR C < 20" as "C <= 30 AND C
                            ' >= 20". The Left/Right offsets drop one character on each side of
                            ' the operator, so they expect exactly two parts, each with single
                            ' spaces around > or <.
                            whereString = Strings.Left(arg(0), arg(0).IndexOf(">") - 1) & " <= " & Strings.Right(arg(0), arg(0).Length - (arg(0).IndexOf(">") + 2))
                            whereString = whereString & " AND " & Strings.Left(arg(1), arg(1).IndexOf("<") - 1) & " >= " & Strings.Right(arg(1), arg(1).Length - (arg(1).IndexOf("<") + 2))
                        ElseIf list_jp(list_jp.Length - 2).EndsWith("始まらない") Then
                            ' Cuts the three letters NOT out of NOT LIKE; for "N NOT LIKE 'a%'",
                            ' Left keeps "N " and Right keeps " LIKE 'a%'". The two branches below
                            ' do the same.
                            whereString = Strings.Left(whereStr, whereStr.IndexOf("NOT LIKE")) & Strings.Right(whereStr, whereStr.Length - (whereStr.IndexOf("NOT LIKE") + 3))
                        ElseIf list_jp(list_jp.Length - 2).EndsWith("終わらない") Then
                            whereString = Strings.Left(whereStr, whereStr.IndexOf("NOT LIKE")) & Strings.Right(whereStr, whereStr.Length - (whereStr.IndexOf("NOT LIKE") + 3))
                        ElseIf list_jp(list_jp.Length - 2).EndsWith("含まない") Then
                            whereString = Strings.Left(whereStr, whereStr.IndexOf("NOT LIKE")) & Strings.Right(whereStr, whereStr.Length - (whereStr.IndexOf("NOT LIKE") + 3))
                        Else
                            whereString = whereStr
                        End If

                        Dim customerIdDeleteList As New ArrayList
                        ' list_jp.Length > 3 means at least three condition lines sit before the
                        ' trailing empty element. In that case the current mCustomerIdList is
                        ' refined; otherwise it is rebuilt.
                        If list_jp.Length > 3 Then
                            If NOTflg = True Then
                                'WHERE部がNOTの時は、チェックした結果、見つかったIDリストの該当レコードを削除する。
                                '該当顧客一覧から、除外するIDのリストを作成する。
                                Dim dstSearchResult As DataSet = select_search_condition(whereString, mCustomerIdList, False)
                                For Each row As DataRow In dstSearchResult.Tables(0).Rows
                                    If mCustomerIdList.Contains(CStr(row("CUSTOMER_CD"))) = True Then
                                        mCustomerIdList.Remove(CStr(row("CUSTOMER_CD")))
                                    End If
                                Next
                            Else
                                '顧客コードリストを再取得する。
                                Dim dstSearchResult As DataSet = select_search_condition(whereString, mCustomerIdList, False)
                                mCustomerIdList.Clear()
                                '顧客コードリストの一覧から、再検索時に当てはまらないIDを
                                '検索候補のリストから除外する。
                                For Each row As DataRow In dstSearchResult.Tables(0).Rows
                                    If mCustomerIdList.Contains(CStr(row("CUSTOMER_CD"))) = False Then
                                        mCustomerIdList.Add(CStr(row("CUSTOMER_CD")))
                                    End If
                                Next
                            End If

                        Else
                            'WHERE部がNOTの時は、チェックした結果、見つかったIDリストの該当レコードを削除する。
                            If NOTflg = True Then
                                '全顧客コードリストを再取得した上で、除外するIDのリストを作成する。
                                mCustomerIdList = GetAllCustomerIdList()
                                ' The query runs over all customers, and its matches are removed
                                ' from the freshly loaded full list.
                                Dim dstSearchResult As DataSet = select_search_condition(whereString, Nothing, False)
                                For Each row As DataRow In dstSearchResult.Tables(0).Rows
                                    If mCustomerIdList.Contains(CStr(row("CUSTOMER_CD"))) = True Then
                                        mCustomerIdList.Remove(CStr(row("CUSTOMER_CD")))
                                    End If
                                Next
                            Else
                                '顧客コードリストを再取得する。
                                Dim dstSearchResult As DataSet = select_search_condition(whereString, Nothing, False)
                                '顧客コードリストの一覧から、再検索時に当てはまらないIDを
                                '検索候補のリストから除外する。
                                For Each row As DataRow In dstSearchResult.Tables(0).Rows
                                    If mCustomerIdList.Contains(CStr(row("CUSTOMER_CD"))) = False Then
                                        mCustomerIdList.Add(CStr(row("CUSTOMER_CD")))
                                    End If
                                Next
                            End If
                        End If

                        ' The label shows how many customers currently satisfy the combined
                        ' conditions.
                        lbl_rc_count.Text = mCustomerIdList.Count
                    ElseIf mSearchMode = 2 Then
                        ' OR mode keeps the same parsing and rewriting as AND mode; only the way
                        ' results are merged into mCustomerIdList differs.
                        Dim NOTflg As Boolean = False
                        Dim list_jp() As String = Split(txt_SearchCondition.Text, vbNewLine)
                        mSearchConditionListEn.Add(txt_searchSQL.Text)
                        mSearchConditionListJp.Add(list_jp(list_jp.Length - 2))
                        If list_jp(list_jp.Length - 2).EndsWith("ない") And sqlStr_en.IndexOf("WHERE") = -1 Then
                            mSearchConditionNoList.Add("1")
                            NOTflg = True
                        Else
                            mSearchConditionNoList.Add("0")
                            NOTflg = False
                        End If

                        Dim whereStr As String = txt_searchSQL.Text
                        Dim whereString As String = ""
                        If list_jp(list_jp.Length - 2).EndsWith("等しくない") And sqlStr_en.IndexOf("<>") > -1 Then
                            whereString = Strings.Left(whereStr, whereStr.IndexOf("<>")) & " = " & Strings.Right(whereStr, whereStr.Length - (whereStr.IndexOf("<>") + 2))
                        ElseIf list_jp(list_jp.Length - 2).EndsWith("等しくない") And list_jp(list_jp.Length - 2).IndexOf("年代") > -1 Then
                            Dim arg() As String = Strings.Split(whereStr, " OR ")
                            whereString = Strings.Left(arg(0), arg(0).IndexOf(">") - 1) & " <= " & Strings.Right(arg(0), arg(0).Length - (arg(0).IndexOf(">") + 2))
                            whereString = whereString & " AND " & Strings.Left(arg(1), arg(1).IndexOf("<") - 1) & " >= " & Strings.Right(arg(1), arg(1).Length - (arg(1).IndexOf("<") + 2))
                        ElseIf list_jp(list_jp.Length - 2).EndsWith("始まらない") Then
                            whereString = Strings.Left(whereStr, whereStr.IndexOf("NOT LIKE")) & Strings.Right(whereStr, whereStr.Length - (whereStr.IndexOf("NOT LIKE") + 3))
                        ElseIf list_jp(list_jp.Length - 2).EndsWith("終わらない") Then
                            whereString = Strings.Left(whereStr, whereStr.IndexOf("NOT LIKE")) & Strings.Right(whereStr, whereStr.Length - (whereStr.IndexOf("NOT LIKE") + 3))
                        ElseIf list_jp(list_jp.Length - 2).EndsWith("含まない") Then
                            whereString = Strings.Left(whereStr, whereStr.IndexOf("NOT LIKE")) & Strings.Right(whereStr, whereStr.Length - (whereStr.IndexOf("NOT LIKE") + 3))
                        Else
                            whereString = whereStr
                        End If

                        Dim customerIdDeleteList As New ArrayList
                        If list_jp.Length > 3 Then
                            If NOTflg = True Then
                                ' OR with a negated condition: all customers minus those matching
                                ' the positive form are computed in oldList, then added to the
                                ' current IDs so the union grows.
                                Dim oldList As ArrayList = GetAllCustomerIdList()
                                Dim dstSearchResult As DataSet = select_search_condition(whereString, Nothing, False)
                                For Each row As DataRow In dstSearchResult.Tables(0).Rows
                                    If oldList.Contains(CStr(row("CUSTOMER_CD"))) = True Then
                                        oldList.Remove(CStr(row("CUSTOMER_CD")))
                                    End If
                                Next

                                For Each key As String In oldList
                                    If mCustomerIdList.Contains(key) = False Then
                                        mCustomerIdList.Add(key)
                                    End If
                                Next

                            Else
                                ' OR with a positive condition: every matching ID not already
                                ' present is added.
                                Dim dstSearchResult As DataSet = select_search_condition(whereString, Nothing, False)
                                For Each row As DataRow In dstSearchResult.Tables(0).Rows
                                    If mCustomerIdList.Contains(CStr(row("CUSTOMER_CD"))) = False Then
                                        mCustomerIdList.Add(CStr(row("CUSTOMER_CD")))
                                    End If
                                Next
                            End If

                        Else
                            If NOTflg = True Then
                                ' With fewer lines, a negated condition replaces the list with all
                                ' customers minus the matches instead of merging into it.
                                mCustomerIdList = GetAllCustomerIdList()
                                Dim dstSearchResult As DataSet = select_search_condition(whereString, Nothing, False)
                                For Each row As DataRow In dstSearchResult.Tables(0).Rows
                                    If mCustomerIdList.Contains(CStr(row("CUSTOMER_CD"))) = True Then
                                        mCustomerIdList.Remove(CStr(row("CUSTOMER_CD")))
                                    End If
                                Next
                            Else
                                Dim dstSearchResult As DataSet = select_search_condition(whereString, Nothing, False)
                                For Each row As DataRow In dstSearchResult.Tables(0).Rows
                                    If mCustomerIdList.Contains(CStr(row("CUSTOMER_CD"))) = False Then
                                        mCustomerIdList.Add(CStr(row("CUSTOMER_CD")))
                                    End If
                                Next
                            End If
                        End If
                        ' Shows the customer count after the OR merge.
                        lbl_rc_count.Text = mCustomerIdList.Count

                    End If
                End If

            ElseIf dg_history.Columns(e.ColumnIndex).Name = "col_delete" And e.RowIndex >= 0 Then
                Dim res As MsgBoxResult
                res = MsgBox("一度削除した検索履歴は元に戻すことはできません。" & vbNewLine & "よろしいですか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation, "検索履歴削除確認")
                If res = MsgBoxResult.Ok Then
                    ' Deletes only this row, identified by search number and sub-number, then
                    ' reloads the grid so DataBindingComplete shades the remaining rows again.
                    Dim search_no As String = dg_history.Rows(e.RowIndex).Cells("col_search_no").Value
                    Dim search_sub_no As String = dg_history.Rows(e.RowIndex).Cells("col_search_sub_no").Value
                    Dim searchHistoryDeleteCount As Integer = DeleteSearchHistory(LOGIN_ID, search_no, search_sub_no)

                    SetSearchHistory()
                End If
            End If
        Catch ex As Exception
            Dim l As New clsLog
            l.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
End Class
