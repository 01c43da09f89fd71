' Looks up a TBL_NAME row by name and category and writes the stored values back into the ByRef
' arguments. The "SMS" category also matches on DIV, and any other category matches only on NAME
' and NAME_DIV. Text values pass through Util.CheckTextEscape before they are joined into the SQL
' string.
Imports System.Data.OleDb

Partial Public Class ObberexDBAccess

    ''' <summary>
    ''' 値に該当するテーブルを選択し、データチェック用項目も取得する
    ''' </summary>
    ''' <param name="sqlCn">[IN]SQLのコネクション情報</param>
    ''' <param name="name_div">[IN/OUT]チェック対象の区分と見つかった区分を返す</param>
    ''' <param name="div">[IN/OUT]チェック対象の区分と見つかった区分を返す</param>
    ''' <param name="name">[IN/OUT]チェック対象の区分と見つかった区分を返す</param>
    ''' <returns>成否</returns>
    ''' <remarks></remarks>
    Public Function GetNameByDataCheck(ByRef sqlCn As BaseQuery, _
                                           ByRef name_div As String, _
                                           ByRef div As String, ByRef name As String) As Boolean
        Dim dsResult As DataSet
        Dim strSQL As String
        Dim misc As New Util
        If name_div = "SMS" Then
            ' The SMS lookup needs both DIV and NAME, so a blank in either ends the call with
            ' False before any query runs.
            If div = "" Or name = "" Then Return False
            strSQL = " SELECT NAME_DIV, SEQ, DIV, NAME FROM TBL_NAME WHERE NAME = '" & misc.CheckTextEscape(name) & _
                     "' AND NAME_DIV = '" & name_div & "' AND DIV = '" & misc.CheckTextEscape(div) & "'"
            dsResult = New DataSet
            sqlCn.SelectSql(strSQL, dsResult)
            ' When no row matches, div and name keep the caller's values. When several match, only
            ' the first row is copied back.
            If dsResult.Tables(0).Rows.Count > 0 Then
                div = misc.ConvertNullToString(dsResult.Tables(0).Rows(0), "DIV")
                name = misc.ConvertNullToString(dsResult.Tables(0).Rows(0), "NAME")
            End If
        Else
            ' For other categories only a blank name is rejected. A blank name_div still runs the
            ' query.
            If name = "" Then Return False
            strSQL = " SELECT NAME_DIV, DIV, NAME FROM TBL_NAME WHERE NAME = '" & misc.CheckTextEscape(name) & _
                     "' AND NAME_DIV = '" & misc.CheckTextEscape(name_div) & "'"
            dsResult = New DataSet
            sqlCn.SelectSql(strSQL, dsResult)
            If dsResult.Tables(0).Rows.Count > 0 Then
                name_div = misc.ConvertNullToString(dsResult.Tables(0).Rows(0), "NAME_DIV")
                name = misc.ConvertNullToString(dsResult.Tables(0).Rows(0), "NAME")
            End If
        End If
        ' True means only that the inputs were non-blank and the query ran. The caller can't tell
        ' a hit from a miss by the return value, only by looking for changed arguments.
        Return True
    End Function

End Class
