' Computes the next sequence numbers for memo and file rows, finds existing memo or file rows that
' match given values, and makes sure a group and person pair exists in the master tables. All SQL
' goes through a BaseQuery connection, and each query fills a fresh DataSet whose first table is
' read. The duplicate checks report matches by appending keys to a list the caller supplies. The
' master check inserts missing rows and writes the resolved codes back through its ByRef
' arguments.
Option Strict Off
Option Explicit On 
Imports System
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.Collections

Partial Public Class ErrCheck

    ''' <summary>
    ''' Returns the next SEQUENTIAL_NUM for a business as a string: the current maximum plus one, or
    ''' "1" when the business has no memo rows, since MAX over no rows yields a single NULL row. For
    ''' example, a maximum of 7 gives "8".
    ''' </summary>
    Public Function GetMaxNumTblMemo(ByRef sqlCn As BaseQuery, ByRef businessCd As String) As String
        Dim sSql As String
        Dim max_num As String
        ' Single quotes in the business code are doubled so the value stays inside the SQL
        ' literal.
        sSql = "SELECT MAX(SEQUENTIAL_NUM) AS MAX FROM TBL_MEMO WHERE BUSINESS_CD = '" & Replace(businessCd, "'", "''") & "'"
        Dim dsData As New DataSet
        sqlCn.SelectSql(sSql, dsData)

        If Not (dsData.Tables(0).Rows(0).IsNull("MAX")) Then
            max_num = dsData.Tables(0).Rows(0).Item("MAX") + 1
        Else
            max_num = "1"
        End If

        Return max_num
    End Function

    ''' <summary>
    ''' Uses the same scheme as GetMaxNumTblMemo, applied to FILE_NO in TBL_FILE.
    ''' </summary>
    Public Function GetMaxNumTblFile(ByRef sqlCn As BaseQuery, ByRef businessCd As String) As String
        Dim sSql As String
        Dim max_num As String
        sSql = "SELECT MAX(FILE_NO) AS MAX FROM TBL_FILE WHERE BUSINESS_CD = '" & Replace(businessCd, "'", "''") & "'"
        Dim dsData As New DataSet
        sqlCn.SelectSql(sSql, dsData)

        If Not (dsData.Tables(0).Rows(0).IsNull("MAX")) Then
            max_num = dsData.Tables(0).Rows(0).Item("MAX") + 1
        Else
            max_num = "1"
        End If

        Return max_num
    End Function

    ''' <summary>
    ''' Returns True when no memo of this business has the same input date, memo text and next
    ''' action. Otherwise it returns False and appends each matching SEQUENTIAL_NUM, as text, to the
    ''' list, which is not cleared first.
    ''' </summary>
    Private Function OverlapMemo(ByRef sqlCn As BaseQuery, ByRef businessCd As String, ByRef input_date As String _
                                , ByRef memo As String, ByRef next_action As String _
                                , ByRef sequential_num_list As ArrayList) As Boolean
        Dim sSql As String
        Dim r As Util = New Util()
        sSql = "SELECT SEQUENTIAL_NUM FROM TBL_MEMO "
        sSql = sSql & " WHERE BUSINESS_CD = '" & r.CheckTextEscape(businessCd) & "' "
        sSql = sSql & " AND INPUT_DATE = '" & r.CheckTextEscape(input_date) & "' "
        sSql = sSql & " AND MEMO='" & r.CheckTextEscape(memo) & "' "
        sSql = sSql & " AND NEXT_ACTION='" & r.CheckTextEscape(next_action) & "' "

        Dim dsData As New DataSet
        sqlCn.SelectSql(sSql, dsData)

        If (dsData.Tables(0).Rows.Count > 0) Then
            Dim rowData As DataRow
            For Each rowData In dsData.Tables(0).Rows()
                sequential_num_list.Add(CStr(rowData.Item("SEQUENTIAL_NUM")))
            Next
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Returns True when the business has no file with this name. Otherwise it returns False and
    ''' appends each matching FILE_NO to the caller's list without clearing it.
    ''' </summary>
    Private Function OverlapFile(ByRef sqlCn As BaseQuery, ByRef businessCd As String _
                                , ByRef file_name As String _
                                , ByRef ref_file_no_list As ArrayList) As Boolean
        Dim sSql As String
        Dim r As Util = New Util()
        sSql = "SELECT FILE_NO FROM TBL_FILE "
        sSql = sSql & " WHERE BUSINESS_CD = '" & r.CheckTextEscape(businessCd) & "' "
        sSql = sSql & " AND FILE_NAME = '" & r.CheckTextEscape(file_name) & "' "

        Dim dsData As New DataSet
        sqlCn.SelectSql(sSql, dsData)

        If (dsData.Tables(0).Rows.Count > 0) Then
            Dim rowData As DataRow
            For Each rowData In dsData.Tables(0).Rows()
                ref_file_no_list.Add(CStr(rowData.Item("FILE_NO")))
            Next
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Resolves group and person codes into the ByRef arguments, registering either name in its
    ''' master table when it is absent. Returns False only when a name is empty, and True otherwise.
    ''' </summary>
    Private Function checkPersonAndGroupExist(ByRef sqlCn As BaseQuery, ByRef person_name As String, ByRef group_name As String _
                                              , ByRef person_cd As String, ByRef group_cd As String) As Boolean
        Dim sSql As String
        Dim dsData As DataSet
        Dim iGroup As Integer
        Dim iPerson As Integer

        '担当者名 or 部署名が存在しない場合
        If person_name = "" Or group_name = "" Then
            Return False
        End If

        Dim r As Util = New Util()
        '部署マスタ（TBL_MST_GROUP）
        sSql = "SELECT GROUP_CD, GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '" & r.CheckTextEscape(group_name) & "'"
        dsData = New DataSet
        sqlCn.SelectSql(sSql, dsData)

        ' The group is handled first because the person insert below needs its code in iGroup.
        If (dsData.Tables(0).Rows.Count = 0) Then
            '未登録の場合、部署コードを採番し登録
            sSql = " SELECT ISNULL(MAX(GROUP_CD), 0) AS MAX_GROUP_CD FROM TBL_MST_GROUP "
            dsData = New DataSet
            sqlCn.SelectSql(sSql, dsData)
            If (dsData.Tables(0).Rows.Count > 0) Then
                iGroup = CInt(dsData.Tables(0).Rows(0)("MAX_GROUP_CD")) + 1
            Else
                iGroup = 1
            End If
            sSql = " INSERT INTO TBL_MST_GROUP (GROUP_CD, GROUP_NAME) VALUES ('" & _
                                iGroup & "','" & r.CheckTextEscape(group_name) & "') "
            sqlCn.ExecSql(sSql)

            group_cd = iGroup

        Else
            '登録済みの場合、コードを設定
            group_cd = dsData.Tables(0).Rows(0)("GROUP_CD")
            iGroup = dsData.Tables(0).Rows(0)("GROUP_CD")
        End If

        '担当者マスタ（TBL_MST_PERSON）
        sSql = " SELECT PERSON_CD FROM TBL_MST_PERSON WHERE NAME = '" & r.CheckTextEscape(person_name) & "' AND GROUP_NAME = '" & r.CheckTextEscape(group_name) & "'"
        dsData = New DataSet
        sqlCn.SelectSql(sSql, dsData)

        If (dsData.Tables(0).Rows.Count = 0) Then
            '未登録の場合、担当者コードを採番し登録
            sSql = " SELECT ISNULL(MAX(PERSON_CD), 0) AS MAX_PERSON_CD FROM TBL_MST_PERSON "
            dsData = New DataSet
            sqlCn.SelectSql(sSql, dsData)
            If (dsData.Tables(0).Rows.Count > 0) Then
                ' New person codes follow the largest existing one in any group; for example, 12
                ' becomes 13.
                iPerson = CInt(dsData.Tables(0).Rows(0)("MAX_PERSON_CD")) + 1
            Else
                iPerson = 1
            End If

            sSql = " INSERT INTO TBL_MST_PERSON (PERSON_CD, NAME, GROUP_CD, GROUP_NAME, RETIREMENT_FLG) VALUES ('" & _
                    iPerson & "','" & r.CheckTextEscape(person_name) & "','" & iGroup & "','" & r.CheckTextEscape(group_name) & "', '0') "

            sqlCn.ExecSql(sSql)
            person_cd = iPerson
        Else
            '登録済みの場合コード設定
            person_cd = dsData.Tables(0).Rows(0)("PERSON_CD")
        End If

        Return True
    End Function


End Class
