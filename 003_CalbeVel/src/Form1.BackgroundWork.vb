' Runs the form's long database jobs (CSV import, database backup, restore and transfer from an
' old database) on BackgroundWorker threads. Each DoWork handler enables progress and
' cancellation, then hands off to a worker function whose return value becomes e.Result. Each
' ProgressChanged handler copies the percentage into its own progress bar. The backup completion
' handler reads e.Result to choose between showing an error and running FileBackUp. Backup and
' restore connect to master and run BACKUP/RESTORE DATABASE for garribex_db, stamping mVer into
' the media description on backup and comparing it on restore.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'CSVファイルインポート処理
    'CSVファイルのカラム数はDBより-1されている。
    Private Function ImportCSVFile(ByRef worker As System.ComponentModel.BackgroundWorker, ByRef imgFilePath As String, ByRef csvFilePath As String, ByRef full_proc As String)

        'CSV取得準備
        Dim csvData As ArrayList = New ArrayList()
        Dim fp As Microsoft.VisualBasic.FileIO.TextFieldParser = _
        New Microsoft.VisualBasic.FileIO.TextFieldParser(csvFilePath, System.Text.Encoding.GetEncoding(932))
        '区切り文字はコンマ
        fp.TextFieldType = FileIO.FieldType.Delimited
        fp.Delimiters = New String() {","}
        'フィールドが"で囲まれているか
        fp.HasFieldsEnclosedInQuotes = True
        '前後の空白リムーブ
        fp.TrimWhiteSpace = True

        '見出し行スキップ
        fp.ReadLine()

        '読み込みをループ
        Try
        ' Every data row after the header is buffered in memory before any database work starts.
        ' The Finally closes the parser even when a malformed row makes ReadFields throw. A file
        ' holding only a header gives an empty csvData, and the import still runs with zero rows.
        Do While Not fp.EndOfData

            '1行読み込んでArrayListにつめる
            Dim currentRow As String() = fp.ReadFields()
            ' Each element is a String() holding one row's fields; the whole untyped list goes to
            ' the master check and to the chosen insert routine.
            csvData.Add(currentRow)

        Loop

        Finally
        'CSVファイルを閉じる
        fp.Close()
        End Try
        '配列の最大数取得
        Dim totalCount As Integer = csvData.Count
        Dim import_proc_type As String
        Dim import_proc_name As String
        Dim count As Integer = 0

        ' The bar moves to 40 once parsing is done and reaches 100 here only after a successful
        ' commit.
        worker.ReportProgress(40)

        'DB接続インスタンス
        Dim query As BaseQuery = New BaseQuery("garribex_db", txtInstance.Text, _
                                                 New Util().GetPassword(), _
                                                 System.IO.Path.GetDirectoryName(csvFilePath))

        'DB登録処理実行インスタンス
        Dim obberexDB As New ObberexDBAccess

        'インポート実行処理確定
        import_proc_name = full_proc.Split("|")(0)
        ' full_proc must be "name|type"; for example "rb_tbl_memo|X" gives name rb_tbl_memo and
        ' type X. A string with no '|' throws on index 1 before the Try below, so that exception
        ' leaves ImportCSVFile and reaches the worker as e.Error.
        import_proc_type = full_proc.Split("|")(1)

        '処理区分格納
        obberexDB.import_proc_type = import_proc_type


        ' The master-data check and the table insert share one transaction, so a failure in either
        ' rolls back the master changes as well.
        Try
            query.Open()
            query.StartTransaction()

            'マスタに存在しない値があるかをチェックし必要であればINSERT/UPDATEする
            obberexDB.CheckAndChangeMasterData(query, csvData, import_proc_name)

            'インポート処理
            '登録対象のテーブルは右クリック-機能-依存関係の表示でスクリプトを生成する。
            Select Case import_proc_name
                ' A name that matches no Case inserts nothing, but the master-data changes are
                ' still committed and count stays 0.
                Case "rb_cus_house"
                    obberexDB.CustomerHouseInsert(query, csvData, csvFilePath, count)
                Case "rb_tbl_job"
                    obberexDB.CustomerJobInsert(query, csvData, csvFilePath, count)
                Case "rb_tbl_customer_family"
                    obberexDB.FamilyInsert(query, csvData, csvFilePath, count)
                Case "rb_tbl_customer_pet"
                    obberexDB.PetInsert(query, csvData, csvFilePath, count)
                Case "rb_tbl_introducer"
                    obberexDB.IntroducerInsert(query, csvData, csvFilePath, count)
                Case "rb_tbl_customer_history"
                    obberexDB.CustomerHistoryInsert(worker, query, csvData, csvFilePath, count)
                Case "rb_tbl_diagnosis"
                    obberexDB.DiagnosisInsert(worker, query, csvData, csvFilePath, count)
                Case "rb_tbl_business1"
                    obberexDB.SalesInsert(query, csvData, csvFilePath, count)
                Case "rb_tbl_business2"
                    obberexDB.SalesOrderInsert(query, csvData, csvFilePath, count)
                Case "rb_tbl_business3"
                    obberexDB.SalesDeliveryInsert(query, csvData, csvFilePath, count)
                Case "rb_tbl_business4"
                    obberexDB.SalesSlipInsert(query, csvData, csvFilePath, count)
                Case "rb_tbl_business5"
                    obberexDB.SalesStopPostponeInsert(query, csvData, csvFilePath, count)
                Case "rb_tbl_appliance"
                    obberexDB.ApplianceInsert(query, csvData, csvFilePath, count)
                Case "rb_tbl_subcontractor"
                    obberexDB.SubcontractorInsert(query, csvData, csvFilePath, count)
                Case "rb_tbl_memo"
                    obberexDB.MemoInsert(worker, query, csvData, csvFilePath, count)
                Case "rb_tbl_file"
                    ' Only FileInsert and CompanyMasterInsert receive imgFilePath. The history,
                    ' diagnosis, memo, file and master-table routines also get the worker; the
                    ' others do not.
                    obberexDB.FileInsert(worker, query, csvData, imgFilePath, csvFilePath, count)
                Case "rb_tbl_mst_company"
                    obberexDB.CompanyMasterInsert(worker, query, csvData, imgFilePath, csvFilePath, count)
                Case "rb_tbl_name"
                    obberexDB.NameMasterInsert(worker, query, csvData, csvFilePath, count)
                Case "rb_tbl_mst_user"
                    obberexDB.UserMasterInsert(worker, query, csvData, csvFilePath, count)
                Case "rb_tbl_mst_group"
                    obberexDB.GroupMasterInsert(worker, query, csvData, csvFilePath, count)
                Case "rb_tbl_mst_subcontractor"
                    obberexDB.SubcontractorMasterInsert(worker, query, csvData, csvFilePath, count)
                Case "rb_tbl_mst_person"
                    obberexDB.PersonMasterInsert(worker, query, csvData, csvFilePath, count)
                Case "rb_tbl_mst_rank"
                    obberexDB.RankMasterInsert(worker, query, csvData, csvFilePath, count)
                Case "rb_tbl_mst_product"
                    obberexDB.ProductMasterInsert(worker, query, csvData, csvFilePath, count)
                Case "rb_tbl_mst_persons_target"
                    obberexDB.PersonsTargetMasterInsert(worker, query, csvData, csvFilePath, count)
            End Select

            ' Commit is reached only if the selected routine returned without throwing.
            query.Commit()

            worker.ReportProgress(100)

            'インポートしたカウントを格納
            mProcCount = count
            ' These form fields are set only on success. mAllCount counts data rows without the
            ' header: a header plus 250 rows gives 250, whatever count ends as.
            mAllCount = totalCount

        Catch ex As Exception
            ' The exception is returned instead of rethrown, so the caller sees it in e.Result,
            ' not e.Error. The message boxes are raised from the worker thread.
            query.RollBack()
            MsgBox(ex.Message & vbCrLf & ex.StackTrace, MsgBoxStyle.Information, "お客様情報管理ソフト-インポートツール")
            MsgBox("エラーが発生しました。インポートを中断します。", MsgBoxStyle.Information, "お客様情報管理ソフト-インポートツール")
            Return ex
        Finally
            ' Close runs on both paths; in the error case it runs after RollBack.
            query.Close()
        End Try


        ' Nothing in e.Result marks a successful import.
        Return Nothing


    End Function

#Region "非同期処理イベント:バックアップ処理"
    '-------------------------------------------------------
    '非同期処理：バックアップ作成
    '-------------------------------------------------------
    Private Sub BackgroundWorkerBackUp_DoWork(ByVal sender As Object, _
                                   ByVal e As System.ComponentModel.DoWorkEventArgs) _
                            Handles BackgroundWorkerBackUp.DoWork

        ' sender is the BackgroundWorker that raised DoWork; the same instance later raises the
        ' ProgressChanged and RunWorkerCompleted events.
        Dim worker As System.ComponentModel.BackgroundWorker = _
            CType(sender, System.ComponentModel.BackgroundWorker)

        '進捗表示が可能であることを明示
        worker.WorkerReportsProgress = True
        'キャンセル可能であることを明示
        worker.WorkerSupportsCancellation = True

        ' backup returns Nothing on success or the exception caught from DBbackup. The completion
        ' handler branches on that value.
        Dim result = Me.backup(worker, e)

        e.Result = result

    End Sub

    Private Sub BackgroundWorkerBackUp_ProgressChanged(ByVal sender As Object, _
                                ByVal e As System.ComponentModel.ProgressChangedEventArgs) _
                        Handles BackgroundWorkerBackUp.ProgressChanged

        PBBackUP.Value = e.ProgressPercentage

    End Sub

    ''' <summary>
    ''' Outcomes are tested in this order: an unhandled error, then cancellation, then an exception
    ''' returned in e.Result, and finally success. Only success runs FileBackUp.
    ''' </summary>
    Private Sub BackgroundWorkerBackUp_RunWorkerCompleted(ByVal sender As Object, _
                                    ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) _
                            Handles BackgroundWorkerBackUp.RunWorkerCompleted

        Try

            ' The selected folder is where the log is written if FileBackUp fails.
            Dim full_name = Me.txtSelectedFolder.Text

            Dim logWriter As Log = New Log
            'エラーが発生したか調べる
            If Not e.Error Is Nothing Then
                MessageBox.Show(e.Error.Message)
            ElseIf e.Cancelled Then
                'キャンセルされたとき
                MsgBox("キャンセルしました。", MsgBoxStyle.Information, "お客様情報管理ソフト-インポートツール")
            ElseIf Not IsNothing(e.Result) Then
                'エラー発生時
                PBBackUP.Value = 100

                ' DirectCast relies on backup returning only Nothing or an Exception.
                MsgBox(DirectCast(e.Result, Exception).Message & vbCrLf & DirectCast(e.Result, Exception).StackTrace)

                ' The box has only an OK button, so the bar goes back to 0 once the user dismisses
                ' it.
                If MsgBox("バックアップを作成できませんでした。", MsgBoxStyle.Exclamation, "お客様情報管理ソフト-インポートツール") = MsgBoxResult.Ok Then
                    PBBackUP.Value = 0
                End If
            Else
                ' FileBackUp runs on the UI thread and only after the database backup succeeded.
                ' If it fails, the error is logged and shown, and the handler stops early.
                Try
                    'ファイル操作によるバックアップ作成
                    FileBackUp()
                Catch ex As Exception
                    Dim err_msg = "データベースのバックアップ処理に失敗しました" + vbCrLf + ex.Message + vbCrLf + ex.StackTrace + vbCrLf
                    logWriter.writeLog(full_name, err_msg)
                    MsgBox(err_msg, MsgBoxStyle.Exclamation, "お客様情報管理ソフト-インポートツール")

                    If MsgBox("バックアップを作成できませんでした。", MsgBoxStyle.Exclamation, "お客様情報管理ソフト-インポートツール") = MsgBoxResult.Ok Then
                        PBBackUP.Value = 0
                    End If
                    ' Exit Sub still runs the outer Finally, so the control box and end button are
                    ' re-enabled.
                    Exit Sub
                End Try

                '処理完了時
                PBBackUP.Value = 100

                ' On success the bar shows 100 until the user closes the message, then resets to
                ' 0.
                If MsgBox("バックアップを作成しました。", MsgBoxStyle.Information, "お客様情報管理ソフト-インポートツール") = MsgBoxResult.Ok Then
                    PBBackUP.Value = 0
                End If


            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.ControlBox = True
            Me.BtnEnd.Enabled = True
        End Try

    End Sub

#End Region

#Region "非同期処理イベント:リストア処理"
    '-------------------------------------------------------
    '非同期処理：リストア作成
    '-------------------------------------------------------
    Private Sub BackgroundWorkerRestore_DoWork(ByVal sender As Object, _
                                    ByVal e As System.ComponentModel.DoWorkEventArgs) _
                       Handles BackgroundWorkerRestore.DoWork

        Dim worker As System.ComponentModel.BackgroundWorker = _
            CType(sender, System.ComponentModel.BackgroundWorker)

        '進捗表示が可能であることを明示
        worker.WorkerReportsProgress = True
        'キャンセル可能であることを明示
        worker.WorkerSupportsCancellation = True

        'リストア築処理実行
        Dim result = Me.restore(worker, e)

        ' restore gives Nothing, an empty string, or the exception it caught.
        e.Result = result

    End Sub

    Private Sub BackgroundWorkerRestore_ProgressChanged(ByVal sender As Object, _
                                    ByVal e As System.ComponentModel.ProgressChangedEventArgs) _
                                Handles BackgroundWorkerRestore.ProgressChanged
        PBRestore.Value = e.ProgressPercentage
    End Sub

#End Region

#Region "非同期処理イベント:インポート処理"
    Private Sub BackgroundWorkerImport_DoWork(ByVal sender As Object, _
                                    ByVal e As System.ComponentModel.DoWorkEventArgs) _
                       Handles BackgroundWorkerImport.DoWork

        Dim worker As System.ComponentModel.BackgroundWorker = _
            CType(sender, System.ComponentModel.BackgroundWorker)

        '進捗表示が可能であることを明示
        worker.WorkerReportsProgress = True
        'キャンセル可能であることを明示
        worker.WorkerSupportsCancellation = True
        ' e.Argument must index to the image folder path, the CSV path and the "name|type" string,
        ' in that order. The Exception or Nothing returned becomes e.Result.
        e.Result = Me.ImportCSVFile(worker, e.Argument(0), e.Argument(1), e.Argument(2))

    End Sub

    Private Sub BackgroundWorkerImport_ProgressChanged(ByVal sender As Object, _
                                    ByVal e As System.ComponentModel.ProgressChangedEventArgs) _
                                Handles BackgroundWorkerImport.ProgressChanged
        PbImport.Value = e.ProgressPercentage
    End Sub
#End Region


#Region "非同期処理イベント:旧DB取込処理"
    Private Sub BackgroundWorkerFromOld_DoWork(ByVal sender As Object, _
                                        ByVal e As System.ComponentModel.DoWorkEventArgs) _
                           Handles BackgroundWorkerFromOld.DoWork

        Dim worker As System.ComponentModel.BackgroundWorker = _
            CType(sender, System.ComponentModel.BackgroundWorker)

        '進捗表示が可能であることを明示
        worker.WorkerReportsProgress = True
        'キャンセル可能であることを明示
        worker.WorkerSupportsCancellation = True
        ' DataMove has no Return, so it yields the Integer default 0 as e.Result.
        e.Result = Me.DataMove(worker, e)

    End Sub

    Private Sub BackgroundWorkerFromOld_ProgressChanged(ByVal sender As Object, _
                                ByVal e As System.ComponentModel.ProgressChangedEventArgs) _
                            Handles BackgroundWorkerFromOld.ProgressChanged
        PbFromOld.Value = e.ProgressPercentage
    End Sub
#End Region

    'バックアップ処理
    Private Function backup(ByVal worker As System.ComponentModel.BackgroundWorker, _
                            ByVal e As System.ComponentModel.DoWorkEventArgs) As Object

        ' DBbackup then advances the bar to 30, 85 and 90.
        worker.ReportProgress(20)

        Try
            Me.DBbackup(worker)
        Catch ex As Exception
            Return ex
        End Try

        ' Cancellation is checked only after the backup has finished. A cancel request marks the
        ' run as cancelled, but the backup file has already been written.
        If worker.CancellationPending Then
            e.Cancel = True
        End If

        Return Nothing

    End Function

    'リストア処理
    Private Function restore(ByVal worker As System.ComponentModel.BackgroundWorker, _
                             ByVal e As System.ComponentModel.DoWorkEventArgs) As Object

        Dim res As String

        Try
            ' DBrestore returns "" on success or a message describing a handled failure. That
            ' message is shown here, from the worker thread.
            res = Me.DBrestore(worker, e)
            If res <> "" Then
                MsgBox(res, MsgBoxStyle.Exclamation, "お客様情報管理ソフト-インポートツール")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "お客様情報管理ソフト-インポートツール")
            Return ex
        End Try

        worker.ReportProgress(95)

        If worker.CancellationPending Then
            e.Cancel = True
        End If

        ' A handled failure returns "" rather than Nothing, so e.Result tells it apart from
        ' success (Nothing) and from a thrown failure (the Exception).
        If res <> "" Then
            Return ""
        Else
            Return Nothing
        End If

    End Function

    '-------------------------------------------------------
    '非同期処理終了
    '-------------------------------------------------------
    'データの移動
    Private Function DataMove(ByVal worker As System.ComponentModel.BackgroundWorker, _
                              ByVal e As System.ComponentModel.DoWorkEventArgs) As Integer

        worker.ReportProgress(20)

        ' OldDbToNewDb's return value is discarded.
        Me.OldDbToNewDb(worker, e)

        worker.ReportProgress(95)

        If worker.CancellationPending Then
            e.Cancel = True
        End If


    End Function


    'バックアップファイル作成
    Private Function DBbackup(ByVal worker As System.ComponentModel.BackgroundWorker) As Integer

        'DB接続インスタンス
        Dim sql As BaseQuery = New BaseQuery("master", txtInstance.Text, New Util().GetPassword(), "")

        ''データベースのバックアップ
        'SQLコマンド用パラメータを初期化する
        Dim writing_path = System.IO.Path.Combine(txtSaveDist.Text, "backup.bak")
        ' With NOINIT the backup would be appended to an existing file as another backup set.
        ' Restore reads FILE = 1, so the old file is deleted first to keep the new backup as the
        ' first set.
        If IO.File.Exists(writing_path) Then IO.File.Delete(writing_path)

        'ファイル作成:差分バックアップ
        Dim backupDiff_sql = _
                        "BACKUP DATABASE [garribex_db] TO  DISK = N'" + writing_path.Replace("'", "''") + "' WITH NOFORMAT, NOINIT,  " + _
                        "NAME = N'garribex_db-完全 データベース バックアップ', SKIP, NOREWIND, NOUNLOAD,  STATS = 10"
        'ファイルバージョン
        backupDiff_sql += " , MEDIADESCRIPTION = '" + mVer + "'"

        ' The mVer text stored in MEDIADESCRIPTION is what CheckFileVersion compares during
        ' restore. Single quotes in paths are doubled so the T-SQL string literal stays intact.
        Try
            sql.Open()
            worker.ReportProgress(30)
            sql.ExecDdlSql(backupDiff_sql)
            worker.ReportProgress(85)
            sql.Close()
            worker.ReportProgress(90)
        Catch ex As Exception
            ' The connection is closed before rethrowing; backup turns the exception into its
            ' return value.
            sql.Close()
            Throw ex
        End Try
    End Function

    'リストア処理
    Private Function DBrestore(ByVal worker As System.ComponentModel.BackgroundWorker, _
                               ByVal e As System.ComponentModel.DoWorkEventArgs) As String
        ' res stays "" along the whole success path. Every handled failure returns its own message
        ' earlier, and unhandled ones are rethrown.
        Dim res As String = ""

        'データベースの初期化
        Dim db_initialize_sql = "IF EXISTS (SELECT name FROM sys.databases WHERE name = N'garribex_db') EXEC msdb.dbo.sp_delete_database_backuphistory @database_name = N'garribex_db'"
        'データベースの削除
        Dim db_delete_sql = "IF EXISTS (SELECT name FROM sys.databases WHERE name = N'garribex_db') DROP DATABASE [garribex_db]"

        'DB接続インスタンス:接続先はすべてのDBオブジェクトにアクセスが可能であるmasterスキーマを通過点として使用する
        Dim sql As BaseQuery = New BaseQuery("master", txtInstance.Text, New Util().GetPassword(), "")

        '-----作成パス調整
        '復元元のファイルパス
        Dim read_path = System.IO.Path.Combine(txtSelectedFolder.Text, "backup.bak")
        ' backupTemp.bak holds a safety copy of the current garribex_db, written with INIT so it
        ' overwrites any earlier copy. backup_res restores from it whenever the new restore has to
        ' be undone.
        Dim saving_path = System.IO.Path.Combine(txtSelectedFolder.Text, "backupTemp.bak")

        '復元先のDB・LOGファイル保存パス
        Dim re_db_saving_path = System.IO.Path.Combine(Me.TxtDBPath.Text, "MSSQL\Data")
        ' The data and log files both go to the same MSSQL\Data folder. For example, "D:\SQL"
        ' gives D:\SQL\MSSQL\Data\garribex_db.mdf and garribex_db_log.LDF.
        Dim re_db_log_saving_path = System.IO.Path.Combine(Me.TxtDBPath.Text, "MSSQL\Data")

        ' Only restore_sql_log uses these paths. Its MOVE clauses require the backup's logical
        ' file names to be garribex_db and garribex_db_log.
        re_db_saving_path = System.IO.Path.Combine(re_db_saving_path, "garribex_db.mdf")
        re_db_log_saving_path = System.IO.Path.Combine(re_db_log_saving_path, "garribex_db_log.LDF")

        '復元した内容をログファイルとして実行者のフォルダに格納する
        '格納パスを確定
        Dim log_create_path = txtSelectedFolder.Text

        Dim logWriter As New Log

        'バックアップファイルの復元処理
        Dim restore_sql = _
                        "RESTORE DATABASE [garribex_db] FROM  DISK = N'" + read_path.Replace("'", "''") + "' WITH  " + _
                        "FILE = 1,  NOUNLOAD,  STATS = 10"

        '別パスへのバックアップ
        Dim restore_sql_log As String = "RESTORE DATABASE [garribex_db] FROM  DISK = N'" + read_path.Replace("'", "''") + "' WITH MOVE 'garribex_db' TO '" + re_db_saving_path.Replace("'", "''") + "', MOVE 'garribex_db_log' TO '" + re_db_log_saving_path.Replace("'", "''") + "'"
        'バックアップファイルの作成
        Dim backup_sql = _
                        "IF EXISTS (SELECT name FROM sys.databases WHERE name = N'garribex_db') " + _
                        "BACKUP DATABASE [garribex_db] TO  DISK = N'" + saving_path.Replace("'", "''") + "' WITH NOFORMAT, INIT,  " + _
                        "NAME = N'garribex_db-完全 データベース バックアップ', SKIP, NOREWIND, NOUNLOAD,  STATS = 10"
        'ファイルバージョン
        backup_sql += " , MEDIADESCRIPTION = '" + mVer + "'"

        ' backup_res is run in every rollback path after garribex_db has been dropped, to put the
        ' pre-restore database back.
        Dim backup_res = _
                        "RESTORE DATABASE [garribex_db] FROM  DISK = N'" + saving_path.Replace("'", "''") + "' WITH  " + _
                        "FILE = 1,  NOUNLOAD,  STATS = 10"

        ' The connection targets master rather than garribex_db, because SQL Server cannot drop or
        ' restore a database while this session is using it.
        Try
            sql.Open()
            worker.ReportProgress(10)

            '********************************************************
            '旧DBが存在する場合バックアップする
            Try
                ' If garribex_db does not exist, the IF skips the backup and no backupTemp.bak is
                ' made. If the backup fails, the method returns before anything is dropped, so the
                ' database is untouched.
                sql.ExecDdlSql(backup_sql)

            Catch ex As Exception
                Dim backup_error = "データベースのバックアップに失敗しました。" + vbCrLf
                backup_error += "参照先フォルダの書き込み権限を確認して下さい。"
                Return backup_error
            End Try

            ' The version check runs after the safety copy but before the drop. On a mismatch the
            ' temporary file is deleted and the existing database remains as it was.
            Dim dbVersionError = Me.CheckFileVersion(read_path)
            If Not String.IsNullOrEmpty(dbVersionError) Then
                '仮のバックアップファイル削除
                If IO.File.Exists(saving_path) Then IO.File.Delete(saving_path)
                Return dbVersionError
            End If

            'データベース切断(存在している場合)
            worker.ReportProgress(20)
            Try

                ' Backup history is cleared first, and only if garribex_db exists. A missing database
                ' skips both this step and the drop.
                sql.ExecDdlSql(db_initialize_sql)
            Catch ex As Exception
                Dim db_map_error = "データベースのリストア処理に失敗しました" + vbCrLf
                db_map_error += ex.Message + vbCrLf
                db_map_error += ex.StackTrace + vbCrLf
                logWriter.writeLog(log_create_path, db_map_error)

                Return db_map_error
            End Try

            'データベース削除(アクセス可能な場合)
            Try
                ' If the drop fails, the method returns with backupTemp.bak still on disk.
                sql.ExecDdlSql(db_delete_sql)
            Catch ex As Exception
                Dim db_map_error = "データベースのリストア処理に失敗しました" + vbCrLf
                db_map_error += ex.Message + vbCrLf
                db_map_error += ex.StackTrace + vbCrLf
                logWriter.writeLog(log_create_path, db_map_error)
                Return db_map_error
            End Try

            'DBが存在しない場合以下の処理が行われる
            worker.ReportProgress(30)
            Try
                ' An empty TxtDBPath restores the files to the locations recorded in the backup;
                ' otherwise MOVE places them under the given folder's MSSQL\Data.
                If Me.TxtDBPath.Text = "" Then
                    'デフォルト位置に復元
                    sql.ExecDdlSql(restore_sql)
                Else
                    sql.ExecDdlSql(restore_sql_log)
                End If

            Catch ex As Exception
                ' A failed restore can leave a partial garribex_db. It is dropped before the temporary
                ' backup is restored over it, and the temporary file is deleted only after that
                ' succeeds.
                Try

                    sql.ExecDdlSql(db_delete_sql)
                    sql.ExecDdlSql(backup_res)
                    '仮のバックアップファイル削除
                    If IO.File.Exists(saving_path) Then
                        IO.File.Delete(saving_path)
                    End If
                    ' The returned message, and the log written if this rollback itself fails,
                    ' both carry the original restore error ex rather than exc.
                    Return "データベースのリストア処理に失敗しました" + vbCrLf + ex.Message
                Catch exc As Exception
                    Dim db_map_error = "データベースのリストア処理に失敗しました" + vbCrLf
                    db_map_error += ex.Message + vbCrLf
                    db_map_error += ex.StackTrace + vbCrLf
                    logWriter.writeLog(log_create_path, db_map_error)


                    Return db_map_error

                End Try

            End Try

            '中止処理(バックアップ中到達)
            worker.ReportProgress(40)
            Try
                ' Cancellation is seen only after the restore completed. A cancel drops the newly
                ' restored database and puts back the previous one from the temporary copy.
                If worker.CancellationPending Then

                    e.Cancel = True

                    'データベース削除(アクセス可能な場合)
                    sql.ExecDdlSql(db_delete_sql)


                    worker.ReportProgress(60)
                    '元のデータベースに戻す
                    sql.ExecDdlSql(backup_res)

                    '仮のバックアップファイル削除
                    If IO.File.Exists(saving_path) Then
                        IO.File.Delete(saving_path)
                    End If

                End If
            Catch ex As Exception
                ' If the cancellation rollback throws, the drop and re-restore are attempted once
                ' more. A second failure is logged and its message returned.
                Try
                    'データベース削除(アクセス可能な場合)
                    sql.ExecDdlSql(db_delete_sql)

                    '元のデータベースに戻す
                    sql.ExecDdlSql(backup_res)

                    '仮のバックアップファイル削除
                    If IO.File.Exists(saving_path) Then
                        IO.File.Delete(saving_path)
                    End If
                Catch exc As Exception
                    Dim db_map_error = "データベースのリストア処理に失敗しました" + vbCrLf
                    db_map_error += ex.Message + vbCrLf
                    db_map_error += ex.StackTrace + vbCrLf
                    logWriter.writeLog(log_create_path, db_map_error)


                    Return db_map_error

                End Try

            End Try
            'リストア完了
            worker.ReportProgress(80)
        Catch ex As Exception

            ' Errors not handled by the inner blocks, such as a failed Open, land here. The
            ' rollback uses ExecSql, and an exception from it propagates in place of ex.
            sql.ExecSql(db_delete_sql)
            '元のデータベースに戻す
            sql.ExecSql(backup_res)
            '仮のバックアップファイル削除
            If IO.File.Exists(saving_path) Then
                IO.File.Delete(saving_path)
            End If
            Throw ex
        Finally
            ' Because Finally also runs on each Return inside the Try, every early exit closes the
            ' connection.
            sql.Close()
        End Try

        '仮のバックアップファイル削除
        If IO.File.Exists(saving_path) Then
            ' Both success and a handled cancellation reach this point and remove the temporary
            ' copy.
            IO.File.Delete(saving_path)
        End If

        worker.ReportProgress(90)

        Return res
    End Function

    Private Function CheckFileVersion(ByVal filePath As String) As String

        'データセット(SQL結果格納)
        Dim ds As DataSet = New DataSet()

        'DB接続インスタンス
        Dim sql As BaseQuery = New BaseQuery("master", txtInstance.Text, New Util().GetPassword(), "")

        'ファイルバージョンの検査
        Dim filechecksql As String = "RESTORE LABELONLY FROM DISK = N'" + filePath.Replace("'", "''") + "'"
        Dim res As String = ""

        ' RESTORE LABELONLY returns the media header of the backup file, including the
        ' MediaDescription text written by the BACKUP statements above.
        sql.SelectSql(filechecksql, ds)

        ' A missing row or NULL description gives "not mVer"; a matching description gives ""; any
        ' other value gives a mismatch message quoting it. For example, mVer "2.0" against a file
        ' stamped "1.5" reports 1.5.
        If ds.Tables(0).Rows.Count > 0 Then
            If IsDBNull(ds.Tables(0).Rows(0).Item("MediaDescription")) Then
                res = "バックアップデータが" & mVer & "ではありません。" + vbCrLf + vbCrLf
            ElseIf (CStr(ds.Tables(0).Rows(0).Item("MediaDescription")) = mVer) Then
            Else
                res = "バックアップデータのバージョンが違うためリストアできませんでした。" + vbCrLf + vbCrLf + _
                    "バックアップデータのバージョン：" + CStr(ds.Tables(0).Rows(0).Item("MediaDescription")) + vbCrLf + vbCrLf
            End If

        Else
            res = "バックアップデータが" & mVer & "ではありません。" + vbCrLf + vbCrLf
        End If

        ' The advice about using a backup from the same version is appended only when some message
        ' was produced.
        If Not String.IsNullOrEmpty(res) Then
            res += "リストアを実行する場合は同じバージョンで作成したバックアップファイルを使用するようにしてください。"
        End If

        sql.Close()

        Return res

    End Function

    Private Function OldDbToNewDb(ByVal worker As System.ComponentModel.BackgroundWorker, _
                                  ByVal e As System.ComponentModel.DoWorkEventArgs) As Integer


        ' The converter receives the worker and event args. GetOldData fills ds from the file
        ' named in txtSelectMdb, and SetNewData writes that data to the server instance named in
        ' txtInstance.
        Dim converter As OldToNew = New OldToNew(worker, e)

        Dim ds As DataSet = New DataSet

        worker.ReportProgress(20)
        converter.GetOldData(ds, Me.txtSelectMdb.Text)

        worker.ReportProgress(40)
        converter.SetNewData(ds, Me.txtInstance.Text)

        worker.ReportProgress(95)

        ' In an Integer function, Return Nothing yields 0.
        Return Nothing

    End Function
End Class
