' Fills the customer and property sections of the inquiry form from database search results. A
' name or kana search button checks that its box is not empty and runs the matching query.
' searchCustomer then handles zero, one or many rows, using frm_selectCustomer when there are
' many. Once a customer is chosen it clears the house fields, loads the customer row into the
' controls and calls setHomeData. setHomeData looks up properties by the code now in
' txt_cust_customer_cd, so that code must be set first; it loads a single match directly or lets
' frm_select_house pick one, then sets which controls are enabled and the lbl_msg notice. Each Try
' block logs any exception, shows an error dialog and ends the application.
Partial Public Class frm_inquiry_new
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies row 0 of table 0 into the customer controls, so the caller must pass a result with at
    ''' least one row. Values that are stored as one string, such as zip, phone, fax and mail, are
    ''' split across several boxes. Every column except CUSTOMER_CD goes through convertDBNull
    ''' before it reaches a control.
    ''' </summary>
    Private Sub setCustomerSearchData(ByVal ds As DataSet)

        Dim cust_fxs() As String
        Dim cust_mail() As String

        Dim cust_zips() As String
        Dim cust_phone() As String
        Dim cust_mobile() As String

        Dim birthday As String

        Try

            ' The code is assigned directly, without convertDBNull. setHomeData later uses this
            ' text to decide whether a property search can run.
            txt_cust_customer_cd.Text = ds.Tables(0).Rows(0).Item("CUSTOMER_CD")                                ''お得意先コード
            txt_cust_recognition.Text = convertDBNull(ds.Tables(0).Rows(0).Item("RECOGNITION_NUMBER"))          ''お得意先顧客番号
            txt_cust_name.Text = convertDBNull(ds.Tables(0).Rows(0).Item("NAME"))                               ''お得意先名
            txt_cust_name_kana.Text = convertDBNull(ds.Tables(0).Rows(0).Item("NAME_KANA"))                     ''お得意先名(フリガナ)
            txt_cust_address1.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ADDRESS1"))                       ''お得意先住所1
            txt_cust_address2.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ADDRESS2"))                       ''お得意先住所2

            ''お得意住所ZIPコードのスプリット（"-"で分割）
            cust_zips = convertDBNull(ds.Tables(0).Rows(0).Item("ZIP_CODE")).Split("-"c)
            ' Split always returns at least one element: an empty value gives one empty part and
            ' clears both boxes. For example, "123-4567" gives top "123" and bottom "4567".
            ' A value with more hyphens than expected matches no branch and leaves both boxes as
            ' they were.
            If cust_zips.Length = 1 Then
                txt_cust_zip_top.Text = cust_zips(0)
                txt_cust_zip_bottom.Text = ""
            ElseIf cust_zips.Length = 2 Then
                txt_cust_zip_top.Text = cust_zips(0)
                txt_cust_zip_bottom.Text = cust_zips(1)
            End If

            ''お得意先電話１のスプリット（"-"で分割）
            cust_phone = convertDBNull(ds.Tables(0).Rows(0).Item("PHONE")).Split("-"c)
            ' Boxes with no matching part are cleared. For example, "0312345678" fills
            ' only the top box and empties the middle and bottom boxes.
            If cust_phone.Length = 1 Then
                txt_cust_phone_top.Text = cust_phone(0)
                txt_cust_phone_middle.Text = ""
                txt_cust_phone_bottom.Text = ""
            ElseIf cust_phone.Length = 2 Then
                txt_cust_phone_top.Text = cust_phone(0)
                txt_cust_phone_middle.Text = cust_phone(1)
                txt_cust_phone_bottom.Text = ""
            ElseIf cust_phone.Length = 3 Then
                txt_cust_phone_top.Text = cust_phone(0)
                txt_cust_phone_middle.Text = cust_phone(1)
                txt_cust_phone_bottom.Text = cust_phone(2)
            End If

            ''お得意先携帯のスプリット（"-"で分割）
            cust_mobile = convertDBNull(ds.Tables(0).Rows(0).Item("MOBILE")).Split("-"c)
            If cust_mobile.Length = 1 Then
                txt_cust_mobile_top.Text = cust_mobile(0)
                txt_cust_mobile_middle.Text = ""
                txt_cust_mobile_bottom.Text = ""
            ElseIf cust_mobile.Length = 2 Then
                txt_cust_mobile_top.Text = cust_mobile(0)
                txt_cust_mobile_middle.Text = cust_mobile(1)
                txt_cust_mobile_bottom.Text = ""
            ElseIf cust_mobile.Length = 3 Then
                txt_cust_mobile_top.Text = cust_mobile(0)
                txt_cust_mobile_middle.Text = cust_mobile(1)
                txt_cust_mobile_bottom.Text = cust_mobile(2)
            End If

            ''お得意先FAXのスプリット（"-"で分割）
            cust_fxs = convertDBNull(ds.Tables(0).Rows(0).Item("FAX")).Split("-"c)
            If cust_fxs.Length = 1 Then
                txt_cust_fax_top.Text = cust_fxs(0)
                txt_cust_fax_middle.Text = ""
                txt_cust_fax_bottom.Text = ""
            ElseIf cust_fxs.Length = 2 Then
                txt_cust_fax_top.Text = cust_fxs(0)
                txt_cust_fax_middle.Text = cust_fxs(1)
                txt_cust_fax_bottom.Text = ""
            ElseIf cust_fxs.Length = 3 Then
                txt_cust_fax_top.Text = cust_fxs(0)
                txt_cust_fax_middle.Text = cust_fxs(1)
                txt_cust_fax_bottom.Text = cust_fxs(2)
            End If

            ''お得意先メールのスプリット（"@"で分割）
            cust_mail = convertDBNull(ds.Tables(0).Rows(0).Item("MAIL")).Split("@"c)
            If cust_mail.Length = 1 Then
                txt_cust_mail_top.Text = cust_mail(0)
                txt_cust_mail_bottom.Text = ""
            ElseIf cust_mail.Length = 2 Then
                txt_cust_mail_top.Text = cust_mail(0)
                txt_cust_mail_bottom.Text = cust_mail(1)
            End If

            ''誕生日のスプリット（"/"で分割）
            birthday = convertDBNull(ds.Tables(0).Rows(0).Item("BIRTHDAY"))
            ' The three combo Text properties are passed as arguments. If splitDate declares those
            ' parameters ByRef, VB copies the values it assigns back into the properties when the
            ' call returns.
            mdl_Common.splitDate(birthday, cmb_year.Text, cmb_month.Text, cmb_day.Text)

            cmb_sex.Text = convertDBNull(ds.Tables(0).Rows(0).Item("SEX"))                ''性別
            cmb_kind.Text = convertDBNull(ds.Tables(0).Rows(0).Item("CORPORATION_KIND"))  ''法人区分
            txt_customer_memo.Text = convertDBNull(ds.Tables(0).Rows(0).Item("MEMO"))  ''メモ
            cmb_attribute.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ATTRIBUTE"))  ''属性
            cmb_attribute1.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ATTRIBUTE1")) ''属性1
            cmb_attribute2.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ATTRIBUTE2")) ''属性2
            cmb_cus_rank.Text = convertDBNull(ds.Tables(0).Rows(0).Item("RANK"))         ''ランク
            cmb_cus_salesman.Text = convertDBNull(ds.Tables(0).Rows(0).Item("SALESMAN_NAME"))   ''担当


        Catch ex As Exception
            ' Any failure lands here, including an empty table, a missing column, or a null
            ' CUSTOMER_CD. It is logged with its stack trace and shown to the user, then End stops
            ' the whole application instead of returning to the caller.
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    '顧客氏名検索
    Private Sub btn_cust_search_name_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cust_search_name.Click
        ' An empty box is rejected before any query runs, so the database is never searched with a
        ' blank name.
        If txt_cust_customer_name.Text = "" Then
            ErrMsgDialog("顧客氏名を入力して顧客氏名検索ボタンを押してください。")
            Exit Sub
        End If
        Try
            ' The name is passed as the search name and the kana as an empty string, so
            ' frm_selectCustomer is told which of the two searches produced the list.
            searchCustomer(selectCustomer_from_name(txt_cust_customer_name.Text), txt_cust_customer_name.Text, "")
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    '顧客カナ検索
    Private Sub btn_cust_search_kana_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Same empty-input guard as the name search, applied to the kana box.
        If txt_cust_customer_kana.Text = "" Then
            ErrMsgDialog("顧客カナを入力して顧客カナ検索ボタンを押してください。")
            Exit Sub
        End If
        Try
            ' Here the roles are reversed from the name search: search_name is empty and
            ' search_kana carries the typed text.
            searchCustomer(selectCustomer_from_kana(txt_cust_customer_kana.Text), "", txt_cust_customer_kana.Text)
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 0件はメッセージ、1件はそのまま、複数件は frm_selectCustomer で選んだ顧客を表示し、物件を検索する
    ''' </summary>
    Private Sub searchCustomer(ByVal ds As DataSet, ByVal search_name As String, ByVal search_kana As String)
        ' With no hits the form keeps whatever customer and house data it already showed.
        If ds.Tables(0).Rows.Count = 0 Then
            ErrMsgDialog("顧客が見つかりませんでした。")
            Exit Sub
        End If
        If ds.Tables(0).Rows.Count > 1 Then
            ' The dialog gets both search strings. After the call the choice is read from
            ' select_customer_cd.
            Dim cusList As New frm_selectCustomer
            cusList.customer_search_name = search_name
            cusList.customer_search_kana = search_kana
            Dim ret As DialogResult = cusList.ShowDialog()
            ' The chosen code is read before Dispose, while the dialog object is still intact.
            Dim cd As String = cusList.select_customer_cd
            cusList.Dispose()
            ' Cancel leaves the form untouched. Any other dialog result goes on to look up the
            ' selected code.
            If ret = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            ' The multi-row result is replaced by the lookup for the chosen code.
            ' setCustomerSearchData then reads row 0 of this new result, which must not be empty.
            ds = selectCustomer_from_cd(cd)
        End If
        ' House fields are cleared before the new customer is loaded, so a property left over from
        ' the previous customer is not shown with this one.
        clearHouseValue()
        setCustomerSearchData(ds)
        ' Once a stored customer is loaded, its name and kana are locked against editing.
        txt_cust_name.Enabled = False
        txt_cust_name_kana.Enabled = False
        ' The property search runs only after txt_cust_customer_cd holds the new customer's code,
        ' because setHomeData queries by that text.
        Call setHomeData()
    End Sub

    'トップへ
    Private Sub btn_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_top.Click
        ' The MDI parent is treated as a MainWindow, so this button works only when the form is
        ' hosted in one.
        Dim oMainWindow As MainWindow = Me.MdiParent
        oMainWindow.Event_topへ()
    End Sub

    Private Sub btn_house_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_house_search.Click
        ' Repeats the property search for the customer code currently on the form, without a new
        ' customer search.
        Call setHomeData()
    End Sub

    ''' <summary>
    ''' Looks up the properties for the customer code on the form. Depending on the hit count it
    ''' leaves input disabled, loads one property, or lets the user pick one. Afterwards the enabled
    ''' state of the house controls and the lbl_msg text reflect whether an existing property is
    ''' shown.
    ''' </summary>
    Private Sub setHomeData()

        Try

            ' The selection dialog is created on every path but shown only when there are several
            ' hits. It is disposed at the end of the Try block.
            Dim fSelectHouse As New frm_select_house
            If txt_cust_customer_cd.Text = "" Then
                'お得意先コードがNULLの場合：物件が見つからなかったとして抜ける
                Call ErrMsgDialog("物件が見つかりませんでした。")
            Else
                'お得意先コードNOT NULLの場合
                Dim dataset As DataSet = selectHouse(txt_cust_customer_cd.Text)
                'ヒット数が[0]件の場合：新規に入力できるようにする
                If dataset.Tables(0).Rows.Count = 0 Then
                    ' With no stored property, setControlEnabled(False) is called and the notice
                    ' is cleared.
                    setControlEnabled(False)
                    lbl_msg.Text = ""
                    'ヒット数が[1]件の場合：既存の情報を表示、入力できるようにする
                ElseIf dataset.Tables(0).Rows.Count = 1 Then
                    setHomeSearchData(dataset)
                    ' The loaded property can be edited, but its name is locked.
                    setControlEnabled(True)
                    txt_house_name.Enabled = False
                    lbl_msg.Text = "既存の物件情報です。修正すると既存の物件情報が修正されます。"
                    'ヒット数が[2]件以上の場合：リスト表示し選択された物件を既存の情報として表示、入力する
                ElseIf dataset.Tables(0).Rows.Count > 1 Then
                    ' The dialog receives the customer code so it can list that customer's
                    ' properties.
                    fSelectHouse.customer_cd = txt_cust_customer_cd.Text
                    'キャンセル以外の選択（OK)の場合：選択された情報を書き込み既存の情報として表示、入力する
                    If fSelectHouse.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
                        ' Values come from the dialog's select_ properties. Zip, phone and fax
                        ' arrive already split into parts, unlike setHomeSearchData, which splits
                        ' the raw strings itself.
                        txt_house_cd.Text = fSelectHouse.select_house_cd
                        txt_house_name.Text = fSelectHouse.select_house_name
                        txt_house_zip_top.Text = fSelectHouse.select_zip_code_top
                        txt_house_zip_bottom.Text = fSelectHouse.select_zip_code_bottom
                        txt_house_address1.Text = fSelectHouse.select_address1
                        txt_house_address2.Text = fSelectHouse.select_address2
                        cmb_fiscal_year.Text = fSelectHouse.select_build_years
                        txt_house_phone_top.Text = fSelectHouse.select_phone_top
                        txt_house_phone_middle.Text = fSelectHouse.select_phone_middle
                        txt_house_phone_bottom.Text = fSelectHouse.select_phone_bottom
                        txt_house_fax_top.Text = fSelectHouse.select_fax_top
                        txt_house_fax_middle.Text = fSelectHouse.select_fax_middle
                        txt_house_fax_bottom.Text = fSelectHouse.select_fax_bottom
                        txt_house_memo.Text = fSelectHouse.select_memo
                        cmb_Possession.Text = fSelectHouse.select_possession	'所有形態
                        cmb_building_type.Text = fSelectHouse.select_building_type
                        cmb_maker.Text = fSelectHouse.select_maker
                        cmb_building_structure.Text = fSelectHouse.select_building_structure
                        cmb_layout.Text = fSelectHouse.select_layout
                        txt_land_area.Text = fSelectHouse.select_land_area
                        cmb_land_unit.Text = fSelectHouse.select_land_unit
                        txt_building_area.Text = fSelectHouse.select_building_area
                        cmb_building_unit.Text = fSelectHouse.select_building_unit
                        txt_parking.Text = fSelectHouse.select_parking
                        txt_common_id.Text = fSelectHouse.select_common_id

                        setControlEnabled(True)
                        txt_house_name.Enabled = False
                        lbl_msg.Text = "既存の物件情報です。修正すると既存の物件情報が修正されます。"
                        'キャンセルの場合：
                    Else
                        ' On cancel, the decision rests on the house name already on the form. An
                        ' empty name means no property is loaded, so input stays disabled.
                        ' Otherwise the property shown earlier is kept, and the same enabled state
                        ' and notice as a fresh load are set again.
                        If txt_house_name.Text = "" Then
                            'お得意先コードはNULLでないケースで
                            '物件名がNULLの場合：物件が見つからなかったとして抜ける
                            setControlEnabled(False)
                            lbl_msg.Text = ""
                        Else
                            'お得意先コードはNULLでないケースで
                            'かつ物件名が入力済の場合：入力された情報で表示し入力する
                            setControlEnabled(True)
                            txt_house_name.Enabled = False
                            lbl_msg.Text = "既存の物件情報です。修正すると既存の物件情報が修正されます。"
                        End If
                    End If
                End If
            End If
            fSelectHouse.Dispose()

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Copies row 0 of a property result into the house controls. It also overwrites the customer
    ''' code box with that row's CUSTOMER_CD.
    ''' </summary>
    Private Sub setHomeSearchData(ByVal ds As DataSet)

        Dim house_phs() As String
        Dim house_fxs() As String
        Dim house_zips() As String

        Try

            txt_cust_customer_cd.Text = ds.Tables(0).Rows(0).Item("CUSTOMER_CD")          ''お得意先コード
            txt_house_cd.Text = convertDBNull(ds.Tables(0).Rows(0).Item("HOUSE_CD"))      ''物件コード
            txt_house_name.Text = convertDBNull(ds.Tables(0).Rows(0).Item("HOUSE_NAME"))  ''物件名

            ''物件ZIPコードのスプリット（"-"で分割）
            house_zips = convertDBNull(ds.Tables(0).Rows(0).Item("ZIP_CODE")).Split("-"c)
            If house_zips.Length = 1 Then
                txt_house_zip_top.Text = house_zips(0)
                txt_house_zip_bottom.Text = ""
            ElseIf house_zips.Length = 2 Then
                txt_house_zip_top.Text = house_zips(0)
                txt_house_zip_bottom.Text = house_zips(1)
            End If

            txt_house_address1.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ADDRESS"))    ''住所１
            txt_house_address2.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ADDRESS2"))    ''住所２
            ' The BUILD_YEARS column is shown in the cmb_fiscal_year combo.
            cmb_fiscal_year.Text = convertDBNull(ds.Tables(0).Rows(0).Item("BUILD_YEARS"))  ''年式

            ''電話１のスプリット（"-"で分割）
            house_phs = convertDBNull(ds.Tables(0).Rows(0).Item("PHONE")).Split("-"c)
            ' Up to three hyphen-separated parts are spread over top, middle and bottom. Boxes
            ' that get no part are cleared.
            If house_phs.Length = 1 Then
                txt_house_phone_top.Text = house_phs(0)
                txt_house_phone_middle.Text = ""
                txt_house_phone_bottom.Text = ""
            ElseIf house_phs.Length = 2 Then
                txt_house_phone_top.Text = house_phs(0)
                txt_house_phone_middle.Text = house_phs(1)
                txt_house_phone_bottom.Text = ""
            ElseIf house_phs.Length = 3 Then
                txt_house_phone_top.Text = house_phs(0)
                txt_house_phone_middle.Text = house_phs(1)
                txt_house_phone_bottom.Text = house_phs(2)
            End If

            ''FAXのスプリット（"-"で分割）
            house_fxs = convertDBNull(ds.Tables(0).Rows(0).Item("FAX")).Split("-"c)
            If house_fxs.Length = 1 Then
                txt_house_fax_top.Text = house_fxs(0)
                txt_house_fax_middle.Text = ""
                txt_house_fax_bottom.Text = ""
            ElseIf house_fxs.Length = 2 Then
                txt_house_fax_top.Text = house_fxs(0)
                txt_house_fax_middle.Text = house_fxs(1)
                txt_house_fax_bottom.Text = ""
            ElseIf house_fxs.Length = 3 Then
                txt_house_fax_top.Text = house_fxs(0)
                txt_house_fax_middle.Text = house_fxs(1)
                txt_house_fax_bottom.Text = house_fxs(2)
            End If


            ' The remaining columns are copied one-to-one. convertDBNull is applied to each, so
            ' stored nulls reach the controls through that conversion.
            txt_house_memo.Text = convertDBNull(ds.Tables(0).Rows(0).Item("MEMO"))                    ''メモ
            cmb_Possession.Text = convertDBNull(ds.Tables(0).Rows(0).Item("POSSESSION"))       ''所有形態
            cmb_building_type.Text = convertDBNull(ds.Tables(0).Rows(0).Item("BUILDING_TYPE")) ''建物種類
            cmb_maker.Text = convertDBNull(ds.Tables(0).Rows(0).Item("MAKER"))                 ''メーカー
            cmb_building_structure.Text = convertDBNull(ds.Tables(0).Rows(0).Item("BUILDING_STRUCTURE")) ''建物構造
            cmb_layout.Text = convertDBNull(ds.Tables(0).Rows(0).Item("LAYOUT"))                ''間取り
            txt_land_area.Text = convertDBNull(ds.Tables(0).Rows(0).Item("LAND_AREA"))           ''敷地面積
            cmb_land_unit.Text = convertDBNull(ds.Tables(0).Rows(0).Item("LAND_UNIT"))           ''敷地面積単位
            txt_building_area.Text = convertDBNull(ds.Tables(0).Rows(0).Item("BUILDING_AREA"))   ''建物面積
            cmb_building_unit.Text = convertDBNull(ds.Tables(0).Rows(0).Item("BUILDING_UNIT")) ''建物面積単位
            txt_parking.Text = convertDBNull(ds.Tables(0).Rows(0).Item("PARKING"))            ''駐車場
            txt_common_id.Text = convertDBNull(ds.Tables(0).Rows(0).Item("COMMON_ID"))        ''共有ＩＤ

        Catch ex As Exception
            ' As in the other handlers, the error is logged and shown, then the application ends
            ' instead of returning to setHomeData.
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

End Class
