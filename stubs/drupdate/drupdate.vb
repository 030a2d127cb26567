' Stand-in for drupdate.exe, Direct Reminder's updater, which is not in the project and cannot be
' had here. The update check (frmConfig.doCheck) downloads the update package as drupdate.dru into
' the program folder, runs drupdate.exe from there and ends. This stand-in installs nothing: it
' says which package it was handed (drupdate.dru beside it, and its size) and ends.
Imports System.IO

Module drupdate

    Sub Main()
        Dim package As String = Path.Combine(My.Application.Info.DirectoryPath, "drupdate.dru")
        If File.Exists(package) Then
            Console.WriteLine("drupdate: update package " & package & ", " & New FileInfo(package).Length & " bytes")
        Else
            Console.WriteLine("drupdate: no update package at " & package)
        End If
    End Sub

End Module
