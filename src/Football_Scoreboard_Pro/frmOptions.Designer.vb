Namespace Football_Scoreboard_Pro
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ksTimeOut = New GALRARIX.Options.KeySelect
        Me.btnPrintForm = New System.Windows.Forms.Button
        Me.ksResetShotClock2 = New GALRARIX.Options.KeySelect
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.ksDownPlus1 = New GALRARIX.Options.KeySelect
        Me.ksResetDowns = New GALRARIX.Options.KeySelect
        Me.ksClearValue = New GALRARIX.Options.KeySelect
        Me.ksStartStopShotClock = New GALRARIX.Options.KeySelect
        Me.ksVisitorTOLMinus1 = New GALRARIX.Options.KeySelect
        Me.ksVisitorScorePlus3 = New GALRARIX.Options.KeySelect
        Me.ksHomeTOLMinus1 = New GALRARIX.Options.KeySelect
        Me.ksHomeScorePlus3 = New GALRARIX.Options.KeySelect
        Me.ksResetShotClock1 = New GALRARIX.Options.KeySelect
        Me.ksNoPoss = New GALRARIX.Options.KeySelect
        Me.ksVisitorScorePlus2 = New GALRARIX.Options.KeySelect
        Me.ksVisitorScorePlus6 = New GALRARIX.Options.KeySelect
        Me.ksVisitorScorePlus1 = New GALRARIX.Options.KeySelect
        Me.ksHomeScorePlus2 = New GALRARIX.Options.KeySelect
        Me.ksHomeScorePlus6 = New GALRARIX.Options.KeySelect
        Me.ksNewGame = New GALRARIX.Options.KeySelect
        Me.ksPeriodPlus1 = New GALRARIX.Options.KeySelect
        Me.ksHomeScorePlus1 = New GALRARIX.Options.KeySelect
        Me.btnResetKeys = New System.Windows.Forms.Button
        Me.ksBuzzer = New GALRARIX.Options.KeySelect
        Me.ksGameClockSwitch = New GALRARIX.Options.KeySelect
        Me.ksResetClock = New GALRARIX.Options.KeySelect
        Me.Label1 = New System.Windows.Forms.Label
        Me.ksStartStopClock = New GALRARIX.Options.KeySelect
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.csShotClockTime = New GALRARIX.Options.ColorSelect
        Me.btnResetColors = New System.Windows.Forms.Button
        Me.csPeriodTime = New GALRARIX.Options.ColorSelect
        Me.csPossLights = New GALRARIX.Options.ColorSelect
        Me.csText = New GALRARIX.Options.ColorSelect
        Me.csScores = New GALRARIX.Options.ColorSelect
        Me.csPeriod = New GALRARIX.Options.ColorSelect
        Me.csNumberBackground = New GALRARIX.Options.ColorSelect
        Me.Label2 = New System.Windows.Forms.Label
        Me.udSelectedThickness = New System.Windows.Forms.NumericUpDown
        Me.csSelectedElement = New GALRARIX.Options.ColorSelect
        Me.csFormBackground = New GALRARIX.Options.ColorSelect
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.psTeamLogoVisitor = New GALRARIX.Options.PictureSelect
        Me.psTeamLogoHome = New GALRARIX.Options.PictureSelect
        Me.tsTeamNameVisitor = New GALRARIX.Options.TextSelect
        Me.tsTeamNameHome = New GALRARIX.Options.TextSelect
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.ssEndOfTimeout = New GALRARIX.Options.SoundSelect
        Me.ssShotClockExpiration = New GALRARIX.Options.SoundSelect
        Me.ssEndOfPeriod = New GALRARIX.Options.SoundSelect
        Me.ssBuzzer = New GALRARIX.Options.SoundSelect
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.btnResetAllText = New System.Windows.Forms.Button
        Me.tsBallOn = New GALRARIX.Options.TextSelect
        Me.tsToGo = New GALRARIX.Options.TextSelect
        Me.tsDown = New GALRARIX.Options.TextSelect
        Me.tsTol = New GALRARIX.Options.TextSelect
        Me.tsPlayClock = New GALRARIX.Options.TextSelect
        Me.tsPeriodHalf = New GALRARIX.Options.TextSelect
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.tsTimeOutLength = New GALRARIX.Options.TimeSelect
        Me.chkSaveWindowState = New System.Windows.Forms.CheckBox
        Me.tsShotClockLength2 = New GALRARIX.Options.TimeSelect
        Me.cdsPeriodDirection = New GALRARIX.Options.ClockDirectionSelect
        Me.chkShowShotClockScreen = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.udTOLsPerGame = New System.Windows.Forms.NumericUpDown
        Me.tsShotClockLength1 = New GALRARIX.Options.TimeSelect
        Me.psScoreboard = New GALRARIX.Options.PictureSelect
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.tsPeriodLength = New GALRARIX.Options.TimeSelect
        Me.chkShowControlScreen = New System.Windows.Forms.CheckBox
        Me.dsDigitType = New GALRARIX.Options.DigitTypeSelect
        Me.tsTitle = New GALRARIX.Options.TextSelect
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.PrintForm1 = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.udSelectedThickness, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.udTOLsPerGame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(614, 518)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ksTimeOut)
        Me.TabPage1.Controls.Add(Me.btnPrintForm)
        Me.TabPage1.Controls.Add(Me.ksResetShotClock2)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.ksDownPlus1)
        Me.TabPage1.Controls.Add(Me.ksResetDowns)
        Me.TabPage1.Controls.Add(Me.ksClearValue)
        Me.TabPage1.Controls.Add(Me.ksStartStopShotClock)
        Me.TabPage1.Controls.Add(Me.ksVisitorTOLMinus1)
        Me.TabPage1.Controls.Add(Me.ksVisitorScorePlus3)
        Me.TabPage1.Controls.Add(Me.ksHomeTOLMinus1)
        Me.TabPage1.Controls.Add(Me.ksHomeScorePlus3)
        Me.TabPage1.Controls.Add(Me.ksResetShotClock1)
        Me.TabPage1.Controls.Add(Me.ksNoPoss)
        Me.TabPage1.Controls.Add(Me.ksVisitorScorePlus2)
        Me.TabPage1.Controls.Add(Me.ksVisitorScorePlus6)
        Me.TabPage1.Controls.Add(Me.ksVisitorScorePlus1)
        Me.TabPage1.Controls.Add(Me.ksHomeScorePlus2)
        Me.TabPage1.Controls.Add(Me.ksHomeScorePlus6)
        Me.TabPage1.Controls.Add(Me.ksNewGame)
        Me.TabPage1.Controls.Add(Me.ksPeriodPlus1)
        Me.TabPage1.Controls.Add(Me.ksHomeScorePlus1)
        Me.TabPage1.Controls.Add(Me.btnResetKeys)
        Me.TabPage1.Controls.Add(Me.ksBuzzer)
        Me.TabPage1.Controls.Add(Me.ksGameClockSwitch)
        Me.TabPage1.Controls.Add(Me.ksResetClock)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.ksStartStopClock)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(606, 492)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Key Settings"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ksTimeOut
        '
        Me.ksTimeOut.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksTimeOut.BackColor = System.Drawing.Color.Transparent
        Me.ksTimeOut.BackColorActive = System.Drawing.Color.Yellow
        Me.ksTimeOut.BoxWidth = CType(100, Long)
        Me.ksTimeOut.KeyCode = System.Windows.Forms.Keys.None
        Me.ksTimeOut.KeyLabel = "Timeout:"
        Me.ksTimeOut.KeyName = "Timeout"
        Me.ksTimeOut.LabelWidth = CType(150, Long)
        Me.ksTimeOut.Location = New System.Drawing.Point(323, 127)
        Me.ksTimeOut.Name = "ksTimeOut"
        Me.ksTimeOut.Size = New System.Drawing.Size(250, 20)
        Me.ksTimeOut.TabIndex = 8
        '
        'btnPrintForm
        '
        Me.btnPrintForm.Location = New System.Drawing.Point(21, 454)
        Me.btnPrintForm.Name = "btnPrintForm"
        Me.btnPrintForm.Size = New System.Drawing.Size(75, 23)
        Me.btnPrintForm.TabIndex = 27
        Me.btnPrintForm.Text = "Print Keys"
        Me.btnPrintForm.UseVisualStyleBackColor = True
        '
        'ksResetShotClock2
        '
        Me.ksResetShotClock2.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksResetShotClock2.BackColor = System.Drawing.Color.Transparent
        Me.ksResetShotClock2.BackColorActive = System.Drawing.Color.Yellow
        Me.ksResetShotClock2.BoxWidth = CType(100, Long)
        Me.ksResetShotClock2.KeyCode = System.Windows.Forms.Keys.None
        Me.ksResetShotClock2.KeyLabel = "Reset play clock (#2):"
        Me.ksResetShotClock2.KeyName = "Reset Play Clock (#2)"
        Me.ksResetShotClock2.LabelWidth = CType(150, Long)
        Me.ksResetShotClock2.Location = New System.Drawing.Point(323, 101)
        Me.ksResetShotClock2.Name = "ksResetShotClock2"
        Me.ksResetShotClock2.Size = New System.Drawing.Size(250, 20)
        Me.ksResetShotClock2.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(312, 181)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(128, 13)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "VISITOR CONTROLS"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(10, 181)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(114, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "HOME CONTROLS"
        '
        'ksDownPlus1
        '
        Me.ksDownPlus1.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksDownPlus1.BackColor = System.Drawing.Color.Transparent
        Me.ksDownPlus1.BackColorActive = System.Drawing.Color.Yellow
        Me.ksDownPlus1.BoxWidth = CType(100, Long)
        Me.ksDownPlus1.KeyCode = System.Windows.Forms.Keys.None
        Me.ksDownPlus1.KeyLabel = "Increment downs:"
        Me.ksDownPlus1.KeyName = "Increment Downs"
        Me.ksDownPlus1.LabelWidth = CType(150, Long)
        Me.ksDownPlus1.Location = New System.Drawing.Point(21, 379)
        Me.ksDownPlus1.Name = "ksDownPlus1"
        Me.ksDownPlus1.Size = New System.Drawing.Size(250, 20)
        Me.ksDownPlus1.TabIndex = 22
        '
        'ksResetDowns
        '
        Me.ksResetDowns.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksResetDowns.BackColor = System.Drawing.Color.Transparent
        Me.ksResetDowns.BackColorActive = System.Drawing.Color.Yellow
        Me.ksResetDowns.BoxWidth = CType(100, Long)
        Me.ksResetDowns.KeyCode = System.Windows.Forms.Keys.None
        Me.ksResetDowns.KeyLabel = "Reset downs:"
        Me.ksResetDowns.KeyName = "Reset Downs"
        Me.ksResetDowns.LabelWidth = CType(150, Long)
        Me.ksResetDowns.Location = New System.Drawing.Point(323, 379)
        Me.ksResetDowns.Name = "ksResetDowns"
        Me.ksResetDowns.Size = New System.Drawing.Size(250, 20)
        Me.ksResetDowns.TabIndex = 25
        '
        'ksClearValue
        '
        Me.ksClearValue.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksClearValue.BackColor = System.Drawing.Color.Transparent
        Me.ksClearValue.BackColorActive = System.Drawing.Color.Yellow
        Me.ksClearValue.BoxWidth = CType(100, Long)
        Me.ksClearValue.KeyCode = System.Windows.Forms.Keys.None
        Me.ksClearValue.KeyLabel = "Clear value:"
        Me.ksClearValue.KeyName = "Clear Value"
        Me.ksClearValue.LabelWidth = CType(150, Long)
        Me.ksClearValue.Location = New System.Drawing.Point(21, 127)
        Me.ksClearValue.Name = "ksClearValue"
        Me.ksClearValue.Size = New System.Drawing.Size(250, 20)
        Me.ksClearValue.TabIndex = 4
        '
        'ksStartStopShotClock
        '
        Me.ksStartStopShotClock.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksStartStopShotClock.BackColor = System.Drawing.Color.Transparent
        Me.ksStartStopShotClock.BackColorActive = System.Drawing.Color.Yellow
        Me.ksStartStopShotClock.BoxWidth = CType(100, Long)
        Me.ksStartStopShotClock.KeyCode = System.Windows.Forms.Keys.None
        Me.ksStartStopShotClock.KeyLabel = "Start/stop play clock:"
        Me.ksStartStopShotClock.KeyName = "Start/Stop Play Clock"
        Me.ksStartStopShotClock.LabelWidth = CType(150, Long)
        Me.ksStartStopShotClock.Location = New System.Drawing.Point(323, 49)
        Me.ksStartStopShotClock.Name = "ksStartStopShotClock"
        Me.ksStartStopShotClock.Size = New System.Drawing.Size(250, 20)
        Me.ksStartStopShotClock.TabIndex = 5
        '
        'ksVisitorTOLMinus1
        '
        Me.ksVisitorTOLMinus1.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksVisitorTOLMinus1.BackColor = System.Drawing.Color.Transparent
        Me.ksVisitorTOLMinus1.BackColorActive = System.Drawing.Color.Yellow
        Me.ksVisitorTOLMinus1.BoxWidth = CType(100, Long)
        Me.ksVisitorTOLMinus1.KeyCode = System.Windows.Forms.Keys.None
        Me.ksVisitorTOLMinus1.KeyLabel = "T.O.L. -1:"
        Me.ksVisitorTOLMinus1.KeyName = "Visitor T.O.L. -1"
        Me.ksVisitorTOLMinus1.LabelWidth = CType(150, Long)
        Me.ksVisitorTOLMinus1.Location = New System.Drawing.Point(323, 301)
        Me.ksVisitorTOLMinus1.Name = "ksVisitorTOLMinus1"
        Me.ksVisitorTOLMinus1.Size = New System.Drawing.Size(250, 20)
        Me.ksVisitorTOLMinus1.TabIndex = 20
        '
        'ksVisitorScorePlus3
        '
        Me.ksVisitorScorePlus3.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksVisitorScorePlus3.BackColor = System.Drawing.Color.Transparent
        Me.ksVisitorScorePlus3.BackColorActive = System.Drawing.Color.Yellow
        Me.ksVisitorScorePlus3.BoxWidth = CType(100, Long)
        Me.ksVisitorScorePlus3.KeyCode = System.Windows.Forms.Keys.None
        Me.ksVisitorScorePlus3.KeyLabel = "Field goal (+3):"
        Me.ksVisitorScorePlus3.KeyName = "Visitor field goal (+3)"
        Me.ksVisitorScorePlus3.LabelWidth = CType(150, Long)
        Me.ksVisitorScorePlus3.Location = New System.Drawing.Point(323, 249)
        Me.ksVisitorScorePlus3.Name = "ksVisitorScorePlus3"
        Me.ksVisitorScorePlus3.Size = New System.Drawing.Size(250, 20)
        Me.ksVisitorScorePlus3.TabIndex = 18
        '
        'ksHomeTOLMinus1
        '
        Me.ksHomeTOLMinus1.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksHomeTOLMinus1.BackColor = System.Drawing.Color.Transparent
        Me.ksHomeTOLMinus1.BackColorActive = System.Drawing.Color.Yellow
        Me.ksHomeTOLMinus1.BoxWidth = CType(100, Long)
        Me.ksHomeTOLMinus1.KeyCode = System.Windows.Forms.Keys.None
        Me.ksHomeTOLMinus1.KeyLabel = "T.O.L. -1:"
        Me.ksHomeTOLMinus1.KeyName = "Home T.O.L. -1"
        Me.ksHomeTOLMinus1.LabelWidth = CType(150, Long)
        Me.ksHomeTOLMinus1.Location = New System.Drawing.Point(21, 301)
        Me.ksHomeTOLMinus1.Name = "ksHomeTOLMinus1"
        Me.ksHomeTOLMinus1.Size = New System.Drawing.Size(250, 20)
        Me.ksHomeTOLMinus1.TabIndex = 14
        '
        'ksHomeScorePlus3
        '
        Me.ksHomeScorePlus3.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksHomeScorePlus3.BackColor = System.Drawing.Color.Transparent
        Me.ksHomeScorePlus3.BackColorActive = System.Drawing.Color.Yellow
        Me.ksHomeScorePlus3.BoxWidth = CType(100, Long)
        Me.ksHomeScorePlus3.KeyCode = System.Windows.Forms.Keys.None
        Me.ksHomeScorePlus3.KeyLabel = "Field goal (+3):"
        Me.ksHomeScorePlus3.KeyName = "Home Field Goal (+3)"
        Me.ksHomeScorePlus3.LabelWidth = CType(150, Long)
        Me.ksHomeScorePlus3.Location = New System.Drawing.Point(21, 249)
        Me.ksHomeScorePlus3.Name = "ksHomeScorePlus3"
        Me.ksHomeScorePlus3.Size = New System.Drawing.Size(250, 20)
        Me.ksHomeScorePlus3.TabIndex = 12
        '
        'ksResetShotClock1
        '
        Me.ksResetShotClock1.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksResetShotClock1.BackColor = System.Drawing.Color.Transparent
        Me.ksResetShotClock1.BackColorActive = System.Drawing.Color.Yellow
        Me.ksResetShotClock1.BoxWidth = CType(100, Long)
        Me.ksResetShotClock1.KeyCode = System.Windows.Forms.Keys.None
        Me.ksResetShotClock1.KeyLabel = "Reset play clock (#1):"
        Me.ksResetShotClock1.KeyName = "Reset Play Clock (#1)"
        Me.ksResetShotClock1.LabelWidth = CType(150, Long)
        Me.ksResetShotClock1.Location = New System.Drawing.Point(323, 75)
        Me.ksResetShotClock1.Name = "ksResetShotClock1"
        Me.ksResetShotClock1.Size = New System.Drawing.Size(250, 20)
        Me.ksResetShotClock1.TabIndex = 6
        '
        'ksNoPoss
        '
        Me.ksNoPoss.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksNoPoss.BackColor = System.Drawing.Color.Transparent
        Me.ksNoPoss.BackColorActive = System.Drawing.Color.Yellow
        Me.ksNoPoss.BoxWidth = CType(100, Long)
        Me.ksNoPoss.KeyCode = System.Windows.Forms.Keys.None
        Me.ksNoPoss.KeyLabel = "No possession:"
        Me.ksNoPoss.KeyName = "No Possession"
        Me.ksNoPoss.LabelWidth = CType(150, Long)
        Me.ksNoPoss.Location = New System.Drawing.Point(21, 405)
        Me.ksNoPoss.Name = "ksNoPoss"
        Me.ksNoPoss.Size = New System.Drawing.Size(250, 20)
        Me.ksNoPoss.TabIndex = 23
        '
        'ksVisitorScorePlus2
        '
        Me.ksVisitorScorePlus2.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksVisitorScorePlus2.BackColor = System.Drawing.Color.Transparent
        Me.ksVisitorScorePlus2.BackColorActive = System.Drawing.Color.Yellow
        Me.ksVisitorScorePlus2.BoxWidth = CType(100, Long)
        Me.ksVisitorScorePlus2.KeyCode = System.Windows.Forms.Keys.None
        Me.ksVisitorScorePlus2.KeyLabel = "Score +2:"
        Me.ksVisitorScorePlus2.KeyName = "Visitor Score +2"
        Me.ksVisitorScorePlus2.LabelWidth = CType(150, Long)
        Me.ksVisitorScorePlus2.Location = New System.Drawing.Point(323, 223)
        Me.ksVisitorScorePlus2.Name = "ksVisitorScorePlus2"
        Me.ksVisitorScorePlus2.Size = New System.Drawing.Size(250, 20)
        Me.ksVisitorScorePlus2.TabIndex = 17
        '
        'ksVisitorScorePlus6
        '
        Me.ksVisitorScorePlus6.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksVisitorScorePlus6.BackColor = System.Drawing.Color.Transparent
        Me.ksVisitorScorePlus6.BackColorActive = System.Drawing.Color.Yellow
        Me.ksVisitorScorePlus6.BoxWidth = CType(100, Long)
        Me.ksVisitorScorePlus6.KeyCode = System.Windows.Forms.Keys.None
        Me.ksVisitorScorePlus6.KeyLabel = "Touchdown (+6):"
        Me.ksVisitorScorePlus6.KeyName = "Visitor Touchdown (+6)"
        Me.ksVisitorScorePlus6.LabelWidth = CType(150, Long)
        Me.ksVisitorScorePlus6.Location = New System.Drawing.Point(323, 275)
        Me.ksVisitorScorePlus6.Name = "ksVisitorScorePlus6"
        Me.ksVisitorScorePlus6.Size = New System.Drawing.Size(250, 20)
        Me.ksVisitorScorePlus6.TabIndex = 19
        '
        'ksVisitorScorePlus1
        '
        Me.ksVisitorScorePlus1.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksVisitorScorePlus1.BackColor = System.Drawing.Color.Transparent
        Me.ksVisitorScorePlus1.BackColorActive = System.Drawing.Color.Yellow
        Me.ksVisitorScorePlus1.BoxWidth = CType(100, Long)
        Me.ksVisitorScorePlus1.KeyCode = System.Windows.Forms.Keys.None
        Me.ksVisitorScorePlus1.KeyLabel = "Score +1:"
        Me.ksVisitorScorePlus1.KeyName = "Visitor Score +1"
        Me.ksVisitorScorePlus1.LabelWidth = CType(150, Long)
        Me.ksVisitorScorePlus1.Location = New System.Drawing.Point(323, 197)
        Me.ksVisitorScorePlus1.Name = "ksVisitorScorePlus1"
        Me.ksVisitorScorePlus1.Size = New System.Drawing.Size(250, 20)
        Me.ksVisitorScorePlus1.TabIndex = 16
        '
        'ksHomeScorePlus2
        '
        Me.ksHomeScorePlus2.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksHomeScorePlus2.BackColor = System.Drawing.Color.Transparent
        Me.ksHomeScorePlus2.BackColorActive = System.Drawing.Color.Yellow
        Me.ksHomeScorePlus2.BoxWidth = CType(100, Long)
        Me.ksHomeScorePlus2.KeyCode = System.Windows.Forms.Keys.None
        Me.ksHomeScorePlus2.KeyLabel = "Score +2:"
        Me.ksHomeScorePlus2.KeyName = "Home Score +2"
        Me.ksHomeScorePlus2.LabelWidth = CType(150, Long)
        Me.ksHomeScorePlus2.Location = New System.Drawing.Point(21, 223)
        Me.ksHomeScorePlus2.Name = "ksHomeScorePlus2"
        Me.ksHomeScorePlus2.Size = New System.Drawing.Size(250, 20)
        Me.ksHomeScorePlus2.TabIndex = 11
        '
        'ksHomeScorePlus6
        '
        Me.ksHomeScorePlus6.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksHomeScorePlus6.BackColor = System.Drawing.Color.Transparent
        Me.ksHomeScorePlus6.BackColorActive = System.Drawing.Color.Yellow
        Me.ksHomeScorePlus6.BoxWidth = CType(100, Long)
        Me.ksHomeScorePlus6.KeyCode = System.Windows.Forms.Keys.None
        Me.ksHomeScorePlus6.KeyLabel = "Touchdown (+6):"
        Me.ksHomeScorePlus6.KeyName = "Home Touchdown (+6)"
        Me.ksHomeScorePlus6.LabelWidth = CType(150, Long)
        Me.ksHomeScorePlus6.Location = New System.Drawing.Point(21, 275)
        Me.ksHomeScorePlus6.Name = "ksHomeScorePlus6"
        Me.ksHomeScorePlus6.Size = New System.Drawing.Size(250, 20)
        Me.ksHomeScorePlus6.TabIndex = 13
        '
        'ksNewGame
        '
        Me.ksNewGame.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksNewGame.BackColor = System.Drawing.Color.Transparent
        Me.ksNewGame.BackColorActive = System.Drawing.Color.Yellow
        Me.ksNewGame.BoxWidth = CType(100, Long)
        Me.ksNewGame.KeyCode = System.Windows.Forms.Keys.None
        Me.ksNewGame.KeyLabel = "New game:"
        Me.ksNewGame.KeyName = "New Game"
        Me.ksNewGame.LabelWidth = CType(150, Long)
        Me.ksNewGame.Location = New System.Drawing.Point(323, 353)
        Me.ksNewGame.Name = "ksNewGame"
        Me.ksNewGame.Size = New System.Drawing.Size(250, 20)
        Me.ksNewGame.TabIndex = 24
        '
        'ksPeriodPlus1
        '
        Me.ksPeriodPlus1.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksPeriodPlus1.BackColor = System.Drawing.Color.Transparent
        Me.ksPeriodPlus1.BackColorActive = System.Drawing.Color.Yellow
        Me.ksPeriodPlus1.BoxWidth = CType(100, Long)
        Me.ksPeriodPlus1.KeyCode = System.Windows.Forms.Keys.None
        Me.ksPeriodPlus1.KeyLabel = "Period +1:"
        Me.ksPeriodPlus1.KeyName = "Period +1"
        Me.ksPeriodPlus1.LabelWidth = CType(150, Long)
        Me.ksPeriodPlus1.Location = New System.Drawing.Point(21, 353)
        Me.ksPeriodPlus1.Name = "ksPeriodPlus1"
        Me.ksPeriodPlus1.Size = New System.Drawing.Size(250, 20)
        Me.ksPeriodPlus1.TabIndex = 21
        '
        'ksHomeScorePlus1
        '
        Me.ksHomeScorePlus1.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksHomeScorePlus1.BackColor = System.Drawing.Color.Transparent
        Me.ksHomeScorePlus1.BackColorActive = System.Drawing.Color.Yellow
        Me.ksHomeScorePlus1.BoxWidth = CType(100, Long)
        Me.ksHomeScorePlus1.KeyCode = System.Windows.Forms.Keys.None
        Me.ksHomeScorePlus1.KeyLabel = "Score +1:"
        Me.ksHomeScorePlus1.KeyName = "Home Score +1"
        Me.ksHomeScorePlus1.LabelWidth = CType(150, Long)
        Me.ksHomeScorePlus1.Location = New System.Drawing.Point(21, 197)
        Me.ksHomeScorePlus1.Name = "ksHomeScorePlus1"
        Me.ksHomeScorePlus1.Size = New System.Drawing.Size(250, 20)
        Me.ksHomeScorePlus1.TabIndex = 10
        '
        'btnResetKeys
        '
        Me.btnResetKeys.Location = New System.Drawing.Point(478, 454)
        Me.btnResetKeys.Name = "btnResetKeys"
        Me.btnResetKeys.Size = New System.Drawing.Size(95, 23)
        Me.btnResetKeys.TabIndex = 28
        Me.btnResetKeys.Text = "Reset All Keys"
        Me.btnResetKeys.UseVisualStyleBackColor = True
        '
        'ksBuzzer
        '
        Me.ksBuzzer.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksBuzzer.BackColor = System.Drawing.Color.Transparent
        Me.ksBuzzer.BackColorActive = System.Drawing.Color.Yellow
        Me.ksBuzzer.BoxWidth = CType(100, Long)
        Me.ksBuzzer.KeyCode = System.Windows.Forms.Keys.None
        Me.ksBuzzer.KeyLabel = "Buzzer sound:"
        Me.ksBuzzer.KeyName = "Buzzer Sound"
        Me.ksBuzzer.LabelWidth = CType(150, Long)
        Me.ksBuzzer.Location = New System.Drawing.Point(323, 405)
        Me.ksBuzzer.Name = "ksBuzzer"
        Me.ksBuzzer.Size = New System.Drawing.Size(250, 20)
        Me.ksBuzzer.TabIndex = 26
        '
        'ksGameClockSwitch
        '
        Me.ksGameClockSwitch.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksGameClockSwitch.BackColor = System.Drawing.Color.Transparent
        Me.ksGameClockSwitch.BackColorActive = System.Drawing.Color.Yellow
        Me.ksGameClockSwitch.BoxWidth = CType(100, Long)
        Me.ksGameClockSwitch.KeyCode = System.Windows.Forms.Keys.None
        Me.ksGameClockSwitch.KeyLabel = "Game / clock switch:"
        Me.ksGameClockSwitch.KeyName = "Gane / Clock Switch"
        Me.ksGameClockSwitch.LabelWidth = CType(150, Long)
        Me.ksGameClockSwitch.Location = New System.Drawing.Point(21, 101)
        Me.ksGameClockSwitch.Name = "ksGameClockSwitch"
        Me.ksGameClockSwitch.Size = New System.Drawing.Size(250, 20)
        Me.ksGameClockSwitch.TabIndex = 3
        '
        'ksResetClock
        '
        Me.ksResetClock.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksResetClock.BackColor = System.Drawing.Color.Transparent
        Me.ksResetClock.BackColorActive = System.Drawing.Color.Yellow
        Me.ksResetClock.BoxWidth = CType(100, Long)
        Me.ksResetClock.KeyCode = System.Windows.Forms.Keys.None
        Me.ksResetClock.KeyLabel = "Reset period clock:"
        Me.ksResetClock.KeyName = "Reset Period Clock"
        Me.ksResetClock.LabelWidth = CType(150, Long)
        Me.ksResetClock.Location = New System.Drawing.Point(21, 75)
        Me.ksResetClock.Name = "ksResetClock"
        Me.ksResetClock.Size = New System.Drawing.Size(250, 20)
        Me.ksResetClock.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(210, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(186, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Click on current key to change."
        '
        'ksStartStopClock
        '
        Me.ksStartStopClock.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksStartStopClock.BackColor = System.Drawing.Color.Transparent
        Me.ksStartStopClock.BackColorActive = System.Drawing.Color.Yellow
        Me.ksStartStopClock.BoxWidth = CType(100, Long)
        Me.ksStartStopClock.KeyCode = System.Windows.Forms.Keys.None
        Me.ksStartStopClock.KeyLabel = "Start/stop period clock:"
        Me.ksStartStopClock.KeyName = "Start/Stop Period Clock"
        Me.ksStartStopClock.LabelWidth = CType(150, Long)
        Me.ksStartStopClock.Location = New System.Drawing.Point(21, 49)
        Me.ksStartStopClock.Name = "ksStartStopClock"
        Me.ksStartStopClock.Size = New System.Drawing.Size(250, 20)
        Me.ksStartStopClock.TabIndex = 1
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.csShotClockTime)
        Me.TabPage2.Controls.Add(Me.btnResetColors)
        Me.TabPage2.Controls.Add(Me.csPeriodTime)
        Me.TabPage2.Controls.Add(Me.csPossLights)
        Me.TabPage2.Controls.Add(Me.csText)
        Me.TabPage2.Controls.Add(Me.csScores)
        Me.TabPage2.Controls.Add(Me.csPeriod)
        Me.TabPage2.Controls.Add(Me.csNumberBackground)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.udSelectedThickness)
        Me.TabPage2.Controls.Add(Me.csSelectedElement)
        Me.TabPage2.Controls.Add(Me.csFormBackground)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(606, 492)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Color Settings"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'csShotClockTime
        '
        Me.csShotClockTime.BackColor = System.Drawing.Color.Transparent
        Me.csShotClockTime.ChangeButtonText = "Change"
        Me.csShotClockTime.ColorLabel = "Play Clock:"
        Me.csShotClockTime.Location = New System.Drawing.Point(468, 118)
        Me.csShotClockTime.Name = "csShotClockTime"
        Me.csShotClockTime.SelectedColor = System.Drawing.Color.Empty
        Me.csShotClockTime.Size = New System.Drawing.Size(86, 39)
        Me.csShotClockTime.TabIndex = 7
        '
        'btnResetColors
        '
        Me.btnResetColors.Location = New System.Drawing.Point(478, 299)
        Me.btnResetColors.Name = "btnResetColors"
        Me.btnResetColors.Size = New System.Drawing.Size(95, 23)
        Me.btnResetColors.TabIndex = 10
        Me.btnResetColors.Text = "Reset All Colors"
        Me.btnResetColors.UseVisualStyleBackColor = True
        '
        'csPeriodTime
        '
        Me.csPeriodTime.BackColor = System.Drawing.Color.Transparent
        Me.csPeriodTime.ChangeButtonText = "Change"
        Me.csPeriodTime.ColorLabel = "Period time:"
        Me.csPeriodTime.Location = New System.Drawing.Point(468, 45)
        Me.csPeriodTime.Name = "csPeriodTime"
        Me.csPeriodTime.SelectedColor = System.Drawing.Color.Empty
        Me.csPeriodTime.Size = New System.Drawing.Size(86, 39)
        Me.csPeriodTime.TabIndex = 3
        '
        'csPossLights
        '
        Me.csPossLights.BackColor = System.Drawing.Color.Transparent
        Me.csPossLights.ChangeButtonText = "Change"
        Me.csPossLights.ColorLabel = "Possession lights:"
        Me.csPossLights.Location = New System.Drawing.Point(352, 118)
        Me.csPossLights.Name = "csPossLights"
        Me.csPossLights.SelectedColor = System.Drawing.Color.Empty
        Me.csPossLights.Size = New System.Drawing.Size(108, 39)
        Me.csPossLights.TabIndex = 6
        '
        'csText
        '
        Me.csText.BackColor = System.Drawing.Color.Transparent
        Me.csText.ChangeButtonText = "Change"
        Me.csText.ColorLabel = "Text and borders:"
        Me.csText.Location = New System.Drawing.Point(50, 118)
        Me.csText.Name = "csText"
        Me.csText.SelectedColor = System.Drawing.Color.Empty
        Me.csText.Size = New System.Drawing.Size(107, 39)
        Me.csText.TabIndex = 4
        '
        'csScores
        '
        Me.csScores.BackColor = System.Drawing.Color.Transparent
        Me.csScores.ChangeButtonText = "Change"
        Me.csScores.ColorLabel = "Scores:"
        Me.csScores.Location = New System.Drawing.Point(353, 45)
        Me.csScores.Name = "csScores"
        Me.csScores.SelectedColor = System.Drawing.Color.Empty
        Me.csScores.Size = New System.Drawing.Size(86, 39)
        Me.csScores.TabIndex = 2
        '
        'csPeriod
        '
        Me.csPeriod.BackColor = System.Drawing.Color.Transparent
        Me.csPeriod.ChangeButtonText = "Change"
        Me.csPeriod.ColorLabel = "Period, TOL, Downs, To Go:"
        Me.csPeriod.Location = New System.Drawing.Point(176, 118)
        Me.csPeriod.Name = "csPeriod"
        Me.csPeriod.SelectedColor = System.Drawing.Color.Empty
        Me.csPeriod.Size = New System.Drawing.Size(168, 39)
        Me.csPeriod.TabIndex = 5
        '
        'csNumberBackground
        '
        Me.csNumberBackground.BackColor = System.Drawing.Color.Transparent
        Me.csNumberBackground.ChangeButtonText = "Change"
        Me.csNumberBackground.ColorLabel = "Number background:"
        Me.csNumberBackground.Location = New System.Drawing.Point(176, 45)
        Me.csNumberBackground.Name = "csNumberBackground"
        Me.csNumberBackground.SelectedColor = System.Drawing.Color.Empty
        Me.csNumberBackground.Size = New System.Drawing.Size(125, 39)
        Me.csNumberBackground.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(47, 251)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Thickness:"
        '
        'udSelectedThickness
        '
        Me.udSelectedThickness.Location = New System.Drawing.Point(112, 249)
        Me.udSelectedThickness.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.udSelectedThickness.Name = "udSelectedThickness"
        Me.udSelectedThickness.Size = New System.Drawing.Size(44, 20)
        Me.udSelectedThickness.TabIndex = 9
        '
        'csSelectedElement
        '
        Me.csSelectedElement.BackColor = System.Drawing.Color.Transparent
        Me.csSelectedElement.ChangeButtonText = "Change"
        Me.csSelectedElement.ColorLabel = "Selected element:"
        Me.csSelectedElement.Location = New System.Drawing.Point(50, 199)
        Me.csSelectedElement.Name = "csSelectedElement"
        Me.csSelectedElement.SelectedColor = System.Drawing.Color.Empty
        Me.csSelectedElement.Size = New System.Drawing.Size(109, 39)
        Me.csSelectedElement.TabIndex = 8
        '
        'csFormBackground
        '
        Me.csFormBackground.BackColor = System.Drawing.Color.Transparent
        Me.csFormBackground.ChangeButtonText = "Change"
        Me.csFormBackground.ColorLabel = "Background:"
        Me.csFormBackground.Location = New System.Drawing.Point(50, 45)
        Me.csFormBackground.Name = "csFormBackground"
        Me.csFormBackground.SelectedColor = System.Drawing.Color.Empty
        Me.csFormBackground.Size = New System.Drawing.Size(86, 39)
        Me.csFormBackground.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.psTeamLogoVisitor)
        Me.TabPage3.Controls.Add(Me.psTeamLogoHome)
        Me.TabPage3.Controls.Add(Me.tsTeamNameVisitor)
        Me.TabPage3.Controls.Add(Me.tsTeamNameHome)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(606, 492)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Team Settings"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'psTeamLogoVisitor
        '
        Me.psTeamLogoVisitor.BackColor = System.Drawing.Color.Transparent
        Me.psTeamLogoVisitor.ChangeButtonText = "Change"
        Me.psTeamLogoVisitor.ClearButtonText = "Clear"
        Me.psTeamLogoVisitor.Location = New System.Drawing.Point(317, 86)
        Me.psTeamLogoVisitor.Name = "psTeamLogoVisitor"
        Me.psTeamLogoVisitor.Picture = Nothing
        Me.psTeamLogoVisitor.PictureLabel = "Picture:"
        Me.psTeamLogoVisitor.PictureSize = New System.Drawing.Size(125, 125)
        Me.psTeamLogoVisitor.Size = New System.Drawing.Size(188, 141)
        Me.psTeamLogoVisitor.TabIndex = 3
        '
        'psTeamLogoHome
        '
        Me.psTeamLogoHome.BackColor = System.Drawing.Color.Transparent
        Me.psTeamLogoHome.ChangeButtonText = "Change"
        Me.psTeamLogoHome.ClearButtonText = "Clear"
        Me.psTeamLogoHome.Location = New System.Drawing.Point(44, 86)
        Me.psTeamLogoHome.Name = "psTeamLogoHome"
        Me.psTeamLogoHome.Picture = Nothing
        Me.psTeamLogoHome.PictureLabel = "Picture:"
        Me.psTeamLogoHome.PictureSize = New System.Drawing.Size(125, 125)
        Me.psTeamLogoHome.Size = New System.Drawing.Size(188, 141)
        Me.psTeamLogoHome.TabIndex = 2
        '
        'tsTeamNameVisitor
        '
        Me.tsTeamNameVisitor.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsTeamNameVisitor.BackColor = System.Drawing.Color.Transparent
        Me.tsTeamNameVisitor.BoxWidth = CType(100, Long)
        Me.tsTeamNameVisitor.LabelWidth = CType(110, Long)
        Me.tsTeamNameVisitor.Location = New System.Drawing.Point(317, 60)
        Me.tsTeamNameVisitor.MaxLength = 30
        Me.tsTeamNameVisitor.Name = "tsTeamNameVisitor"
        Me.tsTeamNameVisitor.SelectionLength = 0
        Me.tsTeamNameVisitor.SelectionStart = 0
        Me.tsTeamNameVisitor.Size = New System.Drawing.Size(210, 20)
        Me.tsTeamNameVisitor.TabIndex = 1
        Me.tsTeamNameVisitor.Text = Nothing
        Me.tsTeamNameVisitor.TextLabel = "Visitor team name:"
        '
        'tsTeamNameHome
        '
        Me.tsTeamNameHome.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsTeamNameHome.BackColor = System.Drawing.Color.Transparent
        Me.tsTeamNameHome.BoxWidth = CType(100, Long)
        Me.tsTeamNameHome.LabelWidth = CType(110, Long)
        Me.tsTeamNameHome.Location = New System.Drawing.Point(44, 60)
        Me.tsTeamNameHome.MaxLength = 30
        Me.tsTeamNameHome.Name = "tsTeamNameHome"
        Me.tsTeamNameHome.SelectionLength = 0
        Me.tsTeamNameHome.SelectionStart = 0
        Me.tsTeamNameHome.Size = New System.Drawing.Size(210, 20)
        Me.tsTeamNameHome.TabIndex = 0
        Me.tsTeamNameHome.Text = Nothing
        Me.tsTeamNameHome.TextLabel = "Home team name:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.ssEndOfTimeout)
        Me.TabPage4.Controls.Add(Me.ssShotClockExpiration)
        Me.TabPage4.Controls.Add(Me.ssEndOfPeriod)
        Me.TabPage4.Controls.Add(Me.ssBuzzer)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(606, 492)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Sound Settings"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'ssEndOfTimeout
        '
        Me.ssEndOfTimeout.BackColor = System.Drawing.Color.Transparent
        Me.ssEndOfTimeout.ChangeButtonText = "Change"
        Me.ssEndOfTimeout.ClearButtonText = "Clear"
        Me.ssEndOfTimeout.DefaultButtonText = "Default"
        Me.ssEndOfTimeout.FileNameWidth = CType(100, Long)
        Me.ssEndOfTimeout.Location = New System.Drawing.Point(129, 359)
        Me.ssEndOfTimeout.Name = "ssEndOfTimeout"
        Me.ssEndOfTimeout.Size = New System.Drawing.Size(343, 39)
        Me.ssEndOfTimeout.Sound = Nothing
        Me.ssEndOfTimeout.SoundLabel = "End of Timeout:"
        Me.ssEndOfTimeout.TabIndex = 3
        '
        'ssShotClockExpiration
        '
        Me.ssShotClockExpiration.BackColor = System.Drawing.Color.Transparent
        Me.ssShotClockExpiration.ChangeButtonText = "Change"
        Me.ssShotClockExpiration.ClearButtonText = "Clear"
        Me.ssShotClockExpiration.DefaultButtonText = "Default"
        Me.ssShotClockExpiration.FileNameWidth = CType(100, Long)
        Me.ssShotClockExpiration.Location = New System.Drawing.Point(129, 262)
        Me.ssShotClockExpiration.Name = "ssShotClockExpiration"
        Me.ssShotClockExpiration.Size = New System.Drawing.Size(343, 39)
        Me.ssShotClockExpiration.Sound = Nothing
        Me.ssShotClockExpiration.SoundLabel = "Play clock expiration:"
        Me.ssShotClockExpiration.TabIndex = 2
        '
        'ssEndOfPeriod
        '
        Me.ssEndOfPeriod.BackColor = System.Drawing.Color.Transparent
        Me.ssEndOfPeriod.ChangeButtonText = "Change"
        Me.ssEndOfPeriod.ClearButtonText = "Clear"
        Me.ssEndOfPeriod.DefaultButtonText = "Default"
        Me.ssEndOfPeriod.FileNameWidth = CType(100, Long)
        Me.ssEndOfPeriod.Location = New System.Drawing.Point(129, 165)
        Me.ssEndOfPeriod.Name = "ssEndOfPeriod"
        Me.ssEndOfPeriod.Size = New System.Drawing.Size(343, 39)
        Me.ssEndOfPeriod.Sound = Nothing
        Me.ssEndOfPeriod.SoundLabel = "End of quarter:"
        Me.ssEndOfPeriod.TabIndex = 1
        '
        'ssBuzzer
        '
        Me.ssBuzzer.BackColor = System.Drawing.Color.Transparent
        Me.ssBuzzer.ChangeButtonText = "Change"
        Me.ssBuzzer.ClearButtonText = "Clear"
        Me.ssBuzzer.DefaultButtonText = "Default"
        Me.ssBuzzer.FileNameWidth = CType(100, Long)
        Me.ssBuzzer.Location = New System.Drawing.Point(129, 68)
        Me.ssBuzzer.Name = "ssBuzzer"
        Me.ssBuzzer.Size = New System.Drawing.Size(343, 39)
        Me.ssBuzzer.Sound = Nothing
        Me.ssBuzzer.SoundLabel = "Buzzer:"
        Me.ssBuzzer.TabIndex = 0
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.btnResetAllText)
        Me.TabPage6.Controls.Add(Me.tsBallOn)
        Me.TabPage6.Controls.Add(Me.tsToGo)
        Me.TabPage6.Controls.Add(Me.tsDown)
        Me.TabPage6.Controls.Add(Me.tsTol)
        Me.TabPage6.Controls.Add(Me.tsPlayClock)
        Me.TabPage6.Controls.Add(Me.tsPeriodHalf)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(606, 492)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Text Settings"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'btnResetAllText
        '
        Me.btnResetAllText.Location = New System.Drawing.Point(474, 434)
        Me.btnResetAllText.Name = "btnResetAllText"
        Me.btnResetAllText.Size = New System.Drawing.Size(95, 23)
        Me.btnResetAllText.TabIndex = 6
        Me.btnResetAllText.Text = "Reset All Text"
        Me.btnResetAllText.UseVisualStyleBackColor = True
        '
        'tsBallOn
        '
        Me.tsBallOn.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsBallOn.BackColor = System.Drawing.Color.Transparent
        Me.tsBallOn.BoxWidth = CType(100, Long)
        Me.tsBallOn.LabelWidth = CType(110, Long)
        Me.tsBallOn.Location = New System.Drawing.Point(198, 226)
        Me.tsBallOn.MaxLength = 16
        Me.tsBallOn.Name = "tsBallOn"
        Me.tsBallOn.SelectionLength = 0
        Me.tsBallOn.SelectionStart = 0
        Me.tsBallOn.Size = New System.Drawing.Size(210, 20)
        Me.tsBallOn.TabIndex = 4
        Me.tsBallOn.Text = Nothing
        Me.tsBallOn.TextLabel = "Ball on:"
        '
        'tsToGo
        '
        Me.tsToGo.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsToGo.BackColor = System.Drawing.Color.Transparent
        Me.tsToGo.BoxWidth = CType(100, Long)
        Me.tsToGo.LabelWidth = CType(110, Long)
        Me.tsToGo.Location = New System.Drawing.Point(198, 187)
        Me.tsToGo.MaxLength = 16
        Me.tsToGo.Name = "tsToGo"
        Me.tsToGo.SelectionLength = 0
        Me.tsToGo.SelectionStart = 0
        Me.tsToGo.Size = New System.Drawing.Size(210, 20)
        Me.tsToGo.TabIndex = 3
        Me.tsToGo.Text = Nothing
        Me.tsToGo.TextLabel = "To go:"
        '
        'tsDown
        '
        Me.tsDown.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsDown.BackColor = System.Drawing.Color.Transparent
        Me.tsDown.BoxWidth = CType(100, Long)
        Me.tsDown.LabelWidth = CType(110, Long)
        Me.tsDown.Location = New System.Drawing.Point(198, 148)
        Me.tsDown.MaxLength = 14
        Me.tsDown.Name = "tsDown"
        Me.tsDown.SelectionLength = 0
        Me.tsDown.SelectionStart = 0
        Me.tsDown.Size = New System.Drawing.Size(210, 20)
        Me.tsDown.TabIndex = 2
        Me.tsDown.Text = Nothing
        Me.tsDown.TextLabel = "Down:"
        '
        'tsTol
        '
        Me.tsTol.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsTol.BackColor = System.Drawing.Color.Transparent
        Me.tsTol.BoxWidth = CType(100, Long)
        Me.tsTol.LabelWidth = CType(110, Long)
        Me.tsTol.Location = New System.Drawing.Point(198, 109)
        Me.tsTol.MaxLength = 14
        Me.tsTol.Name = "tsTol"
        Me.tsTol.SelectionLength = 0
        Me.tsTol.SelectionStart = 0
        Me.tsTol.Size = New System.Drawing.Size(210, 20)
        Me.tsTol.TabIndex = 1
        Me.tsTol.Text = Nothing
        Me.tsTol.TextLabel = "T.O.L.:"
        '
        'tsPlayClock
        '
        Me.tsPlayClock.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsPlayClock.BackColor = System.Drawing.Color.Transparent
        Me.tsPlayClock.BoxWidth = CType(100, Long)
        Me.tsPlayClock.LabelWidth = CType(110, Long)
        Me.tsPlayClock.Location = New System.Drawing.Point(198, 70)
        Me.tsPlayClock.MaxLength = 30
        Me.tsPlayClock.Name = "tsPlayClock"
        Me.tsPlayClock.SelectionLength = 0
        Me.tsPlayClock.SelectionStart = 0
        Me.tsPlayClock.Size = New System.Drawing.Size(210, 20)
        Me.tsPlayClock.TabIndex = 0
        Me.tsPlayClock.Text = Nothing
        Me.tsPlayClock.TextLabel = "Play clock:"
        '
        'tsPeriodHalf
        '
        Me.tsPeriodHalf.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsPeriodHalf.BackColor = System.Drawing.Color.Transparent
        Me.tsPeriodHalf.BoxWidth = CType(100, Long)
        Me.tsPeriodHalf.LabelWidth = CType(110, Long)
        Me.tsPeriodHalf.Location = New System.Drawing.Point(198, 265)
        Me.tsPeriodHalf.MaxLength = 14
        Me.tsPeriodHalf.Name = "tsPeriodHalf"
        Me.tsPeriodHalf.SelectionLength = 0
        Me.tsPeriodHalf.SelectionStart = 0
        Me.tsPeriodHalf.Size = New System.Drawing.Size(210, 20)
        Me.tsPeriodHalf.TabIndex = 5
        Me.tsPeriodHalf.Text = Nothing
        Me.tsPeriodHalf.TextLabel = "Quarter:"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.tsTimeOutLength)
        Me.TabPage5.Controls.Add(Me.chkSaveWindowState)
        Me.TabPage5.Controls.Add(Me.tsShotClockLength2)
        Me.TabPage5.Controls.Add(Me.cdsPeriodDirection)
        Me.TabPage5.Controls.Add(Me.chkShowShotClockScreen)
        Me.TabPage5.Controls.Add(Me.Label9)
        Me.TabPage5.Controls.Add(Me.udTOLsPerGame)
        Me.TabPage5.Controls.Add(Me.tsShotClockLength1)
        Me.TabPage5.Controls.Add(Me.psScoreboard)
        Me.TabPage5.Controls.Add(Me.Label4)
        Me.TabPage5.Controls.Add(Me.Label3)
        Me.TabPage5.Controls.Add(Me.tsPeriodLength)
        Me.TabPage5.Controls.Add(Me.chkShowControlScreen)
        Me.TabPage5.Controls.Add(Me.dsDigitType)
        Me.TabPage5.Controls.Add(Me.tsTitle)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(606, 492)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Other Settings"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'tsTimeOutLength
        '
        Me.tsTimeOutLength.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsTimeOutLength.BackColor = System.Drawing.Color.Transparent
        Me.tsTimeOutLength.BoxWidthHours = CType(40, Long)
        Me.tsTimeOutLength.BoxWidthMinutes = CType(40, Long)
        Me.tsTimeOutLength.BoxWidthSeconds = CType(40, Long)
        Me.tsTimeOutLength.LabelWidth = CType(100, Long)
        Me.tsTimeOutLength.Location = New System.Drawing.Point(63, 75)
        Me.tsTimeOutLength.MaxHours = CType(0, Long)
        Me.tsTimeOutLength.MaxMinutes = CType(99, Long)
        Me.tsTimeOutLength.MaxSeconds = CType(59, Long)
        Me.tsTimeOutLength.Name = "tsTimeOutLength"
        Me.tsTimeOutLength.Size = New System.Drawing.Size(190, 20)
        Me.tsTimeOutLength.TabIndex = 5
        Me.tsTimeOutLength.Time = System.TimeSpan.Parse("00:00:00")
        Me.tsTimeOutLength.TimeLabel = "Timeout length:"
        '
        'chkSaveWindowState
        '
        Me.chkSaveWindowState.AutoSize = True
        Me.chkSaveWindowState.Location = New System.Drawing.Point(381, 348)
        Me.chkSaveWindowState.Name = "chkSaveWindowState"
        Me.chkSaveWindowState.Size = New System.Drawing.Size(188, 17)
        Me.chkSaveWindowState.TabIndex = 15
        Me.chkSaveWindowState.Text = "Save size and position of windows"
        Me.chkSaveWindowState.UseVisualStyleBackColor = True
        '
        'tsShotClockLength2
        '
        Me.tsShotClockLength2.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsShotClockLength2.BackColor = System.Drawing.Color.Transparent
        Me.tsShotClockLength2.BoxWidthHours = CType(40, Long)
        Me.tsShotClockLength2.BoxWidthMinutes = CType(40, Long)
        Me.tsShotClockLength2.BoxWidthSeconds = CType(40, Long)
        Me.tsShotClockLength2.LabelWidth = CType(149, Long)
        Me.tsShotClockLength2.Location = New System.Drawing.Point(64, 127)
        Me.tsShotClockLength2.MaxHours = CType(0, Long)
        Me.tsShotClockLength2.MaxMinutes = CType(0, Long)
        Me.tsShotClockLength2.MaxSeconds = CType(99, Long)
        Me.tsShotClockLength2.Name = "tsShotClockLength2"
        Me.tsShotClockLength2.Size = New System.Drawing.Size(189, 20)
        Me.tsShotClockLength2.TabIndex = 7
        Me.tsShotClockLength2.Time = System.TimeSpan.Parse("00:00:00")
        Me.tsShotClockLength2.TimeLabel = "Play clock duration (#2):"
        '
        'cdsPeriodDirection
        '
        Me.cdsPeriodDirection.BackColor = System.Drawing.Color.Transparent
        Me.cdsPeriodDirection.BoxWidth = CType(70, Long)
        Me.cdsPeriodDirection.ClockDirectionLabel = "Clock direction:"
        Me.cdsPeriodDirection.ClockDirectionSetting = MD.Timing.TimeKeeper.CountDirectionEnum.Down
        Me.cdsPeriodDirection.LabelWidth = CType(100, Long)
        Me.cdsPeriodDirection.Location = New System.Drawing.Point(61, 247)
        Me.cdsPeriodDirection.Name = "cdsPeriodDirection"
        Me.cdsPeriodDirection.Size = New System.Drawing.Size(170, 21)
        Me.cdsPeriodDirection.TabIndex = 10
        '
        'chkShowShotClockScreen
        '
        Me.chkShowShotClockScreen.AutoSize = True
        Me.chkShowShotClockScreen.Location = New System.Drawing.Point(454, 448)
        Me.chkShowShotClockScreen.Name = "chkShowShotClockScreen"
        Me.chkShowShotClockScreen.Size = New System.Drawing.Size(139, 17)
        Me.chkShowShotClockScreen.TabIndex = 14
        Me.chkShowShotClockScreen.Text = "Show play clock screen"
        Me.chkShowShotClockScreen.UseVisualStyleBackColor = True
        Me.chkShowShotClockScreen.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(60, 202)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(176, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Number of timeouts per game:"
        '
        'udTOLsPerGame
        '
        Me.udTOLsPerGame.Location = New System.Drawing.Point(241, 200)
        Me.udTOLsPerGame.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.udTOLsPerGame.Name = "udTOLsPerGame"
        Me.udTOLsPerGame.Size = New System.Drawing.Size(52, 20)
        Me.udTOLsPerGame.TabIndex = 9
        Me.udTOLsPerGame.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'tsShotClockLength1
        '
        Me.tsShotClockLength1.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsShotClockLength1.BackColor = System.Drawing.Color.Transparent
        Me.tsShotClockLength1.BoxWidthHours = CType(40, Long)
        Me.tsShotClockLength1.BoxWidthMinutes = CType(40, Long)
        Me.tsShotClockLength1.BoxWidthSeconds = CType(40, Long)
        Me.tsShotClockLength1.LabelWidth = CType(149, Long)
        Me.tsShotClockLength1.Location = New System.Drawing.Point(64, 101)
        Me.tsShotClockLength1.MaxHours = CType(0, Long)
        Me.tsShotClockLength1.MaxMinutes = CType(0, Long)
        Me.tsShotClockLength1.MaxSeconds = CType(99, Long)
        Me.tsShotClockLength1.Name = "tsShotClockLength1"
        Me.tsShotClockLength1.Size = New System.Drawing.Size(189, 20)
        Me.tsShotClockLength1.TabIndex = 6
        Me.tsShotClockLength1.Time = System.TimeSpan.Parse("00:00:00")
        Me.tsShotClockLength1.TimeLabel = "Play clock duration (#1):"
        '
        'psScoreboard
        '
        Me.psScoreboard.BackColor = System.Drawing.Color.Transparent
        Me.psScoreboard.ChangeButtonText = "Change"
        Me.psScoreboard.ClearButtonText = "Clear"
        Me.psScoreboard.Location = New System.Drawing.Point(382, 33)
        Me.psScoreboard.Name = "psScoreboard"
        Me.psScoreboard.Picture = Nothing
        Me.psScoreboard.PictureLabel = "Picture:"
        Me.psScoreboard.PictureSize = New System.Drawing.Size(125, 125)
        Me.psScoreboard.Size = New System.Drawing.Size(188, 141)
        Me.psScoreboard.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(206, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Seconds"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(155, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Minutes"
        '
        'tsPeriodLength
        '
        Me.tsPeriodLength.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsPeriodLength.BackColor = System.Drawing.Color.Transparent
        Me.tsPeriodLength.BoxWidthHours = CType(40, Long)
        Me.tsPeriodLength.BoxWidthMinutes = CType(40, Long)
        Me.tsPeriodLength.BoxWidthSeconds = CType(40, Long)
        Me.tsPeriodLength.LabelWidth = CType(100, Long)
        Me.tsPeriodLength.Location = New System.Drawing.Point(63, 49)
        Me.tsPeriodLength.MaxHours = CType(0, Long)
        Me.tsPeriodLength.MaxMinutes = CType(99, Long)
        Me.tsPeriodLength.MaxSeconds = CType(59, Long)
        Me.tsPeriodLength.Name = "tsPeriodLength"
        Me.tsPeriodLength.Size = New System.Drawing.Size(190, 20)
        Me.tsPeriodLength.TabIndex = 4
        Me.tsPeriodLength.Time = System.TimeSpan.Parse("00:00:00")
        Me.tsPeriodLength.TimeLabel = "Period duration:"
        '
        'chkShowControlScreen
        '
        Me.chkShowControlScreen.AutoSize = True
        Me.chkShowControlScreen.Location = New System.Drawing.Point(382, 325)
        Me.chkShowControlScreen.Name = "chkShowControlScreen"
        Me.chkShowControlScreen.Size = New System.Drawing.Size(123, 17)
        Me.chkShowControlScreen.TabIndex = 13
        Me.chkShowControlScreen.Text = "Show control screen"
        Me.chkShowControlScreen.UseVisualStyleBackColor = True
        Me.chkShowControlScreen.Visible = False
        '
        'dsDigitType
        '
        Me.dsDigitType.BackColor = System.Drawing.Color.Transparent
        Me.dsDigitType.BoxWidth = CType(120, Long)
        Me.dsDigitType.DigitSize = CType(45, Long)
        Me.dsDigitType.DigitTypeLabel = "Digit type:"
        Me.dsDigitType.DigitTypeSetting = MD.LED.LEDTypeEnum.Segments
        Me.dsDigitType.Location = New System.Drawing.Point(382, 218)
        Me.dsDigitType.Name = "dsDigitType"
        Me.dsDigitType.Size = New System.Drawing.Size(158, 55)
        Me.dsDigitType.TabIndex = 12
        '
        'tsTitle
        '
        Me.tsTitle.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsTitle.BackColor = System.Drawing.Color.Transparent
        Me.tsTitle.BoxWidth = CType(170, Long)
        Me.tsTitle.LabelWidth = CType(110, Long)
        Me.tsTitle.Location = New System.Drawing.Point(61, 445)
        Me.tsTitle.MaxLength = 120
        Me.tsTitle.Name = "tsTitle"
        Me.tsTitle.SelectionLength = 0
        Me.tsTitle.SelectionStart = 0
        Me.tsTitle.Size = New System.Drawing.Size(280, 20)
        Me.tsTitle.TabIndex = 0
        Me.tsTitle.Text = Nothing
        Me.tsTitle.TextLabel = "Scoreboard title:"
        Me.tsTitle.Visible = False
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(470, 536)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(551, 536)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'PrintForm1
        '
        Me.PrintForm1.DocumentName = "document"
        Me.PrintForm1.Form = Me
        Me.PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        Me.PrintForm1.PrinterSettings = CType(resources.GetObject("PrintForm1.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
        Me.PrintForm1.PrintFileName = Nothing
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(639, 571)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options - Football Scoreboard Pro"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.udSelectedThickness, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.udTOLsPerGame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents ksStartStopClock As GALRARIX.Options.KeySelect
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ksBuzzer As GALRARIX.Options.KeySelect
    Friend WithEvents ksGameClockSwitch As GALRARIX.Options.KeySelect
    Friend WithEvents ksResetClock As GALRARIX.Options.KeySelect
    Friend WithEvents ksVisitorScorePlus2 As GALRARIX.Options.KeySelect
    Friend WithEvents ksVisitorScorePlus6 As GALRARIX.Options.KeySelect
    Friend WithEvents ksVisitorScorePlus1 As GALRARIX.Options.KeySelect
    Friend WithEvents ksHomeScorePlus2 As GALRARIX.Options.KeySelect
    Friend WithEvents ksHomeScorePlus6 As GALRARIX.Options.KeySelect
    Friend WithEvents ksNewGame As GALRARIX.Options.KeySelect
    Friend WithEvents ksPeriodPlus1 As GALRARIX.Options.KeySelect
    Friend WithEvents ksHomeScorePlus1 As GALRARIX.Options.KeySelect
    Friend WithEvents btnResetKeys As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents csPeriodTime As GALRARIX.Options.ColorSelect
    Friend WithEvents csPossLights As GALRARIX.Options.ColorSelect
    Friend WithEvents csText As GALRARIX.Options.ColorSelect
    Friend WithEvents csScores As GALRARIX.Options.ColorSelect
    Friend WithEvents csPeriod As GALRARIX.Options.ColorSelect
    Friend WithEvents csNumberBackground As GALRARIX.Options.ColorSelect
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents udSelectedThickness As System.Windows.Forms.NumericUpDown
    Friend WithEvents csSelectedElement As GALRARIX.Options.ColorSelect
    Friend WithEvents csFormBackground As GALRARIX.Options.ColorSelect
    Friend WithEvents btnResetColors As System.Windows.Forms.Button
    Friend WithEvents tsTeamNameVisitor As GALRARIX.Options.TextSelect
    Friend WithEvents tsTeamNameHome As GALRARIX.Options.TextSelect
    Friend WithEvents tsTitle As GALRARIX.Options.TextSelect
    Friend WithEvents tsPeriodHalf As GALRARIX.Options.TextSelect
    Friend WithEvents psTeamLogoVisitor As GALRARIX.Options.PictureSelect
    Friend WithEvents psTeamLogoHome As GALRARIX.Options.PictureSelect
    Friend WithEvents ssEndOfPeriod As GALRARIX.Options.SoundSelect
    Friend WithEvents ssBuzzer As GALRARIX.Options.SoundSelect
    Friend WithEvents chkShowControlScreen As System.Windows.Forms.CheckBox
    Friend WithEvents dsDigitType As GALRARIX.Options.DigitTypeSelect
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tsPeriodLength As GALRARIX.Options.TimeSelect
    Friend WithEvents ksNoPoss As GALRARIX.Options.KeySelect
    Friend WithEvents ksResetShotClock1 As GALRARIX.Options.KeySelect
    Friend WithEvents psScoreboard As GALRARIX.Options.PictureSelect
    Friend WithEvents ksVisitorTOLMinus1 As GALRARIX.Options.KeySelect
    Friend WithEvents ksVisitorScorePlus3 As GALRARIX.Options.KeySelect
    Friend WithEvents ksHomeTOLMinus1 As GALRARIX.Options.KeySelect
    Friend WithEvents ksHomeScorePlus3 As GALRARIX.Options.KeySelect
    Friend WithEvents tsShotClockLength1 As GALRARIX.Options.TimeSelect
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents udTOLsPerGame As System.Windows.Forms.NumericUpDown
    Friend WithEvents csShotClockTime As GALRARIX.Options.ColorSelect
    Friend WithEvents chkShowShotClockScreen As System.Windows.Forms.CheckBox
    Friend WithEvents ksStartStopShotClock As GALRARIX.Options.KeySelect
    Friend WithEvents ksClearValue As GALRARIX.Options.KeySelect
    Friend WithEvents ssShotClockExpiration As GALRARIX.Options.SoundSelect
    Friend WithEvents ksDownPlus1 As GALRARIX.Options.KeySelect
    Friend WithEvents ksResetDowns As GALRARIX.Options.KeySelect
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cdsPeriodDirection As GALRARIX.Options.ClockDirectionSelect
    Friend WithEvents ksResetShotClock2 As GALRARIX.Options.KeySelect
    Friend WithEvents tsShotClockLength2 As GALRARIX.Options.TimeSelect
    Friend WithEvents btnPrintForm As System.Windows.Forms.Button
    Friend WithEvents PrintForm1 As Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents chkSaveWindowState As System.Windows.Forms.CheckBox
    Friend WithEvents ssEndOfTimeout As GALRARIX.Options.SoundSelect
    Friend WithEvents tsTimeOutLength As GALRARIX.Options.TimeSelect
    Friend WithEvents ksTimeOut As GALRARIX.Options.KeySelect
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents tsBallOn As GALRARIX.Options.TextSelect
    Friend WithEvents tsToGo As GALRARIX.Options.TextSelect
    Friend WithEvents tsDown As GALRARIX.Options.TextSelect
    Friend WithEvents tsTol As GALRARIX.Options.TextSelect
    Friend WithEvents tsPlayClock As GALRARIX.Options.TextSelect
    Friend WithEvents btnResetAllText As System.Windows.Forms.Button
End Class
End Namespace
