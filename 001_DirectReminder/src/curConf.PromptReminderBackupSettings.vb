Imports Microsoft.Win32
Imports Microsoft.VisualBasic.ControlChars
Imports System.Security.Cryptography

Partial Public Class curConf

#Region " Private Property "
    ''' <summary>
    ''' Backing fields hold the current values. The setters below assign these fields before writing
    ''' to the registry, so they stay in step with what the caller set even when the registry write
    ''' fails.
    ''' </summary>
    Private m_VMPrompt As Integer
    ''' <summary>
    ''' The connection fields from here to m_MaxMinperCall back the four properties saved under
    ''' Settings\Connection. Their getters return the field directly, so until something assigns
    ''' them they hold the Integer default of 0.
    ''' </summary>
    Private m_CallingMinutes As Integer
    Private m_MinBetweenCalls As Integer
    Private m_MaxMinperCall As Integer
    ''' <summary>
    ''' The prompt fields from here to m_missKeyPrompt start out as False for the Booleans and
    ''' Nothing for the Strings until they are assigned.
    ''' </summary>
    Private m_enableGoodByePrompt As Boolean
    Private m_goodByePrompt As String
    Private m_enableGreetingPrompt As Boolean
    Private m_greetingPrompt As String
    Private m_includeMsgOriginator As Boolean
    Private m_enableMissKeyPrompt As Boolean
    Private m_missKeyPrompt As String
    ''' <summary>
    ''' The fields from m_choosenEngine to m_reminderRetry back the properties saved under
    ''' Settings\Reminders, and m_language holds an enum value rather than text.
    ''' </summary>
    Private m_choosenEngine As String
    Private m_savedRate As Integer
    Private m_savedVolume As Integer
    Private m_enableTextMessage As Boolean
    Private m_phoneReminderInterval As Integer
    Private m_enableIncludeDate As Boolean
    Private m_language As language.Language
    Private m_minuteSlider As Boolean
    Private m_reminderRetry As Integer
    ''' <summary>
    ''' The backup fields are saved under Settings\Backup, and m_backupDirectory is also used by its
    ''' getter to check and create a folder on disk.
    ''' </summary>
    Private m_automaticDataCompact As Boolean
    Private m_automaticDataBackup As Boolean
    Private m_backupInterval As backupInterval
    ''' <summary>
    ''' If this field is still Nothing when backupDirectory is read, Directory.Exists returns False
    ''' and CreateDirectory then throws ArgumentNullException to the caller.
    ''' </summary>
    Private m_backupDirectory As String
    Private m_backupDays As Integer
#End Region


