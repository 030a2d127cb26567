Imports System.IO
Imports Microsoft.Win32

Public Class frmSetit

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        txtFolder.Text = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Lorsalin", "DirectReminder")
    End Sub

    ''' <summary>
    ''' Writes the program's files into the folder, the data file only when the folder has none yet
    ''' (the program keeps it in data\, so a reinstall keeps the user's reminders), names the folder
    ''' in progDirectory (without a trailing separator: the readers add "\...") and closes.
    ''' </summary>
    Private Sub cmdInstall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInstall.Click
        Dim folder As String = txtFolder.Text.TrimEnd("\"c, "/"c)
        Dim key As RegistryKey = Nothing
        Try
            Directory.CreateDirectory(folder)
            writeFile(folder, "DirectReminder.exe", My.Resources.DirectReminder)
            writeFile(folder, "licenseReader.exe", My.Resources.licenseReader)
            writeFile(folder, "runUninstall.exe", My.Resources.runUninstall)
            writeFile(folder, "uninstall.exe", My.Resources.Uninstall)
            writeFile(folder, "drupdate.exe", My.Resources.DRupdate)
            writeFile(folder, "Interop.SpeechLib.dll", My.Resources.Interop_SpeechLib)
            writeFile(folder, "Interop.TAPIEXLib.dll", My.Resources.Interop_TAPIEXLib)
            writeFile(folder, "AxInterop.TAPIEXLib.dll", My.Resources.AxInterop_TAPIEXLib)
            writeFile(folder, "Microsoft.Office.Interop.Access.dll", My.Resources.Microsoft_Office_Interop_Access)
            ' The program's resources load through System.Resources.Extensions, which needs the others.
            For Each name As String In New String() {"System.Resources.Extensions", "System.Memory", "System.Buffers", "System.Numerics.Vectors", "System.Runtime.CompilerServices.Unsafe"}
                writeFile(folder, name & ".dll", CType(My.Resources.ResourceManager.GetObject(name.Replace("."c, "_"c)), Byte()))
            Next
            If Not File.Exists(Path.Combine(folder, "DirectReminder.mad")) AndAlso Not File.Exists(Path.Combine(folder, "data", "DirectReminder.mad")) Then
                writeFile(folder, "DirectReminder.mad", My.Resources.Data)
            End If

            key = Registry.LocalMachine.CreateSubKey("SOFTWARE\Lorsalin\DirectReminder\Program")
            key.SetValue("progDirectory", folder)
            key.Close()
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Me.Text)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>Writes a resource as the file fileName in folder; a resource the installer does not carry (Nothing) is skipped.</summary>
    Private Sub writeFile(ByVal folder As String, ByVal fileName As String, ByVal content() As Byte)
        If content IsNot Nothing Then
            File.WriteAllBytes(Path.Combine(folder, fileName), content)
        End If
    End Sub

End Class
