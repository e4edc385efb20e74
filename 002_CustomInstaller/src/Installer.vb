' Hooks the installer's AfterInstall and AfterUninstall events to hand control to the application
' manager whose path is registered under the CEAppMgr.exe App Paths key. After install, it builds
' the path of setup.ini beside the executing assembly and passes it to RunAppManager.
' RunAppManager writes a one-line batch file that runs CESetup.exe with that path, then starts the
' batch file. After uninstall, it only launches the manager itself. Both handlers show a message
' box and stop if the registry key is missing.
Option Strict On
Option Explicit On
Imports System.ComponentModel
Imports System.Configuration.Install
Imports System.Windows.Forms

<RunInstaller(True)> Public Class Installer
    Inherits System.Configuration.Install.Installer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Overrides dispose to clean up component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only on an explicit dispose, while the base class is
        ' disposed in every case.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

    Private Sub Installer_AfterInstall(ByVal sender As Object, ByVal e As System.Configuration.Install.InstallEventArgs) Handles MyBase.AfterInstall
        Dim RootPath As String
        Dim setupFile As String

        RootPath = System.Reflection.Assembly.GetExecutingAssembly.Location
        ' Keeps everything up to and including the last backslash, so C:\App\x.dll becomes C:\App\
        ' and file names can be appended directly.
        RootPath = RootPath.Substring(0, RootPath.LastIndexOf("\") + 1)
        setupFile = RootPath + "setup.ini"

        RunAppManager(setupFile)
    End Sub

    Private Sub Installer_AfterUninstall(ByVal sender As Object, ByVal e As System.Configuration.Install.InstallEventArgs) Handles MyBase.AfterUninstall
        Dim rg As Microsoft.Win32.RegistryKey
        Dim CeAppManagerPath As String

        rg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\App Paths\CEAppMgr.exe")
        If rg Is Nothing Then
            MessageBox.Show("Could not find app manager")
            Exit Sub
        End If
        ' The key's default (unnamed) value holds the manager's full executable path.
        CeAppManagerPath = CType(rg.GetValue(""), String)
        rg.Close()

        ' Quoting keeps a path containing spaces together as one file name.
        System.Diagnostics.Process.Start(String.Format("""{0}""", CeAppManagerPath))

    End Sub

    Private Sub RunAppManager(ByVal arg As String)
        Dim rg As Microsoft.Win32.RegistryKey
        Dim objProcess As Process
        Dim ceSetupPath As String
        Dim RootPath As String
        Dim sw As IO.StreamWriter
        Dim CommandLine As String

        rg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\App Paths\CEAppMgr.exe")
        RootPath = System.Reflection.Assembly.GetExecutingAssembly.Location
        RootPath = RootPath.Substring(0, RootPath.LastIndexOf("\") + 1)

        ceSetupPath = RootPath + "CESetup.exe"
        ' Both parts are quoted, so a folder with spaces yields "C:\My App\CESetup.exe" "C:\My
        ' App\setup.ini".
        CommandLine = """" + ceSetupPath + """" + " " + """" + arg + """"

        If Not (rg Is Nothing) Then
            rg.Close()
            If arg Is Nothing Then
                MessageBox.Show("Invalid arguement")
                Exit Sub
            End If
            ' Removing any earlier batch file ensures it holds only the current command.
            If IO.File.Exists(RootPath + "setup.bat") Then
                IO.File.Delete(RootPath + "setup.bat")
            End If
            sw = IO.File.CreateText(RootPath + "setup.bat")
            sw.WriteLine(CommandLine)
            sw.Close()
            objProcess = Process.Start(RootPath + "setup.bat")
            If Not (objProcess Is Nothing) Then
                ' Close releases only the process handle without waiting for the batch to finish.
                objProcess.Close()
            End If
        Else
            MessageBox.Show("Could not find app manager")
        End If

    End Sub


End Class
