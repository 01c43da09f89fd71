''' <summary>
''' Menu form, shown inside the MainWindow MDI parent, whose three buttons each cast MdiParent to
''' MainWindow and ask it to show another screen. The one-click customer search button also resets
''' MainWindow's customer search form before use: it relabels three attribute columns from the
''' attribute table, clears the totals, count and customer list, and disables the bulk-operation
''' buttons. Every handler logs any exception with its stack trace, shows error 90001, and then
''' stops the whole application with End.
''' </summary>
Public Class frm_SearchMenu

    ''' -------------------------------------------------------------------------------
    ''' <summary>
    '''     顧客の一発検索フォームを立ち上げる </summary>
    ''' -------------------------------------------------------------------------------
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            ' If MdiParent is not a MainWindow the cast throws, and if it is Nothing the next line
            ' throws; either way the Catch below ends the program.
            Dim winObj As MainWindow = CType(Me.MdiParent, MainWindow)
            winObj.Event_顧客の一発検索フォーム()

            '属性Noのラベル名を変更する
            Dim dsResultAttribute As System.Data.DataSet = selectCustomerAttribute("")
            If dsResultAttribute.Tables(0).Rows.Count > 0 Then
                For i As Integer = 0 To dsResultAttribute.Tables(0).Rows.Count - 1
                    ' ATTRIBUTE_KEY values 1, 2 and 3 map to grid columns 5, 6 and 7. For example,
                    ' a row with key 2 sets column 6's header to that row's first field. Any other
                    ' key is skipped, and a column with no row keeps its current header.
                    Select Case CType(dsResultAttribute.Tables(0).Rows(i).Item("ATTRIBUTE_KEY"), Integer)
                        Case 1
                            winObj.frmCustomerSearch.dg_search.Columns(5).HeaderText = CType(dsResultAttribute.Tables(0).Rows(i).Item(0), String)
                        Case 2
                            winObj.frmCustomerSearch.dg_search.Columns(6).HeaderText = CType(dsResultAttribute.Tables(0).Rows(i).Item(0), String)
                        Case 3
                            winObj.frmCustomerSearch.dg_search.Columns(7).HeaderText = CType(dsResultAttribute.Tables(0).Rows(i).Item(0), String)
                    End Select
                Next
            End If

            winObj.frmCustomerSearch.lbl_total.Text = ""

            '検索条件を再表示
            winObj.frmCustomerSearch.refreshSearchCondition()
            '「この検索条件を登録」ボタンを押せなくする
            winObj.frmCustomerSearch.btn_condition_regist.Enabled = False

            '顧客一覧クリア
            mdl_ClearFormValue.clearSearchList(winObj)

            winObj.frmCustomerSearch.lbl_search_num.Text = ""

            '一括操作を押せなくする
            winObj.frmCustomerSearch.btn_csv.Enabled = False
            winObj.frmCustomerSearch.btn_print.Enabled = False
            winObj.frmCustomerSearch.btn_label_print.Enabled = False

            winObj.frmCustomerSearch.btn_check.Enabled = False
            winObj.frmCustomerSearch.btn_uncheck.Enabled = False
            winObj.frmCustomerSearch.btn_intr_csv.Enabled = False
            winObj.frmCustomerSearch.btn_upd_rank.Enabled = False
            winObj.frmCustomerSearch.btn_upd_attribute.Enabled = False

        Catch ex As Exception
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            ' The End that follows terminates the application right after this call returns, so no
            ' later code in this form runs.
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try
    End Sub

    ''' -------------------------------------------------------------------------------
    ''' <summary>
    '''     顧客の検索条件入力フォームを立ち上げる </summary>
    ''' -------------------------------------------------------------------------------
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Dim winObj As MainWindow = CType(Me.MdiParent, MainWindow)
            ' Items are reset before the form is shown, so it always opens with its initial
            ' values.
            winObj.frmSearchCondition.initAllItems()
            winObj.Event_顧客の検索条件入力フォーム()
        Catch ex As Exception
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub btn_top_to_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_top_to.Click
        Try
            Dim winObj As MainWindow = CType(Me.MdiParent, MainWindow)
            winObj.Event_顧客情報管理へ()

        Catch ex As Exception
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try
    End Sub
End Class
