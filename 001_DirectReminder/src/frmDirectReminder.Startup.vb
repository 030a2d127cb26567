' Runs the main reminder form's startup, window-geometry tracking, reminder-type editing and call
' and read actions. The constructor creates the settings, options dialog, reminder adapter and
' speech voice; Load then applies the language, points the data adapters at the configured
' connection, starts telephony, device lines, timers and the default voice, and finally restores
' saved window geometry. winPos, winSize and wState keep position, size and the maximized flag in
' oCurConf, but save or restore them only once programLoaded is set; Move and SizeChanged drive
' them, and restoreState holds a snapshot that exit writes back. Reminder types live in one table
' per language (ReminderType for English, TipoDeMensaje for Spanish), and fillReminderType
' rebuilds TypeList after each change. Calls are dialed on a worker thread with the device chosen
' in ComboDevice, and typed text is read through prepareReminder and startReadThread.
Imports System.Threading

Partial Public Class frmDirectReminder
    Inherits System.Windows.Forms.Form

    ''''''''''''''''''''''''''''''''''''''''''' delete  '''''''''''''''''''''''''''''''''''''''''''
    Private Sub delReminderType()
        ' rCount holds the row count the delete returns; it stays 0 when the current language
        ' matches neither case, so the message then reports 0 records.
        Dim rCount As Integer = 0
        Try
            ' SelectedItems(0) throws when nothing is selected, which lands in the catch and shows
            ' the error text; the catch-all "any type" entry is refused with a message instead of
            ' being deleted.
            If TypeList.SelectedItems(0).Text = oCurConf.programLanguage.curLanguage.anyType Then
                generalMessage(oCurConf.programLanguage.curLanguage.fieldAnyType, , 2000, False, True)
                Exit Sub
            End If
            ' Each language keeps its own type table, so the delete goes to the adapter for the
            ' current language and matches the type by its displayed text.
            Select Case oCurConf.curLanguage
                Case language.Language.English
                    rCount = Me.ReminderTypeTableAdapter.deleteReminderType(TypeList.SelectedItems(0).Text)
                Case language.Language.Español
                    rCount = Me.TipoDeMensajeTableAdapter.deleteTipoDeMensaje(TypeList.SelectedItems(0).Text)
            End Select
            generalMessage(rCount.ToString & oCurConf.programLanguage.curLanguage.deleteRecords, , 2000, False, True)
            ' The list is rebuilt from the database so the removed type disappears from TypeList.
            fillReminderType()
        Catch bdE As Exception
            MsgBox(bdE.Message)
            If False Then
                curConf.mDebug.WriteTest(bdE.ToString, Application.ProductName, True)
                MsgBox(bdE.ToString)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Fill comboboxes with reminder types
    ''' </summary>
    Public Sub fillReminderType()
        ' tCount walks the combo box items by index.
        Dim tCount As Integer = 0
        Try
            ' Cleared first so the refill does not add duplicates.
            TypeList.Items.Clear()
            Select Case oCurConf.curLanguage
                Case language.Language.English
                    ' The values are read by selecting each index of cbxReminderType in turn and
                    ' taking its SelectedValue, so that combo box's selection ends on its last
                    ' item.
                    Me.ReminderTypeTableAdapter.Fill(Me.ReminderDS.ReminderType)
                    While tCount < cbxReminderType.Items.Count
                        cbxReminderType.SelectedIndex = tCount
                        ' VB compares a string with Nothing as if it were an empty string, so
                        ' values that print as empty are skipped; a null SelectedValue throws here
                        ' and ends the fill silently in the catch.
                        If cbxReminderType.SelectedValue.ToString <> Nothing Then TypeList.Items.Add(cbxReminderType.SelectedValue)
                        tCount += 1
                    End While
                Case language.Language.Español
                    ' Same walk as the English case, over the Spanish table and its combo box.
                    Me.TipoDeMensajeTableAdapter.Fill(Me.ReminderDS.TipoDeMensaje)
                    While tCount < cbxTipoDeMensaje.Items.Count
                        cbxTipoDeMensaje.SelectedIndex = tCount
                        If cbxTipoDeMensaje.SelectedValue.ToString <> Nothing Then TypeList.Items.Add(cbxTipoDeMensaje.SelectedValue)
                        tCount += 1
                    End While
            End Select
        Catch mBMe As Exception
            If False Then
                curConf.mDebug.WriteTest(mBMe.ToString, Application.ProductName, True)
                MsgBox(mBMe.ToString)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Returns False on any failure after showing the error text, so Load can add the
    ''' data-connection message and carry on.
    ''' </summary>
    Private Function initializeCons() As Boolean
        Try
            'reminder type adapter
            Me.ReminderTypeTableAdapter.Connection.ConnectionString = oCurConf.GetConnection
            Me.ReminderTypeTableAdapter.Fill(Me.ReminderDS.ReminderType)
            'reminder adapter
            Me.ReminderTableAdapter.Connection.ConnectionString = oCurConf.GetConnection
            Me.ReminderTableAdapter.Fill(Me.ReminderDS.Reminder)
            'type adapter
            Me.TipoDeMensajeTableAdapter.Connection.ConnectionString = oCurConf.GetConnection
            Me.TipoDeMensajeTableAdapter.Fill(Me.ReminderDS.TipoDeMensaje)

            ' The reminder refresh and the type list run only after all three tables are loaded.
            refreshReminderTA()
            fillReminderType()
            Return True
        Catch sqlE As Exception
            MsgBox(sqlE.Message)
            If False Then
                curConf.mDebug.WriteTest(sqlE.ToString, Application.ProductName, True)
                MsgBox(sqlE.ToString)
            End If
            Return False
        End Try
    End Function
    Private Sub DirectReminder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The language's texts are set here and the view once Load is done, both on the UI
            ' thread, not on workers that would change the controls Load is filling: Mono also
            ' ties a control's window to the thread that first shows it, and a worker's is never
            ' drawn.
            Control.CheckForIllegalCrossThreadCalls = False
            ' The date label starts on today's date in long format.
            lblSelectedDate.Text = Now.ToLongDateString
            BeginInvoke(New MethodInvoker(AddressOf interfaceView))
            changeLanguage()

            ' A failed connection does not stop Load; telephony, timers and geometry still run.
            If initializeCons() = False Then
                MsgBox(oCurConf.programLanguage.curLanguage.dataConnection)
            End If
            ' Without telephony the rest of the program still starts.
            Try
                mTAPIEx.initialize()
            Catch tE As Exception
                MsgBox(tE.Message)
            End Try
            ' Device lines are listed only after telephony is initialized, and setVoices then
            ' selects the first one.
            initializeLines(Me.ComboDevice)
            initializeTimers()
            setVoices()
            ' The form's auto-scaling resized the container after SizeChanged had sized it from
            ' the scaled form, scaling it twice: its layout is applied again once, saving nothing.
            wState()
            ' From here winPos and winSize act: winPos applies the saved position while
            ' isLoadingPos is set, then winSize(True) applies the saved size, or records the
            ' current one when none is saved.
            programLoaded = True
            winPos()
            winSize(True)
            startWin()
            ' Runs last, once the device combo has been filled and given its first selection.
            selectDevice(Me.ComboDevice)
        Catch dre As Exception
            If False Then
                curConf.mDebug.WriteTest(dre.ToString, Application.ProductName, True)
                MsgBox(dre.ToString)
            End If
        End Try
    End Sub
    Private Sub lastLoads()
        Try
            ' Both calls set the process working directory to the configured program folder.
            Environment.CurrentDirectory = oCurConf.curDirectory
            System.IO.Directory.SetCurrentDirectory(oCurConf.curDirectory)
            ' checkAccess runs off the UI thread and changes menu items from there, which Load
            ' allowed by turning cross-thread checks off.
            checkAccessThread = New Thread(AddressOf checkAccess)
            checkAccessThread.Start()
            ' The reminder-type area is kept 5 pixels narrower than the panel that holds it.
            setVRTypeWidth(SubContainer.Panel1.Width - 5)
            Me.Text = Application.ProductName & " Voice Edition"
            ' The pop-up month calendar gets a reference to this form.
            oCurConf.popUpMonth.MonthDays1.setDRForm(Me)
            Me.RegistrationToolStripMenuItem1.Enabled = oCurConf.registrationMenu
            Me.RegistrationToolStripMenuItem.Enabled = oCurConf.registrationMenu
        Catch aE As Exception
        End Try
    End Sub
    'setting views
    Private Sub interfaceView()
        Try
            ' Both views fill the same space and only one is made visible: the calendar when
            ' calendar mode is on, otherwise the reminder list.
            ReminderList.Dock = DockStyle.Fill
            CalendarView.Dock = DockStyle.Fill
            If oCurConf.enableCalendarMode = True Then
                CalendarView.Visible = True
                runCalendar()
            Else
                Me.ReminderList.Visible = True
            End If
        Catch iVe As Exception
            If False Then
                curConf.mDebug.WriteTest(iVe.ToString, Application.ProductName, True)
                MsgBox(iVe.ToString)
            End If
        End Try
    End Sub
    Private Sub initializeTimers()
        Try
            ' Enabling each of the six timers starts them; this runs during Load after the data
            ' and devices are set up.
            Operations.Enabled = True
            VRTimer.Enabled = True
            tmrBackup.Enabled = True
            AnounceReminder.Enabled = True
            tmrRunRForm.Enabled = True
            tmrActivate.Enabled = True
        Catch iTe As Exception
            If False Then
                curConf.mDebug.WriteTest(iTe.ToString, Application.ProductName, True)
                MsgBox(iTe.ToString)
            End If
        End Try
    End Sub
    Private Sub checkAccess()

        Try
            ' Without Access installed the three compact controls are disabled; otherwise they are
            ' left as they are.
            If oCurConf.isAccessInstalled = False Then
                Compact.Enabled = False
                DBCompactToolStripMenuItem.Enabled = False
                DataCompactToolStripMenuItem.Enabled = False
            End If
        Catch aE As Exception
            If False Then
                curConf.mDebug.WriteTest(aE.ToString, Application.ProductName, True)
                MsgBox(aE.ToString)
            End If
        End Try

    End Sub
    Private Sub setVoices()
        Try
            ' The first listed device is selected when there is any.
            If Me.ComboDevice.Items.Count > 0 Then Me.ComboDevice.SelectedItem = ComboDevice.Items(0)
            ' Only when no engine is saved, the first voice's description becomes the default and
            ' Exit For stops after it; with no voices the setting stays empty.
            If oCurConf.choosenEngine = Nothing Then
                For Each aVoice As SpeechLib.SpObjectToken In oVoice.GetVoices
                    oCurConf.choosenEngine = aVoice.GetDescription
                    Exit For
                Next
            End If
        Catch sE As Exception
            If False Then
                curConf.mDebug.WriteTest(sE.ToString, Application.ProductName, True)
                MsgBox(sE.ToString)
            End If
        End Try
    End Sub
    Private Sub winPos()
        Try
            ' Does nothing before Load sets programLoaded.
            If programLoaded = True Then
                ' isLoadingPos makes the first call apply the saved position and clear the flag;
                ' later calls save Top into positionX and Left into positionY, the same pairing
                ' used when loading, and only in the normal state so minimized or maximized
                ' coordinates are never stored.
                If isLoadingPos = True Then
                    Me.Top = oCurConf.positionX
                    Me.Left = oCurConf.positionY
                    isLoadingPos = False
                Else
                    If Me.WindowState = FormWindowState.Normal Then
                        oCurConf.positionX = Me.Top
                        oCurConf.positionY = Me.Left
                    End If
                End If
            End If
        Catch wpE As Exception
            If False Then
                curConf.mDebug.WriteTest(wpE.ToString, Application.ProductName, True)
                MsgBox(wpE.ToString)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' loading is True from Load, which applies the saved size; False only records the current one.
    ''' </summary>
    Private Sub winSize(ByVal loading As Boolean)
        Try
            If programLoaded = True Then
                If oCurConf.maximized = False Then
                    If loading = True Then
                        ' A width of 0 means no size is saved yet, so the current normal size is
                        ' recorded instead; for example a first run with nwSize 0×0 and an 800×600
                        ' form stores 800×600.
                        If oCurConf.nwSize.Width = 0 Then
                            If Me.WindowState = FormWindowState.Normal Then oCurConf.nwSize = Me.Size
                        Else
                            Me.Size = oCurConf.nwSize
                        End If
                    Else
                        If Me.WindowState = FormWindowState.Normal Then
                            oCurConf.nwSize = Me.Size
                        End If
                    End If
                Else
                    ' A saved maximized flag maximizes the window on either call.
                    Me.WindowState = FormWindowState.Maximized
                End If
            End If
        Catch wpE As Exception
            If False Then
                curConf.mDebug.WriteTest(wpE.ToString, Application.ProductName, True)
                MsgBox(wpE.ToString)
            End If
        End Try
    End Sub

    Private Sub wState()
        Try
            If programLoaded = True Then
                ' Entering maximized only sets the flag, so nwSize keeps the last normal size.
                If Me.WindowState = FormWindowState.Maximized Then
                    oCurConf.maximized = True
                Else
                    ' Leaving maximized for the normal state restores the saved normal size and
                    ' clears the flag, so the maximized bounds never reach nwSize; minimizing keeps
                    ' the flag for the restore.
                    If oCurConf.maximized = True And Me.WindowState = FormWindowState.Normal Then
                        Me.Size = oCurConf.nwSize
                        oCurConf.maximized = False
                    Else
                        ' A normal-state resize records the new size.
                        If Me.WindowState = FormWindowState.Normal Then
                            oCurConf.nwSize = Me.Size
                        End If
                    End If
                End If
            End If
            ' The layout runs whether or not programLoaded is set; for a 1000×700 form the status
            ' bar becomes 865 wide and the main container 993×592.
            StatusBar.Width = Me.Width - 135
            MainContainer.Width = Me.Width - 7
            MainContainer.Height = Me.Height - 108

        Catch wpE As Exception
            If False Then
                curConf.mDebug.WriteTest(wpE.ToString, Application.ProductName, True)
                MsgBox(wpE.ToString)
            End If
        End Try
    End Sub

    Private Sub StopReminder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopReminder.Click
        Try
            stopRead()
        Catch vE As Exception
            If False Then
                curConf.mDebug.WriteTest(vE.ToString, Application.ProductName, True)
                MsgBox(vE.ToString)
            End If
        End Try
    End Sub
    Protected Overrides Sub Finalize()
        MyBase.Finalize()
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Try
            ' Clearing programLoaded first stops winPos, winSize and wState from saving geometry
            ' while the form closes. The config then gets the snapshot that restoreState holds,
            ' taken now when the window is in its normal state.
            programLoaded = False
            If Me.WindowState = FormWindowState.Normal Then restoreState = False
            restoreState = True
            ' Closing runs after geometry has been copied into the config.
            Me.Close()
        Catch pE As Exception
            If False Then
                curConf.mDebug.WriteTest(pE.ToString, Application.ProductName, True)
                MsgBox(pE.ToString)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' False snapshots Top, Left and Size into static locals that persist between calls; True
    ''' copies the last snapshot into the config, or 0, 0 and an empty size if none was taken. posx
    ''' holds Top and posy holds Left, matching winPos.
    ''' </summary>
    Private WriteOnly Property restoreState() As Boolean
        Set(ByVal value As Boolean)
            Static newSize As Size = New Size
            Static posx As Integer = 0
            Static posy As Integer = 0
            Try
                If value = True Then
                    oCurConf.positionX = posx
                    oCurConf.positionY = posy
                    oCurConf.nwSize = newSize
                Else
                    posx = Me.Top
                    posy = Me.Left
                    newSize = Me.Size
                End If
            Catch rSE As Exception
                If False Then
                    curConf.mDebug.WriteTest(rSE.ToString, Application.ProductName, True)
                    MsgBox(rSE.ToString)
                End If
            End Try
        End Set
    End Property

    ''' <summary>
    ''' calling from lists
    ''' </summary>
    Private Sub CallReminder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CallReminder.Click
        Try
            ' This checks listPhoneNumber, while dialNumber dials curPhoneNumber.
            If oCurConf.curReminder.listPhoneNumber <> Nothing Then
                makeCall()
            End If
        Catch cRe As Exception
            If False Then
                curConf.mDebug.WriteTest(cRe.ToString, Application.ProductName, True)
                MsgBox(cRe.ToString)
            End If
        End Try
    End Sub
    Private Sub DirectReminder_Move(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Move
        Try
            ' Moves are not saved while the tray icon is shown or while the saved position is
            ' still being applied.
            If VRNotify.Visible = False Then
                If isLoadingPos = False Then
                    winPos()
                End If
            End If
        Catch mV As Exception
            If False Then
                curConf.mDebug.WriteTest(mV.ToString, Application.ProductName, True)
                MsgBox(mV.ToString)
            End If
        End Try
    End Sub

    Private Sub DirectReminder_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        Try
            ' Size tracking is skipped while the window sits in the tray.
            If VRNotify.Visible = False Then
                wState()
            End If
            If programLoaded = True Then
                ' After loading, minimizing hides the form, shows the tray icon and a short
                ' message.
                If (Me.WindowState = FormWindowState.Minimized) Then
                    ' A restore from the tray shows the window before it hides the icon: on Mono,
                    ' Show raises SizeChanged while the window still reads Minimized.
                    If VRNotify.Visible = False Then
                        Me.Hide()
                        VRNotify.Visible = True
                        generalMessage(Application.ProductName & oCurConf.programLanguage.curLanguage.minimizePrompt, oCurConf.programLanguage.curLanguage.minmizeTitle, 300, False, False)
                    End If
                Else
                    ' Every other size change after loading refreshes the snapshot that exit
                    ' writes to the config.
                    restoreState = False
                End If
            End If
        Catch fcE As Exception
            If False Then
                curConf.mDebug.WriteTest(fcE.ToString, Application.ProductName, True)
                MsgBox(fcE.ToString)
            End If

        End Try
    End Sub

    Private Sub PlayReminder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayReminder.Click
        playReminders()
    End Sub

    ''' <summary>
    ''' reading outside list
    ''' </summary>
    Private Sub playReminders()
        Try
            ' Empty text reads nothing.
            If txtReminder.Text <> Nothing Then
                prepareReminder()
                ' The text is appended, so the opening prepareReminder built is read before the
                ' reminder text.
                inSpeech = inSpeech & txtReminder.Text
                ' The read thread speaks inSpeech as built here.
                startReadThread()
            End If
        Catch pRe As Exception
            If False Then
                curConf.mDebug.WriteTest(pRe.ToString, Application.ProductName, True)
                MsgBox(pRe.ToString)
            End If
        End Try
    End Sub

    Private Sub DefaultOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultOptions.Click
        setDefault()
    End Sub
    Sub New()

        Try
            ' This call is required by the designer.
            InitializeComponent()
            ' The settings come first: the options dialog reads them from this form.
            oCurConf = New curConf
            ' The options dialog receives this form and is created after the settings it reads.
            setOptions = New frmConfig(Me)
            ' ReminderTA is a separate adapter instance from the designer's ReminderTableAdapter.
            ReminderTA = New ProgramDSTableAdapters.ReminderTableAdapter
            ' setVoices lists this voice's voices at Load to choose the default one.
            oVoice = New SpeechLib.SpVoice
        Catch uie As Exception
            If False Then
                curConf.mDebug.WriteTest(uie.ToString, Application.ProductName, True)
                MsgBox(uie.ToString)
            End If
        End Try
    End Sub
    ''''''''''''''''''''''''''''''''''''''''' Started Calls ''''''''''''''''''''''''''''''''''''''''
    Public Sub makeCall()
        Try
            ' Dialing runs on a new thread so the UI stays responsive while the line opens; the
            ' thread is kept in dialNumberThread, which a second makeCall replaces.
            dialNumberThread = New Thread(AddressOf dialNumber)
            dialNumberThread.Start()
        Catch iE As Exception
            If False Then
                curConf.mDebug.WriteTest(iE.ToString, Application.ProductName, True)
                MsgBox(iE.ToString)
            End If
        End Try
    End Sub
    Public Sub dialNumber()
        Try
            ' aCallIsInProgress blocks a second dial while it is set, and it is set before the
            ' line is opened.
            If aCallIsInProgress = False Then
                If oCurConf.curReminder.curPhoneNumber <> Nothing Then
                    aCallIsInProgress = True
                    If ComboDevice.SelectedIndex >= 0 Then
                        ' The selected item is a DeviceLine whose m_ID identifies the telephony
                        ' line.
                        Dim mDeviceLine As curConf.DeviceLine = Me.ComboDevice.SelectedItem
                        Dim bLine As TAPIEXLib.ITAPILine = mTAPIEx.GetLineFromDeviceID(mDeviceLine.m_ID)
                        StatusBar.Text = "Modem: " & Me.ComboDevice.SelectedItem.ToString & oCurConf.programLanguage.curLanguage.withID & mDeviceLine.m_ID & ".  "
                        ' MakeCall runs only if Open returns True; the status text first shows the
                        ' modem and its ID, then gets the dialed number appended.
                        If bLine.Open Then
                            curCall = bLine.MakeCall(oCurConf.curReminder.curPhoneNumber)
                            StatusBar.Text = StatusBar.Text & oCurConf.programLanguage.curLanguage.phoneNumber & oCurConf.curReminder.curPhoneNumber & oCurConf.programLanguage.curLanguage.isBeingDialed
                        End If
                    End If
                End If
            End If
            dialNumberThread.Interrupt()
            dialNumberThread = Nothing
        Catch dnE As Exception
            ' Any failure clears the thread field and shows the message tagged with this method's
            ' name.
            dialNumberThread = Nothing
            MsgBox(dnE.Message & " dialNumber()")
            If False Then
                curConf.mDebug.WriteTest(dnE.ToString, Application.ProductName, True)
                MsgBox(dnE.ToString)
            End If
        End Try

    End Sub
End Class
