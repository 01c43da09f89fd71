''' <summary>
''' Manages target rows keyed by group code, person code and year, listed in the dg_list grid for
''' the year chosen in cb_year. On Load, cb_year is filled with a range of years and the current
''' year is selected; each later change of selection reloads the grid through selectTarget.
''' Creating, editing and deleting each begin a transaction on a new clsSQLEX and pass it to the
''' matching mdl_systemSQL routine. The transaction is committed only when that routine returns
''' exactly 1, followed by a requery of the grid; any other result rolls it back. New and edited
''' values are read as raw text from the twelve gross and twelve sale boxes of a frm_target_regist
''' dialog. Every handler logs an exception, shows a message and then ends the application with End.
''' </summary>
Public Class frm_target_manager
    '/************************************************
    '* 　プロセス名 : btn_new_Click
    '* 　機能：新規作成ボタン
    '* @version 1.00
    '************************************************/
    Private Sub btn_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_new.Click
        ' ADD STRAT 2015/10/21 丸め対応
        Dim sqlex As clsSQLEX '2015-11-09
        ' Holds the value returned by insertTarget. Only exactly 1 commits, so a result of 0 or 2
        ' both lead to a rollback.
        Dim result2 As Integer
        ' ADD E N D 2015/10/21 丸め対応
        Try
            '-----------------------------------------------------------
            '新規作成ボタン処理を記述
            '-----------------------------------------------------------
            Dim frm_new As New frm_target_regist
            '-----------------------------------------------------------
            '年度未選択時にエラー
            '-----------------------------------------------------------
            If cb_year.Text = "" Then
                ' The year is checked before the dialog opens, so the user is never asked for
                ' figures that could not be saved.
                ErrMsgDialog("目標年度を選択して下さい。")
                ' The dialog has already been constructed at this point, so it is disposed before
                ' the early exit.
                frm_new.Dispose()
                Exit Sub
            End If
            '-----------------------------------------------------------
            '新規作成実行場合
            '-----------------------------------------------------------
            If frm_new.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ' ADD STRAT 2015/10/21 丸め対応
                sqlex = New clsSQLEX     '2015-11-09

                '2015-11-09
                sqlex.BeginTransaction()

                '2015-11-09
                result2 = mdl_systemSQL.insertTarget(sqlex, frm_new.select_group_cd, frm_new.cb_person.SelectedValue, cb_year.SelectedItem, _
                                               frm_new.txt_gross1.Text, frm_new.txt_gross2.Text, frm_new.txt_gross3.Text, _
                                              frm_new.txt_gross4.Text, frm_new.txt_gross5.Text, frm_new.txt_gross6.Text, _
                                              frm_new.txt_gross7.Text, frm_new.txt_gross8.Text, frm_new.txt_gross9.Text, _
                                              frm_new.txt_gross10.Text, frm_new.txt_gross11.Text, frm_new.txt_gross12.Text, _
                                              frm_new.txt_sale1.Text, frm_new.txt_sale2.Text, frm_new.txt_sale3.Text, _
                     frm_new.txt_sale4.Text, frm_new.txt_sale5.Text, frm_new.txt_sale6.Text, frm_new.txt_sale7.Text, _
                                              frm_new.txt_sale8.Text, frm_new.txt_sale9.Text, frm_new.txt_sale10.Text, _
                        frm_new.txt_sale11.Text, frm_new.txt_sale12.Text)
                '2015-11-09
                If result2 = 1 Then
                    ' The grid is requeried only after a commit, for the year still selected in
                    ' cb_year, so a new row for that year appears at once.
                    sqlex.CommitTransaction()

                    '再度情報を取得し、画面表示を更新
                    dg_list.AutoGenerateColumns = False
                    '2015-11-09
                    dg_list.DataSource = mdl_systemSQL.selectTarget(cb_year.SelectedItem).Tables(0)
                Else
                    ' Any result other than 1 undoes the insert and leaves the grid unchanged.
                    sqlex.RollbackTransaction()
                End If
                ' ADD E N D 2015/10/21 丸め対応
            End If
            ' This runs on both OK and Cancel, but not when an exception jumps to the Catch block.
            frm_new.Dispose()
        Catch ex As Exception
            ''ログ出力
            Dim clsLog As New clsLog
            ' The message and stack trace are joined with a line break into a single log entry.
            ' getErrMsg then builds the text shown to the user from code "90001" and the
            ' exception, and End stops the whole application.
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' This returns control to the parent window's Event_システム管理 routine.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' DirectCast throws InvalidCastException if the MDI parent is another form type. If
            ' there is no parent, the call on the next line fails. Either way the Catch block
            ' handles it.
            Dim win As MainWindow = DirectCast(MyBase.MdiParent, MainWindow)
            win.Event_システム管理()
        Catch ex As Exception
            ''ログ出力
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ' This uses the same log, message and End sequence as the other handlers.
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
    '/************************************************
    '* 　プロセス名 : frm_target_manager_Load
    '* 　機能：画面LOAD時
    '* @version 1.00
    '************************************************/
    Private Sub frm_target_manager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load builds the year list first, because the grid query below and the year-change
        ' handler both depend on it.
        Try
            '-----------------------------------------------------------
            'LOAD時
            '-----------------------------------------------------------
            'DBから最小年度・最大年度を取得
            Dim ret As Integer = selectTargetMinYear()
            Dim i As Integer

            ' This caps the first year at 2006, so the list always reaches back at least that far.
            ' For example, a minimum of 2010 gives 2006 to next year, while a minimum of 2003
            ' gives 2003 to next year.
            If ret > 2006 Then ret = 2006
            cb_year.Items.Clear()
            ' The upper bound of Now.Year + 1 lets targets be entered for the coming year.
            For i = ret To Now.Year + 1
                cb_year.Items.Add(i)
            Next
            ' Setting SelectedItem to an item already in the list also raises
            ' SelectedIndexChanged, so that handler loads the grid as well.
            cb_year.SelectedItem = Now.Year

            '一覧表示
            Dim dataSet As DataSet = selectTarget(Now.Year)
            dg_list.AutoGenerateColumns = False
            ' AutoGenerateColumns is set to False so that only the designer-defined columns
            ' (col_edit, col_del, col_group_cd and so on) are shown, and their names are the ones
            ' the click handler looks up.
            dg_list.DataSource = dataSet.Tables(0)
        Catch ex As Exception
            ''ログ出力
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
    '/************************************************
    '* 　プロセス名 : cb_year_SelectedIndexChanged
    '* 　機能：ComboBoxイベント
    '* @version 1.00
    '************************************************/
    Private Sub cb_year_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_year.SelectedIndexChanged
        Try
            '一覧表示
            dg_list.AutoGenerateColumns = False
            ' SelectedItem is the Integer year added during Load, passed as Object.
            dg_list.DataSource = selectTarget(cb_year.SelectedItem).Tables(0)
        Catch ex As Exception
            ''ログ出力
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    '/************************************************
    '* 　プロセス名 : dg_list_CellContentClick
    '* 　機能：一覧でボタンをクリックされた場合、
    '* 　　　　 削除・編集処理を行う
    '* @version 1.00
    '************************************************/
    Private Sub dg_list_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_list.CellContentClick
        ' The edit and delete branches use separate result and clsSQLEX variables, so the two
        ' paths share no transaction state.
        Dim result As Integer
        ' ADD STRAT 2015/11/9 丸め対応
        Dim sqlex As clsSQLEX
        Dim sqlex2 As clsSQLEX
        Dim result3 As Integer
        ' ADD E N D 2015/11/9 丸め対応
        Try
            ' Header cells have RowIndex -1, so this check makes header clicks do nothing. The
            ' column name decides between edit and delete.
            If dg_list.Columns(e.ColumnIndex).Name = "col_edit" And e.RowIndex >= 0 Then
                '編集ボタンの場合
                'ボタンクリック時の描写を修正する
                '修正プロセスを行う
                Dim frm_edit As New frm_target_regist

                ' The row's group, person and year keys are handed to the dialog before it is
                ' shown.
                frm_edit.select_group_cd = dg_list.Rows(e.RowIndex).Cells("col_group_cd").Value
                frm_edit.select_person_cd = dg_list.Rows(e.RowIndex).Cells("col_person_cd").Value
                frm_edit.select_year = dg_list.Rows(e.RowIndex).Cells("col_year").Value

                '新規又編集実行場合ＯＫクリック   
                If frm_edit.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    ' ADD STRAT 2015/10/21 丸め対応
                    sqlex = New clsSQLEX
                    sqlex.BeginTransaction()

                    ' The update is keyed by the grid row's own group, person and year values
                    ' rather than by cb_year, so the row edited is the one clicked.
                    result = updateTarget(sqlex, dg_list.Rows(e.RowIndex).Cells("col_group_cd").Value, dg_list.Rows(e.RowIndex).Cells("col_person_cd").Value, _
                                                                 dg_list.Rows(e.RowIndex).Cells("col_year").Value, _
                                                                    frm_edit.txt_gross1.Text, frm_edit.txt_gross2.Text, frm_edit.txt_gross3.Text, _
                                                                frm_edit.txt_gross4.Text, frm_edit.txt_gross5.Text, frm_edit.txt_gross6.Text, _
                                                                frm_edit.txt_gross7.Text, frm_edit.txt_gross8.Text, frm_edit.txt_gross9.Text, _
                                                                frm_edit.txt_gross10.Text, frm_edit.txt_gross11.Text, frm_edit.txt_gross12.Text, _
                                                                frm_edit.txt_sale1.Text, frm_edit.txt_sale2.Text, frm_edit.txt_sale3.Text, _
                                       frm_edit.txt_sale4.Text, frm_edit.txt_sale5.Text, frm_edit.txt_sale6.Text, frm_edit.txt_sale7.Text, _
                                                                frm_edit.txt_sale8.Text, frm_edit.txt_sale9.Text, frm_edit.txt_sale10.Text, _
                                          frm_edit.txt_sale11.Text, frm_edit.txt_sale12.Text)
                    '2015-11-9
                    If result = 1 Then
                        ' After a commit, the grid is requeried for the year selected in cb_year.
                        sqlex.CommitTransaction()
                        '再度情報を取得し、画面表示を更新
                        dg_list.AutoGenerateColumns = False
                        dg_list.DataSource = mdl_systemSQL.selectTarget(cb_year.SelectedItem).Tables(0)
                    Else
                        ' Any result other than 1, including 0 rows updated, is rolled back.
                        sqlex.RollbackTransaction()
                    End If
                    ' ADD E N D 2015/10/21 丸め対応
                End If
                ' The edit dialog is disposed whether or not OK was clicked.
                frm_edit.Dispose()

            ElseIf dg_list.Columns(e.ColumnIndex).Name = "col_del" And e.RowIndex >= 0 Then

                '削除ボタンの場合
                If MsgBox(dg_list.Rows(e.RowIndex).Cells("col_name").Value & "の目標を削除します。よろしいですか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation, _
                           "担当者目標情報削除確認") = MsgBoxResult.Ok Then
                    ' ADD STRAT 2015/10/21 丸め対応
                    '2015-11-09
                    sqlex2 = New clsSQLEX()
                    ' The delete runs only after the user confirms with OK. A Cancel leaves the
                    ' row and the grid untouched.
                    sqlex2.BeginTransaction()
                    '2015-11-09
                    result3 = mdl_systemSQL.deleteTarget(sqlex2, dg_list.Rows(e.RowIndex).Cells("col_group_cd").Value, dg_list.Rows(e.RowIndex).Cells("col_person_cd").Value, _
                                dg_list.Rows(e.RowIndex).Cells("col_year").Value)
                    '2015-11-09
                    If result3 = 1 Then
                        ' The delete is committed only when deleteTarget reports exactly 1.
                        sqlex2.CommitTransaction()
                        '再度情報を取得し、画面表示を更新
                        dg_list.AutoGenerateColumns = False
                        ' An empty year selection falls back to the parameterless selectTarget
                        ' overload. Otherwise the grid is reloaded for the selected year.
                        If cb_year.SelectedItem.ToString = "" Then
                            dg_list.DataSource = mdl_systemSQL.selectTarget().Tables(0)
                        Else
                            '2015-11-09
                            dg_list.DataSource = mdl_systemSQL.selectTarget(cb_year.SelectedItem).Tables(0)
                        End If
                    Else
                        ' Any result other than 1 from deleteTarget rolls back, so a count of 0 or
                        ' 2 removes nothing.
                        sqlex2.RollbackTransaction()
                    End If
                    ' ADD E N D 2015/10/21 丸め対応
                End If

            End If
        Catch ex As Exception
            ''ログ出力
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ' Errors here are handled as in the other handlers: logged, shown with code "90001",
            ' then the application ends.
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

End Class
