''' <summary>
''' RFM分析 層別一覧。MainWindow が param_* を設定してから initForm を呼ぶ。
''' </summary>
Public Class frm_customer_layer_sample

    ' 顧客層名
    Public param_customer_name As String
    ' 層の条件
    Public param_r As Integer
    ''' <summary>
    ''' Only param_r, param_f and param_m are shown in the condition label and passed to the Excel
    ''' report. The query in initForm uses the year, month, range, type and money fields instead.
    ''' </summary>
    Public param_f As Integer
    Public param_m As Integer
    Public param_r_year As Integer
    Public param_r_month As Integer
    Public param_r_type As Integer
    Public param_f_num_min As Integer
    Public param_f_num_max As Integer
    Public param_f_type As Integer
    Public param_m_money As Integer
    Public param_m_type As Integer

    ''' <summary>
    ''' 画面の初期表示（MainWindow が表示のたびに呼ぶ）
    ''' </summary>
    Public Sub initForm()
        Try
            lbl_customer_name.Text = param_customer_name
            lbl_condition.Text = "R：" & param_r & "　F：" & If(param_f_type = 3, "－", CStr(param_f)) & "　M：" & param_m
            ' The grid keeps its designed columns, and the handlers below treat column 0 as the
            ' check box.
            dg_list.AutoGenerateColumns = False
            dg_list.DataSource = SelectLayerSampleCustomer(param_r_year, param_r_month, param_r_type, param_f_num_min, param_f_num_max, _
                                                           param_f_type, param_m_money, param_m_type).Tables(0)
            ' The count is taken from the grid rows after binding, so an empty result shows 0件.
            lbl_count.Text = dg_list.Rows.Count & "件"
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ' End stops the whole application after the error has been logged and shown.
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves both buttons. Each row's check becomes True only when the sender is
    ''' btn_check.
    ''' </summary>
    Private Sub btn_check_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_check.Click, btn_uncheck.Click
        For i As Integer = 0 To dg_list.Rows.Count - 1
            dg_list.Item(0, i).Value = (sender Is btn_check)
        Next
    End Sub

    ''' <summary>
    ''' チェックした顧客の表（一覧の行と同じ並び）
    ''' </summary>
    Private Function CheckedRows() As DataTable
        Dim dt As DataTable = DirectCast(dg_list.DataSource, DataTable)
        ' Clone copies the columns but no rows. ImportRow then adds the ticked rows in grid order.
        Dim result As DataTable = dt.Clone()
        ' EndEdit commits a check box that is still being edited, so a tick the user has just made
        ' is counted.
        dg_list.EndEdit()
        For i As Integer = 0 To dg_list.Rows.Count - 1
            ' DataBoundItem is a DataRowView because initForm binds the grid to a DataTable.
            If dg_list.Item(0, i).Value = True Then result.ImportRow(DirectCast(dg_list.Rows(i).DataBoundItem, DataRowView).Row)
        Next
        Return result
    End Function

    Private Sub btn_csv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_csv.Click
        Try
            ' Here the ticked rows are only counted. The writer below is given the grid itself.
            If CheckedRows().Rows.Count = 0 Then
                ErrMsgDialog("出力する顧客情報にチェックを入れてください。")
                Exit Sub
            End If
            If MsgBox("この操作は記録されます。", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, "帳票出力") = MsgBoxResult.Cancel Then
                Exit Sub
            End If

            Dim frm As New frm_output_csv_layer_sample
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' 0：出力しない、1：出力する（0 顧客CD、1 表示番号は出力しない）
                Dim outputItem() As String = (New CheckBox() {Nothing, Nothing, frm.chk_name, frm.chk_name_kana, frm.chk_zip_code, frm.chk_address1, frm.chk_address2, frm.chk_phone, frm.chk_fax}) _
                    .Select(Function(chk) If(chk IsNot Nothing AndAlso chk.Checked, "1", "0")).ToArray()
                ' outputItem holds nine flags. Positions 0 and 1 are always "0", and positions 2
                ' to 8 follow name, kana, zip, two addresses, phone and fax.
                If New clsCreateCSVFile().createCSVFileExLayerSample(dg_list, outputItem, frm.filename) Then
                    MsgBox("ファイルの出力が完了しました。", MsgBoxStyle.Information, "帳票出力完了")
                Else
                    MsgBox("ファイルの出力に失敗しました。", MsgBoxStyle.Information, "帳票出力失敗")
                End If
                ' This is logged whenever the dialog returns OK, whether writing succeeded or
                ' failed.
                outLog(LOGIN_ID, "帳票出力", "RFM分析層別一覧CSV出力")
            End If
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub btn_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_excel.Click
        Dim dt As DataTable = CheckedRows()
        If dt.Rows.Count = 0 Then
            ErrMsgDialog("出力する顧客情報にチェックを入れてください。")
            Exit Sub
        End If
        ' dt holds copies of the ticked rows taken at click time, and the function passed to
        ' OutputReport writes them to the chosen file.
        frm_Analysis.OutputReport(Me, sfd_output, "サンプル層別事例", _
            Function(file As String) New clsOutput_LayerSample().outputLayerSampleList(dt, file, param_r, param_f, param_m, param_customer_name))
    End Sub

    Private Sub btn_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_back.Click
        ' MdiParent must be a MainWindow, otherwise the conversion throws.
        Dim mdi As MainWindow = MdiParent
        mdi.Event_サンプル層別フォーム()
    End Sub

End Class
