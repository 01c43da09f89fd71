' Exports one database table or joined view per call into a Shift_JIS CSV file under a fixed
' output folder. CreateCsvFile first runs the query that getDataSetByProc picks for the given type
' key. It then asks getCsvFileFullName for the file name and the header row, and writes every
' field through getWriteString, which quotes each value and blanks some placeholder values. Two
' type keys also copy files: the company export copies a logo file, and the related-file export
' copies each distinct source folder with DirectoryCopy. The SELECT column order and the header
' array must match one to one, because the writer pairs them only by position.
Option Explicit On

Imports System.IO

''' <summary>
''' Holds the output folder and the database connection given at construction, and reuses them for
''' every export. Each CreateCsvFile call is independent, so the same instance can export several
''' types one after another.
''' </summary>
Public Class clsCreateCsvFile

    ''' <summary>
    ''' Destination folder for the CSV files, the copied logo and the copied related-file folders.
    ''' Log.writeLog also receives it whenever a query or copy fails. It is joined with a literal
    ''' backslash in getCsvFileFullName, so it should not end with one.
    ''' </summary>
    Private mOutputPath As String
    ''' <summary>
    ''' Connection object whose SelectSql fills the DataSet in getDataSetByProc. Only SelectSql is
    ''' called on it here.
    ''' </summary>
    Private mDBConnection As BaseQuery

    ''' <summary>
    ''' Only stores the two arguments; nothing is opened or checked until CreateCsvFile runs.
    ''' </summary>
    Public Sub New(ByVal output_path As String, ByRef db_conn As BaseQuery)
        mOutputPath = output_path
        mDBConnection = db_conn
    End Sub

    ''' <summary>
    ''' CSVファイルの作成
    ''' </summary>
    ''' <param name="proc_type">プロシージャータイプ</param>
    ''' <returns>処理結果</returns>
    Public Function CreateCsvFile(ByVal proc_type As String) As Integer
        ' The query runs before the file name is known, so a failing query throws out of this
        ' method before any CSV file is created or overwritten.
        Dim dsDatas As DataSet = getDataSetByProc(proc_type)
        Dim csv_file_full_path As String
        ' Placeholder only: getCsvFileFullName takes it ByRef and replaces it with the real header
        ' array for every known type key.
        Dim title_array(1) As String

        ' Returns the full CSV path and fills title_array through the ByRef parameter in the same
        ' call. For a type key with no matching Case, the path comes back empty and the
        ' two-element placeholder array is left as it was.
        csv_file_full_path = getCsvFileFullName(proc_type, title_array)

        ' Collects the distinct parent folders of the related files, filled only for the
        ' chk_tbl_file export and read after the CSV is closed.
        Dim seve_path_list As ArrayList = New ArrayList

        ' Reads only the first table of the DataSet. An empty result still gets a CSV with just
        ' the header row, in the Else branch below.
        If dsDatas.Tables(0).Rows.Count > 0 Then
            Dim count As Integer
            Dim i As Integer
            Dim j As Integer
            Dim e As System.Text.Encoding
            ' Shift_JIS output keeps the Japanese headers and values in a double-byte encoding
            ' rather than UTF-8.
            e = System.Text.Encoding.GetEncoding("Shift_JIS")
            Dim objWriter As StreamWriter
            ' The False argument overwrites any existing file of the same name instead of
            ' appending, so rerunning an export replaces the previous CSV.
            objWriter = New StreamWriter(csv_file_full_path, False, e)
            Try

            ' Header cells pass an empty column name to getWriteString, so none of the
            ' placeholder-blanking rules apply and every title is simply quoted. A comma follows
            ' each cell except the last, which ends with CRLF.
            For i = 0 To title_array.Length - 1
                If i <> title_array.Length - 1 Then
                    objWriter.Write(getWriteString(title_array(i), "") & ",")
                Else
                    objWriter.Write(getWriteString(title_array(i), "") & vbCrLf)
                End If
            Next


            Dim dr_row As DataRow
            ' This literal equals cProcType.PROC_TYPE_TBL_FILE. That query returns 7 columns with
            ' SAVE_PATH last, while its header has 6 titles, so count = 7 - 1 = 6 and SAVE_PATH is
            ' left out of the CSV. It is still read from the row below.
            If proc_type = "chk_tbl_file" Then
                '関連フォルダは取得しない
                count = dsDatas.Tables(0).Columns.Count - 1
            Else
                count = dsDatas.Tables(0).Columns.Count
            End If
            ' Writes one CSV line per DataRow in query order. The column name is passed along so
            ' getWriteString can blank zip, phone, fax and mail placeholders.
            For j = 0 To dsDatas.Tables(0).Rows.Count - 1
                dr_row = dsDatas.Tables(0).Rows(j)
                For i = 0 To count - 1
                    If i <> count - 1 Then
                        ' Column i of the row is paired with header i only by position. Reordering
                        ' a SELECT list without reordering its title array shifts every following
                        ' column.
                        objWriter.Write(getWriteString(dr_row(i), dsDatas.Tables(0).Columns(i).ColumnName) & ",")
                    Else
                        objWriter.Write(getWriteString(dr_row(i), dsDatas.Tables(0).Columns(i).ColumnName) & vbCrLf)
                    End If
                Next
                If proc_type = "chk_tbl_file" Then
                    If seve_path_list.Contains(System.IO.Directory.GetParent("\\127.0.0.1\" & dr_row("SAVE_PATH")).FullName) = False Then
                        Dim save_path As String = System.IO.Directory.GetParent("\\127.0.0.1\" & dr_row("SAVE_PATH")).FullName
                        seve_path_list.Add(save_path)
                    End If
                End If
            Next
            Finally
                ' Closing in Finally flushes and releases the file even if a row fails to format.
                ' The exception still propagates, leaving a partial CSV on disk.
                objWriter.Close()
            End Try

            'ロゴファイル(自社マスタ)コピー
            If proc_type = "chk_tbl_mst_company" Then
                ' Only the first row's ROGO_FILE_NAME is looked at, and nothing is copied when
                ' that field is DBNull. It is also the first CSV column of the company export, so
                ' the CSV records the same name as the copied file.
                If Not IsDBNull(dsDatas.Tables(0).Rows(0).Item("ROGO_FILE_NAME")) Then
                    Dim rogofilename As String
                    Dim fileName As String
                    ' The stored logo name is resolved against a fixed folder on the local
                    ' machine's share, not against mOutputPath.
                    rogofilename = "\\127.0.0.1\SybeRio\MyCompany\" & dsDatas.Tables(0).Rows(0).Item("ROGO_FILE_NAME")
                    ' If the logo file does not exist, the step is skipped silently, with nothing
                    ' logged.
                    If IO.File.Exists(rogofilename) Then
                        fileName = IO.Path.GetFileName(rogofilename)
                        Try
                            ' The logo lands in the output folder under its own file name, and the
                            ' True argument overwrites a copy from an earlier run.
                            System.IO.File.Copy(rogofilename, System.IO.Path.Combine(mOutputPath, fileName), True)
                        Catch ex As Exception
                            ' A failed logo copy is only logged to the output folder.
                            ' CreateCsvFile still completes normally, because the CSV has already
                            ' been written and closed.
                            Dim errLog As Log = New Log()
                            errLog.writeLog(mOutputPath, "[ロゴファイルコピーエラー] " & fileName)

                        End Try

                    End If

                End If
            ElseIf proc_type = "chk_tbl_file" Then
                '関連ファイル
                If seve_path_list.Count > 0 Then
                    Dim new_path As String
                    Dim folder_path As String
                    ' Each distinct parent folder gathered while writing rows is copied in full,
                    ' including files that no exported row refers to.
                    For i = 0 To seve_path_list.Count - 1
                        folder_path = CType(seve_path_list(i), String)
                        Dim di As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(folder_path)
                        new_path = System.IO.Path.Combine(mOutputPath, di.Name)

                        Try
                            ' The source folder goes in both as the folder being walked and as the
                            ' root prefix that DirectoryCopy swaps for new_path when it maps each
                            ' path.
                            Call DirectoryCopy(folder_path, folder_path, new_path)
                        Catch ex As Exception
                            ' A failing folder is logged and the loop continues with the next one,
                            ' so one unreadable folder does not stop the others or fail the
                            ' export.
                            Dim errLog As Log = New Log()
                            errLog.writeLog(mOutputPath, "[関連ファイルコピーエラー] " & folder_path)


                        End Try

                    Next
                End If
            End If

        Else
            ' With no rows, only the header line is written, so every export type still produces
            ' its CSV file with the expected columns.
            Dim i As Integer

            Dim e As System.Text.Encoding
            e = System.Text.Encoding.GetEncoding("Shift_JIS")
            Dim objWriter As StreamWriter
            ' Same encoding and overwrite behaviour as the data branch. No file copies happen
            ' here, because neither the logo nor the related-file folders can be found without
            ' rows.
            objWriter = New StreamWriter(csv_file_full_path, False, e)

            For i = 0 To title_array.Length - 1
                If i <> title_array.Length - 1 Then
                    objWriter.Write(getWriteString(title_array(i), "") & ",")
                Else
                    objWriter.Write(getWriteString(title_array(i), "") & vbCrLf)
                End If
            Next

            ' There is no Try/Finally in this branch; the writer is only closed if every header
            ' write succeeds.
            objWriter.Close()

        End If

    End Function
    '''-------------------------------------------------------------------------
    ''' <summary>
    '''   取り込みのSQL文を取得
    ''' </summary>
    '''-------------------------------------------------------------------------
    Private Function getDataSetByProc(ByVal proc_type) As DataSet
        ' Starts empty, and it stays empty when proc_type matches no Case, because the Select has
        ' no Case Else.
        Dim sql As String = ""
        ' Created here and filled by SelectSql, so the caller can always index Tables(0) on
        ' success, provided SelectSql adds a table.
        Dim ds As DataSet = New DataSet
        ' proc_type has no declared type here, and each Case compares it with a cProcType string
        ' constant.
        Select Case proc_type
            Case cProcType.PROC_TYPE_CUS_HOUSE
                ' One row per customer-and-house pair: a customer with several houses appears once
                ' per house. The 39 columns match the 39 titles for this type in
                ' getCsvFileFullName.
                sql = " SELECT "
                sql = sql & " A.RECOGNITION_NUMBER, "
                sql = sql & " A.NAME, "
                sql = sql & " A.NAME_KANA, "
                sql = sql & " A.ZIP_CODE, "
                sql = sql & " A.ADDRESS1, "
                sql = sql & " A.ADDRESS2, "
                sql = sql & " A.PHONE, "
                sql = sql & " A.MOBILE, "
                sql = sql & " A.FAX, "
                sql = sql & " A.MAIL, "
                sql = sql & " A.BIRTHDAY, "
                sql = sql & " A.SEX, "
                sql = sql & " A.CORPORATION_KIND, "
                sql = sql & " A.RANK, "
                ' Converts the three attribute marks to '1' when the stored value is the circle
                ' mark '○', and to '0' for anything else, including NULL.
                sql = sql & " CASE WHEN A.ATTRIBUTE = '○' THEN '1' ELSE '0' END AS ATTRIBUTE, "
                sql = sql & " CASE WHEN A.ATTRIBUTE1 = '○' THEN '1' ELSE '0' END AS ATTRIBUTE1, "
                sql = sql & " CASE WHEN A.ATTRIBUTE2 = '○' THEN '1' ELSE '0' END AS ATTRIBUTE2, "
                sql = sql & " A.SALESMAN_GROUP_NAME, "
                sql = sql & " A.SALESMAN_NAME, "
                sql = sql & " A.MEMO AS CUS_MEMO, "
                sql = sql & " B.HOUSE_NAME, "
                sql = sql & " B.ZIP_CODE AS HOUSE_ZIP_CODE, "
                sql = sql & " B.ADDRESS AS HOUSE_ADDRESS, "
                sql = sql & " B.ADDRESS2 AS HOUSE_ADDRESS2, "
                sql = sql & " B.PHONE AS HOUSE_PHONE, "
                sql = sql & " B.FAX AS HOUSE_FAX, "
                sql = sql & " B.POSSESSION, "
                sql = sql & " B.BUILDING_TYPE, "
                sql = sql & " B.MAKER, "
                sql = sql & " B.BUILDING_STRUCTURE, "
                sql = sql & " B.BUILD_YEARS, "
                sql = sql & " B.LAYOUT, "
                sql = sql & " B.LAND_AREA, "
                sql = sql & " B.LAND_UNIT, "
                sql = sql & " B.BUILDING_AREA, "
                sql = sql & " B.BUILDING_UNIT, "
                sql = sql & " B.PARKING, "
                sql = sql & " B.MEMO AS HOUSE_MEMO, "
                sql = sql & " B.COMMON_ID "
                sql = sql & " FROM "
                sql = sql & " TBL_CUSTOMER AS A "
                ' The LEFT join keeps customers with no house, and their house columns come back
                ' as DBNull, which getWriteString writes as "".
                sql = sql & " LEFT OUTER JOIN TBL_HOUSE AS B ON A.CUSTOMER_CD = B.CUSTOMER_CD "

            ' Only customers that have at least one job row are exported, because of the INNER
            ' JOIN.
            Case cProcType.PROC_TYPE_TBL_JOB
                sql = " SELECT "
                sql = sql & " A.NAME, "
                sql = sql & " A.PHONE AS CUS_PHONE, "
                sql = sql & " B.OCCUPATION, "
                sql = sql & " B.COMPANY_NAME, "
                sql = sql & " B.SECTION, "
                sql = sql & " B.POST, "
                sql = sql & " B.ZIP_CODE, "
                sql = sql & " B.ADDRESS1, "
                sql = sql & " B.ADDRESS2, "
                sql = sql & " B.PHONE, "
                sql = sql & " B.DIRECT_TEL, "
                sql = sql & " B.FAX, "
                sql = sql & " B.MAIL, "
                sql = sql & " B.MEMO"
                sql = sql & " FROM "
                sql = sql & " TBL_CUSTOMER AS A "
                sql = sql & " INNER JOIN TBL_JOB AS B ON A.CUSTOMER_CD = B.CUSTOMER_CD "
                ' Restricts the export to job rows with FAMILY_CD 0. Job rows for other FAMILY_CD
                ' values are exported by the family query instead, joined on matching FAMILY_CD.
                sql = sql & " WHERE B.FAMILY_CD = 0 "

            Case cProcType.PROC_TYPE_TBL_CUSTOMER_FAMILY
                sql = " SELECT "
                sql = sql & " A.NAME AS CUS_NAME, "
                sql = sql & " A.PHONE AS CUS_PHONE, "
                sql = sql & " B.NAME, "
                sql = sql & " B.NAME_KANA, "
                sql = sql & " B.RELATION, "
                sql = sql & " B.BIRTHDAY, "
                ' A stored GENERATION of 0 stays 0. Any other value G becomes the server's current
                ' year minus G, so the CSV holds a count of years rather than the stored value.
                sql = sql & " CASE WHEN B.GENERATION = 0 THEN 0 ELSE YEAR(GETDATE()) - B.GENERATION END AS GENERATION, "
                sql = sql & " B.INPUT_DATE, "
                sql = sql & " B.SEX, "
                sql = sql & " B.LIVING_DIV, "
                sql = sql & " B.MEMO AS FAMILY_MEMO, "
                sql = sql & " C.OCCUPATION, "
                sql = sql & " C.COMPANY_NAME, "
                sql = sql & " C.SECTION, "
                sql = sql & " C.POST, "
                sql = sql & " C.ZIP_CODE, "
                sql = sql & " C.ADDRESS1, "
                sql = sql & " C.ADDRESS2, "
                sql = sql & " C.PHONE, "
                sql = sql & " C.DIRECT_TEL, "
                sql = sql & " C.FAX, "
                sql = sql & " C.MAIL, "
                sql = sql & " C.MEMO "
                sql = sql & " FROM "
                sql = sql & " TBL_CUSTOMER AS A "
                sql = sql & " INNER JOIN "
                sql = sql & " TBL_CUSTOMER_FAMILY AS B ON A.CUSTOMER_CD = B.CUSTOMER_CD "
                ' Family members without a matching job row still appear, with their job columns
                ' as DBNull.
                sql = sql & " LEFT OUTER JOIN TBL_JOB AS C ON B.CUSTOMER_CD = C.CUSTOMER_CD AND B.FAMILY_CD = C.FAMILY_CD "

            ' Customer name and phone are repeated on each pet row, because the CSV has no
            ' customer key column.
            Case cProcType.PROC_TYPE_TBL_CUSTOMER_PET
                sql = " SELECT "
                sql = sql & " A.NAME, "
                sql = sql & " A.PHONE, "
                sql = sql & " B.KIND, "
                sql = sql & " B.MEMO "
                sql = sql & " FROM                     "
                sql = sql & " TBL_CUSTOMER AS A INNER JOIN"
                sql = sql & " TBL_CUSTOMER_PET AS B ON A.CUSTOMER_CD = B.CUSTOMER_CD "

            ' Two result sets are joined with UNION ALL. The first takes introducers entered
            ' directly (INTRODUCER_CUSTOMER_CD = 0) and reads their own columns. The second takes
            ' introducers linked to an existing customer and reads that customer's details and
            ' job.
            Case cProcType.PROC_TYPE_TBL_INTRODUCER
                sql = "  SELECT "
                sql = sql & " A.NAME AS CUS_NAME, "
                sql = sql & " A.PHONE AS CUS_PHONE, "
                sql = sql & " C.INTRODUCER_CUSTOMER_CD, "
                sql = sql & " C.NAME, "
                sql = sql & " C.NAME_KANA, "
                sql = sql & " C.ZIP_CODE, "
                sql = sql & " C.ADDRESS1, "
                sql = sql & " C.ADDRESS2, "
                sql = sql & " C.PHONE, "
                sql = sql & " C.MOBILE, "
                sql = sql & " C.FAX, "
                sql = sql & " C.MEMO, "
                sql = sql & " C.JOB_OCCUPATION, "
                sql = sql & " C.JOB_COMPANY_NAME, "
                sql = sql & " C.JOB_SECTION, "
                sql = sql & " C.JOB_POST, "
                sql = sql & " C.JOB_ZIP_CODE, "
                sql = sql & " C.JOB_ADDRESS1, "
                sql = sql & " C.JOB_ADDRESS2, "
                sql = sql & " C.JOB_PHONE, "
                sql = sql & " C.JOB_DIRECT_TEL, "
                sql = sql & " C.JOB_FAX, "
                sql = sql & " C.JOB_MAIL, "
                ' UNION ALL matches columns by position, so both SELECT lists must keep the same
                ' 24 columns in the same order. The result column names come from this first
                ' SELECT.
                sql = sql & " C.JOB_MEMO "
                sql = sql & " FROM "
                sql = sql & " TBL_CUSTOMER AS A INNER JOIN "
                sql = sql & " TBL_REL_INTRODUCER AS B ON A.CUSTOMER_CD = B.CUSTOMER_CD INNER JOIN "
                sql = sql & " TBL_INTRODUCER AS C ON B.INTRODUCER_CD = C.INTRODUCER_CD AND C.INTRODUCER_CUSTOMER_CD = 0 "
                sql = sql & " UNION ALL "
                sql = sql & " SELECT "
                sql = sql & " A.NAME AS CUS_NAME, "
                sql = sql & " A.PHONE AS CUS_PHONE, "
                sql = sql & " C.INTRODUCER_CUSTOMER_CD, "
                sql = sql & " D.NAME, "
                sql = sql & " D.NAME_KANA, "
                sql = sql & " D.ZIP_CODE, "
                sql = sql & " D.ADDRESS1, "
                sql = sql & " D.ADDRESS2, "
                sql = sql & " D.PHONE, "
                sql = sql & " D.MOBILE, "
                sql = sql & " D.FAX, "
                sql = sql & " D.MEMO, "
                ' The JOB_ aliases line this branch up with the first branch. getWriteString still
                ' finds PHONE, FAX, TEL and MAIL in the first branch's column names, because those
                ' are the names the DataTable keeps.
                sql = sql & " E.OCCUPATION AS JOB_OCCUPATION, "
                sql = sql & " E.COMPANY_NAME AS JOB_COMPANY_NAME, "
                sql = sql & " E.SECTION AS JOB_SECTION, "
                sql = sql & " E.POST AS JOB_POST, "
                sql = sql & " E.ZIP_CODE AS JOB_ZIP_CODE, "
                sql = sql & " E.ADDRESS1 AS JOB_ADDRESS1, "
                sql = sql & " E.ADDRESS2 AS JOB_ADDRESS2, "
                sql = sql & " E.PHONE AS JOB_PHONE, "
                sql = sql & " E.DIRECT_TEL AS JOB_DIRECT_TEL, "
                sql = sql & " E.FAX AS JOB_FAX, "
                sql = sql & " E.MAIL AS JOB_MAIL, "
                sql = sql & " E.MEMO AS JOB_MEMO"
                sql = sql & " FROM "
                sql = sql & " TBL_CUSTOMER AS A "
                sql = sql & " INNER JOIN TBL_REL_INTRODUCER AS B ON A.CUSTOMER_CD = B.CUSTOMER_CD "
                sql = sql & " INNER JOIN TBL_INTRODUCER AS C ON B.INTRODUCER_CD = C.INTRODUCER_CD AND C.INTRODUCER_CUSTOMER_CD <> 0 "
                sql = sql & " INNER JOIN TBL_CUSTOMER AS D ON C.INTRODUCER_CUSTOMER_CD = D.CUSTOMER_CD "
                ' The INNER JOIN on TBL_JOB with FAMILY_CD = 0 drops linked introducers whose
                ' customer has no such job row.
                sql = sql & " INNER JOIN TBL_JOB AS E ON D.CUSTOMER_CD = E.CUSTOMER_CD AND E.FAMILY_CD = 0 "

            ' Customer name and phone identify the customer on each history row. Customers without
            ' history do not appear.
            Case cProcType.PROC_TYPE_TBL_CUSTOMER_HISTORY
                sql = " SELECT                 "
                sql = sql & " A.NAME, "
                sql = sql & " A.PHONE, "
                sql = sql & " B.BUSINESS_DATE, "
                sql = sql & " B.BUSINESS_KIND, "
                sql = sql & " B.SUBJECT, "
                sql = sql & " B.SALESMAN_GROUP_NAME, "
                sql = sql & " B.SALESMAN, "
                sql = sql & " B.MEMO "
                sql = sql & " FROM "
                sql = sql & " TBL_CUSTOMER AS A INNER JOIN "
                sql = sql & " TBL_CUSTOMER_HISTORY AS B ON A.CUSTOMER_CD = B.CUSTOMER_CD "

            Case cProcType.PROC_TYPE_TBL_DIAGNOSIS
                sql = " SELECT                  "
                sql = sql & " A.NAME, "
                sql = sql & " A.PHONE AS CUS_PHONE, "
                sql = sql & " B.PHONE, "
                sql = sql & " C.DIAGNOSIS_DATE, "
                sql = sql & " C.DIAGNOSIS_GROUP_NAME, "
                sql = sql & " C.DIAGNOSIS_PERSON, "
                sql = sql & " C.TOP_CLASS, "
                sql = sql & " C.BOTTOM_CLASS, "
                sql = sql & " C.CONTENTS "
                sql = sql & " FROM "
                sql = sql & " TBL_CUSTOMER AS A INNER JOIN "
                sql = sql & " TBL_HOUSE AS B ON A.CUSTOMER_CD = B.CUSTOMER_CD INNER JOIN "
                ' A diagnosis is tied to a specific house by both CUSTOMER_CD and HOUSE_CD. The
                ' house phone is exported so the row can be matched to a house.
                sql = sql & " TBL_DIAGNOSIS AS C ON B.CUSTOMER_CD = C.CUSTOMER_CD AND B.HOUSE_CD = C.HOUSE_CD "

            ' Lists business records whose STATUS is '1'. The estimate is LEFT joined, so a
            ' business without an estimate still appears with empty estimate columns. The 27
            ' columns match the 27 titles in getCsvFileFullName.
            Case cProcType.PROC_TYPE_TBL_BUSINESS1
                sql = " SELECT                  "
                sql = sql & " C.NAME, "
                sql = sql & " C.PHONE AS CUS_PHONE, "
                sql = sql & " D.PHONE, "
                sql = sql & " A.RECEPTIONIST_DATE, "
                sql = sql & " A.RECEPTIONIST_NAME, "
                sql = sql & " A.RECEPTIONIST_GROUP_NAME, "
                sql = sql & " A.SALESMAN_NAME, "
                sql = sql & " A.SALESMAN_GROUP_NAME, "
                sql = sql & " A.INQUIRY_DIV, "
                sql = sql & " A.RANK, "
                sql = sql & " A.CONSTRUCTION_FORM, "
                sql = sql & " A.MEMO, "
                sql = sql & " A.INVESTIGATION_DATE, "
                sql = sql & " A.INVESTIGATION_PERSON, "
                sql = sql & " A.INVESTIGATION_GROUP_NAME, "
                sql = sql & " A.INVESTIGATION_MEMO, "
                sql = sql & " B.CONSTRUCTION_NAME, "
                sql = sql & " B.ESTIMATE_DATE, "
                sql = sql & " B.ESTIMATOR, "
                sql = sql & " B.ESTIMATOR_GROUP_NAME, "
                sql = sql & " B.ORDER_EXPECTED_DATE, "
                sql = sql & " B.COMPLETION_EXPECTED_DATE, "
                sql = sql & " B.ESTIMATE_MONEY, "
                sql = sql & " B.COST, "
                sql = sql & " B.GROSS_MARGIN, "
                sql = sql & " B.GROSS_MARGIN_RATE, "
                sql = sql & " B.MEMO AS ESTIMATE_MEMO "
                sql = sql & " FROM TBL_BUSINESS AS A INNER JOIN "
                sql = sql & " TBL_CUSTOMER AS C ON A.CUSTOMER_CD = C.CUSTOMER_CD INNER JOIN "
                sql = sql & " TBL_HOUSE AS D ON A.CUSTOMER_CD = D.CUSTOMER_CD AND A.HOUSE_CD = D.HOUSE_CD LEFT OUTER JOIN "
                sql = sql & " TBL_ESTIMATE AS B ON A.BUSINESS_CD = B.BUSINESS_CD "
                sql = sql & " WHERE "
                sql = sql & " A.STATUS = '1'"

            ' Appending to sql works here because sql starts as an empty string. This gives the
            ' same text as the plain assignment used in the other Cases.
            Case cProcType.PROC_TYPE_TBL_BUSINESS2
                sql = sql & " SELECT                   "
                sql = sql & " C.NAME, "
                sql = sql & " C.PHONE AS CUS_PHONE, "
                sql = sql & " D.PHONE, "
                sql = sql & " A.RECEPTIONIST_DATE, "
                sql = sql & " A.RECEPTIONIST_NAME, "
                sql = sql & " A.RECEPTIONIST_GROUP_NAME, "
                sql = sql & " A.SALESMAN_NAME, "
                sql = sql & " A.SALESMAN_GROUP_NAME, "
                sql = sql & " A.INQUIRY_DIV, "
                sql = sql & " A.RANK, "
                sql = sql & " A.CONSTRUCTION_FORM, "
                sql = sql & " A.MEMO, "
                sql = sql & " A.INVESTIGATION_DATE, "
                sql = sql & " A.INVESTIGATION_PERSON, "
                sql = sql & " A.INVESTIGATION_GROUP_NAME, "
                sql = sql & " A.INVESTIGATION_MEMO, "
                sql = sql & " B.CONSTRUCTION_NAME, "
                sql = sql & " B.ESTIMATE_DATE, "
                sql = sql & " B.ESTIMATOR, "
                sql = sql & " B.ESTIMATOR_GROUP_NAME, "
                sql = sql & " B.ORDER_EXPECTED_DATE, "
                sql = sql & " B.COMPLETION_EXPECTED_DATE, "
                sql = sql & " B.ESTIMATE_MONEY, "
                sql = sql & " B.COST, "
                sql = sql & " B.GROSS_MARGIN, "
                sql = sql & " B.GROSS_MARGIN_RATE, "
                sql = sql & " B.MEMO AS ESTIMATE_MEMO, "
                sql = sql & " E.ORDER_DATE, "
                sql = sql & " E.CONSTRUCTION_DATE, "
                sql = sql & " E.EXPECTED_COMPLETION_DATE, "
                sql = sql & " E.EXPECTED_RECEIPT_DATE_1, "
                sql = sql & " E.RECEIPT_MONEY_1, "
                sql = sql & " E.EXPECTED_RECEIPT_DATE_2, "
                sql = sql & " E.RECEIPT_MONEY_2, "
                sql = sql & " E.EXPECTED_RECEIPT_DATE_3, "
                sql = sql & " E.RECEIPT_MONEY_3, "
                sql = sql & " E.EXPECTED_RECEIPT_DATE_4, "
                sql = sql & " E.RECEIPT_MONEY_4, "
                sql = sql & " E.EXPECTED_RECEIPT_DATE_5, "
                sql = sql & " E.RECEIPT_MONEY_5, "
                sql = sql & " E.LAST_ORDER_MONEY, "
                sql = sql & " E.COST AS ORDER_COST, "
                sql = sql & " E.GROSS_MARGIN_MONEY, "
                sql = sql & " E.GROSS_MARGIN_RATE AS ORDER_GROSS_MARGIN_RATE, "
                sql = sql & " E.MEMO AS ORDER_MEMO "
                sql = sql & " FROM "
                sql = sql & " TBL_BUSINESS AS A INNER JOIN "
                sql = sql & " TBL_CUSTOMER AS C ON A.CUSTOMER_CD = C.CUSTOMER_CD INNER JOIN "
                sql = sql & " TBL_HOUSE AS D ON A.CUSTOMER_CD = D.CUSTOMER_CD AND A.HOUSE_CD = D.HOUSE_CD LEFT OUTER JOIN "
                ' Both order and estimate are LEFT joined, so a STATUS '2' business with neither
                ' still yields one row.
                sql = sql & " TBL_ORDER AS E ON A.BUSINESS_CD = E.BUSINESS_CD LEFT OUTER JOIN "
                sql = sql & " TBL_ESTIMATE AS B ON A.BUSINESS_CD = B.BUSINESS_CD "
                sql = sql & " WHERE "
                ' The 45 columns, the 27 shared with the STATUS '1' export plus 18 order columns,
                ' match the 45 titles of the order export.
                sql = sql & " A.STATUS = '2'"

            ' Same as the STATUS '2' query plus DELIVERY_DATE and DELIVERY_MEMO at the end, which
            ' gives 47 columns to match 47 titles.
            Case cProcType.PROC_TYPE_TBL_BUSINESS3
                sql = sql & " SELECT                   "
                sql = sql & " C.NAME, "
                sql = sql & " C.PHONE AS CUS_PHONE, "
                sql = sql & " D.PHONE, "
                sql = sql & " A.RECEPTIONIST_DATE, "
                sql = sql & " A.RECEPTIONIST_NAME, "
                sql = sql & " A.RECEPTIONIST_GROUP_NAME, "
                sql = sql & " A.SALESMAN_NAME, "
                sql = sql & " A.SALESMAN_GROUP_NAME, "
                sql = sql & " A.INQUIRY_DIV, "
                sql = sql & " A.RANK, "
                sql = sql & " A.CONSTRUCTION_FORM, "
                sql = sql & " A.MEMO, "
                sql = sql & " A.INVESTIGATION_DATE, "
                sql = sql & " A.INVESTIGATION_PERSON, "
                sql = sql & " A.INVESTIGATION_GROUP_NAME, "
                sql = sql & " A.INVESTIGATION_MEMO, "
                sql = sql & " B.CONSTRUCTION_NAME, "
                sql = sql & " B.ESTIMATE_DATE, "
                sql = sql & " B.ESTIMATOR, "
                sql = sql & " B.ESTIMATOR_GROUP_NAME, "
                sql = sql & " B.ORDER_EXPECTED_DATE, "
                sql = sql & " B.COMPLETION_EXPECTED_DATE, "
                sql = sql & " B.ESTIMATE_MONEY, "
                sql = sql & " B.COST, "
                sql = sql & " B.GROSS_MARGIN, "
                sql = sql & " B.GROSS_MARGIN_RATE, "
                sql = sql & " B.MEMO AS ESTIMATE_MEMO, "
                sql = sql & " E.ORDER_DATE, "
                sql = sql & " E.CONSTRUCTION_DATE, "
                sql = sql & " E.EXPECTED_COMPLETION_DATE, "
                sql = sql & " E.EXPECTED_RECEIPT_DATE_1, "
                sql = sql & " E.RECEIPT_MONEY_1, "
                sql = sql & " E.EXPECTED_RECEIPT_DATE_2, "
                sql = sql & " E.RECEIPT_MONEY_2, "
                sql = sql & " E.EXPECTED_RECEIPT_DATE_3, "
                sql = sql & " E.RECEIPT_MONEY_3, "
                sql = sql & " E.EXPECTED_RECEIPT_DATE_4, "
                sql = sql & " E.RECEIPT_MONEY_4, "
                sql = sql & " E.EXPECTED_RECEIPT_DATE_5, "
                sql = sql & " E.RECEIPT_MONEY_5, "
                sql = sql & " E.LAST_ORDER_MONEY, "
                sql = sql & " E.COST AS ORDER_COST, "
                sql = sql & " E.GROSS_MARGIN_MONEY, "
                sql = sql & " E.GROSS_MARGIN_RATE AS ORDER_GROSS_MARGIN_RATE, "
                sql = sql & " E.MEMO AS ORDER_MEMO, "
                sql = sql & " A.DELIVERY_DATE, "
                sql = sql & " A.DELIVERY_MEMO "
                sql = sql & " FROM "
                sql = sql & " TBL_BUSINESS AS A INNER JOIN "
                sql = sql & " TBL_CUSTOMER AS C ON A.CUSTOMER_CD = C.CUSTOMER_CD INNER JOIN "
                sql = sql & " TBL_HOUSE AS D ON A.CUSTOMER_CD = D.CUSTOMER_CD AND A.HOUSE_CD = D.HOUSE_CD LEFT OUTER JOIN "
                sql = sql & " TBL_ORDER AS E ON A.BUSINESS_CD = E.BUSINESS_CD LEFT OUTER JOIN "
                sql = sql & " TBL_ESTIMATE AS B ON A.BUSINESS_CD = B.BUSINESS_CD "
                sql = sql & " WHERE "
                sql = sql & " A.STATUS = '3'"

            ' The 27 shared business and estimate columns followed by 4 cancellation columns, 31
            ' in total, to match 31 titles.
            Case cProcType.PROC_TYPE_TBL_BUSINESS4
                sql = sql & " SELECT                   "
                sql = sql & " C.NAME, "
                sql = sql & " C.PHONE AS CUS_PHONE, "
                sql = sql & " D.PHONE, "
                sql = sql & " A.RECEPTIONIST_DATE, "
                sql = sql & " A.RECEPTIONIST_NAME, "
                sql = sql & " A.RECEPTIONIST_GROUP_NAME, "
                sql = sql & " A.SALESMAN_NAME, "
                sql = sql & " A.SALESMAN_GROUP_NAME, "
                sql = sql & " A.INQUIRY_DIV, "
                sql = sql & " A.RANK, "
                sql = sql & " A.CONSTRUCTION_FORM, "
                sql = sql & " A.MEMO, "
                sql = sql & " A.INVESTIGATION_DATE, "
                sql = sql & " A.INVESTIGATION_PERSON, "
                sql = sql & " A.INVESTIGATION_GROUP_NAME, "
                sql = sql & " A.INVESTIGATION_MEMO, "
                sql = sql & " B.CONSTRUCTION_NAME, "
                sql = sql & " B.ESTIMATE_DATE, "
                sql = sql & " B.ESTIMATOR, "
                sql = sql & " B.ESTIMATOR_GROUP_NAME, "
                sql = sql & " B.ORDER_EXPECTED_DATE, "
                sql = sql & " B.COMPLETION_EXPECTED_DATE, "
                sql = sql & " B.ESTIMATE_MONEY, "
                sql = sql & " B.COST, "
                sql = sql & " B.GROSS_MARGIN, "
                sql = sql & " B.GROSS_MARGIN_RATE, "
                sql = sql & " B.MEMO AS ESTIMATE_MEMO, "
                sql = sql & " E.CANCEL_KIND, "
                sql = sql & " E.CANCEL_DATE, "
                sql = sql & " E.COMPETITION, "
                sql = sql & " E.CANCEL_REASON "
                sql = sql & " FROM "
                sql = sql & " TBL_BUSINESS AS A INNER JOIN "
                sql = sql & " TBL_CUSTOMER AS C ON A.CUSTOMER_CD = C.CUSTOMER_CD INNER JOIN "
                sql = sql & " TBL_HOUSE AS D ON A.CUSTOMER_CD = D.CUSTOMER_CD AND A.HOUSE_CD = D.HOUSE_CD LEFT OUTER JOIN "
                sql = sql & " TBL_ESTIMATE AS B ON A.BUSINESS_CD = B.BUSINESS_CD LEFT JOIN  "
                ' A STATUS '4' business without a TBL_CANCEL row still appears, with DBNull
                ' cancellation fields.
                sql = sql & " TBL_CANCEL AS E ON A.BUSINESS_CD = E.BUSINESS_CD "
                sql = sql & " WHERE A.STATUS = '4' "

            ' Covers two statuses in one file: '5' and '6'. The 27 shared columns are followed by
            ' a status label, a date and a reason, 30 in total.
            Case cProcType.PROC_TYPE_TBL_BUSINESS5
                sql = sql & " SELECT "
                sql = sql & " C.NAME, "
                sql = sql & " C.PHONE AS CUS_PHONE, "
                sql = sql & " D.PHONE, "
                sql = sql & " A.RECEPTIONIST_DATE, "
                sql = sql & " A.RECEPTIONIST_NAME, "
                sql = sql & " A.RECEPTIONIST_GROUP_NAME, "
                sql = sql & " A.SALESMAN_NAME, "
                sql = sql & " A.SALESMAN_GROUP_NAME, "
                sql = sql & " A.INQUIRY_DIV, "
                sql = sql & " A.RANK, "
                sql = sql & " A.CONSTRUCTION_FORM, "
                sql = sql & " A.MEMO, "
                sql = sql & " A.INVESTIGATION_DATE, "
                sql = sql & " A.INVESTIGATION_PERSON, "
                sql = sql & " A.INVESTIGATION_GROUP_NAME, "
                sql = sql & " A.INVESTIGATION_MEMO, "
                sql = sql & " B.CONSTRUCTION_NAME, "
                sql = sql & " B.ESTIMATE_DATE, "
                sql = sql & " B.ESTIMATOR, "
                sql = sql & " B.ESTIMATOR_GROUP_NAME, "
                sql = sql & " B.ORDER_EXPECTED_DATE, "
                sql = sql & " B.COMPLETION_EXPECTED_DATE, "
                sql = sql & " B.ESTIMATE_MONEY, "
                sql = sql & " B.COST, "
                sql = sql & " B.GROSS_MARGIN, "
                sql = sql & " B.GROSS_MARGIN_RATE, "
                sql = sql & " B.MEMO AS ESTIMATE_MEMO, "

                ' Turns the status code into its label in the CSV: '5' gives '中止', and any other
                ' value that passes the WHERE, that is '6', gives '延期'.
                sql = sql & " CASE WHEN A.STATUS = '5' THEN '中止' ELSE '延期' END AS STATUS, "

                ' The date and reason come from TBL_STOP when STATUS is '5' and from
                ' TBL_POSTPONEMENT otherwise, so each row fills one pair of output columns from
                ' whichever table applies.
                sql = sql & " CASE WHEN A.STATUS = '5' THEN E.STOP_DATE ELSE F.POSTPONEMENT_DATE END AS STOP_POSTPONEMENT_DATE, "
                sql = sql & " CASE WHEN A.STATUS = '5' THEN E.STOP_REASON ELSE F.POSTPONEMENT_REASON END AS STOP_POSTPONEMENT_REASON "
                sql = sql & " FROM "
                sql = sql & " TBL_BUSINESS AS A INNER JOIN "
                sql = sql & " TBL_CUSTOMER AS C ON A.CUSTOMER_CD = C.CUSTOMER_CD INNER JOIN "
                sql = sql & " TBL_HOUSE AS D ON A.CUSTOMER_CD = D.CUSTOMER_CD AND A.HOUSE_CD = D.HOUSE_CD LEFT OUTER JOIN "
                sql = sql & " TBL_ESTIMATE AS B ON A.BUSINESS_CD = B.BUSINESS_CD LEFT JOIN  "
                ' Putting the status in each join condition means a row can only match TBL_STOP
                ' when STATUS is '5' and TBL_POSTPONEMENT when STATUS is '6', so the other table's
                ' columns are always NULL.
                sql = sql & " TBL_STOP AS E ON A.BUSINESS_CD = E.BUSINESS_CD AND A.STATUS = '5' LEFT JOIN  "
                sql = sql & " TBL_POSTPONEMENT AS F ON A.BUSINESS_CD = F.BUSINESS_CD AND A.STATUS = '6' "
                sql = sql & " WHERE (A.STATUS = '5' OR A.STATUS = '6') "

            ' SAVE_PATH must stay the last column. CreateCsvFile drops the last column from the
            ' CSV for this type and reads SAVE_PATH by name to find the folders to copy.
            Case cProcType.PROC_TYPE_TBL_FILE
                sql = "  SELECT  "
                sql = sql & " B.NAME, "
                sql = sql & " B.PHONE AS CUS_PHONE, "
                sql = sql & " C.PHONE, "
                sql = sql & " E.CONSTRUCTION_NAME, "
                sql = sql & " D.FILE_NAME, "
                sql = sql & " D.BUSINESS_CD, "
                sql = sql & " D.SAVE_PATH "
                sql = sql & " FROM "
                sql = sql & " TBL_BUSINESS AS A INNER JOIN "
                sql = sql & " TBL_CUSTOMER AS B ON A.CUSTOMER_CD = B.CUSTOMER_CD INNER JOIN "
                sql = sql & " TBL_HOUSE AS C ON A.CUSTOMER_CD = C.CUSTOMER_CD AND A.HOUSE_CD = C.HOUSE_CD INNER JOIN "
                sql = sql & " TBL_FILE AS D ON A.BUSINESS_CD = D.BUSINESS_CD INNER JOIN "
                ' The INNER JOIN on TBL_ESTIMATE means files of a business without an estimate are
                ' neither listed nor copied. A business with several estimate rows lists each file
                ' once per estimate.
                sql = sql & " TBL_ESTIMATE AS E ON A.BUSINESS_CD = E.BUSINESS_CD "

            Case cProcType.PROC_TYPE_TBL_APPLIANCE
                sql = " SELECT                  "
                sql = sql & " B.NAME, "
                sql = sql & " B.PHONE AS CUS_PHONE, "
                sql = sql & " C.PHONE, "
                sql = sql & " D.CONSTRUCTION_NAME, "
                sql = sql & " E.PART, "
                sql = sql & " E.MAKER, "
                sql = sql & " E.APPLIANCE, "
                sql = sql & " E.ARTICLE_NAME, "
                sql = sql & " E.ARTICLE_NUM,"
                sql = sql & " E.COLOR, "
                sql = sql & " E.MEMO "
                sql = sql & " FROM TBL_BUSINESS AS A INNER JOIN "
                sql = sql & " TBL_CUSTOMER AS B ON A.CUSTOMER_CD = B.CUSTOMER_CD INNER JOIN "
                sql = sql & " TBL_HOUSE AS C ON A.CUSTOMER_CD = C.CUSTOMER_CD AND A.HOUSE_CD = C.HOUSE_CD INNER JOIN "
                sql = sql & " TBL_APPLIANCE AS E ON A.BUSINESS_CD = E.BUSINESS_CD INNER JOIN "
                ' As with the file export, appliances appear only when the business has an
                ' estimate row. The 11 columns match the 11 titles.
                sql = sql & " TBL_ESTIMATE AS D ON A.BUSINESS_CD = D.BUSINESS_CD "

            Case cProcType.PROC_TYPE_TBL_SUBCONTRACTOR
                sql = "  SELECT                  "
                sql = sql & " B.NAME, "
                sql = sql & " B.PHONE AS CUS_PHONE, "
                ' The HOUSE_PHONE and CONSTRUCTION_PHONE aliases still contain PHONE, so
                ' getWriteString blanks "--" in both.
                sql = sql & " C.PHONE AS HOUSE_PHONE, "
                sql = sql & " D.CONSTRUCTION_NAME, "
                sql = sql & " E.GYOUSYU, "
                sql = sql & " E.SUBCONTRACTOR_NAME, "
                sql = sql & " E.PERSON, "
                sql = sql & " E.PHONE AS CONSTRUCTION_PHONE, "
                sql = sql & " E.ORDER_MONEY, "
                sql = sql & " E.MEMO "
                sql = sql & " FROM TBL_BUSINESS AS A INNER JOIN "
                sql = sql & " TBL_CUSTOMER AS B ON A.CUSTOMER_CD = B.CUSTOMER_CD INNER JOIN "
                sql = sql & " TBL_HOUSE AS C ON A.CUSTOMER_CD = C.CUSTOMER_CD AND A.HOUSE_CD = C.HOUSE_CD INNER JOIN "
                sql = sql & " TBL_ESTIMATE AS D ON A.BUSINESS_CD = D.BUSINESS_CD INNER JOIN "
                ' One row per subcontractor entry of a business that also has an estimate. The 10
                ' columns match the 10 titles.
                sql = sql & " TBL_SUBCONTRACTOR AS E ON A.BUSINESS_CD = E.BUSINESS_CD "

            Case cProcType.PROC_TYPE_TBL_MEMO
                sql = " SELECT "
                sql = sql & " B.NAME, "
                sql = sql & " B.PHONE, "
                sql = sql & " C.PHONE AS HOUSE_PHONE, "
                sql = sql & " D.CONSTRUCTION_NAME, "
                sql = sql & " E.INPUT_DATE, "
                sql = sql & " E.MEMO, "
                sql = sql & " E.NEXT_ACTION "
                sql = sql & " FROM TBL_BUSINESS AS A INNER JOIN"
                sql = sql & " TBL_CUSTOMER AS B ON A.CUSTOMER_CD = B.CUSTOMER_CD INNER JOIN"
                sql = sql & " TBL_HOUSE AS C ON A.CUSTOMER_CD = C.CUSTOMER_CD AND A.HOUSE_CD = C.HOUSE_CD INNER JOIN"
                sql = sql & " TBL_ESTIMATE AS D ON A.BUSINESS_CD = D.BUSINESS_CD INNER JOIN"
                ' One row per memo of a business that has an estimate. INPUT_DATE is written as
                ' text by CStr in getWriteString.
                sql = sql & " TBL_MEMO AS E ON A.BUSINESS_CD = E.BUSINESS_CD"

            Case cProcType.PROC_TYPE_TBL_NAME
                ' Produces three columns: DIV, NAME and an optional second name NAME2, matching
                ' the three titles of this export.
                sql = " SELECT A.DIV , A.NAME, B.NAME AS NAME2 FROM"
                ' Subquery A holds every row except those with NAME_DIV 'SMS'. Those rows only
                ' appear as second names through subquery B.
                sql = sql & " (SELECT NAME_DIV, SEQ, DIV, NAME FROM TBL_NAME WHERE NAME_DIV != 'SMS') AS A "
                sql = sql & " LEFT OUTER JOIN "
                ' The second name is attached only to A rows with NAME_DIV 'SMD'. It matches when
                ' A.SEQ equals the first two characters of B.SEQ as text: for example, B.SEQ 1203
                ' gives '12', which matches A.SEQ 12. An A row matching several B rows is repeated
                ' once per match.
                sql = sql & " (SELECT SEQ, DIV, NAME FROM TBL_NAME WHERE NAME_DIV = 'SMS' ) AS B ON A.SEQ = SUBSTRING(CAST(B.SEQ AS VARCHAR), 1, 2) AND A.NAME_DIV = 'SMD' "
                ' Sorted by NAME_DIV, then SEQ, so rows of the same category stay together and in
                ' sequence in the CSV.
                sql = sql & " ORDER BY A.NAME_DIV,A.SEQ "

            Case cProcType.PROC_TYPE_TBL_MST_USER
                ' Writes the stored PASSWORD column into the CSV as it is held in the table.
                sql = " SELECT NAME, USER_ID, PASSWORD FROM TBL_MST_USER "

            ' ROGO_FILE_NAME is first, both as a CSV column and as the field CreateCsvFile reads
            ' by name from the first row to copy the logo.
            Case cProcType.PROC_TYPE_TBL_MST_COMPANY
                sql = " SELECT "
                sql = sql & " ROGO_FILE_NAME, "
                sql = sql & " COMPANY_NAME, "
                sql = sql & " ZIP_CODE, "
                sql = sql & " ADDRESS1, "
                sql = sql & " ADDRESS2, "
                sql = sql & " PHONE, "
                sql = sql & " FAX, "
                sql = sql & " MAIL, "
                sql = sql & " TOLL_FREE, "
                sql = sql & " REMODEL_CLUB_NO "
                sql = sql & " FROM "
                sql = sql & " TBL_MST_COMPANY"

            Case cProcType.PROC_TYPE_TBL_MST_GROUP
                ' A single-column export ordered by GROUP_CD, so the CSV lists groups in code
                ' order without the code itself.
                sql = " SELECT GROUP_NAME FROM TBL_MST_GROUP ORDER BY GROUP_CD "

            Case cProcType.PROC_TYPE_TBL_MST_SUBCONTRACTOR
                sql = " SELECT "
                sql = sql & " NAME, "
                sql = sql & " NAME_KANA, "
                sql = sql & " ZIP_CODE, "
                sql = sql & " ADDRESS1, "
                sql = sql & " ADDRESS2, "
                sql = sql & " PHONE, "
                sql = sql & " FAX, "
                sql = sql & " MOBILE, "
                sql = sql & " MAIL "
                sql = sql & " FROM "
                sql = sql & " TBL_MST_SUBCONTRACTOR "
                ' Ordered by SUBCONTRACTOR_CD; the code itself is not exported, only the nine
                ' columns that match the titles.
                sql = sql & " ORDER BY SUBCONTRACTOR_CD "

            Case cProcType.PROC_TYPE_TBL_MST_PERSON
                sql = " SELECT "
                sql = sql & " GROUP_NAME, "
                sql = sql & " NAME, "
                sql = sql & " NAME_KANA, "
                sql = sql & " RETIREMENT_FLG, "
                sql = sql & " REGIST_NO "
                sql = sql & " FROM "
                sql = sql & " TBL_MST_PERSON "
                ' Ordered by PERSON_CD. The group is exported by name, GROUP_NAME, rather than by
                ' code.
                sql = sql & " ORDER BY PERSON_CD "

            ' Merges three tables into one five-column layout with UNION ALL, and the first
            ' column, DATA_TYPE, says which source each row came from. Columns that do not apply
            ' to a source are filled with '' so every branch has the same shape.
            Case cProcType.PROC_TYPE_TBL_MST_RANK
                sql = "  SELECT "
                ' Maps ATTRIBUTE_KEY 1, 2 and 3 to DATA_TYPE '0', '1' and '2', and any other key
                ' to '9'. Rows of the two rank tables below get the fixed codes '3' and '4'.
                sql = sql & " CASE WHEN ATTRIBUTE_KEY = 1 THEN '0' WHEN ATTRIBUTE_KEY = 2 THEN '1' WHEN ATTRIBUTE_KEY = 3 THEN '2' ELSE '9' END AS DATA_TYPE, "
                sql = sql & " ATTRIBUTE_NAME AS ATTRIBUTE_NAME, "
                sql = sql & " '' AS RANK_NAME, "
                sql = sql & " '' AS EXPLANATION, "
                sql = sql & " '' AS ORD "
                sql = sql & " FROM "
                sql = sql & " TBL_MST_ATTRIBUTE "
                sql = sql & "  UNION ALL "
                sql = sql & "  SELECT "
                sql = sql & " '3' AS DATA_TYPE, "
                sql = sql & " '' AS ATTRIBUTE_NAME, "
                sql = sql & " RANK_NAME AS RANK_NAME, "
                sql = sql & " EXPLANATION AS EXPLANATION, "
                sql = sql & " ORD AS ORD "
                sql = sql & " FROM "
                sql = sql & " TBL_MST_CUSTOMER_RANK "
                sql = sql & "  UNION ALL "
                sql = sql & "  SELECT "
                sql = sql & " '4' AS DATA_TYPE, "
                sql = sql & " '' AS ATTRIBUTE_NAME, "
                sql = sql & " RANK_NAME AS RANK_NAME, "
                sql = sql & " EXPLANATION AS EXPLANATION, "
                sql = sql & " ORD AS ORD "
                sql = sql & " FROM "
                sql = sql & " TBL_MST_RANK "
            ' Eight product columns in the same order as the eight titles. The table has no ORDER
            ' BY, so row order is whatever the database returns.
            Case cProcType.PROC_TYPE_TBL_MST_PRODUCT
                sql = "  SELECT "
                sql = sql & " MAKER_NAME, "
                sql = sql & " KIG_NAME, "
                sql = sql & " PRODUCT_NAME, "
                sql = sql & " PRODUCT_NUMBER, "
                sql = sql & " EXPLANATION, "
                sql = sql & " SIZE, "
                sql = sql & " PRICE, "
                sql = sql & " AREA"
                sql = sql & " FROM "
                sql = sql & " TBL_MST_PRODUCT "

            ' One row per target record, with person and group names resolved by LEFT joins, so a
            ' missing person or group gives an empty name instead of dropping the row.
            Case cProcType.PROC_TYPE_TBL_MST_PERSONS_TARGET
                sql = "  SELECT "
                sql = sql & " A.TARGET_YEAR, "
                sql = sql & " C.NAME, "
                sql = sql & " B.GROUP_NAME, "
                ' Months run from 4 through 12 and then 1 to 3, gross margin first and then sales.
                ' The header titles follow the same order, which keeps the 27 columns aligned.
                sql = sql & " A.GROSS_MARGIN_4, A.GROSS_MARGIN_5, A.GROSS_MARGIN_6, A.GROSS_MARGIN_7, "
                sql = sql & " A.GROSS_MARGIN_8, A.GROSS_MARGIN_9, A.GROSS_MARGIN_10, A.GROSS_MARGIN_11, "
                sql = sql & " A.GROSS_MARGIN_12, A.GROSS_MARGIN_1, A.GROSS_MARGIN_2, A.GROSS_MARGIN_3, "
                sql = sql & " A.SALES_4, A.SALES_5, A.SALES_6, A.SALES_7, A.SALES_8, A.SALES_9, "
                sql = sql & " A.SALES_10, A.SALES_11, A.SALES_12, A.SALES_1, A.SALES_2, A.SALES_3 "
                sql = sql & " FROM TBL_MST_PERSONS_TARGET AS A "
                sql = sql & " LEFT OUTER JOIN TBL_MST_PERSON AS C ON A.PERSON_CD = C.PERSON_CD "
                sql = sql & " LEFT OUTER JOIN TBL_MST_GROUP AS B ON A.GROUP_CD = B.GROUP_CD "

        End Select
        Try
            ' Any database error is caught here, so the failing SQL text can be written to the log
            ' before the error continues to the caller.
            mDBConnection.SelectSql(sql, ds)
        Catch ex As Exception
            Dim errLog As Log = New Log()
            ' The log records the whole SQL text, not the exception message, in the output folder.
            errLog.writeLog(mOutputPath, sql)
            ' Rethrown, so CreateCsvFile stops before it creates the CSV file.
            Throw ex
        End Try


        ' The returned DataSet holds whatever tables SelectSql added. CreateCsvFile reads only the
        ' first.
        Return ds

    End Function

    ''' <summary>
    ''' CSVファイルフルパスを取得する
    ''' </summary>
    ''' <param name="proc_type">プロシージャータイプ</param>
    ''' <param name="title_array">タイトル格納用配列</param>
    ''' <returns>CSVファイルフルパス</returns>
    Private Function getCsvFileFullName(ByVal proc_type As String, ByRef title_array() As String) As String
        ' Stays empty for a type key with no Case, and in that case title_array is left unchanged.
        Dim ret As String = ""
        Select Case proc_type
            Case cProcType.PROC_TYPE_CUS_HOUSE
                ' File names are fixed per type, so exporting the same type twice into the same
                ' folder overwrites the earlier file.
                ret = mOutputPath & "\顧客と物件情報.csv"
                ' Titles marked ※ are kept as written. Every title is quoted by getWriteString.
                ' The array's length and order must equal the SELECT list of the same type in
                ' getDataSetByProc: 39 entries here for 39 columns.
                title_array = New String() { _
                               "顧客認識番号", _
                               "※氏名", _
                               "※氏名(カナ)", _
                               "※郵便番号", _
                               "※顧客住所", _
                               "マンション名など", _
                               "※電話番号1", _
                               "電話番号2", _
                               "FAX", _
                               "メールアドレス", _
                               "生年月日", _
                               "性別", _
                               "個人法人種別", _
                               "顧客ランク", _
                               "優良顧客", _
                               "判定基準１", _
                               "判定基準２", _
                               "担当者グループ名", _
                               "担当者", _
                               "顧客に関するメモ", _
                               "※物件名", _
                               "※物件郵便番号", _
                               "※物件住所", _
                               "マンション名など", _
                               "※物件電話番号", _
                               "物件FAX", _
                               "所有形態", _
                               "建築形態", _
                               "ハウスメーカー", _
                               "建築構造", _
                               "築年度", _
                               "間取り", _
                               "土地面積", _
                               "※土地面積単位", _
                               "建築面積", _
                               "※建築面積単位", _
                               "駐車場台数", _
                               "物件メモ", _
                               "共通ID"}
            Case cProcType.PROC_TYPE_TBL_JOB
                ret = mOutputPath & "\顧客勤務先情報.csv"
                ' 14 titles for the 14 columns of the job query. The first two identify the
                ' customer by name and phone.
                title_array = New String() { _
                               "※顧客氏名", _
                               "※顧客電話番号1", _
                               "職業種別", _
                               "会社名", _
                               "部門名", _
                               "役職", _
                               "郵便番号", _
                               "会社住所", _
                               "ビル名など", _
                               "勤務先電話番号", _
                               "直通", _
                               "FAX", _
                               "メールアドレス", _
                               "勤務先情報メモ"}

            Case cProcType.PROC_TYPE_TBL_CUSTOMER_FAMILY
                ret = mOutputPath & "\家族情報.csv"
                ' 23 titles for the 23 family-and-job columns. The 年代 column receives the year
                ' difference computed in SQL.
                title_array = New String() { _
                               "※顧客氏名", _
                               "※顧客電話番号1", _
                               "家族氏名", _
                               "家族氏名カナ", _
                               "続柄", _
                               "生年月日", _
                               "年代", _
                               "入力時日付", _
                               "性別", _
                               "同居", _
                               "家族情報メモ", _
                               "職業種別", _
                               "会社名", _
                               "部門名", _
                               "役職", _
                               "郵便番号", _
                               "会社住所", _
                               "ビル名など", _
                               "電話番号", _
                               "直通電話番号", _
                               "FAX", _
                               "メールアドレス", _
                               "勤務先メモ"}
            Case cProcType.PROC_TYPE_TBL_CUSTOMER_PET
                ret = mOutputPath & "\ペット情報.csv"
                ' 4 titles for the 4 pet columns.
                title_array = New String() { _
                               "※顧客氏名", _
                               "※顧客電話番号1", _
                               "※種類", _
                               "メモ"}
            Case cProcType.PROC_TYPE_TBL_INTRODUCER
                ret = mOutputPath & "\紹介者情報.csv"
                ' 24 titles for the 24 columns of both introducer branches. 顧客コード receives
                ' INTRODUCER_CUSTOMER_CD, which is 0 for introducers entered directly.
                title_array = New String() { _
                               "※顧客氏名", _
                               "※顧客電話番号1", _
                               "顧客コード", _
                               "※紹介者氏名", _
                               "紹介者氏名（カナ）", _
                               "郵便番号", _
                               "紹介者住所", _
                               "マンション名など", _
                               "※電話番号1", _
                               "電話番号2", _
                               "FAX", _
                               "紹介者メモ", _
                               "職業種別", _
                               "会社名", _
                               "部門名", _
                               "役職", _
                               "勤務先郵便番号", _
                               "会社住所", _
                               "ビル名など", _
                               "勤務先電話番号", _
                               "勤務先直通電話", _
                               "FAX", _
                               "メールアドレス", _
                               "勤務先メモ"}
            Case cProcType.PROC_TYPE_TBL_CUSTOMER_HISTORY
                ret = mOutputPath & "\履歴情報.csv"
                ' 8 titles for the 8 history columns.
                title_array = New String() { _
                               "※顧客氏名", _
                               "※顧客電話番号1", _
                               "※営業年月日", _
                               "※販促種類", _
                               "※件名", _
                               "担当者グループ名", _
                               "担当者", _
                               "メモ"}

            Case cProcType.PROC_TYPE_TBL_DIAGNOSIS
                ret = mOutputPath & "\診断情報.csv"
                ' 9 titles for the 9 diagnosis columns, with the house phone third.
                title_array = New String() { _
                               "※顧客氏名", _
                               "※顧客電話番号1", _
                               "※物件電話番号", _
                               "※診断日", _
                               "※診断担当者グループ名", _
                               "※診断担当者", _
                               "※診断項目(左)", _
                               "※診断項目(右)", _
                               "内容"}

            Case cProcType.PROC_TYPE_TBL_BUSINESS1
                ret = mOutputPath & "\引合・折衝中情報.csv"
                ' 27 titles: customer and house identifiers, then 13 business columns and 11
                ' estimate columns, in SELECT order.
                title_array = New String() { _
                               "※顧客氏名", _
                               "※顧客電話番号1", _
                               "※物件電話番号", _
                               "※受付日", _
                               "※受付担当者", _
                               "※受付担当者グループ名", _
                               "※営業担当者", _
                               "※営業担当者グループ名", _
                               "※引合区分", _
                               "※引合ランク", _
                               "※工事形態", _
                               "引合メモ", _
                               "現場調査日", _
                               "現場調査担当者", _
                               "現場調査担当者グループ名", _
                               "現場調査メモ", _
                               "工事名", _
                               "見積日", _
                               "見積担当者", _
                               "見積担当者グループ名", _
                               "受注予定日", _
                               "工事完了予定日", _
                               "※見積金額", _
                               "※原価", _
                               "粗利額", _
                               "粗利率", _
                               "見積メモ"}
            Case cProcType.PROC_TYPE_TBL_BUSINESS2
                ret = mOutputPath & "\受注情報.csv"
                ' The same 27 leading titles as the STATUS '1' export, some relabelled, then 18
                ' order titles, 45 in total.
                title_array = New String() { _
                               "※顧客氏名", _
                               "※顧客電話番号1", _
                               "※物件電話番号", _
                               "※受付日", _
                               "※受付担当者", _
                               "※受付担当者グループ名", _
                               "※営業担当者", _
                               "※営業担当者グループ名", _
                               "※引合区分", _
                               "※引合ランク", _
                               "※工事形態", _
                               "引合メモ", _
                               "現場調査日", _
                               "現場調査担当者", _
                               "現場調査担当者グループ名", _
                               "現場調査メモ", _
                               "※工事名", _
                               "※見積日", _
                               "※見積担当者", _
                               "※見積担当者グループ名", _
                               "受注予定日", _
                               "見積時工事完了予定日", _
                               "※見積金額", _
                               "※見積時原価", _
                               "見積時粗利額", _
                               "見積時粗利率", _
                               "見積メモ", _
                               "※受注日", _
                               "着工日", _
                               "工事完了予定日", _
                               "入金予定日１", _
                               "入金額１", _
                               "入金予定日２", _
                               "入金額２", _
                               "入金予定日３", _
                               "入金額３", _
                               "入金予定日４", _
                               "入金額４", _
                               "入金予定日５", _
                               "入金額５", _
                               "※最終受注金額", _
                               "※最終原価", _
                               "粗利額", _
                               "粗利率", _
                               "受注メモ"}
            Case cProcType.PROC_TYPE_TBL_BUSINESS3
                ret = mOutputPath & "\引渡し済情報.csv"
                ' The 45 order-export titles plus two delivery titles, 47 in total, matching
                ' DELIVERY_DATE and DELIVERY_MEMO at the end of the query.
                title_array = New String() { _
                               "※顧客氏名", _
                               "※顧客電話番号1", _
                               "※物件電話番号", _
                               "※受付日", _
                               "※受付担当者", _
                               "※受付担当者グループ名", _
                               "※営業担当者", _
                               "※営業担当者グループ名", _
                               "※引合区分", _
                               "※引合ランク", _
                               "※工事形態", _
                               "引合メモ", _
                               "現場調査日", _
                               "現場調査担当者", _
                               "現場調査担当者グループ名", _
                               "現場調査メモ", _
                               "※工事名", _
                               "※見積日", _
                               "※見積担当者", _
                               "※見積担当者グループ名", _
                               "受注予定日", _
                               "見積時工事完了予定日", _
                               "※見積金額", _
                               "※見積時原価", _
                               "見積時粗利額", _
                               "見積時粗利率", _
                               "見積メモ", _
                               "※受注日", _
                               "着工日", _
                               "工事完了予定日", _
                               "入金予定日１", _
                               "入金額１", _
                               "入金予定日２", _
                               "入金額２", _
                               "入金予定日３", _
                               "入金額３", _
                               "入金予定日４", _
                               "入金額４", _
                               "入金予定日５", _
                               "入金額５", _
                               "※最終受注金額", _
                               "※最終原価", _
                               "粗利額", _
                               "粗利率", _
                               "受注メモ", _
                               "※引渡し完了日", _
                               "引渡メモ"}
            Case cProcType.PROC_TYPE_TBL_BUSINESS4
                ret = mOutputPath & "\逸注情報.csv"
                ' 27 shared titles plus 4 cancellation titles, 31 in total.
                title_array = New String() { _
                               "※顧客氏名", _
                               "※顧客電話番号1", _
                               "※物件電話番号", _
                               "※受付日", _
                               "※受付担当者", _
                               "※受付担当者グループ名", _
                               "※営業担当者", _
                               "※営業担当者グループ名", _
                               "※引合区分", _
                               "※引合ランク", _
                               "※工事形態", _
                               "引合メモ", _
                               "現場調査日", _
                               "現場調査担当者", _
                               "現場調査担当者グループ名", _
                               "現場調査メモ", _
                               "工事名", _
                               "見積日", _
                               "見積担当者", _
                               "見積担当者グループ名", _
                               "受注予定日", _
                               "見積時工事完了予定日", _
                               "※見積金額", _
                               "※見積時原価", _
                               "見積時粗利額", _
                               "見積時粗利率", _
                               "見積メモ", _
                               "※逸注区分", _
                               "※逸注日", _
                               "競合先", _
                               "逸注理由"}
            Case cProcType.PROC_TYPE_TBL_BUSINESS5
                ret = mOutputPath & "\中止・延期情報.csv"
                ' 27 shared titles plus status, date and reason, 30 in total, matching the CASE
                ' columns at the end of the query.
                title_array = New String() { _
                               "※顧客氏名", _
                               "※顧客電話番号1", _
                               "※物件電話番号", _
                               "※受付日", _
                               "※受付担当者", _
                               "※受付担当者グループ名", _
                               "※営業担当者", _
                               "※営業担当者グループ名", _
                               "※引合区分", _
                               "※引合ランク", _
                               "※工事形態", _
                               "引合メモ", _
                               "現場調査日", _
                               "現場調査担当者", _
                               "現場調査担当者グループ名", _
                               "現場調査メモ", _
                               "工事名", _
                               "見積日", _
                               "見積担当者", _
                               "見積担当者グループ名", _
                               "受注予定日", _
                               "見積時工事完了予定日", _
                               "※見積金額", _
                               "※見積時原価", _
                               "見積時粗利額", _
                               "見積時粗利率", _
                               "見積メモ", _
                               "※ステータス", _
                               "※中止延期日", _
                               "中止延期理由"}
            Case cProcType.PROC_TYPE_TBL_FILE
                ret = mOutputPath & "\関連ファイル情報.csv"
                ' Only 6 titles for a 7-column query. CreateCsvFile writes one column fewer for
                ' this type, so SAVE_PATH is not exported while BUSINESS_CD still is.
                title_array = New String() { _
                               "※顧客氏名", _
                               "※顧客電話番号1", _
                               "※物件電話番号", _
                               "※工事名", _
                               "※関連ファイル名", _
                               "ビジネスID"}
            Case cProcType.PROC_TYPE_TBL_APPLIANCE
                ret = mOutputPath & "\器具情報.csv"
                ' 11 titles for the 11 appliance columns.
                title_array = New String() { _
                               "※顧客氏名", _
                               "※顧客電話番号1", _
                               "※物件電話番号", _
                               "※工事名", _
                               "部位", _
                               "メーカー", _
                               "器具", _
                               "商品名", _
                               "品番", _
                               "色", _
                               "器具メモ"}

            Case cProcType.PROC_TYPE_TBL_SUBCONTRACTOR
                ret = mOutputPath & "\協力業者情報.csv"
                ' 10 titles for the 10 subcontractor columns. 電話番号 receives CONSTRUCTION_PHONE.
                title_array = New String() { _
                               "※顧客氏名", _
                               "※顧客電話番号1", _
                               "※物件電話番号", _
                               "※工事名", _
                               "業種", _
                               "施工業者", _
                               "施工担当者", _
                               "電話番号", _
                               "発注金額", _
                               "協力業者メモ"}

            Case cProcType.PROC_TYPE_TBL_MEMO
                ret = mOutputPath & "\商談メモ情報.csv"
                ' 7 titles for the 7 memo columns.
                title_array = New String() { _
                               "※顧客氏名", _
                               "※顧客電話番号1", _
                               "※物件電話番号", _
                               "※工事名", _
                               "※商談日付", _
                               "商談メモ", _
                               "次のアクション"}

            Case cProcType.PROC_TYPE_TBL_NAME
                ret = mOutputPath & "\名称マスタ.csv"
                ' 3 titles: DIV, NAME and the optional NAME2 from the joined 'SMS' rows.
                title_array = New String() { _
                               "※マスタ名称", _
                               "※名称１", _
                               "名称２"}

            Case cProcType.PROC_TYPE_TBL_MST_USER
                ret = mOutputPath & "\ユーザマスタ.csv"
                ' 3 titles for name, login ID and password.
                title_array = New String() { _
                               "※ユーザ名", _
                               "※ログインID", _
                               "※パスワード"}

            Case cProcType.PROC_TYPE_TBL_MST_COMPANY
                ret = mOutputPath & "\自社マスタ.csv"
                ' 10 titles. The first, ロゴファイル名, receives ROGO_FILE_NAME, the same value used for
                ' the logo copy.
                title_array = New String() { _
                               "ロゴファイル名", _
                               "※会社名", _
                               "郵便番号", _
                               "住所", _
                               "ビル名など", _
                               "電話番号", _
                               "ＦＡＸ", _
                               "Ｅ－Ｍａｉｌ", _
                               "フリーダイヤル", _
                               "ＴＯＴＯリモデルクラブ番号"}

            Case cProcType.PROC_TYPE_TBL_MST_GROUP
                ret = mOutputPath & "\グループマスタ.csv"
                ' A one-title header for the single GROUP_NAME column.
                title_array = New String() { _
                               "※グループ名"}

            Case cProcType.PROC_TYPE_TBL_MST_SUBCONTRACTOR
                ret = mOutputPath & "\協力業者マスタ.csv"
                ' 9 titles for the 9 subcontractor master columns.
                title_array = New String() { _
                               "※協力業者名", _
                               "カナ名", _
                               "郵便番号", _
                               "住所", _
                               "ビル名など", _
                               "電話番号", _
                               "ＦＡＸ", _
                               "携帯電話番号", _
                               "メールアドレス"}

            Case cProcType.PROC_TYPE_TBL_MST_PERSON
                ret = mOutputPath & "\担当者マスタ.csv"
                ' 5 titles. ※非表示にする receives RETIREMENT_FLG as stored.
                title_array = New String() { _
                               "※所属グループ", _
                               "※担当者名", _
                               "担当者名(カナ)", _
                               "※非表示にする", _
                               "診断士登録No"}

            Case cProcType.PROC_TYPE_TBL_MST_RANK
                ret = mOutputPath & "\ランクマスタ.csv"
                ' 5 titles. ※ランク選択 receives the DATA_TYPE code '0', '1', '2', '3', '4' or '9'
                ' built in the query.
                title_array = New String() { _
                               "※ランク選択", _
                               "項目名", _
                               "ランク名称", _
                               "定義内容", _
                               "表示順"}

            Case cProcType.PROC_TYPE_TBL_MST_PRODUCT
                ret = mOutputPath & "\商品情報マスタ.csv"
                ' 8 titles for the 8 product columns.
                title_array = New String() { _
                               "※メーカー名称", _
                               "器具", _
                               "※商品名", _
                               "※品番", _
                               "簡易説明", _
                               "サイズ", _
                               "価格", _
                               "部位（エリア）"}

            Case cProcType.PROC_TYPE_TBL_MST_PERSONS_TARGET
                ret = mOutputPath & "\担当者目標マスタ.csv"
                ' 27 titles: year, person and group, then gross margin and sales from 4月 through
                ' 3月, in the same order as the query.
                title_array = New String() { _
                               "※年度", _
                               "※担当者", _
                               "※担当者グループ名", _
                               "粗利額（４月）", _
                               "粗利額（５月）", _
                               "粗利額（６月）", _
                               "粗利額（７月）", _
                               "粗利額（８月）", _
                               "粗利額（９月）", _
                               "粗利額（１０月）", _
                               "粗利額（１１月）", _
                               "粗利額（１２月）", _
                               "粗利額（１月）", _
                               "粗利額（２月）", _
                               "粗利額（３月）", _
                               "売上額（４月）", _
                               "売上額（５月）", _
                               "売上額（６月）", _
                               "売上額（７月）", _
                               "売上額（８月）", _
                               "売上額（９月）", _
                               "売上額（１０月）", _
                               "売上額（１１月）", _
                               "売上額（１２月）", _
                               "売上額（１月）", _
                               "売上額（２月）", _
                               "売上額（３月）"}


        End Select
        ' Returns mOutputPath joined with the file name, or "" when the type key matched no Case.
        Return ret
    End Function
    ''' <summary>
    ''' 文字列を閉め文字を付けるか
    ''' </summary>
    ''' <param name="obj">文字列</param>
    ''' <param name="col_name">カラム名</param>
    ''' <returns>閉め文字を付けた文字列</returns>
    Private Function getWriteString(ByVal obj As Object, ByVal col_name As String) As String

        ' NULL fields from outer joins or empty columns become an empty quoted field "" rather
        ' than unquoted blank text.
        If IsDBNull(obj) Then
            Return ChrW(34) & ChrW(34)
        End If

        ' The match is on a substring of the column name, so ZIP_CODE, HOUSE_ZIP_CODE and
        ' JOB_ZIP_CODE all use this rule. Because it is tested first, it wins over the phone and
        ' mail rules for any name that would match several.
        If col_name.IndexOf("ZIP_CODE") > -1 Then
            ' A stored "-" is treated as an empty zip code and written as "". Any other value is
            ' quoted as it is.
            If CStr(obj) = "-" Then
                Return ChrW(34) & ChrW(34)
            Else
                ' Doubles each embedded quote and wraps the value in quotes, so commas and quotes
                ' inside a value cannot break the CSV. For example, the value A"B is written as
                ' "A""B".
                Return ChrW(34) & CStr(obj).Replace("""", """""") & ChrW(34)
            End If

        ElseIf (col_name.IndexOf("PHONE") > -1) Or (col_name.IndexOf("MOBILE") > -1) Or (col_name.IndexOf("FAX") > -1) Or (col_name.IndexOf("TEL") > -1) Then
            ' Covers every column name containing PHONE, MOBILE, FAX or TEL, such as CUS_PHONE,
            ' HOUSE_FAX or DIRECT_TEL. A stored "--" is treated as an empty number and written as
            ' "".
            If CStr(obj) = "--" Then
                Return ChrW(34) & ChrW(34)
            Else
                Return ChrW(34) & CStr(obj).Replace("""", """""") & ChrW(34)
            End If

        ElseIf col_name.IndexOf("MAIL") > -1 Then
            ' Covers MAIL and JOB_MAIL. A stored "@" is treated as an empty address and written as
            ' "".
            If CStr(obj) = "@" Then
                Return ChrW(34) & ChrW(34)
            Else
                Return ChrW(34) & CStr(obj).Replace("""", """""") & ChrW(34)
            End If
        Else
            ' All other columns, and every header cell with its empty column name, take this path.
            ' Dates and numbers are turned into text by CStr before they are quoted.
            Return ChrW(34) & CStr(obj).Replace("""", """""") & ChrW(34)
        End If

    End Function

    Private Sub DirectoryCopy(ByVal DirName As String, ByVal SrcDir As String, ByVal DstDir As String)
        'コピー元のディレクトリが存在するか確認する
        If System.IO.Directory.Exists(DirName) = False Then
            ' A missing source folder returns quietly with nothing copied or logged, so stale
            ' SAVE_PATH values do not fail the export.
            Exit Sub
        End If

        'コピー先のディレクトリが無ければ作成する
        If System.IO.Directory.Exists(DstDir) = False Then
            ' Creates the destination root, and any missing parent folders, on the first call. On
            ' recursive calls it already exists and nothing happens.
            System.IO.Directory.CreateDirectory(DstDir)
        End If

        'コピーするディレクトリ配下のディレクトリを取得する
        Dim lstDirs As String() = System.IO.Directory.GetDirectories(DirName)

        ' Subfolders are handled before the files of this folder. An empty array has upper bound
        ' -1, so the loop body does not run for a folder with no subfolders.
        For count As Long = lstDirs.GetLowerBound(0) To lstDirs.GetUpperBound(0)
            'コピー先のディレクトリが無ければ作成する
            If System.IO.Directory.Exists(lstDirs(count).Replace(SrcDir, DstDir)) = False Then
                ' Each subfolder is created at its mapped destination before the recursive call
                ' copies its contents, which keeps empty subfolders in the copy too.
                System.IO.Directory.CreateDirectory(lstDirs(count).Replace(SrcDir, DstDir))
            End If

            ' Recurses with the subfolder as the new DirName but the same SrcDir and DstDir, so
            ' paths at every depth are mapped against the original root.
            Call DirectoryCopy(lstDirs(count), SrcDir, DstDir)
        Next

        ' Lists only the files directly inside DirName. Files in deeper folders are copied by the
        ' recursive calls above.
        Dim lstFiles As String() = System.IO.Directory.GetFiles(DirName)
        For count As Long = lstFiles.GetLowerBound(0) To lstFiles.GetUpperBound(0)
            ' Overwrites existing files at the destination, so copying two source folders onto the
            ' same destination keeps the last file written for each name.
            System.IO.File.Copy(lstFiles(count), lstFiles(count).Replace(SrcDir, DstDir), True)
        Next

    End Sub
    ''' <summary>
    ''' String keys that select the query in getDataSetByProc and the file name and header in
    ''' getCsvFileFullName. CreateCsvFile also compares proc_type with the literals "chk_tbl_file"
    ''' and "chk_tbl_mst_company", so changing PROC_TYPE_TBL_FILE or PROC_TYPE_TBL_MST_COMPANY also
    ''' needs those literals changed.
    ''' </summary>
    Public Class cProcType
        Public Const PROC_TYPE_TBL_MST_PERSONS_TARGET As String = "chk_tbl_mst_persons_target"
        Public Const PROC_TYPE_TBL_MST_PRODUCT As String = "chk_tbl_mst_product"
        Public Const PROC_TYPE_TBL_MST_RANK As String = "chk_tbl_mst_rank"
        Public Const PROC_TYPE_TBL_MST_PERSON As String = "chk_tbl_mst_person"
        Public Const PROC_TYPE_TBL_MST_SUBCONTRACTOR As String = "chk_tbl_mst_subcontractor"
        Public Const PROC_TYPE_TBL_MST_GROUP As String = "chk_tbl_mst_group"
        ''' <summary>
        ''' Also triggers the logo copy in CreateCsvFile, which checks for this value by its literal
        ''' text.
        ''' </summary>
        Public Const PROC_TYPE_TBL_MST_COMPANY As String = "chk_tbl_mst_company"
        Public Const PROC_TYPE_TBL_MST_USER As String = "chk_tbl_mst_user"
        Public Const PROC_TYPE_TBL_NAME As String = "chk_tbl_name"
        Public Const PROC_TYPE_TBL_MEMO As String = "chk_tbl_memo"
        Public Const PROC_TYPE_TBL_SUBCONTRACTOR As String = "chk_tbl_subcontractor"
        Public Const PROC_TYPE_TBL_APPLIANCE As String = "chk_tbl_appliance"
        ''' <summary>
        ''' Also drops the last column (SAVE_PATH) from the CSV and triggers the folder copy in
        ''' CreateCsvFile, which checks for this value by its literal text.
        ''' </summary>
        Public Const PROC_TYPE_TBL_FILE As String = "chk_tbl_file"
        Public Const PROC_TYPE_TBL_BUSINESS5 As String = "chk_tbl_business5"
        Public Const PROC_TYPE_TBL_BUSINESS4 As String = "chk_tbl_business4"
        Public Const PROC_TYPE_TBL_BUSINESS3 As String = "chk_tbl_business3"
        Public Const PROC_TYPE_TBL_BUSINESS2 As String = "chk_tbl_business2"
        Public Const PROC_TYPE_TBL_BUSINESS1 As String = "chk_tbl_business1"
        Public Const PROC_TYPE_TBL_DIAGNOSIS As String = "chk_tbl_diagnosis"
        Public Const PROC_TYPE_TBL_CUSTOMER_HISTORY As String = "chk_tbl_customer_history"
        Public Const PROC_TYPE_TBL_INTRODUCER As String = "chk_tbl_introducer"
        Public Const PROC_TYPE_TBL_CUSTOMER_PET As String = "chk_tbl_customer_pet"
        Public Const PROC_TYPE_TBL_CUSTOMER_FAMILY As String = "chk_tbl_customer_family"
        Public Const PROC_TYPE_TBL_JOB As String = "chk_tbl_job"
        Public Const PROC_TYPE_CUS_HOUSE As String = "chk_cus_house"
    End Class

End Class
