''' <summary>
''' Loads EULA.txt from the process's current working directory into the license text box when the
''' form opens.
''' </summary>
Public Class frmLicense
    Inherits System.Windows.Forms.Form

    Private Sub frmLicense_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtlicense.Text = System.IO.File.ReadAllText(System.IO.Directory.GetCurrentDirectory & "\EULA.txt")
    End Sub

End Class
