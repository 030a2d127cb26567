''' <summary>
''' The date picker of the edit dialog, in the form of frmTimes: the chosen date goes to
''' conf.selDate and, as short date text, to conf.selectedDate.
''' </summary>
Public Class frmCalendar
  Private conf As curConf

  Public Sub New(ByRef inConf As curConf)

    Try
      ' This call is required by the Windows Form Designer.
      InitializeComponent()

      ' Add any initialization after the InitializeComponent() call.
      Me.conf = inConf
      cmdDone.Text = conf.programLanguage.curLanguage.tpDone
      ' Opens on the date the edit dialog holds; closing without a choice keeps it.
      calDate.SetDate(conf.selDate)
      refreshDate(conf.selDate)
    Catch ex As Exception
      'If you need more information, break the false statement in the next line
      If False Then
        curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
        MsgBox(ex.ToString)
      End If
    End Try
  End Sub

  Private Sub refreshDate(ByVal chosen As Date)
    conf.selDate = chosen
    conf.selectedDate = chosen.ToShortDateString
  End Sub

  Private Sub calDate_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles calDate.DateChanged
    Try
      refreshDate(e.Start)
    Catch ex As Exception
      'If you need more information, break the false statement in the next line
      If False Then
        curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
        MsgBox(ex.ToString)
      End If
    End Try
  End Sub

  ''' <summary>
  ''' refreshDate has already stored the choice in conf, so closing needs no save.
  ''' </summary>
  Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDone.Click
    Me.Close()
  End Sub
End Class
