''' <summary>
''' 商品情報管理（検索・登録・更新・削除・CSV取込）
''' </summary>
Public Class frm_product_manager

    ' 修正中の商品のキー（更新前のメーカー・商品名・品番。""は未選択）
    Private org_maker_name As String = ""
    Private org_product_name As String = ""
    ''' <summary>
    ''' The org_ fields hold the key the product had when it was loaded for editing; updateProduct
    ''' receives them as the old key, and an empty org_product_number means nothing is selected.
    ''' </summary>
    Private org_product_number As String = ""

    ''' <summary>
    ''' システム管理メニューに戻る
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' The MDI parent must be a MainWindow for this navigation to work.
            Dim mdi As MainWindow = MdiParent

            mdi.Event_システム管理()
        Catch ex As Exception
            ' Errors are logged, shown as error 90001, and then End stops the application.
            Dim log As New clsLog

            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 表示のたびに登録欄の選択肢（メーカー・器具・部位）を読み直し、登録欄をクリアする
    ''' </summary>
    Private Sub frm_product_manager_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        Try
            ' VisibleChanged also fires when the form is hidden, so the reload runs only when it
            ' is being shown.
            If Me.Visible = False Then Exit Sub
            setEditCombo()
            clearEdit()
        Catch ex As Exception
            errEnd(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebinding each time lets a maker added by a save or an import appear in the combo.
    ''' </summary>
    Private Sub setEditCombo()
        Dim commonName As New clsCommonName
        cmb_edit_maker.DataSource = commonName.getMaker().Tables(0)
        cmb_edit_maker.DisplayMember = "NAME"
        cmb_edit_kig.DataSource = commonName.getAppliance().Tables(0)
        cmb_edit_kig.DisplayMember = "NAME"
        cmb_edit_area.DataSource = commonName.getPart().Tables(0)
        cmb_edit_area.DisplayMember = "NAME"
    End Sub

    Private Sub clearEdit()
        ' Clearing the original key also cancels update mode.
        org_maker_name = ""
        org_product_name = ""
        org_product_number = ""
        ' Setting SelectedIndex to -1 and clearing Text are both needed for an editable combo to
        ' look empty.
        cmb_edit_maker.SelectedIndex = -1
        cmb_edit_maker.Text = ""
        cmb_edit_kig.SelectedIndex = -1
        cmb_edit_kig.Text = ""
        cmb_edit_area.SelectedIndex = -1
        cmb_edit_area.Text = ""
        txt_edit_product_num.Text = ""
        txt_edit_product_name.Text = ""
        txt_edit_size.Text = ""
        txt_edit_price.Text = ""
        txt_edit_explanation.Text = ""
    End Sub

    ''' <summary>
    ''' DataView の行フィルタ用の値（' は重ね、LIKE の * % [ ] は [] で囲む）
    ''' </summary>
    Private Function filterValue(ByVal value As String, ByVal forLike As Boolean) As String
        ' Single quotes are doubled so the value cannot close the filter string early: O'Neil
        ' becomes O''Neil.
        value = value.Replace("'", "''")
        ' For LIKE, each wildcard or bracket character is wrapped in brackets so it matches
        ' literally: "50%" becomes "50[%]" and "[a]" becomes "[[]a[]]".
        If forLike Then value = System.Text.RegularExpressions.Regex.Replace(value, "([\[\]\*%])", "[$1]")
        Return value
    End Function

    ''' <summary>
    ''' 検索条件（メーカー・部位は一致、品番・商品名は部分一致）で一覧と件数「n件／全件数件中」を表示
    ''' </summary>
    Private Sub showList()
        ' Every product is loaded, and the search is done in memory through the DataView filter.
        Dim dt As DataTable = selectProduct().Tables(0)
        ' Starting with "1=1" lets every optional condition be appended with a leading AND.
        Dim filter As String = "1=1"

        ' Maker and area must match exactly; an empty box adds no condition.
        If cmb_maker_name.Text <> "" Then filter &= " AND MAKER_NAME = '" & filterValue(cmb_maker_name.Text, False) & "'"
        If cmb_area.Text <> "" Then filter &= " AND AREA = '" & filterValue(cmb_area.Text, False) & "'"
        ' Wrapping the value in % makes part number and product name match anywhere in the field.
        If txt_product_num.Text <> "" Then filter &= " AND PRODUCT_NUMBER LIKE '%" & filterValue(txt_product_num.Text, True) & "%'"
        If txt_product_name.Text <> "" Then filter &= " AND PRODUCT_NAME LIKE '%" & filterValue(txt_product_name.Text, True) & "%'"
        dt.DefaultView.RowFilter = filter

        dg_list.AutoGenerateColumns = NON_AUTO_GENERATE_COLUMNS
        dg_list.DataSource = dt.DefaultView
        ' The first number is the count of filtered rows; the second is the total from
        ' getProductCount.
        lbl_count.Text = dt.DefaultView.Count & "件／" & getProductCount() & "件中"
    End Sub

    Private Sub btn_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_search.Click
        Try
            showList()
        Catch ex As Exception
            errEnd(ex)
        End Try
    End Sub

    Private Sub btn_clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_clear.Click
        Try
            ' Clearing the search conditions reloads the full list.
            cmb_maker_name.SelectedIndex = -1
            cmb_maker_name.Text = ""
            cmb_area.SelectedIndex = -1
            cmb_area.Text = ""
            txt_product_num.Text = ""
            txt_product_name.Text = ""
            showList()
        Catch ex As Exception
            errEnd(ex)
        End Try
    End Sub

    Private Sub btn_edit_clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_edit_clear.Click
        clearEdit()
    End Sub

    ''' <summary>
    ''' 入力チェック（エラー時はまとめてメッセージを表示して False）
    ''' </summary>
    Private Function checkInput() As Boolean
        Dim strError As String = ""

        ' Maker, name and number must contain something other than spaces; price is accepted only
        ' when checkSuuji returns 0.
        If cmb_edit_maker.Text.Trim() = "" Then strError += "メーカーが入力されていません。" & vbCrLf
        If txt_edit_product_name.Text.Trim() = "" Then strError += "商品名が入力されていません。" & vbCrLf
        If txt_edit_product_num.Text.Trim() = "" Then strError += "品番が入力されていません。" & vbCrLf
        If mdl_Common.checkSuuji(txt_edit_price.Text) <> 0 Then strError += "価格が正しくありません。" & vbCrLf

        If strError <> "" Then
            mdl_Err.ErrMsgDialog(strError)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' 登録・更新（同じキーの商品があれば中止。新しいメーカーは名称マスタにも登録する）
    ''' </summary>
    Private Sub saveProduct(ByVal insert As Boolean)
        If checkInput() = False Then Exit Sub

        Dim maker As String = cmb_edit_maker.Text
        ' The key counts as changed if any of maker, name or number differs from the loaded
        ' values; on a new entry with nothing loaded, any filled key differs from "".
        Dim keyChanged As Boolean = (maker <> org_maker_name OrElse txt_edit_product_name.Text <> org_product_name OrElse txt_edit_product_num.Text <> org_product_number)
        ' The duplicate check runs only for an insert or a changed key, so saving other fields of
        ' a product does not find the product itself. Example: editing only the price of an
        ' existing product skips the check.
        If (insert OrElse keyChanged) AndAlso selectProduct(maker, txt_edit_product_name.Text, txt_edit_product_num.Text).Tables(0).Rows.Count > 0 Then
            mdl_Err.ErrMsgDialog("同じメーカー・商品名・品番の商品が既に登録されています。")
            Exit Sub
        End If

        Dim sqlex As New clsSQLEX
        ' Starting at 1 lets the product step run when the maker already exists and no name insert
        ' is needed.
        Dim ret As Integer = 1
        Dim seq As String = ""
        sqlex.BeginTransaction()
        ' A maker not yet in the name master is added under group NAME_MKA in the same
        ' transaction, so it is rolled back if the product save fails.
        If selectChofukuNameCnt(escapeStr(maker)) = 0 Then
            ret = insertName(sqlex, NAME_MKA, STR_NAME_MKA, maker, seq)
        End If
        If ret = 1 Then
            If insert Then
                ret = insertProduct(sqlex, maker, txt_edit_product_name.Text, txt_edit_product_num.Text, txt_edit_explanation.Text, _
                                    txt_edit_size.Text, txt_edit_price.Text, cmb_edit_area.Text, cmb_edit_kig.Text)
            Else
                ret = updateProduct(sqlex, maker, txt_edit_product_name.Text, txt_edit_product_num.Text, txt_edit_explanation.Text, _
                                    txt_edit_size.Text, txt_edit_price.Text, cmb_edit_area.Text, org_maker_name, org_product_name, _
                                    org_product_number, cmb_edit_kig.Text)
            End If
        End If
        ' Commit happens only when every step reported exactly one row.
        If ret = 1 Then
            sqlex.CommitTransaction()
        Else
            sqlex.RollbackTransaction()
        End If

        ' After any outcome, the combos are rebuilt, the form is cleared and the list is
        ' refreshed.
        setEditCombo()
        clearEdit()
        showList()
    End Sub

    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click
        Try
            saveProduct(True)
        Catch ex As Exception
            errEnd(ex)
        End Try
    End Sub

    Private Sub btn_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_update.Click
        Try
            ' org_product_number is filled only by a row's edit button, which is what enables
            ' update mode.
            If org_product_number = "" Then
                mdl_Err.ErrMsgDialog("更新する商品を一覧から選択してください。")
                Exit Sub
            End If
            saveProduct(False)
        Catch ex As Exception
            errEnd(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 修正：登録欄へ読込み　削除：確認の上削除
    ''' </summary>
    Private Sub dg_list_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_list.CellContentClick
        Try
            If e.RowIndex < 0 Then Exit Sub
            Dim row As DataGridViewRow = dg_list.Rows(e.RowIndex)
            Dim maker As String = convertDBNull(row.Cells("col_maker_name").Value)
            Dim name As String = convertDBNull(row.Cells("col_product_name").Value)
            Dim number As String = convertDBNull(row.Cells("col_product_number").Value)

            ' Saving the key as it was loaded lets updateProduct find the row even if the user
            ' changes maker, name or number.
            If dg_list.Columns(e.ColumnIndex).Name = "col_edit" Then
                org_maker_name = maker
                org_product_name = name
                org_product_number = number
                cmb_edit_maker.Text = maker
                cmb_edit_kig.Text = convertDBNull(row.Cells("col_kig_name").Value)
                cmb_edit_area.Text = convertDBNull(row.Cells("col_area").Value)
                txt_edit_product_num.Text = number
                txt_edit_product_name.Text = name
                txt_edit_size.Text = convertDBNull(row.Cells("col_size").Value)
                txt_edit_price.Text = convertDBNull(row.Cells("col_price").Value)
                txt_edit_explanation.Text = convertDBNull(row.Cells("col_explanation").Value)
            ElseIf dg_list.Columns(e.ColumnIndex).Name = "col_del" Then
                If MsgBox(name & "（" & number & "）を削除します。よろしいですか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel, "商品情報削除確認") = MsgBoxResult.Ok Then
                    Dim sqlex As New clsSQLEX
                    sqlex.BeginTransaction()
                    ' The row is deleted by the key shown in the grid; only exactly one deleted
                    ' row is committed.
                    If deleteProduct(sqlex, maker, name, number) = 1 Then
                        sqlex.CommitTransaction()
                    Else
                        sqlex.RollbackTransaction()
                    End If
                    showList()
                End If
            End If
        Catch ex As Exception
            errEnd(ex)
        End Try
    End Sub

    ''' <summary>
    ''' CSV取込（メーカー,商品名,品番,説明,サイズ,価格,部位,器具,削除フラグ の9項目。取り込めない行は CSV と同じフォルダの yyyyMMdd.txt に記録）
    ''' </summary>
    Private Sub btn_import_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_import.Click
        Try
            ' If the file dialog is cancelled, nothing is imported.
            If ofd_import.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

            Dim proc_count As Integer = 0
            Dim all_count As Integer = 0
            Dim msg As String

            ' A return of 1 means success; proc_count and all_count are read back after the call
            ' to build the message.
            If importProduct(New clsSQLEX, ofd_import.FileName, proc_count, all_count) = 1 Then
                msg = all_count & "件中 " & proc_count & "件を取り込みました。"
                ' The path of the rejected-rows file is rebuilt here from the CSV's folder and
                ' today's date as yyyyMMdd.txt.
                If proc_count < all_count Then
                    msg &= vbCrLf & "取り込めなかった行は " & IO.Path.Combine(IO.Path.GetDirectoryName(ofd_import.FileName), Now().ToString("yyyyMMdd") & ".txt") & " をご確認ください。"
                End If
                MsgBox(msg, MsgBoxStyle.Information, "商品情報CSV取込")
            Else
                mdl_Err.ErrMsgDialog_2("商品情報CSVの取込に失敗しました。")
            End If
            ' The combos, form and list are refreshed after both success and failure, so any new
            ' makers appear.
            setEditCombo()
            clearEdit()
            showList()
        Catch ex As Exception
            errEnd(ex)
        End Try
    End Sub

End Class
