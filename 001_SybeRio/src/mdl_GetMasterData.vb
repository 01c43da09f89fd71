''' <summary>
''' Loads person and status master rows for selection lists; each call runs one SELECT through a new
''' clsSQL and returns its DataSet. Person queries use three filters: active only (RETIREMENT_FLG =
''' 0), active plus one person chosen by code or by name, and everyone. The _sp variants use the
''' same filters and then insert a blank row at the top of the first table.
''' </summary>
Module mdl_GetMasterData

    ''' <summary>
    ''' 担当者マスター取得
    ''' </summary>
    Public Function getPersonList() As DataSet
        Dim sql As New clsSQL
        Dim ds As DataSet
        Dim strSQL As String

        ' Only persons whose RETIREMENT_FLG is 0 are returned.
        strSQL = "SELECT * FROM TBL_MST_PERSON WHERE RETIREMENT_FLG = 0 "
        ds = sql.SQLQuerys(strSQL)
        Return ds
    End Function

    Public Function getPersonListAddCd(ByVal PersonCd As Integer) As DataSet
        Dim sql As New clsSQL
        Dim ds As DataSet
        Dim strSQL As String

        ' The OR keeps the person with this code even when retired. If no person has the given
        ' code, the result is the same as getPersonList.
        strSQL = "SELECT * FROM TBL_MST_PERSON WHERE (RETIREMENT_FLG = 0 OR PERSON_CD = " & PersonCd & ")"
        ds = sql.SQLQuerys(strSQL)
        Return ds
    End Function

    Public Function getPersonListAddName(ByVal Name As String) As DataSet
        Dim sql As New clsSQL
        Dim ds As DataSet
        Dim strSQL As String

        ' Same as the code form but matching on NAME, with single quotes doubled; every person who
        ' has that name is added, not just one.
        strSQL = "SELECT * FROM TBL_MST_PERSON WHERE (RETIREMENT_FLG = 0 OR NAME = '" & Replace(Name, "'", "''") & "')"
        ds = sql.SQLQuerys(strSQL)
        Return ds
    End Function

    Public Function getPersonListForCondition() As DataSet
        Dim sql As New clsSQL
        Dim ds As DataSet
        Dim strSQL As String

        ' There is no RETIREMENT_FLG filter, so retired persons are included.
        strSQL = "SELECT * FROM TBL_MST_PERSON  "
        ds = sql.SQLQuerys(strSQL)
        Return ds
    End Function

    ''' <summary>
    ''' 担当者マスター取得（スーパーバイザー）
    ''' </summary>
    Public Function getPersonList_sp() As DataSet
        Dim sql As New clsSQL
        Dim ds As New DataSet
        Dim sql_str As String
        Dim dt As DataTable
        Dim row_col As DataRow

        sql_str = "SELECT * FROM TBL_MST_PERSON WHERE RETIREMENT_FLG = 0 "
        ds = sql.SQLQuerys(sql_str)

        '２次元テーブルオブジェクト
        '取得するデータセットからテーブルを取得　今回は１つしかないため、０を指定する
        dt = ds.Tables(0)
        '２次元テーブルに行を追加
        row_col = dt.NewRow            '新しい行を追加
        ' The new row gets 0 in the first column and is inserted at index 0, ahead of all query
        ' rows. This relies on the first column accepting an integer.
        row_col(0) = 0              '１つ目の列にデータを入れる場合
        dt.Rows.InsertAt(row_col, 0)
        ' After the insert, Rows(0) is the new row, so its NAME becomes an empty string instead of
        ' staying DBNull.
        dt.Rows(0).Item("NAME") = ""

        Return ds
    End Function

    Public Function getPersonList_spAddCd(ByVal PersonCd As Integer) As DataSet
        Dim sql As New clsSQL
        Dim ds As New DataSet
        Dim sql_str As String
        Dim dt As DataTable
        Dim row_col As DataRow

        sql_str = "SELECT * FROM TBL_MST_PERSON WHERE (RETIREMENT_FLG = 0 OR PERSON_CD = " & PersonCd & ")"
        ds = sql.SQLQuerys(sql_str)

        '２次元テーブルオブジェクト
        '取得するデータセットからテーブルを取得　今回は１つしかないため、０を指定する
        dt = ds.Tables(0)
        '２次元テーブルに行を追加
        row_col = dt.NewRow            '新しい行を追加
        ' Same blank leading row as getPersonList_sp, added after the active-or-given-code filter.
        row_col(0) = 0              '１つ目の列にデータを入れる場合
        dt.Rows.InsertAt(row_col, 0)
        dt.Rows(0).Item("NAME") = ""

        Return ds
    End Function

    Public Function getPersonList_spAddName(ByVal Name As String) As DataSet
        Dim sql As New clsSQL
        Dim ds As New DataSet
        Dim sql_str As String
        Dim dt As DataTable
        Dim row_col As DataRow

        sql_str = "SELECT * FROM TBL_MST_PERSON WHERE (RETIREMENT_FLG = 0 OR NAME = '" & Replace(Name, "'", "''") & "')"
        ds = sql.SQLQuerys(sql_str)

        '２次元テーブルオブジェクト
        '取得するデータセットからテーブルを取得　今回は１つしかないため、０を指定する
        dt = ds.Tables(0)
        '２次元テーブルに行を追加
        row_col = dt.NewRow            '新しい行を追加
        ' Same blank leading row, added after the active-or-given-name filter.
        row_col(0) = 0              '１つ目の列にデータを入れる場合
        dt.Rows.InsertAt(row_col, 0)
        dt.Rows(0).Item("NAME") = ""

        Return ds
    End Function


    ''' <summary>
    ''' ステータス　取得
    ''' </summary>
    Public Function getStatus() As DataSet
        Dim sql As New clsSQL
        Dim ds As DataSet
        Dim strSQL As String

        ' Returns all status rows with no filter and no ORDER BY, so row order is whatever the
        ' database returns.
        strSQL = "SELECT * FROM TBL_MST_STATUS"
        ds = sql.SQLQuerys(strSQL)
        Return ds
    End Function

End Module
