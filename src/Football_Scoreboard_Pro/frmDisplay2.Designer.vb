Namespace Football_Scoreboard_Pro
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDisplay2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDisplay2))
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.shpInner = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ledtPeriodTime = New MD.LED.LEDTime()
        Me.lednScoreHome = New MD.LED.LEDNumber()
        Me.lednScoreVisitor = New MD.LED.LEDNumber()
        Me.lblTeamNameHome = New System.Windows.Forms.Label()
        Me.lblPeriod = New System.Windows.Forms.Label()
        Me.lblPossHome = New System.Windows.Forms.Label()
        Me.lblPossVisitor = New System.Windows.Forms.Label()
        Me.lblTeamNameVisitor = New System.Windows.Forms.Label()
        Me.lednPeriod = New MD.LED.LEDNumber()
        Me.lednTolH = New MD.LED.LEDNumber()
        Me.lednTolV = New MD.LED.LEDNumber()
        Me.lblTolVisitor = New System.Windows.Forms.Label()
        Me.lblTolHome = New System.Windows.Forms.Label()
        Me.lblPlayClock = New System.Windows.Forms.Label()
        Me.lednShotClock = New MD.LED.LEDNumber()
        Me.lblDown = New System.Windows.Forms.Label()
        Me.lblToGo = New System.Windows.Forms.Label()
        Me.lblBallOn = New System.Windows.Forms.Label()
        Me.lednDowns = New MD.LED.LEDNumber()
        Me.lednToGo = New MD.LED.LEDNumber()
        Me.lednBallOn = New MD.LED.LEDNumber()
        Me.lblTimeout = New System.Windows.Forms.Label()
        Me.picScoreboard = New System.Windows.Forms.PictureBox()
        Me.picTeamLogoVisitor = New System.Windows.Forms.PictureBox()
        Me.picTeamLogoHome = New System.Windows.Forms.PictureBox()
        CType(Me.picScoreboard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTeamLogoVisitor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTeamLogoHome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.shpInner})
        Me.ShapeContainer1.Size = New System.Drawing.Size(464, 128)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'shpInner
        '
        Me.shpInner.BorderColor = System.Drawing.Color.White
        Me.shpInner.BorderWidth = 2
        Me.shpInner.CornerRadius = 5
        Me.shpInner.Location = New System.Drawing.Point(183, 1)
        Me.shpInner.Name = "shpInner"
        Me.shpInner.SelectionColor = System.Drawing.Color.Transparent
        Me.shpInner.Size = New System.Drawing.Size(98, 40)
        '
        'ledtPeriodTime
        '
        Me.ledtPeriodTime.BackColor = System.Drawing.Color.Black
        Me.ledtPeriodTime.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.ledtPeriodTime.FontSize = 30
        Me.ledtPeriodTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ledtPeriodTime.Location = New System.Drawing.Point(186, 5)
        Me.ledtPeriodTime.Name = "ledtPeriodTime"
        Me.ledtPeriodTime.PaddingHoriz = 2
        Me.ledtPeriodTime.PaddingSeparator = 4
        Me.ledtPeriodTime.PaddingVertical = 2
        Me.ledtPeriodTime.Parts = New Long() {CType(99, Long), CType(99, Long)}
        Me.ledtPeriodTime.SeparatorColor = System.Drawing.Color.White
        Me.ledtPeriodTime.ShowSeparators = True
        Me.ledtPeriodTime.Size = New System.Drawing.Size(93, 34)
        Me.ledtPeriodTime.Spacing = 5
        Me.ledtPeriodTime.TabIndex = 0
        Me.ledtPeriodTime.Text = "59:59"
        Me.ledtPeriodTime.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'lednScoreHome
        '
        Me.lednScoreHome.BackColor = System.Drawing.Color.Black
        Me.lednScoreHome.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednScoreHome.FontSize = 30
        Me.lednScoreHome.ForeColor = System.Drawing.Color.Red
        Me.lednScoreHome.Location = New System.Drawing.Point(101, 30)
        Me.lednScoreHome.MaxValue = CType(99, Long)
        Me.lednScoreHome.Name = "lednScoreHome"
        Me.lednScoreHome.PaddingHoriz = 3
        Me.lednScoreHome.PaddingVertical = 2
        Me.lednScoreHome.Size = New System.Drawing.Size(45, 34)
        Me.lednScoreHome.Spacing = 5
        Me.lednScoreHome.TabIndex = 1
        Me.lednScoreHome.Text = "99"
        '
        'lednScoreVisitor
        '
        Me.lednScoreVisitor.BackColor = System.Drawing.Color.Black
        Me.lednScoreVisitor.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednScoreVisitor.FontSize = 30
        Me.lednScoreVisitor.ForeColor = System.Drawing.Color.Red
        Me.lednScoreVisitor.Location = New System.Drawing.Point(319, 30)
        Me.lednScoreVisitor.MaxValue = CType(99, Long)
        Me.lednScoreVisitor.Name = "lednScoreVisitor"
        Me.lednScoreVisitor.PaddingHoriz = 3
        Me.lednScoreVisitor.PaddingVertical = 2
        Me.lednScoreVisitor.Size = New System.Drawing.Size(45, 34)
        Me.lednScoreVisitor.Spacing = 5
        Me.lednScoreVisitor.TabIndex = 3
        Me.lednScoreVisitor.Text = "99"
        '
        'lblTeamNameHome
        '
        Me.lblTeamNameHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamNameHome.ForeColor = System.Drawing.Color.White
        Me.lblTeamNameHome.Location = New System.Drawing.Point(66, 4)
        Me.lblTeamNameHome.Name = "lblTeamNameHome"
        Me.lblTeamNameHome.Size = New System.Drawing.Size(115, 20)
        Me.lblTeamNameHome.TabIndex = 6
        Me.lblTeamNameHome.Text = "Team 1 Kicks g"
        Me.lblTeamNameHome.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTeamNameHome.UseMnemonic = False
        '
        'lblPeriod
        '
        Me.lblPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriod.ForeColor = System.Drawing.Color.White
        Me.lblPeriod.Location = New System.Drawing.Point(351, 73)
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.Size = New System.Drawing.Size(67, 23)
        Me.lblPeriod.TabIndex = 8
        Me.lblPeriod.Text = "Qtr"
        Me.lblPeriod.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPeriod.UseMnemonic = False
        '
        'lblPossHome
        '
        Me.lblPossHome.AutoSize = True
        Me.lblPossHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPossHome.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPossHome.Location = New System.Drawing.Point(177, 71)
        Me.lblPossHome.Name = "lblPossHome"
        Me.lblPossHome.Size = New System.Drawing.Size(24, 25)
        Me.lblPossHome.TabIndex = 13
        Me.lblPossHome.Text = "<"
        '
        'lblPossVisitor
        '
        Me.lblPossVisitor.AutoSize = True
        Me.lblPossVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPossVisitor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPossVisitor.Location = New System.Drawing.Point(264, 71)
        Me.lblPossVisitor.Name = "lblPossVisitor"
        Me.lblPossVisitor.Size = New System.Drawing.Size(24, 25)
        Me.lblPossVisitor.TabIndex = 14
        Me.lblPossVisitor.Text = ">"
        '
        'lblTeamNameVisitor
        '
        Me.lblTeamNameVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamNameVisitor.ForeColor = System.Drawing.Color.White
        Me.lblTeamNameVisitor.Location = New System.Drawing.Point(284, 4)
        Me.lblTeamNameVisitor.Name = "lblTeamNameVisitor"
        Me.lblTeamNameVisitor.Size = New System.Drawing.Size(115, 20)
        Me.lblTeamNameVisitor.TabIndex = 15
        Me.lblTeamNameVisitor.Text = "Team 1 Kicks g"
        Me.lblTeamNameVisitor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTeamNameVisitor.UseMnemonic = False
        '
        'lednPeriod
        '
        Me.lednPeriod.BackColor = System.Drawing.Color.Black
        Me.lednPeriod.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednPeriod.FontSize = 27
        Me.lednPeriod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednPeriod.Location = New System.Drawing.Point(375, 95)
        Me.lednPeriod.MaxValue = CType(9, Long)
        Me.lednPeriod.Name = "lednPeriod"
        Me.lednPeriod.PaddingHoriz = 2
        Me.lednPeriod.PaddingVertical = 2
        Me.lednPeriod.Size = New System.Drawing.Size(19, 31)
        Me.lednPeriod.Spacing = 4
        Me.lednPeriod.TabIndex = 8
        Me.lednPeriod.Text = "9"
        '
        'lednTolH
        '
        Me.lednTolH.BackColor = System.Drawing.Color.Black
        Me.lednTolH.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednTolH.FontSize = 27
        Me.lednTolH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednTolH.Location = New System.Drawing.Point(16, 95)
        Me.lednTolH.MaxValue = CType(9, Long)
        Me.lednTolH.Name = "lednTolH"
        Me.lednTolH.PaddingHoriz = 2
        Me.lednTolH.PaddingVertical = 2
        Me.lednTolH.Size = New System.Drawing.Size(19, 31)
        Me.lednTolH.Spacing = 4
        Me.lednTolH.TabIndex = 4
        Me.lednTolH.Text = "0"
        '
        'lednTolV
        '
        Me.lednTolV.BackColor = System.Drawing.Color.Black
        Me.lednTolV.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednTolV.FontSize = 27
        Me.lednTolV.ForeColor = System.Drawing.Color.Yellow
        Me.lednTolV.Location = New System.Drawing.Point(430, 95)
        Me.lednTolV.MaxValue = CType(9, Long)
        Me.lednTolV.Name = "lednTolV"
        Me.lednTolV.PaddingHoriz = 2
        Me.lednTolV.PaddingVertical = 2
        Me.lednTolV.Size = New System.Drawing.Size(19, 31)
        Me.lednTolV.Spacing = 4
        Me.lednTolV.TabIndex = 9
        Me.lednTolV.Text = "0"
        '
        'lblTolVisitor
        '
        Me.lblTolVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTolVisitor.ForeColor = System.Drawing.Color.White
        Me.lblTolVisitor.Location = New System.Drawing.Point(411, 73)
        Me.lblTolVisitor.Name = "lblTolVisitor"
        Me.lblTolVisitor.Size = New System.Drawing.Size(57, 23)
        Me.lblTolVisitor.TabIndex = 24
        Me.lblTolVisitor.Text = "T.O.L."
        Me.lblTolVisitor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTolVisitor.UseMnemonic = False
        '
        'lblTolHome
        '
        Me.lblTolHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTolHome.ForeColor = System.Drawing.Color.White
        Me.lblTolHome.Location = New System.Drawing.Point(-3, 73)
        Me.lblTolHome.Name = "lblTolHome"
        Me.lblTolHome.Size = New System.Drawing.Size(57, 23)
        Me.lblTolHome.TabIndex = 25
        Me.lblTolHome.Text = "T.O.L."
        Me.lblTolHome.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTolHome.UseMnemonic = False
        '
        'lblPlayClock
        '
        Me.lblPlayClock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayClock.ForeColor = System.Drawing.Color.White
        Me.lblPlayClock.Location = New System.Drawing.Point(181, 46)
        Me.lblPlayClock.Name = "lblPlayClock"
        Me.lblPlayClock.Size = New System.Drawing.Size(103, 15)
        Me.lblPlayClock.TabIndex = 26
        Me.lblPlayClock.Text = "Play Clock"
        Me.lblPlayClock.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblPlayClock.UseMnemonic = False
        '
        'lednShotClock
        '
        Me.lednShotClock.BackColor = System.Drawing.Color.Black
        Me.lednShotClock.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednShotClock.FontSize = 27
        Me.lednShotClock.ForeColor = System.Drawing.Color.Red
        Me.lednShotClock.Location = New System.Drawing.Point(213, 65)
        Me.lednShotClock.MaxValue = CType(99, Long)
        Me.lednShotClock.Name = "lednShotClock"
        Me.lednShotClock.PaddingHoriz = 2
        Me.lednShotClock.PaddingVertical = 2
        Me.lednShotClock.Size = New System.Drawing.Size(38, 31)
        Me.lednShotClock.Spacing = 4
        Me.lednShotClock.TabIndex = 2
        Me.lednShotClock.Text = "99"
        '
        'lblDown
        '
        Me.lblDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDown.ForeColor = System.Drawing.Color.White
        Me.lblDown.Location = New System.Drawing.Point(53, 73)
        Me.lblDown.Name = "lblDown"
        Me.lblDown.Size = New System.Drawing.Size(52, 23)
        Me.lblDown.TabIndex = 33
        Me.lblDown.Text = "Down"
        Me.lblDown.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDown.UseMnemonic = False
        '
        'lblToGo
        '
        Me.lblToGo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToGo.ForeColor = System.Drawing.Color.White
        Me.lblToGo.Location = New System.Drawing.Point(113, 73)
        Me.lblToGo.Name = "lblToGo"
        Me.lblToGo.Size = New System.Drawing.Size(58, 23)
        Me.lblToGo.TabIndex = 34
        Me.lblToGo.Text = "To Go"
        Me.lblToGo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblToGo.UseMnemonic = False
        '
        'lblBallOn
        '
        Me.lblBallOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBallOn.ForeColor = System.Drawing.Color.White
        Me.lblBallOn.Location = New System.Drawing.Point(293, 73)
        Me.lblBallOn.Name = "lblBallOn"
        Me.lblBallOn.Size = New System.Drawing.Size(60, 23)
        Me.lblBallOn.TabIndex = 35
        Me.lblBallOn.Text = "Ball On"
        Me.lblBallOn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblBallOn.UseMnemonic = False
        '
        'lednDowns
        '
        Me.lednDowns.BackColor = System.Drawing.Color.Black
        Me.lednDowns.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednDowns.FontSize = 27
        Me.lednDowns.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednDowns.Location = New System.Drawing.Point(70, 95)
        Me.lednDowns.MaxValue = CType(9, Long)
        Me.lednDowns.Name = "lednDowns"
        Me.lednDowns.PaddingHoriz = 2
        Me.lednDowns.PaddingVertical = 2
        Me.lednDowns.Size = New System.Drawing.Size(19, 31)
        Me.lednDowns.Spacing = 4
        Me.lednDowns.TabIndex = 5
        Me.lednDowns.Text = "0"
        '
        'lednToGo
        '
        Me.lednToGo.BackColor = System.Drawing.Color.Black
        Me.lednToGo.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednToGo.FontSize = 27
        Me.lednToGo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednToGo.Location = New System.Drawing.Point(123, 95)
        Me.lednToGo.MaxValue = CType(99, Long)
        Me.lednToGo.Name = "lednToGo"
        Me.lednToGo.PaddingHoriz = 2
        Me.lednToGo.PaddingVertical = 2
        Me.lednToGo.Size = New System.Drawing.Size(38, 31)
        Me.lednToGo.Spacing = 4
        Me.lednToGo.TabIndex = 6
        Me.lednToGo.Text = "0"
        '
        'lednBallOn
        '
        Me.lednBallOn.BackColor = System.Drawing.Color.Black
        Me.lednBallOn.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednBallOn.FontSize = 27
        Me.lednBallOn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednBallOn.Location = New System.Drawing.Point(304, 95)
        Me.lednBallOn.MaxValue = CType(99, Long)
        Me.lednBallOn.Name = "lednBallOn"
        Me.lednBallOn.PaddingHoriz = 2
        Me.lednBallOn.PaddingVertical = 2
        Me.lednBallOn.Size = New System.Drawing.Size(38, 31)
        Me.lednBallOn.Spacing = 4
        Me.lednBallOn.TabIndex = 7
        Me.lednBallOn.Text = "99"
        '
        'lblTimeout
        '
        Me.lblTimeout.AutoSize = True
        Me.lblTimeout.BackColor = System.Drawing.Color.Black
        Me.lblTimeout.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeout.ForeColor = System.Drawing.Color.Red
        Me.lblTimeout.Location = New System.Drawing.Point(283, 27)
        Me.lblTimeout.Name = "lblTimeout"
        Me.lblTimeout.Size = New System.Drawing.Size(18, 9)
        Me.lblTimeout.TabIndex = 74
        Me.lblTimeout.Text = "TO"
        Me.lblTimeout.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblTimeout.Visible = False
        '
        'picScoreboard
        '
        Me.picScoreboard.Image = Global.My.Resources.Resources.football
        Me.picScoreboard.Location = New System.Drawing.Point(202, 98)
        Me.picScoreboard.Name = "picScoreboard"
        Me.picScoreboard.Size = New System.Drawing.Size(60, 29)
        Me.picScoreboard.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picScoreboard.TabIndex = 32
        Me.picScoreboard.TabStop = False
        '
        'picTeamLogoVisitor
        '
        Me.picTeamLogoVisitor.Image = Global.My.Resources.Resources.Wildcat
        Me.picTeamLogoVisitor.Location = New System.Drawing.Point(402, 0)
        Me.picTeamLogoVisitor.Name = "picTeamLogoVisitor"
        Me.picTeamLogoVisitor.Size = New System.Drawing.Size(60, 61)
        Me.picTeamLogoVisitor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTeamLogoVisitor.TabIndex = 16
        Me.picTeamLogoVisitor.TabStop = False
        '
        'picTeamLogoHome
        '
        Me.picTeamLogoHome.Image = Global.My.Resources.Resources.Viking
        Me.picTeamLogoHome.Location = New System.Drawing.Point(3, 0)
        Me.picTeamLogoHome.Name = "picTeamLogoHome"
        Me.picTeamLogoHome.Size = New System.Drawing.Size(60, 61)
        Me.picTeamLogoHome.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTeamLogoHome.TabIndex = 12
        Me.picTeamLogoHome.TabStop = False
        '
        'frmDisplay2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Blue
        Me.ClientSize = New System.Drawing.Size(464, 128)
        Me.Controls.Add(Me.lblTimeout)
        Me.Controls.Add(Me.lednBallOn)
        Me.Controls.Add(Me.lednToGo)
        Me.Controls.Add(Me.lednDowns)
        Me.Controls.Add(Me.lblBallOn)
        Me.Controls.Add(Me.lblToGo)
        Me.Controls.Add(Me.lblDown)
        Me.Controls.Add(Me.lednShotClock)
        Me.Controls.Add(Me.picScoreboard)
        Me.Controls.Add(Me.lblPlayClock)
        Me.Controls.Add(Me.lblTolHome)
        Me.Controls.Add(Me.lblTolVisitor)
        Me.Controls.Add(Me.lednTolV)
        Me.Controls.Add(Me.lednTolH)
        Me.Controls.Add(Me.lblPeriod)
        Me.Controls.Add(Me.picTeamLogoVisitor)
        Me.Controls.Add(Me.lblTeamNameVisitor)
        Me.Controls.Add(Me.lblPossVisitor)
        Me.Controls.Add(Me.lblPossHome)
        Me.Controls.Add(Me.lblTeamNameHome)
        Me.Controls.Add(Me.lednPeriod)
        Me.Controls.Add(Me.lednScoreVisitor)
        Me.Controls.Add(Me.lednScoreHome)
        Me.Controls.Add(Me.picTeamLogoHome)
        Me.Controls.Add(Me.ledtPeriodTime)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Cross
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmDisplay2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Scoreboard2 - Football Scoreboard Pro"
        CType(Me.picScoreboard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTeamLogoVisitor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTeamLogoHome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents ledtPeriodTime As MD.LED.LEDTime
    Friend WithEvents lednScoreHome As MD.LED.LEDNumber
    Friend WithEvents lednScoreVisitor As MD.LED.LEDNumber
    Friend WithEvents lblTeamNameHome As System.Windows.Forms.Label
    Friend WithEvents lblPeriod As System.Windows.Forms.Label
    Friend WithEvents picTeamLogoHome As System.Windows.Forms.PictureBox
    Friend WithEvents lblPossHome As System.Windows.Forms.Label
    Friend WithEvents lblPossVisitor As System.Windows.Forms.Label
    Friend WithEvents lblTeamNameVisitor As System.Windows.Forms.Label
    Friend WithEvents picTeamLogoVisitor As System.Windows.Forms.PictureBox
    Friend WithEvents lednPeriod As MD.LED.LEDNumber
    Friend WithEvents lednTolH As MD.LED.LEDNumber
    Friend WithEvents lednTolV As MD.LED.LEDNumber
    Friend WithEvents lblTolVisitor As System.Windows.Forms.Label
    Friend WithEvents lblTolHome As System.Windows.Forms.Label
    Friend WithEvents lblPlayClock As System.Windows.Forms.Label
    Friend WithEvents picScoreboard As System.Windows.Forms.PictureBox
    Friend WithEvents lednShotClock As MD.LED.LEDNumber
    Friend WithEvents lblDown As System.Windows.Forms.Label
    Friend WithEvents lblToGo As System.Windows.Forms.Label
    Friend WithEvents lblBallOn As System.Windows.Forms.Label
    Friend WithEvents lednDowns As MD.LED.LEDNumber
    Friend WithEvents lednToGo As MD.LED.LEDNumber
    Friend WithEvents lednBallOn As MD.LED.LEDNumber
    Friend WithEvents lblTimeout As System.Windows.Forms.Label
    Friend WithEvents shpInner As Microsoft.VisualBasic.PowerPacks.RectangleShape

End Class
End Namespace
