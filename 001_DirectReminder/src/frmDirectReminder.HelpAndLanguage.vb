' Handles part of the main reminder form: the help, purchase and update menu items, changing a
' reminder's time, choosing a reminder type, bringing the window to the front for a while,
' relabelling the form for the current language, and saving edited reminder text. The handlers
' share state held in oCurConf (program directory, selected type, selected time, current reminder,
' language) and in form fields such as updatedSelection, showCalendar and editingReminder. Most
' handlers wrap their work in Try, and several end by calling refreshReminderTA so the list shows
' what was just written.
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Partial Public Class frmDirectReminder
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Opens the help file from the program directory; the namespace is stored on HelpProvider
    ''' first and then handed to Help.ShowHelp.
    ''' </summary>
    Private Sub ContentToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentToolStripMenuItem1.Click
        Try

            HelpProvider.HelpNamespace = oCurConf.curDirectory & "\DirectReminderHelp.chm"

            ' Shell with Wait set to True blocks the UI thread until licenseReader.exe exits, so
            ' the help viewer opens only after that process has finished; the window style keeps
            ' the process hidden.
            Shell(oCurConf.curDirectory & "\licenseReader.exe", AppWinStyle.Hide, True)

            Help.ShowHelp(Me, HelpProvider.HelpNamespace)
        Catch Ex As Exception
            If False Then
                curConf.mDebug.WriteTest(Ex.ToString, Application.ProductName, True)
                MsgBox(Ex.ToString)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Changes the time of the first selected row: column 3 holds its current time, frmTimes lets
    ''' the user pick a new one, and column 12 holds the integer key passed to changeTime; with no
    ''' row selected, SelectedItems(0) throws and the Catch takes over.
    ''' </summary>
    Private Sub UpdateTimeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UpdateTimeToolStripMenuItem.Click
        Try

            ' Date.Parse reads the cell text with the current culture, so the list must show times
            ' in a form that culture can parse back.
            Dim hTime As New curConf.laHora With {.unaHora = Date.Parse(ReminderList.SelectedItems(0).SubItems(3).Text)}
            Dim fTimes As New frmTimes(oCurConf, hTime)
            ' The dialog opens at the mouse; estimateX gets the mouse X and the dialog width to
            ' choose the left edge.
            fTimes.Top = MousePosition.Y
            fTimes.Left = estimateX(MousePosition.X, fTimes.Width)
            fTimes.ShowDialog()

            ' The new time is read from oCurConf.selectedTime after the modal dialog closes;
            ' frmTimes was given the same oCurConf object, so whatever that field holds at this
            ' point is what gets stored.
            ReminderTA.changeTime(oCurConf.selectedTime, Integer.Parse(ReminderList.SelectedItems(0).SubItems(12).Text))
            refreshReminderTA()
            fTimes = Nothing
        Catch Ex As Exception
            If False Then
                curConf.mDebug.WriteTest(Ex.ToString, Application.ProductName, True)
                MsgBox(Ex.ToString)
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Records the clicked type as the current reminder type and redraws whichever view is active:
    ''' the table and calendar days when showCalendar is set, otherwise the reminder list.
    ''' </summary>
    Private Sub TypeList_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles TypeList.MouseClick
        Try

            oCurConf.curSelectedReminderType = TypeList.SelectedItems(0).Text
            ' When updatedSelection is set, the refresh is skipped once, because the view has
            ' already been refreshed for this selection.
            If Not updatedSelection Then
                If showCalendar Then
                    refreshTable()
                    CalendarView.refreshDays()
                Else
                    refreshReminderList()
                End If
            End If
            ' Clearing the flag on every click means it suppresses at most one refresh.
            updatedSelection = False
            ' A type is now selected, so deleting a type becomes available.
            DeleteToolStripMenuItem1.Enabled = True
        Catch Ex As Exception
            If False Then
                curConf.mDebug.WriteTest(Ex.ToString, Application.ProductName, True)
                MsgBox(Ex.ToString)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Keeps the form on top for a fixed number of ticks and then lets it go back to normal
    ''' stacking.
    ''' </summary>
    Private Sub tmrActivate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrActivate.Tick
        Try
            ' Static keeps the count across ticks; for example, ticks 1 to 30 each set TopMost and
            ' activate, and the 31st tick disables the timer, clears TopMost and resets the count
            ' to 0, so a later re-enable starts a full run again.
            Static incTimes As Integer = 0
            If incTimes < 30 Then
                Me.TopMost = True
                Me.Activate()
                incTimes = incTimes + 1
            Else
                tmrActivate.Enabled = False
                Me.TopMost = False
                ' Activating once more after TopMost is cleared keeps the form in front without
                ' pinning it above other windows.
                Me.Activate()
                incTimes = 0
            End If
        Catch ex As Exception
            If False Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Runs licenseReader.exe hidden and waits for it, then opens Purchase.chm from the program
    ''' directory.
    ''' </summary>
    Private Sub PurchaseDirectReminderToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PurchaseDirectReminderToolStripMenuItem.Click
        Try

            Shell(oCurConf.curDirectory & "\licenseReader.exe", AppWinStyle.Hide, True)
            HelpProvider.HelpNamespace = oCurConf.curDirectory & "\Purchase.chm"
            Help.ShowHelp(Me, HelpProvider.HelpNamespace)
        Catch Ex As Exception
            If False Then
                curConf.mDebug.WriteTest(Ex.ToString, Application.ProductName, True)
                MsgBox(Ex.ToString)
            End If
        End Try
    End Sub

    Private Sub PurchaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseToolStripMenuItem.Click
        Try

            Shell(oCurConf.curDirectory & "\licenseReader.exe", AppWinStyle.Hide, True)
            ' These are the same steps as the other purchase item, with the name licenseReader
            ' writes (the viewer is handed the path as it is, case and all).
            HelpProvider.HelpNamespace = oCurConf.curDirectory & "\Purchase.chm"
            Help.ShowHelp(Me, HelpProvider.HelpNamespace)
        Catch Ex As Exception
            If False Then
                curConf.mDebug.WriteTest(Ex.ToString, Application.ProductName, True)
                MsgBox(Ex.ToString)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Both update menu items run the same check in setOptions.
    ''' </summary>
    Private Sub UpdateToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateToolStripMenuItem1.Click
        ' There is no Try here, so an exception from doCheck reaches the application's own
        ' handler.
        setOptions.doCheck()

    End Sub

    ''' <summary>
    ''' Same check as the other update item, also without a Try of its own.
    ''' </summary>
    Private Sub UpdateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateToolStripMenuItem.Click
        setOptions.doCheck()

    End Sub

    ''' <summary>
    ''' Relabels the form's menus, buttons, list columns and calendar from
    ''' oCurConf.programLanguage.curLanguage; it is meant to be called again whenever the language
    ''' changes.
    ''' </summary>
    Public Sub changeLanguage()
        Try
            ' The calendar month and the type list are only refilled once the program has loaded,
            ' because at startup the data behind them may not be ready yet.
            If programLoaded Then
                CalendarView.setMonth = oCurConf.calendarDate
                fillReminderType()
            End If

            StatusBar.Text = oCurConf.programLanguage.curLanguage.statusText
            AboutVoiceReminderToolStripMenuItem1.Text = oCurConf.programLanguage.curLanguage.mnuAbout
            ' This item is set again further down to mnuHelp; the later assignment is the one that
            ' stays.
            ContentToolStripMenuItem1.Text = oCurConf.programLanguage.curLanguage.helpFile
            RegistrationToolStripMenuItem1.Text = oCurConf.programLanguage.curLanguage.mnuActivation
            UpdateToolStripMenuItem1.Text = oCurConf.programLanguage.curLanguage.mnuUpdate
            PurchaseToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuPurchase
            DataRestoreToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuDBRestore
            DataBackupToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuDBBackups
            DataCompactToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuDBCleanup
            DefaultOptionsToolStripNotifyMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuDefaultOptions
            ExitToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuExit
            OptionsToolStripMenuItem1.Text = oCurConf.programLanguage.curLanguage.mnuOptions


            AddNewReminderToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuAddReminder
            ' This menu title always shows the application's product name, whatever language is
            ' chosen.
            VoiceReminderToolStripMenuItem.Text = Application.ProductName
            AddReminderToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuAddReminder
            EditReminderToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuEditReminder
            UpdateTimeToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuUpdateTime
            ActivateReminderToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuActivate
            DeactivateReminderToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuDeactivate
            DeleteReminderToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuDelete
            PlayReminderToolStripMenuItem1.Text = oCurConf.programLanguage.curLanguage.mnuPlayReminder
            PlayOnPhoneToolStripMenuItem1.Text = oCurConf.programLanguage.curLanguage.mnuPlayonPhone
            ProgramToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuProgram
            OptionsToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuOptions
            DefaultOptionsToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuDefaultOptions
            DBBackupToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuDBBackups
            DBCompactToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuDBCleanup
            DBRestoreToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuDBRestore
            ExitToolStripMenuItem1.Text = oCurConf.programLanguage.curLanguage.mnuExit
            EditToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuEdit
            AddNewReminderToolStripMenuItem1.Text = oCurConf.programLanguage.curLanguage.mnuAddReminder
            EditReminderToolStripMenuItem1.Text = oCurConf.programLanguage.curLanguage.mnuEditReminder
            DeleteToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuDelete
            ActivateToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuActivate
            DeactivateToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuDeactivate
            RemindersToolStripMenuItem1.Text = oCurConf.programLanguage.curLanguage.mnuReminder
            PlayReminderToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuPlayReminder
            StopReminderToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuStopReminder
            PlayOnPhoneToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuPlayonPhone
            HangUpToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuHangUp
            ReviewRemindersToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuReminderHistory
            HelpToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuHelp
            ContentToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuProgramHelp
            RegistrationToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuActivation
            AboutVoiceReminderToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuAbout
            PurchaseDirectReminderToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuPurchase
            UpdateToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuUpdate
            VRType.Text = oCurConf.programLanguage.curLanguage.reminderType
            DeleteToolStripMenuItem1.Text = oCurConf.programLanguage.curLanguage.mnuDelete

            ' List column headers, in the order the reminder list uses them.
            ListItems.Text = oCurConf.programLanguage.curLanguage.listItem
            ListDate.Text = oCurConf.programLanguage.curLanguage.listDate
            ListTime.Text = oCurConf.programLanguage.curLanguage.listTime
            ListTries.Text = oCurConf.programLanguage.curLanguage.listTries
            ListTryInterval.Text = oCurConf.programLanguage.curLanguage.listNexTry
            ListOnCell.Text = oCurConf.programLanguage.curLanguage.listOnCell
            ListVoiceSMS.Text = oCurConf.programLanguage.curLanguage.listVoiceSMS
            ListCellNumber.Text = oCurConf.programLanguage.curLanguage.listCellNumber
            ListDateCreated.Text = oCurConf.programLanguage.curLanguage.listDateCreated
            ListTimeCreated.Text = oCurConf.programLanguage.curLanguage.listTimeCreated
            ListisActive.Text = oCurConf.programLanguage.curLanguage.listisActive
            ListReference.Text = oCurConf.programLanguage.curLanguage.listReference


            ' Buttons and the reminder group box.
            reminderBox.Text = oCurConf.programLanguage.curLanguage.reminder
            PlayReminder.Text = oCurConf.programLanguage.curLanguage.playReminder
            StopReminder.Text = oCurConf.programLanguage.curLanguage.stopReminder
            CallReminder.Text = oCurConf.programLanguage.curLanguage.callReminder
            hangUp.Text = oCurConf.programLanguage.curLanguage.hangUp
            NewReminder.Text = oCurConf.programLanguage.curLanguage.newReminder
            Options.Text = oCurConf.programLanguage.curLanguage.reminderSettings
            DefaultOptions.Text = oCurConf.programLanguage.curLanguage.resettoOriginalSettings
            DataBackup.Text = oCurConf.programLanguage.curLanguage.dataBackup
            Compact.Text = oCurConf.programLanguage.curLanguage.dataCompress
            Restore.Text = oCurConf.programLanguage.curLanguage.restorebackup
            displayCalendar.Text = oCurConf.programLanguage.curLanguage.switchModes
            ' Several items here were already set above; repeating them leaves the same values
            ' except for ContentToolStripMenuItem1, which changes from helpFile to mnuHelp.
            AboutVoiceReminderToolStripMenuItem1.Text = oCurConf.programLanguage.curLanguage.mnuAbout
            ContentToolStripMenuItem1.Text = oCurConf.programLanguage.curLanguage.mnuHelp
            RegistrationToolStripMenuItem1.Text = oCurConf.programLanguage.curLanguage.mnuActivation
            UpdateToolStripMenuItem1.Text = oCurConf.programLanguage.curLanguage.mnuUpdate
            PurchaseToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuPurchase
            DataRestoreToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuDBRestore
            lblSelectedType.Text = oCurConf.programLanguage.curLanguage.selectType
            lblSelectedType.ToolTipText = oCurConf.programLanguage.curLanguage.selectType

            ' The calendar gets the whole language object and relabels its own controls.
            CalendarView.changeLanguage(oCurConf.programLanguage.curLanguage)
            SwitchModesToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuSwitchModes
            OptionsToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuOptions
            AddTypeToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuAddType
            DBReloadToolStripMenuItem.Text = oCurConf.programLanguage.curLanguage.mnuDBReload
        Catch ex As Exception
            If False Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Reloads the reminder data on request; with no Try, any exception reaches the application's
    ''' handler.
    ''' </summary>
    Private Sub DBReloadToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DBReloadToolStripMenuItem.Click
        refreshReminderTA()
    End Sub

    ''' <summary>
    ''' Pressing Enter writes the box text to the reminder whose ID is in oCurConf.curReminder and
    ''' reloads the data; other keys only edit the text.
    ''' </summary>
    Private Sub txtReminder_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtReminder.KeyDown
        Try

            If e.KeyCode = Keys.Enter Then
                ReminderTA.reminderUpdate(txtReminder.Text, oCurConf.curReminder.reminderID)
                refreshReminderTA()
            End If

        Catch ex As Exception
            ' The text was not saved: the user is told so.
            MsgBox(ex.Message)
            If False Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try

    End Sub


    ''' <summary>
    ''' Shows the editing hint for 2000 milliseconds near the mouse and then clears
    ''' oCurConf.tipLoaded.
    ''' </summary>
    Private Sub txtReminder_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles txtReminder.MouseHover
        Try

            reminderTip.Show(oCurConf.programLanguage.curLanguage.toEditReminder, Me, MousePosition, 2000)
            oCurConf.tipLoaded = False

        Catch ex As Exception
            If False Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Any change to the text sets editingReminder, including changes made from code as well as
    ''' typing.
    ''' </summary>
    Private Sub txtReminder_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtReminder.TextChanged
        editingReminder = True
    End Sub
End Class
