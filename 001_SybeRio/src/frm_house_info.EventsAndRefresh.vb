' Event handlers and grid-refresh routines for the house information form, covering the view, edit
' and register modes for a house's basic data. The record in play is identified by
' select_customer_cd and select_house_cd, which the handlers pass to the select, insert and update
' helpers. Edit enables the inputs; modify and register validate every field and then write inside
' a clsSQLEX transaction; cancel reloads the saved row. New appliance and trader rows come from
' modal dialogs, and each successful write rebinds the matching grid. Every handler logs any
' exception, shows error 90001 and then ends the whole application.
Imports System
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms
Partial Public Class frm_house_info
    Inherits System.Windows.Forms.Form

#Region "イベント 【SQLに書かない】"
    ''' <summary>
    ''' Leaves this form for the customer management screen. unLockCustomer runs first, so if it
    ''' throws, the screen switch never happens.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            unLockCustomer()

            ' DirectCast fails with an exception if the MDI parent is not a MainWindow. That
            ' exception lands in the catch below and is fatal.
            Dim frm As MainWindow = DirectCast(Me.MdiParent, MainWindow)
            frm.Event_顧客情報管理へ()

        Catch ex As Exception
            ' Any exception here is logged with its stack trace and shown as message 90001. Then
            ' End stops the whole application, so no handler in this form ever recovers and
            ' continues.
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub
    '【5】
    '編集ボタンをクリック処理
    Private Sub btn_house_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_house_edit.Click
        Try

            ' Switches to edit mode. The inputs unlock, and only modify and cancel stay usable
            ' until one of them returns the form to view mode.
            setEnable(True)
            btn_house_edit.Enabled = False
            btn_house_modify.Enabled = True
            btn_house_cancel.Enabled = True

        Catch ex As Exception

            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
    '【6】
    Private Sub btn_house_modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_house_modify.Click

        Try
            ' Every failed check appends its own line to err_msg, so the user sees all problems at
            ' once. Two bad zip parts, for example, give two identical lines.
            Dim err_msg As String = ""

            If (txt_object_name.Text = "") Then
                err_msg = err_msg & "物件名を入力してください。" & vbCrLf
            End If

            ' A checkSuuji result of 0 means the text is accepted; any other value counts as an
            ' error.
            If Not checkSuuji(txt_zip_top.Text) = 0 Then
                err_msg = err_msg & "郵便番号が正しくありません。" & vbCrLf
            End If

            If Not checkSuuji(txt_zip_bottom.Text) = 0 Then
                err_msg = err_msg & "郵便番号が正しくありません。" & vbCrLf
            End If

            ' The three phone parts are checked together first. The per-part digit checks run only
            ' when that passes, so a failing combined check gives one message instead of up to
            ' four.
            If checkPhoneNumder(txt_phone_top.Text, txt_phone_middle.Text, txt_phone_bottom.Text) <> 0 Then
                err_msg = err_msg & "電話番号が正しくありません。" & vbCrLf
            Else

                If Not checkSuuji(txt_phone_top.Text) = 0 Then
                    err_msg = err_msg & "電話番号が正しくありません。" & vbCrLf
                End If

                If Not checkSuuji(txt_phone_middle.Text) = 0 Then
                    err_msg = err_msg & "電話番号が正しくありません。" & vbCrLf
                End If

                If Not checkSuuji(txt_phone_bottom.Text) = 0 Then
                    err_msg = err_msg & "電話番号が正しくありません。" & vbCrLf
                End If

            End If

            If checkPhoneNumder(txt_fax_top.Text, txt_fax_middle.Text, txt_fax_bottom.Text) <> 0 Then
                err_msg = err_msg & "FAXが正しくありません。" & vbCrLf
            Else

                If Not checkSuuji(txt_fax_top.Text) = 0 Then
                    err_msg = err_msg & "FAXが正しくありません。" & vbCrLf
                End If

                If Not checkSuuji(txt_fax_middle.Text) = 0 Then
                    err_msg = err_msg & "FAXが正しくありません。" & vbCrLf
                End If

                If Not checkSuuji(txt_fax_bottom.Text) = 0 Then
                    err_msg = err_msg & "FAXが正しくありません。" & vbCrLf
                End If

            End If

            ' Land area is optional, and an empty box skips all of its checks.
            If Not (txt_land_area.Text = "") Then

                If Not isNumericWithPoint(txt_land_area.Text) = 0 Then
                    err_msg = err_msg & "土地面積が正しくありません。" & vbCrLf
                Else
                    ' Counts the characters after the first dot: Len minus (IndexOf + 1). For
                    ' "123.45" that is 6 − 4 = 2, which is rejected. For "123.4" it is 5 − 4 = 1,
                    ' which is accepted. So at most one decimal place is allowed.
                    If Not (txt_land_area.Text.IndexOf(".") = -1) Then
                        If ((Len(txt_land_area.Text) - (txt_land_area.Text.IndexOf(".") + 1)) > 1) Then
                            err_msg = err_msg & "土地面積が正しくありません。" & vbCrLf
                        End If
                    End If

                End If

            End If

            ' Building area follows the same optional rule and the same one-decimal limit as land
            ' area.
            If Not (txt_building_area.Text = "") Then

                If Not isNumericWithPoint(txt_building_area.Text) = 0 Then
                    err_msg = err_msg & "建物面積が正しくありません。" & vbCrLf
                Else
                    If Not (txt_building_area.Text.IndexOf(".") = -1) Then
                        If ((Len(txt_building_area.Text) - (txt_building_area.Text.IndexOf(".") + 1)) > 1) Then
                            err_msg = err_msg & "建物面積が正しくありません。" & vbCrLf
                        End If
                    End If
                End If

            End If

            If Not checkSuuji(txt_parking.Text) = 0 Then
                err_msg = err_msg & "駐車場台数が正しくありません。" & vbCrLf
            End If

            If txt_common_id.Text <> "" Then
                ' A common ID, when given, must be exactly 32 characters and pass checkEisuu. Or
                ' evaluates both sides, so checkEisuu runs even when the length is already wrong.
                If txt_common_id.Text.Length <> 32 Or Not checkEisuu(txt_common_id.Text) Then
                    err_msg = err_msg & "共通IDは32桁の半角英数字で入力してください。" & vbCrLf
                End If
            End If

            ' Any validation message stops here, before the confirmation and before any database
            ' work.
            If Not err_msg = "" Then
                ErrMsgDialog(err_msg)
                Exit Sub
            End If

            Dim ret As Boolean = False

            ' Choosing Cancel leaves the form in edit mode with the user's input untouched and
            ' nothing saved.
            ret = (MsgBox("物件基本情報を修正します。よろしいですか？", MsgBoxStyle.Information Or MsgBoxStyle.OkCancel, _
           "物件情報修正確認") = MsgBoxResult.Ok)

            If ret Then
                Dim sqlEx As New clsSQLEX



                ' Parts are stored joined by hyphens, even when empty. An empty zip is stored as
                ' "-" and an empty phone as "--". The cancel handler's Split relies on this
                ' layout.
                Dim zip_code As String = txt_zip_top.Text & "-" & txt_zip_bottom.Text
                Dim phone As String = txt_phone_top.Text & "-" & txt_phone_middle.Text & "-" & txt_phone_bottom.Text
                Dim fax As String = txt_fax_top.Text & "-" & txt_fax_middle.Text & "-" & txt_fax_bottom.Text
                ' The transaction starts only after all strings are built. updateHouse_Common
                ' receives sqlEx so that the update runs inside it.
                sqlEx.BeginTransaction()

                Dim rowcount As Integer = updateHouse_Common(sqlEx, select_customer_cd, _
                                select_house_cd, _
                                txt_object_name.Text, _
                                zip_code, _
                                txt_address.Text, _
                                txt_address2.Text, _
                                phone, _
                                fax, _
                                cmb_Possession.Text, _
                                cmb_building_type.Text, _
                                cmb_maker.Text, _
                                cmb_building_structure.Text, _
                                cmb_layout.Text, _
                                cmb_build_years.Text, _
                                txt_land_area.Text, _
                                cmb_land_unit.Text, _
                                txt_building_area.Text, _
                                cmb_building_unit.Text, _
                                txt_parking.Text, _
                                txt_house_memo.Text, _
                                txt_common_id.Text)


                ' Exactly one updated row counts as success. Zero or several rows roll back
                ' silently, and the form stays in edit mode so the user can retry or cancel.
                If rowcount = 1 Then
                    sqlEx.CommitTransaction()
                    setEnable(False)
                    btn_house_edit.Enabled = True
                    btn_house_modify.Enabled = False
                    btn_house_cancel.Enabled = False

                Else
                    sqlEx.RollbackTransaction()
                End If


            End If


        Catch ex As Exception

            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
    '【7】
    Private Sub btn_house_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_house_cancel.Click
        Try
            ' Discards edits by reloading the saved row for the current customer and house. If no
            ' row comes back, Rows(0) throws and the catch ends the application.
            Dim ds As DataSet = selectHouse_Common(select_customer_cd, select_house_cd)

            '物件名
            txt_object_name.Text = convertDBNull(ds.Tables(0).Rows(0).Item("HOUSE_NAME"))

            '郵便番号
            Dim buff_zip() As String = convertDBNull(ds.Tables(0).Rows(0).Item("ZIP_CODE")).Split("-"c)
            ' Reverses the hyphen join. "123-4567" fills both boxes, and text with no hyphen fills
            ' only the top box. A box not covered by the split keeps whatever text it already
            ' held. With three or more parts, no zip box is set at all.
            If buff_zip.Length = 1 Then
                txt_zip_top.Text = buff_zip(0)
            End If
            If buff_zip.Length = 2 Then
                txt_zip_top.Text = buff_zip(0)
                txt_zip_bottom.Text = buff_zip(1)
            End If

            '住所１
            txt_address.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ADDRESS"))
            txt_address2.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ADDRESS2"))
            '電話番号

            Dim buff_Phone() As String = convertDBNull(ds.Tables(0).Rows(0).Item("PHONE")).Split("-"c)
            ' "03-1234-5678" gives three parts and fills all three boxes. "03-1234" leaves the
            ' bottom box unchanged. A stored "--" gives three empty strings and clears all three
            ' boxes. With four or more parts, no phone box is set.
            If buff_Phone.Length = 1 Then
                txt_phone_top.Text = buff_Phone(0)
            End If
            If buff_Phone.Length = 2 Then
                txt_phone_top.Text = buff_Phone(0)
                txt_phone_middle.Text = buff_Phone(1)
            End If
            If buff_Phone.Length = 3 Then
                txt_phone_top.Text = buff_Phone(0)
                txt_phone_middle.Text = buff_Phone(1)
                txt_phone_bottom.Text = buff_Phone(2)
            End If

            'FAX
            Dim buff_fax() As String = convertDBNull(ds.Tables(0).Rows(0).Item("FAX")).Split("-"c)
            ' Fax uses the same one-to-three-part split as the phone above.
            If buff_fax.Length = 1 Then
                txt_fax_top.Text = buff_fax(0)
            End If
            If buff_fax.Length = 2 Then
                txt_fax_top.Text = buff_fax(0)
                txt_fax_middle.Text = buff_fax(1)
            End If
            If buff_fax.Length = 3 Then
                txt_fax_top.Text = buff_fax(0)
                txt_fax_middle.Text = buff_fax(1)
                txt_fax_bottom.Text = buff_fax(2)
            End If

            '所有形態
            cmb_Possession.Text = convertDBNull(ds.Tables(0).Rows(0).Item("POSSESSION"))
            cmb_building_type.Text = convertDBNull(ds.Tables(0).Rows(0).Item("BUILDING_TYPE"))
            cmb_maker.Text = convertDBNull(ds.Tables(0).Rows(0).Item("MAKER"))
            cmb_building_structure.Text = convertDBNull(ds.Tables(0).Rows(0).Item("BUILDING_STRUCTURE"))
            cmb_build_years.Text = convertDBNull(ds.Tables(0).Rows(0).Item("BUILD_YEARS"))
            cmb_layout.Text = convertDBNull(ds.Tables(0).Rows(0).Item("LAYOUT"))

            txt_land_area.Text = convertDBNull(ds.Tables(0).Rows(0).Item("LAND_AREA"))
            cmb_land_unit.Text = convertDBNull(ds.Tables(0).Rows(0).Item("LAND_UNIT"))
            txt_building_area.Text = convertDBNull(ds.Tables(0).Rows(0).Item("BUILDING_AREA"))
            cmb_building_unit.Text = convertDBNull(ds.Tables(0).Rows(0).Item("BUILDING_UNIT"))

            txt_parking.Text = convertDBNull(ds.Tables(0).Rows(0).Item("PARKING"))
            txt_house_memo.Text = convertDBNull(ds.Tables(0).Rows(0).Item("MEMO"))
            txt_common_id.Text = convertDBNull(ds.Tables(0).Rows(0).Item("COMMON_ID"))
            ' Returns to view mode with the same button states as after a successful modify.
            setEnable(False)
            btn_house_edit.Enabled = True
            btn_house_modify.Enabled = False
            btn_house_cancel.Enabled = False


        Catch ex As Exception

            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
    ''' <summary>
    ''' Registers a new house. Validation matches the modify handler line for line, but this handler
    ''' inserts instead of updating. On success it switches the form from register mode to the
    ''' normal edit-mode buttons and shows the tabs.
    ''' </summary>
    Private Sub btn_house_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_house_regist.Click
        Try

            ' These checks duplicate the modify handler's. A rule changed in one place must be
            ' changed in the other, or registering and editing will accept different data.
            Dim err_msg As String = ""

            If (txt_object_name.Text = "") Then
                err_msg = err_msg & "物件名を入力してください。" & vbCrLf
            End If

            If Not checkSuuji(txt_zip_top.Text) = 0 Then
                err_msg = err_msg & "郵便番号が正しくありません。" & vbCrLf
            End If

            If Not checkSuuji(txt_zip_bottom.Text) = 0 Then
                err_msg = err_msg & "郵便番号が正しくありません。" & vbCrLf
            End If

            If checkPhoneNumder(txt_phone_top.Text, txt_phone_middle.Text, txt_phone_bottom.Text) <> 0 Then
                err_msg = err_msg & "電話番号が正しくありません。" & vbCrLf
            Else

                If Not checkSuuji(txt_phone_top.Text) = 0 Then
                    err_msg = err_msg & "電話番号が正しくありません。" & vbCrLf
                End If

                If Not checkSuuji(txt_phone_middle.Text) = 0 Then
                    err_msg = err_msg & "電話番号が正しくありません。" & vbCrLf
                End If

                If Not checkSuuji(txt_phone_bottom.Text) = 0 Then
                    err_msg = err_msg & "電話番号が正しくありません。" & vbCrLf
                End If

            End If

            If checkPhoneNumder(txt_fax_top.Text, txt_fax_middle.Text, txt_fax_bottom.Text) <> 0 Then
                err_msg = err_msg & "FAXが正しくありません。" & vbCrLf
            Else

                If Not checkSuuji(txt_fax_top.Text) = 0 Then
                    err_msg = err_msg & "FAXが正しくありません。" & vbCrLf
                End If

                If Not checkSuuji(txt_fax_middle.Text) = 0 Then
                    err_msg = err_msg & "FAXが正しくありません。" & vbCrLf
                End If

                If Not checkSuuji(txt_fax_bottom.Text) = 0 Then
                    err_msg = err_msg & "FAXが正しくありません。" & vbCrLf
                End If

            End If

            If Not (txt_land_area.Text = "") Then

                If Not isNumericWithPoint(txt_land_area.Text) = 0 Then
                    err_msg = err_msg & "土地面積が正しくありません。" & vbCrLf
                Else
                    If Not (txt_land_area.Text.IndexOf(".") = -1) Then
                        If ((Len(txt_land_area.Text) - (txt_land_area.Text.IndexOf(".") + 1)) > 1) Then
                            err_msg = err_msg & "土地面積が正しくありません。" & vbCrLf
                        End If
                    End If

                End If

            End If

            If Not (txt_building_area.Text = "") Then

                If Not isNumericWithPoint(txt_building_area.Text) = 0 Then
                    err_msg = err_msg & "建物面積が正しくありません。" & vbCrLf
                Else
                    If Not (txt_building_area.Text.IndexOf(".") = -1) Then
                        If ((Len(txt_building_area.Text) - (txt_building_area.Text.IndexOf(".") + 1)) > 1) Then
                            err_msg = err_msg & "建物面積が正しくありません。" & vbCrLf
                        End If
                    End If
                End If

            End If

            If Not checkSuuji(txt_parking.Text) = 0 Then
                err_msg = err_msg & "駐車場台数が正しくありません。" & vbCrLf
            End If

            If txt_common_id.Text <> "" Then
                If txt_common_id.Text.Length <> 32 Or Not checkEisuu(txt_common_id.Text) Then
                    err_msg = err_msg & "共通IDは32桁の半角英数字で入力してください。" & vbCrLf
                End If
            End If


            If Not (err_msg = "") Then
                ErrMsgDialog(err_msg)
                Exit Sub
            End If

            Dim ret As Boolean = False

            ret = (MsgBox("物件基本情報を登録しますか？", MsgBoxStyle.Information Or MsgBoxStyle.OkCancel, _
           "物件基本情報登録確認") = MsgBoxResult.Ok)

            If ret Then
                Dim sqlEx As New clsSQLEX

                ' The zip and phone are joined with hyphens, in the same format the cancel handler
                ' splits apart.
                Dim post_code As String = txt_zip_top.Text & "-" & txt_zip_bottom.Text
                Dim phone As String = txt_phone_top.Text & "-" & txt_phone_middle.Text & "-" & txt_phone_bottom.Text
                Dim fax As String = txt_fax_top.Text & "-" & txt_fax_middle.Text & "-" & txt_fax_bottom.Text

                ''物件CDをシーケンスから取得
                select_house_cd = getHouseCd(select_customer_cd)

                ' select_house_cd was assigned from getHouseCd before this transaction began. It
                ' keeps that new value even if the insert below is rolled back.
                sqlEx.BeginTransaction()

                Dim rowcount As Integer = insertHouse_Common(sqlEx, select_customer_cd, _
                        txt_object_name.Text, _
                        post_code, _
                        txt_address.Text, _
                        txt_address2.Text, _
                        phone, _
                        fax, _
                        cmb_Possession.Text, _
                        cmb_building_type.Text, _
                        cmb_maker.Text, _
                        cmb_building_structure.Text, _
                        cmb_layout.Text, _
                        cmb_build_years.Text, _
                        txt_land_area.Text, _
                        cmb_land_unit.Text, _
                        txt_building_area.Text, _
                        cmb_building_unit.Text, _
                        txt_parking.Text, _
                        txt_house_memo.Text, _
                        txt_common_id.Text)

                ' After commit, the register buttons are hidden and the edit, modify and cancel
                ' buttons appear. The four grids load for the new customer and house codes, and
                ' tab_house becomes visible.
                If rowcount = 1 Then
                    sqlEx.CommitTransaction()
                    MsgBox("物件基本情報を登録しました。", MsgBoxStyle.OkOnly, _
           "物件基本情報登録確認完了")
                    setEnable(False)
                    btn_house_regist.Visible = False
                    btn_regist_cancel.Visible = False
                    btn_house_edit.Visible = True
                    btn_house_modify.Visible = True
                    btn_house_cancel.Visible = True
                    btn_house_edit.Visible = True
                    btn_house_modify.Visible = True
                    btn_house_cancel.Visible = True
                    ' Each grid is filled by its own select, keyed by the customer code and the
                    ' house code just assigned.
                    refresh_history(selectConstruction(select_customer_cd, select_house_cd, False))
                    refresh_appliance(selectApplianceList(select_customer_cd, select_house_cd))
                    refresh_trader(selectTraderList(select_customer_cd, select_house_cd))
                    refresh_Water(selectDiagnosisInfo(select_customer_cd, select_house_cd))
                    tab_house.Visible = True
                Else
                    ' A row count other than 1 rolls back with no message. The form stays in
                    ' register mode, so the user can try again.
                    sqlEx.RollbackTransaction()
                End If


            End If

        Catch ex As Exception

            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
    ''' <summary>
    ''' Abandons registration and returns to the customer master individual page. Nothing is
    ''' written.
    ''' </summary>
    Private Sub btn_regist_cancel_Click(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) Handles btn_regist_cancel.Click
        Try

            Dim frm As MainWindow = DirectCast(Me.MdiParent, MainWindow)

            frm.Event_顧客マスター個別表示ページ()

        Catch ex As Exception

            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
    ''' <summary>
    ''' Returns to the customer master page and reloads its customer data. The house data is
    ''' reloaded only when a house code exists.
    ''' </summary>
    Private Sub btn_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_back.Click
        Try

            Dim frm As MainWindow = DirectCast(Me.MdiParent, MainWindow)
            frm.Event_顧客マスター個別表示ページ()
            Call setCustomerComon(frm, select_customer_cd)
            ' In VB, comparing Nothing with "" treats Nothing as an empty string, so evaluating
            ' both sides of And does not throw. Either a Nothing or an empty code skips
            ' setHouseInfo.
            If Not select_house_cd Is Nothing And select_house_cd <> "" Then
                Call setHouseInfo(frm, select_customer_cd, select_house_cd)
            End If

        Catch ex As Exception

            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
    '【3】
    Private Sub frm_house_info_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try


            ' Owner-drawn tabs are painted by tab_house_DrawItem. Without the AddHandler line,
            ' nothing would draw the tab header text. Load runs once per form instance, so the
            ' handler is attached once.
            tab_house.DrawMode = TabDrawMode.OwnerDrawFixed
            AddHandler tab_house.DrawItem, AddressOf tab_house_DrawItem


        Catch ex As Exception

            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
    ''' <summary>
    ''' Opens the appliance dialog, seeded with the current customer and house codes. An appliance
    ''' row is inserted only when the dialog returns OK.
    ''' </summary>
    Private Sub btn_appliance_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_appliance_new.Click
        Try

            Dim ret As Integer
            Dim frm As New frm_appliance
            frm.select_customer_cd = select_customer_cd
            frm.select_house_cd = select_house_cd

            ' A form shown with ShowDialog is hidden, not disposed, when it closes. Its combo and
            ' text values can therefore still be read after it returns.
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim sqlEx As New clsSQLEX

                '設備の家電をインサート
                sqlEx.BeginTransaction()

                ' The construction comes from the combo's SelectedValue, converted with CStr. The
                ' other values are taken as the visible Text of each control.
                ret = insertAppliance(sqlEx, _
                                        CStr(frm.cmb_construction_name.SelectedValue), _
                                        frm.cmb_part.Text, _
                                        frm.cmb_appliance.Text, _
                                        frm.cmb_maker.Text, _
                                        frm.cmb_article_num.Text, _
                                        frm.txt_color.Text, _
                                        frm.txt_memo.Text, _
                                        frm.cmb_product_name.Text)

                ' The appliance grid is re-queried only after a commit. On rollback it keeps its
                ' previous contents, and no message is shown.
                If ret = 1 Then

                    sqlEx.CommitTransaction()
                    refresh_appliance(selectApplianceList(select_customer_cd, select_house_cd))
                Else
                    sqlEx.RollbackTransaction()
                End If

            End If

        Catch ex As Exception

            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
