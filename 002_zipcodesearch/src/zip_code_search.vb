' Loads a quoted comma-separated address file into TBL_MST_ADDRESS and looks addresses up by zip
' code, through a clsSQLEX connection opened in the constructor. registZipCodeDictionary parses
' the file into 住所 records and merges continuation rows. insertZipData then writes those records
' in one transaction. SQL text is built with quotes doubled by escapeSql.
Imports System.IO
Imports System.Text.Encoding
Imports System.Text

Public Class zip_code_search
    Implements IDisposable

    ''SQL Executor
    Private cSql As clsSQLEX

    ''Error Result Declaration
    Private Const RETURN_ERR_PARAM As Integer = -1
    Private Const RETURN_ERR_DB As Integer = -2
    Private Const RETURN_NO_DATA As Integer = -3
    Private Const RETURN_SUCCESS As Integer = 0

    ''Constructor
    Public Sub New(ByVal ConnString As String)
        cSql = New clsSQLEX(ConnString)
    End Sub

    ''Escape single quotes for SQL string literals
    Private Shared Function escapeSql(ByVal value As String) As String
        ' Doubling quotes keeps a value such as O'Hara inside its literal: it becomes 'O''Hara'.
        Return Replace(value, "'", "''")
    End Function

    Public Function registZipCodeDictionary(ByVal zip_code_file As String) As Integer
        Dim strZipCodelist() As String
        If zip_code_file = "" Then Return RETURN_ERR_PARAM
        If System.IO.File.Exists(zip_code_file) = False Then Return RETURN_ERR_PARAM
        Dim sr As StreamReader = New StreamReader(zip_code_file, _
        System.Text.Encoding.GetEncoding(932))
        Dim prev_zipcode As String = ""
        Dim addressList As New ArrayList
        Dim originalZipCodeList As New ArrayList
        Try
            Dim strZipCodeRow As String
            Dim zipcode As String
            Dim city As String
            Dim tiname As String
            Dim todoufuken As String
            Do While sr.Peek > -1
                strZipCodeRow = sr.ReadLine
                strZipCodelist = strZipCodeRow.Split(",")
                ''郵便番号をとるために　2　文字目から　　
                zipcode = Mid(strZipCodelist(2), 2, strZipCodelist(2).Length - 2)

                todoufuken = Mid(strZipCodelist(6), 2, strZipCodelist(6).Length - 2)
                city = Mid(strZipCodelist(7), 2, strZipCodelist(7).Length - 2)
                tiname = Mid(strZipCodelist(8), 2, strZipCodelist(8).Length - 2)
                ' A town field equal to this marker text is stored as empty.
                If tiname = "以下に掲載がない場合" Then tiname = ""

                ' Rows are grouped only against the previous row's zip, so rows of one zip must be
                ' consecutive to merge.
                If prev_zipcode <> zipcode Then
                    ''New Zipcode
                    tiname = System.Text.RegularExpressions.Regex.Replace(tiname, "（次のビルを除く）", "")
                    Dim wks_home As 住所 = New 住所
                    wks_home.郵便番号 = zipcode
                    wks_home.都道府県 = todoufuken
                    wks_home.市区町村 = city
                    wks_home.地名 = tiname
                    originalZipCodeList.Add(wks_home)
                Else
                    ''Add Information to Previous Zipcode
                    If strZipCodelist(12) = "1" Then
                        '' 複数の郵便番号が存在する場合の最初の１項目だけ登録する
                        Dim wks_home As 住所 = New 住所
                        wks_home.郵便番号 = zipcode
                        wks_home.都道府県 = todoufuken
                        wks_home.市区町村 = city
                        wks_home.地名 = tiname
                        originalZipCodeList.Add(wks_home)
                    Else
                        ' A repeated zip whose column 13 is not "1" is a continuation: its town
                        ' text joins the last record, e.g. towns A then B give AB.
                        Dim originalZipZodeWolked As 住所
                        ''If the Same Zipcode have 複数の郵便番号
                        originalZipZodeWolked = originalZipCodeList.Item(originalZipCodeList.Count - 1)
                        ' 住所 is a class, so editing the item read back changes the stored record
                        ' itself.
                        originalZipZodeWolked.地名 &= tiname

                    End If
                End If
                prev_zipcode = zipcode
            Loop

            sr.Close()
        Catch ex As Exception
            sr.Close()
            ' Any parse failure, such as a row with too few columns, returns before the database
            ' is touched.
            Return RETURN_ERR_DB
        End Try
        ''HERE Write to the DB
        ''Delete Before INSERT
        Dim insert_flg As Boolean
        insert_flg = insertZipData(originalZipCodeList)
        ' Success reaches End Function without Return, giving the Integer default 0, equal to
        ' RETURN_SUCCESS.
        If insert_flg = False Then Return RETURN_ERR_DB
    End Function

    Private Function insertZipData(ByVal 住所一覧 As ArrayList) As Boolean
        ' The delete and all inserts share this transaction, which SQLExec attaches to each
        ' command.
        cSql.BeginTransaction()
        Dim i As Long = 0
        Dim sql As String
        Dim flg As Boolean
        For i = 0 To 住所一覧.Count - 1
            Dim OMT As 住所 = 住所一覧.Item(i)
            ' Only the first record's prefecture is cleared; rows of other prefectures are
            ' inserted beside existing ones.
            If i = 0 Then
                sql = "DELETE TBL_MST_ADDRESS WHERE TODOUFUKEN='" & escapeSql(OMT.都道府県) & "'"
                If cSql.SQLExec(sql) = False Then
                    cSql.RollbackTransaction()
                    Return False
                End If
            End If
            sql = "INSERT INTO TBL_MST_ADDRESS (ZIP_CODE,TODOUFUKEN,SIKUCYOUSON,CHIMEI) VALUES("
            sql &= "'" & escapeSql(OMT.郵便番号) & "'" & ",'" & escapeSql(OMT.都道府県) & "','" & escapeSql(OMT.市区町村) & "','" & escapeSql(OMT.地名) & "'"
            sql &= ")"
            flg = cSql.SQLExec(sql)
            ' A failed insert is logged with its SQL and does not stop the loop.
            If flg = False Then
                Dim clog As New clsLog
                clog.outErrLog("[郵便番号データ登録エラー]" & sql)

            End If
        Next
        ' Commits only when the last insert succeeded; otherwise, or for an empty list, rolls back.
        If flg = True Then
            cSql.CommitTransaction()
            Return True
        End If
        cSql.RollbackTransaction()
    End Function


    ''Search Address from ZipCode
    Public Function searchAddressFromZipCode(ByVal zip_code As String, ByRef result As ArrayList, ByRef ds As DataSet) As Integer
        ' result must already exist; matches are appended to it, and ds receives the query's
        ' DataSet.
        If zip_code = "" Or result Is Nothing Then Return RETURN_ERR_PARAM

        Dim sql As String = "SELECT * FROM TBL_MST_ADDRESS" & _
        " WHERE ZIP_CODE='" & escapeSql(zip_code) & "'"
        Try
            ds = cSql.SQLQuerys(sql)
            If ds.Tables(0).Rows.Count = 0 Then
                Return RETURN_NO_DATA
            ElseIf ds.Tables(0).Rows.Count > 0 Then
                Dim tmp As String
                For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                    ' Each match becomes one string joining prefecture, city and town, e.g. A, B
                    ' and C give ABC.
                    tmp = ds.Tables(0).Rows(i).Item("TODOUFUKEN") & _
                    ds.Tables(0).Rows(i).Item("SIKUCYOUSON") & _
                    ds.Tables(0).Rows(i).Item("CHIMEI")
                    result.Add(tmp)
                Next
                Return RETURN_SUCCESS
            End If
        Catch ex As Exception
            ' When the query throws, ds is not assigned here and keeps the value it came in with.
            Return RETURN_ERR_DB
        End Try
    End Function

    ''Delete Address by Prefecture Name
    Public Function deleteAddressFromKenmei(ByVal kenmei As String) As Integer
        Dim sql As String
        ' An empty name deletes every row of the table.
        If kenmei <> "" Then
            sql = "DELETE TBL_MST_ADDRESS WHERE TODOUFUKEN='" & escapeSql(kenmei) & "'"
        Else
            sql = "DELETE TBL_MST_ADDRESS"
        End If
        Try
            Return cSql.SQLExec(sql)
        Catch ex As Exception
            Return RETURN_ERR_DB
        End Try
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disposing closes the connection held by clsSQLEX.
        cSql.Dispose()
    End Sub

End Class
