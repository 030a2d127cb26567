Partial Class MonthDays
	Inherits System.Windows.Forms.UserControl

    Friend WithEvents lblDay1 As System.Windows.Forms.Label
    Friend WithEvents lblDay2 As System.Windows.Forms.Label
    Friend WithEvents lblDay3 As System.Windows.Forms.Label
    Friend WithEvents lblDay4 As System.Windows.Forms.Label
    Friend WithEvents lblDay5 As System.Windows.Forms.Label
    Friend WithEvents lblDay6 As System.Windows.Forms.Label
    Friend WithEvents lblDay7 As System.Windows.Forms.Label
    Friend WithEvents lblDay14 As System.Windows.Forms.Label
    Friend WithEvents lblDay13 As System.Windows.Forms.Label
    Friend WithEvents lblDay12 As System.Windows.Forms.Label
    Friend WithEvents lblDay11 As System.Windows.Forms.Label
    Friend WithEvents lblDay10 As System.Windows.Forms.Label
    Friend WithEvents lblDay9 As System.Windows.Forms.Label
    Friend WithEvents lblDay8 As System.Windows.Forms.Label
    Friend WithEvents lblDay21 As System.Windows.Forms.Label
    Friend WithEvents lblDay20 As System.Windows.Forms.Label
    Friend WithEvents lblDay19 As System.Windows.Forms.Label
    Friend WithEvents lblDay18 As System.Windows.Forms.Label
    Friend WithEvents lblDay17 As System.Windows.Forms.Label
    Friend WithEvents lblDay16 As System.Windows.Forms.Label
    Friend WithEvents lblDay15 As System.Windows.Forms.Label
    Friend WithEvents lblDay28 As System.Windows.Forms.Label
    Friend WithEvents lblDay27 As System.Windows.Forms.Label
    Friend WithEvents lblDay26 As System.Windows.Forms.Label
End Class
