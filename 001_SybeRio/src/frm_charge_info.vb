''' <summary>
''' 担当者情報管理（一覧・新規登録・更新・削除）
''' </summary>
Public Class frm_charge_info

    ''' <summary>
    ''' システム管理メニューに戻る
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Every handler in this form follows the same error path: the message and stack trace are
        ' logged, shown through ErrMsgDialog_2 with code "90001", and then End stops the whole
        ' application rather than just closing this form.
        Try
            Dim mdi As MainWindow = MdiParent

            mdi.Event_システム管理()
        Catch ex As Exception
            Dim log As New clsLog

            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 表示のたびにグループの選択肢を読み直し、入力欄をクリアする
    ''' </summary>
    Private Sub frm_charge_info_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        Try
            ' VisibleChanged fires both when the form is shown and when it is hidden, so the early
            ' exit keeps a hide from re-querying the groups and clearing the fields.
            If Me.Visible = False Then Exit Sub

            ' The group list is bound before clearInput runs, because binding a DataSource selects
            ' its first row and the later SelectedIndex = -1 is what leaves the group unselected.
            cmb_group.DataSource = selectGroup().Tables(0)
            cmb_group.DisplayMember = "GROUP_NAME"
            cmb_group.ValueMember = "GROUP_CD"
            clearInput()
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Emptying txt_person_cd is what puts btn_update back into its "select from the list first"
    ''' state; btn_regist never reads this box.
    ''' </summary>
    Private Sub clearInput()
        txt_person_cd.Text = ""
        txt_name.Text = ""
        txt_name_kana.Text = ""
        ' With no group selected, checkInput rejects a save until the user picks one.
        cmb_group.SelectedIndex = -1
        txt_regist_no.Text = ""
        chk_retirement.Checked = False
    End Sub

    ''' <summary>
    ''' 一覧を読み直し、入力欄をクリアする
    ''' </summary>
    Private Sub refreshList()
        ' Called after each insert, update and delete so the grid matches the database and no
        ' stale person code stays loaded in the input fields.
        dg_list.DataSource = selectPerson().Tables(0)
        clearInput()
    End Sub

    ''' <summary>
    ''' 入力チェック（エラー時はまとめてメッセージを表示して False）
    ''' </summary>
    Private Function checkInput() As Boolean
        ' All failures are gathered before one dialog is shown; for example, an empty name with no
        ' group gives two lines in a single message.
        Dim strError As String = ""

        If txt_name.Text.Trim() = "" Then
            strError += "担当者名が入力されていません。" & vbCrLf
        End If
        ' checkZenkakuKana returns 0 for acceptable text, and any other value is treated as an
        ' error.
        If mdl_Common.checkZenkakuKana(txt_name_kana.Text) <> 0 Then
            strError += "カナ名が正しくありません。" & vbCrLf
        End If
        If cmb_group.SelectedIndex < 0 Then
            strError += "グループを選択してください。" & vbCrLf
        End If

        If strError <> "" Then
            mdl_Err.ErrMsgDialog(strError)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' 新規登録（担当者CDは最大値+1）
    ''' </summary>
    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click
        Try
            If checkInput() = False Then Exit Sub

            ' Both the group code (SelectedValue) and its display text are passed, and the
            ' retirement checkbox is stored as 1 or 0.
            insertPerson(txt_name.Text, cmb_group.SelectedValue, cmb_group.Text, txt_regist_no.Text, _
                         txt_name_kana.Text, IIf(chk_retirement.Checked, 1, 0))
            refreshList()
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 一覧で選んだ担当者の更新
    ''' </summary>
    Private Sub btn_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_update.Click
        Try
            ' txt_person_cd is filled only by the edit link in the grid, so an empty value means
            ' no record is loaded to update.
            If txt_person_cd.Text = "" Then
                mdl_Err.ErrMsgDialog("更新する担当者を一覧から選択してください。")
                Exit Sub
            End If
            If checkInput() = False Then Exit Sub

            updatePerson(txt_person_cd.Text, txt_name.Text, cmb_group.SelectedValue, cmb_group.Text, _
                         txt_regist_no.Text, txt_name_kana.Text, IIf(chk_retirement.Checked, 1, 0))
            refreshList()
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub btn_clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_clear.Click
        clearInput()
    End Sub

    ''' <summary>
    ''' 修正：担当者を読み込んで入力欄へ　削除：確認の上、担当者と目標を削除
    ''' </summary>
    Private Sub dg_list_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_list.CellContentClick
        Try
            ' Clicks on the header row arrive with RowIndex -1 and are ignored.
            If e.RowIndex < 0 Then Exit Sub
            ' The person code is read before the column test because both the edit and delete
            ' branches use it.
            Dim person_cd As String = convertDBNull(dg_list.Rows(e.RowIndex).Cells("col_person_cd").Value)

            ' Columns are matched by their design-time names, so renaming col_edit or col_del in
            ' the grid disables these actions.
            If dg_list.Columns(e.ColumnIndex).Name = "col_edit" Then
                Dim ds As DataSet = selectPerson(person_cd)
                ' If the person no longer exists, nothing is loaded and the input fields keep
                ' their current values.
                If ds.Tables(0).Rows.Count = 0 Then Exit Sub
                Dim row As DataRow = ds.Tables(0).Rows(0)

                txt_person_cd.Text = person_cd
                txt_name.Text = convertDBNull(row("NAME"))
                txt_name_kana.Text = convertDBNull(row("NAME_KANA"))
                cmb_group.SelectedValue = row("GROUP_CD")
                txt_regist_no.Text = convertDBNull(row("REGIST_NO"))
                ' Only a stored value of 1 checks the box; any other value leaves it unchecked.
                chk_retirement.Checked = (convertDBNull_int(row("RETIREMENT_FLG")) = 1)
            ElseIf dg_list.Columns(e.ColumnIndex).Name = "col_del" Then
                ' The name in the prompt comes from the grid's col_name cell, not from a fresh
                ' database read.
                If MsgBox(convertDBNull(dg_list.Rows(e.RowIndex).Cells("col_name").Value) & "の担当者を削除します。よろしいですか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel, "担当者情報削除確認") = MsgBoxResult.Ok Then
                    deletePerson(person_cd)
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
