''' <summary>
''' The Excel outputs of the customer, business and analysis areas: a customer with a case in
''' negotiation and a delivered case are put in the database, each clsOutput_* call writes its workbook
''' through the Excel stand-in (stubs/Excel) from the templates, and the saved file's cells are read back.
''' </summary>
Public Class ExcelOutputTests

    ''' <summary>
    ''' CUS and NEGO share the value 9701 but key different tables: the customer and the case in
    ''' negotiation. DONE is the delivered case.
    ''' </summary>
    Private Const CUS As Integer = 9701, NEGO As Integer = 9701, DONE As Integer = 9702, NAME As String = "表計算太郎"
    ''' <summary>
    ''' First day of the month two months back, fixed once per run. For any day in May it is 1
    ''' March, so single-month queries for that month include the delivered order.
    ''' </summary>
    Private Shared ReadOnly Delivered As Date = New Date(Now.Year, Now.Month, 1).AddMonths(-2)

    Public Sub New()
        UseTestDatabase()
        ' The program opens its templates beside the running executable; under dotnet test that is the test host.
        Dim dest As String = Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Excel_Template")).FullName
        ' Copies from the build output folder. Overwriting with True refreshes the templates on
        ' every construction.
        For Each t As String In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Excel_Template"))
            File.Copy(t, Path.Combine(dest, Path.GetFileName(t)), True)
        Next
        ' Leftovers of earlier runs are removed, dependent rows before the customer, so every test
        ' sees the same rows whatever ran before it.
        Exec("DELETE FROM TBL_MEMO WHERE BUSINESS_CD IN (?, ?)", NEGO, DONE)
        For Each t As String In {"TBL_ORDER", "TBL_ESTIMATE", "TBL_BUSINESS"}
            Exec("DELETE FROM " & t & " WHERE BUSINESS_CD IN (?, ?)", NEGO, DONE)
        Next
        Exec("DELETE FROM TBL_HOUSE WHERE CUSTOMER_CD = ?", CUS)
        Exec("DELETE FROM TBL_CUSTOMER WHERE CUSTOMER_CD = ?", CUS)
        Exec("INSERT INTO TBL_CUSTOMER (CUSTOMER_CD, NAME, NAME_KANA, ZIP_CODE, ADDRESS1, ADDRESS2, PHONE, RANK) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
             CUS, NAME, "ヒョウケイサンタロウ", "100-0001", "東京都千代田区", "1-1", "03-0000-0001", "A")
        Exec("INSERT INTO TBL_HOUSE (CUSTOMER_CD, HOUSE_CD, HOUSE_NAME, ADDRESS, ADDRESS2) VALUES (?, 1, ?, ?, ?)", CUS, "本宅", "東京都千代田区", "1-1")
        ' Each array holds business code, status, construction name and estimate money. Status 1
        ' is the case in negotiation and 3 the delivered one.
        For Each b As Object() In {New Object() {NEGO, 1, "台所改修", 500000}, New Object() {DONE, 3, "外壁塗装", 800000}}
            ' Only status 3 gets a delivery date. CObj gives both branches of If the type Object,
            ' so DBNull.Value can be the other result.
            Exec("INSERT INTO TBL_BUSINESS (BUSINESS_CD, CUSTOMER_CD, HOUSE_CD, STATUS, RECEPTIONIST_DATE, RECEPTIONIST_NAME, SALESMAN_CD, SALESMAN_NAME, RANK, DELIVERY_DATE) VALUES (?, ?, 1, ?, ?, ?, 1, ?, ?, ?)",
                 b(0), CUS, b(1), Delivered.AddMonths(-1), "受付花子", "営業一郎", "A", If(b(1) = 3, CObj(Delivered), DBNull.Value))
            Exec("INSERT INTO TBL_ESTIMATE (BUSINESS_CD, CONSTRUCTION_NAME, ESTIMATE_DATE, ESTIMATE_MONEY) VALUES (?, ?, ?, ?)", b(0), b(2), Delivered.AddMonths(-1), b(3))
        Next
        ' Only the delivered case has an order: 780000 last order money, 500000 cost plus 280000
        ' margin. The RFM, layer sample and graph tests look for that 780000.
        Exec("INSERT INTO TBL_ORDER (BUSINESS_CD, ORDER_DATE, LAST_ORDER_MONEY, COST, GROSS_MARGIN_MONEY) VALUES (?, ?, 780000, 500000, 280000)", DONE, Delivered)
        ' The memo belongs to the negotiation case and is what BusinessList expects in AE4 when
        ' memos are output.
        Exec("INSERT INTO TBL_MEMO (BUSINESS_CD, SEQUENTIAL_NUM, INPUT_DATE, MEMO, NEXT_ACTION) VALUES (?, 1, ?, ?, ?)", NEGO, Delivered, "見積提出", "再訪問")
    End Sub

    ''' <summary>
    ''' Deletes any earlier file at the path, so an output call that writes nothing cannot pass on a
    ''' previous run's workbook.
    ''' </summary>
    Private Shared Function OutFile(ByVal name As String) As String
        Dim f As String = Path.Combine(Path.GetTempPath(), "excel-" & name & ".xls")
        File.Delete(f)
        Return f
    End Function

    ''' <summary>
    ''' The month label the graph sheets print: four-digit year, 年, two-digit month, 月. A March
    ''' delivery gives 03月.
    ''' </summary>
    Private Shared ReadOnly Property Ym As String
        Get
            Return Delivered.ToString("yyyy") & "年" & Delivered.ToString("MM") & "月"
        End Get
    End Property

    <Fact>
    Public Sub CustomerList()
        Dim dt As DataTable = mdl_CunstomerSQL.selectCustomer_from_name(NAME).Tables(0)
        Dim f As String = OutFile("customerlist")
        ' Each output call is expected to return 0. The customer codes to output are passed as
        ' strings in the ArrayList.
        Assert.Equal(0, New clsOutput_CustomerInfo().outputCustomerlist(dt, f, "氏名：" & NAME, New ArrayList From {CStr(CUS)}))
        ' the condition line is inserted above the template, so the first customer row moves from 4 to 5
        Dim s = Sheet(f)
        Assert.Equal("氏名：" & NAME, s("A1"))
        ' Column A numbers the rows from 1. The two address lines share one cell, joined by CRLF.
        Assert.Equal({"1", CStr(CUS), NAME, "東京都千代田区" & vbCrLf & "1-1"}, {s("A5"), s("B5"), s("H5"), s("N5")})
        ' a blank condition line inserts no row and takes none: the conditions stay above the template's title
        Assert.Equal(0, New clsOutput_CustomerInfo().outputCustomerlist(dt, f, "氏名：" & NAME & vbCrLf & vbCrLf & "ランク：A", New ArrayList From {CStr(CUS)}))
        s = Sheet(f)
        Assert.Equal({"氏名：" & NAME, "ランク：A", "顧客一覧"}, {s("A1"), s("A2"), s("A3")})
    End Sub

    <Fact>
    Public Sub CustomerSheet()
        Dim f As String = OutFile("customerinfo")
        Assert.Equal(0, New clsOutput_CustomerInfo().outputCustomerinfo(CStr(CUS), f))
        Dim s = Sheet(f)
        ' E29 holds the house name of house 1.
        Assert.Equal({CStr(CUS), NAME, "東京都千代田区", "本宅"}, {s("E4"), s("E5"), s("E8"), s("E29")})
        ' the cases, three rows each from row 64: construction name on the second
        Assert.Contains("外壁塗装", {s("B65"), s("B68")})
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub BusinessList(ByVal memo As Boolean)
        ' The condition is appended to the query's filter, so the table holds only the case in
        ' negotiation.
        Dim dt As DataTable = mdl_businessSQL.selectNegotiations(" AND busi.BUSINESS_CD = " & NEGO, 0).Tables(0)
        ' The Boolean is part of the file name, giving the two theory cases separate files.
        Dim f As String = OutFile("businesslist" & memo)
        Assert.Equal(0, New clsOutput_Business().outputBusinesslist(dt, f, "", memo, "", New ArrayList From {CStr(NEGO)}))
        Dim s = Sheet(f)
        Assert.Equal({NAME, "台所改修", "折衝中", "500000"}, {s("E4"), s("G4"), s("K4"), s("Q4")})
        ' Without memos AE4 is absent from the dictionary. Mapping a missing key to Nothing lets
        ' one assertion cover both cases.
        Assert.Equal(If(memo, "見積提出", Nothing), If(s.ContainsKey("AE4"), s("AE4"), Nothing))
        ' a blank condition line inserts no row and takes none: the conditions stay above the template's title
        Assert.Equal(0, New clsOutput_Business().outputBusinesslist(dt, f, "検索条件：A" & vbCrLf & vbCrLf & "検索条件：B", memo, "", New ArrayList From {CStr(NEGO)}))
        s = Sheet(f)
        Assert.Equal({"検索条件：A", "検索条件：B", "営業一覧"}, {s("A1"), s("A2"), s("A3")})
    End Sub

    <Fact>
    Public Sub RfmReport()
        ' Emptied first, so the analysis reads only the fifteen rows inserted below.
        Exec("DELETE FROM TBL_ANALYSIS_CONDITION")
        For Each t As String In {"R", "F", "M"}
            For i As Integer = 1 To 5
                ' every rank enabled; R in months (rank 5 the most recent), F in orders, M in yen
                Dim v As Integer = If(t = "R", {1200, 120, 60, 24, 12}(i - 1), If(t = "F", i, {1, 1000000, 2000000, 5000000, 10000000}(i - 1)))
                Exec("INSERT INTO TBL_ANALYSIS_CONDITION (CONDITION_TYPE, CONDITION_ID, CONDITION_VALUE, ISENABLE) VALUES (?, ?, ?, 1)", t, i, CStr(v))
            Next
        Next
        Dim f As String = OutFile("rfm")
        Assert.Equal(0, New clsOutput_Order().outputRFMReport(f))
        ' The customer rows are on the second sheet.
        Dim data = Sheet(f, 2)
        ' The row is found by the name in column J, since other customers in the database can come
        ' before this one.
        Dim row As String = data.First(Function(kv) kv.Key.StartsWith("J") AndAlso kv.Value = NAME).Key.Substring(1)
        ' R rank 5 (two months ago), F 1 (one order), M 1 (780,000 yen)
        Assert.Equal({"5", "1", "1", "780000"}, {data("E" & row), data("F" & row), data("G" & row), data("M" & row)})
        ' The sum runs down column 14 (N) from row 2. Its last row is taken as the number of
        ' filled J cells, with the J header in row 1.
        Assert.Equal("=SUM(R2C14:R" & data.Keys.Where(Function(k) k.StartsWith("J")).Count() & "C14)", data("N1"))
    End Sub

    <Fact>
    Public Sub LayerSampleList()
        Dim dt As DataTable = mdl_CunstomerSQL.SelectLayerSampleCustomer(1, 0, 1, 1, 0, 1, 1, 1).Tables(0)
        Dim f As String = OutFile("layersample")
        Assert.Equal(0, New clsOutput_LayerSample().outputLayerSampleList(dt, f, 5, 1, 1, "優良顧客"))
        Dim s = Sheet(f)
        Dim row As String = s.First(Function(kv) kv.Key.StartsWith("B") AndAlso kv.Value = NAME).Key.Substring(1)
        ' L holds the order money, M the rank, and P the label passed as the last argument.
        Assert.Equal({"780000", "5", "優良顧客"}, {s("L" & row), s("M" & row), s("P" & row)})
    End Sub

    <Fact>
    Public Sub YearlyObRate()
        Dim f As String = OutFile("ob")
        Assert.Equal(0, New clsOutput_Order().outputOBReport(f, 4))
        Dim s = Sheet(f)
        ' With the year starting in month 4, January to March belong to the previous year, so a
        ' February delivery is counted in the year before.
        Dim year As Integer = If(Delivered.Month < 4, Delivered.Year - 1, Delivered.Year)
        ' Finds the column whose row-2 cell holds that year. Two-character keys keep the search to
        ' single-letter columns.
        Dim col As String = s.First(Function(kv) kv.Key.EndsWith("2") AndAlso kv.Key.Length = 2 AndAlso kv.Value = CStr(year)).Key.Substring(0, 1)
        Assert.Equal("OB率", s("A9"))
        ' At least, not equal, because other orders in the database may fall in the same year.
        Assert.True(CLng(s(col & "3")) + CLng(s(col & "4")) >= 780000)
    End Sub

    <Fact>
    Public Sub YearlyRepeatRate()
        Dim f As String = OutFile("repeat")
        Assert.Equal(0, New clsOutput_Order().outputAllRepetReport(f, 4))
        Dim s = Sheet(f)
        ' Some year heading other than A3 appears in row 3.
        Assert.Contains(s, Function(kv) kv.Key.EndsWith("3") AndAlso kv.Value.EndsWith("年度") AndAlso kv.Key <> "A3")
        Assert.Equal("新規顧客数", s("A4"))
    End Sub

    <Fact>
    Public Sub YearlyCpo()
        ' The row is keyed by its memo text. Deleting first keeps exactly one such row.
        Exec("DELETE FROM TBL_ANALYSIS_CPO WHERE MEMO = ?", "チラシ")
        Exec("INSERT INTO TBL_ANALYSIS_CPO (CPO_YEAR, MEMO, NEW_MONEY, OB_MONEY, TOTAL_MONEY) VALUES (?, ?, 30000, 20000, 50000)", Delivered.Year, "チラシ")
        Dim f As String = OutFile("cpo")
        Assert.Equal(0, New clsOutput_Order().outputAllCPOReport(f, 1))
        ' one sheet per year, named after it; the spare template copy is deleted
        Dim sheets = Xml.Linq.XDocument.Load(f).Root.Elements().Where(Function(e) e.Name.LocalName = "Worksheet").Select(Function(e) e.Attributes().First().Value).ToList()
        ' Sheet takes a 1-based index, hence the +1.
        Dim s = Sheet(f, sheets.IndexOf(Delivered.Year & "年度") + 1)
        Assert.Equal(Delivered.Year & "年度", s("A1"))
        Dim row As String = s.First(Function(kv) kv.Value = "チラシ").Key.Substring(1)
        Assert.Equal({"50000", "30000", "20000"}, {s("B" & row), s("C" & row), s("D" & row)})
        Assert.Contains(s, Function(kv) kv.Value = "新規顧客のCPO")
    End Sub

    <Fact>
    Public Sub OrderMoneyGraph()
        ' Start and end are the same month, so the graph has one data row.
        Dim y As Integer = Delivered.Year, m As Integer = Delivered.Month
        Dim ds As DataSet = mdl_businessSQL.selectMonthlyOrderMoneyEx(CStr(y), m.ToString("00"), CStr(y), m.ToString("00"))
        Dim f As String = OutFile("ordermoney")
        Assert.Equal(0, New clsOutput_Order().outputOrderMoneyGraph(3, "受注額", ds, y, m, y, m, f, "受注額"))
        Dim s = Sheet(f)
        Assert.Equal(Ym, s("A5"))
        Assert.True(CLng(s("B5")) >= 780000)
        ' The total row under the single month row sums B5 to B5 only.
        Assert.Equal({"全体", "=sum(R5C2:R5C2)"}, {s("A6"), s("B6")})
    End Sub

    <Fact>
    Public Sub OrderRatioGraph()
        Dim y As String = Delivered.ToString("yyyy"), m As String = Delivered.ToString("MM")
        Dim f As String = OutFile("orderratio")
        Assert.Equal(0, New clsOutput_Order().outputOrderRatioGraph(3, mdl_businessSQL.selectEstimateMoney(y, m, y, m), mdl_businessSQL.selectOrderRatioEx(y, m, y, m), f, CInt(y), CInt(m), CInt(y), CInt(m)))
        Dim s = Sheet(f)
        ' C5's formula yields 0 instead of dividing by a zero R5C2.
        Assert.Equal({"任意月見積額", Ym, "=IF(R5C2=0,0,R5C2/R2C2)"}, {s("A2"), s("A5"), s("C5")})
    End Sub

    <Fact>
    Public Sub TargetAgainstActualGraph()
        Dim y As String = Delivered.ToString("yyyy"), m As String = Delivered.ToString("MM")
        Dim ds As DataSet = mdl_businessSQL.selectPersonOrderMoney(y, m, y, m)
        Dim f As String = OutFile("target")
        Assert.Equal(0, New clsOutput_Order().outputGraph("目標と実績", ds, 0, f, "担当者別"))
        Dim s = Sheet(f)
        Assert.Equal({"目標", "実績"}, {s("B6"), s("C6")})
        ' With n rows in the table, the total label lands on row 6+n.
        Assert.Equal("全体", s("A" & (7 + ds.Tables(0).Rows.Count - 1)))
    End Sub

    <Fact>
    Public Sub InquiryDivGraph()
        Dim y As String = Delivered.ToString("yyyy"), m As String = Delivered.ToString("MM")
        Dim ds As DataSet = mdl_businessSQL.selectInquiryOrderMoney(y, m, y, m)
        Dim f As String = OutFile("bydiv")
        Assert.Equal(0, New clsOutput_Order().outputGraphByDiv("引合区分別", ds, 0, f, "引合区分別"))
        Dim s = Sheet(f)
        Assert.Equal(CStr(ds.Tables(0).Rows(0)(0)), s("A6"))
        ' Data starts at row 6 and the total follows it. With 3 rows the data fills rows 6 to 8,
        ' and row 9 sums R6C2:R8C2.
        Assert.Equal({"全体", "=sum(R6C2:R" & (5 + ds.Tables(0).Rows.Count) & "C2)"}, {s("A" & (6 + ds.Tables(0).Rows.Count)), s("B" & (6 + ds.Tables(0).Rows.Count))})
    End Sub

    <Fact>
    Public Sub RepetitionGraph()
        Dim ds As DataSet = mdl_businessSQL.selectRepetitionData()
        Dim f As String = OutFile("repetition")
        Assert.Equal(0, New clsOutput_Order().outputRepetitionReport("繰返", ds, 0, f, "繰返"))
        Dim s = Sheet(f)
        ' The first data row is labelled with the table's first SYS_YEAR.
        Assert.Equal({ds.Tables(0).Rows(0)("SYS_YEAR") & "年度", "当年度"}, {s("A6"), s("B6")})
    End Sub

    <Fact>
    Public Sub RankList()
        Dim ds As DataSet = mdl_businessSQL.selectRankList("1")
        Dim f As String = OutFile("ranklist")
        ' The headings passed in the array fill row 1 from A.
        Assert.Equal(0, New clsOutput_RankList().outputRanklist({"ランク", "引合日"}, ds, f))
        Dim s = Sheet(f)
        Assert.Equal({"ランク", "引合日"}, {s("A1"), s("B1")})
        Assert.Contains(s, Function(kv) kv.Value = NAME)
    End Sub

End Class
