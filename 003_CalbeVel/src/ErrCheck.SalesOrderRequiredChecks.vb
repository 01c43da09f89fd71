' Checks that the required columns of one sales-order CSV row are non-empty before the row is
' registered. Each column in a fixed set of indexes is read and stripped of surrounding double
' quotes. An empty result writes a log line tagged with the row number and the current time, then
' clears the caller's flag. Every check runs even after one fails, so a single row can log several
' messages. The flag is only ever set to False here, so the caller must set it to True beforehand
' and read it afterwards.
Partial Public Class ErrCheck
    ''' <summary>
    ''' ret is passed ByRef so the result reaches the caller. csvRecord must hold at least 42
    ''' elements, because index 41 is read unconditionally; a shorter row throws
    ''' IndexOutOfRangeException before the later checks run.
    ''' </summary>
    Public Sub CheckMstSalesOrder(ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)
        Dim myUtil As New Util
        Dim custTel1 As String
        Dim bukkenTel As String
        Dim reqDate As String
        Dim reqTanto As String
        Dim reqTantoGroup As String
        Dim salesTanto1 As String
        Dim salesTantoGroup1 As String
        Dim jobType As String
        Dim inquiryType As String
        Dim rank As String
        Dim koujiName As String
        Dim mitsuDate As String
        Dim mitsuTanto As String
        Dim mitsuTantoGroup As String
        Dim juchuDate As String
        Dim juchuKingaku As String
        Dim cost As String

        ' Trim only removes quote characters, not spaces. For example, a field `"  "` becomes two
        ' spaces, which is not equal to "" and passes the check.
        custTel1 = csvRecord(1).ToString().Trim(""""c)
        If custTel1 = "" Then
            ' The bracketed number is rowNumber + 1, so a rowNumber of 0 is logged as [1].
            ' TimeString gives the current system time as text.
            myLog.writeLog(logDir, "受注情報：顧客電話番号1が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString() & "](" & TimeString & ")")
            ' Failures never return early, so later columns are still checked and logged for the
            ' same row.
            ret = False
        End If

        bukkenTel = csvRecord(2).ToString().Trim(""""c)
        If bukkenTel = "" Then
            myLog.writeLog(logDir, "受注情報：物件電話番号が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString() & "](" & TimeString & ")")
            ret = False
        End If

        reqDate = csvRecord(3).ToString().Trim(""""c)
        If reqDate = "" Then
            myLog.writeLog(logDir, "受注情報：受付日が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString() & "](" & TimeString & ")")
            ret = False
        End If

        reqTanto = csvRecord(4).ToString().Trim(""""c)
        If reqTanto = "" Then
            myLog.writeLog(logDir, "受注情報：受付担当者が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString() & "](" & TimeString & ")")
            ret = False
        End If

        reqTantoGroup = csvRecord(5).ToString().Trim(""""c)
        If reqTantoGroup = "" Then
            myLog.writeLog(logDir, "受注情報：受付担当者グループ名が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString() & "](" & TimeString & ")")
            ret = False
        End If

        salesTanto1 = csvRecord(6).ToString().Trim(""""c)
        If salesTanto1 = "" Then
            myLog.writeLog(logDir, "受注情報：営業担当者が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString() & "](" & TimeString & ")")
            ret = False
        End If

        salesTantoGroup1 = csvRecord(7).ToString().Trim(""""c)
        If salesTantoGroup1 = "" Then
            myLog.writeLog(logDir, "受注情報：営業担当者グループ名が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString() & "](" & TimeString & ")")
            ret = False
        End If

        ' Column 10 is checked before columns 8 and 9. This order only affects the order of the
        ' log lines, not the result in ret.
        jobType = csvRecord(10).ToString().Trim(""""c)
        If jobType = "" Then
            myLog.writeLog(logDir, "受注情報：工事形態が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString() & "](" & TimeString & ")")
            ret = False
        End If

        inquiryType = csvRecord(8).ToString().Trim(""""c)
        If inquiryType = "" Then
            myLog.writeLog(logDir, "受注情報：引合区分が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString() & "](" & TimeString & ")")
            ret = False
        End If

        rank = csvRecord(9).ToString().Trim(""""c)
        If rank = "" Then
            myLog.writeLog(logDir, "受注情報：ランクが入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString() & "](" & TimeString & ")")
            ret = False
        End If

        ' Columns 11 to 15 are skipped, so they may be empty without affecting ret.
        koujiName = csvRecord(16).ToString().Trim(""""c)
        If koujiName = "" Then
            myLog.writeLog(logDir, "受注情報：工事名が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString() & "](" & TimeString & ")")
            ret = False
        End If

        mitsuDate = csvRecord(17).ToString().Trim(""""c)
        If mitsuDate = "" Then
            myLog.writeLog(logDir, "受注情報：見積り日が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString() & "](" & TimeString & ")")
            ret = False
        End If

        mitsuTanto = csvRecord(18).ToString().Trim(""""c)
        If mitsuTanto = "" Then
            myLog.writeLog(logDir, "受注情報：見積り担当者が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString() & "](" & TimeString & ")")
            ret = False
        End If

        mitsuTantoGroup = csvRecord(19).ToString().Trim(""""c)
        If mitsuTantoGroup = "" Then
            myLog.writeLog(logDir, "受注情報：見積り担当者グループ名が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString() & "](" & TimeString & ")")
            ret = False
        End If

        ' Columns 20 to 26 and 28 to 39 are not required here.
        juchuDate = csvRecord(27).ToString().Trim(""""c)
        If juchuDate = "" Then
            myLog.writeLog(logDir, "受注情報：受注日が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString() & "](" & TimeString & ")")
            ret = False
        End If

        ' Only emptiness is tested. A non-numeric amount such as "abc" passes this check.
        juchuKingaku = csvRecord(40).ToString().Trim(""""c)
        If juchuKingaku = "" Then
            myLog.writeLog(logDir, "受注情報：最終受注金額が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString() & "](" & TimeString & ")")
            ret = False
        End If

        ' This is the highest index read, and it sets the minimum row length described above.
        cost = csvRecord(41).ToString().Trim(""""c)
        If cost = "" Then
            myLog.writeLog(logDir, "受注情報：最終原価が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString() & "](" & TimeString & ")")
            ret = False
        End If

    End Sub

End Class
