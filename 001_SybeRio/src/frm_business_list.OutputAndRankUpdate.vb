' Lets the user act on the five result grids, one per tab of tab_search_list: open an output
' dialog fed with the selected grid's data and row order, or set one rank on every row of that
' grid's table in a single transaction. The tab index 0 to 4 picks the grid in each handler, so
' the same index-to-grid mapping is repeated and must be kept in step if tabs change. btnEnable
' ties both action buttons to whether the selected grid has rows, and it runs each time the tab
' changes.
Partial Public Class frm_business_list
    Inherits System.Windows.Forms.Form

    Private Sub btn_output_list_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_output_list.Click

        ' Any exception is logged with its stack trace and shown as error 90001, and then End
        ' stops the whole application.
        Try
            Dim ofrm As frm_output_list = New frm_output_list

            ' Keys are read from the grid rows, not from the DataTable, so the list follows the
            ' order the rows currently show, for example after the user sorts a column; it goes to
            ' the dialog alongside the bound table itself.
            Dim sort_key_list As ArrayList = New ArrayList

            ' Index 0 to 4 maps to negotiations, order, delivery, cancel and all; any other index
            ' leaves sort_key_list and dt_cus unset on the dialog.
            If (Me.tab_search_list.SelectedIndex = 0) Then

                For i As Integer = 0 To Me.dg_negotiations.Rows.Count - 1

                    sort_key_list.Add(CStr(Me.dg_negotiations.Rows(i).Cells("col_business_cd").Value))

                Next

                ofrm.sort_key_list = sort_key_list
                ofrm.dt_cus = Me.dg_negotiations.DataSource

            ElseIf (Me.tab_search_list.SelectedIndex = 1) Then

                For i As Integer = 0 To Me.dg_order.Rows.Count - 1

                    sort_key_list.Add(CStr(Me.dg_order.Rows(i).Cells("col_order_business_cd").Value))

                Next

                ofrm.sort_key_list = sort_key_list
                ofrm.dt_cus = Me.dg_order.DataSource

            ElseIf (Me.tab_search_list.SelectedIndex = 2) Then

                For i As Integer = 0 To Me.dg_delivery.Rows.Count - 1

                    sort_key_list.Add(CStr(Me.dg_delivery.Rows(i).Cells("col_delivery_business_cd").Value))

                Next

                ofrm.sort_key_list = sort_key_list
                ofrm.dt_cus = Me.dg_delivery.DataSource

            ElseIf (Me.tab_search_list.SelectedIndex = 3) Then

                For i As Integer = 0 To Me.dg_cancel.Rows.Count - 1

                    sort_key_list.Add(CStr(Me.dg_cancel.Rows(i).Cells("col_cancel_business_cd").Value))

                Next

                ofrm.sort_key_list = sort_key_list
                ofrm.dt_cus = Me.dg_cancel.DataSource

            ElseIf (Me.tab_search_list.SelectedIndex = 4) Then

                For i As Integer = 0 To Me.dg_all.Rows.Count - 1

                    sort_key_list.Add(CStr(Me.dg_all.Rows(i).Cells("col_all_business_cd").Value))

                Next

                ofrm.sort_key_list = sort_key_list
                ofrm.dt_cus = Me.dg_all.DataSource

            End If

            ofrm.str_Kensaku = lbl_SearchString.Text

            ' ShowDialog blocks until the dialog closes, so Dispose runs only afterwards.
            ofrm.ShowDialog()
            ofrm.Dispose()


        Catch ex As Exception
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            End
        End Try

    End Sub

    Private Sub tab_search_list_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tab_search_list.SelectedIndexChanged

        ' The tab just selected may have an empty grid, so button availability is recomputed on
        ' every switch.
        Me.btnEnable()

    End Sub

    Private Sub btnEnable()

        ' Starts as enabled, so a tab index outside 0 to 4 leaves both buttons on; only an empty
        ' grid on the selected tab turns them off.
        Dim btn_enable As Boolean = True

        If Me.tab_search_list.SelectedIndex = 0 Then

            If Me.dg_negotiations.Rows.Count = 0 Then

                btn_enable = False

            End If

        ElseIf Me.tab_search_list.SelectedIndex = 1 Then

            If Me.dg_order.Rows.Count = 0 Then

                btn_enable = False

            End If

        ElseIf Me.tab_search_list.SelectedIndex = 2 Then

            If Me.dg_delivery.Rows.Count = 0 Then

                btn_enable = False

            End If

        ElseIf Me.tab_search_list.SelectedIndex = 3 Then

            If Me.dg_cancel.Rows.Count = 0 Then

                btn_enable = False

            End If

        ElseIf Me.tab_search_list.SelectedIndex = 4 Then

            If Me.dg_all.Rows.Count = 0 Then

                btn_enable = False

            End If

        End If

        ' Output and rank update share one state because both need at least one row; for example,
        ' a cancel tab with 0 rows disables both.
        Me.btn_output_list.Enabled = btn_enable
        Me.btn_upd_rank.Enabled = btn_enable

    End Sub

    Private Sub btn_upd_rank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_upd_rank.Click

        Try
            ' The rank comes from the combo box text, so an empty text stops here, before the
            ' confirmation prompt is shown.
            Dim strNewRank As String = cmb_upd_rank.Text
            If strNewRank = "" Then
                Call mdl_Err.ErrMsgDialog("ランクを選択して下さい")
                Exit Sub
            End If

            ' 確認メッセージ
            If MsgBox("この検索結果のランクを一括変更します。よろしいでしょうか？", _
                    MsgBoxStyle.Question Or MsgBoxStyle.OkCancel Or _
                    MsgBoxStyle.Critical, "一括変更確認") = MsgBoxResult.Cancel Then
                Exit Sub
            End If

            ' The selected tab's bound DataTable replaces this new table; an index outside 0 to 4
            ' keeps it empty, so the loop below does nothing and an empty transaction is
            ' committed.
            Dim dtSource As New DataTable

            If Me.tab_search_list.SelectedIndex = 0 Then

                dtSource = Me.dg_negotiations.DataSource

            ElseIf Me.tab_search_list.SelectedIndex = 1 Then

                dtSource = Me.dg_order.DataSource

            ElseIf Me.tab_search_list.SelectedIndex = 2 Then

                dtSource = Me.dg_delivery.DataSource

            ElseIf Me.tab_search_list.SelectedIndex = 3 Then

                dtSource = Me.dg_cancel.DataSource

            ElseIf Me.tab_search_list.SelectedIndex = 4 Then

                dtSource = Me.dg_all.DataSource

            End If

            ' Every row update goes through this one transaction object, so the rank change is
            ' applied to all rows or to none.
            Dim cSql As New clsSQLEX
            ' トランザクション開始
            cSql.BeginTransaction()

            ' 検索結果ループ中は一括更新
            Dim nUpdRes As Integer
            Dim strCusCd As String
            For Each dr As DataRow In dtSource.Rows
                ' The key is read from the bound table's BUSINESS_CD column, not from a grid cell.
                strCusCd = dr("BUSINESS_CD")
                nUpdRes = mdl_businessSQL.updateBusinessRankByCusCd(cSql, strCusCd, strNewRank)
                ' Only a result of exactly 1 counts as success; any other value, such as 0 or 2,
                ' rolls back every update made earlier in this loop and leaves without a message
                ' and without re-running the search.
                If Not (nUpdRes = 1) Then
                    ' コミットせずに終了して下さい
                    cSql.RollbackTransaction()
                    Exit Sub
                End If
            Next
            ' トランザクションコミット
            cSql.CommitTransaction()

            ' 検索を再処理する
            Call btn_serch_Click(sender, e)

        Catch ex As Exception
            ' An exception here, including one raised by a row update, is logged and reported as
            ' error 90001, and then the application ends, just as in the output handler.
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            End
        End Try
    End Sub

End Class