#End Region

#Region "リフレッシュメソッド"
    Public Sub refresh_history(ByVal ds_history As DataSet)
        Try

            ' With AutoGenerateColumns off, only the grid's predefined columns appear. They are
            ' filled from the first table of the DataSet, and rebinding replaces the previous
            ' source.
            dg_history.AutoGenerateColumns = False
            dg_history.DataSource = ds_history.Tables(0)

        Catch ex As Exception

            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
    Public Sub refresh_appliance(ByVal ds_appliance As DataSet)
        Try


            dg_appliance.AutoGenerateColumns = False
            ' Same binding rule as refresh_history: designer columns only, fed from Tables(0).
            dg_appliance.DataSource = ds_appliance.Tables(0)


        Catch ex As Exception

            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
    Public Sub refresh_trader(ByVal ds_trader As DataSet)
        Try

            dg_trader.AutoGenerateColumns = False
            ' Binds the trader list using the same first-table, predefined-columns rule.
            dg_trader.DataSource = ds_trader.Tables(0)

        Catch ex As Exception

            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
    ''' <summary>
    ''' Adds a cooperating trader through the trader dialog, following the same OK, insert,
    ''' commit-or-rollback pattern as the appliance handler. No dialog field is validated in this
    ''' handler.
    ''' </summary>
    Private Sub btn_cooperation_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cooperation_new.Click

        Try
            Dim ret As Integer
            Dim frm As New frm_trader
            frm.select_customer_cd = select_customer_cd
            frm.select_house_cd = select_house_cd


            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim sqlEx As New clsSQLEX

                '協力業者をインサート
                sqlEx.BeginTransaction()
                ' The trader phone is stored in the same three-part hyphenated form as the house
                ' phone, so empty parts also yield "--".
                ret = insertTrader(sqlEx, _
                                   CStr(frm.cmb_construction.SelectedValue), _
                                   frm.cmb_gyousyu.Text, _
                                   frm.cmb_trader.Text, _
                                   frm.txt_person.Text, _
                                   frm.txt_phone_top.Text & "-" & frm.txt_phone_middle.Text & "-" & frm.txt_phone_bottom.Text, _
                                   frm.txt_memo.Text, _
                                   frm.txt_order_money.Text)

                ' The trader grid is rebuilt only after a one-row insert commits.
                If ret = 1 Then

                    sqlEx.CommitTransaction()
                    refresh_trader(selectTraderList(select_customer_cd, select_house_cd))

                Else
                    sqlEx.RollbackTransaction()
                End If

            End If

        Catch ex As Exception

            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
    Public Sub refresh_Water(ByVal ds_water As DataSet)
        Try
            ' Binds the diagnosis grid from the first table, with predefined columns only.
            dg_diagnosis.AutoGenerateColumns = False
            dg_diagnosis.DataSource = ds_water.Tables(0)

        Catch ex As Exception

            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
#End Region

End Class
