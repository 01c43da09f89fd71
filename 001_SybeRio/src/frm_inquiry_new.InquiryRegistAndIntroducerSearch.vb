' Saves an inquiry together with the customer, introducer and property details typed into this
' form, and fills the introducer boxes from three kinds of search. regist_Inquiry reads the
' controls and chooses insert or update for the customer, the introducer and the property. It
' sends every write through one clsSQLEX object inside a transaction, commits when each step
' reports the expected count, and otherwise rolls back at label L1. The name, kana and
' customer-code search handlers load a single hit through setIntroducerSearchData; several hits by
' name or kana open frm_select_introducer instead. Both paths fill the same introducer boxes that
' regist_Inquiry later reads, so a search must come before saving if an existing introducer is to
' be updated rather than inserted.
Partial Public Class frm_inquiry_new
    Inherits System.Windows.Forms.Form

#Region "ローカル関数"

#Region "問い合わせ情報登録処理"
    ''' <summary>
    ''' Returns True only after CommitTransaction. It returns False early, before any transaction
    ''' starts, when the existing customer is locked by another user. It also returns False whenever
    ''' a step jumps to L1 and the transaction is rolled back.
    ''' </summary>
    Public Function regist_Inquiry() As Boolean

        ' Any runtime error in this method goes to the same rollback at L1 that the explicit count
        ' checks use, so a thrown error and a failed write end the same way.
        On Error GoTo L1

        Dim INQUIRY_NO As String

        Dim clsSQL As New clsSQLEX

        ' The customer code is used again further down, for the introducer relation, the new
        ' property's code lookup and the inquiry row. Every later step therefore sees the same
        ' value whether the customer is new or existing.
        Dim customer_cd As String '顧客コード

        ' A blank customer code box marks a new customer, and getCustomerCd supplies the code.
        ' Otherwise the code shown in the box is reused as is.
        If txt_cust_customer_cd.Text = "" Then
            customer_cd = getCustomerCd()
        Else
            customer_cd = txt_cust_customer_cd.Text
        End If

        '他のユーザーが変更していないかチェック
        If txt_cust_customer_cd.Text <> "" Then
            'ロックされているかチェック
            If checkLockCustomer(txt_cust_customer_cd.Text) = True Then
                ' The lock check runs only for an existing customer. The method returns here
                ' before BeginTransaction, so nothing has been written.
                ErrMsgDialog("他のユーザが変更中です。")
                Return False
            End If
        End If

        'トランザクション開始
        clsSQL.BeginTransaction()

        ' Holds the count each insert or update helper returns. Most steps demand exactly 1 and
        ' jump to L1 on anything else.
        Dim Result As Integer

        Dim HOUSE_CD As String

        '顧客更新
        If txt_cust_customer_cd.Text = "" Then
            '---------------------------
            '新規顧客
            '---------------------------

            '共通情報取得
            Dim recognition As String = txt_cust_recognition.Text
            ' Split boxes are joined into single stored strings. Year "1980", month "5", day "3"
            ' gives "1980/5/3", and zip boxes "123" and "4567" give "123-4567". Blank boxes still
            ' keep the separators, so an empty birth date becomes "//" and an empty zip becomes
            ' "-".
            Dim name As String = txt_cust_name.Text
            Dim name_kana As String = txt_cust_name_kana.Text
            Dim sex As String = cmb_sex.Text
            Dim brith As String = cmb_year.Text & "/" & cmb_month.Text & "/" & cmb_day.Text
            Dim zip_code As String = txt_cust_zip_top.Text & "-" & txt_cust_zip_bottom.Text
            Dim address1 As String = txt_cust_address1.Text
            Dim address2 As String = txt_cust_address2.Text
            ' Phone, fax and mobile join three boxes with hyphens, so "03", "1234", "5678" gives
            ' "03-1234-5678" and three empty boxes give "--". setIntroducerSearchData splits this
            ' same shape back apart for the introducer boxes.
            Dim phone As String = txt_cust_phone_top.Text & "-" & txt_cust_phone_middle.Text & "-" & txt_cust_phone_bottom.Text
            Dim fax As String = txt_cust_fax_top.Text & "-" & txt_cust_fax_middle.Text & "-" & txt_cust_fax_bottom.Text
            Dim mobile As String = txt_cust_mobile_top.Text & "-" & txt_cust_mobile_middle.Text & "-" & txt_cust_mobile_bottom.Text
            ' The mail value is the two mail boxes joined with "@", and it is just "@" when both
            ' are empty.
            Dim mail As String = txt_cust_mail_top.Text & "@" & txt_cust_mail_bottom.Text
            Dim kind As String = cmb_kind.Text

            Dim customer_memo As String = txt_customer_memo.Text
            Dim cus_rank As String = cmb_cus_rank.Text
            Dim attribute As String = cmb_attribute.Text
            ' The salesman is read from SelectedValue, the combo's bound value, not from its
            ' display text. With nothing selected, CType yields Nothing instead of an empty
            ' string.
            Dim cus_salesman As String = CType(cmb_cus_salesman.SelectedValue, String)
            Dim attribute1 As String = cmb_attribute1.Text
            Dim attribute2 As String = cmb_attribute2.Text


            '顧客テーブル更新
            Result = insertCommon(clsSQL, customer_cd, recognition, name, name_kana, sex, brith, zip_code, address1, address2, phone, fax, mobile, mail, kind, customer_memo, cus_rank, attribute, cus_salesman, attribute1, attribute2)


            ' A new customer row must report exactly one affected row. Anything else abandons the
            ' whole save.
            If Result <> 1 Then
                GoTo L1
            End If


            '顧客情報テーブル更新
            Result = insertJobInfo(clsSQL, customer_cd, "0", "", "", "", "", "", "", "", "", "", "", "", "")


            ' Every new customer also gets a job-info row with "0" and empty strings. That row
            ' must also report exactly 1, or the customer insert above is rolled back with it.
            If Result <> 1 Then
                GoTo L1
            End If


        Else
            '更新
            '共通情報取得
            Dim COMMON_CD As String = customer_cd
            ' The update branch builds the same fields in the same joined formats as the insert
            ' branch. Both branches must change together if a format changes.
            Dim recognition As String = txt_cust_recognition.Text
            Dim name As String = txt_cust_name.Text
            Dim name_kana As String = txt_cust_name_kana.Text
            Dim sex As String = cmb_sex.Text
            Dim brith As String = cmb_year.Text & "/" & cmb_month.Text & "/" & cmb_day.Text
            Dim zip_code As String = txt_cust_zip_top.Text & "-" & txt_cust_zip_bottom.Text
            Dim address1 As String = txt_cust_address1.Text
            Dim address2 As String = txt_cust_address2.Text
            Dim phone As String = txt_cust_phone_top.Text & "-" & txt_cust_phone_middle.Text & "-" & txt_cust_phone_bottom.Text
            Dim fax As String = txt_cust_fax_top.Text & "-" & txt_cust_fax_middle.Text & "-" & txt_cust_fax_bottom.Text
            Dim mobile As String = txt_cust_mobile_top.Text & "-" & txt_cust_mobile_middle.Text & "-" & txt_cust_mobile_bottom.Text
            Dim mail As String = txt_cust_mail_top.Text & "@" & txt_cust_mail_bottom.Text
            Dim kind As String = cmb_kind.Text
            Dim customer_memo As String = txt_customer_memo.Text
            Dim cus_rank As String = cmb_cus_rank.Text
            Dim attribute As String = cmb_attribute.Text
            Dim cus_salesman As String = CType(cmb_cus_salesman.SelectedValue, String)
            Dim attribute1 As String = cmb_attribute1.Text
            Dim attribute2 As String = cmb_attribute2.Text

            '顧客テーブル更新
            Result = updateCommon(clsSQL, COMMON_CD, recognition, name, name_kana, sex, brith, zip_code, address1, address2, phone, fax, mobile, mail, kind, customer_memo, cus_rank, attribute, cus_salesman, attribute1, attribute2)

            ' Unlike the other steps, the customer update fails only on a count of 0, so any
            ' nonzero count is accepted here.
            If Result = 0 Then


                GoTo L1
            End If

        End If


        '紹介者テーブルの更新
        If txt_introducer_cd.Text = "" Then

            ' With no introducer code, an introducer row is written only when a name or kana has
            ' been typed. With both blank, this step writes nothing.
            If txt_intr_name.Text <> "" Or txt_intr_name_kana.Text <> "" Then
                '紹介者マスターに新規レコード追加 
                Dim introducer_cd As String = txt_introducer_cd.Text
                ' txt_customer_code is filled by the searches and holds the introducer's own
                ' customer code. It is separate from customer_cd, which belongs to the customer
                ' being registered.
                Dim customer_cd_intr As String = txt_customer_code.Text
                Dim name As String = txt_intr_name.Text
                Dim name_kana As String = txt_intr_name_kana.Text
                Dim zip_code As String = txt_intr_zip_top.Text & "-" & txt_intr_zip_bottom.Text
                Dim address1 As String = txt_intr_address1.Text
                Dim address2 As String = txt_intr_address2.Text
                Dim phone As String = txt_intr_phone_top.Text & "-" & txt_intr_phone_middle.Text & "-" & txt_intr_phone_bottom.Text
                Dim mobile As String = txt_intr_mobile_top.Text & "-" & txt_intr_mobile_middle.Text & "-" & txt_intr_mobile_bottom.Text
                Dim fax As String = txt_intr_fax_top.Text & "-" & txt_intr_fax_middle.Text & "-" & txt_intr_fax_bottom.Text
                Dim memo As String = txt_intr_memo.Text

                '紹介者テーブル更新
                Result = insertIntroducer(clsSQL, introducer_cd, customer_cd_intr, name, name_kana, zip_code, address1, address2, phone, mobile, fax, memo)
                ' The box is set from the variable after the insert, and the relation step below
                ' reads the box, not the variable.
                txt_introducer_cd.Text = introducer_cd

                ' A new introducer row must report exactly one affected row.
                If Result <> 1 Then
                    GoTo L1
                End If

            End If
        Else
            '更新する
            Dim introducer_cd As String = txt_introducer_cd.Text
            ' An existing introducer code, usually loaded by a search, means the introducer row is
            ' updated from the current box contents. This happens even if the name boxes were left
            ' blank.
            Dim customer_cd_intr As String = txt_customer_code.Text
            Dim name As String = txt_intr_name.Text
            Dim name_kana As String = txt_intr_name_kana.Text
            Dim zip_code As String = txt_intr_zip_top.Text & "-" & txt_intr_zip_bottom.Text
            Dim address1 As String = txt_intr_address1.Text
            Dim address2 As String = txt_intr_address2.Text
            Dim phone As String = txt_intr_phone_top.Text & "-" & txt_intr_phone_middle.Text & "-" & txt_intr_phone_bottom.Text
            Dim mobile As String = txt_intr_mobile_top.Text & "-" & txt_intr_mobile_middle.Text & "-" & txt_intr_mobile_bottom.Text
            Dim fax As String = txt_intr_fax_top.Text & "-" & txt_intr_fax_middle.Text & "-" & txt_intr_fax_bottom.Text
            Dim memo As String = txt_intr_memo.Text

            '紹介者テーブル更新
            Result = updateIntroducer(clsSQL, introducer_cd, customer_cd_intr, name, name_kana, zip_code, address1, address2, phone, mobile, fax, memo)

            ' The introducer update must affect exactly one row.
            If Result <> 1 Then
                GoTo L1
            End If

        End If

        '紹介者リレーションテーブルにレコード追加（無ければ）

        If checkIntroducerRelation(customer_cd, txt_introducer_cd.Text) = 0 Then
            ' The relation row is added only when checkIntroducerRelation reports 0 for this
            ' customer and introducer pair. Saving the same pair again therefore adds no second
            ' row.
            Result = insertIntroducerRelation(clsSQL, customer_cd, txt_introducer_cd.Text)
            If Result <> 1 Then
                GoTo L1
            End If
        End If


        ' INQUIRY_NO starts empty and is handed to insertInquiry. The memo step below reads this
        ' same variable as its key once the inquiry has been inserted.
        INQUIRY_NO = ""

        '物件コードを取得
        If txt_house_cd.Text = "" Then

            ' A blank property code means a new property. getHouseCd, given the customer code,
            ' supplies the value written as the inquiry's building code. insertHouse_Common itself
            ' receives the customer code and the form fields, not HOUSE_CD.
            HOUSE_CD = getHouseCd(customer_cd)

            '物件情報を登録
            Dim COMMON_CD As String = customer_cd
            Dim House_name As String = txt_house_name.Text
            Dim zip_code As String = txt_house_zip_top.Text & "-" & txt_house_zip_bottom.Text
            Dim address1 As String = txt_house_address1.Text
            Dim address2 As String = txt_house_address2.Text
            Dim phone As String = txt_house_phone_top.Text & "-" & txt_house_phone_middle.Text & "-" & txt_house_phone_bottom.Text
            Dim fax As String = txt_house_fax_top.Text & "-" & txt_house_fax_middle.Text & "-" & txt_house_fax_bottom.Text
            Dim own As String = cmb_Possession.Text
            Dim building_type As String = cmb_building_type.Text
            Dim maker As String = cmb_maker.Text
            Dim [structure] As String = cmb_building_structure.Text
            Dim layout As String = cmb_layout.Text
            Dim year As String = cmb_fiscal_year.Text
            Dim land_area As String = txt_land_area.Text
            Dim land_unit As String = cmb_land_unit.Text
            Dim building_area As String = txt_building_area.Text
            Dim building_unit As String = cmb_building_unit.Text
            Dim parking As String = txt_parking.Text
            Dim memo As String = txt_house_memo.Text
            ' Common_Id comes from txt_common_id and is passed through unchanged to both the
            ' insert and the update of the property.
            Dim Common_Id As String = txt_common_id.Text

            '物件テーブル更新
            Result = insertHouse_Common(clsSQL, COMMON_CD, House_name, zip_code, address1, address2, phone, fax, own, building_type, maker, [structure], layout, year, land_area, land_unit, building_area, building_unit, parking, memo, Common_Id)


            ' The new property row must report exactly one affected row before the inquiry is
            ' written.
            If Result <> 1 Then
                GoTo L1
            End If


            ' The inquiry is tied to customer_cd, which is either the new code or the one already
            ' shown. The building code is the HOUSE_CD fetched above.
            Dim inquiry_customer_cd As String = customer_cd
            Dim BUlDING_CD As String = HOUSE_CD

            ' The reception date is joined as year/month/day in the same way as the birth date.
            ' Reception year "2020", month "4", day "1" gives "2020/4/1".
            Dim reception_date As String = cmb_reception_year.Text & "/" & cmb_reception_month.Text & "/" & cmb_reception_day.Text
            ' Both staff codes are read from SelectedValue, so they are the combos' bound codes
            ' rather than the displayed names.
            Dim reception_staff_cd As String = CType(cmb_receptionist.SelectedValue, String)
            Dim inquiry_div As String = cmb_inquiry_div.Text
            ' The attribute division is always the string "1" on this path; the other branch uses
            ' the same value.
            Dim attribute_div As String = CType(1, String)
            Dim salesperson_cd As String = CType(cmb_salesman.SelectedValue, String)
            Dim rank As String = cmb_rank.Text
            Dim inquiry_memo As String = txt_inquiry_memo.Text
            Dim construction_form As String = cmb_construction_form.Text

            ' The inquiry row must report exactly one affected row.
            Result = insertInquiry(clsSQL, INQUIRY_NO, inquiry_customer_cd, BUlDING_CD, reception_date, reception_staff_cd, inquiry_div, attribute_div, salesperson_cd, rank, inquiry_memo, construction_form)

            If Result <> 1 Then
                GoTo L1
            End If

        Else

            '物件情報を更新
            Dim COMMON_CD As String = txt_cust_customer_cd.Text
            ' The update branch reads the customer code and property code straight from the boxes.
            ' The customer box equals customer_cd for an existing customer, but for a new customer
            ' it is still blank at this point.
            Dim HOUSE_CD_COMMON As String = txt_house_cd.Text
            Dim House_name As String = txt_house_name.Text
            Dim zip_code As String = txt_house_zip_top.Text & "-" & txt_house_zip_bottom.Text
            Dim address1 As String = txt_house_address1.Text
            Dim address2 As String = txt_house_address2.Text
            Dim phone As String = txt_house_phone_top.Text & "-" & txt_house_phone_middle.Text & "-" & txt_house_phone_bottom.Text
            Dim fax As String = txt_house_fax_top.Text & "-" & txt_house_fax_middle.Text & "-" & txt_house_fax_bottom.Text
            Dim own As String = cmb_Possession.Text
            Dim building_type As String = cmb_building_type.Text
            Dim maker As String = cmb_maker.Text
            Dim [structure] As String = cmb_building_structure.Text
            Dim layout As String = cmb_layout.Text
            Dim year As String = cmb_fiscal_year.Text
            Dim land_area As String = txt_land_area.Text
            Dim land_unit As String = cmb_land_unit.Text
            Dim building_area As String = txt_building_area.Text
            Dim building_unit As String = cmb_building_unit.Text
            Dim parking As String = txt_parking.Text
            Dim memo As String = txt_house_memo.Text
            Dim Common_Id As String = txt_common_id.Text


            '物件テーブル更新
            Result = updateHouse_Common(clsSQL, COMMON_CD, HOUSE_CD_COMMON, House_name, zip_code, address1, address2, phone, fax, own, building_type, maker, [structure], layout, year, land_area, land_unit, building_area, building_unit, parking, memo, Common_Id)

            ' The property update must affect exactly one row.
            If Result <> 1 Then
                GoTo L1
            End If

            ' The inquiry here uses the property code shown in the box, not a newly fetched one.
            ' It is again an insert, so every save adds a new inquiry row even when the property
            ' already exists.
            Dim inquiry_customer_cd As String = txt_cust_customer_cd.Text
            Dim BUlDING_CD As String = txt_house_cd.Text
            Dim reception_date As String = cmb_reception_year.Text & "/" & cmb_reception_month.Text & "/" & cmb_reception_day.Text
            Dim reception_staff_cd As String = CType(cmb_receptionist.SelectedValue, String)
            Dim inquiry_div As String = cmb_inquiry_div.Text
            Dim attribute_div As String = CType(1, String)
            Dim salesperson_cd As String = CType(cmb_salesman.SelectedValue, String)
            Dim rank As String = cmb_rank.Text
            Dim inquiry_memo As String = txt_inquiry_memo.Text
            Dim construction_form As String = cmb_construction_form.Text

            ' Same insert and same count rule as the new-property branch.
            Result = insertInquiry(clsSQL, INQUIRY_NO, inquiry_customer_cd, BUlDING_CD, reception_date, reception_staff_cd, inquiry_div, attribute_div, salesperson_cd, rank, inquiry_memo, construction_form)

            If Result <> 1 Then
                GoTo L1
            End If


        End If


        '交渉申し送り事項を登録
        If txt_inquiry_memo.Text <> "" Then

            ' A memo row is written only when the inquiry memo box is not empty. It is keyed by
            ' INQUIRY_NO, dated with the reception date, and uses an empty memo flag. The same
            ' text has already gone into the inquiry row itself.
            Dim KEY_NO As String = INQUIRY_NO
            Dim date_ As String = cmb_reception_year.Text & "/" & cmb_reception_month.Text & "/" & cmb_reception_day.Text
            Dim cont As String = txt_inquiry_memo.Text

            Dim memo_flag As String = ""

            ' The memo insert must also report exactly one row, or the whole registration is
            ' rolled back.
            Result = insertMemo(clsSQL, KEY_NO, date_, cont, memo_flag)
            If Result <> 1 Then
                GoTo L1
            End If
        End If

        'トランザクションコミット
        clsSQL.CommitTransaction()
        ' Returning here keeps the successful path from falling through into the rollback at L1.
        Return True


' L1 is reached either by GoTo after a wrong count or by On Error. The rollback undoes every write
' made through clsSQL since BeginTransaction.
L1:
        'トランザクションロールバック
        clsSQL.RollbackTransaction()
        Return False


    End Function
#End Region

#Region "紹介者検索処理"
    ''' <summary>
    ''' Searches introducers by the typed name. No hit shows a message; one hit is loaded directly;
    ''' several hits let the user choose in frm_select_introducer.
    ''' </summary>
    Private Sub btn_intr_search_serch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_intr_search_serch.Click
        Try
            Dim ds As DataSet
            ' The selection dialog is created before the input check and disposed after the result
            ' branches.
            Dim introducer As frm_select_introducer = New frm_select_introducer

            '必須チェック
            If (txt_intr_customer_name.Text = "") Then
                ErrMsgDialog("紹介者氏名を入力して紹介者検索ボタンを押してください。")
                Exit Sub
            End If

            ' selectIntroducer_name returns a DataSet, and the branches below look only at its
            ' first table's row count.
            ds = mdl_CunstomerSQL.selectIntroducer_name(txt_intr_customer_name.Text)

            If ds.Tables(0).Rows.Count() = 0 Then

                '該当なし
                ErrMsgDialog("紹介者が見つかりませんでした。")

            ElseIf ds.Tables(0).Rows.Count() = 1 Then
                '１件なら自動でセット
                setIntroducerSearchData(ds, False)
                'ロック
                Me.txt_intr_name.Enabled = False
                ' After a hit is loaded, the name and kana boxes are disabled so the loaded
                ' introducer's name cannot be edited before saving.
                Me.txt_intr_name_kana.Enabled = False

            ElseIf ds.Tables(0).Rows.Count() > 1 Then

                '複数件なら選択
                introducer.introducer_search_name = txt_intr_customer_name.Text
                ' Any result other than Cancel copies the dialog's select_ values into the boxes.
                ' Cancel leaves every box as it was and the name fields still editable.
                If introducer.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                    ' This dialog path fills txt_customer_code, as setIntroducerSearchData does,
                    ' which is the box regist_Inquiry saves as the introducer's customer code.
                    txt_introducer_cd.Text = introducer.select_introducer_cd
                    txt_customer_code.Text = introducer.select_customer_cd
                    txt_intr_name.Text = introducer.select_name
                    txt_intr_name_kana.Text = introducer.select_name_kana

                    ' The dialog supplies zip, phone, mobile and fax already split into parts, so
                    ' these boxes are set one by one without any splitting here.
                    txt_intr_zip_top.Text = introducer.select_zip_code_top
                    txt_intr_zip_bottom.Text = introducer.select_zip_code_bottom
                    txt_intr_address1.Text = introducer.select_address1
                    txt_intr_address2.Text = introducer.select_address2

                    txt_intr_phone_top.Text = introducer.select_phone_top
                    txt_intr_phone_middle.Text = introducer.select_phone_middle
                    txt_intr_phone_bottom.Text = introducer.select_phone_bottom

                    txt_intr_mobile_top.Text = introducer.select_mobile_top
                    txt_intr_mobile_middle.Text = introducer.select_mobile_middle
                    txt_intr_mobile_bottom.Text = introducer.select_mobile_bottom

                    txt_intr_fax_top.Text = introducer.select_fax_top
                    txt_intr_fax_middle.Text = introducer.select_fax_middle
                    txt_intr_fax_bottom.Text = introducer.select_fax_bottom

                    txt_intr_memo.Text = introducer.select_memo

                    '紹介者情報をロック
                    Me.txt_intr_name.Enabled = False
                    Me.txt_intr_name_kana.Enabled = False

                End If

            End If
            ' Disposed only after the branches, so the dialog's select_ values stay readable while
            ' they are copied.
            introducer.Dispose()

        Catch ex As Exception
            ' Any exception is logged with its message and stack trace, and message 90001 is
            ' shown. The End statement then stops the whole application, not just this handler.
            Dim clsLog As New clsLog

            clsLog.outErrLog(ex.Message + vbNewLine + ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            '中断
            End
        End Try
    End Sub
#End Region

#Region "紹介者検索処理（カナ）"
    ''' <summary>
    ''' Follows the same flow as the name search but queries by kana, through selectIntroducer_kana
    ''' and the dialog's introducer_search_kana.
    ''' </summary>
    Private Sub btn_intr_search_kana_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_intr_search_kana.Click
        Try
            Dim ds As DataSet
            Dim introducer As frm_select_introducer = New frm_select_introducer

            '必須チェック
            If (txt_intr_customer_kana.Text = "") Then
                ErrMsgDialog("紹介者カナを入力して紹介者検索ボタンを押してください。")
                Exit Sub
            End If

            ' An empty kana box was already rejected above, so only a non-empty kana reaches the
            ' query.
            ds = mdl_CunstomerSQL.selectIntroducer_kana(txt_intr_customer_kana.Text)

            If ds.Tables(0).Rows.Count() = 0 Then

                '該当なし
                ErrMsgDialog("紹介者が見つかりませんでした。")

            ElseIf ds.Tables(0).Rows.Count() = 1 Then
                '１件なら自動でセット
                setIntroducerSearchData(ds, False)
                Me.txt_intr_name.Enabled = False
                Me.txt_intr_name_kana.Enabled = False

            ElseIf ds.Tables(0).Rows.Count() > 1 Then
                '複数件なら選択

                introducer.introducer_search_kana = txt_intr_customer_kana.Text
                ' As in the name search, only a result other than Cancel overwrites the introducer
                ' boxes.
                If introducer.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                    txt_introducer_cd.Text = introducer.select_introducer_cd
                    txt_customer_code.Text = introducer.select_customer_cd
                    txt_intr_name.Text = introducer.select_name
                    txt_intr_name_kana.Text = introducer.select_name_kana

                    txt_intr_zip_top.Text = introducer.select_zip_code_top
                    txt_intr_zip_bottom.Text = introducer.select_zip_code_bottom
                    txt_intr_address1.Text = introducer.select_address1
                    txt_intr_address2.Text = introducer.select_address2

                    txt_intr_phone_top.Text = introducer.select_phone_top
                    txt_intr_phone_middle.Text = introducer.select_phone_middle
                    txt_intr_phone_bottom.Text = introducer.select_phone_bottom

                    txt_intr_mobile_top.Text = introducer.select_mobile_top
                    txt_intr_mobile_middle.Text = introducer.select_mobile_middle
                    txt_intr_mobile_bottom.Text = introducer.select_mobile_bottom

                    txt_intr_fax_top.Text = introducer.select_fax_top
                    txt_intr_fax_middle.Text = introducer.select_fax_middle
                    txt_intr_fax_bottom.Text = introducer.select_fax_bottom

                    txt_intr_memo.Text = introducer.select_memo

                    '紹介者情報をロック
                    Me.txt_intr_name.Enabled = False
                    Me.txt_intr_name_kana.Enabled = False

                End If

            End If
            ' Disposed after the branches, as in the name search.
            introducer.Dispose()

        Catch ex As Exception
            Dim clsLog As New clsLog

            ' Same handling as the other handlers: log, show message 90001, then End stops the
            ' application.
            clsLog.outErrLog(ex.Message + vbNewLine + ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            '中断
            End
        End Try
    End Sub
#End Region

#Region "紹介者検索処理（顧客コード）"
    ''' <summary>
    ''' Searches introducers by customer code. The code must be non-empty and pass checkSuuji before
    ''' the query runs.
    ''' </summary>
    Private Sub btn_intr_search_cd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_intr_search_cd.Click
        Try
            Dim ds As DataSet


            Dim customer_search As frm_selectCustomer = New frm_selectCustomer

            '必須チェック
            If (txt_intr_customer_cd.Text = "") Then
                ErrMsgDialog("顧客コードを入力して紹介者検索ボタンを押してください。")
                Exit Sub
            End If
            ' checkSuuji must return 0 for the code to be accepted; any other return is reported
            ' as an invalid code.
            If checkSuuji(txt_intr_customer_cd.Text) <> 0 Then
                ErrMsgDialog("顧客コードが正しくありません。")
                Exit Sub
            End If

            ' The query runs only after both checks above have passed.
            ds = mdl_CunstomerSQL.selectIntroducer_customer_cd(txt_intr_customer_cd.Text)

            If ds.Tables(0).Rows.Count() = 0 Then

                '該当なし
                ErrMsgDialog("紹介者が見つかりませんでした。")

            ElseIf ds.Tables(0).Rows.Count() = 1 Then
                '１件なら自動でセット
                setIntroducerSearchData(ds, False)
                Me.txt_intr_name.Enabled = False
                Me.txt_intr_name_kana.Enabled = False

            ElseIf ds.Tables(0).Rows.Count() > 1 Then
                ' With several hits, this path only disables the name boxes and loads no record;
                ' no selection dialog is shown here.
                Me.txt_intr_name.Enabled = False
                Me.txt_intr_name_kana.Enabled = False

            End If

        Catch ex As Exception
            Dim clsLog As New clsLog

            clsLog.outErrLog(ex.Message + vbNewLine + ex.StackTrace)

            ' Same handling as the other handlers: log, show message 90001, then End stops the
            ' application.
            ErrMsgDialog_2(getErrMsg("90001", ex))
            '中断
            End
        End Try
    End Sub

#End Region

#Region "紹介者情報設定処理"
    ''' <summary>
    ''' Loads the first row of the first table into the introducer boxes. It returns early only when
    ''' the DataSet has no tables. A table with no rows would throw on Rows(0) and end in the Catch,
    ''' so every caller invokes it only after finding exactly one row.
    ''' </summary>
    Private Sub setIntroducerSearchData(ByVal ds As DataSet, ByVal IsCustomer As Boolean)
        Try

            If ds.Tables.Count = 0 Then
                Exit Sub
            End If


            Dim mobiles As String()
            Dim faxs As String()
            Dim phones As String()
            Dim tempZip As String
            Dim tempZips As String()

            ' An introducer code of 0 clears the code box. regist_Inquiry then treats the
            ' introducer as new and inserts it instead of updating.
            If ds.Tables(0).Rows(0).Item("INTRODUCER_CD") = 0 Then
                Me.txt_introducer_cd.Text = ""
            Else
                Me.txt_introducer_cd.Text = convertDBNull(ds.Tables(0).Rows(0).Item("INTRODUCER_CD"))
            End If
            ' Each text value is passed through convertDBNull before being assigned to its box.
            Me.txt_customer_code.Text = convertDBNull(ds.Tables(0).Rows(0).Item("CUSTOMER_CD"))
            Me.txt_intr_name.Text = convertDBNull(ds.Tables(0).Rows(0).Item("NAME"))
            Me.txt_intr_name_kana.Text = convertDBNull(ds.Tables(0).Rows(0).Item("NAME_KANA"))

            '郵便番号
            tempZip = convertDBNull(ds.Tables(0).Rows(0).Item("ZIP_CODE"))

            ' "123-4567" gives top "123" and bottom "4567". A value without a hyphen goes wholly
            ' into the top box and clears the bottom box. With three or more parts, neither box
            ' changes.
            tempZips = tempZip.Split("-")
            If tempZips.Length = 1 Then
                Me.txt_intr_zip_top.Text = tempZips(0)
                Me.txt_intr_zip_bottom.Text = ""
            ElseIf tempZips.Length = 2 Then
                Me.txt_intr_zip_top.Text = tempZips(0)
                Me.txt_intr_zip_bottom.Text = tempZips(1)
            End If
            ' The two address fields are copied as whole strings with no splitting.
            Me.txt_intr_address1.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ADDRESS1"))
            Me.txt_intr_address2.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ADDRESS2"))


            '電話番号
            phones = (convertDBNull(ds.Tables(0).Rows(0).Item("PHONE"))).Split("-")
            ' Splits in the same shape regist_Inquiry joins. "03-1234-5678" fills all three boxes.
            ' Fewer parts clear the later boxes, and more than three parts change nothing.
            If phones.Length = 1 Then
                Me.txt_intr_phone_top.Text = phones(0)
                Me.txt_intr_phone_middle.Text = ""
                Me.txt_intr_phone_bottom.Text = ""
            ElseIf phones.Length = 2 Then
                Me.txt_intr_phone_top.Text = phones(0)
                Me.txt_intr_phone_middle.Text = phones(1)
                Me.txt_intr_phone_bottom.Text = ""
            ElseIf phones.Length = 3 Then
                Me.txt_intr_phone_top.Text = phones(0)
                Me.txt_intr_phone_middle.Text = phones(1)
                Me.txt_intr_phone_bottom.Text = phones(2)
            End If

            'FAX
            faxs = (convertDBNull(ds.Tables(0).Rows(0).Item("FAX"))).Split("-")
            ' Fax uses the same three-way split as the phone. "06-1234" gives top "06" and middle
            ' "1234" and clears the bottom box.
            If faxs.Length = 1 Then
                Me.txt_intr_fax_top.Text = faxs(0)
                Me.txt_intr_fax_middle.Text = ""
                Me.txt_intr_fax_bottom.Text = ""
            ElseIf faxs.Length = 2 Then
                Me.txt_intr_fax_top.Text = faxs(0)
                Me.txt_intr_fax_middle.Text = faxs(1)
                Me.txt_intr_fax_bottom.Text = ""
            ElseIf faxs.Length = 3 Then
                Me.txt_intr_fax_top.Text = faxs(0)
                Me.txt_intr_fax_middle.Text = faxs(1)
                Me.txt_intr_fax_bottom.Text = faxs(2)
            End If

            '携帯
            mobiles = (convertDBNull(ds.Tables(0).Rows(0).Item("MOBILE"))).Split("-")
            ' A mobile saved from three empty boxes is "--", which splits into three empty strings
            ' and clears all three boxes.
            If mobiles.Length = 1 Then
                Me.txt_intr_mobile_top.Text = mobiles(0)
                Me.txt_intr_mobile_middle.Text = ""
                Me.txt_intr_mobile_bottom.Text = ""
            ElseIf mobiles.Length = 2 Then
                Me.txt_intr_mobile_top.Text = mobiles(0)
                Me.txt_intr_mobile_middle.Text = mobiles(1)
                Me.txt_intr_mobile_bottom.Text = ""
            ElseIf mobiles.Length = 3 Then
                Me.txt_intr_mobile_top.Text = mobiles(0)
                Me.txt_intr_mobile_middle.Text = mobiles(1)
                Me.txt_intr_mobile_bottom.Text = mobiles(2)
            End If

            '備考
            Me.txt_intr_memo.Text = convertDBNull(ds.Tables(0).Rows(0).Item("MEMO"))

        Catch ex As Exception
            ' Same handling as the search handlers: log, show message 90001, then End stops the
            ' application.
            Dim clsLog As New clsLog

            clsLog.outErrLog(ex.Message + vbNewLine + ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            '中断
            End
        End Try

    End Sub
#End Region

#End Region

End Class
