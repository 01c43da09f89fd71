' Handles the button events behind the form's tabs. The handlers pick an MDB or CSV file and
' several folders into text boxes, and enable each action button once its required paths are
' filled. They validate those paths before starting one of four BackgroundWorkers: migration from
' the old data, restore, backup and import. Each start handler checks its worker's IsBusy first,
' then disables the close box and BtnEnd so the form cannot be closed mid-run, and the cancel
' handlers only request cancellation. RemoveReadOnlyAttribute prepares destination trees,
' FileBackUp and FileRestore copy the DOC_FILES and MyCompany subfolders between the chosen
' folders, and input_check turns the import radio buttons and file path into a name that is packed
' with a mode into the import worker's argument list.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "　タブ1の処理　"

    ''' <summary>
    ''' MDBファイル選択ボタンイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectFile.Click

        ' Each click builds a fresh dialog, so InitialDirectory and the settings below apply every
        ' time instead of the last browsed folder, and RestoreDirectory leaves the process's
        ' current directory unchanged after browsing.
        Dim ofd As New OpenFileDialog()

        '最初に表示するフォルダ
        ofd.InitialDirectory = "C:\"

        'ファイルの種類
        ofd.Filter = "MDBファイル(*.mdb)|*.mdb"

        '[ファイルの種類]ではじめに選択されるもの
        ofd.FilterIndex = 1

        'タイトル
        ofd.Title = "開くファイルを選択してください"

        'ダイアログを閉じる前に現在のディレクトリを復元
        ofd.RestoreDirectory = True

        '存在しないファイルの名前が指定されるとエラー
        ofd.CheckFileExists = True

        'ダイアログを表示する

        If ofd.ShowDialog() = DialogResult.OK Then
            txtSelectMdb.Text = ofd.FileName

            ' The transfer button follows the text box: enabled when a path was accepted, disabled
            ' otherwise; cancelling the dialog leaves both the text and the button as they were.
            If txtSelectMdb.Text <> "" Then
                BtnDataTransfer.Enabled = True
            Else
                BtnDataTransfer.Enabled = False
            End If

        End If

    End Sub


    ''' <summary>
    ''' データ移行ボタンイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnDataTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDataTransfer.Click

        ' Calling RunWorkerAsync on a worker that is still running throws
        ' InvalidOperationException, so a second click during migration is simply ignored.
        If BackgroundWorkerFromOld.IsBusy Then
            Exit Sub
        End If

        Dim rslt As MsgBoxResult

        ' The user must answer OK to this reminder; Cancel or closing the box returns without
        ' changing any control or starting the worker.
        rslt = MsgBox("旧システムのデータは、削除せずに保存しておいてください。", _
                 MsgBoxStyle.OkCancel, _
                "お客様情報管理ソフト-インポートツール")

        If rslt = vbOK Then

            'DB移行処理
            '実行中に他の処理をできないようにする
            BtnCancel.Enabled = True
            ' Hiding the control box and disabling BtnEnd keep the form from being closed while
            ' the worker runs, leaving BtnCancel as the way to stop it from this tab.
            Me.ControlBox = False
            BtnEnd.Enabled = False

            BackgroundWorkerFromOld.RunWorkerAsync()

        End If
    End Sub


    ''' <summary>
    ''' DB移行中にキャンセルボタンを押下
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Sub BtnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancel.Click

        Dim rslt As MsgBoxResult

        ' Cancellation is requested only after the user confirms the warning that everything in
        ' the running job is cancelled.
        rslt = MsgBox("キャンセルをすると、現在実行中のデータすべてがキャンセルになります。", _
                 MsgBoxStyle.OkCancel, _
                 "お客様情報管理ソフト-インポートツール")
        ' CancelAsync only sets CancellationPending; the worker itself must poll it to stop, and
        ' the call throws InvalidOperationException if WorkerSupportsCancellation is False.
        If rslt = vbOK Then

            'DB移行処理停止
            BackgroundWorkerFromOld.CancelAsync()

        End If

    End Sub

#End Region

