' Stand-in for Interop.TAPIEXLib, the interop assembly of a TAPI ActiveX control (TAPIEx): the
' types of its lines and calls. The control's stand-in (AxInterop.TAPIEXLib) makes the one line
' and its calls.
Namespace TAPIEXLib

    ''' <summary>
    ''' Features of a line (TAPI's LINEFEATURE_ flags).
    ''' </summary>
    Public Enum TAPILineFeature
        lfMakeCall = &H8
    End Enum

    ''' <summary>
    ''' The capabilities of a line.
    ''' </summary>
    Public Interface ITAPILineCaps
        ''' <summary>The line's <see cref="TAPILineFeature"/> flags.</summary>
        ReadOnly Property Line_Features As Integer
    End Interface

    ''' <summary>
    ''' A telephone line of a device.
    ''' </summary>
    Public Interface ITAPILine
        ReadOnly Property Caps As ITAPILineCaps
        ReadOnly Property DeviceName As String
        ReadOnly Property DeviceID As Integer
        Function Open() As Boolean
        Function MakeCall(ByVal number As String) As ITAPICall
    End Interface

    ''' <summary>
    ''' A call placed on a line.
    ''' </summary>
    Public Interface ITAPICall
        ''' <summary>The wave-out device that plays into the call.</summary>
        ReadOnly Property WaveOutDeviceID As Integer
        ''' <summary>Hangs up; the control then raises OnDisConnected.</summary>
        Sub Drop()
    End Interface

End Namespace
