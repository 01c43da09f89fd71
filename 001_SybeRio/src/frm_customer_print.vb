' Turns the customer rows checked in a supplied grid into a PDF of address labels or postcards,
' and can first record a history entry for each of those customers. The print button checks the
' skip count against the chosen layout and may run the history dialog, which writes each row in
' its own transaction. It then calls print, which copies the checked rows' zip code, address
' lines, name and corporation kind into a field-by-record string array and passes it to the
' routine for the selected radio button. Each layout routine fills a fresh report instance one
' page at a time, runs it, and moves its pages into one container document. That document is then
' exported to the path chosen in SaveFDlg. Unexpected exceptions are logged and shown, and then
' End stops the whole application.
Imports System
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports DataDynamics
Imports DataDynamics.ActiveReports.Export.Pdf
''' <summary>
''' Holds no state of its own beyond m_dg; the selected radio button, txtSkip, SaveFDlg and
''' PdfExport1 are read directly by the routines below, so all of them must be set before the print
''' button is pressed.
''' </summary>
Public Class frm_customer_print


    ''' <summary>
    ''' Grid handed in by the caller; nothing in this form assigns it. btn_print_Click tests the
    ''' cell at column index 0 and print tests the cell named Column1. From the checked rows they
    ''' read col_customer_cd and the zip, address, name and corporation kind columns.
    ''' </summary>
    Public m_dg As DataGridView


