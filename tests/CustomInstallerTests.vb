Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32

''' <summary>
''' Raises the installer's hooks the way Mono's installutil does: it creates the class marked
''' RunInstaller(True) and calls its OnAfterInstall or OnAfterUninstall. Mono refuses the last step
''' of each, starting setup.bat or the quoted path, so the tests check what the hooks did before it.
''' </summary>
Public Class CustomInstallerTests
    Shared Sub New()
        ' Mono reads this once, when the registry is first used.
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()))
    End Sub

    Private Shared Function Raise(hook As String) As Exception
        Dim installer As New CustomInstaller.Installer
        Dim method As MethodInfo = GetType(Configuration.Install.Installer).GetMethod(hook, BindingFlags.NonPublic Or BindingFlags.Instance)
        Try
            method.Invoke(installer, {New Hashtable})
        Catch ex As TargetInvocationException
            Return ex.InnerException
        End Try
        Return Nothing
    End Function

    ''' <summary>Writes the manager's path as the device sync software does, or with Nothing removes the key.</summary>
    Private Shared Sub RegisterManager(managerPath As String)
        Const key As String = "Software\Microsoft\Windows\CurrentVersion\App Paths\CEAppMgr.exe"
        If managerPath Is Nothing Then
            Registry.LocalMachine.DeleteSubKeyTree(key, False)
        Else
            Using written As RegistryKey = Registry.LocalMachine.CreateSubKey(key)
                written.SetValue("", managerPath)
            End Using
        End If
    End Sub

    <Fact> Public Sub AfterInstallWritesSetupBatWithTheQuotedPaths()
        ' The DLL's path holds no backslash under Mono, so the hook writes in the working folder.
        RegisterManager(Path.Combine(NewFolder(), "CEAppMgr.exe"))
        Assert.IsType(Of Win32Exception)(Raise("OnAfterInstall"))
        Assert.Equal("""CESetup.exe"" ""setup.ini""", File.ReadAllText("setup.bat").TrimEnd())
    End Sub

    <Fact> Public Sub AfterUninstallStartsTheManagerPathReadFromTheRegistry()
        RegisterManager(Path.Combine(NewFolder(), "CEAppMgr.exe"))
        Assert.IsType(Of Win32Exception)(Raise("OnAfterUninstall"))
    End Sub

    <Fact> Public Sub AfterUninstallWithoutTheManagerSaysSoAndStartsNothing()
        RegisterManager(Nothing)
        Assert.Equal({"Could not find app manager"}, Answer(Sub() Assert.Null(Raise("OnAfterUninstall")), "OK"))
    End Sub
End Class