#Region " SETTINGS PROPERTY (connection) read / write "
    ''' <summary>
    ''' Every setter follows one pattern. It stores the value in its field first, then writes it
    ''' under SOFTWARE\getCorpAppName\Settings\group in HKEY_LOCAL_MACHINE. Getters only return the
    ''' field and never read the registry.
    ''' </summary>
    Public Property VMPrompt() As Integer
        Get
            Return m_VMPrompt
        End Get
        Set(ByVal Value As Integer)
            ' The key variable is declared outside the Try and starts as Nothing, so the Catch can
            ' test it before closing whatever key was opened.
            Dim objRegkey As RegistryKey = Nothing
            Try
                ' The field is assigned first, inside the Try, so the getter returns the new value
                ' even when the SOFTWARE key cannot be opened.
                m_VMPrompt = Value
                ' SOFTWARE is opened writable so CreateSubKey can make the whole
                ' Settings\Connection path if it is missing. The key that CreateSubKey returns is
                ' not kept.
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                ' The path is relative to the SOFTWARE key just opened. CreateSubKey makes every
                ' missing level in one call and simply opens the path when it already exists, so
                ' calling it on each set is harmless.
                objRegkey.CreateSubKey(getCorpAppName & "\Settings\Connection")
                ' The path is opened again, with writable set to True, because SetValue needs a
                ' key opened for writing.
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Settings\Connection", True)
                ' An Integer passed to SetValue is stored as a DWORD value.
                objRegkey.SetValue("VMPrompt", m_VMPrompt)
                ' Close runs only on the success path. Any exception before it jumps straight to
                ' the Catch.
                objRegkey.Close()
            Catch ex As Exception
                ' Every failure ends here with no message and no rethrow, for example missing
                ' rights to write under HKEY_LOCAL_MACHINE. A caller therefore cannot tell a value
                ' that was saved from one that only changed the field.
                If objRegkey IsNot Nothing Then objRegkey.Close()
            End Try
        End Set
    End Property

    ''' <summary>
    ''' This follows the same steps as VMPrompt and stores the value named CallingMinutes as a DWORD
    ''' under Settings\Connection.
    ''' </summary>
    Public Property CallingMinutes() As Integer
        Get
            Return m_CallingMinutes
        End Get
        Set(ByVal Value As Integer)
            Dim objRegkey As RegistryKey = Nothing
            Try
                ' Because this assignment comes before any registry call, a failed save still
                ' leaves the new minutes in effect for this instance.
                m_CallingMinutes = Value
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                objRegkey.CreateSubKey(getCorpAppName & "\Settings\Connection")
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Settings\Connection", True)
                objRegkey.SetValue("CallingMinutes", m_CallingMinutes)
                objRegkey.Close()
            Catch ex As Exception
                If objRegkey IsNot Nothing Then objRegkey.Close()
            End Try
        End Set
    End Property
    ''' <summary>
    ''' The value is stored as a DWORD named MinBetweenCalls. Nothing here checks it against
    ''' CallingMinutes or MaxMinperCall, so any combination of the three can be saved.
    ''' </summary>
    Public Property MinBetweenCalls() As Integer
        Get
            Return m_MinBetweenCalls
        End Get
        Set(ByVal Value As Integer)
            Dim objRegkey As RegistryKey = Nothing

            Try
                ' The field is updated before the registry is touched, which keeps the in-memory
                ' value equal to what the caller set.
                m_MinBetweenCalls = Value

                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                ' Connection values all share the same subkey, so each setter recreates or reuses
                ' the same path.
                objRegkey.CreateSubKey(getCorpAppName & "\Settings\Connection")
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Settings\Connection", True)
                objRegkey.SetValue("MinBetweenCalls", m_MinBetweenCalls)
                objRegkey.Close()
            Catch ex As Exception
                If objRegkey IsNot Nothing Then objRegkey.Close()
            End Try
        End Set
    End Property
    ''' <summary>
    ''' The value is stored as a DWORD named MaxMinperCall under Settings\Connection. It is not
    ''' compared with MinBetweenCalls, and zero or negative numbers are written as given.
    ''' </summary>
    Public Property MaxMinperCall() As Integer
        Get
            Return m_MaxMinperCall
        End Get
        Set(ByVal Value As Integer)
            Dim objRegkey As RegistryKey = Nothing
            Try
                m_MaxMinperCall = Value
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                objRegkey.CreateSubKey(getCorpAppName & "\Settings\Connection")
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Settings\Connection", True)
                objRegkey.SetValue("MaxMinperCall", m_MaxMinperCall)
                objRegkey.Close()
            Catch ex As Exception
                If objRegkey IsNot Nothing Then objRegkey.Close()
            End Try
        End Set
    End Property


#End Region

#Region " SETTINGS PROPERTY (prompts) read / write "

    ''' <summary>
    ''' The flag is stored under Settings\Prompts as the text "True" or "False" in the value
    ''' enableGoodByePrompt, apart from the goodbye text itself.
    ''' </summary>
    Public Property enableGoodByePrompt() As Boolean
        Get
            Return m_enableGoodByePrompt
        End Get
        Set(ByVal Value As Boolean)
            Dim objRegkey As RegistryKey = Nothing
            Try
                ' The flag is set before the save is tried, so a swallowed registry error leaves
                ' the new setting active only in memory.
                m_enableGoodByePrompt = Value
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                ' Prompt settings live under Settings\Prompts. Each prompt text and its enable
                ' flag are separate values, so turning a prompt off leaves its text stored.
                objRegkey.CreateSubKey(getCorpAppName & "\Settings\Prompts")
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Settings\Prompts", True)
                ' A Boolean is not an integer type, so SetValue stores it as the string "True" or
                ' "False" rather than as a DWORD. Anything reading it back has to parse the text.
                objRegkey.SetValue("enableGoodByePrompt", m_enableGoodByePrompt)
                objRegkey.Close()
            Catch ex As Exception
                If objRegkey IsNot Nothing Then objRegkey.Close()
            End Try
        End Set
    End Property
    ''' <summary>
    ''' The goodbye text is stored as REG_SZ in the value goodByePrompt, and any string, including
    ''' an empty one, is written as is.
    ''' </summary>
    Public Property goodByePrompt() As String
        Get
            Return m_goodByePrompt
        End Get
        Set(ByVal Value As String)
            Dim objRegkey As RegistryKey = Nothing
            Try
                m_goodByePrompt = Value
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                objRegkey.CreateSubKey(getCorpAppName & "\Settings\Prompts")
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Settings\Prompts", True)
                ' Strings are stored as REG_SZ. Passing Nothing to SetValue throws
                ' ArgumentNullException, which the Catch swallows. The field then holds Nothing
                ' while the registry keeps the earlier text.
                objRegkey.SetValue("goodByePrompt", m_goodByePrompt)
                objRegkey.Close()
            Catch ex As Exception
                If objRegkey IsNot Nothing Then objRegkey.Close()
            End Try
        End Set
    End Property
    ''' <summary>
    ''' The greeting flag is stored as "True"/"False" text in enableGreetingPrompt under
    ''' Settings\Prompts, following the same steps as enableGoodByePrompt.
    ''' </summary>
    Public Property enableGreetingPrompt() As Boolean
        Get
            Return m_enableGreetingPrompt
        End Get
        Set(ByVal Value As Boolean)
            Dim objRegkey As RegistryKey = Nothing
            Try
                m_enableGreetingPrompt = Value
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                objRegkey.CreateSubKey(getCorpAppName & "\Settings\Prompts")
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Settings\Prompts", True)
                objRegkey.SetValue("enableGreetingPrompt", m_enableGreetingPrompt)
                objRegkey.Close()
            Catch ex As Exception
                If objRegkey IsNot Nothing Then objRegkey.Close()
            End Try
        End Set
    End Property
    ''' <summary>
    ''' The greeting text is stored as REG_SZ under Settings\Prompts. A Nothing value is rejected by
    ''' SetValue and lost in the Catch, as with goodByePrompt.
    ''' </summary>
    Public Property greetingPrompt() As String
        Get
            Return m_greetingPrompt
        End Get
        Set(ByVal Value As String)
            Dim objRegkey As RegistryKey = Nothing
            Try
                m_greetingPrompt = Value
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                objRegkey.CreateSubKey(getCorpAppName & "\Settings\Prompts")
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Settings\Prompts", True)
                ' The greeting text is written whether or not enableGreetingPrompt is set. The two
                ' values are independent.
                objRegkey.SetValue("greetingPrompt", m_greetingPrompt)
                objRegkey.Close()
            Catch ex As Exception
                If objRegkey IsNot Nothing Then objRegkey.Close()
            End Try
        End Set
    End Property
    ''' <summary>
    ''' This flag is kept with the prompt settings under Settings\Prompts rather than with the
    ''' reminder options, and it is written as "True"/"False" text.
    ''' </summary>
    Public Property includeMsgOriginator() As Boolean
        Get
            Return m_includeMsgOriginator
        End Get
        Set(ByVal Value As Boolean)
            Dim objRegkey As RegistryKey = Nothing
            Try
                ' As in every setter here, the field changes first, so the getter reflects the
                ' caller's choice whatever the registry does.
                m_includeMsgOriginator = Value
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                objRegkey.CreateSubKey(getCorpAppName & "\Settings\Prompts")
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Settings\Prompts", True)
                objRegkey.SetValue("includeMsgOriginator", m_includeMsgOriginator)
                objRegkey.Close()
            Catch ex As Exception
                If objRegkey IsNot Nothing Then objRegkey.Close()
            End Try
        End Set
    End Property
    ''' <summary>
    ''' The missed-key flag is stored as "True"/"False" text in enableMissKeyPrompt. It is
    ''' independent of the missKeyPrompt text, which stays stored when the flag is off.
    ''' </summary>
    Public Property enableMissKeyPrompt() As Boolean
        Get
            Return m_enableMissKeyPrompt
        End Get
        Set(ByVal Value As Boolean)
            Dim objRegkey As RegistryKey = Nothing
            Try
                m_enableMissKeyPrompt = Value
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                objRegkey.CreateSubKey(getCorpAppName & "\Settings\Prompts")
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Settings\Prompts", True)
                objRegkey.SetValue("enableMissKeyPrompt", m_enableMissKeyPrompt)
                objRegkey.Close()
            Catch ex As Exception
                If objRegkey IsNot Nothing Then objRegkey.Close()
            End Try
        End Set
    End Property
    ''' <summary>
    ''' The missed-key text is stored as REG_SZ in missKeyPrompt under Settings\Prompts.
    ''' </summary>
    Public Property missKeyPrompt() As String
        Get
            Return m_missKeyPrompt
        End Get
        Set(ByVal Value As String)
            Dim objRegkey As RegistryKey = Nothing
            Try
                m_missKeyPrompt = Value
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                objRegkey.CreateSubKey(getCorpAppName & "\Settings\Prompts")
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Settings\Prompts", True)
                ' The missed-key text is stored the same way as the other prompts. An empty string
                ' is written as an empty REG_SZ, not removed.
                objRegkey.SetValue("missKeyPrompt", m_missKeyPrompt)
                objRegkey.Close()
            Catch ex As Exception
                If objRegkey IsNot Nothing Then objRegkey.Close()
            End Try
        End Set
    End Property

