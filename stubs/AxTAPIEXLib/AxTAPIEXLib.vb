' Stand-in for AxInterop.TAPIEXLib, the Windows Forms wrapper of a TAPI ActiveX control (TAPIEx),
' and for the modem behind it. It is a plain Control (no ActiveX) with one line that can make
' calls. MakeCall writes the number it dials to standard output. The callee is the environment
' variable TAPIEX_KEYS: when it is set, the call is answered (OnConnected two seconds later) and
' its characters arrive one by one as OnDTMF, two seconds apart; when it is not set, nobody
' answers and OnDisConnected comes with 64 (no answer) after six seconds. Drop ends the call
' with OnDisConnected and 1 (normal). The events are raised on the thread that called initialize
' (the UI thread).
Imports System.ComponentModel
Imports TAPIEXLib

Namespace AxTAPIEXLib

    ''' <summary>
    ''' Data of the OnConnected event.
    ''' </summary>
    Public Class _ITAPIExEvents_OnConnectedEvent
    End Class

    ''' <summary>
    ''' Data of the OnDisConnected event: TAPI's LINEDISCONNECTMODE_ (1 normal, 64 no answer).
    ''' </summary>
    Public Class _ITAPIExEvents_OnDisConnectedEvent
        Public disconnectedMode As Integer
        Public Sub New(ByVal disconnectedMode As Integer)
            Me.disconnectedMode = disconnectedMode
        End Sub
    End Class

    ''' <summary>
    ''' Data of the OnDTMF event: the key's character code ("1" is 49).
    ''' </summary>
    Public Class _ITAPIExEvents_OnDTMFEvent
        Public keyCode As Integer
        Public Sub New(ByVal keyCode As Integer)
            Me.keyCode = keyCode
        End Sub
    End Class

    ''' <summary>
    ''' The telephony control with its one line.
    ''' </summary>
    Public Class AxTAPIExCtl
        Inherits Control
        Implements ISupportInitialize

        Public Event OnConnected(ByVal sender As Object, ByVal e As _ITAPIExEvents_OnConnectedEvent)
        Public Event OnDisConnected(ByVal sender As Object, ByVal e As _ITAPIExEvents_OnDisConnectedEvent)
        Public Event OnDTMF(ByVal sender As Object, ByVal e As _ITAPIExEvents_OnDTMFEvent)

        ''' <summary>The ActiveX state from the form's resources; kept, not used (Nothing is fine).</summary>
        Public Property OcxState As AxHost.State

        Private m_Lines() As ITAPILine = {}

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' Opens the device's one line. The calling thread (the UI thread) gets the events.
        ''' </summary>
        Public Sub initialize()
            If Not IsHandleCreated Then CreateHandle()
            m_Lines = New ITAPILine() {New TAPILine(Me)}
        End Sub

        ''' <summary>
        ''' Closes the device: no line is left and a running call raises no more events.
        ''' </summary>
        Public Sub UnInitialize()
            m_Lines = New ITAPILine() {}
        End Sub

        ''' <summary>
        ''' The lines of the device (one after initialize).
        ''' </summary>
        Public ReadOnly Property Lines() As ITAPILine()
            Get
                Return m_Lines
            End Get
        End Property

        ''' <summary>
        ''' The line with the given device ID, or Nothing.
        ''' </summary>
        Public Function GetLineFromDeviceID(ByVal id As Integer) As ITAPILine
            For Each line As ITAPILine In m_Lines
                If line.DeviceID = id Then Return line
            Next
            Return Nothing
        End Function

        Friend ReadOnly Property IsOpen() As Boolean
            Get
                Return m_Lines.Length > 0
            End Get
        End Property

        Friend Sub Connected()
            RaiseEvent OnConnected(Me, New _ITAPIExEvents_OnConnectedEvent())
        End Sub

        Friend Sub DisConnected(ByVal mode As Integer)
            RaiseEvent OnDisConnected(Me, New _ITAPIExEvents_OnDisConnectedEvent(mode))
        End Sub

        Friend Sub DTMF(ByVal keyCode As Integer)
            RaiseEvent OnDTMF(Me, New _ITAPIExEvents_OnDTMFEvent(keyCode))
        End Sub
    End Class

    ''' <summary>
    ''' The device's one line: it can make calls.
    ''' </summary>
    Friend Class TAPILine
        Implements ITAPILine, ITAPILineCaps
        Private ReadOnly m_Owner As AxTAPIExCtl

        Friend Sub New(ByVal owner As AxTAPIExCtl)
            m_Owner = owner
        End Sub

        Public ReadOnly Property Caps() As ITAPILineCaps Implements ITAPILine.Caps
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property Line_Features() As Integer Implements ITAPILineCaps.Line_Features
            Get
                Return TAPILineFeature.lfMakeCall
            End Get
        End Property

        Public ReadOnly Property DeviceName() As String Implements ITAPILine.DeviceName
            Get
                Return "Stand-in modem"
            End Get
        End Property

        Public ReadOnly Property DeviceID() As Integer Implements ITAPILine.DeviceID
            Get
                Return 0
            End Get
        End Property

        Public Function Open() As Boolean Implements ITAPILine.Open
            Return True
        End Function

        ''' <summary>
        ''' Dials the number: writes it to standard output and rings the callee (TAPIEX_KEYS).
        ''' </summary>
        Public Function MakeCall(ByVal number As String) As ITAPICall Implements ITAPILine.MakeCall
            Console.WriteLine("MakeCall " & number)
            Return New TAPICall(m_Owner, Environment.GetEnvironmentVariable("TAPIEX_KEYS"))
        End Function
    End Class

    ''' <summary>
    ''' A call: a WinForms timer on the control's thread plays the callee.
    ''' </summary>
    Friend Class TAPICall
        Implements ITAPICall
        Private ReadOnly m_Owner As AxTAPIExCtl
        Private ReadOnly m_Keys As String
        Private m_NextKey As Integer = -1
        Private m_Ended As Boolean = False
        Private WithEvents m_Callee As New System.Windows.Forms.Timer()

        Friend Sub New(ByVal owner As AxTAPIExCtl, ByVal keys As String)
            m_Owner = owner
            m_Keys = keys
            m_Callee.Interval = If(keys = "", 6000, 2000)
            owner.BeginInvoke(New MethodInvoker(AddressOf m_Callee.Start))
        End Sub

        Public ReadOnly Property WaveOutDeviceID() As Integer Implements ITAPICall.WaveOutDeviceID
            Get
                Return 0
            End Get
        End Property

        ''' <summary>
        ''' Hangs up; OnDisConnected follows with 1 (normal).
        ''' </summary>
        Public Sub Drop() Implements ITAPICall.Drop
            m_Owner.BeginInvoke(New MethodInvoker(Sub() EndCall(1)))
        End Sub

        Private Sub m_Callee_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles m_Callee.Tick
            If m_Ended OrElse Not m_Owner.IsOpen Then
                m_Callee.Stop()
            ElseIf m_Keys = "" Then
                EndCall(64)
            ElseIf m_NextKey < 0 Then
                m_NextKey = 0
                m_Owner.Connected()
            ElseIf m_NextKey < m_Keys.Length Then
                m_NextKey += 1
                m_Owner.DTMF(AscW(m_Keys(m_NextKey - 1)))
            Else
                m_Callee.Stop()
            End If
        End Sub

        Private Sub EndCall(ByVal mode As Integer)
            m_Callee.Stop()
            If m_Ended OrElse Not m_Owner.IsOpen Then Return
            m_Ended = True
            m_Owner.DisConnected(mode)
        End Sub
    End Class

End Namespace
