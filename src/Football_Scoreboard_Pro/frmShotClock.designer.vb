Namespace Football_Scoreboard_Pro
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShotClock
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShotClock))
        Me.lblCreatedBy = New System.Windows.Forms.Label
        Me.tmrClocks = New System.Windows.Forms.Timer(Me.components)
        Me.tmrReg = New System.Windows.Forms.Timer(Me.components)
        Me.MyHighlight = New MD.Common.Highlight
        Me.lednShotClock = New MD.LED.LEDNumber
        Me.ledtPeriodTime = New MD.LED.LEDTime
        Me.SuspendLayout()
        '
        'lblCreatedBy
        '
        Me.lblCreatedBy.AutoSize = True
        Me.lblCreatedBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreatedBy.ForeColor = System.Drawing.Color.White
        Me.lblCreatedBy.Location = New System.Drawing.Point(124, 176)
        Me.lblCreatedBy.Name = "lblCreatedBy"
        Me.lblCreatedBy.Size = New System.Drawing.Size(204, 20)
        Me.lblCreatedBy.TabIndex = 5
        Me.lblCreatedBy.Text = "Acme Sports Displays"
        Me.lblCreatedBy.UseMnemonic = False
        '
        'tmrClocks
        '
        Me.tmrClocks.Enabled = True
        Me.tmrClocks.Interval = 50
        '
        'tmrReg
        '
        Me.tmrReg.Interval = 240000
        '
        'MyHighlight
        '
        Me.MyHighlight.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyHighlight.HideHighlight = False
        Me.MyHighlight.Location = New System.Drawing.Point(30, 176)
        Me.MyHighlight.Name = "MyHighlight"
        Me.MyHighlight.Size = New System.Drawing.Size(47, 35)
        Me.MyHighlight.TabIndex = 17
        Me.MyHighlight.TabStop = False
        Me.MyHighlight.Thickness = CType(0, Long)
        Me.MyHighlight.ThicknessProportion = 1.0!
        '
        'lednShotClock
        '
        Me.lednShotClock.BackColor = System.Drawing.Color.Black
        Me.lednShotClock.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednShotClock.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednShotClock.FontSize = CType(285, Long)
        Me.lednShotClock.ForeColor = System.Drawing.Color.Red
        Me.lednShotClock.Location = New System.Drawing.Point(18, 204)
        Me.lednShotClock.MaxValue = CType(99, Long)
        Me.lednShotClock.Name = "lednShotClock"
        Me.lednShotClock.PaddingHoriz = 20
        Me.lednShotClock.PaddingVertical = 20
        Me.lednShotClock.Size = New System.Drawing.Size(416, 325)
        Me.lednShotClock.Spacing = 60
        Me.lednShotClock.TabIndex = 2
        Me.lednShotClock.Text = "99"
        '
        'ledtPeriodTime
        '
        Me.ledtPeriodTime.BackColor = System.Drawing.Color.Black
        Me.ledtPeriodTime.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.ledtPeriodTime.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ledtPeriodTime.FontSize = CType(140, Long)
        Me.ledtPeriodTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ledtPeriodTime.Location = New System.Drawing.Point(12, 12)
        Me.ledtPeriodTime.Name = "ledtPeriodTime"
        Me.ledtPeriodTime.PaddingHoriz = 15
        Me.ledtPeriodTime.PaddingSeparator = 15
        Me.ledtPeriodTime.PaddingVertical = 10
        Me.ledtPeriodTime.Parts = New Long() {CType(99, Long), CType(99, Long)}
        Me.ledtPeriodTime.SeparatorColor = System.Drawing.Color.White
        Me.ledtPeriodTime.ShowSeparators = True
        Me.ledtPeriodTime.Size = New System.Drawing.Size(428, 160)
        Me.ledtPeriodTime.Spacing = 20
        Me.ledtPeriodTime.TabIndex = 18
        Me.ledtPeriodTime.Text = "59:59"
        Me.ledtPeriodTime.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'frmShotClock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(452, 541)
        Me.Controls.Add(Me.ledtPeriodTime)
        Me.Controls.Add(Me.lednShotClock)
        Me.Controls.Add(Me.lblCreatedBy)
        Me.Controls.Add(Me.MyHighlight)
        Me.Cursor = System.Windows.Forms.Cursors.Cross
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmShotClock"
        Me.Text = "Play Clock  - Football Scoreboard Pro"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCreatedBy As System.Windows.Forms.Label
    Friend WithEvents tmrClocks As System.Windows.Forms.Timer
    Friend WithEvents tmrReg As System.Windows.Forms.Timer
    Friend WithEvents MyHighlight As MD.Common.Highlight
    Friend WithEvents lednShotClock As MD.LED.LEDNumber
    Friend WithEvents ledtPeriodTime As MD.LED.LEDTime
End Class
End Namespace
