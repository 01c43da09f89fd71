' When a row's edit or delete link in the subcontractor grid is clicked, this handler opens the
' edit dialog and saves inside a transaction, or asks for confirmation and deletes; in both cases
' it then reloads the grid for the same site code.
Partial Public Class frm_delivery
    Inherits System.Windows.Forms.Form

	Private Sub dg_trader_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_trader.CellContentClick
		Try
			'╔════════════════════════════════════════╗
			'║  協力業者一覧　編集クリック時処理
			'╚════════════════════════════════════════╝
			If dg_trader.Columns(e.ColumnIndex).Name = "col_trader_edit" And e.RowIndex >= 0 Then
				Dim frm_biz_trader As New frm_business_trader
				' The site code and sequence number from the clicked row identify the record; they
				' are handed to the dialog and reused for the update and the reload.
				Dim business_cd As String = dg_trader.Rows(e.RowIndex).Cells("col_trader_business_cd").Value
				Dim sequence_num As String = dg_trader.Rows(e.RowIndex).Cells("col_trader_sequence_num").Value
				frm_biz_trader.select_business_cd = business_cd '現場コードをセット
				frm_biz_trader.select_sequence_num = sequence_num
				If frm_biz_trader.ShowDialog() = Windows.Forms.DialogResult.OK Then
					Dim sqlex As New clsSQLEX
					sqlex.BeginTransaction()
					' The phone number is joined from three boxes, e.g. "03", "1234", "5678" gives
					' "03-1234-5678"; blank boxes still leave the hyphens.
					Dim ret_system As Integer = updateTrader(sqlex, business_cd, sequence_num, frm_biz_trader.cmb_gyousyu.Text, frm_biz_trader.cmb_trader.Text, frm_biz_trader.txt_person.Text, _
															  frm_biz_trader.txt_phone_top.Text & "-" & frm_biz_trader.txt_phone_middle.Text & "-" & frm_biz_trader.txt_phone_bottom.Text, _
															  frm_biz_trader.txt_memo.Text, frm_biz_trader.txt_order_money.Text)
					' Only a return of 1 commits and refreshes; any other value rolls back and
					' leaves the grid as it was.
					If ret_system = 1 Then
						sqlex.CommitTransaction()
						refresh_trader(selectTraderList(business_cd))
					Else
						sqlex.RollbackTransaction()
					End If
				End If
				frm_biz_trader.Dispose()
			ElseIf dg_trader.Columns(e.ColumnIndex).Name = "col_trader_del" And e.RowIndex >= 0 Then
				'╔════════════════════════════════════════╗
				'║  協力業者一覧　削除クリック時処理
				'╚════════════════════════════════════════╝
				Dim sub_name As String = convertDBNull(dg_trader.Rows(e.RowIndex).Cells("col_trader_subcontractor_name").Value)
				' A blank name falls back to a generic label so the confirmation text still reads
				' properly.
				If sub_name = "" Then sub_name = "協力業者情報"
				If MsgBox(sub_name & "を削除します。よろしいですか？", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.Critical, "協力業者情報削除確認") = MsgBoxResult.Ok Then

					Dim business_cd As String = dg_trader.Rows(e.RowIndex).Cells("col_trader_business_cd").Value
					Dim sequence_num As String = dg_trader.Rows(e.RowIndex).Cells("col_trader_sequence_num").Value
					deleteTrader(business_cd, sequence_num)
					refresh_trader(selectTraderList(business_cd))
					MsgBox(sub_name & "を削除しました。", MsgBoxStyle.Information, "協力業者情報削除確認完了")
				End If

			End If
		Catch ex As Exception
            ' Any exception is logged with its stack trace and shown, then End stops the whole
            ' application.
            Dim log As New clsLog
            log.outErrLog(ex.Message + vbNewLine + ex.StackTrace)
			ErrMsgDialog_2(getErrMsg("90001", ex))
			End
		End Try

	End Sub
End Class
