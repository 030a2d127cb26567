<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDetect
    Inherits System.Windows.Forms.Form

    'Form 繚留 Dispose 覺 geçersiz kıl.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form Tasarımcısı için gerekli
    Private components As System.ComponentModel.IContainer

    'NOT: Aşağıdaki yordam Windows Form Tasarımcısı için gerekli
    'Windows Form Tasarımcısı kullanılarak değiştirilebilir.  
    'Kod düzenleyicide değiştirmeyin.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.tmrUninstall = New System.Windows.Forms.Timer(Me.components)
        Me.tmrEnd = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'tmrUninstall
        '
        Me.tmrUninstall.Interval = 1500
        '
        'tmrEnd
        '
        Me.tmrEnd.Interval = 300
        '
        'frmDetect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(115, 26)
        Me.ControlBox = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDetect"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tmrUninstall As System.Windows.Forms.Timer
    Friend WithEvents tmrEnd As System.Windows.Forms.Timer
End Class
