' Test helpers: the database the program signs in to, and the modal message boxes and dialogs that a job opens.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module TestEnv
    ''' <summary>Signs the program in as frm_Login does: the server name and the keyword of tcmsdata
    ''' (run-tests.sh creates the database with the installers; GARRIBEX_SERVER, GARRIBEX_KEYWORD).</summary>
    Friend Sub UseTestDatabase()
        SERVER_NAME = If(Environment.GetEnvironmentVariable("GARRIBEX_SERVER"), "localhost")
        PASSWORD = If(Environment.GetEnvironmentVariable("GARRIBEX_KEYWORD"), "testkey")
        LOGIN_ID = "admin"
    End Sub

    ''' <summary>Runs a statement through the program's own clsSQL.</summary>
    Friend Function Query(sql As String) As DataTable
        Return New clsSQL().SQLQuerys(sql).Tables(0)
    End Function

    ''' <summary>The main window as the program starts it (login screen shown as an MDI child).</summary>
    Friend Function StartMainWindow() As MainWindow
        Dim main As New MainWindow()
        main.Show()
        Application.DoEvents()
        Return main
    End Function
End Module

''' <summary>Answers every modal message box (recording its text) and hands other modal dialogs to OnDialog,
''' from a WinForms timer that runs inside their modal loops.</summary>
Friend Class ModalAnswerer
    Implements IDisposable
    Private ReadOnly timer As New Timer With {.Interval = 50}
    Public ReadOnly Messages As New List(Of String)
    ' None: press the first button (OK or Yes); else close the box with this result
    Public Answer As DialogResult = DialogResult.None
    Public OnDialog As Action(Of Form)

    Public Sub New(Optional answer As DialogResult = DialogResult.None, Optional onDialog As Action(Of Form) = Nothing)
        Me.Answer = answer
        Me.OnDialog = onDialog
        AddHandler timer.Tick, AddressOf Tick
        timer.Start()
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse Not f.Visible Then Continue For
            Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If text IsNot Nothing Then
                Messages.Add(CStr(text.GetValue(f)))
                If Answer = DialogResult.None Then
                    f.Controls.OfType(Of Button)().OrderBy(Function(b) b.Left).First().PerformClick()
                Else
                    f.DialogResult = Answer
                End If
            ElseIf OnDialog IsNot Nothing Then
                OnDialog(f)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Stop()
        timer.Dispose()
    End Sub
End Class
