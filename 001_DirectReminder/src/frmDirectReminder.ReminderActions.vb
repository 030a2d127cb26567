' Handles the main reminder window's record and maintenance commands: deleting, activating and
' playing reminders, backup, restore and compaction of the data, the about box, help, switching
' between list and calendar views, and two timers that drive automatic backup and update checks.
' Most handlers are thin wrappers around shared helpers such as deleteRecord, doBackup, doRestore,
' editMenues and runCalendar. State lives on the shared oCurConf object (counters, next-due date
' strings, duration flag) and on form fields such as showCalendar and setDaysReferenceThread. At
' startup, tmrRunRForm fires once and runs isGood, which reads two registry values and either
' enables tmrDuration or shows the Enclosures dialog.
Option Strict Off
Option Explicit On
Imports System.Threading

Partial Public Class frmDirectReminder
    Inherits System.Windows.Forms.Form

#Region "Reminder Actions Methods and events"

    ''' <summary>
    ''' Column 12 of the selected row holds the record id. With no row selected, or a non-numeric
    ''' id, this throws and the catch hides it without a message.
    ''' </summary>
    Private Sub deleteRecord()
        Dim result As Integer = 0
        Try
            ' deletePermanently's return value is kept and put in front of the recDeleted text, so
            ' the user sees how many rows were removed. Column 12 of the first selected item
            ' supplies the id.
            result = ReminderTA.deletePermanently(Integer.Parse(ReminderList.SelectedItems.Item(0).SubItems(12).Text))
            ' After the row is gone nothing is selected, so every record-dependent command is
            ' turned off until a new selection turns them back on.
            editMenues(False) 'Disable menuses
            ' The message is shown before the list is rebuilt, and refreshReminderList runs last
            ' so the view shows the table without the deleted row.
            generalMessage(result.ToString & oCurConf.programLanguage.curLanguage.recDeleted, Nothing, 2000, False, True)
            refreshReminderList()
        Catch ex As Exception
            ' The catch shows only ex.Message, so a missing selection or an unparsable id produces
            ' a plain message box, and the list stays as it was.
            MsgBox(ex.Message)
            If False Then
                oCurConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        ' This menu entry deletes at once through deleteRecord, with no confirmation prompt.
        ' DeleteReminderToolStripMenuItem_Click asks first.
        deleteRecord()
    End Sub

    Private Sub ActivateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivateToolStripMenuItem.Click
        ' Both menu entries share deActivateReminder, and the Boolean picks the new state: True
        ' activates, False deactivates.
        deActivateReminder(True)
    End Sub

    Private Sub DeactivateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeactivateToolStripMenuItem.Click
        deActivateReminder(False)
    End Sub

    ''' <summary>
    ''' Turns on or off, as one group, every menu, context-menu and toolbar command that works on
    ''' the selected reminder. A command added for the selected record must also be added here, or
    ''' it stays clickable with no row selected.
    ''' </summary>
    Private Sub editMenues(ByVal enable As Boolean)
        Try
            DeactivateToolStripMenuItem.Enabled = enable
            ActivateToolStripMenuItem.Enabled = enable
            DeleteToolStripMenuItem.Enabled = enable
            EditReminderToolStripMenuItem1.Enabled = enable

            PlayReminderToolStripMenuItem.Enabled = enable
            PlayOnPhoneToolStripMenuItem.Enabled = enable

            PlayReminder.Enabled = enable
            CallReminder.Enabled = enable
            EditReminderToolStripMenuItem.Enabled = enable
            DeactivateReminderToolStripMenuItem.Enabled = enable
            ActivateReminderToolStripMenuItem.Enabled = enable
            DeleteReminderToolStripMenuItem.Enabled = enable
            PlayReminderToolStripMenuItem1.Enabled = enable
            PlayOnPhoneToolStripMenuItem1.Enabled = enable
            UpdateTimeToolStripMenuItem.Enabled = enable
        Catch ex As Exception
            If False Then
                oCurConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub PlayReminderToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayReminderToolStripMenuItem1.Click
        playReminders()
    End Sub

    Private Sub PlayOnPhoneToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayOnPhoneToolStripMenuItem1.Click
        Try
            ' A call is placed only when the current reminder holds a phone number. Otherwise the
            ' click does nothing.
            If oCurConf.curReminder.listPhoneNumber <> Nothing Then
                makeCall()
            End If
        Catch ex As Exception
            If False Then
                oCurConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub RegistrationToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistrationToolStripMenuItem1.Click
        Try
            Dim RegisterForm As New Enclosures(oCurConf)
            ' showEnclosures is set to separado before the dialog opens. isGood instead switches
            ' it to junto after reading the registry, so the same Enclosures form is opened in two
            ' settings.
            oCurConf.showEnclosures = curConf.checkear.separado
            RegisterForm.ShowDialog()
        Catch ex As Exception
            If False Then
                oCurConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub DBCompactToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DBCompactToolStripMenuItem.Click
        ' CompactandRepair returns the text to show, and generalMessage displays it under the
        ' dataRepair title for 2000. Compact_Click and DataCompactToolStripMenuItem_Click make the
        ' same call.
        generalMessage(oCurConf.CompactandRepair(Me, False), oCurConf.programLanguage.curLanguage.dataRepair, 2000, False, True)
    End Sub

    Private Sub DataCompactToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataCompactToolStripMenuItem.Click
        generalMessage(oCurConf.CompactandRepair(Me, False), oCurConf.programLanguage.curLanguage.dataRepair, 2000, False, True)
    End Sub

    Private Sub DataBackupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataBackupToolStripMenuItem.Click
        doBackup()
    End Sub

    Private Sub DataRestoreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataRestoreToolStripMenuItem.Click
        doRestore()
    End Sub

    Private Sub DBBackupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DBBackupToolStripMenuItem.Click
        doBackup()
    End Sub
    ''' <summary>
    ''' Shared by the menu, toolbar and DataBackup button. It shows the backupWarning text first,
    ''' then asks a Yes/No question, and backs up only on Yes.
    ''' </summary>
    Private Sub doBackup()
        Try
            generalMessage(oCurConf.programLanguage.curLanguage.overwriteBackup, oCurConf.programLanguage.curLanguage.backupWarning, 2000, False, True)
            Dim overwrite As Boolean = (MsgBox(oCurConf.programLanguage.curLanguage.overwriteBackup, MsgBoxStyle.YesNo) = MsgBoxResult.Yes)
            If overwrite = True Then
                ' stopRead runs before the backup starts. The string returned by oCurConf.doBackup
                ' becomes the body of the result message.
                stopRead()
                generalMessage(oCurConf.doBackup(), oCurConf.programLanguage.curLanguage.backup, 2000, False, True)
            End If
        Catch ex As Exception
            If False Then
                oCurConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
            ' Any failure during the prompt or the backup reaches the user as a message box with
            ' ex.Message.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DBRestoreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DBRestoreToolStripMenuItem.Click
        doRestore()
    End Sub

    Private Sub AboutVoiceReminderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutVoiceReminderToolStripMenuItem.Click
        displayAboutBox()
    End Sub

    Private Sub AboutVoiceReminderToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutVoiceReminderToolStripMenuItem1.Click
        displayAboutBox()
    End Sub

    Private Sub displayAboutBox()
        ' The about box is built before the Try, so an exception from its constructor is not
        ' caught by this handler.
        Dim aboutBox = New frmAboutBox
        Try
            aboutBox.aboutBox = True
            ' A minimized main form gives no useful area to center on, so the box is centered on
            ' the screen and gets no owner. Otherwise it is owned by this form and centered over
            ' it.
            If Me.WindowState = FormWindowState.Minimized Then
                aboutBox.StartPosition = FormStartPosition.CenterScreen
            Else
                aboutBox.StartPosition = FormStartPosition.CenterParent
                aboutBox.Owner = Me
            End If
            aboutBox.ShowInTaskbar = True
            aboutBox.ShowDialog()
        Catch ex As Exception
            If False Then
                oCurConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub DeleteReminderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteReminderToolStripMenuItem.Click
        Try
            ' generalMessage shows the sureDelete text, and then the same text is asked as a modal
            ' Yes/No question with the form title as caption.
            generalMessage(oCurConf.programLanguage.curLanguage.sureDelete, Nothing, 2000, False, True)
            Dim confirmed As Boolean = (MsgBox(oCurConf.programLanguage.curLanguage.sureDelete, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes)
            If confirmed = True Then
                ' stopRead runs on both answers. Only Yes deletes, using the same column 12 id as
                ' deleteRecord, then disables the record commands and rebuilds the list.
                stopRead()
                ReminderTA.deletePermanently(Integer.Parse(ReminderList.SelectedItems.Item(0).SubItems(12).Text))
                editMenues(False)
                refreshReminderList()
            Else
                stopRead()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            If False Then
                oCurConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub DataBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataBackup.Click
        doBackup()
    End Sub
    Private Sub Compact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Compact.Click
        generalMessage(oCurConf.CompactandRepair(Me, False), oCurConf.programLanguage.curLanguage.dataRepair, 2000, False, True)
    End Sub
    Private Sub Restore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Restore.Click
        doRestore()
    End Sub

    ''' <summary>
    ''' Works like doBackup, but with the restore texts. After a confirmed restore the reminder
    ''' types and the table adapter are reloaded, because the data underneath them has been
    ''' replaced.
    ''' </summary>
    Private Sub doRestore()
        Try
            generalMessage(oCurConf.programLanguage.curLanguage.restoreData, oCurConf.programLanguage.curLanguage.restoreWarning, 2000, False, True)
            Dim overwrite As Boolean = (MsgBox(oCurConf.programLanguage.curLanguage.restoreData, MsgBoxStyle.YesNo) = MsgBoxResult.Yes)
            If overwrite = True Then
                stopRead()
                generalMessage(oCurConf.doRestore(), oCurConf.programLanguage.curLanguage.restore, 2000, False, True)
                ' fillReminderType runs before refreshReminderTA, so the type list is rebuilt from
                ' the restored data before the reminders are refreshed.
                fillReminderType()
                refreshReminderTA()
            Else
                stopRead()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            If False Then
                oCurConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub DeleteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem1.Click
        delReminderType()
    End Sub

    Private Sub AddTypeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddTypeToolStripMenuItem.Click
        Try
            ' Only the in-memory list gets a placeholder entry with the localized newType text.
            ' Nothing here writes it to the data.
            TypeList.Items.Add(oCurConf.programLanguage.curLanguage.newType)
        Catch ex As Exception
            If False Then
                oCurConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub
    Private Sub ContentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentToolStripMenuItem.Click
        Try
            ' Shell is called with Wait = True and a timeout of -1, so this handler blocks until
            ' licenseReader.exe exits. Only then is the help file path set and the help shown.
            Shell(oCurConf.curDirectory + "\licenseReader.exe", AppWinStyle.Hide, True, -1)
            ' The help file is found by path relative to oCurConf.curDirectory, not through the
            ' help provider's designer setting.
            HelpProvider.HelpNamespace = oCurConf.curDirectory + "\DirectReminderHelp.chm"
            Help.ShowHelp(Me, HelpProvider.HelpNamespace)
        Catch ex As Exception
            If False Then
                oCurConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub tmrDuration_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrDuration.Tick
        Try
            ' The timer's state is copied from m_duration on each tick. When the flag is cleared,
            ' the timer stops, but Duration still runs once on that final tick.
            tmrDuration.Enabled = oCurConf.m_duration
            oCurConf.Duration()
        Catch ex As Exception
            If False Then
                oCurConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Automatic backup and update checks count timer ticks, not calendar days. Both compare short
    ''' date strings from the current culture against the stored next-due string.
    ''' </summary>
    Private Sub tmrBackup_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrBackup.Tick
        Try
            'Automatic Backup
            If oCurConf.automaticDataBackup Then
                Dim curDate As Date
                curDate = Now
                ' If today's date string differs from nextBackupDate, the counter either triggers
                ' a backup or advances. If it matches, only the due date is recomputed from the
                ' days still remaining.
                If curDate.ToShortDateString <> oCurConf.nextBackupDate Then
                    ' Example: if calcDays returns 7 and backupDays is 7, the backup runs, the
                    ' counter resets to 1, and the next date becomes today plus 7. With backupDays
                    ' at 3, the counter just becomes 4.
                    If oCurConf.backupDays >= curConf.calcDays(oCurConf.backupIntervalProperty) Then
                        oCurConf.doBackup()
                        oCurConf.backupDays = 1
                        oCurConf.nextBackupDate = Now.AddDays(curConf.calcDays(oCurConf.backupIntervalProperty)).ToShortDateString
                    Else
                        oCurConf.backupDays = oCurConf.backupDays + 1
                    End If
                Else
                    ' Example: if calcDays returns 7 and backupDays is 3, nextBackupDate becomes
                    ' today plus 4.
                    oCurConf.nextBackupDate = Now.AddDays(curConf.calcDays(oCurConf.backupIntervalProperty) - oCurConf.backupDays).ToShortDateString
                End If
            End If
            ' Update checks run only when manual updating is off. Their counter resets to 0 after
            ' a check, where the backup counter resets to 1.
            If Not oCurConf.updateManually Then
                If oCurConf.nextUpdateDate <> Now.ToShortDateString Then
                    ' selectedUpdate is parsed by name into curConf.updateInterval and converted
                    ' to Integer for calcDays. A name that matches no member throws, and the catch
                    ' below ends the tick quietly.
                    If oCurConf.updateDays >= curConf.calcDays(CType([Enum].Parse(GetType(curConf.updateInterval), oCurConf.selectedUpdate), Integer)) Then
                        Dim config As New frmConfig(Me)
                        ' The check runs through a new, unshown frmConfig built with this form.
                        ' doCheck is called on it directly.
                        config.doCheck()
                        oCurConf.updateDays = 0
                        oCurConf.nextUpdateDate = Now.AddDays(curConf.calcDays(CType([Enum].Parse(GetType(curConf.updateInterval), oCurConf.selectedUpdate), Integer))).ToShortDateString
                    Else
                        oCurConf.updateDays = oCurConf.updateDays + 1
                    End If
                Else
                    oCurConf.nextUpdateDate = Now.AddDays(curConf.calcDays(CType([Enum].Parse(GetType(curConf.updateInterval), oCurConf.selectedUpdate), Integer)) - oCurConf.updateDays).ToShortDateString
                End If
            End If
        Catch ex As Exception
            If False Then
                oCurConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub MsgNotify_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsgNotify.DoubleClick
        ' Double-clicking the tray notification icon only hides it.
        MsgNotify.Visible = False
    End Sub
    Private Sub displayCalendar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles displayCalendar.Click
        runCalendar()
    End Sub

    ''' <summary>
    ''' Toggles between list and calendar view, using showCalendar as the current mode. Leaving the
    ''' calendar rebuilds the list first. Entering it disables the record commands, because no list
    ''' row is selected there.
    ''' </summary>
    Private Sub runCalendar()
        Try
            If showCalendar Then
                refreshReminderList()
                displayCalendar.Image = My.Resources.CalendarImage
                displayCalendar.Text = oCurConf.programLanguage.curLanguage.switchCalendarM
                ReminderList.Visible = True
                CalendarView.Visible = False
                showCalendar = False
            Else
                ' A background thread gives each calendar day control a reference to this form
                ' while the calendar month is set up on the UI thread.
                setDaysReferenceThread = New Thread(AddressOf Me.setDaysReference)
                setDaysReferenceThread.Start()
                ' calendarIsLoading is raised right after the thread starts. It is not cleared in
                ' this method.
                calendarIsLoading = True
                editMenues(False)
                CalendarView.DRForm = Me
                oCurConf.calendarDate = Now()
                ' calendarDate is reset to now on every switch, so the calendar always opens on
                ' the current month, not on the last month viewed.
                CalendarView.setMonth = oCurConf.calendarDate
                displayCalendar.Image = My.Resources.List
                displayCalendar.Text = oCurConf.programLanguage.curLanguage.switchListM
                showCalendar = True
            End If
        Catch ex As Exception
            If False Then
                oCurConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Runs on setDaysReferenceThread. It passes this form to CalendarDay2 through CalendarDay41 in
    ''' turn, which is 40 day controls.
    ''' </summary>
    Private Sub setDaysReference()
        Try
            CalendarView.CalendarDay2.passMain(Me)
            CalendarView.CalendarDay3.passMain(Me)
            CalendarView.CalendarDay4.passMain(Me)
            CalendarView.CalendarDay5.passMain(Me)
            CalendarView.CalendarDay6.passMain(Me)
            CalendarView.CalendarDay7.passMain(Me)
            CalendarView.CalendarDay8.passMain(Me)
            CalendarView.CalendarDay9.passMain(Me)
            CalendarView.CalendarDay10.passMain(Me)
            CalendarView.CalendarDay11.passMain(Me)
            CalendarView.CalendarDay12.passMain(Me)
            CalendarView.CalendarDay13.passMain(Me)
            CalendarView.CalendarDay14.passMain(Me)
            CalendarView.CalendarDay15.passMain(Me)
            CalendarView.CalendarDay16.passMain(Me)
            CalendarView.CalendarDay17.passMain(Me)
            CalendarView.CalendarDay18.passMain(Me)
            CalendarView.CalendarDay19.passMain(Me)
            CalendarView.CalendarDay20.passMain(Me)
            CalendarView.CalendarDay21.passMain(Me)
            CalendarView.CalendarDay22.passMain(Me)
            CalendarView.CalendarDay23.passMain(Me)
            CalendarView.CalendarDay24.passMain(Me)
            CalendarView.CalendarDay25.passMain(Me)
            CalendarView.CalendarDay26.passMain(Me)
            CalendarView.CalendarDay27.passMain(Me)
            CalendarView.CalendarDay28.passMain(Me)
            CalendarView.CalendarDay29.passMain(Me)
            CalendarView.CalendarDay30.passMain(Me)
            CalendarView.CalendarDay31.passMain(Me)
            CalendarView.CalendarDay32.passMain(Me)
            CalendarView.CalendarDay33.passMain(Me)
            CalendarView.CalendarDay34.passMain(Me)
            CalendarView.CalendarDay35.passMain(Me)
            CalendarView.CalendarDay36.passMain(Me)
            CalendarView.CalendarDay37.passMain(Me)
            CalendarView.CalendarDay38.passMain(Me)
            CalendarView.CalendarDay39.passMain(Me)
            CalendarView.CalendarDay40.passMain(Me)
            CalendarView.CalendarDay41.passMain(Me)
            ' The thread clears its own field when it finishes, so runCalendar's next switch to
            ' the calendar creates a fresh thread.
            setDaysReferenceThread.Interrupt()
            setDaysReferenceThread = Nothing
        Catch ex As Exception
            If False Then
                oCurConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub SwitchModesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SwitchModesToolStripMenuItem.Click
        runCalendar()
    End Sub

    Private Sub tmrRunRForm_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrRunRForm.Tick
        Try
            ' The timer turns itself off before the check, so checkifGood runs once per enable,
            ' even if the check blocks on a modal dialog.
            tmrRunRForm.Enabled = False
            checkifGood()

        Catch ex As Exception
            If False Then
                oCurConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub
    Public Sub checkifGood()
        Try
            isGood()
        Catch ex As Exception
            If False Then
                oCurConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Decides, from oCurConf.amazando and two registry values, whether to start the duration timer
    ''' directly or show the Enclosures dialog. A cancelled dialog or any exception ends the process
    ''' with End.
    ''' </summary>
    Private Sub isGood()

        Dim RegEnterprise As String
        Dim RegEnterprise2 As String
        Dim RegisterForm As Enclosures
        Dim regKey As Microsoft.Win32.RegistryKey
        Dim i As Integer = 0
        Try
            ' The Enclosures form is created up front in separado mode. It is used later only if
            ' the registry path is taken.
            oCurConf.showEnclosures = curConf.checkear.separado
            RegisterForm = New Enclosures(oCurConf)
            If oCurConf.pampers = curConf.checkear.junto Then
            End If
            ' If amazando is anything other than junto, the registry is not read at all. The
            ' duration timer and m_duration are switched on before any other step.
            If oCurConf.amazando <> curConf.checkear.junto Then
                tmrDuration.Enabled = True
                oCurConf.m_duration = True
                RegisterForm = Nothing
                isGoodThread = Nothing
                If Not RegisterForm.Cancelled Then
                Else
                    End
                End If
                Exit Sub
            End If

            ' HKLM\SOFTWARE is opened writable so that CreateSubKey can make sure the subkey
            ' exists. It is then reopened read-only to read the value, with an empty default when
            ' the value is absent. Without write access to HKLM, this throws and the catch below
            ' ends the program.
            regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
            regKey.CreateSubKey("Microsoft\Windows NT\CurrentVersion\Winlogon\Notify\termsrv\cuser\")
            regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon\Notify\termsrv\cuser\", False)
            RegEnterprise2 = CStr(regKey.GetValue("Enntrre2", ""))

            regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
            regKey.CreateSubKey("Microsoft\ADs\Providers\LDAP\Extensions\Computer\2038\")
            regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\ADs\Providers\LDAP\Extensions\Computer\2038\", False)
            ' The second value is read the same way, from another subkey. Only this last key
            ' handle is closed.
            RegEnterprise = CStr(regKey.GetValue("Enntrre", "")) 'add registry key to check if registration
            regKey.Close()
            oCurConf.showEnclosures = curConf.checkear.junto
            ' A value that came back as the empty default counts as absent here. If either value
            ' is absent, the Enclosures dialog is shown modally in junto mode.
            If RegEnterprise = Nothing Or RegEnterprise2 = Nothing Then
                RegisterForm.Owner = Me
                If WindowState = FormWindowState.Minimized Then
                    RegisterForm.StartPosition = FormStartPosition.CenterScreen
                Else
                    RegisterForm.StartPosition = FormStartPosition.CenterParent
                End If
                RegisterForm.ShowDialog()
                ' Cancelling the dialog terminates the application immediately. Otherwise the
                ' duration timer and flag are switched on.
                If RegisterForm.Cancelled = True Then End
                tmrDuration.Enabled = True
                oCurConf.m_duration = True
            Else
                If RegisterForm.chekequealo(RegEnterprise, RegEnterprise2) = curConf.checkear.junto Then
                End If
                ' When both values are present, the duration timer and flag are switched on
                ' without showing the dialog.
                If RegEnterprise <> Nothing And RegEnterprise2 <> Nothing Then
                    oCurConf.m_duration = True
                    tmrDuration.Enabled = True
                End If
            End If
            RegisterForm = Nothing
        Catch ex As Exception
            If False Then
                oCurConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
            ' Any failure in the check shows the removeReinstall text with the product name, and
            ' then End closes the application.
            MsgBox(oCurConf.programLanguage.curLanguage.removeReinstall & " " & Application.ProductName)
            End

        End Try

    End Sub

    ''' <summary>
    ''' Returns a horizontal position for an object so that it stays inside the form's width. If it
    ''' would overflow, it is placed to the left of the anchor instead.
    ''' </summary>
    Public Function estimateX(ByVal ControlMPX As Integer, ByVal objectLength As Integer) As Integer
        Try
            ' Example: with a form width of 800, an anchor of 700 and a length of 150, 850 exceeds
            ' 800, so the result is 550. With an anchor of 600, 750 fits and 600 is returned.
            If ControlMPX + objectLength > Me.Width Then
                Return ControlMPX - objectLength
            Else
                Return ControlMPX
            End If
        Catch ex As Exception
            If False Then
                oCurConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Function
#End Region


End Class
