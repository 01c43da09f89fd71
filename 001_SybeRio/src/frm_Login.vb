' Runs the login screen. On load it pre-fills the server name from the INI file, sets the server
' or client mode from the same file, and loads the last line of the password file into the shared
' PASSWORD value. On login it validates the input, re-reads that password, checks the database
' connection and the user, and saves the server name. It then requires matching client and server
' versions and a completed link step, and applies the non-admin restrictions before handing
' control to the main window. SERVER_NAME, PASSWORD, PROC_MODE and LOGIN_ID are module-level
' values shared with the rest of the program, and Load must run before a click because the click
' relies on PROC_MODE. The form also holds Triple DES string helpers whose key and IV both come
' from the same key string.
Imports System.Runtime.InteropServices
Public Class frm_Login

    ''' <summary>
    ''' File name resolved against the startup folder; only its last line is used as the database
    ''' password.
    ''' </summary>
    Private PASSWORD_FILE As String = "tcmsdata"
    Private PASS_KEY As String = "YOUR_PASS_KEY_HERE"

    ''' <summary>
    ''' ANSI profile read: the value is copied into the caller's pre-sized string and the character
    ''' count is returned without the terminator, so callers must allocate the buffer and cut at the
    ''' first null themselves.
    ''' </summary>
    Public Declare Function GetPrivateProfileString Lib "KERNEL32.DLL" Alias "GetPrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Int32, ByVal lpFileName As String) As Int32

    ''' <summary>
    ''' Used once, after a successful login, to store the server name under section ENV, key server.
    ''' </summary>
    <DllImport("KERNEL32.DLL", EntryPoint:="WritePrivateProfileString")> _
    Public Shared Function WritePrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Int32
    End Function

    ''' <summary>
    ''' ログインボタン押下時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_login_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_login.Click
        ' 顧客問い合わせ情報登録一覧のインスタンスを作成
        Dim MainWindow As MainWindow = Me.Owner
        ' ユーザーチェック処理クラスクラスのインスタンスを作成
        Dim oImputCheck As New clsImputCheck()

        ' エラーメッセージ初期化
        lbl_ErrMsg.Text = ""

        ' ログインIDが入力されていない場合
        If txt_login_id.Text = "" Then
            ' エラーメッセージを設定
            lbl_ErrMsg.Text = "ログインIDを入力してください。"
            ' The ID is checked before the password, so only one message shows at a time.
            Exit Sub
        End If

        ' パスワードが入力されていない場合
        If txt_password.Text = "" Then
            ' エラーメッセージを設定
            lbl_ErrMsg.Text = "パスワードを入力してください。"
            Exit Sub
        End If

        '入力されたサーバー名をグローバル変数に格納
        SERVER_NAME = ""
        ' SERVER_NAME is set from the text box before the connection check below, so a server name
        ' edited on this screen is the one the login proceeds with.
        SERVER_NAME = txt_server_name.Text

        Dim sPassword As String = ""
        ' The password file is read again on every click, so changes made after Load are picked
        ' up.
        Dim strFileFullPath As String = System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, PASSWORD_FILE)
        If System.IO.File.Exists(strFileFullPath) Then
            Dim fread As New System.IO.StreamReader(strFileFullPath, System.Text.Encoding.GetEncoding("UTF-8"))
            ' Each ReadLine overwrites sPassword, so only the last line survives; an empty file
            ' leaves it as an empty string.
            While fread.Peek() <> -1
                sPassword = fread.ReadLine()
            End While
            fread.Close()

            Try
                PASSWORD = ""
                PASSWORD = sPassword
            Catch ex As Exception
                Dim chkLog As New clsLog()
                chkLog.outErrLog("[DB接続エラー] " & ex.Message)
                lbl_ErrMsg.Text = "認証に失敗しました。"
            End Try
        Else
            ' 設定ファイルがない場合
            ' エラー内容をログに出力
            Dim errLog As New clsLog()
            ' With no file, PASSWORD is not reset here and keeps the value Load left.
            errLog.outErrLog("[DB接続エラー] 設定ファイルがありません。")
            ' サーバー接続エラーメッセージ設定
            lbl_ErrMsg.Text = getErrMsg("00002", Nothing)
        End If

        ' パスワードが取得されている場合
        If PASSWORD <> "" Then

            ' checkConnection returns an empty string on success; otherwise its text carries a
            ' bracketed code that picks the message below.
            Dim oSQL As New clsSQL()
            Dim strErr As String = ""
            ' DBへの接続状態チェック
            strErr = oSQL.checkConnection()
            ' 接続に成功した場合
            If strErr = "" Then
                ' ユーザーの存在チェック
                If oImputCheck.checkUser(txt_login_id.Text, txt_password.Text) = False Then
                    ' ユーザーが存在しない場合
                    lbl_ErrMsg.Text = getErrMsg("00003", Nothing)
                Else
                    ' ユーザーが存在する場合
                    lbl_ErrMsg.Text = ""
                End If

            Else
                ' 接続に失敗した場合
                If strErr.IndexOf("[08001]") <> -1 Then
                    ' エラー発生時処理を呼ぶ
                    ' エラー内容をログに出力
                    Dim errLog As New clsLog()
                    ' The raw connection text is logged first in each branch: "[08001]" maps to
                    ' message 00001, "[28000]" to 00002, and anything else to 90001.
                    errLog.outErrLog(strErr)
                    ' サーバー接続エラーメッセージ設定
                    lbl_ErrMsg.Text = getErrMsg("00001", Nothing)

                ElseIf strErr.IndexOf("[28000]") <> -1 Then
                    ' パスワードが間違っている場合
                    ' エラー発生時処理を呼ぶ
                    ' エラー内容をログに出力
                    Dim errLog As New clsLog()
                    errLog.outErrLog(strErr)
                    ' サーバー接続エラーメッセージ設定
                    lbl_ErrMsg.Text = getErrMsg("00002", Nothing)
                Else
                    ' エラー発生時処理を呼ぶ
                    ' エラー内容をログに出力
                    Dim errLog As New clsLog()
                    errLog.outErrLog(strErr)
                    ' サーバー接続エラーメッセージ設定
                    lbl_ErrMsg.Text = getErrMsg("90001", Nothing)
                End If
            End If
        Else
            ' パスワードが取得できない場合
            lbl_ErrMsg.Text = getErrMsg("00002", Nothing)
        End If
        ' エラーメッセージがない場合
        If lbl_ErrMsg.Text = "" Then
            '入力したサーバー名を設定ファイルに保存
            Dim iniPath As String = System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, CONFIG_FILE)
            ' Reached only when every earlier check left lbl_ErrMsg empty, so only a server name
            ' that worked is saved for Load to pre-fill next time.
            WritePrivateProfileString("ENV", "server", txt_server_name.Text, iniPath)

            ' 同じバージョンかをチェック
            Dim sServerVerFull As String = ""
            sServerVerFull = getServerVersionInfo()
            Dim cVer As Version = My.Application.Info.Version
            Dim sClientVerFull As String = "Ver" & cVer.Major & "." & cVer.Minor & "." & cVer.Build.ToString("0000")
            Me.MdiParent.Text = "お客様情報管理ソフト　　　" & sClientVerFull & "  （Excel2013-2016対応版）" & PROC_MODE
            ' バージョンが異なる場合
            If sServerVerFull <> sClientVerFull Then
                Dim msg As String = "サーバーとクライアントのバージョンが異なります。" & vbCrLf & _
                                    "バージョンが合っていないとご使用できません。" & vbCrLf & _
                                    "現在のバージョンは＜" & sClientVerFull & "＞です。"
                Dim logFile As New clsLog()
                logFile.outErrLog(msg)
                ' A mismatch ends the login before LOGIN_ID is set or any admin check runs.
                Call ErrMsgDialog_2(msg)
                Exit Sub
            End If

            '顧客と紹介の結びつけが完了しているか？
            If getLinkExeFlg() = 0 Then
                ' This compares against the exact string set in Load, including its two leading
                ' spaces, so the two must be changed together.
                If PROC_MODE = "  サーバー" Then
                    Dim progPath As String = My.Application.Info.DirectoryPath.ToString() + "\Link.exe"
                    ' WaitForExit holds the UI thread until Link.exe ends, so the re-check below
                    ' sees its result.
                    System.Diagnostics.Process.Start(progPath).WaitForExit()

                    '再チェックし、０なら終了
                    If getLinkExeFlg() = 0 Then
                        ' Still 0 after the run: login stops with no message shown.
                        Exit Sub
                    End If
                Else
                    Dim msg As String = "「Ver3.2.0000バージョンアップ方法（１台で利用/サーバー用）」の" & vbCrLf
                    msg = msg & "「顧客情報と紹介者情報の結びつけ処理」の作業が完了しておりません。" & vbCrLf
                    msg = msg & "（3-2から作業を行ってください）" & vbCrLf
                    msg = msg & "作業完了後に再度ログインしてください。" & vbCrLf

                    Dim logFile As New clsLog()
                    logFile.outErrLog(msg)

                    MsgBox(msg, MsgBoxStyle.Information, Title:="TOTOお客様情報管理ソフト")
                    Exit Sub
                End If
            End If

            ' ログインIDを設定
            LOGIN_ID = txt_login_id.Text

            ' 顧客問い合わせ情報登録一覧のインスタンスを作成
            Dim oMain As MainWindow = Me.MdiParent
            ' 管理者でない場合
            If oImputCheck.checkAdmin(txt_login_id.Text) <> 0 Then
                ' A non-zero checkAdmin result is treated as non-admin, which disables the two
                ' manager buttons on the main window's top form and shows the attention label;
                ' LOGIN_ID is already set, so the log entry and the login event see the new user.
                oMain.frmTop.btn_customer_manager.Enabled = False
                oMain.frmTop.btn_business_manager.Enabled = False
                oMain.frmTop.lbl_attention.Visible = True
            End If

            ' ログ出力処理呼ぶ
            Call outLog(LOGIN_ID, "ログイン", "")

            ' ログインイベント呼ぶ
            oMain.Event_login()
        End If

    End Sub

    Private Sub txt_password_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_password.GotFocus
        ' Masking switches on when the box first takes focus; later focus events set the same
        ' character again.
        txt_password.PasswordChar = "*"
    End Sub

    ''' <summary>
    ''' フレームロード処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frm_Login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim sIniFileName As String
        Dim Retc As Int32
        ' 255-character buffers for the API; a longer INI value comes back cut to fit, with a null
        ' terminator.
        Dim sServer As String = Space(255)
        Dim sMode As String = Space(255)

        ' 設定ファイルからサーバ名を取得
        sIniFileName = System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, CONFIG_FILE)
        Retc = GetPrivateProfileString("ENV", "server", "", sServer, Len(sServer), sIniFileName)
        ' Keeps the text before the first null, e.g. "abcd" then a null gives InStr 5 and Left of
        ' 4; an empty value puts the null first and gives "".
        sServer = Strings.Left(sServer, InStr(1, sServer, vbNullChar) - 1)

        Retc = GetPrivateProfileString("ENV", "mode", "", sMode, Len(sMode), sIniFileName)
        ' Retc is 0 when mode is missing or empty, leaving PROC_MODE blank; "server" anywhere in
        ' the value selects server mode, and any other text selects client mode.
        If Retc > 0 Then
            sMode = Strings.Left(sMode, InStr(1, sMode, vbNullChar) - 1)
            If sMode.IndexOf("server") > -1 Then
                PROC_MODE = "  サーバー"
            Else
                PROC_MODE = "  クライアント"
            End If
        Else
            PROC_MODE = ""
        End If

        txt_server_name.Text = sServer

        ' The password is preloaded only when a saved server name exists; otherwise PASSWORD is
        ' left as it was.
        If txt_server_name.Text <> "" Then
            SERVER_NAME = txt_server_name.Text
            Dim sPassword As String = ""
            Dim strFileFullPath As String = System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, PASSWORD_FILE)
            If System.IO.File.Exists(strFileFullPath) Then
                Dim fread As New System.IO.StreamReader(strFileFullPath, System.Text.Encoding.GetEncoding("UTF-8"))
                While fread.Peek() <> -1
                    sPassword = fread.ReadLine()
                End While
                fread.Close()

                Try
                    PASSWORD = ""
                    PASSWORD = sPassword
                Catch ex As Exception
                End Try
            Else
                PASSWORD = ""
            End If
        End If

        Dim cVer As Version = My.Application.Info.Version
        Dim sCurtVer As String = "Ver" & cVer.Major & "." & cVer.Minor & "." & cVer.Build.ToString("0000")
        ' Same title format as the one set after login, with the mode suffix from above.
        Me.MdiParent.Text = "お客様情報管理ソフト　　　" & sCurtVer & "  （Excel2013-2016対応版）" & PROC_MODE

        ' These version and download controls are hidden every time the form loads.
        Label2.Visible = False
        PictureBox1.Visible = False
        lbl_app_version.Visible = False
        lbl_mnu_version.Visible = False
        Label3.Visible = False
        llbl_mnu_url.Visible = False


    End Sub

    ''' <summary>
    ''' The text is encrypted as UTF-16 with Triple DES, and the cipher bytes are turned into a
    ''' Base64 string.
    ''' </summary>
    Public Function EncryptorStr(ByVal str As String, ByVal key As String) As String
        'Unicodeに変換（UTF-16で処理)
        Dim uniByte() As Byte = System.Text.Encoding.Unicode.GetBytes(str)

        'DESの機能を実現しているオブジェクトの作成
        Dim des As New System.Security.Cryptography.TripleDESCryptoServiceProvider()

        ' 鍵を取得
        Dim uniKey() As Byte = System.Text.Encoding.UTF8.GetBytes(key)

        ' 鍵、および初期化ベクトルのサイズを調整（※）
        des.Key = DesKeyBytes(uniKey, des.Key.Length)
        ' The IV is the raw key bytes resized to the IV length, 8 for Triple DES, so a 5-byte key
        ' gives those 5 bytes plus 3 zeros.
        des.IV = ResizeBytesArray(uniKey, des.IV.Length)

        '暗号化するためのストリームを作成するオブジェクトを作成する
        Dim ms As New System.IO.MemoryStream()
        ' In write mode the encryptor output goes into ms as the data is written.
        Dim cs As New System.Security.Cryptography.CryptoStream( _
            ms, des.CreateEncryptor(des.Key, des.IV), _
            System.Security.Cryptography.CryptoStreamMode.Write)

        '書き込む
        cs.Write(uniByte, 0, uniByte.Length)
        ' Closing flushes the final padded block; reading ms before this would miss it.
        cs.Close()

        '暗号化されたものをバイト配列として取得
        Dim encBuffer As Byte() = ms.ToArray()
        ' The Base64 form of these bytes is what DecryptStr expects.
        ms.Close()

        '文字列にして返す
        Return Convert.ToBase64String(encBuffer)

    End Function

    ''' <summary>
    ''' The input is taken as the Base64 string of the cipher bytes, and the decrypted bytes are decoded as UTF-16.
    ''' </summary>
    Public Function DecryptStr(ByVal str As String, ByVal key As String) As String
        'Base64からバイト配列に戻す
        Dim uniByte() As Byte = Convert.FromBase64String(str)

        'DESの機能を実現しているオブジェクトの作成
        Dim des As New System.Security.Cryptography.TripleDESCryptoServiceProvider()

        ' 鍵を取得
        Dim uniKey() As Byte = System.Text.Encoding.UTF8.GetBytes(key)

        ' 鍵、および初期化ベクトルのサイズを調整（※）
        des.Key = DesKeyBytes(uniKey, des.Key.Length)
        ' Key and IV must be derived exactly as in EncryptorStr, or the decryption fails or
        ' returns garbage.
        des.IV = ResizeBytesArray(uniKey, des.IV.Length)

        '復号化するためのストリームを作成するオブジェクトを作成する
        Dim ms As New System.IO.MemoryStream()
        Dim cs As New System.Security.Cryptography.CryptoStream( _
            ms, des.CreateDecryptor(des.Key, des.IV), _
            System.Security.Cryptography.CryptoStreamMode.Write)

        '書き込む
        cs.Write(uniByte, 0, uniByte.Length)
        ' Close processes the last block and removes padding; a wrong key or altered data raises
        ' an exception here, and bad Base64 fails earlier in FromBase64String.
        cs.Close()

        '復号化されたものをバイト配列として取得
        Dim encBuffer As Byte() = ms.ToArray()
        ms.Close()

        '文字列にして返す
        Return System.Text.Encoding.Unicode.GetString(encBuffer)

    End Function

    ''' <summary>
    ''' The Triple DES key from the password bytes: resized to keyLength, except that up to 8 bytes,
    ''' where zero padding would leave K2 and K3 zero (a weak key), it is K1 and K1 with every bit
    ''' flipped (K3 = K1).
    ''' </summary>
    Private Shared Function DesKeyBytes(ByVal bytes As Byte(), ByVal keyLength As Integer) As Byte()
        ' For a 5-byte key string, bytes 0–4 are copied, 5–7 stay zero, and 8–15 are the inverses
        ' of 0–7, so the zeros become 0xFF; a 20-byte string fills a 24-byte key with 4 trailing
        ' zeros.
        Dim key As Byte() = ResizeBytesArray(bytes, If(bytes.Length <= 8, 16, keyLength))
        If bytes.Length <= 8 Then
            For i As Integer = 8 To 15
                key(i) = Not key(i - 8)
            Next
        End If
        Return key
    End Function

    ''' <summary>
    ''' 入力されたバイト配列のサイズを指定された長さに調整する
    ''' </summary>
    ''' <param name="bytes">バイト配列</param>
    ''' <param name="newSize">新しいサイズ</param>
    ''' <returns>調整されたバイト配列</returns>
    ''' <remarks>後半の超えた部分は先頭から XOR される</remarks>
    Private Shared Function ResizeBytesArray(bytes As Byte(), newSize As Integer) As Byte()
        ' Zero-filled, so a short input leaves zero bytes after its end.
        Dim newBytes = New Byte(newSize - 1) {}
        If bytes.Length <= newSize Then
            ' 新しいサイズの方が同じかながい場合
            For i As Integer = 0 To bytes.Length - 1
                newBytes(i) = bytes(i)
            Next
        Else
            ' 新しいサイズの方が短い場合
            Dim index = 0
            ' Longer input wraps around and is XOR-folded, e.g. 10 bytes into 8 gives b0 Xor b8,
            ' b1 Xor b9, then b2 to b7 unchanged.
            For i As Integer = 0 To bytes.Length - 1
                newBytes(index) = newBytes(index) Xor bytes(i)
                index += 1
                If index >= newBytes.Length Then
                    index = 0
                End If
            Next
        End If
        Return newBytes
    End Function

#Region "ラベルクリックイベント"
    ''' <summary>
    ''' ダウンロードサイトラベルクリック時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub llbl_mnu_url_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbl_mnu_url.LinkClicked
        ' Marks the link visited, then hands the label text to the shell, which opens it with the
        ' default handler.
        llbl_mnu_url.LinkVisited = True
        System.Diagnostics.Process.Start(llbl_mnu_url.Text)
    End Sub
#End Region

    Private Sub btn_version_Click(sender As System.Object, e As System.EventArgs) Handles btn_version.Click
        Dim cVer As Version = My.Application.Info.Version
        Dim sVer As String = "Ver" & cVer.Major & "." & cVer.Minor & "." & cVer.Build.ToString("0000")

        ' The query uses the same version format as the title, so the page receives the running
        ' client's version.
        Dim sUrl As String = "http://portal.example/garribex_portal/version_chk.aspx?version=" + sVer
        System.Diagnostics.Process.Start(sUrl)
    End Sub

    Private Sub img_to_home_page_Click(sender As System.Object, e As System.EventArgs) Handles img_to_home_page.Click
        ' Opens a fixed page through the shell's default browser.
        Dim sUrl As String = "https://portal.example/garribex_portal/index.aspx"
        System.Diagnostics.Process.Start(sUrl)
    End Sub

End Class
