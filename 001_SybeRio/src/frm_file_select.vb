' Lets the user manage the files attached to one business code. Each file is a group box of
' controls on pnl_file: refreshFileList reads the rows and addFileSelector builds one box per row.
' Every button in a box goes to btn_Click, which picks the action from the button's caption.
' Registering a file inserts a database row and copies the file into a per-business,
' per-file-number folder on the server share, inside one transaction; deleting removes the row and
' the folder the same way, and fetching opens the stored copy. Any unexpected exception is logged
' and shown, and then ends the application.
Imports System.IO

Public Class frm_file_select

    ''' <summary>
    ''' Layout values for the group boxes. Boxes are stacked at ofset_top + grpHeight * (index - 1),
    ''' so the first box sits at Top 0, the second at 100, and so on; addFileSelector and the
    ''' renumbering in btn_Click both use this formula.
    ''' </summary>
    Dim ofset_top As Integer = 100
    Dim grpWidth As Integer = 300
    Dim grpHeight As Integer = 100

    ''' <summary>
    ''' Business code whose files this form shows. It selects the database rows and names the server
    ''' folder, and the Load handler already uses it, so it must be assigned before the form loads.
    ''' </summary>
    Public select_business_cd As String

    'フォームロード処理
    Private Sub frm_file_select_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        refreshFileList()

    End Sub

    ''' <summary>
    ''' 関連資料の各コントロールにおける各ボタンが押された場合の処理（注意：selectAttachedFileとは異なる）
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' One handler serves every button that addFileSelector creates. The button's caption picks
        ' the action, and its parent GroupBox supplies the sibling TextBox (file path or name) and
        ' hidden Label (file number) that the action reads. Captions are compared as literal
        ' strings, so a caption changed in addFileSelector must change here too.
        Try

            Dim del_cur As Boolean

            Dim ctl As Control
            Dim grp_clctn As GroupBox

            Dim result As DialogResult

            Dim btn As Button = sender
            grp_clctn = btn.Parent

            '削除する
            If btn.Text = "削除する" Then

                '選択されたファイルNo
                Dim tmp_fileno As String = ""

                ' The TextBox holds the file name. The enabled state of the fetch button shows
                ' whether this row is already stored, because addFileSelector enables that button
                ' only for rows built with a file name.
                For Each ctl In grp_clctn.Controls

                    If TypeOf ctl Is TextBox Then

                        tmp_fileno = ctl.Text

                    End If

                    If ctl.Text = "取得する" Then

                        del_cur = ctl.Enabled

                    End If

                Next

                ' A stored row, for example a.pdf with fetch enabled, goes through confirmation,
                ' the database delete and folder removal. A blank row, or one that was only
                ' browsed, takes the Else branch and is simply taken off the screen.
                If tmp_fileno <> "" And del_cur = True Then

                    ' The prompt shows the text box content, which is the file name, not the
                    ' hidden file number.
                    result = MsgBox(tmp_fileno & "を削除します。よろしいですか？", MsgBoxStyle.Critical + MsgBoxStyle.Question + vbOKCancel, "工事関連ファイル削除確認")
                    If result = MsgBoxResult.Ok Then

                        '1.接続クラスのインスタンス化
                        Dim MainConnection As New clsSQLEX
                        Dim strResult As Integer

                        'ファイルNoを格納する変数
                        Dim tmp_file_no As String = ""

                        ' The group box stays on the panel until the delete is committed.
                        For Each ctl In grp_clctn.Controls

                            ' The hidden Label carries the FILE_NO, which is both the database key
                            ' and the name of the file's folder on the share.
                            If TypeOf ctl Is Label Then

                                tmp_file_no = ctl.Text

                            End If

                        Next

                        '2.トランザクション開始
                        MainConnection.BeginTransaction()

                        ' 工事関連ファイル情報の削除
                        strResult = mdl_CunstomerSQL.deleteAttachedFile(MainConnection, select_business_cd, tmp_file_no)

                        '---成功？
                        If strResult = 1 Then

                            'ディレクトリの削除
                            strResult = removeAttachedFile(select_business_cd, tmp_file_no)

                            ' The database delete is committed only after the folder removal comes
                            ' back. An exception inside removeAttachedFile ends the application
                            ' before either the commit or the rollback runs.
                            If strResult = 0 Then
                                '3.正常の場合、コミット
                                MainConnection.CommitTransaction()

                                pnl_file.Controls.Remove(grp_clctn)

                                '画面の再表示
                                refreshFileList()

                            Else
                                '4.異常の場合、ロールバック
                                MainConnection.RollbackTransaction()
                            End If

                        Else
                            '4.異常の場合、ロールバック
                            MainConnection.RollbackTransaction()
                        End If

                    End If

                Else

                    ' An unsaved row has nothing in the database or on the share to undo. The box
                    ' is dropped and the remaining boxes are laid out and renumbered in panel
                    ' order with the formula addFileSelector uses; with two boxes left they get
                    ' Top 0 and 100 and the captions 関連ファイル1 and 関連ファイル2.
                    pnl_file.Controls.Remove(grp_clctn)

                    Dim idx As Integer = 0
                    For Each ctl In pnl_file.Controls
                        If TypeOf ctl Is GroupBox Then
                            ctl.Top = ofset_top + grpHeight * (idx - 1)
                            ctl.Text = "関連ファイル" & (idx + 1).ToString
                            idx = idx + 1
                        End If
                    Next

                End If

            End If

            '設定する
            If btn.Text = "設定する" Then

                '1.接続クラスのインスタンス化
                Dim MainConnection As New clsSQLEX
                Dim strResult As Integer

                'ファイルNoを格納する変数
                Dim tmp_file_no As String = ""

                'ファイル名を格納する変数
                Dim tmp_file_name As String = ""

                'ファイルがある場所を指定する変数
                Dim tmp_filepath As String = ""

                ' For registering, the TextBox holds the full source path chosen through the
                ' browse button.
                For Each ctl In grp_clctn.Controls

                    If TypeOf ctl Is TextBox Then

                        tmp_filepath = ctl.Text

                    End If

                Next

                ' Keeps the part after the last backslash or slash, so C:\docs\plan.pdf becomes
                ' plan.pdf. A path ending in a separator or an empty box gives an empty name and
                ' the error below.
                Dim strFileName As String() = tmp_filepath.Split("\"c, "/"c)
                tmp_file_name = strFileName(strFileName.Length - 1)

                If tmp_file_name = "" Then
                    'エラーダイアログを表示
                    ErrMsgDialog_2("ファイルが選択されていません。" & vbCrLf & _
                               "（エラーコード：10003）" & Format(Now, "yyyyMMddHHmmss"))
                    Exit Sub
                End If

                '2.トランザクション開始
                MainConnection.BeginTransaction()

                ' 工事関連ファイル情報の追加
                strResult = mdl_CunstomerSQL.insertAttachedFile(MainConnection, select_business_cd, tmp_file_name, tmp_file_no)

                '---成功？
                If strResult = 1 Then

                    '添付ファイルを保存
                    strResult = saveAttachedFile(select_business_cd, tmp_file_no, tmp_filepath)
                    'ディレクトリの作成に失敗した場合
                    If strResult = -1 Then
                        'エラーダイアログを表示
                        ErrMsgDialog_2("コピー先ディレクトリが作成できません。" & vbCrLf & _
                                   "（エラーコード：10001）" & Format(Now, "yyyyMMddHHmmss"))
                        ' Every failure after the insert rolls it back, so a database row is
                        ' committed only together with a successful copy on the share.
                        MainConnection.RollbackTransaction()
                        Exit Sub
                    End If

                    'ファイルのコピーに失敗した場合
                    If strResult = -2 Then
                        'エラーダイアログを表示
                        ErrMsgDialog_2("ファイルのアップに失敗しました。" & vbCrLf & _
                                   "（エラーコード：10002）" & Format(Now, "yyyyMMddHHmmss"))
                        MainConnection.RollbackTransaction()
                        Exit Sub
                    End If

                    '3.正常の場合、コミット
                    MainConnection.CommitTransaction()

                    '画面の再表示
                    refreshFileList()

                Else
                    '4.異常の場合、ロールバック
                    MainConnection.RollbackTransaction()
                End If

            End If

            ' Browse. This is the only place the register button of a box is enabled, so a path
            ' must be picked here before registering is possible.
            If btn.Text = "参照" Then

                Dim tmp_filepath As String
                Dim tmp_fileext As String

                If OpenFDlg.ShowDialog() = DialogResult.OK Then

                    tmp_filepath = OpenFDlg.FileName
                    tmp_fileext = Path.GetExtension(tmp_filepath)

                    ' Path.GetExtension returns an empty string for a name without an extension,
                    ' such as README, and such files are refused.
                    If tmp_fileext = "" Then
                        'エラーダイアログを表示
                        ErrMsgDialog_2("拡張子のついたファイルを選択してください。" & vbCrLf & _
                                   "（エラーコード：10003）" & Format(Now, "yyyyMMddHHmmss"))
                        Exit Sub
                    End If

                    '関連するテキストボックスとデフォルトのファイル名を設定する
                    For Each ctl In grp_clctn.Controls

                        If TypeOf ctl Is TextBox Then

                            ctl.Text = tmp_filepath

                        End If

                        If TypeOf ctl Is Button Then

                            If ctl.Text = "設定する" Then

                                ctl.Enabled = True

                            End If

                        End If

                    Next

                End If

            End If

            '取得する
            If btn.Text = "取得する" Then

                '選択するファイルNoを格納する変数
                Dim tmp_file_no As String = ""

                ' The file number comes from the hidden Label; for a blank row it is empty.
                For Each ctl In grp_clctn.Controls

                    If TypeOf ctl Is Label Then

                        tmp_file_no = ctl.Text

                    End If

                Next

                'ファイル名を変数に代入
                Dim strFileName As String = selectAttachedFile(select_business_cd, tmp_file_no)

                ' selectAttachedFile called with a file number returns the stored file name. An
                ' empty result means there is nothing to open, and the click does nothing.
                If strFileName <> "" Then

                    ' The storage layout is
                    ' \\SERVER_NAME\SybeRio\DOC_FILES\business_cd\file_no\file name.
                    ' saveAttachedFile and removeAttachedFile build the same path, so all three
                    ' must change together.
                    Dim strResult As String = "\\" & SERVER_NAME & "\SybeRio\DOC_FILES\" & select_business_cd & "\" & tmp_file_no
                    ' Failures while opening are caught here and reported as error 10004 without
                    ' ending the application, unlike the outer catch.
                    Try
                        ' openWithShell opens the file with the application associated with it.
                        openWithShell(strResult & "\" & strFileName)

                    Catch ex As Exception

                        Dim clsLog As New clsLog
                        clsLog.outErrLog(ex.Message)

                        'エラーダイアログを表示
                        ErrMsgDialog_2("指定したファイルが開けません。" & vbCrLf & _
                               "（エラーコード：10004）" & Format(Now, "yyyyMMddHHmmss"))
                        Exit Sub
                    End Try

                End If

            End If

        Catch ex As Exception

            ' Any other exception is logged with its stack trace and reported with code 90001. The
            ' End statement then terminates the whole application, not just this form.
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try

    End Sub

    ''' <summary>
    ''' 「このウィンドウを閉じる」ボタンクリック処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click

        '画面を閉じる
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    ''' <summary>
    ''' 新規登録ボタンクリック処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_new.Click

        ' Adds a blank row with no file number or name, so only browse and delete start enabled.
        ' The row is stored only when registering succeeds.
        addFileSelector("", "")

    End Sub

    ''' <summary>
    ''' ファイル選択コントロールの追加処理
    ''' </summary>
    ''' <param name="fileNo"></param>
    ''' <param name="fileName"></param>
    ''' <remarks></remarks>
    Private Sub addFileSelector(ByVal fileNo As String, ByVal fileName As String)

        ' Builds one row of controls. Its position and caption come from the number of GroupBoxes
        ' already in the panel. Each box gets one hidden Label, one TextBox and four Buttons,
        ' which is what btn_Click relies on when it searches a box by control type and caption.
        Try
            'GroupBoxを作る
            Dim cntCtrls As Integer
            Dim newCtrl As Control

            'すでに存在するコントロールの個数を調べる
            For Each newCtrl In Me.pnl_file.Controls
                'GroupBoxかどうかを調べる
                If TypeOf newCtrl Is GroupBox Then
                    ' cntCtrls starts at 0, so on an empty panel the count stays 0.
                    cntCtrls = cntCtrls + 1
                End If
            Next

            Dim gb As New GroupBox

            With gb
                .Left = 10
                ' With cntCtrls boxes already present, the new box goes to 0 for the first, 100
                ' for the second and 200 for the third. Its caption number is cntCtrls + 1.
                .Top = ofset_top + grpHeight * (cntCtrls - 1)
                .Width = grpWidth
                .Height = grpHeight
                .Text = "関連ファイル" & (cntCtrls + 1).ToString
                'Label作成
                Dim lbl_fileno As New Label
                With lbl_fileno
                    ' The label is invisible but stays in the box's Controls, so btn_Click can
                    ' still read the file number from it.
                    .Visible = False

                    .Text = fileNo

                End With
                .Controls.Add(lbl_fileno)


                '参照するファイル名を指定する
                Dim txt_fltpth As New TextBox
                With txt_fltpth
                    .Left = 10
                    .Top = 25
                    .Width = 200
                    .Height = 30
                    .Text = fileName
                    ' The box is read-only, so a path can only arrive through the browse dialog.
                    .ReadOnly = True
                End With
                .Controls.Add(txt_fltpth)

                '参照ボタンを作る
                Dim btn_referenc As New Button

                With btn_referenc
                    .Left = 220
                    .Top = 25
                    .Width = 60
                    .Height = 25
                    ' A row with a stored file can be fetched but not browsed again; a blank row
                    ' is the reverse.
                    If fileName <> "" Then
                        .Enabled = False
                    Else
                        .Enabled = True
                    End If
                    .Text = "参照"
                    .BackColor = Color.Gainsboro
                End With
                AddHandler btn_referenc.Click, AddressOf btn_Click
                .Controls.Add(btn_referenc)

                '選択ボタンを作る
                Dim btn_select As New Button

                With btn_select
                    .Left = 10
                    .Top = 60
                    .Width = 80
                    .Height = 25
                    ' The enabled state set here is what the delete branch of btn_Click reads to
                    ' tell stored rows from unsaved ones.
                    If fileName <> "" Then
                        .Enabled = True
                    Else
                        .Enabled = False
                    End If
                    .Text = "取得する"
                    .BackColor = Color.Gainsboro
                End With
                AddHandler btn_select.Click, AddressOf btn_Click
                .Controls.Add(btn_select)

                '設定ボタンを作る
                Dim btn_set As New Button

                With btn_set
                    .Left = 100
                    .Top = 60
                    .Width = 80
                    .Height = 25
                    ' The register button starts disabled for every row until a file is browsed.
                    .Enabled = False
                    .Text = "設定する"
                    .BackColor = Color.Gainsboro
                End With
                AddHandler btn_set.Click, AddressOf btn_Click
                .Controls.Add(btn_set)

                '削除ボタンを作る
                Dim btn_del As New Button

                With btn_del
                    .Left = 190
                    .Top = 60
                    .Width = 80
                    .Height = 25
                    .Text = "削除する"
                    .BackColor = Color.Gainsboro
                End With
                AddHandler btn_del.Click, AddressOf btn_Click
                .Controls.Add(btn_del)

            End With
            Me.pnl_file.Controls.Add(gb)

        Catch ex As Exception

            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try

    End Sub

    ''' <summary>
    ''' ファイル一覧を更新する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub refreshFileList()

        Try

            Dim DtSt As DataSet

            ' Clearing first makes the rebuilt boxes count from zero, so they are numbered 1, 2, 3
            ' in row order.
            pnl_file.Controls.Clear()
            '一覧の取得

            DtSt = selectAttachedFile(select_business_cd)

            'コントロールの作成
            For cnt As Integer = 0 To DtSt.Tables(0).Rows.Count - 1

                ' FILE_NO and FILE_NAME are passed as Object to String parameters. A DBNull in
                ' either column fails that conversion and lands in the catch, which ends the
                ' application.
                addFileSelector(DtSt.Tables(0).Rows(cnt).Item("FILE_NO"), DtSt.Tables(0).Rows(cnt).Item("FILE_NAME"))

            Next

        Catch ex As Exception

            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try

    End Sub

    ''' <summary>
    ''' 添付ファイルを保存先ディレクトリにコピーする
    ''' </summary>
    ''' <param name="business_cd"></param>
    ''' <param name="file_no"></param>
    ''' <param name="file_name"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function saveAttachedFile(ByVal business_cd As String, ByVal file_no As String, ByVal file_name As String) As Integer
        Try

            ' Return codes are 0 for success, -1 when the folder cannot be created and -2 when the
            ' copy fails. btn_Click reports -1 and -2 as error codes 10001 and 10002 and rolls
            ' back.
            saveAttachedFile = 0

            Dim strFileName As String
            ' This must match the folder that btn_Click opens and removeAttachedFile deletes.
            strFileName = "\\" & SERVER_NAME & "\SybeRio\DOC_FILES\" & business_cd & "\" & file_no

            Try
                ' CreateDirectory also succeeds when the folder already exists.
                System.IO.Directory.CreateDirectory(strFileName)
            Catch ex As Exception
                Dim clsLog As New clsLog
                clsLog.outErrLog("[ディレクトリ作成エラー] " & strFileName)
                Return -1
            End Try

            ' The same split as in btn_Click, so the stored copy has exactly the name that was
            ' inserted into the database.
            Dim strFilepath As String() = file_name.Split("\"c, "/"c)
            Dim tmp_filepath As String = strFilepath(strFilepath.Length - 1)

            Try
                ' File.Copy is called without overwrite, so a file of that name already in the
                ' folder makes the copy throw and the function return -2.
                System.IO.File.Copy(file_name, strFileName & "\" & tmp_filepath)
            Catch ex As Exception
                Dim clsLog As New clsLog
                clsLog.outErrLog("[ファイルコピーエラー] " & file_name)
                Return -2
            End Try

            Return 0

        Catch ex As Exception

            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try

    End Function

    ''' <summary>
    ''' ファイル削除
    ''' </summary>
    ''' <param name="business_cd"></param>
    ''' <param name="fileno"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function removeAttachedFile(ByVal business_cd As String, ByVal fileno As String) As Integer

        Try

            ' The result is 0 from the start; an exception is logged and ends the application
            ' rather than returning another value.
            removeAttachedFile = 0

            Dim strFileName As String
            strFileName = "\\" & SERVER_NAME & "\SybeRio\DOC_FILES\" & business_cd & "\" & fileno

            ' The whole per-file folder is passed to DeleteDirectory, not only the file inside it.
            DeleteDirectory(strFileName)

        Catch ex As Exception
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try

        ' The function reaches this line only when no exception occurred, so a caller that gets a
        ' result always sees 0.
        Return 0

    End Function

End Class
