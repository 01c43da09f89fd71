Partial Public Class ErrCheck

#Region "名称マスタ情報入力情報チェック"
    ''' <summary>
    ''' 名称マスタ情報入力情報チェック（区分名, 名称, 名称2（診断の診断器具））
    ''' </summary>
    ''' <param name="IsCheck">True：チェックのみ（"1"=エラー、"0"=正常）、False：登録SQLを返す（"0"のみ=登録なし）</param>
    ''' <returns>ArrayList</returns>
    Public Function InputCheckForMstName(ByRef sqlCn As BaseQuery, ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByVal import_proc_type As String, ByVal IsCheck As Boolean) As ArrayList
        ' Validates one three-field name-master row. With IsCheck True it returns a single "1"
        ' (error) or "0" (valid). Otherwise it returns zero to two SQL statements, or a single "0"
        ' when the row is already registered and is not being updated.
        Dim util As New Util
        Dim ls_arylist As New ArrayList
        Dim err As Boolean = True
        ' The log tag is one-based. For example, rowNumber 0 gives "[1](hh:mm:ss)".
        Dim rowStr As String = "[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
        Dim div As String
        Dim name As String
        Dim name2 As String
        Dim nameDiv As String = ""
        Dim ds As DataSet
        Dim seq As Integer
        Dim smdSeq As Integer = 0

        ' The field-count failure returns "1" in check mode and "0" in register mode. Both count
        ' as "nothing to register" for the caller.
        If csvRecord.Length <> 3 Then
            myLog.writeLog(logDir, "●名称マスタ情報：CSVファイルは正しくありません。登録をスキップしました。" + rowStr)
            ls_arylist.Add(IIf(IsCheck, "1", "0"))
            Return ls_arylist
        End If
        ' Each field goes through CheckTextEscape, and then its surrounding double quotes
        ' (Chr(&H22)) are trimmed.
        div = util.CheckTextEscape(csvRecord(0)).Trim(Chr(&H22))
        name = util.CheckTextEscape(csvRecord(1)).Trim(Chr(&H22))
        name2 = util.CheckTextEscape(csvRecord(2)).Trim(Chr(&H22))

        ' A division mapped to "SMS" is rejected here. SMS rows are built only by the name2 branch
        ' of an SMD row further down. On failure nameDiv stays "".
        If mNameDivHashtable.ContainsKey(div) = False OrElse CStr(mNameDivHashtable(div)) = "SMS" Then
            myLog.writeLog(logDir, "名称マスタ情報：区分名が正しくありません。登録をスキップしました。" + rowStr)
            err = False
        Else
            nameDiv = CStr(mNameDivHashtable(div))
        End If
        ' Every failed check logs and clears err, but checking continues, so all of a row's
        ' problems are logged in one pass.
        If name = "" Then
            myLog.writeLog(logDir, "名称マスタ情報：名称が入力されてません。登録をスキップしました。" + rowStr)
            err = False
        End If
        If Not util.CheckLength(name, 50) Then
            myLog.writeLog(logDir, "名称マスタ情報：名称の文字数が制限(50)を超えています。登録をスキップしました。" + rowStr)
            err = False
        End If
        If Not util.CheckLength(name2, 50) Then
            myLog.writeLog(logDir, "名称マスタ情報：名称2の文字数が制限(50)を超えています。登録をスキップしました。" + rowStr)
            err = False
        End If

        ' Check mode returns before any database access.
        If IsCheck Then
            ls_arylist.Add(IIf(err, "0", "1"))
            Return ls_arylist
        End If
        ' An invalid row in register mode returns an empty list, because its reasons were already
        ' logged.
        If Not err Then
            Return ls_arylist
        End If

        '区分・名称の存在チェック
        ds = New DataSet
        sqlCn.SelectSql(" SELECT SEQ FROM TBL_NAME WHERE NAME_DIV = '" & nameDiv & "' AND NAME = '" & name & "'", ds)
        If ds.Tables(0).Rows.Count = 0 Then
            ds = New DataSet
            ' A new name gets the division's highest SEQ plus one. ISNULL makes an empty division
            ' start at 1.
            sqlCn.SelectSql(" SELECT ISNULL(MAX(SEQ), 0) AS MAX FROM TBL_NAME WHERE NAME_DIV = '" & nameDiv & "'", ds)
            ' For example, an empty SMD division gives MAX 0, so seq is 1, and the next line
            ' raises it to 11.
            seq = CInt(ds.Tables(0).Rows(0).Item("MAX")) + 1
            '診断（SMD）の連番は診断器具（SMS = SMD×100＋n）の上2桁になるため11から
            If nameDiv = "SMD" AndAlso seq < 11 Then seq = 11
            ls_arylist.Add(" INSERT INTO TBL_NAME (NAME_DIV, SEQ, DIV, NAME) VALUES ('" & nameDiv & "', '" & seq & "', '" & div & "', '" & name & "')")
            ' smdSeq keeps the new SEQ so the instrument range below can be derived before the
            ' INSERT has run.
            smdSeq = seq
        ElseIf nameDiv <> "SMD" OrElse name2 = "" Then
            If import_proc_type = "2" Then
                ls_arylist.Add(" UPDATE TBL_NAME SET DIV = '" & div & "' WHERE NAME_DIV = '" & nameDiv & "' AND NAME = '" & name & "'")
            Else
                myLog.writeLog(logDir, "名称マスタ情報：名称情報が既に登録されています。登録をスキップしました。" + rowStr)
                ls_arylist.Add("0")
            End If
            Return ls_arylist
        Else
            ' When the SMD name exists and name2 is given, its stored SEQ becomes the base of the
            ' instrument range.
            smdSeq = CInt(ds.Tables(0).Rows(0).Item("SEQ"))
        End If

        '診断器具（SMS）：DIVは診断名
        If nameDiv = "SMD" AndAlso name2 <> "" Then
            ds = New DataSet
            ' An SMS row stores the diagnosis name in DIV, so an instrument is identified by DIV =
            ' name and NAME = name2.
            sqlCn.SelectSql(" SELECT SEQ FROM TBL_NAME WHERE NAME_DIV = 'SMS' AND DIV = '" & name & "' AND NAME = '" & name2 & "'", ds)
            If ds.Tables(0).Rows.Count = 0 Then
                ds = New DataSet
                ' Instrument SEQs lie strictly between smdSeq*100 and (smdSeq+1)*100, and ISNULL
                ' defaults to the lower bound. For example, smdSeq 11 searches 1101–1199, and the
                ' first instrument gets 1101.
                sqlCn.SelectSql(" SELECT ISNULL(MAX(SEQ), " & smdSeq * 100 & ") AS MAX FROM TBL_NAME WHERE NAME_DIV = 'SMS' AND SEQ > " & smdSeq * 100 & " AND SEQ < " & (smdSeq + 1) * 100, ds)
                ' When the SMD row was new, the list now holds the SMD INSERT followed by this SMS
                ' INSERT.
                ls_arylist.Add(" INSERT INTO TBL_NAME (NAME_DIV, SEQ, DIV, NAME) VALUES ('SMS', '" & CInt(ds.Tables(0).Rows(0).Item("MAX")) + 1 & "', '" & name & "', '" & name2 & "')")
            ElseIf ls_arylist.Count = 0 Then
                If import_proc_type = "2" Then
                    ls_arylist.Add(" UPDATE TBL_NAME SET DIV = '" & name & "' WHERE NAME_DIV = 'SMS' AND DIV = '" & name & "' AND NAME = '" & name2 & "'")
                Else
                    myLog.writeLog(logDir, "名称マスタ情報：名称情報が既に登録されています。登録をスキップしました。" + rowStr)
                    ls_arylist.Add("0")
                End If
            End If
        End If
        ' The list is empty when no statement was produced. An empty list is returned this way
        ' when the SMD row exists and the instrument also exists.
        Return ls_arylist
    End Function
#End Region

#Region "担当者目標マスタ 登録SQL作成"
    ''' <summary>
    ''' 担当者目標マスタの登録（更新）SQLを作成する。担当者・グループは呼び出し元で登録済み。
    ''' </summary>
    ''' <returns>SQL文（登録しない場合は空文字）</returns>
    Public Function getInsertMstPersonTargetSql(ByRef sqlCn As BaseQuery, ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByVal import_proc_type As String) As String
        ' Returns one INSERT or UPDATE for a person's yearly target, or "" when the person is not
        ' found or the year exists outside update mode. Indices 0 to 26 of csvRecord are read.
        Dim util As New Util
        Dim ds As New DataSet
        Dim year As String = util.CheckTextEscape(csvRecord(0)).Trim(Chr(&H22))
        Dim personName As String = util.CheckTextEscape(csvRecord(1)).Trim(Chr(&H22))
        Dim groupName As String = util.CheckTextEscape(csvRecord(2)).Trim(Chr(&H22))
        Dim personCd As String
        Dim groupCd As String
        ' The months run in fiscal order from April to March. Month k pairs with amounts(k) for
        ' gross margin and amounts(k + 12) for sales.
        Dim months() As Integer = {4, 5, 6, 7, 8, 9, 10, 11, 12, 1, 2, 3}
        Dim amounts(23) As String
        Dim sqlSb As New System.Text.StringBuilder

        ' The person is resolved by name and group name together, and the first matching row is
        ' used.
        sqlCn.SelectSql(" SELECT PERSON_CD, GROUP_CD FROM TBL_MST_PERSON WHERE NAME = '" & personName & "' AND GROUP_NAME = '" & groupName & "'", ds)
        If ds.Tables(0).Rows.Count = 0 Then
            Return ""
        End If
        personCd = CStr(ds.Tables(0).Rows(0).Item("PERSON_CD"))
        groupCd = CStr(ds.Tables(0).Rows(0).Item("GROUP_CD"))

        ' Fields 3–14 are the twelve gross-margin amounts and fields 15–26 the twelve sales
        ' amounts. Blank amounts become "0".
        For k As Integer = 0 To 23
            amounts(k) = util.CheckTextEscape(csvRecord(k + 3)).Trim(Chr(&H22))
            If amounts(k) = "" Then amounts(k) = "0"
        Next

        ds = New DataSet
        sqlCn.SelectSql(" SELECT TARGET_YEAR FROM TBL_MST_PERSONS_TARGET WHERE TARGET_YEAR = '" & year & "' AND PERSON_CD = '" & personCd & "' AND GROUP_CD = '" & groupCd & "'", ds)
        If ds.Tables(0).Rows.Count > 0 Then
            If import_proc_type <> "2" Then
                myLog.writeLog(logDir, "担当者目標マスタ情報：担当者目標情報が既に登録されています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")")
                Return ""
            End If
            sqlSb.Append(" UPDATE TBL_MST_PERSONS_TARGET SET ")
            For k As Integer = 0 To 11
                ' For example, k = 0 emits " GROSS_MARGIN_4 = 'amounts(0)', SALES_4 =
                ' 'amounts(12)'". Only the first pair has no leading comma.
                sqlSb.Append(IIf(k = 0, "", ",") & " GROSS_MARGIN_" & months(k) & " = '" & amounts(k) & "'")
                sqlSb.Append(", SALES_" & months(k) & " = '" & amounts(k + 12) & "'")
            Next
            sqlSb.Append(" WHERE TARGET_YEAR = '" & year & "' AND PERSON_CD = '" & personCd & "' AND GROUP_CD = '" & groupCd & "'")
        Else
            sqlSb.Append(" INSERT INTO TBL_MST_PERSONS_TARGET (TARGET_YEAR, PERSON_CD, GROUP_CD")
            For k As Integer = 0 To 11
                sqlSb.Append(", GROSS_MARGIN_" & months(k) & ", SALES_" & months(k))
            Next
            ' The values follow the column order built above: year, person, group, then a
            ' margin/sales pair per month.
            sqlSb.Append(") VALUES ('" & year & "', '" & personCd & "', '" & groupCd & "'")
            For k As Integer = 0 To 11
                sqlSb.Append(", '" & amounts(k) & "', '" & amounts(k + 12) & "'")
            Next
            sqlSb.Append(")")
        End If
        Return sqlSb.ToString
    End Function
#End Region

End Class
