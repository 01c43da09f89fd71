''' <summary>
''' Sales analysis through the screens as the business menu joins them: the analysis screen's
''' outputs, CPO, RFM, the layer samples and the provisional data. Made-up cases in fiscal years 2024 and 2025:
''' 分析一郎 (two delivered orders, 2024/06 and 2025/06) and 分析二郎 (one case in negotiation), salesman 分析次郎.
''' </summary>
Public Class AnalysisTests

    ''' <summary>
    ''' The same codes are used by the seeding below and by the cleanup at the start of each test,
    ''' so reruns do not add duplicates.
    ''' </summary>
    Private Const CUS1 As Integer = 9811, CUS2 As Integer = 9812, PERSON As Integer = 981, SALESMAN As String = "分析次郎"
    ''' <summary>
    ''' A fixed folder shared by all tests in this class. The constructor empties it, so File.Exists
    ''' checks only see files written by the current test.
    ''' </summary>
    Private ReadOnly Dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "analysis-tests")).FullName

    Public Sub New()
        UseTestDatabase()
        ' Overwrites the copies under Application.StartupPath with the templates from the test
        ' output folder, because the screens look for their Excel templates there.
        Dim dest As String = Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Excel_Template")).FullName
        For Each t As String In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Excel_Template"))
            File.Copy(t, Path.Combine(dest, Path.GetFileName(t)), True)
        Next
        For Each f As String In Directory.GetFiles(Dir)
            File.Delete(f)
        Next
        ' Rows keyed by business code are removed before the businesses, houses, jobs and
        ' customers they hang off. The cleanup matches every customer whose name starts with 分析,
        ' so customers made by the registration tests are removed as well.
        For Each t As String In {"TBL_ORDER", "TBL_ESTIMATE", "TBL_APPLIANCE", "TBL_MEMO"}
            Exec("DELETE FROM " & t & " WHERE BUSINESS_CD IN (SELECT BUSINESS_CD FROM TBL_BUSINESS WHERE CUSTOMER_CD IN (SELECT CUSTOMER_CD FROM TBL_CUSTOMER WHERE NAME LIKE '分析%'))")
        Next
        For Each t As String In {"TBL_BUSINESS", "TBL_HOUSE", "TBL_JOB", "TBL_CUSTOMER"}
            Exec("DELETE FROM " & t & " WHERE CUSTOMER_CD IN (SELECT CUSTOMER_CD FROM TBL_CUSTOMER WHERE NAME LIKE '分析%')")
        Next
        ' Provisional rows are tied to no customer code, so they are matched by name only.
        Exec("DELETE FROM TBL_PROVISIONAL_DATA WHERE NAME LIKE '分析%'")
        ' The person's targets are deleted before the person, and both are inserted again fresh.
        ' This also removes the 2026 target that SalesByPerson_TargetWithoutOrders_ShowsTarget
        ' adds.
        Exec("DELETE FROM TBL_MST_PERSONS_TARGET WHERE PERSON_CD = ?", PERSON)
        Exec("DELETE FROM TBL_MST_PERSON WHERE PERSON_CD = ?", PERSON)
        Exec("INSERT INTO TBL_MST_PERSON (PERSON_CD, NAME, GROUP_CD, GROUP_NAME, REGIST_NO, RETIREMENT_FLG) VALUES (?, ?, 1, '営業', '0', 0)", PERSON, SALESMAN)
        Exec("INSERT INTO TBL_MST_PERSONS_TARGET (GROUP_CD, PERSON_CD, TARGET_YEAR, SALES_6) VALUES (1, ?, 2024, 900000)", PERSON)
        ' Takes whatever inquiry name comes first in the JNK list; it only has to be a value the
        ' screens know.
        Dim jnk As String = CStr(Query("SELECT NAME FROM TBL_NAME WHERE NAME_DIV = 'JNK'").Rows(0)(0))
        For Each c As Object() In {New Object() {CUS1, "分析一郎"}, New Object() {CUS2, "分析二郎"}}
            Exec("INSERT INTO TBL_CUSTOMER (CUSTOMER_CD, NAME, NAME_KANA, ZIP_CODE, ADDRESS1, ADDRESS2, PHONE, RANK) VALUES (?, ?, 'ブンセキ', '100-0002', '東京都千代田区', '2-2', ?, 'A')", c(0), c(1), "03-9811-" & c(0))
            Exec("INSERT INTO TBL_HOUSE (CUSTOMER_CD, HOUSE_CD, HOUSE_NAME, ADDRESS, ADDRESS2) VALUES (?, 1, '本宅', '東京都千代田区', '2-2')", c(0))
        Next
        ' code, customer, status, reception, order, delivery, estimate, order money, margin
        For Each b As Object() In {New Object() {9811, CUS1, 3, #5/10/2024#, #6/1/2024#, #7/20/2024#, 1100000, 1000000, 300000},
                                   New Object() {9812, CUS1, 3, #5/10/2025#, #6/10/2025#, #8/1/2025#, 900000, 800000, 200000},
                                   New Object() {9813, CUS2, 1, #10/1/2025#, Nothing, Nothing, 500000, Nothing, Nothing}}
            ' The name-based cleanup only reaches cases of 分析 customers. Deleting by code also
            ' clears a case that uses this code under any other customer.
            Exec("DELETE FROM TBL_BUSINESS WHERE BUSINESS_CD = ?", b(0))
            Exec("INSERT INTO TBL_BUSINESS (BUSINESS_CD, CUSTOMER_CD, HOUSE_CD, STATUS, RECEPTIONIST_DATE, SALESMAN_CD, SALESMAN_NAME, RANK, INQUIRY_DIV, DELIVERY_DATE) VALUES (?, ?, 1, ?, ?, ?, ?, 'B', ?, ?)",
                 b(0), b(1), b(2), b(3), PERSON, SALESMAN, jnk, If(b(5), DBNull.Value))
            Exec("INSERT INTO TBL_ESTIMATE (BUSINESS_CD, CONSTRUCTION_NAME, ESTIMATE_DATE, ESTIMATE_MONEY) VALUES (?, '分析工事', ?, ?)", b(0), b(3), b(6))
            ' An order row is written only when there is an order date, so the CUS2 case stays in
            ' negotiation.
            If b(4) IsNot Nothing Then Exec("INSERT INTO TBL_ORDER (BUSINESS_CD, ORDER_DATE, LAST_ORDER_MONEY, GROSS_MARGIN_MONEY) VALUES (?, ?, ?, ?)", b(0), b(4), b(7), b(8))
        Next
    End Sub

    ''' <summary>The analysis screen as the business menu opens it.</summary>
    Private Shared Function OpenAnalysis(ByVal main As MainWindow) As frm_Analysis
        UseTestDatabase()   ' the login screen has read conf.ini of the (shared) test host folder
        ' Opens the business menu and clicks its analysis button, which is the path a user takes,
        ' and then returns the analysis form that the main window holds.
        main.Event_営業情報メニューへ()
        main.fromBusinessMenu.btn_analysis.PerformClick()
        Return main.frmAnalysis
    End Function

    Private Shared Sub SetPeriod(ByVal a As frm_Analysis, ByVal sy As String, ByVal sm As String, ByVal ey As String, ByVal em As String)
        a.cmb_start_year.Text = sy : a.cmb_start_month.Text = sm : a.cmb_end_year.Text = ey : a.cmb_end_month.Text = em
    End Sub

    ''' <summary>Answers a file dialog (Mono's dialog form) with a file in the test folder.</summary>
    Private Sub AnswerFile(ByVal f As Form, ByVal name As String)
        ' Collects every control of the dialog form by recursion. Then it puts the full path into
        ' the first editable (DropDown) combo box and clicks the first button whose caption, with
        ' "&" removed, is Save or Open. First throws if no such control exists, and Once turns
        ' that into a test failure.
        Dim all As New List(Of Control)
        ' The recursion works because the lambda reads walk when it runs, and by then walk has
        ' been assigned.
        Dim walk As Action(Of Control) = Sub(c)
                                             all.Add(c)
                                             For Each child As Control In c.Controls
                                                 walk(child)
                                             Next
                                         End Sub
        walk(f)
        all.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Path.Combine(Dir, name)
        all.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Save" OrElse b.Text.Replace("&", "") = "Open").PerformClick()
    End Sub

    ''' <summary>
    ''' Forms whose current showing has already been given an action. The entry is cleared when the
    ''' form hides, so each showing gets exactly one action.
    ''' </summary>
    Private ReadOnly handled As New HashSet(Of Form)
    ''' <summary>
    ''' The first exception raised inside a dialog action. Tests throw it again after the
    ''' ModalAnswerer is disposed, because an exception inside the modal loop would not reach the
    ''' test.
    ''' </summary>
    Private failure As Exception

    ''' <summary>Runs the action once per showing of a dialog, posted to the dialog's own modal loop (so that a dialog it
    ''' opens is answered too; Mono shows a file dialog's form again for the next file). A failure closes the dialog.</summary>
    Private Sub Once(ByVal f As Form, ByVal action As Action)
        ' Add returns False for a form already handled, so further onDialog calls during the same
        ' showing do nothing.
        If Not handled.Add(f) Then Return
        AddHandler f.VisibleChanged, Sub() If Not f.Visible Then handled.Remove(f)
        ' The action is posted rather than run here. It then runs inside the dialog's own modal
        ' loop once the dialog is up, so a dialog it opens is answered in turn.
        f.BeginInvoke(Sub()
                          Try
                              action()
                          Catch ex As Exception
                              failure = If(failure, ex)
                              ' Closing the dialog ends its modal loop, so a failed action does
                              ' not leave the test hanging.
                              f.Close()
                          End Try
                      End Sub)
    End Sub

    Private Shared Function IsFileDialog(ByVal f As Form) As Boolean
        ' Any form whose type lives in the Windows Forms assembly itself is taken to be a file
        ' dialog. The application's own dialogs come from a different assembly.
        Return f.GetType().Assembly Is GetType(Form).Assembly
    End Function

    ''' <summary>A click on a grid's button or check cell, as the grid raises it.</summary>
    Private Shared Sub ClickCell(ByVal grid As DataGridView, ByVal column As String, ByVal row As Integer)
        ' OnCellContentClick is protected, so it is called through reflection. This raises
        ' CellContentClick for that column index and row as a real click would, whether or not the
        ' cell is on screen.
        GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(grid, New Object() {New DataGridViewCellEventArgs(grid.Columns(column).Index, row)})
    End Sub

    <Fact>
    Public Sub AnalysisScreen_MakesEachOutput()
        Dim main = StartMainWindow()
        ' The dialog handler captures this variable, so each output below sets name just before
        ' its click to choose the file that the dialog is answered with.
        Dim name As String = ""
        Using answer As New ModalAnswerer(onDialog:=Sub(f) Once(f, Sub() AnswerFile(f, name)))
            Dim a = OpenAnalysis(main)
            ' first half of fiscal 2024, by month, sales: the April–September graph
            SetPeriod(a, "2024", "04", "2024", "09")
            name = "graph.xls"
            a.btn_graph.PerformClick()
            Dim s = Sheet(Path.Combine(Dir, name))
            ' Row 7 of the graph holds June, with 1000000, which is the order money of CUS1's
            ' first case.
            Assert.Equal({"6月", "1000000"}, {s("A7"), s("B7")})
            ' The four outputs below need a salesman, so one is chosen before they run.
            a.cmb_salesman.Text = SALESMAN
            For Each b As Button In {a.btn_repetition, a.btn_ob_report, a.btn_all_repet, a.btn_rank_list}
                name = b.Name & ".xls"
                b.PerformClick()
                Assert.True(File.Exists(Path.Combine(Dir, name)), name)
            Next
            ' Five completion messages, one for the graph and one for each of the four buttons.
            Assert.Equal(5, answer.Messages.Where(Function(m) m = "ファイルの出力が完了しました。").Count())
            Assert.Contains(Sheet(Path.Combine(Dir, "btn_rank_list.xls")).Values, Function(v) v = "分析二郎")
        End Using
        ' Thrown only after the Using block has closed the answerer and its dialogs.
        If failure IsNot Nothing Then Throw failure
        main.Dispose()
    End Sub

    <Fact>
    Public Sub Cpo_ListAddEditDeleteAndYearlyReport()
        ' Removes CPO rows left by earlier runs, so the count below sees only this run's rows.
        Exec("DELETE FROM TBL_ANALYSIS_CPO WHERE MEMO LIKE '分析%'")
        Dim main = StartMainWindow()
        ' Each showing of the register dialog takes one queued row: year, memo, new money, OB
        ' money.
        Dim cpo As frm_analtsis_cpo = Nothing, regist As New Queue(Of String())
        Using answer As New ModalAnswerer(onDialog:=
            Sub(f)
                If TypeOf f Is frm_cpo_regist Then
                    Once(f, Sub()
                                Dim r = DirectCast(f, frm_cpo_regist), v = regist.Dequeue()
                                r.cmb_year.Text = v(0) : r.txt_memo.Text = v(1) : r.txt_new_money.Text = v(2) : r.txt_ob_money.Text = v(3)
                                r.btn_cpo_report.PerformClick()
                                ' A refused registration (the missing memo) leaves the dialog
                                ' open, so it is closed here to let the next step go on.
                                If r.Visible Then r.btn_close.PerformClick()
                            End Sub)
                ElseIf TypeOf f Is frm_analtsis_cpo Then
                    Once(f, Sub()
                    cpo = DirectCast(f, frm_analtsis_cpo)
                    ' add (the first try misses the memo), list, edit, delete, report for fiscal years starting in April
                    regist.Enqueue({"2024", "", "10000", "5000"}) : regist.Enqueue({"2024", "分析チラシ", "10000", "5000"})
                    regist.Enqueue({"2025", "分析看板", "20000", "0"})
                    ' Three adds use up the three queued rows. The first is refused for its empty
                    ' memo, and the other two register a 2024 row and a 2025 row.
                    cpo.btn_add_cpo.PerformClick() : cpo.btn_add_cpo.PerformClick() : cpo.btn_add_cpo.PerformClick()
                    cpo.cmb_year.Text = "2024" : cpo.btn_view.PerformClick()
                    ' Queued before the edit click, because editing opens the same register
                    ' dialog, which takes this row from the queue.
                    regist.Enqueue({"2024", "分析チラシ", "12000", "6000"})
                    ClickCell(cpo.dg_cpo, "col_edit", RowOf(cpo.dg_cpo, "colMemo", "分析チラシ"))
                    cpo.cmb_year.Text = "2025" : cpo.btn_view.PerformClick()
                    ' Deleting the 2025 row leaves only the edited 2024 row. The asserts below
                    ' check its totals: 12000 + 6000 = 18000.
                    ClickCell(cpo.dg_cpo, "col_delete", RowOf(cpo.dg_cpo, "colMemo", "分析看板"))
                    cpo.cmb_month.Text = "4"
                    cpo.btn_cpo_report.PerformClick()
                    cpo.btn_close.PerformClick()
                            End Sub)
                ElseIf IsFileDialog(f) Then
                    Once(f, Sub() AnswerFile(f, "cpo.xls"))
                End If
            End Sub)
            ' The CPO form opens modally, and all the steps above run inside its loop, so this
            ' call returns only after btn_close.
            OpenAnalysis(main).btn_cpo.PerformClick()
            Assert.Contains(answer.Messages, Function(m) m.Contains("販促内容を入力してください。"))
            Assert.Contains("ファイルの出力が完了しました。", answer.Messages)
        End Using
        If failure IsNot Nothing Then Throw failure
        Dim rows = Query("SELECT CPO_YEAR, NEW_MONEY, OB_MONEY, TOTAL_MONEY FROM TBL_ANALYSIS_CPO WHERE MEMO LIKE '分析%'")
        Assert.Equal(1, rows.Rows.Count)
        ' CLng and then CStr turn whatever numeric types the columns have into plain digit
        ' strings.
        Assert.Equal({"2024", "12000", "6000", "18000"}, rows.Rows(0).ItemArray.Select(Function(v) CStr(CLng(v))).ToArray())
        Assert.True(File.Exists(Path.Combine(Dir, "cpo.xls")))
        main.Dispose()
    End Sub

    <Fact>
    Public Sub Rfm_SetConditionsAndReport()
        Dim main = StartMainWindow()
        Dim rfm As frm_output_rfm = Nothing
        Using answer As New ModalAnswerer(onDialog:=
            Sub(f)
                If TypeOf f Is frm_set_rfm_condition Then
                    Once(f, Sub()
                                ' rank 1 to 5: R 5 to 1 years; F 1 to 5 orders; M 100,000 to 3,000,000 yen
                                For i As Integer = 1 To 5
                                    f.Controls("cmb_year_" & i).Text = CStr(6 - i)
                                    f.Controls("txt_f_num_" & i).Text = CStr(i)
                                    f.Controls("txt_m_money_" & i).Text = CStr({100000, 500000, 1000000, 2000000, 3000000}(i - 1))
                                Next
                                ' The conditions are stored first, and then the dialog is closed
                                ' so control goes back to the RFM form.
                                DirectCast(f, frm_set_rfm_condition).btn_set_condition.PerformClick()
                                f.Close()
                            End Sub)
                ElseIf TypeOf f Is frm_output_rfm Then
                    Once(f, Sub()
                                rfm = DirectCast(f, frm_output_rfm)
                                ' Opens the condition dialog, which is handled above, before the
                                ' report is written, so the report uses the new conditions.
                                rfm.btn_set_condition.PerformClick()
                                rfm.btn_rfm_report.PerformClick()
                                rfm.btn_close.PerformClick()
                            End Sub)
                ElseIf IsFileDialog(f) Then
                    Once(f, Sub() AnswerFile(f, "rfm.xls"))
                End If
            End Sub)
            OpenAnalysis(main).btn_rfm.PerformClick()
            Assert.Contains("ファイルの出力が完了しました。", answer.Messages)
        End Using
        If failure IsNot Nothing Then Throw failure
        ' Rank 5 was given 1 year (6 - 5) with no months.
        Assert.Equal("１年０ヶ月以内", rfm.lbl_month_5.Text)
        ' Three enabled conditions (R, F and M) for each of the five ranks.
        Assert.Equal(15, Query("SELECT * FROM TBL_ANALYSIS_CONDITION WHERE ISENABLE = 1").Rows.Count)
        main.Dispose()
    End Sub

    <Fact>
    Public Sub LayerSample_ListCustomersCsvAndExcel()
        Dim main = StartMainWindow()
        Dim name As String = ""
        Using answer As New ModalAnswerer(onDialog:=
            Sub(f)
                If TypeOf f Is frm_output_csv_layer_sample Then
                    Once(f, Sub()
                                ' Fax is unchecked before output, so the export runs with fewer
                                ' columns.
                                DirectCast(f, frm_output_csv_layer_sample).chk_fax.Checked = False
                                DirectCast(f, frm_output_csv_layer_sample).btn_output.PerformClick()
                            End Sub)
                ElseIf IsFileDialog(f) Then
                    Once(f, Sub() AnswerFile(f, name))
                End If
            End Sub)
            OpenAnalysis(main).btn_layer_sample.PerformClick()
            ' The layer sample window is not modal, so the test drives it directly after the click
            ' returns.
            Dim ls = main.frmLayerSample
            Assert.True(ls.Visible)
            name = "layers.xls"
            ls.btn_output.PerformClick()
            Dim all = Sheet(Path.Combine(Dir, name))
            ' The sheet keys are cell names. Cutting off the one-letter column leaves CUS1's row
            ' number: "B12" gives "12".
            Dim r As String = all.First(Function(kv) kv.Value = "分析一郎").Key.Substring(1)
            Assert.Equal({"3", "2", "2", "よちよち現役客"}, {all("M" & r), all("N" & r), all("O" & r), all("P" & r)})
            ' 分析一郎: last delivery 2025/08 (within 3 years), 2 orders, 1,800,000 yen: layer 3 よちよち現役客
            ClickCell(ls.dg_list, "col_show", RowOf(ls.dg_list, "col_customer_name", "よちよち現役客"))
            Dim cl = main.frmCustomerLayerSample
            Assert.True(cl.Visible)
            ' The first click has no customer checked, so only the prompt appears.
            cl.btn_csv.PerformClick()
            Assert.Contains("出力する顧客情報にチェックを入れてください。", answer.Messages)
            ' Column 0 is the check column, set here on CUS1's row.
            cl.dg_list.Item(0, RowOf(cl.dg_list, "col_customer_cd", CUS1)).Value = True
            name = "layer.csv"
            cl.btn_csv.PerformClick()
            ' The CSV is written in Shift_JIS with every field quoted, and only the customer's
            ' name, kana, postal code, address, building and phone are exported.
            Assert.Equal({"""No."",""氏名"",""氏名(カナ)"",""郵便番号"",""住所"",""マンション名など"",""電話番号1""",
                          """1"",""分析一郎"",""ブンセキ"",""100-0002"",""東京都千代田区"",""2-2"",""03-9811-9811"""},
                         File.ReadAllLines(Path.Combine(Dir, name), System.Text.Encoding.GetEncoding("Shift_JIS")))
            name = "layer.xls"
            cl.btn_excel.PerformClick()
            Dim s = Sheet(Path.Combine(Dir, name))
            ' L2 is the sum of both orders, 1000000 + 800000, and M to P give R, F, M and the
            ' layer name, the same values as in the full list.
            Assert.Equal({"分析一郎", "1800000", "3", "2", "2", "よちよち現役客"}, {s("B2"), s("L2"), s("M2"), s("N2"), s("O2"), s("P2")})
        End Using
        If failure IsNot Nothing Then Throw failure
        main.Dispose()
    End Sub

    ''' <summary>A provisional row as the input screen stores it (DISP_NO per name and phone).</summary>
    Private Shared Sub AddProvisional(ByVal dispNo As Integer, ByVal name As String, ByVal construction As String, ByVal reception As Date, ByVal delivery As Date)
        ' Every provisional row from this helper has sales of 600000 and a cost of 400000. The
        ' person registering is SALESMAN, so final registration can resolve him to PERSON.
        Exec("INSERT INTO TBL_PROVISIONAL_DATA (DISP_NO, NAME, NAME_KANA, ZIP_CODE, ADDRESS1, ADDRESS2, PHONE, RECEPTIONIST_DATE, RECEPTIONIST_NAME, JNK_NAME, KJT_NAME, CONSTRUCTION_NAME, LAST_ORDER_MONEY, COST, DELIVERY_DATE, BUI_NAME)" &
             " VALUES (?, ?, 'ブンセキ', '100-0005', '東京都中央区', '5-5', ?, ?, ?, 'その他', 'その他', ?, 600000, 400000, ?, 'その他')",
             dispNo, name, "03-9815-" & dispNo, reception, SALESMAN, construction, delivery)
    End Sub

    Private Shared Function OpenProvisionalList(ByVal main As MainWindow) As frm_Analysis_provisional_list
        OpenAnalysis(main).btn_provisional.PerformClick()
        Return main.frmAnalysisProvisionalList
    End Function

    <Fact>
    Public Sub Provisional_SingleEntryAndEdit()
        Dim main = StartMainWindow()
        Dim shown As New List(Of Form)
        Using answer As New ModalAnswerer(onDialog:=
            Sub(f)
                ' The only dialog in this test is the input screen. Mode 0 is a new entry; any
                ' other mode is the edit opened from the list.
                Once(f, Sub()
                            Dim d = DirectCast(f, frm_Analysis_provisional_input)
                            shown.Add(d)
                            If d.mode = 0 Then
                                d.cmb_receptionist_year.Text = "2024" : d.cmb_receptionist_month.Text = "11" : d.cmb_receptionist_day.Text = "05"
                                d.txt_name.Text = "分析三郎" : d.txt_phone_top.Text = "03" : d.txt_phone_middle.Text = "9813" : d.txt_phone_bottom.Text = "0001"
                                d.txt_order_money.Text = "700000"
                                d.cmb_delivery_year.Text = "2025" : d.cmb_delivery_month.Text = "01" : d.cmb_delivery_day.Text = "20"
                                d.txt_cost.Text = "５万"
                                ' This first click is refused on two checks. The construction name
                                ' is then filled and the cost cleared, so the click below
                                ' registers the row.
                                d.btn_regist.PerformClick()   ' 工事名 missing, 原価 not a number
                                d.txt_construction_name.Text = "分析浴室"
                                d.txt_cost.Text = ""
                            Else
                                ' In edit mode the fields left blank at entry are filled, and the
                                ' cost and person are replaced.
                                d.txt_name_Kana.Text = "ブンセキサブロウ" : d.txt_zip_top.Text = "100" : d.txt_zip_bottom.Text = "0003" : d.txt_address1.Text = "東京都港区"
                                d.cmb_JNK.SelectedIndex = 1 : d.cmb_KJT.SelectedIndex = 1 : d.cmb_BUI.SelectedIndex = 1
                                d.txt_cost.Text = "450000" : d.cmb_receptionist_name.Text = SALESMAN
                            End If
                            d.btn_regist.PerformClick()
                        End Sub)
            End Sub)
            Dim list = OpenProvisionalList(main)
            list.btn_Input.PerformClick()
            Assert.Contains(answer.Messages, Function(m) m.Contains("工事名を入力してください。"))
            Assert.Contains(answer.Messages, Function(m) m.Contains("原価が正しくありません。"))
            ' The blank cost was stored as 0.
            Dim row = Query("SELECT ID, NAME_KANA, ZIP_CODE, ADDRESS1, RECEPTIONIST_NAME, COST FROM TBL_PROVISIONAL_DATA WHERE NAME = '分析三郎'").Rows(0)
            ' blanks are stored as the input screen's placeholders
            Assert.Equal({"カナ", "000-0000", "（住所）", "（担当者）", "0"}, {row(1), row(2), row(3), row(4), CStr(row(5))})
            ' Opens the same input screen in edit mode. Once handles it as a new showing because
            ' the earlier one was removed from handled when it hid.
            ClickCell(list.dg_provisional, "col_update", RowOf(list.dg_provisional, "col_ID", row(0)))
        End Using
        If failure IsNot Nothing Then Throw failure
        ' closed dialogs are disposed: one left to the finalizer with the message box it owns ends the program
        Assert.All(shown, Sub(f) Assert.True(f.IsDisposed))
        Dim edited = Query("SELECT NAME_KANA, ZIP_CODE, RECEPTIONIST_NAME, COST FROM TBL_PROVISIONAL_DATA WHERE NAME = '分析三郎'").Rows(0)
        Assert.Equal({"ブンセキサブロウ", "100-0003", SALESMAN, "450000"}, {edited(0), edited(1), edited(2), CStr(edited(3))})
        main.Dispose()
    End Sub

    <Fact>
    Public Sub Provisional_CsvUploadInTemplateFormat()
        Dim main = StartMainWindow()
        Dim template As String = Path.Combine(Dir, "template.csv")
        Dim shown As New List(Of Form)
        Using answer As New ModalAnswerer(onDialog:=
            Sub(f)
                If IsFileDialog(f) Then
                    Once(f, Sub() AnswerFile(f, "template.csv"))
                Else
                    Once(f, Sub()
                                Dim u = DirectCast(f, frm_Analysis_provisional_upload)
                                shown.Add(u)
                                u.txt_file.Text = template
                                u.btn_upload.PerformClick()   ' the amount of the second row is wrong
                                ' The first upload is refused because the second row has the
                                ' full-width amount "９０万". The file is rewritten in the same
                                ' Shift_JIS encoding with a plain number, and the second upload
                                ' imports both rows.
                                File.WriteAllText(template, File.ReadAllText(template, Enc).Replace("９０万", "900000"), Enc)
                                u.btn_upload.PerformClick()
                            End Sub)
                End If
            End Sub)
            Dim list = OpenProvisionalList(main)
            ' Download writes the template through the file dialog, which is answered with
            ' template.csv.
            list.btn_download.PerformClick()
            ' two orders of one customer in fiscal 2024 and 2025, the second with no 担当者名
            File.AppendAllText(template, vbCrLf & "2024/09/01,分析四郎,ブンセキシロウ,100-0004,東京都新宿区,4-4,03-9814-0001,分析外壁,,,,1200000,800000,2024/10/15," & SALESMAN &
                                         vbCrLf & "2025/09/01,分析四郎,,,,,03-9814-0001,分析屋根,,,,９０万,,2025/10/15," & vbCrLf, Enc)
            list.btn_Csv.PerformClick()
            Assert.Contains(answer.Messages, Function(m) m.Contains("取り込めないデータがあります。"))
            Assert.Contains("2件取り込みました。", answer.Messages)
        End Using
        If failure IsNot Nothing Then Throw failure
        Assert.All(shown, Sub(f) Assert.True(f.IsDisposed))
        Dim rows = Query("SELECT DISP_NO, CONSTRUCTION_NAME, RECEPTIONIST_NAME, NAME_KANA, COST, JNK_NAME FROM TBL_PROVISIONAL_DATA WHERE NAME = '分析四郎' ORDER BY RECEPTIONIST_DATE")
        Assert.Equal(2, rows.Rows.Count)
        ' Both rows get the same DISP_NO because they share name and phone.
        Assert.Equal(rows.Rows(0)(0), rows.Rows(1)(0))
        ' The second row's blanks are filled with the input screen's placeholders, the cost with 0
        ' and the inquiry with その他.
        Assert.Equal({"分析屋根", "（担当者）", "カナ", "0", "その他"}, {rows.Rows(1)(1), rows.Rows(1)(2), rows.Rows(1)(3), CStr(rows.Rows(1)(4)), rows.Rows(1)(5)})
        main.Dispose()
    End Sub

    ''' <summary>
    ''' The template is read and written in Shift_JIS in every step, including the download the
    ''' screen makes, so appended text must use the same encoding.
    ''' </summary>
    Private Shared ReadOnly Enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")

    <Fact>
    Public Sub Provisional_DeleteChecked()
        ' The row is added before the main window starts, so the list loads it when it opens.
        AddProvisional(9816, "分析六郎", "分析門扉", #4/2/2025#, #5/2/2025#)
        Dim main = StartMainWindow()
        Using answer As New ModalAnswerer()
            Dim list = OpenProvisionalList(main)
            ' With nothing checked, delete only shows the prompt.
            list.btn_delete.PerformClick()
            Assert.Contains(answer.Messages, Function(m) m.Contains("削除する分析対象データにチェックを入れてください。"))
            list.dg_provisional.Item(0, RowOf(list.dg_provisional, "col_customer_name", "分析六郎")).Value = True
            list.btn_delete.PerformClick()
        End Using
        Assert.Equal(0, Query("SELECT * FROM TBL_PROVISIONAL_DATA WHERE NAME = '分析六郎'").Rows.Count)
        main.Dispose()
    End Sub

    <Fact>
    Public Sub Provisional_BulkFinalRegistration()
        AddProvisional(9817, "分析七郎", "分析台所", #3/10/2025#, #3/25/2025#)
        Dim main = StartMainWindow()
        Using answer As New ModalAnswerer()
            Dim list = OpenProvisionalList(main)
            list.dg_provisional.Item(0, RowOf(list.dg_provisional, "col_customer_name", "分析七郎")).Value = True
            list.rdo_Both.Checked = True
            list.btn_regist.PerformClick()
        End Using
        ' Final registration moves the row out of the provisional table.
        Assert.Equal(0, Query("SELECT * FROM TBL_PROVISIONAL_DATA WHERE NAME = '分析七郎'").Rows.Count)
        ' customer, house, case, estimate, order and delivery, all on the new case's code
        Dim b = Query("SELECT b.BUSINESS_CD, b.STATUS, b.RECEPTIONIST_CD, b.SALESMAN_CD, e.CONSTRUCTION_NAME, o.LAST_ORDER_MONEY, a.PART FROM TBL_CUSTOMER c" &
                      " JOIN TBL_BUSINESS b ON b.CUSTOMER_CD = c.CUSTOMER_CD JOIN TBL_ESTIMATE e ON e.BUSINESS_CD = b.BUSINESS_CD" &
                      " JOIN TBL_ORDER o ON o.BUSINESS_CD = b.BUSINESS_CD JOIN TBL_APPLIANCE a ON a.BUSINESS_CD = b.BUSINESS_CD WHERE c.NAME = '分析七郎'")
        Assert.Equal(1, b.Rows.Count)
        ' BUSINESS_CD is skipped because it is newly assigned. The receptionist and the salesman
        ' both resolve from SALESMAN to PERSON, and the money is the helper's 600000.
        Assert.Equal({"3", CStr(PERSON), CStr(PERSON), "分析台所", "600000", "その他"}, b.Rows(0).ItemArray.Skip(1).Select(Function(v) CStr(v)).ToArray())
        main.Dispose()
    End Sub

    <Fact>
    Public Sub Provisional_SingleFinalRegistration()
        AddProvisional(9818, "分析八郎", "分析玄関", #2/3/2026#, #2/20/2026#)
        Dim main = StartMainWindow()
        Using answer As New ModalAnswerer()
            Dim list = OpenProvisionalList(main)
            ' The row's regist button opens the single registration form, filled from the
            ' provisional row.
            ClickCell(list.dg_provisional, "col_regist", RowOf(list.dg_provisional, "col_customer_name", "分析八郎"))
            Dim r = main.frmAnalysisProvisionalRegist
            Assert.True(r.Visible)
            Assert.Equal("分析玄関", r.txt_construction_name.Text)
            r.txt_construction_name.Text = ""
            r.btn_regist.PerformClick()
            Assert.Contains(answer.Messages, Function(m) m.Contains("工事名を入力してください。"))
            r.txt_construction_name.Text = "分析玄関"
            r.btn_regist.PerformClick()
            ' The list must still be shown after registering; the joined messages explain the
            ' failure if it is not.
            Assert.True(list.Visible, String.Join("/", answer.Messages))
        End Using
        Assert.Equal(0, Query("SELECT * FROM TBL_PROVISIONAL_DATA WHERE NAME = '分析八郎'").Rows.Count)
        Dim b = Query("SELECT b.STATUS, e.CONSTRUCTION_NAME, o.LAST_ORDER_MONEY FROM TBL_CUSTOMER c JOIN TBL_BUSINESS b ON b.CUSTOMER_CD = c.CUSTOMER_CD" &
                      " JOIN TBL_ESTIMATE e ON e.BUSINESS_CD = b.BUSINESS_CD JOIN TBL_ORDER o ON o.BUSINESS_CD = b.BUSINESS_CD WHERE c.NAME = '分析八郎'")
        Assert.Equal({"3", "分析玄関", "600000"}, b.Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray())
        main.Dispose()
    End Sub

    <Fact>
    Public Sub GraphType_HalvesOfTheFiscalYearElseMonthByMonth()
        ' April–September of one fiscal year gives 1 and October–March gives 2. A whole fiscal
        ' year gives 3, and so does a partial half such as October–December, which goes month by
        ' month.
        Assert.Equal({1, 2, 3, 3}, {frm_Analysis.GetGraphType(2024, 4, 2024, 9), frm_Analysis.GetGraphType(2024, 10, 2025, 3),
                                    frm_Analysis.GetGraphType(2024, 4, 2025, 3), frm_Analysis.GetGraphType(2024, 10, 2024, 12)})
    End Sub

    <Fact>
    Public Sub AnalysisScreen_MarginAcrossTwoFiscalYears_OneRowPerMonth()
        Dim main = StartMainWindow()
        Using answer As New ModalAnswerer(onDialog:=Sub(f) Once(f, Sub() AnswerFile(f, "margin.xls")))
            Dim a = OpenAnalysis(main)
            ' Eighteen months across two fiscal years, shown as margin rather than sales.
            SetPeriod(a, "2024", "04", "2025", "09")
            a.rdo_div2_margin.Checked = True
            a.btn_graph.PerformClick()
        End Using
        If failure IsNot Nothing Then Throw failure
        Dim s = Sheet(Path.Combine(Dir, "margin.xls"))
        ' 18 months from 2024年04月 (row 5) to 2025年09月 (row 22), then the total
        Assert.Equal({"2024年04月", "2024年06月", "300000", "2025年06月", "200000", "2025年09月", "全体"}, {s("A5"), s("A7"), s("B7"), s("A19"), s("B19"), s("A22"), s("A23")})
        main.Dispose()
    End Sub

    ''' <summary>Booked and provisional sales of the same amount in one month are both counted.</summary>
    <Fact>
    Public Sub MonthlySales_BookedEqualToProvisional_BothCounted()
        Exec("DELETE FROM TBL_BUSINESS WHERE BUSINESS_CD = 9819")
        Exec("INSERT INTO TBL_BUSINESS (BUSINESS_CD, CUSTOMER_CD, HOUSE_CD, STATUS, RECEPTIONIST_DATE, SALESMAN_CD, SALESMAN_NAME, RANK) VALUES (9819, ?, 1, 3, ?, ?, ?, 'B')",
             CUS1, #1/10/2030#, PERSON, SALESMAN)
        ' This case is booked with 600000 in the same month as the provisional row below, which
        ' also has 600000.
        Exec("INSERT INTO TBL_ORDER (BUSINESS_CD, ORDER_DATE, LAST_ORDER_MONEY) VALUES (9819, ?, 600000)", #2/10/2030#)
        AddProvisional(9819, "分析十郎", "分析塀", #2/5/2030#, #3/1/2030#)
        Dim t = mdl_businessSQL.selectMonthlyOrderMoneyEx("2030", "02", "2030", "02").Tables(0)
        ' 600000 booked + 600000 provisional = 1200000; equal amounts must not be merged into one.
        Assert.Equal(1200000D, CDec(t.Rows(0)("money")))
    End Sub

    ''' <summary>A salesman with a target but no orders in the period still shows his target.</summary>
    <Fact>
    Public Sub SalesByPerson_TargetWithoutOrders_ShowsTarget()
        ' A 2026 target for month 5 only. No case of this class falls in that month, so the actual
        ' amount should be 0.
        Exec("INSERT INTO TBL_MST_PERSONS_TARGET (GROUP_CD, PERSON_CD, TARGET_YEAR, SALES_5) VALUES (1, ?, 2026, 500000)", PERSON)
        Dim row = mdl_businessSQL.selectPersonOrderMoney("2026", "05", "2026", "05").Tables(0).Select("NAME = '" & SALESMAN & "'")(0)
        Assert.Equal({500000D, 0D}, {CDec(row(1)), CDec(row(2))})
    End Sub

    <Fact>
    Public Sub AnalysisScreen_ReversedPeriodOrNoSalesman_SaysSoAndWritesNothing()
        Dim main = StartMainWindow()
        Using answer As New ModalAnswerer(onDialog:=Sub(f) Once(f, Sub() AnswerFile(f, "none.xls")))
            Dim a = OpenAnalysis(main)
            SetPeriod(a, "2025", "04", "2024", "09")
            a.btn_graph.PerformClick()
            a.cmb_salesman.SelectedIndex = 0
            a.btn_rank_list.PerformClick()
            Assert.Equal({"対象期間が正しくありません。", "担当者を選択してください。"}, answer.Messages.Select(Function(m) m.Trim()).ToArray())
        End Using
        Assert.False(File.Exists(Path.Combine(Dir, "none.xls")))
        main.Dispose()
    End Sub

    <Fact>
    Public Sub LayerLimits_RecencyThenHalfOpenFrequencyRangesThenMoney()
        Dim conditions As New List(Of Integer())
        ' GetLayerList fills conditions with one array of eight limits per layer, in the same
        ' order as the rows it returns.
        Dim layers As DataTable = frm_layer_sample.GetLayerList(conditions)
        ' seeded limits: 3 years 0 months, F 4/3/2/1, M 30 (10,000 yen); r_year, r_month, r_type, f_min, f_max, f_type, m_money, m_type
        Assert.Equal({3, 0, 1, 4, 0, 1, 30, 1}, conditions(0))
        Assert.Equal({3, 0, 1, 3, 4, 2, 30, 1}, conditions(1))
        Assert.Equal({3, 0, 1, 0, 0, 3, 30, 2}, conditions(4))
        Assert.Equal({3, 0, 2, 1, 2, 2, 30, 1}, conditions(8))
        Assert.Equal({"3", "2", "2", "よちよち現役客"}, {CStr(layers.Rows(2)("R")), CStr(layers.Rows(2)("F")), CStr(layers.Rows(2)("M")), CStr(layers.Rows(2)("CUSTOMER_NAME"))})
        ' 分析一郎 (2 orders, 1,800,000 yen, last 2025/08) is in layer 3 and not in layers 2 (3 or more) or 4 (1 order)
        Dim holds = Function(i As Integer) mdl_CunstomerSQL.SelectLayerSampleCustomer(conditions(i)(0), conditions(i)(1), conditions(i)(2), conditions(i)(3), conditions(i)(4),
                                                                                    conditions(i)(5), conditions(i)(6), conditions(i)(7)).Tables(0).Select("CUSTOMER_CD = " & CUS1).Length = 1
        ' The indices are zero-based, so these are layers 2, 3, 4 and 8.
        Assert.Equal({False, True, False, False}, {holds(1), holds(2), holds(3), holds(7)})
    End Sub

    ''' <summary>A good template row with some columns changed (index, text, index, text …).</summary>
    Private Shared Function CsvRow(ByVal ParamArray changes() As Object) As String()
        ' The fifteen template columns, filled as a row that passes every check; the changes set
        ' columns by index.
        Dim c() As String = {"2025/09/01", "分析九郎", "", "", "", "", "03-9819-0001", "分析窓", "", "", "", "500000", "", "2025/10/01", ""}
        ' The arguments come in index, value pairs: CsvRow(7, "x") replaces column 7.
        For i As Integer = 0 To changes.Length - 1 Step 2
            c(CInt(changes(i))) = CStr(changes(i + 1))
        Next
        Return c
    End Function

    <Fact>
    Public Sub ProvisionalCsvRow_ChecksAsTheInputScreen()
        ' The rows already in the file hold one row that differs only in its construction name.
        ' Duplicate keys are checked against it.
        Dim check = Function(c() As String) frm_Analysis_provisional_upload.CheckRow(c, New List(Of String()) From {CsvRow(7, "分析網戸")})
        Assert.Equal("", check(CsvRow()))
        ' Fourteen columns fail the column-count check.
        Assert.Equal("項目の数が正しくありません。", check(CsvRow().Take(14).ToArray()))
        ' Messages are joined in column order, with no separator.
        Assert.Equal("受付日を入力してください。氏名を入力してください。", check(CsvRow(0, "", 1, "")))
        Assert.Equal("受付日が正しくありません。電話番号1が正しくありません。", check(CsvRow(0, "2025/02/30", 6, "03-98190001")))
        Assert.Equal("売上金額が正しくありません。原価が正しくありません。引き渡し日を入力してください。", check(CsvRow(11, "５０万", 12, "abc", 13, "")))
        Assert.Equal("担当者名が登録されていません。", check(CsvRow(14, "分析未登録")))
        Assert.Equal("キーが同じレコードが登録済みです。", check(CsvRow(7, "分析網戸")))
        ' 分析一郎's order of 2025/08/01 is already registered for real
        Assert.Equal("キーが同じレコードが本登録済みです。", check(CsvRow(1, "分析一郎", 6, "03-9811-9811", 7, "分析工事", 13, "2025/08/01")))
    End Sub

End Class
