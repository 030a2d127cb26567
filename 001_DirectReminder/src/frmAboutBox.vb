Imports Microsoft.Win32

Public Class frmAboutBox
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by Help > About before the dialog is shown.
    ''' </summary>
    Public aboutBox As Boolean

    ''' <summary>
    ''' The texts come in the program's language as stored under Settings\Reminders, the way
    ''' frmSplash reads it; the name, version and copyright come from the assembly.
    ''' </summary>
    Private Sub frmAboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim aboutLanguage As New language
        Dim curKey As RegistryKey = Nothing
        Try
            curKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
            curKey.CreateSubKey(curConf.getCorpAppName & "\Settings\Reminders")
            curKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & curConf.getCorpAppName & "\Settings\Reminders", False)
            aboutLanguage.selLanguage(curKey.GetValue("language", language.Language.English))
            curKey.Close()

            Me.Text = Application.ProductName
            lblProductName.Text = Application.ProductName
            lblVersion.Text = "Version " & My.Application.Info.Version.ToString
            lblCopyright.Text = My.Application.Info.Copyright
            lblCompanyName.Text = My.Application.Info.CompanyName
            txtDescription.Text = aboutLanguage.curLanguage.programDescription
            lblSupport.Text = aboutLanguage.curLanguage.support & " www.lorsalin.com"
            lblFeedBack.Text = aboutLanguage.curLanguage.feedBack & " www.lorsalin.com"
            txtDisclamer.Text = aboutLanguage.curLanguage.disclamer
            lblCopyRightNotice.Text = aboutLanguage.curLanguage.copyRightNotice
            cmdLicense.Text = aboutLanguage.curLanguage.licenseBnt
            cmdClose.Text = aboutLanguage.curLanguage.closeBtn
        Catch ex As Exception
            If False Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Shows the licence text (EULA.txt), which licenseReader writes into the program folder in
    ''' the program's language, run first and waited for as the Help items do.
    ''' </summary>
    Private Sub cmdLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLicense.Click
        Dim license As New frmLicense
        Try
            Shell(System.IO.Directory.GetCurrentDirectory & "\licenseReader.exe", AppWinStyle.Hide, True)
            license.StartPosition = FormStartPosition.CenterParent
            license.ShowDialog(Me)
        Catch ex As Exception
            If False Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
