''' <summary>
''' 協力業者の選択ダイアログ（カナ検索）。呼び出し元と同じ selectSubcontractorList で一覧にし、OK のとき業者名と電話番号を返す。
''' </summary>
Public Class frm_select_subcontractor

    ' 検索条件
    Public subcontractor_search_name_kana As String = ""
    ' 戻り値
    Public subcontractor_name As String
    Public subcontractor_phone As String

    Private Sub frm_select_subcontractor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caller's term is copied into the box and searched at once, even when it is empty.
        ' The search button, by contrast, refuses an empty term.
        txt_name_kana.Text = subcontractor_search_name_kana
        search()
    End Sub

    Private Sub btn_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_search.Click
        If txt_name_kana.Text = "" Then
            ErrMsgDialog("業者カナ検索文字を入力して検索ボタンを押してください。")
            Exit Sub
        End If
        ' The field is updated so it always holds the last term actually searched.
        subcontractor_search_name_kana = txt_name_kana.Text
        search()
    End Sub

    Private Sub search()
        Try
            dg_list.AutoGenerateColumns = False
            dg_list.DataSource = selectSubcontractorList(subcontractor_search_name_kana).Tables(0)
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ' After the error is logged and shown, End stops the whole application, not only this
            ' dialog.
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub btn_select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_select.Click
        If dg_list.CurrentRow Is Nothing Then
            ErrMsgDialog("業者を選択してください。")
            Exit Sub
        End If
        selectRow(dg_list.CurrentRow.Index)
    End Sub

    Private Sub dg_list_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_list.CellDoubleClick
        If e.RowIndex >= 0 Then
            selectRow(e.RowIndex)
        End If
    End Sub

    Private Sub selectRow(ByVal index As Integer)
        ' Values are read from grid cells by column name, so the designer grid must keep columns
        ' named col_name and col_phone.
        subcontractor_name = convertDBNull(dg_list.Rows(index).Cells("col_name").Value)
        subcontractor_phone = convertDBNull(dg_list.Rows(index).Cells("col_phone").Value)
        ' Setting DialogResult closes the modal form. OK tells the caller to read
        ' subcontractor_name and subcontractor_phone.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
