' Rebuilds one of three search-condition rows inside the grp_customer group box after a field is
' chosen for that row. It refills the row's operator combo with the operators that suit the chosen
' field index, calls setCommonItemVisible for the row, then positions, resets and shows only the
' input controls that field uses. Every control is found by name, formed from a fixed prefix plus
' the row number, so each row needs its own set of named controls in grp_customer. For indices of
' 16 and above, the field's text is looked up through mdl_systemSQL to pick one of three attribute
' combos. Any exception is logged and shown in an error dialog, and then the application is ended.
Partial Public Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' itemNumber is the condition row (1 to 3) and selectindex is the index of the field chosen
    ''' for it; both values are used only to build control names, choose the operator list and
    ''' choose which inputs to show.
    ''' </summary>
    Private Sub setCustomerItems(ByVal itemNumber As Integer, ByVal selectindex As Integer)

        Try

            Dim cmb_Common As ComboBox

            Dim point As Point = New Point()

            ' Rows are 20 pixels apart, so topDef is 0, 20 or 40 for rows 1, 2 and 3; any other
            ' itemNumber leaves it at 0 and places controls on the first row's line.
            Dim topDef As Integer

            If itemNumber = 1 Then
                topDef = 0
            ElseIf itemNumber = 2 Then
                topDef = 20
            ElseIf itemNumber = 3 Then
                topDef = 40
            End If

            cmb_Common = New ComboBox()
            ' The combo name is built from the row number, so row 2 resolves to
            ' "cmb_Common_Condition2"; if no control has that name the lookup yields Nothing and
            ' the next line throws into the Catch block.
            cmb_Common = CType(Me.grp_customer.Controls("cmb_Common_Condition" + itemNumber.ToString), ComboBox)

            ' Clearing first keeps operators from a previously chosen field from building up when
            ' the user switches fields on the same row.
            cmb_Common.Items.Clear()

            ' Fields 0, 1, 3, 4, 8, 13 and 14 take free text, so they get all eight operators:
            ' contains, does not contain, is, is not, starts with, does not start with, ends with,
            ' does not end with.
            If selectindex = 0 Or selectindex = 1 Or selectindex = 3 Or selectindex = 4 Or selectindex = 8 Or selectindex = 13 Or selectindex = 14 Then

                cmb_Common.Items.Add("を含む")
                cmb_Common.Items.Add("を含まない")
                cmb_Common.Items.Add("である")
                cmb_Common.Items.Add("でない")
                cmb_Common.Items.Add("で始まる")
                cmb_Common.Items.Add("で始まらない")
                cmb_Common.Items.Add("で終わる")
                cmb_Common.Items.Add("で終わらない")

            ElseIf selectindex = 2 Or selectindex = 5 Or selectindex = 6 Or selectindex = 7 Then

                ' Fields 2, 5, 6 and 7 are entered in several parts (see the branches below), and
                ' they get only the first five operators, ending with "starts with".
                cmb_Common.Items.Add("を含む")
                cmb_Common.Items.Add("を含まない")
                cmb_Common.Items.Add("である")
                cmb_Common.Items.Add("でない")
                cmb_Common.Items.Add("で始まる")

            ElseIf selectindex = 9 Then

                ' The date field (9) is compared by equality or as before/after the entered date.
                cmb_Common.Items.Add("である")
                cmb_Common.Items.Add("でない")
                cmb_Common.Items.Add("より前")
                cmb_Common.Items.Add("より後")

            ElseIf selectindex = 10 Or selectindex = 11 Or selectindex = 12 Or selectindex >= 16 Then

                ' Fields 10 to 12 and every field from 16 up are picked from fixed choices, so
                ' only "is" and "is not" apply; 15 is tested separately below and never reaches
                ' this branch.
                cmb_Common.Items.Add("である")
                cmb_Common.Items.Add("でない")

            ElseIf selectindex = 15 Then

                ' The amount field (15) lists "at least" and "at most" ahead of the equality
                ' operators, so "at least" becomes the default.
                cmb_Common.Items.Add("以上")
                cmb_Common.Items.Add("以下")
                cmb_Common.Items.Add("である")
                cmb_Common.Items.Add("でない")

            End If

            ' The first operator becomes the default, which needs the list above to be non-empty;
            ' a negative selectindex adds nothing, so this assignment throws and control passes to
            ' the Catch block.
            cmb_Common.SelectedIndex = 0
            ' Called for this row with False before any branch below sets Visible = True on the
            ' chosen field's inputs.
            setCommonItemVisible(itemNumber, False)

            ' 顧客ランクの共通条件の共通項目リストによって、非表示
            If selectindex = 0 Then

                ' X = 126 is the left edge shared by the first input of every field, and Y is 16 +
                ' topDef, so row 3 puts it at 56; the text is cleared so a value typed for an
                ' earlier field does not carry over.
                point.X = 126
                point.Y = 16 + topDef
                Me.grp_customer.Controls("txt_Common_name_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("txt_Common_name_" + itemNumber.ToString).Text = ""
                Me.grp_customer.Controls("txt_Common_name_" + itemNumber.ToString).Visible = True

            ElseIf selectindex = 1 Then

                point.X = 126
                point.Y = 16 + topDef
                Me.grp_customer.Controls("txt_Common_name_kana_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("txt_Common_name_kana_" + itemNumber.ToString).Text = ""
                Me.grp_customer.Controls("txt_Common_name_kana_" + itemNumber.ToString).Visible = True

            ElseIf selectindex = 2 Then

                ' The postal code is laid out as three controls on one line: the first box at 127,
                ' a separator label at 171 and the second box at 187; only the boxes are cleared,
                ' since the label keeps its own text.
                point.X = 127
                point.Y = 16 + topDef
                Me.grp_customer.Controls("txt_Common_zip_code_top_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("txt_Common_zip_code_top_" + itemNumber.ToString).Text = ""
                Me.grp_customer.Controls("txt_Common_zip_code_top_" + itemNumber.ToString).Visible = True

                point.X = 171
                point.Y = 16 + topDef
                Me.grp_customer.Controls("lbl_Common_zip_code_hihun_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("lbl_Common_zip_code_hihun_" + itemNumber.ToString).Visible = True

                point.X = 187
                point.Y = 16 + topDef
                Me.grp_customer.Controls("txt_Common_zip_code_bottom_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("txt_Common_zip_code_bottom_" + itemNumber.ToString).Text = ""
                Me.grp_customer.Controls("txt_Common_zip_code_bottom_" + itemNumber.ToString).Visible = True

            ElseIf selectindex = 3 Then

                point.X = 126
                point.Y = 16 + topDef
                Me.grp_customer.Controls("txt_Common_address1_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("txt_Common_address1_" + itemNumber.ToString).Text = ""
                Me.grp_customer.Controls("txt_Common_address1_" + itemNumber.ToString).Visible = True

            ElseIf selectindex = 4 Then

                point.X = 126
                point.Y = 16 + topDef
                Me.grp_customer.Controls("txt_Common_address2_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("txt_Common_address2_" + itemNumber.ToString).Text = ""
                Me.grp_customer.Controls("txt_Common_address2_" + itemNumber.ToString).Visible = True

            ElseIf selectindex = 5 Then

                ' The phone number uses the three-box layout that the mobile and fax branches
                ' repeat: boxes at 126, 177 and 228 with separators at 161 and 212.
                point.X = 126
                point.Y = 16 + topDef
                Me.grp_customer.Controls("txt_Common_phone_top_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("txt_Common_phone_top_" + itemNumber.ToString).Text = ""
                Me.grp_customer.Controls("txt_Common_phone_top_" + itemNumber.ToString).Visible = True

                point.X = 161
                point.Y = 16 + topDef
                Me.grp_customer.Controls("txt_Common_phone_hihun1_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("txt_Common_phone_hihun1_" + itemNumber.ToString).Visible = True

                point.X = 177
                point.Y = 16 + topDef
                Me.grp_customer.Controls("txt_Common_phone_middle_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("txt_Common_phone_middle_" + itemNumber.ToString).Text = ""
                Me.grp_customer.Controls("txt_Common_phone_middle_" + itemNumber.ToString).Visible = True

                point.X = 212
                point.Y = 16 + topDef
                Me.grp_customer.Controls("txt_Common_phone_hihun2_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("txt_Common_phone_hihun2_" + itemNumber.ToString).Visible = True

                point.X = 228
                point.Y = 16 + topDef
                Me.grp_customer.Controls("txt_Common_phone_bottom_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("txt_Common_phone_bottom_" + itemNumber.ToString).Text = ""
                Me.grp_customer.Controls("txt_Common_phone_bottom_" + itemNumber.ToString).Visible = True

            ElseIf selectindex = 6 Then

                point.X = 126
                point.Y = 16 + topDef
                Me.grp_customer.Controls("txt_Common_mobile_top_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("txt_Common_mobile_top_" + itemNumber.ToString).Text = ""
                Me.grp_customer.Controls("txt_Common_mobile_top_" + itemNumber.ToString).Visible = True

                ' The separators are labels here, so they are only moved and shown and their text
                ' is left as it is.
                point.X = 161
                point.Y = 16 + topDef
                Me.grp_customer.Controls("lbl_Common_mobile_hihun1_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("lbl_Common_mobile_hihun1_" + itemNumber.ToString).Visible = True

                point.X = 177
                point.Y = 16 + topDef
                Me.grp_customer.Controls("txt_Common_mobile_middle_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("txt_Common_mobile_middle_" + itemNumber.ToString).Text = ""
                Me.grp_customer.Controls("txt_Common_mobile_middle_" + itemNumber.ToString).Visible = True

                point.X = 212
                point.Y = 16 + topDef
                Me.grp_customer.Controls("lbl_Common_mobile_hihun2_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("lbl_Common_mobile_hihun2_" + itemNumber.ToString).Visible = True

                point.X = 228
                point.Y = 16 + topDef
                Me.grp_customer.Controls("txt_Common_mobile_bottom_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("txt_Common_mobile_bottom_" + itemNumber.ToString).Text = ""
                Me.grp_customer.Controls("txt_Common_mobile_bottom_" + itemNumber.ToString).Visible = True


            ElseIf selectindex = 7 Then

                ' The fax layout matches the mobile layout exactly, so a change to one set of
                ' column positions usually has to be copied to the other.
                point.X = 126
                point.Y = 16 + topDef
                Me.grp_customer.Controls("txt_Common_fax_top_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("txt_Common_fax_top_" + itemNumber.ToString).Text = ""
                Me.grp_customer.Controls("txt_Common_fax_top_" + itemNumber.ToString).Visible = True

                point.X = 161
                point.Y = 16 + topDef
                Me.grp_customer.Controls("lbl_Common_fax_hihun1_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("lbl_Common_fax_hihun1_" + itemNumber.ToString).Visible = True

                point.X = 177
                point.Y = 16 + topDef
                Me.grp_customer.Controls("txt_Common_fax_middle_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("txt_Common_fax_middle_" + itemNumber.ToString).Text = ""
                Me.grp_customer.Controls("txt_Common_fax_middle_" + itemNumber.ToString).Visible = True

                point.X = 212
                point.Y = 16 + topDef
                Me.grp_customer.Controls("lbl_Common_fax_hihun2_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("lbl_Common_fax_hihun2_" + itemNumber.ToString).Visible = True

                point.X = 228
                point.Y = 16 + topDef
                Me.grp_customer.Controls("txt_Common_fax_bottom_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("txt_Common_fax_bottom_" + itemNumber.ToString).Text = ""
                Me.grp_customer.Controls("txt_Common_fax_bottom_" + itemNumber.ToString).Visible = True

            ElseIf selectindex = 8 Then

                ' A mail address is split at a fixed label: the local part at 126, the label at
                ' 183 and the domain part at 203.
                point.X = 126
                point.Y = 16 + topDef
                Me.grp_customer.Controls("txt_Common_mail_top_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("txt_Common_mail_top_" + itemNumber.ToString).Text = ""
                Me.grp_customer.Controls("txt_Common_mail_top_" + itemNumber.ToString).Visible = True

                point.X = 183
                point.Y = 16 + topDef
                Me.grp_customer.Controls("lbl_Common_at_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("lbl_Common_at_" + itemNumber.ToString).Visible = True

                point.X = 203
                point.Y = 16 + topDef
                Me.grp_customer.Controls("txt_Common_mail_bottom_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("txt_Common_mail_bottom_" + itemNumber.ToString).Text = ""
                Me.grp_customer.Controls("txt_Common_mail_bottom_" + itemNumber.ToString).Visible = True

            ElseIf selectindex = 9 Then

                ' The date row defaults to today and is laid out as year, label, month, label,
                ' day, label at X 126, 176, 192, 231, 248 and 284; the year is assigned as a
                ' number and converted to text.
                point.X = 126
                point.Y = 16 + topDef
                Me.grp_customer.Controls("cmb_year_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("cmb_year_" + itemNumber.ToString).Text = Now.Year
                Me.grp_customer.Controls("cmb_year_" + itemNumber.ToString).Visible = True

                point.X = 176
                point.Y = 16 + topDef
                Me.grp_customer.Controls("lbl_year_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("lbl_year_" + itemNumber.ToString).Visible = True

                point.X = 192
                point.Y = 16 + topDef
                Me.grp_customer.Controls("cmb_month_" + itemNumber.ToString).Location = point
                ' Months below 10 get a leading zero, so March shows "03" and November shows "11",
                ' keeping the text two digits long; IIf works out both values before it picks one,
                ' which is harmless here.
                Me.grp_customer.Controls("cmb_month_" + itemNumber.ToString).Text = _
                    IIf(Now.Month < 10, "0" + Now.Month.ToString, Now.Month)
                Me.grp_customer.Controls("cmb_month_" + itemNumber.ToString).Visible = True

                point.X = 231
                point.Y = 16 + topDef
                Me.grp_customer.Controls("lbl_month_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("lbl_month_" + itemNumber.ToString).Visible = True

                point.X = 248
                point.Y = 16 + topDef
                Me.grp_customer.Controls("cmb_day_" + itemNumber.ToString).Location = point
                ' The day is padded the same way, so the 5th becomes "05".
                Me.grp_customer.Controls("cmb_day_" + itemNumber.ToString).Text = _
                      IIf(Now.Day < 10, "0" + Now.Day.ToString, Now.Day)
                Me.grp_customer.Controls("cmb_day_" + itemNumber.ToString).Visible = True

                point.X = 284
                point.Y = 16 + topDef
                Me.grp_customer.Controls("lbl_day_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("lbl_day_" + itemNumber.ToString).Visible = True

            ElseIf selectindex = 10 Then

                ' The combo is preset to "男" (male) instead of being cleared, so the row always
                ' starts with a value selected.
                point.X = 126
                point.Y = 16 + topDef
                Me.grp_customer.Controls("cmb_sex_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("cmb_sex_" + itemNumber.ToString).Text = "男"
                Me.grp_customer.Controls("cmb_sex_" + itemNumber.ToString).Visible = True

            ElseIf selectindex = 11 Then

                point.X = 126
                point.Y = 16 + topDef
                ' The kind combo is preset to "個人" (individual), the same way as the sex combo.
                Me.grp_customer.Controls("cmb_kind_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("cmb_kind_" + itemNumber.ToString).Text = "個人"
                Me.grp_customer.Controls("cmb_kind_" + itemNumber.ToString).Visible = True


            ElseIf selectindex = 12 Then

                point.X = 126
                point.Y = 16 + topDef
                ' Unlike sex and kind, the rank combo starts empty, so nothing is preselected.
                Me.grp_customer.Controls("cmb_customer_rank_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("cmb_customer_rank_" + itemNumber.ToString).Text = ""
                Me.grp_customer.Controls("cmb_customer_rank_" + itemNumber.ToString).Visible = True

            ElseIf selectindex = 13 Then

                point.X = 126
                point.Y = 16 + topDef
                Me.grp_customer.Controls("txt_salesman_name_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("txt_salesman_name_" + itemNumber.ToString).Text = ""
                Me.grp_customer.Controls("txt_salesman_name_" + itemNumber.ToString).Visible = True

            ElseIf selectindex = 14 Then

                point.X = 126
                point.Y = 16 + topDef
                Me.grp_customer.Controls("txt_recognition_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("txt_recognition_" + itemNumber.ToString).Text = ""
                Me.grp_customer.Controls("txt_recognition_" + itemNumber.ToString).Visible = True

            ElseIf selectindex = 15 Then

                point.X = 126
                point.Y = 16 + topDef
                ' The amount box is cleared; the operators set above decide how its value is
                ' compared.
                Me.grp_customer.Controls("txt_order_money_" + itemNumber.ToString).Location = point
                Me.grp_customer.Controls("txt_order_money_" + itemNumber.ToString).Text = ""
                Me.grp_customer.Controls("txt_order_money_" + itemNumber.ToString).Visible = True

            ElseIf selectindex >= 16 Then

                ' The field name comes from the row's field combo, "cmb_Common" plus the row
                ' number (for example "cmb_Common3"), which is a different control from the
                ' operator combo "cmb_Common_Condition3".
                Dim attributeName As String = Me.grp_customer.Controls( _
                                    "cmb_Common" + itemNumber.ToString).Text
                Dim indexValue As Integer

                ' The attribute's name is turned into a type index through mdl_systemSQL; only 1,
                ' 2 and 3 are handled, so any other result leaves no input visible for the row.
                indexValue = mdl_systemSQL.selectCustomerAttributeIndexByAttributeName(attributeName)
                Select Case indexValue
                    Case 1
                        '编号
                        point.X = 126
                        point.Y = 16 + topDef
                        ' Each attribute type has its own combo per row, so the type index picks
                        ' the name prefix cmb_attribute_, cmb_attribute1_ or cmb_attribute2_ with
                        ' the row number added.
                        Me.grp_customer.Controls("cmb_attribute_" + itemNumber.ToString).Location = point
                        Me.grp_customer.Controls("cmb_attribute_" + itemNumber.ToString).Text = ""
                        Me.grp_customer.Controls("cmb_attribute_" + itemNumber.ToString).Visible = True

                    Case 2
                        '单选1
                        point.X = 126
                        point.Y = 16 + topDef
                        Me.grp_customer.Controls("cmb_attribute1_" + itemNumber.ToString).Location = point
                        Me.grp_customer.Controls("cmb_attribute1_" + itemNumber.ToString).Text = ""
                        Me.grp_customer.Controls("cmb_attribute1_" + itemNumber.ToString).Visible = True

                    Case 3
                        '单选2
                        point.X = 126
                        point.Y = 16 + topDef
                        Me.grp_customer.Controls("cmb_attribute2_" + itemNumber.ToString).Location = point
                        Me.grp_customer.Controls("cmb_attribute2_" + itemNumber.ToString).Text = ""
                        Me.grp_customer.Controls("cmb_attribute2_" + itemNumber.ToString).Visible = True

                End Select

            End If

        Catch ex As Exception
            'log
            Dim outputLog As New clsLog
            ' The message and stack trace are written to the error log first, so the details are
            ' kept even though the next steps show a dialog for error code "90001" and then stop
            ' the whole application with End, which skips any later code on this form.
            outputLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)

            '弹出警告窗口
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try


    End Sub

End Class
