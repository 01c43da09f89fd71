Imports System.Data.Odbc

Partial Public Class clsOutput_Order

    ''' <summary>
    ''' Calls ReleaseComObject repeatedly until the count reaches zero or the value is no COM
    ''' object, ignores any error, and always clears the caller's variable through ByRef.
    ''' </summary>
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
