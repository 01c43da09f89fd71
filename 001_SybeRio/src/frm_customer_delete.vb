' Deletes one customer and all of its related records after the user confirms, or cancels back to
' the customer search list. Both buttons go through the MDI parent MainWindow to re-run the quick
' customer search. Cancel also restores the grid's scroll position from a public field that must
' be set before this form is used. Any exception is logged, shown in a dialog, and then ends the
' whole application.
Option Explicit On
Imports System.Windows.Forms
Public Class frm_customer_delete

    ''' <summary>
    ''' Index of the first visible search-grid row; Cancel restores it only when it is non-negative
    ''' and below the current row count, e.g. 12 with 30 rows is restored, 30 is skipped.
    ''' </summary>
    Public first_displayed_scrolling_row_index As Integer

    '顧客削除画面「キャンセル」ボタンの処理定義
    Private Sub btn_cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        'エラートラップ設定
        Try
            Dim frmMain As MainWindow
            ' This form must be an MDI child of MainWindow, otherwise this cast or the next member
            ' access throws into the fatal handler.
            frmMain = CType(Me.MdiParent, MainWindow)

            '検索一覧の復元
            frmMain.Event_顧客の一発検索フォーム()
            '行スクロール位置の復元
            If frmMain.frmCustomerSearch.dg_search.RowCount > first_displayed_scrolling_row_index And first_displayed_scrolling_row_index >= 0 Then

                ' The range check above keeps this assignment from throwing when the re-run search
                ' returns fewer rows than before.
                frmMain.frmCustomerSearch.dg_search.FirstDisplayedScrollingRowIndex = first_displayed_scrolling_row_index

            End If

        Catch ex As Exception
            ' Errors are fatal here: after logging and the message dialog, End terminates the
            ' whole program rather than just this form.
            Dim errobj As New clsLog
            'エラーログの出力
            errobj.outErrLog(ex.Message & vbCrLf _
            & ex.StackTrace)
            'エラーメッセージの表示
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    '顧客削除画面「削除する」ボタンの処理定義
    Private Sub btn_delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_delete.Click
        'エラートラップ設定
        Try
            Dim ret As Integer
            ret = MsgBox("削除すると本顧客のすべての内容がなくなります。" & Chr(13) & Chr(10) & "よろしいですか？", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.Critical, "顧客情報削除確認")

            ' Only OK proceeds; Cancel or closing the dialog leaves every record untouched.
            If ret = MsgBoxResult.Ok Then
                Dim frmMain As MainWindow
                frmMain = CType(Me.MdiParent, MainWindow)

                ' Deletions run one after another using the code shown in lbl_customer_cd; if one
                ' throws, the rest are skipped and the program ends.
                deleteCustomer(lbl_customer_cd.Text)            ' 顧客データ
                deleteHistory(lbl_customer_cd.Text, "")         ' 履歴データ
                deleteFamily(lbl_customer_cd.Text, "")          ' 家族データ
                deletePet(lbl_customer_cd.Text, "")             ' ペットデータ
                deleteJob(lbl_customer_cd.Text, "")             ' 勤務先データ
                deleteDiagnosis(lbl_customer_cd.Text, "", "")   ' 診断データ
                deleteHouse(lbl_customer_cd.Text, "")           ' 住宅データ
                deleteIntroducer(lbl_customer_cd.Text, "")      ' 紹介者データ
                deleteApplianceAll(lbl_customer_cd.Text, "")    ' 機器データ
                deleteTraderAll(lbl_customer_cd.Text, "")       ' 取引データ
                deleteBusinessFromCustomerCd("TBL_MEMO", lbl_customer_cd.Text, "")                ' メモデータ
                deleteBusinessFromCustomerCd("TBL_CANCEL", lbl_customer_cd.Text, "")              ' キャンセルデータ
                deleteBusinessFromCustomerCd("TBL_STOP", lbl_customer_cd.Text, "")                ' 一時中止データ
                deleteBusinessFromCustomerCd("TBL_POSTPONEMENT", lbl_customer_cd.Text, "")        ' 先延べデータ
                deleteBusinessFromCustomerCd("TBL_ESTIMATE", lbl_customer_cd.Text, "")            ' 見積データ
                deleteBusinessFromCustomerCd("TBL_ORDER", lbl_customer_cd.Text, "")               ' 契約データ
                deleteBusinessFromCustomerCd("TBL_FILE", lbl_customer_cd.Text, "")                ' その他データ
                deleteAllFile(lbl_customer_cd.Text, "")                                           ' その他ファイル
                deleteBusinessFromCustomerCd("TBL_BUSINESS", lbl_customer_cd.Text, "")            ' ビジネスデータ
                deleteIntroducerForLink(lbl_customer_cd.Text)

                '検索リストの削除
                clearSearchList(frmMain)

                ' On this path the scroll position is not restored; the search is simply re-run so
                ' the grid no longer lists the deleted customer.
                Call MsgBox("顧客を削除しました。", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "顧客情報削除完了")

                '検索一覧の復元
                frmMain.Event_顧客の一発検索フォーム()

            End If

        Catch ex As Exception
            Dim errobj As New clsLog
            'エラーログの出力
            errobj.outErrLog(ex.Message & vbCrLf _
            & ex.StackTrace)
            'エラーメッセージの表示
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
End Class
