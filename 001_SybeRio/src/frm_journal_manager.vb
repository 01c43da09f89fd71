''' <summary>
''' ジャーナル管理（操作ログの一覧とクリア）
''' </summary>
Public Class frm_journal_manager

    ''' <summary>
    ''' システム管理メニューに戻る
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' The menu switch goes through the MDI parent, so this form must be open as a child of
            ' MainWindow.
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
    ''' ログ一覧の表示（新しい順）と件数
    ''' </summary>
    Private Sub showLog()
        ' This is shared by the visibility, search and clear handlers, and each call re-reads
        ' every log row from the database.
        Dim dt As DataTable = selectLog().Tables(0)

        ' Sorting the DefaultView orders the grid newest first without reordering the table, and
        ' the count below uses all the table's rows.
        dt.DefaultView.Sort = "LOG_DATE DESC"
        dg_list.AutoGenerateColumns = NON_AUTO_GENERATE_COLUMNS
        dg_list.DataSource = dt.DefaultView
        lbl_count.Text = dt.Rows.Count & "件"
    End Sub

    ''' <summary>
    ''' 表示のたびに一覧を読み直す
    ''' </summary>
    Private Sub frm_journal_manager_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        Try
            ' The list is reloaded only when the form becomes visible, so hiding it does no
            ' database work.
            If Me.Visible Then showLog()
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub btn_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_search.Click
        Try
            ' Search only reloads the full list; no filter is applied here.
            showLog()
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 確認の上、ログをすべて削除する
    ''' </summary>
    Private Sub btn_clear_log_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_clear_log.Click
        Try
            If MsgBox("ジャーナルをすべて削除します。よろしいですか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel, "ジャーナル削除確認") = MsgBoxResult.Ok Then
                clearLog()
                ' Reloading after the clear refreshes the grid and the count; Cancel leaves the
                ' log and the display untouched.
                showLog()
            End If
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

End Class
