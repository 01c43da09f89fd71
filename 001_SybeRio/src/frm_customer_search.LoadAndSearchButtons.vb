' Drives a customer search form: each search button checks its input, calls a matching search
' routine with the parent main window, records the search kind, writes a summary label and enables
' or disables the result buttons by the grid's row count. The search kind is kept in two places,
' this form's this_search_type and the main window's frmCustomerInfo.search_type, and each handler
' sets both to the same number (0 on reset, 1 to 7 per search). Load fills the period combo boxes
' and names the three attribute columns of the result grid from the attribute table, while
' Activated reloads the attribute and rank combo boxes on each activation. The check buttons tick
' or clear the first grid column, and CSV export writes only the checked rows' chosen fields
' through clsCreateCSVFile.
Imports System.Windows
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient

Partial Public Class frm_customer_search
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Goes back to the customer menu through the parent window, then clears the grid and every
    ''' search input so the next visit starts empty.
    ''' </summary>
    Private Sub btn_ToCustomerMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ToCustomerMenu.Click
        '顧客情報管理メニューへ

        Try

            Dim mdi As MainWindow
            ' MdiParent is assigned to a MainWindow variable, so this handler needs the form to be
            ' shown as a child of MainWindow; otherwise the call below fails and the Catch ends
            ' the program.
            mdi = Me.MdiParent
            mdi.Event_顧客情報管理へ()
            dg_search.DataSource = Nothing
            '前回検索値クリア

            txt_name.Text = ""           '名前
            txt_kame_kana.Text = ""      'カナ
            txt_money.Text = ""          '受注金額
            txt_recognition_number.Text = ""   '顧客認識番号
            ' Period combos are set to "0", the same value Load selects at index 0.
            cmb_year.Text = "0"                 '引渡年数
            cmb_month.Text = "0"                '引渡月数
            cmb_past_year.Text = "0"             '経過年数
            cmb_past_month.Text = "0"            '経過月数 
            cmb_cus_rank.Text = ""               'ランク
            cmb_attribute.Text = ""                 '属性

            ' The condition-register button stays disabled until a search is run again.
            btn_condition_regist.Enabled = False
            ' Resets the shared search kind on both forms to 0, meaning no search is active.
            mdi.frmCustomerInfo.search_type = 0
            this_search_type = 0

        Catch ex As Exception
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            ' After the error is logged and shown, the End that follows terminates the whole
            ' application, not just this form.
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Rebinds the attribute-type and rank combo boxes every time the form is activated, so
    ''' attribute or rank edits made elsewhere show up on return; any exception here is swallowed
    ''' without a message.
    ''' </summary>
    Private Sub frm_customer_search_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            Dim DS As DataSet = mdl_systemSQL.selectCustomerAttribute("")

            cmb_attribute_type.DataSource = DS.Tables(0)
            cmb_attribute_type.DisplayMember = "ATTRIBUTE_NAME"
            cmb_attribute_type.ValueMember = "ATTRIBUTE_KEY"

            ' Rank combo shows RANK_NAME but has no ValueMember, so its value is the bound row
            ' itself.
            cmb_cus_rank.DataSource = mdl_systemSQL.selectCustomerRank_sp.Tables(0)
            cmb_cus_rank.DisplayMember = "RANK_NAME"

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the form once: fills the month (0-11) and year (0-50) combos, names the attribute
    ''' columns of the grid, and binds the rank and attribute-type combos.
    ''' </summary>
    Private Sub frm_customer_search_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Assigning Nothing to an Integer gives 0; the loops below set i anyway.
            Dim i As Integer = Nothing
            For i = 0 To 11
                cmb_month.Items.Add(i)
            Next
            ' Index 0 selects the item 0, so each period starts at zero.
            cmb_month.SelectedIndex = 0

            For i = 0 To 50
                cmb_year.Items.Add(i)
            Next
            cmb_year.SelectedIndex = 0

            '■属性種類のデータセット取得
            Dim DS As DataSet = mdl_systemSQL.selectCustomerAttribute("")

            '■属性種類のデータセットをデータグリッドへ挿入
            If DS.Tables(0).Rows.Count > 0 Then
                For i = 0 To DS.Tables(0).Rows.Count - 1
                    ' ATTRIBUTE_KEY minus one picks the grid column: key 1 goes to column 5, key 2
                    ' to column 6, key 3 to column 7; for example a row with key 2 gives case 1
                    ' and renames column 6. Keys outside 1-3 fall through and change no header.
                    Select Case CInt(DS.Tables(0).Rows(i).Item("ATTRIBUTE_KEY")) - 1
                        Case 0
                            ' The header text is taken from the row's first field, Item(0), not
                            ' from a named column.
                            dg_search.Columns(5).HeaderText = DS.Tables(0).Rows(i).Item(0)
                        Case 1
                            dg_search.Columns(6).HeaderText = DS.Tables(0).Rows(i).Item(0)
                        Case 2
                            dg_search.Columns(7).HeaderText = DS.Tables(0).Rows(i).Item(0)
                    End Select
                Next
            End If

            ' The same attribute DataSet is reused for the combo after its rows have named the
            ' columns, so only one query runs for both.
            cmb_cus_rank.DataSource = mdl_systemSQL.selectCustomerRank_sp.Tables(0)
            cmb_cus_rank.DisplayMember = "RANK_NAME"

            '■属性種類のデータセットをコンボボックスに挿入
            cmb_attribute_type.DataSource = DS.Tables(0)
            cmb_attribute_type.DisplayMember = "ATTRIBUTE_NAME"
            cmb_attribute_type.ValueMember = "ATTRIBUTE_KEY"

        Catch ex As Exception
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            End
        End Try
    End Sub

    '''--------------------------------------------------
    ''' <summary>
    ''' 全てのチェックを選択
    ''' </summary>
    ''' <history>
    '''  2011/08/03 顧客削除機能追加
    ''' </history>
    '''--------------------------------------------------
    Private Sub btn_check_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_check.Click
        ' Does nothing when no search has bound the grid yet.
        If dg_search.DataSource Is Nothing Then Exit Sub
        ' The data source is cast to DataTable, so the loop covers as many rows as the bound table
        ' holds.
        With DirectCast(dg_search.DataSource, DataTable)
            For i As Integer = 0 To .Rows.Count - 1 Step 1
                ' Column 0 holds the checkbox, and setting it to True ticks every listed customer.
                dg_search(0, i).Value = True
            Next
        End With
    End Sub
    '''--------------------------------------------------
    ''' <summary>
    ''' 全てのチェックを開放
    ''' </summary>
    ''' <history>
    '''  2011/08/03 顧客削除機能追加
    ''' </history>
    '''--------------------------------------------------
    Private Sub btn_uncheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_uncheck.Click
        ' Mirror of the select-all handler; clears the checkbox in column 0 of every row.
        If dg_search.DataSource Is Nothing Then Exit Sub
        With DirectCast(dg_search.DataSource, DataTable)
            For i As Integer = 0 To .Rows.Count - 1 Step 1
                dg_search(0, i).Value = False
            Next
        End With
    End Sub

    ''' <summary>
    ''' Exports the checked rows to CSV: requires at least one checked row, asks the user to confirm
    ''' the logged action, lets the output dialog choose fields and a file name, then writes the
    ''' file and records the export.
    ''' </summary>
    Private Sub btn_csv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_csv.Click

        Try

            Dim checkcnt As Integer = 0
            Dim intChk As Integer = 0

            For intChk = 0 To dg_search.Rows.Count - 1
                ' checkcnt only turns to 1 when some row's Column1 cell is True; the loop does not
                ' count rows, and one checked row is enough to continue.
                If dg_search.Rows(intChk).Cells("Column1").Value = True Then
                    checkcnt = 1
                End If
            Next intChk

            If checkcnt = 0 Then
                ErrMsgDialog("出力する顧客情報にチェックを入れてください。")
                Exit Sub
            End If

            Dim frm_output_csv As New frm_output_csv

            ' Cancel here stops before the output dialog opens, so nothing is written or logged.
            If MsgBox("この操作は記録されます。", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, "帳票出力") = MsgBoxResult.Cancel Then
                Exit Sub
            End If

            If frm_output_csv.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                Dim clsCreateCSVFile As New clsCreateCSVFile

                '0：出力しない、１：必ず出力する
                Dim outputItem(17) As String
                ' The flags start at "0" (do not output); only the twelve checkbox flags below,
                ' indexes 2 to 13, can turn to "1", and indexes 0, 1 and 14 to 16 stay "0".
                For i As Integer = 0 To 16
                    outputItem(i) = "0"
                Next

                If frm_output_csv.chk_name.Checked = True Then
                    outputItem(2) = "1"
                End If

                If frm_output_csv.chk_name_kana.Checked = True Then
                    outputItem(3) = "1"
                End If

                If frm_output_csv.chk_sex.Checked = True Then
                    outputItem(4) = "1"
                End If

                If frm_output_csv.chk_birthday.Checked = True Then
                    outputItem(5) = "1"
                End If

                If frm_output_csv.chk_zip_code.Checked = True Then
                    outputItem(6) = "1"
                End If

                If frm_output_csv.chk_address1.Checked = True Then
                    outputItem(7) = "1"
                End If

                If frm_output_csv.chk_address2.Checked = True Then
                    outputItem(8) = "1"
                End If

                If frm_output_csv.chk_phone.Checked = True Then
                    outputItem(9) = "1"
                End If

                If frm_output_csv.chk_fax.Checked = True Then
                    outputItem(10) = "1"
                End If

                If frm_output_csv.chk_mobile.Checked = True Then
                    outputItem(11) = "1"
                End If

                If frm_output_csv.chk_mail.Checked = True Then
                    outputItem(12) = "1"
                End If

                If frm_output_csv.chk_corporation_kind.Checked = True Then
                    outputItem(13) = "1"
                End If

                ' With an empty file name no file is written and no result message appears, yet
                ' the export is still logged below.
                If frm_output_csv.filename <> "" Then
                    If clsCreateCSVFile.createCSVFileEx(dg_search, outputItem, frm_output_csv.filename) Then
                        MsgBox("ファイルの出力が完了しました。", MsgBoxStyle.Information, "帳票出力完了")
                    Else
                        MsgBox("ファイルの出力に失敗しました。", MsgBoxStyle.Information, "帳票出力失敗")
                    End If
                End If

                ' The log entry is written whenever the output dialog returned OK, whether or not
                ' the file was written.
                mdl_systemSQL.outLog(LOGIN_ID, "帳票出力", "顧客検索結果CSV出力")

            End If

        Catch ex As Exception
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Name search (kind 1): needs a condition picked in cmb_name, and the summary label joins that
    ''' condition text with the typed name.
    ''' </summary>
    Private Sub btn_search_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_search_1.Click
        '顧客検索　顧客名検索

        Try
            If cmb_name.Text = "" Then
                ErrMsgDialog("検索条件を選択してください。")
                cmb_name.Focus()
                Exit Sub
            End If

            Dim mdi As MainWindow
            mdi = Me.MdiParent
            ' The search routine gets the parent window; the grid's row count, read after it
            ' returns, decides the button state.
            Call setCustomerSearchData_name(mdi)
            mdi.frmCustomerInfo.search_type = 1
            Me.this_search_type = 1

            If txt_name.Text <> "" Then
                lbl_SearchString.Text = cmb_name.Text & txt_name.Text & "で検索する"
            Else
                lbl_SearchString.Text = ""
            End If

            ' Result buttons are enabled only when the search left at least one row in the grid.
            If dg_search.RowCount > 0 Then
                setButtonEnabled(True)
            Else
                setButtonEnabled(False)
            End If


        Catch ex As Exception
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Kana-name search (kind 2): same flow as the name search, with cmb_kana as the required
    ''' condition.
    ''' </summary>
    Private Sub btn_search_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_search_2.Click
        '顧客検索　顧客名（カナ）検索

        Try
            If cmb_kana.Text = "" Then
                ErrMsgDialog("検索条件を選択してください。")
                cmb_kana.Focus()
                Exit Sub
            End If

            Dim mdi As MainWindow
            mdi = Me.MdiParent
            Call setCustomerSearchData_kana(mdi)
            mdi.frmCustomerInfo.search_type = 2

            Me.this_search_type = 2

            ' An empty kana box leaves the summary label blank, though the search still runs.
            If txt_kame_kana.Text <> "" Then
                lbl_SearchString.Text = "お客様氏名(カナ)" & txt_kame_kana.Text & "で検索する"
            Else
                lbl_SearchString.Text = ""
            End If


            If dg_search.RowCount > 0 Then
                setButtonEnabled(True)
            Else
                setButtonEnabled(False)
            End If
        Catch ex As Exception
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Delivery-period search (kind 3): has no input check, because the year and month combos
    ''' always hold a value from Load.
    ''' </summary>
    Private Sub btn_search_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_search_3.Click
        '顧客検索　引き渡しから(N)年経過顧客検索

        Try

            Dim mdi As MainWindow
            mdi = Me.MdiParent
            Call setDeliverySearchData(mdi)
            mdi.frmCustomerInfo.search_type = 3
            Me.this_search_type = 3

            ' For example year 2 and month 6 give a label saying customers within 2 years 6 months
            ' of handover.
            lbl_SearchString.Text = "引渡してから" & cmb_year.Text & "年" & cmb_month.Text & "ヶ月以内" & "のお客様を検索する"


            If dg_search.RowCount > 0 Then
                setButtonEnabled(True)
            Else
                setButtonEnabled(False)
            End If

        Catch ex As Exception
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Order-amount search (kind 4): an empty amount becomes "0" before the numeric check, so a
    ''' blank box searches from zero yen.
    ''' </summary>
    Private Sub btn_search_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_search_4.Click
        '顧客検索　受注金額検索
        Try

            Dim mdi As MainWindow
            mdi = Me.MdiParent
            If txt_money.Text = "" Then
                txt_money.Text = "0"
            End If

            ' When isNumericWithMinus returns True for the text, the message is shown and the
            ' search does not run.
            If isNumericWithMinus(txt_money.Text) Then
                ErrMsgDialog("受注金額は半角数字のみ入力可能です。")
                Exit Sub
            End If

            Call setOrderMoneySearchData(mdi)
            mdi.frmCustomerInfo.search_type = 4
            Me.this_search_type = 4

            ' The text is never empty at this point, because an empty box was set to "0" above.
            If txt_money.Text <> "" Then
                lbl_SearchString.Text = "今までの受注金額が" & txt_money.Text & "円以上の顧客"
            Else
                lbl_SearchString.Text = "今までの受注金額が0円以上の顧客"
            End If

            If dg_search.RowCount > 0 Then
                setButtonEnabled(True)
            Else
                setButtonEnabled(False)
            End If

        Catch ex As Exception
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Search for customers with no estimate in the past two weeks (kind 5); it reads no input, so
    ''' the label text is fixed.
    ''' </summary>
    Private Sub btn_search_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_search_5.Click

        Try
            '顧客検索         2/3週間経過顧客検索

            Dim mdi As MainWindow
            mdi = Me.MdiParent
            Call setCustomerSearchData_2Week(mdi)
            mdi.frmCustomerInfo.search_type = 5
            Me.this_search_type = 5

            lbl_SearchString.Text = "過去2週間、見積り未提出の顧客"

            If dg_search.RowCount > 0 Then
                setButtonEnabled(True)
            Else
                setButtonEnabled(False)
            End If


        Catch ex As Exception
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Recognition-number search (kind 6): cmb_condition index 0 labels the search as customer
    ''' recognition number, and any other index labels it as common ID.
    ''' </summary>
    Private Sub btn_search_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_search_6.Click
        '顧客検索  顧客認識番号検索
        Try

            Dim mdi As MainWindow
            mdi = Me.MdiParent
            Call setCustomerSearchData_RecognitionNumber(mdi)
            mdi.frmCustomerInfo.search_type = 6
            Me.this_search_type = 6

            If txt_recognition_number.Text <> "" Then
                If cmb_condition.SelectedIndex = 0 Then
                    lbl_SearchString.Text = "顧客認識番号" & txt_recognition_number.Text & "で検索する"
                Else
                    lbl_SearchString.Text = "共通ID" & txt_recognition_number.Text & "で検索する"
                End If
            Else
                lbl_SearchString.Text = ""
            End If

            If dg_search.RowCount > 0 Then
                setButtonEnabled(True)
            Else
                setButtonEnabled(False)
            End If


        Catch ex As Exception
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Search for customers with no construction in the chosen past period (kind 7), taken from
    ''' cmb_past_year and cmb_past_month.
    ''' </summary>
    Private Sub btn_search_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_search_7.Click
        '顧客検索　工事をしていない顧客検索

        Try


            Dim mdi As MainWindow
            mdi = Me.MdiParent

            Call setNotConstructSearchData(mdi)
            mdi.frmCustomerInfo.search_type = 7
            Me.this_search_type = 7
            ' For example past year 1 and past month 3 give a label for customers with no work in
            ' the past 1 year 3 months.
            lbl_SearchString.Text = "過去" & cmb_past_year.Text & "年" & cmb_past_month.Text & "ヶ月間に工事をしていないお客様を検索する"

            If dg_search.RowCount > 0 Then
                setButtonEnabled(True)
            Else
                setButtonEnabled(False)
            End If


        Catch ex As Exception
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            End
        End Try

    End Sub


End Class
