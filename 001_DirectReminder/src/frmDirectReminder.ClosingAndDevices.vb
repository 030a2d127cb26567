' Part of the main reminder form that keeps the clock label current, sizes the reminder-type list
' to the splitter, and handles startup, shutdown and telephony device lists. On closing, the form
' either cancels and minimizes, or optionally compacts data and then calls destroyObjects to stop
' timers, speech and TAPI. FormClosed then drops the remaining references and ends the
' application. initializeLines fills a combo with call-capable lines. selectDevice matches the
' saved device name against it, and passDevices copies ComboDevice's entries into other combos as
' text.
Imports System.Threading
Imports Microsoft.Office.Interop

Imports SpeechLib
Imports TAPIEXLib
Imports Microsoft.Win32
Imports PlayLogClass
Imports DirectReminder.DirectReminder
Imports DirectReminder.frmDirectReminder
Imports readHDInterface

Partial Public Class frmDirectReminder
    Inherits System.Windows.Forms.Form

#Region "Variable Declaration"

#Region "Controls"

#End Region

#Region "TAPI Declaration"

#End Region

#Region "Voice Declarations"

#End Region

#End Region

#Region "Variable Declaration"

#Region "Set Clock to Time"

    Private Sub VRTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VRTimer.Tick
        Try
            ' Called on every VRTimer tick. Errors here are only logged and shown when DR_DEBUG is
            ' on; otherwise they are silently ignored.
            DateBar.Text = Now.ToShortDateString & "  " & Now.ToShortTimeString
        Catch ex As Exception
            If DR_DEBUG Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

#End Region

#Region "Splitter Moved"

    Private Sub SubContainer_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SubContainer.SplitterMoved
        Try
            ' Leaves a 5-pixel margin; a panel 200 wide gives VRType a width of 195.
            setVRTypeWidth(SubContainer.Panel1.Width - 5)
        Catch ex As Exception
            If DR_DEBUG Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

#End Region

#Region "Set Splitter Width"
    Private Sub setVRTypeWidth(ByVal curWidth As Integer)
        VRType.Width = curWidth
    End Sub
#End Region

#Region "Form Unload"

    Private Sub DirectReminder_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The bare End statement below terminates the whole process at once, so these references
        ' are cleared first and nothing after End runs.
        oCurConf = Nothing
        mTAPIEx = Nothing
        End
    End Sub

    Private Sub DirectReminder_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Both flags must be true to turn the close into a minimize, so a close before
            ' programLoaded is set always goes through to shutdown.
            If oCurConf.closeToTaskBar = True And programLoaded = True Then
                e.Cancel = True
                Me.WindowState = FormWindowState.Minimized
            Else
                If oCurConf.automaticDataCompact = True Then
                    ' The returned text is only kept in holdString.
                    holdString = oCurConf.CompactandRepair(Me, False)
                End If
                destroyObjects()
            End If
        Catch ex As Exception
            If DR_DEBUG Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub destroyObjects()
        Try
            ' These are switched off first so their events stop firing while the speech, TAPI and
            ' call objects below are released.
            Operations.Enabled = False


            VRTimer.Enabled = False
            AnounceReminder.Enabled = False
            TimerAutomatedAnsweringDevice.Enabled = False


            Call stopRead()
            Call stopPrompt()

            setOptions = Nothing


            ReminderTA = Nothing

            ' All steps share one Try, so if UnInitialize throws, the notify icons stay visible
            ' and the collection is skipped.
            mTAPIEx.UnInitialize()
            curCall = Nothing
            VRNotify.Visible = False
            MsgNotify.Visible = False

            System.GC.Collect()

        Catch ex As Exception
            If DR_DEBUG Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

#End Region

#Region "Initialize TAPI and TAPI and Voice Devices"

    Public Sub initializeLines(ByRef inCombo As ComboBox)
        Dim Line As TAPIEXLib.ITAPILine
        Dim device As curConf.DeviceLine
        Dim c As Integer = 0
        Dim curName As String = Nothing

        Try
            For Each Line In mTAPIEx.Lines
                ' Bit test against the line's feature flags: only lines whose features include
                ' lfMakeCall are listed, and every other line is skipped.
                If (Line.Caps.Line_Features And TAPIEXLib.TAPILineFeature.lfMakeCall) > 0 Then
                    device = New curConf.DeviceLine
                    device.m_Name = Line.DeviceName
                    device.m_ID = Line.DeviceID
                    ' The combo holds DeviceLine objects, so name and ID stay together and the
                    ' displayed text comes from their ToString.
                    Call inCombo.Items.Add(device)
                    curName = Line.DeviceName
                    c = c + 1
                End If
            Next
        Catch ex As System.Exception
            ' An exception ends the enumeration, but lines already added stay in the combo.
            MsgBox(ex.Message)
            If DR_DEBUG Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub selectDevice(ByRef curCombo As ComboBox)
        Dim c As Integer = 0
        Try
            ' With no saved device, the first item's text becomes the saved name without setting
            ' SelectedIndex; an empty combo makes Items(0) throw, and that is reported by the
            ' message box.
            If oCurConf.selectedDevice = Nothing Then
                oCurConf.selectedDevice = curCombo.Items(0).ToString
            Else
                ' A linear search by text selects the first match; if none matches, the selection
                ' is left as it was.
                Do Until c >= curCombo.Items.Count()
                    If curCombo.Items(c).ToString = oCurConf.selectedDevice Then
                        curCombo.SelectedIndex = c
                        Exit Do
                    End If
                    c = c + 1
                Loop
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            If DR_DEBUG Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub passDevices(ByRef targetCombo As ComboBox)
        Dim c As Integer = 0
        Try
            Do Until c >= ComboDevice.Items.Count
                ' Only the text is copied, so the target gets strings rather than DeviceLine
                ' objects, and its existing items are kept.
                Call targetCombo.Items.Add(ComboDevice.Items.Item(c).ToString)
                c = c + 1
            Loop
        Catch ex As Exception
            If DR_DEBUG Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub
#End Region

#Region "Startup and closing of Program"

    Private Sub startWin()
        Try
            ' On the first run, the form marks itself as started and turns on addToRun. Minimizing
            ' happens only on later runs, and only when both startMinimized and closeToTaskBar are
            ' set.
            If oCurConf.previouslyStarted = False Then
                oCurConf.previouslyStarted = True
                oCurConf.addToRun = True
            ElseIf oCurConf.startMinimized = True Then
                If oCurConf.closeToTaskBar = True Then
                    Me.WindowState = FormWindowState.Minimized
                End If
            End If
        Catch ex As Exception
            If DR_DEBUG Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

#End Region

#End Region

End Class
