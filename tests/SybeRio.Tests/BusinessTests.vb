''' <summary>
''' Business cases through the screens as the program joins them: the business list, the new inquiry,
''' new work from a property, each status screen and the way back. Made-up customers 営業試験一郎 (9721) and
''' 営業試験二郎 (9722), each with the house 営業試験邸; case 9721 is in negotiation, case 9722 in order.
''' </summary>
Public Class BusinessTests

    ''' <summary>
    ''' The customer codes double as business codes: NEGO has the same value as C1 and ORDER the
    ''' same as C2, so each customer owns the case with its own number. The same two values reappear
    ''' below as subcontractor codes.
    ''' </summary>
    Private Const C1 As Integer = 9721, C2 As Integer = 9722, NEGO As Integer = 9721, ORDER As Integer = 9722
    ''' <summary>
    ''' Forms that a Once handler has already acted on. HashSet.Add returns False for a form that is
    ''' already present, so a dialog that the answerer reports many times still gets its action only
    ''' once. The set is shared by every Once created on this instance.
    ''' </summary>
    Private ReadOnly handled As New HashSet(Of Form)

    ''' <summary>
    ''' The cleanup deletes child rows before TBL_BUSINESS because the child rows are found through
    ''' a subquery on TBL_BUSINESS. If the cases were deleted first, that subquery would match
    ''' nothing and the child rows would survive into the next test.
    ''' </summary>
    Public Sub New()
        UseTestDatabase()
        ' The program is written for Japanese Windows: dates read back from the database as yyyy/MM/dd.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ja-JP")
        ' These tables are keyed by BUSINESS_CD, so their rows are reached through the cases that
        ' belong to the two test customers.
        For Each t As String In {"TBL_ORDER", "TBL_ESTIMATE", "TBL_APPLIANCE", "TBL_SUBCONTRACTOR", "TBL_MEMO", "TBL_CANCEL", "TBL_STOP", "TBL_POSTPONEMENT"}
            Exec("DELETE FROM " & t & " WHERE BUSINESS_CD IN (SELECT BUSINESS_CD FROM TBL_BUSINESS WHERE CUSTOMER_CD IN (?, ?))", C1, C2)
        Next
        ' These tables are keyed by CUSTOMER_CD. TBL_BUSINESS is deleted here only after its
        ' children were removed above.
        For Each t As String In {"TBL_BUSINESS", "TBL_HOUSE", "TBL_JOB", "TBL_REL_INTRODUCER", "TBL_CUSTOMER"}
            Exec("DELETE FROM " & t & " WHERE CUSTOMER_CD IN (?, ?)", C1, C2)
        Next
        ' The codes here are literals, but they match the subcontractor rows inserted at the end
        ' of this constructor.
        Exec("DELETE FROM TBL_MST_SUBCONTRACTOR WHERE SUBCONTRACTOR_CD IN (9721, 9722)")
        ' Each array holds a code, a name and a kana name. Both kana names begin with エイギョウシケン, so
        ' a kana search for that prefix finds both customers and forces the selection dialog that
        ' the KanaSeveralHits test answers.
        For Each c As Object() In {New Object() {C1, "営業試験一郎", "エイギョウシケンイチロウ"}, New Object() {C2, "営業試験二郎", "エイギョウシケンジロウ"}}
            ' The phone number is "03-9721-" plus the code: C1 gives 03-9721-9721 and C2 gives
            ' 03-9721-9722. FAX is not set here; the fax test sets it later for C1 only.
            Exec("INSERT INTO TBL_CUSTOMER (CUSTOMER_CD, NAME, NAME_KANA, ZIP_CODE, ADDRESS1, ADDRESS2, PHONE, RANK) VALUES (?, ?, ?, '100-0003', '東京都千代田区', '3-3', ?, 'A')", c(0), c(1), c(2), "03-9721-" & c(0))
            ' Each customer gets exactly one house with HOUSE_CD 1. Its phone and fax are stored
            ' as '--'.
            Exec("INSERT INTO TBL_HOUSE (CUSTOMER_CD, HOUSE_CD, HOUSE_NAME, ZIP_CODE, ADDRESS, ADDRESS2, PHONE, FAX) VALUES (?, 1, '営業試験邸', '100-0003', '東京都千代田区', '3-3', '--', '--')", c(0))
        Next
        ' Each triple is a business code, a customer and a status. NEGO starts at status 1 and
        ' ORDER at status 2, which are the values the status tests compare against.
        For Each b As Object() In {New Object() {NEGO, C1, 1}, New Object() {ORDER, C2, 2}}
            Exec("INSERT INTO TBL_BUSINESS (BUSINESS_CD, CUSTOMER_CD, HOUSE_CD, STATUS, RECEPTIONIST_DATE, RECEPTIONIST_CD, RECEPTIONIST_NAME, SALESMAN_CD, SALESMAN_NAME, RANK) VALUES (?, ?, 1, ?, '2025/04/01', 1, '営業　太郎', 1, '営業　太郎', 'A')", b(0), b(1), b(2))
            ' Both cases get an estimate named 営業試験工事 at 500000. The inquiry view test reads that
            ' construction name back.
            Exec("INSERT INTO TBL_ESTIMATE (BUSINESS_CD, CONSTRUCTION_NAME, ESTIMATE_DATE, ESTIMATE_MONEY) VALUES (?, '営業試験工事', '2025/04/10', 500000)", b(0))
        Next
        ' Only ORDER gets an order row. The tests that return a case to 折衝中 check that this row is
        ' removed.
        Exec("INSERT INTO TBL_ORDER (BUSINESS_CD, ORDER_DATE, LAST_ORDER_MONEY) VALUES (?, '2025/05/01', 480000)", ORDER)
        ' Both subcontractors share one kana name but differ in name and phone. A kana search
        ' therefore lists both, and the test picks one by its name.
        For Each s As Object() In {New Object() {9721, "営業試験工務店", "022-111-1111"}, New Object() {9722, "営業試験設備", "022-222-2222"}}
            Exec("INSERT INTO TBL_MST_SUBCONTRACTOR (SUBCONTRACTOR_CD, NAME, NAME_KANA, PHONE) VALUES (?, ?, 'エイギョウシケン', ?)", s(0), s(1), s(2))
        Next
    End Sub

    ''' <summary>
    ''' The code is concatenated into the SQL directly because it is an Integer. Rows(0) fails on an
    ''' empty result, so this may only be called for a case that exists.
    ''' </summary>
    Private Shared Function Status(ByVal code As Integer) As Integer
        Return CInt(Query("SELECT STATUS FROM TBL_BUSINESS WHERE BUSINESS_CD = " & code).Rows(0)(0))
    End Function

    ''' <summary>
    ''' The table name is concatenated into the SQL, so it must be one of the fixed table names the
    ''' tests pass in.
    ''' </summary>
    Private Shared Function Count(ByVal table As String, ByVal code As Integer) As Integer
        Return CInt(Query("SELECT COUNT(*) FROM " & table & " WHERE BUSINESS_CD = " & code).Rows(0)(0))
    End Function

    ''' <summary>
    ''' Returns the column's values in grid order. Assert.Equal on the result therefore checks both
    ''' the exact set of rows and their order.
    ''' </summary>
    Private Shared Function Codes(ByVal grid As DataGridView, ByVal column As String) As String()
        Return grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(column).Value)).ToArray()
    End Function

    ''' <summary>Business menu → list, searched by customer name "営業試験".</summary>
    Private Shared Function OpenList(ByVal main As MainWindow) As frm_business_list
        ' The business menu must be shown first, because its inquiry button is what creates and
        ' shows main.frmBusinessList.
        main.Event_営業情報メニューへ()
        main.fromBusinessMenu.btn_inquiry.PerformClick()
        Dim l As frm_business_list = main.frmBusinessList
        ' Index 1 of the first search item is the customer-name condition. The kana test switches
        ' to index 2, and its where clause then contains NAME_KANA.
        l.cmb_item_1.SelectedIndex = 1
        l.txt_item_1_value.Text = "営業試験"
        l.btn_serch.PerformClick()
        Return l
    End Function

    ''' <summary>Runs act once for each new modal dialog of type T (the answerer sees a dialog on every tick), posted
    ''' to the dialog's own message loop so that the dialogs and boxes it opens are answered too.</summary>
    Private Function Once(Of T As Form)(ByVal act As Action(Of T)) As Action(Of Form)
        ' The type test comes before handled.Add, so dialogs of other types are never recorded and
        ' stay open to other handlers. BeginInvoke defers act until the dialog's modal loop runs,
        ' so any dialog that act opens appears inside that loop where the answerer can reach it.
        Return Sub(f)
                   If TypeOf f Is T AndAlso handled.Add(f) Then f.BeginInvoke(New MethodInvoker(Sub() act(DirectCast(f, T))))
               End Sub
    End Function

    ''' <summary>
    ''' Every handler sees every form, in the order given. Handlers for different dialog types do
    ''' not interfere. If two Once handlers share a type, the first one records the form and the
    ''' second one never runs for it.
    ''' </summary>
    Private Shared Function Handlers(ByVal ParamArray acts As Action(Of Form)()) As Action(Of Form)
        Return Sub(f)
                   For Each a As Action(Of Form) In acts
                       a(f)
                   Next
               End Sub
    End Function

    ''' <summary>Opens the negotiating case NEGO from the list (col_detail) and runs inside in its dialog.</summary>
    Private Sub EditNego(ByVal inside As Action(Of frm_inquiry_edit), ParamArray more As Action(Of Form)())
        ' Each call builds its own main window, so whatever the callers assert afterwards reads
        ' only from the database.
        Dim main = StartMainWindow()
        ' The edit-dialog handler is placed after the extra handlers. Any frm_inquiry_edit handler
        ' passed in more would therefore run instead of inside.
        Using answer As New ModalAnswerer(onDialog:=Handlers(more.Concat({Once(Of frm_inquiry_edit)(inside)}).ToArray()))
            Dim l = OpenList(main)
            ' The callers assert straight after EditNego returns. They rely on the edit dialog and
            ' every dialog nested in it having finished within this click.
            ClickCell(l, l.dg_negotiations, "col_detail", RowOf(l.dg_negotiations, "col_business_cd", NEGO))
        End Using
        main.Dispose()
    End Sub

    <Fact>
    Public Sub List_SearchPagingRankAndClear()
        Dim main = StartMainWindow()
        Using answer As New ModalAnswerer()
            Dim l = OpenList(main)
            ' The name search matches both customers, yet each status grid shows only its own
            ' case: NEGO in the negotiation grid and ORDER in the order grid.
            Assert.Equal({CStr(NEGO)}, Codes(l.dg_negotiations, "col_business_cd"))
            Assert.Equal({CStr(ORDER)}, Codes(l.dg_order, "col_order_business_cd"))
            ' A single hit fits on one page, so paging forward stays disabled.
            Assert.False(l.btn_negotiations_next.Enabled)
            ' Tab index 4 holds the bulk rank controls used on the next lines.
            l.tab_search_list.SelectedIndex = 4
            l.cmb_upd_rank.Text = "C"
            l.btn_upd_rank.PerformClick()
            ' The bulk rank change asks for confirmation. The answerer records that message and
            ' answers it.
            Assert.Contains(answer.Messages, Function(m) m.Contains("ランクを一括変更します"))
            l.btn_clear.PerformClick()
            Assert.Equal("", l.txt_item_1_value.Text)
        End Using
        ' Both cases end up with rank C. The bulk change covers every hit of the search, not just
        ' the grid on the visible tab.
        Assert.Equal(2, Query("SELECT COUNT(*) FROM TBL_BUSINESS WHERE RANK = 'C' AND BUSINESS_CD IN (" & NEGO & ", " & ORDER & ")").Rows(0)(0))
        main.Dispose()
    End Sub

    <Fact>
    Public Sub List_SearchConditions_SalesmanAndKana()
        ' No ModalAnswerer is created in this test, so none of these steps may open a dialog.
        Dim main = StartMainWindow()
        Dim l = OpenList(main)
        l.cmb_item_1.SelectedIndex = 2
        l.txt_item_1_value.Text = "エイギョウシケンジロウ"
        l.btn_serch.PerformClick()
        ' The full kana name of the second customer matches only that customer, so the all-cases
        ' grid holds ORDER alone.
        Assert.Equal({CStr(ORDER)}, Codes(l.dg_all, "col_all_business_cd"))
        Assert.Contains("NAME_KANA", l.getWhereSentence())
        l.cmb_item_1.SelectedIndex = 13
        ' No case has this value, so the search must leave the all-cases grid empty.
        l.txt_item_1_value.Text = "存在しない担当"
        l.btn_serch.PerformClick()
        Assert.Equal(0, l.dg_all.RowCount)
        ' amount chosen with no comparison yet: the lists refreshed from the boxes after a case is edited leave it out
        l.cmb_money.SelectedIndex = 1
        l.txt_money.Text = "500000"
        Assert.DoesNotContain("ESTIMATE_MONEY", l.getWhereSentence())
        main.Dispose()
    End Sub

    <Fact>
    Public Sub List_DeleteCase_RemovesCaseAndChildren()
        Dim main = StartMainWindow()
        Using answer As New ModalAnswerer()
            Dim l = OpenList(main)
            ' The delete column removes the case, and the answerer takes care of any confirmation.
            ' The order grid is left with no rows.
            ClickCell(l, l.dg_order, "col_order_del", RowOf(l.dg_order, "col_order_business_cd", ORDER))
            Assert.Equal(0, l.dg_order.RowCount)
        End Using
        ' The sum is zero only if the case, its estimate and its order row are all gone.
        Assert.Equal(0, Count("TBL_BUSINESS", ORDER) + Count("TBL_ESTIMATE", ORDER) + Count("TBL_ORDER", ORDER))
        main.Dispose()
    End Sub

    <Fact>
    Public Sub NewInquiry_CustomerByName_HouseFound_Registers()
        Dim main = StartMainWindow()
        Using answer As New ModalAnswerer()
            OpenList(main).btn_business.PerformClick()
            Dim n As frm_inquiry_new = main.frmInquiryNew
            n.txt_cust_customer_name.Text = "営業試験一郎"
            ' A name search with a single hit fills in the customer code and the customer's only
            ' house directly, with no selection dialog.
            n.btn_cust_search_name.PerformClick()
            Assert.Equal(CStr(C1), n.txt_cust_customer_cd.Text)
            Assert.Equal("営業試験邸", n.txt_house_name.Text)
            ' Registration needs a choice in each of these combos. Index 1 is used throughout the
            ' tests as a valid entry.
            For Each c As ComboBox In {n.cmb_receptionist, n.cmb_salesman, n.cmb_construction_form, n.cmb_inquiry_div, n.cmb_rank}
                c.SelectedIndex = 1
            Next
            n.txt_inquiry_memo.Text = "営業試験の初回訪問"
            n.btn_regist.PerformClick()
            ' After registering, the program returns to the business list.
            Assert.True(main.frmBusinessList.Visible)
        End Using
        ' NEGO is excluded, so the only row left for C1 is the case this test just created.
        Dim b = Query("SELECT BUSINESS_CD, STATUS, HOUSE_CD FROM TBL_BUSINESS WHERE CUSTOMER_CD = " & C1 & " AND BUSINESS_CD <> " & NEGO)
        Assert.Equal(1, b.Rows.Count)
        ' A new inquiry is created at status 1, the same negotiating status that NEGO was seeded
        ' with.
        Assert.Equal(1, CInt(b.Rows(0)("STATUS")))
        ' The memo typed on the new-inquiry form is stored in TBL_MEMO under the new case code.
        Assert.Equal("営業試験の初回訪問", Query("SELECT MEMO FROM TBL_MEMO WHERE BUSINESS_CD = " & CStr(b.Rows(0)("BUSINESS_CD"))).Rows(0)(0))
        main.Dispose()
    End Sub

    <Fact>
    Public Sub NewInquiry_KanaSeveralHits_IntroducerByCode_CopyClearTop()
        Dim main = StartMainWindow()
        Using answer As New ModalAnswerer(onDialog:=Once(Of frm_selectCustomer)(Sub(s)
                                                                                    ' The selector lists both customers from the kana
                                                                                    ' search. Setting CurrentCell on the C2 row makes
                                                                                    ' that row the one btn_select returns.
                                                                                    s.dg_list.CurrentCell = s.dg_list.Rows(RowOf(s.dg_list, "col_customer_cd", C2)).Cells(1)
                                                                                    s.btn_select.PerformClick()
                                                                                End Sub))
            OpenList(main).btn_business.PerformClick()
            Dim n As frm_inquiry_new = main.frmInquiryNew
            ' Searching with an empty name box only shows the prompt message that the assertion
            ' checks.
            n.btn_cust_search_name.PerformClick()
            Assert.Contains(answer.Messages, Function(m) m.Contains("顧客氏名を入力して"))
            n.txt_cust_customer_kana.Text = "エイギョウシケン"
            ' The kana search button is looked up by name in the control tree rather than used as
            ' a form field.
            DirectCast(n.Controls.Find("btn_cust_search_kana", True)(0), Button).PerformClick()
            Assert.Equal(CStr(C2), n.txt_cust_customer_cd.Text)
            ' The introducer is looked up by code, so it finds C1 directly even though C2 is now
            ' the customer.
            n.txt_intr_customer_cd.Text = CStr(C1)
            n.btn_cus_search_cd.PerformClick()
            Assert.Equal("営業試験一郎", n.txt_intr_name.Text)
            n.btn_house_clear.PerformClick()
            ' The house address was just cleared, so the address shown afterwards must come from
            ' the copy of the customer's address.
            n.btn_address_copy.PerformClick()
            Assert.Equal("東京都千代田区", n.txt_house_address1.Text)
            n.btn_cust_clear.PerformClick()
            Assert.Equal("", n.txt_cust_customer_cd.Text)
            n.btn_top.PerformClick()
            Assert.True(main.frmTop.Visible)
        End Using
        main.Dispose()
    End Sub

    <Fact>
    Public Sub NewInquiry_SecondCustomerWithoutFax_NoEarlierFaxDigitsSaved()
        ' Only C1 gets a fax, so the form has digits to split into parts; the middle part is 1111.
        Exec("UPDATE TBL_CUSTOMER SET FAX = '03-1111-2222' WHERE CUSTOMER_CD = ?", C1)
        Dim main = StartMainWindow()
        Using answer As New ModalAnswerer()
            OpenList(main).btn_business.PerformClick()
            Dim n As frm_inquiry_new = main.frmInquiryNew
            n.txt_cust_customer_name.Text = "営業試験一郎"
            n.btn_cust_search_name.PerformClick()
            Assert.Equal("1111", n.txt_cust_fax_middle.Text)
            n.txt_cust_customer_name.Text = "営業試験二郎"
            n.btn_cust_search_name.PerformClick()
            Assert.Equal(CStr(C2), n.txt_cust_customer_cd.Text)
            ' Switching to C2, which has no fax, must empty the fax parts instead of keeping C1's
            ' digits.
            Assert.Equal("", n.txt_cust_fax_middle.Text & n.txt_cust_fax_bottom.Text)
            For Each c As ComboBox In {n.cmb_receptionist, n.cmb_salesman, n.cmb_construction_form, n.cmb_inquiry_div, n.cmb_rank}
                c.SelectedIndex = 1
            Next
            n.btn_regist.PerformClick()
        End Using
        ' Registering with empty fax parts stores '--' for C2, not any digits left over from C1.
        Assert.Equal("--", Query("SELECT FAX FROM TBL_CUSTOMER WHERE CUSTOMER_CD = " & C2).Rows(0)(0))
        main.Dispose()
    End Sub

    <Fact>
    Public Sub HouseInfo_NewWork_RegistersCaseAndHandsCodeOn()
        Dim main = StartMainWindow()
        ' This is set inside the construction-input handler, which runs during the click on
        ' btn_construction_new, and it is read after the Using block ends.
        Dim handedOn As String = Nothing
        Using answer As New ModalAnswerer(onDialog:=Handlers(
            Once(Of frm_house_inquiry_new)(Sub(h)
                                               For Each c As ComboBox In {h.cmb_receptionist, h.cmb_salesman, h.cmb_construction_form, h.cmb_inquiry_div, h.cmb_rank}
                                                   c.SelectedIndex = 1
                                               Next
                                               h.btn_regist.PerformClick()
                                           End Sub),
            Once(Of frm_construction_input)(Sub(ci)
                                                ' select_business_cd is the case code that the house
                                                ' inquiry passed on. The assertions compare it with
                                                ' the case actually inserted for C1.
                                                handedOn = ci.select_business_cd
                                                ci.txt_construction_name.Text = "物件からの工事"
                                                ci.cmb_status.Text = "折衝中"
                                                ci.btn_regist.PerformClick()
                                            End Sub)))
            ' search menu → one-shot search by name → customer detail → house, as in the customer area
            main.Event_検索メニューへ()
            ' Button1 on the search menu is the one-shot search that opens main.frmCustomerSearch.
            main.MdiChildren.OfType(Of frm_SearchMenu)().First().Button1.PerformClick()
            Dim s As frm_customer_search = main.frmCustomerSearch
            s.cmb_name.SelectedIndex = 0
            s.txt_name.Text = "営業試験一郎"
            s.btn_search_1.PerformClick()
            ' The edit column opens the customer detail for C1, and from there the house screen.
            ClickCell(s, s.dg_search, "col_edit", RowOf(s.dg_search, "col_customer_cd", C1))
            main.frmCustomerInfo.btn_house_edit.PerformClick()
            main.frmHouseInfo.btn_construction_new.PerformClick()
        End Using
        Dim b = Query("SELECT BUSINESS_CD FROM TBL_BUSINESS WHERE CUSTOMER_CD = " & C1 & " AND BUSINESS_CD <> " & NEGO)
        Assert.Equal(CStr(b.Rows(0)(0)), handedOn)
        Assert.Equal("物件からの工事", Query("SELECT CONSTRUCTION_NAME FROM TBL_ESTIMATE WHERE BUSINESS_CD = " & handedOn).Rows(0)(0))
        ' Releases the customer lock before the window is disposed.
        mdl_Common.unLockCustomer()
        main.Dispose()
    End Sub

    <Fact>
    Public Sub Negotiating_InvestigationAndOrder_ThenBackRemovesOrder()
        ' NEGO is given an order row with amount 1 before the edit. This lets the later return to
        ' 折衝中 be checked by its removal.
        Exec("INSERT INTO TBL_ORDER (BUSINESS_CD, ORDER_DATE, LAST_ORDER_MONEY) VALUES (?, '2025/05/02', 1)", NEGO)
        EditNego(Sub(ed)
                     ' The investigation date, person and memo are set together with a change to
                     ' 受注. Choosing 受注 opens frm_order, which the extra handler registers.
                     ed.cmb_investigation_year.Text = "2025" : ed.cmb_investigation_month.Text = "04" : ed.cmb_investigation_day.Text = "20"
                     ed.cmb_investigation_person.SelectedIndex = 1
                     ed.txt_investigation_memo.Text = "床下点検"
                     ed.cmb_status.Text = "受注"
                     ed.btn_regist.PerformClick()
                 End Sub, Once(Of frm_order)(Sub(o) o.btn_regist.PerformClick()))
        ' Status 2 is the ordered status, the same one ORDER was seeded with.
        Assert.Equal(2, Status(NEGO))
        Dim inv = Query("SELECT INVESTIGATION_PERSON, INVESTIGATION_GROUP_NAME, INVESTIGATION_MEMO FROM TBL_BUSINESS WHERE BUSINESS_CD = " & NEGO).Rows(0)
        Assert.Equal("営業　太郎", inv(0))
        ' Nothing was typed into the group name. It is stored from the person chosen at index 1.
        Assert.Equal("営業部", inv(1))
        Assert.Equal("床下点検", inv(2))
        Dim main = StartMainWindow()
        Using answer As New ModalAnswerer(onDialog:=Once(Of frm_order)(Sub(o)
                                                                           o.cmb_status.Text = "折衝中"
                                                                           o.btn_regist.PerformClick()
                                                                       End Sub))
            Dim l = OpenList(main)
            ' The case now appears in the order grid. Setting 折衝中 in its order dialog moves it
            ' back to the negotiation grid.
            ClickCell(l, l.dg_order, "col_order_detail", RowOf(l.dg_order, "col_order_business_cd", NEGO))
            Assert.Contains(CStr(NEGO), Codes(l.dg_negotiations, "col_business_cd"))
        End Using
        Assert.Equal(1, Status(NEGO))
        ' Going back from order to negotiation deletes the case's order rows.
        Assert.Equal(0, Count("TBL_ORDER", NEGO))
        main.Dispose()
    End Sub

    <Fact>
    Public Sub Negotiating_WrongInvestigationDay_Message_DemoCaseRegisters()
        Dim main = StartMainWindow()
        Using answer As New ModalAnswerer(onDialog:=Once(Of frm_inquiry_edit)(Sub(ed)
                                                                                  ' 30 February does not exist. Registration shows a
                                                                                  ' message and saves nothing, and cancel then closes
                                                                                  ' the dialog.
                                                                                  ed.cmb_investigation_year.Text = "2025" : ed.cmb_investigation_month.Text = "02" : ed.cmb_investigation_day.Text = "30"
                                                                                  ed.btn_regist.PerformClick()
                                                                                  ed.btn_cancel.PerformClick()
                                                                              End Sub))
            Dim l = OpenList(main)
            ClickCell(l, l.dg_negotiations, "col_detail", RowOf(l.dg_negotiations, "col_business_cd", NEGO))
            Assert.Contains(answer.Messages, Function(m) m.Contains("調査日が正しくありません"))
            ' the installer's demo case (1) shows its 受付日, so 登録 goes through untouched
            answer.OnDialog = Once(Of frm_inquiry_edit)(Sub(ed)
                                                            ed.btn_regist.PerformClick()
                                                            ed.btn_cancel.PerformClick()
                                                        End Sub)
            l.txt_item_1_value.Text = "デモ"
            l.btn_serch.PerformClick()
            ' Case 1 is the demo case. Its registration must pass the 受付日 check without any
            ' message.
            ClickCell(l, l.dg_negotiations, "col_detail", RowOf(l.dg_negotiations, "col_business_cd", 1))
            Assert.DoesNotContain(answer.Messages, Function(m) m.Contains("受付日"))
        End Using
        ' The failed registration left NEGO at status 1.
        Assert.Equal(1, Status(NEGO))
        main.Dispose()
    End Sub

    ''' <summary>Negotiating → lost / stopped / postponed through the edit dialog, then back to 折衝中 from the all list.</summary>
    <Theory>
    <InlineData("逸注", 4, "TBL_CANCEL")>
    <InlineData("中止", 5, "TBL_STOP")>
    <InlineData("延期", 6, "TBL_POSTPONEMENT")>
    Public Sub Negotiating_ToStatusAndBack_RowAddedThenRemoved(ByVal name As String, ByVal code As Integer, ByVal table As String)
        ' This flag is read when each dialog appears, not when the handlers are built. The same
        ' handlers therefore fill in a reason in the first phase and choose 折衝中 in the second.
        Dim back As Boolean = False
        Dim regist As Action(Of Form) = Sub(f)
                                            ' The three status dialogs are different form types,
                                            ' so their controls are found by name with
                                            ' Controls.Find.
                                            If back Then f.Controls.Find("cmb_status", True)(0).Text = "折衝中" Else f.Controls.Find("txt_reason", True)(0).Text = "営業試験の理由"
                                            DirectCast(f.Controls.Find("btn_regist", True)(0), Button).PerformClick()
                                        End Sub
        ' The same set of handlers is used in both phases. The dialogs recorded in handled during
        ' the first phase are separate instances, so the new dialogs are still answered.
        Dim pressRegist As Action(Of Form) = Handlers(Once(Of frm_cancel)(regist), Once(Of frm_stop)(regist), Once(Of frm_postponement)(regist))
        EditNego(Sub(ed)
                     ' Choosing the status in the edit dialog opens the matching dialog among the
                     ' three. That dialog writes one row to the table for the theory case.
                     ed.cmb_status.Text = name
                     ed.btn_regist.PerformClick()
                 End Sub, pressRegist)
        ' The codes come from the theory data: 逸注 gives 4, 中止 gives 5 and 延期 gives 6.
        Assert.Equal(code, Status(NEGO))
        Assert.Equal(1, Count(table, NEGO))
        back = True
        Dim main = StartMainWindow()
        Using answer As New ModalAnswerer(onDialog:=pressRegist)
            Dim l = OpenList(main)
            ' The case is opened from the all-cases grid, since at this point it is neither
            ' negotiating nor ordered.
            ClickCell(l, l.dg_all, "col_all_detail", RowOf(l.dg_all, "col_all_business_cd", NEGO))
        End Using
        Assert.Equal(1, Status(NEGO))
        ' Returning to 折衝中 removes the row that the status dialog had added.
        Assert.Equal(0, Count(table, NEGO))
        main.Dispose()
    End Sub

    <Fact>
    Public Sub Order_ToDeliveryAndBack()
        Dim main = StartMainWindow()
        Using answer As New ModalAnswerer(onDialog:=Handlers(
            Once(Of frm_order)(Sub(o)
                                   ' Choosing 引渡し in the order dialog opens frm_delivery nested
                                   ' inside it, and the second handler registers that.
                                   o.cmb_status.Text = "引渡し"
                                   o.btn_regist.PerformClick()
                               End Sub),
            Once(Of frm_delivery)(Sub(d)
                                      d.txt_delivery_memo.Text = "営業試験の引渡し"
                                      d.btn_regist.PerformClick()
                                  End Sub)))
            Dim l = OpenList(main)
            ClickCell(l, l.dg_order, "col_order_detail", RowOf(l.dg_order, "col_order_business_cd", ORDER))
            ' Status 3 is checked inside the Using block, after the first click's dialogs have
            ' finished and before the handler is swapped.
            Assert.Equal(3, Status(ORDER))
            Assert.Equal("営業試験の引渡し", Query("SELECT DELIVERY_MEMO FROM TBL_BUSINESS WHERE BUSINESS_CD = " & ORDER).Rows(0)(0))
            answer.OnDialog = Once(Of frm_delivery)(Sub(d)
                                                       d.cmb_status.Text = "折衝中"
                                                       d.btn_regist.PerformClick()
                                                   End Sub)
            ' The case now sits in the delivery grid. Its delivery dialog sends it straight back
            ' to 折衝中.
            ClickCell(l, l.dg_delivery, "col_delivery_detail", RowOf(l.dg_delivery, "col_delivery_business_cd", ORDER))
        End Using
        Assert.Equal(1, Status(ORDER))
        ' Going back from delivery also deletes the order row that ORDER was seeded with.
        Assert.Equal(0, Count("TBL_ORDER", ORDER))
        main.Dispose()
    End Sub

    <Fact>
    Public Sub Order_InquiryView_ShowsCase()
        Dim seen As String = Nothing
        Dim main = StartMainWindow()
        Using answer As New ModalAnswerer(onDialog:=Handlers(
            Once(Of frm_order)(Sub(o)
                                   ' The view dialog opens nested inside the order dialog. Cancel
                                   ' then closes the order dialog without saving.
                                   o.btn_inquiry_view.PerformClick()
                                   o.btn_cancel.PerformClick()
                               End Sub),
            Once(Of frm_inquiry_view)(Sub(v)
                                          ' The three labels are joined with "/" so that one
                                          ' assertion checks the customer name, the status text
                                          ' and the construction name.
                                          seen = v.lbl_customer_name.Text & "/" & v.lbl_status.Text & "/" & v.lbl_construction_name.Text
                                          v.btn_close.PerformClick()
                                      End Sub)))
            Dim l = OpenList(main)
            ClickCell(l, l.dg_order, "col_order_detail", RowOf(l.dg_order, "col_order_business_cd", ORDER))
        End Using
        Assert.Equal("営業試験二郎/受注/営業試験工事", seen)
        main.Dispose()
    End Sub

    <Fact>
    Public Sub Negotiating_EstimateAndMemo()
        Dim shown As String = "", memoRows As Integer = 0
        EditNego(Sub(ed)
                     ' The estimate dialog runs nested inside this click. Reading the label
                     ' afterwards shows that the edit dialog picked up the new construction name.
                     ed.btn_estimate.PerformClick()
                     shown = ed.lbl_construction_name.Text
                     ed.btn_memo.PerformClick()
                     ' One row means the memo registered in frm_inquiry_memo is listed in the edit
                     ' dialog once that dialog closes.
                     memoRows = ed.dg_memo.RowCount
                     ed.btn_cancel.PerformClick()
                 End Sub,
                 Once(Of frm_estimate)(Sub(es)
                                           es.txt_construction_name.Text = "営業試験の見積"
                                           es.txt_estimate_money.Text = "650000"
                                           es.btn_regist.PerformClick()
                                       End Sub),
                 Once(Of frm_inquiry_memo)(Sub(m)
                                               m.txt_memo.Text = "営業試験メモ"
                                               m.btn_regist.PerformClick()
                                               m.btn_close.PerformClick()
                                           End Sub))
        Assert.Equal("営業試験の見積", shown)
        Assert.Equal(1, memoRows)
        ' The amount is compared as text, so CStr turns the stored value 650000 into "650000".
        Assert.Equal("650000", CStr(Query("SELECT ESTIMATE_MONEY FROM TBL_ESTIMATE WHERE BUSINESS_CD = " & NEGO).Rows(0)(0)))
        Assert.Equal("営業試験メモ", Query("SELECT MEMO FROM TBL_MEMO WHERE BUSINESS_CD = " & NEGO).Rows(0)(0))
    End Sub

    <Fact>
    Public Sub Negotiating_MemoEditWithImpossibleDate_MessageAndMemoKept()
        Dim main = StartMainWindow()
        Using answer As New ModalAnswerer()
            ' OnDialog is set after the answerer is created. The handlers are still in place
            ' before the list opens the edit dialog.
            answer.OnDialog = Handlers(Once(Of frm_inquiry_edit)(Sub(ed)
                                                                   ed.btn_memo.PerformClick()
                                                                   ed.btn_cancel.PerformClick()
                                                               End Sub),
                                       Once(Of frm_inquiry_memo)(Sub(m)
                                                                     m.txt_memo.Text = "営業試験メモ"
                                                                     m.btn_regist.PerformClick()
                                                                     ' Clicking the memo cell of row 0 loads the memo
                                                                     ' just registered for editing.
                                                                     ClickCell(m, m.dg_memo, "col_memo", 0)
                                                                     ' 30 February is impossible, so the edit is refused
                                                                     ' with the date message. The stored memo keeps its
                                                                     ' first text.
                                                                     m.cmb_month.Text = "02" : m.cmb_day.Text = "30"
                                                                     m.txt_memo.Text = "営業試験メモ改"
                                                                     m.btn_edit.PerformClick()
                                                                     m.btn_close.PerformClick()
                                                                 End Sub))
            Dim l = OpenList(main)
            ClickCell(l, l.dg_negotiations, "col_detail", RowOf(l.dg_negotiations, "col_business_cd", NEGO))
            Assert.Contains(answer.Messages, Function(m) m.Contains("日付が正しくありません"))
        End Using
        Assert.Equal("営業試験メモ", Query("SELECT MEMO FROM TBL_MEMO WHERE BUSINESS_CD = " & NEGO).Rows(0)(0))
        main.Dispose()
    End Sub

    <Fact>
    Public Sub Negotiating_ApplianceAndSubcontractorByKana()
        EditNego(Sub(ed)
                     ed.btn_appliance.PerformClick()
                     ' Inside the trader dialog, Button1 runs the kana search. Both subcontractors
                     ' match, so frm_select_subcontractor opens and its handler picks 営業試験設備 by
                     ' name.
                     ed.btn_trader.PerformClick()
                     ed.btn_cancel.PerformClick()
                 End Sub,
                 Once(Of frm_business_appliance)(Sub(a)
                                                     a.txt_color.Text = "銀"
                                                     a.btn_regist.PerformClick()
                                                 End Sub),
                 Once(Of frm_select_subcontractor)(Sub(sc)
                                                       sc.dg_list.CurrentCell = sc.dg_list.Rows(RowOf(sc.dg_list, "col_name", "営業試験設備")).Cells(1)
                                                       sc.btn_select.PerformClick()
                                                   End Sub),
                 Once(Of frm_business_trader)(Sub(t)
                                                  t.txt_name_kana.Text = "エイギョウシケン"
                                                  t.Button1.PerformClick()
                                                  t.btn_regist.PerformClick()
                                              End Sub))
        Assert.Equal("銀", Query("SELECT COLOR FROM TBL_APPLIANCE WHERE BUSINESS_CD = " & NEGO).Rows(0)(0))
        Dim trader = Query("SELECT SUBCONTRACTOR_NAME, PHONE FROM TBL_SUBCONTRACTOR WHERE BUSINESS_CD = " & NEGO).Rows(0)
        Assert.Equal("営業試験設備", trader(0))
        ' The trader's name and phone are copied from the subcontractor master row: 022-222-2222
        ' belongs to 9722.
        Assert.Equal("022-222-2222", trader(1))
    End Sub

    <Fact>
    Public Sub CaseNumbering_NextCodeIsHighestPlusOne()
        Dim highest As Integer = CInt(Query("SELECT MAX(BUSINESS_CD) FROM TBL_BUSINESS").Rows(0)(0))
        ' getBusinessCd returns the highest existing case code plus one. For example, if the
        ' highest code is 9722, the next one is 9723.
        Assert.Equal(highest + 1, getBusinessCd())
    End Sub

    <Fact>
    Public Sub Negotiating_FetchAttachment_OpensStoredFileWithDesktopApp()
        ' the desktop's application for text: a desktop entry that copies the file it is handed
        Dim home = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "xdg" & Guid.NewGuid().ToString("N"))).FullName
        Dim opened = Path.Combine(home, "opened.txt")
        Directory.CreateDirectory(Path.Combine(home, "applications"))
        ' A freedesktop entry that handles text/plain by copying the file it receives (%f) to the
        ' path in opened.
        File.WriteAllText(Path.Combine(home, "applications", "copy.desktop"), String.Join(vbLf, "[Desktop Entry]", "Type=Application", "Name=copy", "MimeType=text/plain;", "Exec=cp %f " & opened, ""))
        ' mimeapps.list makes that entry the default application for text/plain.
        File.WriteAllText(Path.Combine(home, "mimeapps.list"), "[Default Applications]" & vbLf & "text/plain=copy.desktop" & vbLf)
        ' Pointing both XDG variables at the temporary directory makes xdg-open use the entry
        ' above. The variables are set for the whole process.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", home)
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", home)
        ' the case's stored attachment, where the attachment screen saves it
        Dim stored = Directory.CreateDirectory("\\" & SERVER_NAME & "\SybeRio\DOC_FILES\" & NEGO & "\1").FullName
        File.WriteAllText(Path.Combine(stored, "見積書.txt"), "見積 9721")
        Exec("DELETE FROM TBL_FILE WHERE BUSINESS_CD = ?", NEGO)
        ' One TBL_FILE row with FILE_NO 1 is what makes the file selector show a single group box
        ' for this file.
        Exec("INSERT INTO TBL_FILE (BUSINESS_CD, FILE_NO, FILE_NAME) VALUES (?, 1, '見積書.txt')", NEGO)
        EditNego(Sub(ed)
                     ed.btn_file.PerformClick()
                     ed.btn_cancel.PerformClick()
                 End Sub,
                 Once(Of frm_file_select)(Sub(fs)
                                             ' Single throws unless there is exactly one group box
                                             ' and, inside it, exactly one 取得する button.
                                             fs.pnl_file.Controls.OfType(Of GroupBox)().Single().Controls.OfType(Of Button)().Single(Function(b) b.Text = "取得する").PerformClick()
                                             Dim wait = Stopwatch.StartNew()
                                             ' The launched application runs on its own, so the
                                             ' loop pumps messages with DoEvents and polls for up
                                             ' to ten seconds until the copy exists and is not
                                             ' empty.
                                             While Not (File.Exists(opened) AndAlso New FileInfo(opened).Length > 0) AndAlso wait.ElapsedMilliseconds < 10000
                                                 Application.DoEvents()
                                             End While
                                             fs.Close()
                                         End Sub))
        ' The copy matches the stored file, which shows that the attachment was fetched from its
        ' folder and handed to the desktop application.
        Assert.Equal("見積 9721", File.ReadAllText(opened))
    End Sub

End Class