#End Region

#Region " SETTINGS PROPERTY (Reminders) read / write "

    ''' <summary>
    ''' The engine name is stored as REG_SZ in a value spelled choosenEngine, and anything reading
    ''' it back must use that exact spelling.
    ''' </summary>
    Public Property choosenEngine() As String
        Get
            Return m_choosenEngine
        End Get
        Set(ByVal Value As String)
            Dim objRegkey As RegistryKey = Nothing
            Try
                m_choosenEngine = Value
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                ' Engine, volume, rate, text message, interval, date, language, slider and retry
                ' options all share Settings\Reminders.
                objRegkey.CreateSubKey(getCorpAppName & "\Settings\Reminders")
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Settings\Reminders", True)
                ' A Nothing engine name makes SetValue throw. The Catch then hides that, leaving
                ' the field as Nothing and the earlier stored name in place.
                objRegkey.SetValue("choosenEngine", m_choosenEngine)
                objRegkey.Close()
            Catch ex As Exception
                If objRegkey IsNot Nothing Then objRegkey.Close()
            End Try
        End Set
    End Property

    ''' <summary>
    ''' The volume is stored as a DWORD named savedVolume under Settings\Reminders.
    ''' </summary>
    Public Property savedVolume() As Integer
        Get
            Return m_savedVolume
        End Get
        Set(ByVal Value As Integer)
            Dim objRegkey As RegistryKey = Nothing
            Try
                m_savedVolume = Value
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                objRegkey.CreateSubKey(getCorpAppName & "\Settings\Reminders")
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Settings\Reminders", True)
                ' Volume and rate are stored as plain integers. No range is enforced here, so any
                ' Integer the caller passes is written.
                objRegkey.SetValue("savedVolume", m_savedVolume)
                objRegkey.Close()
            Catch ex As Exception
                If objRegkey IsNot Nothing Then objRegkey.Close()
            End Try
        End Set
    End Property
    ''' <summary>
    ''' The rate is stored as a DWORD named savedRate beside savedVolume. As with volume, no range
    ''' is checked, so negative numbers are written as given.
    ''' </summary>
    Public Property savedRate() As Integer
        Get
            Return m_savedRate
        End Get
        Set(ByVal Value As Integer)
            Dim objRegkey As RegistryKey = Nothing
            Try
                m_savedRate = Value
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                objRegkey.CreateSubKey(getCorpAppName & "\Settings\Reminders")
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Settings\Reminders", True)
                objRegkey.SetValue("savedRate", m_savedRate)
                objRegkey.Close()
            Catch ex As Exception
                If objRegkey IsNot Nothing Then objRegkey.Close()
            End Try
        End Set
    End Property
    ''' <summary>
    ''' The text-message flag is stored as "True"/"False" text in enableTextMessage under
    ''' Settings\Reminders.
    ''' </summary>
    Public Property enableTextMessage() As Boolean
        Get
            Return m_enableTextMessage
        End Get
        Set(ByVal Value As Boolean)
            Dim objRegkey As RegistryKey = Nothing
            Try
                m_enableTextMessage = Value
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                objRegkey.CreateSubKey(getCorpAppName & "\Settings\Reminders")
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Settings\Reminders", True)
                objRegkey.SetValue("enableTextMessage", m_enableTextMessage)
                objRegkey.Close()
            Catch ex As Exception
                If objRegkey IsNot Nothing Then objRegkey.Close()

            End Try
        End Set
    End Property
    ''' <summary>
    ''' The interval is stored as a DWORD named phoneReminderInterval, and any Integer is accepted,
    ''' including zero.
    ''' </summary>
    Public Property phoneReminderInterval() As Integer
        Get
            Return m_phoneReminderInterval
        End Get
        Set(ByVal Value As Integer)
            Dim objRegkey As RegistryKey = Nothing
            Try
                m_phoneReminderInterval = Value
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                objRegkey.CreateSubKey(getCorpAppName & "\Settings\Reminders")
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Settings\Reminders", True)
                ' A negative Integer is kept as the same 32-bit DWORD pattern and comes back as
                ' the same negative Integer through GetValue. For example, -1 is stored as
                ' 0xFFFFFFFF.
                objRegkey.SetValue("phoneReminderInterval", m_phoneReminderInterval)
                objRegkey.Close()
            Catch ex As Exception
                If objRegkey IsNot Nothing Then objRegkey.Close()
            End Try
        End Set
    End Property
    ''' <summary>
    ''' The date flag is stored as "True"/"False" text in enableIncludeDate under
    ''' Settings\Reminders.
    ''' </summary>
    Public Property enableIncludeDate() As Boolean
        Get
            Return m_enableIncludeDate
        End Get
        Set(ByVal Value As Boolean)
            Dim objRegkey As RegistryKey = Nothing
            Try
                m_enableIncludeDate = Value
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                objRegkey.CreateSubKey(getCorpAppName & "\Settings\Reminders")
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Settings\Reminders", True)
                objRegkey.SetValue("enableIncludeDate", m_enableIncludeDate)
                objRegkey.Close()
            Catch ex As Exception
                If objRegkey IsNot Nothing Then objRegkey.Close()
            End Try
        End Set
    End Property

    ''' <summary>
    ''' The property name, the field m_language and the registry value name "language" all differ.
    ''' Code that reads the setting back has to use "language".
    ''' </summary>
    Public Property curLanguage() As language.Language
        Get
            Return m_language
        End Get
        Set(ByVal Value As language.Language)
            Dim objRegkey As RegistryKey = Nothing
            Try
                ' The enum field is set before the save, so the language in memory changes even if
                ' the write fails.
                m_language = Value
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                objRegkey.CreateSubKey(getCorpAppName & "\Settings\Reminders")
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Settings\Reminders", True)
                ' CInt gives the enum's underlying number, so the language is stored as a DWORD,
                ' not as its name. For example, a member whose value is 2 is stored as 2.
                objRegkey.SetValue("language", CInt(m_language))
                objRegkey.Close()
            Catch ex As Exception
                If objRegkey IsNot Nothing Then objRegkey.Close()
            End Try
        End Set
    End Property
    ''' <summary>
    ''' The slider flag is written to minuteSlider under Settings\Reminders.
    ''' </summary>
    Public Property minuteSlider() As Boolean
        Get
            Return m_minuteSlider
        End Get
        Set(ByVal Value As Boolean)
            Dim objRegkey As RegistryKey = Nothing
            Try
                m_minuteSlider = Value
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                objRegkey.CreateSubKey(getCorpAppName & "\Settings\Reminders")
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Settings\Reminders", True)
                ' Stored as "True"/"False" text like the other Boolean settings.
                objRegkey.SetValue("minuteSlider", m_minuteSlider)
                objRegkey.Close()
            Catch ex As Exception
                If objRegkey IsNot Nothing Then objRegkey.Close()
            End Try
        End Set
    End Property
    ''' <summary>
    ''' The retry count is stored as a DWORD named reminderRetry. Zero or negative counts are
    ''' written unchanged, since no limit is applied here.
    ''' </summary>
    Public Property reminderRetry() As Integer
        Get
            Return m_reminderRetry
        End Get
        Set(ByVal Value As Integer)
            Dim objRegkey As RegistryKey = Nothing
            Try
                m_reminderRetry = Value
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                objRegkey.CreateSubKey(getCorpAppName & "\Settings\Reminders")
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Settings\Reminders", True)
                objRegkey.SetValue("reminderRetry", m_reminderRetry)
                objRegkey.Close()
            Catch ex As Exception
                If objRegkey IsNot Nothing Then objRegkey.Close()
            End Try
        End Set
    End Property

