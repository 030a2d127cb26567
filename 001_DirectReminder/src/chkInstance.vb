Imports Microsoft.Win32

Public Class chkInstance


    ''' <summary>
    ''' Returns True when the flag is missing or False, or names a process that no longer runs (a
    ''' run that crashed or was killed). Any registry or parse failure returns False instead of
    ''' stopping.
    ''' </summary>
    Public Shared Function onInstance() As Boolean

        Dim aRunningInstance As Boolean
        Dim regKey As RegistryKey = Nothing
        Try
            aRunningInstance = False
            ' had to open the program subkey and create subkey so the aRunInstances key path gets populated
            ' other wise it does not exist. Then we can run the logic to check it and maybe
            ' open the key to SOFTWARE\curConf.getCorpAppName\Program\ RunInstance again after this block of code
            regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
            regKey.CreateSubKey(curConf.getCorpAppName & "\Program").Close()
            regKey.Close()
            'open key
            regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & curConf.getCorpAppName & "\Program", False)
            'logic to check if app is running 
            aRunningInstance = Boolean.Parse(regKey.GetValue("aRunningInstance", False).ToString)
            If aRunningInstance = True AndAlso isRunning(CInt(regKey.GetValue("instanceID", -1))) Then
                ' End stops the process here, so Close and any shutdown code never run.
                MsgBox("There is another instance of Direct Reminder running.  Check next to your taskbar clock to find icon.")
                End
            End If
            regKey.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Catch repeats the same steps once, so a second failure reaches the caller.
    ''' </summary>
    Public Shared Sub instancetiate()

        Dim regKey As RegistryKey = Nothing
        Try
            regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
            regKey.CreateSubKey(curConf.getCorpAppName & "\Program").Close()
            regKey.Close()

            regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & curConf.getCorpAppName & "\Program", True)

            ' A Boolean is stored as the string "True", which Boolean.Parse in onInstance reads
            ' back, beside the process that holds it.
            regKey.SetValue("aRunningInstance", True)
            regKey.SetValue("instanceID", Process.GetCurrentProcess.Id)
            regKey.Close()

        Catch ex As Exception
            If regKey IsNot Nothing Then regKey.Close()
            regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
            regKey.CreateSubKey(curConf.getCorpAppName & "\Program").Close()
            regKey.Close()

            regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & curConf.getCorpAppName & "\Program", True)

            regKey.SetValue("aRunningInstance", True)
            regKey.SetValue("instanceID", Process.GetCurrentProcess.Id)
            regKey.Close()
        End Try
    End Sub
    ''' <summary>
    ''' If this never runs, the flag stays True until onInstance finds its process gone. Catch
    ''' retries once; a second failure reaches the caller.
    ''' </summary>
    Public Shared Sub endInstance()

        Dim regKey As RegistryKey = Nothing
        Try
            regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
            regKey.CreateSubKey(curConf.getCorpAppName & "\Program").Close()
            regKey.Close()
            regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & curConf.getCorpAppName & "\Program", True)

            regKey.SetValue("aRunningInstance", False)
            regKey.Close()

        Catch ex As Exception
            If regKey IsNot Nothing Then regKey.Close()
            regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
            regKey.CreateSubKey(curConf.getCorpAppName & "\Program").Close()
            regKey.Close()
            regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & curConf.getCorpAppName & "\Program", True)

            regKey.SetValue("aRunningInstance", False)
            regKey.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Whether the process of that ID still runs.
    ''' </summary>
    Private Shared Function isRunning(ByVal id As Integer) As Boolean
        Try
            Return Not Process.GetProcessById(id).HasExited
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
