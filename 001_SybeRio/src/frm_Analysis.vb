''' <summary>
''' 営業情報分析出力
''' </summary>
Public Class frm_Analysis

    ''' <summary>
    ''' 画面の初期表示（MainWindow が表示のたびに呼ぶ）
    ''' </summary>
    Public Sub initForm()
        Try
            ' 年は営業データの最初の年から来年まで。既定は今年度（4月～翌3月）
            Dim fiscalYear As Integer = If(Now.Month < 4, Now.Year - 1, Now.Year)
            ' Year items are rebuilt on each call, so showing the form again does not add
            ' duplicates.
            cmb_start_year.Items.Clear()
            cmb_end_year.Items.Clear()
            ' The Math.Min keeps the default start year in the list even when the business data
            ' starts later. For example, in February 2025 the fiscal year is 2024 and the list
            ' ends at 2026, so the default end year 2025 is also present.
            For y As Integer = Math.Min(GetBusinessStartYear(), fiscalYear) To Now.Year + 1
                cmb_start_year.Items.Add(CStr(y))
                cmb_end_year.Items.Add(CStr(y))
            Next
            cmb_start_year.Text = CStr(fiscalYear)
            cmb_start_month.Text = "04"
            cmb_end_year.Text = CStr(fiscalYear + 1)
            cmb_end_month.Text = "03"
            cmb_start_fiscal_month.Text = "04"
            rdo_div1_month.Checked = True
            rdo_div2_sales.Checked = True

            ' SelectedIndex 0 throws if the person list is empty; the handler below then logs it
            ' and ends the whole application.
            cmb_salesman.DataSource = getPersonList_sp.Tables(0)
            cmb_salesman.DisplayMember = "NAME"
            cmb_salesman.ValueMember = "PERSON_CD"
            cmb_salesman.SelectedIndex = 0
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' グラフの種類：1 上期（4月～9月）、2 下期（10月～翌3月）、3 任意月
    ''' </summary>
    Friend Shared Function GetGraphType(ByVal sy As Integer, ByVal sm As Integer, ByVal ey As Integer, ByVal em As Integer) As Integer
        ' And evaluates every test. For example, 2024/04 to 2024/09 gives 1, 2024/10 to 2025/03
        ' gives 2, and 2024/04 to 2025/03 gives 3.
        If sm = 4 And em = 9 And ey = sy Then Return 1
        If sm = 10 And em = 3 And ey = sy + 1 Then Return 2
        Return 3
    End Function

    ''' <summary>
    ''' 集計区分×集計項目のグラフ出力
    ''' </summary>
    Private Sub btn_graph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_graph.Click
        Dim sy As String = cmb_start_year.Text, sm As String = cmb_start_month.Text
        Dim ey As String = cmb_end_year.Text, em As String = cmb_end_month.Text
        ' The period check compares year and month as joined strings, e.g. "202410" > "202503" is
        ' False. This ordering holds only for four-digit years and two-digit months, as the
        ' defaults use.
        If sy = "" Or sm = "" Or ey = "" Or em = "" OrElse sy & sm > ey & em Then
            ErrMsgDialog("対象期間が正しくありません。")
            Exit Sub
        End If
        ' div1 and div2 index the title arrays below, so their constants must be 0 to 2 in the
        ' order of those names; another value throws there.
        Dim div1 As Integer = If(rdo_div1_person.Checked, ANALYSIS_DIV1_TANTOUSYA, If(rdo_div1_month.Checked, ANALYSIS_DIV1_TUKI, ANALYSIS_DIV1_HIKIAIKUBUN))
        Dim div2 As Integer = If(rdo_div2_sales.Checked, ANALYSIS_DIV2_URIAGE, If(rdo_div2_margin.Checked, ANALYSIS_DIV2_ARARI, ANALYSIS_DIV2_JYUTYUU))
        Dim title As String = {"担当者別", "月別", "引合区分別"}(div1) & {"売上", "粗利", "受注率"}(div2)

        ' The lambda is only stored here; the report is built after OutputReport has confirmed and
        ' a file has been chosen.
        Output(title, Function(file As String) OutputGraph(div1, div2, title, sy, sm, ey, em, file))
    End Sub

    Private Function OutputGraph(ByVal div1 As Integer, ByVal div2 As Integer, ByVal title As String, _
                                 ByVal sy As String, ByVal sm As String, ByVal ey As String, ByVal em As String, ByVal file As String) As Integer
        Dim objOutput As New clsOutput_Order
        Dim type As Integer = GetGraphType(CInt(sy), CInt(sm), CInt(ey), CInt(em))
        Dim estimateMoney As String = "0"

        If div2 = ANALYSIS_DIV2_JYUTYUU Then
            ' 受注率は期間の見積総額で割るため、受注か見積がなければ対象データなし
            estimateMoney = selectEstimateMoney(sy, sm, ey, em)
            ' Returning -2 makes OutputReport show the no-data message instead of failure.
            If selectTotalOrderMoney(sy, sm, ey, em) = 0 Or CDec(estimateMoney) = 0 Then Return -2
        End If

        Select Case div1
            Case ANALYSIS_DIV1_TUKI
                If div2 = ANALYSIS_DIV2_JYUTYUU Then
                    ' Type 3, any month range, uses the Ex queries; the half-year types use the
                    ' plain ones.
                    Return objOutput.outputOrderRatioGraph(type, estimateMoney, If(type = 3, selectOrderRatioEx(sy, sm, ey, em), selectOrderRatio(sy, sm, ey, em)), _
                                                           file, CInt(sy), CInt(sm), CInt(ey), CInt(em))
                End If
                Dim ds As DataSet
                If div2 = ANALYSIS_DIV2_URIAGE Then
                    ds = If(type = 3, selectMonthlyOrderMoneyEx(sy, sm, ey, em), selectMonthlyOrderMoney(sy, sm, ey, em))
                Else
                    ds = If(type = 3, selectMonthlyMarginMoneyEx(sy, sm, ey, em), selectMonthlyMarginMoney(sy, sm, ey, em))
                End If
                Return objOutput.outputOrderMoneyGraph(type, title, ds, CInt(sy), CInt(sm), CInt(ey), CInt(em), file, title)

            Case ANALYSIS_DIV1_TANTOUSYA
                If div2 = ANALYSIS_DIV2_JYUTYUU Then
                    Return objOutput.outputGraphByDiv(title, selectPersonOrderRatio(sy, sm, ey, em, estimateMoney), 1, file, title)
                End If
                ' 目標対実績
                Return objOutput.outputGraph(title, If(div2 = ANALYSIS_DIV2_URIAGE, selectPersonOrderMoney(sy, sm, ey, em), selectPersonMarginMoney(sy, sm, ey, em)), 0, file, title)

            ' Every div1 other than month and person lands here, which is the inquiry-division
            ' case.
            Case Else
                If div2 = ANALYSIS_DIV2_JYUTYUU Then
                    Return objOutput.outputGraphByDiv(title, selectInquiryMarginRatio(sy, sm, ey, em, estimateMoney), 1, file, title)
                End If
                Return objOutput.outputGraphByDiv(title, If(div2 = ANALYSIS_DIV2_URIAGE, selectInquiryOrderMoney(sy, sm, ey, em), selectInquiryMarginMoney(sy, sm, ey, em)), 0, file, title)
        End Select
    End Function

    Private Sub btn_repetition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_repetition.Click
        ' The same name serves as screen id, graph title and sheet name, and ratiotype 0 formats
        ' the values as plain numbers.
        Output("リピート分析", Function(file As String) New clsOutput_Order().outputRepetitionReport("リピート分析", selectRepetitionData(), 0, file, "リピート分析"))
    End Sub

    Private Sub btn_ob_report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ob_report.Click
        ' CInt throws on an empty fiscal month; the lambda runs inside OutputReport's Try, so this
        ' is logged there and ends the application.
        Output("年度別OB率", Function(file As String) New clsOutput_Order().outputOBReport(file, CInt(cmb_start_fiscal_month.Text)))
    End Sub

    Private Sub btn_all_repet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_all_repet.Click
        Output("年度別顧客リピート率", Function(file As String) New clsOutput_Order().outputAllRepetReport(file, CInt(cmb_start_fiscal_month.Text)))
    End Sub

    Private Sub btn_rank_list_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_rank_list.Click
        If cmb_salesman.Text = "" Then
            ErrMsgDialog("担当者を選択してください。")
            Exit Sub
        End If
        Dim title() As String = {"ランク", "受付日", "見積日", "状況", "氏名", "物件名", "電話番号", "住所", "見積金額"}
        ' SelectedValue is the PERSON_CD column set as ValueMember in initForm.
        Output("ランク別一覧", Function(file As String) New clsOutput_RankList().outputRanklist(title, selectRankList(CStr(cmb_salesman.SelectedValue)), file))
    End Sub

    ''' <summary>
    ''' 帳票出力の共通処理（確認、保存先、結果表示、ログ記録）。層別の画面からも使う
    ''' </summary>
    Friend Shared Sub OutputReport(ByVal frm As Form, ByVal sfd As SaveFileDialog, ByVal screenId As String, ByVal outputFile As Func(Of String, Integer))
        ' Cancelling either dialog exits before any output and before the log entry, so only
        ' attempted outputs are recorded.
        Try
            If MsgBox("この操作は記録されます。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel, "帳票出力") = MsgBoxResult.Cancel Then
                Exit Sub
            End If
            ' The screen id becomes the suggested file name.
            sfd.FileName = screenId
            If sfd.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
            If sfd.FileName = "" Then
                ErrMsgDialog("ファイルが指定されていません。")
                Exit Sub
            End If

            frm.Cursor = Cursors.WaitCursor
            ' outputFile returns 0 for success, -2 for no data and any other value for failure,
            ' matching the three messages below.
            Dim result As Integer = outputFile(sfd.FileName)
            frm.Cursor = Cursors.Default

            If result = 0 Then
                MsgBox("ファイルの出力が完了しました。", MsgBoxStyle.Information, "帳票出力完了")
            ElseIf result = -2 Then
                MsgBox("対象データが存在しません。", MsgBoxStyle.Information, "帳票出力")
            Else
                ' The log entry is written after every result, failure included.
                MsgBox("ファイルの出力に失敗しました。", MsgBoxStyle.Information, "帳票出力失敗")
            End If
            'ログ記録
            outLog(LOGIN_ID, "帳票出力", screenId)
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ' After the message, End stops the whole application rather than just this screen.
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub Output(ByVal screenId As String, ByVal outputFile As Func(Of String, Integer))
        OutputReport(Me, sfd_output, screenId, outputFile)
    End Sub

    Private Sub btn_cpo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cpo.Click
        Dim frm As New frm_analtsis_cpo
        frm.ShowDialog()
    End Sub

    Private Sub btn_rfm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_rfm.Click
        Dim frm As New frm_output_rfm
        frm.ShowDialog()
    End Sub

    Private Sub btn_layer_sample_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_layer_sample.Click
        ' MdiParent is cast to MainWindow, so these buttons need the form to be shown as a child
        ' of MainWindow.
        Dim mdi As MainWindow = MdiParent
        mdi.Event_サンプル層別フォーム()
    End Sub

    Private Sub btn_provisional_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_provisional.Click
        Dim mdi As MainWindow = MdiParent
        mdi.Event_分析対象追加データ一覧フォーム()
    End Sub

    ''' <summary>
    ''' 営業情報メニューに戻る
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim mdi As MainWindow = MdiParent

            mdi.Event_営業情報メニューへ()
        Catch ex As Exception
            Dim log As New clsLog

            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

End Class
