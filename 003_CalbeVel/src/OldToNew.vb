''' <summary>
''' Copies a customer, property, construction and master-data database from a Jet file into another
''' database reached through BaseQuery, and is run from a BackgroundWorker. GetOldData first fills
''' one DataSet with twenty old tables, some already joined to their person or subcontractor
''' masters. SetNewData then opens a single transaction, and MoveDataToNewSystemMst walks the
''' DataSet's tables, handing each known table name to a MoveToNewDB method that builds INSERT or
''' UPDATE text row by row. The worker and DoWorkEventArgs kept from the constructor are polled
''' inside the row loops, so a cancel throws and rolls back every database change, while copied
''' image and logo files stay on disk.
''' </summary>
Public Class OldToNew
    ''' <summary>
    ''' Only its CancellationPending flag is read, once per row in the migration loops. Nothing in
    ''' this class starts the worker or reports progress to it.
    ''' </summary>
    Private mWorker As ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Args of the same DoWork call. Cancel is set to True on them just before the cancel exception
    ''' is thrown, so the flag and the exception always arrive together.
    ''' </summary>
    Private mArgs As ComponentModel.DoWorkEventArgs


    ''' <summary>
    ''' Both references are stored as given and are not checked. Every MoveToNewDB method
    ''' dereferences them inside its loop, so they must belong to the DoWork call that is actually
    ''' running.
    ''' </summary>
    Public Sub New(ByRef worker As ComponentModel.BackgroundWorker, ByRef e As ComponentModel.DoWorkEventArgs)
        mWorker = worker
        mArgs = e
    End Sub

#Region "旧→新へのデータ移行_一覧"
    ''' <summary>
    ''' Builds a Jet 4.0 OLE DB connection string around the raw path, with no password or mode, and
    ''' leaves opening and closing to MoveDataToDataset. For example, C:\data\old.mdb becomes
    ''' "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=C:\data\old.mdb;". This must run, filling ds,
    ''' before SetNewData, which finds every source table by its old name.
    ''' </summary>
    Public Sub GetOldData(ByRef ds As DataSet, ByRef filePath As String)
        Dim str As String = "Provider=Microsoft.Jet.OLEDB.4.0;"
        str &= "Data Source=" & filePath & ";"

        Dim cn As New OleDb.OleDbConnection(str)
        Try
            Call MoveDataToDataset(cn, ds)
            Exit Sub
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Opens the connection once, fills twenty tables in a fixed order and closes it in Finally,
    ''' even when a fill fails. DataSet.Tables keeps the order in which tables are added, and
    ''' MoveDataToNewSystemMst walks them in that order, so the list below also sets the migration
    ''' order when ds starts empty. If ds already holds a table with one of these names, Fill adds
    ''' rows to it instead of replacing them, so a second call on the same ds duplicates rows.
    ''' </summary>
    Public Sub MoveDataToDataset(ByRef cn As OleDb.OleDbConnection, ByRef ds As DataSet)
        Try
            cn.Open()

            ' The person master comes first so that, during dispatch, TBL_MST_PERSON is populated
            ' before customer rows look salesmen up by name in checkPersonAndGroupExist.
            Call GetTableData(cn, ds, "T_担当者master")
            Call GetTableData(cn, ds, "T_会社名master")
            Call GetTableData(cn, ds, "T_協力業者master")
            Call GetTableData(cn, ds, "T_顧客master")
            Call GetTableData(cn, ds, "T_顧客家族data")
            Call GetTableData(cn, ds, "T_顧客画像data")
            Call GetTableData(cn, ds, "T_顧客器具data")
            Call GetTableData(cn, ds, "T_顧客勤務data")
            Call GetTableData(cn, ds, "T_顧客工事data")
            Call GetTableData(cn, ds, "T_顧客施工業者data")
            Call GetTableData(cn, ds, "T_顧客紹介者data")
            Call GetTableData(cn, ds, "T_顧客診断data")
            Call GetTableData(cn, ds, "T_顧客物件data")
            Call GetTableData(cn, ds, "T_顧客履歴data")
            ' T_最終番号master, T_住所master, T_動作環境master and T_年代 are loaded but match no branch in
            ' MoveDataToNewSystemMst, so this class writes none of them to the new database.
            Call GetTableData(cn, ds, "T_最終番号master")
            Call GetTableData(cn, ds, "T_住所master")
            Call GetTableData(cn, ds, "T_動作環境master")
            Call GetTableData(cn, ds, "T_年代")
            Call GetTableData(cn, ds, "T_品番master")
            Call GetTableData(cn, ds, "T_名称master")

        Catch ex As Exception
            Throw ex
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Six table names get a left join that adds columns the migration methods read later. 担当者名
    ''' comes from the person master for diagnosis, customer, construction and history rows, and
    ''' 協力業者名 comes from the subcontractor master for subcontractor and appliance rows. A left join
    ''' keeps old rows that have no match and leaves the joined columns null, which the later IsNull
    ''' checks handle. The match on tableName is exact, and any other name is read whole with select
    ''' *.
    ''' </summary>
    Public Sub GetTableData(ByRef cn As OleDb.OleDbConnection, ByRef ds As DataSet, ByRef tableName As String)
        Dim sb As New Text.StringBuilder

        If tableName = "T_顧客診断data" Then
            sb.Append("select * from " & tableName & " D")
            sb.Append(" left join T_担当者master T")
            sb.Append(" on T.担当者コード=D.診断担当者")
        ElseIf tableName = "T_顧客master" Then
            sb.Append("select * from " & tableName & " K")
            sb.Append(" left join T_担当者master T")
            sb.Append(" on T.担当者コード=K.営業担当")
        ElseIf tableName = "T_顧客施工業者data" Then
            sb.Append("select * from " & tableName & " SD")
            sb.Append(" left join T_協力業者master SM")
            sb.Append(" on SM.協力業者コード=SD.施工業者")
        ElseIf tableName = "T_顧客器具data" Then
            sb.Append("select * from " & tableName & " A")
            sb.Append(" left join T_協力業者master S")
            sb.Append(" on S.協力業者コード=A.施工業者")
        ElseIf tableName = "T_顧客工事data" Then
            sb.Append("select * from " & tableName & " C")
            sb.Append(" left join T_担当者master T")
            sb.Append(" on T.担当者コード=C.工事担当者")
        ElseIf tableName = "T_顧客履歴data" Then
            ' Jet needs the first join in parentheses when a second join follows. The chain runs
            ' from history to its customer and then to that customer's 営業担当, which gives the
            ' salesman name for TBL_CUSTOMER_HISTORY. Because H and C both carry 顧客コード,
            ' MoveToNewDBHistory reads the history-side column as H.顧客コード.
            sb.Append("select * from (" & tableName & " H")
            sb.Append(" left join T_顧客master C")
            sb.Append(" on H.顧客コード=C.顧客コード)")
            sb.Append(" left join T_担当者master P")
            sb.Append(" on C.営業担当=P.担当者コード")

        Else
            sb.Append("select * from " & tableName)

        End If

        ' The adapter is handed a connection that is already open, so it leaves the connection
        ' open for the next table. Fill names the DataTable after tableName, whatever joins the
        ' select contains.
        Dim da As New OleDb.OleDbDataAdapter(sb.ToString, cn)
        da.Fill(ds, tableName)
    End Sub


#End Region