#End Region

#Region " SETTINGS PROPERTY (backup) read / write "

    ''' <summary>
    ''' The compaction flag is stored as "True"/"False" text in automaticDataCompact under
    ''' Settings\Backup.
    ''' </summary>
    Public Property automaticDataCompact() As Boolean
        Get
            Return m_automaticDataCompact
        End Get
        Set(ByVal Value As Boolean)
            Dim objRegkey As RegistryKey = Nothing
            Try
                m_automaticDataCompact = Value
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                ' Backup options are kept apart from the reminder options under Settings\Backup.
                objRegkey.CreateSubKey(getCorpAppName & "\Settings\Backup")
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Settings\Backup", True)
                objRegkey.SetValue("automaticDataCompact", m_automaticDataCompact)
                objRegkey.Close()
            Catch ex As Exception
                If objRegkey IsNot Nothing Then objRegkey.Close()
            End Try
        End Set
    End Property

    ''' <summary>
    ''' The backup flag is stored as "True"/"False" text in automaticDataBackup. It is saved
    ''' independently of backupIntervalProperty, backupDirectory and backupDays.
    ''' </summary>
    Public Property automaticDataBackup() As Boolean
        Get
            Return m_automaticDataBackup
        End Get
        Set(ByVal Value As Boolean)
            Dim objRegkey As RegistryKey = Nothing
            Try
                m_automaticDataBackup = Value

                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                objRegkey.CreateSubKey(getCorpAppName & "\Settings\Backup")
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Settings\Backup", True)
                objRegkey.SetValue("automaticDataBackup", m_automaticDataBackup)
                objRegkey.Close()
            Catch ex As Exception
                If objRegkey IsNot Nothing Then objRegkey.Close()
            End Try
        End Set
    End Property
    ''' <summary>
    ''' The property name is backupIntervalProperty, but the registry value is named backupInterval
    ''' and holds the enum's integer.
    ''' </summary>
    Public Property backupIntervalProperty() As backupInterval
        Get
            Return m_backupInterval
        End Get
        Set(ByVal Value As backupInterval)
            Dim objRegkey As RegistryKey = Nothing
            Try
                m_backupInterval = Value
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                objRegkey.CreateSubKey(getCorpAppName & "\Settings\Backup")
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Settings\Backup", True)
                ' As with the language, the interval is stored as its underlying integer, so
                ' renaming members keeps stored values valid but renumbering them does not.
                objRegkey.SetValue("backupInterval", CInt(m_backupInterval))
                objRegkey.Close()
            Catch ex As Exception
                If objRegkey IsNot Nothing Then objRegkey.Close()
            End Try
        End Set
    End Property
    ''' <summary>
    ''' The backup folder path is saved as REG_SZ in backupDirectory. Unlike the other getters, this
    ''' getter has a side effect on disk.
    ''' </summary>
    Public Property backupDirectory() As String
        Get
            ' Reading this property creates the folder when it does not exist, so a get touches
            ' the disk. Errors from CreateDirectory are not caught here and reach the caller.
            If Not System.IO.Directory.Exists(m_backupDirectory) Then
                System.IO.Directory.CreateDirectory(m_backupDirectory)
            End If
            ' The path is returned exactly as stored. A relative path is resolved by the Directory
            ' calls against the process's current directory.
            Return m_backupDirectory
        End Get
        Set(ByVal Value As String)
            Dim objRegkey As RegistryKey = Nothing
            Try
                ' The path is neither checked nor created when set. Only the getter does that, on
                ' the next read.
                m_backupDirectory = Value
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                objRegkey.CreateSubKey(getCorpAppName & "\Settings\Backup")
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Settings\Backup", True)
                objRegkey.SetValue("backupDirectory", m_backupDirectory)
                objRegkey.Close()
            Catch ex As System.IO.IOException
                MsgBox(ex.Message)
            Catch ex As Exception
                If objRegkey IsNot Nothing Then objRegkey.Close()
            End Try
        End Set
    End Property
    ''' <summary>
    ''' The number of days is stored as a DWORD named backupDays under Settings\Backup.
    ''' </summary>
    Public Property backupDays() As Integer
        Get
            Return m_backupDays
        End Get
        Set(ByVal Value As Integer)
            Dim objRegkey As RegistryKey = Nothing
            Try
                ' The field is assigned before the registry write, so the new day count is in
                ' effect for this instance even if saving fails.
                m_backupDays = Value
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                objRegkey.CreateSubKey(getCorpAppName & "\Settings\Backup")
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Settings\Backup", True)
                ' Stored as a DWORD. Zero or negative values are written as given, since nothing
                ' here limits the range.
                objRegkey.SetValue("backupDays", m_backupDays)
                objRegkey.Close()
            Catch ex As System.IO.IOException
                MsgBox(ex.Message)
            Catch ex As Exception
                If objRegkey IsNot Nothing Then objRegkey.Close()
            End Try
        End Set
    End Property
    ''' <summary>
    ''' This field is declared here beside its property rather than with the other backing fields,
    ''' but it is used the same way.
    ''' </summary>
    Private m_nextBackupDate As String
    ''' <summary>
    ''' The next backup date is kept and saved as a plain string in REG_SZ value nextBackupDate. It
    ''' is not parsed or checked here, so its format is whatever the caller passes.
    ''' </summary>
    Public Property nextBackupDate() As String
        Get
            Return m_nextBackupDate
        End Get
        Set(ByVal Value As String)
            Dim objRegkey As RegistryKey = Nothing
            Try
                ' Assigned before saving, so the getter returns the new text even when the
                ' registry write fails. A Nothing value is swallowed by the Catch, like the other
                ' String settings.
                m_nextBackupDate = Value
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                objRegkey.CreateSubKey(getCorpAppName & "\Settings\Backup")
                objRegkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & getCorpAppName & "\Settings\Backup", True)
                objRegkey.SetValue("nextBackupDate", m_nextBackupDate)
                objRegkey.Close()
            Catch ex As Exception
                If objRegkey IsNot Nothing Then objRegkey.Close()
            End Try
        End Set
    End Property
#End Region

End Class
