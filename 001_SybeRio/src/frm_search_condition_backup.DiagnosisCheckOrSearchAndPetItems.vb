Option Strict On

Partial Public Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks one diagnosis row before it is used in a search and returns every problem as a line
    ''' ending in vbCrLf, or an empty string when the row is valid. The value of selectindex picks
    ''' the row's item: 0 is date, 1 is person and 2 is classification. Any other value returns an
    ''' empty string.
    ''' </summary>
    Private Function checkDiagnosis(ByVal itemNumber As Integer, ByVal selectindex As Integer) As String
        Try
            Dim error_message As String = ""
            If selectindex = 0 Then
                ' When year, month and day are all filled, checkDate must return 0 for them. The
                ' ElseIf branches below handle partly filled dates in order, so each branch can
                ' assume that the branches before it did not match.
                If (Not grp_diagnosis.Controls("cmb_diagnosis_year_" & itemNumber.ToString).Text = "") And _
                   (Not grp_diagnosis.Controls("cmb_diagnosis_month_" & itemNumber.ToString).Text = "") And _
                   (Not grp_diagnosis.Controls("cmb_diagnosis_day_" & itemNumber.ToString).Text = "") Then

                    If checkDate(grp_diagnosis.Controls("cmb_diagnosis_year_" & itemNumber.ToString).Text, _
                                 grp_diagnosis.Controls("cmb_diagnosis_month_" & itemNumber.ToString).Text, _
                                 grp_diagnosis.Controls("cmb_diagnosis_day_" & itemNumber.ToString).Text) <> 0 Then

                        error_message = error_message & "診断日が正しくありません。" & vbCrLf

                    End If

                ElseIf grp_diagnosis.Controls("cmb_diagnosis_year_" & itemNumber.ToString).Text = "" And _
                       grp_diagnosis.Controls("cmb_diagnosis_month_" & itemNumber.ToString).Text = "" And _
                       grp_diagnosis.Controls("cmb_diagnosis_day_" & itemNumber.ToString).Text = "" Then

                    ' An entirely empty date is rejected here. Without this check, getSearchType
                    ' would treat it as the year-only form with an empty value.
                    error_message = error_message & "診断日が正しくありません。" & vbCrLf
                ElseIf (Not grp_diagnosis.Controls("cmb_diagnosis_year_" & itemNumber.ToString).Text = "") And _
                        (Not grp_diagnosis.Controls("cmb_diagnosis_day_" & itemNumber.ToString).Text = "") Then

                    ' This branch is reached only with month empty, so it covers year plus day.
                    ' getSearchType has no form for that pair and returns 0, so it could never
                    ' produce a clause.
                    error_message = error_message & "診断日が正しくありません。" & vbCrLf
                ElseIf (Not grp_diagnosis.Controls("cmb_diagnosis_month_" & itemNumber.ToString).Text = "") And _
                       (Not grp_diagnosis.Controls("cmb_diagnosis_day_" & itemNumber.ToString).Text = "") Then

                    ' Month plus day is accepted only with condition index 0 or 1 (である or でない).
                    ' setDiagnosisCond builds before and after clauses only for the full date,
                    ' year-month and year forms.
                    If CType(grp_diagnosis.Controls("cmb_diagnosis_Condition" & itemNumber.ToString), ComboBox).SelectedIndex > 1 Then
                        error_message = error_message & "診断日が正しくありません。" & vbCrLf
                    End If

                ElseIf grp_diagnosis.Controls("cmb_diagnosis_year_" & itemNumber.ToString).Text = "" And _
                       grp_diagnosis.Controls("cmb_diagnosis_day_" & itemNumber.ToString).Text = "" Then

                    ' Here the date is month only. The same limit to である or でない applies, for the
                    ' same reason as month plus day.
                    If CType(grp_diagnosis.Controls("cmb_diagnosis_Condition" & itemNumber.ToString), ComboBox).SelectedIndex > 1 Then
                        error_message = error_message & "診断日が正しくありません。" & vbCrLf
                    End If

                ElseIf grp_diagnosis.Controls("cmb_diagnosis_year_" & itemNumber.ToString).Text = "" And _
                       grp_diagnosis.Controls("cmb_diagnosis_month_" & itemNumber.ToString).Text = "" Then

                    ' Here the date is day only, which again allows only である or でない. Year only and
                    ' year plus month match no branch, so they pass with any condition.
                    If CType(grp_diagnosis.Controls("cmb_diagnosis_Condition" & itemNumber.ToString), ComboBox).SelectedIndex > 1 Then
                        error_message = error_message & "診断日が正しくありません。" & vbCrLf
                    End If


                End If
            ElseIf selectindex = 1 Then

                ' The person item needs a non-empty person text.
                If grp_diagnosis.Controls("cmb_diagnosis_person_" & itemNumber.ToString).Text = "" Then
                    error_message = error_message & "診断担当者が入力されていません。" & vbCrLf
                End If
            ElseIf selectindex = 2 Then
                ' Both classification levels are checked separately, so a row missing both gets
                ' two messages.
                If grp_diagnosis.Controls("cmb_diagnosis_div1_" & itemNumber.ToString).Text = "" Then
                    error_message = error_message & "診断項目１が入力されていません。" & vbCrLf
                End If

                If grp_diagnosis.Controls("cmb_diagnosis_div2_" & itemNumber.ToString).Text = "" Then
                    error_message = error_message & "診断項目２が入力されていません。" & vbCrLf
                End If

            End If


            ' Messages are appended in check order, so the caller can join results from several
            ' rows.
            checkDiagnosis = error_message
        Catch ex As Exception
            ' Any exception is logged with its stack trace and shown as message 90001, and then
            ' End stops the whole application.
            Dim objLog As clsLog = New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        Finally
        End Try

    End Function

    ''' <summary>
    ''' Checks one pet row in the same way as checkDiagnosis. selectindex 0 needs the kind text and
    ''' 1 needs the memo text, and any other value returns an empty string.
    ''' </summary>
    Private Function checkPets(ByVal itemNumber As Integer, ByVal selectindex As Integer) As String
        Try
            Dim error_message As String = ""

            Dim inputText As String

            If selectindex = 0 Then
                ' The text box is found by name inside grp_pet. A name that does not exist gives
                ' Nothing, and reading its Text then throws into the catch block.
                inputText = grp_pet.Controls("txt_pet_kind_" & itemNumber.ToString).Text

                If inputText = "" Then
                    error_message = error_message & "種類が入力されていません。" & vbCrLf
                End If
            ElseIf selectindex = 1 Then
                inputText = grp_pet.Controls("txt_pet_memo_" & itemNumber.ToString).Text

                If inputText = "" Then
                    error_message = error_message & "メモが入力されていません。" & vbCrLf
                End If
            End If

            checkPets = error_message
        Catch ex As Exception
            Dim objLog As clsLog = New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Choosing a first-level classification reloads the row's second-level combo with the table
    ''' that clsCommonName.getWaterAppliance returns for the chosen value. This runs only on a user
    ''' choice, not when the value is set in code.
    ''' </summary>
    Private Sub cmb_diagnosis_div1_1_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_diagnosis_div1_1.SelectionChangeCommitted
        Try
            Dim obj As New clsCommonName

            ' Setting DataSource replaces every earlier item in the second combo. The first table
            ' of the returned DataSet must have NAME and SEQ columns for the two member settings
            ' below.
            cmb_diagnosis_div2_1.DataSource = obj.getWaterAppliance(CStr(cmb_diagnosis_div1_1.SelectedValue)).Tables(0)
            cmb_diagnosis_div2_1.DisplayMember = "NAME"
            cmb_diagnosis_div2_1.ValueMember = "SEQ"
        Catch ex As Exception
            Dim objLog As clsLog = New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' This does the same as row 1, for row 2.
    ''' </summary>
    Private Sub cmb_diagnosis_div1_2_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_diagnosis_div1_2.SelectionChangeCommitted
        Try
            Dim obj As New clsCommonName

            cmb_diagnosis_div2_2.DataSource = obj.getWaterAppliance(CStr(cmb_diagnosis_div1_2.SelectedValue)).Tables(0)
            cmb_diagnosis_div2_2.DisplayMember = "NAME"
            cmb_diagnosis_div2_2.ValueMember = "SEQ"
        Catch ex As Exception
            Dim objLog As clsLog = New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' This does the same as row 1, for row 3.
    ''' </summary>
    Private Sub cmb_diagnosis_div1_3_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_diagnosis_div1_3.SelectionChangeCommitted
        Try
            Dim obj As New clsCommonName

            cmb_diagnosis_div2_3.DataSource = obj.getWaterAppliance(CStr(cmb_diagnosis_div1_3.SelectedValue)).Tables(0)
            cmb_diagnosis_div2_3.DisplayMember = "NAME"
            cmb_diagnosis_div2_3.ValueMember = "SEQ"
        Catch ex As Exception
            Dim objLog As clsLog = New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' This does the same as row 1, for row 4.
    ''' </summary>
    Private Sub cmb_diagnosis_div1_4_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_diagnosis_div1_4.SelectionChangeCommitted
        Try
            Dim obj As New clsCommonName

            cmb_diagnosis_div2_4.DataSource = obj.getWaterAppliance(CStr(cmb_diagnosis_div1_4.SelectedValue)).Tables(0)
            cmb_diagnosis_div2_4.DisplayMember = "NAME"
            cmb_diagnosis_div2_4.ValueMember = "SEQ"
        Catch ex As Exception
            Dim objLog As clsLog = New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        Finally
        End Try
    End Sub



    ''' <summary>
    ''' Runs the collected conditions as one OR search on the customer search form. It rewrites the
    ''' AND clauses, fills that form's labels and grid, and then enables or disables its action
    ''' buttons by result count.
    ''' </summary>
    Private Sub btn_Search_Or_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Search_Or.Click
        Try
            ' With no readable conditions there is nothing to search, so the user is told and
            ' nothing on the main window changes.
            If txt_SearchCondition.Text = "" Then
                ErrMsgDialog("検索条件が設定されていません。")
                Exit Sub
            End If

            ' This form must be an MDI child of MainWindow, because the cast fails for any other
            ' parent.
            Dim frmMain As MainWindow = CType(Me.MdiParent, MainWindow)

            'カスタマー一発検索フォーム
            frmMain.Event_顧客の一発検索フォーム()

            '検索SQLの中に入ってるAND文がら”or”に
            Dim sql_txt_searchSQL_tmp As String

            ' Each clause in txt_searchSQL starts with " AND ". Taking out the first AND leaves a
            ' space in its place, and the remaining "AND " become "OR ".
            sql_txt_searchSQL_tmp = txt_searchSQL.Text
            sql_txt_searchSQL_tmp = sql_txt_searchSQL_tmp.Remove(sql_txt_searchSQL_tmp.IndexOf("AND "), 3)


            sql_txt_searchSQL_tmp = sql_txt_searchSQL_tmp.Replace("AND ", "OR ")
            ' The rewrite is wrapped as one AND group. For example, " AND a = '1'" then " AND b =
            ' '2'" becomes " AND (  a = '1' OR b = '2' ) ", so the group can follow other AND
            ' conditions.
            sql_txt_searchSQL_tmp = " AND ( " & sql_txt_searchSQL_tmp & " ) "

            '顧客検索種類　検索条件をリフレッシュ
            frmMain.frmCustomerSearch.refreshSearchCondition()


            '検索SQL
            frmMain.frmCustomerSearch.lbl_searchSQL.Text = sql_txt_searchSQL_tmp

            '検索条件
            frmMain.frmCustomerSearch.lbl_SearchCondition.Text = txt_SearchCondition.Text

            '条件保存ボタン
            frmMain.frmCustomerSearch.btn_condition_regist.Enabled = True

            'clear

            Call clearSearchList(frmMain)

            ' The same rewritten SQL shown in lbl_searchSQL is passed to the search, so the label
            ' and the grid always agree.
            Dim ds_search As DataSet = select_search_condition(sql_txt_searchSQL_tmp, Nothing, False)

            ' With AutoGenerateColumns off, the grid shows only its designed columns, however many
            ' columns the result has.
            frmMain.frmCustomerSearch.dg_search.AutoGenerateColumns = False
            If ds_search.Tables.Count > 0 Then
                frmMain.frmCustomerSearch.dg_search.DataSource = ds_search.Tables(0)
                frmMain.frmCustomerSearch.lbl_search_num.Text = CStr(ds_search.Tables(0).Rows.Count)
            End If

            ' The CSV, print, check, label, rank, attribute and other export buttons are usable
            ' only when at least one row was found.
            If ds_search.Tables(0).Rows.Count > 0 Then
                frmMain.frmCustomerSearch.btn_csv.Enabled = True
                frmMain.frmCustomerSearch.btn_print.Enabled = True
                frmMain.frmCustomerSearch.btn_check.Enabled = True
                frmMain.frmCustomerSearch.btn_uncheck.Enabled = True
                frmMain.frmCustomerSearch.btn_label_print.Enabled = True
                frmMain.frmCustomerSearch.btn_upd_rank.Enabled = True
                frmMain.frmCustomerSearch.btn_upd_attribute.Enabled = True
                frmMain.frmCustomerSearch.btn_intr_csv.Enabled = True
            Else
                frmMain.frmCustomerSearch.btn_csv.Enabled = False
                frmMain.frmCustomerSearch.btn_print.Enabled = False
                frmMain.frmCustomerSearch.btn_check.Enabled = False
                frmMain.frmCustomerSearch.btn_uncheck.Enabled = False
                frmMain.frmCustomerSearch.btn_label_print.Enabled = False
                frmMain.frmCustomerSearch.btn_upd_rank.Enabled = False
                frmMain.frmCustomerSearch.btn_upd_attribute.Enabled = False
                frmMain.frmCustomerSearch.btn_intr_csv.Enabled = False
            End If

            frmMain.frmCustomerInfo.search_type = 0

            ' The search string label repeats the readable conditions and adds a line saying that
            ' meeting any one of them is enough.
            frmMain.frmCustomerSearch.lbl_SearchString.Text = txt_SearchCondition.Text & vbCrLf & "いずれかの条件を満たして検索"

        Catch ex As Exception
            Dim objLog As clsLog = New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Ticking pet row 1 enables its item combo, its condition combo and both of its text inputs
    ''' together, and unticking disables them all.
    ''' </summary>
    Private Sub chk_pet1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_pet1.CheckedChanged

        cmb_pet1.Enabled = chk_pet1.Checked

        cmb_Pet_Condition1.Enabled = chk_pet1.Checked
        setPetItemEnable(1, chk_pet1.Checked)
    End Sub

    ''' <summary>
    ''' Switches Enabled on the kind and memo text boxes of one pet row, found by name suffix in
    ''' grp_pet.
    ''' </summary>
    Private Sub setPetItemEnable(ByVal itemNumber As Integer, ByVal value As Boolean)
        Try
            grp_pet.Controls("txt_pet_kind_" & itemNumber.ToString).Enabled = value
            grp_pet.Controls("txt_pet_memo_" & itemNumber.ToString).Enabled = value
        Catch ex As Exception
            Dim objLog As clsLog = New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Ticking pet row 2 enables only its condition combo. The combo is refilled with である and でない,
    ''' and the first entry is selected each time the box changes state.
    ''' </summary>
    Private Sub chk_pet2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_pet2.CheckedChanged


        cmb_Pet_Condition2.Enabled = chk_pet2.Checked

        cmb_Pet_Condition2.Items.Clear()
        cmb_Pet_Condition2.Items.Add("である")
        cmb_Pet_Condition2.Items.Add("でない")
        cmb_Pet_Condition2.SelectedIndex = 0

    End Sub


    ''' <summary>
    ''' A user choice of pet item rebuilds row 1's condition list and input, using the chosen index
    ''' (0 is kind, 1 is memo).
    ''' </summary>
    Private Sub cmb_pet1_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_pet1.SelectionChangeCommitted
        Try
            setPetItems(1, cmb_pet1.SelectedIndex)
        Catch ex As Exception
            Dim objLog As clsLog = New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Row 2 gets only である and でない. Every other row number rebuilds row 1's eight text conditions,
    ''' hides both inputs and then shows and clears the one for the chosen item.
    ''' </summary>
    Private Sub setPetItems(ByVal itemNumber As Integer, ByVal select_index As Integer)

        Try
            If itemNumber = 2 Then
                cmb_Pet_Condition2.Items.Clear()
                cmb_Pet_Condition2.Items.Add("である")
                cmb_Pet_Condition2.Items.Add("でない")
                cmb_Pet_Condition2.SelectedIndex = 0
            Else
                cmb_Pet_Condition1.Items.Clear()
                cmb_Pet_Condition1.Items.Add("を含む")
                cmb_Pet_Condition1.Items.Add("を含まない")
                cmb_Pet_Condition1.Items.Add("である")
                cmb_Pet_Condition1.Items.Add("でない")
                cmb_Pet_Condition1.Items.Add("で始まる")
                cmb_Pet_Condition1.Items.Add("で始まらない")
                cmb_Pet_Condition1.Items.Add("で終わる")
                cmb_Pet_Condition1.Items.Add("で終わらない")

                cmb_Pet_Condition1.SelectedIndex = 0

                ' Both inputs are hidden first, so only the one for the current item stays
                ' visible. An index other than 0 or 1 leaves both hidden.
                setPetItemVisible(False)

                ' Each input is moved to the same spot at (126, 17), so whichever one is shown
                ' takes the input position.
                Dim p As Point
                p.X = 126
                p.Y = 17

                If select_index = 0 Then
                    txt_pet_kind_1.Location = p
                    txt_pet_kind_1.Text = ""
                    txt_pet_kind_1.Visible = True
                ElseIf select_index = 1 Then
                    txt_pet_memo_1.Location = p
                    txt_pet_memo_1.Text = ""
                    txt_pet_memo_1.Visible = True
                End If
            End If
        Catch ex As Exception
            Dim objLog As clsLog = New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides both pet row 1 text inputs. Only row 1 is handled here.
    ''' </summary>
    Private Sub setPetItemVisible(ByVal IsVisible As Boolean)
        Try
            txt_pet_kind_1.Visible = IsVisible
            txt_pet_memo_1.Visible = IsVisible
        Catch ex As Exception
            Dim objLog As clsLog = New clsLog
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        Finally
        End Try
    End Sub


    ''' <summary>
    ''' Picks the date search form from which parts are filled, and writes the value to compare into
    ''' input_value. The forms are 6 for year/month/day, 4 for year/month, 5 for month/day, 1 for
    ''' year, 2 for month and 3 for day.
    ''' </summary>
    Private Function getSearchType(ByVal year As String, ByVal month As String, ByVal day As String, ByRef input_value As String) As Integer
        ' The order of the checks matters. All three empty also reaches the year branch, which
        ' gives form 1 with an empty value. Only year plus day without month reaches 0, and then
        ' input_value is left as it was.
        If year <> "" And month <> "" And day <> "" Then
            input_value = year & "/" & month & "/" & day
            getSearchType = 6
        ElseIf year <> "" And month <> "" Then
            input_value = year & "/" & month
            getSearchType = 4
        ElseIf month <> "" And day <> "" Then
            input_value = month & "/" & day
            getSearchType = 5
        ElseIf month = "" And day = "" Then
            input_value = year
            getSearchType = 1
        ElseIf year = "" And day = "" Then
            input_value = month
            getSearchType = 2
        ElseIf year = "" And month = "" Then
            input_value = day
            getSearchType = 3
        Else
            getSearchType = 0
        End If
    End Function

End Class
