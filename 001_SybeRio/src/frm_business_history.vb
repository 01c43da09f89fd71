''' <summary>
''' 顧客の取引履歴一覧ダイアログ。dg_history は呼び出し元がバインドする（selectConstruction(顧客, "", False)）。
''' 確認ボタンは状態ごとの画面を開く（frm_house_info の工事履歴と同じ振り分け）。
''' </summary>
Public Class frm_business_history

    ''' <summary>
    ''' These values are set by the caller before ShowDialog.
    ''' </summary>
    Public select_customer_cd As String
    Public select_customer_name As String
    Public select_customer_tel As String

    Private Sub frm_business_history_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbl_customer_name.Text = select_customer_name
        lbl_customer_tel.Text = select_customer_tel
    End Sub

    Private Sub dg_history_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_history.CellContentClick
        Try
            ' A header click gives RowIndex -1 and is ignored.
            If e.RowIndex < 0 Then
                Exit Sub
            End If
            ' The business code comes from a grid cell, while the house code and house name are
            ' read from the bound DataRow.
            Dim business_cd As String = dg_history.Rows(e.RowIndex).Cells("col_history_business_cd").Value
            Dim row As DataRow = CType(dg_history.Rows(e.RowIndex).DataBoundItem, DataRowView).Row

            If dg_history.Columns(e.ColumnIndex).Name = "col_history_edit" Then
                '状態ごとの画面を開く
                Select Case CInt(dg_history.Rows(e.RowIndex).Cells("col_status").Value)
                    Case STATUS_NEGOTIATIONS
                        Dim frm_inquiry_edit As New frm_inquiry_edit()
                        frm_inquiry_edit.select_business_cd = business_cd
                        frm_inquiry_edit.select_customer_cd = select_customer_cd
                        ' Only the negotiations screen receives the customer code, the house code
                        ' and the labels.
                        frm_inquiry_edit.select_house_cd = convertDBNull(row("HOUSE_CD"))
                        frm_inquiry_edit.lbl_coustomer_name.Text = select_customer_name
                        frm_inquiry_edit.lbl_phone.Text = select_customer_tel
                        frm_inquiry_edit.lbl_house_name.Text = convertDBNull(row("HOUSE_NAME"))
                        frm_inquiry_edit.ShowDialog()
                        ' Each screen is disposed after ShowDialog, because a form shown modally
                        ' is not disposed when it closes.
                        frm_inquiry_edit.Dispose()
                    Case STATUS_ORDER
                        Dim frm_order As New frm_order()
                        frm_order.select_business_cd = business_cd
                        frm_order.ShowDialog()
                        frm_order.Dispose()
                    Case STATUS_DELIVERY
                        Dim frm_delivery As New frm_delivery()
                        frm_delivery.select_business_cd = business_cd
                        frm_delivery.ShowDialog()
                        frm_delivery.Dispose()
                    Case STATUS_CANCEL
                        Dim frm_cancel As New frm_cancel()
                        frm_cancel.select_business_cd = business_cd
                        frm_cancel.ShowDialog()
                        frm_cancel.Dispose()
                    Case STATUS_STOP
                        Dim frm_stop As New frm_stop()
                        frm_stop.select_business_cd = business_cd
                        frm_stop.ShowDialog()
                        frm_stop.Dispose()
                    Case STATUS_DEFERMENT
                        Dim frm_postponement As New frm_postponement()
                        frm_postponement.select_business_cd = business_cd
                        frm_postponement.ShowDialog()
                        frm_postponement.Dispose()
                End Select
                ' The list is reloaded whatever the detail screen returned.
                refresh_history()

            ElseIf dg_history.Columns(e.ColumnIndex).Name = "col_history_file" Then
                '工事ファイル選択
                Dim frm_file_select As New frm_file_select()
                ' Selecting a file does not reload the list.
                frm_file_select.select_business_cd = business_cd
                frm_file_select.ShowDialog()
                frm_file_select.Dispose()

            ElseIf dg_history.Columns(e.ColumnIndex).Name = "col_del" Then
                If MsgBox("工事名 " & dg_history.Rows(e.RowIndex).Cells("col_history_construction_name").Value & " の工事履歴情報を削除します。よろしいですか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton1 Or MsgBoxStyle.Question, "工事履歴情報削除確認") = MsgBoxResult.Ok Then
                    ' The list is reloaded only after a confirmed delete.
                    deleteAll_Inquiry(business_cd)
                    refresh_history()
                End If
            End If
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 一覧を取り直す（呼び出し元と同じ selectConstruction）
    ''' </summary>
    Private Sub refresh_history()
        ' AutoGenerateColumns is turned off before binding, so only the designer's columns appear.
        dg_history.AutoGenerateColumns = False
        dg_history.DataSource = selectConstruction(select_customer_cd, "", False).Tables(0)
    End Sub

    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        ' Close always returns OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
