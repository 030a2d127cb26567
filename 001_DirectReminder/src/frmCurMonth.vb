''' <summary>
''' Form hosting the MonthDays1 control, which receives a back-reference to this form and, through
''' setDRForm, the same frmDirectReminder. The form hides itself when tmrAutoClose ticks; the timer
''' runs only while the form is visible and restarts whenever it moves.
''' </summary>
Public Class frmCurMonth

    Public DRForm As frmDirectReminder = Nothing

    Public Sub setDRForm(ByRef inform As frmDirectReminder)
        Try
            DRForm = inform
            ' Hands the same reference to MonthDays1 so both share it; any exception here is
            ' swallowed.
            MonthDays1.DRForm = inform
        Catch ex As Exception

        End Try
    End Sub
    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        MonthDays1.wrapper = Me

    End Sub

    Private Sub tmrAutoClose_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAutoClose.Tick
        Try
            tmrAutoClose.Enabled = False
            Me.Hide()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Hide()
        tmrAutoClose.Enabled = False
    End Sub

    Private Sub frmCurMonth_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LocationChanged
        ' Disabling and then re-enabling restarts the countdown from its full interval.
        tmrAutoClose.Enabled = False
        tmrAutoClose.Enabled = True
    End Sub

    Private Sub frmCurMonth_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible Then
            tmrAutoClose.Enabled = True
        Else
            tmrAutoClose.Enabled = False
        End If

    End Sub
End Class
