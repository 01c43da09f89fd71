Imports System.IO
Imports System.Text

''' <summary>
''' インポートのエラー行・例外をフォルダ内の「YYYYMMDD.txt」へ追記する
''' </summary>
Public Class Log

    ''' <summary>
    ''' Appends one line per call to a text file named after today's date in the given folder, using
    ''' code page 932. A lock on the Log type stops writers in one process from overlapping.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' ログ書込
    ''' </summary>
    ''' <param name="folder">出力先フォルダ（CSVファイルと同じ場所）</param>
    ''' <param name="message">出力内容（1行）</param>
    Public Sub writeLog(ByVal folder As String, ByVal message As String)
        Dim fileName As String = Path.Combine(folder, Now.ToString("yyyyMMdd") & ".txt")
        SyncLock GetType(Log)
            Using sw As New StreamWriter(fileName, True, Encoding.GetEncoding(932))
                sw.WriteLine(message)
            End Using
        End SyncLock
    End Sub

End Class
