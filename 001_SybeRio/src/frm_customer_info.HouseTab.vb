' Handles the house tab of the customer info form. Its buttons open the main window's house info
' form for a new or an existing house, delete a house with all its dependent records, show the
' address on Google Maps, list sales history and send the common ID to a web page. Every handler
' reaches shared screens through Me.MdiParent cast to MainWindow, so this form must be an MDI
' child of MainWindow. Choosing a house in cmb_object_name loads its common record and splits the
' hyphenated zip, phone and fax values into separate boxes. History output takes two steps: the
' button loads send_data.htm into WebBrowser1, and DocumentCompleted then fills and submits its
' form.
Imports System.IO
Imports System.Web

Partial Public Class frm_customer_info
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 新規ボタン押下時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_house_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_house_new.Click
        Try
            Dim frm_main As MainWindow = Me.MdiParent

            ' The house info form event is raised before its fields are set here, while the edit
            ' path raises it only after everything has been filled in.
            frm_main.Event_物件情報フォーム()

            frm_main.frmHouseInfo.select_customer_cd = txt_customer_cd.Text
            ' An empty house code puts the house form in new-house mode, while edit mode passes
            ' the HOUSE_CD of the selected combo item instead.
            frm_main.frmHouseInfo.select_house_cd = ""

            ' New mode hides the detail tabs and shows only the register and register-cancel
            ' buttons. The edit, modify and cancel buttons are hidden.
            frm_main.frmHouseInfo.tab_house.Visible = False
            frm_main.frmHouseInfo.btn_house_edit.Enabled = True
            frm_main.frmHouseInfo.btn_house_modify.Enabled = False
            frm_main.frmHouseInfo.btn_house_cancel.Enabled = False
            frm_main.frmHouseInfo.btn_house_edit.Visible = False
            frm_main.frmHouseInfo.btn_house_modify.Visible = False
            frm_main.frmHouseInfo.btn_house_cancel.Visible = False
            frm_main.frmHouseInfo.btn_house_regist.Visible = True
            frm_main.frmHouseInfo.btn_regist_cancel.Visible = True

            frm_main.frmHouseInfo.lbl_name.Text = txt_name.Text & "様の物件情報"

            ' The form is cleared before setEnable(True), so the user starts from blank, editable
            ' fields.
            frm_main.frmHouseInfo.clearHouseInfo()
            frm_main.frmHouseInfo.setEnable(True)

        Catch ex As Exception
            ' Any failure is logged with its stack trace and shown with message 90001, and the End
            ' statement that follows stops the whole application.
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' 物件情報編集ボタン押下時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_house_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_house_edit.Click
        Try

            ' If no house is selected, reading HOUSE_CD from SelectedItem below throws, and the
            ' Catch then logs the error and ends the application.
            Dim frm_main As MainWindow = Me.MdiParent

            '物件情報に渡す値の設定
            frm_main.frmHouseInfo.select_customer_cd = txt_customer_cd.Text
            frm_main.frmHouseInfo.select_customer_name = txt_name.Text
            ' The three phone boxes are joined with hyphens, for example "03", "1234", "5678"
            ' gives "03-1234-5678". Empty boxes still add their hyphens, so all-empty boxes give
            ' "--".
            frm_main.frmHouseInfo.select_customer_tel = txt_phone_top.Text & "-" & txt_phone_middle.Text & "-" & txt_phone_bottom.Text

            '物件コードの設定
            Dim house_cd As String = cmb_object_name.SelectedItem.Item("HOUSE_CD")

            frm_main.frmHouseInfo.lbl_name.Text = txt_name.Text & "様の物件情報"

            '物件共通項目の設定
            setHouseCommon(frm_main, house_cd)

            '工事履歴の設定
            setConstruction(frm_main, txt_customer_cd.Text, house_cd)
            '家電履歴の設定
            setAppliance(frm_main, txt_customer_cd.Text, house_cd)
            '業者情報の設定
            setTrader(frm_main, txt_customer_cd.Text, house_cd)
            '診断情報の設定
            setDiagnosisInfo(frm_main, txt_customer_cd.Text, house_cd)

            ' Edit mode shows the tabs and all three edit buttons, but only edit is enabled, so
            ' modify and cancel start disabled.
            frm_main.frmHouseInfo.tab_house.Visible = True
            frm_main.frmHouseInfo.btn_house_edit.Enabled = True
            frm_main.frmHouseInfo.btn_house_modify.Enabled = False
            frm_main.frmHouseInfo.btn_house_cancel.Enabled = False
            frm_main.frmHouseInfo.btn_house_edit.Visible = True
            frm_main.frmHouseInfo.btn_house_modify.Visible = True
            frm_main.frmHouseInfo.btn_house_cancel.Visible = True
            frm_main.frmHouseInfo.btn_house_regist.Visible = False
            frm_main.frmHouseInfo.btn_regist_cancel.Visible = False

            ' The history tab is selected so the form opens on the data that setConstruction and
            ' the other helpers have just loaded.
            frm_main.frmHouseInfo.tab_house.SelectedTab = frm_main.frmHouseInfo.tab_history

            frm_main.Event_物件情報フォーム()

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' 物件削除ボタン押下時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_house_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_house_del.Click
        Try

            ' The displayed house name is read before the dialog so the confirmation message can
            ' name the house being deleted.
            Dim handle As String = cmb_object_name.Text
            '確認ダイアログを表示します。
            'OKが選択された時は、「OK」が返ります。
            If MsgBox(handle & "を削除します。よろしいですか？", _
                      MsgBoxStyle.OkCancel + _
                      MsgBoxStyle.Exclamation + _
                      MsgBoxStyle.DefaultButton1, _
                      "物件情報削除確認") = MsgBoxResult.Ok Then

                '物件コードの設定
                Dim house_cd As String = cmb_object_name.SelectedItem.Item("HOUSE_CD")

                '家電情報の全削除
                deleteApplianceAll(txt_customer_cd.Text, house_cd)
                '業者情報の全削除
                deleteTraderAll(txt_customer_cd.Text, house_cd)
                '診断情報の削除
                deleteDiagnosis(txt_customer_cd.Text, house_cd, "")

                '業況情報の削除
                'メモテーブルの削除
                deleteBusinessFromCustomerCd("TBL_MEMO", txt_customer_cd.Text, house_cd)
                'キャンセルテーブルの削除
                deleteBusinessFromCustomerCd("TBL_CANCEL", txt_customer_cd.Text, house_cd)
                '中止テーブルの削除
                deleteBusinessFromCustomerCd("TBL_STOP", txt_customer_cd.Text, house_cd)
                '延期テーブルの削除
                deleteBusinessFromCustomerCd("TBL_POSTPONEMENT", txt_customer_cd.Text, house_cd)
                '見積テーブルの削除
                deleteBusinessFromCustomerCd("TBL_ESTIMATE", txt_customer_cd.Text, house_cd)
                '発注テーブルの削除
                deleteBusinessFromCustomerCd("TBL_ORDER", txt_customer_cd.Text, house_cd)
                'ファイルテーブルの削除
                deleteBusinessFromCustomerCd("TBL_FILE", txt_customer_cd.Text, house_cd)
                ' After the TBL_FILE rows are gone, deleteAllFile removes the stored files for
                ' this customer and house as well.
                deleteAllFile(txt_customer_cd.Text, house_cd)
                '仕掛中テーブルの削除
                deleteBusinessFromCustomerCd("TBL_BUSINESS", txt_customer_cd.Text, house_cd)

                '物件レコードの削除
                deleteHouse(txt_customer_cd.Text, house_cd)
                ' Once the house record is deleted, the house info is read again for the customer
                ' with an empty house code, so the combo no longer offers the removed house.
                Dim frm_main As MainWindow = Me.MdiParent
                '物件情報の取得
                setHouseInfo(frm_main, txt_customer_cd.Text, "")
            End If

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub


    ''' <summary>
    ''' 顧客一発検索フォームに戻ります。
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub back_searchForm()
        Try
            ' This helper only hands control back to the main window's customer quick-search form,
            ' and errors end the application as in the other handlers.
            Dim frm_main As MainWindow = Me.MdiParent

            frm_main.Event_顧客の一発検索フォーム()

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' タブコントロールを描画する際に動的に呼び出されます。
    ''' </summary>
    ''' <param name="sender">イベントの発生元</param>
    ''' <param name="e">イベントデータを格納している DrawItemEventArgs</param>
    ''' <remarks></remarks>
    Private Sub tab_customer_DrawItem(ByVal sender As Object, _
                             ByVal e As DrawItemEventArgs) Handles tab_customer.DrawItem
        Try

            Dim tc As TabControl = CType(sender, TabControl)

            'タブページのテキスト
            Dim txt As String
            ' e.Index selects the tab being painted, since the control draws each tab separately.
            txt = tc.TabPages(e.Index).Text

            ' The brush is a translucent light blue with alpha 100 out of 255. It is created on
            ' every paint and disposed at the end.
            Dim sb As New SolidBrush(Color.FromArgb(100, 130, 195, 240))

            '選択されているか調べる
            Dim foreBrush As Brush
            Dim backBrush As Brush
            ' Only the state exactly equal to Selected gets the blue background. Every other state
            ' is painted Gainsboro, with black text in both cases.
            If e.State = DrawItemState.Selected Then
                '選択されている場合
                foreBrush = System.Drawing.Brushes.Black
                backBrush = sb
            Else
                '選択されていない場合
                foreBrush = System.Drawing.Brushes.Black
                backBrush = System.Drawing.Brushes.Gainsboro
            End If

            '文字列の描き方
            Dim sf As New StringFormat
            '中央揃え
            sf.Alignment = StringAlignment.Center
            ' Text is centred both across and down the tab's bounds.
            sf.LineAlignment = StringAlignment.Center

            '背景を描く
            e.Graphics.FillRectangle(backBrush, e.Bounds)

            '文字列を描く範囲
            Dim rect As New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height)

            '文字列を描く
            e.Graphics.DrawString(txt, e.Font, foreBrush, rect, sf)

            ' Of the brushes only sb is disposed. The Brushes.Black and Brushes.Gainsboro objects
            ' are shared system brushes and must not be disposed.
            sb.Dispose()
            ' sf is created for each tab drawn, so it is disposed here.
            sf.Dispose()

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 物件コンボボックス選択時に住所、電話番号をセットします。
    ''' </summary>
    ''' <param name="sender">イベントの発生元</param>
    ''' <param name="e">イベントデータを格納している EventArgs</param>
    ''' <remarks></remarks>
    Private Sub cmb_object_name_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_object_name.SelectedIndexChanged
        Try

            Dim clsCn As New clsCommonName
            Dim ds As DataSet

            ' An empty combo text means no house is chosen, for example while the list is being
            ' refilled, so nothing is looked up.
            If cmb_object_name.Text = "" Then Exit Sub

            '物件共通テーブルの検索
            ds = selectHouse_Common(txt_customer_cd.Text, cmb_object_name.SelectedItem.Item("HOUSE_CD"))

            '住所の分割セット
            Dim zip_code As String = convertDBNull(ds.Tables(0).Rows(0)("ZIP_CODE"))
            ' The zip is split on "-": "123-4567" fills both boxes, and "1234567" fills only the
            ' top one. A value with more than one hyphen matches neither branch, so both boxes
            ' keep their old text.
            Dim aDat() As String = zip_code.Split(New Char() {"-"c})
            If aDat.Length = 1 Then
                txt_house_zip_top.Text = aDat(0)
                txt_house_zip_bottom.Text = ""
            ElseIf aDat.Length = 2 Then
                txt_house_zip_top.Text = aDat(0)
                txt_house_zip_bottom.Text = aDat(1)
            End If
            ' Only Rows(0) is read, so the house is expected to have at least one common record.
            txt_address_house.Text = convertDBNull(ds.Tables(0).Rows(0)("ADDRESS"))
            txt_address2_house.Text = convertDBNull(ds.Tables(0).Rows(0)("ADDRESS2"))
            '電話番号の分割セット
            Dim tel As String = convertDBNull(ds.Tables(0).Rows(0)("PHONE"))

            ' The phone number is split like the zip, but into up to three boxes. For example,
            ' "03-1234-5678" fills all three, and "0312345678" fills only the top box. Four or
            ' more parts leave the boxes unchanged.
            Dim sDat() As String = tel.Split(New Char() {"-"c})
            If sDat.Length = 1 Then
                txt_phone_top_house.Text = sDat(0)
                txt_phone_middle_house.Text = ""
                txt_phone_bottom_house.Text = ""
            ElseIf sDat.Length = 2 Then
                txt_phone_top_house.Text = sDat(0)
                txt_phone_middle_house.Text = sDat(1)
                txt_phone_bottom_house.Text = ""
            ElseIf sDat.Length = 3 Then
                txt_phone_top_house.Text = sDat(0)
                txt_phone_middle_house.Text = sDat(1)
                txt_phone_bottom_house.Text = sDat(2)
            End If

            ' The fax number follows the same one-to-three-part split rule as the phone number.
            Dim fax As String = convertDBNull(ds.Tables(0).Rows(0)("FAX"))
            Dim cDat() As String = fax.Split(New Char() {"-"c})
            If cDat.Length = 1 Then
                txt_fax_top_house.Text = cDat(0)
                txt_fax_middle_house.Text = ""
                txt_fax_bottom_house.Text = ""
            ElseIf cDat.Length = 2 Then
                txt_fax_top_house.Text = cDat(0)
                txt_fax_middle_house.Text = cDat(1)
                txt_fax_bottom_house.Text = ""
            ElseIf cDat.Length = 3 Then
                txt_fax_top_house.Text = cDat(0)
                txt_fax_middle_house.Text = cDat(1)
                txt_fax_bottom_house.Text = cDat(2)
            End If

            ' Combo boxes are set through Text, so a stored value that is not in the list still
            ' shows as typed text.
            cmb_Possession.Text = convertDBNull(ds.Tables(0).Rows(0)("POSSESSION"))         '借家・持家
            cmb_building_type.Text = convertDBNull(ds.Tables(0).Rows(0)("BUILDING_TYPE"))   '建物種類
            cmb_maker.Text = convertDBNull(ds.Tables(0).Rows(0)("MAKER"))                   'メーカー
            cmb_building_structure.Text = convertDBNull(ds.Tables(0).Rows(0)("BUILDING_STRUCTURE")) '建物構造
            cmb_layout.Text = convertDBNull(ds.Tables(0).Rows(0)("LAYOUT"))                 '間取り
            cmb_build_years.Text = convertDBNull(ds.Tables(0).Rows(0)("BUILD_YEARS"))       '築年数

            txt_land_area.Text = convertDBNull(ds.Tables(0).Rows(0)("LAND_AREA"))           '土地面積
            cmb_land_unit.Text = convertDBNull(ds.Tables(0).Rows(0)("LAND_UNIT"))           '土地面積単位
            txt_building_area.Text = convertDBNull(ds.Tables(0).Rows(0)("BUILDING_AREA"))   '建物面積
            cmb_building_unit.Text = convertDBNull(ds.Tables(0).Rows(0)("BUILDING_UNIT"))   '建物面積単位
            txt_parking.Text = convertDBNull(ds.Tables(0).Rows(0)("PARKING"))               '駐車場

            txt_house_memo.Text = convertDBNull(ds.Tables(0).Rows(0)("MEMO"))               '物件メモ

            ' The common ID loaded here is the value that btn_house_his checks and sends.
            txt_common_id.Text = convertDBNull(ds.Tables(0).Rows(0)("COMMON_ID"))               '共用ID

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 地図ボタン押下時
    ''' </summary>
    ''' <param name="sender">イベントの発生元</param>
    ''' <param name="e">イベントデータを格納している EventArgs</param>
    ''' <remarks></remarks>
    Private Sub btn_house_map_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_house_map.Click
        Try

            'URLテキスト
            Dim txtAddress As String = HttpUtility.UrlEncode(txt_address_house.Text)
            ' openWithShell with an http URL opens it in the user's default browser.
            openWithShell("http://maps.google.co.jp/maps?hl=ja&q=" & txtAddress)

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 履歴検索ボタン押下時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_his_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_his_search.Click

        Try

            ' With AutoGenerateColumns off, only the columns defined on dg_history are shown, even
            ' though the first table of the result is bound as is.
            dg_history.AutoGenerateColumns = False
            ' History is filtered by customer code and the sales kind currently typed or selected
            ' in cmb_sales_kind.
            dg_history.DataSource = selectHistory(txt_customer_cd.Text, cmb_sales_kind.Text).Tables(0)

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' 履歴出力ボタン押下時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_house_his_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_house_his.Click

        ' Unlike the other handlers, this Catch does not end the application, so a failure here
        ' only logs the error and shows it.
        Try
            '未入力チェック
            If txt_common_id.Text.Trim = "" Then
                ErrMsgDialog("共通IDが入力されていません。")
                Exit Sub
            End If

            '入力値チェック
            If Not txt_common_id.Text = "" Then
                '対象文字数・半角英数字チェック
                If Not txt_common_id.Text.Length = 32 Or Not checkEisuu(txt_common_id.Text) Then
                    ErrMsgDialog("共通IDは32桁の半角英数字で入力してください。")
                    Exit Sub
                End If
            End If

            'sendして、データを送信する。
            '場所をWebBrowserにする。
            WebBrowser1.Url = New Uri(Path.Combine(Application.StartupPath, "send_data.htm"))

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
        End Try

    End Sub

    ''' <summary>
    ''' htmファイルより情報を取得
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

        ' This handler runs for every document that finishes loading in WebBrowser1, so it fills
        ' and submits whatever form that page contains.
        Try
            ' HtmlDocumentを取得
            Dim _doc As HtmlDocument = WebBrowser1.Document
            ' 入力欄（HtmlElementCollection）の取得
            Dim _hec1 As HtmlElementCollection = _doc.GetElementsByTagName("input")
            ' フォームに値をセット後、サブミット

            For Each _hef As HtmlElement In _hec1
                ' Every hidden input receives the common ID, and this loop finishes before any
                ' submit is clicked so the posted form carries the ID.
                If _hef.GetAttribute("type") = "hidden" Then
                    _hef.SetAttribute("value", txt_common_id.Text)
                End If
            Next

            For Each _hef As HtmlElement In _hec1
                ' Each submit input found is clicked, so a page with several submit buttons is
                ' submitted once for each of them.
                If _hef.GetAttribute("type") = "submit" Then
                    _hef.InvokeMember("Click")
                End If
            Next

        Catch ex As Exception
            ' As with the output button, errors here are logged and shown without ending the
            ' application.
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
        End Try


    End Sub

End Class
