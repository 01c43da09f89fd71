''' <summary>
''' Shows the R, F and M analysis thresholds as label text and lets the user export an RFM report to
''' a chosen file. init_from reads the condition rows when the form loads and again after the
''' condition-setting dialog closes, and it enables the report button only when the fifth label of
''' each kind holds text. Each handler logs any exception, shows an error dialog and then ends the
''' application.
''' </summary>
Public Class frm_output_rfm

    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btn_set_condition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_set_condition.Click
        Try
            ' The dialog is modal, so init_from runs only after it closes and picks up whatever
            ' was saved there.
            frm_set_rfm_condition.ShowDialog()
            init_from()
        Catch ex As Exception
            Dim Log As New clsLog
            Log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub frm_output_rfm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            init_from()
        Catch ex As Exception
            Dim Log As New clsLog
            Log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub init_from()
        Dim ds_condition As DataSet
        Try
            Dim strProcessType() As String = {"R", "F", "M"}

            ' R, F, M 毎に設定値を取得、表示
            Dim loopCount As Integer
            ds_condition = mdl_businessSQL.getRFMAnalysisCondition()

            For loopCount = 0 To strProcessType.Length - 1
                Dim condition_id As Integer = 0
                Dim condition_value As String = ""
                ' The label name is built from the row's CONDITION_ID: R with ID 3 gives
                ' lbl_month_3, and F with ID 3 gives lbl_f_53. An ID with no matching control
                ' makes Controls return Nothing, and the resulting exception ends the application
                ' through the Catch.
                For Each row As DataRow In ds_condition.Tables(0).Select(" CONDITION_TYPE = '" + strProcessType(loopCount) + "'", " CONDITION_ID DESC ")
                    If row("ISENABLE") = 1 Then
                        condition_id = CInt(row("CONDITION_ID"))
                        condition_value = CStr(row("CONDITION_VALUE"))
                        If strProcessType(loopCount) = "R" Then
                            ' The month count is split into years and remaining months, then made
                            ' full-width; a value of 18 gives Fix(1.5) = 1 year and 18 Mod 12 = 6
                            ' months.
                            Controls("lbl_month_" + CStr(condition_id)).Text = StrConv(Fix(condition_value / 12) & "年" & condition_value Mod 12 & "ヶ月以内", VbStrConv.Wide)
                        ElseIf strProcessType(loopCount) = "F" Then
                            Controls("lbl_f_5" + CStr(condition_id)).Text = StrConv(condition_value + "回以上", VbStrConv.Wide)
                        ElseIf strProcessType(loopCount) = "M" Then
                            ' CLng parses the amount and adds group separators, so 1500000 shows
                            ' as 1,500,000円以上.
                            Controls("lbl_m_5" + CStr(condition_id)).Text = CLng(condition_value).ToString("###,###,###,##0") + "円以上"
                        End If
                    Else
                        condition_id = CInt(row("CONDITION_ID"))
                        condition_value = CStr(row("CONDITION_VALUE"))
                        If strProcessType(loopCount) = "R" Then
                            Controls("lbl_month_" + CStr(condition_id)).Text = ""
                        ElseIf strProcessType(loopCount) = "F" Then
                            Controls("lbl_f_5" + CStr(condition_id)).Text = ""
                        ElseIf strProcessType(loopCount) = "M" Then
                            Controls("lbl_m_5" + CStr(condition_id)).Text = ""
                        End If
                    End If

                Next
            Next

            ' An empty fifth label means that level is disabled for that type, and the report
            ' cannot be produced.
            If lbl_month_5.Text = "" Or lbl_f_55.Text = "" Or lbl_m_55.Text = "" Then
                btn_rfm_report.Enabled = False
            Else
                btn_rfm_report.Enabled = True
            End If

        Catch ex As Exception
            Dim Log As New clsLog
            Log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub


    Private Sub btn_rfm_report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_rfm_report.Click
        Try
            ' This is the detail text that outLog records after the export attempt.
            Dim Log As String = "RFM分析"

            ''操作確認

            If MsgBox("この操作は記録されます。", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.Critical, "帳票出力") = MsgBoxResult.Cancel Then
                Exit Sub
            End If

            Dim strFilePath As String
            If SaveFDlg.ShowDialog = DialogResult.OK Then
                strFilePath = SaveFDlg.FileName
                If strFilePath = "" Then
                    ErrMsgDialog("ファイルが指定されていません。")
                    Exit Sub
                End If
            Else
                Exit Sub
            End If

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            Dim result As Integer

            Dim objOrder = New clsOutput_Order()

            ' A return of 0 means success, -1 means failure and -2 means no data. Any other value
            ' shows no message but is still logged.
            result = objOrder.outputRFMReport(strFilePath)

            If result = 0 Then
                MsgBox("ファイルの出力が完了しました。", MsgBoxStyle.Information, "帳票出力完了")
            ElseIf result = -1 Then
                MsgBox("ファイルの出力に失敗しました。", MsgBoxStyle.Information, "帳票出力失敗")
            ElseIf result = -2 Then
                MsgBox("対象データが存在しません。", MsgBoxStyle.Information, "帳票出力")
            End If
            ' The operation is logged whatever the result, because the user was warned above that
            ' it would be recorded.
            outLog(LOGIN_ID, "帳票出力", Log)

            Me.Cursor = System.Windows.Forms.Cursors.Default
        Catch ex As Exception
            Dim Log As New clsLog
            Log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub


End Class
