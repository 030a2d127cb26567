Imports System.IO
Imports Microsoft.Win32
Imports Xunit

''' <summary>licenseReader's job: it writes EULA.txt and the help files of the registry's language.</summary>
Public Class LicenseReaderTests
    Public Sub New()
        TestEnv.Init()
    End Sub

    <Theory>
    <InlineData(0, "End User License Agreement", "DirectReminderHelp", "Purchase")>
    <InlineData(1, "Contrato de licencia", "DirectReminderHSpa", "purchaseSpa")>
    <InlineData(2, "End User License Agreement", "DirectReminderHelp", "Purchase")>
    Public Sub WritesFilesOfTheLanguage(language As Integer, eula As String, help As String, purchase As String)
        ' The program's own setting, which the other tests' starts read: put back afterwards
        ' (missing, it is English).
        Const settings As String = "SOFTWARE\LorsaLin\DirectReminder\Settings\Reminders"
        Dim before As Object = Registry.LocalMachine.CreateSubKey(settings).GetValue("language", 0)
        Registry.LocalMachine.CreateSubKey(settings).SetValue("language", language, RegistryValueKind.DWord)
        Dim dir As String = TestEnv.NewFolder()
        Dim oldDir As String = Directory.GetCurrentDirectory()
        Directory.SetCurrentDirectory(dir)
        Try
            Using form As New licenseReader.frmLReader()
                form.Show()
            End Using
        Finally
            Directory.SetCurrentDirectory(oldDir)
            ' Closed, so the file other programs read holds it too.
            Using key As RegistryKey = Registry.LocalMachine.CreateSubKey(settings)
                key.SetValue("language", before)
            End Using
        End Try

        Dim resources As New Resources.ResourceManager("licenseReader.Resources", GetType(licenseReader.frmLReader).Assembly)
        Assert.Contains(eula, File.ReadAllText(Path.Combine(dir, "EULA.txt")))
        Assert.Equal(DirectCast(resources.GetObject(help), Byte()), File.ReadAllBytes(Path.Combine(dir, "DirectReminderHelp.chm")))
        Assert.Equal(DirectCast(resources.GetObject(purchase), Byte()), File.ReadAllBytes(Path.Combine(dir, "Purchase.chm")))
    End Sub
End Class
