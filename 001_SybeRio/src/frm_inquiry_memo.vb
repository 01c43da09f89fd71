''' <summary>
''' Lists the memos stored for one business code and lets the user add, edit or delete them, with
''' the date entered through year, month and day combos. The caller sets select_business_cd and
''' window_enable before the form loads, because Load reads both. Clicking a row puts the form in
''' edit mode: it highlights the row, stores its sequence and switches the buttons. clearSelect
''' returns the form to new-memo mode. Each successful change reads the memos again through
''' selectMemo. Each handler that catches errors logs the error, shows message 90001 and then ends
''' the whole application with End.
''' </summary>
Public Class frm_inquiry_memo

    ''' <summary>
    ''' Business code whose memos are read and changed. It must be set before the form loads.
    ''' </summary>
    Public select_business_cd As String
    ''' <summary>
    ''' Sequence of the memo row last clicked in the grid. clearSelect sets it to "", and updatememo
    ''' and deleteMemo receive it together with the business code.
    ''' </summary>
    Private select_sequence As String
    ''' <summary>
    ''' Read once in Load. When it is False, the memo entry group is disabled and the list can only
    ''' be viewed.
    ''' </summary>
    Public window_enable As Boolean

    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    Private Sub frm_inquiry_memo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ''年 コンボボックス設定
            cmb_year.Items.Clear()
            ' Step -1 makes the list run newest first, from ADD_YEAR years past the current year
            ' down to START_YEAR.
            For i As Integer = Now.Year + ADD_YEAR To START_YEAR Step -1
                cmb_year.Items.Add(i)
            Next
            cmb_year.Text = Now.Year

            ''月  
            If Now.Month.ToString.Length = 1 Then
                ' The month is padded to two digits, so month 3 becomes "03" and month 12 stays
                ' "12". This keeps the slash-joined date string sent to the database in a fixed
                ' shape.
                cmb_month.Text = "0" & Now.Month
            Else
                cmb_month.Text = Now.Month
            End If

            ''日 
            If Now.Day.ToString.Length = 1 Then
                cmb_day.Text = "0" & Now.Day
            Else
                cmb_day.Text = Now.Day
            End If

            ' Only the columns defined in the designer appear. Cells are later read by the names
            ' col_sequence, col_date, col_memo and col_action_memo.
            dg_memo.AutoGenerateColumns = False
            dg_memo.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

            Dim ds As DataSet
            ds = mdl_businessSQL.selectMemo(select_business_cd)

            ' Only the first table of the returned set is bound.
            dg_memo.DataSource = ds.Tables(0)

            If Not window_enable Then
                grp_memo.Enabled = False
            Else
                grp_memo.Enabled = True
            End If

            ' Runs after binding, so the combos, the buttons and the row colours start in new-memo
            ' mode.
            Call clearSelect()

        Catch ex As Exception
            ' On any error, the message and stack trace are logged and error 90001 is shown. End
            ' then stops the application at once, not just this form.
            Dim clog As New clsLog
            clog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>日付チェック: the message for the date combos, or "" when they hold a valid date.</summary>
    Private Function checkMemoDate() As String
        ' An empty part is reported as a missing date before checkDate is called.
        If cmb_year.Text = "" Or cmb_month.Text = "" Or cmb_day.Text = "" Then
            Return "日付が入力されていません。"
        ElseIf mdl_Common.checkDate(cmb_year.Text, cmb_month.Text, cmb_day.Text) Then
            Return "日付が正しくありません。"
        End If
        Return ""
    End Function

    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click
        Try
            ''入力チェック
            Dim chk_msg As String = checkMemoDate()

            If chk_msg <> "" Then
                mdl_Err.ErrMsgDialog(chk_msg)
                Exit Sub
            End If

            ''更新処理
            Dim sqlex As New clsSQLEX
            sqlex.BeginTransaction()
            Dim ret As Integer
            ' The date is the three combo texts joined with slashes, for example year/03/07.
            ret = mdl_businessSQL.insertMemo(sqlex, select_business_cd, cmb_year.Text & "/" & cmb_month.Text & "/" & cmb_day.Text, txt_memo.Text, txt_action_memo.Text)
            ' Commits only when exactly one row is reported. Any other count rolls back and keeps
            ' the typed text, so the user can try again.
            If ret = 1 Then
                sqlex.CommitTransaction()
                txt_memo.Text = ""
                txt_action_memo.Text = ""
                Call clearSelect()
                Dim ds As DataSet = mdl_businessSQL.selectMemo(select_business_cd)
                ' The grid is rebound only when the reloaded table has rows. If it is empty, the
                ' previous binding stays.
                If ds.Tables(0).Rows.Count > 0 Then
                    dg_memo.DataSource = ds.Tables(0)
                End If
            Else
                sqlex.RollbackTransaction()
            End If
        Catch ex As Exception
            Dim clog As New clsLog
            clog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub dg_memo_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_memo.CellContentClick
        Try
            ' Clicks on the header row have RowIndex -1 and are ignored.
            If e.RowIndex < 0 Then
                Exit Sub
            End If

            ''選択状態設定
            Call clearSelect()

            ' Colours the first three cells. SelectionBackColor is set too, so the highlight looks
            ' the same while the cell is selected.
            dg_memo.Rows(e.RowIndex).Cells(0).Style.BackColor = Color.LemonChiffon
            dg_memo.Rows(e.RowIndex).Cells(0).Style.SelectionBackColor = Color.LemonChiffon
            dg_memo.Rows(e.RowIndex).Cells(1).Style.BackColor = Color.LemonChiffon
            dg_memo.Rows(e.RowIndex).Cells(1).Style.SelectionBackColor = Color.LemonChiffon
            dg_memo.Rows(e.RowIndex).Cells(2).Style.BackColor = Color.LemonChiffon
            dg_memo.Rows(e.RowIndex).Cells(2).Style.SelectionBackColor = Color.LemonChiffon

            ' Edit mode: new entries are blocked until clearSelect enables regist again.
            btn_edit.Enabled = True
            btn_clear.Enabled = True
            btn_delete.Enabled = True
            btn_regist.Enabled = False

            select_sequence = dg_memo.Rows(e.RowIndex).Cells("col_sequence").Value
            ' FormattedValue is the text as shown in the cell, so splitDate gets the displayed
            ' date format rather than the raw value.
            Dim dateStr As String = dg_memo.Rows(e.RowIndex).Cells("col_date").FormattedValue.ToString

            mdl_Common.splitDate(dateStr, cmb_year.Text, cmb_month.Text, cmb_day.Text)

            ' convertDBNull handles memo cells that may hold DBNull.
            txt_memo.Text = mdl_Common.convertDBNull(dg_memo.Rows(e.RowIndex).Cells("col_memo").Value)
            txt_action_memo.Text = mdl_Common.convertDBNull(dg_memo.Rows(e.RowIndex).Cells("col_action_memo").Value)
        Catch ex As Exception
            Dim clog As New clsLog
            clog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Puts the form back in new-memo mode. It does not touch the text boxes, so callers that need
    ''' them blank clear them themselves.
    ''' </summary>
    Private Sub clearSelect()
        ''年 コンボボックス設定
        cmb_year.Text = Now.Year

        ''月  
        If Now.Month.ToString.Length = 1 Then
            cmb_month.Text = "0" & Now.Month
        Else
            cmb_month.Text = Now.Month
        End If

        ''日 
        If Now.Day.ToString.Length = 1 Then
            cmb_day.Text = "0" & Now.Day
        Else
            cmb_day.Text = Now.Day
        End If
        btn_edit.Enabled = False
        btn_clear.Enabled = False
        btn_delete.Enabled = False
        btn_regist.Enabled = True
        select_sequence = ""

        ' Turns every row back to white, removing any row highlight.
        If dg_memo.Rows.Count > 0 Then
            For i As Integer = 0 To dg_memo.Rows.Count - 1
                dg_memo.Rows(i).Cells(0).Style.BackColor = Color.White
                dg_memo.Rows(i).Cells(0).Style.SelectionBackColor = Color.White
                dg_memo.Rows(i).Cells(1).Style.BackColor = Color.White
                dg_memo.Rows(i).Cells(1).Style.SelectionBackColor = Color.White
                dg_memo.Rows(i).Cells(2).Style.BackColor = Color.White
                dg_memo.Rows(i).Cells(2).Style.SelectionBackColor = Color.White
            Next
        End If
    End Sub

    Private Sub btn_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_edit.Click
        Try
            ''入力チェック
            Dim chk_msg As String = checkMemoDate()

            If chk_msg <> "" Then
                mdl_Err.ErrMsgDialog(chk_msg)
                Exit Sub
            End If

            ''更新処理
            Dim sqlex As New clsSQLEX
            sqlex.BeginTransaction()
            Dim ret As Integer
            ' Uses the same date format as insert. The row is identified by the business code plus
            ' select_sequence, which a row click has set, since edit is only enabled after one.
            ret = mdl_businessSQL.updatememo(sqlex, select_business_cd, select_sequence, cmb_year.Text & "/" & cmb_month.Text & "/" & cmb_day.Text, txt_memo.Text, txt_action_memo.Text)
            If ret = 1 Then
                sqlex.CommitTransaction()
                txt_memo.Text = ""
                txt_action_memo.Text = ""
                Call clearSelect()
                Dim ds As DataSet = mdl_businessSQL.selectMemo(select_business_cd)
                If ds.Tables(0).Rows.Count > 0 Then
                    dg_memo.DataSource = ds.Tables(0)
                End If
            Else
                sqlex.RollbackTransaction()
            End If

        Catch ex As Exception
            Dim clog As New clsLog
            clog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub btn_clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_clear.Click
        ' clearSelect leaves the memo text alone, so it is cleared here.
        call clearSelect()
        txt_memo.Text = ""
        txt_action_memo.Text = ""


    End Sub

    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delete.Click
        Try
            ' Only OK goes on to delete. Cancel leaves the selection as it is.
            If MsgBox("選択したメモを削除します。よろしいですか？", vbOKCancel + vbExclamation, "メモ削除確認") = MsgBoxResult.Ok Then
                ''削除処理
                mdl_businessSQL.deleteMemo(select_business_cd, select_sequence)

                'メモを最新表示
                Dim ds As DataSet
                ds = mdl_businessSQL.selectMemo(select_business_cd)

                ' Unlike insert and edit, this rebinds even an empty table, so deleting the last
                ' memo empties the grid.
                dg_memo.DataSource = ds.Tables(0)
                ' Called after rebinding, so the new rows start with white cells.
                Call clearSelect()
                txt_memo.Text = ""
                txt_action_memo.Text = ""
            End If
        Catch ex As Exception
            Dim clog As New clsLog
            clog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            End
        End Try
    End Sub
End Class
