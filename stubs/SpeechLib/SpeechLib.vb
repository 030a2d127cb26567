' Stand-in for Interop.SpeechLib, the interop assembly of Microsoft's Speech API 5 (SAPI).
' It hands the speech on to Debian's espeak-ng: GetVoices lists espeak-ng's English and Spanish
' voices, Speak runs espeak-ng with the voice, rate and volume set and returns when it ends, and
' Pause ends it at once. Speak also writes the espeak-ng options and the text to standard
' output, so a run on a machine without a sound device still shows what was spoken.
Imports System.Text

Namespace SpeechLib

    ''' <summary>
    ''' Flags of <see cref="SpVoice.Speak"/>. Speak always waits until the speech is done.
    ''' </summary>
    Public Enum SpeechVoiceSpeakFlags
        SVSFDefault = 0
        SVSFPurgeBeforeSpeak = 2
    End Enum

    ''' <summary>
    ''' Audio formats of an output stream.
    ''' </summary>
    Public Enum SpeechAudioFormatType
        SAFT8kHz16BitMono = 6
    End Enum

    ''' <summary>
    ''' The format of an audio stream.
    ''' </summary>
    Public Class SpAudioFormat
        Public Property Type As SpeechAudioFormatType
    End Class

    ''' <summary>
    ''' An audio stream; its Format is the same object each time.
    ''' </summary>
    Public Interface ISpeechBaseStream
        ReadOnly Property Format As SpAudioFormat
    End Interface

    ''' <summary>
    ''' An audio device stream.
    ''' </summary>
    Public Interface ISpeechAudio
        Inherits ISpeechBaseStream
    End Interface

    ''' <summary>
    ''' A wave-out device stream.
    ''' </summary>
    Public Interface ISpeechMMSysAudio
        Inherits ISpeechAudio
        Property DeviceId As Integer
    End Interface

    ''' <summary>
    ''' A wave-out device as the voice's output. espeak-ng speaks on its own output device.
    ''' </summary>
    Public Class SpMMAudioOut
        Implements ISpeechMMSysAudio
        Public Property DeviceId As Integer Implements ISpeechMMSysAudio.DeviceId
        Public ReadOnly Property Format As SpAudioFormat = New SpAudioFormat() Implements ISpeechBaseStream.Format
    End Class

    ''' <summary>
    ''' A voice of espeak-ng: its voice file (given to -v) and its name.
    ''' </summary>
    Public Class SpObjectToken
        Friend ReadOnly VoiceFile As String
        Private ReadOnly m_Description As String

        Friend Sub New(ByVal voiceFile As String, ByVal description As String)
            Me.VoiceFile = voiceFile
            m_Description = description
        End Sub

        ''' <summary>
        ''' The voice's name as espeak-ng lists it, with spaces for underscores.
        ''' </summary>
        Public Function GetDescription(Optional ByVal Locale As Integer = 0) As String
            Return m_Description
        End Function
    End Class

    ''' <summary>
    ''' A voice that speaks through espeak-ng.
    ''' </summary>
    Public Class SpVoice
        Private m_Speaking As Process

        Public Property Voice As SpObjectToken
        ''' <summary>Speed from -10 to 10; 0 is espeak-ng's 175 words per minute, each step 3^(1/10) times faster.</summary>
        Public Property Rate As Integer = 0
        ''' <summary>Volume from 0 to 100, handed on as espeak-ng's amplitude (100 is its default).</summary>
        Public Property Volume As Integer = 100
        Public Property AllowAudioOutputFormatChangesOnNextSet As Boolean = True
        Public Property AudioOutputStream As ISpeechBaseStream

        ''' <summary>
        ''' Lists espeak-ng's English and Spanish voices, leaving out its variants (!v/) and the voices
        ''' it speaks only through the separate MBROLA program (mb/). The attributes are not used.
        ''' </summary>
        Public Function GetVoices(Optional ByVal RequiredAttributes As String = "", Optional ByVal OptionalAttributes As String = "") As List(Of SpObjectToken)
            Dim voices As New List(Of SpObjectToken)
            For Each lang As String In {"en", "es"}
                Dim lister As New ProcessStartInfo("espeak-ng", "--voices=" & lang) With {.UseShellExecute = False, .RedirectStandardOutput = True}
                Using p As Process = Process.Start(lister)
                    ' Columns: Pty Language Age/Gender VoiceName File [Other Languages]
                    For Each line As String In p.StandardOutput.ReadToEnd().Split(ControlChars.Lf)
                        Dim cols() As String = line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                        If cols.Length >= 5 AndAlso cols(0) <> "Pty" AndAlso Not cols(4).StartsWith("!v/") AndAlso Not cols(4).StartsWith("mb/") Then
                            voices.Add(New SpObjectToken(cols(4), cols(3).Replace("_"c, " "c)))
                        End If
                    Next
                    p.WaitForExit()
                End Using
            Next
            Return voices
        End Function

        ''' <summary>
        ''' Speaks the text with espeak-ng and returns when it is done or <see cref="Pause"/> ended it.
        ''' </summary>
        Public Sub Speak(ByVal Text As String, Optional ByVal Flags As SpeechVoiceSpeakFlags = SpeechVoiceSpeakFlags.SVSFDefault)
            Dim args As String = "-s " & CInt(175 * 3 ^ (Rate / 10)) & " -a " & Volume
            If Voice IsNot Nothing Then args = "-v " & Voice.VoiceFile & " " & args
            Console.WriteLine("espeak-ng " & args & ": " & Text)
            Dim p As Process = Process.Start(New ProcessStartInfo("espeak-ng", args & " -b 1 --stdin") With {.UseShellExecute = False, .RedirectStandardInput = True})
            SyncLock Me
                m_Speaking = p
            End SyncLock
            Try
                Dim bytes() As Byte = Encoding.UTF8.GetBytes(Text)
                p.StandardInput.BaseStream.Write(bytes, 0, bytes.Length)
                p.StandardInput.Close()
            Catch ex As IO.IOException
                ' Pause ended espeak-ng before it read the text.
            End Try
            p.WaitForExit()
            SyncLock Me
                m_Speaking = Nothing
            End SyncLock
            p.Dispose()
        End Sub

        ''' <summary>
        ''' Ends the speech at once: the running espeak-ng is killed, so a waiting Speak returns.
        ''' </summary>
        Public Sub Pause()
            SyncLock Me
                Try
                    If m_Speaking IsNot Nothing Then m_Speaking.Kill()
                Catch ex As Exception
                    ' espeak-ng had already ended.
                End Try
            End SyncLock
        End Sub
    End Class

End Namespace
