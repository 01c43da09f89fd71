''' <summary>
''' Checks for a text file and reads it line by line. The constructor only reports a missing path,
''' through its ByRef err argument. Read appends each line to a caller-supplied list and returns
''' False if reading fails.
''' </summary>
Public Class Csv
    ''' <summary>
    ''' ファイルの存在を確認する
    ''' </summary>
    ''' <param name="filePath">CSVファイルのパス</param>
    ''' <param name="err">エラーメッセージ</param>
    ''' <remarks></remarks>
    Public Sub New(ByRef filePath As String, ByRef err As String)
        ' err is set only when the file is missing; otherwise the caller's value is left
        ' unchanged.
        If Not System.IO.File.Exists(filePath) Then err = "Not Found " & filePath
    End Sub

    ''' <summary>
    ''' CSVファイルを1行ずつ読み込む
    ''' </summary>
    ''' <param name="filePath">CSVファイルのパス</param>
    ''' <param name="lines">読み込んだ行</param>
    ''' <returns>成功した場合True</returns>
    ''' <remarks></remarks>
    Public Function Read(ByVal filePath As String, ByRef lines As ArrayList) As Boolean
        Dim result As Boolean = True
        Using reader As New System.IO.StreamReader(filePath, System.Text.Encoding.Default)
            Dim line As String
            Dim err As Exception
            Try
                line = reader.ReadLine()
                While line IsNot Nothing
                    ' The list is not cleared first, so new lines go after any existing entries,
                    ' and on failure the lines already read stay in it.
                    lines.Add(line)
                    line = reader.ReadLine()
                End While
            Catch ex As Exception
                err = ex
                result = False
            Finally
                reader.Close()
            End Try
        End Using
        Return result
    End Function
End Class
