' Handles the business list screen's grid buttons, paging buttons, load, activation and tab
' drawing. A detail click in the delivery, cancel or all grid checks and takes a customer lock,
' then opens a modal form for the clicked row. Only when that form returns OK are the lists
' requeried through getWhereSentence and the refresh methods; the lock is released afterwards
' either way. A delete click asks for confirmation, calls deleteAll_Inquiry with the row's
' business code and refreshes some or all lists. The next and back buttons shift the shared
' counters negotiations_count, order_count, delivery_count, cancel_count and all_count just before
' calling the matching refresh method. Each handler logs any exception through clsLog, shows a
' message and then stops the application with End.
Partial Public Class frm_business_list
    Inherits System.Windows.Forms.Form

    '***** 変数定義 START *****
    '***** 変数定義 E N D *****

    '----------------------------------------------------------------------------
    ' 処理名：引渡し一覧の業務ボタンクリック
    ' 機能  ：引渡し一覧の業務ボタンをクリックしたときに発生するイベント
    '
    ' 備考  ：
    '     名前                       I/O      型　      説明
    '----------------------------------------------------------------------------
    Private Sub dg_delivery_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_delivery.CellContentClick
        Dim frm As frm_delivery
        Dim dialogret As Integer
        Dim where As String
        ' Records whether this handler has taken the customer lock, so the Catch block releases
        ' the lock only when it was actually acquired.
        Dim locked As Boolean = False

        '例外処理開始
        Try
            ' Header clicks arrive with RowIndex -1, so the row check keeps header clicks from
            ' reaching Rows(e.RowIndex). Only the detail and delete columns react; clicks on other
            ' cells fall through both branches and do nothing.
            If dg_delivery.Columns(e.ColumnIndex).Name = "col_delivery_detail" And e.RowIndex >= 0 Then
                'ロックチェック
                If checkLockCustomer(dg_delivery.Rows(e.RowIndex).Cells("col_delivery_customer_cd").Value) = True Then
                    '共通メッセージ出力
                    ErrMsgDialog("他のユーザが変更中です。")
                    ' Leaves before LockCustomer runs, so a row locked by someone else is neither
                    ' opened nor locked or unlocked here.
                    Exit Sub
                End If

                'ロック設定
                LockCustomer(dg_delivery.Rows(e.RowIndex).Cells("col_delivery_customer_cd").Value)
                ' Set only after LockCustomer returns. If LockCustomer itself throws, locked is
                ' still False and the Catch block does not call unLockCustomer.
                locked = True

                frm = New frm_delivery
                ' frm_delivery gets only the business code; it has to look up everything else from
                ' that value itself.
                frm.select_business_cd = dg_delivery.Rows(e.RowIndex).Cells("col_delivery_business_cd").Value

                dialogret = 0
                ' Any result other than OK, such as closing the dialog or pressing cancel, leaves
                ' dialogret at 0, so no list is requeried.
                If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    dialogret = 1
                End If
                ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
                ' here once its result has been read.
                frm.Dispose()

                ' A saved change may move the business into another status, so all five lists are
                ' refreshed with the same where clause, not just the delivery list.
                If dialogret = 1 Then
                    where = getWhereSentence()
                    refreshNegoList(where)
                    refreshOrderList(where)
                    refreshDeliveryList(where)
                    refreshCancelList(where)
                    refreshAllList(where)
                End If

                'ボタン活性化 ※暫定
                btnEnable()

                'ロック解除
                locked = False
                ' locked is cleared before unLockCustomer runs, so if unLockCustomer throws, the
                ' Catch block does not try to release the lock a second time.
                unLockCustomer()


            ElseIf dg_delivery.Columns(e.ColumnIndex).Name = "col_delivery_del" And e.RowIndex >= 0 Then
                '受注削除
                If MsgBox("担当者" & dg_delivery.Rows(e.RowIndex).Cells("col_delivery_salesman").Value & _
                "の引渡し情報を削除します。よろしいですか？", _
                MsgBoxStyle.Critical Or MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "受注削除確認") = MsgBoxResult.Ok Then


                    ' The delete path neither checks nor takes the customer lock. After deleting,
                    ' only the delivery and all lists are refreshed, because the removed row can
                    ' appear only in those two.
                    Call deleteAll_Inquiry(dg_delivery.Rows(e.RowIndex).Cells("col_delivery_business_cd").Value)

                    where = getWhereSentence()
                    refreshDeliveryList(where)
                    refreshAllList(where)

                    'ボタン活性化 ※暫定
                    btnEnable()
                End If

            End If
        Catch objException As Exception
            ' Releases a lock still held because the exception came between LockCustomer and the
            ' normal unLockCustomer call, for example from the dialog or a refresh.
            If locked Then
                unLockCustomer()
            End If
            Dim frmvErrLog As New clsLog
            frmvErrLog.outErrLog(objException.Message & vbCrLf & objException.StackTrace)
            ' After logging the message and stack trace and showing error 90001, the End statement
            ' that follows ends the whole application rather than returning to the list.
            ErrMsgDialog_2(getErrMsg("90001", objException))
            End
        End Try
    End Sub

    '----------------------------------------------------------------------------
    ' 処理名：逸注一覧の業務ボタンクリック
    ' 機能  ：逸注一覧の業務ボタンをクリックしたときに発生するイベント
    '
    ' 備考  ：
    '     名前                       I/O      型　      説明
    '----------------------------------------------------------------------------
    Private Sub dg_cancel_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_cancel.CellContentClick
        Dim frm As frm_cancel
        Dim dialogret As Integer
        Dim where As String
        Dim locked As Boolean = False

        '例外処理開始
        Try
            ' Same flow as the delivery grid, but with the cancel grid's columns and frm_cancel as
            ' the modal form.
            If dg_cancel.Columns(e.ColumnIndex).Name = "col_cancel_detail" And e.RowIndex >= 0 Then

                'ロックチェック
                If checkLockCustomer(dg_cancel.Rows(e.RowIndex).Cells("col_cancel_customer_cd").Value) = True Then
                    '共通メッセージ出力
                    ErrMsgDialog("他のユーザが変更中です。")
                    ' Exits before any lock is taken, so the Catch block and unLockCustomer are
                    ' never involved for a row that is already locked.
                    Exit Sub
                End If

                'ロック設定
                LockCustomer(dg_cancel.Rows(e.RowIndex).Cells("col_cancel_customer_cd").Value)
                locked = True

                frm = New frm_cancel
                frm.select_business_cd = dg_cancel.Rows(e.RowIndex).Cells("col_cancel_business_cd").Value

                dialogret = 0
                If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    dialogret = 1
                End If
                ' Disposed right after its result is read, because modal forms are not disposed
                ' automatically on close.
                frm.Dispose()

                ' Only an OK result from frm_cancel leads to all five lists being refreshed.
                If dialogret = 1 Then
                    where = getWhereSentence()
                    refreshNegoList(where)
                    refreshOrderList(where)
                    refreshDeliveryList(where)
                    refreshCancelList(where)
                    refreshAllList(where)
                End If

                'ボタン活性化 ※暫定
                btnEnable()

                'ロック解除
                locked = False
                ' The flag is cleared first, so an exception from unLockCustomer cannot trigger a
                ' second unlock in the Catch block.
                unLockCustomer()

            ElseIf dg_cancel.Columns(e.ColumnIndex).Name = "col_cancel_del" And e.RowIndex >= 0 Then
                '受注削除
                If MsgBox("担当者" & dg_cancel.Rows(e.RowIndex).Cells("col_cancel_salesman").Value & _
                "の逸注情報を削除します。よろしいですか？", _
                MsgBoxStyle.Critical Or MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "逸注情報削除確認") = MsgBoxResult.Ok Then


                    ' As in the delivery grid, the delete takes no lock. Only the cancel and all
                    ' lists are refreshed afterwards, because those are the two grids that can
                    ' show the deleted row.
                    Call deleteAll_Inquiry(dg_cancel.Rows(e.RowIndex).Cells("col_cancel_business_cd").Value)

                    where = getWhereSentence()
                    refreshCancelList(where)
                    refreshAllList(where)

                    'ボタン活性化 ※暫定
                    btnEnable()
                End If

            End If
        Catch objException As Exception
            ' Releases the customer lock only if it was taken and not yet released on the normal
            ' path.
            If locked Then unLockCustomer()
            Dim frmvErrLog As New clsLog
            frmvErrLog.outErrLog(objException.Message & vbCrLf & objException.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", objException))
            End
        End Try
    End Sub

    '----------------------------------------------------------------------------
    ' 処理名：全ての一覧の業務ボタンクリック
    ' 機能  ：全ての一覧の業務ボタンをクリックしたときに発生するイベント
    '
    ' 備考  ：
    '     名前                       I/O      型　      説明
    '----------------------------------------------------------------------------
    Private Sub dg_all_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_all.CellContentClick
        Dim frm1 As frm_inquiry_edit
        Dim frm2 As frm_order
        Dim frm3 As frm_delivery
        Dim frm4 As frm_cancel
        Dim frm5 As frm_stop
        Dim frm6 As frm_postponement
        Dim dialogret As Integer
        Dim where As String
        Dim delstr As String
        ' The same locked-flag pattern as the other grids, shared by all six dialog branches
        ' below.
        Dim locked As Boolean = False

        '例外処理開始
        Try
            ' The all grid mixes every status, so both the detail and the delete branch choose
            ' their behaviour from the row's col_all_status value.
            If dg_all.Columns(e.ColumnIndex).Name = "col_all_detail" And e.RowIndex >= 0 Then
                '詳細ボタンが押下されました
                If checkLockCustomer(dg_all.Rows(e.RowIndex).Cells("col_all_customer_cd").Value) = True Then
                    '共通メッセージ出力
                    ErrMsgDialog("他のユーザが変更中です。")
                    Exit Sub
                End If

                'ロック設定
                LockCustomer(dg_all.Rows(e.RowIndex).Cells("col_all_customer_cd").Value)
                locked = True

                dialogret = 0
                ' The status value picks the form: 1 frm_inquiry_edit, 2 frm_order, 3
                ' frm_delivery, 4 frm_cancel, 5 frm_stop, 6 frm_postponement. The checks are
                ' separate If blocks, but each compares against a different constant, so at most
                ' one dialog opens. Any other value opens no dialog, dialogret stays 0, and the
                ' lock is still taken and then released below.
                If dg_all.Rows(e.RowIndex).Cells("col_all_status").Value = 1 Then
                    frm1 = New frm_inquiry_edit
                    frm1.select_business_cd = dg_all.Rows(e.RowIndex).Cells("col_all_business_cd").Value
                    ' Unlike the other forms, frm_inquiry_edit is also given the customer and
                    ' house codes.
                    frm1.select_customer_cd = dg_all.Rows(e.RowIndex).Cells("col_all_customer_cd").Value
                    frm1.select_house_cd = dg_all.Rows(e.RowIndex).Cells("col_all_house_cd").Value

                    ' Its labels are filled straight from the grid row before it is shown, so the
                    ' customer name, phone and house name it displays are the values currently in
                    ' the grid.
                    frm1.lbl_coustomer_name.Text = dg_all.Rows(e.RowIndex).Cells("col_all_customer_name").Value
                    frm1.lbl_phone.Text = dg_all.Rows(e.RowIndex).Cells("col_all_phone").Value
                    frm1.lbl_house_name.Text = dg_all.Rows(e.RowIndex).Cells("col_all_house_name").Value
                    If frm1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        dialogret = 1
                    End If
                    frm1.Dispose()
                End If

                If dg_all.Rows(e.RowIndex).Cells("col_all_status").Value = 2 Then
                    frm2 = New frm_order
                    frm2.select_business_cd = dg_all.Rows(e.RowIndex).Cells("col_all_business_cd").Value
                    If frm2.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        dialogret = 1
                    End If
                    frm2.Dispose()
                End If

                If dg_all.Rows(e.RowIndex).Cells("col_all_status").Value = 3 Then
                    frm3 = New frm_delivery
                    frm3.select_business_cd = dg_all.Rows(e.RowIndex).Cells("col_all_business_cd").Value
                    If frm3.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        dialogret = 1
                    End If
                    frm3.Dispose()
                End If

                If dg_all.Rows(e.RowIndex).Cells("col_all_status").Value = 4 Then
                    frm4 = New frm_cancel
                    frm4.select_business_cd = dg_all.Rows(e.RowIndex).Cells("col_all_business_cd").Value
                    If frm4.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        dialogret = 1
                    End If
                    frm4.Dispose()
                End If

                If dg_all.Rows(e.RowIndex).Cells("col_all_status").Value = 5 Then
                    frm5 = New frm_stop
                    frm5.select_business_cd = dg_all.Rows(e.RowIndex).Cells("col_all_business_cd").Value
                    If frm5.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        dialogret = 1
                    End If
                    frm5.Dispose()
                End If

                If dg_all.Rows(e.RowIndex).Cells("col_all_status").Value = 6 Then
                    frm6 = New frm_postponement
                    frm6.select_business_cd = dg_all.Rows(e.RowIndex).Cells("col_all_business_cd").Value
                    If frm6.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        dialogret = 1
                    End If
                    frm6.Dispose()
                End If

                ' Whichever of the six forms returned OK, the full refresh is identical. Because
                ' the row's status may have changed, every list is requeried.
                If dialogret = 1 Then
                    where = getWhereSentence()
                    refreshNegoList(where)
                    refreshOrderList(where)
                    refreshDeliveryList(where)
                    refreshCancelList(where)
                    refreshAllList(where)
                End If

                'ボタン活性化 ※暫定
                btnEnable()

                'ロック解除
                locked = False
                ' Reached only after any dialog has closed and the lists have been refreshed, so
                ' the customer stays locked for the whole edit.
                unLockCustomer()

            ElseIf dg_all.Columns(e.ColumnIndex).Name = "col_all_del" And e.RowIndex >= 0 Then
                '削除ボタンが押下されました
                delstr = ""
                ' Picks the word for the confirmation text from the same status codes as the
                ' detail branch. For a status outside 1 to 6, delstr stays empty, and the message
                ' then has nothing between "の" and "を".
                If dg_all.Rows(e.RowIndex).Cells("col_all_status").Value = 1 Then
                    delstr = "折衝中情報"
                ElseIf dg_all.Rows(e.RowIndex).Cells("col_all_status").Value = 2 Then
                    delstr = "受注情報"
                ElseIf dg_all.Rows(e.RowIndex).Cells("col_all_status").Value = 3 Then
                    delstr = "引渡し情報"
                ElseIf dg_all.Rows(e.RowIndex).Cells("col_all_status").Value = 4 Then
                    delstr = "逸注情報"
                ElseIf dg_all.Rows(e.RowIndex).Cells("col_all_status").Value = 5 Then
                    delstr = "中止情報"
                ElseIf dg_all.Rows(e.RowIndex).Cells("col_all_status").Value = 6 Then
                    delstr = "延期情報"
                End If

                ' The salesman name and delstr are joined into the prompt. For example, status 2
                ' with salesman X gives "担当者Xの受注情報を削除します。よろしいですか？". Only Ok leads to the delete.
                If MsgBox("担当者" & dg_all.Rows(e.RowIndex).Cells("col_all_salesman").Value & _
                "の" & delstr & _
                "を削除します。よろしいですか？", _
                MsgBoxStyle.Critical Or MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "受注削除確認") = MsgBoxResult.Ok Then


                    ' A row in the all grid may also appear in any one of the status lists, so
                    ' after the delete all five lists are refreshed.
                    Call deleteAll_Inquiry(dg_all.Rows(e.RowIndex).Cells("col_all_business_cd").Value)

                    where = getWhereSentence()
                    refreshNegoList(where)
                    refreshOrderList(where)
                    refreshDeliveryList(where)
                    refreshCancelList(where)
                    refreshAllList(where)

                    'ボタン活性化 ※暫定
                    btnEnable()
                End If


            End If
        Catch objException As Exception
            ' Same lock release rule as the other grids: only when the detail branch has locked
            ' and not yet unlocked.
            If locked Then unLockCustomer()
            Dim frmvErrLog As New clsLog
            frmvErrLog.outErrLog(objException.Message & vbCrLf & objException.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", objException))
            End
        End Try
    End Sub


    '----------------------------------------------------------------------------
    ' 処理名：折衝中一覧ボタン押下
    ' 機能  ：折衝中一覧ボタンをクリックしたときに発生するイベント
    '
    ' 備考  ：
    '     名前                       I/O      型　      説明
    '----------------------------------------------------------------------------
    Private Sub btn_negotiations_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_negotiations_next.Click
        Dim where As String

        '例外処理開始
        Try
            If lbl_nego_search_count.Text <> "" Then
                ' Only this next button does nothing while lbl_nego_search_count is empty. Each
                ' click adds 1000000 to the counter before refreshNegoList runs with a fresh where
                ' clause. Starting from 0, two clicks give 2000000.
                negotiations_count = negotiations_count + 1000000
                where = getWhereSentence()
                refreshNegoList(where)
            End If
        Catch objException As Exception
            Dim frmvErrLog As New clsLog
            frmvErrLog.outErrLog(objException.Message & vbCrLf & objException.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", objException))
            End
        End Try
    End Sub

    '----------------------------------------------------------------------------
    ' 処理名：折衝中一覧ボタン押下
    ' 機能  ：折衝中一覧ボタンをクリックしたときに発生するイベント
    '
    ' 備考  ：
    '     名前                       I/O      型　      説明
    '----------------------------------------------------------------------------
    Private Sub btn_negotiations_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_negotiations_back.Click
        Dim where As String

        '例外処理開始
        Try
            ' Subtracts 1000000 with no check, so repeated clicks can take the counter below 0.
            ' For example, from 1000000, two clicks give -1000000.
            negotiations_count = negotiations_count - 1000000
            where = getWhereSentence()
            refreshNegoList(where)
        Catch objException As Exception
            Dim frmvErrLog As New clsLog
            frmvErrLog.outErrLog(objException.Message & vbCrLf & objException.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", objException))
            End
        End Try
    End Sub

    '----------------------------------------------------------------------------
    ' 処理名：逸注ボタン押下
    ' 機能  ：逸注一覧ボタンをクリックしたときに発生するイベント
    '
    ' 備考  ：
    '     名前                       I/O      型　      説明
    '----------------------------------------------------------------------------
    Private Sub btn_cancel_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel_next.Click
        Dim where As String

        '例外処理開始
        Try
            ' Adds 1000000 to cancel_count unconditionally, with no label check like the
            ' negotiation list's, and then requeries only the cancel list.
            cancel_count = cancel_count + 1000000
            where = getWhereSentence()
            refreshCancelList(where)
        Catch objException As Exception
            Dim frmvErrLog As New clsLog
            frmvErrLog.outErrLog(objException.Message & vbCrLf & objException.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", objException))
            End
        End Try
    End Sub

    '----------------------------------------------------------------------------
    ' 処理名：逸注ボタン押下
    ' 機能  ：逸注一覧ボタンをクリックしたときに発生するイベント
    '
    ' 備考  ：
    '     名前                       I/O      型　      説明
    '----------------------------------------------------------------------------
    Private Sub btn_cancel_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel_back.Click
        Dim where As String

        '例外処理開始
        Try
            ' Subtracts 1000000 from cancel_count with no lower bound and refreshes only the
            ' cancel list.
            cancel_count = cancel_count - 1000000
            where = getWhereSentence()
            refreshCancelList(where)
        Catch objException As Exception
            Dim frmvErrLog As New clsLog
            frmvErrLog.outErrLog(objException.Message & vbCrLf & objException.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", objException))
            End
        End Try
    End Sub

    '----------------------------------------------------------------------------
    ' 処理名：引渡しボタン押下
    ' 機能  ：引渡し一覧ボタンをクリックしたときに発生するイベント
    '
    ' 備考  ：
    '     名前                       I/O      型　      説明
    '----------------------------------------------------------------------------
    Private Sub btn_delivery_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delivery_next.Click
        Dim where As String

        '例外処理開始
        Try
            ' Each click adds 1000000 to delivery_count, and only the delivery list is requeried
            ' with the current search conditions.
            delivery_count = delivery_count + 1000000
            where = getWhereSentence()
            refreshDeliveryList(where)
        Catch objException As Exception
            Dim frmvErrLog As New clsLog
            frmvErrLog.outErrLog(objException.Message & vbCrLf & objException.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", objException))
            End
        End Try
    End Sub

    '----------------------------------------------------------------------------
    ' 処理名：引渡しボタン押下
    ' 機能  ：引渡し一覧ボタンをクリックしたときに発生するイベント
    '
    ' 備考  ：
    '     名前                       I/O      型　      説明
    '----------------------------------------------------------------------------
    Private Sub btn_delivery_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delivery_back.Click
        Dim where As String

        '例外処理開始
        Try
            ' Reverses one next click by subtracting 1000000. Nothing stops delivery_count from
            ' going negative.
            delivery_count = delivery_count - 1000000
            where = getWhereSentence()
            refreshDeliveryList(where)
        Catch objException As Exception
            Dim frmvErrLog As New clsLog
            frmvErrLog.outErrLog(objException.Message & vbCrLf & objException.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", objException))
            End
        End Try
    End Sub

    '----------------------------------------------------------------------------
    ' 処理名：受注ボタン押下
    ' 機能  ：受注一覧ボタンをクリックしたときに発生するイベント
    '
    ' 備考  ：
    '     名前                       I/O      型　      説明
    '----------------------------------------------------------------------------
    Private Sub btn_order_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_order_next.Click
        Dim where As String

        '例外処理開始
        Try
            ' Adds 1000000 to order_count and requeries only the order list, leaving the other
            ' tabs as they are.
            order_count = order_count + 1000000
            where = getWhereSentence()
            refreshOrderList(where)
        Catch objException As Exception
            Dim frmvErrLog As New clsLog
            frmvErrLog.outErrLog(objException.Message & vbCrLf & objException.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", objException))
            End
        End Try
    End Sub

    '----------------------------------------------------------------------------
    ' 処理名：受注ボタン押下
    ' 機能  ：受注一覧ボタンをクリックしたときに発生するイベント
    '
    ' 備考  ：
    '     名前                       I/O      型　      説明
    '----------------------------------------------------------------------------
    Private Sub btn_order_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_order_back.Click
        Dim where As String

        '例外処理開始
        Try
            ' Subtracts 1000000 from order_count without a bound check and then refreshes the
            ' order list.
            order_count = order_count - 1000000
            where = getWhereSentence()
            refreshOrderList(where)
        Catch objException As Exception
            Dim frmvErrLog As New clsLog
            frmvErrLog.outErrLog(objException.Message & vbCrLf & objException.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", objException))
            End
        End Try
    End Sub

    '----------------------------------------------------------------------------
    ' 処理名：全てボタン押下
    ' 機能  ：全て一覧ボタンをクリックしたときに発生するイベント
    '
    ' 備考  ：
    '     名前                       I/O      型　      説明
    '----------------------------------------------------------------------------
    Private Sub btn_all_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_all_next.Click
        Dim where As String

        '例外処理開始
        Try
            ' Adds 1000000 to all_count and requeries only the all list.
            all_count = all_count + 1000000
            where = getWhereSentence()
            refreshAllList(where)
        Catch objException As Exception
            Dim frmvErrLog As New clsLog
            frmvErrLog.outErrLog(objException.Message & vbCrLf & objException.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", objException))
            End
        End Try
    End Sub

    '----------------------------------------------------------------------------
    ' 処理名：全てボタン押下
    ' 機能  ：全て一覧ボタンをクリックしたときに発生するイベント
    '
    ' 備考  ：
    '     名前                       I/O      型　      説明
    '----------------------------------------------------------------------------
    Private Sub btn_all_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_all_back.Click
        Dim where As String

        '例外処理開始
        Try
            ' Subtracts 1000000 from all_count without a bound check and refreshes only the all
            ' list.
            all_count = all_count - 1000000
            where = getWhereSentence()
            refreshAllList(where)
        Catch objException As Exception
            Dim frmvErrLog As New clsLog
            frmvErrLog.outErrLog(objException.Message & vbCrLf & objException.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", objException))
            End
        End Try
    End Sub


    '----------------------------------------------------------------------------
    ' 処理名：一覧画面アクティベート処理
    ' 機能  ：一覧画面が開かれたときに発生するイベント
    '
    ' 備考  ：
    '     名前                       I/O      型　      説明
    '----------------------------------------------------------------------------
    Private Sub frm_business_list_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        '例外処理開始
        Try
            ' Activated fires whenever focus returns to this form, including after every detail
            ' dialog closes. Load therefore runs again each time, re-querying the combo sources
            ' and resetting both year filters to blank; the chosen year, rank, inquiry kind and
            ' construction form filters are then selected again.
            Dim year1 As String = cmb_date1_year.Text
            ' The combo texts are read before Load runs, because Load clears the year items and
            ' rebinds the other three combos, which replaces what is shown in them.
            Dim year2 As String = cmb_date2_year.Text
            Dim rank As String = cmb_rank.Text
            Dim kind As String = cmb_inquiry_kind.Text
            Dim construction As String = cmb_construction_form.Text
            ' On the first showing, this makes Load run twice: once through the Load event and
            ' once here.
            Call frm_business_list_Load(sender, e)
            ' FindStringExact returns -1 when the saved text no longer matches any item, and
            ' setting SelectedIndex to -1 leaves that combo with no selection instead of raising
            ' an error.
            cmb_date1_year.SelectedIndex = cmb_date1_year.FindStringExact(year1)
            cmb_date2_year.SelectedIndex = cmb_date2_year.FindStringExact(year2)
            cmb_rank.SelectedIndex = cmb_rank.FindStringExact(rank)
            cmb_inquiry_kind.SelectedIndex = cmb_inquiry_kind.FindStringExact(kind)
            cmb_construction_form.SelectedIndex = cmb_construction_form.FindStringExact(construction)
        Catch objException As Exception
            Dim frmvErrLog As New clsLog
            frmvErrLog.outErrLog(objException.Message & vbCrLf & objException.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", objException))
            End
        End Try
    End Sub
    '----------------------------------------------------------------------------
    ' 処理名：一覧画面起動処理
    ' 機能  ：一覧画面が開かれたときに発生するイベント
    '
    ' 備考  ：
    '     名前                       I/O      型　      説明
    '----------------------------------------------------------------------------
    Private Sub frm_business_list_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim clsName As clsCommonName
        Dim drv_rank As DataSet
        Dim i As Integer
        Dim frmvErrLog As clsLog

        '例外処理開始
        Try
            ' Clearing both year lists first keeps repeated Load calls from Activated from adding
            ' the same years again.
            clsName = New clsCommonName
            cmb_date1_year.Items.Clear()
            cmb_date2_year.Items.Clear()

            'エントリー日 1段目の年をコンボボックスに設定
            cmb_date1_year.Items.Add("")
            cmb_date2_year.Items.Add("")
            ' Years are added newest first, from the current year plus ADD_YEAR down to
            ' START_YEAR. If START_YEAR is greater than that upper year, the loop does not run and
            ' only the blank item is left.
            For i = Now.Year + ADD_YEAR To START_YEAR Step -1
                cmb_date1_year.Items.Add(i)
                cmb_date2_year.Items.Add(i)
            Next

            ' Index 0 is the blank entry added above, so Load leaves neither year filter with a
            ' year chosen; on activation, Activated selects the user's years again.
            cmb_date1_year.SelectedIndex = 0
            cmb_date2_year.SelectedIndex = 0


            'ランク情報コンボ設定
            drv_rank = selectRank_sp()
            ' selectRank_sp is called each time Load runs, so the rank choices reflect the data as
            ' of the latest activation.
            Me.cmb_rank.DataSource = drv_rank.Tables(0)
            Me.cmb_rank.DisplayMember = "RANK_NAME"
            ' The update combo is bound to a copy of the table. Two combos bound to the same
            ' DataTable share one binding position, so choosing a rank in one would change the
            ' other.
            Me.cmb_upd_rank.DataSource = drv_rank.Tables(0).Copy
            Me.cmb_upd_rank.DisplayMember = "RANK_NAME"

            'コース名コンボ設定
            Me.cmb_inquiry_kind.DataSource = (clsName.getCourse_sp()).Tables(0)
            Me.cmb_inquiry_kind.DisplayMember = "NAME"

            'パッケージ名コンボ設定
            Me.cmb_construction_form.DataSource = (clsName.getConstruction_sp()).Tables(0)
            Me.cmb_construction_form.DisplayMember = "NAME"

            'タブコントロールの文字列及び背景色を自由に変更する
            tab_search_list.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
            'DrawItemイベントハンドラを追加するフォーム内で行っている
            '※Initializeコンポーネント内で設定する場合、手動でフィールドを修正する必要があるため
            RemoveHandler tab_search_list.DrawItem, _
                       AddressOf Me.tab_search_list_DrawItem
            ' Load runs on every activation, and the Handles clause has already attached this
            ' handler once. Removing one attachment before adding one keeps the count at exactly
            ' one: after the first Load it goes from 1 to 0 and back to 1, and each later Load
            ' repeats this. Without the RemoveHandler, each activation would add another handler
            ' and each tab would be painted once more.
            AddHandler tab_search_list.DrawItem, _
                       AddressOf Me.tab_search_list_DrawItem

        Catch objException As Exception
            frmvErrLog = New clsLog
            frmvErrLog.outErrLog(objException.Message & vbCrLf & objException.StackTrace)
            ' An error while filling the combos is logged and reported, and End then stops the
            ' application. The form is never left half filled.
            ErrMsgDialog_2(getErrMsg("90001", objException))
            End
        End Try

    End Sub
    '----------------------------------------------------------------------------
    ' 処理名：タブ描画処理
    ' 機能  ：タブの描画時にイベントを発生させる
    '
    ' 備考  ：
    '     名前                       I/O      型　      説明
    '----------------------------------------------------------------------------
    Private Sub tab_search_list_DrawItem(sender As Object, _
        e As System.Windows.Forms.DrawItemEventArgs) Handles tab_search_list.DrawItem

        Dim brForeColor As Brush
        Dim brBackColor As Brush
        Dim sf As StringFormat
        Dim strTabText As String
        Dim rcTabText As RectangleF
        Dim tc As System.Windows.Forms.TabControl
        Dim frmvErrLog As clsLog

        '例外処理開始
        Try
            ' sender is the tab control raising the event, and e.Index selects the tab page being
            ' drawn.
            tc = CType(sender, TabControl)
            'タブに書かれているテキストを取得
            strTabText = tc.TabPages(e.Index).Text

            'テキストの背景色を決定する
            '初めの（色変更なし）一旦オレンジで半透明で全面塗りつぶす
            Dim brush4 As New SolidBrush(Color.FromArgb(100, 240, 170, 150))
            ' The alpha value of 100 out of 255 makes the orange fill partly transparent. The
            ' check is exact equality on a flags value, so only a state of Selected alone gets the
            ' orange fill; a state that combines Selected with another flag falls to the Gainsboro
            ' branch.
            If e.State = DrawItemState.Selected Then
                brForeColor = Brushes.Black
                brBackColor = brush4
            Else
                brForeColor = Brushes.Black
                brBackColor = Brushes.Gainsboro
            End If

            ' A new StringFormat is made on every draw, which is why it is disposed at the end.
            sf = New StringFormat()
            '中央揃えにする
            sf.Alignment = StringAlignment.Center
            sf.LineAlignment = StringAlignment.Center

            ' Owner drawing paints nothing by itself, so the whole tab area is filled first and
            ' the text is drawn over it.
            e.Graphics.FillRectangle(brBackColor, e.Bounds)

            ' The text rectangle is the same as the tab bounds, so with centre alignment in both
            ' directions the caption is centred in the tab.
            rcTabText = New RectangleF(
                e.Bounds.X, e.Bounds.Y,
                e.Bounds.Width,
                e.Bounds.Height)

            ' The control's own font is used, so only the colours differ from the standard tab
            ' appearance.
            e.Graphics.DrawString(strTabText, e.Font, brForeColor, rcTabText, sf)
            ' brush4 and sf are disposed because they are created on every draw. Brushes.Black and
            ' Brushes.Gainsboro are shared system brushes and must not be disposed.
            brush4.Dispose()
            sf.Dispose()

        Catch objException As Exception
            ' An exception while drawing is logged and then ends the application, like any other
            ' error in this form.
            frmvErrLog = New clsLog
            frmvErrLog.outErrLog(objException.Message & vbCrLf & objException.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", objException))
            End
        End Try

    End Sub

End Class
