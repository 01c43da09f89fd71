''' <summary>
''' ランクマスタ管理（営業ランク・お客様ランクの登録・更新・削除・並び替え、お客様属性1～3の名称）
''' </summary>
Public Class frm_rank_manager

    ' 修正中の営業ランクCD／お客様ランクCD（""は未選択）
    Private select_rank_cd As String = ""
    ''' <summary>
    ''' Both selected codes decide insert or update in saveRank. An empty code inserts, and any
    ''' other code updates that row. They are set only by a list's edit button, and they are reset
    ''' by refreshList, the clear buttons and the register buttons.
    ''' </summary>
    Private select_customer_rank_cd As String = ""

    ''' <summary>
    ''' システム管理メニューに戻る
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim mdi As MainWindow = MdiParent

            mdi.Event_システム管理()
        Catch ex As Exception
            Dim log As New clsLog

            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ' After logging, the dialog is shown, and End then terminates the whole application,
            ' so a failure here never returns to the form.
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

#Region " 営業ランク・お客様ランク "
    ''' <summary>
    ''' 両一覧を読み直し、入力欄をクリアする
    ''' </summary>
    Private Sub refreshList()
        ' Reloading both grids after every change keeps the ORD values that moveRank reads
        ' current. Clearing the codes afterwards makes the next save an insert unless a row is
        ' picked again.
        dg_list.DataSource = selectRank().Tables(0)
        dg_customerRank.DataSource = selectCustomerRank().Tables(0)
        select_rank_cd = ""
        txt_rank_name.Text = ""
        txt_explanation.Text = ""
        select_customer_rank_cd = ""
        txt_customer_rank_name.Text = ""
        txt_customer_explanation.Text = ""
    End Sub

    ''' <summary>
    ''' 登録・更新を一つのトランザクションで行う（1件なら確定）
    ''' </summary>
    ''' <param name="customer">True:お客様ランク False:営業ランク</param>
    Private Sub saveRank(ByVal customer As Boolean)
        Dim name As String = If(customer, txt_customer_rank_name.Text, txt_rank_name.Text)
        Dim explanation As String = If(customer, txt_customer_explanation.Text, txt_explanation.Text)
        ' An empty code selects insert. Otherwise the row with this code is updated.
        Dim rank_cd As String = If(customer, select_customer_rank_cd, select_rank_cd)

        ' A name that is empty or only whitespace is refused before any transaction starts. The
        ' explanation may be empty.
        If name.Trim() = "" Then
            mdl_Err.ErrMsgDialog("ランク名が入力されていません。")
            Exit Sub
        End If

        Dim sqlex As New clsSQLEX
        Dim ret As Integer
        ' The insert and update helpers receive sqlex, so they run inside this transaction.
        sqlex.BeginTransaction()
        If rank_cd = "" Then
            ret = If(customer, insertCustomerRank(sqlex, name, explanation), insertRank(sqlex, name, explanation))
        Else
            ret = If(customer, updateCustomerRank(sqlex, rank_cd, name, explanation), updateRank(sqlex, rank_cd, name, explanation))
        End If
        ' Only a return of 1 commits, and any other value rolls back. refreshList runs in both
        ' cases, so the inputs are cleared even when nothing was saved.
        If ret = 1 Then
            sqlex.CommitTransaction()
        Else
            sqlex.RollbackTransaction()
        End If
        refreshList()
    End Sub

    ''' <summary>
    ''' 並び替え：行rowと行targetの表示順(ORD)を入れ替える。一覧の端を越える移動は何もしない
    ''' </summary>
    Private Sub moveRank(ByVal dg As DataGridView, ByVal row As Integer, ByVal target As Integer, ByVal customer As Boolean)
        ' Row 0 with ▲ gives target -1, and the last row with ▼ gives target = Rows.Count. Both
        ' return before the database is touched.
        If target < 0 OrElse target >= dg.Rows.Count Then Exit Sub

        Dim prefix As String = If(customer, "col_customer_", "col_")
        ' Column names are the prefix plus a shared suffix, so the customer grid's columns must be
        ' named col_customer_rank_cd and col_customer_ord.
        Dim cd1 As String = dg.Rows(row).Cells(prefix & "rank_cd").Value
        Dim ord1 As String = dg.Rows(row).Cells(prefix & "ord").Value
        Dim cd2 As String = dg.Rows(target).Cells(prefix & "rank_cd").Value
        Dim ord2 As String = dg.Rows(target).Cells(prefix & "ord").Value

        Dim sqlex As New clsSQLEX
        Dim ret As Integer
        sqlex.BeginTransaction()
        If customer Then
            ' Each row takes the other's ORD. Example: row A with ORD 3 moving up past row B with
            ' ORD 2 writes A=2 and B=3. Both calls must return 1 for a sum of 2, otherwise both
            ' changes are rolled back.
            ret = updateCustomerRankORD(sqlex, cd1, ord2) + updateCustomerRankORD(sqlex, cd2, ord1)
        Else
            ret = updateRankORD(sqlex, cd1, ord2) + updateRankORD(sqlex, cd2, ord1)
        End If
        If ret = 2 Then
            sqlex.CommitTransaction()
        Else
            sqlex.RollbackTransaction()
        End If
        refreshList()
    End Sub

    ''' <summary>
    ''' 一覧のボタン：修正／削除／▲／▼（両一覧共通）
    ''' </summary>
    Private Sub dg_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_list.CellContentClick, dg_customerRank.CellContentClick
        Try
            ' Clicks on the header row arrive with RowIndex -1 and are ignored.
            If e.RowIndex < 0 Then Exit Sub
            Dim dg As DataGridView = sender
            ' One handler serves both grids, and the sender decides which fields and queries are
            ' used.
            Dim customer As Boolean = (dg Is dg_customerRank)
            Dim prefix As String = If(customer, "col_customer_", "col_")
            ' Stripping the prefix gives the shared command names edit, del, up and down. For
            ' example, col_customer_del becomes del. Columns that match no case do nothing.
            Dim col As String = dg.Columns(e.ColumnIndex).Name.Replace(prefix, "")
            Dim row As DataGridViewRow = dg.Rows(e.RowIndex)

            Select Case col
                Case "edit"
                    If customer Then
                        ' Edit only loads the row into the inputs and remembers its code. Nothing
                        ' is saved until the update button is pressed.
                        select_customer_rank_cd = convertDBNull(row.Cells("col_customer_rank_cd").Value)
                        txt_customer_rank_name.Text = convertDBNull(row.Cells("col_customer_rank_name").Value)
                        txt_customer_explanation.Text = convertDBNull(row.Cells("col_customer_explanation").Value)
                    Else
                        select_rank_cd = convertDBNull(row.Cells("col_rank_cd").Value)
                        txt_rank_name.Text = convertDBNull(row.Cells("col_rank_name").Value)
                        txt_explanation.Text = convertDBNull(row.Cells("col_explanation").Value)
                    End If
                Case "del"
                    ' Deletion runs only on OK. The refreshList that follows clears both input
                    ' areas, including a row that was loaded for editing.
                    If MsgBox(convertDBNull(row.Cells(prefix & "rank_name").Value) & "のランクを削除します。よろしいですか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel, "ランク削除確認") = MsgBoxResult.Ok Then
                        If customer Then
                            deleteCustomerRank(convertDBNull(row.Cells("col_customer_rank_cd").Value))
                        Else
                            deleteRank(convertDBNull(row.Cells("col_rank_cd").Value))
                        End If
                        refreshList()
                    End If
                Case "up"
                    ' Up and down pass the adjacent row index, and moveRank rejects positions
                    ' beyond either end of the list.
                    moveRank(dg, e.RowIndex, e.RowIndex - 1, customer)
                Case "down"
                    moveRank(dg, e.RowIndex, e.RowIndex + 1, customer)
            End Select
        Catch ex As Exception
            errEnd(ex)
        End Try
    End Sub

    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click
        Try
            ' Clearing the code first forces an insert, even when a row was loaded for editing.
            select_rank_cd = ""
            saveRank(False)
        Catch ex As Exception
            errEnd(ex)
        End Try
    End Sub

    Private Sub btn_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_update.Click
        Try
            ' An update needs a row chosen with the edit button, because with an empty code
            ' saveRank would insert instead.
            If select_rank_cd = "" Then
                mdl_Err.ErrMsgDialog("更新するランクを一覧から選択してください。")
                Exit Sub
            End If
            saveRank(False)
        Catch ex As Exception
            errEnd(ex)
        End Try
    End Sub

    Private Sub btn_customer_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_customer_regist.Click
        Try
            select_customer_rank_cd = ""
            saveRank(True)
        Catch ex As Exception
            errEnd(ex)
        End Try
    End Sub

    Private Sub btn_customer_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_customer_update.Click
        Try
            ' The same guard as for sales ranks keeps this button from inserting a new customer
            ' rank.
            If select_customer_rank_cd = "" Then
                mdl_Err.ErrMsgDialog("更新するランクを一覧から選択してください。")
                Exit Sub
            End If
            saveRank(True)
        Catch ex As Exception
            errEnd(ex)
        End Try
    End Sub

    Private Sub btn_clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_clear.Click
        ' Only the sales rank side is reset, and the customer rank side keeps its selection.
        select_rank_cd = ""
        txt_rank_name.Text = ""
        txt_explanation.Text = ""
    End Sub

    Private Sub btn_customer_clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_customer_clear.Click
        select_customer_rank_cd = ""
        txt_customer_rank_name.Text = ""
        txt_customer_explanation.Text = ""
    End Sub
#End Region

#Region " お客様属性1～3 "
    ''' <summary>
    ''' 属性欄と保存・キャンセルの有効／無効（編集ボタンはその逆）
    ''' </summary>
    Private Sub setAttributeEditing(ByVal key As String, ByVal editing As Boolean)
        ' The key is the one-character suffix shared by the group box and its controls. For
        ' example, "2" finds grp_attribute2 and the txt_attribute2 inside it.
        Dim grp As Control = Me.Controls("grp_attribute" & key)
        grp.Controls("txt_attribute" & key).Enabled = editing
        grp.Controls("btn_modify" & key).Enabled = editing
        grp.Controls("btn_cancel" & key).Enabled = editing
        grp.Controls("btn_edit" & key).Enabled = Not editing
    End Sub

    Private Sub btn_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_edit1.Click, btn_edit2.Click, btn_edit3.Click
        ' Strings.Right takes the last character of the button name, so btn_edit3 gives key "3".
        ' This works only with single-digit suffixes.
        setAttributeEditing(Strings.Right(CType(sender, Control).Name, 1), True)
    End Sub

    ''' <summary>
    ''' 属性名の保存（未登録のキーは登録、登録済みは更新）
    ''' </summary>
    Private Sub btn_modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_modify1.Click, btn_modify2.Click, btn_modify3.Click
        Try
            ' The key comes from the button name, the same way as in btn_edit_Click.
            Dim key As String = Strings.Right(CType(sender, Control).Name, 1)
            Dim name As String = Me.Controls("grp_attribute" & key).Controls("txt_attribute" & key).Text

            If name.Trim() = "" Then
                mdl_Err.ErrMsgDialog("お客様属性名が入力されていません。")
                Exit Sub
            End If

            Dim sqlex As New clsSQLEX
            Dim ret As Integer
            sqlex.BeginTransaction()
            ' Whether a stored row exists for this key decides insert or update. The lookup is
            ' made through selectCustomerAttribute and not through sqlex.
            If selectCustomerAttribute(key).Tables(0).Rows.Count = 0 Then
                ret = insertCustomerAttribute(sqlex, name, key)
            Else
                ret = updateCustomerAttribute(sqlex, name, key)
            End If
            ' On any result other than 1, the box stays in editing mode so the user can retry or
            ' cancel.
            If ret = 1 Then
                sqlex.CommitTransaction()
                setAttributeEditing(key, False)
            Else
                sqlex.RollbackTransaction()
            End If
        Catch ex As Exception
            errEnd(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 編集の取消し（保存済みの属性名に戻す）
    ''' </summary>
    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel1.Click, btn_cancel2.Click, btn_cancel3.Click
        Try
            Dim key As String = Strings.Right(CType(sender, Control).Name, 1)
            Dim ds As DataSet = selectCustomerAttribute(key)

            ' If no row is stored for the key, the box is emptied.
            Me.Controls("grp_attribute" & key).Controls("txt_attribute" & key).Text = _
                If(ds.Tables(0).Rows.Count > 0, convertDBNull(ds.Tables(0).Rows(0)("ATTRIBUTE_NAME")), "")
            setAttributeEditing(key, False)
        Catch ex As Exception
            errEnd(ex)
        End Try
    End Sub
#End Region

End Class
