''' <summary>
''' The registration dialog. Activate starts curConf's check with the keys typed, Trial closes it
''' so the program runs its trial, Cancel closes it with Cancelled set, and the caller then ends
''' the program.
''' </summary>
Public Class Enclosures
    Private conf As curConf
    Public Cancelled As Boolean = False

    Public Sub New(ByVal inConf As curConf)
        Try
            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            Me.conf = inConf
            ' suspendP shows this dialog again when a check fails, so the check's progress bar goes.
            If conf.allProgress IsNot Nothing Then conf.allProgress.Hide()
            chooseLanguage()
        Catch ex As Exception
            If False Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Starts the check of an activation and an authentication key: each key, read through
    ''' curConf.desolve, gives the code the other must match. The outcome comes from the check's
    ''' timer; the return value is junto once the check runs.
    ''' </summary>
    Public Function chekequealo(ByVal activation As String, ByVal authentication As String) As curConf.checkear
        Try
            conf.siguiente = activation
            conf.entrante = authentication
            conf.mandante = conf.desolve(authentication)
            conf.saliente = conf.desolve(activation)
            conf.Duration(curConf.checkear.separado)
            Return curConf.checkear.junto
        Catch ex As Exception
            If False Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
            Return curConf.checkear.separado
        End Try
    End Function

    Private Sub cmdActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActivate.Click
        Try
            ' suspendP hides this bar when the check fails.
            conf.allProgress = New frmProgress
            conf.allProgress.Show()
            chekequealo(txtActivation.Text, txtAuthentication.Text)
        Catch ex As Exception
            If False Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub cmdTrial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTrial.Click
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Cancelled = True
        Me.Close()
    End Sub

    Private Sub chooseLanguage()
        Try
            Me.Text = My.Application.Info.Title
            lblInfo.Text = conf.programLanguage.curLanguage.infoBox
            grpActivation.Text = conf.programLanguage.curLanguage.activationCode
            lblActivation.Text = conf.programLanguage.curLanguage.activationKey
            grpAuthentication.Text = conf.programLanguage.curLanguage.authenticationCode
            lblAuthentication.Text = conf.programLanguage.curLanguage.authenticationKey
            lblBuy.Text = conf.programLanguage.curLanguage.buyProduct
            lblAddress.Text = conf.programLanguage.curLanguage.addressBox
            cmdActivate.Text = conf.programLanguage.curLanguage.activateBnt
            cmdTrial.Text = conf.programLanguage.curLanguage.trialBnt
            cmdCancel.Text = conf.programLanguage.curLanguage.cancelBtn
        Catch ex As Exception
            If False Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub
End Class
