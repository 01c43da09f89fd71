''' <summary>
''' Appends error messages to Shift_JIS (code page 932) text files, either err.log beside the
''' executable with a time prefix, or a path chosen by the caller with the message as given.
''' </summary>
Public Class clsLog
    Private Const ERR_FILENAME As String = "err.log"

    ''' <summary>
    ''' エラーログ出力
    ''' </summary>
    ''' <param name="message">エラーメッセージ</param>
    Public Sub outErrLog(ByVal message As String)

        Dim sjis As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        Dim log_file_path As String = Application.StartupPath & "\" & ERR_FILENAME
        ' AppendAllText creates the file when it does not exist, and the time prefix uses
        ' DateTime's culture-dependent string form.
        System.IO.File.AppendAllText(log_file_path, "[" & DateTime.Now & "]" & message & vbCrLf, sjis)

    End Sub

    ''' <summary>
    ''' エラーログ出力(引数としてファイルパス取得)
    ''' </summary>
    ''' <param name="log_file_path">出力ファイルパス</param>
    ''' <param name="err_msg">ログメッセージ</param>
    Public Shared Sub WriteErrLog(ByVal log_file_path As String, ByVal err_msg As String)

        Dim sjis As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        System.IO.File.AppendAllText(log_file_path, err_msg & vbCrLf, sjis)

    End Sub

End Class
