''' <summary>
''' Shows a progress bar that a timer keeps moving from the moment the form loads, with no real
''' completion value behind it. The bar climbs one step per tick and then wraps back to a lower
''' point, so it never stays full. Before closing, a caller can set returnFocus so that focus goes
''' back to the owner form and the application.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> Public Class frmProgress
    Inherits System.Windows.Forms.Form

    Public returnFocus As Boolean = False

    ''' <summary>
    ''' Any error here is swallowed so that closing never throws. For example, a form with no Owner
    ''' makes the Activate call fail.
    ''' </summary>
    Private Sub frmProgress_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Try
            If returnFocus Then
                Me.Owner.Activate()
                AppActivate(Application.ProductName)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ProgressTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressTimer.Tick
        If ProgressBar.Value < 99 Then
            ProgressBar.Value += 1
        Else
            ' On reaching 99 the bar restarts at the current second plus 30, a value from 30 to
            ' 89. At second 15, for example, it continues from 45.
            ProgressBar.Value = Now.Second + 30
        End If
    End Sub

    Private Sub frmProgress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ProgressTimer.Enabled = True
    End Sub

    Protected Overrides Sub Finalize()
        MyBase.Finalize()
    End Sub

End Class
