' Hosts the system-menu buttons for a form that runs as an MDI child of MainWindow. Each Click
' handler casts MdiParent to MainWindow and reads master data through select functions. It loads
' that data into the controls of a child form that MainWindow holds, and calls the matching Event_
' method on MainWindow, sometimes before filling and sometimes after. The own-company handler also
' splits stored phone, fax, mail and toll-free strings across several text boxes, and loads a logo
' image from a share on SERVER_NAME. Every handler ends the same way on an unexpected exception:
' it logs the message and stack trace, shows an error dialog, then runs End, which terminates the
' whole application.
Partial Public Class frm_system_menu

#Region " Windows Form デザイナによって生成されたコード "

    ''' <summary>
    ''' The base constructor runs first, then InitializeComponent creates the buttons that the
    ''' handlers below are wired to through their Handles clauses.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します。

    End Sub

#End Region

    Private Sub btn_to_system_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_to_system_menu.Click
        Try
            ' If this form is not an MDI child, MdiParent is Nothing, so the next call throws
            ' NullReferenceException and the catch ends the program; the same holds for every
            ' handler here.
            Dim frmMain As MainWindow = Me.MdiParent

            frmMain.Event_topへ()
        Catch oExcept As Exception
            ' ログエラー出力
            Call (New clsLog).outErrLog(oExcept.Message & vbCrLf & oExcept.StackTrace)
            ' MSG表示
            Call ErrMsgDialog_2(getErrMsg(ERR_LEVEL_CODE_90001, oExcept))
            End
        End Try
    End Sub

    Private Sub btn_own_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_own.Click
        ' Declared outside the Try so that both the inner and the outer Catch can close a stream
        ' left open by a failed logo load.
        Dim fs As System.IO.FileStream = Nothing

        Try
            Dim frmMain As MainWindow = Me.MdiParent

            Dim res As System.Data.DataSet
            Dim logoFile As String

            ' The own-company form is invoked before its fields are filled, so everything below
            ' writes to the form instance MainWindow already holds.
            frmMain.Event_自社情報管理フォーム()

            ' 自社情報マスタの、レコード取得
            res = selectOwnCompany()

            ' データから画面項目にセット
            If (res.Tables(TABLE_NO_0).Rows.Count > 0) Then
                ' 自社名
                frmMain.frmOwnCompany.txt_company.Text = convertDBNull(res.Tables(TABLE_NO_0).Rows(ROW_NO_0)("COMPANY_NAME"))

                ' 郵便番号
                Dim arrZip() As String = convertDBNull(res.Tables(TABLE_NO_0).Rows(ROW_NO_0)("ZIP_CODE")).Split("-")
                ' Only an exact two-part split fills the zip boxes; "123-4567" gives "123" and
                ' "4567". A value with no hyphen or with extra hyphens leaves both boxes holding
                ' their previous text.
                If (arrZip.Length = 2) Then
                    frmMain.frmOwnCompany.txt_zip_top.Text = arrZip(0)
                    frmMain.frmOwnCompany.txt_zip_bottom.Text = arrZip(1)
                End If

                ' 住所１
                frmMain.frmOwnCompany.txt_address1.Text = convertDBNull(res.Tables(TABLE_NO_0).Rows(ROW_NO_0)("ADDRESS1"))

                ' 住所２
                frmMain.frmOwnCompany.txt_address2.Text = convertDBNull(res.Tables(TABLE_NO_0).Rows(ROW_NO_0)("ADDRESS2"))

                ' TEL
                Dim arrPhone() As String = convertDBNull(res.Tables(TABLE_NO_0).Rows(ROW_NO_0)("PHONE")).Split("-")
                ' One to three hyphen-separated parts fill the top, middle and bottom boxes in
                ' order; "03-1234-5678" fills all three and "0312345678" fills only the top. Boxes
                ' with no matching part are not cleared, four or more parts set nothing, and an
                ' empty value splits into one empty part that blanks only the top box.
                If (arrPhone.Length = 1) Then
                    ' TEL（上段）
                    frmMain.frmOwnCompany.txt_phone_top.Text = arrPhone(0)
                ElseIf (arrPhone.Length = 2) Then
                    ' TEL（上段）
                    frmMain.frmOwnCompany.txt_phone_top.Text = arrPhone(0)

                    ' TEL（中段）
                    frmMain.frmOwnCompany.txt_phone_middle.Text = arrPhone(1)
                ElseIf (arrPhone.Length = 3) Then
                    ' TEL（上段）
                    frmMain.frmOwnCompany.txt_phone_top.Text = arrPhone(0)

                    ' TEL（中段）
                    frmMain.frmOwnCompany.txt_phone_middle.Text = arrPhone(1)

                    ' TEL（下段）
                    frmMain.frmOwnCompany.txt_phone_bottom.Text = arrPhone(2)
                End If

                ' FAX
                Dim arrFax() As String = convertDBNull(res.Tables(TABLE_NO_0).Rows(ROW_NO_0)("FAX")).Split("-")
                ' Follows the same one-to-three-part rule as the phone number above, including
                ' that unmatched boxes keep their old text.
                If (arrFax.Length = 1) Then
                    ' FAX（上段）
                    frmMain.frmOwnCompany.txt_fax_top.Text = arrFax(0)
                ElseIf (arrFax.Length = 2) Then
                    ' FAX（上段）
                    frmMain.frmOwnCompany.txt_fax_top.Text = arrFax(0)

                    ' FAX（中段）
                    frmMain.frmOwnCompany.txt_fax_middle.Text = arrFax(1)
                ElseIf (arrFax.Length = 3) Then
                    ' FAX（上段）
                    frmMain.frmOwnCompany.txt_fax_top.Text = arrFax(0)

                    ' FAX（中段）
                    frmMain.frmOwnCompany.txt_fax_middle.Text = arrFax(1)

                    ' FAX（下段）
                    frmMain.frmOwnCompany.txt_fax_bottom.Text = arrFax(2)
                End If

                ' Mail
                Dim arrMail() As String = convertDBNull(res.Tables(TABLE_NO_0).Rows(ROW_NO_0)("MAIL")).Split("@")
                ' The value is split at "@", so "a@b" puts "a" in the top box and "b" in the
                ' bottom box; text with two or more "@" characters yields three or more parts and
                ' changes neither box.
                If (arrMail.Length = 1) Then
                    ' Mail（上段）
                    frmMain.frmOwnCompany.txt_mail_top.Text = arrMail(0)
                ElseIf (arrMail.Length = 2) Then
                    ' Mail（上段）
                    frmMain.frmOwnCompany.txt_mail_top.Text = arrMail(0)

                    ' Mail（下段）
                    frmMain.frmOwnCompany.txt_mail_bottom.Text = arrMail(1)
                End If

                ' フリーダイヤル
                Dim arrFreeDial() As String = convertDBNull(res.Tables(TABLE_NO_0).Rows(ROW_NO_0)("TOLL_FREE")).Split("-")

                ' Toll-free numbers follow the same one-to-three-part hyphen rule as phone and
                ' fax.
                If (arrFreeDial.Length = 1) Then
                    ' フリーダイヤル１
                    frmMain.frmOwnCompany.txt_free_top.Text = arrFreeDial(0)
                ElseIf (arrFreeDial.Length = 2) Then
                    ' フリーダイヤル１
                    frmMain.frmOwnCompany.txt_free_top.Text = arrFreeDial(0)

                    ' フリーダイヤル２
                    frmMain.frmOwnCompany.txt_free_middle.Text = arrFreeDial(1)
                ElseIf (arrFreeDial.Length = 3) Then
                    ' フリーダイヤル１
                    frmMain.frmOwnCompany.txt_free_top.Text = arrFreeDial(0)

                    ' フリーダイヤル２
                    frmMain.frmOwnCompany.txt_free_middle.Text = arrFreeDial(1)

                    ' フリーダイヤル３
                    frmMain.frmOwnCompany.txt_free_bottom.Text = arrFreeDial(2)
                End If

                ' リモデルクラブ番号
                frmMain.frmOwnCompany.txt_number.Text = convertDBNull(res.Tables(TABLE_NO_0).Rows(ROW_NO_0)("REMODEL_CLUB_NO"))

                ' ロゴファイル
                If (convertDBNull(res.Tables(TABLE_NO_0).Rows(ROW_NO_0)("ROGO_FILE_NAME")) <> "") Then
                    ' Reset before the inner Try so the failure log line always has a string to
                    ' report, even when building the path itself throws.
                    logoFile = ""

                    ' A failed logo load is only logged and setup continues. In that case Pic_rogo
                    ' and both file-name fields keep whatever values they held before.
                    Try
                        ' ロゴファイル名取得
                        logoFile = "\\" & SERVER_NAME & "\" & _
                                            "SybeRio\" & "MyCompany" & "\" & _
                                            res.Tables(TABLE_NO_0).Rows(ROW_NO_0)("ROGO_FILE_NAME")

                        ' ファイルのロード
                        fs = New System.IO.FileStream(logoFile, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                        ' GDI+ needs the source stream to stay open for the life of an image
                        ' created from it. Copying into a new Bitmap gives Pic_rogo an independent
                        ' image, so the original bitmap and the stream can be released right away.
                        Dim bmpLogo As Bitmap = Bitmap.FromStream(fs)
                        ' イメージのコピー
                        frmMain.frmOwnCompany.Pic_rogo.Image = New Bitmap(bmpLogo)
                        ' イメージのDispose
                        bmpLogo.Dispose()
                        ' The variable stays non-Nothing after Close, so a later outer Catch may
                        ' close it again; closing an already closed FileStream has no effect.
                        fs.Close()
                        ' 編集用変数にセット
                        frmMain.frmOwnCompany.logo_file_name = logoFile
                        ' Both fields receive the same full share path, so they start out equal
                        ' each time the form is opened.
                        frmMain.frmOwnCompany.src_logo_file_name = logoFile
                    Catch oExcept As Exception
                        ' fs is still Nothing if the path concatenation or the FileStream
                        ' constructor threw, which is why it is checked first.
                        If (IsNothing(fs) = False) Then
                            'ファイルを閉じます
                            fs.Close()
                        End If
                        ' ログエラー出力
                        Call (New clsLog).outErrLog("[ロゴファイルのロード処理に失敗しました] " & logoFile)
                    End Try
                Else
                    ' A blank stored file name clears the picture and both name fields, so no logo
                    ' from an earlier opening remains.
                    frmMain.frmOwnCompany.Pic_rogo.Image = Nothing
                    frmMain.frmOwnCompany.logo_file_name = ""
                    frmMain.frmOwnCompany.src_logo_file_name = ""
                End If

            Else
                ' 自社名
                frmMain.frmOwnCompany.txt_company.Text = ""

                ' 郵便番号
                frmMain.frmOwnCompany.txt_zip_top.Text = ""

                ' 郵便番号
                frmMain.frmOwnCompany.txt_zip_bottom.Text = ""

                ' 住所１
                frmMain.frmOwnCompany.txt_address1.Text = ""

                ' 住所２
                frmMain.frmOwnCompany.txt_address2.Text = ""

                ' TEL（上段）
                frmMain.frmOwnCompany.txt_phone_top.Text = ""

                ' TEL（中段）
                frmMain.frmOwnCompany.txt_phone_middle.Text = ""

                ' TEL（下段）
                frmMain.frmOwnCompany.txt_phone_bottom.Text = ""

                ' FAX（上段）
                frmMain.frmOwnCompany.txt_fax_top.Text = ""

                ' FAX（中段）
                frmMain.frmOwnCompany.txt_fax_middle.Text = ""

                ' FAX（下段）
                frmMain.frmOwnCompany.txt_fax_bottom.Text = ""

                ' Mail（上段）
                frmMain.frmOwnCompany.txt_mail_top.Text = ""

                ' Mail（下段）
                frmMain.frmOwnCompany.txt_mail_bottom.Text = ""

                ' フリーダイヤル１
                frmMain.frmOwnCompany.txt_free_top.Text = ""

                ' フリーダイヤル２
                frmMain.frmOwnCompany.txt_free_middle.Text = ""

                ' フリーダイヤル３
                frmMain.frmOwnCompany.txt_free_bottom.Text = ""

                ' リモデルクラブ番号
                frmMain.frmOwnCompany.txt_number.Text = ""

                ' ロゴファイル
                frmMain.frmOwnCompany.Pic_rogo.Image = Nothing
                ' With no company row, every field and both logo names are blanked, matching what
                ' the empty-file-name branch does for the logo. All inputs are then disabled
                ' below, leaving only the edit button active.
                frmMain.frmOwnCompany.logo_file_name = ""
                frmMain.frmOwnCompany.src_logo_file_name = ""
            End If

            ' 【ロゴファイル追加ボタン】
            frmMain.frmOwnCompany.btn_rogo_add.Enabled = False

            ' 【ロゴファイル削除ボタン】
            frmMain.frmOwnCompany.btn_rogo_clear.Enabled = False

            ' 自社名
            frmMain.frmOwnCompany.txt_company.Enabled = False

            ' 郵便番号
            frmMain.frmOwnCompany.txt_zip_top.Enabled = False

            ' 郵便番号
            frmMain.frmOwnCompany.txt_zip_bottom.Enabled = False

            ' 住所１
            frmMain.frmOwnCompany.txt_address1.Enabled = False

            ' 住所２
            frmMain.frmOwnCompany.txt_address2.Enabled = False

            ' TEL（上段）
            frmMain.frmOwnCompany.txt_phone_top.Enabled = False

            ' TEL（中段）
            frmMain.frmOwnCompany.txt_phone_middle.Enabled = False

            ' TEL（下段）
            frmMain.frmOwnCompany.txt_phone_bottom.Enabled = False

            ' FAX（上段）
            frmMain.frmOwnCompany.txt_fax_top.Enabled = False

            ' FAX（中段）
            frmMain.frmOwnCompany.txt_fax_middle.Enabled = False

            ' FAX（下段）
            frmMain.frmOwnCompany.txt_fax_bottom.Enabled = False

            ' Mail（上段）
            frmMain.frmOwnCompany.txt_mail_top.Enabled = False

            ' Mail（下段）
            frmMain.frmOwnCompany.txt_mail_bottom.Enabled = False

            ' フリーダイヤル１
            frmMain.frmOwnCompany.txt_free_top.Enabled = False

            ' フリーダイヤル２
            frmMain.frmOwnCompany.txt_free_middle.Enabled = False

            ' フリーダイヤル３
            frmMain.frmOwnCompany.txt_free_bottom.Enabled = False

            ' リモデルクラブ番号
            frmMain.frmOwnCompany.txt_number.Enabled = False

            ' 【編集ボタン】
            frmMain.frmOwnCompany.btn_edit.Enabled = True

            ' 【更新ボタン】
            frmMain.frmOwnCompany.btn_modify.Enabled = False

            ' 【キャンセルボタン】
            frmMain.frmOwnCompany.btn_cancel.Enabled = False

        Catch oExcept As Exception
            ' Closes a stream left open if the outer block failed between opening the logo file
            ' and closing it.
            If (IsNothing(fs) = False) Then
                'ファイルを閉じます
                fs.Close()
            End If
            ' ログエラー出力
            Call (New clsLog).outErrLog(oExcept.Message & vbCrLf & oExcept.StackTrace)
            ' MSG表示
            Call ErrMsgDialog_2(getErrMsg(ERR_LEVEL_CODE_90001, oExcept))
            End
        End Try
    End Sub

    ''' <summary>
    ''' The grid is bound before the form is shown, so the person list is already filled when it
    ''' appears.
    ''' </summary>
    Private Sub btn_person_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_person.Click
        Try
            Dim frmMain As MainWindow = Me.MdiParent
            Dim res As System.Data.DataSet

            res = selectPerson()

            ' 初期表示
            frmMain.frmCharge_info.dg_list.AutoGenerateColumns = NON_AUTO_GENERATE_COLUMNS
            ' AutoGenerateColumns is set before DataSource because DataGridView decides whether to
            ' generate columns at the moment of binding. The first table is bound directly, so the
            ' grid shows the DataTable's rows.
            frmMain.frmCharge_info.dg_list.DataSource = res.Tables(TABLE_NO_0)

            frmMain.Event_担当者情報管理フォーム()
        Catch oExcept As Exception
            ' ログエラー出力
            Call (New clsLog).outErrLog(oExcept.Message & vbCrLf & oExcept.StackTrace)
            ' MSG表示
            Call ErrMsgDialog_2(getErrMsg(ERR_LEVEL_CODE_90001, oExcept))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the person handler: query the list, bind it to the grid, then
    ''' call the Event_ method.
    ''' </summary>
    Private Sub btn_subcontractor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_subcontractor.Click
        Try
            Dim frmMain As MainWindow = Me.MdiParent
            Dim res As System.Data.DataSet

            ' 一覧の取得
            res = selectSubcontractor()

            frmMain.frmSubcontractor.dg_subcontractor.AutoGenerateColumns = NON_AUTO_GENERATE_COLUMNS
            frmMain.frmSubcontractor.dg_subcontractor.DataSource = res.Tables(TABLE_NO_0)

            frmMain.Event_協力業者情報管理フォーム()
        Catch oExcept As Exception
            ' ログエラー出力
            Call (New clsLog).outErrLog(oExcept.Message & vbCrLf & oExcept.StackTrace)
            ' MSG表示
            Call ErrMsgDialog_2(getErrMsg(ERR_LEVEL_CODE_90001, oExcept))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Unlike most handlers, this one calls Event_ first and binds afterwards. selectUser receives
    ''' an empty string as its only argument.
    ''' </summary>
    Private Sub btn_user_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_user.Click
        Try
            Dim frmMain As MainWindow = Me.MdiParent
            Dim res As System.Data.DataSet

            frmMain.Event_ユーザ管理フォーム()
            frmMain.frmUserManager.dg_list.AutoGenerateColumns = NON_AUTO_GENERATE_COLUMNS
            res = selectUser("")

            ' ユーザの表示
            frmMain.frmUserManager.dg_list.DataSource = res.Tables(TABLE_NO_0)
        Catch oExcept As Exception
            ' ログエラー出力
            Call (New clsLog).outErrLog(oExcept.Message & vbCrLf & oExcept.StackTrace)
            ' MSG表示
            Call ErrMsgDialog_2(getErrMsg(ERR_LEVEL_CODE_90001, oExcept))
            End
        End Try
    End Sub

    Private Sub btn_zip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_zip.Click
        Try
            Dim frmMain As MainWindow = Me.MdiParent

            ' refreshStatus runs and the file-name box is cleared before the form is shown, so no
            ' earlier file name remains visible.
            frmMain.frmZipManager.refreshStatus()
            frmMain.frmZipManager.txt_filename.Text = ""

            frmMain.Event_郵便番号管理フォーム()
        Catch oExcept As Exception
            ' ログエラー出力
            Call (New clsLog).outErrLog(oExcept.Message & vbCrLf & oExcept.StackTrace)
            ' MSG表示
            Call ErrMsgDialog_2(getErrMsg(ERR_LEVEL_CODE_90001, oExcept))
            End
        End Try
    End Sub

    ''' <summary>
    ''' The product form is invoked first and then filled. Its maker and part combos, search boxes
    ''' and grid are all reset on every click.
    ''' </summary>
    Private Sub btn_product_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_product.Click
        Try
            Dim frmMain As MainWindow = Me.MdiParent

            ' 製品管理フォームを表示する
            frmMain.Event_製品情報管理フォーム()

            ' 検索条件のメーカー名を設定
            Dim commonName As New clsCommonName
            ' メーカー名一覧の設定
            frmMain.frmProductManager.cmb_maker_name.DataSource = commonName.getMaker.Tables(TABLE_NO_0)
            ' メーカー名の表示
            frmMain.frmProductManager.cmb_maker_name.DisplayMember = "NAME"
            ' メーカー名にブランクを設定する
            frmMain.frmProductManager.cmb_maker_name.SelectedIndex = -1

            ' 部位名一覧の設定
            frmMain.frmProductManager.cmb_area.DataSource = commonName.getPart().Tables(TABLE_NO_0)
            ' 部位名の表示
            frmMain.frmProductManager.cmb_area.DisplayMember = "NAME"
            ' 部位名にブランクを設定する
            frmMain.frmProductManager.cmb_area.SelectedIndex = -1

            ' 品番をクリア
            frmMain.frmProductManager.txt_product_num.Text = ""
            ' 品名をクリア
            frmMain.frmProductManager.txt_product_name.Text = ""

            ' 行の自動作成をキャンセルする
            frmMain.frmProductManager.dg_list.AutoGenerateColumns = NON_AUTO_GENERATE_COLUMNS
            ' 製品一覧の表示
            Dim res As System.Data.DataSet = selectProduct()
            ' Assigning DataSource selects the first combo item by default, which is why each
            ' combo above then sets SelectedIndex to -1 so that it starts blank.
            frmMain.frmProductManager.dg_list.DataSource = res.Tables(TABLE_NO_0)
            ' レコード数表示を書き換え
            frmMain.frmProductManager.lbl_count.Text = res.Tables(TABLE_NO_0).Rows.Count & "件／" & res.Tables(TABLE_NO_0).Rows.Count & "件中"
        Catch oExcept As Exception
            ' ログエラー出力
            Call (New clsLog).outErrLog(oExcept.Message & vbCrLf & oExcept.StackTrace)
            ' MSG表示
            Call ErrMsgDialog_2(getErrMsg(ERR_LEVEL_CODE_90001, oExcept))
            End
        End Try
    End Sub

    ''' <summary>
    ''' The attribute text boxes and their modify and cancel buttons are disabled before any data
    ''' loads, so the rank form opens in a read-only state.
    ''' </summary>
    Private Sub btn_rank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_rank.Click
        Try
            Dim frmMain As MainWindow = Me.MdiParent
            Dim res As System.Data.DataSet

            ' 属性（初期表示用）
            frmMain.frmRankManager.txt_attribute1.Enabled = False
            ' 属性変更（初期表示用）
            frmMain.frmRankManager.btn_modify1.Enabled = False
            ' 属性キャンセル（初期表示用）
            frmMain.frmRankManager.btn_cancel1.Enabled = False

            ' 属性（初期表示用）
            frmMain.frmRankManager.txt_attribute2.Enabled = False
            ' 属性変更（初期表示用）
            frmMain.frmRankManager.btn_modify2.Enabled = False
            ' 属性キャンセル（初期表示用）
            frmMain.frmRankManager.btn_cancel2.Enabled = False

            ' 属性（初期表示用）
            frmMain.frmRankManager.txt_attribute3.Enabled = False
            ' 属性変更（初期表示用）
            frmMain.frmRankManager.btn_modify3.Enabled = False
            ' 属性キャンセル（初期表示用）
            frmMain.frmRankManager.btn_cancel3.Enabled = False

            ' ランクマスタ一覧の取得
            res = selectRank()

            ' 初期表示
            frmMain.frmRankManager.dg_list.AutoGenerateColumns = NON_AUTO_GENERATE_COLUMNS
            frmMain.frmRankManager.dg_list.DataSource = res.Tables(TABLE_NO_0)
            ' Setting NotSortable needs the grid to have a column at index
            ' DATAGRIDVIEW_TARGET_FILED_NO_3; a missing column throws ArgumentOutOfRangeException,
            ' and the catch then ends the program.
            frmMain.frmRankManager.dg_list.Columns(DATAGRIDVIEW_TARGET_FILED_NO_3).SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable

            ' お客様ランク一覧の取得
            res = selectCustomerRank()

            ' 一覧の表示
            frmMain.frmRankManager.dg_customerRank.AutoGenerateColumns = NON_AUTO_GENERATE_COLUMNS
            frmMain.frmRankManager.dg_customerRank.DataSource = res.Tables(TABLE_NO_0)
            ' The same column index is made unsortable on the customer-rank grid, under the same
            ' requirement that the column exists.
            frmMain.frmRankManager.dg_customerRank.Columns(DATAGRIDVIEW_TARGET_FILED_NO_3).SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable

            ' お客様属性の取得
            res = selectCustomerAttribute("")

            ' データをセットする
            If (res.Tables(TABLE_NO_0).Rows.Count > 0) Then
                ' 属性１
                frmMain.frmRankManager.txt_attribute1.Text = res.Tables(TABLE_NO_0).Rows(ROW_NO_0)(ATTRIBUTE_FIELD_NO_0)

                ' データ数ループ
                Dim i As Integer
                ' The loop builds control names from ATTRIBUTE_KEY; a key of 2 looks up
                ' "grp_attribute2" and then "txt_attribute2" inside it. Only direct children of
                ' the rank form are searched, and an unmatched name returns Nothing, which throws
                ' and ends the program. The loop may overwrite the txt_attribute1 value set just
                ' above.
                For i = 0 To res.Tables(TABLE_NO_0).Rows.Count - 1
                    ' フレーム・テキストボックスの取得
                    CType(frmMain.frmRankManager.Controls("grp_attribute" & res.Tables(TABLE_NO_0).Rows(i)("ATTRIBUTE_KEY")).Controls("txt_attribute" & res.Tables(TABLE_NO_0).Rows(i)("ATTRIBUTE_KEY")), System.Windows.Forms.TextBox).Text = res.Tables(TABLE_NO_0).Rows(i)("ATTRIBUTE_NAME")

                Next i

            End If

            ' The form is invoked only after all three lists and the attribute names are loaded.
            frmMain.Event_ランクマスタ管理フォーム()
        Catch oExcept As Exception
            ' ログエラー出力
            Call (New clsLog).outErrLog(oExcept.Message & vbCrLf & oExcept.StackTrace)
            ' MSG表示
            Call ErrMsgDialog_2(getErrMsg(ERR_LEVEL_CODE_90001, oExcept))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same query, bind and invoke order as the person and subcontractor handlers.
    ''' </summary>
    Private Sub btn_group_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_group.Click
        Try
            Dim frmMain As MainWindow = Me.MdiParent
            Dim res As System.Data.DataSet

            ' グループの取得
            res = selectGroup()

            frmMain.frmGroupManager.dg_list.AutoGenerateColumns = NON_AUTO_GENERATE_COLUMNS
            frmMain.frmGroupManager.dg_list.DataSource = res.Tables(TABLE_NO_0)

            frmMain.Event_グループ管理フォーム()
        Catch oExcept As Exception
            ' ログエラー出力
            Call (New clsLog).outErrLog(oExcept.Message & vbCrLf & oExcept.StackTrace)
            ' MSG表示
            Call ErrMsgDialog_2(getErrMsg(ERR_LEVEL_CODE_90001, oExcept))
            End
        End Try
    End Sub

    Private Sub btn_target_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_target.Click
        Try
            Dim frmMain As MainWindow = Me.MdiParent

            ' 年選択コンボボックス初期化
            frmMain.frmTargetManager.cb_year.Items.Clear()

            ' 年選択コンボボックスの設定
            Dim intYear As Integer
            ' Items run from 2006 through one year past the current year, so when the current year
            ' is Y the list holds Y-2004 entries.
            For intYear = 2006 To Now.Year + 1
                ' Items are boxed Integers, which lets the SelectedItem assignment below find the
                ' current year by value.
                frmMain.frmTargetManager.cb_year.Items.Add((intYear))
            Next intYear

            ' 年選択コンボボックスに本日の年をセット
            frmMain.frmTargetManager.cb_year.SelectedItem = Now.Year

            ' 自動生成をキャンセルする
            frmMain.frmTargetManager.dg_list.AutoGenerateColumns = NON_AUTO_GENERATE_COLUMNS

            ' 一覧の取得
            frmMain.frmTargetManager.dg_list.DataSource = selectTarget(Now.Year).Tables(TABLE_NO_0)

            ' The grid already holds the targets for the current year, matching the year selected
            ' in the combo.
            frmMain.Event_担当者目標管理フォーム()
        Catch oExcept As Exception
            ' ログエラー出力
            Call (New clsLog).outErrLog(oExcept.Message & vbCrLf & oExcept.StackTrace)
            ' MSG表示
            Call ErrMsgDialog_2(getErrMsg(ERR_LEVEL_CODE_90001, oExcept))
            End
        End Try
    End Sub

	Private Sub btn_name_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_name.Click
		Try
			Dim frmMain As MainWindow = Me.MdiParent

			' The parameterless selectNamegroup supplies the list of name groups. Each group is
			' shown by its DIV column and identified by its NAME_DIV value.
			frmMain.frmNameManager.cb_name.DataSource = selectNamegroup.Tables(TABLE_NO_0)

			frmMain.frmNameManager.cb_name.DisplayMember = "DIV"
			frmMain.frmNameManager.cb_name.ValueMember = "NAME_DIV"

			' The group list is queried again to check its row count. When it is empty, no group
			' is selected and the grid keeps whatever data it held before.
			If selectNamegroup().Tables(TABLE_NO_0).Rows.Count > 0 Then
				'名称区分の先頭をセット、それによって機能区分セット
				frmMain.frmNameManager.cb_name.SelectedIndex = 0
				'名称
				frmMain.frmNameManager.dg_list.DataSource = selectNamegroup(frmMain.frmNameManager.cb_name.SelectedValue, frmMain.frmNameManager.cb_name.Text).Tables(TABLE_NO_0)
				'機能区分「SMD」なら第二名称を表示させる
				If frmMain.frmNameManager.cb_name.SelectedValue = "SMD" Then
					' The second-name column is shown only when the first group's value equals
					' "SMD". It is hidden for every other group, so the column name must exist in
					' the grid for either branch to succeed.
					frmMain.frmNameManager.dg_list.Columns("col_select_2nd").Visible = True
				Else
					frmMain.frmNameManager.dg_list.Columns("col_select_2nd").Visible = False
				End If
			End If

			' The form is invoked last, after the group combo and the first group's names are in
			' place.
			frmMain.Event_名称マスタ管理フォーム()
		Catch oExcept As Exception
			' ログエラー出力
			Call (New clsLog).outErrLog(oExcept.Message & vbCrLf & oExcept.StackTrace)
			' MSG表示
			Call ErrMsgDialog_2(getErrMsg(ERR_LEVEL_CODE_90001, oExcept))
			End
		End Try
	End Sub

	Private Sub btn_journal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_journal.Click
		Try
			Dim frmMain As MainWindow = Me.MdiParent
			' Nothing is prepared here; the handler only calls the journal form's Event_ method.
			frmMain.Event_ジャーナル管理フォーム()
		Catch oExcept As Exception
			' ログエラー出力
			Call (New clsLog).outErrLog(oExcept.Message & vbCrLf & oExcept.StackTrace)
			' MSG表示
			Call ErrMsgDialog_2(getErrMsg(ERR_LEVEL_CODE_90001, oExcept))
			End
		End Try
	End Sub
End Class
