<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTimes
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.cmdDone = New System.Windows.Forms.Button
    Me.tabHours = New System.Windows.Forms.TabControl
    Me.hour1 = New System.Windows.Forms.TabPage
    Me.hour2 = New System.Windows.Forms.TabPage
    Me.hour3 = New System.Windows.Forms.TabPage
    Me.hour4 = New System.Windows.Forms.TabPage
    Me.hour5 = New System.Windows.Forms.TabPage
    Me.hour6 = New System.Windows.Forms.TabPage
    Me.hour7 = New System.Windows.Forms.TabPage
    Me.hour8 = New System.Windows.Forms.TabPage
    Me.hour9 = New System.Windows.Forms.TabPage
    Me.hour10 = New System.Windows.Forms.TabPage
    Me.hour11 = New System.Windows.Forms.TabPage
    Me.hour12 = New System.Windows.Forms.TabPage
    Me.tabMinutes = New System.Windows.Forms.TabControl
    Me.Minutes00 = New System.Windows.Forms.TabPage
    Me.Minutes05 = New System.Windows.Forms.TabPage
    Me.Minutes10 = New System.Windows.Forms.TabPage
    Me.Minutes15 = New System.Windows.Forms.TabPage
    Me.Minutes20 = New System.Windows.Forms.TabPage
    Me.Minutes25 = New System.Windows.Forms.TabPage
    Me.Minutes30 = New System.Windows.Forms.TabPage
    Me.Minutes35 = New System.Windows.Forms.TabPage
    Me.Minutes40 = New System.Windows.Forms.TabPage
    Me.Minutes45 = New System.Windows.Forms.TabPage
    Me.Minutes50 = New System.Windows.Forms.TabPage
    Me.Minutes55 = New System.Windows.Forms.TabPage
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.MinuteSliderBox = New System.Windows.Forms.GroupBox
    Me.MinuteSlider = New System.Windows.Forms.TrackBar
    Me.chkMinuteSlider = New System.Windows.Forms.CheckBox
    Me.lblDisplay = New System.Windows.Forms.Label
    Me.optAM = New System.Windows.Forms.RadioButton
    Me.optPM = New System.Windows.Forms.RadioButton
    Me.lblMinute = New System.Windows.Forms.Label
    Me.lblHour = New System.Windows.Forms.Label
    Me.tabHours.SuspendLayout()
    Me.tabMinutes.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    Me.MinuteSliderBox.SuspendLayout()
    CType(Me.MinuteSlider, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'cmdDone
    '
    Me.cmdDone.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
    Me.cmdDone.Location = New System.Drawing.Point(307, 92)
    Me.cmdDone.Name = "cmdDone"
    Me.cmdDone.Size = New System.Drawing.Size(55, 23)
    Me.cmdDone.TabIndex = 0
    Me.cmdDone.Text = "&Done"
    Me.cmdDone.UseVisualStyleBackColor = False
    '
    'tabHours
    '
    Me.tabHours.Controls.Add(Me.hour1)
    Me.tabHours.Controls.Add(Me.hour2)
    Me.tabHours.Controls.Add(Me.hour3)
    Me.tabHours.Controls.Add(Me.hour4)
    Me.tabHours.Controls.Add(Me.hour5)
    Me.tabHours.Controls.Add(Me.hour6)
    Me.tabHours.Controls.Add(Me.hour7)
    Me.tabHours.Controls.Add(Me.hour8)
    Me.tabHours.Controls.Add(Me.hour9)
    Me.tabHours.Controls.Add(Me.hour10)
    Me.tabHours.Controls.Add(Me.hour11)
    Me.tabHours.Controls.Add(Me.hour12)
    Me.tabHours.ItemSize = New System.Drawing.Size(5, 15)
    Me.tabHours.Location = New System.Drawing.Point(3, 23)
    Me.tabHours.Margin = New System.Windows.Forms.Padding(0)
    Me.tabHours.Name = "tabHours"
    Me.tabHours.Padding = New System.Drawing.Point(0, 2)
    Me.tabHours.SelectedIndex = 0
    Me.tabHours.Size = New System.Drawing.Size(363, 18)
    Me.tabHours.TabIndex = 1
    '
    'hour1
    '
    Me.hour1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.hour1.Location = New System.Drawing.Point(4, 19)
    Me.hour1.Margin = New System.Windows.Forms.Padding(1)
    Me.hour1.Name = "hour1"
    Me.hour1.Padding = New System.Windows.Forms.Padding(1)
    Me.hour1.Size = New System.Drawing.Size(355, 0)
    Me.hour1.TabIndex = 0
    Me.hour1.Text = "1"
    Me.hour1.UseVisualStyleBackColor = True
    '
    'hour2
    '
    Me.hour2.Location = New System.Drawing.Point(4, 19)
    Me.hour2.Name = "hour2"
    Me.hour2.Padding = New System.Windows.Forms.Padding(3)
    Me.hour2.Size = New System.Drawing.Size(355, 0)
    Me.hour2.TabIndex = 1
    Me.hour2.Text = "2"
    Me.hour2.UseVisualStyleBackColor = True
    '
    'hour3
    '
    Me.hour3.Location = New System.Drawing.Point(4, 19)
    Me.hour3.Name = "hour3"
    Me.hour3.Size = New System.Drawing.Size(355, 0)
    Me.hour3.TabIndex = 2
    Me.hour3.Text = "3"
    Me.hour3.UseVisualStyleBackColor = True
    '
    'hour4
    '
    Me.hour4.Location = New System.Drawing.Point(4, 19)
    Me.hour4.Name = "hour4"
    Me.hour4.Size = New System.Drawing.Size(355, 0)
    Me.hour4.TabIndex = 3
    Me.hour4.Text = "4"
    Me.hour4.UseVisualStyleBackColor = True
    '
    'hour5
    '
    Me.hour5.Location = New System.Drawing.Point(4, 19)
    Me.hour5.Name = "hour5"
    Me.hour5.Size = New System.Drawing.Size(355, 0)
    Me.hour5.TabIndex = 4
    Me.hour5.Text = "5"
    Me.hour5.UseVisualStyleBackColor = True
    '
    'hour6
    '
    Me.hour6.Location = New System.Drawing.Point(4, 19)
    Me.hour6.Name = "hour6"
    Me.hour6.Size = New System.Drawing.Size(355, 0)
    Me.hour6.TabIndex = 5
    Me.hour6.Text = "6"
    Me.hour6.UseVisualStyleBackColor = True
    '
    'hour7
    '
    Me.hour7.Location = New System.Drawing.Point(4, 19)
    Me.hour7.Name = "hour7"
    Me.hour7.Size = New System.Drawing.Size(355, 0)
    Me.hour7.TabIndex = 6
    Me.hour7.Text = "7"
    Me.hour7.UseVisualStyleBackColor = True
    '
    'hour8
    '
    Me.hour8.Location = New System.Drawing.Point(4, 19)
    Me.hour8.Name = "hour8"
    Me.hour8.Size = New System.Drawing.Size(355, 0)
    Me.hour8.TabIndex = 7
    Me.hour8.Text = "8"
    Me.hour8.UseVisualStyleBackColor = True
    '
    'hour9
    '
    Me.hour9.Location = New System.Drawing.Point(4, 19)
    Me.hour9.Name = "hour9"
    Me.hour9.Size = New System.Drawing.Size(355, 0)
    Me.hour9.TabIndex = 8
    Me.hour9.Text = "9"
    Me.hour9.UseVisualStyleBackColor = True
    '
    'hour10
    '
    Me.hour10.Location = New System.Drawing.Point(4, 19)
    Me.hour10.Name = "hour10"
    Me.hour10.Size = New System.Drawing.Size(355, 0)
    Me.hour10.TabIndex = 9
    Me.hour10.Text = "10"
    Me.hour10.UseVisualStyleBackColor = True
    '
    'hour11
    '
    Me.hour11.Location = New System.Drawing.Point(4, 19)
    Me.hour11.Name = "hour11"
    Me.hour11.Size = New System.Drawing.Size(355, 0)
    Me.hour11.TabIndex = 10
    Me.hour11.Text = "11"
    Me.hour11.UseVisualStyleBackColor = True
    '
    'hour12
    '
    Me.hour12.Location = New System.Drawing.Point(4, 19)
    Me.hour12.Name = "hour12"
    Me.hour12.Size = New System.Drawing.Size(355, 0)
    Me.hour12.TabIndex = 11
    Me.hour12.Text = "12"
    Me.hour12.UseVisualStyleBackColor = True
    '
    'tabMinutes
    '
    Me.tabMinutes.Controls.Add(Me.Minutes00)
    Me.tabMinutes.Controls.Add(Me.Minutes05)
    Me.tabMinutes.Controls.Add(Me.Minutes10)
    Me.tabMinutes.Controls.Add(Me.Minutes15)
    Me.tabMinutes.Controls.Add(Me.Minutes20)
    Me.tabMinutes.Controls.Add(Me.Minutes25)
    Me.tabMinutes.Controls.Add(Me.Minutes30)
    Me.tabMinutes.Controls.Add(Me.Minutes35)
    Me.tabMinutes.Controls.Add(Me.Minutes40)
    Me.tabMinutes.Controls.Add(Me.Minutes45)
    Me.tabMinutes.Controls.Add(Me.Minutes50)
    Me.tabMinutes.Controls.Add(Me.Minutes55)
    Me.tabMinutes.Location = New System.Drawing.Point(3, 66)
    Me.tabMinutes.Name = "tabMinutes"
    Me.tabMinutes.Padding = New System.Drawing.Point(0, 2)
    Me.tabMinutes.SelectedIndex = 0
    Me.tabMinutes.Size = New System.Drawing.Size(363, 18)
    Me.tabMinutes.TabIndex = 2
    '
    'Minutes00
    '
    Me.Minutes00.Location = New System.Drawing.Point(4, 20)
    Me.Minutes00.Name = "Minutes00"
    Me.Minutes00.Size = New System.Drawing.Size(355, 0)
    Me.Minutes00.TabIndex = 11
    Me.Minutes00.Text = "00"
    Me.Minutes00.UseVisualStyleBackColor = True
    '
    'Minutes05
    '
    Me.Minutes05.Location = New System.Drawing.Point(4, 20)
    Me.Minutes05.Name = "Minutes05"
    Me.Minutes05.Padding = New System.Windows.Forms.Padding(3)
    Me.Minutes05.Size = New System.Drawing.Size(355, 0)
    Me.Minutes05.TabIndex = 0
    Me.Minutes05.Text = "05"
    Me.Minutes05.UseVisualStyleBackColor = True
    '
    'Minutes10
    '
    Me.Minutes10.Location = New System.Drawing.Point(4, 20)
    Me.Minutes10.Name = "Minutes10"
    Me.Minutes10.Padding = New System.Windows.Forms.Padding(3)
    Me.Minutes10.Size = New System.Drawing.Size(355, 0)
    Me.Minutes10.TabIndex = 1
    Me.Minutes10.Text = "10"
    Me.Minutes10.UseVisualStyleBackColor = True
    '
    'Minutes15
    '
    Me.Minutes15.Location = New System.Drawing.Point(4, 20)
    Me.Minutes15.Name = "Minutes15"
    Me.Minutes15.Size = New System.Drawing.Size(355, 0)
    Me.Minutes15.TabIndex = 2
    Me.Minutes15.Text = "15"
    Me.Minutes15.UseVisualStyleBackColor = True
    '
    'Minutes20
    '
    Me.Minutes20.Location = New System.Drawing.Point(4, 20)
    Me.Minutes20.Name = "Minutes20"
    Me.Minutes20.Size = New System.Drawing.Size(355, 0)
    Me.Minutes20.TabIndex = 3
    Me.Minutes20.Text = "20"
    Me.Minutes20.UseVisualStyleBackColor = True
    '
    'Minutes25
    '
    Me.Minutes25.Location = New System.Drawing.Point(4, 20)
    Me.Minutes25.Name = "Minutes25"
    Me.Minutes25.Size = New System.Drawing.Size(355, 0)
    Me.Minutes25.TabIndex = 4
    Me.Minutes25.Text = "25"
    Me.Minutes25.UseVisualStyleBackColor = True
    '
    'Minutes30
    '
    Me.Minutes30.Location = New System.Drawing.Point(4, 20)
    Me.Minutes30.Name = "Minutes30"
    Me.Minutes30.Size = New System.Drawing.Size(355, 0)
    Me.Minutes30.TabIndex = 5
    Me.Minutes30.Text = "30"
    Me.Minutes30.UseVisualStyleBackColor = True
    '
    'Minutes35
    '
    Me.Minutes35.Location = New System.Drawing.Point(4, 20)
    Me.Minutes35.Name = "Minutes35"
    Me.Minutes35.Size = New System.Drawing.Size(355, 0)
    Me.Minutes35.TabIndex = 6
    Me.Minutes35.Text = "35"
    Me.Minutes35.UseVisualStyleBackColor = True
    '
    'Minutes40
    '
    Me.Minutes40.Location = New System.Drawing.Point(4, 20)
    Me.Minutes40.Name = "Minutes40"
    Me.Minutes40.Size = New System.Drawing.Size(355, 0)
    Me.Minutes40.TabIndex = 7
    Me.Minutes40.Text = "40"
    Me.Minutes40.UseVisualStyleBackColor = True
    '
    'Minutes45
    '
    Me.Minutes45.Location = New System.Drawing.Point(4, 20)
    Me.Minutes45.Name = "Minutes45"
    Me.Minutes45.Size = New System.Drawing.Size(355, 0)
    Me.Minutes45.TabIndex = 8
    Me.Minutes45.Text = "45"
    Me.Minutes45.UseVisualStyleBackColor = True
    '
    'Minutes50
    '
    Me.Minutes50.Location = New System.Drawing.Point(4, 20)
    Me.Minutes50.Name = "Minutes50"
    Me.Minutes50.Size = New System.Drawing.Size(355, 0)
    Me.Minutes50.TabIndex = 9
    Me.Minutes50.Text = "50"
    Me.Minutes50.UseVisualStyleBackColor = True
    '
    'Minutes55
    '
    Me.Minutes55.Location = New System.Drawing.Point(4, 20)
    Me.Minutes55.Name = "Minutes55"
    Me.Minutes55.Size = New System.Drawing.Size(355, 0)
    Me.Minutes55.TabIndex = 10
    Me.Minutes55.Text = "55"
    Me.Minutes55.UseVisualStyleBackColor = True
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.MinuteSliderBox)
    Me.GroupBox1.Controls.Add(Me.chkMinuteSlider)
    Me.GroupBox1.Controls.Add(Me.lblDisplay)
    Me.GroupBox1.Controls.Add(Me.optAM)
    Me.GroupBox1.Controls.Add(Me.optPM)
    Me.GroupBox1.Controls.Add(Me.lblMinute)
    Me.GroupBox1.Controls.Add(Me.lblHour)
    Me.GroupBox1.Controls.Add(Me.tabHours)
    Me.GroupBox1.Controls.Add(Me.cmdDone)
    Me.GroupBox1.Controls.Add(Me.tabMinutes)
    Me.GroupBox1.Location = New System.Drawing.Point(4, 3)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(376, 125)
    Me.GroupBox1.TabIndex = 3
    Me.GroupBox1.TabStop = False
    '
    'MinuteSliderBox
    '
    Me.MinuteSliderBox.Controls.Add(Me.MinuteSlider)
    Me.MinuteSliderBox.Location = New System.Drawing.Point(3, 62)
    Me.MinuteSliderBox.Name = "MinuteSliderBox"
    Me.MinuteSliderBox.Size = New System.Drawing.Size(370, 30)
    Me.MinuteSliderBox.TabIndex = 10
    Me.MinuteSliderBox.TabStop = False
    '
    'MinuteSlider
    '
    Me.MinuteSlider.Location = New System.Drawing.Point(0, 0)
    Me.MinuteSlider.Maximum = 59
    Me.MinuteSlider.Name = "MinuteSlider"
    Me.MinuteSlider.Size = New System.Drawing.Size(366, 45)
    Me.MinuteSlider.TabIndex = 9
    Me.MinuteSlider.TickStyle = System.Windows.Forms.TickStyle.TopLeft
    Me.MinuteSlider.Value = 1
    '
    'chkMinuteSlider
    '
    Me.chkMinuteSlider.AutoSize = True
    Me.chkMinuteSlider.Location = New System.Drawing.Point(86, 102)
    Me.chkMinuteSlider.Name = "chkMinuteSlider"
    Me.chkMinuteSlider.Size = New System.Drawing.Size(87, 17)
    Me.chkMinuteSlider.TabIndex = 8
    Me.chkMinuteSlider.Text = "Minute Slider"
    Me.chkMinuteSlider.UseVisualStyleBackColor = True
    '
    'lblDisplay
    '
    Me.lblDisplay.AutoSize = True
    Me.lblDisplay.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lblDisplay.FlatStyle = System.Windows.Forms.FlatStyle.Popup
    Me.lblDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblDisplay.ForeColor = System.Drawing.SystemColors.ActiveCaption
    Me.lblDisplay.Location = New System.Drawing.Point(8, 102)
    Me.lblDisplay.Name = "lblDisplay"
    Me.lblDisplay.Size = New System.Drawing.Size(61, 15)
    Me.lblDisplay.TabIndex = 7
    Me.lblDisplay.Text = "09:45 am"
    '
    'optAM
    '
    Me.optAM.AutoSize = True
    Me.optAM.Location = New System.Drawing.Point(263, 98)
    Me.optAM.Name = "optAM"
    Me.optAM.Size = New System.Drawing.Size(39, 17)
    Me.optAM.TabIndex = 6
    Me.optAM.TabStop = True
    Me.optAM.Text = "am"
    Me.optAM.UseVisualStyleBackColor = True
    '
    'optPM
    '
    Me.optPM.AutoSize = True
    Me.optPM.Location = New System.Drawing.Point(218, 98)
    Me.optPM.Name = "optPM"
    Me.optPM.Size = New System.Drawing.Size(39, 17)
    Me.optPM.TabIndex = 5
    Me.optPM.TabStop = True
    Me.optPM.Text = "pm"
    Me.optPM.UseVisualStyleBackColor = True
    '
    'lblMinute
    '
    Me.lblMinute.AutoSize = True
    Me.lblMinute.Location = New System.Drawing.Point(3, 50)
    Me.lblMinute.Name = "lblMinute"
    Me.lblMinute.Size = New System.Drawing.Size(39, 13)
    Me.lblMinute.TabIndex = 4
    Me.lblMinute.Text = "Minute"
    '
    'lblHour
    '
    Me.lblHour.AutoSize = True
    Me.lblHour.Location = New System.Drawing.Point(5, 10)
    Me.lblHour.Name = "lblHour"
    Me.lblHour.Size = New System.Drawing.Size(30, 13)
    Me.lblHour.TabIndex = 3
    Me.lblHour.Text = "Hour"
    '
    'frmTimes
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.SystemColors.InactiveCaptionText
    Me.ClientSize = New System.Drawing.Size(386, 136)
    Me.ControlBox = False
    Me.Controls.Add(Me.GroupBox1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmTimes"
    Me.ShowIcon = False
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
    Me.tabHours.ResumeLayout(False)
    Me.tabMinutes.ResumeLayout(False)
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.MinuteSliderBox.ResumeLayout(False)
    Me.MinuteSliderBox.PerformLayout()
    CType(Me.MinuteSlider, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents cmdDone As System.Windows.Forms.Button
  Friend WithEvents tabHours As System.Windows.Forms.TabControl
  Friend WithEvents hour1 As System.Windows.Forms.TabPage
  Friend WithEvents hour2 As System.Windows.Forms.TabPage
  Friend WithEvents hour3 As System.Windows.Forms.TabPage
  Friend WithEvents hour4 As System.Windows.Forms.TabPage
  Friend WithEvents hour5 As System.Windows.Forms.TabPage
  Friend WithEvents hour6 As System.Windows.Forms.TabPage
  Friend WithEvents hour7 As System.Windows.Forms.TabPage
  Friend WithEvents hour8 As System.Windows.Forms.TabPage
  Friend WithEvents hour9 As System.Windows.Forms.TabPage
  Friend WithEvents hour10 As System.Windows.Forms.TabPage
  Friend WithEvents hour11 As System.Windows.Forms.TabPage
  Friend WithEvents hour12 As System.Windows.Forms.TabPage
  Friend WithEvents tabMinutes As System.Windows.Forms.TabControl
  Friend WithEvents Minutes05 As System.Windows.Forms.TabPage
  Friend WithEvents Minutes10 As System.Windows.Forms.TabPage
  Friend WithEvents Minutes15 As System.Windows.Forms.TabPage
  Friend WithEvents Minutes20 As System.Windows.Forms.TabPage
  Friend WithEvents Minutes25 As System.Windows.Forms.TabPage
  Friend WithEvents Minutes30 As System.Windows.Forms.TabPage
  Friend WithEvents Minutes35 As System.Windows.Forms.TabPage
  Friend WithEvents Minutes40 As System.Windows.Forms.TabPage
  Friend WithEvents Minutes45 As System.Windows.Forms.TabPage
  Friend WithEvents Minutes50 As System.Windows.Forms.TabPage
  Friend WithEvents Minutes55 As System.Windows.Forms.TabPage
  Friend WithEvents Minutes00 As System.Windows.Forms.TabPage
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents optPM As System.Windows.Forms.RadioButton
  Friend WithEvents lblMinute As System.Windows.Forms.Label
  Friend WithEvents lblHour As System.Windows.Forms.Label
  Friend WithEvents optAM As System.Windows.Forms.RadioButton
  Friend WithEvents lblDisplay As System.Windows.Forms.Label
  Friend WithEvents chkMinuteSlider As System.Windows.Forms.CheckBox
  Friend WithEvents MinuteSlider As System.Windows.Forms.TrackBar
  Friend WithEvents MinuteSliderBox As System.Windows.Forms.GroupBox
End Class
