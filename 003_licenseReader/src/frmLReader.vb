Imports Microsoft.Win32
Imports System.IO

Public Class frmLReader

    Private Enum Language
        English = 0
        Español = 1
        French = 2
        German = 3
    End Enum

    Private curLanguage As Language = Language.English

#Region " Properties "

    Public Shared ReadOnly Property getCorpAppName() As String
        Get
            Return "LorsaLin\DirectReminder"
        End Get
    End Property

#End Region

    Private Sub frmLReader_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Hide()

        Dim key As RegistryKey = Nothing

        Try
            key = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
            ' Creating the key first lets the read-only open below find it; this needs write
            ' access to HKLM.
            key.CreateSubKey(getCorpAppName & "\Settings\Reminders").Close()
            key.Close()

            key = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Settings\Reminders", False)
            ' With no "language" value, English is kept; a stored number is cast straight to
            ' Language. French and German have no texts of their own: they get the English ones.
            curLanguage = CType(key.GetValue("language", curLanguage), Language)
            key.Close()

            Select Case curLanguage
                Case Language.English, Language.French, Language.German
                    ' Files go to the current directory and replace existing copies.
                    System.IO.File.WriteAllText(Directory.GetCurrentDirectory & "\EULA.txt", My.Resources.EULA)
                    System.IO.File.WriteAllBytes(Directory.GetCurrentDirectory & "\DirectReminderHelp.chm", My.Resources.DirectReminderHelp)
                    System.IO.File.WriteAllBytes(Directory.GetCurrentDirectory & "\Purchase.chm", My.Resources.Purchase)

                Case Language.Español
                    System.IO.File.WriteAllText(Directory.GetCurrentDirectory & "\EULA.txt", My.Resources.EULASpa)
                    System.IO.File.WriteAllBytes(Directory.GetCurrentDirectory & "\DirectReminderHelp.chm", My.Resources.DirectReminderHSpa)
                    System.IO.File.WriteAllBytes(Directory.GetCurrentDirectory & "\Purchase.chm", My.Resources.purchaseSpa)

            End Select

            ' Closing the main form ends the application.
            Me.Close()
        Catch ex As Exception
            ' On a failure (no rights to HKLM, a file that cannot be written) the program still
            ' ends.
            Me.Close()
        End Try
    End Sub
End Class