#Region "移行したままの状態から、新システムに入れるように加工する"
    ''' <summary>
    ''' Connects to a fixed database name on the given instance, then opens the connection, starts
    ''' one transaction, runs the whole dispatch and commits. Any exception, including the
    ''' ApplicationException thrown on cancel, rolls back every insert, update and delete made by
    ''' all tables, then rethrows; Close runs in every case. ds has to come from GetOldData, because
    ''' each table is looked up by its old Japanese name.
    ''' </summary>
    Public Sub SetNewData(ByRef ds As DataSet, ByRef instanceName As String)
        Dim oUtil As New Util

        ' 接続
        Dim sqlAccess As New BaseQuery("garribex_db", instanceName, oUtil.GetPassword, "")

        Try
            sqlAccess.Open()
            sqlAccess.StartTransaction()

            Call MoveDataToNewSystemMst(sqlAccess, ds)

            sqlAccess.Commit()

            Exit Sub
        Catch ex As Exception
            ' The rollback also undoes the DELETE FROM TBL_NAME in MoveToNewDBMstName, so a failed
            ' run leaves the name table as it was. Image and logo files already copied are not
            ' reverted.
            sqlAccess.RollBack()
            Throw ex
        Finally
            sqlAccess.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Walks the tables in DataSet order and passes each recognised name on as nameOrDiv, which the
    ''' called method uses to index ds.Tables. Names with no branch are skipped. With ds filled by
    ''' MoveDataToDataset, the order is person, company, subcontractor, customer, family,
    ''' construction, introducer, diagnosis, house, history, product and name. Several steps depend
    ''' on that order: checkPersonAndGroupExist finds migrated persons, and MoveToNewDBJob finds
    ''' TBL_JOB rows.
    ''' </summary>
    Public Sub MoveDataToNewSystemMst(ByRef sqlCn As BaseQuery, ByRef ds As DataSet)

        '各テーブル、区分 毎の処理
        For Each table As DataTable In ds.Tables()
            Dim tableName As String = table.TableName
            Dim nameOrDiv As String

            '会社マスタ移行
            If tableName = "T_会社名master" Then
                nameOrDiv = "T_会社名master"
                Call MoveToNewDBMstCompany(sqlCn, ds, nameOrDiv)

                '協力業者マスタ移行
            ElseIf tableName = "T_協力業者master" Then
                nameOrDiv = "T_協力業者master"
                Call MoveToNewDBMstSubcontractor(sqlCn, ds, nameOrDiv)

                '顧客マスタ移行
            ElseIf tableName = "T_顧客master" Then
                nameOrDiv = "T_顧客master"
                ' MoveToNewDBMstCustomer creates one TBL_JOB row per customer with FAMILY_CD '0'.
                ' The job pass that follows can therefore apply old 勤務 rows whose 家族コード is 0.
                Call MoveToNewDBMstCustomer(sqlCn, ds, nameOrDiv)

                nameOrDiv = "T_顧客勤務data"
                Call MoveToNewDBJob(sqlCn, ds, nameOrDiv)

                ' 顧客家族データ移行
            ElseIf tableName = "T_顧客家族data" Then
                nameOrDiv = "T_顧客家族data"
                Call MoveToNewDBFamily(sqlCn, ds, nameOrDiv)

                ' The second job pass runs after MoveToNewDBFamily has created TBL_JOB rows for
                ' each family code. Job rows for those codes match only now, and rows with code 0
                ' are rewritten with the same values.
                nameOrDiv = "T_顧客勤務data"
                Call MoveToNewDBJob(sqlCn, ds, nameOrDiv)

                '工事
            ElseIf tableName = "T_顧客工事data" Then
                '工事
                nameOrDiv = "T_顧客工事data"
                ' Besides its own table, the construction step reads T_顧客画像data, T_顧客施工業者data and
                ' T_顧客器具data from ds through GetImage, GetSubcon and GetAppliance. Those tables
                ' have no branch of their own.
                Call MoveToNewDBConstruction(sqlCn, ds, nameOrDiv)

                '紹介者
            ElseIf tableName = "T_顧客紹介者data" Then
                nameOrDiv = "T_顧客紹介者data"
                Call MoveToNewDBIntroducer(sqlCn, ds, nameOrDiv)


                '診断
            ElseIf tableName = "T_顧客診断data" Then
                nameOrDiv = "T_顧客診断data"
                Call MoveToNewDBDiagnosis(sqlCn, ds, nameOrDiv)


                '物件
            ElseIf tableName = "T_顧客物件data" Then
                nameOrDiv = "T_顧客物件data"
                Call MoveToNewDBHouse(sqlCn, ds, nameOrDiv)

                ' 履歴
            ElseIf tableName = "T_顧客履歴data" Then
                nameOrDiv = "T_顧客履歴data"
                Call MoveToNewDBHistory(sqlCn, ds, nameOrDiv)

            ElseIf tableName = "T_担当者master" Then

                nameOrDiv = "T_担当者master"
                ' With the fill order from MoveDataToDataset, this branch runs first, so the sales
                ' group and persons exist before any customer row is processed.
                Call MoveToNewDBMstPerson(sqlCn, ds, nameOrDiv)

            ElseIf tableName = "T_品番master" Then

                nameOrDiv = "T_品番master"
                Call MoveToNewDBMstProduct(sqlCn, ds, nameOrDiv)

                '以下、「名称マスタ」テーブル
            ElseIf tableName = "T_名称master" Then

                nameOrDiv = "T_名称master"
                ' This step empties TBL_NAME before inserting, so the name table ends up holding
                ' only the migrated names.
                Call MoveToNewDBMstName(sqlCn, ds, nameOrDiv)
            End If
        Next

    End Sub


    '工事
    Public Sub MoveToNewDBConstruction(ByRef sqlCn As BaseQuery, ByRef ds As DataSet, ByRef tableName As String)

        ' For each old construction row, takes one new business code and writes, in this order: an
        ' estimate, any image file rows together with their file copies, the subcontractors, the
        ' trade-in appliances, the business row with a derived status, and an order row when the
        ' status is 2 or 3. Every one of these inserts uses that same code, so they belong
        ' together.
        Dim obberex As New ObberexDBAccess
        Dim u As New Util

        Dim sb As New Text.StringBuilder

        ' Sent on the same connection before the inserts; for the session it switches off the ANSI
        ' option group, including ANSI_WARNINGS and ANSI_NULLS. Every MoveToNewDB method sends the
        ' same statement at its start.
        sb.Append("SET ANSI_DEFAULTS OFF")
        sqlCn.ExecSql(sb.ToString)

        For Each row As DataRow In ds.Tables(tableName).Rows
            ' Checked once per construction row, not inside the image, subcontractor or appliance
            ' loops. Setting Cancel and then throwing sends control to the rollback in SetNewData,
            ' which also discards tables migrated earlier.
            If mWorker.CancellationPending Then
                mArgs.Cancel = True
                Throw New ApplicationException("キャンセルが押されました。")
            End If

            ' Taken before the estimate insert and reused by every insert for this row;
            ' GetMaxNumImage, GetMaxNumSubcon and GetMaxNumAppliance are also given it.
            ' TBL_BUSINESS itself is written last, after the rows that carry its code.
            Dim businessCd As String = obberex.GetMaxCodeBusiness(sqlCn)
            Dim constructionDate As String
            Dim completionDate As String
            Dim reserveDate As String

            ' Holds "1", "2" or "3" once the dates below are examined. It is written to
            ' TBL_BUSINESS.STATUS and decides whether TBL_ORDER gets a row.
            Dim status As String

            '見積のインサート
            sb = New Text.StringBuilder
            sb.Append("INSERT INTO TBL_ESTIMATE ")
            sb.Append("(")
            sb.Append(" BUSINESS_CD")
            sb.Append(",CONSTRUCTION_NAME")
            sb.Append(",ESTIMATE_DATE")
            sb.Append(",ESTIMATOR")
            sb.Append(",ORDER_EXPECTED_DATE")
            sb.Append(",COMPLETION_EXPECTED_DATE")
            sb.Append(",ESTIMATE_MONEY")
            sb.Append(",COST")
            sb.Append(",GROSS_MARGIN")
            sb.Append(",GROSS_MARGIN_RATE")
            sb.Append(",MEMO")
            sb.Append(") values (")
            sb.Append(" '" & businessCd & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "工事名")) & "'")
            ' Estimate date, expected order date and expected completion date have no old source
            ' here and are written as NULL. The estimator is written as an empty string.
            sb.Append(",NULL")
            sb.Append(",''")
            sb.Append(",NULL")
            sb.Append(",NULL")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToInt(row, "見積金額")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToInt(row, "工事原価")) & "'")

            ' The margin is computed only when both raw columns are numeric; otherwise
            ' GROSS_MARGIN is '' and the rate is '0'. Both tests run even when the first one
            ' fails, because And does not short-circuit.
            If IsNumeric(row("見積金額")) And IsNumeric(row("工事原価")) Then
                Dim Grand As String
                Dim GrandRate As String
                Dim tmpGrand As Integer

                Grand = ""
                GrandRate = "0"

                ' The values are compared through late binding. When the estimate is not greater
                ' than the cost, Grand stays "" and GrandRate "0". For example, an estimate of
                ' 300000 against a cost of 350000 writes '' and '0'.
                If row("見積金額") > row("工事原価") Then
                    tmpGrand = CInt(row("見積金額")) - CInt(row("工事原価"))
                    Grand = tmpGrand.ToString
                    ' This branch is reached only when the estimate exceeds the cost, so a zero
                    ' estimate gets here only when the cost is negative.
                    If CDbl(row("見積金額")) = 0 Then
                        GrandRate = 0
                    Else
                        ' Example: estimate 500000 and cost 300000 give Grand "200000". The ratio
                        ' 200000/500000 = 0.4 goes to u.ToRoundDown with 1 decimal, and that
                        ' result times 100 becomes the rate string.
                        Dim tmpGrandRate As Double = u.ToRoundDown(Grand / CDbl(row("見積金額")), 1) * 100
                        GrandRate = tmpGrandRate.ToString
                    End If

                End If


                sb.Append(",'" & Grand & "'")
                sb.Append(",'" & GrandRate & "'")
            Else
                sb.Append(",''")
                sb.Append(",'0'")
            End If

            ' The old estimate number has no column of its own, so it is kept in MEMO after the
            ' fixed label 見積り番号：.
            sb.Append(",'" & "見積り番号：" & u.CheckTextEscape(u.ConvertNullToString(row, "見積書番号")) & "'")

            sb.Append(")")
            sqlCn.ExecSql(sb.ToString)

            '画像
            Dim rowImage() As DataRow = Nothing
            ' The three codes go through CheckTextEscape before being placed inside the quoted
            ' filter that GetImage builds.
            GetImage(ds, rowImage, _
                     u.CheckTextEscape(u.ConvertNullToString(row, "顧客コード")), _
                     u.CheckTextEscape(u.ConvertNullToString(row, "物件コード")), _
                     u.CheckTextEscape(u.ConvertNullToString(row, "工事コード")))

            ' DataTable.Select returns an empty array, never Nothing, when nothing matches, so the
            ' Length test is enough and a construction without images skips the block.
            If rowImage.Length > 0 Then
                For Each row1 As DataRow In rowImage
                    ' A number is fetched for every image row, including rows whose ファイル名 is null
                    ' and which therefore get no insert.
                    Dim ImageId As String = obberex.GetMaxNumImage(sqlCn, businessCd)

                    If Not row1.IsNull("ファイル名") Then
                        Dim ImageName As String = row1("ファイル名")

                        sb = New Text.StringBuilder
                        sb.Append("insert into TBL_FILE ")
                        sb.Append("(")
                        sb.Append(" BUSINESS_CD")
                        sb.Append(",FILE_NO")
                        sb.Append(",FILE_NAME")
                        sb.Append(",SAVE_PATH")
                        sb.Append(") values (")
                        ' 代入
                        sb.Append(" '" & businessCd & "'")
                        sb.Append(",'" & ImageId & "'")

                        Dim imgName As String
                        Dim savePath As String
                        ' Only the bare file name is stored, so C:\pics\kitchen.jpg is stored as
                        ' kitchen.jpg. SAVE_PATH is a relative folder that nests businessCd and
                        ' then ImageId under DOC_FILES; business code 123 with image number 1 ends
                        ' in DOC_FILES\123\1, the same layout the copy below creates. An empty
                        ' path stores empty name and path.
                        If ImageName <> "" Then
                            imgName = IO.Path.GetFileName(ImageName)
                            savePath = "SybeRio\DOC_FILES\" & businessCd & "\" & ImageId
                        Else
                            imgName = ""
                            savePath = ""
                        End If
                        sb.Append(",'" & imgName & "'")
                        sb.Append(",'" & savePath & "'")

                        sb.Append(")")
                        ' The file row is inserted before any folder work. The folders below are
                        ' resolved against the process's current directory at the moment of the
                        ' run, not against the executable's folder.
                        sqlCn.ExecSql(sb.ToString)

                        ' 画像の保存処理
                        ' カレントディレクトリを取得する
                        Dim currentDir As String = System.IO.Directory.GetCurrentDirectory()
                        ' ドキュメントファイル格納先のパスを取得する
                        Dim dirName As String = System.IO.Path.Combine(currentDir, "SybeRio\DOC_FILES")
                        ' ドキュメントファイル格納先のディレクトリが存在するか調べ、なければ作る
                        If Not System.IO.Directory.Exists(dirName) Then
                            System.IO.Directory.CreateDirectory(dirName)
                        End If

                        ' 案件番号ディレクトリパス作成
                        Dim dirName2 As String = System.IO.Path.Combine(dirName, businessCd)
                        ' 案件番号ディレクトリが存在するか調べ、なければ作る
                        If Not System.IO.Directory.Exists(dirName2) Then
                            System.IO.Directory.CreateDirectory(dirName2)
                        End If

                        '連番ディレクトリパス作成
                        Dim dirName3 As String = System.IO.Path.Combine(dirName2, ImageId)
                        '連番ディレクトリが存在するか調べ、なければ作る
                        If Not System.IO.Directory.Exists(dirName3) Then
                            System.IO.Directory.CreateDirectory(dirName3)
                        End If

                        ' 画像ファイルコピー元のファイルが存在するか確認し、あれば以下の処理を実行する


                        If System.IO.File.Exists(ImageName) Then
                            ' Reached only when the old file path still exists on this machine.
                            ' The folders have already been created, so a missing source leaves
                            ' the TBL_FILE row pointing at an empty folder.
                            Dim dirName4 As String = System.IO.Path.Combine(dirName3, imgName)

                            ' File.Copy without the overwrite flag throws if the target exists.
                            ' Deleting first lets a rerun, for example after a rolled-back
                            ' attempt, replace files copied last time.
                            If System.IO.File.Exists(dirName4) Then
                                System.IO.File.Delete(dirName4)
                            End If
                            System.IO.File.Copy(ImageName, dirName4)

                        End If

                    End If
                Next

            End If


            '施工業者
            Dim rowSubcon() As DataRow = Nothing
            ' Subcontractor rows for this customer, property and construction are matched the same
            ' way as the images.
            GetSubcon(ds, rowSubcon, _
                     u.CheckTextEscape(u.ConvertNullToString(row, "顧客コード")), _
                     u.CheckTextEscape(u.ConvertNullToString(row, "物件コード")), _
                     u.CheckTextEscape(u.ConvertNullToString(row, "工事コード")))

            If rowSubcon.Length > 0 Then
                For Each row3 As DataRow In rowSubcon
                    ' One sequence number per subcontractor row, always under the same businessCd.
                    Dim subconSeq As String = obberex.GetMaxNumSubcon(sqlCn, businessCd)

                    '施工業者のインサート
                    sb = New Text.StringBuilder
                    sb.Append("insert into TBL_SUBCONTRACTOR ")
                    sb.Append("(")
                    sb.Append(" BUSINESS_CD")
                    sb.Append(",SEQUENCE_NUM")
                    sb.Append(",GYOUSYU")
                    sb.Append(",SUBCONTRACTOR_NAME")
                    sb.Append(",PERSON")
                    sb.Append(",PHONE")
                    sb.Append(",MEMO")
                    sb.Append(") values (")
                    ' 代入
                    sb.Append(" '" & businessCd & "'")
                    sb.Append(",'" & subconSeq & "'")
                    ' 協力業者名 comes from the subcontractor master through the join in GetTableData
                    ' on 施工業者. If the code is unmatched, the column is null and goes through
                    ' ConvertNullToString. The new table stores the name only, not the old
                    ' subcontractor code.
                    sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row3, "業種")) & "'")
                    sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row3, "協力業者名")) & "'")
                    sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row3, "施工担当者")) & "'")
                    sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row3, "施工業者連絡先")) & "'")
                    sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row3, "工事情報")) & "'")
                    sb.Append(")")
                    sqlCn.ExecSql(sb.ToString)
                Next
            End If


            '下取り器具
            Dim rowAppliance() As DataRow = Nothing
            GetAppliance(ds, rowAppliance, _
                     u.CheckTextEscape(u.ConvertNullToString(row, "顧客コード")), _
                     u.CheckTextEscape(u.ConvertNullToString(row, "物件コード")), _
                     u.CheckTextEscape(u.ConvertNullToString(row, "工事コード")))

            If rowAppliance.Length > 0 Then
                For Each row2 As DataRow In rowAppliance
                    ' Each appliance row gets its own sequence under the same business code.
                    Dim sequence As String = obberex.GetMaxNumAppliance(sqlCn, businessCd)

                    '下取り器具のインサート
                    sb = New Text.StringBuilder
                    sb.Append("insert into TBL_APPLIANCE ")
                    sb.Append("(")
                    sb.Append(" BUSINESS_CD")
                    sb.Append(",SEQUENCE_NUM")
                    sb.Append(",PART")
                    sb.Append(",APPLIANCE")
                    sb.Append(",MAKER")
                    sb.Append(",ARTICLE_NUM")
                    sb.Append(",COLOR")
                    sb.Append(",MEMO")
                    sb.Append(") values (")
                    ' 代入
                    sb.Append(" '" & businessCd & "'")
                    sb.Append(",'" & sequence & "'")
                    sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row2, "部位")) & "'")
                    sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row2, "器具")) & "'")
                    sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row2, "メーカー")) & "'")
                    sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row2, "品番")) & "'")
                    sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row2, "色")) & "'")
                    ' Each old appliance detail that has no target column becomes a "label:value"
                    ' line ending in CRLF, and null columns are left out. For example, a row with
                    ' only 製造No and 施工年月 gives two lines, while 自社施工区分 adds "自社施工区分:○" whenever it
                    ' is true.
                    Dim sbMemo2 As New Text.StringBuilder
                    ' CBool on a DBNull throws, so every appliance row needs a non-null 自社施工区分;
                    ' otherwise the whole migration rolls back.
                    If CBool(row2("自社施工区分")) Then
                        sbMemo2.Append("自社施工区分:○" + vbCrLf)
                    End If
                    If Not row2.IsNull("製造No") Then
                        sbMemo2.Append("製造No:" & u.CheckTextEscape(u.ConvertNullToString(row2, "製造No")) + vbCrLf)
                    End If

                    If Not row2.IsNull("製造年月") Then
                        sbMemo2.Append("製造年月:" & u.CheckTextEscape(u.ConvertNullToString(row2, "製造年月")) + vbCrLf)
                    End If
                    If Not row2.IsNull("施工年月") Then
                        sbMemo2.Append("施工年月:" & u.CheckTextEscape(u.ConvertNullToString(row2, "施工年月")) + vbCrLf)
                    End If
                    If Not row2.IsNull("協力業者名") Then
                        ' This name also comes from the subcontractor master, through the
                        ' appliance table's join on 施工業者.
                        sbMemo2.Append("施工業者:" & u.CheckTextEscape(u.ConvertNullToString(row2, "協力業者名")) + vbCrLf)
                    End If
                    If Not row2.IsNull("施工担当者") Then
                        sbMemo2.Append("施工担当者:" & u.CheckTextEscape(u.ConvertNullToString(row2, "施工担当者")) + vbCrLf)
                    End If
                    If Not row2.IsNull("施工業者連絡先") Then
                        sbMemo2.Append("施工業者連絡先:" & u.CheckTextEscape(u.ConvertNullToString(row2, "施工業者連絡先")) + vbCrLf)
                    End If
                    If Not row2.IsNull("取替年月日") Then
                        sbMemo2.Append("取替年月日:" & u.CheckTextEscape(u.ConvertNullToString(row2, "取替年月日")) + vbCrLf)
                    End If
                    If Not row2.IsNull("その他") Then
                        sbMemo2.Append("その他:" & u.CheckTextEscape(u.ConvertNullToString(row2, "その他")) + vbCrLf)
                    End If
                    ' The labels are fixed text and only the values pass through CheckTextEscape;
                    ' the finished memo is placed into the quotes as it stands.
                    sb.Append(",'" & sbMemo2.ToString & "'")
                    sb.Append(")")
                    sqlCn.ExecSql(sb.ToString)
                Next
            End If


            '案件の作成 ここから
            sb = New Text.StringBuilder

            'INSERT文の作成
            sb.Append("INSERT INTO TBL_BUSINESS ")
            sb.Append("(")
            sb.Append(" BUSINESS_CD")
            sb.Append(",CUSTOMER_CD")
            sb.Append(",HOUSE_CD")
            sb.Append(",RECEPTIONIST_DATE")
            sb.Append(",RECEPTIONIST_CD")
            sb.Append(",RECEPTIONIST_NAME")
            sb.Append(",RECEPTIONIST_GROUP_CD")
            sb.Append(",RECEPTIONIST_GROUP_NAME")
            sb.Append(",INQUIRY_DIV")
            sb.Append(",STATUS")
            sb.Append(",SALESMAN_CD")
            sb.Append(",SALESMAN_NAME")
            sb.Append(",SALESMAN_GROUP_CD")
            sb.Append(",SALESMAN_GROUP_NAME")
            sb.Append(",RANK")
            sb.Append(",MEMO")
            sb.Append(",INVESTIGATION_DATE")
            sb.Append(",INVESTIGATION_PERSON")
            sb.Append(",INVESTIGATION_MEMO")
            sb.Append(",DELIVERY_DATE")
            sb.Append(",DELIVERY_MEMO")
            sb.Append(",CONSTRUCTION_MEMO")
            sb.Append(") values (")
            sb.Append(" '" & businessCd & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "顧客コード")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "物件コード")) & "'")
            ' The old data has no reception record, so the reception date is empty, the codes are
            ' '0' and the names and inquiry type are the fixed 該当なし.
            sb.Append(",''")        '受付日
            sb.Append(",'0'")       '受付者コード
            sb.Append(",'該当なし'")    '受付者
            sb.Append(",'0'")       '受付者グループコード
            sb.Append(",'該当なし'")    '受付者グループ
            sb.Append(",'該当なし'")    '引合区分

            ' ステータス取得
            status = "1"
            ' Example: no valid dates gives status "1"; a valid 契約日 or 着工日 gives "2"; a valid 竣工日
            ' gives "3" even without the other two. Null values and values that IsDate rejects
            ' count as absent.
            If Not row.IsNull("契約日") Then
                ' completionDate holds the escaped 契約日 text, converted by ConvertNullToDate. It
                ' only decides the status; TBL_ORDER rereads the column below.
                completionDate = u.CheckTextEscape(u.ConvertNullToDate(row, "契約日"))
                If Not IsDate(completionDate) Then
                    completionDate = ""
                End If
            Else
                completionDate = ""
            End If

            If Not row.IsNull("着工日") Then
                constructionDate = u.CheckTextEscape(u.ConvertNullToDate(row, "着工日"))
                If Not IsDate(constructionDate) Then
                    constructionDate = ""
                End If
            Else
                constructionDate = ""
            End If

            ' Or evaluates both sides, and either one being non-empty is enough to raise the
            ' status to "2".
            If completionDate <> "" Or constructionDate <> "" Then
                status = "2"
            End If

            If Not row.IsNull("竣工日") Then
                ' reserveDate holds 竣工日. Besides raising the status to "3", it is reused as
                ' DELIVERY_DATE below.
                reserveDate = u.CheckTextEscape(u.ConvertNullToDate(row, "竣工日"))
                If Not IsDate(reserveDate) Then
                    reserveDate = ""
                End If
            Else
                reserveDate = ""
            End If
            If reserveDate <> "" Then
                status = "3"
            End If

            sb.Append(",'" & status & "'")       'ステータス
            ' Salesman, sales group and rank have no source on the construction row, so fixed
            ' placeholders are written. Note that the two name placeholders here differ in wording
            ' from the reception ones.
            sb.Append(",'0'")       '営業担当者C
            sb.Append(",'該当無し'")    '営業担当者名
            sb.Append(",'0'")       '営業グループC
            sb.Append(",'該当者なし'")    '営業グループ
            sb.Append(",'該当なし'")    '営業ランク
            sb.Append(",''")        'メモ
            sb.Append(",NULL")      '初回訪問日
            sb.Append(",''")        '初回訪問者
            sb.Append(",''")        '初回訪問者メモ

            ' A missing or invalid 竣工日 writes SQL NULL, not an empty string, into the delivery
            ' date.
            If reserveDate = "" Then            '納品予定日
                sb.Append(" ,NULL ")
            Else
                sb.Append(",'" & reserveDate & "'")
            End If
            sb.Append(",''")        '納品時メモ
            sb.Append(",''")        '工事時メモ
            sb.Append(")")
            sqlCn.ExecSql(sb.ToString)


            '受注時
            If status >= 2 Then
                'INSERT文の作成
                sb = New Text.StringBuilder
                ' Runs only for status "2" or "3"; the string status is compared with the number 2
                ' through VB conversion. The four dates below map 契約日 to ORDER_DATE, 着工日 to
                ' CONSTRUCTION_DATE, 竣工日 to EXPECTED_COMPLETION_DATE and 入金日 to
                ' EXPECTED_RECEIPT_DATE_1.
                sb.Append("INSERT INTO TBL_ORDER ")
                sb.Append("(")
                sb.Append(" BUSINESS_CD")
                sb.Append(",ORDER_DATE")
                sb.Append(",CONSTRUCTION_DATE")
                sb.Append(",EXPECTED_COMPLETION_DATE")
                sb.Append(",EXPECTED_RECEIPT_DATE_1")
                sb.Append(",RECEIPT_MONEY_1")
                sb.Append(",LAST_ORDER_MONEY")
                sb.Append(",COST")
                sb.Append(",GROSS_MARGIN_MONEY")
                sb.Append(",GROSS_MARGIN_RATE")
                sb.Append(",MEMO")
                sb.Append(") VALUES (")
                sb.Append(" '" & businessCd & "'")

                ' Unlike the status logic, this tests the raw column with IsDate before converting
                ' it. A null or non-date value writes NULL.
                If Not row.IsNull("契約日") Then
                    If IsDate(row("契約日")) Then
                        sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToDate(row, "契約日")) & "'")
                    Else
                        sb.Append(",NULL")
                    End If
                Else
                    sb.Append(",NULL")
                End If

                If Not row.IsNull("着工日") Then
                    If IsDate(row("着工日")) Then
                        sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToDate(row, "着工日")) & "'")
                    Else
                        sb.Append(",NULL")
                    End If
                Else
                    sb.Append(",NULL")
                End If

                If Not row.IsNull("竣工日") Then
                    If IsDate(row("竣工日")) Then
                        sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToDate(row, "竣工日")) & "'")
                    Else
                        sb.Append(",NULL")
                    End If
                Else
                    sb.Append(",NULL")
                End If

                If Not row.IsNull("入金日") Then
                    If IsDate(row("入金日")) Then
                        sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToDate(row, "入金日")) & "'")
                    Else
                        sb.Append(",NULL")
                    End If
                Else
                    sb.Append(",NULL")
                End If

                Dim SalesMoney As String ' 売上金額
                Dim ConstructionCost As String ' 工事原価
                Dim Grand As String ' 粗利
                Dim GrandRate As String ' 粗利率
                Dim tmpGrand As Integer ' 粗利計算用

                ' Example: 入金金額 120000 gives 120000. 入金金額 "0" with 契約金額 100000 gives 100000. A
                ' null 入金金額 gives "" even when 契約金額 is set, because the fallback is reached only
                ' through the "0" branch.
                If Not row.IsNull("入金金額") Then
                    If row("入金金額") <> "0" Then
                        SalesMoney = row("入金金額")
                    Else
                        If Not row.IsNull("契約金額") Then
                            SalesMoney = row("契約金額")
                        Else
                            SalesMoney = ""
                        End If
                    End If

                Else
                    SalesMoney = ""
                End If

                ' The same amount fills both RECEIPT_MONEY_1 and LAST_ORDER_MONEY.
                sb.Append(",'" & u.CheckTextEscape(SalesMoney) & "'")
                sb.Append(",'" & u.CheckTextEscape(SalesMoney) & "'")

                ConstructionCost = u.CheckTextEscape(u.ConvertNullToInt(row, "工事原価"))
                sb.Append(",'" & ConstructionCost & "'")
                ' This follows the same rule as the estimate margin. For example, sales 1000000
                ' and cost 600000 give Grand "400000", and 0.4 goes to ToRoundDown before being
                ' multiplied by 100. When sales do not exceed cost, Grand is '' and the rate '0';
                ' a non-numeric value on either side, including an empty SalesMoney, also writes
                ' '' and '0'.
                If IsNumeric(SalesMoney) And IsNumeric(ConstructionCost) Then
                    Grand = ""
                    GrandRate = "0"

                    If CDbl(SalesMoney) > CDbl(ConstructionCost) Then
                        tmpGrand = CInt(SalesMoney) - CInt(ConstructionCost)
                        Grand = tmpGrand.ToString
                        If SalesMoney = 0 Then
                            GrandRate = 0
                        Else
                            Dim tmpGrandRate As Double = u.ToRoundDown(Grand / SalesMoney, 1) * 100
                            GrandRate = tmpGrandRate.ToString
                        End If

                    End If

                    sb.Append(",'" & Grand & "'")
                    sb.Append(",'" & GrandRate & "'")
                Else
                    sb.Append(",''")
                    sb.Append(",'0'")
                End If
                'メモの作成 ここから
                Dim sbMemo As New Text.StringBuilder

                ' Old construction details without a target column are kept as CRLF-terminated
                ' lines in the order memo, and null columns are left out.
                If Not row.IsNull("契約書番号") Then
                    sbMemo.Append("契約書番号:" & u.CheckTextEscape(u.ConvertNullToString(row, "契約書番号")) + vbCrLf)
                End If
                If Not row.IsNull("担当者名") Then
                    ' 担当者名 comes from the person master joined on 工事担当者 in GetTableData.
                    sbMemo.Append("工事担当者:" & u.CheckTextEscape(u.ConvertNullToString(row, "担当者名")) + vbCrLf)
                End If

                If Not row.IsNull("工事形態") Then
                    sbMemo.Append("工事形態:" & u.CheckTextEscape(u.ConvertNullToString(row, "工事形態")) + vbCrLf)
                End If
                If Not row.IsNull("請け区分") Then
                    sbMemo.Append("請け区分:" & u.CheckTextEscape(u.ConvertNullToString(row, "請け区分")) + vbCrLf)
                End If
                sb.Append(",'" & sbMemo.ToString & "'")
                sb.Append(")")
                sqlCn.ExecSql(sb.ToString)
            End If
            '受注時 ここまで

        Next

    End Sub

    ''' <summary>
    ''' Returns through rowImage every image row whose three codes equal the given strings, which
    ''' callers pass already escaped. ds must contain T_顧客画像data; a missing table makes ds.Tables
    ''' return Nothing and the Select call fails.
    ''' </summary>
    Public Sub GetImage(ByRef ds As DataSet, ByRef rowImage() As DataRow, ByRef customerCd As String, ByRef houseCd As String, ByRef constructionCd As String)
        Dim wdtImage As DataTable = ds.Tables("T_顧客画像data")

        rowImage = wdtImage.Select("顧客コード='" + customerCd + "' and 物件コード='" + houseCd + "' and 工事コード='" + constructionCd + "'")

    End Sub

    ''' <summary>
    ''' Same matching as GetImage, against T_顧客器具data; each result row also carries the joined
    ''' subcontractor columns.
    ''' </summary>
    Public Sub GetAppliance(ByRef ds As DataSet, ByRef rowAppliance() As DataRow, ByRef customerCd As String, ByRef houseCd As String, ByRef constructionCd As String)
        Dim wdtAppliance As DataTable = ds.Tables("T_顧客器具data")

        rowAppliance = wdtAppliance.Select("顧客コード='" + customerCd + "' and 物件コード='" + houseCd + "' and 工事コード='" + constructionCd + "'")

    End Sub

    ''' <summary>
    ''' Same matching as GetImage, against T_顧客施工業者data; the rows include 協力業者名 from the join.
    ''' </summary>
    Public Sub GetSubcon(ByRef ds As DataSet, ByRef rowSubcon() As DataRow, ByRef customerCd As String, ByRef houseCd As String, ByRef constructionCd As String)
        Dim wdtSubcon As DataTable = ds.Tables("T_顧客施工業者data")

        rowSubcon = wdtSubcon.Select("顧客コード='" + customerCd + "' and 物件コード='" + houseCd + "' and 工事コード='" + constructionCd + "'")

    End Sub

    '物件の移行
    Public Sub MoveToNewDBHouse(ByRef sqlCn As BaseQuery, ByRef ds As DataSet, ByRef tableName As String)
        ' Writes one TBL_HOUSE row per old property, keeping the old customer and property codes
        ' as the keys. The zip code is reformatted, areas and parking default to '0', and the map
        ' number goes into MEMO.
        Dim u As New Util
        Dim sb As New Text.StringBuilder

        sb.Append("SET ANSI_DEFAULTS OFF")
        sqlCn.ExecSql(sb.ToString)

        For Each row As DataRow In ds.Tables(tableName).Rows
            If mWorker.CancellationPending Then
                mArgs.Cancel = True
                Throw New ApplicationException("キャンセルが押されました。")
            End If

            Dim zipCd As String

            sb = New Text.StringBuilder
            sb.Append("insert into TBL_HOUSE ")
            sb.Append("(")
            sb.Append(" CUSTOMER_CD")
            sb.Append(",HOUSE_CD")
            sb.Append(",HOUSE_NAME")
            sb.Append(",ZIP_CODE")
            sb.Append(",ADDRESS")
            sb.Append(",ADDRESS2")
            sb.Append(",PHONE")
            sb.Append(",FAX")
            sb.Append(",POSSESSION")
            sb.Append(",BUILDING_TYPE")
            sb.Append(",MAKER")
            sb.Append(",BUILDING_STRUCTURE")
            sb.Append(",LAYOUT")
            sb.Append(",BUILD_YEARS")
            sb.Append(",LAND_AREA")
            sb.Append(",LAND_UNIT")
            sb.Append(",BUILDING_AREA")
            sb.Append(",BUILDING_UNIT")
            sb.Append(",PARKING")
            sb.Append(",MEMO")
            sb.Append(") values (")
            ' 代入
            sb.Append(" '" & u.CheckTextEscape(u.ConvertNullToString(row, "顧客コード")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "物件コード")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "物件名")) & "'")
            ' 郵便番号
            zipCd = ""
            ' Only a non-null zip is reformatted: "1234567" becomes "123-4567", "123-4567" stays
            ' as it is because it already has a hyphen, and "12" is too short to change.
            If Not row.IsNull("〒番号") Then
                zipCd = row.Item("〒番号")
                If zipCd.IndexOf("-") < 0 Then
                    If zipCd.Length >= 3 Then
                        zipCd = zipCd.Insert(3, "-")
                    End If
                End If
            End If
            sb.Append(",'" & u.CheckTextEscape(zipCd) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "住所1")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "住所2")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "電話番号")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "FAX番号")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "所有形態")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "建築形態")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "ハウスメーカー")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "建築構造")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "間取り")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "築年度")) & "'")

            '土地面積
            If Not row.IsNull("土地面積") Then
                ' A null area writes '0' instead of whatever ConvertNullToInt would return.
                sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToInt(row, "土地面積")) & "'")
            Else
                sb.Append(",'0'")
            End If
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "土地単位")) & "'")

            '建築面積
            If Not row.IsNull("建築面積") Then
                sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToInt(row, "建築面積")) & "'")
            Else
                sb.Append(",'0'")
            End If
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "建築単位")) & "'")

            ' 駐車場
            If Not row.IsNull("駐車場") Then
                ' StrConv with vbNarrow turns full-width digits into ASCII, so "２" passes
                ' IsNumeric and is written as 2. Text such as "有" or a null value writes '0'.
                If IsNumeric(StrConv(row.Item("駐車場"), vbNarrow)) Then
                    sb.Append(",'" & u.CheckTextEscape(StrConv(u.ConvertNullToInt(row, "駐車場"), vbNarrow)) & "'")
                Else
                    sb.Append(",'0'")
                End If
            Else
                sb.Append(",'0'")
            End If
            ' 地図番号
            If ds.Tables(tableName).Columns.Contains("地図番号") Then
                ' Added only when the loaded table has the column. The label is written even when
                ' the value is null or empty, giving a MEMO of just "地図番号:".
                sb.Append(",'地図番号:" & u.CheckTextEscape(u.ConvertNullToString(row, "地図番号")) & "'")

            Else
                sb.Append(",''")
            End If
            sb.Append(")")

            sqlCn.ExecSql(sb.ToString)

        Next

    End Sub


    ' 顧客勤務データの移行
    Public Sub MoveToNewDBJob(ByRef sqlCn As BaseQuery, ByRef ds As DataSet, ByRef tableName As String)

        ' Updates TBL_JOB rather than inserting into it, so it depends on rows created earlier by
        ' MoveToNewDBMstCustomer with FAMILY_CD '0' and by MoveToNewDBFamily. An old row whose
        ' customer and family codes match no TBL_JOB row updates nothing and raises no error.
        ' MoveDataToNewSystemMst calls this twice for that reason.
        Dim u As New Util
        Dim sb As New Text.StringBuilder

        sb.Append("SET ANSI_DEFAULTS OFF")
        sqlCn.ExecSql(sb.ToString)

        For Each row As DataRow In ds.Tables(tableName).Rows
            If mWorker.CancellationPending Then
                mArgs.Cancel = True
                Throw New ApplicationException("キャンセルが押されました。")
            End If

            Dim zipCd As String

            sb = New Text.StringBuilder
            sb.Append("update TBL_JOB")
            sb.Append(" set ")

            sb.Append(" OCCUPATION = '" & u.CheckTextEscape(u.ConvertNullToString(row, "職業")) & "'")
            sb.Append(",COMPANY_NAME = '" & u.CheckTextEscape(u.ConvertNullToString(row, "勤務先")) & "'")
            sb.Append(",SECTION = '" & u.CheckTextEscape(u.ConvertNullToString(row, "部課名")) & "'")
            sb.Append(",POST = '" & u.CheckTextEscape(u.ConvertNullToString(row, "役職")) & "'")
            ' 郵便番号
            zipCd = u.ConvertNullToString(row, "〒番号")
            ' Same rule as the house zip code, but a null value goes through ConvertNullToString
            ' before the test.
            If zipCd.IndexOf("-") < 0 Then
                If zipCd.Length >= 3 Then
                    zipCd = zipCd.Insert(3, "-")
                End If
            End If
            sb.Append(",ZIP_CODE = '" & u.CheckTextEscape(zipCd) & "'")

            sb.Append(",ADDRESS1 = '" & u.CheckTextEscape(u.ConvertNullToString(row, "住所1")) & "'")
            sb.Append(",ADDRESS2 = '" & u.CheckTextEscape(u.ConvertNullToString(row, "住所2")) & "'")
            sb.Append(",PHONE = '" & u.CheckTextEscape(u.ConvertNullToString(row, "電話番号")) & "'")
            sb.Append(",DIRECT_TEL = '" & u.CheckTextEscape(u.ConvertNullToString(row, "直通電話")) & "'")
            sb.Append(",FAX = '" & u.CheckTextEscape(u.ConvertNullToString(row, "FAX番号")) & "'")
            sb.Append(",MAIL = '" & u.CheckTextEscape(u.ConvertNullToString(row, "メールアドレス")) & "'")
            sb.Append(",MEMO = '" & u.CheckTextEscape(u.ConvertNullToString(row, "勤務先メモ")) & "'")

            sb.Append(" where ")
            ' The where clause pairs the customer and family codes, matching the two key columns
            ' written by the earlier TBL_JOB inserts.
            sb.Append(" CUSTOMER_CD = '" & u.CheckTextEscape(u.ConvertNullToString(row, "顧客コード")) & "'")
            sb.Append(" and ")
            sb.Append(" FAMILY_CD = '" & u.CheckTextEscape(u.ConvertNullToString(row, "家族コード")) & "'")

            sqlCn.ExecSql(sb.ToString)

        Next
    End Sub


    ' 紹介者の移行
    Public Sub MoveToNewDBIntroducer(ByRef sqlCn As BaseQuery, ByRef ds As DataSet, ByRef tableName As String)
        ' Each old referral row becomes a new TBL_INTRODUCER record plus a TBL_REL_INTRODUCER link
        ' to the referred customer. A new code is drawn per row, so a person who appears on
        ' several rows becomes several introducer records.
        Dim u As New Util
        Dim sb As Text.StringBuilder
        Dim obberex As New ObberexDBAccess

        sb = New Text.StringBuilder
        sb.Append("SET ANSI_DEFAULTS OFF")
        sqlCn.ExecSql(sb.ToString)


        For Each row As DataRow In ds.Tables(tableName).Rows
            If mWorker.CancellationPending Then
                mArgs.Cancel = True
                Throw New ApplicationException("キャンセルが押されました。")
            End If

            ' Drawn before the two inserts and shared by both, so each link row points at the
            ' introducer written just before it.
            Dim introducerCd As String = obberex.GetMaxCodeIntroducer(sqlCn)
            Dim zipCd As String


            '紹介者マスタを登録する   -- 変数：introducerCd
            sb = New Text.StringBuilder
            sb.Append("insert into TBL_INTRODUCER ")
            sb.Append("(")
            sb.Append(" INTRODUCER_CD")
            sb.Append(",INTRODUCER_CUSTOMER_CD")
            sb.Append(",NAME")
            sb.Append(",NAME_KANA")
            sb.Append(",ZIP_CODE")
            sb.Append(",ADDRESS1")
            sb.Append(",ADDRESS2")
            sb.Append(",PHONE")
            sb.Append(",MOBILE")
            sb.Append(",FAX")
            sb.Append(",MEMO")
            sb.Append(",JOB_OCCUPATION")
            sb.Append(",JOB_COMPANY_NAME")
            sb.Append(",JOB_SECTION")
            sb.Append(",JOB_POST")
            sb.Append(",JOB_ZIP_CODE")
            sb.Append(",JOB_ADDRESS1")
            sb.Append(",JOB_ADDRESS2")
            sb.Append(",JOB_PHONE")
            sb.Append(",JOB_DIRECT_TEL")
            sb.Append(",JOB_FAX")
            sb.Append(",JOB_MAIL")
            sb.Append(",JOB_MEMO")
            sb.Append(") values (")
            ' 代入
            sb.Append(" '" & introducerCd & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "紹介者顧客コード")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "氏名")) & "'")
            ' StrConv with vbWide turns half-width katakana into full width, so "ｶﾅ" is stored as
            ' "カナ". The same conversion is used for the customer, family and subcontractor kana
            ' names.
            sb.Append(",'" & StrConv(u.CheckTextEscape(u.ConvertNullToString(row, "カナ名")), vbWide) & "'")
            ' 郵便番号
            zipCd = u.ConvertNullToString(row, "〒番号")
            If zipCd.IndexOf("-") < 0 Then
                If zipCd.Length >= 3 Then
                    zipCd = zipCd.Insert(3, "-")
                End If
            End If
            sb.Append(",'" & u.CheckTextEscape(zipCd) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "住所1")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "住所2")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "電話番号")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "携帯番号")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "FAX番号")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "備考")) & "'")
            '勤務先情報
            sb.Append(",''")
            sb.Append(",''")
            sb.Append(",''")
            sb.Append(",''")
            sb.Append(",''")
            sb.Append(",''")
            sb.Append(",''")
            sb.Append(",''")
            sb.Append(",''")
            sb.Append(",''")
            sb.Append(",''")
            sb.Append(",''")
            sb.Append(")")
            sqlCn.ExecSql(sb.ToString)

            sb = New Text.StringBuilder
            ' The link uses the old 顧客コード of the referred customer. 紹介者顧客コード went into the
            ' introducer record above.
            sb.Append("insert into TBL_REL_INTRODUCER ")
            sb.Append("(")
            sb.Append(" CUSTOMER_CD")
            sb.Append(",INTRODUCER_CD")
            sb.Append(") values (")
            ' 代入
            sb.Append(" '" & u.CheckTextEscape(u.ConvertNullToString(row, "顧客コード")) & "'")
            sb.Append(",'" & introducerCd & "'")
            sb.Append(")")
            sqlCn.ExecSql(sb.ToString)

        Next
    End Sub



    ' 品番マスタ
    Public Sub MoveToNewDBMstProduct(ByRef sqlCn As BaseQuery, ByRef ds As DataSet, ByRef tableName As String)
        ' Writes one TBL_MST_PRODUCT row per old product-number row. Explanation, size, price and
        ' area have no source and are left empty.
        Dim u As New Util
        Dim sb As New Text.StringBuilder

        sb.Append("SET ANSI_DEFAULTS OFF")
        sqlCn.ExecSql(sb.ToString)

        For Each row As DataRow In ds.Tables(tableName).Rows
            If mWorker.CancellationPending Then
                mArgs.Cancel = True
                Throw New ApplicationException("キャンセルが押されました。")
            End If

            sb = New Text.StringBuilder
            sb.Append("insert into TBL_MST_PRODUCT ")
            sb.Append("(")
            sb.Append(" MAKER_NAME")
            sb.Append(",PRODUCT_NAME")
            sb.Append(",PRODUCT_NUMBER")
            sb.Append(",EXPLANATION")
            sb.Append(",SIZE")
            sb.Append(",PRICE")
            sb.Append(",AREA")
            sb.Append(") values (")
            ' 代入
            sb.Append(" '" & u.CheckTextEscape(u.ConvertNullToString(row, "メーカー")) & "'")
            ' PRODUCT_NAME is a fixed prefix plus the old ID, so ID 15 becomes 旧システム商品データ15 and
            ' each migrated product gets a distinct name.
            sb.Append(",'" & "旧システム商品データ" & u.CheckTextEscape(u.ConvertNullToString(row, "ID")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "品番")) & "'")
            sb.Append(",''")
            sb.Append(",''")
            sb.Append(",''")
            sb.Append(",''")
            sb.Append(")")
            sqlCn.ExecSql(sb.ToString)
        Next

    End Sub


    ' 顧客家族
    ' 顧客勤務
    Public Sub MoveToNewDBFamily(ByRef sqlCn As BaseQuery, ByRef ds As DataSet, ByRef tableName As String)

        ' For each old family row, writes a TBL_CUSTOMER_FAMILY row and an empty TBL_JOB row with
        ' the same customer and family codes. The second MoveToNewDBJob pass fills that job row.
        Dim u As New Util
        Dim sb As New Text.StringBuilder

        sb.Append("SET ANSI_DEFAULTS OFF")
        sqlCn.ExecSql(sb.ToString)

        For Each row As DataRow In ds.Tables(tableName).Rows
            If mWorker.CancellationPending Then
                mArgs.Cancel = True
                Throw New ApplicationException("キャンセルが押されました。")
            End If

            sb = New Text.StringBuilder
            sb.Append("INSERT INTO TBL_CUSTOMER_FAMILY ")
            sb.Append("(")
            sb.Append(" CUSTOMER_CD")
            sb.Append(",FAMILY_CD")
            sb.Append(",NAME")
            sb.Append(",NAME_KANA")
            sb.Append(",RELATION")
            sb.Append(",BIRTHDAY")
            sb.Append(",GENERATION")
            sb.Append(",INPUT_DATE")
            sb.Append(",SEX")
            sb.Append(",LIVING_DIV")
            sb.Append(",MEMO")
            sb.Append(") values (")
            ' 代入
            sb.Append(" '" & u.CheckTextEscape(u.ConvertNullToString(row, "顧客コード")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "家族コード")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "氏名")) & "'")
            ' The family table's kana column is read under its half-width name ｶﾅ名, unlike the カナ名
            ' used for customers.
            sb.Append(",'" & StrConv(u.CheckTextEscape(u.ConvertNullToString(row, "ｶﾅ名")), vbWide) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "続柄")) & "'")

            '生年月日には、日付でない値も入っているので、
            '日付ならセットする
            Dim birthday As String
            ' ConvertNullToDate is called a second time for the value actually written; the first
            ' call only feeds the IsDate test. Text that is not a date writes NULL.
            birthday = u.CheckTextEscape(u.ConvertNullToDate(row, "生年月日"))
            If IsDate(birthday) Then
                sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToDate(row, "生年月日")) & "'")
            Else
                sb.Append(",NULL")
            End If

            ' A null or non-numeric 年代 writes '0'; a numeric one goes through u.CheckGeneration.
            If Not row.IsNull("年代") Then
                If Not IsNumeric(row("年代")) Then
                    sb.Append(",'0'")
                Else
                    sb.Append(",'" & u.CheckGeneration(row("年代")) & "'")
                End If
            Else
                sb.Append(",'0'")
            End If

            sb.Append(",NULL") '記入日
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "性別")) & "'")
            ' 同居区分, 窓口区分 and 転居見込区分 are read with CBool and must be non-null on every family row,
            ' since CBool of a DBNull throws and rolls everything back.
            If CBool(row("同居区分")) Then
                sb.Append(",'1'")
            Else
                sb.Append(",'0'")
            End If
            ' The memo always starts with the two flag lines, for example "窓口区分：あり" and
            ' "転居見込区分：なし", each followed by CRLF. A death date is appended last, without a
            ' trailing CRLF.
            Dim sMemo As New Text.StringBuilder
            If CBool(row("窓口区分")) Then
                sMemo.Append("窓口区分：あり" + vbCrLf)
            Else
                sMemo.Append("窓口区分：なし" + vbCrLf)
            End If

            If CBool(row("転居見込区分")) Then
                sMemo.Append("転居見込区分：あり" + vbCrLf)
            Else
                sMemo.Append("転居見込区分：なし" + vbCrLf)
            End If

            If Not row.IsNull("死亡年月日") Then
                sMemo.Append("死亡年月日：" & u.CheckTextEscape(u.ConvertNullToDate(row, "死亡年月日")))
            End If
            sb.Append(",'" & sMemo.ToString & "'")

            sb.Append(")")
            sqlCn.ExecSql(sb.ToString)

            ' Every job field is empty here. The row exists so that the later UPDATE in
            ' MoveToNewDBJob has a matching customer and family pair.
            sb = New Text.StringBuilder
            sb.Append("insert into TBL_JOB ")
            sb.Append("(")
            sb.Append(" CUSTOMER_CD")
            sb.Append(",FAMILY_CD")
            sb.Append(",OCCUPATION")
            sb.Append(",COMPANY_NAME")
            sb.Append(",SECTION")
            sb.Append(",POST")
            sb.Append(",ZIP_CODE")
            sb.Append(",ADDRESS1")
            sb.Append(",ADDRESS2")
            sb.Append(",PHONE")
            sb.Append(",DIRECT_TEL")
            sb.Append(",FAX")
            sb.Append(",MAIL")
            sb.Append(",MEMO")
            sb.Append(") values (")
            ' 代入
            sb.Append(" '" & u.CheckTextEscape(u.ConvertNullToString(row, "顧客コード")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "家族コード")) & "'")
            sb.Append(",''") '職業
            sb.Append(",''") '勤務先
            sb.Append(",''") '部課名
            sb.Append(",''") '役職
            sb.Append(",''") '郵便番号
            sb.Append(",''") '住所1
            sb.Append(",''") '住所2
            sb.Append(",''") '電話番号
            sb.Append(",''") '直通電話
            sb.Append(",''") 'FAX番号
            sb.Append(",''") 'メールアドレス
            sb.Append(",''") '勤務先メモ
            sb.Append(")")
            sqlCn.ExecSql(sb.ToString)
        Next
    End Sub

    '顧客履歴
    Public Sub MoveToNewDBHistory(ByRef sqlCn As BaseQuery, ByRef ds As DataSet, ByRef tableName As String)

        ' Copies each old history row into TBL_CUSTOMER_HISTORY, keeping its history code and
        ' taking the salesman name from the customer joined in GetTableData.
        Dim u As New Util
        Dim sb As New Text.StringBuilder

        sb.Append("SET ANSI_DEFAULTS OFF")
        sqlCn.ExecSql(sb.ToString)

        For Each row As DataRow In ds.Tables(tableName).Rows
            If mWorker.CancellationPending Then
                mArgs.Cancel = True
                Throw New ApplicationException("キャンセルが押されました。")
            End If

            sb = New Text.StringBuilder
            sb.Append("INSERT INTO TBL_CUSTOMER_HISTORY ")
            sb.Append("(")
            sb.Append(" CUSTOMER_CD")
            sb.Append(",HISTORY_CD")
            sb.Append(",BUSINESS_DATE")
            sb.Append(",BUSINESS_KIND")
            sb.Append(",SUBJECT")
            sb.Append(",SALESMAN")
            sb.Append(",MEMO")
            sb.Append(") values (")

            ' The alias-qualified name picks the history table's own customer code out of the
            ' join, where C also has a 顧客コード column.
            sb.Append(" '" & u.CheckTextEscape(u.ConvertNullToString(row, "H.顧客コード")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "履歴コード")) & "'")
            ' 日付は新システムでNOT NULL制約がないので、日付でない値はセットしない
            If Not row.IsNull("営業年月日") Then
                ' A null or non-date value writes NULL. A date is written in whatever string form
                ' ConvertNullToString gives it, not through ConvertNullToDate.
                If IsDate(row("営業年月日")) Then
                    sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "営業年月日")) & "'")
                Else
                    sb.Append(" ,NULL ")
                End If
            Else
                sb.Append(" ,NULL ")
            End If

            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "営業種別")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "題目")) & "'")
            ' 担当者名 here is the customer's salesman, from the second join on C.営業担当, not a person
            ' recorded on the history row itself.
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "担当者名")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "備考")) & "'")
            sb.Append(")")
            sqlCn.ExecSql(sb.ToString)
        Next
    End Sub

    ' 会社マスタ
    Public Sub MoveToNewDBMstCompany(ByRef sqlCn As BaseQuery, ByRef ds As DataSet, ByRef tableName As String)

        ' Writes one TBL_MST_COMPANY row per old company row. Only the logo's bare file name goes
        ' into the database; the logo file is copied into a MyCompany folder under the current
        ' directory when the source still exists.
        Dim u As New Util
        Dim sb As New Text.StringBuilder


        sb.Append("SET ANSI_DEFAULTS OFF")
        sqlCn.ExecSql(sb.ToString)


        Dim zipCd As String
        Dim logoPathOri As String
        Dim logoName As String
        Dim logoFileName As String
        Dim logoFolderPath As String
        Dim logoFilePath As String

        For Each row As DataRow In ds.Tables(tableName).Rows
            If mWorker.CancellationPending Then
                mArgs.Cancel = True
                Throw New ApplicationException("キャンセルが押されました。")
            End If

            sb = New Text.StringBuilder
            sb.Append("insert into TBL_MST_COMPANY ")
            sb.Append("(")
            sb.Append(" COMPANY_NAME")
            sb.Append(",ZIP_CODE")
            sb.Append(",ADDRESS1")
            sb.Append(",ADDRESS2")
            sb.Append(",PHONE")
            sb.Append(",FAX")
            sb.Append(",MAIL")
            sb.Append(",ROGO_FILE_NAME")
            sb.Append(",TOLL_FREE")
            sb.Append(",REMODEL_CLUB_NO")
            sb.Append(") values (")
            ' 代入
            sb.Append(" '" & u.CheckTextEscape(u.ConvertNullToString(row, "会社名")) & "'")
            ' 郵便番号
            zipCd = u.ConvertNullToString(row, "〒")
            ' Same zip rule as the other tables, but the company table's column is named 〒.
            If zipCd.IndexOf("-") < 0 Then
                If zipCd.Length >= 3 Then
                    zipCd = zipCd.Insert(3, "-")
                End If
            End If
            sb.Append(",'" & u.CheckTextEscape(zipCd) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "住所1")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "住所2")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "TEL")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "FAX")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "E-mail")) & "'")
            ' GetFileName keeps only the last path part, so C:\logo\mark.bmp is stored as
            ' mark.bmp.
            logoName = u.ConvertNullToString(row, "logo")
            If logoName <> "" Then
                logoName = IO.Path.GetFileName(logoName)
            End If
            sb.Append(",'" & u.CheckTextEscape(logoName) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "Free Dial")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "リモデルクラブ")) & "'")
            sb.Append(")")
            sqlCn.ExecSql(sb.ToString)

            ' ロゴファイルの格納場所（フォルダ）の定義
            ' カレントディレクトリを取得する
            logoPathOri = u.ConvertNullToString(row, "logo")
            ' The logo path is read again in full for the copy, because logoName above was cut
            ' down to the file name. An empty path skips all file work.
            If logoPathOri <> "" Then
                logoFileName = IO.Path.GetFileName(logoPathOri)
                ' The folder is created even when the source file is missing. As with the images,
                ' an existing target is deleted first because File.Copy without overwrite throws
                ' when the target exists.
                Dim currentDir As String = System.IO.Directory.GetCurrentDirectory()
                ' ドキュメントファイル格納先のパスを取得する
                logoFolderPath = System.IO.Path.Combine(currentDir, "SybeRio\MyCompany")
                ' フォルダが存在するか調べ、なければ作る
                If Not System.IO.Directory.Exists(logoFolderPath) Then
                    System.IO.Directory.CreateDirectory(logoFolderPath)
                End If
                ' 画像ファイルコピー元のファイルが存在するか確認し、あれば以下の処理を実行する
                If System.IO.File.Exists(logoPathOri) Then
                    ' 画像ファイルコピー先のフルパスを作る
                    logoFilePath = System.IO.Path.Combine(logoFolderPath, logoFileName)
                    ' コピー先に同じ名前のファイルが存在する場合、削除してから移行する
                    If System.IO.File.Exists(logoFilePath) Then
                        ' ファイルが存在する場合
                        System.IO.File.Delete(logoFilePath)
                    End If
                    ' オリジナルのロゴファイルをコピー先にコピー
                    System.IO.File.Copy(logoPathOri, logoFilePath)
                End If
            End If
        Next
    End Sub

    ' 協力業者マスタ
    Public Sub MoveToNewDBMstSubcontractor(ByRef sqlCn As BaseQuery, ByRef ds As DataSet, ByRef tableName As String)

        ' Copies each old subcontractor row into TBL_MST_SUBCONTRACTOR, keeping the old code,
        ' widening the kana name and hyphenating the zip.
        Dim u As New Util
        Dim sb As New Text.StringBuilder

        sb.Append("SET ANSI_DEFAULTS OFF")
        sqlCn.ExecSql(sb.ToString)


        Dim zipCd As String

        For Each row As DataRow In ds.Tables(tableName).Rows
            If mWorker.CancellationPending Then
                mArgs.Cancel = True
                Throw New ApplicationException("キャンセルが押されました。")
            End If

            sb = New Text.StringBuilder
            sb.Append("insert into TBL_MST_SUBCONTRACTOR ")
            sb.Append("(")
            sb.Append(" SUBCONTRACTOR_CD")
            sb.Append(",NAME")
            sb.Append(",NAME_KANA")
            sb.Append(",ZIP_CODE")
            sb.Append(",ADDRESS1")
            sb.Append(",ADDRESS2")
            sb.Append(",PHONE")
            sb.Append(",FAX")
            sb.Append(",MOBILE")
            sb.Append(",MAIL")
            sb.Append(") values (")
            ' 代入
            sb.Append(" '" & u.CheckTextEscape(u.ConvertNullToString(row, "協力業者コード")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "協力業者名")) & "'")
            sb.Append(",'" & StrConv(u.CheckTextEscape(u.ConvertNullToString(row, "カナ名")), vbWide) & "'")
            ' 郵便番号
            zipCd = u.ConvertNullToString(row, "〒番号")
            If zipCd.IndexOf("-") < 0 Then
                If zipCd.Length >= 3 Then
                    zipCd = zipCd.Insert(3, "-")
                End If
            End If
            sb.Append(",'" & u.CheckTextEscape(zipCd) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "住所1")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "住所2")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "電話番号")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "FAX番号")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "携帯電話番号")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "メールアドレス")) & "'")
            sb.Append(")")
            sqlCn.ExecSql(sb.ToString)
        Next
    End Sub

    ' 担当者マスタ
    Public Sub MoveToNewDBMstPerson(ByRef sqlCn As BaseQuery, ByRef ds As DataSet, ByRef tableName As String)

        ' Makes sure a group named 営業グループ exists, then inserts every old person under it with the
        ' old person code. checkPersonAndGroupExist later finds these persons by name and group
        ' name when customers are migrated.
        Dim u As New Util
        Dim groupCd As Integer

        ' 営業グループなるグループを準備する
        Dim wds As New DataSet
        Dim sb As New Text.StringBuilder
        sb.Append("SET ANSI_DEFAULTS OFF")
        sqlCn.ExecSql(sb.ToString)

        ' Sorting in descending order puts the highest GROUP_CD in the first row, which the
        ' new-code branch below relies on.
        Dim selStr As String = " SELECT GROUP_CD, GROUP_NAME FROM TBL_MST_GROUP ORDER BY GROUP_CD DESC "
        sqlCn.SelectSql(selStr, wds)
        If wds.Tables(0).Rows.Count > 0 Then
            ' An existing group with this name is reused, so running against a database that
            ' already has it adds no duplicate.
            Dim aRow() As DataRow = wds.Tables(0).Select("GROUP_NAME = '営業グループ'")
            If aRow.Length > 0 Then
                groupCd = aRow(0)("GROUP_CD")
            Else
                ' Example: existing codes 1, 2 and 5 give 6, because row 0 holds 5 after the
                ' descending sort.
                groupCd = CInt(wds.Tables(0).Rows(0)("GROUP_CD")) + 1
                selStr = " INSERT INTO TBL_MST_GROUP (GROUP_CD, GROUP_NAME) VALUES ('" & groupCd & "','営業グループ') "
                sqlCn.ExecSql(selStr)

            End If

        Else
            ' No groups at all gives the sales group code 1.
            groupCd = 1
            selStr = " INSERT INTO TBL_MST_GROUP (GROUP_CD, GROUP_NAME) VALUES ('" & groupCd & "','営業グループ') "
            sqlCn.ExecSql(selStr)

        End If


        For Each row As DataRow In ds.Tables(tableName).Rows
            If mWorker.CancellationPending Then
                mArgs.Cancel = True
                Throw New ApplicationException("キャンセルが押されました。")
            End If

            ' RETIREMENT_FLG is written as '0' for every migrated person, and the old
            ' diagnostician registration number goes to REGIST_NO.
            sb = New Text.StringBuilder
            sb.Append("INSERT INTO TBL_MST_PERSON ")
            sb.Append("(")
            sb.Append(" PERSON_CD")
            sb.Append(",NAME")
            sb.Append(",GROUP_CD")
            sb.Append(",GROUP_NAME")
            sb.Append(",REGIST_NO")
            sb.Append(",RETIREMENT_FLG")
            sb.Append(") values (")
            ' 代入
            sb.Append(" '" & u.CheckTextEscape(u.ConvertNullToString(row, "担当者コード")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "担当者名")) & "'")
            sb.Append(",'" & groupCd & "'")
            sb.Append(",'営業グループ'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "診断士登録No")) & "'")
            sb.Append(",'0'")
            sb.Append(")")
            sqlCn.ExecSql(sb.ToString)
        Next
    End Sub

    '以下、「名称マスタ」テーブル
    Public Sub MoveToNewDBMstName(ByRef sqlCn As BaseQuery, ByRef ds As DataSet, ByRef tableName As String)
        ' Replaces the contents of TBL_NAME with the old name master, renaming some categories and
        ' numbering SEQ per category through the GetMax helpers. The renames are made on the
        ' DataSet rows themselves, so the caller's ds holds the new values afterwards.
        Dim u As New Util
        Dim sb As New Text.StringBuilder

        sb.Append("SET ANSI_DEFAULTS OFF")
        sqlCn.ExecSql(sb.ToString)

        ' This extra check runs before the DELETE, so a cancel that is already pending stops the
        ' run before the table is emptied.
        If mWorker.CancellationPending Then
            mArgs.Cancel = True
            Throw New ApplicationException("キャンセルが押されました。")
        End If

        '初期化
        sb = New Text.StringBuilder
        ' Removes every existing name row so that SEQ numbering below starts from the migrated
        ' data only. It is undone by the rollback if anything later fails.
        sb.Append("DELETE FROM TBL_NAME")
        sqlCn.ExecSql(sb.ToString)

        For Each row As DataRow In ds.Tables(tableName).Rows
            If mWorker.CancellationPending Then
                mArgs.Cancel = True
                Throw New ApplicationException("キャンセルが押されました。")
            End If

            Dim seq As String

            ' Rows in the 家族形態 category fall into this empty branch and are not inserted. Rows in
            ' 請区分 are skipped through Continue For; both categories are dropped.
            If u.ConvertNullToString(row, "区分") = "家族形態" Then
                '何もしない
            Else
                If u.ConvertNullToString(row, "区分") = "請区分" Then
                    Continue For
                End If

                If u.ConvertNullToString(row, "区分") = "情報入手経路" Then
                    ' Example: a row with 区分 情報入手経路 is stored with DIV 引合区分, and its SEQ is the
                    ' next number within its own 名称区分.
                    row("区分") = "引合区分"
                    ' 連番の取得
                    seq = GetMaxSeq(sqlCn, row("名称区分"))
                ElseIf u.ConvertNullToString(row, "区分") = "家族種別" Then
                    row("区分") = "続柄"
                    ' 連番の取得
                    seq = GetMaxSeq(sqlCn, row("名称区分"))
                ElseIf u.ConvertNullToString(row, "区分") = "一般診断" Then
                    ' General diagnosis rows move into the SMD name category, and water diagnosis
                    ' rows keep their own 名称区分. Both become DIV 診断 and are numbered by
                    ' GetMaxSMDSeq, starting at 11.
                    row("区分") = "診断"
                    row("名称区分") = "SMD"
                    ' 連番の取得
                    seq = GetMaxSMDSeq(sqlCn, row("名称区分"))
                ElseIf u.ConvertNullToString(row, "区分") = "水廻診断" Then
                    row("区分") = "診断"
                    ' 連番の取得
                    seq = GetMaxSMDSeq(sqlCn, row("名称区分"))
                ElseIf u.ConvertNullToString(row, "名称区分") = "SIS" Then
                    row("名称区分") = "SMS"
                    ' 連番の取得
                    seq = GetMaxSMSSeq(sqlCn, row("名称区分"), row("区分"))
                ElseIf u.ConvertNullToString(row, "名称区分") = "SMS" Then
                    ' 連番の取得
                    seq = GetMaxSMSSeq(sqlCn, row("名称区分"), row("区分"))
                Else
                    ' 連番の取得
                    seq = GetMaxSeq(sqlCn, row("名称区分"))
                End If

                sb = New Text.StringBuilder
                sb.Append("insert into TBL_NAME ")
                sb.Append("(")
                sb.Append(" NAME_DIV")
                sb.Append(",SEQ")
                sb.Append(",DIV")
                sb.Append(",NAME")
                sb.Append(") values (")
                ' 代入
                sb.Append(" '" & u.CheckTextEscape(u.ConvertNullToString(row, "名称区分")) & "'")
                ' seq is already a number-shaped string produced by the GetMax helpers and is
                ' written without escaping.
                sb.Append(",'" & seq & "'")
                sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "区分")) & "'")
                sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "名称")) & "'")
                sb.Append(")")
                sqlCn.ExecSql(sb.ToString)
            End If

        Next
    End Sub
#End Region

    ''' <summary>
    ''' Copies each old diagnosis row into TBL_DIAGNOSIS with a fresh sequence number. The water or
    ''' general flag becomes the first line of CONTENTS, and the diagnostician's name comes from the
    ''' joined person master.
    ''' </summary>
    Public Sub MoveToNewDBDiagnosis(ByRef sqlCn As BaseQuery, ByRef ds As DataSet, ByRef tableName As String)
        Dim obberex As New ObberexDBAccess()
        Dim u As New Util()

        Dim sequence As String

        Dim sb As New Text.StringBuilder

        sb.Append("SET ANSI_DEFAULTS OFF")
        sqlCn.ExecSql(sb.ToString)

        For Each row As DataRow In ds.Tables(tableName).Rows
            If mWorker.CancellationPending Then
                mArgs.Cancel = True
                Throw New ApplicationException("キャンセルが押されました。")
            End If

            ' Called without any key, once per row and before that row's insert.
            sequence = obberex.GetMaxSeqNumDiagnosis(sqlCn)

            '診断
            sb = New Text.StringBuilder
            sb.Append("INSERT INTO TBL_DIAGNOSIS ")
            sb.Append("(")
            sb.Append(" CUSTOMER_CD")
            sb.Append(",HOUSE_CD")
            sb.Append(",SEQUENCE_NUM")
            sb.Append(",DIAGNOSIS_DATE")
            sb.Append(",TOP_CLASS")
            sb.Append(",BOTTOM_CLASS")
            sb.Append(",CONTENTS")
            sb.Append(",DIAGNOSIS_PERSON")
            sb.Append(") values (")
            sb.Append(" '" & u.CheckTextEscape(u.ConvertNullToString(row, "顧客コード")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "物件コード")) & "'")
            sb.Append(",'" & sequence & "'")

            ' Only an empty value becomes NULL. Any other text is written as it is, without the
            ' IsDate test that other methods apply.
            If u.CheckTextEscape(u.ConvertNullToString(row, "診断日")) = "" Then
                sb.Append(" ,NULL ")
            Else
                sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "診断日")) & "'")
            End If
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "大分類")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "小分類")) & "'")
            Dim sbContents As New Text.StringBuilder
            ' 0 and 1 each add a labelled line before the old content. Any other value adds no
            ' line, so CONTENTS is then just 内容.
            If row("水廻区分") = 0 Then
                sbContents.Append("水廻区分:水廻り（トイレ、バス、キッチン等）" + vbCrLf)
            ElseIf row("水廻区分") = 1 Then
                sbContents.Append("水廻区分:一般（外壁、屋根、ｴｸｽﾃﾘｱ等）" + vbCrLf)
            End If
            sbContents.Append(u.CheckTextEscape(u.ConvertNullToString(row, "内容")))

            sb.Append(",'" & sbContents.ToString & "'")

            ' 担当者名 is the joined name for 診断担当者 and is null when the code matched no person.
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "担当者名")) & "'")
            sb.Append(")")
            sqlCn.ExecSql(sb.ToString)

        Next


    End Sub

    ' 顧客マスタ
    Public Sub MoveToNewDBMstCustomer(ByRef sqlCn As BaseQuery, ByRef ds As DataSet, ByRef tableName As String)

        ' For each old customer, resolves or creates the salesman and group, inserts TBL_CUSTOMER,
        ' inserts an empty TBL_JOB row for family code 0, and adds one pet row when any pet flag
        ' is set. Old fields without a column are folded into a single MEMO string.
        Dim obberex As New ObberexDBAccess
        Dim u As New Util

        Dim sb As New Text.StringBuilder
        Dim zipCd As String

        sb.Append("SET ANSI_DEFAULTS OFF")
        sqlCn.ExecSql(sb.ToString)


        For Each row As DataRow In ds.Tables(tableName).Rows
            If mWorker.CancellationPending Then
                mArgs.Cancel = True
                Throw New ApplicationException("キャンセルが押されました。")
            End If

            Dim group_cd As String = ""
            Dim person_cd As String = ""

            ' 担当者名 is the old salesman's name from the join on 営業担当. An empty name skips the
            ' lookup and the four salesman columns.
            Dim person_name As String = u.CheckTextEscape(u.ConvertNullToString(row, "担当者名"))
            Dim group_name As String = "営業グループ"

            If person_name <> "" Then
                ' The arguments are passed in the order group_cd, person_cd, into the parameters
                ' named person_cd, group_cd. After the call, group_cd therefore holds the person
                ' code and person_cd the group code, and the VALUES list below places them to
                ' match.
                checkPersonAndGroupExist(sqlCn, person_name, group_name, group_cd, person_cd)
            End If

            'INSERT文の作成
            sb = New Text.StringBuilder
            sb.Append("INSERT INTO TBL_CUSTOMER ")
            sb.Append("(")

            sb.Append(" CUSTOMER_CD")
            sb.Append(",RECOGNITION_NUMBER")
            sb.Append(",NAME")
            sb.Append(",NAME_KANA")
            sb.Append(",SEX")
            sb.Append(",BIRTHDAY")
            sb.Append(",ZIP_CODE")
            sb.Append(",ADDRESS1")
            sb.Append(",ADDRESS2")
            sb.Append(",PHONE")
            sb.Append(",FAX")
            sb.Append(",MOBILE")
            sb.Append(",MAIL")
            sb.Append(",CORPORATION_KIND")
            sb.Append(",MEMO")
            sb.Append(",RANK")
            sb.Append(",ATTRIBUTE")
            ' The salesman columns are listed only when a name exists, so the same condition must
            ' guard their values further down or the column and value counts diverge.
            If person_name <> "" Then
                sb.Append(",SALESMAN_CD")
                sb.Append(",SALESMAN_NAME")
                sb.Append(",SALESMAN_GROUP_CD")
                sb.Append(",SALESMAN_GROUP_NAME")
            End If
            sb.Append(") values (")
            ' 代入
            sb.Append(" '" & u.CheckTextEscape(u.ConvertNullToString(row, "顧客コード")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "顧客識別番号")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "顧客名")) & "'")
            sb.Append(",'" & StrConv(u.CheckTextEscape(u.ConvertNullToString(row, "カナ名")), vbWide) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "性別")) & "'")

            '生年月日には、日付でない値も入っているので、
            '日付ならセットする
            Dim birthday As String
            ' Birthday text that IsDate rejects writes NULL instead of failing the insert.
            birthday = u.CheckTextEscape(u.ConvertNullToDate(row, "生年月日"))
            If IsDate(birthday) Then
                sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToDate(row, "生年月日")) & "'")
            Else
                sb.Append(",NULL")
            End If


            ' 郵便番号
            zipCd = u.ConvertNullToString(row, "〒番号")
            If zipCd.IndexOf("-") < 0 Then
                If zipCd.Length >= 3 Then
                    zipCd = zipCd.Insert(3, "-")
                End If
            End If
            sb.Append(",'" & u.CheckTextEscape(zipCd) & "'")

            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "住所1")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "住所2")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "電話番号")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "FAX番号")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "携帯電話番号")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "メールアドレス")) & "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "法人区分")) & "'")
            ' The quote opened here stays open across the following appends and closes only at the
            ' end of the 営業情報 line. Everything appended in between, including the two flag texts,
            ' ends up inside the one MEMO literal.
            sb.Append(",'営業担当:" + u.CheckTextEscape(u.ConvertNullToString(row, "担当者名")) + ", 情報入手経路:" + u.CheckTextEscape(u.ConvertNullToString(row, "情報入手経路")) + ", 家族形態:" + u.CheckTextEscape(u.ConvertNullToString(row, "家族形態")))

            ' ConvertNullToBoolean is used here, unlike the CBool calls in the family and
            ' appliance code, so the flags are read through that helper.
            If u.ConvertNullToBoolean(row, "OB顧客フラグ") Then
                sb.Append(", OB顧客フラグ:あり")
            Else
                sb.Append(", OB顧客フラグ:なし")
            End If

            If u.ConvertNullToBoolean(row, "見込顧客フラグ") Then
                sb.Append(", 見込顧客フラグ:あり")
            Else
                sb.Append(", 見込顧客フラグ:なし")
            End If


            sb.Append(", 営業情報:" + u.CheckTextEscape(u.ConvertNullToString(row, "営業情報")) + ", 地図番号:" + u.CheckTextEscape(u.ConvertNullToString(row, "地図番号")) + "'")
            sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "ランク")) & "'")
            sb.Append(",''")
            ' In order, these fill SALESMAN_CD with the person code, SALESMAN_NAME with the name,
            ' SALESMAN_GROUP_CD with the group code and SALESMAN_GROUP_NAME with 営業グループ; the
            ' swapped variables produced by the call above line up with that.
            If person_name <> "" Then
                sb.Append(",'" & group_cd & "'")
                sb.Append(",'" & person_name & "'")
                sb.Append(",'" & person_cd & "'")
                sb.Append(",'" & group_name & "'")
            End If

            sb.Append(")")
            sqlCn.ExecSql(sb.ToString)

            ' This row, with FAMILY_CD '0' and empty fields, is the target that the first
            ' MoveToNewDBJob pass updates with the customer's own workplace.
            sb = New Text.StringBuilder
            sb.Append("INSERT INTO TBL_JOB ")
            sb.Append("(")
            sb.Append(" CUSTOMER_CD")
            sb.Append(",FAMILY_CD")
            sb.Append(",OCCUPATION")
            sb.Append(",COMPANY_NAME")
            sb.Append(",SECTION")
            sb.Append(",POST")
            sb.Append(",ZIP_CODE")
            sb.Append(",ADDRESS1")
            sb.Append(",ADDRESS2")
            sb.Append(",PHONE")
            sb.Append(",DIRECT_TEL")
            sb.Append(",FAX")
            sb.Append(",MAIL")
            sb.Append(",MEMO")
            sb.Append(") values (")
            ' 代入
            sb.Append(" '" & u.CheckTextEscape(u.ConvertNullToString(row, "顧客コード")) & "'")
            sb.Append(",'0'") '家族コード
            sb.Append(",''") '職業
            sb.Append(",''") '勤務先
            sb.Append(",''") '部課名
            sb.Append(",''") '役職
            sb.Append(",''") '郵便番号
            sb.Append(",''") '住所1
            sb.Append(",''") '住所2
            sb.Append(",''") '電話番号
            sb.Append(",''") '直通電話
            sb.Append(",''") 'FAX番号
            sb.Append(",''") 'メールアドレス
            sb.Append(",''") '勤務先メモ
            sb.Append(")")
            sqlCn.ExecSql(sb.ToString)


            ' ペット登録
            Dim petCd As String = obberex.GetMaxCodePet(sqlCn, row("顧客コード"))

            ' petCd is fetched for every customer, but only a customer with at least one flag gets
            ' a row, and at most one per customer. Example: dog and cat flags set give KIND "犬有り
            ' 猫有り " with a trailing space.
            If u.ConvertNullToBoolean(row, "ペット犬有無") Or u.ConvertNullToBoolean(row, "ペット猫有無") Or u.ConvertNullToBoolean(row, "ペット他有無") Then
                sb = New Text.StringBuilder
                sb.Append("insert into TBL_CUSTOMER_PET ")
                sb.Append("(")
                sb.Append(" CUSTOMER_CD")
                sb.Append(",PET_CD")
                sb.Append(",KIND")
                sb.Append(",MEMO")
                sb.Append(") values (")
                ' 代入
                sb.Append(" '" & u.CheckTextEscape(u.ConvertNullToString(row, "顧客コード")) & "'")
                sb.Append(",'" & petCd & "'")
                Dim sbPet As New Text.StringBuilder

                If u.ConvertNullToBoolean(row, "ペット犬有無") Then
                    sbPet.Append("犬有り ")
                End If
                If u.ConvertNullToBoolean(row, "ペット猫有無") Then
                    sbPet.Append("猫有り ")
                End If
                If u.ConvertNullToBoolean(row, "ペット他有無") Then
                    sbPet.Append("犬猫以外有り ")
                End If
                sb.Append(",'" & sbPet.ToString & "'")

                sb.Append(",'" & u.CheckTextEscape(u.ConvertNullToString(row, "ペットメモ")) & "'")
                sb.Append(")")
                sqlCn.ExecSql(sb.ToString)
            End If

        Next
    End Sub

