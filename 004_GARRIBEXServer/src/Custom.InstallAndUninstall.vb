' Installer hooks for the server package. Install checks the keyword parameter and points the
' shared connection string at the local SQLEXPRESS instance. It then calls AddDBTable and writes
' the hidden keyword file, the data folder tree and conf.ini into installDir. On a plain removal,
' Uninstall deletes those files and the folder by name, then restarts the SQL service and runs two
' SQL scripts against master. Uninstall catches every exception, while Install rethrows failures
' so the installer stops. ResizeBytesArray serves EncodeDES by fitting a password to the TripleDES
' key and IV sizes.
Imports System
Imports System.Collections
Imports System.Configuration.Install
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Data
Imports System.Data.SqlClient
Imports System.Text
Imports System.Security.Cryptography
Imports System.Windows.Forms

Partial Public Class Custom
    Inherits System.Configuration.Install.Installer

    ''' <summary>
    ''' Returns 0 when the SQLEXPRESS service ends up Running, 1 if it is not found, 2 if it is
    ''' disabled and 3 on timeout; a running service is stopped and restarted, a stopped one is only
    ''' started.
    ''' </summary>
    Private Function ServiceReboot() As Integer
        Dim sv As New Microsoft.SqlServer.Management.Smo.Wmi.ManagedComputer

        Dim sec As Long
        Dim ts As TimeSpan

        ' One start time covers both the stop wait and the start wait, so they share a single
        ' deadline.
        sec = Now.Ticks
        Dim s As Microsoft.SqlServer.Management.Smo.Wmi.Service = sv.Services("MSSQL$SQLEXPRESS")
        If IsNothing(s) Then
            Return 1
        End If
        If s.StartMode = Microsoft.SqlServer.Management.Smo.Wmi.ServiceStartMode.Disabled Then
            Return 2
        End If

        If s.ServiceState = Microsoft.SqlServer.Management.Smo.Wmi.ServiceState.Running Then
            s.Stop()
            ' Polls until the state's enum name reads Stopped, calling Refresh on each pass to
            ' reload the state.
            While Not String.Format("{0}", s.ServiceState) = "Stopped"
                ts = New TimeSpan(System.DateTime.Now.Ticks - sec)
                ' TimeSpan.Minutes is the whole-minute part, so this fires only once six full
                ' minutes have passed; for example, 5 min 59 s still waits.
                If ts.Minutes > 5 Then GoTo err
                s.Refresh()
            End While
            s.Start()
            While Not String.Format("{0}", s.ServiceState) = "Running"
                ts = New TimeSpan(System.DateTime.Now.Ticks - sec)
                If ts.Minutes > 5 Then GoTo err
                s.Refresh()
            End While
        Else
            s.Start()
            While Not String.Format("{0}", s.ServiceState) = "Running"
                ts = New TimeSpan(System.DateTime.Now.Ticks - sec)
                If ts.Minutes > 5 Then GoTo err
                s.Refresh()
            End While
        End If
        Return 0
err:
        Return 3
    End Function


    ''' <summary>
    ''' Writes the keyword as one UTF-16 line into the hidden tcmsdata file under installDir;
    ''' Uninstall later finds that file by name.
    ''' </summary>
    Private Sub MakeGarribexData(ByVal installDir As String, ByRef keyWord As String, ByRef desPassword As String)
        Try
            Dim filename As String = "tcmsdata"
            Dim FullPath As String = Path.Combine(installDir, filename)
            ' File.OpenWrite does not truncate, so deleting first stops bytes from a longer
            ' earlier file from surviving after the new line.
            If File.Exists(FullPath) Then
                File.Delete(FullPath)
            End If

            Dim fs As FileStream = File.OpenWrite(FullPath)
            Dim sw As New StreamWriter(fs, Encoding.Unicode)
            sw.BaseStream.Seek(0, SeekOrigin.End)
            sw.WriteLine(keyWord)
            sw.Flush()
            sw.Close()
            fs.Close()
            ' Hidden is set after the streams close; Uninstall replaces it with Archive before
            ' deleting the file.
            File.SetAttributes(FullPath, FileAttributes.Hidden)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Encrypts keyWord's UTF-16 bytes with TripleDES, deriving both key and IV from desPassWord's
    ''' UTF-8 bytes, and returns the cipher bytes read back as a UTF-16 string.
    ''' </summary>
    Private Function EncodeDES(ByVal keyWord As String, ByVal desPassWord As String) As String
        Dim des As New TripleDESCryptoServiceProvider

        Dim bytesPassWord As Byte()

        bytesPassWord = Encoding.UTF8.GetBytes(desPassWord)
        ' TripleDESCryptoServiceProvider defaults to a 24-byte key and an 8-byte IV, so the same
        ' password bytes are fitted twice, once to each size.
        des.Key = ResizeBytesArray(bytesPassWord, des.Key.Length)
        des.IV = ResizeBytesArray(bytesPassWord, des.IV.Length)

        Dim key As Byte() = des.Key
        Dim iv As Byte() = des.IV

        Dim strBytes As Byte() = Encoding.Unicode.GetBytes(keyWord)
        Dim ms As IO.MemoryStream = New IO.MemoryStream()
        Dim cs As CryptoStream = New CryptoStream(ms, des.CreateEncryptor(key, iv), _
        CryptoStreamMode.Write)

        cs.Write(strBytes, 0, strBytes.Length)
        ' Closing the CryptoStream writes the final padded block into ms before ToArray reads it.
        cs.Close()

        Dim encStrBytes As Byte() = ms.ToArray
        ms.Close()

        Return Encoding.Unicode.GetString(encStrBytes)
    End Function

    ''' <summary>
    ''' Shorter input is copied and the rest left zero; longer input is folded by XOR, e.g. 10 bytes
    ''' into 8 puts bytes 0-7 in place, then XORs byte 8 into slot 0 and byte 9 into slot 1.
    ''' </summary>
    Private Shared Function ResizeBytesArray(ByVal bytes As Byte(), ByVal newSize As Integer) As Byte()
        Dim newBytes(newSize - 1) As Byte
        If bytes.Length <= newSize Then
            '元の配列の方が小さいか同じ時は、コピーする
            For i As Integer = 0 To bytes.Length - 1
                newBytes(i) = bytes(i)
            Next
        Else
            '元の配列の方が大きい時は、XORをとりながらコピーする
            Dim posNew As Integer = 0
            For i As Integer = 0 To bytes.Length - 1
                newBytes(posNew) = newBytes(posNew) Xor bytes(i)
                posNew += 1
                If posNew >= newBytes.Length Then
                    posNew = 0
                End If
            Next
        End If
        Return newBytes
    End Function

    Private Sub makeDataFolder(ByRef targetDir As String)
        Try
            ' The sub-paths contain a backslash, so the result is one root folder with two child
            ' folders inside it.
            Dim garribexDir As String = Path.Combine(targetDir, "SybeRio")
            Dim myDir As String = Path.Combine(targetDir, "SybeRio\MyCompany")
            Dim docDir As String = Path.Combine(targetDir, "SybeRio\DOC_FILES")

            ' Each folder is created only if missing, so a rerun leaves an existing tree and its
            ' contents alone.
            If Not Directory.Exists(garribexDir) Then
                Directory.CreateDirectory(garribexDir)
            End If
            If Not Directory.Exists(myDir) Then
                Directory.CreateDirectory(myDir)
            End If
            If Not Directory.Exists(docDir) Then
                Directory.CreateDirectory(docDir)
            End If

        Catch ex As Exception
            Throw ex

        End Try
    End Sub


    ''' <summary>
    ''' Writes conf.ini in Shift-JIS with an [ENV] section, an empty server entry and mode=server,
    ''' replacing any earlier copy.
    ''' </summary>
    Private Sub makeIni(ByRef targetDir As String)
        Try
            Dim filename As String = "conf.ini"
            Dim FullPath As String = Path.Combine(targetDir, filename)
            If File.Exists(FullPath) Then
                File.Delete(FullPath)
            End If

            Dim fs As FileStream = File.OpenWrite(FullPath)
            Dim sw As New StreamWriter(fs, Encoding.GetEncoding("shift-jis"))
            sw.BaseStream.Seek(0, SeekOrigin.End)
            sw.WriteLine("[ENV]")
            sw.WriteLine("server=")
            sw.WriteLine("mode=server")
            sw.Flush()
            sw.Close()
            fs.Close()
            File.SetAttributes(FullPath, FileAttributes.Normal)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The base Install runs first; a failed keyword check then throws, which ends the install
    ''' before any database or file work.
    ''' </summary>
    Public Overrides Sub Install(ByVal stateSaver As IDictionary)
        MyBase.Install(stateSaver)

        Dim keyWord As String

        keyWord = Context.Parameters.Item("keyWord")
        Dim inputChecker As New Util
        If (inputChecker.CheckInputData(keyWord) = False) Then
            ' The message says the keyword is invalid and must be 4 to 20 half-width letters.
            Dim showMsg As String = "キーワードが不正です。" & Chr(13) & Chr(10) & "キーワードは半角英字4文字以上、20文字以内です。"
            Dim os As OperatingSystem = Environment.OSVersion
            ' The dialog appears only on NT version 6.0; on every platform the exception below
            ' carries the same text.
            If PlatformID.Win32NT = os.Platform Then
                If os.Version.Major = 6 Then
                    If os.Version.Minor = 0 Then
                        MessageBox.Show(showMsg, "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
            End If
            Throw New System.ApplicationException(showMsg)
        End If

        Dim desPassword As String = "<DES_PASSWORD>"

        Dim installDir As String
        installDir = Context.Parameters.Item("installDir")

        ' The keyword doubles as the password of the garribex login.
        OBBEREX_CONN_STRING = "Data Source=localhost\SQLEXPRESS;Initial Catalog=master;" & _
                                                "Integrated Security=False;User ID=garribex;Password=" & keyWord

        ' Steps run in this order: AddDBTable, keyword file, data folders, conf.ini.
        AddDBTable("garribex_db", keyWord)
        MakeGarribexData(installDir, keyWord, desPassword)
        makeDataFolder(installDir)
        makeIni(installDir)
    End Sub

    ''' <summary>
    ''' Every exception is caught and dropped, so no failure in here propagates.
    ''' </summary>
    Public Overrides Sub Uninstall(ByVal savedState As IDictionary)
        Try


            Dim upgradingProductcode As String
            Dim productVersion As String
            upgradingProductcode = Context.Parameters.Item("pUpgradingProductcode")
            productVersion = Context.Parameters.Item("pVersion")
            ' For these two version values, Uninstall returns without touching anything.
            If productVersion = "3.3.0000" Or productVersion = "3.3.0101" Then
                Exit Sub
            End If

            ' An empty upgrading product code marks a plain removal; with any other value, files,
            ' folders and the database are left in place.
            If upgradingProductcode = "" Then
                Dim installDir As String
                installDir = Context.Parameters.Item("installDir")
                If Not Directory.Exists(installDir) Then
                    Exit Sub
                End If
                Dim sFiles() As String
                sFiles = Directory.GetFiles(installDir)
                Dim i As Integer
                For i = 0 To sFiles.Length - 1
                    ' Each check is a substring test on the full path, so, for example, any file
                    ' whose name contains _LINK.txt is removed.
                    If sFiles(i).IndexOf("顧客と物件情報.csv") > -1 Or sFiles(i).IndexOf("紹介者情報.csv") > -1 Or _
                        sFiles(i).IndexOf("tcmsdata") > -1 Or sFiles(i).IndexOf("conf.ini") > -1 Or _
                        sFiles(i).IndexOf("err.log") > -1 Or sFiles(i).IndexOf("GARRIBEX_Server.InstallState") > -1 Or _
                        sFiles(i).IndexOf("send_data.htm") > -1 Or sFiles(i).IndexOf("Uninstall.vbs") > -1 Or _
                        sFiles(i).IndexOf("_LINK.txt") > -1 Then

                        ' Setting Archive replaces flags such as the Hidden one on tcmsdata before
                        ' File.Delete runs.
                        File.SetAttributes(sFiles(i), FileAttributes.Archive)
                        File.Delete(sFiles(i))
                    End If
                Next
                Dim sFolders() As String
                sFolders = Directory.GetDirectories(installDir)
                For i = 0 To sFolders.Length - 1
                    ' Only the first matching folder whose flags clear is deleted; if clearing
                    ' fails, the loop moves on to the next match.
                    If sFolders(i).IndexOf("SybeRio") > -1 Then
                        If RemoveReadonlyAttribute(New DirectoryInfo(sFolders(i))) = True Then
                            Directory.Delete(sFolders(i), True)
                            Exit For
                        End If
                    End If
                Next
                ' The database cleanup runs only on this plain-removal path, after the files and
                ' folder.
                DeleteDBAndLogin()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Restarts the SQL service, ignoring its result code, then hands ExecuteSql the text GetSql
    ''' returns for sql5.txt and then for sql4.txt, against master; exceptions are swallowed.
    ''' </summary>
    Private Sub DeleteDBAndLogin()
        Try
            ServiceReboot()
            ExecuteSql("master", GetSql("sql5.txt"))
            ExecuteSql("master", GetSql("sql4.txt"))

        Catch ex As Exception
            '例外が発生しても見せないようにする
        End Try
    End Sub

    ''' <summary>
    ''' Walks the tree depth-first and sets Normal on every read-only directory and file before the
    ''' recursive Directory.Delete; returns False on the first exception at any level.
    ''' </summary>
    Private Function RemoveReadonlyAttribute(ByVal dirInfo As DirectoryInfo) As Boolean
        Dim dirs() As DirectoryInfo
        Dim files() As FileInfo
        Dim subDir As DirectoryInfo
        Dim fileItem As FileInfo
        Dim i As Integer
        Try
            ' ReadOnly is bit value 1 of the mask; setting Normal also clears any other flags,
            ' such as Hidden.
            If (CInt(dirInfo.Attributes) And FileAttributes.ReadOnly) > 0 Then
                dirInfo.Attributes = FileAttributes.Normal
            End If
            files = dirInfo.GetFiles()
            For i = 0 To files.Length - 1
                fileItem = files(i)
                If (CInt(fileItem.Attributes) And FileAttributes.ReadOnly) > 0 Then
                    fileItem.Attributes = FileAttributes.Normal
                End If
            Next

            dirs = dirInfo.GetDirectories()
            For i = 0 To dirs.Length - 1
                subDir = dirs(i)
                If RemoveReadonlyAttribute(subDir) = False Then
                    Return False
                End If
            Next
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

End Class
