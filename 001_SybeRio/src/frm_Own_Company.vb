''' <summary>
''' 自社情報管理（表示はシステム管理メニューが行う。ここでは編集・保存・キャンセルとロゴの追加・クリア）
''' </summary>
Public Class frm_Own_Company

    ' 表示中のロゴファイル名
    Public logo_file_name As String = ""
    ' ロゴファイルのフルパス
    Public src_logo_file_name As String = ""

    ' 編集開始時の内容（キャンセルで戻す）
    Private saved_text As New Hashtable
    ''' <summary>
    ''' These three fields hold the logo state from when editing began, so Cancel can put it back
    ''' together with the text boxes.
    ''' </summary>
    Private saved_logo As Image
    Private saved_logo_file_name As String = ""
    Private saved_src_logo_file_name As String = ""

    ''' <summary>
    ''' システム管理メニューに戻る
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' The form expects its MDI parent to be a MainWindow; the menu switch is done by that
            ' parent.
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
    ''' This one list drives enabling, the edit snapshot and the cancel restore. A text box left out
    ''' of it is not disabled, saved or restored.
    ''' </summary>
    Private Function editBoxes() As TextBox()
        Return New TextBox() {txt_company, txt_zip_top, txt_zip_bottom, txt_address1, txt_address2, _
                              txt_phone_top, txt_phone_middle, txt_phone_bottom, txt_fax_top, txt_fax_middle, txt_fax_bottom, _
                              txt_mail_top, txt_mail_bottom, txt_free_top, txt_free_middle, txt_free_bottom, txt_number}
    End Function

    ''' <summary>
    ''' 編集中（入力欄・住所検索・ロゴ・保存・キャンセルが有効）と表示のみの切替え
    ''' </summary>
    Private Sub setEditing(ByVal editing As Boolean)
        For Each txt As TextBox In editBoxes()
            txt.Enabled = editing
        Next
        btn_zip_search.Enabled = editing
        btn_rogo_add.Enabled = editing
        btn_rogo_clear.Enabled = editing
        btn_modify.Enabled = editing
        btn_cancel.Enabled = editing
        ' The edit button is always in the opposite state to the editing controls.
        btn_edit.Enabled = Not editing
    End Sub

    Private Sub btn_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_edit.Click
        ' The snapshot is keyed by control Name, so control names in this list must be unique.
        saved_text.Clear()
        For Each txt As TextBox In editBoxes()
            saved_text(txt.Name) = txt.Text
        Next
        ' Only the Image reference is kept. Adding or clearing a logo swaps in a new Image rather
        ' than changing this one, so the saved reference still shows the old logo.
        saved_logo = Pic_rogo.Image
        saved_logo_file_name = logo_file_name
        saved_src_logo_file_name = src_logo_file_name
        setEditing(True)
    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        For Each txt As TextBox In editBoxes()
            ' A missing key would give Nothing. This cannot happen after btn_edit_Click, which
            ' fills every key.
            txt.Text = saved_text(txt.Name)
        Next
        Pic_rogo.Image = saved_logo
        logo_file_name = saved_logo_file_name
        src_logo_file_name = saved_src_logo_file_name
        setEditing(False)
    End Sub

    Private Sub btn_zip_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_zip_search.Click
        Try
            mdl_Common.searchAddress(txt_zip_top.Text, txt_zip_bottom.Text, txt_address1.Text)
        Catch ex As Exception
            errEnd(ex)
        End Try
    End Sub

    ''' <summary>
    ''' ロゴ追加：選んだ画像を表示する（ファイルは保存時に MyCompany フォルダへコピー）
    ''' </summary>
    Private Sub btn_rogo_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_rogo_add.Click
        ' Closing the file dialog without OK leaves the current logo unchanged.
        If ofd_rogo.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Try
            ' The image is copied into a new Bitmap inside the Using blocks. Both the stream and
            ' the decoded bitmap can then be disposed, and the file is not held open while it is
            ' displayed.
            Using fs As New IO.FileStream(ofd_rogo.FileName, IO.FileMode.Open, IO.FileAccess.Read)
                Using bmp As Bitmap = Bitmap.FromStream(fs)
                    Pic_rogo.Image = New Bitmap(bmp)
                End Using
            End Using
            ' Both names point to the chosen local file until the save copies it to the server.
            logo_file_name = ofd_rogo.FileName
            src_logo_file_name = ofd_rogo.FileName
        Catch ex As Exception
            ' Only the file name is logged, and the form stays open instead of ending the program.
            Call (New clsLog).outErrLog("[ロゴファイルのロード処理に失敗しました] " & ofd_rogo.FileName)
            mdl_Err.ErrMsgDialog(getErrMsg("10002"))
        End Try
    End Sub

    Private Sub btn_rogo_clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_rogo_clear.Click
        ' With empty names, saving writes an empty logo name.
        Pic_rogo.Image = Nothing
        logo_file_name = ""
        src_logo_file_name = ""
    End Sub

    ''' <summary>
    ''' 入力チェック（エラー時はまとめてメッセージを表示して False）
    ''' </summary>
    Private Function checkInput() As Boolean
        Dim strError As String = ""

        ' Every check runs, and all of their messages are shown together in one dialog.
        If txt_company.Text.Trim() = "" Then strError += "会社名が入力されていません。" & vbCrLf
        If checkSuuji(txt_zip_top.Text) <> 0 OrElse checkSuuji(txt_zip_bottom.Text) <> 0 Then strError += "郵便番号が正しくありません。" & vbCrLf
        ' The three parts are joined before checking, so the digit check sees them as one value.
        If checkSuuji(txt_phone_top.Text & txt_phone_middle.Text & txt_phone_bottom.Text) <> 0 Then strError += "電話番号が正しくありません。" & vbCrLf
        If checkSuuji(txt_fax_top.Text & txt_fax_middle.Text & txt_fax_bottom.Text) <> 0 Then strError += "FAXが正しくありません。" & vbCrLf
        If checkSuuji(txt_free_top.Text & txt_free_middle.Text & txt_free_bottom.Text) <> 0 Then strError += "フリーダイヤルが正しくありません。" & vbCrLf
        If checkMail(txt_mail_top.Text) <> 0 OrElse checkMail(txt_mail_bottom.Text) <> 0 Then strError += "メールアドレスが正しくありません。" & vbCrLf

        If strError <> "" Then
            mdl_Err.ErrMsgDialog(strError)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' 保存：自社情報を登録（未登録時）または更新し、ロゴを \\サーバー\SybeRio\MyCompany\ へコピーしてファイル名を記録する
    ''' </summary>
    Private Sub btn_modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_modify.Click
        Try
            If checkInput() = False Then Exit Sub

            ' ロゴファイル（クリア時は空）
            Dim rogo As String = ""
            ' The server folder is needed only when a logo is set.
            If src_logo_file_name <> "" Then
                Dim dir As String = "\\" & SERVER_NAME & "\" & COMPANY_FILES_PATH
                ' A missing folder stops the save before anything is written to the database.
                If IO.Directory.Exists(dir) = False Then
                    mdl_Err.ErrMsgDialog_2(getErrMsg("10001"))
                    Exit Sub
                End If
                ' The file name starts after whichever comes last, \ or /. For example,
                ' C:\img\logo.png gives logo.png. If neither character is present, -1 + 1 gives 0
                ' and the whole string is used.
                rogo = src_logo_file_name.Substring(Math.Max(src_logo_file_name.LastIndexOf("\"), src_logo_file_name.LastIndexOf("/")) + 1)
                ' An unchanged logo already points into the folder and is not copied again.
                ' Otherwise the copy overwrites any file of the same name.
                If src_logo_file_name <> dir & "\" & rogo Then
                    IO.File.Copy(src_logo_file_name, dir & "\" & rogo, True)
                End If
                ' After the copy, both names point to the server file, so a later save skips the
                ' copy.
                logo_file_name = dir & "\" & rogo
                src_logo_file_name = logo_file_name
            End If

            Dim zip As String = txt_zip_top.Text & "-" & txt_zip_bottom.Text
            Dim phone As String = txt_phone_top.Text & "-" & txt_phone_middle.Text & "-" & txt_phone_bottom.Text
            Dim fax As String = txt_fax_top.Text & "-" & txt_fax_middle.Text & "-" & txt_fax_bottom.Text
            Dim mail As String = txt_mail_top.Text & "@" & txt_mail_bottom.Text
            Dim free As String = txt_free_top.Text & "-" & txt_free_middle.Text & "-" & txt_free_bottom.Text

            Dim sqlex As New clsSQLEX
            Dim ret As Integer
            sqlex.BeginTransaction()
            ' Insert is used when there is no company row yet, and update otherwise.
            If selectOwnCompany().Tables(0).Rows.Count = 0 Then
                ret = insertOwnCompany(sqlex, txt_company.Text, zip, txt_address1.Text, txt_address2.Text, phone, fax, mail, rogo, free, txt_number.Text)
            Else
                ret = updateOwnCompany(sqlex, txt_company.Text, zip, txt_address1.Text, txt_address2.Text, phone, fax, mail, rogo, free, txt_number.Text)
            End If
            ' The logo name is written only when the insert or update reported at least one row.
            If ret > 0 Then ret = UpdateCompanyRogoFileName(sqlex, escapeStr(rogo))
            ' The commit happens only when both writes returned a positive count. The file copy
            ' above is not part of the transaction and stays in place after a rollback.
            If ret > 0 Then
                sqlex.CommitTransaction()
                setEditing(False)
            Else
                sqlex.RollbackTransaction()
            End If
        Catch ex As Exception
            errEnd(ex)
        End Try
    End Sub

End Class
