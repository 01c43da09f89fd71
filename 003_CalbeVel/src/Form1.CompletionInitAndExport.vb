' Finishes the form's long-running jobs (restore, CSV import, migration from the old data) and
' handles the remaining maintenance actions: database initialization, journal deletion, folder and
' file selection, and export of checked tables to CSV. The restore, import, migration and export
' jobs run on BackgroundWorker instances, and each of their RunWorkerCompleted handlers reports
' the outcome in a message box and re-enables ControlBox and BtnEnd; most also reset their
' progress bar to 0. CSV export flows from btn_csv_output_Click (validation, control lock) to
' BackgroundWorkerExportAll_DoWork and AllCsvExport (file creation and progress reports), then to
' ProgressChanged (unlock at 100) and RunWorkerCompleted (result message). Initialization and
' journal deletion run synchronously on the UI thread against the master database.
Imports System.IO
Imports System.ComponentModel

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "プロパティ"

#End Region

#Region "リストア処理"
    ''' <summary>
    ''' リストア処理スレッドの終了時の処理
    ''' </summary>
    ''' <param name="sender">イベント呼び出し元のインスタンス</param>
    ''' <param name="e">イベント引数</param>
    ''' <remarks></remarks>
    Private Sub BackgroundWorkerRestore_RunWorkerCompleted(ByVal sender As Object,  _
                                                    ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) _
                                                            Handles BackgroundWorkerRestore.RunWorkerCompleted
        ' The outer Try catches anything from the message boxes or the restore step, and its
        ' Finally re-enables closing the form on every path.
        Try
            ' Errors from the restore step are logged into the folder the user selected for the
            ' restore.
            Dim mOutputDir As String    'ログ出力先ディレクトリ

            'ログ出力先の設定
            mOutputDir = Me.txtSelectedFolder.Text

            ' The logger is created up front so the inner Catch can write to it without creating
            ' one itself.
            Dim mLog As New Log()

            'ワーカー例外チェック
            If (Not e.Error Is Nothing) OrElse (Not e.Cancelled AndAlso Not IsNothing(e.Result)) Then
                ' エラー時の処理
                If MsgBox("リストアが完了できませんでした。", MsgBoxStyle.Exclamation, "お客様情報管理ソフト-インポートツール") = MsgBoxResult.Ok Then
                    '進捗の初期化
                    Me.PBRestore.Value = 0
                End If
            ElseIf e.Cancelled Then
                ' キャンセル時
                MsgBox("キャンセルしました。", MsgBoxStyle.Information, "お客様情報管理ソフト-インポートツール")
            Else
                ' キャンセルボタンを無効にする
                Me.BtnCancel2.Enabled = False

                ' FileRestore runs here on the UI thread, after the worker has finished, and only
                ' when the worker reported neither an error, a cancel, nor a result object; any
                ' non-null Result counts as a failure signal.
                Try

                    'ファイルのリストア処理
                    FileRestore()

                Catch ex As Exception
                    ' The message joins the exception text and stack trace with line breaks so the
                    ' log file and the dialog carry the same details.
                    Dim mErrMsg As String

                    mErrMsg = "データベースのリストア処理に失敗しました" & vbCrLf
                    mErrMsg += ex.Message & vbCrLf
                    mErrMsg += ex.StackTrace & vbCrLf
                    
                    ' The log is written before any dialog is shown, so the entry exists even if
                    ' the user closes the dialogs without reading them.
                    mLog.writeLog(mOutputDir, mErrMsg)

                    MsgBox(mErrMsg, MsgBoxStyle.Exclamation, "お客様情報管理ソフト-インポートツール")

                    '失敗した旨を表示
                    If MsgBox("リストアが完了できませんでした。", MsgBoxStyle.Exclamation, "お客様情報管理ソフト-インポートツール") = MsgBoxResult.Ok Then
                        '進捗の初期化
                        Me.PBRestore.Value = 0
                    End If

                    ' Leaving here skips the success dialog below; the outer Finally still runs
                    ' and restores ControlBox and BtnEnd.
                    Exit Sub
                End Try


                ' The bar is set to full before the success dialog, then reset to 0 once the user
                ' confirms.
                Me.PBRestore.Value = 100
                ' 終了処理を行う
                If MsgBox("リストアが完了しました。", MsgBoxStyle.Information, "お客様情報管理ソフト-インポートツール") = MsgBoxResult.Ok Then
                    '進捗の初期化
                    Me.PBRestore.Value = 0
                End If
            End If
        Catch ex As Exception
            ' Only the message is shown here, without logging, for failures outside the restore
            ' step itself.
            MsgBox(ex.Message)
        Finally
            ' Runs on every path, including the early Exit Sub above, so the form can always be
            ' closed again after a restore.
            Me.ControlBox = True
            Me.BtnEnd.Enabled = True    '終了ボタンを有効にする
        End Try
    End Sub
