Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' The program's own single-instance guard: a second start shows chkInstance's message and
        ''' ends there; a first start sets the flag, cleared when the process ends, whichever End
        ''' (exit, registration, trial) ends it.
        ''' </summary>
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            If chkInstance.onInstance() Then
                chkInstance.instancetiate()
                AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() chkInstance.endInstance()
            End If
        End Sub

    End Class

End Namespace
