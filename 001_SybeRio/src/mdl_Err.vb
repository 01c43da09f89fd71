Module mdl_Err
    ''' <summary>
    ''' Input-validation warning; ErrMsgDialog_2 uses the application title instead.
    ''' </summary>
    Public Sub ErrMsgDialog(ByVal msg As String)
        MsgBox(msg, MsgBoxStyle.Exclamation, "入力チェック")
    End Sub

    Public Sub ErrMsgDialog_2(ByVal msg As String)
        MsgBox(msg, MsgBoxStyle.Exclamation, "TOTOお客様情報管理ソフト")
    End Sub

End Module
