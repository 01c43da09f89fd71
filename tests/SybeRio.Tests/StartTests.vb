''' <summary>
''' Each test starts the main window through StartMainWindow and disposes it in a Finally block, so
''' a failed assertion still closes it. The first test writes a conf.ini beside the executable with
''' a server entry under [ENV]. It then checks that the login form is shown as an MDI child of the
''' main window and that its server box holds that value. The ini file is removed afterwards. The
''' second test round-trips text through the login form's EncryptorStr and DecryptStr under two
''' keys.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainWindowShowsLoginWithServerFromConfIni()
        Dim ini = IO.Path.Combine(Application.StartupPath, "conf.ini")
        IO.File.WriteAllText(ini, "[ENV]" & vbLf & "server=srv-from-ini" & vbLf)
        Dim main = StartMainWindow()
        Try
            Assert.True(main.frmLogin.Visible)
            Assert.Same(main, main.frmLogin.MdiParent)
            Assert.Equal("srv-from-ini", main.frmLogin.txt_server_name.Text)
        Finally
            main.Dispose()
            IO.File.Delete(ini)
        End Try
    End Sub

    <Fact>
    Public Sub LoginDecryptStr_ReadsBackEncryptorStr()
        Dim main = StartMainWindow()
        Try
            Dim text = "お客様情報管理ソフト"
            Assert.Equal(text, main.frmLogin.DecryptStr(main.frmLogin.EncryptorStr(text, "SybeRioLoginPassKey"), "SybeRioLoginPassKey"))
            ' a key of up to eight bytes, which zero-padded was a weak Triple DES key
            Assert.Equal(text, main.frmLogin.DecryptStr(main.frmLogin.EncryptorStr(text, "testkey"), "testkey"))
        Finally
            main.Dispose()
        End Try
    End Sub
End Class
