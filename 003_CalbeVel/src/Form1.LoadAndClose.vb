' Prepares the form at startup: it clears the distribution box, fills any empty folder box with a
' default path, and builds a display version string from the running assembly. It also disables
' the action buttons and hands tab header painting to TabControl1_DrawItem. The end button stops
' the whole process with End.
Imports System.Data.OleDb

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------------------------
    '前画面処理
    '------------------------------------------------------------------------------------
    ''' <summary>
    ''' 起動時処理.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtSaveDist.Text = ""

        Dim Build As Integer
        Dim Minor As Integer
        Dim Major As Integer

        ' Defaults apply only when a box is empty, so any value already set is kept.
        If String.IsNullOrEmpty(txtSaveFolder.Text) Then
            txtSaveFolder.Text = "C:\GARRIBEX\SybeRio\DOC_FILES"
        End If
        If String.IsNullOrEmpty(txtSaveLogoFolder.Text) Then
            txtSaveLogoFolder.Text = "C:\GARRIBEX\SybeRio\MyCompany"
        End If
        If String.IsNullOrEmpty(txtDistFolder.Text) Then
            txtDistFolder.Text = "C:\GARRIBEX\SybeRio"
        End If
        'バージョン取得.
        mAsm = System.Reflection.Assembly.GetExecutingAssembly
        mSysVer = mAsm.GetName.Version
        Major = mSysVer.Major
        Minor = mSysVer.Minor
        ' Only Build is zero-padded to four digits, so assembly version 1.2.35 gives mVer
        ' "Ver1.2.0035".
        Build = mSysVer.Build
        '表示用バージョン.
        mVer = "Ver" & Major.ToString & "." & Minor.ToString & "." & Build.ToString("0000")

        'ボタン制御.
        BtnDataTransfer.Enabled = False
        BtnCancel.Enabled = False
        BtnBackUp.Enabled = False
        BtnRestore.Enabled = False
        BtnCancel2.Enabled = False

        '追加.2015.01.15
        TabControl1.DrawMode = TabDrawMode.OwnerDrawFixed
        ' DrawItem is raised only in an owner-draw mode, so the mode is set here along with the
        ' handler that paints the tab headers.
        AddHandler TabControl1.DrawItem, AddressOf TabControl1_DrawItem
    End Sub
    '------------------------------------------------------------------------------------
    ' 終了.
    '------------------------------------------------------------------------------------
    ''' <summary>
    ''' 前画面の終了ボタン押下時処理.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEnd.Click
        End
    End Sub

End Class
