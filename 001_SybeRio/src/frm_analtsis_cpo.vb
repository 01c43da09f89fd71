' Maintains yearly promotional cost records in TBL_ANALYSIS_CPO and exports a report of them. The
' grid is filled by year through refreshDgCpo. Adding or editing opens frm_cpo_regist, and
' deleting asks for confirmation first. Each write opens a clsSQLEX transaction and builds its
' statement from the dialog's text. It commits only when exactly one row is affected, then reloads
' the grid with the current cmb_year text. Every handler's Catch logs the exception, shows an
' error and ends the whole application with End.
Option Strict Off
Option Explicit On
Public Class frm_analtsis_cpo

    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        ' Returns Cancel to whoever opened this form with ShowDialog.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frm_select_house_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The list runs from the current year plus two down to START_YEAR. With Step -1 the
            ' loop adds no years if START_YEAR is above that upper bound.
            Dim num_year As Integer = DateAndTime.Now.Year + 2

            cmb_year.Items.Clear()
            ' Index 0 is the "all" entry and is selected by default. Its text is what refreshDgCpo
            ' receives until the user picks a year.
            cmb_year.Items.Add("すべて")
            For i As Integer = num_year To START_YEAR Step -1
                cmb_year.Items.Add(i)
            Next
            cmb_year.SelectedIndex = 0

        Catch ex As Exception
            ' Logs the message and stack trace, shows error 90001, then End terminates the
            ' process. Nothing after a failure in this form keeps running.
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub dg_house_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_cpo.CellContentClick
        Try
            If dg_cpo.Columns(e.ColumnIndex).Name = "col_edit" And e.RowIndex >= 0 Then
                Dim frm As New frm_cpo_regist
                ' Option Strict Off lets the Object cell value be assigned without an explicit
                ' cast. The dialog receives the row's id to edit.
                frm.select_cpo_id = dg_cpo.Rows(e.RowIndex).Cells("colCpoId").Value

                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    Dim objSql As New clsSQLEX              '更新SQL
                    ' Assigning Nothing to an Integer gives 0, so the count starts at zero.
                    Dim updNum As Integer = Nothing     '実行件数(検証用)
                    Dim updSql As String = Nothing      '更新SQL文

                    'トランザクション開始
                    objSql.BeginTransaction()

                    updSql = " UPDATE TBL_ANALYSIS_CPO "
                    updSql += " SET "
                    updSql += " CPO_YEAR = '" & escapeStr(frm.cmb_year.Text) & "'"
                    updSql += " ,MEMO = '" & escapeStr(frm.txt_memo.Text) & "'"
                    updSql += " ,NEW_MONEY = '" & escapeStr(frm.txt_new_money.Text) & "'"
                    updSql += " ,OB_MONEY = '" & escapeStr(frm.txt_ob_money.Text) & "'"
                    ' The + between the two CDec calls binds tighter than &, so the sum is
                    ' computed first and then quoted. For example, 1000 and 250.5 produce
                    ' '1250.5'. An empty or non-numeric amount makes CDec throw, which ends up in
                    ' the Catch.
                    updSql += " ,TOTAL_MONEY = '" & CDec(frm.txt_new_money.Text) + CDec(frm.txt_ob_money.Text) & "'"

                    updSql += " WHERE "
                    ' The row is matched by the grid's colCpoId value, the same id handed to the
                    ' dialog.
                    updSql &= " CPO_ID = '" & escapeStr(CStr(dg_cpo.Rows(e.RowIndex).Cells("colCpoId").Value)) & "'"

                    ' Any affected-row count other than 1, including 0 when the id no longer
                    ' exists, rolls back. The grid is not refreshed in that case.
                    updNum = objSql.SQLExec(updSql)
                    'SQLの実行結果を検証
                    If updNum = 1 Then
                        ' 1件の場合、コミット
                        objSql.CommitTransaction()
                        refreshDgCpo(cmb_year.Text)

                    Else
                        ' エラー発生時、ロールバック処理
                        objSql.RollbackTransaction()
                    End If
                End If

            ElseIf dg_cpo.Columns(e.ColumnIndex).Name = "col_delete" And e.RowIndex >= 0 Then

                ' The confirmation names the row's colYear value. Cancel leaves the record
                ' untouched.
                If MsgBox(dg_cpo.Rows(e.RowIndex).Cells("colYear").Value & "年度の販促費情報を削除します。よろしいですか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel, "販促費情報削除確認") = MsgBoxResult.Ok Then


                    Dim objSql As New clsSQLEX              '更新SQL
                    Dim delNum As Integer = Nothing     '実行件数(検証用)
                    Dim delSql As String = Nothing      '更新SQL文

                    'トランザクション開始
                    objSql.BeginTransaction()

                    delSql = " DELETE FROM TBL_ANALYSIS_CPO "
                    delSql += " WHERE "
                    delSql &= " CPO_ID = '" & escapeStr(CStr(dg_cpo.Rows(e.RowIndex).Cells("colCpoId").Value)) & "'"

                    delNum = objSql.SQLExec(delSql)
                    'SQLの実行結果を検証
                    If delNum = 1 Then
                        ' 1件の場合、コミット
                        objSql.CommitTransaction()
                        ' The grid reloads with the year currently in cmb_year, not the deleted
                        ' row's year.
                        refreshDgCpo(cmb_year.Text)

                    Else
                        ' エラー発生時、ロールバック処理
                        objSql.RollbackTransaction()
                    End If
                End If
            End If

        Catch ex As Exception
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
    Private Sub btn_view_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_view.Click
        Try
            ' Loads whatever cmb_year shows, including the default "all" entry.
            refreshDgCpo(cmb_year.Text)
        Catch ex As Exception
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub refreshDgCpo(ByVal year As String)
        Try
            ' Binds the first table of the returned DataSet directly as the grid's data source.
            dg_cpo.DataSource = selectCpoDataByYear(year).Tables(0)
        Catch ex As Exception
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub btn_add_cpo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_add_cpo.Click
        Try
            Dim frm As New frm_cpo_regist
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                Dim objSql As New clsSQLEX              '更新SQL
                Dim insNum As Integer = Nothing     '実行件数(検証用)
                Dim insSql As String = Nothing      '更新SQL文

                'トランザクション開始
                objSql.BeginTransaction()

                insSql = "  INSERT INTO "
                insSql += " TBL_ANALYSIS_CPO "
                insSql += " ( "
                insSql += " CPO_YEAR "
                insSql += " ,MEMO "
                insSql += " ,NEW_MONEY "
                insSql += " ,OB_MONEY "
                insSql += " ,TOTAL_MONEY "
                insSql += " ) "
                insSql += " VALUES "
                insSql += " ( "
                insSql &= " '" & escapeStr(frm.cmb_year.Text) & "'"
                insSql &= " ,'" & escapeStr(frm.txt_memo.Text) & "'"
                insSql &= " ,'" & escapeStr(frm.txt_new_money.Text) & "'"
                insSql &= " ,'" & escapeStr(frm.txt_ob_money.Text) & "'"
                ' TOTAL_MONEY is always stored as the sum of the two typed amounts, never entered
                ' separately.
                insSql &= " ,'" & CDec(frm.txt_new_money.Text) + CDec(frm.txt_ob_money.Text) & "'"
                insSql += " ) "

                insNum = objSql.SQLExec(insSql)
                'SQLの実行結果を検証
                If insNum = 1 Then
                    ' 1件の場合、コミット
                    objSql.CommitTransaction()
                    ' A new record is shown only if its year fits the current cmb_year selection
                    ' as selectCpoDataByYear applies it.
                    refreshDgCpo(cmb_year.Text)

                Else
                    ' エラー発生時、ロールバック処理
                    objSql.RollbackTransaction()
                End If
            End If

        Catch ex As Exception
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub btn_cpo_report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cpo_report.Click
        Try
            ' The start month must be chosen first, because CInt(month) below converts it for the
            ' report.
            If cmb_month.Text = "" Then
                ErrMsgDialog("年度の開始月を入力してください。")
                Exit Sub
            End If

            Dim screenId As String = "年度別CPO"
            '帳票取得ダイアログ
            If MsgBox("この操作は記録されます。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel, "帳票出力") = MsgBoxResult.Cancel Then
                Exit Sub
            End If

            Dim saveFile As String
            If SaveFDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                saveFile = SaveFDlg.FileName
                ' A dialog returning OK with an empty file name is still rejected.
                If saveFile = "" Then
                    ErrMsgDialog("ファイルが指定されていません。")
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
            Dim objOutput As New clsOutput_Order

            Dim month As String = cmb_month.Text
            ' Return codes: 0 means success, -1 means output failed, and -2 means no data. Any
            ' other value shows no message.
            Dim result As Integer = objOutput.outputAllCPOReport(saveFile, CInt(month))

            ' The operation log below is written for every return code once the export was
            ' attempted, including failures.
            If result = 0 Then
                MsgBox("ファイルの出力が完了しました。", MsgBoxStyle.Information, "帳票出力完了")
            ElseIf result = -1 Then
                MsgBox("ファイルの出力に失敗しました。", MsgBoxStyle.Information, "帳票出力失敗")
            ElseIf result = -2 Then
                MsgBox("対象データが存在しません。", MsgBoxStyle.Information, "帳票出力")
            End If

            'ログ記録
            outLog(LOGIN_ID, "帳票出力", screenId)

        Catch ex As Exception
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
End Class