#Region " タブ2:リストア関連処理 "

    ''' <summary>
    ''' リストア－フォルダ選択ボタンイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub BtnSelectFile2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectfolder.Click

        'フォルダを選択するダイアログ
        With SaveFolder1

            'ルートフォルダをMyComputerに設定
            SaveFolder1.RootFolder = System.Environment.SpecialFolder.MyComputer

            ' SaveFolder1 is one FolderBrowserDialog shared by every folder button, so the path
            ' picked on any tab is preselected the next time any of them opens it.
            If .ShowDialog() = DialogResult.OK Then
                txtSelectedFolder.Text = .SelectedPath
                ' Restore needs both a backup folder and a destination; VB's And evaluates both
                ' sides, which does no harm for these two string tests.
                If txtSelectedFolder.Text <> "" And txtDistFolder.Text <> "" Then
                    BtnRestore.Enabled = True
                Else
                    BtnRestore.Enabled = False
                End If
            End If

        End With

    End Sub

    ''' <summary>
    ''' リストアボタンイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub BtnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRestore.Click

        ' Same busy guard as the migration button: a restore already running makes the click a
        ' no-op.
        If BackgroundWorkerRestore.IsBusy Then
            Exit Sub
        End If

        'バックアップファイル（拡張子がbakのファイル）があるか
        Dim bakPath As String = Path.Combine(txtSelectedFolder.Text, "backup.bak")
        ' The chosen backup folder must hold a file named exactly backup.bak; without it two
        ' messages are shown in turn and nothing on disk is touched.
        If Not File.Exists(bakPath) Then
            MsgBox("指定されたフォルダにバックアップファイルがありません。", MsgBoxStyle.Exclamation, "お客様情報管理ソフト-インポートツール")
            MsgBox("リストアを実行できませんでした。", MsgBoxStyle.Information, "お客様情報管理ソフト-インポートツール")
            Exit Sub
        End If

        ' The folder pickers enable BtnRestore only when both text boxes are non-empty; an empty
        ' path here would make the DirectoryInfo constructor throw ArgumentException.
        Dim distDirInfo As New DirectoryInfo(txtDistFolder.Text)
        If Not distDirInfo.Exists Then
            MsgBox("指定されたリストア先が見つかりません。" & vbCrLf _
                   & "お客様情報管理ソフトのインストールフォルダ（C:\GARRIBEX）を変更している場合は、" _
                   & "インストールフォルダからリストア先（SybeRio）を指定してください。", MsgBoxStyle.Exclamation, "お客様情報管理ソフト-インポートツール")
            Exit Sub
        End If

        '読み取り専用ファイルを個別に外す
        If Not RemoveReadOnlyAttribute(distDirInfo) Then
            ' Read-only flags are cleared across the whole destination tree before the worker
            ' starts so its files can be overwritten; a False result, caused by any exception
            ' during the walk, stops the restore, although flags already cleared stay cleared.
            MsgBox("ファイルの変更権限がないため、読み取り専用ファイルを解除できませんでした。" & vbCrLf & vbCrLf _
                    & "リストアを中止します。", MsgBoxStyle.Exclamation, "お客様情報管理ソフト-インポートツール")
            Exit Sub
        End If

        '実行中に他の処理をできないようにする
        BtnCancel2.Enabled = True
        ' Restore enables its own cancel button, BtnCancel2, while the close box and BtnEnd are
        ' locked.
        Me.ControlBox = False
        BtnEnd.Enabled = False

        'リストア実行
        BackgroundWorkerRestore.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' リストア中にキャンセルボタンを押下
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnCancel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel2.Click

        'リストア処理停止
        BackgroundWorkerRestore.CancelAsync()

    End Sub

    ''' <summary>
    ''' 指定されたディレクトリのアクセス権を確認
    ''' </summary>
    ''' <param name="directoryPath"></param>
    ''' <param name="GroupOrAccountName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function ACL_Exists(ByVal directoryPath As String, _
                         ByVal GroupOrAccountName As String) As Boolean

        ACL_Exists = True


    End Function

#End Region

#Region "タブ:バックアップ処理 "

    ''' <summary>
    ''' DBバックアップ(バックアップ元フォルダ)ボタンイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnBackUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBackUp.Click

        If BackgroundWorkerBackUp.IsBusy Then
            Exit Sub
        End If

        ' The three folders are checked in order destination, document folder, logo folder, so the
        ' first missing one is the one reported and nothing is changed before all three exist.
        Dim distDirInfo As New DirectoryInfo(txtSaveDist.Text)
        Dim docDirInfo As New DirectoryInfo(txtSaveFolder.Text)
        Dim logoDirInfo As New DirectoryInfo(txtSaveLogoFolder.Text)

        If Not distDirInfo.Exists Then
            MsgBox("指定されたバックアップフォルダが見つかりません。", MsgBoxStyle.Exclamation, "お客様情報管理ソフト-インポートツール")
            Exit Sub
        End If

        If Not docDirInfo.Exists Then
            MsgBox("指定された工事関連フォルダが見つかりません。" & vbCrLf _
                   & "お客様情報管理ソフトのインストールフォルダ（C:\GARRIBEX）を変更している場合は、インストールフォルダから工事関連フォルダ（DOC_FILES）を指定してください。", MsgBoxStyle.Exclamation, "お客様情報管理ソフト-インポートツール")
            Exit Sub
        End If

        If Not logoDirInfo.Exists Then
            MsgBox("指定された会社ロゴフォルダが見つかりません。" & vbCrLf _
                   & "お客様情報管理ソフトのインストールフォルダ（C:\GARRIBEX）を変更している場合は、インストールフォルダから会社ロゴフォルダ（MyCompany）を指定してください。", MsgBoxStyle.Exclamation, "お客様情報管理ソフト-インポートツール")
            Exit Sub
        End If

        '読み取り専用ファイルを個別に外す
        If Not RemoveReadOnlyAttribute(distDirInfo) Then
            ' The backup destination is cleared of read-only flags because FileBackUp deletes and
            ' rewrites its DOC_FILES and MyCompany subfolders, which fails on read-only files.
            MsgBox("ファイルの変更権限がないため、読み取り専用ファイルを解除できませんでした。" & vbCrLf & vbCrLf _
                    & "バックアップを中止します。", MsgBoxStyle.Exclamation, "お客様情報管理ソフト-インポートツール")
            Exit Sub
        End If

        ' mVer must hold a non-empty value before a backup may start; both Nothing and an empty
        ' string are rejected.
        If String.IsNullOrEmpty(mVer) Then
            MsgBox("システムの現在バージョンが取得できないため" & vbCrLf & vbCrLf _
                    & "バックアップを中止します。", MsgBoxStyle.Exclamation, "お客様情報管理ソフト-インポートツール")
            Exit Sub
        End If

        ' No cancel button is enabled for backup; only the close box and BtnEnd are locked while
        ' the worker runs.
        Me.ControlBox = False
        BtnEnd.Enabled = False

        'バックアップ実行
        BackgroundWorkerBackUp.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' バックアップ中にキャンセルをクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnCancel3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Requests cancellation of the backup worker; the running job has to poll
        ' CancellationPending for it to take effect.
        BackgroundWorkerBackUp.CancelAsync()
    End Sub

    ''' <summary>
    ''' 関連ファイル・会社ロゴのバックアップ
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FileBackUp()

        ' Source paths come straight from the text boxes and the destination subfolders are
        ' derived by name, for example a destination of D:\Save gives D:\Save\DOC_FILES and
        ' D:\Save\MyCompany.
        Dim distPath As String
        Dim oDocPath As String
        Dim oLogoPath As String
        Dim nDocPath As String
        Dim nLogoPath As String

        '元フォルダの位置を取得（画面に設定されている）

        oDocPath = txtSaveFolder.Text
        oLogoPath = txtSaveLogoFolder.Text

        '移行先フォルダの位置を取得（画面に設定されている）

        distPath = txtSaveDist.Text

        '移行先フォルダ位置の下に、関連ファイル・会社ロゴフォルダを作成する

        nDocPath = My.Computer.FileSystem.CombinePath(distPath, "DOC_FILES")
        nLogoPath = My.Computer.FileSystem.CombinePath(distPath, "MyCompany")

        '関連ファイルのディレクトリがなければ作成する
        If My.Computer.FileSystem.DirectoryExists(nDocPath) = False Then
            ' The subfolder is created even when nothing will be copied, so the destination ends
            ' up holding both subfolders either way.
            My.Computer.FileSystem.CreateDirectory(nDocPath)
        End If

        '関連ファイルフォルダが存在する場合、フォルダの下に存在している
        '全部のファイルを移行先にコピーする
        If My.Computer.FileSystem.GetDirectories(oDocPath).Count > 0 Then
            ' Copying runs only when the document source has at least one subfolder; files lying
            ' directly in it with no subfolder beside them do not trigger it. When it runs, the
            ' old destination subfolder is deleted first, so the result mirrors the source rather
            ' than merging with an earlier backup.
            My.Computer.FileSystem.DeleteDirectory(nDocPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
            My.Computer.FileSystem.CopyDirectory(oDocPath, nDocPath, True)
        End If

        '会社ロゴフォルダがなければ作成する
        If My.Computer.FileSystem.DirectoryExists(nLogoPath) = False Then
            My.Computer.FileSystem.CreateDirectory(nLogoPath)
        End If

        '会社ロゴフォルダが存在する場合、フォルダの下に存在している
        '全部のファイルを移行先にコピーする

        If My.Computer.FileSystem.GetFiles(oLogoPath).Count > 0 Then
            ' The logo folder uses the opposite test, GetFiles, so it is copied only when it has
            ' files at its top level; subfolders alone do not count. Delete-then-copy again
            ' replaces any earlier backup of it.
            My.Computer.FileSystem.DeleteDirectory(nLogoPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
            My.Computer.FileSystem.CopyDirectory(oLogoPath, nLogoPath, True)
        End If

    End Sub

    ''' <summary>
    ''' 読み取り専用のファイルに個別設定されている場合、その読み取り専用属性をOFFに設定する
    ''' </summary>
    ''' <param name="dirInfo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function RemoveReadOnlyAttribute(ByVal dirInfo As DirectoryInfo) As Boolean

        ' Walks the tree depth first: the folder itself, then its files, then each subfolder by
        ' recursion. Any exception, such as access denied, becomes False, and the first failing
        ' subfolder stops the walk, leaving the changes already made in place.
        Try

            If (dirInfo.Attributes And FileAttributes.ReadOnly) > 0 Then
                ' Assigning Normal replaces the whole attribute set, so flags such as Hidden or
                ' Archive on this folder are cleared together with ReadOnly.
                dirInfo.Attributes = FileAttributes.Normal
            End If
            'ファイル
            For Each fileInfo As FileInfo In dirInfo.GetFiles()
                ' Only files carrying ReadOnly are rewritten, again to Normal, which drops their
                ' other flags as well; files without it keep their attributes untouched.
                If (fileInfo.Attributes And FileAttributes.ReadOnly) > 0 Then
                    fileInfo.Attributes = FileAttributes.Normal
                End If
            Next
            'ディレクトリ
            For Each dirInfo2 As DirectoryInfo In dirInfo.GetDirectories()
                If Not RemoveReadOnlyAttribute(dirInfo2) Then
                    Return False
                End If
            Next
        Catch ex As Exception
            Return False
        End Try

        ' True means every folder and file under dirInfo was visited without an exception; an
        ' empty folder also returns True.
        Return True

    End Function

    ''' <summary>
    ''' 関連ファイル・会社ロゴのリストア
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FileRestore()

        ' Source paths are the backup folder plus DOC_FILES and MyCompany, and targets are the
        ' restore destination plus the same two names.
        Dim oDocPath As String
        Dim oLogoPath As String
        Dim nDocPath As String
        Dim nLogoPath As String

        '元フォルダの位置を取得（画面に設定されている）

        oDocPath = My.Computer.FileSystem.CombinePath(txtSelectedFolder.Text, "DOC_FILES")
        oLogoPath = My.Computer.FileSystem.CombinePath(txtSelectedFolder.Text, "MyCompany")

        nDocPath = My.Computer.FileSystem.CombinePath(txtDistFolder.Text, "DOC_FILES")
        nLogoPath = My.Computer.FileSystem.CombinePath(txtDistFolder.Text, "MyCompany")

        '関連ファイルのディレクトリがなければ作成する
        If My.Computer.FileSystem.DirectoryExists(nDocPath) = False Then
            ' As in FileBackUp, the target subfolder is created first so CopyDirectory always has
            ' an existing place to write into.
            My.Computer.FileSystem.CreateDirectory(nDocPath)
        End If

        '関連ファイルフォルダが存在する場合、フォルダの下に存在している
        '全部のファイルを移行先にコピーする
        If My.Computer.FileSystem.GetDirectories(oDocPath).Count > 0 Then
            ' Unlike FileBackUp, no delete precedes the copy: CopyDirectory with overwrite True
            ' merges, replacing same-named files and keeping destination files that the backup
            ' lacks. If the backup folder has no DOC_FILES subfolder, GetDirectories throws
            ' DirectoryNotFoundException out of this method.
            My.Computer.FileSystem.CopyDirectory(oDocPath, nDocPath, True)
        End If

        '会社ロゴフォルダがなければ作成する
        If My.Computer.FileSystem.DirectoryExists(nLogoPath) = False Then
            My.Computer.FileSystem.CreateDirectory(nLogoPath)
        End If

        '会社ロゴフォルダが存在する場合、フォルダの下に存在している
        '全部のファイルを移行先にコピーする

        If My.Computer.FileSystem.GetFiles(oLogoPath).Count > 0 Then
            ' The logo copy uses the same top-level file test as FileBackUp and likewise merges
            ' into the destination instead of replacing it.
            My.Computer.FileSystem.CopyDirectory(oLogoPath, nLogoPath, True)
        End If

    End Sub

    ''' <summary>
    ''' DBバックアップ元(バックアップ元フォルダ)ボタンイベント 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnFileBackUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFileBackUp.Click

        'フォルダを選択するダイアログ
        With SaveFolder1

            'ルートフォルダをMyComputerに設定
            SaveFolder1.RootFolder = System.Environment.SpecialFolder.MyComputer

            ' Each backup folder picker re-evaluates one rule: BtnBackUp is enabled only when
            ' destination, document and logo paths are all non-empty.
            If .ShowDialog() = DialogResult.OK Then
                txtSaveFolder.Text = .SelectedPath

                If txtSaveDist.Text <> "" And txtSaveFolder.Text <> "" _
                And txtSaveLogoFolder.Text <> "" Then
                    BtnBackUp.Enabled = True
                Else
                    BtnBackUp.Enabled = False
                End If
            End If

        End With

    End Sub

    ''' <summary>
    ''' DBバックアップ保存場所(バックアップ元フォルダ)ボタンイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnSaveDBData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveDBData.Click

        'フォルダを選択するダイアログ
        With SaveFolder1

            'ルートフォルダをMyComputerに設定
            SaveFolder1.RootFolder = System.Environment.SpecialFolder.MyComputer

            If .ShowDialog() = DialogResult.OK Then
                ' Sets the backup destination that FileBackUp and BtnBackUp_Click both read from
                ' txtSaveDist.
                txtSaveDist.Text = .SelectedPath

                If txtSaveDist.Text <> "" And txtSaveFolder.Text <> "" _
                And txtSaveLogoFolder.Text <> "" Then
                    BtnBackUp.Enabled = True
                Else
                    BtnBackUp.Enabled = False
                End If
            End If

        End With

    End Sub

    ''' <summary>
    ''' DBバックアップ保存場所(バックアップ元フォルダ)ボタンイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnSaveDist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'フォルダを選択するダイアログ
        With SaveFolder1

            'ルートフォルダをMyComputerに設定
            SaveFolder1.RootFolder = System.Environment.SpecialFolder.MyComputer

            If .ShowDialog() = DialogResult.OK Then
                ' This handler fills txtSaveFolder, the same text box as BtnFileBackUp_Click, not
                ' txtSaveDist.
                txtSaveFolder.Text = .SelectedPath

                If txtSaveDist.Text <> "" And txtSaveFolder.Text <> "" _
                And txtSaveLogoFolder.Text <> "" Then
                    BtnBackUp.Enabled = True
                Else
                    BtnBackUp.Enabled = False
                End If
            End If

        End With

    End Sub

    ''' <summary>
    ''' 会社ロゴバックアップ元(バックアップ元フォルダ)指定ボタンイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnLogoBuckUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLogoBuckUp.Click

        'フォルダを選択するダイアログ
        With SaveFolder1

            'ルートフォルダをMyComputerに設定
            SaveFolder1.RootFolder = System.Environment.SpecialFolder.MyComputer

            If .ShowDialog() = DialogResult.OK Then
                ' Sets the logo source folder that FileBackUp copies into the destination's
                ' MyCompany subfolder.
                txtSaveLogoFolder.Text = .SelectedPath

                If txtSaveDist.Text <> "" And txtSaveFolder.Text <> "" _
                And txtSaveLogoFolder.Text <> "" Then
                    BtnBackUp.Enabled = True
                Else
                    BtnBackUp.Enabled = False
                End If
            End If

        End With

    End Sub

    ''' <summary>
    ''' リストア－フォルダ選択ボタンイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnSelectfolder2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectfolder2.Click

        'フォルダを選択するダイアログ
        With SaveFolder1

            'ルートフォルダをMyComputerに設定
            SaveFolder1.RootFolder = System.Environment.SpecialFolder.MyComputer

            If .ShowDialog() = DialogResult.OK Then
                ' Sets the restore destination and recomputes BtnRestore from both restore paths,
                ' mirroring BtnSelectFile2_Click.
                txtDistFolder.Text = .SelectedPath

                If txtSelectedFolder.Text <> "" And txtDistFolder.Text <> "" Then
                    BtnRestore.Enabled = True
                Else
                    BtnRestore.Enabled = False
                End If
            End If

        End With

    End Sub

#End Region

#Region "　タブ4-7の処理　"

    ''' <summary>
    ''' タブ4-7入力チェック処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' 入力チェックを行う
    ''' </remarks>
    Private Function input_check() As String

        ' Returns the Name of the checked radio button in the first import group whose nothing
        ' button is unchecked, or an empty string after showing a message when validation fails;
        ' callers treat the empty string as a stop signal.
        Dim idx As Integer
        Dim res As String = ""

        '選択されていないことをチェック
        If rb_nothing1.Checked = True And rb_nothing2.Checked = True _
            And rb_nothing3.Checked = True And rb_nothing4.Checked = True Then

            ' All four groups on their nothing option means there is nothing to import, so res is
            ' still empty when returned here.
            MsgBox("インポート情報を指定してください。", _
                     MsgBoxStyle.Exclamation, "お客様情報管理ソフト-インポートツール")
            Return res

        End If

        '選択されていることをチェック　及びインポート処理判定
        If rb_nothing1.Checked <> True Then
            ' Only one group is searched because of the ElseIf chain, so if groups 1 and 2 both
            ' have a selection, group 1 wins. Example: rb_nothing1 checked, rb_nothing2 unchecked,
            ' and a button named X checked in grp_import2 gives res = "X". If no radio in the
            ' chosen group is checked, res stays empty.
            For idx = 0 To grp_import1.Controls.Count - 1
                If TypeOf grp_import1.Controls(idx) Is RadioButton Then
                    If CType(grp_import1.Controls(idx), RadioButton).Checked = True Then
                        res = CType(grp_import1.Controls(idx), RadioButton).Name
                        Exit For
                    End If
                End If
            Next
        ElseIf rb_nothing2.Checked <> True Then
            For idx = 0 To grp_import2.Controls.Count - 1
                If TypeOf grp_import2.Controls(idx) Is RadioButton Then
                    If CType(grp_import2.Controls(idx), RadioButton).Checked = True Then
                        res = CType(grp_import2.Controls(idx), RadioButton).Name
                        Exit For
                    End If
                End If
            Next
        ElseIf rb_nothing3.Checked <> True Then
            For idx = 0 To grp_import3.Controls.Count - 1
                If TypeOf grp_import3.Controls(idx) Is RadioButton Then
                    If CType(grp_import3.Controls(idx), RadioButton).Checked = True Then
                        res = CType(grp_import3.Controls(idx), RadioButton).Name
                        Exit For
                    End If
                End If
            Next
        ElseIf rb_nothing4.Checked <> True Then
            For idx = 0 To grp_import4.Controls.Count - 1
                If TypeOf grp_import4.Controls(idx) Is RadioButton Then
                    If CType(grp_import4.Controls(idx), RadioButton).Checked = True Then
                        res = CType(grp_import4.Controls(idx), RadioButton).Name
                        Exit For
                    End If
                End If
            Next
        End If

        'ファイル選択を行なっているかチェック
        If TxtFilePath.Text = "" Then

            ' The file checks run after the group search, so even a valid selection yields an
            ' empty result when the path is blank or the file no longer exists.
            MsgBox("ファイルを選択してください。", _
                        MsgBoxStyle.Exclamation, "お客様情報管理ソフト-インポートツール")

            Return ""

        End If

        'ファイルの存在を確認
        If System.IO.File.Exists(TxtFilePath.Text) = False Then

            MsgBox("選択されたファイルが存在しません。", _
                        MsgBoxStyle.Exclamation, "お客様情報管理ソフト-インポートツール")

            Return ""

        End If

        Return res

    End Function


    ''' <summary>
    ''' ハウストータルインポート処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnCustomerHouse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        BtnCustomerHouse.Click

        ' Same busy guard as the other workers: an import already running makes the click a no-op.
        If BackgroundWorkerImport.IsBusy Then
            Exit Sub
        End If

        'ラジオボタンが選択されていない場合エラーをはく
        Dim result As String
        result = input_check()
        ' An empty result means input_check already showed its message, so the click ends without
        ' another one.
        If result = "" Then
            Exit Sub
        End If

        'インポート方法を取得
        Dim typ As String = ""
        Dim rslt As MsgBoxResult

        'チェックボックスは現在存在する 設定値がない
        If rb_cus_house.Checked = True Then

            ' For rb_cus_house the prompt mentions only the backup, but typ is still taken from
            ' the mode buttons and stays empty if neither is checked.
            rslt = MsgBox("インポートする前に、バックアップを保存しておいてください。", _
                                           MsgBoxStyle.OkCancel, _
                                           "お客様情報管理ソフト-インポートツール")

            If rb_data_proc_type_1.Checked = True Then
                typ = "1"
            ElseIf rb_data_proc_type_2.Checked = True Then
                typ = "2"
            End If
            
        Else
            ' Otherwise the prompt wording depends on the mode: typ 1 warns that rows with an
            ' existing key are skipped, typ 2 that they are overwritten. With neither mode
            ' checked, rslt keeps its default value, which is not vbOK, so nothing runs.
            If rb_data_proc_type_1.Checked = True Then

                rslt = MsgBox("インポートする前に、バックアップを保存しておいてください。" & vbCrLf & vbCrLf & _
                                               "キーが同じデータの場合、スキップする(上書きしない)。よろしいですか？", _
                                               MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, _
                                               "お客様情報管理ソフト-インポートツール")
                typ = "1"
            ElseIf rb_data_proc_type_2.Checked = True Then

                rslt = MsgBox("インポートする前に、バックアップを保存しておいてください。" & vbCrLf & vbCrLf & _
                                               "キーが同じデータの場合、上書きする。よろしいですか？", _
                                               MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, _
                                               "お客様情報管理ソフト-インポートツール")
                typ = "2"
            End If
        End If

        Dim msg As String

        If rslt = vbOK Then
            ' Company-master and related-file imports add a Yes/No question about the folder in
            ' TxtDir; No aborts the click, and Yes overwrites rslt only after the OK test has
            ' already passed.
            If rb_tbl_mst_company.Checked Then
                msg = "会社ロゴファイルをCSVファイルに記述してある場合は、" & vbCrLf
                msg += "会社ロゴファイルが保存されているフォルダも指定してください。" & vbCrLf
                msg += "指定がない場合は、自社マスタ情報は、インポートされません。" & vbCrLf
                msg += "インポートを実行しますか？"
                rslt = MsgBox(msg, _
                              MsgBoxStyle.YesNo, _
                              "お客様情報管理ソフト-インポートツール")

                If rslt = vbNo Then
                    Exit Sub
                End If
            End If
            If rb_tbl_file.Checked Then
                msg = "関連ファイル情報のインポートは、関連ファイルが保存されているフォルダを" & vbCrLf
                msg += "指定する必要があります。フォルダを指定しない、あるいは指定したフォルダに" & vbCrLf
                msg += "関連ファイルが保存されていない場合は、関連ファイルはインポートされません。" & vbCrLf
                msg += "インポートを実行しますか？"
                rslt = MsgBox(msg, _
                              MsgBoxStyle.YesNo, _
                              "お客様情報管理ソフト-インポートツール")
                If rslt = vbNo Then
                    Exit Sub
                End If
            End If

            ' The worker receives a three-item list: TxtDir, TxtFilePath, and the radio name
            ' joined to typ with a pipe, for example "rb_tbl_file|2" for the related-file import
            ' in overwrite mode.
            Dim args As New ArrayList

            args.Add(TxtDir.Text)
            args.Add(TxtFilePath.Text)
            args.Add(result & "|" & typ)

            ' The form is locked only once every confirmation has passed, so aborting at any
            ' prompt leaves it usable.
            Me.ControlBox = False
            BtnEnd.Enabled = False

            'インポート実行
            BackgroundWorkerImport.RunWorkerAsync(args)
        End If

    End Sub

    ''' <summary>
    ''' タブ２の登録処理　
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnCImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim rslt As MsgBoxResult

        rslt = MsgBox("インポートする前に、バックアップを保存しておいてください。", _
                                       MsgBoxStyle.OkCancel, _
                                       "お客様情報管理ソフト-インポートツール")


        ' This handler builds a two-item list of file path and a fixed table key such as "FAMILY",
        ' a different shape from BtnCustomerHouse_Click's three items; with none of its radio
        ' buttons checked, nothing is started.
        If rslt = vbOK Then
            Dim args As New ArrayList

            If rb_tbl_job.Checked Then
                args.Add(TxtFilePath.Text)
                args.Add("CUSTOMER_JOB")
                'インポート実行
                BackgroundWorkerImport.RunWorkerAsync(args)

            ElseIf rb_tbl_customer_family.Checked Then
                args.Add(TxtFilePath.Text)
                args.Add("FAMILY")
                'インポート実行
                BackgroundWorkerImport.RunWorkerAsync(args)

            ElseIf rb_tbl_introducer.Checked Then
                args.Add(TxtFilePath.Text)
                args.Add("INTRODUCER")
                'インポート実行
                BackgroundWorkerImport.RunWorkerAsync(args)
            ElseIf rb_tbl_customer_pet.Checked Then
                args.Add(TxtFilePath.Text)
                args.Add("PET")
                'インポート実行
                BackgroundWorkerImport.RunWorkerAsync(args)
            Else

            End If
        End If
    End Sub

    ''' <summary>
    ''' タブ５の登録処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnSImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim rslt As MsgBoxResult

        rslt = MsgBox("インポートする前に、バックアップを保存しておいてください。", _
                                       MsgBoxStyle.OkCancel, _
                                       "お客様情報管理ソフト-インポートツール")

        ' Same pattern as BtnCImport_Click: the checked business button picks one of five table
        ' keys, passed after the file path.
        If rslt = vbOK Then
            Dim args As New ArrayList

            If rb_tbl_business1.Checked Then
                args.Add(TxtFilePath.Text)
                args.Add("SALES")
                'インポート実行
                BackgroundWorkerImport.RunWorkerAsync(args)
            ElseIf rb_tbl_business2.Checked Then
                args.Add(TxtFilePath.Text)
                args.Add("SALES_ORDER")
                'インポート実行
                BackgroundWorkerImport.RunWorkerAsync(args)
            ElseIf rb_tbl_business3.Checked Then
                args.Add(TxtFilePath.Text)
                args.Add("SALES_DELIVERY")
                'インポート実行
                BackgroundWorkerImport.RunWorkerAsync(args)
            ElseIf rb_tbl_business4.Checked Then
                args.Add(TxtFilePath.Text)
                args.Add("SALES_SLIP")
                'インポート実行
                BackgroundWorkerImport.RunWorkerAsync(args)
            ElseIf rb_tbl_business5.Checked Then
                args.Add(TxtFilePath.Text)
                args.Add("SALES_STOP_POSTPONE")
                'インポート実行
                BackgroundWorkerImport.RunWorkerAsync(args)
            Else

            End If
        End If
    End Sub


    ''' <summary>
    ''' タブ６の登録処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnKImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim rslt As MsgBoxResult

        rslt = MsgBox("インポートする前に、バックアップを保存しておいてください。", _
                                       MsgBoxStyle.OkCancel, _
                                       "お客様情報管理ソフト-インポートツール")

        ' Same two-item pattern, with the appliance and subcontractor table keys.
        If rslt = vbOK Then
            Dim args As New ArrayList

            If rb_tbl_appliance.Checked Then
                args.Add(TxtFilePath.Text)
                args.Add("SALES_APPLICANCE")
                'インポート実行
                BackgroundWorkerImport.RunWorkerAsync(args)
            ElseIf rb_tbl_subcontractor.Checked Then
                args.Add(TxtFilePath.Text)
                args.Add("SUBCONTRACTOR")
                'インポート実行
                BackgroundWorkerImport.RunWorkerAsync(args)
            Else

            End If
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Shared CSV picker: writes the chosen path into the given text box and enables the given
    ''' button. The button is only ever enabled here, never disabled, and cancelling the dialog
    ''' changes neither control.
    ''' </summary>
    Private Sub getFilePath(ByRef txt As TextBox, ByRef btn As Button)

        ' Uses the same dialog settings as the MDB picker, but filtered to *.csv files.
        Dim ofd As New OpenFileDialog()

        '最初に表示するフォルダ
        ofd.InitialDirectory = "C:\"

        'ファイルの種類
        ofd.Filter = "CSVファイル(*.csv)|*.csv"

        '[ファイルの種類]ではじめに選択されるもの
        ofd.FilterIndex = 1

        'タイトル
        ofd.Title = "開くファイルを選択してください"

        'ダイアログを閉じる前に現在のディレクトリを復元
        ofd.RestoreDirectory = True

        '存在しないファイルの名前が指定されるとエラー
        ofd.CheckFileExists = True

        'ダイアログを表示する
        If ofd.ShowDialog() = DialogResult.OK Then

            txt.Text = ofd.FileName

            'ファイルを選択された場合、次ボタンを押下可に設定
            If txt.Text <> "" Then
                btn.Enabled = True
            End If

        End If

    End Sub
End Class
