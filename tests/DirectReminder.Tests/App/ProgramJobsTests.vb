Imports System.IO
Imports System.Reflection
Imports DirectReminder
Imports Xunit

''' <summary>
''' Help and Purchase (job 21), the registration menu (23), the tray and the window's place (25)
''' and Exit (26), through the running main form. Exit's FormClosed ends the process with End, so
''' the tests never let the main form close: its close-to-tray branch cancels the close, and the
''' real exit's FormClosing runs on a second, never shown main form.
''' </summary>
Public Class ProgramJobsTests
    Public Sub New()
        TestEnv.Init()
    End Sub

    ''' <summary>
    ''' A second main form, started as at the program's next start (its window made but hidden, and
    ''' its Load run), handed to the action on the UI thread, then stopped and disposed.
    ''' </summary>
    Private Shared Function NextStart(Of TResult)(ByVal action As Func(Of frmDirectReminder, TResult)) As TResult
        Return Ui(Function()
                      Dim started As New frmDirectReminder()
                      Try
                          Dim window As IntPtr = started.Handle
                          GetType(Form).GetMethod("OnLoad", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(started, {EventArgs.Empty})
                          Return action(started)
                      Finally
                          For Each t As Timer In {started.Operations, started.VRTimer, started.tmrBackup, started.AnounceReminder, started.tmrRunRForm, started.tmrActivate}
                              t.Enabled = False
                          Next
                          started.Dispose()
                      End Try
                  End Function)
    End Function

    <Fact>
    Public Sub HelpAndPurchaseAreWrittenAndHandedToTheViewer()
        Dim f As frmDirectReminder = Main()
        Dim folder As String = ProgramFolder
        File.Copy(GetType(licenseReader.frmLReader).Assembly.Location, Path.Combine(folder, "licenseReader.exe"), True)
        For Each chm As String In Directory.GetFiles(folder, "*.chm")
            File.Delete(chm)
        Next
        ' The viewer Help.ShowHelp starts: a script that notes the file it is handed.
        Dim viewed As String = Path.Combine(TestEnv.NewFolder(), "viewed.txt")
        Dim viewer As String = Path.Combine(TestEnv.NewFolder(), "viewer.sh")
        File.WriteAllText(viewer, "#!/bin/sh" & vbLf & "echo ""$1"" >> '" & viewed & "'" & vbLf)
        Process.Start("chmod", "+x " & viewer).WaitForExit()
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)

        Ui(Sub() f.ContentToolStripMenuItem.PerformClick())
        Ui(Sub() f.PurchaseToolStripMenuItem.PerformClick())

        Assert.True(WaitUntil(Function() File.Exists(viewed) AndAlso File.ReadAllLines(viewed).Length = 2))
        Dim shown As String() = File.ReadAllLines(viewed)
        Assert.Equal({Path.Combine(folder, "DirectReminderHelp.chm"), Path.Combine(folder, "Purchase.chm")}, shown)
        Assert.All(shown, Sub(chm) Assert.True(New FileInfo(chm).Length > 0))
    End Sub

    <Fact>
    Public Sub RegistrationMenuRefusesKeysAndTheTrialGoesOn()
        Dim f As frmDirectReminder = Main()
        Post(Sub() f.RegistrationToolStripMenuItem.PerformClick())
        Dim dlg As Enclosures = WaitFor(Of Enclosures)()
        Ui(Sub()
               dlg.txtActivation.Text = "ABCDE-FGHIJ-KLMNO-PQRST-UVWXYZ"
               dlg.txtAuthentication.Text = "12345-67890-12345-67890-123456"
               dlg.cmdActivate.PerformClick()
           End Sub)

        ' Opened from the menu, a refusal is a message, not the dialog again as at the start.
        Assert.Equal(Ui(Function() f.oCurConf.programLanguage.curLanguage.authenticationFailed), CloseMessageBox())
        Ui(Sub() dlg.cmdTrial.PerformClick())
        Assert.True(WaitUntil(Function() Not dlg.Visible AndAlso f.Visible))
    End Sub

    <Fact>
    Public Sub TrayRestoresTheWindowAndTheNextStartOpensWhereItWasLeft()
        Dim f As frmDirectReminder = Main()
        Dim before As Rectangle = Ui(Function() f.Bounds)
        Try
            ' Minimised, the window hides behind the tray icon (SizeChanged); the test display has
            ' no window manager to minimise it, so the test hides it the same way.
            Ui(Sub()
                   f.Hide()
                   f.VRNotify.Visible = True
               End Sub)
            Ui(Sub() f.VoiceReminderToolStripMenuItem.PerformClick())
            Assert.True(Ui(Function() f.Visible AndAlso Not f.VRNotify.Visible AndAlso f.WindowState = FormWindowState.Normal))

            ' Moved and resized, the window opens there at the next start (its Load).
            Ui(Sub() f.Bounds = New Rectangle(140, 90, 860, 640))
            Dim opened As Rectangle = NextStart(Function(nextForm) nextForm.Bounds)
            ' The place is the saved one; the size Mono's font scaling may still change.
            Assert.Equal(New Point(140, 90), opened.Location)
        Finally
            Ui(Sub() f.Bounds = before)
        End Try
    End Sub

    <Fact>
    Public Sub ExitSavesWhereTheWindowWasMovedTo()
        Dim f As frmDirectReminder = Main()
        ' A main form started, moved but not resized, then Program > Exit; the close is kept from
        ' ending the process (FormClosed's End). The place saved is read at once, before the
        ' running main form can save its own.
        Dim places() As Point = NextStart(Function(exiting)
                                              exiting.Location = exiting.Location + New Size(30, 20)
                                              AddHandler exiting.FormClosing, Sub(s, e) e.Cancel = True
                                              exiting.ExitToolStripMenuItem.PerformClick()
                                              ' Top is kept as positionX, Left as positionY.
                                              Dim saved As New curConf()
                                              Return {exiting.Location, New Point(saved.positionY, saved.positionX)}
                                          End Function)
        Assert.Equal(places(0), places(1))
    End Sub

    <Fact>
    Public Sub ExitCompactsTheDataFileWhenSet()
        Dim f As frmDirectReminder = Main()
        Dim data As String = Ui(Function() f.oCurConf.getDatapath())
        Dim reminders As Integer = Ui(Function() f.ReminderTA.GetAllReminderRows().Count)
        File.SetLastWriteTime(data, New Date(2001, 1, 1))
        Ui(Sub() f.oCurConf.automaticDataCompact = True)
        Try
            ' Exit's FormClosing, on a main form that is not loaded (as Exit leaves it); its
            ' FormClosed, whose End would stop the test run, is not raised.
            Ui(Sub()
                   Dim exiting As New frmDirectReminder()
                   GetType(Form).GetMethod("OnFormClosing", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(exiting, {New FormClosingEventArgs(CloseReason.UserClosing, False)})
                   exiting.Dispose()
               End Sub)
        Finally
            Ui(Sub() f.oCurConf.automaticDataCompact = False)
        End Try

        Assert.True(File.GetLastWriteTime(data) > Now.AddMinutes(-5))
        Assert.Equal(reminders, Ui(Function() f.ReminderTA.GetAllReminderRows().Count))
    End Sub

    <Fact>
    Public Sub ClosingGoesToTheTrayWhenSet()
        Dim f As frmDirectReminder = Main()
        Dim cancelled As Boolean = False
        ' Runs after the program's own handler; it keeps the form open whatever that decided.
        Dim guard As FormClosingEventHandler = Sub(s, e)
                                                   cancelled = e.Cancel
                                                   e.Cancel = True
                                               End Sub
        Ui(Sub()
               f.oCurConf.closeToTaskBar = True
               AddHandler f.FormClosing, guard
           End Sub)
        Try
            Ui(Sub() f.Close())
        Finally
            Ui(Sub()
                   RemoveHandler f.FormClosing, guard
                   f.oCurConf.closeToTaskBar = False
               End Sub)
        End Try
        Assert.True(cancelled)
    End Sub
End Class
