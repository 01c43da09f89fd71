Imports System.ComponentModel

Partial Public Class ObberexDBAccess

#Region "入力チェック関数（InputCheckFor～）がSQLを返す取込の共通処理"
    ''' <summary>
    ''' 取込共通処理：上書きの場合はCSV内の重複キー行をスキップし、残りの行は入力チェック関数が返すSQLを実行する
    ''' </summary>
    ''' <param name="title">ログ表示名（例：履歴情報）</param>
    ''' <param name="keyCols">重複キーの項目番号</param>
    ''' <param name="inputCheck">入力チェック関数（CSV行, 行番号, チェックのみ）</param>
    Private Sub ImportByInputCheck(ByVal worker As BackgroundWorker, ByVal sqlCn As BaseQuery, ByVal csvRecords As ArrayList, _
                                   ByVal title As String, ByVal keyCols() As Integer, _
                                   ByVal inputCheck As Func(Of String(), Integer, Boolean, ArrayList), ByRef procCount As Integer, _
                                   ByVal wLog As Log, ByVal currentDirectory As String)
        ' Row numbers in skipRows and in the duplicate-key table are 1-based strings (i + 1). Both
        ' passes must build them the same way for Contains to match.
        Dim rec_cnt As Integer = csvRecords.Count
        Dim skipRows As New ArrayList
        Dim CheckListCheckKey As New Hashtable
        Dim result As ArrayList

        ' This is sent once on the shared connection before any row SQL, so every statement the
        ' check function returns runs under these session settings.
        sqlCn.ExecSql("SET ANSI_DEFAULTS OFF")

        ' Only mode "2" (overwrite, per the summary) runs this pre-pass. In other modes no row is
        ' skipped here, and every row goes straight to the check function in the second loop.
        If import_proc_type = "2" Then
            '◎CSV内の重複キーチェック
            For i As Integer = 0 To rec_cnt - 1
                ' This is a check-only call (third argument True). A row whose result is empty or
                ' starts with "1" is marked skipped and takes no part in key grouping, so it
                ' cannot make a valid row look duplicated.
                result = inputCheck(csvRecords(i), i, True)
                If result.Count = 0 OrElse CStr(result(0)) = "1" Then
                    skipRows.Add(CStr(i + 1))
                    Continue For
                End If
                Dim ss() As String = csvRecords(i)
                ' The key is "CSV" plus each key column with its surrounding double quotes
                ' removed. For example, keyCols {0, 1} with fields "A01" and "3" give "CSV|A01|3".
                ' Spaces are not trimmed, so " A01" is a different key.
                Dim key As String = "CSV"
                For Each col As Integer In keyCols
                    key = key & "|" & ss(col).Trim(""""c)
                Next
                ' Each key maps to a "|"-joined list of the rows that produced it; for example,
                ' rows 3 and 7 with the same key give "3|7".
                If Not CheckListCheckKey.ContainsKey(key) Then
                    CheckListCheckKey.Add(key, CStr(i + 1))
                Else
                    CheckListCheckKey.Item(key) = CheckListCheckKey.Item(key) & "|" & CStr(i + 1)
                End If
            Next
            '◎取り込み対象外
            For Each DE As DictionaryEntry In CheckListCheckKey
                Dim strCheckArr() As String = CStr(DE.Value).Split("|"c)
                ' A key seen more than once skips all of its rows, the first occurrence included,
                ' and writes one log line per row. Keys found on a single row are imported
                ' normally.
                If strCheckArr.Length > 1 Then
                    For Each s As String In strCheckArr
                        skipRows.Add(s)
                        wLog.writeLog(currentDirectory, "●" & title & "：CSVファイルに同じ重複キーのデータが２件以上入力されています。登録をスキップしました。[" & s & "](" & TimeString & ")")
                    Next
                End If
            Next
        End If

        For i As Integer = 0 To rec_cnt - 1
            ' Reports the percent of rows visited, truncated by Fix: with 3 rows this reports 33,
            ' 66 and 100. Skipped rows still report, so the bar reaches 100. An empty list never
            ' enters the loop, so there is no division by zero.
            worker.ReportProgress(CInt(Fix(100 * (i + 1) / rec_cnt)))
            If skipRows.Contains(CStr(i + 1)) Then
                Continue For
            End If
            ' This is the real call (third argument False), and its result is the list of SQL
            ' statements for the row.
            result = inputCheck(csvRecords(i), i, False)
            ' An empty result, or the single value "0", means there is nothing to run for this
            ' row, and the row is not counted.
            If result.Count = 0 OrElse (result.Count = 1 AndAlso CStr(result(0)) = "0") Then
                Continue For
            End If
            ' Statements run one by one, in the order returned, on the connection passed in.
            For Each sql As String In result
                sqlCn.ExecSql(sql)
            Next
            ' Counts rows, not statements. The counter is ByRef and is added to rather than reset,
            ' so a caller sharing it across imports sees the running total.
            procCount = procCount + 1
        Next
    End Sub
#End Region

#Region "履歴・診断・関連ファイル・各マスタ情報登録"
    ''' <summary>
    ''' 履歴情報登録
    ''' </summary>
    Public Sub CustomerHistoryInsert(ByRef worker As BackgroundWorker, ByRef sqlCn As BaseQuery, ByRef csvRecords As ArrayList, ByRef filePath As String, ByRef procCount As Integer)
        Dim e As New ErrCheck
        ' This is a copy of the ByRef sqlCn, because Visual Basic lambdas cannot capture ByRef
        ' parameters. Both the checks and the returned SQL use this connection.
        Dim q As BaseQuery = sqlCn
        Dim wLog As New Log
        ' Log lines are written to the folder that holds the CSV file.
        Dim dir As String = System.IO.Path.GetDirectoryName(filePath)
        ' Columns 0 to 4 form the duplicate key. import_proc_type is read when the lambda runs, so
        ' the check function sees the mode in effect during the import.
        ImportByInputCheck(worker, q, csvRecords, "履歴情報", New Integer() {0, 1, 2, 3, 4}, _
                           Function(rec, row, isCheck) e.InputCheckForCustomerHistory(q, rec, wLog, dir, row, import_proc_type, isCheck), _
                           procCount, wLog, dir)
    End Sub

    ''' <summary>
    ''' 診断情報登録
    ''' </summary>
    Public Sub DiagnosisInsert(ByRef worker As BackgroundWorker, ByRef sqlCn As BaseQuery, ByRef csvRecords As ArrayList, ByRef filePath As String, ByRef procCount As Integer)
        Dim e As New ErrCheck
        Dim q As BaseQuery = sqlCn
        Dim wLog As New Log
        Dim dir As String = System.IO.Path.GetDirectoryName(filePath)
        ' Same flow as the history import, with columns 0 to 7 as the duplicate key.
        ImportByInputCheck(worker, q, csvRecords, "診断情報", New Integer() {0, 1, 2, 3, 4, 5, 6, 7}, _
                           Function(rec, row, isCheck) e.InputCheckForDiagnosis(q, rec, wLog, dir, row, import_proc_type, isCheck), _
                           procCount, wLog, dir)
    End Sub

    ''' <summary>
    ''' 関連ファイル情報登録（ファイルはlinkFilePathから共有フォルダへコピー）
    ''' </summary>
    Public Sub FileInsert(ByRef worker As BackgroundWorker, ByRef sqlCn As BaseQuery, ByRef csvRecords As ArrayList, ByVal linkFilePath As String, ByRef filePath As String, ByRef procCount As Integer)
        Dim e As New ErrCheck
        Dim q As BaseQuery = sqlCn
        Dim wLog As New Log
        Dim dir As String = System.IO.Path.GetDirectoryName(filePath)
        ' An empty link path falls back to the CSV file's own folder.
        If linkFilePath = "" Then
            linkFilePath = dir
        End If
        ' This resolved folder is handed to the check function through the lambda, alongside the
        ' log folder.
        Dim linkDir As String = linkFilePath
        ImportByInputCheck(worker, q, csvRecords, "関連ファイル情報", New Integer() {0, 1, 2, 3, 4}, _
                           Function(rec, row, isCheck) e.InputCheckForFile(q, rec, wLog, dir, row, linkDir, import_proc_type, isCheck), _
                           procCount, wLog, dir)
    End Sub

    ''' <summary>
    ''' ユーザマスタ情報登録
    ''' </summary>
    Public Sub UserMasterInsert(ByRef worker As BackgroundWorker, ByRef sqlCn As BaseQuery, ByRef csvRecords As ArrayList, ByRef filePath As String, ByRef procCount As Integer)
        Dim e As New ErrCheck
        Dim q As BaseQuery = sqlCn
        Dim wLog As New Log
        Dim dir As String = System.IO.Path.GetDirectoryName(filePath)
        ' Only column 1 forms the duplicate key here, whereas the other imports in this file all
        ' start their keys at column 0.
        ImportByInputCheck(worker, q, csvRecords, "ユーザマスタ情報", New Integer() {1}, _
                           Function(rec, row, isCheck) e.InputCheckForMstUser(q, rec, wLog, dir, row, import_proc_type, isCheck), _
                           procCount, wLog, dir)
    End Sub

    ''' <summary>
    ''' グループマスタ情報登録
    ''' </summary>
    Public Sub GroupMasterInsert(ByRef worker As BackgroundWorker, ByRef sqlCn As BaseQuery, ByRef csvRecords As ArrayList, ByRef filePath As String, ByRef procCount As Integer)
        Dim e As New ErrCheck
        Dim q As BaseQuery = sqlCn
        Dim wLog As New Log
        Dim dir As String = System.IO.Path.GetDirectoryName(filePath)
        ' Column 0 alone is the duplicate key.
        ImportByInputCheck(worker, q, csvRecords, "グループマスタ情報", New Integer() {0}, _
                           Function(rec, row, isCheck) e.InputCheckForMstGroup(q, rec, wLog, dir, row, import_proc_type, isCheck), _
                           procCount, wLog, dir)
    End Sub

    ''' <summary>
    ''' 協力業者マスタ情報登録
    ''' </summary>
    Public Sub SubcontractorMasterInsert(ByRef worker As BackgroundWorker, ByRef sqlCn As BaseQuery, ByRef csvRecords As ArrayList, ByRef filePath As String, ByRef procCount As Integer)
        Dim e As New ErrCheck
        Dim q As BaseQuery = sqlCn
        Dim wLog As New Log
        Dim dir As String = System.IO.Path.GetDirectoryName(filePath)
        ' Keyed on column 0 alone, as for the group master.
        ImportByInputCheck(worker, q, csvRecords, "協力業者マスタ情報", New Integer() {0}, _
                           Function(rec, row, isCheck) e.InputCheckForMstSubcontractor(q, rec, wLog, dir, row, import_proc_type, isCheck), _
                           procCount, wLog, dir)
    End Sub

    ''' <summary>
    ''' 担当者マスタ情報登録
    ''' </summary>
    Public Sub PersonMasterInsert(ByRef worker As BackgroundWorker, ByRef sqlCn As BaseQuery, ByRef csvRecords As ArrayList, ByRef filePath As String, ByRef procCount As Integer)
        Dim e As New ErrCheck
        Dim q As BaseQuery = sqlCn
        Dim wLog As New Log
        Dim dir As String = System.IO.Path.GetDirectoryName(filePath)
        ' Columns 0 and 1 together form the duplicate key, so rows that repeat only one of them
        ' are both imported.
        ImportByInputCheck(worker, q, csvRecords, "担当者マスタ情報", New Integer() {0, 1}, _
                           Function(rec, row, isCheck) e.InputCheckForMstPerson(q, rec, wLog, dir, row, import_proc_type, isCheck), _
                           procCount, wLog, dir)
    End Sub
#End Region

End Class
