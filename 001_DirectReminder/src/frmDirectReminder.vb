Imports TAPIEXLib
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Threading
Imports System.Globalization

<System.Runtime.InteropServices.ComVisible(False)> _
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDirectReminder
    Inherits Form

#Region "Designer Controls"
    ''' <summary>
    ''' Dispose releases this container, and with it every component that was added to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ActivateReminderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditReminderToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PlayReminderToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlayOnPhoneToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegistrationToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TypeListMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddTypeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrDuration As System.Windows.Forms.Timer
    Friend WithEvents tmrBackup As System.Windows.Forms.Timer
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents displayCalendar As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' VB ignores case, so the field and its type share one name. In expressions inside this class
    ''' the name means the field.
    ''' </summary>
    Friend WithEvents CalendarView As calendarView
    Friend WithEvents tmrRunRForm As System.Windows.Forms.Timer
    Friend WithEvents ListItems As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListisActive As System.Windows.Forms.ColumnHeader
    Friend WithEvents SwitchModesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateTimeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblSelectedDate As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblSelectedType As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tmrActivate As System.Windows.Forms.Timer
    Friend WithEvents PurchaseDirectReminderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UpdateToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cbxTipoDeMensaje As System.Windows.Forms.ComboBox
    Friend WithEvents TipoDeMensajeBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TipoDeMensajeTableAdapter As DirectReminder.ProgramDSTableAdapters.TipoDeMensajeTableAdapter
    Friend WithEvents DBReloadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
#End Region

#Region "Global Variables"

#Region "Global Controls"
    ''' <summary>
    ''' The <see cref="mTAPIEx">TAPIEx</see> manages the interaction between the Win32 Unicode TAPI Service Provider interface and the <see>Voice Reminnder Modem</see>
    ''' </summary>
    ''' <remarks></remarks>
    Friend WithEvents mTAPIEx As AxTAPIEXLib.AxTAPIExCtl
    ''' <summary>
    ''' The <see cref="oVoice">oVoice</see> is used to give DirectReminder a voice to use while notifing the user of a reminder.
    ''' </summary>
    Friend WithEvents oVoice As SpeechLib.SpVoice
    Friend WithEvents reminderTip As ToolTip
#End Region
#Region "Class Level Variables"
    ''' <summary>
    ''' <see cref="oCurConf">oCurConf</see> manages the applications current settings as a record.
    ''' </summary>
    ''' <remarks>All current settings are kept in a table with a single record.
    ''' The <see cref="oCurConf">oCurConf</see> retrieves this information when the application is started and accesses additional information and functionality that the standard database strucure does not encompass.</remarks>
    Friend oCurConf As curConf
    ''' <summary>
    ''' This is the same type as ReminderTableAdapter but a separate field. Being Public and not
    ''' WithEvents, other classes can reach it but no Handles clause can bind to it. It is Nothing
    ''' until assigned.
    ''' </summary>
    Public ReminderTA As ProgramDSTableAdapters.ReminderTableAdapter

    Private setOptions As frmConfig


    ''' <summary>
    ''' The empty record or default value provided when a describing current configuration has not been provided or is not longer avalible
    ''' </summary>
    ''' <remarks></remarks>
    Private ReadOnly emptyRecord As curConf.aRecord
#Region "Threads"
    ''' <summary>
    ''' Manages what enters the <see cref="checkAccessThread"/>
    ''' </summary>
    ''' <remarks></remarks>
    Private playthread As Thread
    ''' <summary>
    ''' Manages initial stage of phone calls - checking and indexing
    ''' </summary>
    ''' <remarks></remarks>
    Public phoneThread As Thread
    ''' <summary>
    ''' The asynchronous main line interface for the database and phone functionality, at the core of the <see cref="DirectReminder"/> application
    ''' </summary>
    ''' <remarks></remarks>
    Public manageThread As Thread
    ''' <summary>
    ''' Thread that initiates all telephone calls from the app
    ''' </summary>
    ''' <remarks></remarks>
    Private dialNumberThread As Thread
    ''' <summary>
    ''' Brings this form into view (called from outside this form)
    ''' </summary>
    ''' <remarks></remarks>
    Private interfaceViewThread As Thread
    ''' <summary>
    ''' DIsplays the reminder calendar
    ''' </summary>
    ''' <remarks></remarks>
    Private runCalendarThread As Thread
    Private checkAccessThread As Thread
    Private setDaysReferenceThread As Thread
#End Region

#Region "Phone Variables"
    ''' <summary>
    ''' Represents the outgoing call as a candiadate for phone call management by the <see cref="mTAPIEx">TAPIEx Control</see>
    ''' </summary>
    ''' <remarks></remarks>
    Private curCall As ITAPICall

    ''' <summary>
    ''' This is Nothing until assigned, so reading its rows before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Public listTable As ProgramDS.ReminderDataTable

    ''' <summary>
    ''' Boolean fields here start as False and String fields as Nothing, not an empty string, until
    ''' code of this class assigns them.
    ''' </summary>
    Public calendarIsLoading As Boolean
    Public showCalendar As Boolean

    Private aCallIsInProgress As Boolean

    Private programLoaded As Boolean

    Private inConversation As Boolean

    Private fromMessage As String

#End Region
    Private cloop As Boolean
    Public inSpeech As String
    Private startedThread As Boolean
    Private startedPhoneThread As Boolean
    Private isLoadingPos As Boolean = True
    Private holdString As String
    Private anouncingTime As Boolean
    Private updatedSelection As Boolean

    ''' <summary>
    ''' Point is a structure that starts at (0, 0), so that value alone cannot tell an unset
    ''' position from the top-left corner.
    ''' </summary>
    Private curPosition As Point

    Private lastLoadsDone As Boolean
#End Region
#Region "Initilization Variables"
    ''' <summary>
    ''' These are Public, so code outside this form can start, test or join these threads.
    ''' </summary>
    Public isGoodThread As Thread

    Private editingReminder As Boolean

#End Region

#End Region

#Region "Forms and Controls"
#Region "Form"
#Region "Initilization"
    ''' <summary>
    ''' Dispose runs with disposing True from Dispose() and with False from the finalizer. Only the
    ''' first path may touch other managed objects, because on the second they may already have been
    ''' finalized.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso skips the container on the finalizer path and when it was never created. When it
        ' runs, every component added to the container is disposed along with the form.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call must run on both paths and after the container, so the window handle and
        ' base resources are released even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub
#End Region
#End Region
#End Region
End Class
