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
        Return Assert.Throws(Of TargetInvocationException)(Sub() method.Invoke(installer, {New Hashtable})).InnerException
    End Function

    <Fact> Public Sub AfterInstallWritesSetupBatWithTheQuotedPaths()
        ' The DLL's path holds no backslash under Mono, so the hook writes in the working folder.
        NewFolder()
        Assert.IsType(Of Win32Exception)(Raise("OnAfterInstall"))
        Assert.Equal("""CESetup.exe"" ""setup.ini""", File.ReadAllText("setup.bat").TrimEnd())
    End Sub

    <Fact> Public Sub AfterUninstallStartsTheManagerPathReadFromTheRegistry()
        Using key As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\App Paths\CEAppMgr.exe")
            key.SetValue("", Path.Combine(NewFolder(), "CEAppMgr.exe"))
        End Using
        Assert.IsType(Of Win32Exception)(Raise("OnAfterUninstall"))
    End Sub
End Class
