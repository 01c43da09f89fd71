' Appends "[current time]message" plus CRLF to err.log beside the executing assembly, in code page
' 932, creating the file when missing.
Imports System.IO
Imports System.Reflection
Imports System.Text
Public Class clsLog
    Const ERR_FILENAME As String = "err.log"

    Public Sub outErrLog(ByVal message As String)
        Dim sjis As Encoding = Encoding.GetEncoding(932)
        Dim LogFile As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location) & "\" & ERR_FILENAME
        File.AppendAllText(LogFile, "[" & Date.Now & "]" & message & vbCrLf, sjis)
    End Sub
End Class
