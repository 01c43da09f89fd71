' Runs the saved search conditions, exports the customer search results, totals their sales and
' applies bulk rank or attribute updates. Each saved-condition handler fills the grid through
' setCustomerSearchOriginal and records a search type (11–15). It stores that type both in this
' form and in the main window's frmCustomerInfo. The bulk-update handlers read the main window's
' copy after committing, so they can rerun the same search and redisplay the changed rows. Every
' handler's Catch writes the message and stack trace to the error log, shows error 90001, and then
' stops the whole application with End.
Partial Public Class frm_customer_search
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks for confirmation using the condition's label, then deletes saved condition slot "5" for
    ''' the logged-in user inside a transaction.
    ''' </summary>
    Private Sub btn_delete_search_item_5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_delete_search_item_5.Click
        Dim newLog As clsLog
        Dim sqlexObj As clsSQLEX
        Try
            '確認メッセージ
            If MsgBox(lbl_search_item_5.Text & "を削除してもよろしいですか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or MsgBoxStyle.Critical, "検索条件削除確認") = MsgBoxResult.Cancel Then

                ' Cancel returns before any database object is created, so nothing is opened or
                ' changed.
                Return
            End If
            sqlexObj = New clsSQLEX()
            sqlexObj.BeginTransaction()
            delete_search_condition(sqlexObj, LOGIN_ID, "5")

            sqlexObj.CommitTransaction()
            ' The refresh runs only after the commit, so the redrawn condition list no longer
            ' shows the deleted slot.
            Me.refreshSearchCondition()
        Catch ex As Exception
            newLog = New clsLog()
            newLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Fills the grid from saved condition "1" through the main window and records search type 11.
    ''' The bulk-update handlers use that type to repeat this search.
    ''' </summary>
    Private Sub btn_search_item_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_search_item_1.Click

        Dim newLog As clsLog

        Try
            Dim main_window As MainWindow = Me.MdiParent
            '結果テーブルをクリア
            setCustomerSearchOriginal(main_window, "1")
            ' Types 11–15 are 10 plus the condition number, and the Select Case in the update
            ' handlers maps them back to these five handlers. Both copies are set so this form and
            ' the main window agree on which search is showing.
            main_window.frmCustomerInfo.search_type = 11
            Me.this_search_type = 11
            ' The label text becomes the title passed to the report output in btn_print_Click.
            Me.lbl_SearchString.Text = Me.lbl_search_item_1.Text
            ' With zero rows, every result-dependent button is disabled, so export and bulk update
            ' cannot run on an empty grid.
            If Me.dg_search.RowCount > 0 Then
                Me.setButtonEnabled(True)
            Else
                Me.setButtonEnabled(False)
            End If

        Catch ex As Exception
            newLog = New clsLog()
            newLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as condition 1, using slot "2" and search type 12.
    ''' </summary>
    Private Sub btn_search_item_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_search_item_2.Click

        Dim newLog As clsLog

        Try
            Dim main_window As MainWindow = Me.MdiParent
            '結果テーブルをクリア
            setCustomerSearchOriginal(main_window, "2")
            main_window.frmCustomerInfo.search_type = 12
            Me.this_search_type = 12
            Me.lbl_SearchString.Text = Me.lbl_search_item_2.Text
            If Me.dg_search.RowCount > 0 Then
                Me.setButtonEnabled(True)
            Else
                Me.setButtonEnabled(False)
            End If
        Catch ex As Exception
            newLog = New clsLog()
            newLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as condition 1, using slot "3" and search type 13.
    ''' </summary>
    Private Sub btn_search_item_3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_search_item_3.Click
        Dim newLog As clsLog

        Try
            Dim main_window As MainWindow = Me.MdiParent
            '結果テーブルをクリア
            setCustomerSearchOriginal(main_window, "3")
            main_window.frmCustomerInfo.search_type = 13
            Me.this_search_type = 13
            Me.lbl_SearchString.Text = Me.lbl_search_item_3.Text
            If Me.dg_search.RowCount > 0 Then
                Me.setButtonEnabled(True)
            Else
                Me.setButtonEnabled(False)
            End If
        Catch ex As Exception
            newLog = New clsLog()
            newLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as condition 1, using slot "4" and search type 14.
    ''' </summary>
    Private Sub btn_search_item_4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_search_item_4.Click

        Dim newLog As clsLog

        Try
            Dim main_window As MainWindow = Me.MdiParent
            '結果テーブルをクリア
            setCustomerSearchOriginal(main_window, "4")
            main_window.frmCustomerInfo.search_type = 14
            Me.this_search_type = 14
            Me.lbl_SearchString.Text = Me.lbl_search_item_4.Text
            If Me.dg_search.RowCount > 0 Then
                Me.setButtonEnabled(True)
            Else
                Me.setButtonEnabled(False)
            End If
        Catch ex As Exception
            newLog = New clsLog()
            newLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as condition 1, using slot "5" and search type 15.
    ''' </summary>
    Private Sub btn_search_item_5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_search_item_5.Click
        Dim newLog As clsLog

        Try
            Dim main_window As MainWindow = Me.MdiParent
            '結果テーブルをクリア
            setCustomerSearchOriginal(main_window, "5")
            main_window.frmCustomerInfo.search_type = 15
            Me.this_search_type = 15
            Me.lbl_SearchString.Text = Me.lbl_search_item_5.Text
            If Me.dg_search.RowCount > 0 Then
                Me.setButtonEnabled(True)
            Else
                Me.setButtonEnabled(False)
            End If
        Catch ex As Exception
            newLog = New clsLog()
            newLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Writes the whole result set to a report file chosen in the save dialog. It passes the grid's
    ''' bound DataTable, the file name, the current search label and the list of customer codes.
    ''' </summary>
    Private Sub btn_print_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_print.Click
        Dim outputCustomerInfoObj As clsOutput_CustomerInfo
        Dim tbl As DataTable
        Dim errorCode As Integer
        Dim customerCdList As ArrayList
        Dim i As Integer
        Dim newLog As clsLog
        Try
            outputCustomerInfoObj = New clsOutput_CustomerInfo()

            '確認メッセージ
            If MsgBox("この操作は記録されます。", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or MsgBoxStyle.Critical, "帳票出力") = MsgBoxResult.Cancel Then
                Return
            End If


            If Me.SaveFDlg.ShowDialog = DialogResult.OK Then
                If Me.SaveFDlg.FileName <> "" Then
                    '帳票出力対象顧客コードリストの作成
                    customerCdList = New ArrayList()
                    ' Every grid row is included whether checked or not, unlike label printing and
                    ' introducer CSV, which take only checked rows.
                    For i = 0 To Me.dg_search.Rows.Count - 1
                        customerCdList.Add(Me.dg_search.Rows(i).Cells("col_customer_cd").Value)
                    Next

                    errorCode = 0

                    '検索結果を取得
                    tbl = Me.dg_search.DataSource

                    '帳票出力呼び出し
                    errorCode = outputCustomerInfoObj.outputCustomerlist(tbl, Me.SaveFDlg.FileName, Me.lbl_SearchString.Text, customerCdList)

                    ' outputCustomerlist returns 0 on success; any other value is reported as a
                    ' failure.
                    If errorCode = 0 Then
                        Call MsgBox("ファイルの出力が完了しました。", MsgBoxStyle.Information, "帳票出力完了")
                    Else
                        Call MsgBox("ファイルの出力に失敗しました。", MsgBoxStyle.Information, "帳票出力失敗")
                    End If
                Else
                    MsgBox("ファイルを選択してください。", MsgBoxStyle.Exclamation, "帳票出力")
                End If
                ' The log entry is written whenever the save dialog returned OK, including when no
                ' file name was given or the output failed.
                outLog(LOGIN_ID, "帳票出力", "顧客検索結果帳票出力")
            End If
        Catch ex As Exception
            newLog = New clsLog()
            newLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Sums sales for every customer in the bound DataTable by building an OR filter on customer
    ''' codes and passing it to selectCustomerOrderTotal. The main window is disabled while the
    ''' calculation runs.
    ''' </summary>
    Private Sub btn_total_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_total.Click
        Dim whereStr As String
        Dim tbl As DataTable
        Dim main As MainWindow
        Dim j As Integer
        Dim total As String
        Dim newLog As clsLog
        Try
            ' Starting at "0" means a missing table or an empty table still shows a formatted
            ' zero.
            total = "0"
            whereStr = ""
            '検索結果を取得
            tbl = Me.dg_search.DataSource

            main = Me.MdiParent
            ' Disabling the main window blocks other input during the query; it is re-enabled only
            ' on the normal path below.
            main.Enabled = False
            main.StatusBar1.Text = "計算中..."

            '売上計算
            If IsNothing(tbl) = False Then
                For j = 0 To tbl.Rows.Count - 1
                    ' Codes are inserted as written, without quotes. For codes 10, 20, 30 the
                    ' result is "bus.CUSTOMER_CD=10 OR bus.CUSTOMER_CD=20 OR bus.CUSTOMER_CD=30".
                    whereStr = whereStr & "bus.CUSTOMER_CD=" & tbl.Rows(j).Item("CUSTOMER_CD")
                    ' The separator is added only between entries, so the filter never ends with a
                    ' dangling OR.
                    If j < tbl.Rows.Count - 1 Then
                        whereStr = whereStr & " OR "
                    End If
                Next

                ' A table with zero rows leaves the filter empty, so no query runs and the total
                ' stays "0".
                If whereStr <> "" Then
                    total = selectCustomerOrderTotal(whereStr)

                End If
            End If

            Me.lbl_total.Text = formatMoney(total)

            main.StatusBar1.Text = ""
            main.Enabled = True

        Catch ex As Exception
            newLog = New clsLog()
            newLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Requires at least one checked row, confirms, then opens the label print dialog modally and
    ''' logs whether it finished or was cancelled.
    ''' </summary>
    Private Sub btn_label_print_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_label_print.Click
        Dim printForm As frm_customer_print
        Dim i As Integer
        Dim existsCheckFlag As Integer
        Dim newLog As clsLog
        Try
            existsCheckFlag = 0
            i = 0
            For i = 0 To Me.dg_search.Rows.Count - 1
                ' The loop keeps scanning after the first checked row; the flag only records that
                ' at least one exists.
                If Me.dg_search.Rows(i).Cells("Column1").Value = True Then
                    existsCheckFlag = 1
                End If
            Next
            If existsCheckFlag = 0 Then
                ErrMsgDialog("出力する顧客情報にチェックを入れてください。")
                Exit Sub
            End If

            '確認メッセージ
            If MsgBox("この操作は記録されます。", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or MsgBoxStyle.Critical, "ラベル出力") = MsgBoxResult.Cancel Then
                Exit Sub
            End If

            printForm = New frm_customer_print()

            ' The grid itself is handed over, so the print form reads the current check marks and
            ' cell values directly.
            printForm.m_dg = Me.dg_search

            If printForm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Call MsgBox("ファイルの出力が完了しました。", MsgBoxStyle.Information, "ラベル出力完了")
                outLog(LOGIN_ID, "帳票出力", "ラベル出力完了")
            Else
                Call MsgBox("ファイルの出力がキャンセルされました。", MsgBoxStyle.Information, "ラベル出力キャンセル")
                outLog(LOGIN_ID, "帳票出力", "ラベル出力キャンセル")
            End If
            ' A form shown with ShowDialog is only hidden when it returns, so it is closed here
            ' once the result has been handled.
            printForm.Close()

        Catch ex As Exception
            newLog = New clsLog()
            newLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Switches the eight result-dependent buttons together. The search handlers call it with
    ''' whether the grid has rows.
    ''' </summary>
    Sub setButtonEnabled(ByVal IsEnabled As Boolean)
        Me.btn_print.Enabled = IsEnabled
        Me.btn_csv.Enabled = IsEnabled
        Me.btn_check.Enabled = IsEnabled
        Me.btn_uncheck.Enabled = IsEnabled
        Me.btn_label_print.Enabled = IsEnabled
        Me.btn_upd_rank.Enabled = IsEnabled
        Me.btn_upd_attribute.Enabled = IsEnabled
        Me.btn_intr_csv.Enabled = IsEnabled
    End Sub

    ''' <summary>
    ''' Sets the rank chosen in cmb_cus_rank on every customer in the current results within one
    ''' transaction, then reruns the last search so the grid shows the new ranks.
    ''' </summary>
    Private Sub btn_upd_rank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_upd_rank.Click
        Dim newLog As clsLog
        Dim tbl As DataTable
        Dim dr As DataRow
        Dim main_window As MainWindow
        Dim cmbText As String
        Dim sqlexObj As clsSQLEX
        Dim errorcode As Integer
        Dim cusCd As String

        ' An empty grid exits silently, before the confirmation is shown.
        If dg_search.Rows.Count = 0 Then
            Exit Sub
        End If

        If MsgBox("この検索結果のランクを一括変更します。よろしいでしょうか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or MsgBoxStyle.Critical, "一括変更確認") = MsgBoxResult.Cancel Then
            Return
        End If

        tbl = Me.dg_search.DataSource
        ' The rank text is read once before the loop, so every customer receives the same value.
        cmbText = Me.cmb_cus_rank.Text

        Try
            sqlexObj = New clsSQLEX()
            sqlexObj.BeginTransaction()

            For Each dr In tbl.Rows
                cusCd = dr("CUSTOMER_CD")

                errorcode = updateCustomerRankByCusCd(sqlexObj, cusCd, cmbText)

                ' Every update must return exactly 1. Any other value rolls back the updates
                ' already made in this batch, so either all customers change or none do.
                If errorcode <> 1 Then
                    sqlexObj.RollbackTransaction()
                    ErrMsgDialog("他のユーザが変更中ですが、一括更新処理に失敗しました。")
                    Exit Sub
                End If
            Next

            sqlexObj.CommitTransaction()

            main_window = Me.MdiParent

            ' Types 1–7 rerun the btn_search_1 to btn_search_7 handlers and 11–15 rerun the
            ' saved-condition handlers. Any other value falls back to setCustomerSearchOriginal
            ' with an empty slot.
            Select Case main_window.frmCustomerInfo.search_type
                Case 1
                    Call btn_search_1_Click(sender, e)
                Case 2
                    Call btn_search_2_Click(sender, e)
                Case 3
                    Call btn_search_3_Click(sender, e)
                Case 4
                    Call btn_search_4_Click(sender, e)
                Case 5
                    Call btn_search_5_Click(sender, e)
                Case 6
                    Call btn_search_6_Click(sender, e)
                Case 7
                    Call btn_search_7_Click(sender, e)
                Case 11
                    Call btn_search_item_1_Click(sender, e)
                Case 12
                    Call btn_search_item_2_Click(sender, e)
                Case 13
                    Call btn_search_item_3_Click(sender, e)
                Case 14
                    Call btn_search_item_4_Click(sender, e)
                Case 15
                    Call btn_search_item_5_Click(sender, e)
                Case Else
                    Call setCustomerSearchOriginal(main_window, "")
            End Select

        Catch ex As Exception
            newLog = New clsLog()
            newLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Same transactional bulk flow as the rank update, but it writes the cmb_attribute text under
    ''' the attribute type chosen in cmb_attribute_type.
    ''' </summary>
    Private Sub btn_upd_attribute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_upd_attribute.Click
        Dim newLog As clsLog
        Dim tbl As DataTable
        Dim dr As DataRow
        Dim main_window As MainWindow
        Dim cmbText As String
        Dim sqlexObj As clsSQLEX
        Dim errorcode As Integer
        Dim cusCd As String
        Dim txt_code As String

        If dg_search.Rows.Count = 0 Then
            Exit Sub
        End If
        ' With no attribute type chosen, it stops before confirming and moves focus to the type
        ' combo box.
        If cmb_attribute_type.Text = "" Then
            ErrMsgDialog("属性を選択してください。")
            cmb_attribute_type.Focus()
            Exit Sub
        End If
        If MsgBox("この検索結果の" & cmb_attribute_type.Text & "を一括変更します。よろしいでしょうか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or MsgBoxStyle.Critical, "一括変更確認") = MsgBoxResult.Cancel Then
            Return
        End If

        tbl = Me.dg_search.DataSource

        cmbText = Me.cmb_attribute.Text
        ' The type is identified by the combo's SelectedValue, not by its displayed text, which is
        ' used only in the confirmation message.
        txt_code = Me.cmb_attribute_type.SelectedValue


        Try
            sqlexObj = New clsSQLEX()
            sqlexObj.BeginTransaction()

            For Each dr In tbl.Rows
                cusCd = dr("CUSTOMER_CD")

                errorcode = updateCustomerAttributeByCusCd(sqlexObj, cusCd, cmbText, txt_code)

                ' Any result other than 1 rolls back the whole batch, as in the rank update.
                If errorcode <> 1 Then
                    sqlexObj.RollbackTransaction()
                    ErrMsgDialog("他のユーザが変更中ですが、一括更新処理に失敗しました。")
                    Exit Sub
                End If
            Next

            sqlexObj.CommitTransaction()

            main_window = Me.MdiParent

            ' Reruns the same search as the rank update does, so the grid reflects the new
            ' attribute values.
            Select Case main_window.frmCustomerInfo.search_type
                Case 1
                    Call btn_search_1_Click(sender, e)
                Case 2
                    Call btn_search_2_Click(sender, e)
                Case 3
                    Call btn_search_3_Click(sender, e)
                Case 4
                    Call btn_search_4_Click(sender, e)
                Case 5
                    Call btn_search_5_Click(sender, e)
                Case 6
                    Call btn_search_6_Click(sender, e)
                Case 7
                    Call btn_search_7_Click(sender, e)
                Case 11
                    Call btn_search_item_1_Click(sender, e)
                Case 12
                    Call btn_search_item_2_Click(sender, e)
                Case 13
                    Call btn_search_item_3_Click(sender, e)
                Case 14
                    Call btn_search_item_4_Click(sender, e)
                Case 15
                    Call btn_search_item_5_Click(sender, e)
                Case Else
                    Call setCustomerSearchOriginal(main_window, "")
            End Select

        Catch ex As Exception
            newLog = New clsLog()
            newLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Clears this form's condition inputs and resets the condition form's items, then asks the
    ''' main window to show the condition entry form.
    ''' </summary>
    Private Sub btn_to_search_condition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_to_search_condition.Click
        Dim main As MainWindow
        Dim newLog As clsLog

        Try
            Me.search_condition_clear()

            main = Me.MdiParent

            main.frmSearchCondition.initAllItems()
            main.Event_顧客の検索条件入力フォーム()

        Catch ex As Exception
            newLog = New clsLog()
            newLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Visits only the direct children of grp_search_1, so controls inside nested containers are
    ''' not reset. Text boxes are emptied and combo boxes go to index 0, which requires every such
    ''' combo box to hold at least one item.
    ''' </summary>
    Private Sub search_condition_clear()
        Dim txt As System.Windows.Forms.Control

        For Each txt In Me.grp_search_1.Controls
            If TypeOf txt Is System.Windows.Forms.TextBox Then
                txt.Text = ""
            Else
                If TypeOf txt Is System.Windows.Forms.ComboBox Then
                    DirectCast(txt, System.Windows.Forms.ComboBox).SelectedIndex = 0

                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Exports the introducer/customer list for checked rows only to a CSV file chosen in the save
    ''' dialog.
    ''' </summary>
    Private Sub btn_intr_csv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_intr_csv.Click
        Dim existsCheckFlag As Integer
        Dim i As Integer
        Dim customerCdList As ArrayList
        Dim newLog As clsLog
        Dim csvObj As clsCreateCSVFile

        Try
            ' An empty grid exits before the check scan and before any message.
            If Me.dg_search.Rows.Count = 0 Then
                Exit Sub
            End If
            existsCheckFlag = 0
            i = 0
            customerCdList = New ArrayList()
            For i = 0 To Me.dg_search.Rows.Count - 1
                ' A single pass both detects checked rows and collects their customer codes in
                ' grid order.
                If Me.dg_search.Rows(i).Cells("Column1").Value = True Then
                    existsCheckFlag = 1
                    '帳票出力対象顧客コードリストの作成
                    customerCdList.Add(Me.dg_search.Rows(i).Cells("col_customer_cd").Value)
                End If
            Next
            If existsCheckFlag = 0 Then
                ErrMsgDialog("出力する顧客情報にチェックを入れてください。")
                Exit Sub
            End If

            '確認メッセージ
            If MsgBox("この操作は記録されます。", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or MsgBoxStyle.Critical, "帳票出力") = MsgBoxResult.Cancel Then
                Exit Sub
            End If

            If Me.SaveCsvDlg.ShowDialog = DialogResult.OK Then
                If Me.SaveCsvDlg.FileName <> "" Then
                    csvObj = New clsCreateCSVFile

                    ' createCSVFileForIntroducer reports success with True; False shows the
                    ' failure message.
                    If csvObj.createCSVFileForIntroducer(customerCdList, Me.SaveCsvDlg.FileName) = True Then
                        Call MsgBox("ファイルの出力が完了しました。", MsgBoxStyle.Information, "帳票出力完了")
                    Else
                        Call MsgBox("ファイルの出力に失敗しました。", MsgBoxStyle.Information, "帳票出力失敗")
                    End If

                    ' Logged whenever a file name was given, whether the CSV succeeded or failed;
                    ' an empty name skips the log here, unlike btn_print_Click.
                    mdl_systemSQL.outLog(mdl_Common.LOGIN_ID, "帳票出力", "紹介者・顧客一覧" & "CSV出力")

                Else
                    MsgBox("ファイルを選択してください。", MsgBoxStyle.Exclamation, "帳票出力")
                End If

            End If

        Catch ex As Exception
            newLog = New clsLog()
            newLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

End Class
