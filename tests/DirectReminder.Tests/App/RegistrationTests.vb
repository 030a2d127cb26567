Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports DirectReminder
Imports Xunit

''' <summary>
''' Registration (job 23): activation refused, Cancel, the trial's end. The program's End sits in
''' its callers (isGood, suspendP, amazar), so the tests watch the dialog and the decisions.
''' </summary>
Public Class RegistrationTests
    Public Sub New()
        TestEnv.Init()
    End Sub

    <Fact>
    Public Sub ActivateRefusesTypedKeys()
        Dim conf As New curConf()
        Dim dlg As New Enclosures(conf)
        Dim said As String = Nothing
        ' Closes the message box the refusal shows and keeps its text (Mono's MessageBoxForm).
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        If f.Modal Then
                                            said = CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f))
                                            f.Close()
                                        End If
                                    Next
                                End Sub
        conf.showEnclosures = curConf.checkear.separado
        dlg.Show()
        dlg.txtActivation.Text = "ABCDE-FGHIJ-KLMNO-PQRST-UVWXYZ"
        dlg.txtAuthentication.Text = "12345-67890-12345-67890-123456"
        closer.Start()
        dlg.cmdActivate.PerformClick()
        Dim until As Date = Now.AddSeconds(10)
        Do While said Is Nothing And Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        closer.Stop()
        dlg.Close()

        Assert.Equal(conf.programLanguage.curLanguage.authenticationFailed, said)
        Assert.False(conf.tmrParaEntrar.Enabled)
        Assert.Null(Credentials().GetValue("RegistrationKey"))
    End Sub

    <Fact>
    Public Sub CancelSetsCancelled()
        Dim dlg As New Enclosures(New curConf())
        dlg.Show()
        dlg.cmdCancel.PerformClick()
        Assert.True(dlg.Cancelled)
        Assert.False(dlg.Visible)
    End Sub

    <Fact>
    Public Sub TrialEndsAfterItsDaysAndOnAFutureDate()
        ' On the running program's UI thread, where its own licence check (tmrDuration) runs: that
        ' check never reads the ended trials set here, which would end the program.
        AppHarness.Main()
        AppHarness.Ui(Sub()
                          Credentials().DeleteValue("TrialStart", False)
                          Try
                              Assert.False(curConf.trialOver())
                              Assert.Equal(Today.ToString("yyyy-MM-dd"), Credentials().GetValue("TrialStart"))

                              Credentials().SetValue("TrialStart", Today.AddDays(-29).ToString("yyyy-MM-dd"))
                              Assert.False(curConf.trialOver())
                              Credentials().SetValue("TrialStart", Today.AddDays(-30).ToString("yyyy-MM-dd"))
                              Assert.True(curConf.trialOver())
                              Credentials().SetValue("TrialStart", Today.AddDays(1).ToString("yyyy-MM-dd"))
                              Assert.True(curConf.trialOver())
                          Finally
                              Credentials().SetValue("TrialStart", Today.ToString("yyyy-MM-dd"))
                          End Try
                      End Sub)
    End Sub

    ' Opened anew each time: on Mono, closing any handle of a key makes the others unusable.
    Private Shared Function Credentials() As RegistryKey
        Return Registry.LocalMachine.CreateSubKey("SOFTWARE\" & curConf.getCorpAppName & "\Credentials")
    End Function
End Class
