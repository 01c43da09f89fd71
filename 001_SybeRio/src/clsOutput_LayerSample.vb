''' <summary>
''' Fills an Excel template with one row per DataTable record and saves the result as a new workbook
''' through late-bound COM automation. outputLayerSampleList builds a 16-column string array, writes
''' it in one assignment to the range starting at row 2, and saves in the format from
''' mdl_Common.getExcelFileType. It then closes the workbook and quits Excel. MRComObject releases
''' each COM reference, inner objects before outer ones, on both the success and error paths. The
''' result is 0 on success, or -1 when the format is -1, the template is missing, or an error is
''' caught.
''' </summary>
Public Class clsOutput_LayerSample
    ''' <summary>
    ''' When r, f or m is -1, or customerName is empty, that column comes from each row. Any other
    ''' value is written into every row instead.
    ''' </summary>
    Public Function outputLayerSampleList(ByVal dt As DataTable, _
                                          ByVal filename As String, _
                                          Optional ByVal r As Integer = -1, _
                                          Optional ByVal f As Integer = -1, _
                                          Optional ByVal m As Integer = -1, _
                                          Optional ByVal customerName As String = "") As Integer

        GC.Collect()

        ' A result of -1 means no usable save format, so the method returns before Excel is
        ' started.
        Dim excelFileType As Integer = mdl_Common.getExcelFileType
        Dim objXL As Object
        Dim objWB As Object
        Dim objWS As Object
        Dim objAllCB As Object
        Dim objSheets As Object
        Dim m_xlsfile As String
        Dim range As Object
        Dim ObjRow As DataRow
        Dim value(,) As String

        If excelFileType = -1 Then
            Return -1
        End If

        ' A missing template also returns -1 before any Excel instance exists.
        m_xlsfile = System.IO.Path.Combine(Application.StartupPath, "Excel_Template\サンプル層別事例.xlt")
        If System.IO.File.Exists(m_xlsfile) = False Then
            Return -1
        End If

        objXL = CreateObject("Excel.Application")

        ' Starting from Nothing lets the Catch block release whatever was obtained before the
        ' failure.
        objAllCB = Nothing
        objWB = Nothing
        objSheets = Nothing
        objWS = Nothing

        Try
            objAllCB = objXL.Workbooks   'ブック(Work Book)オブジェクト保持
            objWB = objAllCB.Open(m_xlsfile)  'ブック操作
            objSheets = objWB.Worksheets  'シート(Sheet)オブジェクト保持
            objWS = objSheets.Item(1)            'Sheet1を操作(オブジェクト作成)

            objXL.Visible = False

            ReDim value(0, 15)
            ' The array has one row per record and 16 columns, matching Excel columns A to P.
            ReDim value(dt.Rows.Count - 1, 15)
            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    ObjRow = dt.Rows(i)

                    ' Column A holds a 1-based sequence number rather than a database value.
                    value(i, 0) = CStr(i + 1)
                    value(i, 1) = convertDBNull(ObjRow("NAME"))
                    value(i, 2) = convertDBNull(ObjRow("NAME_KANA"))
                    value(i, 3) = convertDBNull(ObjRow("ZIP_CODE"))
                    value(i, 4) = convertDBNull(ObjRow("ADDRESS1"))
                    value(i, 5) = convertDBNull(ObjRow("ADDRESS2"))
                    value(i, 6) = convertDBNull(ObjRow("PHONE"))
                    value(i, 7) = convertDBNull(ObjRow("FAX"))
                    value(i, 8) = convertDBNull(ObjRow("FIRST_DELIVERY_DATE"))
                    value(i, 9) = convertDBNull(ObjRow("LAST_DELIVERY_DATE"))
                    value(i, 10) = convertDBNull(ObjRow("NUM"))
                    value(i, 11) = convertDBNull(ObjRow("LAST_ORDER_MONEY_SUM"))
                    ' For example, r = 3 writes "3" into column M of every row, ignoring the R
                    ' field.
                    If r = -1 Then
                        value(i, 12) = convertDBNull(ObjRow("R"))
                    Else
                        value(i, 12) = CStr(r)
                    End If
                    If f = -1 Then
                        value(i, 13) = convertDBNull(ObjRow("F"))
                    Else
                        value(i, 13) = CStr(f)
                    End If
                    If m = -1 Then
                        value(i, 14) = convertDBNull(ObjRow("M"))
                    Else
                        value(i, 14) = CStr(m)
                    End If
                    If customerName = "" Then
                        value(i, 15) = convertDBNull(ObjRow("CUSTOMER_NAME"))
                    Else
                        value(i, 15) = customerName
                    End If
                Next
            End If

            If dt.Rows.Count > 0 Then
                ' Row 1 is left untouched. For example, 5 records give the range A2:P6.
                range = objWS.Range("A" & 2 & ":" & "P" & CStr(2 + dt.Rows.Count - 1))

                range.Borders.LineStyle = 1   '線を引く

                ' Assigning the whole 2D array writes every cell in a single COM call.
                range.Value = value
            End If

            ' With no rows, range is Nothing, and MRComObject simply returns.
            MRComObject(range)

            ' Suppressing alerts lets SaveAs replace an existing file without a dialog that the
            ' hidden Excel could not show.
            objXL.DisplayAlerts = False
            objWS.SaveAs(filename, excelFileType)
            objXL.DisplayAlerts = True

            MRComObject(objWS)
            MRComObject(objSheets)

            ' Passing False discards changes, since the content is already saved under filename.
            objWB.Close(False) 'ブッククローズ
            MRComObject(objWB)
            MRComObject(objAllCB)

            objXL.Quit() 'Excel「EXCEL」クローズ
            MRComObject(objXL)
            GC.Collect()
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message)

            MRComObject(objWS)
            MRComObject(objSheets)

            ' objWB is still Nothing if Open failed, so Close is skipped.
            If objWB IsNot Nothing Then
                objWB.Close(False) 'ブッククローズ
            End If
            MRComObject(objWB)
            MRComObject(objAllCB)

            objXL.Quit() 'Excel「EXCEL」クローズ
            MRComObject(objXL)
            GC.Collect()
            Return -1
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' ReleaseComObject returns the remaining reference count, so the loop runs until it reaches
    ''' zero. Nothing and non-COM objects are skipped, and errors are swallowed. Because the
    ''' parameter is ByRef, the caller's variable is cleared in Finally.
    ''' </summary>
    Private Sub MRComObject(ByRef objCom As Object)
        Try
            If objCom Is Nothing OrElse Not System.Runtime.InteropServices.Marshal.IsComObject(objCom) Then
                Exit Try
            End If
            Dim i As Integer = 0
            Do
                i = System.Runtime.InteropServices.Marshal.ReleaseComObject(objCom)
            Loop While i > 0
        Catch
        Finally
            objCom = Nothing
        End Try
    End Sub
End Class
