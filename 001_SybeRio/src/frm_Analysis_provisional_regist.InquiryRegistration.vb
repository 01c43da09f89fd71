' Registers an inquiry from the form's inputs and separately deletes a provisional data row.
' regist_Inquiry first does lookups without a transaction: it finds an existing customer by name
' and phone, then an existing house by customer, name and phone, and stops on a duplicate
' construction. It then opens one transaction on a shared clsSQLEX. Within it, the method inserts
' the customer with job info and the house only when they were not found, then writes the inquiry,
' appliance, optional memo, estimate and order rows and updates the delivery dates. It commits
' only if every write reports 1; otherwise it rolls back at L1 and returns False.
Partial Public Class frm_Analysis_provisional_regist
    Inherits System.Windows.Forms.Form

#Region "問い合わせ情報を登録する"
    ''' <summary>
    ''' 問い合わせ情報を登録するメソッド
    ''' </summary>
    ''' <returns>成功/失敗</returns>
    ''' <remarks>履歴</remarks>
    Public Function regist_Inquiry() As Boolean
        ' Any runtime error in the method jumps to L1, so failures and unexpected exceptions share
        ' the same rollback-and-False exit.
        On Error GoTo L1

        Dim ret As Integer
        Dim sqlex As New clsSQLEX
        Dim isNewCustomer As Boolean = False
        Dim isNewHouse As Boolean = False
        Dim customerCd As Integer = 0
        Dim houseCd As Integer = 0
        ' Passed to insertInquiry and then used as the key for every later insert and the final
        ' update, so those rows hang off the inquiry created there.
        Dim InquiryNo As Integer = 0
        Dim deliveryDate As String
        Dim receptionDate As String
        Dim Deliverytext As String
        Dim ReceptionistName As String

        Dim orderDate As String
        Dim deliveryKanriDate As String

        ' The year, month and day combo texts are joined with slashes. The same string feeds both
        ' the duplicate check and the closing delivery update.
        deliveryDate = cmb_delivery_year.Text & "/" & cmb_delivery_month.Text & "/" & cmb_delivery_day.Text

        '顧客の存在チェック
        '顧客名と顧客電話番号を基に存在チェック
        isNewCustomer = mdl_CunstomerSQL.checkCustomerNameAndPhone(txt_cust_name.Text, txt_cust_phone_top.Text & _
                                                                   "-" & txt_cust_phone_middle.Text & _
                                                                   "-" & txt_cust_phone_bottom.Text, customerCd)

        ' A True result is treated as "customer already exists", and customerCd is then used as
        ' that customer's code. The later branch that inserts a customer runs only when this is
        ' False.
        If isNewCustomer = True Then
            '物件の存在チェック
            '顧客コードと物件名と物件電話番号を基に存在チェック
            isNewHouse = mdl_CunstomerSQL.checkHouseNameAndPhone(customerCd, txt_house_name.Text, txt_house_phone_top.Text & _
                                                                    "-" & txt_house_phone_middle.Text & _
                                                                    "-" & txt_house_phone_bottom.Text, houseCd)

            ' The duplicate-construction check runs only when both customer and house already
            ' exist, because a newly created customer or house cannot yet have an inquiry.
            If isNewHouse = True Then
                '問い合わせの存在チェック
                '顧客コードと物件コードと工事名を基に存在チェック
                If mdl_CunstomerSQL.checkInquiry(customerCd, houseCd, Me.txt_construction_name.Text, deliveryDate) = True Then
                    mdl_Err.ErrMsgDialog("登録済みの工事です。")
                    ' Returns before BeginTransaction, so nothing has been written at this point.
                    Return False
                End If
            End If
        End If

        ' All writes from here on go through sqlex, so a single rollback at L1 undoes every row
        ' written before the failing step.
        sqlex.BeginTransaction()

        ' New customer path: a customer code is numbered first and then passed to both the
        ' customer insert and the job info insert.
        If isNewCustomer = False Then
            '登録情報に顧客情報が含まれていなかった場合

            '顧客コードを採番
            customerCd = CInt(mdl_CunstomerSQL.getCustomerCd)


            ' Split inputs are joined with separators, so three empty phone boxes become "--" and
            ' empty mail boxes become "@". Those strings are stored rather than blanks.
            ret = mdl_CunstomerSQL.insertCommon(sqlex, customerCd, txt_cust_recognition.Text, txt_cust_name.Text, txt_cust_name_kana.Text, cmb_sex.Text, _
                                        cmb_year.Text & "/" & cmb_month.Text & "/" & cmb_day.Text, txt_cust_zip_top.Text & "-" & txt_cust_zip_bottom.Text, txt_cust_address1.Text, _
                                        txt_cust_address2.Text, txt_cust_phone_top.Text & "-" & txt_cust_phone_middle.Text & "-" & _
                                        txt_cust_phone_bottom.Text, txt_cust_fax_top.Text & "-" & txt_cust_fax_middle.Text & "-" & _
                                        txt_cust_fax_bottom.Text, txt_cust_mobile_top.Text & "-" & txt_cust_mobile_middle.Text & "-" & _
                                        txt_cust_mobile_bottom.Text, txt_cust_mail_top.Text & "@" & txt_cust_mail_bottom.Text, _
                                        cmb_kind.Text, txt_customer_memo.Text, cmb_cus_rank.Text, cmb_attribute.Text, _
                                        cmb_cus_salesman.SelectedValue, cmb_attribute1.Text, cmb_attribute2.Text)

            ' Each insert is expected to report 1, meaning a single row; any other value aborts
            ' through L1.
            If ret = 1 Then
                '作業情報を登録
                ret = mdl_CunstomerSQL.insertJobInfo(sqlex, customerCd, "0", "", "", "", "", "", "", "", "", "", "", "", "")
                If ret <> 1 Then GoTo L1
            Else
                GoTo L1
            End If
        Else
            '顧客が入っていた場合は、処理を中断します。３
            'ロック処理確認
            If mdl_Common.checkLockCustomer(customerCd) = True Then
                mdl_Err.ErrMsgDialog("他のユーザが変更中です。")
                sqlex.RollbackTransaction()
                Return False
            End If
        End If

        '物件が入っていなかった場合
        If isNewHouse = False Then

            ' houseCd is taken from the customer before the insert, and it is this value that
            ' insertInquiry later links the inquiry to.
            houseCd = mdl_CunstomerSQL.getHouseCd(customerCd)

            ''SQL文
            ' ''INSERT TBL_HOUSE.(HOUSE_CD,CUST_CD,SELECT_KEY,HOUSE_NAME,HOUSE_ZIP_CD,HOUSE_ADDRESS1,
            ' ''  HOUSE_ADDRESS2,HOUSE_PHONE,HOUSE_FAX,HOUSE_OWNERSHIP,HOUSE_PLACE,HOUSE_LACATION,HOUSE_LAYOUT,
            ' ''  FISCAL_YEAR,HOUSE_LAND_AREA,HOUSE_LAND_UNIT,HOUSE_ARCIHT_AREA,HOUSE_ARCIHT_UNIT,HOUSE_CAR_SPACE,
            ' ''  MEMO)"

            ret = mdl_CunstomerSQL.insertHouse_Common(sqlex, customerCd, txt_house_name.Text, txt_house_zip_top.Text & "-" & _
                                                       txt_house_zip_bottom.Text, txt_house_address1.Text, txt_house_address2.Text, txt_house_phone_top.Text & "-" & _
                                                       txt_house_phone_middle.Text & "-" & txt_house_phone_bottom.Text, txt_house_fax_top.Text & "-" & _
                                                       txt_house_fax_middle.Text & "-" & txt_house_fax_bottom.Text, cmb_Possession.Text, cmb_building_type.Text, _
                                                       cmb_maker.Text, cmb_building_structure.Text, cmb_layout.Text, cmb_fiscal_year.Text, _
                                                       txt_land_area.Text, cmb_land_unit.Text, txt_building_area.Text, cmb_building_unit.Text, _
                                                       txt_parking.Text, txt_house_memo.Text, Me.txt_common_id.Text)
            ' A failed house insert also rolls back a customer inserted earlier in this call.
            If ret <> 1 Then GoTo L1
        End If


        '2011/11/28修正

        ''SQL文
        ''INSERT TBL_INQUIRY.(INQUIRY_NO,CUST_CD,HOUSE_CD,INQUIRY_DATE,RECEPTIONIST_CD,INQUIRY_DIV,
        ''  DELIVERY_STATUS,SALESMAN,RANK,INQUIRY_IMPORT_DATA,CONSTRUCTION_FORM)

        '査定
        ret = mdl_businessSQL.insertInquiry(sqlex, InquiryNo, customerCd, houseCd, cmb_reception_year.Text & "/" & cmb_reception_month.Text & "/" & _
                                             cmb_reception_day.Text, cmb_receptionist.SelectedValue, cmb_inquiry_div.Text, 1, cmb_salesman.SelectedValue, _
                                             cmb_rank.Text, txt_inquiry_memo.Text, cmb_construction_form.Text)

        ' If insertInquiry does not return 1, this block is skipped and control falls through to
        ' L1, so nothing is committed.
        If ret = 1 Then
            ' The appliance row carries only the cmb_bui text; its other columns are written as
            ' empty strings.
            ret = mdl_CunstomerSQL.insertAppliance(sqlex, InquiryNo, _
                                                   cmb_bui.Text, "", "", "", "", "", _
                                                   "")

            If ret <> 1 Then GoTo L1

            ' The memo row is written only when the inquiry memo box is non-empty. The memo is
            ' dated with the reception date.
            If Me.txt_inquiry_memo.Text <> "" Then
                '問い合わせメモ情報を登録
                ret = mdl_businessSQL.insertMemo(sqlex, InquiryNo, _
                                                 cmb_reception_year.Text & "/" & cmb_reception_month.Text & "/" & _
                                                 cmb_reception_day.Text, txt_inquiry_memo.Text, "")
                If ret <> 1 Then GoTo L1
            End If
            receptionDate = cmb_receptionist_year.Text & "/" & cmb_receptionist_month.Text & "/" & cmb_receptionist_day.Text
            ' ReceptionistName takes the combo's SelectedValue while Deliverytext takes its
            ' display text, so both the value and the label of the same combo are stored.
            ReceptionistName = cmb_receptionist_name.SelectedValue
            Deliverytext = cmb_receptionist_name.Text

            ret = mdl_businessSQL.insertEstimate(sqlex, InquiryNo, Me.txt_construction_name.Text, _
                                                 receptionDate, ReceptionistName, Deliverytext, "", "", txt_order_money.Text, _
                                                 txt_cost.Text, "", "", "")
            If ret <> 1 Then GoTo L1

            ''SQL文
            ''INSERT TBL_ORDER.(INQUIRY_NO,ORDER_DATE,AREA_CHKCODE,SIGNBOARD_CHKCODE,ADDRESS_BOADCODE,ADDRESS_NAMECODE,
            ''  MAIL_CHKCODE,PHONE_NO,COMPANY_STYLE_CHKCODE,CUSTOMERREAD_CHKCODE,PAMPHLET_CHKCODE,PAMPHLET_OTHERS,
            ''  OTHER_CHKCODE,OTHER_CONTENTS,SHORTDELIVERY_DATE,CUSTOMER_CONTACT_DTLS1,CUSTOMER_CONTACT_DTLS2,
            ''  FIRM_OTHER_CHKCODE,OTHER_INQUIRY_CLASS,FIRM_CONFIRM_CHKCODE,FIRM_REASON,
            ''  KANRI_DAIKO_CHKCODE,ORDER_SALES_PRICE,GROSS_MARGIN_FIGURES,GROSS_MARGIN_RATIO,CUSTOMER_MEMO)

            orderDate = cmb_order_year.Text & "/" & cmb_order_month.Text & "/" & cmb_order_day.Text
            ' The delivery management date reuses the reception date that was also passed to
            ' insertInquiry as the inquiry date.
            deliveryKanriDate = cmb_reception_year.Text & "/" & cmb_reception_month.Text & "/" & cmb_reception_day.Text

            ' The order row stores the order date plus the last order amount and cost; all other
            ' columns are empty strings.
            ret = mdl_businessSQL.insertOrder(sqlex, InquiryNo, orderDate, "", "", "", _
                                      "", "", "", _
                                      "", "", "", "", _
                                      "", "", txt_last_order_money.Text, txt_last_cost.Text, _
                                      "", "", "")
            If ret <> 1 Then GoTo L1

            '問い合わせ情報(納期、納期管理日）を更新
            ret = mdl_businessSQL.updateInquiryDelivery(sqlex, InquiryNo, cmb_receptionist.SelectedValue, cmb_salesman.SelectedValue, deliveryKanriDate, _
                                                        deliveryDate, "", 3)
            ' The inquiry is updated with the same receptionist and salesman values plus both
            ' dates. The final argument is 3, where insertInquiry was passed 1 in that position.
            If ret <> 1 Then GoTo L1

            ' Commit is reached only after every write above has returned 1.
            sqlex.CommitTransaction()

            Return True

        End If

' Common failure exit for errors and non-1 results. It rolls back the transaction and reports
' False to the caller.
L1:
        sqlex.RollbackTransaction()
        Return False
    End Function

#End Region

    ''' <summary>
    ''' Deletes the TBL_PROVISIONAL_DATA row matching the ID in scope. It uses its own clsSQL rather
    ''' than the sqlex transaction, so it is not undone by a rollback in regist_Inquiry.
    ''' </summary>
    Private Sub DeleteProvisional()
        Dim ssql As New clsSQL
        Dim sqlState As String

        ' ID is concatenated directly into the statement; for example, ID 5 yields " DELETE FROM
        ' TBL_PROVISIONAL_DATA WHERE ID = 5".
        sqlState = " DELETE FROM TBL_PROVISIONAL_DATA " & _
                   "WHERE ID = " & ID

        'データのテーブルへの格納
        ssql.SQLExec(sqlState)
    End Sub
End Class
