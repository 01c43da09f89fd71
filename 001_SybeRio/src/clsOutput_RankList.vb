Imports System.Data.OleDb
Imports System.Data.Odbc

Public Class clsOutput_RankList
    'ランク別引合リスト一覧画面をエクセルに転送
    Public Function outputRanklist(ByVal title As String(), ByVal ds_list As DataSet, ByVal filename As String) As Integer
        ' Returns -1 when no Excel file type is available or any Excel step throws (after
        ' logging); on success it reaches the end and returns 0.
        Dim app As Object
        Dim book As Object = Nothing
        Dim book1 As Object = Nothing
        Dim sheets As Object = Nothing
        Dim sheet1 As Object = Nothing
        Dim cell As Object
        Dim Range As Object
        Dim i As Integer
        Dim j As Integer
        Dim xlsType As Integer

        System.GC.Collect()
        '使用するエクセルバージョンの取得
        xlsType = mdl_Common.getExcelFileType()
        If xlsType = -1 Then
            Return -1
        End If

        ' Excel is late-bound through CreateObject, so every member call below is resolved at run
        ' time.
        app = CreateObject("Excel.Application")
        Try

            book = app.Workbooks
            book1 = book.Add
            sheets = book1.Worksheets
            sheet1 = sheets.Item(1)
            sheet1.Name = "ランク別引合リスト"

            app.Visible = False


            For i = 0 To title.Length() - 1 Step 1
                ' Titles fill row 1 from column A; each cell is released right after use so no COM
                ' reference is left behind.
                cell = sheet1.Cells(1, i + 1)
                cell.Value = title(i)
                MRComObject(cell)
            Next

            For i = 0 To ds_list.Tables(0).Rows.Count - 1 Step 1
                For j = 0 To ds_list.Tables(0).Columns.Count - 1 Step 1


                    'データは必要部
                    cell = sheet1.Cells(i + 2, j + 1)
                    ' Table row i goes to sheet row i + 2 and column j to column j + 1, below the
                    ' title row.
                    cell.Value = ds_list.Tables(0).Rows(i)(j)
                    MRComObject(cell)
                Next
            Next

            For i = 2 To 2 + ds_list.Tables(0).Rows.Count - 1 Step 1
                Range = sheet1.Range("I" & i)
                Range.NumberFormat = "#,##0"
                Range.NumberFormatLocal = "#,##0"
                MRComObject(Range)
            Next


            ' With alerts off, SaveAs overwrites an existing file without prompting; xlsType is
            ' passed as the file format.
            app.DisplayAlerts = False
            sheet1.SaveAs(filename, xlsType)
            app.DisplayAlerts = True

            ' Excel出力操作終了
            MRComObject(sheet1)
            ' Children are released before parents, the workbook is closed without saving, then
            ' Excel quits and the application object is released.
            MRComObject(sheets)
            book1.Close(False)
            MRComObject(book1)
            MRComObject(book)
            app.Quit()
            MRComObject(app)
            System.GC.Collect()
            System.GC.Collect()
        Catch ex As Exception

            Dim log As clsLog = New clsLog

            log.outErrLog(ex.Message)
            ' Excel出力操作終了
            MRComObject(sheet1)
            MRComObject(sheets)

            book1.Close(False)
            MRComObject(book1)
            MRComObject(book)
            app.Quit()
            MRComObject(app)
            System.GC.Collect()

            Return -1

        Finally

        End Try

    End Function

    'COMオブジェクトを開放する
    Private Sub MRComObject(ByRef objCom As Object)
        Try
            Do While (Not (objCom) Is Nothing) AndAlso System.Runtime.InteropServices.Marshal.IsComObject(objCom)
                If System.Runtime.InteropServices.Marshal.ReleaseComObject(objCom) <= 0 Then
                    Exit Do
                End If
            Loop
        Catch
        Finally
            objCom = Nothing
        End Try
    End Sub
End Class