#End Region

#Region "インポート処理"
    ''' <summary>
    ''' インポート処理スレッドの終了時の処理
    ''' </summary>
    ''' <param name="sender">イベント呼び出し元のインスタンス</param>
    ''' <param name="e">イベント引数</param>
    ''' <remarks></remarks>
    Private Sub BackgroundWorkerImport_RunWorkerCompleted(ByVal sender As Object, _
                                                     ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) _
                                                     Handles BackgroundWorkerImport.RunWorkerCompleted
        ' The Finally below re-enables closing the form whatever branch is taken.
        Try
            ' Branches are checked in order: a non-null Result with no error and no cancel only
            ' clears the bar; an error falls into an empty branch; a cancel shows a notice;
            ' everything else counts as completion.
            If e.Error Is Nothing AndAlso Not e.Cancelled AndAlso Not IsNothing(e.Result) Then
                '処理を中止した旨を表示
                Me.PbImport.Value = 0
            ElseIf Not e.Error Is Nothing Then
            ElseIf e.Cancelled Then
                ' The import progress bar is not reset on cancel.
                MsgBox("キャンセルしました。", MsgBoxStyle.Information, "お客様情報管理ソフト-インポートツール")
            Else
                'CSVデータか全件登録したか、一部のみなのかのチェック
                Dim mMsg As String = ""

                ' mAllCount and mProcCount are form fields filled during the import; they are only
                ' compared here. For example, 120 read and 120 stored gives the "all data"
                ' message, while 120 and 118 gives "120件中、118件登録しました。" plus the note about the
                ' date-named text file.
                If mAllCount = mProcCount Then
                    mMsg = "すべてのデータ（" & mAllCount & "件）を登録しました。"
                Else
                    mMsg = mAllCount & "件中、" & mProcCount & "件登録しました。" & vbCrLf & vbCrLf & _
                           "※登録できなかったデータは、CSVファイルと同じ場所にある" & vbCrLf & _
                           "「YYYYMMDD.txt」ファイルに書き込まれています。" & vbCrLf & _
                           "YYYYMMDDは、本日の日付です。" & vbCrLf
                End If

                ' The completion dialog appears only after the count message is confirmed with OK.
                If MsgBox(mMsg, MsgBoxStyle.Information, "お客様情報管理ソフト-インポートツール") = MsgBoxResult.Ok Then
                    'インポートが完了した旨を表示
                    MsgBox("インポートが完了しました。", MsgBoxStyle.Information, "お客様情報管理ソフト-インポートツール")
                End If

                '進捗の初期化
                Me.PbImport.Value = 0
            End If
        Catch ex As Exception
            ' Any exception from the message boxes is reduced to its message text.
            MsgBox(ex.Message)
        Finally
            ' Runs on every path so the form can be closed once the import has ended.
            Me.ControlBox = True
            Me.BtnEnd.Enabled = True    '終了ボタンを有効にする
        End Try

    End Sub

#End Region

#Region "旧システムからのデータ移行制御"
    ''' <summary>
    ''' データ移行処理スレッドの終了時処理
    ''' </summary>
    ''' <param name="sender">イベント呼び出し元のインスタンス</param>
    ''' <param name="e">イベント引数</param>
    ''' <remarks></remarks>
    Private Sub BackgroundWorkerFromOld_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerFromOld.RunWorkerCompleted
        ' Unlike the other completion handlers, this one has no Try, so an exception here would
        ' skip the re-enable steps at the end.
        If Not e.Error Is Nothing Then
            '処理を中止した旨を表示
            MessageBox.Show(e.Error.Message)
            ' The worker's error text is shown first in its own box, then the generic failure
            ' message; the bar resets once that is confirmed.
            If MsgBox("データ移行が完了できませんでした。", MsgBoxStyle.Information, "お客様情報管理ソフト-インポートツール") = MsgBoxResult.Ok Then
                '進捗の初期化
                Me.PbFromOld.Value = 0

            End If
        ElseIf e.Cancelled Then
            ' On cancel the bar is cleared right away, without waiting for a button result.
            MsgBox("データ移行を終了します。", MsgBoxStyle.Information, "お客様情報管理ソフト-インポートツール")
            '進捗の初期化
            Me.PbFromOld.Value = 0
        Else
            ' Success fills the bar before the dialog, then resets it to 0 after OK.
            Me.PbFromOld.Value = 100

            If MsgBox("データ移行が完了しました。", MsgBoxStyle.Information, "お客様情報管理ソフト-インポートツール") = MsgBoxResult.Ok Then
                '進捗の初期化
                Me.PbFromOld.Value = 0
            End If
        End If

        'キャンセルボタン無効
        Me.BtnCancel.Enabled = False
        ' These steps run after every branch, so the cancel button is disabled and closing is
        ' allowed again however the migration ended.
        Me.ControlBox = True
        Me.BtnEnd.Enabled = True    '終了ボタンを有効にする
    End Sub

