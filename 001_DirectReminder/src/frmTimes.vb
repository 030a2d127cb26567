Public Class frmTimes
  Private conf As curConf
  Private strHour As String
  Private strMinute As String
  Private strMeridian As String

  Public Sub New(ByRef inConf As curConf, ByVal laHora As curConf.laHora)

    Try
      ' This call is required by the Windows Form Designer.
      InitializeComponent()

      ' Add any initialization after the InitializeComponent() call.
      Me.conf = inConf
      chooseLanguage()
      ' Checking optPM raises optPM_CheckedChanged, which writes conf.selectedTime, so conf must
      ' be assigned before this.
      If laHora.meridiano = "AM" Then
        optAM.Checked = True
      Else
        optPM.Checked = True
      End If
      chkMinuteSlider.Checked = inConf.minuteSlider
      ' This call is needed because setting Checked to its current value raises no CheckedChanged.
      minSelector()
      ' Text that is not a number from 0 to 59 throws here, and the Catch then skips every later
      ' step.
      MinuteSlider.Value = Integer.Parse(laHora.losMinutos)
      strMeridian = laHora.meridiano
      strMinute = laHora.losMinutos
      strHour = laHora.curHour
      ' Setting SelectedIndex raises no Click, so the strings above are set directly. Index 0 is
      ' the "00" page, so index 3 is minute 15.
      tabMinutes.SelectedIndex = laHora.minutos
      tabHours.SelectedIndex = laHora.hora
      refreshTime()
    Catch ex As Exception
      'If you need more information, break the false statement in the next line

        If False Then
            curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
            MsgBox(ex.ToString)
        End If
    End Try
  End Sub

  Private Sub refreshTime()
    ' Hour tab "9" and minutes "45" give "9:45 PM", which replaces the designer text.
    lblDisplay.Text = strHour & ":" & strMinute & " " & strMeridian
    conf.selectedTime = lblDisplay.Text
  End Sub

  Private Sub optPM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPM.CheckedChanged
    If optPM.Checked Then
      strMeridian = "PM"
    Else
      strMeridian = "AM"
    End If
    refreshTime()
  End Sub

  Private Sub tabHours_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabHours.Click
    Try
      strHour = tabHours.SelectedTab.Text
      refreshTime()
    Catch ex As Exception
      'If you need more information, break the false statement in the next line
        If False Then
            curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
            MsgBox(ex.ToString)
        End If
    End Try
  End Sub

  Private Sub tabMinutes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabMinutes.Click
    Try
      strMinute = tabMinutes.SelectedTab.Text
      refreshTime()
    Catch ex As Exception
      'If you need more information, break the false statement in the next line
      If False Then
        curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
        MsgBox(ex.ToString)
      End If
    End Try
  End Sub


  ''' <summary>
  ''' refreshTime has already stored the choice in conf, so closing needs no save.
  ''' </summary>
  Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDone.Click
    Me.Close()
  End Sub

  Private Sub MinuteSlider_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles MinuteSlider.Scroll
    Try
      If MinuteSlider.Value >= 10 Then
        strMinute = MinuteSlider.Value
      Else
        ' Pads single digits, so slider value 7 gives "07".
        strMinute = "0" & MinuteSlider.Value
      End If
      refreshTime()
    Catch ex As Exception
      'If you need more information, break the false statement in the next line
      If False Then
        curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
        MsgBox(ex.ToString)
      End If
    End Try
  End Sub
  Private Sub chkMinuteSlider_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMinuteSlider.CheckedChanged
    minSelector()
    ' Stored in the shared settings so the next dialog opens with the same selector.
    conf.minuteSlider = chkMinuteSlider.Checked
  End Sub
  Private Sub minSelector()
    Try
      If chkMinuteSlider.Checked Then
        MinuteSliderBox.Visible = True
        tabMinutes.Visible = False
      Else
        tabMinutes.Visible = True
        MinuteSliderBox.Visible = False
      End If
    Catch ex As Exception
      'If you need more information, break the false statement in the next line
      If False Then
        curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
        MsgBox(ex.ToString)
      End If
    End Try
  End Sub

  Private Sub chooseLanguage()
    Try
      lblHour.Text = conf.programLanguage.curLanguage.tpHour
      lblMinute.Text = conf.programLanguage.curLanguage.tpMinute
      cmdDone.Text = conf.programLanguage.curLanguage.tpDone
      chkMinuteSlider.Text = conf.programLanguage.curLanguage.minuteSlider

    Catch ex As Exception
      'If you need more information, break the false statement in the next line
      If False Then
        curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
        MsgBox(ex.ToString)
      End If
    End Try
  End Sub
End Class
