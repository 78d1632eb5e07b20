Namespace Football_Scoreboard_Pro
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDisplay3
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTimeout As System.Windows.Forms.Label
    Friend WithEvents lednBallOn As MD.LED.LEDNumber
    Friend WithEvents lednToGo As MD.LED.LEDNumber
    Friend WithEvents lednDowns As MD.LED.LEDNumber
    Friend WithEvents lblBallOn As System.Windows.Forms.Label
    Friend WithEvents lblToGo As System.Windows.Forms.Label
    Friend WithEvents lblDown As System.Windows.Forms.Label
    Friend WithEvents lednShotClock As MD.LED.LEDNumber
    Friend WithEvents picScoreboard As System.Windows.Forms.PictureBox
    Friend WithEvents lblPlayClock As System.Windows.Forms.Label
    Friend WithEvents lblTolHome As System.Windows.Forms.Label
    Friend WithEvents lblTolVisitor As System.Windows.Forms.Label
    Friend WithEvents lednTolV As MD.LED.LEDNumber
    Friend WithEvents lednTolH As MD.LED.LEDNumber
    Friend WithEvents lblPeriod As System.Windows.Forms.Label
    Friend WithEvents picTeamLogoVisitor As System.Windows.Forms.PictureBox
    Friend WithEvents lblTeamNameVisitor As System.Windows.Forms.Label
    Friend WithEvents lblPossVisitor As System.Windows.Forms.Label
    Friend WithEvents lblPossHome As System.Windows.Forms.Label
    Friend WithEvents lblTeamNameHome As System.Windows.Forms.Label
    Friend WithEvents lednPeriod As MD.LED.LEDNumber
    Friend WithEvents lednScoreVisitor As MD.LED.LEDNumber
    Friend WithEvents lednScoreHome As MD.LED.LEDNumber
    Friend WithEvents picTeamLogoHome As System.Windows.Forms.PictureBox
    Friend WithEvents ledtPeriodTime As MD.LED.LEDTime

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDisplay3))
        Me.lblTimeout = New System.Windows.Forms.Label
        Me.lednBallOn = New MD.LED.LEDNumber
        Me.lednToGo = New MD.LED.LEDNumber
        Me.lednDowns = New MD.LED.LEDNumber
        Me.lblBallOn = New System.Windows.Forms.Label
        Me.lblToGo = New System.Windows.Forms.Label
        Me.lblDown = New System.Windows.Forms.Label
        Me.lednShotClock = New MD.LED.LEDNumber
        Me.lblPlayClock = New System.Windows.Forms.Label
        Me.lblTolHome = New System.Windows.Forms.Label
        Me.lblTolVisitor = New System.Windows.Forms.Label
        Me.lednTolV = New MD.LED.LEDNumber
        Me.lednTolH = New MD.LED.LEDNumber
        Me.lblPeriod = New System.Windows.Forms.Label
        Me.lblTeamNameVisitor = New System.Windows.Forms.Label
        Me.lblPossVisitor = New System.Windows.Forms.Label
        Me.lblPossHome = New System.Windows.Forms.Label
        Me.lblTeamNameHome = New System.Windows.Forms.Label
        Me.lednPeriod = New MD.LED.LEDNumber
        Me.lednScoreVisitor = New MD.LED.LEDNumber
        Me.lednScoreHome = New MD.LED.LEDNumber
        Me.ledtPeriodTime = New MD.LED.LEDTime
        Me.picScoreboard = New System.Windows.Forms.PictureBox
        Me.picTeamLogoVisitor = New System.Windows.Forms.PictureBox
        Me.picTeamLogoHome = New System.Windows.Forms.PictureBox
        CType(Me.picScoreboard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTeamLogoVisitor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTeamLogoHome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTimeout
        '
        Me.lblTimeout.AutoSize = True
        Me.lblTimeout.BackColor = System.Drawing.Color.Black
        Me.lblTimeout.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeout.ForeColor = System.Drawing.Color.Red
        Me.lblTimeout.Location = New System.Drawing.Point(241, 26)
        Me.lblTimeout.Name = "lblTimeout"
        Me.lblTimeout.Size = New System.Drawing.Size(18, 9)
        Me.lblTimeout.TabIndex = 99
        Me.lblTimeout.Text = "TO"
        Me.lblTimeout.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblTimeout.Visible = False
        '
        'lednBallOn
        '
        Me.lednBallOn.BackColor = System.Drawing.Color.Black
        Me.lednBallOn.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednBallOn.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednBallOn.FontSize = 24
        Me.lednBallOn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednBallOn.Location = New System.Drawing.Point(252, 83)
        Me.lednBallOn.MaxValue = 99
        Me.lednBallOn.Name = "lednBallOn"
        Me.lednBallOn.PaddingHoriz = 2
        Me.lednBallOn.PaddingVertical = 2
        Me.lednBallOn.Size = New System.Drawing.Size(34, 28)
        Me.lednBallOn.Spacing = 4
        Me.lednBallOn.TabIndex = 83
        Me.lednBallOn.Text = "99"
        '
        'lednToGo
        '
        Me.lednToGo.BackColor = System.Drawing.Color.Black
        Me.lednToGo.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednToGo.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednToGo.FontSize = 24
        Me.lednToGo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednToGo.Location = New System.Drawing.Point(111, 83)
        Me.lednToGo.MaxValue = 99
        Me.lednToGo.Name = "lednToGo"
        Me.lednToGo.PaddingHoriz = 2
        Me.lednToGo.PaddingVertical = 2
        Me.lednToGo.Size = New System.Drawing.Size(34, 28)
        Me.lednToGo.Spacing = 4
        Me.lednToGo.TabIndex = 82
        Me.lednToGo.Text = "0"
        '
        'lednDowns
        '
        Me.lednDowns.BackColor = System.Drawing.Color.Black
        Me.lednDowns.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednDowns.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednDowns.FontSize = 24
        Me.lednDowns.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednDowns.Location = New System.Drawing.Point(69, 83)
        Me.lednDowns.MaxValue = 9
        Me.lednDowns.Name = "lednDowns"
        Me.lednDowns.PaddingHoriz = 2
        Me.lednDowns.PaddingVertical = 2
        Me.lednDowns.Size = New System.Drawing.Size(17, 28)
        Me.lednDowns.Spacing = 4
        Me.lednDowns.TabIndex = 80
        Me.lednDowns.Text = "0"
        '
        'lblBallOn
        '
        Me.lblBallOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblBallOn.ForeColor = System.Drawing.Color.White
        Me.lblBallOn.Location = New System.Drawing.Point(241, 62)
        Me.lblBallOn.Name = "lblBallOn"
        Me.lblBallOn.Size = New System.Drawing.Size(56, 20)
        Me.lblBallOn.TabIndex = 98
        Me.lblBallOn.Text = "Ball On"
        Me.lblBallOn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblBallOn.UseMnemonic = False
        '
        'lblToGo
        '
        Me.lblToGo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblToGo.ForeColor = System.Drawing.Color.White
        Me.lblToGo.Location = New System.Drawing.Point(102, 62)
        Me.lblToGo.Name = "lblToGo"
        Me.lblToGo.Size = New System.Drawing.Size(53, 20)
        Me.lblToGo.TabIndex = 97
        Me.lblToGo.Text = "To Gg"
        Me.lblToGo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblToGo.UseMnemonic = False
        '
        'lblDown
        '
        Me.lblDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblDown.ForeColor = System.Drawing.Color.White
        Me.lblDown.Location = New System.Drawing.Point(52, 62)
        Me.lblDown.Name = "lblDown"
        Me.lblDown.Size = New System.Drawing.Size(50, 20)
        Me.lblDown.TabIndex = 96
        Me.lblDown.Text = "Down"
        Me.lblDown.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDown.UseMnemonic = False
        '
        'lednShotClock
        '
        Me.lednShotClock.BackColor = System.Drawing.Color.Black
        Me.lednShotClock.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednShotClock.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednShotClock.FontSize = 24
        Me.lednShotClock.ForeColor = System.Drawing.Color.Red
        Me.lednShotClock.Location = New System.Drawing.Point(183, 53)
        Me.lednShotClock.MaxValue = 99
        Me.lednShotClock.Name = "lednShotClock"
        Me.lednShotClock.PaddingHoriz = 2
        Me.lednShotClock.PaddingVertical = 2
        Me.lednShotClock.Size = New System.Drawing.Size(34, 28)
        Me.lednShotClock.Spacing = 4
        Me.lednShotClock.TabIndex = 77
        Me.lednShotClock.Text = "99"
        '
        'lblPlayClock
        '
        Me.lblPlayClock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblPlayClock.ForeColor = System.Drawing.Color.White
        Me.lblPlayClock.Location = New System.Drawing.Point(149, 35)
        Me.lblPlayClock.Name = "lblPlayClock"
        Me.lblPlayClock.Size = New System.Drawing.Size(103, 15)
        Me.lblPlayClock.TabIndex = 94
        Me.lblPlayClock.Text = "Play Clock"
        Me.lblPlayClock.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblPlayClock.UseMnemonic = False
        '
        'lblTolHome
        '
        Me.lblTolHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTolHome.ForeColor = System.Drawing.Color.White
        Me.lblTolHome.Location = New System.Drawing.Point(2, 62)
        Me.lblTolHome.Name = "lblTolHome"
        Me.lblTolHome.Size = New System.Drawing.Size(50, 20)
        Me.lblTolHome.TabIndex = 93
        Me.lblTolHome.Text = "T.O.L."
        Me.lblTolHome.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTolHome.UseMnemonic = False
        '
        'lblTolVisitor
        '
        Me.lblTolVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTolVisitor.ForeColor = System.Drawing.Color.White
        Me.lblTolVisitor.Location = New System.Drawing.Point(348, 62)
        Me.lblTolVisitor.Name = "lblTolVisitor"
        Me.lblTolVisitor.Size = New System.Drawing.Size(50, 20)
        Me.lblTolVisitor.TabIndex = 92
        Me.lblTolVisitor.Text = "T.O.L."
        Me.lblTolVisitor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTolVisitor.UseMnemonic = False
        '
        'lednTolV
        '
        Me.lednTolV.BackColor = System.Drawing.Color.Black
        Me.lednTolV.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednTolV.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednTolV.FontSize = 24
        Me.lednTolV.ForeColor = System.Drawing.Color.Yellow
        Me.lednTolV.Location = New System.Drawing.Point(365, 83)
        Me.lednTolV.MaxValue = 9
        Me.lednTolV.Name = "lednTolV"
        Me.lednTolV.PaddingHoriz = 2
        Me.lednTolV.PaddingVertical = 2
        Me.lednTolV.Size = New System.Drawing.Size(17, 28)
        Me.lednTolV.Spacing = 4
        Me.lednTolV.TabIndex = 86
        Me.lednTolV.Text = "0"
        '
        'lednTolH
        '
        Me.lednTolH.BackColor = System.Drawing.Color.Black
        Me.lednTolH.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednTolH.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednTolH.FontSize = 24
        Me.lednTolH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednTolH.Location = New System.Drawing.Point(19, 83)
        Me.lednTolH.MaxValue = 9
        Me.lednTolH.Name = "lednTolH"
        Me.lednTolH.PaddingHoriz = 2
        Me.lednTolH.PaddingVertical = 2
        Me.lednTolH.Size = New System.Drawing.Size(17, 28)
        Me.lednTolH.Spacing = 4
        Me.lednTolH.TabIndex = 79
        Me.lednTolH.Text = "0"
        '
        'lblPeriod
        '
        Me.lblPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblPeriod.ForeColor = System.Drawing.Color.White
        Me.lblPeriod.Location = New System.Drawing.Point(297, 62)
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.Size = New System.Drawing.Size(51, 20)
        Me.lblPeriod.TabIndex = 85
        Me.lblPeriod.Text = "Qtr"
        Me.lblPeriod.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPeriod.UseMnemonic = False
        '
        'lblTeamNameVisitor
        '
        Me.lblTeamNameVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamNameVisitor.ForeColor = System.Drawing.Color.White
        Me.lblTeamNameVisitor.Location = New System.Drawing.Point(241, 4)
        Me.lblTeamNameVisitor.Name = "lblTeamNameVisitor"
        Me.lblTeamNameVisitor.Size = New System.Drawing.Size(109, 17)
        Me.lblTeamNameVisitor.TabIndex = 90
        Me.lblTeamNameVisitor.Text = "Team 1 Kicks g"
        Me.lblTeamNameVisitor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTeamNameVisitor.UseMnemonic = False
        '
        'lblPossVisitor
        '
        Me.lblPossVisitor.AutoSize = True
        Me.lblPossVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.lblPossVisitor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPossVisitor.Location = New System.Drawing.Point(220, 56)
        Me.lblPossVisitor.Name = "lblPossVisitor"
        Me.lblPossVisitor.Size = New System.Drawing.Size(21, 22)
        Me.lblPossVisitor.TabIndex = 89
        Me.lblPossVisitor.Text = ">"
        '
        'lblPossHome
        '
        Me.lblPossHome.AutoSize = True
        Me.lblPossHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.lblPossHome.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPossHome.Location = New System.Drawing.Point(160, 56)
        Me.lblPossHome.Name = "lblPossHome"
        Me.lblPossHome.Size = New System.Drawing.Size(21, 22)
        Me.lblPossHome.TabIndex = 88
        Me.lblPossHome.Text = "<"
        '
        'lblTeamNameHome
        '
        Me.lblTeamNameHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamNameHome.ForeColor = System.Drawing.Color.White
        Me.lblTeamNameHome.Location = New System.Drawing.Point(50, 4)
        Me.lblTeamNameHome.Name = "lblTeamNameHome"
        Me.lblTeamNameHome.Size = New System.Drawing.Size(109, 17)
        Me.lblTeamNameHome.TabIndex = 81
        Me.lblTeamNameHome.Text = "Team 1 Kicks g"
        Me.lblTeamNameHome.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTeamNameHome.UseMnemonic = False
        '
        'lednPeriod
        '
        Me.lednPeriod.BackColor = System.Drawing.Color.Black
        Me.lednPeriod.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednPeriod.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednPeriod.FontSize = 24
        Me.lednPeriod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednPeriod.Location = New System.Drawing.Point(314, 83)
        Me.lednPeriod.MaxValue = 9
        Me.lednPeriod.Name = "lednPeriod"
        Me.lednPeriod.PaddingHoriz = 2
        Me.lednPeriod.PaddingVertical = 2
        Me.lednPeriod.Size = New System.Drawing.Size(17, 28)
        Me.lednPeriod.Spacing = 4
        Me.lednPeriod.TabIndex = 84
        Me.lednPeriod.Text = "9"
        '
        'lednScoreVisitor
        '
        Me.lednScoreVisitor.BackColor = System.Drawing.Color.Black
        Me.lednScoreVisitor.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednScoreVisitor.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednScoreVisitor.FontSize = 27
        Me.lednScoreVisitor.ForeColor = System.Drawing.Color.Red
        Me.lednScoreVisitor.Location = New System.Drawing.Point(275, 24)
        Me.lednScoreVisitor.MaxValue = 99
        Me.lednScoreVisitor.Name = "lednScoreVisitor"
        Me.lednScoreVisitor.PaddingHoriz = 3
        Me.lednScoreVisitor.PaddingVertical = 2
        Me.lednScoreVisitor.Size = New System.Drawing.Size(41, 31)
        Me.lednScoreVisitor.Spacing = 5
        Me.lednScoreVisitor.TabIndex = 78
        Me.lednScoreVisitor.Text = "99"
        '
        'lednScoreHome
        '
        Me.lednScoreHome.BackColor = System.Drawing.Color.Black
        Me.lednScoreHome.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednScoreHome.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednScoreHome.FontSize = 27
        Me.lednScoreHome.ForeColor = System.Drawing.Color.Red
        Me.lednScoreHome.Location = New System.Drawing.Point(84, 24)
        Me.lednScoreHome.MaxValue = 99
        Me.lednScoreHome.Name = "lednScoreHome"
        Me.lednScoreHome.PaddingHoriz = 3
        Me.lednScoreHome.PaddingVertical = 2
        Me.lednScoreHome.Size = New System.Drawing.Size(41, 31)
        Me.lednScoreHome.Spacing = 5
        Me.lednScoreHome.TabIndex = 76
        Me.lednScoreHome.Text = "99"
        '
        'ledtPeriodTime
        '
        Me.ledtPeriodTime.BackColor = System.Drawing.Color.Black
        Me.ledtPeriodTime.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.ledtPeriodTime.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ledtPeriodTime.FontSize = 24
        Me.ledtPeriodTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ledtPeriodTime.Location = New System.Drawing.Point(164, 5)
        Me.ledtPeriodTime.Name = "ledtPeriodTime"
        Me.ledtPeriodTime.PaddingHoriz = 2
        Me.ledtPeriodTime.PaddingSeparator = 3
        Me.ledtPeriodTime.PaddingVertical = 2
        Me.ledtPeriodTime.Parts = New Long() {99, 99}
        Me.ledtPeriodTime.SeparatorColor = System.Drawing.Color.White
        Me.ledtPeriodTime.ShowSeparators = True
        Me.ledtPeriodTime.Size = New System.Drawing.Size(73, 28)
        Me.ledtPeriodTime.Spacing = 4
        Me.ledtPeriodTime.TabIndex = 75
        Me.ledtPeriodTime.Text = "59:59"
        Me.ledtPeriodTime.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'picScoreboard
        '
        Me.picScoreboard.Image = My.Resources.football
        Me.picScoreboard.Location = New System.Drawing.Point(170, 83)
        Me.picScoreboard.Name = "picScoreboard"
        Me.picScoreboard.Size = New System.Drawing.Size(60, 29)
        Me.picScoreboard.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picScoreboard.TabIndex = 95
        Me.picScoreboard.TabStop = False
        '
        'picTeamLogoVisitor
        '
        Me.picTeamLogoVisitor.Image = My.Resources.Wildcat
        Me.picTeamLogoVisitor.Location = New System.Drawing.Point(353, 0)
        Me.picTeamLogoVisitor.Name = "picTeamLogoVisitor"
        Me.picTeamLogoVisitor.Size = New System.Drawing.Size(45, 45)
        Me.picTeamLogoVisitor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTeamLogoVisitor.TabIndex = 91
        Me.picTeamLogoVisitor.TabStop = False
        '
        'picTeamLogoHome
        '
        Me.picTeamLogoHome.Image = My.Resources.Viking
        Me.picTeamLogoHome.Location = New System.Drawing.Point(3, 0)
        Me.picTeamLogoHome.Name = "picTeamLogoHome"
        Me.picTeamLogoHome.Size = New System.Drawing.Size(45, 45)
        Me.picTeamLogoHome.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTeamLogoHome.TabIndex = 87
        Me.picTeamLogoHome.TabStop = False
        '
        'frmDisplay3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Blue
        Me.ClientSize = New System.Drawing.Size(400, 112)
        Me.Controls.Add(Me.lblPossVisitor)
        Me.Controls.Add(Me.lblPossHome)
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
        Me.Controls.Add(Me.lblTeamNameHome)
        Me.Controls.Add(Me.lednPeriod)
        Me.Controls.Add(Me.lednScoreVisitor)
        Me.Controls.Add(Me.lednScoreHome)
        Me.Controls.Add(Me.picTeamLogoHome)
        Me.Controls.Add(Me.ledtPeriodTime)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDisplay3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Scoreboard3 - Football Scoreboard Pro"
        CType(Me.picScoreboard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTeamLogoVisitor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTeamLogoHome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
End Namespace