#End Region

#Region "描画"
    ''' <summary>
    ''' タブにタブ名を表示するイベント
    ''' </summary>
    ''' <param name="sender">イベント呼び出し元のインスタンス</param>
    ''' <param name="e">イベント引数</param>
    ''' <remarks></remarks>
    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)
        ' Draws one tab header: the sender must be a TabControl, and e.Index picks the page whose
        ' text is drawn.
        Dim li_TabC As TabControl = CType(sender, TabControl)
        Dim myText As String
        Dim myBrush As Brush
        Dim myBackBrush As Brush
        myText = li_TabC.TabPages(e.Index).Text

        ' The selected tab gets a BurlyWood background and the others LightGray; the text is black
        ' in both cases.
        If e.State = DrawItemState.Selected Then
            myBrush = System.Drawing.Brushes.Black
            myBackBrush = System.Drawing.Brushes.BurlyWood
        Else
            myBrush = System.Drawing.Brushes.Black
            myBackBrush = System.Drawing.Brushes.LightGray
        End If

        ' Center alignment on both axes places the tab text in the middle of its header rectangle.
        Dim myFormat As New StringFormat
        myFormat.Alignment = StringAlignment.Center
        myFormat.LineAlignment = StringAlignment.Center
        ' The background is filled first so the text drawn next stays on top of it.
        e.Graphics.FillRectangle(myBackBrush, e.Bounds)
        ' DrawString needs a RectangleF, so the integer bounds are copied into one.
        Dim myTabRect As RectangleF = New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height)
        e.Graphics.DrawString(myText, e.Font, myBrush, myTabRect, myFormat)
    End Sub

#End Region

#Region "データベースの初期化"
    ''' <summary>
    ''' データベースの初期化ボタン押下イベント
    ''' </summary>
    ''' <param name="sender">イベント呼び出し元のインスタンス</param>
    ''' <param name="e">イベント引数</param>
    ''' <remarks></remarks>
    Private Sub BtnInit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnInit.Click
        ' Nothing happens unless the user confirms with OK, because initialization erases all
        ' registered data.
        If MsgBox("データの初期化します。データを初期化すると、いままで登録したデータは消去されます。よろしいですか？", MsgBoxStyle.OkCancel, "お客様情報管理ソフト-インポートツール") = MsgBoxResult.Ok Then
            ' Closing and exiting are blocked during the synchronous initialization, and both are
            ' restored after the result dialog.
            Me.ControlBox = False
            Me.BtnEnd.Enabled = False

            '初期化処理
            Dim dbinit As New GarribexDBInit
            Dim mUtil As New Util
            Dim mString As String = Me.txtInstance.Text()
            ' The password comes from Util rather than from the form.
            Dim mPassword As String = mUtil.GetPassword()
            ' The connection is to the master database rather than garribex_db, which the export uses.
            Dim query As New BaseQuery("master", mString, mPassword, "")
            Me.txtInstance.Text = mString

            ' Init gets the query and PrgInit so it can advance the bar itself; its Boolean result
            ' chooses the success or failure dialog.
            If dbinit.Init(query, Me.PrgInit) Then
                '初期化が成功しました。と、ダイアログ表示
                If MsgBox("データの初期化が完了しました。", MsgBoxStyle.Information, "お客様情報管理ソフト-インポートツール") = MsgBoxResult.Ok Then
                    '進捗の初期化
                    Me.PrgInit.Value = 0
                End If

            Else
                ' Either outcome resets PrgInit to 0 after OK, so the bar is empty for the next
                ' run.
                If MsgBox("データの初期化が完了できませんでした。", MsgBoxStyle.Information, "お客様情報管理ソフト-インポートツール") = MsgBoxResult.Ok Then
                    '進捗の初期化
                    Me.PrgInit.Value = 0

                End If

            End If

            ' Re-enabled only inside the confirmed branch, matching where they were disabled.
            Me.ControlBox = True
            Me.BtnEnd.Enabled = True    '終了ボタンを有効にする
        End If
    End Sub

#End Region

