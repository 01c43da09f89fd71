''' <summary>
''' 名称マスタ管理（名称区分ごとの選択肢の追加・更新・削除、診断(SMD)の第二名称(SMS)）
''' </summary>
Public Class frm_name_manager

    ' 修正中の名称のSEQ（""は未選択）
    Private select_seq As String = ""
    ' 第二名称の親（診断）のSEQ と、修正中の第二名称のSEQ
    Private parent_seq As String = ""
    ''' <summary>
    ''' An empty select_second_seq means the second-name button adds a new entry; a non-empty value
    ''' makes it update that SEQ instead.
    ''' </summary>
    Private select_second_seq As String = ""

    ''' <summary>
    ''' システム管理メニューに戻る
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' Navigation goes through the MDI parent, which has to be a MainWindow.
            Dim mdi As MainWindow = MdiParent

            mdi.Event_システム管理()
        Catch ex As Exception
            ' Failures are logged, shown as error 90001, and End then stops the application.
            Dim log As New clsLog

            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 選択中の名称区分の一覧を読み直し、入力欄と第二名称をクリアする
    ''' </summary>
    Private Sub refreshList()
        ' The list is loaded using both the selected group code and its display text.
        dg_list.DataSource = selectNamegroup(cb_name.SelectedValue, cb_name.Text).Tables(0)
        ' Only the diagnosis group (SMD) has second names, so the column for choosing them is
        ' hidden for every other group.
        dg_list.Columns("col_select_2nd").Visible = (cb_name.SelectedValue = "SMD")
        ' After a reload, any previously selected SEQs could point at rows that no longer exist,
        ' so all selection state and both inputs are reset.
        select_seq = ""
        txt_name.Text = ""
        parent_seq = ""
        lbl_parent_name.Text = ""
        dg_second.DataSource = Nothing
        clearSecond()
    End Sub

    ''' <summary>
    ''' Setting the caption back to add matches select_second_seq being emptied.
    ''' </summary>
    Private Sub clearSecond()
        select_second_seq = ""
        txt_second_name.Text = ""
        btn_second_regist.Text = "追加する"
    End Sub

    ''' <summary>
    ''' 名称区分の切替え（データ連結中の値が文字列でない間は何もしない）
    ''' </summary>
    Private Sub cb_name_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_name.SelectedIndexChanged
        Try
            ' While data binding is still under way, SelectedValue can be something other than a
            ' String, so refreshing is skipped until it holds a real code.
            If cb_name.SelectedIndex < 0 OrElse Not TypeOf cb_name.SelectedValue Is String Then Exit Sub
            refreshList()
        Catch ex As Exception
            errEnd(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 名称の保存（insert:新規 SEQは区分内の最大値+1、それ以外は選択中の名称を更新）
    ''' </summary>
    Private Sub saveName(ByVal insert As Boolean)
        ' Input that is only whitespace counts as empty; trimming is used just for this check, not
        ' for the saved text.
        If txt_name.Text.Trim() = "" Then
            mdl_Err.ErrMsgDialog("名称が入力されていません。")
            Exit Sub
        End If

        Dim sqlex As New clsSQLEX
        Dim ret As Integer
        ' On insert, seq starts as the currently selected SEQ, and the same variable is then
        ' handed to insertSecondName as the parent.
        Dim seq As String = select_seq
        ' A single transaction covers both the name insert and its default second name, so either
        ' both are saved or neither is.
        sqlex.BeginTransaction()
        If insert Then
            ret = insertName(sqlex, cb_name.SelectedValue, cb_name.Text, txt_name.Text, seq)
            ' 診断には第二名称「該当なし」（SEQ=親SEQ+00）を合わせて登録する
            If ret = 1 AndAlso cb_name.SelectedValue = "SMD" Then ret = insertSecondName(sqlex, seq, txt_name.Text, "")
        Else
            ret = updateName(sqlex, cb_name.SelectedValue, seq, txt_name.Text)
        End If
        ' Any result other than exactly one affected row rolls the whole transaction back.
        If ret = 1 Then
            sqlex.CommitTransaction()
        Else
            sqlex.RollbackTransaction()
        End If
        ' The list reloads whether or not the save succeeded, which also clears the input and the
        ' selection.
        refreshList()
    End Sub

    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click
        Try
            saveName(True)
        Catch ex As Exception
            errEnd(ex)
        End Try
    End Sub

    Private Sub btn_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_update.Click
        Try
            ' select_seq is set only by a row's edit button, so without it there is nothing to
            ' update.
            If select_seq = "" Then
                mdl_Err.ErrMsgDialog("更新する名称を一覧から選択してください。")
                Exit Sub
            End If
            saveName(False)
        Catch ex As Exception
            errEnd(ex)
        End Try
    End Sub

    Private Sub btn_clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_clear.Click
        ' Only the main input is cleared; the second-name parent and its list are left as they
        ' are.
        select_seq = ""
        txt_name.Text = ""
    End Sub

    ''' <summary>
    ''' 修正：入力欄へ　削除：確認の上削除（診断は第二名称ごと）　第二名称：その診断の第二名称を表示
    ''' </summary>
    Private Sub dg_list_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_list.CellContentClick
        Try
            If e.RowIndex < 0 Then Exit Sub
            ' convertDBNull turns database nulls into strings before the values go into the input
            ' box or the messages.
            Dim seq As String = convertDBNull(dg_list.Rows(e.RowIndex).Cells("col_seq").Value)
            Dim name As String = convertDBNull(dg_list.Rows(e.RowIndex).Cells("col_name").Value)

            Select Case dg_list.Columns(e.ColumnIndex).Name
                Case "col_edit"
                    select_seq = seq
                    txt_name.Text = name
                Case "col_del"
                    If MsgBox(name & "を削除します。よろしいですか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel, "名称削除確認") = MsgBoxResult.Ok Then
                        Dim sqlex As New clsSQLEX
                        sqlex.BeginTransaction()
                        ' Any positive delete count is accepted here, unlike the second-name
                        ' delete, which requires exactly one row.
                        If deleteName(sqlex, cb_name.SelectedValue, seq) >= 1 Then
                            sqlex.CommitTransaction()
                        Else
                            sqlex.RollbackTransaction()
                        End If
                        refreshList()
                    End If
                Case "col_select_2nd"
                    ' The chosen row becomes the parent of the second-name list, and any second
                    ' name being edited is dropped.
                    parent_seq = seq
                    lbl_parent_name.Text = name
                    dg_second.DataSource = selectNameSms(seq).Tables(0)
                    clearSecond()
            End Select
        Catch ex As Exception
            errEnd(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 第二名称の追加（空欄は「該当なし」）、修正中なら更新
    ''' </summary>
    Private Sub btn_second_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_second_regist.Click
        Try
            ' parent_seq is set only by the second-name column, which is visible only for SMD.
            If parent_seq = "" Then
                mdl_Err.ErrMsgDialog("第二名称を登録する名称を一覧から選択してください。")
                Exit Sub
            End If

            Dim sqlex As New clsSQLEX
            Dim ret As Integer
            sqlex.BeginTransaction()
            If select_second_seq = "" Then
                ' The parent's name is taken from the label that was set when the parent was
                ' chosen.
                ret = insertSecondName(sqlex, parent_seq, lbl_parent_name.Text, txt_second_name.Text)
            Else
                ' Edits to second names always go to group SMS, whatever is selected in the group
                ' combo.
                ret = updateName(sqlex, "SMS", select_second_seq, txt_second_name.Text)
            End If
            If ret = 1 Then
                sqlex.CommitTransaction()
            Else
                sqlex.RollbackTransaction()
            End If
            ' The second-name list reloads for the same parent after both commit and rollback, and
            ' the input is reset to add mode.
            dg_second.DataSource = selectNameSms(parent_seq).Tables(0)
            clearSecond()
        Catch ex As Exception
            errEnd(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 第二名称の修正（入力欄へ）／削除
    ''' </summary>
    Private Sub dg_second_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_second.CellContentClick
        Try
            If e.RowIndex < 0 Then Exit Sub
            Dim seq As String = convertDBNull(dg_second.Rows(e.RowIndex).Cells("col_second_seq").Value)
            Dim name As String = convertDBNull(dg_second.Rows(e.RowIndex).Cells("col_second_name").Value)

            If dg_second.Columns(e.ColumnIndex).Name = "col_second_edit" Then
                select_second_seq = seq
                txt_second_name.Text = name
                btn_second_regist.Text = "更新する"
            ElseIf dg_second.Columns(e.ColumnIndex).Name = "col_second_del" Then
                If MsgBox(name & "を削除します。よろしいですか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel, "名称削除確認") = MsgBoxResult.Ok Then
                    Dim sqlex As New clsSQLEX
                    sqlex.BeginTransaction()
                    ' Only exactly one deleted row counts as success; anything else rolls back.
                    If deleteName(sqlex, "SMS", seq) = 1 Then
                        sqlex.CommitTransaction()
                    Else
                        sqlex.RollbackTransaction()
                    End If
                    ' Reloading for parent_seq keeps the list on the same diagnosis after the
                    ' delete.
                    dg_second.DataSource = selectNameSms(parent_seq).Tables(0)
                    clearSecond()
                End If
            End If
        Catch ex As Exception
            errEnd(ex)
        End Try
    End Sub

End Class
