''' <summary>
''' Edits the five-rank R, F and M thresholds stored in TBL_ANALYSIS_CONDITION. On Load, the year
''' and month combo boxes are filled and the text boxes are blanked, then init_from copies each
''' enabled stored row into the control whose numeric suffix equals its CONDITION_ID.
''' btn_set_condition_Click runs input_check, which gathers the non-blank entries into three lists
''' and rejects gaps or wrong ordering. It then rewrites all fifteen rows in one transaction and
''' enables the rows for the entered ranks. Ranks are tied to controls only by the suffix 1 to 5, so
''' loading, checking and saving all depend on those control names.
''' </summary>
Public Class frm_set_rfm_condition
    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every combo starts at 0, and year 0 with month 0 gives a period of 0, which input_check
    ''' treats as an unused rank. Any exception here is swallowed, so the form can open partly
    ''' filled.
    ''' </summary>
    Private Sub frm_set_rfm_condition_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim i As Integer

            'Ｒの月を初期化
            Me.cmb_month_5.Items.Clear()
            Me.cmb_month_4.Items.Clear()
            Me.cmb_month_3.Items.Clear()
            Me.cmb_month_2.Items.Clear()
            Me.cmb_month_1.Items.Clear()

            ' Months run 0 to 11 because twelve months are carried into the year combo instead.
            For i = 0 To 11
                Me.cmb_month_5.Items.Add(i)
                Me.cmb_month_4.Items.Add(i)
                Me.cmb_month_3.Items.Add(i)
                Me.cmb_month_2.Items.Add(i)
                Me.cmb_month_1.Items.Add(i)
            Next

            Me.cmb_month_5.SelectedIndex = 0
            Me.cmb_month_4.SelectedIndex = 0
            Me.cmb_month_3.SelectedIndex = 0
            Me.cmb_month_2.SelectedIndex = 0
            Me.cmb_month_1.SelectedIndex = 0

            'Ｒの年を初期化
            Me.cmb_year_5.Items.Clear()
            Me.cmb_year_4.Items.Clear()
            Me.cmb_year_3.Items.Clear()
            Me.cmb_year_2.Items.Clear()
            Me.cmb_year_1.Items.Clear()

            ' With years 0 to 50, the combos can express up to 50*12+11 = 611 months.
            For i = 0 To 50
                Me.cmb_year_5.Items.Add(i)
                Me.cmb_year_4.Items.Add(i)
                Me.cmb_year_3.Items.Add(i)
                Me.cmb_year_2.Items.Add(i)
                Me.cmb_year_1.Items.Add(i)
            Next

            Me.cmb_year_5.SelectedIndex = 0
            Me.cmb_year_4.SelectedIndex = 0
            Me.cmb_year_3.SelectedIndex = 0
            Me.cmb_year_2.SelectedIndex = 0
            Me.cmb_year_1.SelectedIndex = 0

            'Ｆの数
            For i = 1 To 5
                ' Controls(name) finds the box by name in the form's own collection, and a blank
                ' box means the rank is unused.
                Me.Controls("txt_f_num_" + CType(i, String)).Text = ""
                Me.Controls("txt_m_money_" + CType(i, String)).Text = ""
            Next

            '設定値表示
            init_from()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Overwrites the Load defaults with the saved conditions, so it must run after the combos have
    ''' been filled.
    ''' </summary>
    Private Sub init_from()


        Try

            Dim ds As DataSet
            Dim [each] As Integer
            Dim strList() As String = {"R", "F", "M"}
            Dim setSortId As Integer
            Dim foundRows() As DataRow
            Dim value As String

            ds = mdl_businessSQL.getRFMAnalysisCondition

            For [each] = 0 To strList.Length - 1

                setSortId = 0

                ' The descending order only changes the visiting order, because each row writes to
                ' its own control.
                foundRows = ds.Tables(0).Select(" CONDITION_TYPE = '" + strList([each]) + "'", " CONDITION_ID DESC ")

                For Each dr As DataRow In foundRows
                    ' Rows with ISENABLE 0 are the placeholders written by
                    ' btn_set_condition_Click, so they leave their control at its Load default.
                    If dr("ISENABLE") = 1 Then
                        setSortId = dr("CONDITION_ID")

                        value = dr("CONDITION_VALUE")
                        If strList([each]) = "R" Then
                            ' R is stored as a month count, so 30 becomes year Fix(30/12) = 2 and
                            ' month 30 Mod 12 = 6, selecting the matching combo items.
                            Me.Controls("cmb_year_" + CType(setSortId, String)).Text = Fix(CType(value, Double) / 12)
                            Me.Controls("cmb_month_" + CType(setSortId, String)).Text = CType(value, Double) Mod 12
                        ElseIf strList([each]) = "F" Then
                            Me.Controls("txt_f_num_" + CType(setSortId, String)).Text = value
                        ElseIf strList([each]) = "M" Then
                            Me.Controls("txt_m_money_" + CType(setSortId, String)).Text = value
                        End If
                    End If
                Next
            Next

        Catch ex As Exception
            'デバッグログ
            Dim log As New clsLog
            ' After logging and the dialog, End stops the whole application, not just this form.
            log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            'エラーダイアログ
            ErrMsgDialog_2(getErrMsg("90001", ex))
            'プログラムを強制終了
            End
        End Try

    End Sub

    ''' <summary>
    ''' Saves the conditions only after input_check passes, then closes with the same DialogResult
    ''' as btn_close.
    ''' </summary>
    Private Sub btn_set_condition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_set_condition.Click
        Dim listR As New ArrayList
        Dim listF As New ArrayList
        Dim listM As New ArrayList
        Dim sql As String
        Dim i As Integer
        Dim maxid As Integer
        Dim setValue As String

        If Not input_check(listR, listF, listM) Then
            Exit Sub
        End If

        Dim SQLEX As New clsSQLEX

        Try
            ' The delete and all inserts and updates share one transaction, so a failure part way
            ' leaves the old conditions in place.
            SQLEX.BeginTransaction()

            ' Every row of every type is removed, so the table afterwards holds only what this
            ' method writes.
            sql = " DELETE FROM "
            sql += " TBL_ANALYSIS_CONDITION "
            SQLEX.SQLExec(sql)

            ' Writes fifteen disabled placeholder rows, ranks 1 to 5 for each type, so the updates
            ' below always have a row to hit.
            For i = 1 To 5
                sql = " INSERT INTO TBL_ANALYSIS_CONDITION (CONDITION_TYPE, CONDITION_ID, CONDITION_VALUE, ISENABLE) VALUES ('R','" + CType(i, String) + "','0','0')"
                ' SQLExec returning 0 is treated as a failed write and sent to the rollback path.
                If SQLEX.SQLExec(sql) = 0 Then Throw New Exception("分析条件の登録に失敗しました。")

                sql = " INSERT INTO TBL_ANALYSIS_CONDITION (CONDITION_TYPE, CONDITION_ID, CONDITION_VALUE, ISENABLE) VALUES ('F','" + CType(i, String) + "','0','0')"
                If SQLEX.SQLExec(sql) = 0 Then Throw New Exception("分析条件の登録に失敗しました。")

                sql = " INSERT INTO TBL_ANALYSIS_CONDITION (CONDITION_TYPE, CONDITION_ID, CONDITION_VALUE, ISENABLE) VALUES ('M','" + CType(i, String) + "','0','0')"
                If SQLEX.SQLExec(sql) = 0 Then Throw New Exception("分析条件の登録に失敗しました。")
            Next

            ' Entries go to the highest ranks ending at 5, so three R values update ranks 3, 4 and
            ' 5. input_check guarantees these match the ranks they were typed in.
            maxid = 5 - listR.Count + 1
            For i = 0 To listR.Count - 1
                setValue = CType(listR.Item(i), String)

                sql = " UPDATE "
                sql += " TBL_ANALYSIS_CONDITION "
                sql += " SET "
                sql += " CONDITION_VALUE = '" + setValue + "',"
                sql += " ISENABLE = 1 "
                sql += " WHERE "
                sql += " CONDITION_TYPE = 'R' "
                sql += " AND CONDITION_ID = '" + CType(maxid, String) + "'"
                ' If no row matches, nothing is enabled, so the whole save is rolled back.
                If SQLEX.SQLExec(sql) = 0 Then Throw New Exception("分析条件の登録に失敗しました。")

                maxid += 1
            Next

            maxid = 5 - listF.Count + 1
            For i = 0 To listF.Count - 1
                setValue = CType(listF.Item(i), String)

                sql = " UPDATE "
                sql += " TBL_ANALYSIS_CONDITION "
                sql += " SET "
                sql += " CONDITION_VALUE = '" + setValue + "',"
                sql += " ISENABLE = 1 "
                sql += " WHERE "
                sql += " CONDITION_TYPE = 'F' "
                sql += " AND CONDITION_ID = '" + CType(maxid, String) + "'"
                If SQLEX.SQLExec(sql) = 0 Then Throw New Exception("分析条件の登録に失敗しました。")

                maxid += 1
            Next

            maxid = 5 - listM.Count + 1
            For i = 0 To listM.Count - 1
                setValue = CType(listM.Item(i), String)

                sql = " UPDATE "
                sql += " TBL_ANALYSIS_CONDITION "
                sql += " SET "
                sql += " CONDITION_VALUE = '" + setValue + "',"
                sql += " ISENABLE = 1 "
                sql += " WHERE "
                sql += " CONDITION_TYPE = 'M' "
                sql += " AND CONDITION_ID = '" + CType(maxid, String) + "'"
                If SQLEX.SQLExec(sql) = 0 Then Throw New Exception("分析条件の登録に失敗しました。")

                maxid += 1
            Next

            SQLEX.CommitTransaction()
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()

        Catch ex As Exception
            ' The rollback also undoes the DELETE before the program ends.
            SQLEX.RollbackTransaction()
            'デバッグログ
            Dim log As New clsLog
            log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            'エラーダイアログ
            ErrMsgDialog_2(getErrMsg("90001", ex))
            'プログラムを強制終了
            End
        End Try
    End Sub

    ''' <summary>
    ''' Fills the caller's three lists with the entries in rank order and shows every problem at
    ''' once. It returns True only when all three types pass.
    ''' </summary>
    Private Function input_check(ByRef listR As ArrayList, ByRef listF As ArrayList, ByRef listM As ArrayList) As Boolean

        Try
            Dim entryKey As String
            Dim strLine1 As String
            Dim i As Integer
            Dim numMonth As Integer
            Dim pos As Integer
            Dim val As Integer

            ' strLine1 collects every message, so one dialog can report all three types.
            strLine1 = ""

            For i = 1 To 5
                ' A combo text that does not convert to Integer throws here and reaches the Catch,
                ' which ends the program.
                numMonth = Me.Controls("cmb_year_" + CType(i, String)).Text
                pos = Me.Controls("cmb_month_" + CType(i, String)).Text
                ' For example, year 1 and month 3 give 15 months.
                numMonth = (numMonth * 12) + pos

                If numMonth > 0 Then
                    ' val keeps the first rank that has a value. The count check below uses it.
                    If listR.Count = 0 Then
                        val = i
                    End If
                    listR.Add(numMonth)
                End If

            Next

            If listR.Count = 0 Then
                strLine1 += ("最後の引渡日からの期間のランクを入力してください。" + vbCrLf)
            Else
                ' Entries must run without a gap from the first filled rank through rank 5. For
                ' example, ranks 2 and 4 filled gives count 2 against 5 - 2 + 1 = 4, so the check
                ' fails.
                If Not listR.Count = 5 - val + 1 Then
                    strLine1 += ("最後の引渡日からの期間のランクが正しくありません。" + vbCrLf)
                Else
                    For i = 0 To listR.Count - 2
                        ' R must strictly decrease toward rank 5, for example 24, 12, 6 months.
                        ' Equal or rising neighbours are rejected.
                        If CType(listR(i), Integer) <= CType(listR(i + 1), Integer) Then
                            strLine1 += ("最後の引渡日からの期間のランクが正しくありません。" + vbCrLf)
                            Exit For
                        End If
                    Next
                End If
            End If
            ' val must be reset because F and M each find their own first filled rank.
            val = 0
            'Ｆの数
            For i = 1 To 5
                entryKey = Me.Controls("txt_f_num_" + CType(i, String)).Text

                If Not entryKey = "" Then
                    ' A True result from checkSuuji marks the text as invalid, and the value is
                    ' not added to listF.
                    If checkSuuji(entryKey) Then
                        strLine1 += ("過去の工事の発注頻度の【ランク" + CType(i, String) + "】が正しくありません。" + vbCrLf)
                    Else
                        ' Zero or negative numbers get their own message and are not counted, so
                        ' they also break contiguity.
                        If CType(entryKey, Double) > 0 Then
                            If listF.Count = 0 Then
                                val = i
                            End If
                            listF.Add(entryKey)
                        Else
                            strLine1 += ("過去の工事の発注頻度の【ランク" + CType(i, String) + "】が正しくありません。1回以上を入力して下さい。" & vbCrLf)
                        End If
                    End If
                End If
            Next

            If listF.Count = 0 Then
                strLine1 += ("過去の工事の発注頻度のランクを入力してください。" + vbCrLf)
            Else
                ' This is the same no-gap rule as R, measured from F's own first filled rank.
                If Not listF.Count = 5 - val + 1 Then
                    strLine1 += ("過去の工事の発注頻度のランクが正しくありません。" + vbCrLf)
                Else
                    For i = 0 To listF.Count - 2
                        ' F must strictly increase toward rank 5. The strings are compared after
                        ' conversion to Integer.
                        If CType(listF(i), Integer) >= CType(listF(i + 1), Integer) Then
                            strLine1 += ("過去の工事の発注頻度のランクが正しくありません。" + vbCrLf)
                            Exit For
                        End If
                    Next
                End If
            End If

            val = 0
            'M
            For i = 1 To 5
                entryKey = Me.Controls("txt_m_money_" + CType(i, String)).Text

                If Not entryKey = "" Then
                    If checkSuuji(entryKey) Then
                        strLine1 += ("工事費の総額の【ランク" + CType(i, String) + "】が正しくありません。" + vbCrLf)
                    Else
                        ' M uses the same rules as F: greater than 0, no gaps through rank 5, and
                        ' rising values.
                        If CType(entryKey, Double) > 0 Then
                            If listM.Count = 0 Then
                                val = i
                            End If
                            listM.Add(entryKey)
                        Else
                            strLine1 += ("工事費の総額の【ランク" + CType(i, String) + "】が正しくありません。1万円以上を入力して下さい。" & vbCrLf)
                        End If
                    End If
                End If
            Next

            If listM.Count = 0 Then
                strLine1 += ("工事費の総額のランクを入力してください。" + vbCrLf)
            Else
                If Not listM.Count = 5 - val + 1 Then
                    strLine1 += ("工事費の総額のランクが正しくありません。" + vbCrLf)
                Else
                    For i = 0 To listM.Count - 2
                        ' M is compared as Long, which allows amounts beyond the Integer range
                        ' used for F.
                        If CType(listM.Item(i), Long) >= CType(listM.Item(i + 1), Long) Then
                            strLine1 += ("工事費の総額のランクが正しくありません。" + vbCrLf)
                            Exit For
                        End If
                    Next
                End If
            End If

            ' Any collected message blocks the save. The lists may be partly filled, but the
            ' caller discards them.
            If Not strLine1 = "" Then
                mdl_Err.ErrMsgDialog(strLine1)
                Return False
            End If

            Return True

        Catch ex As Exception
            'デバッグログ
            Dim log As New clsLog
            log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            'エラーダイアログ
            ErrMsgDialog_2(getErrMsg("90001", ex))
            'プログラムを強制終了
            End
        End Try

    End Function

    ''' <summary>
    ''' Selecting all text on focus lets a new value replace the old one. Only ranks 2 to 5 are
    ''' wired to this handler.
    ''' </summary>
    Private Sub txt_f_num_2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_f_num_5.GotFocus, txt_f_num_4.GotFocus, txt_f_num_3.GotFocus, txt_f_num_2.GotFocus
        sender.SelectAll()
    End Sub

    ''' <summary>
    ''' This is the same select-all behaviour for the M boxes, again for ranks 2 to 5 only.
    ''' </summary>
    Private Sub txt_m_money_2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_m_money_2.GotFocus, txt_m_money_3.GotFocus, txt_m_money_4.GotFocus, txt_m_money_5.GotFocus
        sender.SelectAll()
    End Sub
End Class
