''' <summary>
''' 郵便番号に該当する住所が複数あるときの選択ダイアログ。dg_list は呼び出し元がバインドする。
''' </summary>
Public Class frm_select_address

    ' 戻り値：選択された住所
    Public select_address As String = ""

    Public Sub New()
        InitializeComponent()
        ' 呼び出し元がバインドする表はデザイナの列（郵便番号・都道府県・市区町村・地名）だけで表示する
        dg_list.AutoGenerateColumns = False
    End Sub

    ''' <summary>
    ''' 選択行の都道府県・市区町村・地名をつなげて返す（zip_code_search と同じつなぎ方）
    ''' </summary>
    Private Sub btn_select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_select.Click
        ' CurrentRow is Nothing when the grid the caller bound has no rows.
        If dg_list.CurrentRow Is Nothing Then
            ErrMsgDialog("住所を選択してください。")
            Exit Sub
        End If
        selectRow(dg_list.CurrentRow.Index)
    End Sub

    Private Sub dg_list_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_list.CellDoubleClick
        ' A header double-click gives RowIndex -1, which is ignored.
        If e.RowIndex >= 0 Then
            selectRow(e.RowIndex)
        End If
    End Sub

    Private Sub selectRow(ByVal index As Integer)
        Dim row As DataGridViewRow = dg_list.Rows(index)
        ' Cells are read by designer column name, so this works with whatever source the caller
        ' bound. The parts are joined with no separator.
        select_address = convertDBNull(row.Cells("col_todoufuken").Value) & convertDBNull(row.Cells("col_sikucyouson").Value) & convertDBNull(row.Cells("col_chimei").Value)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        ' On cancel, select_address stays "" unless an earlier selection set it.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
