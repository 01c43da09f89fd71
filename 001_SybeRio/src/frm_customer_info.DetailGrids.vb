' Handles the buttons in the family, pet, introducer and sales history grids of the customer form,
' plus the postal code lookups and adding a new introducer. Each edit path opens a dialog, joins
' the dialog's split fields into single values, and runs the update calls on one clsSQLEX
' transaction. It commits only when every call returns exactly 1, then redraws the grid. Any other
' count rolls back, calls unLockCustomer and back_searchForm, and leaves without a refresh. Delete
' paths ask for confirmation, call a delete helper keyed by customer code and row code, refresh,
' and report.
Imports System.Data.SqlClient
Imports ActiveReports.Document
Imports ActiveReports.Export.Pdf
Imports fs = System.IO.File
Partial Public Class frm_customer_info
    Inherits System.Windows.Forms.Form

#Region "家族情報部分"
    ''' <summary>
    ''' 家族グリッドのボタン押下時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dg_family_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_family.CellContentClick
        ' Both branches share this Try. Any exception is logged and shown, and then End stops the
        ' whole application instead of returning to the form.
        Try

            '---------------------------------------------------------------------------
            '   更新処理
            '---------------------------------------------------------------------------
            If dg_family.Columns(e.ColumnIndex).Name = "col_family_edit" And e.RowIndex >= 0 Then
                ' Despite its name, this holds the row's family code. It is the key for both
                ' updateFamily and updateJobInfo, and it decides whether any database update runs
                ' at all.
                Dim del_selected_name As String

                '家族情報登録画面
                Dim frm_cf As New frm_customer_family

                ' Built from the year, month and day combo texts joined with "/". If the combos
                ' are blank, the value is "//" rather than an empty string.
                Dim selected_birthday As String
                ' Holds a year, or 0, chosen from the generation combo index by the branches
                ' below.
                Dim selected_generation As Integer
                ' Built like the birthday, from the three input-date combos joined with "/".
                Dim selected_input As String
                ' Maps the living combo index to a stored code: index 0 becomes 99, and every
                ' later index is shifted down by one.
                Dim selected_living As Integer

                '選択行の家族コードを取得
                del_selected_name = dg_family.Rows(e.RowIndex).Cells("col_family_cd").Value

                '顧客コード、家族コードを設定
                frm_cf.customer_cd = Me.txt_customer_cd.Text
                ' Same cell as del_selected_name. The dialog needs customer_cd and family_cd set
                ' before ShowDialog so it can load the record being edited.
                frm_cf.family_cd = dg_family.Rows(e.RowIndex).Cells("col_family_cd").Value

                '家族情報画面表示、OK押下を判定し、情報更新
                If frm_cf.ShowDialog = Windows.Forms.DialogResult.OK Then

                    '生年月日の設定
                    selected_birthday = frm_cf.cmb_birthday_year.Text & "/" & frm_cf.cmb_birthday_month.Text & "/" & frm_cf.cmb_birthday_day.Text

                    '世代の設定
                    If frm_cf.cmb_generation.SelectedIndex = 0 Then
                        ' The first generation entry is stored as 0, not as a year.
                        selected_generation = 0
                    ElseIf frm_cf.cmb_generation.SelectedIndex = 1 Then
                        ' The second entry is stored as the current year minus 1.
                        selected_generation = CInt(Today.ToString("yyyy")) - 1
                    Else
                        ' From index 2 onward, each step is five more years back. Index 2 gives
                        ' the current year minus 5, index 3 minus 10, and index 4 minus 15.
                        selected_generation = CInt(Today.ToString("yyyy")) - ((frm_cf.cmb_generation.SelectedIndex - 1) * 5)
                    End If

                    '入社年の設定
                    selected_input = frm_cf.cmb_input_year.Text & "/" & frm_cf.cmb_input_month.Text & "/" & frm_cf.cmb_input_day.Text

                    '同居有無の設定
                    If frm_cf.cmb_living.SelectedIndex = 0 Then
                        ' The first living entry is stored as the special value 99.
                        selected_living = 99
                    Else
                        ' Later entries shift down by one: index 1 gives 0 and index 2 gives 1.
                        selected_living = frm_cf.cmb_living.SelectedIndex - 1
                    End If

                    ' One clsSQLEX object carries the transaction. It is handed to both
                    ' updateFamily and updateJobInfo, so they commit or roll back together.
                    Dim sql As New clsSQLEX
                    Dim count As Integer

                    ' The update runs only when the row had a family code. With an empty code, no
                    ' transaction starts, but the grid is still refreshed below.
                    If del_selected_name <> "" Then

                        ' BeginTransaction must come before the update calls that take sql, or
                        ' they would not be part of the commit or rollback.
                        Call sql.BeginTransaction()

                        ' The return value is treated as an affected-row count. Only exactly 1
                        ' moves on to the job update; 0 or more than 1 takes the rollback path.
                        count = updateFamily(sql, _
                                Me.txt_customer_cd.Text, _
                                del_selected_name, _
                                frm_cf.txt_name.Text, _
                                frm_cf.txt_name_kana.Text, _
                                frm_cf.cmb_relation.Text, _
                                selected_birthday, _
                                selected_generation, _
                                selected_input, _
                                frm_cf.cmb_sex.Text, _
                                selected_living, _
                                frm_cf.txt_family_memo.Text)

                        ' The job phone, direct line and fax are each three boxes joined with "-",
                        ' and the mail is two boxes joined with "@". Blank inputs therefore reach
                        ' updateJobInfo as "--" or "@".
                        If count = 1 Then
                            '職業情報も更新する
                            count = updateJobInfo( _
                                                   sql, _
                                                   txt_customer_cd.Text, _
                                                   del_selected_name, _
                                                   frm_cf.cmb_job.Text, _
                                                   frm_cf.txt_corp_name.Text, _
                                                   frm_cf.txt_section.Text, _
                                                   frm_cf.txt_post.Text, _
                                                   frm_cf.txt_job_zip_top.Text & "-" & frm_cf.txt_job_zip_bottom.Text, _
                                                   frm_cf.txt_job_address.Text, _
                                                   frm_cf.txt_job_address2.Text, _
                                                   frm_cf.txt_job_phone_top.Text & "-" & frm_cf.txt_job_phone_middle.Text & "-" & frm_cf.txt_job_phone_bottom.Text, _
                                                   frm_cf.txt_job_direct_top.Text & "-" & frm_cf.txt_job_direct_middle.Text & "-" & frm_cf.txt_job_direct_bottom.Text, _
                                                   frm_cf.txt_job_fax_top.Text & "-" & frm_cf.txt_job_fax_middle.Text & "-" & frm_cf.txt_job_fax_bottom.Text, _
                                                   frm_cf.txt_job_mail_top.Text & "@" & frm_cf.txt_job_mail_bottom.Text, _
                                                   frm_cf.txt_job_memo.Text)

                            ' Both updates must report exactly one row before the commit.
                            If count = 1 Then
                                ' The commit makes the family and job changes permanent together.
                                ' Only after this does the code reach refresh_family.
                                Call sql.CommitTransaction()
                            Else
                                ' The job update did not return 1, so the family update made
                                ' earlier in this transaction is undone too.
                                Call sql.RollbackTransaction()
                                ' unLockCustomer is called on every rollback path in this file
                                ' before back_searchForm.
                                Call unLockCustomer()
                                Call back_searchForm()
                                ' Exit Try jumps past refresh_family, so the grid is not redrawn
                                ' after a failure.
                                Exit Try
                            End If
                        Else
                            ' The family update did not return 1. The job update is never tried,
                            ' and the same rollback sequence runs.
                            Call sql.RollbackTransaction()
                            Call unLockCustomer()
                            Call back_searchForm()
                            Exit Try
                        End If

                    End If

                    ''再表示
                    Call refresh_family(Me.txt_customer_cd.Text)
                End If
                '---------------------------------------------------------------------------
                '   削除処理
                '---------------------------------------------------------------------------
            ElseIf dg_family.Columns(e.ColumnIndex).Name = "col_family_del" And e.RowIndex >= 0 Then
                ' del_name is only used in the confirmation and completion messages.
                Dim del_name As String
                ' del_cd is the key passed to both delete helpers.
                Dim del_cd As String

                '選択行の氏名を取得
                del_name = dg_family.Rows(e.RowIndex).Cells("col_family_name").Value

                ''選択行の家族コードを取得
                del_cd = dg_family.Rows(e.RowIndex).Cells("col_family_cd").Value

                '削除確認
                If MsgBox(del_name & "を削除します。よろしいですか？", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, "家族情報削除確認") = MsgBoxResult.Ok Then

                    ''家族情報を削除する
                    deleteFamily(Me.txt_customer_cd.Text, del_cd)

                    ''職業情報を削除する
                    deleteJob(Me.txt_customer_cd.Text, del_cd)

                    ''再表示
                    Call refresh_family(Me.txt_customer_cd.Text)
                    ' The completion message is shown after refresh_family, so the row is already
                    ' gone from the grid when the user reads it.
                    MsgBox(del_name & "を削除しました。", MsgBoxStyle.Information, "家族情報削除完了")
                End If
            End If
        Catch ex As Exception
            ' Each handler logs the exception message and stack trace through clsLog first, so the
            ' details are recorded before the program ends.
            Dim o_log As New clsLog
            o_log.outErrLog(ex.Message & ControlChars.NewLine & ex.StackTrace)
            ' Error code "90001" is the generic code used by every handler in this file.
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try
    End Sub

    ''' <summary>
    ''' Setting Handled to True drops every typed character, so text cannot be typed into the job
    ''' combo through the keyboard.
    ''' </summary>
    Private Sub cmb_job_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = True

    End Sub

