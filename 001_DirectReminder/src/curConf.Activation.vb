' Checks four code strings against each other one character per timer tick and, depending on how
' the check was started, either stores the keys, shows a failure, or falls back to a time-limited
' trial. Duration starts a pass by resetting the position and flag arrays and enabling
' tmrParaEntrar. Each tick marks the next of 29 positions and calls desintegrar, which re-tests
' every position marked so far. A full match at the last position goes to abotona, and any
' mismatch or exception goes to suspendP. The choice between those endings depends on
' m_manageDuration and showEnclosures, so they must be set before the timer starts.
Imports System.Threading

Partial Public Class curConf
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so desintegrar and the dialogs it leads
    ''' to run there too. At 100 ms a tick, a full pass over positions 0 to 28 takes 29 ticks, about
    ''' 2.9 seconds.
    ''' </summary>
    Friend WithEvents tmrParaEntrar As New System.Windows.Forms.Timer With {.Interval = 100}
    Public m_duration As Boolean
    Public allProgress As frmProgress
    ''' <summary>
    ''' The next position to test, from 0 to 28. Duration and a completed pass reset it to 0, and
    ''' each tick advances it by one.
    ''' </summary>
    Public elIndicePrimero As Integer
    ''' <summary>
    ''' The three flag arrays each have 29 elements, indices 0 to 28. For a position, checking means
    ''' the tick has reached it and checked means it matched.
    ''' </summary>
    Private resetchks(28) As Boolean
    Private checked(28) As Boolean
    Private checking(28) As Boolean

    Public showEnclosures As checkear
    ''' <summary>
    ''' Set by Duration. separado makes a failed pass end in a message or the Enclosures dialog, and
    ''' anything else makes it end in amazar.
    ''' </summary>
    Dim m_manageDuration As checkear

    Public programLanguage As language
    Dim desintegrarThread As Thread

    Private Sub desintegrar()
        Try
            ' Static locals keep their contents between calls, so characters copied on earlier
            ' ticks stay in place for the re-tests. Each array holds 40 placeholder characters, of
            ' which only 0 to 28 are reached.
            Static sigChars As Char() = {"."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c, "."c}
            Static manChars As Char() = {","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c, ","c}
            Static entChars As Char() = sigChars
            Static salChars As Char() = manChars

            ' Copies the character at the current position from each code string. If a string is
            ' Nothing or shorter than elIndicePrimero + 1, this throws, and the Catch turns that
            ' into suspendP.
            sigChars.SetValue(Me.siguiente.Chars(Me.elIndicePrimero), Me.elIndicePrimero)
            manChars.SetValue(Me.mandante.Chars(Me.elIndicePrimero), Me.elIndicePrimero)
            entChars.SetValue(Me.entrante.Chars(Me.elIndicePrimero), Me.elIndicePrimero)
            salChars.SetValue(Me.saliente.Chars(Me.elIndicePrimero), Me.elIndicePrimero)

            ' Every block follows the same rule for its position. A position not yet marked by the
            ' tick is skipped. A marked position whose characters match is flagged as checked. A
            ' marked position that neither matches nor was flagged before calls suspendP.
            If Me.checking.GetValue(0) And sigChars(0) = manChars(0) And entChars(0) = salChars(0) Then
                Me.checked.SetValue(True, 0)
            ElseIf Me.checking.GetValue(0) And Not Me.checked.GetValue(0) Then
                Call Me.suspendP()
            End If

            If Me.checking.GetValue(1) And sigChars(1) = manChars(1) And entChars(1) = salChars(1) Then
                Me.checked.SetValue(True, 1)
            ElseIf Me.checking.GetValue(1) And Not Me.checked.GetValue(1) Then
                Call Me.suspendP()
            End If

            If Me.checking.GetValue(2) And sigChars(2) = manChars(2) And entChars(2) = salChars(2) Then
                Me.checked.SetValue(True, 2)
            ElseIf Me.checking.GetValue(2) And Not Me.checked.GetValue(2) Then
                Call suspendP()
            End If

            If Me.checking.GetValue(3) And sigChars(3) = manChars(3) And entChars(3) = salChars(3) Then
                Me.checked.SetValue(True, 3)
            ElseIf Me.checking.GetValue(3) And Not Me.checked.GetValue(3) Then
                Call suspendP()
            End If

            If Me.checking.GetValue(4) And sigChars(4) = manChars(4) And entChars(4) = salChars(4) Then
                checked.SetValue(True, 4)
            ElseIf Me.checking.GetValue(4) And Not Me.checked.GetValue(4) Then
                Call suspendP()
            End If

            If Me.checking.GetValue(5) And sigChars(5) = manChars(5) And entChars(5) = salChars(5) Then
                checked.SetValue(True, 5)
            ElseIf Me.checking.GetValue(5) And Not Me.checked.GetValue(5) Then
                Call suspendP()
            End If

            If Me.checking.GetValue(6) And sigChars(6) = manChars(6) And entChars(6) = salChars(6) Then
                checked.SetValue(True, 6)
            ElseIf Me.checking.GetValue(6) And Not Me.checked.GetValue(6) Then
                Call suspendP()
            End If

            If Me.checking.GetValue(7) And sigChars(7) = manChars(7) And entChars(7) = salChars(7) Then
                checked.SetValue(True, 7)
            ElseIf Me.checking.GetValue(7) And Not Me.checked.GetValue(7) Then
                Call suspendP()
            End If

            If Me.checking.GetValue(8) And sigChars(8) = manChars(8) And entChars(8) = salChars(8) Then
                checked.SetValue(True, 8)
            ElseIf Me.checking.GetValue(8) And Not Me.checked.GetValue(8) Then
                Call suspendP()
            End If

            If Me.checking.GetValue(9) And sigChars(9) = manChars(9) And entChars(9) = salChars(9) Then
                Me.checked.SetValue(True, 9)
            ElseIf Me.checking.GetValue(9) And Not Me.checked.GetValue(9) Then
                Call suspendP()
            End If

            ' Position 10 compares characters taken straight from the four strings instead of from
            ' the static arrays.
            If Me.checking.GetValue(10) And Me.siguiente(10) = Me.mandante(10) And Me.entrante(10) = Me.saliente(10) Then
                Me.checked.SetValue(True, 10)
            ElseIf Me.checking.GetValue(10) And Not Me.checked.GetValue(10) Then
                Call suspendP()
            End If

            If Me.checking.GetValue(11) And sigChars(11) = manChars(11) And entChars(11) = salChars(11) Then
                Me.checked.SetValue(True, 11)
            ElseIf Me.checking.GetValue(11) And Not Me.checked.GetValue(11) Then
                Call suspendP()
            End If

            If Me.checking.GetValue(12) And sigChars(12) = manChars(12) And entChars(12) = salChars(12) Then
                Me.checked.SetValue(True, 12)
            ElseIf Me.checking.GetValue(12) And Not Me.checked.GetValue(12) Then
                Call suspendP()
            End If

            If Me.checking.GetValue(13) And sigChars(13) = manChars(13) And entChars(13) = salChars(13) Then
                Me.checked.SetValue(True, 13)
            ElseIf Me.checking.GetValue(13) And Not Me.checked.GetValue(13) Then
                Call suspendP()
            End If

            If Me.checking.GetValue(14) And sigChars(14) = manChars(14) And entChars(14) = salChars(14) Then
                Me.checked.SetValue(True, 14)
            ElseIf Me.checking.GetValue(14) And Not Me.checked.GetValue(14) Then
                Call suspendP()
            End If

            If Me.checking.GetValue(15) And sigChars(15) = manChars(15) And entChars(15) = salChars(15) Then
                Me.checked.SetValue(True, 15)
            ElseIf Me.checking.GetValue(15) And Not Me.checked.GetValue(15) Then
                Call suspendP()
            End If

            If Me.checking.GetValue(16) And sigChars(16) = manChars(16) And entChars(16) = salChars(16) Then
                Me.checked.SetValue(True, 16)
            ElseIf Me.checking.GetValue(16) And Not Me.checked.GetValue(16) Then
                Call suspendP()
            End If

            If Me.checking.GetValue(17) And sigChars(17) = manChars(17) And entChars(17) = salChars(17) Then
                Me.checked.SetValue(True, 17)
            ElseIf Me.checking.GetValue(17) And Not Me.checked.GetValue(17) Then
                Call suspendP()
            End If

            If Me.checking.GetValue(18) And sigChars(18) = manChars(18) And entChars(18) = salChars(18) Then
                Me.checked.SetValue(True, 18)
            ElseIf Me.checking.GetValue(18) And Not Me.checked.GetValue(18) Then
                Call suspendP()
            End If

            If Me.checking.GetValue(19) And sigChars(19) = manChars(19) And entChars(19) = salChars(19) Then
                Me.checked.SetValue(True, 19)
            ElseIf Me.checking.GetValue(19) And Not Me.checked.GetValue(19) Then
                Call suspendP()
            End If

            If Me.checking.GetValue(20) And sigChars(20) = manChars(20) And entChars(20) = salChars(20) Then
                Me.checked.SetValue(True, 20)
            ElseIf Me.checking.GetValue(20) And Not Me.checked.GetValue(20) Then
                Call suspendP()
            End If

            If Me.checking.GetValue(21) And sigChars(21) = manChars(21) And entChars(21) = salChars(21) Then
                Me.checked.SetValue(True, 21)
            ElseIf Me.checking.GetValue(21) And Not Me.checked.GetValue(21) Then
                Call suspendP()
            End If


            If Me.checking.GetValue(22) And sigChars(22) = manChars(22) And entChars(22) = salChars(22) Then
                Me.checked.SetValue(True, 22)
            ElseIf Me.checking.GetValue(22) And Not Me.checked.GetValue(22) Then
                Call suspendP()
            End If

            If Me.checking.GetValue(23) And sigChars(23) = manChars(23) And entChars(23) = salChars(23) Then
                Me.checked.SetValue(True, 23)
            ElseIf Me.checking.GetValue(23) And Not Me.checked.GetValue(23) Then
                Call suspendP()
            End If

            If Me.checking.GetValue(24) And sigChars(24) = manChars(24) And entChars(24) = salChars(24) Then
                Me.checked.SetValue(True, 24)
            ElseIf Me.checking.GetValue(24) And Not Me.checked.GetValue(24) Then
                Call suspendP()
            End If

            If Me.checking.GetValue(25) And sigChars(25) = manChars(25) And entChars(25) = salChars(25) Then
                Me.checked.SetValue(True, 25)
            ElseIf Me.checking.GetValue(25) And Not Me.checked.GetValue(25) Then
                Call suspendP()
            End If

            If Me.checking.GetValue(26) And sigChars(26) = manChars(26) And entChars(26) = salChars(26) Then
                Me.checked.SetValue(True, 26)
            ElseIf Me.checking.GetValue(26) And Not Me.checked.GetValue(26) Then
                Call suspendP()
            End If

            If Me.checking.GetValue(27) And sigChars(27) = manChars(27) And entChars(27) = salChars(27) Then
                Me.checked.SetValue(True, 27)
            ElseIf Me.checking.GetValue(27) And Not Me.checked.GetValue(27) Then
                Call suspendP()
            End If

            ' A match at position 28 completes the pass. The timer stops here, so no later tick
            ' runs desintegrar again.
            If Me.checking.GetValue(28) And sigChars(28) = manChars(28) And entChars(28) = salChars(28) Then
                tmrParaEntrar.Enabled = False
                Me.elIndicePrimero = 0

                ' Both flag arrays now refer to resetchks. Duration gives them fresh arrays before
                ' the next pass starts.
                checked = resetchks
                checking = resetchks

                ' With separado, the keys are stored through abotona once, and showEnclosures is
                ' switched to junto so later passes do not store them again.
                If showEnclosures = checkear.separado Then
                    Call abotona()
                    showEnclosures = checkear.junto
                Else
                    Me.m_duration = False
                End If
            ElseIf Me.checking.GetValue(28) And Not Me.checked.GetValue(28) Then
                Call Me.suspendP()
            End If
        Catch ex As Exception
            ' Any exception, such as a code string that is Nothing or too short, is handled the
            ' same way as a mismatch.
            Call suspendP()
        End Try
    End Sub

    ''' <summary>
    ''' Ends a pass that failed. The timer is stopped first, so no further tick can run while a
    ''' message box or a modal dialog is open.
    ''' </summary>
    Private Sub suspendP()
        Try
            checked = resetchks
            checking = resetchks

            tmrParaEntrar.Enabled = False

            ' m_manageDuration comes from Duration's argument. A pass started with separado
            ' reports the failure to the user, and one started without an argument goes to amazar,
            ' which ends the program only once the trial is over.
            If m_manageDuration = checkear.separado Then
                If showEnclosures = checkear.separado Then
                    allProgress.Hide()
                    MsgBox(programLanguage.curLanguage.authenticationFailed, , My.Application.Info.Title)
                Else
                    ' Shows the Enclosures dialog modally with this instance. If the user cancels
                    ' it, End terminates the whole program at once.
                    Dim f As New Enclosures(Me)
                    f.StartPosition = FormStartPosition.CenterScreen
                    f.ShowDialog()
                    If f.Cancelled Then End
                    f = Nothing
                End If
            Else
                Call amazar()
            End If

            ' Exceptions here are ignored, including the one raised when desintegrarThread holds
            ' no thread.
            Try
                desintegrarThread.Interrupt()
                desintegrarThread = Nothing
            Catch ex As Exception
            End Try

        Catch ex As Exception
        End Try
    End Sub

    Private Sub tmrParaEntrar_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrParaEntrar.Tick
        Try
            ' Positions stop at 28. Once elIndicePrimero reaches 29, a tick does nothing further.
            If Me.elIndicePrimero < 29 Then
                ' The position is marked before desintegrar runs, so desintegrar tests it on this
                ' call.
                checking.SetValue(True, elIndicePrimero)
                ' If any of the four strings holds ChrW(0) at this position, desintegrar is not
                ' called on this tick. The index still advances past it.
                If Me.siguiente(elIndicePrimero) <> ChrW(0) And mandante(elIndicePrimero) <> ChrW(0) And Me.entrante(elIndicePrimero) <> ChrW(0) And Me.saliente(elIndicePrimero) <> ChrW(0) Then
                    Call desintegrar()
                End If
                elIndicePrimero += 1
            End If
        Catch ex As Exception
            ' A string that is Nothing or shorter than the current position throws on the indexing
            ' above and ends up here.
            Call suspendP()
        End Try
    End Sub

    ''' <summary>
    ''' The codes the check compares: siguiente and entrante are the keys entered, mandante and
    ''' saliente what they must match (Enclosures.chekequealo sets all four).
    ''' </summary>
    Public siguiente, mandante, entrante, saliente As String
    ''' <summary>
    ''' isGood takes amazando other than junto for a tampered installation.
    ''' </summary>
    Public amazando As checkear = checkear.junto
    Public pampers As checkear = checkear.junto
    ''' <summary>
    ''' Days the trial runs from the first start's date, stored as TrialStart under Credentials.
    ''' </summary>
    Private Const trialDays As Integer = 30

    ''' <summary>
    ''' Starts a pass of the check over the four codes. tmrDuration calls it without an argument,
    ''' so a mismatch ends in amazar; Enclosures.chekequealo passes separado.
    ''' </summary>
    Public Sub Duration(Optional ByVal manage As checkear = checkear.junto)
        Try
            ' Stored before the timer is enabled, because suspendP reads it on the first failing
            ' tick.
            m_manageDuration = manage
            elIndicePrimero = 0
            ' New Boolean(28) gives 29 elements, all False, so a new pass starts with no position
            ' marked or matched.
            checked = New Boolean(28) {}
            checking = New Boolean(28) {}
            ' Enabling the timer is the only thing that drives the pass forward. Duration returns
            ' right away, before any position has been tested.
            tmrParaEntrar.Enabled = True
        Catch ex As Exception
            ' The reporting inside If False never runs, so any exception here is silently
            ' swallowed.
            If False Then
                mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' A full match: stores the keys where isGood and the splash read them and says so. Cancel in
    ''' the message ends the program, as its text tells.
    ''' </summary>
    Private Sub abotona()
        Dim regKey As Microsoft.Win32.RegistryKey
        Try
            ' Opening HKLM\SOFTWARE for writing needs sufficient rights. If it fails, the Catch
            ' swallows the exception and no message is shown.
            regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
            ' siguiente and entrante are written both under two further subkeys of SOFTWARE and
            ' under the program's Credentials key.
            regKey.CreateSubKey("Microsoft\ADs\Providers\LDAP\Extensions\Computer\2038\").SetValue("Enntrre", siguiente)
            regKey.CreateSubKey("Microsoft\Windows NT\CurrentVersion\Winlogon\Notify\termsrv\cuser\").SetValue("Enntrre2", entrante)
            regKey = regKey.CreateSubKey(getCorpAppName & "\Credentials")
            regKey.SetValue("RegistrationKey", siguiente)
            regKey.SetValue("AuthenticationKey", entrante)
            regKey.Close()
            allProgress.Hide()
            ' OK lets the program continue, and Cancel ends it immediately through End.
            If MsgBox(My.Application.Info.Title & programLanguage.curLanguage.authentication, MsgBoxStyle.OkCancel, My.Application.Info.Title) = MsgBoxResult.Cancel Then End
        Catch ex As Exception
            If False Then
                mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' A mismatch while running: the program runs on its trial and ends once the trial is over.
    ''' </summary>
    Private Sub amazar()
        Try
            ' trialOver decides the outcome. While it returns False, a mismatch is passed over
            ' silently and the program keeps running.
            If trialOver() Then
                MsgBox(programLanguage.curLanguage.trialExpired, , My.Application.Info.Title)
                End
            End If
        Catch ex As Exception
            If False Then
                mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' True once trialDays have passed since TrialStart. The first call stores today as
    ''' TrialStart; a date that cannot be read, or lies in the future, ends the trial as well.
    ''' </summary>
    Friend Shared Function trialOver() As Boolean
        Dim regKey As Microsoft.Win32.RegistryKey
        Dim firstStart As Date
        Try
            ' This is Shared, so it depends only on the registry and the current date, not on any
            ' instance state.
            regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
            regKey = regKey.CreateSubKey(getCorpAppName & "\Credentials")
            ' The first call writes today's date, making that day the start of the trial. The date
            ' is stored in the fixed yyyy-MM-dd format, so the same format is parsed back below
            ' whatever the machine's culture.
            If regKey.GetValue("TrialStart") Is Nothing Then regKey.SetValue("TrialStart", Today.ToString("yyyy-MM-dd"))
            ' An unreadable value becomes Date.MaxValue. That makes firstStart > Today true, and
            ' OrElse short-circuits, so AddDays is never called on MaxValue.
            If Not Date.TryParseExact(CStr(regKey.GetValue("TrialStart")), "yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, firstStart) Then firstStart = Date.MaxValue
            regKey.Close()
            ' If TrialStart is 29 days before today, Today >= firstStart + 30 is false and the
            ' trial continues. At exactly 30 days the two dates are equal and the trial is over.
            Return firstStart > Today OrElse Today >= firstStart.AddDays(trialDays)
        Catch ex As Exception
            If False Then
                mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
            ' Any failure, such as having no write access to HKLM, counts as an expired trial.
            Return True
        End Try
    End Function

End Class
