' Stand-in for uninstall.exe, the program's uninstaller, which is not in the project and cannot be
' had here. The installer ships this build as uninstall.exe; runUninstall starts a copy of it from
' the Temp folder (UninstallDR.exe). It removes what the installer put into the program folder, named
' by progDirectory under HKLM\SOFTWARE\Lorsalin\DirectReminder\Program, and the files the program
' writes there, then deletes the HKLM\SOFTWARE\Lorsalin\DirectReminder key.
Imports System.IO
Imports Microsoft.Win32

Module Uninstall
    Private ReadOnly progFiles() As String = {"DirectReminder.exe", "licenseReader.exe", "runUninstall.exe", "drupdate.exe", _
        "Interop.SpeechLib.dll", "Interop.TAPIEXLib.dll", "AxInterop.TAPIEXLib.dll", "Microsoft.Office.Interop.Access.dll", _
        "System.Resources.Extensions.dll", "System.Memory.dll", "System.Buffers.dll", "System.Numerics.Vectors.dll", _
        "System.Runtime.CompilerServices.Unsafe.dll", "DirectReminder.mad", "drupdate.dru", "EULA.txt", "DirectReminderHelp.chm", "Purchase.chm"}

    Sub Main()
        Dim progDir As String = Nothing
        Dim key As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Lorsalin\DirectReminder\Program")
        If key IsNot Nothing Then
            progDir = CStr(key.GetValue("progDirectory", Nothing))
            key.Close()
        End If

        If progDir IsNot Nothing AndAlso Directory.Exists(progDir) Then
            For Each name As String In progFiles
                File.Delete(Path.Combine(progDir, name))
            Next
            If Directory.Exists(Path.Combine(progDir, "data")) Then Directory.Delete(Path.Combine(progDir, "data"), True)
            If Directory.GetFileSystemEntries(progDir).Length = 0 Then Directory.Delete(progDir)
        End If

        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Lorsalin\DirectReminder", False)
    End Sub
End Module
