''' <summary>
''' Fills the controls of the MainWindow passed in with data from DataSets returned by
''' mdl_CunstomerSQL, mdl_systemSQL, mdl_GetMasterData and clsCommonName. The search routines all
''' follow one order: show 検索中... in StatusBar1, run a query chosen from the search controls, call
''' clearSearchList, bind the first table to dg_search, write its row count to lbl_search_num, then
''' blank the status bar. The customer-info routines take a customer code and fill the detail tabs.
''' They split hyphen-joined zip, phone and fax strings, and @-joined mail strings, across several
''' text boxes. The module keeps no state of its own, and two functions turn a birth year into a
''' five-year age band code or label.
''' </summary>
Module mdl_SetFormValue
    '案件一覧表示メソッド
    Public Sub setAllCustomerSearchData(ByRef formX As MainWindow)
        '戻り値
        Dim ds As New DataSet
        '検索中のメッセージ表示
        formX.StatusBar1.Text = "検索中..."

        ' No form value is passed here, so the rows listed never depend on any search control.
        ds = mdl_CunstomerSQL.selectCustomer

        ' The list is cleared only after the query returns, so the previous results stay visible
        ' while the query runs.
        clearSearchList(formX)
        ' With auto-generation off, the grid shows only the columns defined on it; table columns
        ' with no matching grid column are not added.
        formX.frmCustomerSearch.dg_search.AutoGenerateColumns = False

        ' A DataSet with no tables leaves the grid and count label as clearSearchList left them,
        ' because this method has no Else branch.
        If ds.Tables.Count > 0 Then
            formX.frmCustomerSearch.dg_search.DataSource = ds.Tables(0)
            ' The Integer row count is converted to text implicitly, so 25 rows show as "25".
            formX.frmCustomerSearch.lbl_search_num.Text = ds.Tables(0).Rows.Count
        End If

        ' If the query or binding throws, this line is never reached and 検索中... stays in the
        ' status bar.
        formX.StatusBar1.Text = ""
    End Sub

    '【検索】フォームの【お名前】で検索メソッド
    Public Sub setCustomerSearchData_name(ByRef formX As MainWindow)
        '戻り値
        Dim ds As New DataSet
        '検索中のメッセージ表示
        formX.StatusBar1.Text = "検索中..."

        ' Index 0 searches customer names. Any other index searches introducer names, including -1
        ' when nothing is selected.
        If formX.frmCustomerSearch.cmb_name.SelectedIndex = 0 Then
            'お客様
            ds = mdl_CunstomerSQL.selectCustomer_from_name(formX.frmCustomerSearch.txt_name.Text)
        Else
            '紹介者
            ds = mdl_CunstomerSQL.selectCustomerByIntroducerName(formX.frmCustomerSearch.txt_name.Text)
        End If

        clearSearchList(formX)
        formX.frmCustomerSearch.dg_search.AutoGenerateColumns = False

        If ds.Tables.Count > 0 Then
            formX.frmCustomerSearch.dg_search.DataSource = ds.Tables(0)
            formX.frmCustomerSearch.lbl_search_num.Text = ds.Tables(0).Rows.Count
        Else
            ' Blanking the label keeps a count from an earlier search from showing next to an
            ' empty grid.
            formX.frmCustomerSearch.lbl_search_num.Text = ""
        End If

        formX.StatusBar1.Text = ""
    End Sub

    '【検索】フォームの【お名前(カナ)】で検索メソッド
    Public Sub setCustomerSearchData_kana(ByRef formX As MainWindow)
        '戻り値
        Dim ds As New DataSet
        '検索中のメッセージ表示
        formX.StatusBar1.Text = "検索中..."

        ' The kana text box is read for both branches. Index 0 searches customer kana, and any
        ' other index, including -1, searches introducer kana.
        If formX.frmCustomerSearch.cmb_kana.SelectedIndex = 0 Then
            'お客様
            ds = mdl_CunstomerSQL.selectCustomer_from_kana(formX.frmCustomerSearch.txt_kame_kana.Text)
        Else
            '紹介者
            ds = mdl_CunstomerSQL.selectCustomerByIntroducerNameKana(formX.frmCustomerSearch.txt_kame_kana.Text)
        End If

        clearSearchList(formX)
        formX.frmCustomerSearch.dg_search.AutoGenerateColumns = False

        If ds.Tables.Count > 0 Then
            formX.frmCustomerSearch.dg_search.DataSource = ds.Tables(0)
            formX.frmCustomerSearch.lbl_search_num.Text = ds.Tables(0).Rows.Count
        Else
            formX.frmCustomerSearch.lbl_search_num.Text = ""
        End If

        formX.StatusBar1.Text = ""
    End Sub

    'デリバリー発送リストメソッド
    Public Sub setDeliverySearchData(ByRef formX As MainWindow)
        '戻り値
        Dim ds As New DataSet
        '検索中のメッセージ表示
        formX.StatusBar1.Text = "検索中..."

        ' Year and month go to the query as the raw combo text. They are not checked here, so
        ' empty text is passed as it is.
        ds = mdl_CunstomerSQL.selectDeliveryCustomer(formX.frmCustomerSearch.cmb_year.Text, formX.frmCustomerSearch.cmb_month.Text)

        clearSearchList(formX)
        formX.frmCustomerSearch.dg_search.AutoGenerateColumns = False

        If ds.Tables.Count > 0 Then
            formX.frmCustomerSearch.dg_search.DataSource = ds.Tables(0)
            formX.frmCustomerSearch.lbl_search_num.Text = ds.Tables(0).Rows.Count
        Else
            formX.frmCustomerSearch.lbl_search_num.Text = ""
        End If

        formX.StatusBar1.Text = ""
    End Sub

    '未成約客一覧リストメソッド
    Public Sub setNotConstructSearchData(ByRef formX As MainWindow)
        '戻り値
        Dim ds As New DataSet
        '検索中のメッセージ表示
        formX.StatusBar1.Text = "検索中..."

        ' The past-year and past-month combo texts are passed unchecked, the same way as in the
        ' delivery list.
        ds = mdl_CunstomerSQL.selectNotConstructCustomer(formX.frmCustomerSearch.cmb_past_year.Text, formX.frmCustomerSearch.cmb_past_month.Text)

        clearSearchList(formX)
        formX.frmCustomerSearch.dg_search.AutoGenerateColumns = False

        If ds.Tables.Count > 0 Then
            formX.frmCustomerSearch.dg_search.DataSource = ds.Tables(0)
            formX.frmCustomerSearch.lbl_search_num.Text = ds.Tables(0).Rows.Count
        Else
            formX.frmCustomerSearch.lbl_search_num.Text = ""
        End If

        formX.StatusBar1.Text = ""
    End Sub


    '【検索】フォームの【商談日】で検索メソッド
    Public Sub setCustomerSearchData_Business_date(ByRef formX As MainWindow)
        '戻り値
        Dim ds As New DataSet
        '検索中のメッセージ表示
        formX.StatusBar1.Text = "検索中..."

        ' The date text box content is handed to the query as typed, with no parsing in this
        ' method.
        ds = mdl_CunstomerSQL.selectCustomer_from_BusinessDate(formX.frmCustomerSearch.txt_day.Text)

        clearSearchList(formX)
        formX.frmCustomerSearch.dg_search.AutoGenerateColumns = False

        If ds.Tables.Count > 0 Then
            formX.frmCustomerSearch.dg_search.DataSource = ds.Tables(0)
            formX.frmCustomerSearch.lbl_search_num.Text = ds.Tables(0).Rows.Count
        Else
            formX.frmCustomerSearch.lbl_search_num.Text = ""
        End If

        formX.StatusBar1.Text = ""
    End Sub

    '直近２週間メソッド
    Public Sub setCustomerSearchData_2Week(ByRef formX As MainWindow)
        '戻り値
        Dim ds As New DataSet
        '検索中のメッセージ表示
        formX.StatusBar1.Text = "検索中..."

        ' No arguments are passed, so the period covered is fixed inside the query method.
        ds = mdl_CunstomerSQL.selectCustomer_from_2Week()
        clearSearchList(formX)
        formX.frmCustomerSearch.dg_search.AutoGenerateColumns = False

        If ds.Tables.Count > 0 Then
            formX.frmCustomerSearch.dg_search.DataSource = ds.Tables(0)
            formX.frmCustomerSearch.lbl_search_num.Text = ds.Tables(0).Rows.Count
        Else
            formX.frmCustomerSearch.lbl_search_num.Text = ""
        End If

        formX.StatusBar1.Text = ""
    End Sub

    '【検索】フォームの【認証番号/共通ID】で検索メソッド
    Public Sub setCustomerSearchData_RecognitionNumber(ByRef formX As MainWindow)
        '戻り値
        Dim ds As New DataSet
        '検索中のメッセージ表示
        formX.StatusBar1.Text = "検索中..."

        ' One text box serves both searches: index 0 treats its text as a recognition number, and
        ' any other index treats it as a house common ID.
        If formX.frmCustomerSearch.cmb_condition.SelectedIndex = 0 Then
            ds = mdl_CunstomerSQL.selectCustomer_from_RecognitionNumber(formX.frmCustomerSearch.txt_recognition_number.Text)
        Else
            ds = mdl_CunstomerSQL.selectCustomer_from_HouseCommonId(formX.frmCustomerSearch.txt_recognition_number.Text)
        End If

        clearSearchList(formX)
        formX.frmCustomerSearch.dg_search.AutoGenerateColumns = False

        If ds.Tables.Count > 0 Then
            formX.frmCustomerSearch.dg_search.DataSource = ds.Tables(0)
            formX.frmCustomerSearch.lbl_search_num.Text = ds.Tables(0).Rows.Count
        Else
            formX.frmCustomerSearch.lbl_search_num.Text = ""
        End If

        formX.StatusBar1.Text = ""
    End Sub

    '受注金額メソッド
    Public Sub setOrderMoneySearchData(ByRef formX As MainWindow)
        '戻り値
        Dim ds As New DataSet
        '検索中のメッセージ表示
        formX.StatusBar1.Text = "検索中..."

        ' Anything IsNumeric rejects, including an empty box, is replaced by "0" in the box
        ' itself. For example, "abc" becomes "0", and both the user and the query then see 0.
        If IsNumeric(formX.frmCustomerSearch.txt_money.Text) = False Then
            formX.frmCustomerSearch.txt_money.Text = "0"
        End If

        ' The amount reaches the query as the text box string, not as a number.
        ds = mdl_CunstomerSQL.selectOrderMoney(formX.frmCustomerSearch.txt_money.Text)

        clearSearchList(formX)
        formX.frmCustomerSearch.dg_search.AutoGenerateColumns = False

        If ds.Tables.Count > 0 Then
            formX.frmCustomerSearch.dg_search.DataSource = ds.Tables(0)
            formX.frmCustomerSearch.lbl_search_num.Text = ds.Tables(0).Rows.Count
        Else
            formX.frmCustomerSearch.lbl_search_num.Text = ""
        End If

        formX.StatusBar1.Text = ""
    End Sub

    '【検索】フォームの【Originalデータ】の検索メソッド
    Public Sub setCustomerSearchOriginal(ByRef formX As MainWindow, ByVal search_no As String)
        '戻り値
        Dim ds As New DataSet
        '検索中のメッセージ表示
        formX.StatusBar1.Text = "検索中..."

        ' The query is picked in this order. A non-empty search_no runs that saved condition for
        ' LOGIN_ID. Otherwise, text held in lbl_searchSQL is re-run with Nothing and True.
        ' Otherwise, search number "6" is used.
        If search_no <> "" Then
            'ドロップダウンに選択された検索をそのまま検索
            ds = mdl_CunstomerSQL.select_search_condition(LOGIN_ID, search_no)
        Else
            '検索結果の再検索
            If formX.frmCustomerSearch.lbl_searchSQL.Text <> "" Then
                'lbl_searchSQLに値がある場合
                ds = mdl_CunstomerSQL.select_search_condition(formX.frmCustomerSearch.lbl_searchSQL.Text, Nothing, True)
            Else
                ' Used only when both search_no and lbl_searchSQL are empty.
                ds = mdl_CunstomerSQL.select_search_condition(LOGIN_ID, "6")
            End If

        End If

        clearSearchList(formX)
        ' The label is blanked before binding, so it stays empty if no table comes back.
        formX.frmCustomerSearch.lbl_search_num.Text = ""

        If ds.Tables.Count > 0 Then
            ' Here auto-generation is switched off only on the binding path, not before the table
            ' check as in the other search methods.
            formX.frmCustomerSearch.dg_search.AutoGenerateColumns = False
            formX.frmCustomerSearch.dg_search.DataSource = ds.Tables(0)
            formX.frmCustomerSearch.lbl_search_num.Text = ds.Tables(0).Rows.Count
        Else
            formX.frmCustomerSearch.lbl_search_num.Text = ""

        End If

        formX.StatusBar1.Text = ""

        ' Button state follows the grid's own RowCount after binding, so it is set on every path,
        ' including when no table was returned.
        If formX.frmCustomerSearch.dg_search.RowCount > 0 Then
            '検索件数が1件以上の場合、ボタンを押下可能にする
            formX.frmCustomerSearch.setButtonEnabled(True)

        Else
            '検索件数が0件の場合、ボタンを押下不可にする
            formX.frmCustomerSearch.setButtonEnabled(False)
        End If
    End Sub


    'データ更新のコメントフォームの値を設定する
    Public Sub setCustomerComon(ByRef formX As MainWindow, ByVal CustomerCd As String)

        '初期化
        formX.frmCustomerInfo.cmb_year.Items.Clear()
        ' The leading blank item lets the birth year be left unset. The loop then adds years from
        ' Now.Year + ADD_YEAR down to START_YEAR, both included and newest first, and adds none if
        ' START_YEAR is the larger.
        formX.frmCustomerInfo.cmb_year.Items.Add("")
        '誕生年
        For i = Now.Year + ADD_YEAR To START_YEAR Step -1
            ' Items are Integers, so a year later written to the combo's Text matches by its
            ' displayed digits.
            formX.frmCustomerInfo.cmb_year.Items.Add(i)
        Next

        'お客様ランク
        formX.frmCustomerInfo.cmb_cus_rank.DataSource = mdl_systemSQL.selectCustomerRank_sp.Tables(0)
        ' No ValueMember is set, so the rank is chosen further down by matching its Text against
        ' RANK_NAME.
        formX.frmCustomerInfo.cmb_cus_rank.DisplayMember = "RANK_NAME"

        Dim ds As DataSet

        'お客様属性の選択リスト項目の設定
        ds = mdl_systemSQL.selectCustomerAttribute("")
        ' Rows with ATTRIBUTE_KEY 1, 2 or 3 set the captions of the three attribute labels from
        ' column 0. Other keys are ignored, and if a key repeats, the later row wins.
        If ds.Tables(0).Rows.Count > 0 Then
            For i = 0 To ds.Tables(0).Rows.Count - 1
                ' CInt throws if ATTRIBUTE_KEY is null or not numeric.
                Select Case CInt(ds.Tables(0).Rows(i).Item("ATTRIBUTE_KEY"))
                    Case 1
                        formX.frmCustomerInfo.lbl_attribute.Text = ds.Tables(0).Rows(i).Item(0)
                    Case 2
                        formX.frmCustomerInfo.lbl_attribute1.Text = ds.Tables(0).Rows(i).Item(0)
                    Case 3
                        formX.frmCustomerInfo.lbl_attribute2.Text = ds.Tables(0).Rows(i).Item(0)
                End Select
            Next
        End If

        '担当者
        formX.frmCustomerInfo.cmb_salesman.DataSource = mdl_GetMasterData.getPersonList_sp().Tables(0)
        ' This first binding is replaced further down by a list built for the customer's own
        ' salesman code, when customer data comes back.
        formX.frmCustomerInfo.cmb_salesman.DisplayMember = "NAME"
        formX.frmCustomerInfo.cmb_salesman.ValueMember = "PERSON_CD"

        '取得
        ds = mdl_CunstomerSQL.getCustomerInfo(CustomerCd)

        '値が正しく取得されて場合
        If ds.Tables.Count > 0 Then
            ' Only the first row of the customer result is read, and every field goes through
            ' convertDBNull before reaching a control.
            formX.frmCustomerInfo.txt_customer_cd.Text = convertDBNull(ds.Tables(0).Rows(0).Item("CUSTOMER_CD"))
            formX.frmCustomerInfo.txt_recognition.Text = convertDBNull(ds.Tables(0).Rows(0).Item("RECOGNITION_NUMBER")) 'お客様号数
            formX.frmCustomerInfo.txt_name.Text = convertDBNull(ds.Tables(0).Rows(0).Item("NAME"))
            formX.frmCustomerInfo.txt_name_kana.Text = convertDBNull(ds.Tables(0).Rows(0).Item("NAME_KANA"))

            ' A null zip leaves both zip boxes as they were. "123-4567" fills top "123" and bottom
            ' "4567", and a value with no hyphen fills top only and blanks bottom. Three or more
            ' parts set neither box.
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("ZIP_CODE")) Then
                '郵便番号
                Dim ZIP_CODE As String = ds.Tables(0).Rows(0).Item("ZIP_CODE")
                ' Split breaks at every hyphen, so the number of parts decides which boxes are
                ' written.
                Dim SplitZIP_CODE = ZIP_CODE.Split("-")
                If SplitZIP_CODE.Length = 1 Then
                    formX.frmCustomerInfo.txt_zip_top.Text = SplitZIP_CODE(0)
                    formX.frmCustomerInfo.txt_zip_bottom.Text = ""
                ElseIf SplitZIP_CODE.Length = 2 Then
                    formX.frmCustomerInfo.txt_zip_top.Text = SplitZIP_CODE(0)
                    formX.frmCustomerInfo.txt_zip_bottom.Text = SplitZIP_CODE(1)
                End If
            End If
            formX.frmCustomerInfo.txt_address.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ADDRESS1")) '住所
            formX.frmCustomerInfo.txt_address2.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ADDRESS2")) '住所2

            ' A null phone leaves all three boxes untouched. "03-1234-5678" fills all three, two
            ' parts blank the bottom box, one part blanks middle and bottom, and four or more
            ' parts set nothing.
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("PHONE")) Then
                '【電話番号】
                Dim PHONE As String = ds.Tables(0).Rows(0).Item("PHONE")
                Dim SplitPHONE = PHONE.Split("-")
                If SplitPHONE.Length = 1 Then
                    formX.frmCustomerInfo.txt_phone_top.Text = SplitPHONE(0)
                    formX.frmCustomerInfo.txt_phone_middle.Text = ""
                    formX.frmCustomerInfo.txt_phone_bottom.Text = ""
                End If
                If SplitPHONE.Length = 2 Then
                    formX.frmCustomerInfo.txt_phone_top.Text = SplitPHONE(0)
                    formX.frmCustomerInfo.txt_phone_middle.Text = SplitPHONE(1)
                    formX.frmCustomerInfo.txt_phone_bottom.Text = ""
                End If
                If SplitPHONE.Length = 3 Then
                    formX.frmCustomerInfo.txt_phone_top.Text = SplitPHONE(0)
                    formX.frmCustomerInfo.txt_phone_middle.Text = SplitPHONE(1)
                    formX.frmCustomerInfo.txt_phone_bottom.Text = SplitPHONE(2)
                End If
            End If

            ' FAX follows the same part-count rule as the home phone: one to three parts fill or
            ' blank the three boxes, and null or four or more parts leave them as they were.
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("FAX")) Then
                '【FAX】
                Dim FAX As String = ds.Tables(0).Rows(0).Item("FAX")
                Dim SplitFAX = FAX.Split("-")
                If SplitFAX.Length = 1 Then
                    formX.frmCustomerInfo.txt_fax_top.Text = SplitFAX(0)
                    formX.frmCustomerInfo.txt_fax_middle.Text = ""
                    formX.frmCustomerInfo.txt_fax_bottom.Text = ""
                End If
                If SplitFAX.Length = 2 Then
                    formX.frmCustomerInfo.txt_fax_top.Text = SplitFAX(0)
                    formX.frmCustomerInfo.txt_fax_middle.Text = SplitFAX(1)
                    formX.frmCustomerInfo.txt_fax_bottom.Text = ""
                End If
                If SplitFAX.Length = 3 Then
                    formX.frmCustomerInfo.txt_fax_top.Text = SplitFAX(0)
                    formX.frmCustomerInfo.txt_fax_middle.Text = SplitFAX(1)
                    formX.frmCustomerInfo.txt_fax_bottom.Text = SplitFAX(2)
                End If
            End If

            ' The mobile number uses the same one-to-three-part rule, with null or longer values
            ' leaving the boxes unchanged.
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("MOBILE")) Then
                '【携帯番号】
                Dim MOBILE As String = ds.Tables(0).Rows(0).Item("MOBILE")
                Dim SplitMOBILE = MOBILE.Split("-")
                If SplitMOBILE.Length = 1 Then
                    formX.frmCustomerInfo.txt_mobile_top.Text = SplitMOBILE(0)
                    formX.frmCustomerInfo.txt_mobile_middle.Text = ""
                    formX.frmCustomerInfo.txt_mobile_bottom.Text = ""
                End If
                If SplitMOBILE.Length = 2 Then
                    formX.frmCustomerInfo.txt_mobile_top.Text = SplitMOBILE(0)
                    formX.frmCustomerInfo.txt_mobile_middle.Text = SplitMOBILE(1)
                    formX.frmCustomerInfo.txt_mobile_bottom.Text = ""
                End If
                If SplitMOBILE.Length = 3 Then
                    formX.frmCustomerInfo.txt_mobile_top.Text = SplitMOBILE(0)
                    formX.frmCustomerInfo.txt_mobile_middle.Text = SplitMOBILE(1)
                    formX.frmCustomerInfo.txt_mobile_bottom.Text = SplitMOBILE(2)
                End If
            End If

            'Mail
            Dim MAIL As String = convertDBNull(ds.Tables(0).Rows(0).Item("MAIL"))
            ' Mail has no null check: convertDBNull's result is split at @. One part goes to the
            ' top box with the bottom blanked, and two parts fill local part and domain. A value
            ' with more than one @ sets neither box.
            Dim SplitMail() = MAIL.Split("@")
            If SplitMail.Length = 1 Then
                formX.frmCustomerInfo.txt_mail_top.Text = SplitMail(0)
                formX.frmCustomerInfo.txt_mail_bottom.Text = ""
            ElseIf SplitMail.Length = 2 Then
                formX.frmCustomerInfo.txt_mail_top.Text = SplitMail(0)
                formX.frmCustomerInfo.txt_mail_bottom.Text = SplitMail(1)
            End If

            '誕生年月日
            Dim BIRTHDAY As String = convertDBNull(ds.Tables(0).Rows(0).Item("BIRTHDAY"))

            ' The birth year combo was filled above, so a year placed in its Text here can line up
            ' with one of its items.
            splitDate(BIRTHDAY, formX.frmCustomerInfo.cmb_year.Text, formX.frmCustomerInfo.cmb_month.Text, formX.frmCustomerInfo.cmb_day.Text)

            formX.frmCustomerInfo.cmb_sex.Text = convertDBNull(ds.Tables(0).Rows(0).Item("SEX")) '性別
            formX.frmCustomerInfo.cmb_kind.Text = convertDBNull(ds.Tables(0).Rows(0).Item("CORPORATION_KIND"))  '法人種別
            formX.frmCustomerInfo.txt_customer_memo.Text = convertDBNull(ds.Tables(0).Rows(0).Item("MEMO")) 'メモ
            ' Rank, sex, kind and attribute combos are all selected by Text, so a stored value
            ' absent from a list shows as plain text rather than a selected item.
            formX.frmCustomerInfo.cmb_cus_rank.Text = convertDBNull(ds.Tables(0).Rows(0).Item("RANK"))

            formX.frmCustomerInfo.cmb_attribute.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ATTRIBUTE"))
            formX.frmCustomerInfo.cmb_attribute1.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ATTRIBUTE1"))
            formX.frmCustomerInfo.cmb_attribute2.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ATTRIBUTE2"))

            ' The list is rebound with the customer's SALESMAN_CD before Text is set. The name
            ' must be matched against this new list, not the one bound at the top.
            formX.frmCustomerInfo.cmb_salesman.DataSource = getPersonList_spAddCd(convertDBNull_int(ds.Tables(0).Rows(0).Item("SALESMAN_CD"))).Tables(0)
            formX.frmCustomerInfo.cmb_salesman.DisplayMember = "NAME"
            formX.frmCustomerInfo.cmb_salesman.ValueMember = "PERSON_CD"
            formX.frmCustomerInfo.cmb_salesman.Text = convertDBNull(ds.Tables(0).Rows(0).Item("SALESMAN_NAME"))

        End If

    End Sub

    ''' <summary>
    ''' Binds the occupation list, then reads the customer's job record with the "0" argument. The
    ''' work fields are filled only when exactly one row comes back; zero or several rows leave them
    ''' as they were.
    ''' </summary>
    Public Sub setJobInfo(ByRef formX As MainWindow, ByVal CustomerCd As String)
        Dim comName As New clsCommonName
        formX.frmCustomerInfo.cmb_job.DataSource = comName.getOccupation.Tables(0)
        formX.frmCustomerInfo.cmb_job.DisplayMember = "NAME"

        Dim SearchTable = mdl_CunstomerSQL.selectJob(CustomerCd, "0")
        If SearchTable.Tables.Count > 0 Then
            ' Exactly one row is required, so a customer with several job rows gets no job fields
            ' filled.
            If SearchTable.Tables(0).Rows.Count = 1 Then
                formX.frmCustomerInfo.cmb_job.Text = convertDBNull(SearchTable.Tables(0).Rows(0).Item("OCCUPATION"))
                formX.frmCustomerInfo.txt_corp_name.Text = convertDBNull(SearchTable.Tables(0).Rows(0).Item("COMPANY_NAME"))
                formX.frmCustomerInfo.txt_section.Text = convertDBNull(SearchTable.Tables(0).Rows(0).Item("SECTION"))
                formX.frmCustomerInfo.txt_post.Text = convertDBNull(SearchTable.Tables(0).Rows(0).Item("POST"))

                ' Unlike the home zip, there is no null check here. An empty or null value splits
                ' into one empty part, which blanks both boxes.
                Dim ZIPCode() As String = convertDBNull(SearchTable.Tables(0).Rows(0).Item("ZIP_CODE")).Split("-")
                If ZIPCode.Length = 1 Then
                    formX.frmCustomerInfo.txt_job_zip_top.Text = ZIPCode(0)
                    formX.frmCustomerInfo.txt_job_zip_bottom.Text = ""

                ElseIf ZIPCode.Length = 2 Then
                    formX.frmCustomerInfo.txt_job_zip_top.Text = ZIPCode(0)
                    formX.frmCustomerInfo.txt_job_zip_bottom.Text = ZIPCode(1)
                End If
                formX.frmCustomerInfo.txt_job_address.Text = convertDBNull(SearchTable.Tables(0).Rows(0).Item("ADDRESS1")) '住所
                formX.frmCustomerInfo.txt_job_address2.Text = convertDBNull(SearchTable.Tables(0).Rows(0).Item("ADDRESS2")) '住所2

                ' Phone parts fill top, middle and bottom in order, and shorter values blank the
                ' rest. Four or more parts match no branch and leave the boxes unchanged.
                Dim PHONE() As String = convertDBNull(SearchTable.Tables(0).Rows(0).Item("PHONE")).Split("-")
                If PHONE.Length = 1 Then
                    formX.frmCustomerInfo.txt_job_phone_top.Text = PHONE(0)
                    formX.frmCustomerInfo.txt_job_phone_middle.Text = ""
                    formX.frmCustomerInfo.txt_job_phone_bottom.Text = ""
                ElseIf PHONE.Length = 2 Then
                    formX.frmCustomerInfo.txt_job_phone_top.Text = PHONE(0)
                    formX.frmCustomerInfo.txt_job_phone_middle.Text = PHONE(1)
                    formX.frmCustomerInfo.txt_job_phone_bottom.Text = ""
                ElseIf PHONE.Length = 3 Then
                    formX.frmCustomerInfo.txt_job_phone_top.Text = PHONE(0)
                    formX.frmCustomerInfo.txt_job_phone_middle.Text = PHONE(1)
                    formX.frmCustomerInfo.txt_job_phone_bottom.Text = PHONE(2)
                End If

                ' The direct line uses the same one-to-three-part rule as the work phone.
                Dim DIRECT_TEL() As String = convertDBNull(SearchTable.Tables(0).Rows(0).Item("DIRECT_TEL")).Split("-")
                If DIRECT_TEL.Length = 1 Then
                    formX.frmCustomerInfo.txt_job_direct_top.Text = DIRECT_TEL(0)
                    formX.frmCustomerInfo.txt_job_direct_middle.Text = ""
                    formX.frmCustomerInfo.txt_job_direct_bottom.Text = ""
                ElseIf DIRECT_TEL.Length = 2 Then
                    formX.frmCustomerInfo.txt_job_direct_top.Text = DIRECT_TEL(0)
                    formX.frmCustomerInfo.txt_job_direct_middle.Text = DIRECT_TEL(1)
                    formX.frmCustomerInfo.txt_job_direct_bottom.Text = ""
                ElseIf DIRECT_TEL.Length = 3 Then
                    formX.frmCustomerInfo.txt_job_direct_top.Text = DIRECT_TEL(0)
                    formX.frmCustomerInfo.txt_job_direct_middle.Text = DIRECT_TEL(1)
                    formX.frmCustomerInfo.txt_job_direct_bottom.Text = DIRECT_TEL(2)
                End If

                ' Work FAX follows the same rule, with an empty value blanking all three boxes.
                Dim FAX() As String = convertDBNull(SearchTable.Tables(0).Rows(0).Item("FAX")).Split("-")
                If FAX.Length = 1 Then
                    formX.frmCustomerInfo.txt_job_fax_top.Text = FAX(0)
                    formX.frmCustomerInfo.txt_job_fax_middle.Text = ""
                    formX.frmCustomerInfo.txt_job_fax_bottom.Text = ""
                ElseIf FAX.Length = 2 Then
                    formX.frmCustomerInfo.txt_job_fax_top.Text = FAX(0)
                    formX.frmCustomerInfo.txt_job_fax_middle.Text = FAX(1)
                    formX.frmCustomerInfo.txt_job_fax_bottom.Text = ""
                ElseIf FAX.Length = 3 Then
                    formX.frmCustomerInfo.txt_job_fax_top.Text = FAX(0)
                    formX.frmCustomerInfo.txt_job_fax_middle.Text = FAX(1)
                    formX.frmCustomerInfo.txt_job_fax_bottom.Text = FAX(2)
                End If

                'Mail
                Dim MAIL() As String = convertDBNull(SearchTable.Tables(0).Rows(0).Item("MAIL")).Split("@")
                ' An empty mail splits into one empty part, which blanks both boxes. Two parts
                ' fill the local part and domain, and more than one @ leaves both boxes unchanged.
                If MAIL.Length = 1 Then
                    formX.frmCustomerInfo.txt_job_mail_top.Text = MAIL(0)
                    formX.frmCustomerInfo.txt_job_mail_bottom.Text = ""
                ElseIf MAIL.Length = 2 Then
                    formX.frmCustomerInfo.txt_job_mail_top.Text = MAIL(0)
                    formX.frmCustomerInfo.txt_job_mail_bottom.Text = MAIL(1)
                End If

                formX.frmCustomerInfo.txt_job_memo.Text = convertDBNull(SearchTable.Tables(0).Rows(0).Item("MEMO")) 'メモ
            End If
        End If
    End Sub

    ''' <summary>
    ''' Binds the family rows for the customer straight to dg_family. Only columns defined on the
    ''' grid are shown because auto-generation is off.
    ''' </summary>
    Public Sub setFamilyList(ByRef formX As MainWindow, ByVal CustomerCd As String)
        Dim ds As New DataSet

        'データ取得
        ds = mdl_CunstomerSQL.selectFamily(CustomerCd)

        formX.frmCustomerInfo.dg_family.AutoGenerateColumns = False
        formX.frmCustomerInfo.dg_family.DataSource = ds.Tables(0)

    End Sub

    ''' <summary>
    ''' Age is taken as the difference in calendar years, ignoring month and day, and is bucketed by
    ''' five. For example, a birth year 37 years back gives 37 \ 5 = 7 and returns 8, one above the
    ''' band index getGenerationStr uses.
    ''' </summary>
    Public Function getGenerationCode(ByVal year As Integer) As Integer
        '今の年取得
        Dim year_Sa As Integer = CInt(Today.ToString("yyyy")) - year
        Dim generation As Integer = year_Sa \ 5

        ' A difference of 505 years or more gives a band above 100 and returns 0. A future year 6
        ' to 9 ahead gives -1 \ 5 = -1 and also returns 0, because \ truncates toward zero.
        If generation > 100 Then
            Return 0
        Else
            Return generation + 1
        End If
    End Function

    ''' <summary>
    ''' Uses the same five-year band as getGenerationCode, but without the +1. A difference of 37
    ''' gives band 7 and "35～39歳", and code 8 from getGenerationCode pairs with label index 7 here.
    ''' </summary>
    Public Function getGenerationStr(ByVal year As Integer) As String
        '今の年取得
        Dim year_Sa As Integer = CInt(Today.ToString("yyyy")) - year
        Dim generation As Integer = year_Sa \ 5

        If generation = 0 Then
            Return "0～4歳"
        ElseIf generation = 1 Then
            Return "5～9歳"
        ElseIf generation = 2 Then
            Return "10～14歳"
        ElseIf generation = 3 Then
            Return "15～19歳"
        ElseIf generation = 4 Then
            Return "20～24歳"
        ElseIf generation = 5 Then
            Return "25～29歳"
        ElseIf generation = 6 Then
            Return "30～34歳"
        ElseIf generation = 7 Then
            Return "35～39歳"
        ElseIf generation = 8 Then
            Return "40～44歳"
        ElseIf generation = 9 Then
            Return "45～49歳"
        ElseIf generation = 10 Then
            Return "50～54歳"
        ElseIf generation = 11 Then
            Return "55～59歳"
        ElseIf generation = 12 Then
            Return "60～64歳"
        ElseIf generation >= 13 Then
            Return "65以上"
        Else
            ' Reached only for a negative band, meaning a birth year at least five years in the
            ' future. Years one to four ahead truncate to 0 and get "0～4歳".
            Return ""
        End If
    End Function




    'ペット人数
    Public Sub setPetList(ByRef formX As MainWindow, ByVal CustomerCd As String)
        ' Pet rows for the customer are bound to dg_pet, showing only the grid's predefined
        ' columns.
        Dim ds As New DataSet
        'データ取得
        ds = mdl_CunstomerSQL.selectPet(CustomerCd)

        formX.frmCustomerInfo.dg_pet.AutoGenerateColumns = False
        formX.frmCustomerInfo.dg_pet.DataSource = ds.Tables(0)

    End Sub

    '紹介者
    Public Sub setIntroducerList(ByRef formX As MainWindow, ByVal CustomerCd As String)
        ' Introducer rows for the customer are bound to dg_intro, showing only the grid's
        ' predefined columns.
        Dim ds As New DataSet
        'データ取得
        ds = mdl_CunstomerSQL.selectIntroducer(CustomerCd)

        formX.frmCustomerInfo.dg_intro.AutoGenerateColumns = False
        formX.frmCustomerInfo.dg_intro.DataSource = ds.Tables(0)

    End Sub


    '商談履歴タブの項目設定
    Public Sub setHistoryInfo(ByRef formX As MainWindow, ByVal CustomerCd As String)

        Dim ds As New DataSet

        Dim comName As New clsCommonName

        ' The sales-kind table must have at least one row, because its first row is renamed next.
        Dim CommonSalesKindDataTable = comName.getSalesKind_sp().Tables(0)

        ' The first row's name is replaced with すべて so the first combo entry reads as "all".
        CommonSalesKindDataTable.Rows(0).Item("NAME") = "すべて"
        ' AcceptChanges clears the row's modified state, so the rename is not treated as a pending
        ' change of the table.
        CommonSalesKindDataTable.AcceptChanges()

        formX.frmCustomerInfo.cmb_sales_kind.DataSource = CommonSalesKindDataTable
        formX.frmCustomerInfo.cmb_sales_kind.DisplayMember = "NAME"

        ' Selecting index 0 makes the history query below start with すべて as the sales kind text.
        If formX.frmCustomerInfo.cmb_sales_kind.Items.Count > 0 Then
            formX.frmCustomerInfo.cmb_sales_kind.SelectedIndex = 0
        End If

        'データ取得
        ds = mdl_CunstomerSQL.selectHistory(CustomerCd, formX.frmCustomerInfo.cmb_sales_kind.Text)

        ' The history grid always starts with the すべて selection. A different kind needs another
        ' call with the combo's new text.
        formX.frmCustomerInfo.dg_history.AutoGenerateColumns = False
        formX.frmCustomerInfo.dg_history.DataSource = ds.Tables(0)

    End Sub


    ''' <summary>
    ''' Clears every house field, rebinds the house combos and button states, then fills the fields
    ''' from one house record if the customer has any. An empty HouseCd means the first record of
    ''' the unfiltered list.
    ''' </summary>
    Public Sub setHouseInfo(ByRef formX As MainWindow, ByVal CustomerCd As String, Optional ByVal HouseCd As String = "")
        Dim comName As New clsCommonName

        ' Queried with an empty house code, this result feeds the house-name combo and decides
        ' below whether any house exists.
        Dim ds As DataSet = mdl_CunstomerSQL.selectHouse_Common(CustomerCd, "")

        formX.frmCustomerInfo.cmb_object_name.DataSource = ds.Tables(0)
        formX.frmCustomerInfo.cmb_object_name.DisplayMember = "HOUSE_NAME"
        ' Text is blanked after binding, so no house name shows until a record is loaded.
        formX.frmCustomerInfo.cmb_object_name.Text = ""

        formX.frmCustomerInfo.txt_house_zip_top.Text = ""
        formX.frmCustomerInfo.txt_house_zip_bottom.Text = ""
        formX.frmCustomerInfo.txt_address_house.Text = "" '住所
        formX.frmCustomerInfo.txt_address2_house.Text = "" '住所2

        formX.frmCustomerInfo.txt_phone_top_house.Text = ""
        formX.frmCustomerInfo.txt_phone_middle_house.Text = ""
        formX.frmCustomerInfo.txt_phone_bottom_house.Text = ""

        formX.frmCustomerInfo.txt_fax_top_house.Text = ""
        formX.frmCustomerInfo.txt_fax_middle_house.Text = ""
        formX.frmCustomerInfo.txt_fax_bottom_house.Text = ""

        formX.frmCustomerInfo.cmb_Possession.DataSource = comName.getLandholdingForm().Tables(0)
        formX.frmCustomerInfo.cmb_Possession.DisplayMember = "NAME"

        formX.frmCustomerInfo.cmb_building_type.DataSource = comName.getBuildingForm().Tables(0)
        formX.frmCustomerInfo.cmb_building_type.DisplayMember = "NAME"

        formX.frmCustomerInfo.cmb_maker.DataSource = comName.getHouseMaker().Tables(0)
        formX.frmCustomerInfo.cmb_maker.DisplayMember = "NAME"

        formX.frmCustomerInfo.cmb_building_structure.DataSource = comName.getBuildingStructure().Tables(0)
        formX.frmCustomerInfo.cmb_building_structure.DisplayMember = "NAME"

        formX.frmCustomerInfo.cmb_layout.DataSource = comName.getLayout().Tables(0)
        formX.frmCustomerInfo.cmb_layout.DisplayMember = "NAME"

        formX.frmCustomerInfo.cmb_build_years.Items.Clear()
        ' Build years run from Now.Year down to START_YEAR behind a blank item. Unlike birth
        ' years, no ADD_YEAR is added.
        formX.frmCustomerInfo.cmb_build_years.Items.Add("")
        '築年
        For i = Now.Year To START_YEAR Step -1
            formX.frmCustomerInfo.cmb_build_years.Items.Add(i)
        Next

        formX.frmCustomerInfo.txt_land_area.Text = ""
        ' Each unit combo gets its own getLandUnit call. If both were bound to one table they
        ' would share a current position under the form's BindingContext, and choosing one unit
        ' would move the other.
        formX.frmCustomerInfo.cmb_land_unit.DataSource = comName.getLandUnit.Tables(0)
        formX.frmCustomerInfo.cmb_land_unit.DisplayMember = "NAME"

        formX.frmCustomerInfo.txt_building_area.Text = ""
        formX.frmCustomerInfo.cmb_building_unit.DataSource = comName.getLandUnit.Tables(0)
        formX.frmCustomerInfo.cmb_building_unit.DisplayMember = "NAME"

        formX.frmCustomerInfo.txt_parking.Text = ""
        formX.frmCustomerInfo.txt_house_memo.Text = ""

        ' Only "new" is usable until a house record is shown. Edit, delete and history are
        ' switched on at the end, only when a record was loaded.
        formX.frmCustomerInfo.btn_house_new.Enabled = True
        formX.frmCustomerInfo.btn_house_edit.Enabled = False
        formX.frmCustomerInfo.btn_house_del.Enabled = False
        formX.frmCustomerInfo.btn_house_his.Enabled = False

        formX.frmCustomerInfo.txt_common_id.Text = ""

        ' Any row in the first result means a house exists. The record is then reloaded, filtered
        ' by HouseCd when one was given.
        If ds.Tables(0).Rows.Count > 0 Then

            If HouseCd = "" Then
                ds = mdl_CunstomerSQL.selectHouse_Common(CustomerCd, "")
            Else
                ds = mdl_CunstomerSQL.selectHouse_Common(CustomerCd, HouseCd)
            End If

            ' Only the first row of the reloaded result fills the fields.
            formX.frmCustomerInfo.cmb_object_name.Text = convertDBNull(ds.Tables(0).Rows(0).Item("HOUSE_NAME"))

            Dim ZipCode() As String = convertDBNull(ds.Tables(0).Rows(0).Item("ZIP_CODE")).Split("-")

            ' Zip boxes were blanked above, so a value without a hyphen sets top only and leaves
            ' bottom empty. Three or more parts leave both blank.
            If ZipCode.Length = 1 Then
                formX.frmCustomerInfo.txt_house_zip_top.Text = ZipCode(0)
            ElseIf ZipCode.Length = 2 Then
                formX.frmCustomerInfo.txt_house_zip_top.Text = ZipCode(0)
                formX.frmCustomerInfo.txt_house_zip_bottom.Text = ZipCode(1)
            End If
            formX.frmCustomerInfo.txt_address_house.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ADDRESS"))
            formX.frmCustomerInfo.txt_address2_house.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ADDRESS2"))


            ' House phone parts fill the boxes left to right. Boxes without a part keep the blank
            ' set earlier, and four or more parts leave all three blank.
            Dim PHONE() As String = convertDBNull(ds.Tables(0).Rows(0).Item("PHONE")).Split("-")

            If PHONE.Length = 1 Then
                formX.frmCustomerInfo.txt_phone_top_house.Text = PHONE(0)
            ElseIf PHONE.Length = 2 Then
                formX.frmCustomerInfo.txt_phone_top_house.Text = PHONE(0)
                formX.frmCustomerInfo.txt_phone_middle_house.Text = PHONE(1)
            ElseIf PHONE.Length = 3 Then
                formX.frmCustomerInfo.txt_phone_top_house.Text = PHONE(0)
                formX.frmCustomerInfo.txt_phone_middle_house.Text = PHONE(1)
                formX.frmCustomerInfo.txt_phone_bottom_house.Text = PHONE(2)
            End If

            ' House FAX uses the same left-to-right rule over the boxes blanked earlier.
            Dim FAX() As String = convertDBNull(ds.Tables(0).Rows(0).Item("FAX")).Split("-")

            If FAX.Length = 1 Then
                formX.frmCustomerInfo.txt_fax_top_house.Text = FAX(0)
            ElseIf FAX.Length = 2 Then
                formX.frmCustomerInfo.txt_fax_top_house.Text = FAX(0)
                formX.frmCustomerInfo.txt_fax_middle_house.Text = FAX(1)
            ElseIf FAX.Length = 3 Then
                formX.frmCustomerInfo.txt_fax_top_house.Text = FAX(0)
                formX.frmCustomerInfo.txt_fax_middle_house.Text = FAX(1)
                formX.frmCustomerInfo.txt_fax_bottom_house.Text = FAX(2)
            End If

            ' The six combos are selected by Text, so stored values must match a displayed NAME or
            ' year to select an item.
            formX.frmCustomerInfo.cmb_Possession.Text = convertDBNull(ds.Tables(0).Rows(0).Item("POSSESSION"))
            formX.frmCustomerInfo.cmb_building_type.Text = convertDBNull(ds.Tables(0).Rows(0).Item("BUILDING_TYPE"))
            formX.frmCustomerInfo.cmb_maker.Text = convertDBNull(ds.Tables(0).Rows(0).Item("MAKER"))
            formX.frmCustomerInfo.cmb_building_structure.Text = convertDBNull(ds.Tables(0).Rows(0).Item("BUILDING_STRUCTURE"))
            formX.frmCustomerInfo.cmb_layout.Text = convertDBNull(ds.Tables(0).Rows(0).Item("LAYOUT"))
            formX.frmCustomerInfo.cmb_build_years.Text = convertDBNull(ds.Tables(0).Rows(0).Item("BUILD_YEARS"))

            ' Areas and parking are shown as stored text, with units chosen in their own combos.
            formX.frmCustomerInfo.txt_land_area.Text = convertDBNull(ds.Tables(0).Rows(0).Item("LAND_AREA"))
            formX.frmCustomerInfo.cmb_land_unit.Text = convertDBNull(ds.Tables(0).Rows(0).Item("LAND_UNIT"))

            formX.frmCustomerInfo.txt_building_area.Text = convertDBNull(ds.Tables(0).Rows(0).Item("BUILDING_AREA"))
            formX.frmCustomerInfo.cmb_building_unit.Text = convertDBNull(ds.Tables(0).Rows(0).Item("BUILDING_UNIT"))

            formX.frmCustomerInfo.txt_parking.Text = convertDBNull(ds.Tables(0).Rows(0).Item("PARKING"))
            formX.frmCustomerInfo.txt_common_id.Text = convertDBNull(ds.Tables(0).Rows(0).Item("COMMON_ID"))
            formX.frmCustomerInfo.txt_house_memo.Text = convertDBNull(ds.Tables(0).Rows(0).Item("MEMO"))

            ' These buttons are enabled only on this path, so they stay off for a customer with no
            ' house rows.
            formX.frmCustomerInfo.btn_house_edit.Enabled = True
            formX.frmCustomerInfo.btn_house_del.Enabled = True
            formX.frmCustomerInfo.btn_house_his.Enabled = True

        End If

    End Sub

End Module
