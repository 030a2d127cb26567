' Runs the uninstaller from outside the program's own folder. On load, this hidden form reads the
' program folder from the registry, copies uninstall.exe into a Temp folder as UninstallDR.exe,
' and arms tmrUninstall. On that tick, the original uninstall.exe is deleted, the copy is started,
' and tmrEnd ends the process. curDir and tempDir carry state between these steps, and tempDir is
' only set once copyFile has run.
Imports System.IO
Imports Microsoft.Win32

Public Class frmDetect
    Private tempDir As String = Nothing
    ''' <summary>
    ''' Stays the working directory when the registry holds no progDirectory value.
    ''' </summary>
    Private curDir As String = Directory.GetCurrentDirectory()

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.Hide()
    End Sub

    Private Sub frmDetect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If (extractCurDir()) Then
                copyFile()
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Function extractCurDir() As Boolean
        Dim dirKey As RegistryKey = Nothing
        Try
            dirKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
            ' Creating the subkey first lets the full-path open below return a key instead of
            ' Nothing.
            dirKey.CreateSubKey("Lorsalin\DirectReminder\Program").Close()
            dirKey.Close()
            dirKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Lorsalin\DirectReminder\Program", True)
            curDir = CStr(dirKey.GetValue("progDirectory", curDir))
            dirKey.Close()
            Return True

        Catch ex As Exception
            If dirKey IsNot Nothing Then dirKey.Close()
            ' Both paths return True, so copyFile always runs, falling back to the working
            ' directory.
            Return True
        End Try

    End Function

    Private Sub copyFile()
        Dim i As Integer = 0
        Try
            ' For C:\Users\A\AppData\Local, i marks the last separator, so tempDir becomes
            ' C:\Users\A\AppData\Temp.
            i = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData).LastIndexOf(Path.DirectorySeparatorChar)
            tempDir = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData).Substring(0, i) & "\Temp"
            If Not Directory.Exists(tempDir) Then
                Directory.CreateDirectory(tempDir)
            End If

            ' A copy left by an earlier run is reused, not overwritten.
            If Not File.Exists(tempDir & "\UninstallDR.exe") Then
                File.Copy(curDir & "\uninstall.exe", tempDir & "\UninstallDR.exe")
                tmrUninstall.Enabled = True
            Else
                tmrUninstall.Enabled = True
            End If
        Catch ex As Exception
            ' Nothing can be uninstalled (no uninstaller, or no access): the user is told, and
            ' this hidden process ends.
            MsgBox(ex.Message)
            tmrEnd.Enabled = True
        End Try

    End Sub

    Private Sub tmrUninstall_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUninstall.Tick
        ' Disabled so each arming gives one tick; only copyFile re-arms it.
        tmrUninstall.Enabled = False

        If File.Exists(tempDir & "\UninstallDR.exe") Then
            If File.Exists(curDir & "\uninstall.exe") Then
                File.Delete(curDir & "\uninstall.exe")
            End If

            ' Waits up to 1500 ms for the uninstaller, then goes on even if it is still running.
            Shell(tempDir & "\UninstallDR.exe", AppWinStyle.NormalFocus, True, 1500)

            tmrEnd.Enabled = True
        Else
            ' The copy is still missing, so copying again re-arms the timer and this retries every
            ' 1.5 s, or ends this process if the copy fails.
            copyFile()
        End If

    End Sub

    Private Sub tmrEnd_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrEnd.Tick
        End
    End Sub

End Class