#Region "privateSubまたはFunction"
    ''' <summary>
    ''' Returns one more than the largest SEQ in the given name category, or "1" when the category
    ''' has no rows. For example, existing SEQs 1 to 3 give "4". MAX without GROUP BY always returns
    ''' one row, null when nothing matches, so Rows(0) exists.
    ''' </summary>
    Private Function GetMaxSeq(ByRef sqlCn As BaseQuery, ByRef nameDiv As String) As String
        Dim selstr As String
        Dim wds As DataSet
        Dim seq As String
        Dim u As New Util

        selstr = "SELECT MAX(SEQ) as MAX FROM TBL_NAME WHERE NAME_DIV='" & u.CheckTextEscape(nameDiv) & "'"
        wds = New DataSet
        sqlCn.SelectSql(selstr, wds)
        If Not wds.Tables(0).Rows(0).IsNull("MAX") Then
            seq = wds.Tables(0).Rows(0)("MAX") + 1
        Else
            seq = "1"
        End If
        Return seq
    End Function


    ''' <summary>
    ''' Same as GetMaxSeq except that an empty category starts at "11". The first diagnosis name is
    ''' numbered 11 and the next one 12.
    ''' </summary>
    Private Function GetMaxSMDSeq(ByRef sqlCn As BaseQuery, ByRef nameDiv As String) As String
        Dim selstr As String
        Dim wds As DataSet
        Dim seq As String
        Dim u As New Util

        selstr = "SELECT MAX(SEQ) as MAX FROM TBL_NAME WHERE NAME_DIV='" & u.CheckTextEscape(nameDiv) & "'"
        wds = New DataSet
        sqlCn.SelectSql(selstr, wds)
        If Not wds.Tables(0).Rows(0).IsNull("MAX") Then
            seq = wds.Tables(0).Rows(0)("MAX") + 1
        Else
            seq = "11"
        End If
        Return seq
    End Function

    ''' <summary>
    ''' Numbers within a name category and a DIV. If that pair has rows, it returns their maximum
    ''' plus one. Otherwise it looks up the SEQ of the row whose NAME equals div, takes its first
    ''' two characters and appends "01".
    ''' </summary>
    Private Function GetMaxSMSSeq(ByRef sqlCn As BaseQuery, ByRef nameDiv As String, ByRef div As String) As String
        Dim selstr As String
        Dim wds As DataSet
        Dim seq As String
        Dim tmp As String
        Dim u As New Util
        selstr = "SELECT MAX(SEQ) as MAX FROM TBL_NAME WHERE NAME_DIV='" & u.CheckTextEscape(nameDiv) & "' AND DIV='" & u.CheckTextEscape(div) & "'"
        wds = New DataSet
        sqlCn.SelectSql(selstr, wds)
        If Not wds.Tables(0).Rows(0).IsNull("MAX") Then
            seq = (CInt(wds.Tables(0).Rows(0)("MAX")) + 1).ToString
        Else
            ' Example: a parent row named like the DIV with SEQ 12 gives "1201" for the first
            ' child, and later children count on from 1202. A single-digit parent SEQ such as 5
            ' gives "501".
            selstr = "SELECT MAX(SEQ) as MAX FROM TBL_NAME WHERE NAME='" & u.CheckTextEscape(div) & "'"
            wds = New DataSet
            sqlCn.SelectSql(selstr, wds)
            tmp = Left(u.ConvertNullToString(wds.Tables(0).Rows(0), "MAX"), 2)
            seq = tmp & "01"
        End If
        Return seq
    End Function

    ''' <summary>
    ''' Finds or creates the group named group_name and the person named person_name in that group,
    ''' and returns their codes through the last two ByRef parameters. The new codes are the current
    ''' table maximum plus one. It returns True when both names are non-empty.
    ''' </summary>
    Private Function checkPersonAndGroupExist(ByRef sqlCn As BaseQuery, _
                                              ByRef person_name As String, _
                                              ByRef group_name As String, _
                                              ByRef person_cd As String, _
                                              ByRef group_cd As String) As Boolean
        ' With either name empty, nothing is queried and the two output parameters are left as
        ' they were.
        If person_name = "" Or group_name = "" Then
            Return False
        Else
            Dim sql As String
            Dim ds As DataSet
            Dim maxPersonCD As Integer
            Dim u As New Util
            Dim groupIntCd As Integer

            sql = "SELECT GROUP_CD, GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '" & u.CheckTextEscape(group_name) & "'"
            ds = New DataSet
            sqlCn.SelectSql(sql, ds)

            If ds.Tables(0).Rows.Count = 0 Then
                ' ISNULL turns an empty table into 0, so the first group gets code 1; example:
                ' highest code 3 gives a new group 4.
                sql = " SELECT ISNULL(MAX(GROUP_CD), 0) AS MAX_GROUP_CD FROM TBL_MST_GROUP "
                ds = New DataSet
                sqlCn.SelectSql(sql, ds)
                If ds.Tables(0).Rows.Count > 0 Then
                    groupIntCd = CInt(ds.Tables(0).Rows(0)("MAX_GROUP_CD")) + 1
                Else
                    groupIntCd = 1
                End If
                sql = " INSERT INTO TBL_MST_GROUP (GROUP_CD, GROUP_NAME) VALUES ('" & groupIntCd & "','" & u.CheckTextEscape(group_name) & "') "
                sqlCn.ExecSql(sql)
                group_cd = groupIntCd
            Else
                ' group_cd receives the code as a string, while groupIntCd keeps the integer used
                ' in the person insert below.
                group_cd = ds.Tables(0).Rows(0)("GROUP_CD")
                groupIntCd = ds.Tables(0).Rows(0)("GROUP_CD")
            End If

            ' A person matches on both name and group name, so a same-named person in another
            ' group does not count and a new one is created here.
            sql = " SELECT PERSON_CD FROM TBL_MST_PERSON WHERE NAME = '" & u.CheckTextEscape(person_name) & "' AND GROUP_NAME = '" & u.CheckTextEscape(group_name) & "'"
            ds = New DataSet
            sqlCn.SelectSql(sql, ds)
            If ds.Tables(0).Rows.Count = 0 Then
                ' Example: highest PERSON_CD 12 gives 13 for the new person. Code, name and group
                ' are the only columns written, unlike the fuller insert in MoveToNewDBMstPerson.
                sql = " SELECT ISNULL(MAX(PERSON_CD), 0) AS MAX_PERSON_CD FROM TBL_MST_PERSON "
                ds = New DataSet
                sqlCn.SelectSql(sql, ds)
                If ds.Tables(0).Rows.Count > 0 Then
                    maxPersonCD = CInt(ds.Tables(0).Rows(0)("MAX_PERSON_CD")) + 1
                Else
                    maxPersonCD = 1
                End If
                sql = " INSERT INTO TBL_MST_PERSON (PERSON_CD, NAME, GROUP_CD, GROUP_NAME) VALUES ('" & maxPersonCD & "','" & u.CheckTextEscape(person_name) & "','" & groupIntCd & "','" & u.CheckTextEscape(group_name) & "') "
                sqlCn.ExecSql(sql)
                person_cd = maxPersonCD
            Else
                person_cd = ds.Tables(0).Rows(0)("PERSON_CD")
            End If
            ' The only caller ignores this result and reads just the output parameters.
            Return True
        End If
    End Function
#End Region
End Class
