Namespace Football_Scoreboard_Pro
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScoreboard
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScoreboard))
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.shpInner = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ledtPeriodTime = New MD.LED.LEDTime()
        Me.lednScoreHome = New MD.LED.LEDNumber()
        Me.lednScoreVisitor = New MD.LED.LEDNumber()
        Me.lblTeamNameHome = New System.Windows.Forms.Label()
        Me.lblPeriod = New System.Windows.Forms.Label()
        Me.picTeamLogoHome = New System.Windows.Forms.PictureBox()
        Me.lblPossHome = New System.Windows.Forms.Label()
        Me.lblPossVisitor = New System.Windows.Forms.Label()
        Me.lblTeamNameVisitor = New System.Windows.Forms.Label()
        Me.picTeamLogoVisitor = New System.Windows.Forms.PictureBox()
        Me.tmrClocks = New System.Windows.Forms.Timer(Me.components)
        Me.tmrReg = New System.Windows.Forms.Timer(Me.components)
        Me.lednPeriod = New MD.LED.LEDNumber()
        Me.lednTolH = New MD.LED.LEDNumber()
        Me.lednTolV = New MD.LED.LEDNumber()
        Me.lblTolVisitor = New System.Windows.Forms.Label()
        Me.lblTolHome = New System.Windows.Forms.Label()
        Me.lblPlayClock = New System.Windows.Forms.Label()
        Me.picScoreboard = New System.Windows.Forms.PictureBox()
        Me.lednShotClock = New MD.LED.LEDNumber()
        Me.lblDown = New System.Windows.Forms.Label()
        Me.lblToGo = New System.Windows.Forms.Label()
        Me.lblBallOn = New System.Windows.Forms.Label()
        Me.lednDowns = New MD.LED.LEDNumber()
        Me.lednToGo = New MD.LED.LEDNumber()
        Me.lednBallOn = New MD.LED.LEDNumber()
        Me.lblTimeout = New System.Windows.Forms.Label()
        CType(Me.picTeamLogoHome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTeamLogoVisitor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picScoreboard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.shpInner})
        Me.ShapeContainer1.Size = New System.Drawing.Size(336, 128)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'shpInner
        '
        Me.shpInner.BorderColor = System.Drawing.Color.White
        Me.shpInner.BorderWidth = 2
        Me.shpInner.CornerRadius = 5
        Me.shpInner.Location = New System.Drawing.Point(122, 1)
        Me.shpInner.Name = "shpInner"
        Me.shpInner.SelectionColor = System.Drawing.Color.Transparent
        Me.shpInner.Size = New System.Drawing.Size(92, 37)
        '
        'ledtPeriodTime
        '
        Me.ledtPeriodTime.BackColor = System.Drawing.Color.Black
        Me.ledtPeriodTime.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.ledtPeriodTime.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ledtPeriodTime.FontSize = 27
        Me.ledtPeriodTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ledtPeriodTime.Location = New System.Drawing.Point(126, 5)
        Me.ledtPeriodTime.Name = "ledtPeriodTime"
        Me.ledtPeriodTime.PaddingHoriz = 2
        Me.ledtPeriodTime.PaddingSeparator = 4
        Me.ledtPeriodTime.PaddingVertical = 2
        Me.ledtPeriodTime.Parts = New Long() {99L, 99L}
        Me.ledtPeriodTime.SeparatorColor = System.Drawing.Color.White
        Me.ledtPeriodTime.ShowSeparators = True
        Me.ledtPeriodTime.Size = New System.Drawing.Size(85, 31)
        Me.ledtPeriodTime.Spacing = 5
        Me.ledtPeriodTime.TabIndex = 0
        Me.ledtPeriodTime.Text = "59:59"
        Me.ledtPeriodTime.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'lednScoreHome
        '
        Me.lednScoreHome.BackColor = System.Drawing.Color.Black
        Me.lednScoreHome.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednScoreHome.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednScoreHome.FontSize = 27
        Me.lednScoreHome.ForeColor = System.Drawing.Color.Red
        Me.lednScoreHome.Location = New System.Drawing.Point(39, 50)
        Me.lednScoreHome.MaxValue = 99
        Me.lednScoreHome.Name = "lednScoreHome"
        Me.lednScoreHome.PaddingHoriz = 3
        Me.lednScoreHome.PaddingVertical = 2
        Me.lednScoreHome.Size = New System.Drawing.Size(41, 31)
        Me.lednScoreHome.Spacing = 5
        Me.lednScoreHome.TabIndex = 1
        Me.lednScoreHome.Text = "99"
        '
        'lednScoreVisitor
        '
        Me.lednScoreVisitor.BackColor = System.Drawing.Color.Black
        Me.lednScoreVisitor.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednScoreVisitor.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednScoreVisitor.FontSize = 27
        Me.lednScoreVisitor.ForeColor = System.Drawing.Color.Red
        Me.lednScoreVisitor.Location = New System.Drawing.Point(257, 50)
        Me.lednScoreVisitor.MaxValue = 99
        Me.lednScoreVisitor.Name = "lednScoreVisitor"
        Me.lednScoreVisitor.PaddingHoriz = 3
        Me.lednScoreVisitor.PaddingVertical = 2
        Me.lednScoreVisitor.Size = New System.Drawing.Size(41, 31)
        Me.lednScoreVisitor.Spacing = 5
        Me.lednScoreVisitor.TabIndex = 3
        Me.lednScoreVisitor.Text = "99"
        '
        'lblTeamNameHome
        '
        Me.lblTeamNameHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamNameHome.ForeColor = System.Drawing.Color.White
        Me.lblTeamNameHome.Location = New System.Drawing.Point(2, 33)
        Me.lblTeamNameHome.Name = "lblTeamNameHome"
        Me.lblTeamNameHome.Size = New System.Drawing.Size(115, 15)
        Me.lblTeamNameHome.TabIndex = 6
        Me.lblTeamNameHome.Text = "Team 1 Kicks g"
        Me.lblTeamNameHome.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTeamNameHome.UseMnemonic = False
        '
        'lblPeriod
        '
        Me.lblPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriod.ForeColor = System.Drawing.Color.White
        Me.lblPeriod.Location = New System.Drawing.Point(252, 84)
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.Size = New System.Drawing.Size(40, 17)
        Me.lblPeriod.TabIndex = 8
        Me.lblPeriod.Text = "Qtr"
        Me.lblPeriod.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPeriod.UseMnemonic = False
        '
        'picTeamLogoHome
        '
        Me.picTeamLogoHome.Location = New System.Drawing.Point(14, 0)
        Me.picTeamLogoHome.Name = "picTeamLogoHome"
        Me.picTeamLogoHome.Size = New System.Drawing.Size(85, 32)
        Me.picTeamLogoHome.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTeamLogoHome.TabIndex = 12
        Me.picTeamLogoHome.TabStop = False
        '
        'lblPossHome
        '
        Me.lblPossHome.AutoSize = True
        Me.lblPossHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPossHome.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPossHome.Location = New System.Drawing.Point(114, 60)
        Me.lblPossHome.Name = "lblPossHome"
        Me.lblPossHome.Size = New System.Drawing.Size(19, 20)
        Me.lblPossHome.TabIndex = 13
        Me.lblPossHome.Text = "<"
        '
        'lblPossVisitor
        '
        Me.lblPossVisitor.AutoSize = True
        Me.lblPossVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPossVisitor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPossVisitor.Location = New System.Drawing.Point(201, 60)
        Me.lblPossVisitor.Name = "lblPossVisitor"
        Me.lblPossVisitor.Size = New System.Drawing.Size(19, 20)
        Me.lblPossVisitor.TabIndex = 14
        Me.lblPossVisitor.Text = ">"
        '
        'lblTeamNameVisitor
        '
        Me.lblTeamNameVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamNameVisitor.ForeColor = System.Drawing.Color.White
        Me.lblTeamNameVisitor.Location = New System.Drawing.Point(220, 33)
        Me.lblTeamNameVisitor.Name = "lblTeamNameVisitor"
        Me.lblTeamNameVisitor.Size = New System.Drawing.Size(115, 15)
        Me.lblTeamNameVisitor.TabIndex = 15
        Me.lblTeamNameVisitor.Text = "Team 1 Kicks g"
        Me.lblTeamNameVisitor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTeamNameVisitor.UseMnemonic = False
        '
        'picTeamLogoVisitor
        '
        Me.picTeamLogoVisitor.Location = New System.Drawing.Point(238, 0)
        Me.picTeamLogoVisitor.Name = "picTeamLogoVisitor"
        Me.picTeamLogoVisitor.Size = New System.Drawing.Size(85, 32)
        Me.picTeamLogoVisitor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTeamLogoVisitor.TabIndex = 16
        Me.picTeamLogoVisitor.TabStop = False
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
        'lednPeriod
        '
        Me.lednPeriod.BackColor = System.Drawing.Color.Black
        Me.lednPeriod.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednPeriod.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednPeriod.FontSize = 21
        Me.lednPeriod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednPeriod.Location = New System.Drawing.Point(264, 101)
        Me.lednPeriod.MaxValue = 9
        Me.lednPeriod.Name = "lednPeriod"
        Me.lednPeriod.PaddingHoriz = 2
        Me.lednPeriod.PaddingVertical = 2
        Me.lednPeriod.Size = New System.Drawing.Size(16, 25)
        Me.lednPeriod.Spacing = 4
        Me.lednPeriod.TabIndex = 8
        Me.lednPeriod.Text = "9"
        '
        'lednTolH
        '
        Me.lednTolH.BackColor = System.Drawing.Color.Black
        Me.lednTolH.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednTolH.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednTolH.FontSize = 21
        Me.lednTolH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednTolH.Location = New System.Drawing.Point(14, 101)
        Me.lednTolH.MaxValue = 9
        Me.lednTolH.Name = "lednTolH"
        Me.lednTolH.PaddingHoriz = 2
        Me.lednTolH.PaddingVertical = 2
        Me.lednTolH.Size = New System.Drawing.Size(16, 25)
        Me.lednTolH.Spacing = 4
        Me.lednTolH.TabIndex = 4
        Me.lednTolH.Text = "0"
        '
        'lednTolV
        '
        Me.lednTolV.BackColor = System.Drawing.Color.Black
        Me.lednTolV.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednTolV.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednTolV.FontSize = 21
        Me.lednTolV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednTolV.Location = New System.Drawing.Point(306, 101)
        Me.lednTolV.MaxValue = 9
        Me.lednTolV.Name = "lednTolV"
        Me.lednTolV.PaddingHoriz = 2
        Me.lednTolV.PaddingVertical = 2
        Me.lednTolV.Size = New System.Drawing.Size(16, 25)
        Me.lednTolV.Spacing = 4
        Me.lednTolV.TabIndex = 9
        Me.lednTolV.Text = "0"
        '
        'lblTolVisitor
        '
        Me.lblTolVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTolVisitor.ForeColor = System.Drawing.Color.White
        Me.lblTolVisitor.Location = New System.Drawing.Point(292, 84)
        Me.lblTolVisitor.Name = "lblTolVisitor"
        Me.lblTolVisitor.Size = New System.Drawing.Size(45, 17)
        Me.lblTolVisitor.TabIndex = 24
        Me.lblTolVisitor.Text = "T.O.L."
        Me.lblTolVisitor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTolVisitor.UseMnemonic = False
        '
        'lblTolHome
        '
        Me.lblTolHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTolHome.ForeColor = System.Drawing.Color.White
        Me.lblTolHome.Location = New System.Drawing.Point(0, 84)
        Me.lblTolHome.Name = "lblTolHome"
        Me.lblTolHome.Size = New System.Drawing.Size(45, 17)
        Me.lblTolHome.TabIndex = 25
        Me.lblTolHome.Text = "T.O.L."
        Me.lblTolHome.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTolHome.UseMnemonic = False
        '
        'lblPlayClock
        '
        Me.lblPlayClock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayClock.ForeColor = System.Drawing.Color.White
        Me.lblPlayClock.Location = New System.Drawing.Point(126, 42)
        Me.lblPlayClock.Name = "lblPlayClock"
        Me.lblPlayClock.Size = New System.Drawing.Size(85, 15)
        Me.lblPlayClock.TabIndex = 26
        Me.lblPlayClock.Text = "Play Clock"
        Me.lblPlayClock.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblPlayClock.UseMnemonic = False
        '
        'picScoreboard
        '
        Me.picScoreboard.Location = New System.Drawing.Point(138, 92)
        Me.picScoreboard.Name = "picScoreboard"
        Me.picScoreboard.Size = New System.Drawing.Size(60, 35)
        Me.picScoreboard.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picScoreboard.TabIndex = 32
        Me.picScoreboard.TabStop = False
        '
        'lednShotClock
        '
        Me.lednShotClock.BackColor = System.Drawing.Color.Black
        Me.lednShotClock.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednShotClock.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednShotClock.FontSize = 23
        Me.lednShotClock.ForeColor = System.Drawing.Color.Red
        Me.lednShotClock.Location = New System.Drawing.Point(151, 59)
        Me.lednShotClock.MaxValue = 99
        Me.lednShotClock.Name = "lednShotClock"
        Me.lednShotClock.PaddingHoriz = 2
        Me.lednShotClock.PaddingVertical = 2
        Me.lednShotClock.Size = New System.Drawing.Size(34, 27)
        Me.lednShotClock.Spacing = 4
        Me.lednShotClock.TabIndex = 2
        Me.lednShotClock.Text = "99"
        '
        'lblDown
        '
        Me.lblDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDown.ForeColor = System.Drawing.Color.White
        Me.lblDown.Location = New System.Drawing.Point(40, 84)
        Me.lblDown.Name = "lblDown"
        Me.lblDown.Size = New System.Drawing.Size(50, 17)
        Me.lblDown.TabIndex = 33
        Me.lblDown.Text = "Down"
        Me.lblDown.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDown.UseMnemonic = False
        '
        'lblToGo
        '
        Me.lblToGo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToGo.ForeColor = System.Drawing.Color.White
        Me.lblToGo.Location = New System.Drawing.Point(86, 84)
        Me.lblToGo.Name = "lblToGo"
        Me.lblToGo.Size = New System.Drawing.Size(50, 17)
        Me.lblToGo.TabIndex = 34
        Me.lblToGo.Text = "To Go"
        Me.lblToGo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblToGo.UseMnemonic = False
        '
        'lblBallOn
        '
        Me.lblBallOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBallOn.ForeColor = System.Drawing.Color.White
        Me.lblBallOn.Location = New System.Drawing.Point(200, 84)
        Me.lblBallOn.Name = "lblBallOn"
        Me.lblBallOn.Size = New System.Drawing.Size(50, 17)
        Me.lblBallOn.TabIndex = 35
        Me.lblBallOn.Text = "Ball On"
        Me.lblBallOn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblBallOn.UseMnemonic = False
        '
        'lednDowns
        '
        Me.lednDowns.BackColor = System.Drawing.Color.Black
        Me.lednDowns.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednDowns.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednDowns.FontSize = 21
        Me.lednDowns.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednDowns.Location = New System.Drawing.Point(57, 101)
        Me.lednDowns.MaxValue = 9
        Me.lednDowns.Name = "lednDowns"
        Me.lednDowns.PaddingHoriz = 2
        Me.lednDowns.PaddingVertical = 2
        Me.lednDowns.Size = New System.Drawing.Size(16, 25)
        Me.lednDowns.Spacing = 4
        Me.lednDowns.TabIndex = 5
        Me.lednDowns.Text = "0"
        '
        'lednToGo
        '
        Me.lednToGo.BackColor = System.Drawing.Color.Black
        Me.lednToGo.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednToGo.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednToGo.FontSize = 21
        Me.lednToGo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednToGo.Location = New System.Drawing.Point(95, 101)
        Me.lednToGo.MaxValue = 99
        Me.lednToGo.Name = "lednToGo"
        Me.lednToGo.PaddingHoriz = 2
        Me.lednToGo.PaddingVertical = 2
        Me.lednToGo.Size = New System.Drawing.Size(32, 25)
        Me.lednToGo.Spacing = 4
        Me.lednToGo.TabIndex = 6
        Me.lednToGo.Text = "0"
        '
        'lednBallOn
        '
        Me.lednBallOn.BackColor = System.Drawing.Color.Black
        Me.lednBallOn.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednBallOn.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednBallOn.FontSize = 21
        Me.lednBallOn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednBallOn.Location = New System.Drawing.Point(209, 101)
        Me.lednBallOn.MaxValue = 99
        Me.lednBallOn.Name = "lednBallOn"
        Me.lednBallOn.PaddingHoriz = 2
        Me.lednBallOn.PaddingVertical = 2
        Me.lednBallOn.Size = New System.Drawing.Size(32, 25)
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
        Me.lblTimeout.Location = New System.Drawing.Point(217, 16)
        Me.lblTimeout.Name = "lblTimeout"
        Me.lblTimeout.Size = New System.Drawing.Size(18, 9)
        Me.lblTimeout.TabIndex = 74
        Me.lblTimeout.Text = "TO"
        Me.lblTimeout.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblTimeout.Visible = False
        '
        'frmScoreboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Blue
        Me.ClientSize = New System.Drawing.Size(336, 128)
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
        Me.Name = "frmScoreboard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Scoreboard - Football Scoreboard Pro"
        CType(Me.picTeamLogoHome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTeamLogoVisitor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picScoreboard, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents tmrClocks As System.Windows.Forms.Timer
    Friend WithEvents tmrReg As System.Windows.Forms.Timer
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
