''' <summary>
''' Customer area: registration, zip lookup, one-shot / saved / conditional searches, the
''' result list, customer detail and house info, run through MainWindow and its screens. Made-up customers
''' 顧客試験太郎 (9601, two cases) and 顧客試験花子 (9602, one case) are put in the database for every test.
''' </summary>
Public Class CustomerTests

    ''' <summary>
    ''' C1 and C2 are the customer codes the constructor seeds, and the cleanup deletes by them. N1
    ''' and N2 both start with 顧客試験. That shared prefix is what the cleanup's LIKE pattern,
    ''' SearchByName and the conditional searches rely on to find exactly these two customers.
    ''' </summary>
    Private Const C1 As Integer = 9601, C2 As Integer = 9602, N1 As String = "顧客試験太郎", N2 As String = "顧客試験花子"
    ''' <summary>
    ''' Master-address key without a hyphen; the seeded customers store the same zip as '999-0001',
    ''' the form the registration test also expects back.
    ''' </summary>
    Private Const ZIP As String = "9990001"

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this reset runs before every test: delete
    ''' every earlier trace of the made-up data, then seed it fresh so row counts and totals in the
    ''' tests are exact.
    ''' </summary>
    Public Sub New()
        UseTestDatabase()
        ' Matches any customer whose name starts with 顧客試験, including ones a test registered
        ' itself (such as 顧客試験次郎), whose codes are neither 9601 nor 9602.
        Dim codes As String = "SELECT CUSTOMER_CD FROM TBL_CUSTOMER WHERE NAME LIKE '顧客試験%'"
        ' These tables are reached only through TBL_BUSINESS, so they must be cleared before the
        ' next loop deletes the business rows; in the other order the subquery would find nothing
        ' and their rows would stay.
        For Each t As String In {"TBL_APPLIANCE", "TBL_SUBCONTRACTOR", "TBL_ORDER", "TBL_ESTIMATE"}
            ' The two ? placeholders take C1 and C2, so the seeded codes are freed even if a
            ' customer with that code now has another name.
            Exec("DELETE FROM " & t & " WHERE BUSINESS_CD IN (SELECT BUSINESS_CD FROM TBL_BUSINESS WHERE CUSTOMER_CD IN (" & codes & ") OR CUSTOMER_CD IN (?, ?))", C1, C2)
        Next
        ' TBL_CUSTOMER comes last because every other delete in this loop finds test customers
        ' through the name subquery on it; deleting it earlier would hide the registered test
        ' customers from the remaining tables.
        For Each t As String In {"TBL_BUSINESS", "TBL_HOUSE", "TBL_JOB", "TBL_CUSTOMER_FAMILY", "TBL_CUSTOMER_HISTORY", "TBL_REL_INTRODUCER", "TBL_CUSTOMER"}
            Exec("DELETE FROM " & t & " WHERE CUSTOMER_CD IN (" & codes & ") OR CUSTOMER_CD IN (?, ?)", C1, C2)
        Next
        ' Introducer rows carry the chosen customer's name (the introducer tests store N2), so
        ' they are found by the same name prefix.
        Exec("DELETE FROM TBL_INTRODUCER WHERE NAME LIKE '顧客試験%'")
        ' Saved search slots of the admin user are removed wholesale;
        ' ConditionalSearch_SaveRunAndDeleteSlot reads row 0 and expects the table to end empty.
        Exec("DELETE FROM TBL_SEARCH_CONDITION WHERE USER_ID = 'admin'")
        Exec("DELETE FROM TBL_MST_ADDRESS WHERE ZIP_CODE = ?", ZIP)
        Exec("DELETE FROM TBL_MST_SUBCONTRACTOR WHERE NAME_KANA LIKE 'シケンコウム%'")
        ' Each array holds code, name, kana and phone in the order of the four ? placeholders, and
        ' is passed whole as the parameter list. FAX '--', zip '999-0001' and phone '03-1111-2222'
        ' are what the split and introducer tests later read back as parts.
        For Each c As Object() In {New Object() {C1, N1, "コキャクシケンタロウ", "03-1111-2222"}, New Object() {C2, N2, "コキャクシケンハナコ", "03-3333-4444"}}
            Exec("INSERT INTO TBL_CUSTOMER (CUSTOMER_CD, NAME, NAME_KANA, ZIP_CODE, ADDRESS1, ADDRESS2, PHONE, FAX, MOBILE, MAIL, RANK, MEMO) VALUES (?, ?, ?, '999-0001', '試験県試験市', '1-1', ?, '--', '--', '@', 'A', '')", c)
            ' FAMILY_CD '0' is the customer's own job row; registration joins on it, and the
            ' family test tells family jobs apart by FAMILY_CD <> '0'.
            Exec("INSERT INTO TBL_JOB (CUSTOMER_CD, FAMILY_CD, OCCUPATION, COMPANY_NAME) VALUES (?, '0', '', '')", c(0))
            ' Every seeded case points at this HOUSE_CD 1 (本宅); house 2 exists only where a test
            ' inserts it.
            Exec("INSERT INTO TBL_HOUSE (CUSTOMER_CD, HOUSE_CD, HOUSE_NAME, ADDRESS, ADDRESS2) VALUES (?, 1, '本宅', '試験県試験市', '1-1')", c(0))
        Next
        ' 9601: two cases (order, delivered); 9602: one case in the order state
        For Each b As Object() In {New Object() {C1, 9601, 2, "台所改修", 300000}, New Object() {C1, 9602, 3, "外壁塗装", 500000}, New Object() {C2, 9603, 2, "浴室改修", 200000}}
            ' b holds customer, business code, status, construction name and amount; here it fills
            ' business code, customer and status, with today's date as reception date.
            Exec("INSERT INTO TBL_BUSINESS (BUSINESS_CD, CUSTOMER_CD, HOUSE_CD, STATUS, RECEPTIONIST_DATE, RANK) VALUES (?, ?, 1, ?, ?, 'A')", b(1), b(0), b(2), Today)
            ' Estimate and order get the same amount, so 300000 + 500000 + 200000 = 1,000,000 is
            ' the total the result-list test expects, whichever of the two the total is built
            ' from.
            Exec("INSERT INTO TBL_ESTIMATE (BUSINESS_CD, CONSTRUCTION_NAME, ESTIMATE_DATE, ESTIMATE_MONEY) VALUES (?, ?, ?, ?)", b(1), b(3), Today, b(4))
            Exec("INSERT INTO TBL_ORDER (BUSINESS_CD, ORDER_DATE, LAST_ORDER_MONEY) VALUES (?, ?, ?)", b(1), Today, b(4))
        Next
        ' Two master rows share one zip, so the zip button has several addresses and must ask
        ' through frm_select_address; with one row there would be no choice to test.
        For Each a As String() In {New String() {"試験県", "試験市", "一丁目"}, New String() {"試験県", "試験市", "二丁目"}}
            Exec("INSERT INTO TBL_MST_ADDRESS (ZIP_CODE, TODOUFUKEN, SIKUCYOUSON, CHIMEI) VALUES (?, ?, ?, ?)", ZIP, a(0), a(1), a(2))
        Next
        For Each s As Object() In {New Object() {9601, "試験工務店", "シケンコウムテン", "011-111-1111"}, New Object() {9602, "試験工務所", "シケンコウムショ", "022-222-2222"}}
            ' Deleting by code first lets the insert succeed even when a leftover row holds code
            ' 9601 or 9602 under another kana.
            Exec("DELETE FROM TBL_MST_SUBCONTRACTOR WHERE SUBCONTRACTOR_CD = ?", s(0))
            Exec("INSERT INTO TBL_MST_SUBCONTRACTOR (SUBCONTRACTOR_CD, NAME, NAME_KANA, PHONE) VALUES (?, ?, ?, ?)", s)
        Next
    End Sub

    ''' <summary>The search menu (the program shows My.Forms' default instance).</summary>
    Private Shared Function SearchMenu(ByVal main As MainWindow) As frm_SearchMenu
        ' First() throws when no search menu is among the MDI children, so callers open it with
        ' Event_検索メニューへ before asking for it.
        Return main.MdiChildren.OfType(Of frm_SearchMenu)().First()
    End Function

    ''' <summary>Search menu → one-shot search for "顧客試験" by name (Button1).</summary>
    Private Shared Function SearchByName(ByVal main As MainWindow) As frm_customer_search
        ' Going through the menu each time puts the search screen back into the state the menu
        ' gives it, which is why a later call shows an empty grid.
        main.Event_検索メニューへ()
        SearchMenu(main).Button1.PerformClick()
        ' The form is read from MainWindow after the click, because the button is what brings up
        ' this screen.
        Dim s As frm_customer_search = main.frmCustomerSearch
        ' Index 0 of the name-condition combo together with the text "顧客試験" is expected to list
        ' both seeded customers (two rows, see OneShotSearch).
        s.cmb_name.SelectedIndex = 0
        s.txt_name.Text = "顧客試験"
        s.btn_search_1.PerformClick()
        Return s
    End Function

    ''' <summary>Result list → detail of one customer (col_edit).</summary>
    Private Shared Function OpenDetail(ByVal main As MainWindow, ByVal code As Integer) As frm_customer_info
        Dim s As frm_customer_search = SearchByName(main)
        ' RowOf looks the row up by customer code, so the test does not depend on the order in
        ' which the grid lists the customers.
        ClickCell(s, s.dg_search, "col_edit", RowOf(s.dg_search, "col_customer_cd", code))
        Return main.frmCustomerInfo
    End Function

    <Fact>
    Public Sub RegisterCustomer_ConfirmSavesCustomerAndJob()
        Dim main = StartMainWindow()
        ' With no arguments, the answerer is relied on only to collect message texts, which the
        ' assertion below searches.
        Using answer As New ModalAnswerer()
            main.Event_顧客情報管理()
            main.frmCustomerMenu.btn_customer_regist.PerformClick()
            Dim r As frm_customer_regist = main.frmCustomerRegist
            r.txt_name.Text = "顧客試験次郎" : r.txt_name_kana.Text = "コキャクシケンジロウ"
            ' The zip is typed in two parts and comes back from the database joined with a hyphen
            ' as "999-0001".
            r.txt_zip_top.Text = "999" : r.txt_zip_bottom.Text = "0001" : r.txt_address.Text = "試験県試験市三丁目"
            ' The three phone boxes are joined with hyphens on the confirm screen, e.g. 03, 5555,
            ' 6666 → "03-5555-6666".
            r.txt_phone_top.Text = "03" : r.txt_phone_middle.Text = "5555" : r.txt_phone_bottom.Text = "6666"
            ' The company name is not a TBL_CUSTOMER column; it is checked in the customer's own
            ' TBL_JOB row (FAMILY_CD '0').
            r.txt_corp_name.Text = "試験商事"
            r.btn_confirm.PerformClick()
            Assert.True(main.frmCustomerConfirem.Visible)
            Assert.Equal("03-5555-6666", main.frmCustomerConfirem.lbl_phone.Text)
            main.frmCustomerConfirem.btn_regist.PerformClick()
            Assert.Contains(answer.Messages, Function(m) m.Contains("顧客情報を登録しました"))
        End Using
        ' The inner join also proves a job row with FAMILY_CD '0' was written; without it the
        ' query returns no rows.
        Dim cus = Query("SELECT c.CUSTOMER_CD, c.ZIP_CODE, c.PHONE, j.COMPANY_NAME FROM TBL_CUSTOMER c JOIN TBL_JOB j ON j.CUSTOMER_CD = c.CUSTOMER_CD AND j.FAMILY_CD = '0' WHERE c.NAME = '顧客試験次郎'")
        ' Exactly one row is expected: the constructor removed earlier 顧客試験次郎 rows by name prefix,
        ' so a second row would mean a double insert.
        Assert.Equal(1, cus.Rows.Count)
        Assert.Equal("999-0001", cus.Rows(0)("ZIP_CODE"))
        Assert.Equal("試験商事", cus.Rows(0)("COMPANY_NAME"))
        ' After a successful registration the customer menu is shown again.
        Assert.True(main.frmCustomerMenu.Visible)
        main.Dispose()
    End Sub

    <Fact>
    Public Sub RegisterCustomer_SameNameAndPhone_WarnsAndNoStaysOnInput()
        Dim main = StartMainWindow()
        ' DialogResult.No answers the question the duplicate check asks.
        Using answer As New ModalAnswerer(DialogResult.No)
            main.Event_顧客情報管理()
            main.frmCustomerMenu.btn_customer_regist.PerformClick()
            Dim r As frm_customer_regist = main.frmCustomerRegist
            ' Name N1 and phone 03-1111-2222 are exactly those seeded for C1, which is what trips
            ' the same-name-and-phone check.
            r.txt_name.Text = N1 : r.txt_name_kana.Text = "コキャクシケンタロウ"
            r.txt_zip_top.Text = "999" : r.txt_zip_bottom.Text = "0001" : r.txt_address.Text = "試験県"
            r.txt_phone_top.Text = "03" : r.txt_phone_middle.Text = "1111" : r.txt_phone_bottom.Text = "2222"
            r.btn_confirm.PerformClick()
            Assert.Contains(answer.Messages, Function(m) m.Contains("同じ氏名・電話番号1の顧客"))
            ' Answering No keeps the input screen open and never reaches the confirm screen.
            Assert.True(r.Visible)
            Assert.False(main.frmCustomerConfirem.Visible)
        End Using
        main.Dispose()
    End Sub

    <Fact>
    Public Sub ZipButton_SeveralAddresses_ChoiceFillsAddress()
        Dim main = StartMainWindow()
        ' The callback acts only on the address chooser; every other dialog is left to the
        ' answerer's default handling.
        Using answer As New ModalAnswerer(onDialog:=Sub(f)
                                                        Dim sel = TryCast(f, frm_select_address)
                                                        If sel Is Nothing Then Return
                                                        ' Rows(1) is the second address; setting CurrentCell
                                                        ' moves the grid's selection there before the select
                                                        ' button reads it.
                                                        sel.dg_list.CurrentCell = sel.dg_list.Rows(1).Cells(1)
                                                        sel.btn_select.PerformClick()
                                                    End Sub)
            main.Event_顧客情報管理()
            main.frmCustomerMenu.btn_customer_regist.PerformClick()
            Dim r As frm_customer_regist = main.frmCustomerRegist
            r.txt_zip_top.Text = "999" : r.txt_zip_bottom.Text = "0001"
            r.btn_customer_zip_search.PerformClick()
            ' The chosen row's prefecture, city and area are joined without separators: 試験県 + 試験市
            ' + 二丁目.
            Assert.Equal("試験県試験市二丁目", r.txt_address.Text)
            ' A zip with no master rows yields a message instead of the chooser.
            r.txt_zip_top.Text = "000" : r.txt_zip_bottom.Text = "0000"
            r.btn_customer_zip_search.PerformClick()
            Assert.Contains(answer.Messages, Function(m) m.Contains("該当する住所がありません"))
        End Using
        main.Dispose()
    End Sub

    <Fact>
    Public Sub OneShotSearch_ByNameAndKana_ListsMadeUpCustomers()
        Dim main = StartMainWindow()
        Dim s = SearchByName(main)
        ' Both seeded customers contain 顧客試験, so the name search lists two rows.
        Assert.Equal(2, s.dg_search.RowCount)
        s.cmb_kana.SelectedIndex = 0
        ' "コキャクシケンハナ" is a prefix of C2's kana only, so the kana search must replace the earlier
        ' two rows with one.
        s.txt_kame_kana.Text = "コキャクシケンハナ"
        s.btn_search_2.PerformClick()
        Assert.Equal(1, s.dg_search.RowCount)
        Assert.Equal(N2, s.dg_search.Rows(0).Cells("col_name").Value)
        main.Dispose()
    End Sub

    ''' <summary>Conditional search (name contains 顧客試験, AND) → results → save to a slot → run and delete the slot.</summary>
    <Fact>
    Public Sub ConditionalSearch_SaveRunAndDeleteSlot()
        Dim main = StartMainWindow()
        ' The callback names the slot in the condition-register dialog and registers it; other
        ' dialogs are ignored.
        Using answer As New ModalAnswerer(onDialog:=Sub(f)
                                                        Dim c = TryCast(f, frm_condition_regist)
                                                        If c Is Nothing Then Return
                                                        c.txt_condition.Text = "試験の条件"
                                                        c.btn_regist.PerformClick()
                                                    End Sub)
            ' One AND condition "name contains 顧客試験" covers both seeded customers.
            Dim sc = RunConditional(main, False, "顧客試験")
            ' Contains only checks that the count label includes "2"; the exact format of the
            ' label is not fixed here.
            Assert.Contains("2", sc.lbl_rc_count.Text)
            ' btn_to_view hands the conditional result to the customer search screen, where the
            ' save button becomes usable.
            sc.btn_to_view.PerformClick()
            Dim s As frm_customer_search = main.frmCustomerSearch
            Assert.Equal(2, s.dg_search.RowCount)
            Assert.True(s.btn_condition_regist.Visible And s.btn_condition_regist.Enabled)
            s.btn_condition_regist.PerformClick()
            ' The saved slot keeps both the name typed in the dialog and a readable form of the
            ' condition that includes the search text.
            Dim slot = Query("SELECT SEARCH_NO, SEARCH_NAME, CONDITION_JPN FROM TBL_SEARCH_CONDITION WHERE USER_ID = 'admin'")
            Assert.Equal("試験の条件", slot.Rows(0)("SEARCH_NAME"))
            Assert.Contains("顧客試験", CStr(slot.Rows(0)("CONDITION_JPN")))

            main.Event_検索メニューへ()
            SearchMenu(main).Button1.PerformClick()
            ' Reopening the one-shot search from the menu starts with an empty grid, so the two
            ' rows below come only from the saved slot.
            Assert.Equal(0, s.dg_search.RowCount)
            ' Slot 1 is the one just saved, because the constructor emptied the admin user's
            ' slots.
            s.btn_search_item_1.PerformClick()
            Assert.Equal(2, s.dg_search.RowCount)
            ' Deleting the slot is checked after the answerer is disposed by counting the admin
            ' rows.
            s.btn_delete_search_item_1.PerformClick()
        End Using
        Assert.Equal(0, Query("SELECT * FROM TBL_SEARCH_CONDITION WHERE USER_ID = 'admin'").Rows.Count)
        main.Dispose()
    End Sub

    ''' <summary>Search menu → conditional search, AND or OR, one customer-name condition per value.</summary>
    Private Shared Function RunConditional(ByVal main As MainWindow, ByVal useOr As Boolean, ByVal ParamArray names As String()) As frm_search_condition
        ' Condition index 0 is the を含む entry documented on the overload below.
        Return RunConditional(main, useOr, 0, names)
    End Function

    ''' <param name="condition">0 を含む, 1 を含まない …</param>
    Private Shared Function RunConditional(ByVal main As MainWindow, ByVal useOr As Boolean, ByVal condition As Integer, ByVal ParamArray names As String()) As frm_search_condition
        main.Event_検索メニューへ()
        ' Button2 opens the conditional search screen.
        SearchMenu(main).Button2.PerformClick()
        Dim sc As frm_search_condition = main.frmSearchCondition
        ' The AND or OR button is pressed before any condition is added, so every condition added
        ' below joins the search in that mode.
        If useOr Then sc.btn_Search_Or.PerformClick() Else sc.btn_Search.PerformClick()
        For Each n As String In names
            ' Index 0 of the field combo is the customer-name field; each pass resets the row so
            ' every name becomes its own condition.
            sc.cmb_Common1.SelectedIndex = 0
            sc.cmb_Common_Condition1.SelectedIndex = condition
            sc.txt_Common_name_1.Text = n
            ' Each click adds the condition and updates the result count shown in lbl_rc_count.
            sc.btn_customer_search.PerformClick()
        Next
        Return sc
    End Function

    <Fact>
    Public Sub ConditionalSearch_AndIntersects_OrUnites()
        Dim main = StartMainWindow()
        Using answer As New ModalAnswerer()
            ' AND of "顧客試験" and "太郎": only 顧客試験太郎 meets both, so the count is 1.
            Dim sc = RunConditional(main, False, "顧客試験", "太郎")
            Assert.Contains("1", sc.lbl_rc_count.Text)
            ' OR of the two full names: each matches one customer, and together they give 2.
            sc = RunConditional(main, True, "顧客試験太郎", "顧客試験花子")
            Assert.Contains("2", sc.lbl_rc_count.Text)
        End Using
        main.Dispose()
    End Sub

    ''' <summary>Search history: each search records its own conditions with their NOT flags.</summary>
    <Fact>
    Public Sub ConditionalSearch_HistoryNotFlagFollowsEachSearch()
        ' The constructor does not clear the search history, so it is emptied here so that the two
        ' rows read below are this test's own.
        Exec("DELETE FROM TBL_NEW_SEARCH_CONDITION WHERE USER_ID = 'admin'")
        Dim main = StartMainWindow()
        Using answer As New ModalAnswerer()
            ' First a を含まない search (NOT flag 1) on 花子, then a を含む search (flag 0) on 太郎; the rows
            ' must keep 1 then 0, not carry the first flag over.
            For Each c As Object() In {New Object() {1, "顧客試験花子"}, New Object() {0, "顧客試験太郎"}}
                Dim sc = RunConditional(main, False, CInt(c(0)), CStr(c(1)))
                ' Only searches with this box checked are written to the history table when the
                ' result is viewed.
                sc.chk_reg_condition.Checked = True
                sc.btn_to_view.PerformClick()
            Next
        End Using
        Dim rows = Query("SELECT NOT_FLG, CONDITION_JP FROM TBL_NEW_SEARCH_CONDITION WHERE USER_ID = 'admin' ORDER BY SEARCH_NO").Rows.Cast(Of DataRow)()
        ' Rows are read in SEARCH_NO order, so the flags must appear in the order the searches
        ' ran.
        Assert.Equal({"1", "0"}, rows.Select(Function(r) CStr(r(0))).ToArray())
        ' the history grid shows the condition from its first character
        Assert.All(rows, Sub(r) Assert.StartsWith("顧客基本情報：【", CStr(r(1))))
        main.Dispose()
    End Sub

    ''' <summary>Construction name で始まる "50%": the percent sign is a character of the name, not a wildcard.</summary>
    <Fact>
    Public Sub ConditionalSearch_ConstructionNameStartsWith_PercentSignIsLiteral()
        ' Case 9601 belongs to C1 and 9603 to C2; both names start with "50", so only the third
        ' character tells them apart.
        Exec("UPDATE TBL_ESTIMATE SET CONSTRUCTION_NAME = '50%値引き改修' WHERE BUSINESS_CD = 9601")
        Exec("UPDATE TBL_ESTIMATE SET CONSTRUCTION_NAME = '50年保証改修' WHERE BUSINESS_CD = 9603")
        Dim main = StartMainWindow()
        Using answer As New ModalAnswerer()
            main.Event_検索メニューへ()
            SearchMenu(main).Button2.PerformClick()
            Dim sc As frm_search_condition = main.frmSearchCondition
            sc.btn_Search.PerformClick()
            sc.cmb_construction1.SelectedIndex = 0
            ' Index 4 is the で始まる condition named in the summary.
            sc.cmb_construction_Condition1.SelectedIndex = 4
            ' If % acted as a LIKE wildcard, "50%" would also match 50年保証改修 and the count would be
            ' 2.
            sc.txt_construction_name_1.Text = "50%"
            sc.btn_construction_search.PerformClick()
            Assert.Equal("1", sc.lbl_rc_count.Text)
        End Using
        main.Dispose()
    End Sub

    ''' <summary>Diagnosis item (top and bottom class) に等しくない drops only the customers with that pair.</summary>
    <Fact>
    Public Sub ConditionalSearch_DiagnosisItemNotEqual_DropsOnlyThatPair()
        Dim main = StartMainWindow()
        Using answer As New ModalAnswerer()
            Dim sc = RunConditional(main, False, "顧客試験")
            ' Setting SelectedIndex in code does not raise SelectionChangeCommitted, which
            ' WinForms raises only for user changes, so the form's private handler is found by
            ' name and called directly. A combo without such a handler makes GetMethod return
            ' Nothing and the call fail.
            Dim handler = Sub(combo As ComboBox) sc.GetType().GetMethod(combo.Name & "_SelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(sc, New Object() {combo, EventArgs.Empty})
            ' Index 2 selects the diagnosis field; the handler run next fills the top-class combo.
            sc.cmb_diagnosis1.SelectedIndex = 2
            handler(sc.cmb_diagnosis1)
            ' the first top class with two bottom classes
            For i As Integer = 0 To sc.cmb_diagnosis_div1_1.Items.Count - 1
                sc.cmb_diagnosis_div1_1.SelectedIndex = i
                handler(sc.cmb_diagnosis_div1_1)
                If sc.cmb_diagnosis_div2_1.Items.Count >= 2 Then Exit For
            Next
            ' The class texts are read from the combos so the inserted rows match whatever master
            ' data the database holds.
            Dim top As String = sc.cmb_diagnosis_div1_1.Text
            Dim bottoms As String() = {sc.cmb_diagnosis_div2_1.GetItemText(sc.cmb_diagnosis_div2_1.Items(0)), sc.cmb_diagnosis_div2_1.GetItemText(sc.cmb_diagnosis_div2_1.Items(1))}
            ' Old diagnosis rows of the two customers are removed first; the constructor does not
            ' clear this table.
            Exec("DELETE FROM TBL_DIAGNOSIS WHERE CUSTOMER_CD IN (?, ?)", C1, C2)
            ' Same top class for both customers but different bottom classes: C1 gets item 0, C2
            ' gets item 1.
            Exec("INSERT INTO TBL_DIAGNOSIS (CUSTOMER_CD, HOUSE_CD, SEQUENCE_NUM, TOP_CLASS, BOTTOM_CLASS) VALUES (?, 1, 1, ?, ?)", C1, top, bottoms(0))
            Exec("INSERT INTO TBL_DIAGNOSIS (CUSTOMER_CD, HOUSE_CD, SEQUENCE_NUM, TOP_CLASS, BOTTOM_CLASS) VALUES (?, 1, 1, ?, ?)", C2, top, bottoms(1))
            Try
                sc.cmb_diagnosis_div2_1.SelectedIndex = 0
                ' Bottom class item 0 with condition index 1 (に等しくない) excludes C1's pair only, so
                ' C2 remains: count 1, and the listed name is N2.
                sc.cmb_diagnosis_Condition1.SelectedIndex = 1
                sc.btn_diagnosis_search.PerformClick()
                Assert.Equal("1", sc.lbl_rc_count.Text)
                sc.btn_to_view.PerformClick()
                Dim s As frm_customer_search = main.frmCustomerSearch
                Assert.Equal(1, s.dg_search.RowCount)
                Assert.Equal(N2, s.dg_search.Rows(0).Cells("col_name").Value)
            Finally
                ' Run in Finally so the diagnosis rows are removed even when an assertion fails.
                Exec("DELETE FROM TBL_DIAGNOSIS WHERE CUSTOMER_CD IN (?, ?)", C1, C2)
            End Try
        End Using
        main.Dispose()
    End Sub

    ''' <summary>Conditional search on the mail address: "_" in the typed text is matched as itself (を含む, で始まる).</summary>
    <Fact>
    Public Sub ConditionalSearch_MailWithUnderscore_MatchesItLiterally()
        ' If "_" matched any single character, "shiken_a" would also match C2's "shikenxa" and the
        ' count would be 2.
        Exec("UPDATE TBL_CUSTOMER SET MAIL = ? WHERE CUSTOMER_CD = ?", "shiken_a@example.jp", C1)
        Exec("UPDATE TBL_CUSTOMER SET MAIL = ? WHERE CUSTOMER_CD = ?", "shikenxa@example.jp", C2)
        Dim main = StartMainWindow()
        Using answer As New ModalAnswerer()
            ' Both を含む (0) and で始まる (4) must treat the underscore as itself.
            For Each condition As Integer In {0, 4}
                main.Event_検索メニューへ()
                SearchMenu(main).Button2.PerformClick()
                Dim sc As frm_search_condition = main.frmSearchCondition
                sc.btn_Search.PerformClick()
                ' Index 8 selects the mail field; the text goes into the box for the part before
                ' the @.
                sc.cmb_Common1.SelectedIndex = 8
                sc.cmb_Common_Condition1.SelectedIndex = condition
                sc.txt_Common_mail_top_1.Text = "shiken_a"
                sc.btn_customer_search.PerformClick()
                Assert.Equal("1", sc.lbl_rc_count.Text)
            Next
        End Using
        main.Dispose()
    End Sub

    <Fact>
    Public Sub ResultList_CsvOfCheckedRows()
        Dim main = StartMainWindow()
        ' A fixed name in the temp folder; the delete makes sure a file left by an earlier run
        ' cannot pass the checks below.
        Dim file As String = Path.Combine(Path.GetTempPath(), "customer-test.csv")
        IO.File.Delete(file)
        ' The CSV dialog is answered without showing a picker: the callback sets the target file
        ' and closes with OK.
        Using answer As New ModalAnswerer(onDialog:=Sub(f)
                                                        Dim o = TryCast(f, frm_output_csv)
                                                        If o Is Nothing Then Return
                                                        o.filename = file
                                                        o.DialogResult = DialogResult.OK
                                                    End Sub)
            Dim s = SearchByName(main)
            ' With no row checked, the export only shows a message and writes nothing.
            s.btn_csv.PerformClick()
            Assert.Contains(answer.Messages, Function(m) m.Contains("チェックを入れてください"))
            ' Column1 is the check column; only C2's row is checked.
            s.dg_search.Rows(RowOf(s.dg_search, "col_customer_cd", C2)).Cells("Column1").Value = True
            s.btn_csv.PerformClick()
        End Using
        ' The file is read as Shift_JIS, so the names below are found only if the export writes
        ' that encoding.
        Dim text As String = IO.File.ReadAllText(file, System.Text.Encoding.GetEncoding("shift_jis"))
        Assert.Contains(N2, text)
        ' N1's absence shows the export takes the checked rows, not the whole list.
        Assert.DoesNotContain(N1, text)
        main.Dispose()
    End Sub

    <Fact>
    Public Sub ResultList_TotalOrderAmount()
        Dim main = StartMainWindow()
        Dim s = SearchByName(main)
        s.btn_total.PerformClick()
        ' The seeded amounts 300000 + 500000 + 200000 give 1,000,000, shown with thousands
        ' separators.
        Assert.Contains("1,000,000", s.lbl_total.Text)
        main.Dispose()
    End Sub

    <Fact>
    Public Sub ResultList_BulkRankChange()
        Dim main = StartMainWindow()
        Using answer As New ModalAnswerer()
            Dim s = SearchByName(main)
            ' Text is set directly, so the value "B" does not have to be one of the combo's items.
            s.cmb_cus_rank.Text = "B"
            s.btn_upd_rank.PerformClick()
        End Using
        ' every customer of the result list, then the list is searched again
        Assert.Equal(2, Query("SELECT * FROM TBL_CUSTOMER WHERE CUSTOMER_CD IN (" & C1 & ", " & C2 & ") AND RANK = 'B'").Rows.Count)
        ' The list is searched again after the update and still holds both customers.
        Assert.Equal(2, main.frmCustomerSearch.dg_search.RowCount)
        main.Dispose()
    End Sub

    ''' <summary>Several cases open frm_business_history with the customer's cases; one case opens its status dialog.</summary>
    <Fact>
    Public Sub ResultList_ConstructionHistory()
        Dim main = StartMainWindow()
        Dim seen As New List(Of String)
        ' The callback records a history dialog as "name:rows" and any other dialog by its type
        ' name, then cancels every dialog so each click returns.
        Using answer As New ModalAnswerer(onDialog:=Sub(f)
                                                        Dim h = TryCast(f, frm_business_history)
                                                        If h IsNot Nothing Then seen.Add(h.lbl_customer_name.Text & ":" & h.dg_history.RowCount) Else seen.Add(f.GetType().Name)
                                                        f.DialogResult = DialogResult.Cancel
                                                    End Sub)
            Dim s = SearchByName(main)
            ' C1 has two cases, so its history button opens frm_business_history with two rows.
            ClickCell(s, s.dg_search, "col_history", RowOf(s.dg_search, "col_customer_cd", C1))
            ' C2 has one case, in status 2, so its button opens that case's dialog, here
            ' frm_order.
            ClickCell(s, s.dg_search, "col_history", RowOf(s.dg_search, "col_customer_cd", C2))
        End Using
        Assert.Equal({N1 & ":2", "frm_order"}, seen.ToArray())
        main.Dispose()
    End Sub

    <Fact>
    Public Sub ResultList_DeleteCustomer_RemovesCustomerAndChildren()
        ' A family row is added so the delete can be shown to remove child rows too.
        Exec("INSERT INTO TBL_CUSTOMER_FAMILY (CUSTOMER_CD, FAMILY_CD, NAME) VALUES (?, 1, '顧客試験子')", C2)
        Dim main = StartMainWindow()
        Using answer As New ModalAnswerer()
            Dim s = SearchByName(main)
            ' col_del opens the delete screen for that customer; btn_delete then removes the
            ' customer.
            ClickCell(s, s.dg_search, "col_del", RowOf(s.dg_search, "col_customer_cd", C2))
            main.frmCustomerDelete.btn_delete.PerformClick()
        End Using
        ' Every table keyed by the customer code must be empty for C2.
        For Each t As String In {"TBL_CUSTOMER", "TBL_JOB", "TBL_HOUSE", "TBL_CUSTOMER_FAMILY", "TBL_BUSINESS"}
            Assert.Equal(0, Query("SELECT * FROM " & t & " WHERE CUSTOMER_CD = " & C2).Rows.Count)
        Next
        ' The estimate is keyed by business code only, so it is checked through C2's case 9603.
        Assert.Equal(0, Query("SELECT * FROM TBL_ESTIMATE WHERE BUSINESS_CD = 9603").Rows.Count)
        ' C1 and its rows are left untouched.
        Assert.Equal(1, Query("SELECT * FROM TBL_CUSTOMER WHERE CUSTOMER_CD = " & C1).Rows.Count)
        main.Dispose()
    End Sub

    <Fact>
    Public Sub ResultList_DeletePage_CustomerWithoutJob_ShowsNoEarlierJob()
        ' C1 gets a company name and C2 loses its job row, so the two delete pages differ in that
        ' label.
        Exec("UPDATE TBL_JOB SET COMPANY_NAME = '試験商事' WHERE CUSTOMER_CD = ?", C1)
        Exec("DELETE FROM TBL_JOB WHERE CUSTOMER_CD = ?", C2)
        Dim main = StartMainWindow()
        Using answer As New ModalAnswerer()
            Dim s = SearchByName(main)
            ClickCell(s, s.dg_search, "col_del", RowOf(s.dg_search, "col_customer_cd", C1))
            Assert.Equal("試験商事", main.frmCustomerDelete.lbl_corp_name.Text)
            ' The same delete form is reused for C2; its company label must be cleared rather than
            ' keep C1's "試験商事".
            ClickCell(s, s.dg_search, "col_del", RowOf(s.dg_search, "col_customer_cd", C2))
            Assert.Equal(N2, main.frmCustomerDelete.txt_name.Text)
            Assert.Equal("", main.frmCustomerDelete.lbl_corp_name.Text)
        End Using
        main.Dispose()
    End Sub

    ''' <summary>House delete on the detail screen removes the house with its cases, then shows the remaining houses.</summary>
    <Fact>
    Public Sub Detail_HouseDelete_RemovesHouseAndItsCases()
        ' A second house 別宅 is added, and C1's case 9602 is moved to it so that deleting the house
        ' must take that case along.
        Exec("INSERT INTO TBL_HOUSE (CUSTOMER_CD, HOUSE_CD, HOUSE_NAME) VALUES (?, 2, '別宅')", C1)
        Exec("UPDATE TBL_BUSINESS SET HOUSE_CD = 2 WHERE BUSINESS_CD = 9602")
        Dim main = StartMainWindow()
        Using answer As New ModalAnswerer()
            Dim info = OpenDetail(main, C1)
            ' FindStringExact picks the house by its shown name, whatever its position in the
            ' combo.
            info.cmb_object_name.SelectedIndex = info.cmb_object_name.FindStringExact("別宅")
            info.btn_house_del.PerformClick()
            ' Only 本宅 is left in the combo after the delete.
            Assert.Equal(1, info.cmb_object_name.Items.Count)
            info.btn_back.PerformClick()
        End Using
        Assert.Equal(0, Query("SELECT * FROM TBL_HOUSE WHERE CUSTOMER_CD = " & C1 & " AND HOUSE_CD = 2").Rows.Count)
        ' The estimate of the moved case is gone as well as the case; C1 keeps only case 9601.
        Assert.Equal(0, Query("SELECT * FROM TBL_ESTIMATE WHERE BUSINESS_CD = 9602").Rows.Count)
        Assert.Equal(1, Query("SELECT * FROM TBL_BUSINESS WHERE CUSTOMER_CD = " & C1).Rows.Count)
        main.Dispose()
    End Sub

    <Fact>
    Public Sub Detail_FamilyAddAndEdit()
        Dim main = StartMainWindow()
        Dim editShowsSaved As Boolean = False
        ' family_cd is empty when the dialog is opened for a new member, and set when it is opened
        ' to edit a row.
        Using answer As New ModalAnswerer(onDialog:=Sub(f)
                                                        Dim fam = TryCast(f, frm_customer_family)
                                                        If fam Is Nothing Then Return
                                                        If fam.family_cd = "" Then
                                                            fam.txt_name.Text = "顧客試験一郎" : fam.txt_name_kana.Text = "シケンイチロウ"
                                                            ' Generation index 3 is stored as Today.Year - 10
                                                            ' and living index 2 as LIVING_DIV 1, as the
                                                            ' assertions below read back.
                                                            fam.cmb_generation.SelectedIndex = 3 : fam.cmb_living.SelectedIndex = 2
                                                            fam.txt_corp_name.Text = "試験大学"
                                                        Else
                                                            ' edit: the dialog shows what was saved
                                                            editShowsSaved = fam.txt_name.Text = "顧客試験一郎" AndAlso fam.cmb_generation.SelectedIndex = 3 AndAlso fam.cmb_living.SelectedIndex = 2 AndAlso fam.txt_corp_name.Text = "試験大学"
                                                            fam.txt_family_memo.Text = "修正"
                                                        End If
                                                        ' Both the new and the edit pass register, so the
                                                        ' table holds the new member with the edited memo.
                                                        fam.btn_regist.PerformClick()
                                                    End Sub)
            Dim info = OpenDetail(main, C1)
            info.btn_family_new.PerformClick()
            ' Rows(0) is the new member, since the constructor seeds no family rows for C1.
            Dim row = Query("SELECT FAMILY_CD, GENERATION, LIVING_DIV FROM TBL_CUSTOMER_FAMILY WHERE CUSTOMER_CD = " & C1).Rows(0)
            Assert.Equal(Today.Year - 10, CInt(row("GENERATION")))
            Assert.Equal(1, CInt(row("LIVING_DIV")))
            ' Row 0 of the family grid is the member just added; its edit button opens the dialog
            ' with family_cd set.
            ClickCell(info, info.dg_family, "col_family_edit", 0)
            Assert.True(editShowsSaved)
            info.btn_back.PerformClick()
        End Using
        Assert.Equal("修正", Query("SELECT MEMO FROM TBL_CUSTOMER_FAMILY WHERE CUSTOMER_CD = " & C1).Rows(0)(0))
        ' The family member's company name is stored as a job row with a family code other than
        ' '0'.
        Assert.Equal("試験大学", Query("SELECT COMPANY_NAME FROM TBL_JOB WHERE CUSTOMER_CD = " & C1 & " AND FAMILY_CD <> '0'").Rows(0)(0))
        main.Dispose()
    End Sub

    ''' <summary>The family dialog's generation and living combos against the stored codes the callers write.</summary>
    <Fact>
    Public Sub FamilyDialog_GenerationAndLivingCodes()
        ' The stored year Today.Year - 1 is expected to show as index 1 "0～4歳"; LIVING_DIV 0 shows
        ' as index 1.
        Exec("INSERT INTO TBL_CUSTOMER_FAMILY (CUSTOMER_CD, FAMILY_CD, NAME, GENERATION, LIVING_DIV) VALUES (?, 1, '顧客試験二郎', ?, 0)", C1, Today.Year - 1)
        ' Today.Year - 70 falls in index 14 "65以上"; LIVING_DIV 99, not a living code, leaves the
        ' living combo at index 0.
        Exec("INSERT INTO TBL_CUSTOMER_FAMILY (CUSTOMER_CD, FAMILY_CD, NAME, GENERATION, LIVING_DIV) VALUES (?, 2, '顧客試験三郎', ?, 99)", C1, Today.Year - 70)
        For Each c As Object() In {New Object() {"1", 1, "0～4歳", 1}, New Object() {"2", 14, "65以上", 0}}
            ' The dialog is opened directly without MainWindow; Show runs its load, which reads
            ' the stored member for these codes.
            Dim fam As New frm_customer_family With {.customer_cd = CStr(C1), .family_cd = c(0)}
            fam.Show()
            Assert.Equal(c(1), fam.cmb_generation.SelectedIndex)
            Assert.Equal(c(2), fam.cmb_generation.Text)
            Assert.Equal(c(3), fam.cmb_living.SelectedIndex)
            fam.Dispose()
        Next
    End Sub

    <Fact>
    Public Sub FamilyDialog_NoName_Message()
        ' Without family_cd the dialog works as a new-member entry.
        Dim fam As New frm_customer_family With {.customer_cd = CStr(C1)}
        fam.Show()
        Using answer As New ModalAnswerer()
            ' Only the year is set: the name is missing and the birthday is incomplete, and both
            ' problems must appear in one message.
            fam.cmb_birthday_year.Text = "2000"
            fam.btn_regist.PerformClick()
            Assert.Contains(answer.Messages, Function(m) m.Contains("氏名を入力してください") And m.Contains("生年月日が正しくありません"))
        End Using
        ' DialogResult stays None, so a refused register does not close the dialog.
        Assert.Equal(DialogResult.None, fam.DialogResult)
        fam.Dispose()
    End Sub

    <Fact>
    Public Sub Detail_SalesHistoryAddEditFilter()
        Dim main = StartMainWindow()
        Using answer As New ModalAnswerer(onDialog:=Sub(f)
                                                        Dim h = TryCast(f, frm_customer_history)
                                                        If h Is Nothing Then Return
                                                        ' A new entry gets the subject 初回訪問, and the edit
                                                        ' appends （修正） to the saved subject, so the final
                                                        ' subject shows both passes ran.
                                                        h.txt_subject.Text = If(h.history_cd = "", "初回訪問", h.txt_subject.Text & "（修正）")
                                                        ' The last item of the kind combo is used for the
                                                        ' new entry only.
                                                        If h.history_cd = "" Then h.cmb_kind.SelectedIndex = h.cmb_kind.Items.Count - 1
                                                        h.btn_regist.PerformClick()
                                                    End Sub)
            Dim info = OpenDetail(main, C1)
            ' The history tab is selected before its buttons are used.
            info.tab_customer.SelectedTab = info.page_history
            info.btn_history_new.PerformClick()
            Assert.Equal(1, info.dg_history.RowCount)
            ClickCell(info, info.dg_history, "col_history_edit", 0)
            info.btn_back.PerformClick()
        End Using
        Dim row = Query("SELECT SUBJECT, BUSINESS_KIND, BUSINESS_DATE FROM TBL_CUSTOMER_HISTORY WHERE CUSTOMER_CD = " & C1).Rows(0)
        Assert.Equal("初回訪問（修正）", row("SUBJECT"))
        ' Only the date part is compared, so a stored time of day does not matter.
        Assert.Equal(Today, CDate(row("BUSINESS_DATE")).Date)
        main.Dispose()
    End Sub

    ''' <summary>Introducer dialog: the name lookup finds both made-up customers and asks through frm_selectCustomer.</summary>
    <Fact>
    Public Sub Detail_IntroducerNameLookup_ChoosesCustomer()
        Dim main = StartMainWindow()
        ' listed records how many customers the chooser showed; started makes sure only the first
        ' introducer dialog is driven.
        Dim listed As Integer = -1, started As Boolean = False
        Using answer As New ModalAnswerer(onDialog:=Sub(f)
                                                        If TypeOf f Is frm_selectCustomer Then
                                                            Dim sel = DirectCast(f, frm_selectCustomer)
                                                            listed = sel.dg_list.RowCount
                                                            ' C2 is chosen by code, so the chooser's row order
                                                            ' does not matter.
                                                            sel.dg_list.CurrentCell = sel.dg_list.Rows(RowOf(sel.dg_list, "col_customer_cd", C2)).Cells(1)
                                                            sel.btn_select.PerformClick()
                                                        ElseIf TypeOf f Is frm_introducer AndAlso Not started Then
                                                            started = True
                                                            Dim intr = DirectCast(f, frm_introducer)
                                                            intr.txt_select_name.Text = "顧客試験"
                                                            ' the lookup opens its own modal dialog: run it outside the answerer's tick
                                                            intr.BeginInvoke(Sub()
                                                                                 intr.btn_select_name.PerformClick()
                                                                                 ' Registering right after the lookup stores the
                                                                                 ' chosen customer as the introducer.
                                                                                 intr.btn_regist.PerformClick()
                                                                             End Sub)
                                                        End If
                                                    End Sub)
            Dim info = OpenDetail(main, C1)
            info.tab_customer.SelectedTab = info.page_house2
            info.btn_introducer_new.PerformClick()
            info.btn_back.PerformClick()
        End Using
        Assert.Equal(2, listed)
        ' The introducer is linked to C1 through TBL_REL_INTRODUCER.
        Dim intro = Query("SELECT i.NAME, i.INTRODUCER_CUSTOMER_CD FROM TBL_INTRODUCER i JOIN TBL_REL_INTRODUCER r ON r.INTRODUCER_CD = i.INTRODUCER_CD WHERE r.CUSTOMER_CD = " & C1)
        Assert.Equal(N2, intro.Rows(0)("NAME"))
        ' The introducer keeps the chosen customer's code as well as the name.
        Assert.Equal(C2, CInt(intro.Rows(0)("INTRODUCER_CUSTOMER_CD")))
        main.Dispose()
    End Sub

    ''' <summary>Introducer dialog: a second lookup replaces the numbers of the first customer, also where the second has none.</summary>
    <Fact>
    Public Sub Detail_IntroducerSecondLookup_KeepsNoPartsOfTheFirst()
        ' C1 gets a FAX and a job phone, while C2 keeps FAX '--' and has no job phone, so
        ' leftovers from the first lookup would show in the stored row.
        Exec("UPDATE TBL_CUSTOMER SET FAX = '03-1111-9999' WHERE CUSTOMER_CD = ?", C1)
        Exec("UPDATE TBL_JOB SET PHONE = '03-5555-6666' WHERE CUSTOMER_CD = ? AND FAMILY_CD = '0'", C1)
        Dim main = StartMainWindow()
        Dim started As Boolean = False
        Using answer As New ModalAnswerer(onDialog:=Sub(f)
                                                        If TypeOf f Is frm_introducer AndAlso Not started Then
                                                            started = True
                                                            Dim intr = DirectCast(f, frm_introducer)
                                                            ' Both lookups use full names, which each match one
                                                            ' customer; that case is expected to need no
                                                            ' chooser, since the callback answers none.
                                                            intr.BeginInvoke(Sub()
                                                                                 intr.txt_select_name.Text = N1
                                                                                 intr.btn_select_name.PerformClick()
                                                                                 intr.txt_select_name.Text = N2
                                                                                 intr.btn_select_name.PerformClick()
                                                                                 intr.btn_regist.PerformClick()
                                                                                 ' refused (a message was shown): leave the dialog
                                                                                 If intr.DialogResult = DialogResult.None Then intr.btn_cancel.PerformClick()
                                                                             End Sub)
                                                        End If
                                                    End Sub)
            Dim info = OpenDetail(main, C1)
            info.tab_customer.SelectedTab = info.page_house2
            info.btn_introducer_new.PerformClick()
            info.btn_back.PerformClick()
            Assert.Empty(answer.Messages)
        End Using
        Dim intro = Query("SELECT i.NAME, i.PHONE, i.FAX, i.JOB_PHONE FROM TBL_INTRODUCER i JOIN TBL_REL_INTRODUCER r ON r.INTRODUCER_CD = i.INTRODUCER_CD WHERE r.CUSTOMER_CD = " & C1)
        Assert.Equal(N2, intro.Rows(0)("NAME"))
        ' All numbers come from C2; C1's FAX 03-1111-9999 and job phone 03-5555-6666 must not
        ' remain.
        Assert.Equal("03-3333-4444", intro.Rows(0)("PHONE"))
        Assert.Equal("--", intro.Rows(0)("FAX"))
        ' C2 has no job phone, and the field is expected to be stored as '--', the same form as
        ' the seeded FAX.
        Assert.Equal("--", intro.Rows(0)("JOB_PHONE"))
        main.Dispose()
    End Sub

    ''' <summary>Business callers (from_name frm_inquiry_new) get the introducer-aware list and the parts split.</summary>
    <Fact>
    Public Sub SelectCustomer_BusinessCaller_ReturnsSplitValues()
        ' from_name marks a business caller, and the kana prefix matches both seeded customers.
        Dim sel As New frm_selectCustomer With {.customer_search_kana = "コキャクシケン", .from_name = "frm_inquiry_new"}
        sel.Show()
        Assert.Equal(2, sel.dg_list.RowCount)
        sel.dg_list.CurrentCell = sel.dg_list.Rows(RowOf(sel.dg_list, "col_customer_cd", C1)).Cells(1)
        sel.btn_select.PerformClick()
        ' C1's '999-0001' and '03-1111-2222' come back split at the hyphens, and its FAX '--'
        ' gives an empty first FAX part.
        Assert.Equal({CStr(C1), "999", "0001", "03", "1111", "2222", ""}, {sel.select_customer_cd, sel.select_zip_code_top, sel.select_zip_code_bottom, sel.select_phone_top, sel.select_phone_middle, sel.select_phone_bottom, sel.select_fax_top})
        ' The seeded customers have no introducer, so the introducer code is 0.
        Assert.Equal(0, sel.select_introducer_cd)
        sel.Dispose()
    End Sub

    ''' <summary>House info of 本宅: add an appliance to a case and a subcontractor found by kana through frm_select_subcontractor.</summary>
    <Fact>
    Public Sub HouseInfo_ApplianceAndSubcontractor()
        Dim main = StartMainWindow()
        Dim started As Boolean = False
        ' The callback answers each dialog by type: it fills the appliance, picks the
        ' subcontractor, and drives the first trader dialog and its later edit.
        Using answer As New ModalAnswerer(onDialog:=Sub(f)
                                                        If TypeOf f Is frm_appliance Then
                                                            Dim a = DirectCast(f, frm_appliance)
                                                            a.cmb_construction_name.SelectedIndex = 0
                                                            a.txt_color.Text = "白"
                                                            a.btn_regist.PerformClick()
                                                        ElseIf TypeOf f Is frm_select_subcontractor Then
                                                            Dim sc = DirectCast(f, frm_select_subcontractor)
                                                            ' The row is found by name, so 試験工務所 (code 9602) is
                                                            ' chosen even though both masters match the kana.
                                                            sc.dg_list.CurrentCell = sc.dg_list.Rows(RowOf(sc.dg_list, "col_name", "試験工務所")).Cells(1)
                                                            sc.btn_select.PerformClick()
                                                        ElseIf TypeOf f Is frm_trader AndAlso DirectCast(f, frm_trader).select_sequence_num <> "" Then
                                                            ' the edit: saved only when the case box shows the row's case (a refusal is closed)
                                                            Dim t = DirectCast(f, frm_trader)
                                                            If t.txt_person.Text = "試験担当" Then t.Close() : Return
                                                            t.txt_person.Text = "試験担当"
                                                            ' Register is posted with BeginInvoke so it runs
                                                            ' after this callback returns, like the lookup
                                                            ' below.
                                                            t.BeginInvoke(Sub() t.btn_regist.PerformClick())
                                                        ElseIf TypeOf f Is frm_trader AndAlso Not started Then
                                                            started = True
                                                            Dim t = DirectCast(f, frm_trader)
                                                            ' "シケンコウム" is the kana prefix both seeded masters
                                                            ' share, so the lookup lists two and asks through
                                                            ' frm_select_subcontractor.
                                                            t.txt_name_kana.Text = "シケンコウム"
                                                            t.BeginInvoke(Sub()
                                                                              ' Button1 opens the subcontractor chooser as its own
                                                                              ' modal dialog, so it runs outside the callback.
                                                                              t.Button1.PerformClick()
                                                                              t.btn_regist.PerformClick()
                                                                          End Sub)
                                                        End If
                                                    End Sub)
            Dim info = OpenDetail(main, C1)
            ' The detail screen opens house info for its selected house, 本宅 (the only house of
            ' C1).
            info.btn_house_edit.PerformClick()
            Dim house As frm_house_info = main.frmHouseInfo
            house.tab_house.SelectedTab = house.tab_appliance
            house.btn_appliance_new.PerformClick()
            Assert.Equal(1, house.dg_appliance.RowCount)
            house.tab_house.SelectedTab = house.tab_trader
            house.btn_cooperation_new.PerformClick()
            Assert.Equal(1, house.dg_trader.RowCount)
            ' Row 0 of the trader grid is the subcontractor just added; its edit sets the person.
            ClickCell(house, house.dg_trader, "col_trader_edit", 0)
        End Using
        Assert.Equal("白", Query("SELECT COLOR FROM TBL_APPLIANCE WHERE BUSINESS_CD IN (9601, 9602)").Rows(0)(0))
        Dim trader = Query("SELECT SUBCONTRACTOR_NAME, PHONE, PERSON FROM TBL_SUBCONTRACTOR WHERE BUSINESS_CD IN (9601, 9602)").Rows(0)
        Assert.Equal("試験工務所", trader("SUBCONTRACTOR_NAME"))
        ' The phone is copied from the chosen master 9602, not typed.
        Assert.Equal("022-222-2222", trader("PHONE"))
        Assert.Equal("試験担当", trader("PERSON"))
        mdl_Common.unLockCustomer()
        main.Dispose()
    End Sub

    <Fact>
    Public Sub ApplianceDialog_HouseWithoutCase_Message()
        ' House 2 does not exist for C1, so no case can be offered and registering asks for a
        ' construction name.
        Dim a As New frm_appliance With {.select_customer_cd = CStr(C1), .select_house_cd = "2"}
        a.Show()
        Using answer As New ModalAnswerer()
            a.btn_regist.PerformClick()
            Assert.Contains(answer.Messages, Function(m) m.Contains("工事名を登録してください"))
        End Using
        a.Dispose()
    End Sub

    ''' <summary>A LimitTextBox handed window messages as Windows hands them to the box.</summary>
    Private Class MessagedBox
        Inherits LimitTextBox
        Public Sub Send(ByVal msg As Integer, Optional ByVal wParam As Integer = 0)
            Dim m As Message = Message.Create(Handle, msg, New IntPtr(wParam), IntPtr.Zero)
            WndProc(m)
        End Sub
    End Class

    <Fact>
    Public Sub LimitTextBox_NoRestriction_KeepsTypedCharacters()
        Using box As New MessagedBox()
            ' &H102 is WM_CHAR, whose wParam is the typed character code.
            box.Send(&H102, AscW("A"c))
            box.Send(&H102, AscW("山"c))
            ' Without a limit type, both ASCII and kanji characters are kept.
            Assert.Equal("A山", box.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LimitTextBox_Paste_KeepsOnlyPermittedCharacters()
        Using box As New MessagedBox With {.LmitType = LimitTextBox.num_LmitType.NUMERIC}
            ' The pasted text mixes digits with a hyphen and letters; only the digits "031234" may
            ' remain.
            Clipboard.SetText("03-12ab34")
            ' &H302 is WM_PASTE, which carries no parameters.
            box.Send(&H302)
            Assert.Equal("031234", box.Text)
            Clipboard.Clear()
            ' Pasting with an empty clipboard leaves the text as it was, neither cleared nor added
            ' to.
            box.Send(&H302)
            Assert.Equal("031234", box.Text)
        End Using
    End Sub
End Class
