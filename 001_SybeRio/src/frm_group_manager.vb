''' <summary>
''' グループマスタ管理（一覧・新規登録・更新・削除）
''' </summary>
Public Class frm_group_manager

    ''' <summary>
    ''' システム管理メニューに戻る
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' Assigning MdiParent to a MainWindow variable converts it at run time. A parent of
            ' another type throws, and with no parent mdi is Nothing, so the next call throws;
            ' either way the Catch handles it.
            Dim mdi As MainWindow = MdiParent

            mdi.Event_システム管理()
        Catch ex As Exception
            Dim log As New clsLog

            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ' Every handler here logs the message and stack trace, shows the error dialog, and
            ' then End stops the whole application, not only this form.
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 一覧を読み直し、入力欄をクリアする
    ''' </summary>
    Private Sub refreshList()
        ' Rebinding and then clearing both boxes leaves no selected code. After a register, update
        ' or delete, the next Update is refused until a row is picked again.
        dg_list.DataSource = selectGroup().Tables(0)
        txt_group_cd.Text = ""
        txt_group_name.Text = ""
    End Sub

    ''' <summary>
    ''' 入力チェック（エラー時はメッセージを表示して False）
    ''' </summary>
    Private Function checkInput() As Boolean
        ' Trim is used only for this test. A name of only spaces is rejected, but a valid name is
        ' saved with its surrounding spaces.
        If txt_group_name.Text.Trim() = "" Then
            mdl_Err.ErrMsgDialog("グループ名が入力されていません。")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' 新規登録（グループCDは最大値+1）
    ''' </summary>
    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click
        Try
            If checkInput() = False Then Exit Sub

            ' Only the name is passed, so any code still shown in txt_group_cd is ignored when
            ' registering.
            insertGroup(txt_group_name.Text)
            refreshList()
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 一覧で選んだグループの更新
    ''' </summary>
    Private Sub btn_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_update.Click
        Try
            ' The selection check runs before checkInput. When both the code and the name are
            ' missing, only this message appears.
            If txt_group_cd.Text = "" Then
                mdl_Err.ErrMsgDialog("更新するグループを一覧から選択してください。")
                Exit Sub
            End If
            If checkInput() = False Then Exit Sub

            updateGroup(txt_group_cd.Text, txt_group_name.Text)
            refreshList()
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub btn_clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_clear.Click
        txt_group_cd.Text = ""
        txt_group_name.Text = ""
    End Sub

    ''' <summary>
    ''' 修正：入力欄へ読込み　削除：確認の上削除
    ''' </summary>
    Private Sub dg_list_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_list.CellContentClick
        Try
            ' The header row reports RowIndex -1. Leaving here keeps Rows(e.RowIndex) from being
            ' indexed out of range.
            If e.RowIndex < 0 Then Exit Sub
            Dim row As DataGridViewRow = dg_list.Rows(e.RowIndex)

            If dg_list.Columns(e.ColumnIndex).Name = "col_edit" Then
                ' Edit only copies the row into the boxes. Nothing is written until Update is
                ' clicked.
                txt_group_cd.Text = convertDBNull(row.Cells("col_group_cd").Value)
                txt_group_name.Text = convertDBNull(row.Cells("col_group_name").Value)
            ElseIf dg_list.Columns(e.ColumnIndex).Name = "col_del" Then
                If MsgBox(convertDBNull(row.Cells("col_group_name").Value) & "のグループを削除します。よろしいですか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel, "グループ情報削除確認") = MsgBoxResult.Ok Then
                    deleteGroup(convertDBNull(row.Cells("col_group_cd").Value))
                    refreshList()
                End If
            End If
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

End Class
