' Averages one year's money totals over that year's customer rows and returns the averages with
' their divisors as one pipe-separated string. Money rows are summed first, then customer rows are
' split into first appearances and repeats by looking for the same customer and DISP_NO in an
' earlier year.
Imports System.Web.HttpContext
Imports ActiveReports3
Imports ActiveReports.Export.Pdf.Section
Imports SybeRio.clsDatabaseHandler
Imports SybeRio.clsCPO
Imports SybeRio.clsMONEY

Partial Public Class clsOutput_Order

#Region " 高情弊商走弊数拂鞭 "
    Private Function getCusCpo(ByVal ds_cus As DataSet, ByVal ds_money As DataSet, ByVal year As Integer) As String
        Dim sTotalTermCount As Long
        Dim sTotalCusCpoNow As Long
        Dim sTotalDispAtOneTime As Long
        Dim sTotalMonyNow As Long
        Dim drCus() As DataRow
        Dim strOutString As String = ""

        ' Only rows of the given year with CPO_ID below 9999999999 feed the two sums.
        Dim drCpo() As DataRow = ds_money.Tables(0).Select("CPO_YEAR = '" & year & "' AND CPO_ID < 9999999999 ")
        For Each drRowCpo As DataRow In drCpo
            sTotalCusCpoNow += drRowCpo("NEW_MONEY")
            sTotalMonyNow += drRowCpo("OB_MONEY")
        Next

        drCus = ds_cus.Tables(0).Select(" ORDER_YEAR = '" & year & "'")
        For Each drRowCus As DataRow In drCus
            Dim sCusCd As String = drRowCus("CUSTOMER_CD")
            Dim sDispNo As String = drRowCus("DISP_NO")
            Dim sTerm As String = drRowCus("RC_COUNT")
            Dim drCheckNew() As DataRow
            drCheckNew = ds_cus.Tables(0).Select(" CUSTOMER_CD = '" & sCusCd & "' AND DISP_NO = " & sDispNo & " AND ORDER_YEAR < " & year, " ORDER_YEAR ")

            ' No earlier row means this is the first appearance, counted once, plus any RC_COUNT
            ' beyond one; a repeat adds its whole RC_COUNT.
            If drCheckNew.Length = 0 Then
                sTotalTermCount += 1
                If sTerm > 1 Then sTotalDispAtOneTime += sTerm - 1
            Else
                sTotalDispAtOneTime += sTerm
            End If

        Next

        ' 平圭参情弊商走弊数
        If sTotalTermCount <> 0 Then
            ' CLng rounds the quotient, so 1000 over 3 gives 333; a zero divisor gives 0 instead.
            strOutString = CLng(sTotalCusCpoNow / sTotalTermCount) & "|"
        Else
            strOutString = "0|"
        End If
        ' 平圭参情弊商积求弊数
        If sTotalDispAtOneTime <> 0 Then
            strOutString = strOutString & CLng(sTotalMonyNow / sTotalDispAtOneTime)
        Else
            strOutString = strOutString & "0"
        End If

        ' The result is always four fields, for example "333|0|3|0".
        strOutString = strOutString & "|" & sTotalTermCount & "|" & sTotalDispAtOneTime

        Return strOutString

    End Function

#End Region

End Class
