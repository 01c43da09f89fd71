''' <summary>
''' Shared helpers for the program: input validators (most return 0 for OK and a negative number for
''' an error), SQL string escaping, status name and code conversion, zip-code dictionary calls,
''' rounding and money formatting, error-message text and a recursive directory delete. The one
''' piece of state that spans calls is ROCK_OBJ: LockCustomer or LockBusiness opens a transaction on
''' it that holds update locks until unLockCustomer commits it, while checkLockCustomer and
''' checkLockBusiness probe from a separate connection whether such a lock is held. The zip-code
''' routines read SERVER_NAME here and DATABASE, DBUSER and PASSWORD from mdl_Constant each time
''' they build a connection string, so those must be set before any of them runs.
''' </summary>
Module mdl_Common

    ''' <summary>
    ''' Used with the "\SQLEXPRESS" instance name in the connection strings of insertAddress,
    ''' searchAddress and deleteAddressDictionary.
    ''' </summary>
    Public SERVER_NAME As String
    Public LOGIN_ID As String

    Public HOUSE_KARTE_URL As String = "http://localhost/me/WebFormMyId.aspx"


    ''' <summary>
    ''' Holds the transaction opened by LockCustomer or LockBusiness until unLockCustomer commits
    ''' it; each Lock call assigns a new object here, and unLockCustomer fails with
    ''' NullReferenceException if no Lock call has run.
    ''' </summary>
    Public ROCK_OBJ As clsSQLEX
    ''' <summary>
    ''' Returns the mdl_Constant file-type value for the installed Excel, or -1 when Excel reports an
    ''' unlisted version. It starts an Excel instance with CreateObject, as the outputs do, only to
    ''' read Version; CreateObject raises an error when there is no Excel.
    ''' </summary>
    Public Function getExcelFileType() As Integer

        'Excelのバージョン
        'https://support.microsoft.com/ja-jp/kb/224351
        Dim ExcelObj As Object
        Dim xlStr As String

        ExcelObj = CreateObject("Excel.Application")
        Dim objExcel As Type = ExcelObj.GetType()
        If objExcel Is Nothing Then
            Return -1

        Else


            'エクセルのバージョンを取得（呼び出し時）
            xlStr = objExcel.InvokeMember("Version", Reflection.BindingFlags.GetProperty, Nothing, ExcelObj, Nothing).ToString()
            ' Excel is quit and released before the version is compared, so the instance is closed
            ' on every return path; only the string in xlStr is still used.
            objExcel.InvokeMember("Quit", Reflection.BindingFlags.InvokeMethod, Nothing, ExcelObj, Nothing)
            If System.Runtime.InteropServices.Marshal.IsComObject(ExcelObj) Then
                System.Runtime.InteropServices.Marshal.ReleaseComObject(ExcelObj)
            End If

            ' The version string is compared exactly, so "16.0" maps to Excel_2016 but any other
            ' form falls to -1. Both "15.0" and "16.0" give Excel_2016.
            If xlStr = "9.0" Then
                Return mdl_Constant.EXCEL_2000
            ElseIf xlStr = "10.0" Then
                Return mdl_Constant.EXCEL_2002
            ElseIf xlStr = "11.0" Then
                Return mdl_Constant.Excel_2003

            ElseIf xlStr = "12.0" Then
                Return mdl_Constant.Excel_2007
            ElseIf xlStr = "13.0" Then
                Return mdl_Constant.Excel_2010
            ElseIf xlStr = "14.0" Then
                Return mdl_Constant.Excel_2013
            ElseIf xlStr = "15.0" Then
                Return mdl_Constant.Excel_2016
            ElseIf xlStr = "16.0" Then
                Return mdl_Constant.Excel_2016
            Else

                Return -1
            End If

        End If


    End Function

    Public Function getStatusName(ByVal status_code As Integer) As String
        ' Array positions 1 to 6 line up with the STATUS_* constants in mdl_Constant, so
        ' getStatusName(2) returns 受注. Position 0 gives an empty name; any code below 0 or above 6
        ' throws IndexOutOfRangeException.
        Dim status As String() = New String(6) {"", "折衝中", "受注", "引渡し", "逸注", "中止", "延期"}
        Return status(status_code)
    End Function



    Public Function getStatusCode(ByVal status_name As String) As Integer
        ' Left at its default 0 when no name matches, so an unknown or empty status name returns
        ' 0, the same code getStatusName shows as blank.
        Dim status_code As Integer
        If status_name = "折衝中" Then
            status_code = STATUS_NEGOTIATIONS
        End If
        If status_name = "受注" Then
            status_code = STATUS_ORDER
        End If
        If status_name = "引渡し" Then
            status_code = STATUS_DELIVERY
        End If
        If status_name = "逸注" Then
            status_code = STATUS_CANCEL
        End If
        If status_name = "中止" Then
            status_code = STATUS_STOP
        End If
        If status_name = "延期" Then

            status_code = STATUS_DEFERMENT
        End If

        Return status_code
    End Function


    Public Function convertDBNull(ByVal value As Object) As String

        ' DBNull becomes ""; any other value goes through the implicit String conversion, which
        ' throws InvalidCastException for a value that cannot convert.
        If Not IsDBNull(value) Then

            Return value
        Else

            Return ""

        End If
    End Function

    Public Function convertDBNull_int(ByVal value As Object) As Integer

        ' DBNull becomes 0; other values are converted implicitly, so "12" returns 12 and a
        ' non-numeric string throws InvalidCastException.
        If Not IsDBNull(value) Then

            Return value
        Else

            Return 0

        End If
    End Function



    Public Function checkDate(ByVal year As String, month As String, day As String) As Integer
        ' All three parts filled: 0 if they form a valid date, -2 if not (2020, 2, 30 builds
        ' "2020/2/30" and returns -2). All three empty: 0. Any mix of filled and empty: -1.
        If Not year = "" And Not month = "" And Not day = "" Then

            Dim checkstr As String = year + "/" + month + "/" + day

            '日付チェックの形式変更により
            If Not IsDate(checkstr) Then
                Return -2
            End If
            Return 0

        ElseIf year = "" And month = "" And day = "" Then
            Return 0
        Else
            Return -1
        End If
    End Function

    Public Function checkPhoneNumder(ByVal top As String, middle As String, bottom As String) As Integer
        ' Only checks that the three parts are all filled or all empty (0) rather than a mix (-1);
        ' their contents are not checked.
        If Not top = "" And Not middle = "" And Not bottom = "" Then

            Return 0

        ElseIf top = "" And middle = "" And bottom = "" Then
            Return 0
        Else
            Return -1
        End If
    End Function

    Public Sub insertAddress(ByVal filename As String)
        ' The dictionary object is disposed before the result is looked at; any non-zero result
        ' shows the registration error dialog.
        Dim zip As New zip_code_search.zip_code_search("Driver={SQL Server};SERVER=" + SERVER_NAME + "\SQLEXPRESS;DATABASE=" + DATABASE + ";UID=" + DBUSER + ";PWD=" + PASSWORD + ";")
        Dim ret As Integer = zip.registZipCodeDictionary(filename)
        zip.Dispose()
        If ret <> 0 Then
            'エラー発生 DBエラーの場合はエラーになる
            mdl_Err.ErrMsgDialog("住所・郵便番号登録エラー")
        End If
    End Sub
    Public Sub searchAddress(ByVal zip_top As String, zip_bottom As String, ByRef address As String)
        Dim zip As New zip_code_search.zip_code_search("Driver={SQL Server};SERVER=" + SERVER_NAME + "\SQLEXPRESS;DATABASE=" + DATABASE + ";UID=" + DBUSER + ";PWD=" + PASSWORD + ";")
        Dim add_list As New ArrayList

        Dim ds As DataSet = Nothing
        ' The two zip halves are joined with no separator. -3 shows a "no address" message; 0 with
        ' one hit sets address directly; 0 with several hits lets the user pick from ds.Tables(0)
        ' and sets address only on OK. Any other result, or 0 with no hits, leaves address
        ' unchanged.
        Dim ret As Integer = zip.searchAddressFromZipCode(zip_top + zip_bottom, add_list, ds)
        zip.Dispose()
        If ret = -3 Then
            mdl_Err.ErrMsgDialog("該当する住所がありません。")
        ElseIf ret = 0 Then
            If add_list.Count = 1 Then
                address = add_list(0)
            ElseIf add_list.Count > 1 Then
                Dim form As New frm_select_address
                form.dg_list.DataSource = ds.Tables(0)
                If form.ShowDialog = Windows.Forms.DialogResult.OK Then
                    address = form.select_address
                End If
            End If
        End If

    End Sub

    Public Sub deleteAddressDictionary(ByVal todoufuken As String)
        Dim zip As New zip_code_search.zip_code_search("Driver={SQL Server};SERVER=" + SERVER_NAME + "\SQLEXPRESS;DATABASE=" + DATABASE + ";UID=" + DBUSER + ";PWD=" + PASSWORD + ";")
        Dim ret As Integer = zip.deleteAddressFromKenmei(todoufuken)
        zip.Dispose()
        ' Here -1 counts as success and any other result shows the delete error, unlike
        ' insertAddress where 0 is success.
        If ret <> -1 Then
            mdl_Err.ErrMsgDialog("住所・郵便番号削除エラー")
        End If

    End Sub


    Public Function escapeStr(ByVal value As String) As String
        ' Doubles single quotes so the value can sit inside a SQL string literal: O'Neil becomes
        ' O''Neil.
        Return value.Replace("'", "''")
    End Function
    ''' <summary>
    ''' Also doubles "#" and prefixes % and _ with "#", so the LIKE clause that uses the result must
    ''' declare "#" as its escape character. For example 10%_a#' becomes 10#%#_a##''.
    ''' </summary>
    Public Function escapeStrForLikeSearch(ByVal value As String) As String

        Dim value_tmp As String = value.Replace("'", "''")
        ' The "#" doubling has to come before the % and _ prefixing; in the other order the escape
        ' characters just added would be doubled too.
        value_tmp = value_tmp.Replace("#", "##")

        value_tmp = value_tmp.Replace("%", "#" + "%")
        value_tmp = value_tmp.Replace("_", "#" + "_")

        Return value_tmp

    End Function

    Public Sub splitDate(ByVal indate As String, ByRef year As String, ByRef month As String, ByRef day As String)

        If Not indate = "" Then
            ' Splitting on "/" gives 1 to 3 parts, for example "2020/5" gives year 2020, month 5
            ' and an empty day. With 4 or more parts none of the three outputs is assigned.
            Dim dates() As String = indate.Split("/")
            If dates.Length = 1 Then
                year = dates(0)
                month = ""
                day = ""
            ElseIf dates.Length = 2 Then
                year = dates(0)
                month = dates(1)
                day = ""
            ElseIf dates.Length = 3 Then
                year = dates(0)
                month = dates(1)
                day = dates(2)
            End If
        Else
            year = ""
            month = ""
            day = ""

        End If


    End Sub

    ''' <summary>
    ''' Does nothing when the folder does not exist; otherwise hands off to the recursive overload
    ''' below.
    ''' </summary>
    Public Sub DeleteDirectory(ByVal stDirPath As String)

        '削除確認
        If System.IO.Directory.Exists(stDirPath) = False Then
            Exit Sub
        End If

        'フォルダを削除
        DeleteDirectory(New System.IO.DirectoryInfo(stDirPath))

    End Sub

    Private Sub DeleteDirectory(ByVal hDirectoryInfo As System.IO.DirectoryInfo)

        Dim hFileInfo As System.IO.FileInfo
        Dim hSubDirectoryInfo As System.IO.DirectoryInfo

        'ファイル削除
        For Each hFileInfo In hDirectoryInfo.GetFiles()

            'ReadOnlyの場合は、ReadOnly属性を解除する
            If (hFileInfo.Attributes And System.IO.FileAttributes.ReadOnly) = System.IO.FileAttributes.ReadOnly Then
                ' Setting Normal clears every other attribute on the file as well; the read-only
                ' flag has to go because a recursive Delete fails on read-only entries.
                hFileInfo.Attributes = System.IO.FileAttributes.Normal
            End If

        Next

        'サブディレクトリを再帰処理
        For Each hSubDirectoryInfo In hDirectoryInfo.GetDirectories()
            ' Subfolders are handled first, so their files and folders lose read-only before the
            ' final Delete(True) removes the whole tree.
            DeleteDirectory(hSubDirectoryInfo)
        Next

        'ReadOnly属性を解除
        If (hDirectoryInfo.Attributes And _
                    System.IO.FileAttributes.ReadOnly) = _
                    System.IO.FileAttributes.ReadOnly Then

            ' Setting the attributes to Directory alone removes ReadOnly along with any other
            ' flags on the folder.
            hDirectoryInfo.Attributes = System.IO.FileAttributes.Directory

        End If

        'ディレクトリを削除
        hDirectoryInfo.Delete(True)

    End Sub


    ''' <summary>
    ''' Cuts toward zero at iDigits decimals: 1.239 with 2 gives Floor(123.9)/100 = 1.23, and -1.239
    ''' gives Ceiling(-123.9)/100 = -1.23.
    ''' </summary>
    Public Function ToRoundDown(ByVal dValue As Double, ByVal iDigits As Integer) As Double

        Dim dCoef As Double = System.Math.Pow(10, iDigits)

        If dValue > 0 Then
            Return System.Math.Floor(dValue * dCoef) / dCoef
        Else
            Return System.Math.Ceiling(dValue * dCoef) / dCoef
        End If

    End Function


    ''' <summary>
    ''' Inside the transaction, the UPDLOCK row lock on this customer is held until unLockCustomer
    ''' commits. LOCK_TIMEOUT 0 makes the select fail at once rather than wait when another session
    ''' already holds the row.
    ''' </summary>
    Public Sub LockCustomer(ByVal customer_cd As String)

        '重複ログイン対策
        ROCK_OBJ = New clsSQLEX
        ROCK_OBJ.BeginTransaction()
        Dim sql As String
        ' Turns on trace flag 1211 server-wide (the -1 argument) before the locking selects run.
        sql = "DBCC TRACEON (1211, -1)"
        ROCK_OBJ.SQLExec(sql)
        sql = "SET LOCK_TIMEOUT 0 SELECT * FROM TBL_CUSTOMER WITH (ROWLOCK, UPDLOCK) WHERE customer_cd='" + Replace(customer_cd, "'", "''") + "'"
        ROCK_OBJ.SQLExec(sql)

    End Sub

    ''' <summary>
    ''' Locks the business row and, through the join, its customer row in the same transaction, so
    ''' the one commit in unLockCustomer releases both. Unlike LockCustomer, this sequence issues no
    ''' SET LOCK_TIMEOUT.
    ''' </summary>
    Public Sub LockBusiness(ByVal business_cd As String)

        '重複ログイン対策
        ROCK_OBJ = New clsSQLEX
        ROCK_OBJ.BeginTransaction()
        Dim sql As String
        sql = "DBCC TRACEON (1211, -1)"
        ROCK_OBJ.SQLExec(sql)

        sql = "SELECT * "
        sql = sql + "FROM TBL_BUSINESS bus  WITH (ROWLOCK, UPDLOCK) "
        sql = sql + "WHERE bus.BUSINESS_CD='" + Replace(business_cd, "'", "''") + "'"
        ROCK_OBJ.SQLExec(sql)

        sql = "SELECT cus.* "
        sql = sql + "FROM TBL_CUSTOMER cus WITH (ROWLOCK, UPDLOCK) "
        sql = sql + "INNER JOIN TBL_BUSINESS bus ON bus.CUSTOMER_CD=cus.CUSTOMER_CD "
        sql = sql + "AND bus.BUSINESS_CD='" + Replace(business_cd, "'", "''") + "'"
        ROCK_OBJ.SQLExec(sql)
    End Sub

    Public Sub unLockCustomer()

        ROCK_OBJ.CommitTransaction()

    End Sub
    ''' <summary>
    ''' Runs on its own clsSQL connection, outside ROCK_OBJ's transaction. The UPDATE sets the code
    ''' to its own value, so it changes no data but needs a lock that conflicts with an UPDLOCK held
    ''' elsewhere; with LOCK_TIMEOUT 0 it errors immediately instead of waiting.
    ''' </summary>
    Public Function checkLockCustomer(ByVal customer_cd As String) As Boolean
        Dim obj As New clsSQL

        Dim ret As Boolean = False
        Try
            obj.SQLExec("SET LOCK_TIMEOUT 0 UPDATE TBL_CUSTOMER SET  customer_cd='" + Replace(customer_cd, "'", "''") + "' WHERE customer_cd='" + Replace(customer_cd, "'", "''") + "'")
        Catch ex As System.Data.Odbc.OdbcException
            ' Only an OdbcException carrying this exact ErrorCode means "locked". Other
            ' OdbcExceptions return False, other exception types propagate, and a code with no
            ' matching row returns False.
            If ex.ErrorCode = -2146232009 Then
                'ロック中
                ret = True
            End If

        End Try

        Return ret

    End Function
    ''' <summary>
    ''' Same probe as checkLockCustomer, run against TBL_BUSINESS.
    ''' </summary>
    Public Function checkLockBusiness(ByVal business_cd As String) As Boolean
        Dim obj As New clsSQL

        Dim ret As Boolean = False
        Try
            obj.SQLExec("SET LOCK_TIMEOUT 0 UPDATE TBL_BUSINESS SET  BUSINESS_CD='" + Replace(business_cd, "'", "''") + "' WHERE BUSINESS_CD='" + Replace(business_cd, "'", "''") + "'")
        Catch ex As System.Data.Odbc.OdbcException
            If ex.ErrorCode = -2146232009 Then
                'ロック中
                ret = True
            End If

        End Try

        Return ret

    End Function

    Public Function formatMoney(ByVal value As String) As String
        Dim ret As String = ""
        If Not value = "" Then
            If IsNumeric(value) Then
                ' CLng rounds to the nearest even whole number, so "1234567" gives "1,234,567" and
                ' "12.5" gives "12". Empty or non-numeric input gives "", and a value outside the
                ' Long range throws OverflowException.
                ret = Format(CLng(value), "#,##0")
            End If
        End If
        Return ret
    End Function


    ''' <summary>
    ''' Rounds half away from zero at iDigits decimals: 1.25 with 1 gives Floor(12.5 + 0.5)/10 =
    ''' 1.3, and -1.25 gives Ceiling(-12.5 - 0.5)/10 = -1.3.
    ''' </summary>
    Public Function ToHalfAdjust(ByVal dValue As Double, ByVal iDigits As Integer) As Double

        Dim dCoef As Double = System.Math.Pow(10, iDigits)

        If dValue > 0 Then
            Return System.Math.Floor(dValue * dCoef + 0.5) / dCoef
        Else
            Return System.Math.Ceiling(dValue * dCoef - 0.5) / dCoef
        End If

    End Function

    Public Function getVersionInfo() As String

        Dim ver As Version = My.Application.Info.Version
        Dim verstr As String
        ' The build number is padded to four digits, so version 2.1.35 gives "Ver2.1.0035"; a
        ' fixed label and PROC_MODE are then appended.
        verstr = mdl_Constant.VERSION_PREFIX + CType(ver.Major(), String) + "." + CType(ver.Minor(), String) + "." + ver.Build.ToString("0000")

        Return verstr + "  （Excel2013-2016対応版）" + PROC_MODE
    End Function

    Public Function getServerVersionInfo() As String
        Dim obj As New clsSQL()

        Dim sql As String
        Dim ds As DataSet

        sql = "SELECT * FROM TBL_VERSION"

        ds = obj.SQLQuerys(sql)

        If Not ds Is Nothing Then
            ' Only the first row is read, and Rows(0) is indexed with no row-count check. A null
            ' VERSION or a Nothing dataset gives "".
            If Not IsDBNull(ds.Tables(0).Rows(0)("VERSION")) Then
                Return ds.Tables(0).Rows(0)("VERSION")
            Else
                Return ""
            End If
        Else
            Return ""
        End If

    End Function

    Public Function checkZenkakuKana(ByVal chTarget As String) As Integer
        'メソッドの引数chTargetの値が、カタカナであるかを調べる
        '戻り値：0=Ok -1=NG

        Dim i As Integer
        'i に chTargetが何文字であるかを求める
        If Not chTarget = "" Then
            For i = 1 To Len(chTarget)
                Dim s As String = Mid(chTarget, i, 1)
                '１文字ずつ評価する「全角カタカナ・全角スペース」

                If Not System.Text.RegularExpressions.Regex.IsMatch(s, "^[ァ-ー]|[　]+$") Then
                    'マッチしない場合「NG」
                    Return -1
                Else
                    'マッチする場合「OK」

                End If
            Next i
        End If

        Return 0

    End Function

    Public Function checkSuuji(ByVal chTarget As String) As Integer
        'メソッドの引数chTargetの値が、数字であるかを調べる
        '戻り値：0=Ok -1=NG

        '【１】判定する
        If Not chTarget = "" Then
            'Matchオブジェクトを作成する
            Dim r As New System.Text.RegularExpressions.Regex _
                ("\A[0-9]+\Z", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            ' Accepts one or more ASCII digits. .NET's \Z also matches before a final newline, and
            ' an empty string is never tested, so it returns 0.
            Dim m As System.Text.RegularExpressions.Match = r.Match(chTarget)
            If m.Success = False Then
                Return -1
            End If
        End If

        Return 0

    End Function

    Public Function isNumericWithPoint(ByVal chTarget As String) As Integer
        'メソッドの引数chTargetの値が、数字であるかを調べる
        '戻り値：0=Ok -1=NG

        '【１】判定する
        If Not chTarget = "" Then
            'Matchオブジェクトを作成する
            Dim r As New System.Text.RegularExpressions.Regex _
                ("^[0-9]*(\.[0-9]*)?$", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            ' Accepts at most one decimal point with optional digits on either side, so "12",
            ' "12.5", ".5", "12." and "." all return 0, while "1.2.3" returns -1.
            Dim m As System.Text.RegularExpressions.Match = r.Match(chTarget)
            If m.Success = False Then
                Return -1
            End If
        End If

        Return 0

    End Function

    Public Function isNumericWithMinus(ByVal chTarget As String) As Integer
        'メソッドの引数chTargetの値が、数字であるかを調べる
        '戻り値：0=Ok -1=NG

        '【１】判定する
        If Not chTarget = "" Then
            'Matchオブジェクトを作成する
            Dim r As New System.Text.RegularExpressions.Regex _
                ("^[-]?[1-9]*[0-9]*$")
            ' [1-9]*[0-9]* together allow any run of digits, so "-12", "007" and a lone "-" return
            ' 0; a plus sign or a decimal point returns -1.
            Dim m As System.Text.RegularExpressions.Match = r.Match(chTarget)
            If m.Success = False Then
                Return -1
            End If
        End If

        Return 0

    End Function

    Public Function checkMail(ByVal chTarget As String) As Integer
        '戻り値：0=Ok -1=NG

        '【１】判定する
        If Not chTarget = "" Then
            'Matchオブジェクトを作成する
            Dim r As New System.Text.RegularExpressions.Regex _
                ("^[a-zA-Z0-9._\-]+$")
            ' Allows only ASCII letters, digits, dot, underscore and hyphen, so input containing
            ' "@" returns -1.
            Dim m As System.Text.RegularExpressions.Match = r.Match(chTarget)
            If m.Success = False Then
                Return -1
            End If
        End If

        Return 0

    End Function


    Public Function checkEisuu(ByVal chTarget As String) As Boolean
        'メソッドの引数chTargetの値が、英数字であるかを調べる
        If Not chTarget = "" Then
            'Matchオブジェクトを作成する
            Dim r As New System.Text.RegularExpressions.Regex _
                ("^[0-9A-Za-z]+$")
            ' Unlike the checks above, this one returns a Boolean; an empty string counts as True.
            Dim m As System.Text.RegularExpressions.Match = r.Match(chTarget)
            If m.Success = False Then
                Return False
            End If
        End If
        Return True


    End Function
    '20160627 共通関数 start
    Public Function getErrMsg(ByVal errCD As String, Optional ByVal ex As Exception = Nothing) As String
        ' Codes other than 90001 get the message, the code and a yyyyMMddHHmmss timestamp. 90001
        ' (mdl_Constant.ERR_LEVEL_CODE_90001) adds the exception message when one is given and has
        ' no timestamp. An unknown code returns "".
        If errCD = "00001" Then
            Return "サーバーが見つかりません。" + vbCrLf + "（エラーコード：" + errCD + "）" + Format(Now, "yyyyMMddHHmmss")
        ElseIf errCD = "00002" Then
            Return "tcmsは認証できませんでした。" + vbCrLf + "（エラーコード：" + errCD + "）" + Format(Now, "yyyyMMddHHmmss")
        ElseIf errCD = "00003" Then
            Return "ログインID、またはパスワードが不正です。" + vbCrLf + "（エラーコード：" + errCD + "）" + Format(Now, "yyyyMMddHHmmss")
        ElseIf errCD = "10001" Then
            Return "コピー先ディレクトリが存在しません。" + vbCrLf + "（エラーコード：" + errCD + "）" + Format(Now, "yyyyMMddHHmmss")
        ElseIf errCD = "10002" Then
            Return "指定したファイルが開けません。" + vbCrLf + "（エラーコード：" + errCD + "）" + Format(Now, "yyyyMMddHHmmss")
        ElseIf errCD = "90001" Then
            If Not IsNothing(ex) Then
                Return "内部エラーが発生しました。" + vbCrLf + "（" + ex.Message + "）"
            Else
                Return "内部エラーが発生しました。"
            End If
        Else
            Return ""
        End If
    End Function
    Public Function getErrMsg_log(ByVal errCD As String, ByVal errMsg As String) As String
        Return "エラーコード：" + errCD + "    " + Format(Now, "yyyyMMddHHmmss") + "   " + errMsg
    End Function
    '20160627 共通関数 end

    '20180523要求：20180212_要求・不具合管理.xlsx №7 start
    Public Function getLinkExeFlg() As String
        Dim obj As New clsSQL()
        Dim sql As String
        Dim ds As DataSet
        sql = "SELECT * FROM TBL_LINK_EXE"

        ds = obj.SQLQuerys(sql)
        If Not ds Is Nothing Then
            If (ds.Tables(0).Rows.Count > 0) Then
                ' The function is typed String, so the 1 and 0 come back as "1" and "0". Only the
                ' first row's PROC_FLG is read; no rows, or a Nothing dataset, gives "0".
                If (ds.Tables(0).Rows(0).Item("PROC_FLG") = 1) Then
                    Return 1
                Else
                    Return 0
                End If
            Else
                Return 0
            End If
        Else
            Return 0
        End If

    End Function
    '20180523要求：20180212_要求・不具合管理.xlsx №7 end

    ''' <summary>
    ''' Opens a file or URL with the desktop's own application for it, as Process.Start does on Windows.
    ''' Mono's Process.Start never hands a document or URL on to xdg-open (it tries to run the file
    ''' itself), so there xdg-open is started with the path in its Unix form.
    ''' </summary>
    Public Sub openWithShell(ByVal target As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            ' The path is wrapped in double quotes so a path with spaces reaches xdg-open as one
            ' argument.
            System.Diagnostics.Process.Start("xdg-open", """" & target.Replace("\", "/") & """")
        Else
            System.Diagnostics.Process.Start(target)
        End If
    End Sub

End Module
