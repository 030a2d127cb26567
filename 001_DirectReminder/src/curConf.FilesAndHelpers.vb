Imports System.Security.Cryptography
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Text
Imports System.IO
Imports System
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Partial Public Class curConf
    ''' <summary>
    ''' Cached answer of isAccessInstalled, meaningful only once m_accessChecked is True.
    ''' </summary>
    Private m_isAccessInstalled As Boolean
    ''' <summary>
    ''' Set before the registry probe runs, so the first result, including False from a failed
    ''' probe, is what every later read returns.
    ''' </summary>
    Private m_accessChecked As Boolean
    ''' <summary>
    ''' Built by filter from characters it takes out of a key; filter only ever appends to it.
    ''' </summary>
    Private processEdition As String
    ''' <summary>
    ''' Path of the backup copy: the target of doBackup and the source of doRestore. Being Object,
    ''' it is converted to String when the File calls receive it.
    ''' </summary>
    Private m_backupFile As Object
    ''' <summary>
    ''' Turns an encoded string back into text. With useDES the input is first Base64-decoded and
    ''' TripleDES-decrypted through obscure. Then level passes each decode the previous pass's
    ''' output. In a pass every run of digits becomes one character: the number minus the sum of the
    ''' character codes of the integrity + 1 characters just before the run. Any exception, a failed
    ''' decryption included, returns Nothing.
    ''' </summary>
    Public Function desolve(ByVal Stream As String, Optional ByVal useDES As Boolean = True, Optional ByVal level As Int32 = 1, Optional ByVal integrity As Int32 = 1) As String
        Dim resolvedStream As String, cIndex As Int32, resolveDES2 As String, checkCode As obscure

        ' An empty string compares equal to Nothing as well, so both return Nothing.
        If Stream = Nothing Then Return Nothing
        cIndex = 0
        resolveDES2 = Nothing
        resolvedStream = Nothing
        ' Holds the character codes found before the current digit run; its 129 slots bound
        ' integrity to at most 128.
        Dim reArrangeTmp(128) As Int32
        Dim sCode As String = Nothing
        Dim l As Int32 = 1, testChar As Int32 = 0, testCode As Int32 = 0, icode As Int32 = 0
        ' Placeholder key material: supply the real 24-byte key and 8-byte IV
        Dim key() As Byte = New Byte(23) {}
        Dim IV() As Byte = New Byte(7) {}
        ' obscure keeps these arrays and hands them to TripleDES on each Decrypt.
        checkCode = New obscure(key, IV)
        Try
            If useDES Then
                ' Decrypt gives Nothing when the text is not valid Base64 or does not decrypt, and
                ' the check below then returns Nothing.
                resolvedStream = checkCode.Decrypt(Stream)
            Else
                resolvedStream = Stream
            End If
            If resolvedStream <> Nothing Then
                ' Each pass rebuilds resolvedStream from nothing, so with level 2 the digits in
                ' the first pass's output are decoded again.
                Do While l <= level
                    cIndex = 0
                    sCode = resolvedStream
                    resolvedStream = Nothing
                    Do While cIndex < sCode.Length
                        If Char.IsNumber(sCode.Chars(cIndex)) Then
                            ' Codes are captured only at the start of a run, when the character
                            ' before it is not a digit. And evaluates both operands, so a digit at
                            ' position 0 reads index -1 and ends in the Catch. An integrity larger
                            ' than cIndex - 1 also reaches a negative index.
                            If Not Char.IsNumber(sCode.Chars(cIndex - 1)) And cIndex >= 2 Then
                                testChar = 0
                                Do While testChar <= integrity
                                    ' testChar 0 is the character just before the run, 1 the one
                                    ' before that, and so on backwards.
                                    reArrangeTmp(testChar) = Asc(sCode.Chars(cIndex - (testChar + 1)))
                                    testChar += 1
                                Loop
                            End If
                            ' A run of digits that reaches the end of the string throws on the
                            ' read past the last index and also ends in the Catch, so each pass's
                            ' text has to end in a non-digit.
                            Do While Char.IsNumber(sCode.Chars(cIndex))
                                resolveDES2 &= sCode.Chars(cIndex)
                                cIndex += 1
                            Loop
                        Else
                            ' A run is emitted at the first non-digit reached after it; the
                            ' non-digit right after the run is stepped over by the increment
                            ' below. Example with integrity 1: in "ab300cd" the run 300 follows
                            ' 'b' (98) and 'a' (97), so reaching 'd' gives 300 - 195 = 105,
                            ' Chr(105), an "i".
                            If resolveDES2 <> Nothing Then
                                testChar = 0
                                testCode = 0
                                Do While testChar <= integrity
                                    testCode += reArrangeTmp(testChar)
                                    testChar += 1
                                Loop
                                ' A run too long for Int32 fails TryParse and, like a number below
                                ' the code sum, gives no character; resolveDES2 is still cleared
                                ' below.
                                If Int32.TryParse(resolveDES2, icode) Then
                                    If icode - testCode >= 0 Then
                                        resolvedStream &= Chr(Int32.Parse(resolveDES2) - testCode)
                                    End If
                                End If
                                resolveDES2 = Nothing
                            End If
                        End If
                        cIndex += 1
                    Loop
                    l += 1
                Loop
            End If
            ' If no run produced a character, resolvedStream is still Nothing.
            Return resolvedStream
        Catch ex As Exception
            If False Then
                mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Moves the first character of inKey and the character after each of the first three dashes
    ''' into processEdition and returns the rest. For "ABCD-EFGH-IJKL-MNOP-QRST" processEdition
    ''' gains "AEIM" and the result is "BCD-FGH-JKL-NOP-QRST"; the fourth dash and everything after
    ''' it are copied unchanged. An empty key, or one of the first three dashes as the last
    ''' character, throws and returns Nothing.
    ''' </summary>
    Private Function filter(ByVal inKey As String) As String
        Dim cIndex As Int32, sCount As Int32, returnString As String
        cIndex = 1
        sCount = 1
        returnString = Nothing
        Try
            processEdition &= inKey(0)
            Do While cIndex < inKey.Length
                If inKey(cIndex) = "-" And sCount < 4 Then
                    returnString &= inKey(cIndex)
                    processEdition &= inKey(cIndex + 1)
                    ' The extra step skips the character just moved into processEdition.
                    cIndex += 1
                    sCount += 1
                Else
                    returnString &= inKey(cIndex)
                End If
                cIndex += 1
            Loop
            Return returnString
        Catch ex As Exception
            If False Then
                mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Reads the program folder into curDirectory from SOFTWARE\getCorpAppName\Program in HKLM. The
    ''' key is created first so the read-only OpenSubKey below finds it; a missing value gives an
    ''' empty folder. Opening SOFTWARE for writing needs administrative rights, and without them the
    ''' Catch reads the value instead.
    ''' </summary>
    Public Sub progDirectory()
        Dim ky As RegistryKey = Nothing
        Try
            ky = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
            ky.CreateSubKey(getCorpAppName & "\Program").Close()
            ky.Close()
            ky = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Program", False)
            curDirectory = ky.GetValue("progDirectory", "")
            ky.Close()

        Catch ex As Exception
            ' Without the rights to write the key, the folder the installer named is still read.
            curDirectory = Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\" & getCorpAppName & "\Program", "progDirectory", "")
            If False Then
                mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Jet 4.0 connection string for the file chosen by getDatapath; each read of the property can
    ''' create the data folder and move the file.
    ''' </summary>
    Public ReadOnly Property GetConnection() As String
        Get
            Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & getDatapath()
        End Get

    End Property
    ''' <summary>
    ''' Returns the database path under curDirectory\data. When data has no DirectReminder.mad, one
    ''' in the program folder is first moved there; when data already has one, the other is left
    ''' alone. If the file is still not in data, the relative "data\DirectReminder.mad" comes back,
    ''' resolved against the process's current directory. Errors show a message and return Nothing.
    ''' </summary>
    Public Function getDatapath() As String
        Try
            If Directory.Exists(curDirectory & "\data") = False Then
                Directory.CreateDirectory(curDirectory & "\data")
            End If
            If File.Exists(curDirectory & "\DirectReminder.mad") Then
                If File.Exists(curDirectory & "\data\DirectReminder.mad") = False Then
                    ' Copy then delete: the source is removed only after the copy succeeded, and a
                    ' failed copy throws before the delete, leaving the original in place.
                    File.Copy(curDirectory & "\DirectReminder.mad", curDirectory & "\data\DirectReminder.mad", False)
                    File.Delete(curDirectory & "\DirectReminder.mad")
                End If
            End If
            If File.Exists(curDirectory & "\data\DirectReminder.mad") Then
                Return curDirectory & "\data\DirectReminder.mad"
            Else
                Return "data\DirectReminder.mad"
            End If
        Catch ex As Exception
            If False Then
                mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
            MsgBox(ex.Message)
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Creates DirectReminderData under the common application data folder when missing and returns
    ''' its path. On error it shows the message and still returns the same path.
    ''' </summary>
    Public Function getBackupDir() As String
        Try
            If Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\DirectReminderData") = False Then
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\DirectReminderData")
            End If
            Return Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\DirectReminderData"
        Catch ex As Exception
            MsgBox(ex.Message)
            Return Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\DirectReminderData"
        End Try

    End Function
    ''' <summary>
    ''' Copies the database over the file at m_backupFile, first creating Backup under getBackupDir.
    ''' Only IOException is caught, so other errors, such as denied access, reach the caller.
    ''' </summary>
    Public Function doBackup() As String
        Try
            ' getDatapath runs again at each use, so its folder check and move repeat each time.
            If File.Exists(getDatapath()) Then
                If Directory.Exists(getBackupDir() & "\Backup") = False Then
                    Directory.CreateDirectory(getBackupDir() & "\Backup")
                End If
                File.Copy(getDatapath(), m_backupFile, True)
                Return programLanguage.curLanguage.backupSucceeded
            Else
                Return programLanguage.curLanguage.backupFailed
            End If
        Catch ex As IOException
            MsgBox(ex.Message)
            Return programLanguage.curLanguage.backupFailed
        End Try
    End Function
    ''' <summary>
    ''' Copies the backup over the database. When no backup file exists the database is left as it
    ''' is and restoreFailed comes back.
    ''' </summary>
    Public Function doRestore() As String
        Try
            If File.Exists(m_backupFile) Then
                If Directory.Exists(getBackupDir() & "\Backup") = False Then
                    Directory.CreateDirectory(getBackupDir() & "\Backup")
                End If
                File.Copy(m_backupFile, getDatapath(), True)
                Return programLanguage.curLanguage.restoreSuceeded
            Else
                Return programLanguage.curLanguage.restoreFailed
            End If
        Catch ex As IOException
            MsgBox(ex.Message)
            Return programLanguage.curLanguage.restoreFailed
        End Try
    End Function
    ''' <summary>
    ''' Probes the Office 10.0, 11.0 and 12.0 keys under HKLM for Access's InstallRoot Path and
    ''' reports whether MSAccess.exe exists there. Only the first read probes; later reads return
    ''' the cached m_isAccessInstalled.
    ''' </summary>
    Public ReadOnly Property isAccessInstalled() As Boolean
        Get
            Dim ky As RegistryKey = Nothing
            If m_accessChecked = False Then
                m_accessChecked = True
                Dim index As Int32 = 10, accessPath As String = Nothing

                Try
                    ' The loop stops at the first version whose Path names an existing folder. A
                    ' Path naming a missing folder is cleared, so the next version is tried.
                    Do While accessPath = Nothing And index < 13
                        If ky IsNot Nothing Then ky.Close()
                        ky = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft", True)
                        ' Creating InstallRoot first lets the read-only open below find a key even
                        ' where that version is absent. This needs write access to HKLM, and
                        ' without it the Catch reports False.
                        ky.CreateSubKey("Office\" & index & ".0\Access\InstallRoot").Close()
                        ky.Close()
                        ky = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Office\" & index & ".0\Access\InstallRoot", False)
                        accessPath = ky.GetValue("Path", "")
                        If accessPath <> Nothing Then
                            If Directory.Exists(accessPath) = False Then
                                accessPath = Nothing
                            End If
                        End If
                        index += 1
                    Loop
                    ky.Close()
                    If accessPath <> Nothing Then
                        ' The file name is appended directly, so Path must end in a separator for
                        ' this test to find the file.
                        If File.Exists(accessPath & "MSAccess.exe") Then
                            m_isAccessInstalled = True
                            Return True
                        Else
                            m_isAccessInstalled = False
                            Return False
                        End If
                    Else
                        m_isAccessInstalled = False
                        Return False
                    End If


                Catch ex As Exception
                    If ky IsNot Nothing Then ky.Close()
                    If False Then
                        MsgBox(ex.ToString)
                    End If
                    m_isAccessInstalled = False
                    Return False
                End Try
            Else
                Return m_isAccessInstalled
            End If

        End Get
    End Property
    ''' <summary>
    ''' Compacts the database through Access automation. The database is copied to
    ''' repaireSource.dat, CompactRepair writes repaired.dat, that file is copied back over the
    ''' database, and both work files are deleted. When automatic is False a progress window owned
    ''' by frmFocus is shown. The result text reports CompactRepair's own success flag.
    ''' </summary>
    Public Function CompactandRepair(ByVal frmFocus As frmDirectReminder, Optional ByVal automatic As Boolean = False) As String
        Dim wAccess As Access.Application, prgShow As New frmProgress, complete As Boolean = False
        If automatic = False Then
            prgShow.Owner = frmFocus
            prgShow.returnFocus = True
            prgShow.Show()
            ' Now.Second runs from 0 to 59, so this step and the next three set 10 to 69, 20 to
            ' 79, 30 to 89 and 39 to 98 before the fixed 95 and 100. The bar can therefore move
            ' backwards at 95.
            prgShow.ProgressBar.Value = 10 + Now.Second
        End If
        wAccess = New Access.Application()

        Try
            ' Work files left by an earlier run are removed first, so CompactRepair starts with no
            ' file at its destination.
            If File.Exists(m_backupDirectory & "\repaireSource.dat") Then
                File.Delete(m_backupDirectory & "\repaireSource.dat")
            End If
            If File.Exists(m_backupDirectory & "\repaired.dat") Then
                File.Delete(m_backupDirectory & "\repaired.dat")
            End If
            prgShow.ProgressBar.Value = 20 + Now.Second
            File.Copy(getDatapath(), m_backupDirectory & "\repaireSource.dat", True)
            ' SetWarnings(False) turns off Access's system messages, so the compact does not stop
            ' at a confirmation prompt.
            wAccess.DoCmd.SetWarnings(False)

            complete = wAccess.CompactRepair(m_backupDirectory & "\repaireSource.dat", m_backupDirectory & "\repaired.dat")
            prgShow.ProgressBar.Value = 30 + Now.Second
            ' This copy runs whatever complete holds. If repaired.dat was not written, it throws a
            ' file-not-found IOException and compactFailed comes back.
            File.Copy(m_backupDirectory & "\repaired.dat", getDatapath(), True)
            prgShow.ProgressBar.Value = 39 + Now.Second
            If File.Exists(m_backupDirectory & "\repaireSource.dat") Then
                File.Delete(m_backupDirectory & "\repaireSource.dat")
            End If
            prgShow.ProgressBar.Value = 95
            If File.Exists(m_backupDirectory & "\repaired.dat") Then
                File.Delete(m_backupDirectory & "\repaired.dat")
            End If
            prgShow.ProgressBar.Value = 100
            prgShow.TopMost = False
            prgShow.Visible = False
            prgShow.Close()
            If complete Then
                Return programLanguage.curLanguage.compactSucess
            Else
                Return programLanguage.curLanguage.compactFailed
            End If
        Catch ex As IO.IOException
            prgShow.TopMost = False
            MsgBox(ex.Message)
            prgShow.Close()
            Return programLanguage.curLanguage.compactFailed
        Catch ex As Exception
            MsgBox(ex.Message)
            prgShow.Close()
            Return programLanguage.curLanguage.compactFailed
        End Try

    End Function
    ''' <summary>
    ''' A copy of the settings. Objects such as programLanguage and curReminder stay shared with
    ''' this instance.
    ''' </summary>
    Public Function doClone() As curConf
        ' MemberwiseClone copies field references, so arrays such as checked and checking, and the
        ' timer, start out shared with this instance. Without the new timer below, the clone's
        ' Duration would enable the original timer, whose Tick runs the original's check.
        Dim clone As curConf = CType(Me.MemberwiseClone(), curConf)
        ' The copy gets its own registration timer, joined to its own Tick handler.
        clone.tmrParaEntrar = New System.Windows.Forms.Timer With {.Interval = tmrParaEntrar.Interval}
        Return clone
    End Function
    ''' <summary>
    ''' The days of a backupInterval or updateInterval index: Daily 1, Weekly 7, Biweekly 14,
    ''' Monthly 30.
    ''' </summary>
    Public Shared Function calcDays(ByVal index As Int32) As Int32
        ' Any index other than Daily, Weekly and Biweekly, Monthly included, gives 30.
        Select Case index
            Case backupInterval.Daily
                Return 1
            Case backupInterval.Weekly
                Return 7
            Case backupInterval.Biweekly
                Return 14
            Case Else
                Return 30
        End Select
    End Function
    ''' <summary>
    ''' From the weekday (Sunday 0) of a day of the month, the weekday of the 1st counted Sunday 1
    ''' to Saturday 7. For example a Tuesday the 5th gives 6, a Friday the 1st.
    ''' </summary>
    Public Shared Function daysOfWeek(ByVal dayOfWeek As Int32, ByVal day As Int32) As Int32
        ' VB's Mod keeps the sign of the dividend, so the first Mod can be negative; adding 7 and
        ' taking Mod 7 again brings the value to 0..6. Tuesday the 5th: 2 - 5 + 1 = -2, -2 Mod 7 =
        ' -2, +7 gives 5, Mod 7 gives 5, +1 gives 6.
        Return ((dayOfWeek - day + 1) Mod 7 + 7) Mod 7 + 1
    End Function
    ''' <summary>
    ''' Wraps text at the spaces into lines of at most width characters; a longer word keeps a line
    ''' of its own.
    ''' </summary>
    Public Shared Function toParagraph(ByVal text As String, ByVal width As Int32) As String
        Dim paragraph As String = Nothing, line As String = Nothing
        If text = Nothing Then Return text
        ' Splitting on each single space turns consecutive spaces into empty words. An empty word
        ' that starts a line leaves the line empty, because an empty string compares equal to
        ' Nothing.
        For Each word As String In text.Split(" "c)
            If line = Nothing Then
                line = word
            ElseIf line.Length + 1 + word.Length > width Then
                paragraph &= line & vbCrLf
                line = word
            Else
                line &= " " & word
            End If
        Next
        Return paragraph & line
    End Function
    ''' <summary>
    ''' The text at url, or Nothing when it cannot be read.
    ''' </summary>
    Public Shared Function rURL(ByVal url As String) As String
        Dim client As New System.Net.WebClient
        Try
            Return client.DownloadString(url)
        Catch ex As Exception
            If False Then
                mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
            Return Nothing
        Finally
            ' Finally disposes the client on both the returning path and the failing path.
            client.Dispose()
        End Try
    End Function
    Private Shared m_engineUsers As New List(Of System.Threading.Thread)
    ''' <summary>
    ''' A thread claims the speech engine before it speaks (True) and frees it after (False). True
    ''' comes back while another thread still speaks with it, as when the options open during a
    ''' reading; a thread that has ended holds nothing. The engine number ("409", "C0A") does not
    ''' change this.
    ''' </summary>
    Public Shared Function printEngine(ByVal inUse As Boolean, ByVal engine As String) As Boolean
        Dim current As System.Threading.Thread = System.Threading.Thread.CurrentThread
        SyncLock m_engineUsers
            ' Each call first drops the current thread's own earlier claim and every thread that
            ' has ended, so only other live threads are counted. Example: A claims and gets False;
            ' B claims while A speaks and gets True; A frees and only B is left in the list.
            m_engineUsers.RemoveAll(Function(user) user Is current OrElse Not user.IsAlive)
            ' A False call only removes the thread and always returns False.
            printEngine = inUse AndAlso m_engineUsers.Count > 0
            ' A thread that claims twice is still listed once, since its earlier entry was removed
            ' above.
            If inUse Then m_engineUsers.Add(current)
        End SyncLock
    End Function
    ''' <summary>
    ''' The program's language edition.
    ''' </summary>
    Public Shared ReadOnly Property languageVersion() As language.Language
        Get
            Return language.Language.English
        End Get
    End Property
    ''' <summary>
    ''' State of the reminder being handled; activeReminder chooses whether the cell fields or the
    ''' list fields are read by the three properties below.
    ''' </summary>
    Public Class aReminder
        Public reminderMSeconds As Double = -1
        Public trackMaxMinsPerCall As Double = 0
        Public trackingMinsPerCall As Boolean = False
        Public reminderMSecondsActive As Boolean = False
        Public activeReminder As Boolean = False
        Public numberOfTriesRemaining As Int32 = 0
        Public curTries As Int32 = 0
        Public tryInterval As Int32 = 0
        Public reminderID As Int32 = -1
        Public curReminderTime As String = Nothing
        Public curReminderDate As String = Nothing
        Public probeReminder As String = Nothing
        Public onCell As Boolean = False
        Public cellReminder As String = Nothing, cellPhoneNumber As String = Nothing, cellOwner As String = Nothing
        Public listPhoneNumber As String = Nothing, listReminder As String = Nothing, listOwner As String = Nothing
        Public ReadOnly Property curReminder() As String
            Get
                ' An empty value compares equal to Nothing and also yields Nothing. Reminder and
                ' owner texts get a period and two spaces appended, while the phone number comes
                ' back as stored.
                If activeReminder Then
                    If cellReminder <> Nothing Then
                        Return cellReminder & ".  "
                    End If
                Else
                    If listReminder <> Nothing Then
                        Return listReminder & ".  "
                    End If
                End If
                Return Nothing
            End Get
        End Property
        Public ReadOnly Property curOwner() As String
            Get
                If activeReminder Then
                    If cellOwner <> Nothing Then
                        Return cellOwner & ".  "
                    End If
                Else
                    If listOwner <> Nothing Then
                        Return listOwner & ".  "
                    End If
                End If
                Return Nothing
            End Get
        End Property
        Public ReadOnly Property curPhoneNumber() As String
            Get
                If activeReminder Then
                    If cellPhoneNumber <> Nothing Then
                        Return cellPhoneNumber
                    End If
                Else
                    If listPhoneNumber <> Nothing Then
                        Return listPhoneNumber
                    End If
                End If
                Return Nothing
            End Get

        End Property
    End Class
    ''' <summary>
    ''' One reminder row's values; type comes from the constructor, and tries and interval default
    ''' to Three and TwoHours.
    ''' </summary>
    Public Class aRecord
        Public type As String, owner As String, cellNumber As String, reminder As String, laFecha As String, theTime As String
        Public theTries As Tries = Tries.Three
        Public Intervals As tryInterval = tryInterval.TwoHours
        Public reminderID As Int32 = 0, onCell As Boolean = True, VoiceSMS As Boolean = False

        Public Sub New(Optional ByVal defaultType As String = Nothing)
            type = defaultType
        End Sub

    End Class
    ''' <summary>
    ''' Turns a time into indexes for 12-hour pickers: the hour, the five-minute step and the AM/PM
    ''' designator.
    ''' </summary>
    Public Class laHora
        Private m_hora As Int32 = 0
        Private m_minutos As Int32 = 0
        Public meridiano As String = Nothing
        Public WriteOnly Property unaHora() As Date
            Set(ByVal value As Date)
                m_hora = value.Hour
                m_minutos = value.Minute
                ' The "tt" format gives the current culture's AM/PM designator.
                meridiano = Format(value, "tt")
            End Set
        End Property
        Public Property minutos() As Int32
            Get
                ' Returns the five-minute step, truncated: 37 minutes gives 7.4, hence 7, and 59
                ' gives 11. The setter stores raw minutes, so setting 7 and then reading gives 1.
                Return Decimal.ToInt32(CDec(m_minutos / 5))
            End Get
            Set(ByVal value As Int32)
                m_minutos = value
            End Set
        End Property
        Public Property hora() As Int32
            Get
                ' Midnight (hour 0) is 12 AM, the last of the twelve hours.
                If m_hora = 0 Then Return 11
                ' Zero-based index on a 1 to 12 clock: hour 1 gives 0, 12 gives 11, 13 gives 0 and
                ' 23 gives 10. The setter stores raw hours.
                If m_hora < 13 Then
                    Return m_hora - 1
                Else
                    Return (m_hora - 12) - 1
                End If
            End Get
            Set(ByVal value As Int32)
                m_hora = value
            End Set
        End Property
        Public ReadOnly Property curhour() As String
            Get
                ' Hours 13 to 23 become 1 to 11, and 12 stays 12.
                If m_hora < 13 Then
                    Return m_hora.ToString()
                Else
                    Return (m_hora - 12).ToString()
                End If
            End Get
        End Property
        Public ReadOnly Property losMinutos() As String
            Get
                ' Minutes below 10 get a leading zero, so 5 shows as "05".
                If m_minutos < 10 Then
                    Return "0" & m_minutos.ToString
                Else
                    Return m_minutos.ToString
                End If

            End Get
        End Property
    End Class
    Public Class DeviceLine
        Public m_Name As String
        Public m_ID As Int32
        ''' <summary>
        ''' List controls display an item through ToString, so the name is what appears.
        ''' </summary>
        Public Overrides Function ToString() As String
            Try
                Return Me.m_Name
            Catch ex As Exception
                Return Nothing
            End Try

        End Function
    End Class
    ''' <summary>
    ''' Keeps recent reminder IDs in a fixed ring, so a call can be looked up or cancelled by ID.
    ''' </summary>
    Public Class dCallsManager
        Private ReminderIDs(64) As Int32
        Private curCallIndex As Int32 = 0, curId As Int32 = 0, insertIndex As Int32 = 0

        Public Sub addCall(ByVal inID As Int32)
            Try
                ReminderIDs.SetValue(inID, insertIndex)
                ' Slots 0 to 62 are filled in turn, and after slot 62 the index wraps to 0. The
                ' 64th ID therefore overwrites the first, and slots 63 and 64 stay 0.
                If insertIndex < 62 Then
                    insertIndex += 1
                Else
                    insertIndex = 0
                End If
            Catch ex As Exception
                If False Then
                    mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                    MsgBox(ex.ToString)
                End If
            End Try
        End Sub
        ''' <summary>
        ''' Scans all 65 slots. Unused and cancelled slots hold 0, so an ID of 0 always matches.
        ''' With no match the function ends without a value and returns False.
        ''' </summary>
        Public Function checkCall(ByVal inID As Int32) As Boolean
            Try
                For Each curId In ReminderIDs
                    If curId = inID Then Return True
                Next
            Catch ex As Exception
                If False Then
                    mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                    MsgBox(ex.ToString)
                End If
            End Try
        End Function
        ''' <summary>
        ''' Zeroes every slot holding outID, duplicates included. insertIndex does not move, so a
        ''' cancelled slot is refilled only when the ring comes round to it.
        ''' </summary>
        Public Sub cancelID(ByVal outID As Int32)
            Try
                curCallIndex = 0
                For Each curId In ReminderIDs
                    If curId = outID Then ReminderIDs.SetValue(0, curCallIndex)
                    curCallIndex += 1
                Next
            Catch ex As Exception
                If False Then
                    mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                    MsgBox(ex.ToString)
                End If
            End Try

        End Sub

    End Class
    Partial Public Class obscure
        ' Defines the encryption algorithm
        Private m_des As New TripleDESCryptoServiceProvider
        ''' <summary>
        ''' Strings become bytes as UTF-8 before encryption and are read back as UTF-8 after
        ''' decryption.
        ''' </summary>
        Private m_utf8 As New UTF8Encoding
        ''' <summary>
        ''' Held as given. TripleDES needs a 16- or 24-byte key and an 8-byte IV; otherwise creating
        ''' the transform throws and the methods return Nothing.
        ''' </summary>
        Private m_key() As Byte, m_iv() As Byte

        ' Constructor
        Public Sub New(ByVal key() As Byte, ByVal iv() As Byte)
            Try
                Me.m_key = key
                Me.m_iv = iv
            Catch ex As Exception
                If False Then
                    mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                    MsgBox(ex.ToString)
                End If
            End Try

        End Sub


        ' Public support for Byte()
        Public Function Encrypt(ByVal input() As Byte) As Byte()
            Try
                ' A new encryptor is created from the stored key and IV on every call.
                Return Transform(input, m_des.CreateEncryptor(m_key, m_iv))
            Catch ex As Exception
                If False Then
                    mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                    MsgBox(ex.ToString)
                End If
                Return Nothing
            End Try
        End Function
        Public Function Decrypt(ByVal input() As Byte) As Byte()
            Try
                Return Transform(input, m_des.CreateDecryptor(m_key, m_iv))
            Catch ex As Exception
                If False Then
                    MsgBox(ex.ToString)
                End If
                Return Nothing
            End Try
        End Function

        ' Public support for String
        Public Function Encrypt(ByVal text As String) As String
            Try
                Dim input() As Byte = m_utf8.GetBytes(text)
                Dim output() As Byte = Transform(input, m_des.CreateEncryptor(m_key, m_iv))
                ' The cipher bytes come back as Base64, which is the form Decrypt(String) and
                ' desolve expect.
                Return System.Convert.ToBase64String(output)
            Catch ex As Exception
                If False Then
                    mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                    MsgBox(ex.ToString)
                End If
                Return Nothing
            End Try
        End Function
        Public Function Decrypt(ByVal text As String) As String
            Try
                ' Text that is not valid Base64 throws here, and Decrypt returns Nothing.
                Dim input() As Byte = System.Convert.FromBase64String(text)
                Dim output() As Byte = Transform(input, m_des.CreateDecryptor(m_key, m_iv))
                Return m_utf8.GetString(output)
            Catch ex As Exception
                If False Then
                    mDebug.WriteTest(text, "Decrypt", True)
                    mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                    MsgBox(ex.ToString)
                End If
                Return Nothing
            End Try
        End Function


    End Class


End Class
