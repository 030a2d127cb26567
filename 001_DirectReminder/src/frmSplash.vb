Imports language

Friend Class frmSplash
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Default language, kept when the registry holds no language value.
    ''' </summary>
    Private curLanguage As language.Language = language.Language.English

    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim theRegistryKey, autKey, regKey As String
        regKey = Nothing
        autKey = Nothing
        theRegistryKey = Nothing
        Dim curKey As Microsoft.Win32.RegistryKey

        Try

            '*****************************************************************
            ' Get the RegistY Key data
            '*****************************************************************
            curKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
            ' CreateSubKey creates Credentials if it is missing and leaves it as is if present, so
            ' the read-only open on the next line does not return Nothing. This needs SOFTWARE
            ' opened writable, hence the True argument.
            curKey.CreateSubKey(curConf.getCorpAppName & "\Credentials")
            curKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\" & curConf.getCorpAppName & "\Credentials", False)

            ' Missing values fall back to "Trial Version", which then appears unchanged in the
            ' title label.
            regKey = CStr(curKey.GetValue("RegistrationKey", "Trial Version"))
            autKey = CStr(curKey.GetValue("AuthenticationKey", "Trial Version"))
            '*******************************************
            ' Get the current language setting
            '*******************************************
            curKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
            curKey.CreateSubKey("Lorsalin\DirectReminder\Settings\Reminders")
            curKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Lorsalin\DirectReminder\Settings\Reminders", True)
            ' The stored object is converted implicitly to Language. If the value is absent, the
            ' English default passes through.
            curLanguage = curKey.GetValue("language", curLanguage)

            curKey.Close()
            'show the registration
            lblTitle.Text = My.Application.Info.CompanyName & " " & My.Application.Info.Title &
                " Version " _
               & My.Application.Info.Version.Major & "." _
               & My.Application.Info.Version.Minor & "." _
               & My.Application.Info.Version.Build & _
                " " & My.Application.Info.Copyright & _
            vbLf & "Registration: " & regKey & vbLf & "Authentication: " & autKey
            ' A language value matching neither case leaves lblInfo with its existing text.
            Select Case curLanguage
                Case language.Language.English
                    Me.lblInfo.Text = "Warning: This computer program is protected by copyright laws and international treaties.  Unauthorized" & vbCrLf & "distribution or reproduction in any form of this  program, or any portion of it, may result in severe civil" & vbCrLf & "and criminal penalties.  Any such illigal activity will be prosecuted to the maximun possible extent by law."
                Case language.Language.Español
                    Me.lblInfo.Text = "Advertencia: Este programa de computadora está protegido por las leyes de autor locales e internacionales." & vbCrLf &
                                              "La distribción o reproducción desautorizados de cualquier parte de este programa, puede resultar en" & vbCrLf &
                                              "severas penalidades ya sean criminales y/o civiles.  Cualesquiera de estas actividades ilegales va a ser procesada " & vbCrLf &
                                              "hasta la máxima penalidad permitida por la ley."
            End Select
            ' The close timer starts only after both labels are filled. An exception earlier in
            ' the block skips this line, and the timer stays off.
            Me.tmrClose.Enabled = True


        Catch ex As Exception
            ' Outside test mode, exceptions are ignored. In test mode they are written to the
            ' debug log and shown in a message box.
            If bTestMode Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try

    End Sub
 
    ''' <summary>
    ''' The ElapsedEventArgs signature marks tmrClose as a System.Timers timer. The form therefore
    ''' stays visible for one interval after loading finishes.
    ''' </summary>
    Private Sub tmrClose_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles tmrClose.Elapsed
        ' Once: the splash is closed for good.
        tmrClose.Enabled = False
        Me.Close()
    End Sub

End Class
