' Keeps the program's options, window placement and update schedule in fields, and persists each
' one under HKEY_LOCAL_MACHINE\SOFTWARE\ followed by getCorpAppName, in groups such as Program,
' Settings\General and Settings\Connection. Each setter first assigns its field, then makes sure
' the group subkey exists, reopens it writable and writes one named value. Any registry failure is
' swallowed, so the field holds the new value even when nothing was saved. Getters return only
' fields, so the registry is read once, by the constructor through readSetting, which falls back
' to a default for each value. The constructor can first wipe the stored options to restore
' defaults, and it also creates working objects that are not persisted.
Imports Microsoft.Win32


Partial Public Class curConf
    ''' <summary>
    ''' Loaded from Program\positionX by the constructor, with 0 when absent. Like every getter
    ''' here, it returns only the field, so a value another process writes to the registry is not
    ''' seen until a new instance is built.
    ''' </summary>
    Private m_positionX As Integer
    Public Property positionX() As Integer
        Get
            Return m_positionX
        End Get
        Set(ByVal value As Integer)
            ' Declared before the Try so the Catch can close whatever key was open when a step
            ' failed.
            Dim regKey As RegistryKey = Nothing
            Try
                ' Assigned before any registry access, so the in-memory value changes even if the
                ' write below fails, for example without write access to HKEY_LOCAL_MACHINE. The
                ' Catch does nothing else, so the caller cannot tell that the value was not saved.
                m_positionX = value
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                ' CreateSubKey makes every missing level of the path, including both levels inside
                ' getCorpAppName, and leaves an existing key as it is. On a fresh machine, the
                ' first write therefore also creates the group.
                regKey.CreateSubKey(getCorpAppName + "\Program")
                ' The key returned by CreateSubKey is not kept, so the group is opened again by
                ' full path, with write access, for SetValue.
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + getCorpAppName + "\Program", True)
                ' An Integer is stored as a DWORD, which GetValue hands back as an Integer when
                ' the constructor reads it.
                regKey.SetValue("positionX", m_positionX)
                regKey.Close()
            Catch ex As Exception
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End Set
    End Property
    Private m_positionY As Integer
    Public Property positionY() As Integer
        Get
            Return m_positionY
        End Get
        Set(ByVal value As Integer)
            Dim regKey As RegistryKey = Nothing
            Try
                m_positionY = value
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                regKey.CreateSubKey(getCorpAppName + "\Program")
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + getCorpAppName + "\Program", True)
                regKey.SetValue("positionY", m_positionY)
                regKey.Close()
            Catch ex As Exception
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End Set
    End Property
    Private m_maximized As Boolean
    Public Property maximized() As Boolean
        Get
            Return m_maximized
        End Get
        Set(ByVal value As Boolean)
            Dim regKey As RegistryKey = Nothing
            Try
                m_maximized = value
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                regKey.CreateSubKey(getCorpAppName + "\Program")
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + getCorpAppName + "\Program", True)
                regKey.SetValue("maximized", m_maximized)
                regKey.Close()
            Catch ex As Exception
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End Set
    End Property
    ''' <summary>
    ''' The size is kept as two integers, saved as the separate values sizeW and sizeH in the
    ''' Program group. Both load with 0 as default, so on a fresh machine nwSize returns a Size of 0
    ''' by 0.
    ''' </summary>
    Dim m_sizeW As Integer
    Private m_sizeH As Integer
    Public Property nwSize() As Size
        Get
            ' Size is a structure, so s starts as 0 by 0 and only its two fields are filled; each
            ' call builds a new Size from the stored width and height.
            Dim s As Size
            Try
                s.Width = m_sizeW
                s.Height = m_sizeH
                Return s
            Catch ex As Exception
                Return Nothing
            End Try
        End Get
        Set(ByVal value As Size)
            Dim regKey As RegistryKey = Nothing
            Try
                Dim s As Size = value
                ' The height goes into its field before the registry is opened, but the width only
                ' after sizeH is written. If opening the key or the first write fails, only the
                ' height has changed in memory.
                m_sizeH = s.Height
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                regKey.CreateSubKey(getCorpAppName + "\Program")
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + getCorpAppName + "\Program", True)
                regKey.SetValue("sizeH", m_sizeH)
                m_sizeW = s.Width
                regKey.SetValue("sizeW", m_sizeW)
                regKey.Close()
            Catch ex As Exception
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End Set
    End Property
    Private m_editAutoClose As Boolean
    Public Property editAutoClose() As Boolean
        Get
            Return m_editAutoClose
        End Get
        Set(ByVal value As Boolean)
            Dim regKey As RegistryKey = Nothing
            Try
                m_editAutoClose = value
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                regKey.CreateSubKey(getCorpAppName + "\Program")
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + getCorpAppName + "\Program", True)
                regKey.SetValue("editAutoClose", m_editAutoClose)
                regKey.Close()
            Catch ex As Exception
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End Set
    End Property
    Private m_registrationMenu As Boolean
    Public Property registrationMenu() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            Dim regKey As RegistryKey = Nothing
            Try
                m_registrationMenu = value
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                regKey.CreateSubKey(getCorpAppName + "\Program")
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + getCorpAppName + "\Program", True)
                regKey.SetValue("registrationMenu", m_registrationMenu)
                regKey.Close()
            Catch ex As Exception
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End Set
    End Property
    ''' <summary>
    ''' This and selectedUpdate are the only Program values that a restoreDefaults construction
    ''' deletes; window position, size and the update dates survive it.
    ''' </summary>
    Private m_updateManually As Boolean
    Public Property updateManually() As Boolean
        Get
            Return m_updateManually
        End Get
        Set(ByVal value As Boolean)
            Dim regKey As RegistryKey = Nothing
            Try
                m_updateManually = value
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                regKey.CreateSubKey(getCorpAppName + "\Program")
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + getCorpAppName + "\Program", True)
                regKey.SetValue("updateManually", m_updateManually)
                regKey.Close()
            Catch ex As Exception
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End Set
    End Property
    Private m_selectedUpdate As updateInterval
    Public Property selectedUpdate() As updateInterval
        Get
            Return m_selectedUpdate
        End Get
        Set(ByVal value As updateInterval)
            Dim regKey As RegistryKey = Nothing
            Try
                m_selectedUpdate = value
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                regKey.CreateSubKey(getCorpAppName + "\Program")
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + getCorpAppName + "\Program", True)
                ' CInt stores the enum's number as a DWORD, and the constructor turns it back with
                ' CType. Renumbering the updateInterval members would therefore change what
                ' already stored values mean.
                regKey.SetValue("selectedUpdate", CInt(m_selectedUpdate))
                regKey.Close()
            Catch ex As Exception
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End Set
    End Property

    Private m_updateDays As Integer

    Public Property updateDays() As Integer
        Get
            Return m_updateDays
        End Get
        Set(ByVal value As Integer)
            Dim regKey As RegistryKey = Nothing
            Try
                m_updateDays = value
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                regKey.CreateSubKey(getCorpAppName + "\Program")
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + getCorpAppName + "\Program", True)
                regKey.SetValue("updateDays", m_updateDays)
                regKey.Close()
            Catch ex As Exception
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End Set
    End Property
    Private m_nextUpdateDate As String

    Public Property nextUpdateDate() As String
        Get
            Return m_nextUpdateDate
        End Get
        Set(ByVal value As String)
            Dim regKey As RegistryKey = Nothing
            Try
                m_nextUpdateDate = value
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                regKey.CreateSubKey(getCorpAppName + "\Program")
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + getCorpAppName + "\Program", True)
                ' SetValue rejects Nothing with an ArgumentNullException, which the Catch
                ' swallows. Setting Nothing clears the field but leaves the old stored string,
                ' which the next start loads again.
                regKey.SetValue("nextUpdateDate", m_nextUpdateDate)
                regKey.Close()
            Catch ex As Exception
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End Set
    End Property


    ''' <summary>
    ''' addToRun appends "\DirectReminder.exe" to this, so C:\Apps becomes
    ''' C:\Apps\DirectReminder.exe. It is not saved, and it has to be filled before addToRun is set
    ''' to True.
    ''' </summary>
    Public curDirectory As String

    Private m_enableCalendarMode As Boolean

    Public Property enableCalendarMode() As Boolean
        Get
            Return m_enableCalendarMode
        End Get
        Set(ByVal value As Boolean)
            Dim regKey As RegistryKey = Nothing
            Try
                m_enableCalendarMode = value
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                ' Values in Settings\General are removed with the whole Settings tree by a
                ' restoreDefaults construction, unlike most values in Program.
                regKey.CreateSubKey(getCorpAppName + "\Settings\General")
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + getCorpAppName + "\Settings\General", True)
                regKey.SetValue("enableCalendarMode", m_enableCalendarMode)
                regKey.Close()
            Catch ex As Exception
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End Set
    End Property
    Private m_enablePhoneReminders As Boolean

    Public Property enablePhoneReminders() As Boolean
        Get
            Return m_enablePhoneReminders
        End Get
        Set(ByVal value As Boolean)
            Dim regKey As RegistryKey = Nothing
            Try
                m_enablePhoneReminders = value
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                regKey.CreateSubKey(getCorpAppName + "\Settings\General")
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + getCorpAppName + "\Settings\General", True)
                regKey.SetValue("enablePhoneReminders", m_enablePhoneReminders)
                regKey.Close()
            Catch ex As Exception
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End Set
    End Property

    Private m_enableTimeReminder As Boolean

    Public Property enableTimeReminder() As Boolean
        Get
            Return m_enableTimeReminder
        End Get
        Set(ByVal value As Boolean)
            Dim regKey As RegistryKey = Nothing
            Try
                m_enableTimeReminder = value
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                regKey.CreateSubKey(getCorpAppName + "\Settings\General")
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + getCorpAppName + "\Settings\General", True)
                regKey.SetValue("enableTimeReminder", m_enableTimeReminder)
                regKey.Close()
            Catch ex As Exception
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End Set
    End Property
    Private m_timeReminderInterval As timeInterval
    Public Property timeReminderInterval() As timeInterval
        Get
            Return m_timeReminderInterval
        End Get
        Set(ByVal value As timeInterval)
            Dim regKey As RegistryKey = Nothing
            Try
                m_timeReminderInterval = value
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                regKey.CreateSubKey(getCorpAppName + "\Settings\General")
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + getCorpAppName + "\Settings\General", True)
                ' Stored as the enum's number, like selectedUpdate; on load the default is
                ' timeInterval.One_Hour.
                regKey.SetValue("timeReminderInterval", CInt(m_timeReminderInterval))
                regKey.Close()
            Catch ex As Exception
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End Set
    End Property
    Private m_enableVoicePrompts As Boolean

    Public Property enableVoicePrompts() As Boolean
        Get
            Return m_enableVoicePrompts
        End Get
        Set(ByVal value As Boolean)
            Dim regKey As RegistryKey = Nothing
            Try
                m_enableVoicePrompts = value
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                regKey.CreateSubKey(getCorpAppName + "\Settings\General")
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + getCorpAppName + "\Settings\General", True)
                regKey.SetValue("enableVoicePrompts", m_enableVoicePrompts)
                regKey.Close()
            Catch ex As Exception
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End Set
    End Property
    Private m_closeToTaskBar As Boolean
    Public Property closeToTaskBar() As Boolean
        Get
            Return m_closeToTaskBar
        End Get
        Set(ByVal value As Boolean)
            Dim regKey As RegistryKey = Nothing
            Try
                m_closeToTaskBar = value
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                regKey.CreateSubKey(getCorpAppName + "\Settings\General")
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + getCorpAppName + "\Settings\General", True)
                regKey.SetValue("closeToTaskBar", m_closeToTaskBar)
                regKey.Close()
            Catch ex As Exception
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End Set
    End Property
    Private m_startWithWindows As Boolean

    Public Property startWithWindows() As Boolean
        Get
            Return m_startWithWindows
        End Get
        Set(ByVal value As Boolean)
            Dim regKey As RegistryKey = Nothing
            Try
                m_startWithWindows = value
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                regKey.CreateSubKey(getCorpAppName + "\Settings\General")
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + getCorpAppName + "\Settings\General", True)
                regKey.SetValue("startWithWindows", m_startWithWindows)
                regKey.Close()
            Catch ex As Exception
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End Set
    End Property
    Private m_startMinimized As Boolean
    Public Property startMinimized() As Boolean
        Get
            Return m_startMinimized
        End Get
        Set(ByVal value As Boolean)
            Dim regKey As RegistryKey = Nothing
            Try
                m_startMinimized = value
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                regKey.CreateSubKey(getCorpAppName + "\Settings\General")
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + getCorpAppName + "\Settings\General", True)
                regKey.SetValue("startMinimized", m_startMinimized)
                regKey.Close()
            Catch ex As Exception
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End Set
    End Property
    ''' <summary>
    ''' Lives in Settings\General, so a restoreDefaults construction resets it to False along with
    ''' the other general options.
    ''' </summary>
    Private m_previouslyStarted As Boolean

    Public Property previouslyStarted() As Boolean
        Get
            Return m_previouslyStarted
        End Get
        Set(ByVal value As Boolean)
            Dim regKey As RegistryKey = Nothing
            Try
                m_previouslyStarted = value
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                regKey.CreateSubKey(getCorpAppName + "\Settings\General")
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + getCorpAppName + "\Settings\General", True)
                regKey.SetValue("previouslyStarted", m_previouslyStarted)
                regKey.Close()
            Catch ex As Exception
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Adds or removes the "DirectReminder" value under the machine-wide Run key. It keeps
    ''' no state of its own, so it has no getter, and it does not change startWithWindows.
    ''' </summary>
    Public WriteOnly Property addToRun() As Boolean
        Set(ByVal value As Boolean)
            Dim regKey As RegistryKey = Nothing
            Try
                ' If the Run key is absent, OpenSubKey returns Nothing and the next call throws.
                ' The catch swallows that, so nothing is registered and no error reaches the
                ' caller.
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
                If value Then
                    ' The value is the full executable path as a plain string, and it overwrites
                    ' any earlier entry of the same name.
                    regKey.SetValue("DirectReminder", curDirectory + "\DirectReminder.exe")
                Else
                    ' DeleteValue throws when the value is absent, and the Catch swallows that, so
                    ' turning the entry off when it is not there has no further effect.
                    regKey.DeleteValue("DirectReminder")
                End If
                regKey.Close()
            Catch ex As Exception
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End Set
    End Property
    Private m_onNotifyDClick As Boolean
    Public Property onNotifyDClick() As Boolean
        Get
            Return m_onNotifyDClick
        End Get
        Set(ByVal value As Boolean)
            Dim regKey As RegistryKey = Nothing
            Try
                m_onNotifyDClick = value
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                regKey.CreateSubKey(getCorpAppName + "\Settings\General")
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + getCorpAppName + "\Settings\General", True)
                regKey.SetValue("onNotifyDClick", m_onNotifyDClick)
                regKey.Close()
            Catch ex As Exception
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End Set
    End Property
    Private m_defaultType As String
    Public Property defaultType() As String
        Get
            Return m_defaultType
        End Get
        Set(ByVal value As String)
            Dim regKey As RegistryKey = Nothing
            Try
                m_defaultType = value
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                regKey.CreateSubKey(getCorpAppName + "\Settings\General")
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + getCorpAppName + "\Settings\General", True)
                ' A Nothing value follows the same rule as nextUpdateDate: it is kept in the field
                ' but not written.
                regKey.SetValue("defaultType", m_defaultType)
                regKey.Close()
            Catch ex As Exception
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End Set
    End Property


    Private m_nextScheduleInDays As Integer

    Public Property nextScheduleInDays() As Integer
        Get
            Return m_nextScheduleInDays
        End Get
        Set(ByVal value As Integer)
            Dim regKey As RegistryKey = Nothing
            Try
                ' Loaded with 7 when absent.
                m_nextScheduleInDays = value
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                regKey.CreateSubKey(getCorpAppName + "\Settings\General")
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + getCorpAppName + "\Settings\General", True)
                regKey.SetValue("nextScheduleInDays", m_nextScheduleInDays)
                regKey.Close()
            Catch ex As Exception
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End Set
    End Property

    Private m_estimatedPromptTime As Integer

    Public Property estimatedPromptTime() As Integer
        Get
            Return m_estimatedPromptTime
        End Get
        Set(ByVal value As Integer)
            Dim regKey As RegistryKey = Nothing
            Try
                m_estimatedPromptTime = value
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                ' This and the next two settings live in Settings\Connection, which
                ' restoreDefaults also deletes. The constructor loads estimatedPromptTime with 10
                ' when it is absent.
                regKey.CreateSubKey(getCorpAppName + "\Settings\Connection")
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + getCorpAppName + "\Settings\Connection", True)
                regKey.SetValue("estimatedPromptTime", m_estimatedPromptTime)
                regKey.Close()
            Catch ex As Exception
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End Set
    End Property

    Private m_selectedDevice As String

    Public Property selectedDevice() As String
        Get
            Return m_selectedDevice
        End Get
        Set(ByVal value As String)
            Dim regKey As RegistryKey = Nothing
            Try
                m_selectedDevice = value
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                regKey.CreateSubKey(getCorpAppName + "\Settings\Connection")
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + getCorpAppName + "\Settings\Connection", True)
                ' After a restoreDefaults construction, the constructor writes the passed device
                ' back through this setter, which recreates Settings\Connection.
                regKey.SetValue("selectedDevice", m_selectedDevice)
                regKey.Close()
            Catch ex As Exception
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End Set
    End Property

    Private m_enableVM As Boolean
    Public Property enableVM() As Boolean
        Get
            Return m_enableVM
        End Get
        Set(ByVal value As Boolean)
            Dim regKey As RegistryKey = Nothing
            Try
                m_enableVM = value
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                regKey.CreateSubKey(getCorpAppName + "\Settings\Connection")
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + getCorpAppName + "\Settings\Connection", True)
                regKey.SetValue("enableVM", m_enableVM)
                regKey.Close()
            Catch ex As Exception
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End Set
    End Property
    ''' <summary>
    ''' Shared by all instances and replaced by each constructor call, so the most recently built
    ''' instance decides which debug object every caller sees.
    ''' </summary>
    Public Shared mDebug As debug

    ''' <summary>
    ''' The key under HKEY_LOCAL_MACHINE\SOFTWARE that holds every setting, the same as
    ''' licenseReader's.
    ''' </summary>
    Public Shared ReadOnly Property getCorpAppName() As String
        Get
            ' The returned path has two levels, so each setter's CreateSubKey creates both under
            ' SOFTWARE when they are missing.
            Return "LorsaLin\DirectReminder"
        End Get
    End Property

    ''' <summary>
    ''' Program state that is never saved.
    ''' </summary>
    Public curReminder As aReminder
    Public DropCallManager As dCallsManager
    Public popUpMonth As frmCurMonth
    ''' <summary>
    ''' calendarDate is set to the construction time by the constructor; selDate and the strings
    ''' start as Nothing on each construction.
    ''' </summary>
    Public calendarDate, selDate As Date
    Public selectedDate, selectedTime, curSelectedReminderType As String
    Public selectedReminderIndex As Integer
    Public fromCalendar, tipLoaded As Boolean
    ''' <summary>
    ''' Debug switches that guard the logging in Catch blocks: off.
    ''' </summary>
    Public dbg As Boolean = False
    Public Const mDevMode As Boolean = False

    ''' <summary>
    ''' The one the program starts with: every saved setting is loaded.
    ''' </summary>
    Public Sub New()
        ' Passing False means nothing is deleted, and the Nothing device and engine are never
        ' used.
        Me.New(False, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Loads each setting from the subkey and value name its setter writes (Booleans as "True" or
    ''' "False", numbers and enums as DWORDs), with the default below where nothing is stored. The
    ''' prompts default to the texts of the stored language. With restoreDefaults the stored options
    ''' (Settings and the update choice under Program) are removed first, so the defaults hold now
    ''' and after a restart, and only device and engine are kept.
    ''' </summary>
    Public Sub New(ByVal restoreDefaults As Boolean, ByVal device As String, ByVal engine As String)
        Dim regKey As RegistryKey = Nothing
        ' Replaces the shared mDebug on every construction, before any setting is read.
        mDebug = New debug(False)
        progDirectory()
        If restoreDefaults Then
            Try
                ' If the application key does not exist, OpenSubKey returns Nothing and the next
                ' call throws into the Catch. There is then nothing to delete, and the defaults
                ' load anyway.
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + getCorpAppName, True)
                ' The False argument keeps DeleteSubKeyTree from throwing when Settings is already
                ' gone, so a repeated restore still reaches the Program values.
                regKey.DeleteSubKeyTree("Settings", False)
                ' regKey now points at Program. If that subkey is missing it becomes Nothing and
                ' DeleteValue throws into the Catch, after Settings has already been removed.
                regKey = regKey.OpenSubKey("Program", True)
                ' False suppresses the error when the value is absent, so the second deletion
                ' still runs.
                regKey.DeleteValue("updateManually", False)
                regKey.DeleteValue("selectedUpdate", False)
                regKey.Close()
            Catch ex As Exception
                If regKey IsNot Nothing Then regKey.Close()
            End Try
        End If
        ' Each field is read with its own default. readSetting returns an Object, and the
        ' assignment converts it late-bound, outside readSetting's Try, so a stored value that
        ' cannot convert to the field's type raises an error from the constructor.
        m_positionX = readSetting("Program", "positionX", 0)
        m_positionY = readSetting("Program", "positionY", 0)
        ' A stored string converts to Boolean here; a missing value takes the Boolean default
        ' directly.
        m_maximized = readSetting("Program", "maximized", False)
        m_sizeH = readSetting("Program", "sizeH", 0)
        m_sizeW = readSetting("Program", "sizeW", 0)
        m_editAutoClose = readSetting("Program", "editAutoClose", True)
        m_registrationMenu = readSetting("Program", "registrationMenu", True)
        m_updateManually = readSetting("Program", "updateManually", False)
        ' The DWORD comes back as an Integer, and CType maps it to the enum member with that
        ' number. A number with no member is kept as it is, because enum conversion does not check
        ' ranges.
        m_selectedUpdate = CType(readSetting("Program", "selectedUpdate", updateInterval.Weekly), updateInterval)
        m_updateDays = readSetting("Program", "updateDays", 0)
        ' With a Nothing default, GetValue returns Nothing when the value is missing, so the
        ' string stays Nothing on a fresh machine.
        m_nextUpdateDate = readSetting("Program", "nextUpdateDate", Nothing)
        m_enableCalendarMode = readSetting("Settings\General", "enableCalendarMode", False)
        m_enablePhoneReminders = readSetting("Settings\General", "enablePhoneReminders", True)
        m_enableTimeReminder = readSetting("Settings\General", "enableTimeReminder", False)
        m_timeReminderInterval = CType(readSetting("Settings\General", "timeReminderInterval", timeInterval.One_Hour), timeInterval)
        m_enableVoicePrompts = readSetting("Settings\General", "enableVoicePrompts", False)
        m_closeToTaskBar = readSetting("Settings\General", "closeToTaskBar", False)
        m_startWithWindows = readSetting("Settings\General", "startWithWindows", False)
        m_startMinimized = readSetting("Settings\General", "startMinimized", False)
        m_previouslyStarted = readSetting("Settings\General", "previouslyStarted", False)
        m_onNotifyDClick = readSetting("Settings\General", "onNotifyDClick", False)
        m_defaultType = readSetting("Settings\General", "defaultType", Nothing)
        m_nextScheduleInDays = readSetting("Settings\General", "nextScheduleInDays", 7)
        m_estimatedPromptTime = readSetting("Settings\Connection", "estimatedPromptTime", 10)
        m_selectedDevice = readSetting("Settings\Connection", "selectedDevice", Nothing)
        m_enableVM = readSetting("Settings\Connection", "enableVM", False)
        m_VMPrompt = readSetting("Settings\Connection", "VMPrompt", 0)
        m_CallingMinutes = readSetting("Settings\Connection", "CallingMinutes", 5)
        m_MinBetweenCalls = readSetting("Settings\Connection", "MinBetweenCalls", 2)
        m_MaxMinperCall = readSetting("Settings\Connection", "MaxMinperCall", 3)
        ' Settings\Reminders is also under the Settings tree, so restoreDefaults resets these.
        ' choosenEngine is then set again from the engine argument at the end.
        m_choosenEngine = readSetting("Settings\Reminders", "choosenEngine", Nothing)
        m_savedVolume = readSetting("Settings\Reminders", "savedVolume", 100)
        m_savedRate = readSetting("Settings\Reminders", "savedRate", 0)
        ' The Options dialog shows and saves this and enablePhoneReminders with one check box.
        m_enableTextMessage = readSetting("Settings\Reminders", "enableTextMessage", True)
        m_phoneReminderInterval = readSetting("Settings\Reminders", "phoneReminderInterval", 0)
        m_enableIncludeDate = readSetting("Settings\Reminders", "enableIncludeDate", False)
        ' The language has to be read before the prompt defaults below, because those defaults
        ' come from the selected language.
        m_language = CType(readSetting("Settings\Reminders", "language", languageVersion), language.Language)
        m_minuteSlider = readSetting("Settings\Reminders", "minuteSlider", False)
        m_reminderRetry = readSetting("Settings\Reminders", "reminderRetry", 10)
        ' programLanguage is created and pointed at the stored language here. Moving these two
        ' lines after the prompt reads would leave the default prompts without their source.
        programLanguage = New language
        programLanguage.selLanguage(m_language)
        m_enableGoodByePrompt = readSetting("Settings\Prompts", "enableGoodByePrompt", True)
        ' A stored prompt wins, and the language text is used only when none is stored. Changing
        ' the language later therefore does not change a prompt that is already saved.
        m_goodByePrompt = readSetting("Settings\Prompts", "goodByePrompt", programLanguage.curLanguage.goodByePrompt)
        m_enableGreetingPrompt = readSetting("Settings\Prompts", "enableGreetingPrompt", True)
        m_greetingPrompt = readSetting("Settings\Prompts", "greetingPrompt", programLanguage.curLanguage.greetingPrompt)
        m_includeMsgOriginator = readSetting("Settings\Prompts", "includeMsgOriginator", True)
        m_enableMissKeyPrompt = readSetting("Settings\Prompts", "enableMissKeyPrompt", True)
        m_missKeyPrompt = readSetting("Settings\Prompts", "missKeyPrompt", programLanguage.curLanguage.missKeyPrompt)
        m_automaticDataCompact = readSetting("Settings\Backup", "automaticDataCompact", False)
        m_automaticDataBackup = readSetting("Settings\Backup", "automaticDataBackup", False)
        m_backupInterval = CType(readSetting("Settings\Backup", "backupInterval", backupInterval.Weekly), backupInterval)
        ' When nothing is stored, the default backup folder is computed on every start.
        m_backupDirectory = readSetting("Settings\Backup", "backupDirectory", getBackupDir())
        m_backupDays = readSetting("Settings\Backup", "backupDays", 0)
        m_nextBackupDate = readSetting("Settings\Backup", "nextBackupDate", Nothing)
        ' doBackup and doRestore copy to and from this file, in the folder doBackup creates.
        m_backupFile = getBackupDir() & "\Backup\DirectReminder.mad"
        ' These objects are created anew on each construction and hold no saved data.
        curReminder = New aReminder
        DropCallManager = New dCallsManager
        popUpMonth = New frmCurMonth
        calendarDate = Now
        ' The list starts on the type list's any-type entry: the active reminders of every type.
        curSelectedReminderType = programLanguage.curLanguage.anyType
        ' Done last, after all the reads, so the setters write into the key tree cleared above.
        ' Device and engine survive a restore, while every other option returns to its default.
        If restoreDefaults Then
            ' Goes through the setter rather than the field, so the device is also written to the
            ' registry. A Nothing device is kept in memory only, because SetValue rejects it.
            selectedDevice = device
            choosenEngine = engine
        End If
    End Sub

    ''' <summary>
    ''' The value stored under SOFTWARE\getCorpAppName\group, or byDefault when the key or the value
    ''' is missing or cannot be read.
    ''' </summary>
    Private Shared Function readSetting(ByVal group As String, ByVal name As String, ByVal byDefault As Object) As Object
        Dim regKey As RegistryKey = Nothing
        Try
            ' Opened read-only, so loading works without write access to HKEY_LOCAL_MACHINE. A
            ' missing group yields Nothing and falls through to the default.
            regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + getCorpAppName + "\" + group, False)
            If regKey IsNot Nothing Then
                ' GetValue's second argument covers a missing value inside an existing key. The
                ' result is stored in the function's name and returned after the key is closed.
                readSetting = regKey.GetValue(name, byDefault)
                regKey.Close()
                Return readSetting
            End If
        Catch ex As Exception
            If regKey IsNot Nothing Then regKey.Close()
        End Try
        ' Reached when the group key is missing or reading threw. For example,
        ' readSetting("Settings\General", "nextScheduleInDays", 7) returns 7 on a fresh machine.
        Return byDefault
    End Function

End Class
