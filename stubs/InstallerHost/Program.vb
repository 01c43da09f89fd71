' Stand-in for Windows Installer's part in running installer classes (custom actions): loads the assembly,
' gives each <RunInstaller(True)> installer a Context from /key=value arguments, and calls Install then
' Commit (Rollback if Install fails), or Uninstall with /u.
' Usage: mono InstallerHost.exe <installer.dll> [/u] [/key=value ...]
Imports System.ComponentModel
Imports System.Configuration.Install
Imports System.IO
Imports System.Reflection

Module Program
    Function Main(ByVal args As String()) As Integer
        If args.Length = 0 Then
            Console.Error.WriteLine("usage: InstallerHost <installer.dll> [/u] [/key=value ...]")
            Return 2
        End If
        Dim path As String = IO.Path.GetFullPath(args(0))
        Dim uninstall As Boolean = args.Skip(1).Any(Function(a) a = "/u" OrElse a = "/uninstall")
        ' Windows Installer passes CustomActionData as /key=value; keys are case-insensitive, values kept as given
        ' (Mono's InstallContext parser would lower-case the values, so the parameters are set directly).
        Dim context As New InstallContext()
        For Each a As String In args.Skip(1).Where(Function(x) x.Contains("="))
            Dim eq As Integer = a.IndexOf("="c)
            context.Parameters(a.Substring(0, eq).TrimStart("/"c, "-"c)) = a.Substring(eq + 1).Trim(""""c)
        Next
        context.Parameters("assemblypath") = path
        Dim asm As Assembly = Assembly.LoadFrom(path)
        For Each t As Type In asm.GetTypes().Where(Function(x) x.IsSubclassOf(GetType(Installer)) AndAlso Not x.IsAbstract)
            Dim ra As RunInstallerAttribute = t.GetCustomAttributes(GetType(RunInstallerAttribute), False).FirstOrDefault()
            If ra Is Nothing OrElse Not ra.RunInstaller Then Continue For
            Dim inst As Installer = Activator.CreateInstance(t)
            inst.Context = context
            Dim state As New Hashtable()
            Try
                If uninstall Then
                    inst.Uninstall(state)
                Else
                    Try
                        inst.Install(state)
                    Catch
                        inst.Rollback(state)
                        Throw
                    End Try
                    inst.Commit(state)
                    ' The .NET Framework's Installer.Commit raises Committed; Mono's does nothing, so the host raises it.
                    GetType(Installer).GetMethod("OnCommitted", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(inst, New Object() {state})
                End If
                Console.WriteLine("{0} {1}: done", t.FullName, If(uninstall, "Uninstall", "Install"))
            Catch ex As Exception
                Console.Error.WriteLine("{0}: {1}", t.FullName, ex.ToString())
                Return 1
            End Try
        Next
        Return 0
    End Function
End Module
