''' <summary>
''' サンプル層別事例
''' </summary>
Public Class frm_layer_sample

    ''' <summary>
    ''' 画面の初期表示（MainWindow が表示のたびに呼ぶ）
    ''' </summary>
    Public Sub initForm()
    End Sub

End Class
