Namespace Football_Scoreboard_Pro
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmController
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmController))
        Me.picTeamLogoVisitor = New System.Windows.Forms.PictureBox
        Me.lblTeamNameVisitor = New System.Windows.Forms.Label
        Me.lblPossVisitor = New System.Windows.Forms.Label
        Me.lblPossHome = New System.Windows.Forms.Label
        Me.picTeamLogoHome = New System.Windows.Forms.PictureBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblTeamNameHome = New System.Windows.Forms.Label
        Me.lblCreatedBy = New System.Windows.Forms.Label
        Me.tmrClocks = New System.Windows.Forms.Timer(Me.components)
        Me.lednScoreVisitor = New MD.LED.LEDNumber
        Me.lednScoreHome = New MD.LED.LEDNumber
        Me.ledtPeriodTime = New MD.LED.LEDTime
        Me.shpOuter = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.shpInner = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.tsPeriodTime = New GALRARIX.Options.TimeSelect
        Me.MyHighlight = New MD.Common.Highlight
        Me.btnScoreHomePlus1 = New System.Windows.Forms.Button
        Me.btnScoreHomePlus2 = New System.Windows.Forms.Button
        Me.btnScoreHomePlus6 = New System.Windows.Forms.Button
        Me.btnScoreVisitorPlus6 = New System.Windows.Forms.Button
        Me.btnScoreVisitorPlus2 = New System.Windows.Forms.Button
        Me.btnScoreVisitorPlus1 = New System.Windows.Forms.Button
        Me.btnShotClockReset = New System.Windows.Forms.Button
        Me.btnPeriodPlus1 = New System.Windows.Forms.Button
        Me.btnPeriodMinus1 = New System.Windows.Forms.Button
        Me.tsShotClock = New GALRARIX.Options.TimeSelect
        Me.btnShotClockSet = New System.Windows.Forms.Button
        Me.btnTolHMinus1 = New System.Windows.Forms.Button
        Me.btnTolVMinus1 = New System.Windows.Forms.Button
        Me.btnPeriodStartStop = New System.Windows.Forms.Button
        Me.btnPeriodReset = New System.Windows.Forms.Button
        Me.btnPeriodSet = New System.Windows.Forms.Button
        Me.btnNewGame = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnShotClockStartStop = New System.Windows.Forms.Button
        Me.btnGameClock = New System.Windows.Forms.Button
        Me.lednBallOn = New MD.LED.LEDNumber
        Me.lednToGo = New MD.LED.LEDNumber
        Me.lednDowns = New MD.LED.LEDNumber
        Me.lblBallOn = New System.Windows.Forms.Label
        Me.lblToGo = New System.Windows.Forms.Label
        Me.lblDown = New System.Windows.Forms.Label
        Me.picScoreboard = New System.Windows.Forms.PictureBox
        Me.lblTolHome = New System.Windows.Forms.Label
        Me.lblTolVisitor = New System.Windows.Forms.Label
        Me.lednTolV = New MD.LED.LEDNumber
        Me.lednTolH = New MD.LED.LEDNumber
        Me.lblPeriod = New System.Windows.Forms.Label
        Me.lednPeriod = New MD.LED.LEDNumber
        Me.lednShotClock = New MD.LED.LEDNumber
        Me.lblPlayClock = New System.Windows.Forms.Label
        Me.btnScoreVisitorPlus3 = New System.Windows.Forms.Button
        Me.btnScoreHomePlus3 = New System.Windows.Forms.Button
        Me.btnDownPlus1 = New System.Windows.Forms.Button
        Me.btnDownsReset = New System.Windows.Forms.Button
        Me.btnShotClockReset2 = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnOptions = New System.Windows.Forms.Button
        Me.btnTolHPlus1 = New System.Windows.Forms.Button
        Me.btnTolVPlus1 = New System.Windows.Forms.Button
        Me.btnScoreHomeMinus1 = New System.Windows.Forms.Button
        Me.btnScoreVisitorMinus1 = New System.Windows.Forms.Button
        Me.btnBuzzer = New System.Windows.Forms.Button
        Me.lblTimeout = New System.Windows.Forms.Label
        Me.btnTimeOut = New System.Windows.Forms.Button
        CType(Me.picTeamLogoVisitor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTeamLogoHome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picScoreboard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picTeamLogoVisitor
        '
        Me.picTeamLogoVisitor.Location = New System.Drawing.Point(669, 46)
        Me.picTeamLogoVisitor.Name = "picTeamLogoVisitor"
        Me.picTeamLogoVisitor.Size = New System.Drawing.Size(257, 103)
        Me.picTeamLogoVisitor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTeamLogoVisitor.TabIndex = 47
        Me.picTeamLogoVisitor.TabStop = False
        '
        'lblTeamNameVisitor
        '
        Me.lblTeamNameVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 23.25!)
        Me.lblTeamNameVisitor.ForeColor = System.Drawing.Color.White
        Me.lblTeamNameVisitor.Location = New System.Drawing.Point(669, 152)
        Me.lblTeamNameVisitor.Name = "lblTeamNameVisitor"
        Me.lblTeamNameVisitor.Size = New System.Drawing.Size(257, 40)
        Me.lblTeamNameVisitor.TabIndex = 46
        Me.lblTeamNameVisitor.Text = "Team 1 Kicks g"
        Me.lblTeamNameVisitor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTeamNameVisitor.UseMnemonic = False
        '
        'lblPossVisitor
        '
        Me.lblPossVisitor.AutoSize = True
        Me.lblPossVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPossVisitor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPossVisitor.Location = New System.Drawing.Point(596, 313)
        Me.lblPossVisitor.Name = "lblPossVisitor"
        Me.lblPossVisitor.Size = New System.Drawing.Size(52, 55)
        Me.lblPossVisitor.TabIndex = 45
        Me.lblPossVisitor.Text = ">"
        '
        'lblPossHome
        '
        Me.lblPossHome.AutoSize = True
        Me.lblPossHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPossHome.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPossHome.Location = New System.Drawing.Point(305, 313)
        Me.lblPossHome.Name = "lblPossHome"
        Me.lblPossHome.Size = New System.Drawing.Size(52, 55)
        Me.lblPossHome.TabIndex = 44
        Me.lblPossHome.Text = "<"
        '
        'picTeamLogoHome
        '
        Me.picTeamLogoHome.Location = New System.Drawing.Point(27, 46)
        Me.picTeamLogoHome.Name = "picTeamLogoHome"
        Me.picTeamLogoHome.Size = New System.Drawing.Size(259, 103)
        Me.picTeamLogoHome.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTeamLogoHome.TabIndex = 43
        Me.picTeamLogoHome.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 35.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(6, -36)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(937, 58)
        Me.lblTitle.TabIndex = 42
        Me.lblTitle.Text = "Brisaliag Stadium Plex"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTitle.UseMnemonic = False
        Me.lblTitle.Visible = False
        '
        'lblTeamNameHome
        '
        Me.lblTeamNameHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 23.25!)
        Me.lblTeamNameHome.ForeColor = System.Drawing.Color.White
        Me.lblTeamNameHome.Location = New System.Drawing.Point(27, 152)
        Me.lblTeamNameHome.Name = "lblTeamNameHome"
        Me.lblTeamNameHome.Size = New System.Drawing.Size(259, 40)
        Me.lblTeamNameHome.TabIndex = 39
        Me.lblTeamNameHome.Text = "Team 1 Kicks g"
        Me.lblTeamNameHome.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTeamNameHome.UseMnemonic = False
        '
        'lblCreatedBy
        '
        Me.lblCreatedBy.AutoSize = True
        Me.lblCreatedBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreatedBy.ForeColor = System.Drawing.Color.White
        Me.lblCreatedBy.Location = New System.Drawing.Point(374, 329)
        Me.lblCreatedBy.Name = "lblCreatedBy"
        Me.lblCreatedBy.Size = New System.Drawing.Size(204, 20)
        Me.lblCreatedBy.TabIndex = 38
        Me.lblCreatedBy.Text = "Northwind Displays Inc"
        Me.lblCreatedBy.UseMnemonic = False
        '
        'tmrClocks
        '
        Me.tmrClocks.Enabled = True
        Me.tmrClocks.Interval = 50
        '
        'lednScoreVisitor
        '
        Me.lednScoreVisitor.BackColor = System.Drawing.Color.Black
        Me.lednScoreVisitor.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednScoreVisitor.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednScoreVisitor.FontSize = 92
        Me.lednScoreVisitor.ForeColor = System.Drawing.Color.Red
        Me.lednScoreVisitor.Location = New System.Drawing.Point(752, 196)
        Me.lednScoreVisitor.MaxValue = CType(199, Long)
        Me.lednScoreVisitor.Name = "lednScoreVisitor"
        Me.lednScoreVisitor.PaddingHoriz = 10
        Me.lednScoreVisitor.PaddingVertical = 10
        Me.lednScoreVisitor.Size = New System.Drawing.Size(169, 112)
        Me.lednScoreVisitor.Spacing = 18
        Me.lednScoreVisitor.TabIndex = 3
        Me.lednScoreVisitor.Text = "199"
        '
        'lednScoreHome
        '
        Me.lednScoreHome.BackColor = System.Drawing.Color.Black
        Me.lednScoreHome.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednScoreHome.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednScoreHome.FontSize = 92
        Me.lednScoreHome.ForeColor = System.Drawing.Color.Red
        Me.lednScoreHome.Location = New System.Drawing.Point(34, 196)
        Me.lednScoreHome.MaxValue = CType(199, Long)
        Me.lednScoreHome.Name = "lednScoreHome"
        Me.lednScoreHome.PaddingHoriz = 10
        Me.lednScoreHome.PaddingVertical = 10
        Me.lednScoreHome.Size = New System.Drawing.Size(169, 112)
        Me.lednScoreHome.Spacing = 18
        Me.lednScoreHome.TabIndex = 1
        Me.lednScoreHome.Text = "199"
        '
        'ledtPeriodTime
        '
        Me.ledtPeriodTime.BackColor = System.Drawing.Color.Black
        Me.ledtPeriodTime.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.ledtPeriodTime.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ledtPeriodTime.FontSize = 73
        Me.ledtPeriodTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ledtPeriodTime.Location = New System.Drawing.Point(303, 46)
        Me.ledtPeriodTime.Name = "ledtPeriodTime"
        Me.ledtPeriodTime.PaddingHoriz = 8
        Me.ledtPeriodTime.PaddingSeparator = 10
        Me.ledtPeriodTime.PaddingVertical = 8
        Me.ledtPeriodTime.Parts = New Long() {CType(99, Long), CType(99, Long)}
        Me.ledtPeriodTime.SeparatorColor = System.Drawing.Color.White
        Me.ledtPeriodTime.ShowSeparators = True
        Me.ledtPeriodTime.Size = New System.Drawing.Size(244, 89)
        Me.ledtPeriodTime.Spacing = 18
        Me.ledtPeriodTime.TabIndex = 0
        Me.ledtPeriodTime.Text = "59:59"
        Me.ledtPeriodTime.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'shpOuter
        '
        Me.shpOuter.BorderColor = System.Drawing.Color.White
        Me.shpOuter.BorderWidth = 7
        Me.shpOuter.Location = New System.Drawing.Point(15, 37)
        Me.shpOuter.Name = "shpOuter"
        Me.shpOuter.SelectionColor = System.Drawing.Color.Transparent
        Me.shpOuter.Size = New System.Drawing.Size(922, 457)
        '
        'shpInner
        '
        Me.shpInner.BorderColor = System.Drawing.Color.White
        Me.shpInner.BorderWidth = 7
        Me.shpInner.CornerRadius = 15
        Me.shpInner.Location = New System.Drawing.Point(293, 37)
        Me.shpInner.Name = "shpInner"
        Me.shpInner.SelectionColor = System.Drawing.Color.Transparent
        Me.shpInner.Size = New System.Drawing.Size(366, 133)
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.shpInner, Me.shpOuter})
        Me.ShapeContainer1.Size = New System.Drawing.Size(952, 532)
        Me.ShapeContainer1.TabIndex = 64
        Me.ShapeContainer1.TabStop = False
        '
        'tsPeriodTime
        '
        Me.tsPeriodTime.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsPeriodTime.BackColor = System.Drawing.Color.Transparent
        Me.tsPeriodTime.BoxWidthHours = CType(40, Long)
        Me.tsPeriodTime.BoxWidthMinutes = CType(40, Long)
        Me.tsPeriodTime.BoxWidthSeconds = CType(40, Long)
        Me.tsPeriodTime.ForeColor = System.Drawing.Color.White
        Me.tsPeriodTime.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tsPeriodTime.LabelWidth = CType(80, Long)
        Me.tsPeriodTime.Location = New System.Drawing.Point(304, 141)
        Me.tsPeriodTime.MaxHours = CType(0, Long)
        Me.tsPeriodTime.MaxMinutes = CType(99, Long)
        Me.tsPeriodTime.MaxSeconds = CType(59, Long)
        Me.tsPeriodTime.Name = "tsPeriodTime"
        Me.tsPeriodTime.Size = New System.Drawing.Size(170, 20)
        Me.tsPeriodTime.TabIndex = 70
        Me.tsPeriodTime.TabStop = False
        Me.tsPeriodTime.Time = System.TimeSpan.Parse("00:00:00")
        Me.tsPeriodTime.TimeFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsPeriodTime.TimeLabel = "Period Time:"
        '
        'MyHighlight
        '
        Me.MyHighlight.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyHighlight.HideHighlight = False
        Me.MyHighlight.Location = New System.Drawing.Point(274, 173)
        Me.MyHighlight.Name = "MyHighlight"
        Me.MyHighlight.Size = New System.Drawing.Size(83, 39)
        Me.MyHighlight.TabIndex = 48
        Me.MyHighlight.TabStop = False
        Me.MyHighlight.Thickness = CType(0, Long)
        Me.MyHighlight.ThicknessProportion = 1.0!
        '
        'btnScoreHomePlus1
        '
        Me.btnScoreHomePlus1.Location = New System.Drawing.Point(209, 196)
        Me.btnScoreHomePlus1.Name = "btnScoreHomePlus1"
        Me.btnScoreHomePlus1.Size = New System.Drawing.Size(45, 35)
        Me.btnScoreHomePlus1.TabIndex = 72
        Me.btnScoreHomePlus1.TabStop = False
        Me.btnScoreHomePlus1.Text = "+ 1"
        Me.btnScoreHomePlus1.UseVisualStyleBackColor = True
        '
        'btnScoreHomePlus2
        '
        Me.btnScoreHomePlus2.Location = New System.Drawing.Point(209, 234)
        Me.btnScoreHomePlus2.Name = "btnScoreHomePlus2"
        Me.btnScoreHomePlus2.Size = New System.Drawing.Size(45, 35)
        Me.btnScoreHomePlus2.TabIndex = 73
        Me.btnScoreHomePlus2.TabStop = False
        Me.btnScoreHomePlus2.Text = "+ 2"
        Me.btnScoreHomePlus2.UseVisualStyleBackColor = True
        '
        'btnScoreHomePlus6
        '
        Me.btnScoreHomePlus6.Location = New System.Drawing.Point(209, 314)
        Me.btnScoreHomePlus6.Name = "btnScoreHomePlus6"
        Me.btnScoreHomePlus6.Size = New System.Drawing.Size(45, 35)
        Me.btnScoreHomePlus6.TabIndex = 74
        Me.btnScoreHomePlus6.TabStop = False
        Me.btnScoreHomePlus6.Text = "+ 6"
        Me.btnScoreHomePlus6.UseVisualStyleBackColor = True
        '
        'btnScoreVisitorPlus6
        '
        Me.btnScoreVisitorPlus6.Location = New System.Drawing.Point(701, 314)
        Me.btnScoreVisitorPlus6.Name = "btnScoreVisitorPlus6"
        Me.btnScoreVisitorPlus6.Size = New System.Drawing.Size(45, 35)
        Me.btnScoreVisitorPlus6.TabIndex = 77
        Me.btnScoreVisitorPlus6.TabStop = False
        Me.btnScoreVisitorPlus6.Text = "+ 6"
        Me.btnScoreVisitorPlus6.UseVisualStyleBackColor = True
        '
        'btnScoreVisitorPlus2
        '
        Me.btnScoreVisitorPlus2.Location = New System.Drawing.Point(701, 234)
        Me.btnScoreVisitorPlus2.Name = "btnScoreVisitorPlus2"
        Me.btnScoreVisitorPlus2.Size = New System.Drawing.Size(45, 35)
        Me.btnScoreVisitorPlus2.TabIndex = 76
        Me.btnScoreVisitorPlus2.TabStop = False
        Me.btnScoreVisitorPlus2.Text = "+ 2"
        Me.btnScoreVisitorPlus2.UseVisualStyleBackColor = True
        '
        'btnScoreVisitorPlus1
        '
        Me.btnScoreVisitorPlus1.Location = New System.Drawing.Point(701, 196)
        Me.btnScoreVisitorPlus1.Name = "btnScoreVisitorPlus1"
        Me.btnScoreVisitorPlus1.Size = New System.Drawing.Size(45, 35)
        Me.btnScoreVisitorPlus1.TabIndex = 75
        Me.btnScoreVisitorPlus1.TabStop = False
        Me.btnScoreVisitorPlus1.Text = "+ 1"
        Me.btnScoreVisitorPlus1.UseVisualStyleBackColor = True
        '
        'btnShotClockReset
        '
        Me.btnShotClockReset.BackColor = System.Drawing.Color.Transparent
        Me.btnShotClockReset.Location = New System.Drawing.Point(535, 218)
        Me.btnShotClockReset.Name = "btnShotClockReset"
        Me.btnShotClockReset.Size = New System.Drawing.Size(51, 35)
        Me.btnShotClockReset.TabIndex = 78
        Me.btnShotClockReset.TabStop = False
        Me.btnShotClockReset.Text = "Reset (#1)"
        Me.btnShotClockReset.UseVisualStyleBackColor = False
        '
        'btnPeriodPlus1
        '
        Me.btnPeriodPlus1.Location = New System.Drawing.Point(669, 393)
        Me.btnPeriodPlus1.Name = "btnPeriodPlus1"
        Me.btnPeriodPlus1.Size = New System.Drawing.Size(45, 35)
        Me.btnPeriodPlus1.TabIndex = 79
        Me.btnPeriodPlus1.TabStop = False
        Me.btnPeriodPlus1.Text = "+ 1"
        Me.btnPeriodPlus1.UseVisualStyleBackColor = True
        '
        'btnPeriodMinus1
        '
        Me.btnPeriodMinus1.Location = New System.Drawing.Point(669, 434)
        Me.btnPeriodMinus1.Name = "btnPeriodMinus1"
        Me.btnPeriodMinus1.Size = New System.Drawing.Size(45, 35)
        Me.btnPeriodMinus1.TabIndex = 80
        Me.btnPeriodMinus1.TabStop = False
        Me.btnPeriodMinus1.Text = "- 1"
        Me.btnPeriodMinus1.UseVisualStyleBackColor = True
        '
        'tsShotClock
        '
        Me.tsShotClock.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsShotClock.BackColor = System.Drawing.Color.Transparent
        Me.tsShotClock.BoxWidthHours = CType(40, Long)
        Me.tsShotClock.BoxWidthMinutes = CType(40, Long)
        Me.tsShotClock.BoxWidthSeconds = CType(40, Long)
        Me.tsShotClock.ForeColor = System.Drawing.Color.White
        Me.tsShotClock.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tsShotClock.LabelWidth = CType(115, Long)
        Me.tsShotClock.Location = New System.Drawing.Point(322, 308)
        Me.tsShotClock.MaxHours = CType(0, Long)
        Me.tsShotClock.MaxMinutes = CType(0, Long)
        Me.tsShotClock.MaxSeconds = CType(59, Long)
        Me.tsShotClock.Name = "tsShotClock"
        Me.tsShotClock.Size = New System.Drawing.Size(155, 20)
        Me.tsShotClock.TabIndex = 81
        Me.tsShotClock.TabStop = False
        Me.tsShotClock.Time = System.TimeSpan.Parse("00:00:00")
        Me.tsShotClock.TimeFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsShotClock.TimeLabel = "Play Clock Time:"
        '
        'btnShotClockSet
        '
        Me.btnShotClockSet.BackColor = System.Drawing.Color.Transparent
        Me.btnShotClockSet.Location = New System.Drawing.Point(480, 306)
        Me.btnShotClockSet.Name = "btnShotClockSet"
        Me.btnShotClockSet.Size = New System.Drawing.Size(53, 23)
        Me.btnShotClockSet.TabIndex = 82
        Me.btnShotClockSet.TabStop = False
        Me.btnShotClockSet.Text = "Set"
        Me.btnShotClockSet.UseVisualStyleBackColor = False
        '
        'btnTolHMinus1
        '
        Me.btnTolHMinus1.Location = New System.Drawing.Point(110, 434)
        Me.btnTolHMinus1.Name = "btnTolHMinus1"
        Me.btnTolHMinus1.Size = New System.Drawing.Size(45, 35)
        Me.btnTolHMinus1.TabIndex = 85
        Me.btnTolHMinus1.TabStop = False
        Me.btnTolHMinus1.Text = "- 1"
        Me.btnTolHMinus1.UseVisualStyleBackColor = True
        '
        'btnTolVMinus1
        '
        Me.btnTolVMinus1.Location = New System.Drawing.Point(800, 434)
        Me.btnTolVMinus1.Name = "btnTolVMinus1"
        Me.btnTolVMinus1.Size = New System.Drawing.Size(45, 35)
        Me.btnTolVMinus1.TabIndex = 86
        Me.btnTolVMinus1.TabStop = False
        Me.btnTolVMinus1.Text = "- 1"
        Me.btnTolVMinus1.UseVisualStyleBackColor = True
        '
        'btnPeriodStartStop
        '
        Me.btnPeriodStartStop.BackColor = System.Drawing.Color.Transparent
        Me.btnPeriodStartStop.Location = New System.Drawing.Point(553, 46)
        Me.btnPeriodStartStop.Name = "btnPeriodStartStop"
        Me.btnPeriodStartStop.Size = New System.Drawing.Size(95, 37)
        Me.btnPeriodStartStop.TabIndex = 87
        Me.btnPeriodStartStop.TabStop = False
        Me.btnPeriodStartStop.Text = "Start / Stop"
        Me.btnPeriodStartStop.UseVisualStyleBackColor = False
        '
        'btnPeriodReset
        '
        Me.btnPeriodReset.BackColor = System.Drawing.Color.Transparent
        Me.btnPeriodReset.Location = New System.Drawing.Point(553, 89)
        Me.btnPeriodReset.Name = "btnPeriodReset"
        Me.btnPeriodReset.Size = New System.Drawing.Size(95, 35)
        Me.btnPeriodReset.TabIndex = 88
        Me.btnPeriodReset.TabStop = False
        Me.btnPeriodReset.Text = "Reset"
        Me.btnPeriodReset.UseVisualStyleBackColor = False
        '
        'btnPeriodSet
        '
        Me.btnPeriodSet.BackColor = System.Drawing.Color.Transparent
        Me.btnPeriodSet.Location = New System.Drawing.Point(481, 140)
        Me.btnPeriodSet.Name = "btnPeriodSet"
        Me.btnPeriodSet.Size = New System.Drawing.Size(66, 23)
        Me.btnPeriodSet.TabIndex = 89
        Me.btnPeriodSet.TabStop = False
        Me.btnPeriodSet.Text = "Set"
        Me.btnPeriodSet.UseVisualStyleBackColor = False
        '
        'btnNewGame
        '
        Me.btnNewGame.Location = New System.Drawing.Point(344, 218)
        Me.btnNewGame.Name = "btnNewGame"
        Me.btnNewGame.Size = New System.Drawing.Size(67, 42)
        Me.btnNewGame.TabIndex = 90
        Me.btnNewGame.TabStop = False
        Me.btnNewGame.Text = "New Game"
        Me.btnNewGame.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(344, 262)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(67, 42)
        Me.btnExit.TabIndex = 91
        Me.btnExit.TabStop = False
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnShotClockStartStop
        '
        Me.btnShotClockStartStop.BackColor = System.Drawing.Color.Transparent
        Me.btnShotClockStartStop.Location = New System.Drawing.Point(535, 259)
        Me.btnShotClockStartStop.Name = "btnShotClockStartStop"
        Me.btnShotClockStartStop.Size = New System.Drawing.Size(51, 48)
        Me.btnShotClockStartStop.TabIndex = 92
        Me.btnShotClockStartStop.TabStop = False
        Me.btnShotClockStartStop.Text = "Start / Stop"
        Me.btnShotClockStartStop.UseVisualStyleBackColor = False
        '
        'btnGameClock
        '
        Me.btnGameClock.BackColor = System.Drawing.Color.Transparent
        Me.btnGameClock.Location = New System.Drawing.Point(553, 127)
        Me.btnGameClock.Name = "btnGameClock"
        Me.btnGameClock.Size = New System.Drawing.Size(95, 34)
        Me.btnGameClock.TabIndex = 93
        Me.btnGameClock.TabStop = False
        Me.btnGameClock.Text = "Game / Clock"
        Me.btnGameClock.UseVisualStyleBackColor = False
        '
        'lednBallOn
        '
        Me.lednBallOn.BackColor = System.Drawing.Color.Black
        Me.lednBallOn.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednBallOn.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednBallOn.FontSize = 82
        Me.lednBallOn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednBallOn.Location = New System.Drawing.Point(546, 393)
        Me.lednBallOn.MaxValue = CType(99, Long)
        Me.lednBallOn.Name = "lednBallOn"
        Me.lednBallOn.PaddingHoriz = 5
        Me.lednBallOn.PaddingVertical = 5
        Me.lednBallOn.Size = New System.Drawing.Size(112, 92)
        Me.lednBallOn.Spacing = 10
        Me.lednBallOn.TabIndex = 7
        Me.lednBallOn.Text = "0"
        '
        'lednToGo
        '
        Me.lednToGo.BackColor = System.Drawing.Color.Black
        Me.lednToGo.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednToGo.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednToGo.FontSize = 82
        Me.lednToGo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednToGo.Location = New System.Drawing.Point(299, 392)
        Me.lednToGo.MaxValue = CType(99, Long)
        Me.lednToGo.Name = "lednToGo"
        Me.lednToGo.PaddingHoriz = 5
        Me.lednToGo.PaddingVertical = 5
        Me.lednToGo.Size = New System.Drawing.Size(112, 92)
        Me.lednToGo.Spacing = 10
        Me.lednToGo.TabIndex = 6
        Me.lednToGo.Text = "0"
        '
        'lednDowns
        '
        Me.lednDowns.BackColor = System.Drawing.Color.Black
        Me.lednDowns.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednDowns.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednDowns.FontSize = 82
        Me.lednDowns.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednDowns.Location = New System.Drawing.Point(170, 393)
        Me.lednDowns.MaxValue = CType(9, Long)
        Me.lednDowns.Name = "lednDowns"
        Me.lednDowns.PaddingHoriz = 5
        Me.lednDowns.PaddingVertical = 5
        Me.lednDowns.Size = New System.Drawing.Size(56, 92)
        Me.lednDowns.Spacing = 10
        Me.lednDowns.TabIndex = 5
        Me.lednDowns.Text = "0"
        '
        'lblBallOn
        '
        Me.lblBallOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBallOn.ForeColor = System.Drawing.Color.White
        Me.lblBallOn.Location = New System.Drawing.Point(546, 352)
        Me.lblBallOn.Name = "lblBallOn"
        Me.lblBallOn.Size = New System.Drawing.Size(114, 35)
        Me.lblBallOn.TabIndex = 103
        Me.lblBallOn.Text = "Ball On"
        Me.lblBallOn.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblBallOn.UseMnemonic = False
        '
        'lblToGo
        '
        Me.lblToGo.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToGo.ForeColor = System.Drawing.Color.White
        Me.lblToGo.Location = New System.Drawing.Point(299, 352)
        Me.lblToGo.Name = "lblToGo"
        Me.lblToGo.Size = New System.Drawing.Size(112, 35)
        Me.lblToGo.TabIndex = 102
        Me.lblToGo.Text = "To Go"
        Me.lblToGo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblToGo.UseMnemonic = False
        '
        'lblDown
        '
        Me.lblDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDown.ForeColor = System.Drawing.Color.White
        Me.lblDown.Location = New System.Drawing.Point(154, 352)
        Me.lblDown.Name = "lblDown"
        Me.lblDown.Size = New System.Drawing.Size(89, 35)
        Me.lblDown.TabIndex = 101
        Me.lblDown.Text = "Down"
        Me.lblDown.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblDown.UseMnemonic = False
        '
        'picScoreboard
        '
        Me.picScoreboard.Location = New System.Drawing.Point(417, 361)
        Me.picScoreboard.Name = "picScoreboard"
        Me.picScoreboard.Size = New System.Drawing.Size(118, 124)
        Me.picScoreboard.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picScoreboard.TabIndex = 100
        Me.picScoreboard.TabStop = False
        '
        'lblTolHome
        '
        Me.lblTolHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTolHome.ForeColor = System.Drawing.Color.White
        Me.lblTolHome.Location = New System.Drawing.Point(28, 352)
        Me.lblTolHome.Name = "lblTolHome"
        Me.lblTolHome.Size = New System.Drawing.Size(96, 35)
        Me.lblTolHome.TabIndex = 99
        Me.lblTolHome.Text = "T.O.L."
        Me.lblTolHome.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblTolHome.UseMnemonic = False
        '
        'lblTolVisitor
        '
        Me.lblTolVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTolVisitor.ForeColor = System.Drawing.Color.White
        Me.lblTolVisitor.Location = New System.Drawing.Point(831, 352)
        Me.lblTolVisitor.Name = "lblTolVisitor"
        Me.lblTolVisitor.Size = New System.Drawing.Size(96, 35)
        Me.lblTolVisitor.TabIndex = 98
        Me.lblTolVisitor.Text = "T.O.L."
        Me.lblTolVisitor.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblTolVisitor.UseMnemonic = False
        '
        'lednTolV
        '
        Me.lednTolV.BackColor = System.Drawing.Color.Black
        Me.lednTolV.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednTolV.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednTolV.FontSize = 82
        Me.lednTolV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednTolV.Location = New System.Drawing.Point(851, 393)
        Me.lednTolV.MaxValue = CType(9, Long)
        Me.lednTolV.Name = "lednTolV"
        Me.lednTolV.PaddingHoriz = 5
        Me.lednTolV.PaddingVertical = 5
        Me.lednTolV.Size = New System.Drawing.Size(56, 92)
        Me.lednTolV.Spacing = 10
        Me.lednTolV.TabIndex = 9
        Me.lednTolV.Text = "0"
        '
        'lednTolH
        '
        Me.lednTolH.BackColor = System.Drawing.Color.Black
        Me.lednTolH.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednTolH.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednTolH.FontSize = 82
        Me.lednTolH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednTolH.Location = New System.Drawing.Point(48, 393)
        Me.lednTolH.MaxValue = CType(9, Long)
        Me.lednTolH.Name = "lednTolH"
        Me.lednTolH.PaddingHoriz = 5
        Me.lednTolH.PaddingVertical = 5
        Me.lednTolH.Size = New System.Drawing.Size(56, 92)
        Me.lednTolH.Spacing = 10
        Me.lednTolH.TabIndex = 4
        Me.lednTolH.Text = "0"
        '
        'lblPeriod
        '
        Me.lblPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriod.ForeColor = System.Drawing.Color.White
        Me.lblPeriod.Location = New System.Drawing.Point(682, 352)
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.Size = New System.Drawing.Size(130, 35)
        Me.lblPeriod.TabIndex = 96
        Me.lblPeriod.Text = "Periodg"
        Me.lblPeriod.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblPeriod.UseMnemonic = False
        '
        'lednPeriod
        '
        Me.lednPeriod.BackColor = System.Drawing.Color.Black
        Me.lednPeriod.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednPeriod.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednPeriod.FontSize = 82
        Me.lednPeriod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednPeriod.Location = New System.Drawing.Point(719, 393)
        Me.lednPeriod.MaxValue = CType(9, Long)
        Me.lednPeriod.Name = "lednPeriod"
        Me.lednPeriod.PaddingHoriz = 5
        Me.lednPeriod.PaddingVertical = 5
        Me.lednPeriod.Size = New System.Drawing.Size(56, 92)
        Me.lednPeriod.Spacing = 10
        Me.lednPeriod.TabIndex = 8
        Me.lednPeriod.Text = "9"
        '
        'lednShotClock
        '
        Me.lednShotClock.BackColor = System.Drawing.Color.Black
        Me.lednShotClock.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednShotClock.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednShotClock.FontSize = 70
        Me.lednShotClock.ForeColor = System.Drawing.Color.Red
        Me.lednShotClock.Location = New System.Drawing.Point(423, 218)
        Me.lednShotClock.MaxValue = CType(99, Long)
        Me.lednShotClock.Name = "lednShotClock"
        Me.lednShotClock.PaddingHoriz = 8
        Me.lednShotClock.PaddingVertical = 8
        Me.lednShotClock.Size = New System.Drawing.Size(106, 86)
        Me.lednShotClock.Spacing = 12
        Me.lednShotClock.TabIndex = 2
        Me.lednShotClock.Text = "99"
        '
        'lblPlayClock
        '
        Me.lblPlayClock.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayClock.ForeColor = System.Drawing.Color.White
        Me.lblPlayClock.Location = New System.Drawing.Point(399, 180)
        Me.lblPlayClock.Name = "lblPlayClock"
        Me.lblPlayClock.Size = New System.Drawing.Size(154, 33)
        Me.lblPlayClock.TabIndex = 108
        Me.lblPlayClock.Text = "Play Clock"
        Me.lblPlayClock.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblPlayClock.UseMnemonic = False
        '
        'btnScoreVisitorPlus3
        '
        Me.btnScoreVisitorPlus3.Location = New System.Drawing.Point(701, 273)
        Me.btnScoreVisitorPlus3.Name = "btnScoreVisitorPlus3"
        Me.btnScoreVisitorPlus3.Size = New System.Drawing.Size(45, 35)
        Me.btnScoreVisitorPlus3.TabIndex = 110
        Me.btnScoreVisitorPlus3.TabStop = False
        Me.btnScoreVisitorPlus3.Text = "+ 3"
        Me.btnScoreVisitorPlus3.UseVisualStyleBackColor = True
        '
        'btnScoreHomePlus3
        '
        Me.btnScoreHomePlus3.Location = New System.Drawing.Point(209, 273)
        Me.btnScoreHomePlus3.Name = "btnScoreHomePlus3"
        Me.btnScoreHomePlus3.Size = New System.Drawing.Size(45, 35)
        Me.btnScoreHomePlus3.TabIndex = 109
        Me.btnScoreHomePlus3.TabStop = False
        Me.btnScoreHomePlus3.Text = "+ 3"
        Me.btnScoreHomePlus3.UseVisualStyleBackColor = True
        '
        'btnDownPlus1
        '
        Me.btnDownPlus1.Location = New System.Drawing.Point(232, 393)
        Me.btnDownPlus1.Name = "btnDownPlus1"
        Me.btnDownPlus1.Size = New System.Drawing.Size(45, 35)
        Me.btnDownPlus1.TabIndex = 111
        Me.btnDownPlus1.TabStop = False
        Me.btnDownPlus1.Text = "+ 1"
        Me.btnDownPlus1.UseVisualStyleBackColor = True
        '
        'btnDownsReset
        '
        Me.btnDownsReset.Location = New System.Drawing.Point(232, 434)
        Me.btnDownsReset.Name = "btnDownsReset"
        Me.btnDownsReset.Size = New System.Drawing.Size(45, 35)
        Me.btnDownsReset.TabIndex = 112
        Me.btnDownsReset.TabStop = False
        Me.btnDownsReset.Text = "Reset"
        Me.btnDownsReset.UseVisualStyleBackColor = True
        '
        'btnShotClockReset2
        '
        Me.btnShotClockReset2.BackColor = System.Drawing.Color.Transparent
        Me.btnShotClockReset2.Location = New System.Drawing.Point(592, 218)
        Me.btnShotClockReset2.Name = "btnShotClockReset2"
        Me.btnShotClockReset2.Size = New System.Drawing.Size(51, 35)
        Me.btnShotClockReset2.TabIndex = 113
        Me.btnShotClockReset2.TabStop = False
        Me.btnShotClockReset2.Text = "Reset (#2)"
        Me.btnShotClockReset2.UseVisualStyleBackColor = False
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(271, 218)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(67, 42)
        Me.btnHelp.TabIndex = 115
        Me.btnHelp.TabStop = False
        Me.btnHelp.Text = "Help"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnOptions
        '
        Me.btnOptions.Location = New System.Drawing.Point(271, 262)
        Me.btnOptions.Name = "btnOptions"
        Me.btnOptions.Size = New System.Drawing.Size(67, 42)
        Me.btnOptions.TabIndex = 114
        Me.btnOptions.TabStop = False
        Me.btnOptions.Text = "Options"
        Me.btnOptions.UseVisualStyleBackColor = True
        '
        'btnTolHPlus1
        '
        Me.btnTolHPlus1.Location = New System.Drawing.Point(110, 393)
        Me.btnTolHPlus1.Name = "btnTolHPlus1"
        Me.btnTolHPlus1.Size = New System.Drawing.Size(45, 35)
        Me.btnTolHPlus1.TabIndex = 116
        Me.btnTolHPlus1.TabStop = False
        Me.btnTolHPlus1.Text = "+ 1"
        Me.btnTolHPlus1.UseVisualStyleBackColor = True
        '
        'btnTolVPlus1
        '
        Me.btnTolVPlus1.Location = New System.Drawing.Point(800, 393)
        Me.btnTolVPlus1.Name = "btnTolVPlus1"
        Me.btnTolVPlus1.Size = New System.Drawing.Size(45, 35)
        Me.btnTolVPlus1.TabIndex = 117
        Me.btnTolVPlus1.TabStop = False
        Me.btnTolVPlus1.Text = "+ 1"
        Me.btnTolVPlus1.UseVisualStyleBackColor = True
        '
        'btnScoreHomeMinus1
        '
        Me.btnScoreHomeMinus1.Location = New System.Drawing.Point(158, 314)
        Me.btnScoreHomeMinus1.Name = "btnScoreHomeMinus1"
        Me.btnScoreHomeMinus1.Size = New System.Drawing.Size(45, 35)
        Me.btnScoreHomeMinus1.TabIndex = 118
        Me.btnScoreHomeMinus1.TabStop = False
        Me.btnScoreHomeMinus1.Text = "- 1"
        Me.btnScoreHomeMinus1.UseVisualStyleBackColor = True
        '
        'btnScoreVisitorMinus1
        '
        Me.btnScoreVisitorMinus1.Location = New System.Drawing.Point(752, 314)
        Me.btnScoreVisitorMinus1.Name = "btnScoreVisitorMinus1"
        Me.btnScoreVisitorMinus1.Size = New System.Drawing.Size(45, 35)
        Me.btnScoreVisitorMinus1.TabIndex = 119
        Me.btnScoreVisitorMinus1.TabStop = False
        Me.btnScoreVisitorMinus1.Text = "- 1"
        Me.btnScoreVisitorMinus1.UseVisualStyleBackColor = True
        '
        'btnBuzzer
        '
        Me.btnBuzzer.Location = New System.Drawing.Point(617, 262)
        Me.btnBuzzer.Name = "btnBuzzer"
        Me.btnBuzzer.Size = New System.Drawing.Size(67, 42)
        Me.btnBuzzer.TabIndex = 120
        Me.btnBuzzer.TabStop = False
        Me.btnBuzzer.Text = "Buzzer"
        Me.btnBuzzer.UseVisualStyleBackColor = True
        '
        'lblTimeout
        '
        Me.lblTimeout.AutoSize = True
        Me.lblTimeout.BackColor = System.Drawing.Color.Black
        Me.lblTimeout.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeout.ForeColor = System.Drawing.Color.Red
        Me.lblTimeout.Location = New System.Drawing.Point(559, 183)
        Me.lblTimeout.Name = "lblTimeout"
        Me.lblTimeout.Size = New System.Drawing.Size(30, 20)
        Me.lblTimeout.TabIndex = 122
        Me.lblTimeout.Text = "TO"
        Me.lblTimeout.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblTimeout.Visible = False
        '
        'btnTimeOut
        '
        Me.btnTimeOut.BackColor = System.Drawing.Color.Transparent
        Me.btnTimeOut.Location = New System.Drawing.Point(591, 181)
        Me.btnTimeOut.Name = "btnTimeOut"
        Me.btnTimeOut.Size = New System.Drawing.Size(75, 23)
        Me.btnTimeOut.TabIndex = 121
        Me.btnTimeOut.TabStop = False
        Me.btnTimeOut.Text = "Timeout"
        Me.btnTimeOut.UseVisualStyleBackColor = True
        '
        'frmController
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Blue
        Me.ClientSize = New System.Drawing.Size(952, 532)
        Me.Controls.Add(Me.lblTimeout)
        Me.Controls.Add(Me.btnTimeOut)
        Me.Controls.Add(Me.btnBuzzer)
        Me.Controls.Add(Me.btnScoreVisitorMinus1)
        Me.Controls.Add(Me.btnScoreHomeMinus1)
        Me.Controls.Add(Me.btnTolVPlus1)
        Me.Controls.Add(Me.btnTolHPlus1)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnOptions)
        Me.Controls.Add(Me.btnShotClockReset2)
        Me.Controls.Add(Me.btnDownsReset)
        Me.Controls.Add(Me.btnDownPlus1)
        Me.Controls.Add(Me.btnScoreVisitorPlus3)
        Me.Controls.Add(Me.btnScoreHomePlus3)
        Me.Controls.Add(Me.lednShotClock)
        Me.Controls.Add(Me.lblPlayClock)
        Me.Controls.Add(Me.lednBallOn)
        Me.Controls.Add(Me.lednToGo)
        Me.Controls.Add(Me.lednDowns)
        Me.Controls.Add(Me.lblBallOn)
        Me.Controls.Add(Me.lblToGo)
        Me.Controls.Add(Me.lblDown)
        Me.Controls.Add(Me.picScoreboard)
        Me.Controls.Add(Me.lblTolHome)
        Me.Controls.Add(Me.lblTolVisitor)
        Me.Controls.Add(Me.lednTolV)
        Me.Controls.Add(Me.lednTolH)
        Me.Controls.Add(Me.lblPeriod)
        Me.Controls.Add(Me.lednPeriod)
        Me.Controls.Add(Me.btnGameClock)
        Me.Controls.Add(Me.btnShotClockStartStop)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnNewGame)
        Me.Controls.Add(Me.btnPeriodSet)
        Me.Controls.Add(Me.btnPeriodReset)
        Me.Controls.Add(Me.btnPeriodStartStop)
        Me.Controls.Add(Me.btnTolVMinus1)
        Me.Controls.Add(Me.btnTolHMinus1)
        Me.Controls.Add(Me.btnShotClockSet)
        Me.Controls.Add(Me.tsShotClock)
        Me.Controls.Add(Me.btnPeriodMinus1)
        Me.Controls.Add(Me.btnPeriodPlus1)
        Me.Controls.Add(Me.btnShotClockReset)
        Me.Controls.Add(Me.btnScoreVisitorPlus6)
        Me.Controls.Add(Me.btnScoreVisitorPlus2)
        Me.Controls.Add(Me.btnScoreVisitorPlus1)
        Me.Controls.Add(Me.btnScoreHomePlus6)
        Me.Controls.Add(Me.btnScoreHomePlus2)
        Me.Controls.Add(Me.btnScoreHomePlus1)
        Me.Controls.Add(Me.tsPeriodTime)
        Me.Controls.Add(Me.picTeamLogoVisitor)
        Me.Controls.Add(Me.lblPossVisitor)
        Me.Controls.Add(Me.lblPossHome)
        Me.Controls.Add(Me.picTeamLogoHome)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblTeamNameHome)
        Me.Controls.Add(Me.lblCreatedBy)
        Me.Controls.Add(Me.lednScoreVisitor)
        Me.Controls.Add(Me.lednScoreHome)
        Me.Controls.Add(Me.ledtPeriodTime)
        Me.Controls.Add(Me.MyHighlight)
        Me.Controls.Add(Me.lblTeamNameVisitor)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmController"
        Me.Text = "Control Screen - Football Scoreboard Pro"
        CType(Me.picTeamLogoVisitor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTeamLogoHome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picScoreboard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MyHighlight As MD.Common.Highlight
    Friend WithEvents picTeamLogoVisitor As System.Windows.Forms.PictureBox
    Friend WithEvents lblTeamNameVisitor As System.Windows.Forms.Label
    Friend WithEvents lblPossVisitor As System.Windows.Forms.Label
    Friend WithEvents lblPossHome As System.Windows.Forms.Label
    Friend WithEvents picTeamLogoHome As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblTeamNameHome As System.Windows.Forms.Label
    Friend WithEvents lblCreatedBy As System.Windows.Forms.Label
    Friend WithEvents tmrClocks As System.Windows.Forms.Timer
    Friend WithEvents lednScoreVisitor As MD.LED.LEDNumber
    Friend WithEvents lednScoreHome As MD.LED.LEDNumber
    Friend WithEvents ledtPeriodTime As MD.LED.LEDTime
    Friend WithEvents shpOuter As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents shpInner As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents tsPeriodTime As GALRARIX.Options.TimeSelect
    Friend WithEvents btnScoreHomePlus1 As System.Windows.Forms.Button
    Friend WithEvents btnScoreHomePlus2 As System.Windows.Forms.Button
    Friend WithEvents btnScoreHomePlus6 As System.Windows.Forms.Button
    Friend WithEvents btnScoreVisitorPlus6 As System.Windows.Forms.Button
    Friend WithEvents btnScoreVisitorPlus2 As System.Windows.Forms.Button
    Friend WithEvents btnScoreVisitorPlus1 As System.Windows.Forms.Button
    Friend WithEvents btnShotClockReset As System.Windows.Forms.Button
    Friend WithEvents btnPeriodPlus1 As System.Windows.Forms.Button
    Friend WithEvents btnPeriodMinus1 As System.Windows.Forms.Button
    Friend WithEvents tsShotClock As GALRARIX.Options.TimeSelect
    Friend WithEvents btnShotClockSet As System.Windows.Forms.Button
    Friend WithEvents btnTolHMinus1 As System.Windows.Forms.Button
    Friend WithEvents btnTolVMinus1 As System.Windows.Forms.Button
    Friend WithEvents btnPeriodStartStop As System.Windows.Forms.Button
    Friend WithEvents btnPeriodReset As System.Windows.Forms.Button
    Friend WithEvents btnPeriodSet As System.Windows.Forms.Button
    Friend WithEvents btnNewGame As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnShotClockStartStop As System.Windows.Forms.Button
    Friend WithEvents btnGameClock As System.Windows.Forms.Button
    Friend WithEvents lednBallOn As MD.LED.LEDNumber
    Friend WithEvents lednToGo As MD.LED.LEDNumber
    Friend WithEvents lednDowns As MD.LED.LEDNumber
    Friend WithEvents lblBallOn As System.Windows.Forms.Label
    Friend WithEvents lblToGo As System.Windows.Forms.Label
    Friend WithEvents lblDown As System.Windows.Forms.Label
    Friend WithEvents picScoreboard As System.Windows.Forms.PictureBox
    Friend WithEvents lblTolHome As System.Windows.Forms.Label
    Friend WithEvents lblTolVisitor As System.Windows.Forms.Label
    Friend WithEvents lednTolV As MD.LED.LEDNumber
    Friend WithEvents lednTolH As MD.LED.LEDNumber
    Friend WithEvents lblPeriod As System.Windows.Forms.Label
    Friend WithEvents lednPeriod As MD.LED.LEDNumber
    Friend WithEvents lednShotClock As MD.LED.LEDNumber
    Friend WithEvents lblPlayClock As System.Windows.Forms.Label
    Friend WithEvents btnScoreVisitorPlus3 As System.Windows.Forms.Button
    Friend WithEvents btnScoreHomePlus3 As System.Windows.Forms.Button
    Friend WithEvents btnDownPlus1 As System.Windows.Forms.Button
    Friend WithEvents btnDownsReset As System.Windows.Forms.Button
    Friend WithEvents btnShotClockReset2 As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnOptions As System.Windows.Forms.Button
    Friend WithEvents btnTolHPlus1 As System.Windows.Forms.Button
    Friend WithEvents btnTolVPlus1 As System.Windows.Forms.Button
    Friend WithEvents btnScoreHomeMinus1 As System.Windows.Forms.Button
    Friend WithEvents btnScoreVisitorMinus1 As System.Windows.Forms.Button
    Friend WithEvents btnBuzzer As System.Windows.Forms.Button
    Friend WithEvents lblTimeout As System.Windows.Forms.Label
    Friend WithEvents btnTimeOut As System.Windows.Forms.Button
End Class
End Namespace
