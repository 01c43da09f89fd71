''' <summary>
''' A user-maintenance form lists users in dg_list and lets the user add, edit or delete them
''' through frm_user_regist dialogs and confirmation boxes. Each change runs in its own clsSQLEX
''' transaction. It commits only when the insert, update or delete reports exactly one affected row,
''' then reloads the grid from selectUser with an empty argument; otherwise it rolls back and leaves
''' the grid unchanged. In every handler an exception is logged, shown as message 90001, and then
''' End terminates the whole application.
''' </summary>
Public Class frm_user_manager
#Region " 変数 "

#End Region


#Region " 新規登録ボタンClick "
    Private Sub btn_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_new.Click
        Try

            Dim frm As New frm_user_regist

            ' Cancelling the dialog skips all database work, so nothing is inserted and the grid
            ' is not reloaded.
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                Dim SQLEX As New clsSQLEX
                SQLEX.BeginTransaction()

                Dim insertCnt As Integer = mdl_systemSQL.insertUser(SQLEX, frm.txt_login_id.Text, frm.txt_password.Text, frm.txt_user_name.Text)

                ' Any other count, such as 0, rolls the insert back.
                If insertCnt = 1 Then
                    SQLEX.CommitTransaction()
                    dg_list.DataSource = mdl_systemSQL.selectUser("").Tables(0)
                Else
                    SQLEX.RollbackTransaction()
                End If

            End If

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub
#End Region

#Region " システム管理ボタンClick "
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' If the form is not hosted in a MainWindow, the conversion or the call below throws,
            ' and the catch ends the program.
            Dim frm As MainWindow = Me.MdiParent
            frm.Event_システム管理()
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
#End Region

#Region " データグリッドビュー Click "
    Private Sub dg_list_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_list.CellContentClick
        Try
            ' RowIndex is -1 for the header row, so header clicks do nothing.
            If dg_list.Columns(e.ColumnIndex).Name = "col_edit" And e.RowIndex >= 0 Then
                Dim frm As New frm_user_regist
                frm.txt_login_id.Enabled = False   'ログインID変更不可
                ' The update below uses select_login_id as its key, so the disabled login ID box
                ' guarantees that a user keeps the same ID.
                frm.select_login_id = dg_list.Rows(e.RowIndex).Cells("col_login_id").Value
                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim SQLEX As New clsSQLEX
                    SQLEX.BeginTransaction()

                    Dim updateCnt As Integer = mdl_systemSQL.updateUser(SQLEX, frm.select_login_id, frm.txt_password.Text, frm.txt_user_name.Text)
                    If updateCnt = 1 Then
                        SQLEX.CommitTransaction()
                        dg_list.DataSource = mdl_systemSQL.selectUser("").Tables(0)
                    Else
                        SQLEX.RollbackTransaction()
                    End If
                End If
            ElseIf dg_list.Columns(e.ColumnIndex).Name = "col_del" And e.RowIndex >= 0 Then
                Dim inputCheck As New clsImputCheck

                If inputCheck.checkAdmin(dg_list.Rows(e.RowIndex).Cells("col_login_id").Value) = 1 Then
                    ' Only Exclamation and OkCancel style apply here. The box's result is ignored,
                    ' so OK and Cancel both leave the user in place.
                    MsgBox("管理者ユーザは削除できません。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel, "ユーザ情報削除確認")
                Else

                    If MsgBox(dg_list.Rows(e.RowIndex).Cells("col_user_name").Value & "のユーザを削除します。よろしいですか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel, "ユーザ情報削除確認") = MsgBoxResult.Ok Then
                        Dim SQLEX As New clsSQLEX
                        SQLEX.BeginTransaction()

                        '外部キーが設定されており、検索条件が存在する担当者を削除することは出来ない
                        '検索条件を削除してから担当者を削除する
                        mdl_CunstomerSQL.delete_search_condition(SQLEX, dg_list.Rows(e.RowIndex).Cells("col_login_id").Value, "")

                        ' The search-condition delete shares this transaction. Unless exactly one
                        ' user row is deleted, that earlier delete is rolled back as well.
                        Dim deleteCnt As Integer = mdl_systemSQL.deleteUser(SQLEX, dg_list.Rows(e.RowIndex).Cells("col_login_id").Value)
                        If deleteCnt = 1 Then
                            SQLEX.CommitTransaction()
                            dg_list.DataSource = mdl_systemSQL.selectUser("").Tables(0)
                        Else
                            SQLEX.RollbackTransaction()
                        End If

                    End If

                End If
            End If
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
#End Region

End Class
