' Holds the application's setting enumerations, a debug logger and a byte-transform helper under
' curConf, plus constant debug switches. The debug class writes text entries into a per-day folder
' under the working directory, and only when its constructor flag is True. Transform pushes a byte
' array through any ICryptoTransform in memory and returns the output bytes, or Nothing if
' anything throws.
Imports System
Imports System.Security.Cryptography
Imports System.IO
Imports System.Windows.Forms

Partial Public Class curConf
    Public Enum autoInterval
        Five_Minutes
        Ten_Minutes
        Fifteen_Minutes
        Half_Hour
    End Enum
    Public Enum updateInterval
        Daily
        Weekly
        Biweekly
        Monthly
    End Enum
    Public Enum backupInterval
        Daily
        Weekly
        Biweekly
        Monthly
    End Enum
    Public Enum Tries
        One
        Two
        Three
        Four
        Five
        Permanent
    End Enum
    Public Enum tryInterval
        OneHour
        TwoHours
        ThreeHours
        FourHours
        FiveHours
        SixHours
        NextDay
        Weekly
        Monthly
        Yearly
    End Enum
    Public Enum timeInterval
        Five_Minutes
        Ten_Minutes
        Fifteen_Minutes
        At_15_Minutes
        Half_Hour
        At_30_Minutes
        At_45_Minutes
        One_Hour
    End Enum
    Public Enum checkear
        junto = 245
        separado = 523
    End Enum
    Private Enum enhanceChecks
        sePasa = 2345845
        seQuema = 45645
    End Enum
End Class
''' <summary>
''' The date and time strings are set once when the instance is created, so every file from one
''' instance shares the same folder and time stamp, even across midnight.
''' </summary>
Public Class debug        'Class to handle generation of debug
    Private doDebug As Boolean = False
    Private addDate As String = Format(Now, "MM-dd-yyyy")
    Private addTime As String = Format(Now, " hhmmtt")
    Public Sub New(ByVal debugging As Boolean)
        doDebug = debugging
    End Sub
    ''' <summary>
    ''' Builds the path debug\&lt;date&gt;\&lt;ArName&gt; &lt;time&gt;.txt, creating both folders
    ''' first if they are missing; the whole call is silent when doDebug is False.
    ''' </summary>
    Public Sub WriteTest(ByVal wString As String, ByVal ArName As String, Optional ByVal append As Boolean = False)
        ' A Static local in an instance method keeps one counter per debug instance, and that
        ' counter survives between calls.
        Static count As Integer = 0
        Dim sw As StreamWriter = Nothing
        Try
            If doDebug = True Then
                If Directory.Exists("debug") = False Then
                    Directory.CreateDirectory("debug")
                End If
                If Directory.Exists("debug\" & addDate) = False Then
                    Directory.CreateDirectory("debug\" & addDate)
                End If
                ' Append mode reuses one file per name and time stamp. Otherwise each call numbers
                ' a new file: ArName "Log" gives "Log  0930AM1.txt", then "Log  0930AM2.txt", with
                ' two spaces because addTime begins with one.
                If append Then
                    If File.Exists("debug\" & addDate & "\" & ArName & " " & addTime & ".txt") = True Then
                        sw = File.AppendText("debug\" & addDate & "\" & ArName & " " & addTime & ".txt")
                    Else
                        sw = File.CreateText("debug\" & addDate & "\" & ArName & " " & addTime & ".txt")
                    End If
                Else
                    count += 1
                    sw = File.CreateText("debug\" & addDate & "\" & ArName & " " & addTime & count & ".txt")
                End If
                ' Blank lines and a dash rule after each entry keep appended entries apart.
                sw.Write(wString & vbNewLine & vbNewLine & "------------------------------------------------------------------------------------------------------------" & vbNewLine & vbNewLine)
                sw.Flush()
                sw.Close()
            End If
        Catch ex As Exception
            If False Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub
End Class
Partial Class curConf     'sub-class for storing "obscured" information
    Partial Public Class obscure
        ''' <summary>
        ''' FlushFinalBlock must run before reading so the final padded block reaches memStream. Any
        ''' failure, such as a Nothing input or bad padding on decryption, yields Nothing instead of
        ''' an exception.
        ''' </summary>
        Private Function Transform(ByVal input() As Byte, ByVal CryptoTransform As ICryptoTransform) As Byte()
            ' create the necessary streams
            Dim memStream As New MemoryStream()
            Dim cryptStream As New CryptoStream(memStream, CryptoTransform, CryptoStreamMode.Write)
            ' transform the bytes as requested
            Try
                cryptStream.Write(input, 0, input.Length)
                cryptStream.FlushFinalBlock()

                ' Read the memory stream and convert it back into byte array
                memStream.Position = 0
                ' VB declares the upper bound, so Length - 1 gives exactly Length bytes; an empty
                ' stream gives bound -1, which is an empty array.
                Dim result(CInt(memStream.Length - 1)) As Byte
                memStream.Read(result, 0, result.Length)

                ' close and release the streams
                memStream.Close()
                cryptStream.Close()
                memStream = Nothing
                cryptStream = Nothing

                ' hand back the encrypted buffer
                Return result
            Catch ex As Exception
                memStream = Nothing
                cryptStream = Nothing
                If False Then
                    curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                    MsgBox(ex.ToString)
                End If
                Return Nothing
            End Try
        End Function
    End Class
End Class
''' <summary>
''' Debug switches that guard the logging in the Catch blocks of frmDirectReminder (DR_DEBUG) and
''' frmSplash (bTestMode): off.
''' </summary>
Friend Module debugSwitches
    Public Const DR_DEBUG As Boolean = False
    Public Const bTestMode As Boolean = False
End Module