#Region "出力ボタン押下時処理"
    ''' <summary>
    ''' 出力ボタン押下時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_print.Click

        Try

            ' Maps the chosen layout to its label count so inputDataCheck can bound the skip
            ' count: both 12-label layouts give 12, the others give 14 and 18, and the postcard
            ' gives 1, so 0 is the only skip it accepts. If no option is checked the value stays
            ' 0, and every skip value then fails the check.
            Dim check_count As Integer = 0
            If rb_12a.Checked = True Then
                check_count = 12
            ElseIf rb_12b.Checked = True Then
                check_count = 12
            ElseIf rb_14.Checked = True Then
                check_count = 14
            ElseIf rb_18.Checked = True Then
                check_count = 18
            ElseIf rb_letter.Checked = True Then
                check_count = 1
            End If
            '入力チェック
            If inputDataCheck(check_count) = False Then
                ' Stops here after inputDataCheck has already shown its own error dialog, so
                ' nothing is written or printed.
                Return
            End If


            ' Yes opens the history dialog before output, No goes straight to the output
            ' confirmation, and Cancel falls through the Select without doing anything.
            Dim rtn As MsgBoxResult = MsgBox("履歴情報に追加しますか？", vbInformation + vbYesNoCancel, "お客様情報管理ソフト")


            Select Case rtn

                Case MsgBoxResult.Yes

                    '履歴情報にデータを追加

                    Dim frmHis As New frm_customer_history
                    ' The date, kind, subject, salesman and memo are read from this dialog's
                    ' controls after it returns OK. It is closed only once every checked row has
                    ' been processed.
                    If frmHis.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                        ' One history record per checked row, in grid order. A failed insert rolls
                        ' back only that row, so rows committed before it stay written.
                        ' unLockCustomer is then called and the handler exits without printing.
                        For i As Integer = 0 To m_dg.RowCount - 1
                            If m_dg(0, i).Value = True Then


                                ' Each row gets its own clsSQLEX, so each row's transaction starts
                                ' and ends on its own instance.
                                Dim sql As New clsSQLEX

                                ' Joins year, month and day text with slashes exactly as typed in
                                ' the combo boxes; no padding or date validation is done here.
                                Dim Date1 As String = frmHis.cmb_year.Text & "/" & frmHis.cmb_month.Text & "/" & frmHis.cmb_day.Text

                                sql.BeginTransaction()
                                ' Passes the row's customer code, the joined date, the history
                                ' kind and subject, the salesman's SelectedValue (not its display
                                ' text) and the memo.
                                Dim ret = insertHistory(sql, m_dg.Rows(i).Cells("col_customer_cd").Value, Date1, frmHis.cmb_kind.Text, frmHis.txt_subject.Text, frmHis.cmb_salesman.SelectedValue, frmHis.txt_memo.Text)

                                ' A return value of 1 is the only one treated as success; any
                                ' other value takes the rollback path.
                                If ret = 1 Then
                                    sql.CommitTransaction()
                                Else
                                    ' unLockCustomer runs only on this failure path and before
                                    ' exiting; when every insert succeeds it is not called here.
                                    sql.RollbackTransaction()
                                    Call unLockCustomer()
                                    Exit Sub
                                End If
                            End If

                        Next

                        ' All checked rows were committed. The user is told the history update is
                        ' done and asked whether to start output.
                        frmHis.Close()
                        If MsgBox("履歴情報の更新が終了しました。出力を開始します。", vbInformation + vbYesNo, "お客様情報管理ソフト") = MsgBoxResult.Yes Then
                            ' True means the PDF was exported and is reported as OK. False means
                            ' the save dialog was cancelled or a page failed to run, and is
                            ' reported as Cancel.
                            If print() = True Then
                                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                            Else
                                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                            End If
                        End If

                    Else
                        ' History dialog cancelled: nothing is written, and the same output
                        ' confirmation follows.
                        frmHis.Close()
                        If MsgBox("出力を開始します。", vbInformation + vbYesNo, "お客様情報管理ソフト") = MsgBoxResult.Yes Then
                            If print() = True Then
                                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                            Else
                                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                            End If
                        End If

                    End If

                ' History skipped entirely; only the output confirmation is asked.
                Case MsgBoxResult.No

                    If MsgBox("出力を開始します。", vbInformation + vbYesNo, "お客様情報管理ソフト") = MsgBoxResult.Yes Then
                        If print() = True Then
                            Me.DialogResult = System.Windows.Forms.DialogResult.OK
                        Else
                            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                        End If
                    End If

                ' Cancel leaves the form open as it was, with nothing written or printed.
                Case MsgBoxResult.Cancel

            End Select


        Catch ex As Exception

            ' Logs the message and stack trace separated by CR LF and shows error 90001. The End
            ' statement that follows terminates the application instead of returning to the form.
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & Chr(13) & Chr(10) & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try
    End Sub
#End Region

#Region "入力チェック"
    ''' <summary>
    ''' 入力チェック
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function inputDataCheck(ByVal check_count As Integer) As Boolean
        ' Accepts the skip count only when checkSuuji returns 0 for it, it is not negative, and it
        ' is strictly below check_count. For the 14-label layout "13" passes and "14" fails; for
        ' the postcard only "0" passes. On failure one error dialog is shown and False is
        ' returned.
        Dim eMsg As String = ""
        ' An empty skip box is validated as "0", which matches the print routines treating empty
        ' text as no skip.
        Dim skip_num As String = "0"

        If txtSkip.Text <> "" Then
            skip_num = txtSkip.Text
        End If

        ' CInt below runs only after checkSuuji has returned 0, so the conversion is not attempted
        ' on text that check rejected.
        If checkSuuji(skip_num) <> 0 Then
            eMsg += "スキップ枚数が正しくありません。"
        Else
            ' Lower bound first, then the upper bound against labels per sheet. The branches are
            ' exclusive, so at most one message is appended.
            If CInt(skip_num) < 0 Then
                eMsg += "スキップ枚数が正しくありません。"
            ElseIf CInt(skip_num) >= check_count Then
                eMsg += "スキップ枚数が正しくありません。"
            End If
        End If

        '【エラー時】
        If eMsg <> "" Then
            ' Shows the accumulated message once; callers then return without any database or
            ' report work.
            ErrMsgDialog(eMsg)
            '入力チェックNG
            Return False
        Else
            '入力チェックOK
            Return True
        End If
    End Function
#End Region


    ''' <summary>
    ''' Closes the choice without output by reporting Cancel to the caller.
    ''' </summary>
    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub


    ''' <summary>
    ''' Collects the checked rows and returns the result of the routine for the selected layout. If
    ''' no layout is checked the function ends without Return and yields False, the Boolean default.
    ''' </summary>
    Function print() As Boolean
        Try
            Dim l_i As Integer
            Dim l_j As Integer
            Dim str_arr(4, 0) As String
            l_j = 0
            l_i = 0

            ' Rows are copied in grid order, so labels and postcards come out in the order the
            ' grid shows.
            For l_i = 0 To Me.m_dg.Rows.Count - 1
                If Me.m_dg.Rows(l_i).Cells("Column1").Value = True Then
                    ' Grows the array to l_j + 1 records. After three checked rows it is (4, 2)
                    ' and l_j is 3.
                    ReDim Preserve str_arr(4, l_j)
                    str_arr(0, l_j) = Me.m_dg.Rows(l_i).Cells("col_zip_code").Value
                    str_arr(1, l_j) = Me.m_dg.Rows(l_i).Cells("col_address1").Value
                    str_arr(2, l_j) = Me.m_dg.Rows(l_i).Cells("col_address2").Value
                    str_arr(3, l_j) = Me.m_dg.Rows(l_i).Cells("col_name").Value
                    str_arr(4, l_j) = Me.m_dg.Rows(l_i).Cells("col_corporation_kind").Value
                    l_j = l_j + 1
                End If
            Next

            ' Only one routine runs. Each one asks for the output file itself, so a cancelled save
            ' dialog surfaces here as False.
            If rb_12a.Checked = True Then
                Return print12a(str_arr)
            ElseIf rb_12b.Checked = True Then
                Return print12b(str_arr)
            ElseIf rb_14.Checked = True Then
                Return print14(str_arr)
            ElseIf rb_18.Checked = True Then
                Return print18(str_arr)
            ElseIf rb_letter.Checked = True Then
                Return printLetter(str_arr)
            End If

        Catch ex As Exception

            ' Same handling as the print button: log, show error 90001, then End terminates the
            ' application.
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & Chr(13) & Chr(10) & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Function

    ''' <summary>
    ''' Places the records 12 per page on the report_A4_12_Blank template and exports all pages as
    ''' one PDF. It returns True after export, and False if the save dialog is cancelled or a page
    ''' fails to run. The first txtSkip slots of the first page are left blank.
    ''' </summary>
    Function print12a(ByVal str_arr(,) As String) As Boolean
        Try

            ' Labels per page; the 48 text boxes collected below form 12 groups of four.
            Dim print_count As Integer = 12

            ' Container whose Document only collects the pages of each per-page instance. It is
            ' never run itself, only exported at the end.
            Dim report_12 As New report_A4_12_Blank


            ' Number of slots still to leave blank. CInt relies on inputDataCheck having accepted
            ' txtSkip, which keeps this below 12.
            Dim lable_count As Integer = 0

            If txtSkip.Text <> "" Then
                lable_count = CInt(txtSkip.Text)
            End If

            ' Nothing is generated until a file name is chosen; cancelling returns False with the
            ' cursor unchanged.
            If SaveFDlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                Me.Cursor = Cursors.WaitCursor

                ' Record count is the second-dimension upper bound plus one. print_count_a is the
                ' index of the next record to place.
                Dim rangecount As Integer = str_arr.GetUpperBound(1) + 1
                Dim print_count_a As Integer = 0

                ' Runs at least once and emits one page per pass, stopping after the page on which
                ' the last record was placed. With skip 3 and 20 records, page 1 holds three blank
                ' slots and records 0 to 8. Page 2 holds records 9 to 19 and one blank slot.
                Do

                    ' A new instance for each page, so a font changed on one page's boxes does not
                    ' carry over to the next page.
                    Dim report_12_in As New report_A4_12_Blank
                    ' The boxes are added in TextBox1 to TextBox48 order, and t_count depends on
                    ' that order to find each label's four boxes.
                    Dim sect As New ArrayList

                    sect.Add(report_12_in.TextBox1)

                    sect.Add(report_12_in.TextBox2)
                    sect.Add(report_12_in.TextBox3)
                    sect.Add(report_12_in.TextBox4)
                    sect.Add(report_12_in.TextBox5)

                    sect.Add(report_12_in.TextBox6)
                    sect.Add(report_12_in.TextBox7)
                    sect.Add(report_12_in.TextBox8)
                    sect.Add(report_12_in.TextBox9)
                    sect.Add(report_12_in.TextBox10)

                    sect.Add(report_12_in.TextBox11)
                    sect.Add(report_12_in.TextBox12)
                    sect.Add(report_12_in.TextBox13)
                    sect.Add(report_12_in.TextBox14)
                    sect.Add(report_12_in.TextBox15)

                    sect.Add(report_12_in.TextBox16)
                    sect.Add(report_12_in.TextBox17)
                    sect.Add(report_12_in.TextBox18)
                    sect.Add(report_12_in.TextBox19)
                    sect.Add(report_12_in.TextBox20)

                    sect.Add(report_12_in.TextBox21)
                    sect.Add(report_12_in.TextBox22)
                    sect.Add(report_12_in.TextBox23)
                    sect.Add(report_12_in.TextBox24)
                    sect.Add(report_12_in.TextBox25)

                    sect.Add(report_12_in.TextBox26)
                    sect.Add(report_12_in.TextBox27)
                    sect.Add(report_12_in.TextBox28)
                    sect.Add(report_12_in.TextBox29)
                    sect.Add(report_12_in.TextBox30)

                    sect.Add(report_12_in.TextBox31)
                    sect.Add(report_12_in.TextBox32)
                    sect.Add(report_12_in.TextBox33)
                    sect.Add(report_12_in.TextBox34)
                    sect.Add(report_12_in.TextBox35)

                    sect.Add(report_12_in.TextBox36)
                    sect.Add(report_12_in.TextBox37)
                    sect.Add(report_12_in.TextBox38)
                    sect.Add(report_12_in.TextBox39)
                    sect.Add(report_12_in.TextBox40)

                    sect.Add(report_12_in.TextBox41)
                    sect.Add(report_12_in.TextBox42)
                    sect.Add(report_12_in.TextBox43)
                    sect.Add(report_12_in.TextBox44)
                    sect.Add(report_12_in.TextBox45)

                    sect.Add(report_12_in.TextBox46)
                    sect.Add(report_12_in.TextBox47)
                    sect.Add(report_12_in.TextBox48)


                    Dim sect_cnt As Integer = 0
                    While sect_cnt < print_count
                        Dim t_count As Integer = CInt(sect_cnt * 4)

                        Dim zip_code As String = ""
                        Dim address_01 As String = ""
                        Dim address_02 As String = ""
                        Dim name_01 As String = ""
                        Dim corp_kind_01 As String = ""
                        ' A slot is filled only once the skip count is used up and records remain.
                        ' Otherwise its boxes get the empty strings declared just above.
                        If lable_count <= 0 Then
                            If print_count_a < rangecount Then
                                zip_code = str_arr(0, print_count_a)
                                ' The postal mark is prefixed only to a non-empty zip, so a
                                ' missing zip prints nothing.
                                If zip_code <> "" Then zip_code = "〒" & zip_code
                                ' Address lines are cut to their first 25 characters and the name
                                ' to 20, so the length checks below never see longer values.
                                address_01 = Mid(str_arr(1, print_count_a), 1, 25)
                                address_02 = Mid(str_arr(2, print_count_a), 1, 25)
                                name_01 = Mid(str_arr(3, print_count_a), 1, 20)
                                '住所文字数で文字サイズ変更
                                If Len(address_01) = 25 - 3 Or Len(address_01) = 25 - 2 Then
                                    sect(1 + t_count).Font = New Font("ＭＳ Ｐ明朝", 9)
                                ElseIf Len(address_01) = 25 - 1 Or Len(address_01) = 25 Then
                                    sect(1 + t_count).Font = New Font("ＭＳ Ｐ明朝", 8)
                                End If
                                '住所(番地)文字数で文字サイズ変更
                                If Len(address_02) = 25 - 3 Then
                                    sect(2 + t_count).Font = New Font("ＭＳ Ｐ明朝", 9)
                                ElseIf Len(address_02) = 25 - 2 Or Len(address_02) = 25 - 1 Or Len(address_02) = 25 Then
                                    sect(2 + t_count).Font = New Font("ＭＳ Ｐ明朝", 8)
                                End If
                                'お客様名文字数で文字サイズ変更
                                If Len(name_01) = 25 - 12 Or Len(name_01) = 25 - 11 Then
                                    ' The size is chosen on the truncated name before the
                                    ' honorific is added: 13 to 14 characters get 12 pt, 15 to 16
                                    ' get 11 pt, 17 to 19 get 10 pt, and 20 gets 9 pt. Names of 12
                                    ' or fewer keep the template's font.
                                    sect(3 + t_count).Font = New Font("ＭＳ Ｐ明朝", 12)
                                ElseIf Len(name_01) = 25 - 10 Or Len(name_01) = 25 - 9 Then
                                    sect(3 + t_count).Font = New Font("ＭＳ Ｐ明朝", 11)
                                ElseIf Len(name_01) = 25 - 8 Or Len(name_01) = 25 - 7 Or Len(name_01) = 25 - 6 Then
                                    sect(3 + t_count).Font = New Font("ＭＳ Ｐ明朝", 10)
                                ElseIf Len(name_01) = 25 - 5 Then
                                    sect(3 + t_count).Font = New Font("ＭＳ Ｐ明朝", 9)
                                End If

                                If name_01 <> "" Then

                                    ' The corporation kind is read only for a non-empty name,
                                    ' because it only picks the honorific.
                                    corp_kind_01 = str_arr(4, print_count_a)

                                    ' An empty kind or the individual value gets the personal
                                    ' honorific; any other kind gets the one for organisations.
                                    ' Both are preceded by a full-width space.
                                    If corp_kind_01 = "" Or corp_kind_01 = "個人" Then
                                        name_01 += "　様"

                                    Else
                                        name_01 += "　御中"
                                    End If

                                End If
                                ' Advances only when a record was actually placed, so blank skip
                                ' slots use up no record.
                                print_count_a = print_count_a + 1
                            End If
                        End If

                        ' All four boxes are always written, so slots after the last record come
                        ' out empty.
                        sect(0 + t_count).Text = zip_code
                        sect(1 + t_count).Text = address_01
                        sect(2 + t_count).Text = address_02
                        sect(3 + t_count).Text = name_01

                        ' Keeps falling below zero after the skip is spent, which keeps the test
                        ' above true for the rest of the run.
                        lable_count = lable_count - 1
                        sect_cnt = sect_cnt + 1
                    End While

                    Try

                        ' Runs this page with its texts already set, then moves its pages into the
                        ' container.
                        report_12_in.Run()
                        report_12.Document.Pages.AddRange(report_12_in.Document.Pages)

                    Catch ex As Exception
                        Dim msg As String = "ファイル出力時にエラーが発生しました。" & vbNewLine
                        msg &= "対応しているプリンタドライバがありません。" & vbNewLine
                        msg &= "（" & ex.Message & "）"

                        ' A failed run is reported as a file output error about a missing
                        ' compatible printer driver, with the exception text. It returns False
                        ' without exporting, so pages collected so far are not written.
                        ErrMsgDialog_2(msg)
                        Me.Cursor = Cursors.Default
                        Return False
                    End Try
                    ' Stops after the page holding the last record; otherwise another page
                    ' instance is built.
                    If print_count_a >= rangecount Then
                        Exit Do
                    End If
                Loop While True

                ' Writes the whole container as one PDF to the path picked in the save dialog.
                Me.PdfExport1.Export(report_12.Document, Me.SaveFDlg.FileName)


                print12a = True

            Else
                ' Save dialog cancelled; the caller reports Cancel.
                print12a = False

            End If

            ' Reached on both the exported and the cancelled paths, restoring the cursor set
            ' before page building.
            Me.Cursor = Cursors.Default

        Catch ex As Exception

            ' Any other failure is logged and shown, then End stops the application.
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & Chr(13) & Chr(10) & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Function

    ''' <summary>
    ''' Same procedure and font thresholds as print12a; only the template class
    ''' report_A4_12_Not_Blank differs, for both the container and the pages.
    ''' </summary>
    Public Function print12b(ByVal str_arr(,) As String) As Boolean
        Try

            Dim print_count As Integer = 12

            ' Only Document of this instance is used, as the destination of every page's pages.
            Dim report_12 As New report_A4_12_Not_Blank


            Dim lable_count As Integer = 0

            If txtSkip.Text <> "" Then
                ' Parsed again here rather than passed in, so this routine depends on txtSkip
                ' still holding the value that was validated.
                lable_count = CInt(txtSkip.Text)
            End If

            If SaveFDlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                Me.Cursor = Cursors.WaitCursor

                ' Number of records taken from the array; print_count_a walks them across pages.
                Dim rangecount As Integer = str_arr.GetUpperBound(1) + 1
                Dim print_count_a As Integer = 0

                ' One pass builds, runs and appends one page of 12 slots.
                Do

                    Dim report_12_in As New report_A4_12_Not_Blank
                    Dim sect As New ArrayList

                    sect.Add(report_12_in.TextBox1)

                    sect.Add(report_12_in.TextBox2)
                    sect.Add(report_12_in.TextBox3)
                    sect.Add(report_12_in.TextBox4)
                    sect.Add(report_12_in.TextBox5)

                    sect.Add(report_12_in.TextBox6)
                    sect.Add(report_12_in.TextBox7)
                    sect.Add(report_12_in.TextBox8)
                    sect.Add(report_12_in.TextBox9)
                    sect.Add(report_12_in.TextBox10)

                    sect.Add(report_12_in.TextBox11)
                    sect.Add(report_12_in.TextBox12)
                    sect.Add(report_12_in.TextBox13)
                    sect.Add(report_12_in.TextBox14)
                    sect.Add(report_12_in.TextBox15)

                    sect.Add(report_12_in.TextBox16)
                    sect.Add(report_12_in.TextBox17)
                    sect.Add(report_12_in.TextBox18)
                    sect.Add(report_12_in.TextBox19)
                    sect.Add(report_12_in.TextBox20)

                    sect.Add(report_12_in.TextBox21)
                    sect.Add(report_12_in.TextBox22)
                    sect.Add(report_12_in.TextBox23)
                    sect.Add(report_12_in.TextBox24)
                    sect.Add(report_12_in.TextBox25)

                    sect.Add(report_12_in.TextBox26)
                    sect.Add(report_12_in.TextBox27)
                    sect.Add(report_12_in.TextBox28)
                    sect.Add(report_12_in.TextBox29)
                    sect.Add(report_12_in.TextBox30)

                    sect.Add(report_12_in.TextBox31)
                    sect.Add(report_12_in.TextBox32)
                    sect.Add(report_12_in.TextBox33)
                    sect.Add(report_12_in.TextBox34)
                    sect.Add(report_12_in.TextBox35)

                    sect.Add(report_12_in.TextBox36)
                    sect.Add(report_12_in.TextBox37)
                    sect.Add(report_12_in.TextBox38)
                    sect.Add(report_12_in.TextBox39)
                    sect.Add(report_12_in.TextBox40)

                    sect.Add(report_12_in.TextBox41)
                    sect.Add(report_12_in.TextBox42)
                    sect.Add(report_12_in.TextBox43)
                    sect.Add(report_12_in.TextBox44)
                    sect.Add(report_12_in.TextBox45)

                    sect.Add(report_12_in.TextBox46)
                    sect.Add(report_12_in.TextBox47)
                    sect.Add(report_12_in.TextBox48)


                    Dim sect_cnt As Integer = 0
                    While sect_cnt < print_count
                        ' The offsets follow the same grouping of four: slot 11 gives 44, which
                        ' addresses TextBox45 to TextBox48.
                        Dim t_count As Integer = CInt(sect_cnt * 4)

                        Dim zip_code As String = ""
                        Dim address_01 As String = ""
                        Dim address_02 As String = ""
                        Dim name_01 As String = ""
                        Dim corp_kind_01 As String = ""
                        ' Skip slots and slots after the last record both leave the empty defaults
                        ' in place.
                        If lable_count <= 0 Then
                            If print_count_a < rangecount Then
                                zip_code = str_arr(0, print_count_a)
                                If zip_code <> "" Then zip_code = "〒" & zip_code
                                address_01 = Mid(str_arr(1, print_count_a), 1, 25)
                                address_02 = Mid(str_arr(2, print_count_a), 1, 25)
                                name_01 = Mid(str_arr(3, print_count_a), 1, 20)
                                '住所文字数で文字サイズ変更
                                If Len(address_01) = 25 - 3 Or Len(address_01) = 25 - 2 Then
                                    sect(1 + t_count).Font = New Font("ＭＳ Ｐ明朝", 9)
                                ElseIf Len(address_01) = 25 - 1 Or Len(address_01) = 25 Then
                                    sect(1 + t_count).Font = New Font("ＭＳ Ｐ明朝", 8)
                                End If
                                '住所(番地)文字数で文字サイズ変更
                                If Len(address_02) = 25 - 3 Then
                                    sect(2 + t_count).Font = New Font("ＭＳ Ｐ明朝", 9)
                                ElseIf Len(address_02) = 25 - 2 Or Len(address_02) = 25 - 1 Or Len(address_02) = 25 Then
                                    sect(2 + t_count).Font = New Font("ＭＳ Ｐ明朝", 8)
                                End If
                                'お客様名文字数で文字サイズ変更
                                If Len(name_01) = 25 - 12 Or Len(name_01) = 25 - 11 Then
                                    sect(3 + t_count).Font = New Font("ＭＳ Ｐ明朝", 12)
                                ElseIf Len(name_01) = 25 - 10 Or Len(name_01) = 25 - 9 Then
                                    sect(3 + t_count).Font = New Font("ＭＳ Ｐ明朝", 11)
                                ElseIf Len(name_01) = 25 - 8 Or Len(name_01) = 25 - 7 Or Len(name_01) = 25 - 6 Then
                                    sect(3 + t_count).Font = New Font("ＭＳ Ｐ明朝", 10)
                                ElseIf Len(name_01) = 25 - 5 Then
                                    sect(3 + t_count).Font = New Font("ＭＳ Ｐ明朝", 9)
                                End If

                                If name_01 <> "" Then

                                    corp_kind_01 = str_arr(4, print_count_a)

                                    If corp_kind_01 = "" Or corp_kind_01 = "個人" Then
                                        name_01 += "　様"

                                    Else
                                        name_01 += "　御中"
                                    End If

                                End If
                                ' Incremented only for a placed record, which is what the exit
                                ' test below compares.
                                print_count_a = print_count_a + 1
                            End If
                        End If

                        sect(0 + t_count).Text = zip_code
                        sect(1 + t_count).Text = address_01
                        sect(2 + t_count).Text = address_02
                        sect(3 + t_count).Text = name_01

                        lable_count = lable_count - 1
                        sect_cnt = sect_cnt + 1
                    End While

                    Try

                        ' A failure here aborts the whole export, not just this page.
                        report_12_in.Run()
                        report_12.Document.Pages.AddRange(report_12_in.Document.Pages)

                    Catch ex As Exception
                        Dim msg As String = "ファイル出力時にエラーが発生しました。" & vbNewLine
                        msg &= "対応しているプリンタドライバがありません。" & vbNewLine
                        msg &= "（" & ex.Message & "）"

                        ErrMsgDialog_2(msg)
                        Me.Cursor = Cursors.Default
                        Return False
                    End Try
                    If print_count_a >= rangecount Then
                        Exit Do
                    End If
                Loop While True

                ' The PDF is produced only once every page has run successfully.
                Me.PdfExport1.Export(report_12.Document, Me.SaveFDlg.FileName)

                print12b = True

            Else
                print12b = False

            End If

            Me.Cursor = Cursors.Default

        Catch ex As Exception

            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & Chr(13) & Chr(10) & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Function

    ''' <summary>
    ''' Fills 14 labels per page on report_A4_14, with the same font thresholds as the 12-label
    ''' layouts. The 56 boxes form 14 groups of four, and the skip may be up to 13.
    ''' </summary>
    Public Function print14(ByVal str_arr(,) As String) As Boolean
        Try

            Dim print_count As Integer = 14

            Dim report_14 As New report_A4_14


            Dim lable_count As Integer = 0

            If txtSkip.Text <> "" Then
                ' Accepted values are 0 to 13 for this layout, so skipping only ever affects the
                ' first page.
                lable_count = CInt(txtSkip.Text)
            End If

            If SaveFDlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                Me.Cursor = Cursors.WaitCursor

                ' Record count for the exit test; with skip 13 and 2 records, page 1 holds 13
                ' blanks and record 0, and page 2 holds record 1 and 13 blanks.
                Dim rangecount As Integer = str_arr.GetUpperBound(1) + 1
                Dim print_count_a As Integer = 0

                Do

                    ' A fresh page instance on every pass, so font changes stay on one page.
                    Dim report_14_in As New report_A4_14
                    Dim sect As New ArrayList

                    sect.Add(report_14_in.TextBox1)

                    sect.Add(report_14_in.TextBox2)
                    sect.Add(report_14_in.TextBox3)
                    sect.Add(report_14_in.TextBox4)
                    sect.Add(report_14_in.TextBox5)

                    sect.Add(report_14_in.TextBox6)
                    sect.Add(report_14_in.TextBox7)
                    sect.Add(report_14_in.TextBox8)
                    sect.Add(report_14_in.TextBox9)
                    sect.Add(report_14_in.TextBox10)

                    sect.Add(report_14_in.TextBox11)
                    sect.Add(report_14_in.TextBox12)
                    sect.Add(report_14_in.TextBox13)
                    sect.Add(report_14_in.TextBox14)
                    sect.Add(report_14_in.TextBox15)

                    sect.Add(report_14_in.TextBox16)
                    sect.Add(report_14_in.TextBox17)
                    sect.Add(report_14_in.TextBox18)
                    sect.Add(report_14_in.TextBox19)
                    sect.Add(report_14_in.TextBox20)

                    sect.Add(report_14_in.TextBox21)
                    sect.Add(report_14_in.TextBox22)
                    sect.Add(report_14_in.TextBox23)
                    sect.Add(report_14_in.TextBox24)
                    sect.Add(report_14_in.TextBox25)

                    sect.Add(report_14_in.TextBox26)
                    sect.Add(report_14_in.TextBox27)
                    sect.Add(report_14_in.TextBox28)
                    sect.Add(report_14_in.TextBox29)
                    sect.Add(report_14_in.TextBox30)

                    sect.Add(report_14_in.TextBox31)
                    sect.Add(report_14_in.TextBox32)
                    sect.Add(report_14_in.TextBox33)
                    sect.Add(report_14_in.TextBox34)
                    sect.Add(report_14_in.TextBox35)

                    sect.Add(report_14_in.TextBox36)
                    sect.Add(report_14_in.TextBox37)
                    sect.Add(report_14_in.TextBox38)
                    sect.Add(report_14_in.TextBox39)
                    sect.Add(report_14_in.TextBox40)

                    sect.Add(report_14_in.TextBox41)
                    sect.Add(report_14_in.TextBox42)
                    sect.Add(report_14_in.TextBox43)
                    sect.Add(report_14_in.TextBox44)
                    sect.Add(report_14_in.TextBox45)

                    sect.Add(report_14_in.TextBox46)
                    sect.Add(report_14_in.TextBox47)
                    sect.Add(report_14_in.TextBox48)

                    sect.Add(report_14_in.TextBox49)
                    sect.Add(report_14_in.TextBox50)
                    sect.Add(report_14_in.TextBox51)
                    sect.Add(report_14_in.TextBox52)

                    sect.Add(report_14_in.TextBox53)
                    sect.Add(report_14_in.TextBox54)
                    sect.Add(report_14_in.TextBox55)
                    sect.Add(report_14_in.TextBox56)


                    Dim sect_cnt As Integer = 0
                    While sect_cnt < print_count
                        ' The last slot, 13, gives 52, which addresses TextBox53 to TextBox56.
                        Dim t_count As Integer = CInt(sect_cnt * 4)

                        Dim zip_code As String = ""
                        Dim address_01 As String = ""
                        Dim address_02 As String = ""
                        Dim name_01 As String = ""
                        Dim corp_kind_01 As String = ""
                        ' A slot is filled only when the skip is spent and records remain.
                        If lable_count <= 0 Then
                            If print_count_a < rangecount Then
                                zip_code = str_arr(0, print_count_a)
                                If zip_code <> "" Then zip_code = "〒" & zip_code
                                address_01 = Mid(str_arr(1, print_count_a), 1, 25)
                                address_02 = Mid(str_arr(2, print_count_a), 1, 25)
                                name_01 = Mid(str_arr(3, print_count_a), 1, 20)
                                '住所文字数で文字サイズ変更
                                If Len(address_01) = 25 - 3 Or Len(address_01) = 25 - 2 Then
                                    sect(1 + t_count).Font = New Font("ＭＳ Ｐ明朝", 9)
                                ElseIf Len(address_01) = 25 - 1 Or Len(address_01) = 25 Then
                                    sect(1 + t_count).Font = New Font("ＭＳ Ｐ明朝", 8)
                                End If
                                '住所(番地)文字数で文字サイズ変更
                                If Len(address_02) = 25 - 3 Then
                                    sect(2 + t_count).Font = New Font("ＭＳ Ｐ明朝", 9)
                                ElseIf Len(address_02) = 25 - 2 Or Len(address_02) = 25 - 1 Or Len(address_02) = 25 Then
                                    sect(2 + t_count).Font = New Font("ＭＳ Ｐ明朝", 8)
                                End If
                                'お客様名文字数で文字サイズ変更
                                If Len(name_01) = 25 - 12 Or Len(name_01) = 25 - 11 Then
                                    sect(3 + t_count).Font = New Font("ＭＳ Ｐ明朝", 12)
                                ElseIf Len(name_01) = 25 - 10 Or Len(name_01) = 25 - 9 Then
                                    sect(3 + t_count).Font = New Font("ＭＳ Ｐ明朝", 11)
                                ElseIf Len(name_01) = 25 - 8 Or Len(name_01) = 25 - 7 Or Len(name_01) = 25 - 6 Then
                                    sect(3 + t_count).Font = New Font("ＭＳ Ｐ明朝", 10)
                                ElseIf Len(name_01) = 25 - 5 Then
                                    sect(3 + t_count).Font = New Font("ＭＳ Ｐ明朝", 9)
                                End If

                                If name_01 <> "" Then

                                    corp_kind_01 = str_arr(4, print_count_a)

                                    If corp_kind_01 = "" Or corp_kind_01 = "個人" Then
                                        name_01 += "　様"

                                    Else
                                        name_01 += "　御中"
                                    End If

                                End If
                                print_count_a = print_count_a + 1
                            End If
                        End If

                        sect(0 + t_count).Text = zip_code
                        sect(1 + t_count).Text = address_01
                        sect(2 + t_count).Text = address_02
                        sect(3 + t_count).Text = name_01

                        lable_count = lable_count - 1
                        sect_cnt = sect_cnt + 1
                    End While

                    Try

                        report_14_in.Run()
                        ' Pages of each run are appended in order, so page order in the PDF
                        ' follows record order.
                        report_14.Document.Pages.AddRange(report_14_in.Document.Pages)

                    Catch ex As Exception
                        Dim msg As String = "ファイル出力時にエラーが発生しました。" & vbNewLine
                        msg &= "対応しているプリンタドライバがありません。" & vbNewLine
                        msg &= "（" & ex.Message & "）"

                        ErrMsgDialog_2(msg)
                        Me.Cursor = Cursors.Default
                        Return False
                    End Try
                    If print_count_a >= rangecount Then
                        Exit Do
                    End If
                Loop While True

                ' One PDF holds every 14-label page.
                Me.PdfExport1.Export(report_14.Document, Me.SaveFDlg.FileName)


                print14 = True

            Else
                print14 = False

            End If

            Me.Cursor = Cursors.Default

        Catch ex As Exception

            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & Chr(13) & Chr(10) & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Function

    ''' <summary>
    ''' Fills 18 labels per page on report_A4_18, with skip values up to 17. Size reductions start
    ''' at shorter lengths and go down to 7 pt.
    ''' </summary>
    Public Function print18(ByVal str_arr(,) As String) As Boolean
        Try

            Dim print_count As Integer = 18

            Dim report_18 As New report_A4_18


            Dim lable_count As Integer = 0

            If txtSkip.Text <> "" Then
                lable_count = CInt(txtSkip.Text)
            End If

            If SaveFDlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                Me.Cursor = Cursors.WaitCursor

                ' Record count; with 40 records and no skip, three pages are produced holding 18,
                ' 18 and 4 records.
                Dim rangecount As Integer = str_arr.GetUpperBound(1) + 1
                Dim print_count_a As Integer = 0

                Do

                    ' New instance per page, so each page's fonts start from the template.
                    Dim report_18_in As New report_A4_18
                    Dim sect As New ArrayList

                    sect.Add(report_18_in.TextBox1)

                    sect.Add(report_18_in.TextBox2)
                    sect.Add(report_18_in.TextBox3)
                    sect.Add(report_18_in.TextBox4)
                    sect.Add(report_18_in.TextBox5)


                    sect.Add(report_18_in.TextBox6)
                    sect.Add(report_18_in.TextBox7)
                    sect.Add(report_18_in.TextBox8)
                    sect.Add(report_18_in.TextBox9)
                    sect.Add(report_18_in.TextBox10)


                    sect.Add(report_18_in.TextBox11)
                    sect.Add(report_18_in.TextBox12)
                    sect.Add(report_18_in.TextBox13)
                    sect.Add(report_18_in.TextBox14)
                    sect.Add(report_18_in.TextBox15)

                    sect.Add(report_18_in.TextBox16)
                    sect.Add(report_18_in.TextBox17)
                    sect.Add(report_18_in.TextBox18)
                    sect.Add(report_18_in.TextBox19)
                    sect.Add(report_18_in.TextBox20)

                    sect.Add(report_18_in.TextBox21)
                    sect.Add(report_18_in.TextBox22)
                    sect.Add(report_18_in.TextBox23)
                    sect.Add(report_18_in.TextBox24)
                    sect.Add(report_18_in.TextBox25)

                    sect.Add(report_18_in.TextBox26)
                    sect.Add(report_18_in.TextBox27)
                    sect.Add(report_18_in.TextBox28)
                    sect.Add(report_18_in.TextBox29)
                    sect.Add(report_18_in.TextBox30)

                    sect.Add(report_18_in.TextBox31)
                    sect.Add(report_18_in.TextBox32)
                    sect.Add(report_18_in.TextBox33)
                    sect.Add(report_18_in.TextBox34)
                    sect.Add(report_18_in.TextBox35)

                    sect.Add(report_18_in.TextBox36)
                    sect.Add(report_18_in.TextBox37)
                    sect.Add(report_18_in.TextBox38)
                    sect.Add(report_18_in.TextBox39)
                    sect.Add(report_18_in.TextBox40)

                    sect.Add(report_18_in.TextBox41)
                    sect.Add(report_18_in.TextBox42)
                    sect.Add(report_18_in.TextBox43)
                    sect.Add(report_18_in.TextBox44)
                    sect.Add(report_18_in.TextBox45)

                    sect.Add(report_18_in.TextBox46)
                    sect.Add(report_18_in.TextBox47)
                    sect.Add(report_18_in.TextBox48)

                    sect.Add(report_18_in.TextBox49)
                    sect.Add(report_18_in.TextBox50)
                    sect.Add(report_18_in.TextBox51)
                    sect.Add(report_18_in.TextBox52)

                    sect.Add(report_18_in.TextBox53)
                    sect.Add(report_18_in.TextBox54)
                    sect.Add(report_18_in.TextBox55)
                    sect.Add(report_18_in.TextBox56)

                    sect.Add(report_18_in.TextBox57)
                    sect.Add(report_18_in.TextBox58)
                    sect.Add(report_18_in.TextBox59)
                    sect.Add(report_18_in.TextBox60)

                    sect.Add(report_18_in.TextBox61)
                    sect.Add(report_18_in.TextBox62)
                    sect.Add(report_18_in.TextBox63)
                    sect.Add(report_18_in.TextBox64)

                    sect.Add(report_18_in.TextBox65)
                    sect.Add(report_18_in.TextBox66)
                    sect.Add(report_18_in.TextBox67)
                    sect.Add(report_18_in.TextBox68)

                    sect.Add(report_18_in.TextBox69)
                    sect.Add(report_18_in.TextBox70)
                    sect.Add(report_18_in.TextBox71)
                    sect.Add(report_18_in.TextBox72)

                    Dim sect_cnt As Integer = 0
                    While sect_cnt < print_count
                        ' The last slot, 17, gives 68, which addresses TextBox69 to TextBox72.
                        Dim t_count As Integer = CInt(sect_cnt * 4)

                        Dim zip_code As String = ""
                        Dim address_01 As String = ""
                        Dim address_02 As String = ""
                        Dim name_01 As String = ""
                        Dim corp_kind_01 As String = ""
                        If lable_count <= 0 Then
                            If print_count_a < rangecount Then
                                zip_code = str_arr(0, print_count_a)
                                If zip_code <> "" Then zip_code = "〒" & zip_code
                                address_01 = Mid(str_arr(1, print_count_a), 1, 25)
                                address_02 = Mid(str_arr(2, print_count_a), 1, 25)
                                name_01 = Mid(str_arr(3, print_count_a), 1, 20)
                                '住所文字数で文字サイズ変更
                                If Len(address_01) = 25 - 6 Then
                                    sect(1 + t_count).Font = New Font("ＭＳ Ｐ明朝", 9)
                                ElseIf Len(address_01) = 25 - 5 Or Len(address_01) = 25 - 4 Then
                                    sect(1 + t_count).Font = New Font("ＭＳ Ｐ明朝", 8)
                                ElseIf Len(address_01) = 25 - 3 Or Len(address_01) = 25 - 2 Or _
                                       Len(address_01) = 25 - 1 Or Len(address_01) = 25 Then
                                    sect(1 + t_count).Font = New Font("ＭＳ Ｐ明朝", 7)
                                End If
                                '住所(番地)文字数で文字サイズ変更
                                If Len(address_02) = 25 - 7 Then
                                    sect(2 + t_count).Font = New Font("ＭＳ Ｐ明朝", 9)
                                ElseIf Len(address_02) = 25 - 6 Or Len(address_02) = 25 - 5 Then
                                    sect(2 + t_count).Font = New Font("ＭＳ Ｐ明朝", 8)
                                ElseIf Len(address_02) = 25 - 4 Or Len(address_02) = 25 - 3 Or _
                                            Len(address_02) = 25 - 2 Or Len(address_02) = 25 - 1 Or _
                                            Len(address_02) = 25 Then
                                    sect(2 + t_count).Font = New Font("ＭＳ Ｐ明朝", 7)
                                End If
                                'お客様名文字数で文字サイズ変更
                                If Len(name_01) = 25 - 15 Or Len(name_01) = 25 - 14 Then
                                    ' Name sizes: 10 to 11 characters get 12 pt, 12 gets 11 pt, 13
                                    ' to 15 get 10 pt, 16 gets 9 pt, 17 to 18 get 8 pt, and 19 to
                                    ' 20 get 7 pt. Names of 9 or fewer characters keep the
                                    ' template's font.
                                    sect(3 + t_count).Font = New Font("ＭＳ Ｐ明朝", 12)
                                ElseIf Len(name_01) = 25 - 13 Then
                                    sect(3 + t_count).Font = New Font("ＭＳ Ｐ明朝", 11)
                                ElseIf Len(name_01) = 25 - 12 Or Len(name_01) = 25 - 11 Or Len(name_01) = 25 - 10 Then
                                    sect(3 + t_count).Font = New Font("ＭＳ Ｐ明朝", 10)
                                ElseIf Len(name_01) = 25 - 9 Then
                                    sect(3 + t_count).Font = New Font("ＭＳ Ｐ明朝", 9)
                                ElseIf Len(name_01) = 25 - 8 Or Len(name_01) = 25 - 7 Then
                                    sect(3 + t_count).Font = New Font("ＭＳ Ｐ明朝", 8)
                                ElseIf Len(name_01) = 25 - 6 Or Len(name_01) = 25 - 5 Then
                                    sect(3 + t_count).Font = New Font("ＭＳ Ｐ明朝", 7)
                                End If

                                If name_01 <> "" Then

                                    corp_kind_01 = str_arr(4, print_count_a)

                                    If corp_kind_01 = "" Or corp_kind_01 = "個人" Then
                                        name_01 += "　様"

                                    Else
                                        name_01 += "　御中"
                                    End If

                                End If
                                ' Only placed records advance the index checked by the exit test.
                                print_count_a = print_count_a + 1
                            End If
                        End If

                        sect(0 + t_count).Text = zip_code
                        sect(1 + t_count).Text = address_01
                        sect(2 + t_count).Text = address_02
                        sect(3 + t_count).Text = name_01

                        lable_count = lable_count - 1
                        sect_cnt = sect_cnt + 1
                    End While

                    Try

                        report_18_in.Run()
                        ' Appends this page's output to the container exported at the end.
                        report_18.Document.Pages.AddRange(report_18_in.Document.Pages)

                    Catch ex As Exception
                        Dim msg As String = "ファイル出力時にエラーが発生しました。" & vbNewLine
                        msg &= "対応しているプリンタドライバがありません。" & vbNewLine
                        msg &= "（" & ex.Message & "）"

                        ErrMsgDialog_2(msg)
                        Me.Cursor = Cursors.Default
                        Return False
                    End Try
                    If print_count_a >= rangecount Then
                        Exit Do
                    End If
                Loop While True

                Me.PdfExport1.Export(report_18.Document, Me.SaveFDlg.FileName)


                ' Reached only after the export call returned without an exception.
                print18 = True

            Else
                print18 = False

            End If

            Me.Cursor = Cursors.Default

        Catch ex As Exception

            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & Chr(13) & Chr(10) & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Function

    ''' <summary>
    ''' Produces one report_postcard page per record and exports them as one PDF. txtSkip is not
    ''' read here, which matches 0 being the only skip allowed for this layout.
    ''' </summary>
    Function printLetter(ByVal str_arr(,) As String) As Boolean
        Try
            Dim max_num As Integer

            Dim report_01 As New report_postcard

            If SaveFDlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                Me.Cursor = Cursors.WaitCursor

                ' Number of records, and so the number of postcard pages.
                max_num = str_arr.GetUpperBound(1) + 1

                Dim i As Integer = 0
                ' Each pass emits one postcard, and the loop exits right after the page holding
                ' the last record.
                Do

                    ' A fresh instance per card, so a font shrunk for one long address does not
                    ' affect later cards.
                    Dim report_01_in As New report_postcard
                    Dim zip_code As String = ""
                    Dim address_01 As String = ""
                    Dim address_02 As String = ""
                    Dim name_01 As String = ""
                    Dim corp_kind_01 As String = ""
                    ' Always true on entry, because the loop exits as soon as i reaches max_num.
                    If i < max_num Then


                        zip_code = str_arr(0, i)
                        If zip_code <> "" Then zip_code = "〒" & zip_code
                        address_01 = Mid(str_arr(1, i), 1, 25)
                        address_02 = Mid(str_arr(2, i), 1, 25)
                        ' Same truncation as the label layouts: 25 characters per address line and
                        ' 20 for the name.
                        name_01 = Mid(str_arr(3, i), 1, 20)
                        '住所文字数で文字サイズ変更
                        If Len(address_01) = 25 - 2 Or Len(address_01) = 25 - 1 Then
                            report_01_in.TextBox2.Font = New Font("ＭＳ Ｐ明朝", 9)
                        ElseIf Len(address_01) = 25 Then
                            report_01_in.TextBox2.Font = New Font("ＭＳ Ｐ明朝", 8)
                        End If

                        '住所(番地)文字数で文字サイズ変更
                        If Len(address_02) = 25 - 3 Or Len(address_02) = 25 - 2 Then
                            report_01_in.TextBox3.Font = New Font("ＭＳ Ｐ明朝", 9)
                        ElseIf Len(address_02) = 25 - 1 Or Len(address_02) = 25 Then
                            report_01_in.TextBox3.Font = New Font("ＭＳ Ｐ明朝", 8)
                        End If

                        'お客様名文字数で文字サイズ変更
                        If Len(name_01) = 25 - 13 Or Len(name_01) = 25 - 12 Or Len(name_01) = 25 - 11 Then
                            ' Name sizes: 12 to 14 characters get 12 pt, 15 gets 11 pt, 16 to 17
                            ' get 10 pt, 18 to 19 get 9 pt, and 20 gets 8 pt.
                            report_01_in.TextBox4.Font = New Font("ＭＳ Ｐ明朝", 12)
                        ElseIf Len(name_01) = 25 - 10 Then
                            report_01_in.TextBox4.Font = New Font("ＭＳ Ｐ明朝", 11)
                        ElseIf Len(name_01) = 25 - 9 Or Len(name_01) = 25 - 8 Then
                            report_01_in.TextBox4.Font = New Font("ＭＳ Ｐ明朝", 10)
                        ElseIf Len(name_01) = 25 - 7 Or Len(name_01) = 25 - 6 Then
                            report_01_in.TextBox4.Font = New Font("ＭＳ Ｐ明朝", 9)
                        ElseIf Len(name_01) = 25 - 5 Then
                            report_01_in.TextBox4.Font = New Font("ＭＳ Ｐ明朝", 8)
                        End If

                        If name_01 <> "" Then

                            ' The same honorific rule as the labels; it is applied only to a
                            ' non-empty name.
                            corp_kind_01 = str_arr(4, i)

                            If corp_kind_01 = "" Or corp_kind_01 = "個人" Then
                                name_01 += "　様"

                            Else
                                name_01 += "　御中"
                            End If

                        End If
                        ' Moves to the next record; the exit test below compares this index with
                        ' max_num.
                        i = i + 1

                    End If

                    ' The card's four boxes in fixed order: TextBox1 zip, TextBox2 and TextBox3
                    ' address lines, and TextBox4 name.
                    report_01_in.TextBox1.Text = zip_code
                    report_01_in.TextBox2.Text = address_01
                    report_01_in.TextBox3.Text = address_02
                    report_01_in.TextBox4.Text = name_01


                    Try

                        ' Runs the single card and moves its page into the container.
                        report_01_in.Run()
                        report_01.Document.Pages.AddRange(report_01_in.Document.Pages)

                    Catch ex As Exception
                        Dim msg As String = "ファイル出力時にエラーが発生しました。" & vbNewLine
                        msg &= "対応しているプリンタドライバがありません。" & vbNewLine
                        msg &= "（" & ex.Message & "）"

                        ErrMsgDialog_2(msg)
                        Me.Cursor = Cursors.Default
                        ' A failed card aborts the export, and no file is written.
                        Return False
                    End Try
                    If i >= max_num Then
                        Exit Do
                    End If
                Loop While True


                ' All cards go into one PDF at the chosen path.
                Me.PdfExport1.Export(report_01.Document, Me.SaveFDlg.FileName)


                printLetter = True

            Else
                printLetter = False

            End If

            Me.Cursor = Cursors.Default

        Catch ex As Exception

            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message & Chr(13) & Chr(10) & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Function

    ''' <summary>
    ''' Clicking a layout's picture selects its radio button, which btn_print_Click and print read
    ''' to choose the layout.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        rb_12a.Checked = True
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        rb_12b.Checked = True
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        rb_14.Checked = True
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        rb_18.Checked = True
    End Sub

    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        rb_letter.Checked = True
    End Sub
End Class
