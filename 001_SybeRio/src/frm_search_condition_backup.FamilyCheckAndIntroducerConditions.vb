' Validates one row of family search input and builds introducer search conditions for this
' search-condition form. checkFamily finds a row's controls by name inside grp_family, checks the
' single field chosen by selectindex, and returns an error line or an empty string. The introducer
' checkbox handlers enable or disable a slot's combos and detail controls. Committed combo choices
' are passed to setIntroduceritems. setintroducerCondition appends a readable condition line to
' txt_SearchCondition and a matching SQL fragment to txt_searchSQL for each checked slot, skipping
' lines already present. Each method with a Try block sends failures to a log and an error dialog,
' then ends the application.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Partial Public Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks one field of family row itemNumber, chosen by selectindex 0 to 6 (name, kana,
    ''' relation, birthday, generation, sex, living together). It returns one message ending in
    ''' vbCrLf, or "" when the field passes or selectindex is outside 0 to 6. Controls are looked up
    ''' by prefix plus row number, so row 2 reads txt_Family_name_2 and so on inside grp_family.
    ''' </summary>
    Private Function checkFamily(ByVal itemNumber As Integer, ByVal selectindex As Integer) As String
        Dim strMsg As String
        Dim chkVar As String
        Try
            ' strMsg starts empty, so a field that passes returns "" and the caller can
            ' concatenate results from several calls.
            strMsg = ""
            If selectindex = 0 Then

                ' If no control has that name, Controls(...) returns Nothing, and reading .Text
                ' then throws into the Catch below.
                chkVar = grp_family.Controls("txt_Family_name_" & itemNumber).Text
                If chkVar = "" Then
                    strMsg = strMsg & "氏名が入力されていません。" & vbCrLf
                End If
            ElseIf selectindex = 1 Then
                chkVar = grp_family.Controls("txt_Family_name_kana_" & itemNumber).Text
                If chkVar = "" Then
                    strMsg = strMsg & "カナが入力されていません。" & vbCrLf
                End If

            ElseIf selectindex = 2 Then
                chkVar = grp_family.Controls("cmb_Family_relation_" & itemNumber).Text
                If chkVar = "" Then
                    strMsg = strMsg & "続柄が入力されていません。" & vbCrLf
                End If

            ElseIf selectindex = 3 Then
                ' Birthday rules: when all three parts are filled they must form a date that
                ' checkDate accepts, and any nonzero result counts as invalid. Partial entries are
                ' judged by the branches below according to which parts are set.
                If grp_family.Controls("cmb_Family_birthday_year_" & itemNumber).Text <> "" And grp_family.Controls("cmb_Family_birthday_month_" & itemNumber).Text <> "" And grp_family.Controls("cmb_Family_birthday_day_" & itemNumber).Text <> "" Then
                    If checkDate(grp_family.Controls("cmb_Family_birthday_year_" & itemNumber).Text, grp_family.Controls("cmb_Family_birthday_month_" & itemNumber).Text, grp_family.Controls("cmb_Family_birthday_day_" & itemNumber).Text) <> 0 Then
                        strMsg = strMsg & "生年月日が正しくありません。" & vbCrLf
                    End If


                ElseIf grp_family.Controls("cmb_Family_birthday_year_" & itemNumber).Text = "" And grp_family.Controls("cmb_Family_birthday_month_" & itemNumber).Text = "" And grp_family.Controls("cmb_Family_birthday_day_" & itemNumber).Text = "" Then
                    strMsg = strMsg & "生年月日が正しくありません。" & vbCrLf
                ElseIf grp_family.Controls("cmb_Family_birthday_year_" & itemNumber).Text <> "" And grp_family.Controls("cmb_Family_birthday_day_" & itemNumber).Text <> "" Then
                    strMsg = strMsg & "生年月日が正しくありません。" & vbCrLf
                ElseIf grp_family.Controls("cmb_Family_birthday_month_" & itemNumber).Text <> "" And grp_family.Controls("cmb_Family_birthday_day_" & itemNumber).Text <> "" Then
                    If CType(grp_family.Controls("cmb_Family_Condition" & itemNumber), ComboBox).SelectedIndex > 1 Then
                        strMsg = strMsg & "生年月日が正しくありません。" & vbCrLf
                    End If
                ElseIf grp_family.Controls("cmb_Family_birthday_year_" & itemNumber).Text = "" And grp_family.Controls("cmb_Family_birthday_day_" & itemNumber).Text = "" Then
                    If CType(grp_family.Controls("cmb_Family_Condition" & itemNumber), ComboBox).SelectedIndex > 1 Then
                        strMsg = strMsg & "生年月日が正しくありません。" & vbCrLf
                    End If
                ElseIf grp_family.Controls("cmb_Family_birthday_year_" & itemNumber).Text = "" And grp_family.Controls("cmb_Family_birthday_month_" & itemNumber).Text = "" Then
                    If CType(grp_family.Controls("cmb_Family_Condition" & itemNumber), ComboBox).SelectedIndex > 1 Then
                        strMsg = strMsg & "生年月日が正しくありません。" & vbCrLf
                    End If

                End If
            ElseIf selectindex = 4 Then
                chkVar = grp_family.Controls("cmb_Family_generation_" & itemNumber).Text
                If chkVar = "" Then
                    strMsg = strMsg & "年代が入力されていません。" & vbCrLf
                End If

            ElseIf selectindex = 5 Then
                chkVar = grp_family.Controls("cmb_Family_sex_" & itemNumber).Text
                If chkVar = "" Then
                    strMsg = strMsg & "性別が入力されていません。" & vbCrLf
                End If

            ElseIf selectindex = 6 Then
                chkVar = grp_family.Controls("cmb_Family_living_" & itemNumber).Text
                If chkVar = "" Then
                    strMsg = strMsg & "同居が入力されていません。" & vbCrLf
                End If

            End If
            ' Assigning to the function name sets the return value.
            checkFamily = strMsg
        Catch ex As Exception
            ' Any failure is logged with its stack trace and shown through message 90001. The End
            ' statement then stops the whole application, so a caller never receives a return
            ' value after an error.
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Function
#Region "サブフォーム固有コントロールイベント"
#Region "紹介者関連イベント"
    ''' <summary>
    ''' 紹介者チェックボックス変更処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chk_introducer1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_introducer1.CheckedChanged
        ' The introducer combo and its condition combo follow the checkbox. The slot's detail
        ' controls follow through setIntroducerItemEnable.
        cmb_introducer1.Enabled = chk_introducer1.Checked
        cmb_introducer_Condition1.Enabled = chk_introducer1.Checked
        setIntroducerItemEnable(1, chk_introducer1.Checked)
    End Sub
    ''' <summary>
    ''' 紹介者チェックボックス変更処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chk_introducer2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_introducer2.CheckedChanged
        ' Same pattern as slot 1, using slot number 2 for the detail controls.
        cmb_introducer2.Enabled = chk_introducer2.Checked
        cmb_introducer_Condition2.Enabled = chk_introducer2.Checked
        setIntroducerItemEnable(2, chk_introducer2.Checked)
    End Sub
    ''' <summary>
    ''' 紹介者1確定後イベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmb_introducer1_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_introducer1.SelectionChangeCommitted
        ' SelectionChangeCommitted fires only when the user commits a choice, not when code sets
        ' SelectedIndex. Filling or resetting the combo in code therefore does not call
        ' setIntroduceritems.
        setIntroduceritems(1, cmb_introducer1.SelectedIndex)
    End Sub
    ''' <summary>
    ''' 紹介者2確定後イベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmb_introducer2_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_introducer2.SelectionChangeCommitted
        ' Slot 2 counterpart; the slot number tells setIntroduceritems which set of controls to
        ' use.
        setIntroduceritems(2, cmb_introducer2.SelectedIndex)
    End Sub
    ''' <summary>
    ''' 紹介者項目の表示・非表示設定
    ''' </summary>
    ''' <param name="itemNumber">コントロール番号</param>
    ''' <param name="value">表示・非表示</param>
    ''' <remarks></remarks>
    Private Sub setIntroducerItemVisible(ByVal itemNumber As Integer, ByVal value As Boolean)
        Try
            ' Controls are changed one at a time. If a name is missing, the exception reaches the
            ' Catch with the earlier controls already changed.
            grp_introducer.Controls("txt_intr_customer_cd_" & itemNumber).Visible = value
            grp_introducer.Controls("txt_intr_name_" & itemNumber).Visible = value
            grp_introducer.Controls("txt_intr_name_kana_" & itemNumber).Visible = value
            grp_introducer.Controls("txt_intr_zip_top_" & itemNumber).Visible = value
            grp_introducer.Controls("lbl_intr_zip_hihun_" & itemNumber).Visible = value
            grp_introducer.Controls("txt_intr_zip_bottom_" & itemNumber).Visible = value
            grp_introducer.Controls("txt_intr_address1_" & itemNumber).Visible = value
            grp_introducer.Controls("txt_intr_address2_" & itemNumber).Visible = value
            grp_introducer.Controls("txt_intr_phone_top_" & itemNumber).Visible = value
            grp_introducer.Controls("lbl_intr_phone_hihun1_" & itemNumber).Visible = value
            grp_introducer.Controls("txt_intr_phone_middle_" & itemNumber).Visible = value
            grp_introducer.Controls("lbl_intr_phone_hihun2_" & itemNumber).Visible = value
            grp_introducer.Controls("txt_intr_phone_bottom_" & itemNumber).Visible = value
            grp_introducer.Controls("txt_intr_mobile_top_" & itemNumber).Visible = value
            grp_introducer.Controls("lbl_intr_mobile_hihun1_" & itemNumber).Visible = value
            grp_introducer.Controls("txt_intr_mobile_middle_" & itemNumber).Visible = value
            grp_introducer.Controls("lbl_intr_mobile_hihun2_" & itemNumber).Visible = value
            grp_introducer.Controls("txt_intr_mobile_bottom_" & itemNumber).Visible = value
            grp_introducer.Controls("txt_intr_fax_top_" & itemNumber).Visible = value
            grp_introducer.Controls("lbl_intr_fax_hihun1_" & itemNumber).Visible = value
            grp_introducer.Controls("txt_intr_fax_middle_" & itemNumber).Visible = value
            grp_introducer.Controls("lbl_intr_fax_hihun2_" & itemNumber).Visible = value
            grp_introducer.Controls("txt_intr_fax_bottom_" & itemNumber).Visible = value

        Catch ex As Exception
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
    ''' <summary>
    ''' 紹介者項目の有効・無効設定
    ''' </summary>
    ''' <param name="itemNumber">コントロール番号</param>
    ''' <param name="value">有効・無効</param>
    ''' <remarks></remarks>
    Private Sub setIntroducerItemEnable(ByVal itemNumber As Integer, ByVal value As Boolean)
        Try

            ' A missing control here also leads to the log, the dialog and End.
            grp_introducer.Controls("txt_intr_customer_cd_" & itemNumber).Enabled = value
            grp_introducer.Controls("txt_intr_name_" & itemNumber).Enabled = value
            grp_introducer.Controls("txt_intr_name_kana_" & itemNumber).Enabled = value
            grp_introducer.Controls("txt_intr_zip_top_" & itemNumber).Enabled = value
            grp_introducer.Controls("lbl_intr_zip_hihun_" & itemNumber).Enabled = value
            grp_introducer.Controls("txt_intr_zip_bottom_" & itemNumber).Enabled = value
            grp_introducer.Controls("txt_intr_address1_" & itemNumber).Enabled = value
            grp_introducer.Controls("txt_intr_address2_" & itemNumber).Enabled = value
            grp_introducer.Controls("txt_intr_phone_top_" & itemNumber).Enabled = value
            grp_introducer.Controls("lbl_intr_phone_hihun1_" & itemNumber).Enabled = value
            grp_introducer.Controls("txt_intr_phone_middle_" & itemNumber).Enabled = value
            grp_introducer.Controls("lbl_intr_phone_hihun2_" & itemNumber).Enabled = value
            grp_introducer.Controls("txt_intr_phone_bottom_" & itemNumber).Enabled = value
            grp_introducer.Controls("txt_intr_mobile_top_" & itemNumber).Enabled = value
            grp_introducer.Controls("lbl_intr_mobile_hihun1_" & itemNumber).Enabled = value
            grp_introducer.Controls("txt_intr_mobile_middle_" & itemNumber).Enabled = value
            grp_introducer.Controls("lbl_intr_mobile_hihun2_" & itemNumber).Enabled = value
            grp_introducer.Controls("txt_intr_mobile_bottom_" & itemNumber).Enabled = value
            grp_introducer.Controls("txt_intr_fax_top_" & itemNumber).Enabled = value
            grp_introducer.Controls("lbl_intr_fax_hihun1_" & itemNumber).Enabled = value
            grp_introducer.Controls("txt_intr_fax_middle_" & itemNumber).Enabled = value
            grp_introducer.Controls("lbl_intr_fax_hihun2_" & itemNumber).Enabled = value
            grp_introducer.Controls("txt_intr_fax_bottom_" & itemNumber).Enabled = value

        Catch ex As Exception
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
    ''' <summary>
    ''' 紹介者の検索条件文字列
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub setintroducerCondition()
        Try

            ' Both slots reuse these two strings: strintrflg1 goes inside the display line and
            ' strintrflg2 becomes the SQL line.
            Dim strintrflg1 As String = ""
            Dim strintrflg2 As String = ""
            Dim strSearch As String = ""

            If chk_introducer1.Checked = True Then
                '紹介者検索条件生成
                setintroducerCond(1, cmb_introducer1.SelectedIndex, cmb_introducer_Condition1.SelectedIndex, strintrflg1, strintrflg2)
                ' The line has the shape 紹介者情報： + field text + strintrflg1 + condition text +
                ' CRLF, and it is also the key for the duplicate check below.
                strSearch = "紹介者情報：" & cmb_introducer1.Text & strintrflg1 & cmb_introducer_Condition1.Text & vbCrLf
                '文字がない場合
                If InStr(txt_SearchCondition.Text, strSearch) = 0 Then
                    txt_SearchCondition.Text = txt_SearchCondition.Text & strSearch
                    txt_searchSQL.Text = txt_searchSQL.Text & strintrflg2 & vbCrLf
                End If
            End If

            ' Slot 2 is handled independently, so checking both slots can append up to two lines
            ' to each box.
            If chk_introducer2.Checked = True Then
                '紹介者検索条件生成
                setintroducerCond(2, cmb_introducer2.SelectedIndex, cmb_introducer_Condition2.SelectedIndex, strintrflg1, strintrflg2)
                strSearch = "紹介者情報：" & cmb_introducer2.Text & strintrflg1 & cmb_introducer_Condition2.Text & vbCrLf
                '文字がない場合
                If InStr(txt_SearchCondition.Text, strSearch) = 0 Then
                    ' Appends the same text that strSearch already holds, built again from the
                    ' slot 2 combos.
                    txt_SearchCondition.Text = txt_SearchCondition.Text & "紹介者情報：" & cmb_introducer2.Text & strintrflg1 & cmb_introducer_Condition2.Text & vbCrLf
                    txt_searchSQL.Text = txt_searchSQL.Text & strintrflg2 & vbCrLf
                End If
            End If


        Catch ex As Exception
            ' Errors take the same path as elsewhere: log, dialog 90001, then End.
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
#End Region
#End Region

End Class
