Imports System.Configuration.Install
Imports System.Globalization

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' garribex_db as a customer's machine has it: made by the installers (004, then the 005 upgrade to Ver3.5) in a
' temporary install folder, which becomes the working folder (CalbeVel reads tcmsdata there). Needs the SQL Server
' stand-in running (stubs/start-sqlserver.sh) and MONO_IOMAP=all; the share \\127.0.0.1\SybeRio is the path
' /127.0.0.1/SybeRio under MONO_IOMAP, pointed at this install's SybeRio while the tests run.
Public Class InstalledDatabase
    Implements IDisposable

    Public Const KeyWord As String = "CalbeVel"
    Public ReadOnly Dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "calbevel-" & Guid.NewGuid().ToString("N"))).FullName
    Private Const Share As String = "/127.0.0.1/SybeRio"
    Private ReadOnly oldShare As String

    Public Sub New()
        ' the export writes dates as the Japanese Windows it was made for does (yyyy/MM/dd), which the import checks
        CultureInfo.DefaultThreadCurrentCulture = New CultureInfo("ja-JP")
        Threading.Thread.CurrentThread.CurrentCulture = CultureInfo.DefaultThreadCurrentCulture
        Run(New GARRIBEX_Server.Custom(), "Uninstall")
        Run(New GARRIBEX_Server.Custom(), "Install", KeyWord)
        Run(New GARRIBEX_ServerUpGrade_New.Custom(), "Install")
        Environment.CurrentDirectory = Dir
        oldShare = Sh("readlink " & Share)
        Directory.CreateDirectory(Path.GetDirectoryName(Share))
        Sh("ln -sfn " & Path.Combine(Dir, "SybeRio") & " " & Share)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Sh(If(oldShare = "", "rm -f " & Share, "ln -sfn " & oldShare & " " & Share))
        Environment.CurrentDirectory = Path.GetTempPath()
        Try
            Run(New GARRIBEX_Server.Custom(), "Uninstall")
        Finally
            Directory.Delete(Dir, True)
        End Try
    End Sub

    Private Sub Run(ByVal inst As Installer, ByVal method As String, Optional ByVal keyWord As String = Nothing)
        inst.Context = New InstallContext()
        inst.Context.Parameters("installDir") = Dir
        If keyWord IsNot Nothing Then inst.Context.Parameters("keyWord") = keyWord
        ' each host run is a process of its own: no pooled connection of an earlier run is left (004 restarts the service, which ends them)
        SqlClient.SqlConnection.ClearAllPools()
        CallByName(inst, method, CallType.Method, New Hashtable())
    End Sub

    Private Shared Function Sh(ByVal command As String) As String
        Dim p As Diagnostics.Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("/bin/sh", "-c """ & command & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim output As String = p.StandardOutput.ReadToEnd().Trim()
        p.WaitForExit()
        Return output
    End Function
End Class
