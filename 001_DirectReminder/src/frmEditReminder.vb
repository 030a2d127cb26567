' Shows a dialog that creates a new reminder or edits an existing one, stored through table
' adapters in the program's database. The constructor keeps the parent form, its shared
' configuration object and the record to edit. Load then sets captions, default date and time, and
' combo lists, and finally copies in the record's values when it has an owner, which switches the
' form to edit mode. The date and time pickers write their results into the shared configuration,
' where this form reads them back. Save validates the fields, asks for confirmation, updates or
' inserts the row, refreshes the parent form and resets the inputs.
Imports DirectReminder.curConf

Public Class frmEditReminder
    ''' <summary>
    ''' Configuration object shared with the parent form; the calendar and time dialogs report their
    ''' choices through it, and selDate here supplies the year, month and day columns on save.
    ''' </summary>
    Dim aCurconf As curConf = Nothing
    Dim VRForm As frmDirectReminder = Nothing
    ''' <summary>
    ''' Record handed in by the parent; a non-empty owner marks it as one to edit rather than a new
    ''' reminder.
    ''' </summary>
    Dim m_editRecord As curConf.aRecord = Nothing
    ''' <summary>
    ''' Set only by fillfields and cleared after an update; it decides whether cmdSave updates by
    ''' reminderID or inserts a new row.
    ''' </summary>
    Dim editMode As Boolean = False
    ''' <summary>
    ''' Hour, minutes and AM/PM of the current time value, handed to frmTimes so the picker opens on
    ''' what the button shows.
    ''' </summary>
    Dim curHora As New curConf.laHora
    Dim m_toUpdatefield As Integer = 0
    Dim m_updateAllFields As Boolean = False

    ''' <summary>
    ''' The order matters: captions first, then default date and time, then the combo lists with
    ''' default selections, and fillfields last so a record's values replace those defaults (its
    ''' tries index replaces the Three default, for example).
    ''' </summary>
    Private Sub frmEditReminder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            changeLanguage()
            'fill date and time
            initialize()
            updateList()
            'verify if user selected a reminder from grid to modify it
            fillfields()
            Me.TopMost = False
        Catch ex As Exception
            If mDevMode Then
                mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub initialize()
        Dim curDate As DateTime = Now
        Try


            ' When the form is opened from the calendar, selDate already holds the chosen day and
            ' the flag is consumed here; otherwise the default is today plus nextScheduleInDays,
            ' so a setting of 1 shows tomorrow.
            If Not aCurconf.fromCalendar Then
                cmdDate.Text = curDate.AddDays(aCurconf.nextScheduleInDays).ToShortDateString
                ' selDate is kept in step with the button text because save takes the date parts
                ' from selDate, not from the text.
                aCurconf.selDate = curDate.AddDays(aCurconf.nextScheduleInDays)
            Else
                cmdDate.Text = aCurconf.selDate.ToShortDateString
                aCurconf.fromCalendar = False
            End If
 
            cmdTime.Text = curDate.ToShortTimeString
            curHora.hora = curDate.Hour
            curHora.minutos = curDate.Minute
            ' The "tt" format yields the culture's AM/PM designator.
            curHora.meridiano = Format(curDate, "tt")
            chkByCell.Checked = aCurconf.enablePhoneReminders
            ' The auto-close preference lives in the parent's configuration and is written back by
            ' chkAutoClose_CheckedChanged.
            chkAutoClose.Checked = VRForm.oCurConf.editAutoClose
        Catch ex As Exception
            If mDevMode Then
                mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try

    End Sub

    Private Sub updateList()
        Try
            ' Language chooses both the enum whose names fill the tries and interval lists and the
            ' lookup table, ReminderType or TipoDeMensaje, that fills the type list; each adapter
            ' connects with GetConnection.
            Select Case VRForm.oCurConf.curLanguage
                Case language.Language.English
                    cbxTries.DataSource = System.Enum.GetNames(GetType(curConf.Tries))
                    cbxInterval.DataSource = System.Enum.GetNames(GetType(curConf.tryInterval))

                    ReminderTypeTableAdapter.Connection.ConnectionString = aCurconf.GetConnection
                    ReminderTypeTableAdapter.Fill(VoiceReminderDSA.ReminderType)
                    Me.cbxReminderType.DataSource = Me.reminderType.DataSource
                    Me.cbxReminderType.DisplayMember = "ReminderType"
                    Me.cbxReminderType.Refresh()

                Case language.Language.Español
                    Me.cbxTries.DataSource = System.Enum.GetNames(GetType(language.Tries_Spa))
                    Me.cbxInterval.DataSource = System.Enum.GetNames(GetType(language.tryInterval_Spa))
                    TipoDeMensajeTableAdapter.Connection.ConnectionString = aCurconf.GetConnection
                    TipoDeMensajeTableAdapter.Fill(VoiceReminderDSA.TipoDeMensaje)
 
                    Me.cbxReminderType.DataSource = Me.tipoDeMensaje.DataSource
                    ' Tell the combo box what member of the selected object to display.
                    Me.cbxReminderType.DisplayMember = "TipoDeMensaje"
                    Me.cbxReminderType.Refresh()
            End Select
            ' The index settings rely on each enum value equalling the position of its name in
            ' GetNames, and on the Spanish enums ordering their names the same way as
            ' curConf.Tries and curConf.tryInterval.
            Me.cbxReminderType.SelectedIndex = aCurconf.selectedReminderIndex
            Me.cbxTries.SelectedIndex = curConf.Tries.Three
            cbxInterval.SelectedIndex = curConf.tryInterval.ThreeHours

        Catch ex As Exception
            If mDevMode Then
                mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub fillfields()
        Dim curFecha As DateTime = Now
        Try
            With m_editRecord
                ' In Visual Basic a string compared with Nothing is compared as an empty string,
                ' so an empty owner also leaves the form in new-reminder mode.
                If .owner <> Nothing Then
                    txtOwner.Text = .owner
                    txtCellNumber.Text = .cellNumber
                    txtReminder.Text = .reminder
                    cmdDate.Text = .laFecha
                    cmdTime.Text = .theTime
                    ' The type is matched by its displayed text, so it must equal an entry in the
                    ' list loaded for the current language.
                    cbxReminderType.Text = .type
                    cbxTries.SelectedIndex = .theTries
                    cbxInterval.SelectedIndex = .Intervals
                    chkByCell.Checked = .onCell
                    ' Both strings are parsed with the current culture; if either fails, the
                    ' fields set above stay filled but editMode remains False, so a later save
                    ' inserts instead of updating.
                    aCurconf.selDate = DateTime.Parse(.laFecha)
                    curFecha = DateTime.Parse(.theTime)
                    curHora.hora = curFecha.Hour
                    curHora.minutos = curFecha.Minute
                    curHora.meridiano = Format(curFecha, "tt")
                    editMode = True
                End If
            End With
        Catch ex As Exception
            If mDevMode Then
                mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Pressing Enter stores whatever text is in the type box as a new type in the current
    ''' language's table, once per keypress, then has the parent reload its type list; this form's
    ''' own list is not refilled here.
    ''' </summary>
    Private Sub cbxReminderType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbxReminderType.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Select Case VRForm.oCurConf.curLanguage
                    Case language.Language.English
                        Dim dbReminderTypeTa As New ProgramDSTableAdapters.ReminderTypeTableAdapter
                        dbReminderTypeTa.Connection.ConnectionString = aCurconf.GetConnection
                        dbReminderTypeTa.Insert(cbxReminderType.Text)
                        dbReminderTypeTa = Nothing
                    Case language.Language.Español
                        Dim dbTTa As New ProgramDSTableAdapters.TipoDeMensajeTableAdapter
                        dbTTa.Connection.ConnectionString = aCurconf.GetConnection
                        dbTTa.Insert(cbxReminderType.Text)
                        dbTTa = Nothing
                End Select
                VRForm.fillReminderType()
            End If

        Catch ex As Exception
            If mDevMode Then
                mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Only stores references; whether the form edits or creates is decided later in Load from the
    ''' record's owner.
    ''' </summary>
    Public Sub New(ByRef vr As frmDirectReminder, ByVal EditRecord As curConf.aRecord)

        Try
            ' This call is required by the designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            aCurconf = vr.oCurConf
            VRForm = vr
            m_editRecord = EditRecord
        Catch ex As Exception
            If mDevMode Then
                mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try

    End Sub

    Private Sub cmdTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTime.Click
        ' The dialog gets curHora as its starting time; its result is read afterwards from
        ' aCurconf.selectedTime.
        Dim frmT As frmTimes = New frmTimes(aCurconf, curHora)
        Try

            frmT.Top = MousePosition.Y
            ' Places the dialog at the mouse, with the parent's estimateX adjusting the left edge
            ' from the mouse X and the dialog width.
            frmT.Left = VRForm.estimateX(MousePosition.X, frmT.Width)
            frmT.ShowDialog()
            cmdTime.Text = aCurconf.selectedTime
            frmT = Nothing
        Catch ex As Exception
            frmT = Nothing
            If mDevMode Then
                mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub cmdDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDate.Click
        Dim frmC As frmCalendar = New frmCalendar(aCurconf)
        Try

            frmC.Top = MousePosition.Y
            frmC.Left = VRForm.estimateX(MousePosition.X, frmC.Width)
            frmC.ShowDialog()

            ' The button shows selectedDate from the shared configuration, while the saved date
            ' parts still come from selDate.
            cmdDate.Text = aCurconf.selectedDate
            frmC = Nothing
        Catch ex As Exception
            frmC = Nothing
            If mDevMode Then
                mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim dbTa As New ProgramDSTableAdapters.ReminderTableAdapter
        Dim myFecha As String = Nothing
        Dim miForma As String = Nothing
        Try
            If validateTexts() Then
                ' Disabled while saving to block repeated clicks; it is re-enabled after every
                ' path, including a failed validation or an exception.
                cmdSave.Enabled = False
                myFecha = cmdDate.Text
                ' The text the parent returns from the date and time is saved in the column after
                ' the date, in place of the raw time text.
                miForma = VRForm.validateReminderDate(myFecha, cmdTime.Text)
                dbTa.Connection.ConnectionString = aCurconf.GetConnection
                ' The confirmation text is reminderFor, the long date, atMsg, the time and
                ' isCorrect; when generalMessage returns True the same text is asked again as a
                ' Yes/No box, and when it returns False reading is stopped and nothing is saved.
                If VRForm.generalMessage(aCurconf.programLanguage.curLanguage.reminderFor + DateTime.Parse(cmdDate.Text).ToLongDateString + _
                    aCurconf.programLanguage.curLanguage.atMsg + cmdTime.Text + _
                    aCurconf.programLanguage.curLanguage.isCorrect, Nothing, 2000, False, True) Then


                    If MsgBox(aCurconf.programLanguage.curLanguage.reminderFor + DateTime.Parse(cmdDate.Text).ToLongDateString + _
                    aCurconf.programLanguage.curLanguage.atMsg + cmdTime.Text + _
                    aCurconf.programLanguage.curLanguage.isCorrect, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                        VRForm.stopRead()
                        If editMode Then
                            With dbTa
                                ' Tries and interval are saved as list indexes, matching the enum
                                ' positions used in updateList; the date parts go in year, month,
                                ' day order here but day, month, year in Insert below, each
                                ' following its adapter method's parameter list.
                                .updateReminderByID(cbxReminderType.Text, txtOwner.Text, myFecha, miForma, cbxTries.SelectedIndex, cbxInterval.SelectedIndex, chkByCell.Checked, chkEnableSMS.Checked, txtCellNumber.Text, True, txtReminder.Text, Now.ToShortDateString, Now.ToShortTimeString, aCurconf.selDate.Year, aCurconf.selDate.Month, aCurconf.selDate.Day, m_editRecord.reminderID)
                                ' Cleared so that a later save from this same form inserts a new
                                ' reminder.
                                editMode = False
                                VRForm.generalMessage(aCurconf.programLanguage.curLanguage.reminderUpdated, _
                                                  aCurconf.programLanguage.curLanguage.editReminder, 1500, False, True)
                            End With
                        Else
                            'insert new record
                            With dbTa
                                .Insert(cbxReminderType.Text, txtOwner.Text, myFecha, miForma, cbxTries.SelectedIndex, cbxInterval.SelectedIndex, chkByCell.Checked, chkEnableSMS.Checked, txtCellNumber.Text, True, txtReminder.Text, Now.ToShortDateString, Now.ToShortTimeString, aCurconf.selDate.Day, aCurconf.selDate.Month, aCurconf.selDate.Year)
                                VRForm.generalMessage(aCurconf.programLanguage.curLanguage.reminderAdded, _
                                                  aCurconf.programLanguage.curLanguage.editReminder, 1500, False, True)
                            End With

                        End If

                        'reset select type reminder to display
                        aCurconf.curSelectedReminderType = cbxReminderType.Text
                        ' The parent's selected type, label and list index follow the type just
                        ' saved, so its grid refresh and type selection show the new or changed
                        ' reminder.
                        VRForm.lblSelectedType.Text = cbxReminderType.Text
                        aCurconf.selectedReminderIndex = cbxReminderType.SelectedIndex
                        VRForm.refreshReminderTA()
                        VRForm.updateTypeSelection(cbxReminderType.Text)
                        ' Resets date, time and text fields but keeps the type, tries, interval
                        ' and check boxes for the next entry.
                        clearBoxes()
                        dbTa = Nothing
                        If chkAutoClose.Checked Then
                            Me.Close()
                        End If
                    End If
                Else
                    VRForm.stopRead()

                End If
            End If
            cmdSave.Enabled = True
        Catch ex As Exception
            cmdSave.Enabled = True
            dbTa = Nothing
            ' The reminder was not saved: the user is told so.
            MsgBox(ex.Message)
            If mDevMode Then
                mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' fields(0) checks the owner, fields(1) the phone number and fields(2) the reminder text, in
    ''' reverse order; each failed check adds to one chained message, shown through generalMessage
    ''' even when every check passes.
    ''' </summary>
    Private Function validateTexts() As Boolean
        Dim fields(2) As Boolean
        Dim myMessage As String = Nothing
        Dim textChunk As String
        Try

            If txtReminder.Text = Nothing Then
                fields(2) = False
                myMessage = aCurconf.programLanguage.curLanguage.typeInReminder

            Else
                fields(2) = True
            End If
            If chkByCell.Checked Then
                Dim actualValue As Int64 = 0
                Dim isLong As Boolean = False

                Try
                    ' A number passes only with at least 7 characters, parsing as Long and a value
                    ' above 100000: "5551234" passes, "0000123" fails on value, and "555-1234"
                    ' fails to parse, which is swallowed and leaves isLong False.
                    If txtCellNumber.Text.Length >= 7 Then
                        actualValue = Long.Parse(txtCellNumber.Text)
                        If actualValue > 100000 Then
                            isLong = True
                        End If
                    End If
                Catch ex As Exception
                End Try

                If Not isLong Then
                    fields(1) = False
                    If Not fields(2) Then
                        ' When the reminder text is also missing, the last character of the
                        ' earlier message is dropped and the continuation text appended, so both
                        ' complaints read as one sentence.
                        textChunk = myMessage.Substring(0, myMessage.Length - 1)
                        myMessage = textChunk + aCurconf.programLanguage.curLanguage.completeNumberCont
                    Else

                        myMessage = aCurconf.programLanguage.curLanguage.completeNumber

                    End If
                Else
                    fields(1) = True
                End If
            Else
                fields(1) = True
            End If

            If txtOwner.Text = Nothing Then
                fields(0) = False
                ' Either earlier failure means myMessage is already set, so it is extended the
                ' same way; with reminder and owner both empty the message becomes typeInReminder
                ' minus its last character plus senderNameCont.
                If Not fields(1) Or Not fields(2) Then
                    textChunk = myMessage.Substring(0, myMessage.Length - 1)
                    myMessage = textChunk + aCurconf.programLanguage.curLanguage.senderNameCont
                Else
                    myMessage = aCurconf.programLanguage.curLanguage.senderName
                End If
            Else
                fields(0) = True
            End If

            VRForm.generalMessage(myMessage, aCurconf.programLanguage.curLanguage.editReminder, 1500, False, True)
            Return fields(0) And fields(1) And fields(2)
        Catch ex As Exception
            If mDevMode Then
                mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
            ' Any exception counts as invalid, so cmdSave saves nothing.
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Restores the same defaults as initialize, without the calendar branch; editMode is left
    ''' alone, so after clearing an edited reminder, Save still updates that record.
    ''' </summary>
    Private Sub clearBoxes()
        Dim curDate As DateTime = Now
        Try
            cmdDate.Text = curDate.AddDays(aCurconf.nextScheduleInDays).ToShortDateString
            aCurconf.selDate = curDate.AddDays(aCurconf.nextScheduleInDays)
            cmdTime.Text = curDate.ToShortTimeString
            txtReminder.Text = Nothing
            txtOwner.Text = Nothing
            txtCellNumber.Text = Nothing

        Catch ex As Exception
            If mDevMode Then
                mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub


    ''' <summary>
    ''' cmdClose carries the cancel caption and cmdCancel the clear caption, as set in
    ''' changeLanguage.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        clearBoxes()
    End Sub

    Private Sub chkAutoClose_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoClose.CheckedChanged
        Try
            ' Stored in the parent's configuration so the next instance of this form starts with
            ' the same choice.
            VRForm.oCurConf.editAutoClose = chkAutoClose.Checked
        Catch ex As Exception
            If mDevMode Then
                mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    'Language for this form
    Private Sub changeLanguage()
        ' Runs first in Load; the form caption set here is reused as the title of the Yes/No
        ' confirmation on save.
        Try
            Me.GroupBox1.Text = Me.aCurconf.programLanguage.curLanguage.info
            Me.chkByCell.Text = Me.aCurconf.programLanguage.curLanguage.phoneNumber
            Me.Label5.Text = Me.aCurconf.programLanguage.curLanguage.repalyInt
            Me.Label4.Text = Me.aCurconf.programLanguage.curLanguage.replay
            Me.Label2.Text = Me.aCurconf.programLanguage.curLanguage.yourName
            Me.Label1.Text = Me.aCurconf.programLanguage.curLanguage.reminderType
            Me.GroupBox2.Text = Me.aCurconf.programLanguage.curLanguage.reminder
            Me.cmdSave.Text = Me.aCurconf.programLanguage.curLanguage.saveBtn '"&Save"
            Me.cmdClose.Text = Me.aCurconf.programLanguage.curLanguage.cancelBtn '"C&ancel"
            Me.cmdCancel.Text = Me.aCurconf.programLanguage.curLanguage.clearBtn   '"&Clear"
            Me.chkAutoClose.Text = Me.aCurconf.programLanguage.curLanguage.closeAut '"Close Automatically"
            Me.Text = Me.aCurconf.programLanguage.curLanguage.editReminder 'this form
        Catch ex As Exception
            If mDevMode Then
                mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

End Class