#End Region

#Region "情報検索処理"
    ''' <summary>
    '''  郵便番号検索
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_customer_zip_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_customer_zip_search.Click
        ' The three zip handlers differ only in which zip halves and address box they pass to
        ' searchAddress.
        Try
            '郵便番号検索処理
            searchAddress(txt_zip_top.Text, txt_zip_bottom.Text, txt_address.Text)

        Catch ex As Exception
            Dim o_log As New clsLog
            o_log.outErrLog(ex.Message & ControlChars.NewLine & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try
    End Sub

    ''' <summary>
    ''' Work address lookup, using the job zip boxes.
    ''' </summary>
    Private Sub btn_job_zip_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_job_zip_search.Click
        Try
            '郵便番号検索処理
            searchAddress(txt_job_zip_top.Text, txt_job_zip_bottom.Text, txt_job_address.Text)

        Catch ex As Exception
            Dim o_log As New clsLog
            o_log.outErrLog(ex.Message & ControlChars.NewLine & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try
    End Sub

    ''' <summary>
    ''' House address lookup, using the house zip boxes.
    ''' </summary>
    Private Sub btn_house_zip_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_house_zip_search.Click
        Try
            '郵便番号検索処理
            searchAddress(txt_house_zip_top.Text, txt_house_zip_bottom.Text, txt_address_house.Text)

        Catch ex As Exception
            Dim o_log As New clsLog
            o_log.outErrLog(ex.Message & ControlChars.NewLine & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try
    End Sub
#End Region

#Region "生成画面遷移処理"
    ''' <summary>
    ''' 紹介者の新規入力
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_introducer_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_introducer_new.Click
        Try
            ' Unlike the edit path, select_introducer_cd is never set on this dialog, so it opens
            ' for a new entry.
            Dim wiz_introducer As New frm_introducer
            Dim count As Integer
            Dim sql As clsSQLEX

            If wiz_introducer.ShowDialog() = Windows.Forms.DialogResult.OK Then

                sql = New clsSQLEX
                ' strIntroducerCD starts empty. The same variable is passed first to
                ' insertIntroducer and then to insertIntroducerRelation.
                Dim strIntroducerCD As String = ""

                ' Both inserts share this transaction, so an introducer is never committed without
                ' its link to the customer.
                Call sql.BeginTransaction()

                ' The introducer's own contact fields and job fields are joined with "-" and "@"
                ' the same way as in the family update.
                count = insertIntroducer(sql, strIntroducerCD, _
                                         wiz_introducer.txt_intr_customer_cd.Text, _
                                         wiz_introducer.txt_intr_name.Text, _
                                         wiz_introducer.txt_intr_name_kana.Text, _
                                         wiz_introducer.txt_intr_zip_top.Text & "-" & wiz_introducer.txt_intr_zip_bottom.Text, _
                                         wiz_introducer.txt_intr_address1.Text, _
                                         wiz_introducer.txt_intr_address2.Text, _
                                         wiz_introducer.txt_intr_phone_top.Text & "-" & wiz_introducer.txt_intr_phone_middle.Text & "-" & wiz_introducer.txt_intr_phone_bottom.Text, _
                                         wiz_introducer.txt_intr_mobile_top.Text & "-" & wiz_introducer.txt_intr_mobile_middle.Text & "-" & wiz_introducer.txt_intr_mobile_bottom.Text, _
                                         wiz_introducer.txt_intr_fax_top.Text & "-" & wiz_introducer.txt_intr_fax_middle.Text & "-" & wiz_introducer.txt_intr_fax_bottom.Text, _
                                         wiz_introducer.txt_intr_memo.Text, _
                                         wiz_introducer.cmb_job.Text, _
                                         wiz_introducer.txt_company_name.Text, _
                                         wiz_introducer.txt_section.Text, _
                                         wiz_introducer.txt_post.Text, _
                                         wiz_introducer.txt_job_zip_top.Text & "-" & wiz_introducer.txt_job_zip_bottom.Text, _
                                         wiz_introducer.txt_job_address1.Text, _
                                         wiz_introducer.txt_job_address2.Text, _
                                         wiz_introducer.txt_job_phone_top.Text & "-" & wiz_introducer.txt_job_phone_middle.Text & "-" & wiz_introducer.txt_job_phone_bottom.Text, _
                                         wiz_introducer.txt_job_direct_top.Text & "-" & wiz_introducer.txt_job_direct_middle.Text & "-" & wiz_introducer.txt_job_direct_bottom.Text, _
                                         wiz_introducer.txt_job_fax_top.Text & "-" & wiz_introducer.txt_job_fax_middle.Text & "-" & wiz_introducer.txt_job_fax_bottom.Text, _
                                         wiz_introducer.txt_job_mail_top.Text & "@" & wiz_introducer.txt_job_mail_bottom.Text, _
                                         wiz_introducer.txt_job_memo.Text)

                If count = 1 Then
                    ' Links the new introducer to the current customer code. Like the first
                    ' insert, it must return exactly 1.
                    count = insertIntroducerRelation(sql, Me.txt_customer_cd.Text, strIntroducerCD)

                    If count = 1 Then
                        Call sql.CommitTransaction()
                        ' The introducer grid is refreshed only after a successful commit.
                        Call refresh_intorducer(Me.txt_customer_cd.Text)
                    Else
                        ' The relation insert failed, so the introducer row inserted in this
                        ' transaction is rolled back as well.
                        Call sql.RollbackTransaction()
                        Call unLockCustomer()
                        Call back_searchForm()
                        Exit Try
                    End If
                Else
                    ' The introducer insert failed, so the relation insert is never tried.
                    Call sql.RollbackTransaction()
                    Call unLockCustomer()
                    Call back_searchForm()
                    Exit Try
                End If
            End If

        Catch ex As Exception
            Dim o_log As New clsLog
            o_log.outErrLog(ex.Message & ControlChars.NewLine & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try
    End Sub
#End Region

#Region "ペット登録部分"

    ''' <summary>
    ''' ペットグリッドのボタン押下時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dg_pet_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_pet.CellContentClick
        Try
            ' This variable holds the pet code in the edit branch but the pet kind text in the
            ' delete branch.
            Dim row_selected_kind As String

            '---------------------------------------------------------------------------
            '   更新処理
            '---------------------------------------------------------------------------
            If dg_pet.Columns(e.ColumnIndex).Name = "col_pet_edit" And e.RowIndex >= 0 Then

                Dim frm_cp As New frm_customer_pet

                '選択行のペットコードを取得
                row_selected_kind = dg_pet.Rows(e.RowIndex).Cells("col_pet_cd").Value

                '顧客コード、ペットコードを設定
                frm_cp.customer_cd = Me.txt_customer_cd.Text
                ' The dialog needs both codes before ShowDialog so it can load the pet being
                ' edited.
                frm_cp.pet_cd = row_selected_kind

                '画面表示、OK押下を判定し、情報更新
                If frm_cp.ShowDialog = Windows.Forms.DialogResult.OK Then

                    Dim sql As New clsSQLEX
                    Dim count As Integer

                    ' Only one update call runs here, but it still uses a transaction so it can be
                    ' rolled back when the count is not 1.
                    Call sql.BeginTransaction()

                    ' The pet is updated by customer code and pet code. Only the kind and memo
                    ' come from the dialog.
                    count = updatePet(sql, _
                                Me.txt_customer_cd.Text, _
                                row_selected_kind, _
                                frm_cp.txt_kind.Text, _
                                frm_cp.txt_memo.Text)

                    ' Exactly one affected row is needed to commit and refresh.
                    If count = 1 Then
                        Call sql.CommitTransaction()

                        ''再表示
                        Call refresh_pet(Me.txt_customer_cd.Text)
                    Else
                        ' Same failure sequence as the other grids: roll back, unlock, return to
                        ' the search form, skip the refresh.
                        Call sql.RollbackTransaction()
                        Call unLockCustomer()
                        Call back_searchForm()
                        Exit Try
                    End If
                End If

                '---------------------------------------------------------------------------
                '   削除処理
                '---------------------------------------------------------------------------
            ElseIf dg_pet.Columns(e.ColumnIndex).Name = "col_pet_del" And e.RowIndex >= 0 Then

                '選択行の種類を取得
                row_selected_kind = dg_pet.Rows(e.RowIndex).Cells("col_pet_kind").Value

                '削除確認
                If MsgBox(row_selected_kind & "を削除します。よろしいですか？", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, "ペット情報削除確認") = MsgBoxResult.Ok Then

                    ' The kind text was only used for the confirmation message. The delete itself
                    ' needs the pet code from the hidden column.
                    Dim selected_petCD As String

                    '選択行のペットコードを取得
                    selected_petCD = dg_pet.Rows(e.RowIndex).Cells("col_pet_cd").Value

                    ' deletePet gets no clsSQLEX from this handler, so this delete runs outside
                    ' the commit and rollback pattern used for edits.
                    deletePet(Me.txt_customer_cd.Text, selected_petCD)

                    ''再表示
                    Call refresh_pet(Me.txt_customer_cd.Text)
                    ' Shown after the grid is refreshed, using the kind text as the label.
                    MsgBox(row_selected_kind & "を削除しました。", MsgBoxStyle.Information, "ペット情報削除完了")
                End If
            End If
        Catch ex As Exception
            Dim o_log As New clsLog
            o_log.outErrLog(ex.Message & ControlChars.NewLine & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try
    End Sub

#End Region

#Region "紹介者登録部分"

    ''' <summary>
    ''' 紹介者登録部分
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dg_intro_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_intro.CellContentClick
        Try

            '---------------------------------------------------------------------------
            '   更新処理
            '---------------------------------------------------------------------------
            If dg_intro.Columns(e.ColumnIndex).Name = "col_intr_edit" And e.RowIndex >= 0 Then
                Dim selected_name As String
                Dim frm_ci As frm_introducer
                Dim selected_phone As String
                Dim selected_address As String
                Dim selected_ref_code As String
                ' Holds the customer rows that match the introducer's name and phone exactly.
                Dim ds_chk As DataSet
                Dim msg_ref As String
                Dim result As MsgBoxResult
                ' Stays empty unless the user confirms the introducer is the same person as an
                ' existing customer.
                Dim ref_customer_cd As String

                '-----------------------------------------------------------------------
                '   画面選択で取得した紹介コードを取得
                '-----------------------------------------------------------------------
                selected_name = dg_intro.Rows(e.RowIndex).Cells("col_intr_name").Value
                selected_phone = dg_intro.Rows(e.RowIndex).Cells("col_intr_phone").Value
                selected_address = dg_intro.Rows(e.RowIndex).Cells("col_intr_address").Value
                ' An empty reference code means the introducer is not yet linked to a customer
                ' record. Only then is the duplicate check run.
                selected_ref_code = dg_intro.Rows(e.RowIndex).Cells("col_ref_code").Value
                ' Reset here so the No path, or the no-match path, leaves it empty.
                ref_customer_cd = ""

                '-----------------------------------------------------------------------
                '   紹介者が既に顧客に登録されていないか確認
                '-----------------------------------------------------------------------
                If selected_ref_code = "" Then

                    '-------------------------------------------------------------------
                    '   入力された紹介者名,電話番号が、既に顧客に登録されていないか確認
                    '-------------------------------------------------------------------
                    ds_chk = checkCustomer(selected_name, selected_phone)

                    ' Any match triggers the prompt, but only the first row is shown and used,
                    ' even if several customers share the name and phone.
                    If ds_chk.Tables(0).Rows.Count > 0 Then
                        msg_ref = "この紹介者は、すでに顧客として登録されています。" & ControlChars.NewLine & ControlChars.NewLine
                        msg_ref += "氏名：" & ds_chk.Tables(0).Rows(0).Item("NAME") & ControlChars.NewLine
                        msg_ref += "電話番号1：" & ds_chk.Tables(0).Rows(0).Item("PHONE") & ControlChars.NewLine
                        ' ADDRESS is the alias that checkCustomer builds by joining ADDRESS1 and
                        ' ADDRESS2.
                        msg_ref += "住所：" & ds_chk.Tables(0).Rows(0).Item("ADDRESS") & ControlChars.NewLine & ControlChars.NewLine
                        msg_ref += "同一人物の場合は、[はい]をクリックしてください。" & ControlChars.NewLine
                        msg_ref += "※[はい]をクリックすると、紹介者情報は、顧客情報に登録した情報で上書きされます。" & ControlChars.NewLine
                        msg_ref += "同一人物でない場合は、[いいえ]をクリックし、紹介者情報、あるいは顧客情報を修正してください。" & ControlChars.NewLine

                        ' vbOKCancel (1) plus vbAbortRetryIgnore (2) adds up to 3, the value for
                        ' YesNoCancel. So the box shows Yes, No and Cancel, which match the three
                        ' checks below.
                        result = MsgBox(msg_ref, vbOKCancel + vbAbortRetryIgnore + MsgBoxStyle.Exclamation, "紹介者登録確認")

                        If result = MsgBoxResult.Cancel Then
                            ' Cancel leaves the handler before the introducer dialog opens, so
                            ' nothing is edited.
                            Exit Sub
                        ElseIf result = MsgBoxResult.Yes Then
                            ' Yes takes the matching customer's code and passes it to the dialog
                            ' below.
                            ref_customer_cd = ds_chk.Tables(0).Rows(0).Item("CUSTOMER_CD")
                        ElseIf result = MsgBoxResult.No Then
                            ' No leaves the code empty, so the dialog opens without a customer
                            ' link.
                            ref_customer_cd = ""
                        End If
                    End If
                End If

                '紹介者情報登録画面
                frm_ci = New frm_introducer

                '選択行の紹介コードを取得
                frm_ci.select_introducer_cd = dg_intro.Rows(e.RowIndex).Cells("col_introducer_cd").Value

                If ref_customer_cd <> "" Then
                    ' select_ref_customer_cd is set only after a Yes answer. Otherwise the
                    ' dialog's own default is kept.
                    frm_ci.select_ref_customer_cd = ref_customer_cd
                End If

                '紹介情報画面表示、OK押下を判定し、情報更新
                If frm_ci.ShowDialog = Windows.Forms.DialogResult.OK Then

                    Dim sql As New clsSQLEX
                    Dim count As Integer

                    Call sql.BeginTransaction()

                    ' The key is frm_ci.select_introducer_cd, the row's col_introducer_cd set
                    ' before the dialog opened. The customer link comes from the dialog's
                    ' txt_intr_customer_cd box.
                    count = updateIntroducer(sql, _
                                frm_ci.select_introducer_cd, _
                                frm_ci.txt_intr_customer_cd.Text, _
                                frm_ci.txt_intr_name.Text, _
                                frm_ci.txt_intr_name_kana.Text, _
                                frm_ci.txt_intr_zip_top.Text & "-" & frm_ci.txt_intr_zip_bottom.Text, _
                                frm_ci.txt_intr_address1.Text, _
                                frm_ci.txt_intr_address2.Text, _
                                frm_ci.txt_intr_phone_top.Text & "-" & frm_ci.txt_intr_phone_middle.Text & "-" & frm_ci.txt_intr_phone_bottom.Text, _
                                frm_ci.txt_intr_mobile_top.Text & "-" & frm_ci.txt_intr_mobile_middle.Text & "-" & frm_ci.txt_intr_mobile_bottom.Text, _
                                frm_ci.txt_intr_fax_top.Text & "-" & frm_ci.txt_intr_fax_middle.Text & "-" & frm_ci.txt_intr_fax_bottom.Text, _
                                frm_ci.txt_intr_memo.Text, _
                                frm_ci.cmb_job.Text, _
                                frm_ci.txt_company_name.Text, _
                                frm_ci.txt_section.Text, _
                                frm_ci.txt_post.Text, _
                                frm_ci.txt_job_zip_top.Text & "-" & frm_ci.txt_job_zip_bottom.Text, _
                                frm_ci.txt_job_address1.Text, _
                                frm_ci.txt_job_address2.Text, _
                                frm_ci.txt_job_phone_top.Text & "-" & frm_ci.txt_job_phone_middle.Text & "-" & frm_ci.txt_job_phone_bottom.Text, _
                                frm_ci.txt_job_direct_top.Text & "-" & frm_ci.txt_job_direct_middle.Text & "-" & frm_ci.txt_job_direct_bottom.Text, _
                                frm_ci.txt_job_fax_top.Text & "-" & frm_ci.txt_job_fax_middle.Text & "-" & frm_ci.txt_job_fax_bottom.Text, _
                                frm_ci.txt_job_mail_top.Text & "@" & frm_ci.txt_job_mail_bottom.Text, _
                                frm_ci.txt_job_memo.Text)

                    ' Exactly one updated row is needed to commit and redraw the introducer grid.
                    If count = 1 Then
                        Call sql.CommitTransaction()

                        ''再表示
                        Call refresh_intorducer(Me.txt_customer_cd.Text)
                    Else
                        ' The introducer update failed, so it is rolled back and the form returns
                        ' to the search form.
                        Call sql.RollbackTransaction()
                        Call unLockCustomer()
                        Call back_searchForm()
                        Exit Try
                    End If
                End If
                '---------------------------------------------------------------------------
                '   削除処理
                '---------------------------------------------------------------------------
            ElseIf dg_intro.Columns(e.ColumnIndex).Name = "col_intr_del" And e.RowIndex >= 0 Then
                Dim selected_name As String
                Dim selected_introducerCD As String

                '選択行の紹介者を取得
                selected_name = dg_intro.Rows(e.RowIndex).Cells("col_intr_name").Value

                '削除確認
                If MsgBox(selected_name & "を削除します。よろしいですか？", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, "紹介者情報削除確認") = MsgBoxResult.Ok Then

                    ''選択行の紹介者コードを取得
                    selected_introducerCD = dg_intro.Rows(e.RowIndex).Cells("col_introducer_cd").Value

                    ' deleteIntroducer gets the current customer code and the introducer code, and
                    ' is given no clsSQLEX from this handler.
                    deleteIntroducer(Me.txt_customer_cd.Text, selected_introducerCD)

                    ''再表示
                    Call refresh_intorducer(Me.txt_customer_cd.Text)
                    ' Shown after the refresh, using the name taken before the delete.
                    MsgBox(selected_name & "を削除しました。", MsgBoxStyle.Information, "紹介者情報削除確認完了")

                End If

            End If
        Catch ex As Exception
            Dim o_log As New clsLog
            o_log.outErrLog(ex.Message & ControlChars.NewLine & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try
    End Sub

    ''' <summary>
    ''' Finds customers whose NAME and PHONE both equal the given strings exactly. It returns the
    ''' DataSet from SQLQuerys, and callers read Tables(0).
    ''' </summary>
    Private Function checkCustomer(ByVal customer_name As String, _
                                  ByVal customer_phone As String) As DataSet
        Dim sql As New clsSQLEX
        Dim strSQL As String
        Dim ds As DataSet

        strSQL = "  SELECT "
        strSQL += " CUSTOMER_CD, "
        strSQL += " NAME, "
        strSQL += " PHONE, "
        ' ADDRESS joins the two address columns into one value for the prompt.
        strSQL += " ADDRESS1 + ADDRESS2 AS ADDRESS "
        strSQL += " FROM "
        strSQL += " TBL_CUSTOMER "
        strSQL += " WHERE "
        ' Both values go through escapeStr before being put inside the quoted SQL literals.
        strSQL += " NAME = '" & escapeStr(customer_name) & "'"
        strSQL += " AND PHONE = '" & escapeStr(customer_phone) & "'"

        ' This query uses its own new clsSQLEX, outside any transaction opened elsewhere in this
        ' file.
        ds = sql.SQLQuerys(strSQL)

        ' Assigning to the function name sets the value the function returns.
        checkCustomer = ds
    End Function

#End Region

#Region "商談履歴部分"
    ''' <summary>
    ''' 商談履歴グリッドのボタン押下時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dg_history_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_history.CellContentClick
        Try

            '---------------------------------------------------------------------------
            '   更新処理
            '---------------------------------------------------------------------------
            If dg_history.Columns(e.ColumnIndex).Name = "col_history_edit" And e.RowIndex >= 0 Then

                Dim frm_ch As New frm_customer_history

                Dim selected_history_cd As String
                ' Built from the year, month and day combos joined with "/".
                Dim selected_date As String

                '選択行の商談CDを取得
                selected_history_cd = dg_history.Rows(e.RowIndex).Cells("col_history_cd").Value

                '顧客コード、商談CDを設定
                frm_ch.customer_cd = Me.txt_customer_cd.Text
                ' The dialog needs both codes before ShowDialog so it can load the history entry.
                frm_ch.history_cd = selected_history_cd

                '画面表示、OK押下を判定し、情報更新
                If frm_ch.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    Dim sql As New clsSQLEX
                    Dim count As Integer

                    '日付の設定
                    selected_date = frm_ch.cmb_year.Text & "/" & frm_ch.cmb_month.Text & "/" & frm_ch.cmb_day.Text

                    ' The update runs only when the row had a history code. If it is empty,
                    ' nothing is saved and nothing is refreshed.
                    If selected_history_cd <> "" Then

                        Call sql.BeginTransaction()

                        ' The salesman is passed as the combo's SelectedValue rather than its
                        ' displayed text, unlike the other combos, which pass Text.
                        count = updateHistory(sql, _
                                    Me.txt_customer_cd.Text, _
                                    selected_history_cd, _
                                    selected_date, _
                                    frm_ch.cmb_kind.Text, _
                                    frm_ch.txt_subject.Text, _
                                    frm_ch.cmb_salesman.SelectedValue, _
                                    frm_ch.txt_memo.Text)

                        ' Exactly one affected row is needed to commit and refresh.
                        If count = 1 Then
                            Call sql.CommitTransaction()

                            ''再表示
                            Call refresh_history(Me.txt_customer_cd.Text)
                        Else
                            ' Same failure sequence as the other grids: roll back, unlock, return
                            ' to the search form.
                            Call sql.RollbackTransaction()
                            Call unLockCustomer()
                            Call back_searchForm()
                            Exit Try
                        End If
                    End If
                End If

                '---------------------------------------------------------------------------
                '   削除処理
                '---------------------------------------------------------------------------
            ElseIf dg_history.Columns(e.ColumnIndex).Name = "col_history_del" And e.RowIndex >= 0 Then

                ' The subject is only used to label the confirmation and completion messages.
                Dim selected_subject As String
                Dim selected_historyCD As String

                '選択行の件名を取得
                selected_subject = dg_history.Rows(e.RowIndex).Cells("col_history_subject").Value

                '削除確認
                If MsgBox(selected_subject & "を削除します。よろしいですか？", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, "履歴情報削除確認") = MsgBoxResult.Ok Then

                    '選択行の商談CDを取得
                    selected_historyCD = dg_history.Rows(e.RowIndex).Cells("col_history_cd").Value

                    ' deleteHistory is keyed by the customer code and the history code from the
                    ' hidden column.
                    deleteHistory(Me.txt_customer_cd.Text, selected_historyCD)

                    ''再表示
                    Call refresh_history(txt_customer_cd.Text)
                    ' Shown after the history grid has been redrawn.
                    MsgBox(selected_subject & "を削除しました。", MsgBoxStyle.Information, "履歴情報削除確認完了")
                End If
            End If
        Catch ex As Exception
            Dim o_log As New clsLog
            o_log.outErrLog(ex.Message & ControlChars.NewLine & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try
    End Sub
#End Region

End Class