#Region "フォルダ選択イベント"
    ''' <summary>
    ''' DBPaht選択処理
    ''' </summary>
    ''' <param name="sender">イベント呼び出し元のインスタンス</param>
    ''' <param name="e">イベント引数</param>
    ''' <remarks></remarks>
    Private Sub BtnDBPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDBPath.Click
        '出力先フォルダ選択
        With SaveFolder1
            'マイコンピュータを初期値とする
            .RootFolder = Environment.SpecialFolder.MyComputer
            'ダイアログを表示する
            If (.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                'ShowDialog()の戻り値がOKなら選択されたパスを取得
                Dim dbPath As String = .SelectedPath

                'このパス以外が選択された時は、エラーとする
                If dbPath.IndexOf("Microsoft SQL Server\MSSQL.") >= 0 Then
                    ' Only a folder whose path contains "Microsoft SQL Server\MSSQL." is accepted.
                    Me.TxtDBPath.Text = dbPath
                Else
                    ' Any other folder is rejected and the path box is emptied, so an earlier
                    ' valid path does not stay behind.
                    MsgBox("システムに関係のないファルダが選択されています。", MsgBoxStyle.Exclamation, "お客様情報管理ソフト-インポートツール")
                    Me.TxtDBPath.Text = ""
                End If
            End If
        End With
    End Sub

#End Region

#Region "ジャーナルの削除"
    ''' <summary>
    ''' ジャーナル削除ボタン押下イベント
    ''' </summary>
    ''' <param name="sender">イベント呼び出し元のインスタンス</param>
    ''' <param name="e">イベント引数</param>
    ''' <remarks></remarks>
    Private Sub BtnDelJarnal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelJarnal.Click

        ' The prompt asks the user to export the journal first; deletion runs only after OK.
        If MsgBox("削除する前にジャーナルを出力し、保存しておいてください。ジャーナルを削除します。よろしいですか？", MsgBoxStyle.OkCancel, "お客様情報管理ソフト-インポートツール") = MsgBoxResult.Ok Then
            ' Closing and exiting are blocked while the synchronous deletion runs.
            Me.ControlBox = False
            Me.BtnEnd.Enabled = False

            'ジャーナル削除処理
            Dim dbinit As New GarribexDBInit
            Dim mUtil As New Util
            Dim mString As String = Me.txtInstance.Text()
            Dim mPassword As String = mUtil.GetPassword()
            ' Like initialization, journal deletion connects to the master database with the
            ' instance name from txtInstance.
            Dim query As New BaseQuery("master", mString, mPassword, "")
            Me.txtInstance.Text = mString

            ' DelJarnal advances PrgDelJarnal itself; its Boolean result picks the message, and
            ' both paths reset the bar after OK.
            If dbinit.DelJarnal(query, Me.PrgDelJarnal) Then
                'ジャーナルを削除しました。と、ダイアログ表示
                If MsgBox("ジャーナルを削除しました。", MsgBoxStyle.Information, "お客様情報管理ソフト-インポートツール") = MsgBoxResult.Ok Then
                    '進捗の初期化
                    Me.PrgDelJarnal.Value = 0
                End If

            Else
                If MsgBox("ジャーナルを削除できませんでした。", MsgBoxStyle.Information, "お客様情報管理ソフト-インポートツール") = MsgBoxResult.Ok Then
                    '進捗の初期化
                    Me.PrgDelJarnal.Value = 0

                End If

            End If

            ' Restored only inside the confirmed branch, matching the disable above.
            Me.ControlBox = True
            Me.BtnEnd.Enabled = True    '終了ボタンを有効にする
        End If
    End Sub
#End Region

#Region "書き出し"
    ''' <summary>
    ''' 参照ボタン押下イベント（書き出し先選択）
    ''' </summary>
    ''' <param name="sender">イベント呼び出し元のインスタンス</param>
    ''' <param name="e">イベント引数</param>
    ''' <remarks></remarks>
    Private Sub btn_set_out_path_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_set_out_path.Click
        '出力先フォルダ選択
        With SaveFolderForCsvOutput
            'マイコンピュータを初期値とする
            .RootFolder = Environment.SpecialFolder.MyComputer
            'ダイアログを表示する
            If (.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                'ShowDialog()の戻り値がOKなら選択されたパスを取得
                Me.txt_csv_output_path.Text = .SelectedPath
            End If
        End With
    End Sub

    ''' <summary>
    ''' 全選択ボタン押下イベント
    ''' </summary>
    ''' <param name="sender">イベント呼び出し元のインスタンス</param>
    ''' <param name="e">イベント引数</param>
    ''' <remarks></remarks>
    Private Sub btn_select_all_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_select_all_1.Click, btn_select_all_3.Click, btn_select_all_2.Click
        ' One handler serves all three select-all buttons; the sender's name decides which group
        ' box is affected.
        Dim i As Integer
        Dim target_grp As GroupBox

        '対象のグループボックスを選択
        If sender.name = "btn_select_all_1" Then
            target_grp = Me.grp_csv_output_1
        ElseIf sender.name = "btn_select_all_2" Then
            target_grp = Me.grp_csv_output_2
        ElseIf sender.name = "btn_select_all_3" Then
            target_grp = Me.grp_csv_output_3
        Else
            ' An unknown sender gets a new empty GroupBox, so the loop below changes nothing.
            target_grp = New GroupBox
        End If
        '全てのチェックボックスのチェック状態をtrueにする
        For i = 0 To target_grp.Controls.Count - 1
            ' Only direct child CheckBoxes of the group are changed; other controls are skipped.
            If TypeOf target_grp.Controls(i) Is CheckBox Then
                CType(target_grp.Controls(i), CheckBox).Checked = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' 全解除ボタン押下イベント
    ''' </summary>
    ''' <param name="sender">イベント呼び出し元のインスタンス</param>
    ''' <param name="e">イベント引数</param>
    ''' <remarks></remarks>
    Private Sub btn_unselect_all_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_unselect_all_1.Click, btn_unselect_all_3.Click, btn_unselect_all_2.Click
        ' Mirror of the select-all handler: the same sender-name lookup, but it clears the boxes.
        Dim i As Integer
        Dim target_grp As GroupBox

        '対象のグループボックスを選択
        If sender.name = "btn_unselect_all_1" Then
            target_grp = Me.grp_csv_output_1
        ElseIf sender.name = "btn_unselect_all_2" Then
            target_grp = Me.grp_csv_output_2
        ElseIf sender.name = "btn_unselect_all_3" Then
            target_grp = Me.grp_csv_output_3
        Else
            ' An unrecognized sender maps to an empty group box, leaving every checkbox as it was.
            target_grp = New GroupBox
        End If
        '全てのチェックボックスのチェック状態をfalseにする
        For i = 0 To target_grp.Controls.Count - 1
            ' Only CheckBoxes that are direct children of the group are unchecked.
            If TypeOf target_grp.Controls(i) Is CheckBox Then
                CType(target_grp.Controls(i), CheckBox).Checked = False
            End If
        Next
    End Sub

   
    ''' <summary>
    ''' 出力ボタン押下イベント
    ''' </summary>
    ''' <param name="sender">イベント呼び出し元のインスタンス</param>
    ''' <param name="e">イベント引数</param>
    ''' <remarks></remarks>
    Private Sub btn_csv_output_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_csv_output.Click
        ' Checks run in order: the folder is given, the folder exists, at least one box is
        ' checked; the export starts only when all three pass.
        Dim i, i2 As Integer
        Dim output_dir As String = Me.txt_csv_output_path.Text
        Dim target_grp As GroupBox

        '保存先ディレクトリが指定されているかのチェック
        If output_dir = "" Then
            MsgBox("出力先フォルダを指定してください。", MsgBoxStyle.Exclamation, "お客様情報管理ソフト-インポートツール")
            '保存先ディレクトリが存在するかのチェック
        ElseIf System.IO.Directory.Exists(output_dir) = False Then
            MsgBox("指定された出力先フォルダが存在しません。", MsgBoxStyle.Exclamation, "お客様情報管理ソフト-インポートツール")
        Else
            Dim select_flag As Boolean = False
            '出力対象が選択されているかチェック
            For i = 1 To 3
                ' The groups are found by name inside Panel6, so they must be named
                ' grp_csv_output_1 to grp_csv_output_3.
                target_grp = Me.Panel6.Controls("grp_csv_output_" & i)
                For i2 = 0 To target_grp.Controls.Count - 1
                    If TypeOf target_grp.Controls(i2) Is CheckBox Then
                        If CType(target_grp.Controls(i2), CheckBox).Checked Then
                            select_flag = True
                            ' The first checked box ends the inner loop, and the flag then ends
                            ' the outer loop too.
                            Exit For
                        End If
                    End If
                Next
                If select_flag Then
                    Exit For
                End If
            Next
            ' This guarantees AllCsvExport counts at least one checked box, which its progress
            ' step division needs.
            If Not select_flag Then
                '出力対象が選択されていない場合
                MsgBox("出力対象が選択されていません。", MsgBoxStyle.Exclamation, "お客様情報管理ソフト-インポートツール")
            Else
                ' The wait cursor and the locked controls are restored by ProgressChanged when
                ' progress reaches 100.
                Me.Cursor = Cursors.WaitCursor

                '画面のコントロールをdisableにする
                LockForCsvExport(False)

                ' Closing and exiting stay blocked until
                ' BackgroundWorkerExportAll_RunWorkerCompleted re-enables them.
                Me.ControlBox = False
                Me.ControlBox = False
                Me.BtnEnd.Enabled = False    '終了ボタンを無効にする

                ' The worker calls AllCsvExport, which reports progress back to ProgressChanged on
                ' the UI thread.
                Me.BackgroundWorkerExportAll.RunWorkerAsync()
            End If
        End If

    End Sub

    ''' <summary>
    ''' CSV出力処理
    ''' </summary>
    ''' <param name="worker"></param>
    ''' <remarks></remarks>
    Private Function AllCsvExport(ByRef worker As BackgroundWorker) As Integer
        ' Runs on the worker thread: it counts the checked boxes, creates one CSV per box through
        ' clsCreateCsvFile, and reports progress in equal steps.
        Dim i As Integer
        Dim i2 As Integer
        Dim iAllCount As Integer = 0
        Dim mMgr As New Util
        '画面の値はUIスレッドで取得する
        Dim output_path As String = ""
        Dim instance_name As String = ""
        ' The text boxes are read through Invoke when called off the UI thread, so the path and
        ' instance name are captured before any work begins.
        Dim getInput As MethodInvoker = Sub()
                                            output_path = Me.txt_csv_output_path.Text
                                            instance_name = Me.txtInstance.Text
                                        End Sub
        If Me.InvokeRequired Then
            Me.Invoke(getInput)
        Else
            getInput()
        End If
        ' Files go into a subfolder of the chosen output folder, named after the current date in
        ' yyyyMMdd form.
        Dim save_dir As String = Path.Combine(output_path, Now.ToString("yyyyMMdd"))


        '基本クエリの設定
        Dim query As New BaseQuery("garribex_db", instance_name, mMgr.GetPassword, "")
        ' query_base refers to the same BaseQuery object as query, so the creator and the Open and
        ' Close calls share one connection object.
        Dim query_base As BaseQuery = query
        '出力ディレクトリが存在していない場合、作成する
        Try
            ' The dated folder is created only if missing, so a second export on the same day
            ' writes into the same folder.
            If System.IO.Directory.Exists(save_dir) = False Then
                System.IO.Directory.CreateDirectory(save_dir)
            End If

            Dim target_grp As GroupBox
            '出力対象のカウント
            For i = 1 To 3
                ' The checked boxes are counted first, so each export step can take an equal share
                ' of the progress bar.
                target_grp = Me.Panel6.Controls("grp_csv_output_" & i)
                For i2 = 0 To target_grp.Controls.Count - 1
                    If TypeOf target_grp.Controls(i2) Is CheckBox Then
                        If CType(target_grp.Controls(i2), CheckBox).Checked Then
                            iAllCount += 1
                        End If
                    End If
                Next
            Next

            ' The step is 100 divided by the count, truncated: 3 checked boxes give 33, reported
            ' as 33, 66 and 99 before the final 100; 7 give 14, reported as 14 through 98.
            Dim iDateCount As Integer = CInt(Fix(100 / iAllCount))
            Dim iCount As Integer = iDateCount

            ' The creator gets the output folder and the shared query; each CreateCsvFile call
            ' below is keyed by a checkbox's Name.
            Dim Creator As New clsCreateCsvFile(save_dir, query_base)

            ' The connection opens once before the loop and is closed in Finally, so every file
            ' uses the same open connection.
            query_base.Open()

            For i = 1 To 3
                target_grp = Me.Panel6.Controls("grp_csv_output_" & i)
                For i2 = 0 To target_grp.Controls.Count - 1
                    If TypeOf target_grp.Controls(i2) Is CheckBox Then
                        If CType(target_grp.Controls(i2), CheckBox).Checked Then
                            ' The checkbox name itself tells the creator what to export, so
                            ' checkbox names must match what clsCreateCsvFile expects.
                            Creator.CreateCsvFile(CType(target_grp.Controls(i2), CheckBox).Name)
                            ' Progress is reported after each file, and the step is then added to
                            ' the running total.
                            worker.ReportProgress(iCount)
                            iCount += iDateCount
                        End If
                    End If
                Next
            Next
            ' The final 100 is what makes ProgressChanged restore the cursor and unlock the
            ' controls.
            worker.ReportProgress(100)
        Catch ex As Exception
            ' 100 is also reported before rethrowing, so the controls are unlocked on failure too;
            ' the exception then reaches RunWorkerCompleted as e.Error.
            worker.ReportProgress(100)
            Throw
        Finally
            ' Close runs whether the export succeeded or failed.
            query_base.Close()
        End Try
        ' Errors are rethrown, so the completed handler receives and shows them in e.Error. The
        ' result is 0 on success.
        Return 0
    End Function

    ''' <summary>
    ''' Progress reporting and cancellation support are switched on before AllCsvExport runs,
    ''' because that method calls ReportProgress.
    ''' </summary>
    Private Sub BackgroundWorkerExportAll_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerExportAll.DoWork
        Dim worker As BackgroundWorker = DirectCast(sender, BackgroundWorker)

        ' ワーカーで進捗状況の報告を受け取れるようにする
        worker.WorkerReportsProgress = True
        ' ワーカーが非同期処理のキャンセルをサポートするように設定
        worker.WorkerSupportsCancellation = True

        'CSV出力処理
        e.Result = AllCsvExport(worker)
    End Sub

    ''' <summary>
    ''' ProgressBarに現在の状態を表示するイベント
    ''' </summary>
    ''' <param name="sender">イベント呼び出し元のインスタンス</param>
    ''' <param name="e">イベント引数</param>
    ''' <remarks></remarks>
    Private Sub BackgroundWorkerExportAll_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorkerExportAll.ProgressChanged
        ' The value goes straight to the bar, so AllCsvExport must report only values from 0 to
        ' 100.
        Me.pb_all_export.Value = e.ProgressPercentage
        ' Only the value 100 ends the locked state; AllCsvExport sends it on both success and
        ' failure.
        If e.ProgressPercentage = 100 Then
            Me.Cursor = Cursors.Default
            '画面のコントロールをenableにする
            LockForCsvExport(True)
        End If
    End Sub

    ''' <summary>
    ''' CSV出力 ワーカー完了後イベント
    ''' </summary>
    ''' <param name="sender">イベント呼び出し元のインスタンス</param>
    ''' <param name="e">イベント引数</param>
    ''' <remarks></remarks>
    Private Sub BackgroundWorkerExportAll_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerExportAll.RunWorkerCompleted
        ' An error shows its own message first, then the failure dialog; the bar resets after OK.
        If Not e.Error Is Nothing Then
            '処理を中止した旨を表示
            MessageBox.Show(e.Error.Message)
            If MsgBox("CSVファイルへエクスポートが完了できませんでした。", MsgBoxStyle.Information, "お客様情報管理ソフト-インポートツール") = MsgBoxResult.Ok Then
                '進捗の初期化
                Me.pb_all_export.Value = 0
            End If
        Else
            ' This reports completion whenever no worker error came back, because AllCsvExport
            ' rethrows its errors.
            Me.pb_all_export.Value = 100
            '登録完了した旨を表示
            If MsgBox("CSVファイルへエクスポートが完了しました。", MsgBoxStyle.Information, "お客様情報管理ソフト-インポートツール") = MsgBoxResult.Ok Then
                '進捗の初期化
                Me.pb_all_export.Value = 0
            End If
        End If

        ' Runs after both branches, so the form can always be closed again once the export ends.
        Me.ControlBox = True
        Me.BtnEnd.Enabled = True    '終了ボタンを有効にする
    End Sub

    ''' <summary>
    ''' csvエレアスを禁止する
    ''' </summary>
    ''' <param name="IsLock">bool Lock/Release</param>
    ''' <remarks></remarks>
    Private Function LockForCsvExport(ByVal IsLock As Boolean) As Boolean
        ' Passing False disables the folder button, the output button and all three checkbox
        ' groups; passing True enables them again. The return value is always True.
        btn_set_out_path.Enabled = IsLock
        btn_csv_output.Enabled = IsLock
        grp_csv_output_1.Enabled = IsLock
        grp_csv_output_2.Enabled = IsLock
        grp_csv_output_3.Enabled = IsLock
        Return True
    End Function

#End Region

#Region "インポート関連イベント"

    ''' <summary>
    ''' One handler serves every table radio button across the import groups, so only one table is
    ''' selected across all of them.
    ''' </summary>
    Private Sub Rb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles rb_tbl_name.CheckedChanged, rb_tbl_mst_persons_target.CheckedChanged, _
                rb_tbl_mst_product.CheckedChanged, rb_tbl_mst_rank.CheckedChanged, _
                rb_tbl_mst_subcontractor.CheckedChanged, rb_tbl_mst_person.CheckedChanged, _
                rb_tbl_mst_group.CheckedChanged, rb_tbl_mst_company.CheckedChanged, _
                rb_tbl_mst_user.CheckedChanged, rb_cus_house.CheckedChanged, _
                rb_tbl_business5.CheckedChanged, rb_tbl_business4.CheckedChanged, rb_tbl_business3.CheckedChanged, _
                rb_tbl_business2.CheckedChanged, rb_tbl_business1.CheckedChanged, rb_tbl_introducer.CheckedChanged, _
                rb_tbl_customer_pet.CheckedChanged, rb_tbl_customer_family.CheckedChanged, rb_tbl_job.CheckedChanged, _
                rb_tbl_diagnosis.CheckedChanged, rb_tbl_customer_history.CheckedChanged, rb_tbl_subcontractor.CheckedChanged, _
                rb_tbl_appliance.CheckedChanged, rb_tbl_file.CheckedChanged, rb_tbl_memo.CheckedChanged
        ' Fires when a button becomes unchecked as well as checked; only the checked case does
        ' anything.
        Dim select_tabpage As Integer
        'チェックが外れたときは何もしない
        If Not (CType(sender, RadioButton).Checked) Then
            ' Setting an rb_nothing button below unchecks the previous choice in that group, which
            ' raises this handler again with Checked False and leaves here.
            Exit Sub
        End If

        ' A button whose name contains rb_nothing skips the group reset; every other button resets
        ' the other groups.
        If sender.name.ToString.IndexOf("rb_nothing") = -1 Then
            ' The group number comes from the parent name: "grp_import3" becomes 3. A parent name
            ' that does not end in a number makes CInt throw.
            select_tabpage = CInt(CType(sender, RadioButton).Parent.Name.Replace("grp_import", ""))
            ' Choosing in one group selects rb_nothing in the other three, clearing any table
            ' chosen there.
            Select Case select_tabpage
                Case 1
                    Me.rb_nothing2.Checked = True
                    Me.rb_nothing3.Checked = True
                    Me.rb_nothing4.Checked = True
                Case 2
                    Me.rb_nothing1.Checked = True
                    Me.rb_nothing3.Checked = True
                    Me.rb_nothing4.Checked = True
                Case 3
                    Me.rb_nothing1.Checked = True
                    Me.rb_nothing2.Checked = True
                    Me.rb_nothing4.Checked = True
                Case 4
                    Me.rb_nothing1.Checked = True
                    Me.rb_nothing2.Checked = True
                    Me.rb_nothing3.Checked = True
            End Select
        End If
        '顧客マスタの場合,OAの場合かつ
        If sender.name = "rb_tbl_mst_company" Or sender.name = "rb_tbl_file" Then
            ' The folder button is enabled only for rb_tbl_mst_company and rb_tbl_file; any other
            ' choice disables it and clears TxtDir.
            btn_set_dir.Enabled = True
        Else
            Me.TxtDir.Text = ""
            btn_set_dir.Enabled = False
        End If
       
    End Sub

    ''' <summary>
    ''' Reuses the CSV export folder dialog; the chosen folder goes into TxtDir, which
    ''' btn_set_file_Click uses as its starting folder.
    ''' </summary>
    Private Sub btn_set_dir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_set_dir.Click
        'フォルダ選択
        With SaveFolderForCsvOutput
            'マイコンピュータを初期値とする
            .RootFolder = Environment.SpecialFolder.MyComputer
            'ダイアログを表示する
            If (.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                'ShowDialog()の戻り値がOKなら選択されたパスを取得
                Me.TxtDir.Text = .SelectedPath
            End If
        End With

    End Sub

    ''' <summary>
    ''' Opens a file dialog restricted to .csv files and puts the chosen full path into TxtFilePath.
    ''' </summary>
    Private Sub btn_set_file_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_set_file.Click
        'インポートファイル選択
        Dim fileDialog As New OpenFileDialog()

        ' TxtDir is used as the start folder only when it is set and exists; otherwise the dialog
        ' starts at C:\.
        If Me.TxtDir.Text <> "" Then
            If System.IO.Directory.Exists(Me.TxtDir.Text) Then
                fileDialog.InitialDirectory = Me.TxtDir.Text
            Else
                fileDialog.InitialDirectory = "C:\"
            End If
        Else
            fileDialog.InitialDirectory = "C:\"
        End If

        ' " "内は必ず半角で記述
        fileDialog.Filter = "CSVファイル(*.csv)|*.csv"
        '先頭に表示するファイル形式
        fileDialog.FilterIndex = 1
        'タイトル設定
        fileDialog.Title = "開くファイルを選択してください"
        'ボタンが押されたとき、ひとつ前に開いていたフォルダに設定
        fileDialog.RestoreDirectory = True
        '存在しないファイルを入力した場合警告メッセージを表示
        fileDialog.CheckFileExists = True

        ' Cancelling the dialog leaves TxtFilePath as it was.
        If (fileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            'テキストボックス(選択されたディレクトリ＋ファイル名)
            Me.TxtFilePath.Text = fileDialog.FileName
        End If
    End Sub

#End Region

    ''' <summary>
    ''' This is the handler wired to TabControl1.DrawItem by Handles.
    ''' </summary>
    Private Sub TabControl1_DrawItem_1(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim g As Graphics = e.Graphics
        ' It fills each tab header with solid blue and draws no text.
        g.FillRectangle(System.Drawing.Brushes.Blue, e.Bounds)
    End Sub

    Private Sub Label18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label18.Click

    End Sub

    Private Sub TxtFilePath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFilePath.TextChanged

    End Sub
End Class
