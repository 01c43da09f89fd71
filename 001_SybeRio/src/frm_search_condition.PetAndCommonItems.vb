' Adds customer search conditions to the form, as a readable line in txt_SearchCondition and a
' matching SQL fragment in txt_searchSQL, and shows, hides, enables or disables the customer input
' controls. setPetCondition and setCommonCondition read the selected combo entries, let the
' setPetCond, setCommonCond and setCommonCondRange helpers build the fragments, and append both
' only when the readable line is not already present. That keeps the two text boxes growing in
' step, one line each. The two control helpers find controls by name inside grp_customer. Any
' exception is logged, shown in a dialog and then ends the application through End.
Partial Public Class frm_search_condition
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ペット条件設定
    ''' </summary>
    ''' <param name="search_condition_no">フォーカスがあたった条件欄No</param>
    Private Sub setPetCondition(ByVal search_condition_no As Integer)

        ' Holds the text inserted between the bracketed item name and the condition text; only
        ' area 1 puts it into the displayed line.
        Dim sub_condition_pet As String
        ' Holds the SQL fragment that goes to txt_searchSQL on its own line.
        Dim sub_searchSQL As String
        Dim pet_condition As String

        Try
            sub_condition_pet = ""
            sub_searchSQL = ""
            pet_condition = ""

            ' Area 1 takes both the pet item and its condition from combo selections.
            If search_condition_no = 1 Then

                ' The last two arguments are the variables the lines below read as the display
                ' insert and the SQL fragment.
                Call setPetCond(1, cmb_pet1.SelectedIndex, cmb_Pet_Condition1.SelectedIndex, sub_condition_pet, sub_searchSQL)

                pet_condition = "ペット情報：【" & cmb_pet1.Text & "】" & sub_condition_pet & cmb_Pet_Condition1.Text & ControlChars.CrLf

                ' InStr returns 0 when the exact, case-sensitive line is absent; if the same line
                ' was added before, neither box changes, so each display line keeps its SQL line.
                If InStr(txt_SearchCondition.Text, pet_condition, CompareMethod.Binary) = 0 Then
                    txt_SearchCondition.Text = txt_SearchCondition.Text & pet_condition
                    txt_searchSQL.Text = txt_searchSQL.Text & sub_searchSQL & ControlChars.CrLf
                End If
            End If

            If search_condition_no = 2 Then

                ' Area 2 passes 0 as the pet item index, and its display line takes the item name
                ' from lbl_pet_cond instead of a combo.
                Call setPetCond(2, 0, cmb_Pet_Condition2.SelectedIndex, sub_condition_pet, sub_searchSQL)

                pet_condition = "ペット情報：【" & lbl_pet_cond.Text & "】" & cmb_Pet_Condition2.Text & ControlChars.CrLf

                If InStr(txt_SearchCondition.Text, pet_condition, CompareMethod.Binary) = 0 Then
                    txt_SearchCondition.Text = txt_SearchCondition.Text & pet_condition
                    txt_searchSQL.Text = txt_searchSQL.Text & sub_searchSQL & ControlChars.CrLf
                End If
            End If

        Catch ex As Exception
            ' The error path writes the message and stack trace to the log and shows the "90001"
            ' error dialog; End then stops the whole program, so callers never continue after a
            ' failure here.
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & ControlChars.CrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 顧客基本情報条件
    ''' </summary>
    Private Sub setCommonCondition()
        Dim sub_condition_pet As String
        Dim sub_searchSQL As String
        Dim pet_condition As String

        Try
            sub_condition_pet = ""
            sub_searchSQL = ""
            pet_condition = ""

            ' With the checkbox cleared, nothing is added and both text boxes keep their contents.
            If chk_Common1.Checked = True Then

                ' Indexes 9 and 15 go through the range helper, and their display line shows a
                ' text box value instead of the condition combo text; every other index uses
                ' setCommonCond with the condition combo.
                Select Case cmb_Common1.SelectedIndex
                    Case 9
                        Call setCommonCondRange(cmb_Common1.SelectedIndex, sub_condition_pet, sub_searchSQL)

                        pet_condition = "顧客基本情報：【" & cmb_Common1.Text & "】" & txt_Common_birthday_1.Text & ControlChars.CrLf

                    Case 15
                        Call setCommonCondRange(cmb_Common1.SelectedIndex, sub_condition_pet, sub_searchSQL)

                        pet_condition = "顧客基本情報：【" & cmb_Common1.Text & "】" & txt_Common_order_money_1.Text & ControlChars.CrLf
                    Case Else
                        Call setCommonCond(1, cmb_Common1.SelectedIndex, cmb_Common_Condition1.SelectedIndex, sub_condition_pet, sub_searchSQL)

                        pet_condition = "顧客基本情報：【" & cmb_Common1.Text & "】" & sub_condition_pet & cmb_Common_Condition1.Text & ControlChars.CrLf
                End Select

                ' Same duplicate check as the pet conditions: an identical display line already
                ' present means the SQL fragment is skipped as well.
                If InStr(txt_SearchCondition.Text, pet_condition, CompareMethod.Binary) = 0 Then
                    txt_SearchCondition.Text = txt_SearchCondition.Text & pet_condition
                    txt_searchSQL.Text = txt_searchSQL.Text & sub_searchSQL & ControlChars.CrLf
                End If
            End If

        Catch ex As Exception
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & ControlChars.CrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 共通コンポーネント表示制御
    ''' </summary>
    ''' <param name="itemNumber">エリアNo</param>
    ''' <param name="value">成否</param>
    Private Sub setCommonItemVisible(ByVal itemNumber As Integer, ByVal value As Boolean)

        Try
            ' Only area 1 is handled; any larger number returns at once and leaves every control
            ' as it was.
            If itemNumber > 1 Then
                Exit Sub
            End If

            ' Each control is looked up by name among grp_customer's direct children; a name with
            ' no match yields Nothing, and setting Visible on it throws, which ends the program
            ' through the catch block.
            grp_customer.Controls("txt_Common_name_" & itemNumber).Visible = value
            grp_customer.Controls("txt_Common_name_kana_" & itemNumber).Visible = value
            grp_customer.Controls("txt_Common_zip_code_top_" & itemNumber).Visible = value
            grp_customer.Controls("txt_Common_address1_" & itemNumber).Visible = value
            grp_customer.Controls("txt_Common_address2_" & itemNumber).Visible = value
            grp_customer.Controls("txt_Common_phone_top_" & itemNumber).Visible = value
            grp_customer.Controls("txt_Common_mobile_top_" & itemNumber).Visible = value
            grp_customer.Controls("txt_Common_fax_top_" & itemNumber).Visible = value
            grp_customer.Controls("txt_Common_mail_top_" & itemNumber).Visible = value

            grp_customer.Controls("cmb_year_" & itemNumber).Visible = value
            grp_customer.Controls("lbl_year_" & itemNumber).Visible = value
            grp_customer.Controls("cmb_month_" & itemNumber).Visible = value
            grp_customer.Controls("lbl_month_" & itemNumber).Visible = value
            grp_customer.Controls("cmb_day_" & itemNumber).Visible = value
            grp_customer.Controls("lbl_day_" & itemNumber).Visible = value

            grp_customer.Controls("cmb_sex_" & itemNumber).Visible = value
            grp_customer.Controls("cmb_kind_" & itemNumber).Visible = value
            grp_customer.Controls("cmb_customer_rank_" & itemNumber).Visible = value
            grp_customer.Controls("cmb_attribute_" & itemNumber).Visible = value
            grp_customer.Controls("cmb_attribute1_" & itemNumber).Visible = value
            grp_customer.Controls("cmb_attribute2_" & itemNumber).Visible = value
            grp_customer.Controls("txt_salesman_name_" & itemNumber).Visible = value
            grp_customer.Controls("txt_recognition_" & itemNumber).Visible = value
            grp_customer.Controls("txt_order_money_" & itemNumber).Visible = value

            ' These two controls are shown or hidden along with the rest, so the values that
            ' setCommonCondition reads for indexes 9 and 15 follow the same visibility.
            grp_customer.Controls("txt_common_birthday_" & itemNumber).Visible = value
            grp_customer.Controls("txt_Common_order_money_" & itemNumber).Visible = value

            If itemNumber = 1 Then
                grp_customer.Controls("btn_common_" & itemNumber).Visible = value
            End If

        Catch ex As Exception
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & ControlChars.CrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' 共通コンポーネント入力制御
    ''' </summary>
    ''' <param name="itemNumber">エリアNo</param>
    ''' <param name="value">成否</param>
    Private Sub setCommonItemEnable(ByVal itemNumber As Integer, ByVal value As Boolean)

        Try
            ' Matches setCommonItemVisible: only area 1 is acted on.
            If itemNumber > 1 Then
                Exit Sub
            End If

            ' Covers a narrower set than setCommonItemVisible, which also handles
            ' txt_common_birthday_, txt_order_money_ and the button, so a control added to one
            ' list is not added to the other.
            grp_customer.Controls("txt_Common_name_" & itemNumber).Enabled = value
            grp_customer.Controls("txt_Common_name_kana_" & itemNumber).Enabled = value
            grp_customer.Controls("txt_Common_zip_code_top_" & itemNumber).Enabled = value
            grp_customer.Controls("txt_Common_address1_" & itemNumber).Enabled = value
            grp_customer.Controls("txt_Common_address2_" & itemNumber).Enabled = value
            grp_customer.Controls("txt_Common_phone_top_" & itemNumber).Enabled = value
            grp_customer.Controls("txt_Common_mobile_top_" & itemNumber).Enabled = value
            grp_customer.Controls("txt_Common_fax_top_" & itemNumber).Enabled = value
            grp_customer.Controls("txt_Common_mail_top_" & itemNumber).Enabled = value

            grp_customer.Controls("cmb_year_" & itemNumber).Enabled = value
            grp_customer.Controls("lbl_year_" & itemNumber).Enabled = value
            grp_customer.Controls("cmb_month_" & itemNumber).Enabled = value
            grp_customer.Controls("lbl_month_" & itemNumber).Enabled = value
            grp_customer.Controls("cmb_day_" & itemNumber).Enabled = value
            grp_customer.Controls("lbl_day_" & itemNumber).Enabled = value

            grp_customer.Controls("cmb_sex_" & itemNumber).Enabled = value
            grp_customer.Controls("cmb_kind_" & itemNumber).Enabled = value
            grp_customer.Controls("cmb_customer_rank_" & itemNumber).Enabled = value
            grp_customer.Controls("cmb_attribute_" & itemNumber).Enabled = value
            grp_customer.Controls("cmb_attribute1_" & itemNumber).Enabled = value
            grp_customer.Controls("cmb_attribute2_" & itemNumber).Enabled = value
            grp_customer.Controls("txt_salesman_name_" & itemNumber).Enabled = value
            grp_customer.Controls("txt_recognition_" & itemNumber).Enabled = value
            grp_customer.Controls("txt_Common_order_money_" & itemNumber).Enabled = value

        Catch ex As Exception
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & ControlChars.CrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

End Class
