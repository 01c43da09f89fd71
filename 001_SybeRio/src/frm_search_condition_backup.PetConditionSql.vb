' Builds one SQL filter fragment for the pet section of a customer search form from a row's
' choices and text box, and passes it back through the ByRef searchSQL argument. The fragments
' start with " AND " and use the aliases CUS and pet, so the enclosing query must define those
' aliases and have a WHERE clause ready to be extended. On any error the method logs, shows a
' message and ends the program.
Imports SybeRio.mdl_Common
Imports System.Data.SqlClient

Partial Public Class frm_search_condition_backup

    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

#End Region

    ''' <summary>
    ''' The function's own return value is always an empty string; the real outputs are searchSQL
    ''' and inputValue. If selectindex or conditionindex matches no branch, searchSQL keeps whatever
    ''' the caller passed in.
    ''' </summary>
    Private Function setPetCond(ByVal itemNumber As Integer, ByVal selectindex As Integer, ByVal conditionindex As String, ByRef inputValue As String, ByRef searchSQL As String) As String
        Try
            setPetCond = ""

            ' Row 2 only tests whether the customer has any pet row at all, so it ignores
            ' selectindex and reads no text box; inputValue is left unchanged.
            If itemNumber = 2 Then
                If conditionindex = 0 Then '選択する
                    searchSQL = " AND (SELECT COUNT(*) FROM TBL_CUSTOMER_PET A WHERE A.CUSTOMER_CD = CUS.CUSTOMER_CD) > 0 "
                ElseIf conditionindex = 1 Then '選択しない
                    searchSQL = " AND (SELECT COUNT(*) FROM TBL_CUSTOMER_PET A WHERE A.CUSTOMER_CD = CUS.CUSTOMER_CD) = 0 "
                End If
                Exit Function
            End If
            If selectindex = 0 Then     '種類
                ' The text box is found by name with the row number appended. If no control has
                ' that name, the lookup gives Nothing, and reading Text then throws into the Catch
                ' below.
                inputValue = grp_pet.Controls("txt_pet_kind_" & itemNumber).Text
                If conditionindex = 0 Then                  '含む
                    ' For example, row 1 with condition "4" and the text "ca" (nothing to escape)
                    ' gives " AND pet.KIND LIKE 'ca%' ESCAPE '#'".
                    searchSQL = " AND pet.KIND LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then      '含まない
                    searchSQL = " AND pet.KIND NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then      '等しい
                    ' Exact comparisons use escapeStr and no ESCAPE clause, unlike the LIKE
                    ' branches.
                    searchSQL = " AND pet.KIND = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then      '等しくない
                    searchSQL = " AND pet.KIND <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then      '次から始まる
                    searchSQL = " AND pet.KIND LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then      '次から始まらない
                    searchSQL = " AND pet.KIND NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then      '次で終わる
                    searchSQL = " AND pet.KIND LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then      '次で終わらない
                    searchSQL = " AND pet.KIND NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If

            ElseIf selectindex = 1 Then    '内容
                inputValue = grp_pet.Controls("txt_pet_memo_" & itemNumber).Text
                If conditionindex = 0 Then                  '含む
                    searchSQL = " AND pet.MEMO LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then      '含まない
                    searchSQL = " AND pet.MEMO NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then      '等しい
                    searchSQL = " AND pet.MEMO = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then      '等しくない
                    searchSQL = " AND pet.MEMO <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then      '次から始まる
                    searchSQL = " AND pet.MEMO LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then      '次から始まらない
                    searchSQL = " AND pet.MEMO NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then      '次で終わる
                    searchSQL = " AND pet.MEMO LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then      '次で終わらない
                    searchSQL = " AND pet.MEMO NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If
            End If

        Catch ex As System.Exception
            ' End stops the whole application after the log entry and the dialog, so no caller
            ' ever sees a partial searchSQL.
            Call New clsLog().outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try


    End Function

End Class
