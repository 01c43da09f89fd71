Imports System.ComponentModel
Imports System.Reflection
Imports System.Text
Imports CalbeVel

' CalbeVel's jobs as Form1 runs them (the worker methods its buttons start), on garribex_db made by the installers.
Public Class CalbeVelTests
    Implements IClassFixture(Of InstalledDatabase), IDisposable

    ''' <summary>
    ''' The CSVs fed to the import are written in code page 932, and the export files and the log
    ''' are read back in it, so both sides of each text comparison use the same decoding.
    ''' </summary>
    Private Shared ReadOnly Sjis As Encoding = Encoding.GetEncoding(932)
    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so every test gets its own form,
    ''' worker, temp folder and dialog watcher.
    ''' </summary>
    Private ReadOnly form As New Form1()
    ''' <summary>
    ''' Both flags are set because BackgroundWorker.ReportProgress and CancelAsync throw
    ''' InvalidOperationException when they are off, and the form's worker methods receive this
    ''' worker as if their buttons had started them.
    ''' </summary>
    Private ReadOnly worker As New BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
    ''' <summary>
    ''' A folder unique to this instance, deleted with its contents in Dispose. It holds the test
    ''' CSVs, photo1.jpg, the exports, the backup and the dated log that LogText reads.
    ''' </summary>
    Private ReadOnly work As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "calbevel-csv-" & Guid.NewGuid().ToString("N"))).FullName
    Private ReadOnly db As InstalledDatabase
    ' a MsgBox the code shows (its error path) would wait for a click: note its text and close it
    Private ReadOnly dialogs As New List(Of String)
    ''' <summary>
    ''' The watcher first fires after 200 ms and then every 200 ms on a thread-pool thread, for as
    ''' long as the instance lives.
    ''' </summary>
    Private ReadOnly watcher As New Threading.Timer(AddressOf CloseDialogs, Nothing, 200, 200)

    Private Sub CloseDialogs(ByVal state As Object)
        ' Forms are matched by type name only. ToList takes a snapshot first, so closing a form
        ' does not change OpenForms while it is being walked.
        For Each f As Windows.Forms.Form In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form)().Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
            ' Timer callbacks can overlap on pool threads, so additions to the shared list are
            ' serialised.
            SyncLock dialogs
                ' The private msgbox_text field is read by reflection. If the field is absent, the
                ' null-conditional gives Nothing instead of throwing, and the dialog is still
                ' closed.
                dialogs.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(f)))
            End SyncLock
            ' Close is marshalled onto the thread that owns the dialog, because this callback does
            ' not run on it.
            f.BeginInvoke(New Action(AddressOf f.Close))
        Next
    End Sub

    ''' <summary>
    ''' Wraps every field in double quotes and joins the fields with commas: R("a", "") gives "a",""
    ''' (quotes included). Quotes inside a field are not doubled.
    ''' </summary>
    Private Shared Function R(ByVal ParamArray fields() As String) As String
        Return String.Join(",", fields.Select(Function(f) """" & f & """"))
    End Function

    ''' <summary>
    ''' One business row of 27 fields. Fields 0 to 2 (customer name, phone, house phone) match the
    ''' first rb_cus_house row, field 16 is the construction name, and fields 22 to 25 are amounts
    ''' and a rate: 1000000 − 700000 = 300000, which is 30% of 1000000.
    ''' </summary>
    Private Shared ReadOnly Biz As String() = {"山田太郎", "03-1234-5678", "03-1234-0001", "2026/3/1", "佐藤一郎", "営業部", "佐藤一郎", "営業部", "チラシ", "A", "外装", "引合メモ",
                                                "2026/3/2", "佐藤一郎", "営業部", "調査メモ", "外壁塗装", "2026/3/3", "佐藤一郎", "営業部", "2026/4/1", "2026/5/1", "1000000", "700000", "300000", "30", "見積メモ"}
    ''' <summary>
    ''' Eighteen fields that order-type layouts append after the business row, repeating the same
    ''' 1000000/700000/300000/30 figures.
    ''' </summary>
    Private Shared ReadOnly Order As String() = {"2026/4/2", "2026/4/10", "2026/5/10", "2026/4/15", "500000", "2026/5/15", "500000", "", "", "", "", "", "", "1000000", "700000", "300000", "30", "受注メモ"}

    ' 工事名 (column 16) and the customer of a business row
    Private Shared Function B(ByVal construction As String, ByVal customer As Integer, ByVal ParamArray rest() As String) As String
        ' ToArray copies the array, so changing the construction or customer never alters the
        ' shared Biz. Any customer value other than 2 keeps the first customer.
        Dim f As String() = Biz.ToArray()
        f(16) = construction
        If customer = 2 Then f(0) = "鈴木花子" : f(1) = "06-1111-2222" : f(2) = "06-1111-0002"
        Return R(f.Concat(rest).ToArray())
    End Function

    ' One CSV per layout (radio button, export file, rows), in the order the data depends on each other.
    Private Shared ReadOnly Layouts As Object()() = {
        New Object() {"rb_tbl_mst_group", "グループマスタ", New String() {R("営業部"), R("工事部")}},
        New Object() {"rb_tbl_mst_person", "担当者マスタ", New String() {R("営業部", "佐藤一郎", "サトウイチロウ", "0", ""), R("工事部", "高橋三郎", "タカハシサブロウ", "0", "")}},
        New Object() {"rb_tbl_mst_subcontractor", "協力業者マスタ", New String() {R("山本工務店", "ヤマモトコウムテン", "100-0004", "東京都", "", "03-2222-3333", "", "", "")}},
        New Object() {"rb_tbl_mst_user", "ユーザマスタ", New String() {R("担当A", "user01", "pass01")}},
        New Object() {"rb_tbl_name", "名称マスタ", New String() {R("部位", "屋上", ""), R("診断", "物置", "扉")}},
        New Object() {"rb_tbl_mst_rank", "ランクマスタ", New String() {R("4", "", "S", "特上", "5")}},
        New Object() {"rb_tbl_mst_product", "商品情報マスタ", New String() {R("ＴＯＴＯ", "ユニットバス", "サザナ", "HTV1616", "説明", "1616", "800000", "浴室")}},
        New Object() {"rb_tbl_mst_persons_target", "担当者目標マスタ", New String() {R({"2026", "佐藤一郎", "営業部"}.Concat(Enumerable.Repeat("100", 24)).ToArray())}},
        New Object() {"rb_tbl_mst_company", "自社マスタ", New String() {R("", "株式会社テスト", "100-0001", "東京都", "1-1", "03-1111-2222", "03-1111-2223", "info@example.jp", "0120-111-222", "R001")}},
        New Object() {"rb_cus_house", "顧客と物件情報", New String() {
            R("A001", "山田太郎", "ヤマダタロウ", "100-0001", "東京都千代田区", "1-2-3", "03-1234-5678", "090-1234-5678", "03-1234-5679", "yamada@example.jp", "1970/01/02", "男", "個人", "A", "1", "0", "0",
              "営業部", "佐藤一郎", "顧客メモ", "山田邸", "100-0001", "東京都千代田区", "1-2-3", "03-1234-0001", "", "持家", "戸建", "", "木造", "2000", "4LDK", "120.5", "㎡", "98.5", "㎡", "2", "物件メモ", "0123456789ABCDEF0123456789ABCDEF"),
            R("A002", "鈴木花子", "スズキハナコ", "530-0001", "大阪府大阪市", "", "06-1111-2222", "", "", "", "", "女", "個人", "B", "0", "1", "0",
              "営業部", "佐藤一郎", "", "鈴木邸", "530-0001", "大阪府大阪市北区", "", "06-1111-0002", "", "借家", "マンション", "", "ＲＣ", "1995", "3LDK", "", "坪", "", "坪", "", "", "")}},
        New Object() {"rb_tbl_job", "顧客勤務先情報", New String() {R("山田太郎", "03-1234-5678", "会社員", "テスト商事", "総務部", "課長", "100-0002", "東京都中央区", "", "03-5555-0001", "03-5555-0002", "03-5555-0003", "job@example.jp", "勤務先メモ")}},
        New Object() {"rb_tbl_customer_family", "家族情報", New String() {R({"山田太郎", "03-1234-5678", "山田花子", "ヤマダハナコ", "妻", "1972/03/04", "", "2026/01/10", "女", "1", "家族メモ"}.Concat(Enumerable.Repeat("", 12)).ToArray())}},
        New Object() {"rb_tbl_customer_pet", "ペット情報", New String() {R("山田太郎", "03-1234-5678", "犬", "柴犬")}},
        New Object() {"rb_tbl_introducer", "紹介者情報", New String() {
            R({"山田太郎", "03-1234-5678", "0", "田中次郎", "タナカジロウ", "100-0003", "東京都港区", "", "03-7777-0001", "", "", "紹介者メモ"}.Concat(Enumerable.Repeat("", 12)).ToArray()),
            R("鈴木花子", "06-1111-2222", "1", "山田太郎", "ヤマダタロウ", "100-0001", "東京都千代田区", "1-2-3", "03-1234-5678", "090-1234-5678", "03-1234-5679", "顧客メモ",
              "会社員", "テスト商事", "総務部", "課長", "100-0002", "東京都中央区", "", "03-5555-0001", "03-5555-0002", "03-5555-0003", "job@example.jp", "勤務先メモ")}},
        New Object() {"rb_tbl_customer_history", "履歴情報", New String() {R("山田太郎", "03-1234-5678", "2026/02/01", "チラシ", "点検", "営業部", "佐藤一郎", "履歴メモ")}},
        New Object() {"rb_tbl_diagnosis", "診断情報", New String() {R("山田太郎", "03-1234-5678", "03-1234-0001", "2026/02/02", "営業部", "佐藤一郎", "物置", "扉", "内容")}},
        New Object() {"rb_tbl_business1", "引合・折衝中情報", New String() {B("外壁塗装", 1)}},
        New Object() {"rb_tbl_business2", "受注情報", New String() {B("浴室改修", 1, Order)}},
        New Object() {"rb_tbl_business3", "引渡し済情報", New String() {B("キッチン交換", 1, Order.Concat({"2026/06/01", "引渡メモ"}).ToArray())}},
        New Object() {"rb_tbl_business4", "逸注情報", New String() {B("屋根修理", 2, "価格", "2026/03/20", "競合社", "逸注理由")}},
        New Object() {"rb_tbl_business5", "中止・延期情報", New String() {B("玄関ドア", 2, "延期", "2026/03/25", "延期理由")}},
        New Object() {"rb_tbl_appliance", "器具情報", New String() {R("山田太郎", "03-1234-5678", "03-1234-0001", "浴室改修", "浴室", "ＴＯＴＯ", "ユニットバス", "サザナ", "HTV1616", "白", "器具メモ")}},
        New Object() {"rb_tbl_subcontractor", "協力業者情報", New String() {R("山田太郎", "03-1234-5678", "03-1234-0001", "浴室改修", "設備", "山本工務店", "山本", "03-2222-3333", "200000", "業者メモ")}},
        New Object() {"rb_tbl_memo", "商談メモ情報", New String() {R("山田太郎", "03-1234-5678", "03-1234-0001", "外壁塗装", "2026/03/05", "商談メモ", "次回訪問")}},
        New Object() {"rb_tbl_file", "関連ファイル情報", New String() {R("山田太郎", "03-1234-5678", "03-1234-0001", "外壁塗装", "photo1.jpg", "")}}
    }

    Public Sub New(ByVal db As InstalledDatabase)
        Me.db = db
        ' The form is never shown, so its private Load handler is called directly. This gives
        ' txtInstance the value every later BaseQuery uses.
        CallForm("Form1_Load", Nothing, EventArgs.Empty)
        ' every test starts from the 初期化 tab's initialisation
        Assert.True(New GarribexDBInit().Init(New BaseQuery("master", form.txtInstance.Text, New Util().GetPassword()), form.PrgInit))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The timer is disposed first so that no callback walks the open forms while the form
        ' itself is being disposed.
        watcher.Dispose()
        form.Dispose()
        Directory.Delete(work, True)
    End Sub

    Private Function CallForm(ByVal name As String, ByVal ParamArray args() As Object) As Object
        ' Only private instance methods are looked up. A wrong name makes GetMethod return Nothing
        ' and fails with NullReferenceException, and an exception thrown inside the call surfaces
        ' as TargetInvocationException.
        Return GetType(Form1).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, args)
    End Function

    Private Function Scalar(ByVal sql As String) As Object
        ' Each call opens and closes its own connection to garribex_db and returns the first
        ' column of the first row. An empty result throws. COUNT(*) comes back as a boxed Integer,
        ' which is why Assert.Equal(2, Scalar(...)) holds; a Long would not compare equal.
        Dim ds As New DataSet
        Dim q As New BaseQuery("garribex_db", form.txtInstance.Text, New Util().GetPassword())
        q.Open()
        q.SelectSql(sql, ds)
        q.Close()
        Return ds.Tables(0).Rows(0)(0)
    End Function

    Private Function WriteCsv(ByVal name As String, ByVal rows As IEnumerable(Of String)) As String
        Dim file As String = Path.Combine(work, name & ".csv")
        ' The single header line goes before the rows. The tests expect log positions such as [1]
        ' and [2] to count data rows only, after this header.
        IO.File.WriteAllLines(file, {"見出し"}.Concat(rows), Sjis)
        Return file
    End Function

    Private Function LogText() As String
        ' The log is today's yyyyMMdd.txt in the temp folder. A missing file reads as an empty
        ' string, so Contains assertions fail rather than throw.
        Dim file As String = Path.Combine(work, Now.ToString("yyyyMMdd") & ".txt")
        Return If(IO.File.Exists(file), IO.File.ReadAllText(file, Sjis), "")
    End Function

    ' BackgroundWorkerImport's work: ImportCSVFile(worker, {TxtDir, csv, "<radio>|<1 skip / 2 overwrite>"}); gives the rows registered
    Private Function Import(ByVal radio As String, ByVal csv As String, Optional ByVal procType As String = "1", Optional ByVal imgDir As String = "") As Integer
        ' A Nothing result counts as success. Otherwise the assertion message shows every dialog
        ' text captured so far.
        Dim result As Object = CallForm("ImportCSVFile", worker, imgDir, csv, radio & "|" & procType)
        Assert.True(result Is Nothing, radio & ": " & String.Join(vbLf, dialogs))
        ' The registered count is taken from the form's private mProcCount after the call, not
        ' from the return value.
        Return CInt(GetType(Form1).GetField("mProcCount", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form))
    End Function

    Private Sub ImportAllLayouts()
        ' The rb_tbl_file row names photo1.jpg, and the import is given the temp folder as its
        ' image folder, so the file must exist there first.
        IO.File.WriteAllText(Path.Combine(work, "photo1.jpg"), "jpeg")
        For Each l As Object() In Layouts
            Dim rows As String() = l(2)
            ' Layouts are imported in table order because later rows refer by name to masters,
            ' customers and businesses registered earlier. Each layout must register exactly as
            ' many rows as its CSV holds.
            Assert.True(rows.Length = Import(l(0), WriteCsv(l(1), rows), "1", work), l(0) & vbLf & LogText())
        Next
    End Sub

    ' BackgroundWorkerExportAll's work with every checkbox ticked: <out>\yyyyMMdd\<name>.csv
    Private Function ExportAll(ByVal outDir As String) As String
        form.txt_csv_output_path.Text = outDir
        ' The one handler is invoked three times, once with each select-all button as sender, to
        ' tick every export checkbox.
        CallForm("btn_select_all_1_Click", form.btn_select_all_1, EventArgs.Empty)
        CallForm("btn_select_all_1_Click", form.btn_select_all_2, EventArgs.Empty)
        CallForm("btn_select_all_1_Click", form.btn_select_all_3, EventArgs.Empty)
        CallForm("AllCsvExport", worker)
        ' Dialogs are never cleared, so an error dialog raised earlier in the same test also fails
        ' this check.
        Assert.True(dialogs.Count = 0, String.Join(vbLf, dialogs))
        Return Path.Combine(outDir, Now.ToString("yyyyMMdd"))
    End Function

    <Fact>
    Public Sub Import_EveryLayoutRegistersAllRows()
        ImportAllLayouts()
        Assert.Equal(2, Scalar("SELECT COUNT(*) FROM TBL_CUSTOMER"))
        Assert.Equal("○", Scalar("SELECT ATTRIBUTE FROM TBL_CUSTOMER WHERE NAME = '山田太郎'"))
        Assert.Equal(2, Scalar("SELECT COUNT(*) FROM TBL_REL_INTRODUCER"))
        ' Statuses 1 to 6 are each counted, and the joined list names those with exactly one
        ' business. The five business layouts are expected to yield statuses 1, 2, 3, 4 and 6, and
        ' none with 5.
        Assert.Equal("1,2,3,4,6", String.Join(",", Enumerable.Range(1, 6).Where(Function(s) CInt(Scalar("SELECT COUNT(*) FROM TBL_BUSINESS WHERE STATUS = '" & s & "'")) = 1)))
        Assert.Equal(1, Scalar("SELECT COUNT(*) FROM TBL_POSTPONEMENT"))
        ' The related file is expected under the database folder at
        ' SybeRio\DOC_FILES\<BUSINESS_CD>\1\photo1.jpg.
        Assert.True(IO.File.Exists(Path.Combine(db.Dir, "SybeRio", "DOC_FILES", CStr(Scalar("SELECT BUSINESS_CD FROM TBL_FILE")), "1", "photo1.jpg")))
    End Sub

    <Fact>
    Public Sub Export_ThenImportIntoInitialisedDatabase_ExportsTheSame()
        ImportAllLayouts()
        Dim first As String = ExportAll(Path.Combine(work, "out1"))
        ' Reinitialising between the two exports means the second export can only contain what the
        ' re-import of the first export brought back.
        Assert.True(New GarribexDBInit().Init(New BaseQuery("master", form.txtInstance.Text, New Util().GetPassword()), form.PrgInit))
        ' related files come back from the folder the export copied them to
        Dim fileDir As String = Path.GetDirectoryName(Directory.GetFiles(first, "photo1.jpg", SearchOption.AllDirectories).Single())
        For Each l As Object() In Layouts
            Import(l(0), Path.Combine(first, l(1) & ".csv"), "1", fileDir)
        Next
        Dim second As String = ExportAll(Path.Combine(work, "out2"))
        For Each l As Object() In Layouts
            ' Each second-round file must hold more than its header, so two empty exports cannot
            ' pass as equal.
            Assert.True(IO.File.ReadAllLines(Path.Combine(second, l(1) & ".csv"), Sjis).Length > 1, l(1))
            Assert.Equal(IO.File.ReadAllText(Path.Combine(first, l(1) & ".csv"), Sjis), IO.File.ReadAllText(Path.Combine(second, l(1) & ".csv"), Sjis))
        Next
    End Sub

    <Fact>
    Public Sub Export_MemoHousePhoneStoredAsDoubleDash_IsWrittenEmpty()
        ImportAllLayouts()
        ' an empty phone as SybeRio stores it
        Dim q As New BaseQuery("garribex_db", form.txtInstance.Text, New Util().GetPassword())
        q.Open()
        ' Every house gets '--', including the one the memo row refers to.
        q.ExecSql("UPDATE TBL_HOUSE SET PHONE = '--'")
        q.Close()
        Dim memo As String() = IO.File.ReadAllLines(Path.Combine(ExportAll(Path.Combine(work, "out")), "商談メモ情報.csv"), Sjis)
        ' Splitting on commas is enough here because no test field contains a comma. The re-quoted
        ' first four fields must show the house phone as empty.
        Assert.Equal(R("山田太郎", "03-1234-5678", "", "外壁塗装"), String.Join(",", memo(1).Split(","c).Take(4)))
    End Sub

    <Fact>
    Public Sub BackupThenRestore_BringsBackTheBackedUpDatabase()
        ' Only one group exists when the backup is taken, so a restore that brought back the later
        ' state would show two.
        Import("rb_tbl_mst_group", WriteCsv("g1", {R("営業部")}))
        form.txtSaveDist.Text = work
        CallForm("DBbackup", worker)
        Assert.True(IO.File.Exists(Path.Combine(work, "backup.bak")))
        Import("rb_tbl_mst_group", WriteCsv("g2", {R("工事部")}))
        form.txtSelectedFolder.Text = work
        ' as after a fresh start of the tool: no pooled connection holds garribex_db open
        SqlClient.SqlConnection.ClearAllPools()
        ' DBrestore is expected to return an empty string on success.
        Assert.Equal("", CallForm("DBrestore", worker, New DoWorkEventArgs(Nothing)))
        Assert.Equal(1, Scalar("SELECT COUNT(*) FROM TBL_MST_GROUP"))
        Assert.Equal("営業部", Scalar("SELECT GROUP_NAME FROM TBL_MST_GROUP"))
    End Sub

    <Fact>
    Public Sub DeleteJournal_EmptiesTheLog()
        Dim q As New BaseQuery("garribex_db", form.txtInstance.Text, New Util().GetPassword())
        q.Open()
        q.ExecSql("INSERT INTO TBL_LOG (LOGIN_ID, TYPE, LOG_DATE, EXPLANATION) VALUES ('kokyaku', '1', GETDATE(), 'ログイン')")
        q.Close()
        ' The journal deletion runs through a connection to master, not to garribex_db.
        Assert.True(New GarribexDBInit().DelJarnal(New BaseQuery("master", form.txtInstance.Text, New Util().GetPassword()), form.PrgDelJarnal))
        Assert.Equal(0, Scalar("SELECT COUNT(*) FROM TBL_LOG"))
    End Sub

    <Fact>
    Public Sub Import_BadRowIsLoggedAndTheRestRegistered()
        ' The middle row has an empty person name. The other two register, and the log cites it as
        ' [2], its position among the data rows.
        Dim n As Integer = Import("rb_tbl_mst_person", WriteCsv("p", {R("営業部", "佐藤一郎", "サトウイチロウ", "0", ""), R("営業部", "", "カナ", "0", ""), R("工事部", "高橋三郎", "タカハシサブロウ", "0", "")}))
        Assert.Equal(2, n)
        Assert.Contains("[2]", LogText())
        Assert.Equal(2, Scalar("SELECT COUNT(*) FROM TBL_MST_PERSON"))
    End Sub

    <Fact>
    Public Sub Import_SkipKeepsExistingRows_OverwriteUpdatesThem()
        ' The first rb_cus_house row is turned back into fields by splitting on commas and
        ' trimming the quotes, which works only because no field holds a comma or a quote. Field
        ' 19 is the customer memo.
        Dim house As String() = CStr(Layouts.First(Function(l) l(0) = "rb_cus_house")(2)(0)).Split(","c).Select(Function(f) f.Trim(""""c)).ToArray()
        Import("rb_cus_house", WriteCsv("h1", {R(house)}))
        house(19) = "新しいメモ"
        ' Mode "1" (skip) registers nothing for a house already present, logs it and keeps the old
        ' memo. Mode "2" (overwrite) registers it and replaces the memo.
        Assert.Equal(0, Import("rb_cus_house", WriteCsv("h2", {R(house)}), "1"))
        Assert.Contains("既に登録されています", LogText())
        Assert.Equal("顧客メモ", Scalar("SELECT MEMO FROM TBL_CUSTOMER"))
        Assert.Equal(1, Import("rb_cus_house", WriteCsv("h3", {R(house)}), "2"))
        Assert.Equal("新しいメモ", Scalar("SELECT MEMO FROM TBL_CUSTOMER"))
        ' overwrite: rows with the same key twice in one CSV are all skipped
        Assert.Equal(0, Import("rb_cus_house", WriteCsv("h4", {R(house), R(house)}), "2"))
        Assert.Equal(1, Scalar("SELECT COUNT(*) FROM TBL_HOUSE"))
    End Sub

    <Fact>
    Public Sub Import_MasterNamesAreRewrittenToTheStoredSpelling()
        Import("rb_tbl_mst_group", WriteCsv("g", {R("ABC営業")}))
        ' One target row: year, person, a group spelled in lower case, and 24 monthly values.
        ' Column 2 is checked after the call.
        Dim rows As New ArrayList From {New String() {"2026", "佐藤", "abc営業"}.Concat(Enumerable.Repeat("0", 24)).ToArray()}
        Dim q As New BaseQuery("garribex_db", form.txtInstance.Text, New Util().GetPassword())
        q.Open()
        Call New ObberexDBAccess().CheckAndChangeMasterData(q, rows, "rb_tbl_mst_persons_target")
        q.Close()
        Assert.Equal("ABC営業", rows(0)(2))
    End Sub

    <Fact>
    Public Sub FormatChecks_RejectBadValuesAndLogEachOne()
        Dim c As New ErrCheck()
        Dim ok As Boolean = True
        Dim row As String() = CStr(Layouts.First(Function(l) l(0) = "rb_cus_house")(2)(0)).Split(","c).Select(Function(f) f.Trim(""""c)).ToArray()
        c.CheckFormatCustomerHouse(row, New Log(), work, 0, ok)
        Assert.True(ok)
        ' Four bad values, in field 3 (postal code), field 10 (birth date), field 14 and field 33
        ' (area unit). The log must then hold exactly four lines, one per rejected value, and the
        ' earlier valid check must have added none.
        row(3) = "1000001" : row(10) = "1970/13/01" : row(14) = "2" : row(33) = "m2"
        c.CheckFormatCustomerHouse(row, New Log(), work, 0, ok)
        Assert.False(ok)
        Assert.Equal(4, LogText().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Length)
    End Sub

    <Fact>
    Public Sub Import_OverwriteOfARankKeepsItsDisplayOrder()
        ' the initialised database holds ranks A to D with display order 1 to 4
        Assert.Equal(1, Import("rb_tbl_mst_rank", WriteCsv("r", {R("4", "", "B", "優良", "2")}), "2"))
        Assert.Equal("優良", Scalar("SELECT EXPLANATION FROM TBL_MST_RANK WHERE RANK_NAME = 'B'"))
        Assert.Equal(2, Scalar("SELECT ORD FROM TBL_MST_RANK WHERE RANK_NAME = 'B'"))
    End Sub

    <Fact>
    Public Sub Import_InquiryWithZeroEstimateIsRegistered()
        Import("rb_cus_house", WriteCsv("h", Layouts.First(Function(l) l(0) = "rb_cus_house")(2)))
        Dim f As String() = Biz.ToArray()
        ' Field 22 is the first amount. With it at 0, the row must still register and the stored
        ' margin rate must read 0.
        f(22) = "0"
        Assert.Equal(1, Import("rb_tbl_business1", WriteCsv("b", {R(f)})))
        Assert.Equal(0.0, CDbl(Scalar("SELECT GROSS_MARGIN_RATE FROM TBL_ESTIMATE")))
    End Sub

    <Fact>
    Public Sub Import_ApplianceRowWithTooFewColumnsIsSkipped()
        Dim l As Object() = Layouts.First(Function(x) x(0) = "rb_tbl_business2")
        Import("rb_cus_house", WriteCsv("h", Layouts.First(Function(x) x(0) = "rb_cus_house")(2)))
        ' The appliance row names the 浴室改修 construction, so the customer and the order that
        ' creates it are imported first.
        Import(l(0), WriteCsv("o", l(2)))
        Dim row As String = Layouts.First(Function(x) x(0) = "rb_tbl_appliance")(2)(0)
        ' The first row stops after four fields and is skipped, logged as [1]. The full row after
        ' it still registers.
        Assert.Equal(1, Import("rb_tbl_appliance", WriteCsv("a", {R("山田太郎", "03-1234-5678", "03-1234-0001", "浴室改修"), row})))
        Assert.Contains("[1]", LogText())
        Assert.Equal(1, Scalar("SELECT COUNT(*) FROM TBL_APPLIANCE"))
    End Sub

    <Fact>
    Public Sub CodeDES_EightBytePasswordEncodesAndDecodesBack()
        Dim des As New CodeDES()
        ' DES keys are 8 bytes long, and an 8-byte password must round-trip back to the plain
        ' text.
        Assert.Equal("garribex", des.DecodeDES(des.EncodeDES("garribex", "pass0001"), "pass0001"))
    End Sub
End Class
