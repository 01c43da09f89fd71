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

    ''' <summary>
    ''' Unexpected error on a master screen: log it, show error 90001 and end the program.
    ''' </summary>
    Public Sub errEnd(ByVal ex As Exception)
        Dim log As New clsLog
        log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
        ErrMsgDialog_2(getErrMsg("90001", ex))
        End
    End Sub

End Module
