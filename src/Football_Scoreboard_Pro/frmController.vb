' Acts as the operator's control window: it forwards button, label and key input to frmScoreboard
' and decides which display form is shown. On load it checks registration and builds four
' display-screen options, each tied to a program code. It keeps only the options whose code is
' registered, then takes the single match, asks the user to choose among several, or exits when
' none is left. Once a screen is picked, it records the layout for stretching, loads the
' scoreboard, restores the saved window state, sets up auto-sizing labels, and shows the chosen
' form while hiding the rest. The Shown handler then runs the splash, options, registration timer
' and optional help, in that order. m_oAllScreenOptions and m_oScreenToDisplay are shared between
' startup and UpdateDisplayScreenDuringRun, which repeats the selection if the current screen's
' code stops being registered.
Imports MD.Common
Imports GALRARIX.Options
Imports MD.LED
Imports MD.Registration

Namespace Football_Scoreboard_Pro
''' <summary>
''' No game values are computed in this form; almost every handler makes one call on frmScoreboard,
''' referred to by its form name, so the scoreboard must be loaded before these handlers run.
''' </summary>
Public Class frmController
    'Window stretching
    Private m_oStretch As Stretch
    ''' <summary>
    ''' Stays Nothing when Load exits early through registration or screen selection, which is why
    ''' FormClosed checks it before saving.
    ''' </summary>
    Private m_oWindowState As WindowState
    ''' <summary>
    ''' Built with Me at field initialisation, so it exists before Load; SizeChanged brackets
    ''' StretchProps between Cover and Uncover.
    ''' </summary>
    Private m_oCover As New RedrawCover(Me)
    ''' <summary>
    ''' Passed to WindowState as the window name, together with the product title string.
    ''' </summary>
    Private Const cWindowName As String = "Control"

    'Auto-sizing text
    Private tasTitle As TextAutoSize
    ''' <summary>
    ''' Each TextAutoSize groups labels whose fonts are refreshed together on resize; all four are
    ''' assigned one after another in Load, and SizeChanged relies on that by testing only tasTitle.
    ''' </summary>
    Private tasTeamNames As TextAutoSize
    Private tasPlayClock As TextAutoSize
    Private tasBottomRow As TextAutoSize

    'Current screen, and all screen options
    Private m_oScreenToDisplay As CustomScreenChooserOption
    ''' <summary>
    ''' Filled once in Load with all four screens in a fixed order; that order is the order offered
    ''' by the chooser and the order ShowDisplayScreen walks when hiding every form except the
    ''' chosen one.
    ''' </summary>
    Private m_oAllScreenOptions As New List(Of CustomScreenChooserOption)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Operates Start/Stop button
    Private Sub btnStartStopClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmScoreboard.PeriodClockStartStop()
    End Sub

    'Resets Period clock to zero
    Private Sub btnResetClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmScoreboard.PeriodClockReset()
    End Sub

    'Sets Period clock to entered value
    Private Sub btnSetTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmScoreboard.hPeriodTime.Time = tsPeriodTime.Time
    End Sub

    'Sets poss to left
    Private Sub lblPossHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPossHome.Click
        frmScoreboard.PossLeft()
    End Sub

    'Sets poss to right
    Private Sub lblPossVisitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPossVisitor.Click
        frmScoreboard.PossRight()
    End Sub

    ''' <summary>
    ''' Saves the window state only when Load got far enough to create m_oWindowState.
    ''' </summary>
    Private Sub frmController_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Not m_oWindowState Is Nothing Then
            m_oWindowState.Save()
        End If
    End Sub

    ''' <summary>
    ''' CloseScoreboard receives this window's own closing args, so any Cancel it sets applies to
    ''' this close.
    ''' </summary>
    Private Sub frmController_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call frmScoreboard.CloseScoreboard(e)
    End Sub

    ''' <summary>
    ''' F11 is handled here and not forwarded. Every other key goes to the scoreboard's KeyDown
    ''' handler, so its shortcuts still work while the controller has focus. After toggling full
    ''' screen the highlight is cleared, as SizeChanged also does on every resize.
    ''' </summary>
    Private Sub frmController_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                Call m_oWindowState.FlipFullScreen()
                Call MyHighlight.SelectedElement(Nothing, False)
            Case Else
                Call frmScoreboard.frmScoreboard_KeyDown(sender, e)
        End Select
    End Sub

    Private Sub shpOuter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Key releases are forwarded without filtering, F11 included.
    ''' </summary>
    Private Sub frmController_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        frmScoreboard.frmScoreboard_KeyUp(sender, e)
    End Sub

    Private Sub frmController_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The three codes passed here equal the ProgramCode values of screens S, AD-20 and A-144
        ' built below; screen A's code is not among them.
        MyReg.AddLowerProgramCode(1134)
        MyReg.AddLowerProgramCode(1133)
        MyReg.AddLowerProgramCode(1150)

        MyReg.TrialNone()
        MyReg.Icon = Icon

        ' Registration is configured before this check. A Quit result ends the program before any
        ' screen, stretch or window state is set up.
        If MyReg.VerifyRegStartUp() = MD.Registration.RegMain.VerifyRegReturn.Quit Then
            'User doesn't want to continue demo mode - quit:
            Application.Exit()
            ' Application.Exit does not stop this handler, so the Exit Sub is needed to skip the
            ' rest of the setup.
            Exit Sub
        End If

        ' Each option pairs a display name, a description, the form to show and a program code. A
        ' form is usable only when CanUseDisplayScreen finds its code registered.
        m_oAllScreenOptions.AddRange(New CustomScreenChooserOption() _
                                      {New CustomScreenChooserOption("Display Screen A", _
                                                                     "This is the advertising display screen.", _
                                                                     frmScoreboard, _
                                                                     1132), _
                                       New CustomScreenChooserOption("Display Screen S", _
                                                                     "This is the standard display screen.", _
                                                                     frmDisplay2, _
                                                                     1134), _
                                       New CustomScreenChooserOption("Display Screen AD-20", _
                                                                     "This is the advertising 20mm display screen.", _
                                                                     frmDisplay3, _
                                                                     1133), _
                                       New CustomScreenChooserOption("Display Screen A-144", _
                                                                     "This is the advertising 144 screen.", _
                                                                     frmDisplay384x144, _
                                                                     1150)})


        ' Returns Nothing when no option is usable or when the user picks Exit in the chooser.
        m_oScreenToDisplay = GetDisplayScreenToShow()

        If m_oScreenToDisplay Is Nothing Then
            'None available - quit
            Application.Exit()
            Exit Sub
        End If

        ' The stretch baseline is recorded here, before WindowState.Load can resize the window, so
        ' later stretching starts from the form's size at this point.
        m_oStretch = New Stretch(Me) 'Window stretching
        Call m_oStretch.RecordProps()

        ' The scoreboard is loaded before the window state is restored and before any display form
        ' is shown.
        Call frmScoreboard.ScoreboardLoad()

        ' Positions are restored only when SaveWindowState() returns True; otherwise the form
        ' keeps its designer placement.
        m_oWindowState = New WindowState("Digital Scoreboards LLC - Football Scoreboard Pro", cWindowName, Me)

        'Move window sizes into position before showing forms:
        If SaveWindowState() Then
            'Check if we have multiple displays, if so, put on second screen and maximize if the setting is on:
            m_oWindowState.Load()
        End If


        'Setup auto-sizing text:
        tasTitle = New TextAutoSize(False, lblTitle)

        ' The team-name labels share one TextAutoSize, so they are refreshed as one group.
        tasTeamNames = New TextAutoSize(False, lblTeamNameHome, lblTeamNameVisitor)

        tasPlayClock = New TextAutoSize(False, lblPlayClock)

        ' The six bottom-row labels (time-outs, down, to go, ball on, period) form one group.
        tasBottomRow = New TextAutoSize(False, lblTolHome, lblDown, lblToGo, lblBallOn, lblPeriod, lblTolVisitor)

        ' Showing the chosen display is the last step of Load. Later swaps reuse ShowDisplayScreen
        ' through UpdateDisplayScreenDuringRun.
        ShowDisplayScreen(m_oScreenToDisplay)
    End Sub

    ''' <summary>
    ''' Filters every option through CanUseDisplayScreen, keeping the list order. Example: if only
    ''' codes 1132 and 1134 are registered, two options remain and the chooser is shown. If only
    ''' 1150 is registered, A-144 is returned without asking. If none is registered, Nothing is
    ''' returned.
    ''' </summary>
    Private Function GetDisplayScreenToShow() As CustomScreenChooserOption
        Dim UsableScreenOptions As New List(Of CustomScreenChooserOption)

        For Each AddOption In m_oAllScreenOptions
            If CanUseDisplayScreen(AddOption) Then
                UsableScreenOptions.Add(AddOption)
            End If
        Next

        ' With more than one usable screen the user decides, and may also choose none.
        If UsableScreenOptions.Count > 1 Then
            'Show screen chooser
            Return ShowScreenChooser(UsableScreenOptions)
        ElseIf UsableScreenOptions.Count = 1 Then

            'Only one choice
            Return UsableScreenOptions(0)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Builds a chooser for the usable options and returns the one picked. DirectCast of Nothing
    ''' yields Nothing, so choosing the none entry comes back as Nothing rather than raising an
    ''' error.
    ''' </summary>
    Private Function ShowScreenChooser(ByVal UsableScreenOptions As List(Of CustomScreenChooserOption)) As CustomScreenChooserOption
        Dim TVScreenChooser As New ScreenChooser

        With TVScreenChooser
            .Title = "Football Scoreboard Pro - Choose Display Screen"
            .Heading = "Select the display screen you would like to use."
            ' Allowing none gives the user a way to quit at startup, since the caller exits on
            ' Nothing.
            .CanChooseNone = True
            .NoneText = "&Exit"
            .ScreenOptions.AddRange(ConvertScreenOptions(UsableScreenOptions))
        End With

        Return DirectCast(TVScreenChooser.ShowChooser(), CustomScreenChooserOption)
    End Function

    ''' <summary>
    ''' Copies the custom options, in order, into the list type that ScreenOptions.AddRange takes.
    ''' </summary>
    Private Function ConvertScreenOptions(ByVal CustomOptions As List(Of CustomScreenChooserOption)) As ScreenChooserOptionList
        Dim CoreOptions As New ScreenChooserOptionList
        For Each HardwareOption In CustomOptions
            CoreOptions.Add(HardwareOption)
        Next

        Return CoreOptions
    End Function

    ''' <summary>
    ''' Compares options by reference with Is, so the chosen option must be one of the objects in
    ''' m_oAllScreenOptions. Example: choosing S shows frmDisplay2 and hides frmScoreboard,
    ''' frmDisplay3 and frmDisplay384x144.
    ''' </summary>
    Private Sub ShowDisplayScreen(ByVal ChosenScreen As CustomScreenChooserOption)
        For Each ScreenOption In m_oAllScreenOptions
            Call ShowHideSingleDisplayScreen(ScreenOption.Form, ScreenOption Is ChosenScreen)
        Next
    End Sub

    ''' <summary>
    ''' A screen is usable only while its ProgramCode is registered with MyReg.
    ''' </summary>
    Private Function CanUseDisplayScreen(ByVal TheScreen As CustomScreenChooserOption) As Boolean
        Return MyReg.ProgramCodeRegistered(TheScreen.ProgramCode)
    End Function

    ''' <summary>
    ''' Does nothing while the current screen's code stays registered. Otherwise it reruns the
    ''' selection, which may show the chooser mid-run, and exits the program if no screen is left.
    ''' m_oScreenToDisplay must already be set, which Load ensures before it returns normally.
    ''' </summary>
    Friend Sub UpdateDisplayScreenDuringRun()
        'Have to check if we can still use the currently chosen screen:
        If CanUseDisplayScreen(m_oScreenToDisplay) = False Then
            m_oScreenToDisplay = GetDisplayScreenToShow()
            If m_oScreenToDisplay Is Nothing Then
                'Out of screens - quit
                Application.Exit()
                Exit Sub
            Else
                'Show new screen
                Call ShowDisplayScreen(m_oScreenToDisplay)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Calls Show or Hide only when the form's visibility actually differs from the request, so
    ''' repeated calls do nothing to forms already in the right state.
    ''' </summary>
    Private Sub ShowHideSingleDisplayScreen(ByVal TheScreen As Form, ByVal ShowScreen As Boolean)
        'Make sure we have to change it:
        If TheScreen.Visible <> ShowScreen Then
            If ShowScreen Then
                TheScreen.Show()
            Else
                TheScreen.Hide()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs nothing until Load has created m_oStretch. The cover hides redrawing while StretchProps
    ''' moves and resizes the controls.
    ''' </summary>
    Private Sub frmController_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If IsNothing(m_oStretch) = False Then
            m_oCover.Cover()
            m_oStretch.StretchProps()
            m_oCover.Uncover()
            ' The highlight is cleared because the highlighted element may have moved or resized.
            MyHighlight.SelectedElement(Nothing, False)

            'Auto-size text again:
            If IsNothing(tasTitle) = False Then
                tasTitle.RefreshFont()
                tasTeamNames.RefreshFont()
                tasPlayClock.RefreshFont()
                tasBottomRow.RefreshFont()
            End If
        End If
    End Sub

    Private Sub ledtPeriodTime_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Call MyHighlight.SelectedElement(DirectCast(sender, Control), False)
    End Sub

    Private Sub lednScoreHome_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Call MyHighlight.SelectedElement(DirectCast(sender, Control), False)
    End Sub

    Private Sub lednPeriod_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Call MyHighlight.SelectedElement(DirectCast(sender, Control), False)
    End Sub

    Private Sub lednScoreVisitor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Call MyHighlight.SelectedElement(DirectCast(sender, Control), False)
    End Sub

    Private Sub btnScoreHomePlus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScoreHomePlus1.Click
        Call frmScoreboard.ScoreHomePlus1()
    End Sub

    Private Sub btnScoreHomePlus2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScoreHomePlus2.Click
        Call frmScoreboard.ScoreHomePlus2()
    End Sub

    Private Sub btnScoreHomePlus6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScoreHomePlus6.Click
        Call frmScoreboard.ScoreHomePlus6()
    End Sub

    Private Sub btnScoreVisitorPlus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScoreVisitorPlus1.Click
        Call frmScoreboard.ScoreVisitorPlus1()
    End Sub

    Private Sub btnScoreVisitorPlus2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScoreVisitorPlus2.Click
        Call frmScoreboard.ScoreVisitorPlus2()
    End Sub

    Private Sub btnScoreVisitorPlus6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScoreVisitorPlus6.Click
        Call frmScoreboard.ScoreVisitorPlus6()
    End Sub

    Private Sub btnShotClockReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShotClockReset.Click
        Call frmScoreboard.ShotClockReset1()
    End Sub

    Private Sub btnPeriodPlus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPeriodPlus1.Click
        Call frmScoreboard.PeriodPlus1()
    End Sub

    Private Sub btnPeriodMinus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPeriodMinus1.Click
        Call frmScoreboard.PeriodMinus1()
    End Sub

    Private Sub btnShotClockSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShotClockSet.Click
        ' Copies the time entered in tsShotClock straight into the scoreboard's shot clock.
        frmScoreboard.hShotClockTime.Time = tsShotClock.Time
    End Sub

    Private Sub btnTolHMinus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTolHMinus1.Click
        Call frmScoreboard.TolHomeMinus1()
    End Sub

    Private Sub btnTolVMinus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTolVMinus1.Click
        Call frmScoreboard.TolVisitorMinus1()
    End Sub

    Private Sub btnPeriodStartStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPeriodStartStop.Click
        Call frmScoreboard.PeriodClockStartStop()
    End Sub

    Private Sub btnPeriodReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPeriodReset.Click
        Call frmScoreboard.PeriodClockReset()
    End Sub

    Private Sub btnPeriodSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPeriodSet.Click
        ' Copies the time entered in tsPeriodTime straight into the scoreboard's period clock.
        frmScoreboard.hPeriodTime.Time = tsPeriodTime.Time
    End Sub

    ''' <summary>
    ''' Shared Enter handler for the LED value elements: focusing one makes it the highlighted
    ''' element. The sender is cast to Control.
    ''' </summary>
    Private Sub HighlightElement_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lednDowns.Enter, lednBallOn.Enter, lednToGo.Enter, _
                                                                                                    lednTolH.Enter, lednTolV.Enter, lednPeriod.Enter, _
                                                                                                    lednShotClock.Enter, lednScoreHome.Enter, _
                                                                                                    lednScoreVisitor.Enter, ledtPeriodTime.Enter

        Call MyHighlight.SelectedElement(DirectCast(sender, Control), False)
    End Sub

    ''' <summary>
    ''' Buttons, shapes and time-entry boxes clear the highlight when they gain focus, so the
    ''' highlight follows focus only on the LED elements.
    ''' </summary>
    Private Sub HighlightNothing_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shpOuter.Enter, shpInner.Enter, btnScoreHomePlus1.Enter, _
                                                                                                        btnScoreHomePlus2.Enter, btnScoreHomePlus6.Enter, _
                                                                                                        btnScoreVisitorPlus1.Enter, btnScoreVisitorPlus2.Enter, _
                                                                                                        btnScoreVisitorPlus6.Enter, btnShotClockReset.Enter, _
                                                                                                        btnPeriodPlus1.Enter, btnPeriodMinus1.Enter, _
                                                                                                        tsShotClock.Enter, btnShotClockSet.Enter, _
                                                                                                        btnTolHMinus1.Enter, btnTolVMinus1.Enter, _
                                                                                                        btnPeriodStartStop.Enter, btnPeriodReset.Enter, _
                                                                                                        btnPeriodSet.Enter, btnExit.Enter, btnNewGame.Enter, _
                                                                                                        btnShotClockStartStop.Enter, btnGameClock.Enter, _
                                                                                                        tsPeriodTime.Enter, btnScoreHomePlus3.Enter, _
                                                                                                        btnScoreVisitorPlus3.Enter, btnDownPlus1.Enter, _
                                                                                                        btnDownsReset.Enter, btnShotClockReset2.Enter, _
                                                                                                        btnHelp.Enter, btnOptions.Enter, btnTolHPlus1.Enter, _
                                                                                                        btnTolVPlus1.Enter, btnScoreHomeMinus1.Enter, _
                                                                                                        btnScoreVisitorMinus1.Enter, btnBuzzer.Enter

        Call MyHighlight.SelectNothing()
    End Sub

    Private Sub ArrowKeys_PreviewKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown, shpOuter.PreviewKeyDown, shpInner.PreviewKeyDown, btnScoreHomePlus1.PreviewKeyDown, btnScoreHomePlus2.PreviewKeyDown, btnScoreHomePlus6.PreviewKeyDown, btnScoreVisitorPlus1.PreviewKeyDown, btnScoreVisitorPlus2.PreviewKeyDown, btnScoreVisitorPlus6.PreviewKeyDown, btnShotClockReset.PreviewKeyDown, btnPeriodPlus1.PreviewKeyDown, btnPeriodMinus1.PreviewKeyDown, btnShotClockSet.PreviewKeyDown, btnTolHMinus1.PreviewKeyDown, btnTolVMinus1.PreviewKeyDown, btnPeriodStartStop.PreviewKeyDown, btnPeriodReset.PreviewKeyDown, btnPeriodSet.PreviewKeyDown, btnExit.PreviewKeyDown, btnNewGame.PreviewKeyDown, btnShotClockStartStop.PreviewKeyDown, btnGameClock.PreviewKeyDown, btnScoreHomePlus3.PreviewKeyDown, btnScoreVisitorPlus3.PreviewKeyDown, btnDownPlus1.PreviewKeyDown, btnDownsReset.PreviewKeyDown, btnShotClockReset2.PreviewKeyDown, btnHelp.PreviewKeyDown, btnOptions.PreviewKeyDown, btnTolHPlus1.PreviewKeyDown, btnTolVPlus1.PreviewKeyDown, btnScoreHomeMinus1.PreviewKeyDown, btnScoreVisitorMinus1.PreviewKeyDown, btnBuzzer.PreviewKeyDown
        ' Marking the arrow keys as input keys keeps WinForms from using them to move focus
        ' between controls, so they reach KeyDown and are forwarded to the scoreboard.
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            e.IsInputKey = True
        End If
    End Sub

    ''' <summary>
    ''' Clicking this label clears possession, the counterpart of the two possession labels above.
    ''' </summary>
    Private Sub lblCreatedBy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCreatedBy.Click
        Call frmScoreboard.PossNone()
    End Sub

    Private Sub btnNewGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewGame.Click
        Call frmScoreboard.NewGameWithPrompt()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Builds UserClosing args with Cancel set to False, so the Exit button goes through the
        ' same CloseScoreboard path as closing the window.
        Call frmScoreboard.CloseScoreboard(New System.Windows.Forms.FormClosingEventArgs(CloseReason.UserClosing, False))
    End Sub

    Private Sub btnShotClockStartStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShotClockStartStop.Click
        Call frmScoreboard.ShotClockStartStop()
    End Sub

    Private Sub btnGameClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGameClock.Click
        Call frmScoreboard.GameClockSwitch()
    End Sub

    Private Sub btnScoreHomePlus3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScoreHomePlus3.Click
        Call frmScoreboard.ScoreHomePlus3()
    End Sub

    Private Sub btnScoreVisitorPlus3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScoreVisitorPlus3.Click
        Call frmScoreboard.ScoreVisitorPlus3()
    End Sub

    Private Sub btnDownPlus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownPlus1.Click
        Call frmScoreboard.DownsPlus1()
    End Sub

    Private Sub btnDownsReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownsReset.Click
        Call frmScoreboard.DownsReset()
    End Sub

    Private Sub btnShotClockReset2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShotClockReset2.Click
        Call frmScoreboard.ShotClockReset2()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Call frmScoreboard.ShowHelp()
    End Sub

    Private Sub btnOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOptions.Click
        Call frmScoreboard.ShowOptions()
    End Sub

    ''' <summary>
    ''' The shapes in ShapeContainer1 are scaled explicitly, and then the base class scales the
    ''' ordinary controls.
    ''' </summary>
    Protected Overrides Sub ScaleControl(ByVal factor As System.Drawing.SizeF, ByVal specified As System.Windows.Forms.BoundsSpecified)
        Call CommonFunctions.ScaleShapes(ShapeContainer1, factor, specified)
        MyBase.ScaleControl(factor, specified)
    End Sub

    Private Sub btnTolHPlus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTolHPlus1.Click
        Call frmScoreboard.TolHomePlus1()
    End Sub

    Private Sub btnTolVPlus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTolVPlus1.Click
        Call frmScoreboard.TolVisitorPlus1()
    End Sub

    Private Sub btnScoreHomeMinus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScoreHomeMinus1.Click
        Call frmScoreboard.ScoreHomeMinus1()
    End Sub

    Private Sub btnScoreVisitorMinus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScoreVisitorMinus1.Click
        Call frmScoreboard.ScoreVisitorMinus1()
    End Sub

    ''' <summary>
    ''' The buzzer sounds from mouse press until MouseUp calls BuzzerStop.
    ''' </summary>
    Private Sub btnBuzzer_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnBuzzer.MouseDown
        Call frmScoreboard.BuzzerStart()
    End Sub

    Private Sub btnBuzzer_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnBuzzer.MouseUp
        Call frmScoreboard.BuzzerStop()
    End Sub

    Private Sub btnTimeOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimeOut.Click
        frmScoreboard.TimeOutPressed()
    End Sub

    ''' <summary>
    ''' Runs after Load. The splash comes first, then the options are applied, the registration
    ''' timer is enabled, help is shown if set, and finally the forms are registered for unlicensed
    ''' notices.
    ''' </summary>
    Private Sub frmController_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Me.IsDisposed Then Exit Sub ' Mono raises Shown even when Load's Application.Exit closed the window.
        frmController.ActiveForm.Focus()

        ' The splash is modal, so the steps below wait until it closes.
        Call frmSplash.ShowDialog(Me) 'Show our splash screen before we load too much

        frmScoreboard.ApplyOptions()

        ' The registration timer starts only after the splash has closed and the options have been
        ' applied.
        frmScoreboard.tmrReg.Enabled = True

        ' The option text is converted with CBool, so a value that is not a Boolean string raises
        ' InvalidCastException.
        If CBool(SBOptions.Text("ShowHelpAfterSplash")) Then
            frmScoreboard.ShowHelp()
        End If

        ' Five forms are listed as notice containers: this one, frmScoreboard, frmDisplay2,
        ' frmDisplay3 and frmShotClock.
        MyReg.UnlicensedNoticeContainers.Add(Me)
        MyReg.UnlicensedNoticeContainers.Add(frmScoreboard)
        MyReg.UnlicensedNoticeContainers.Add(frmDisplay2)
        MyReg.UnlicensedNoticeContainers.Add(frmDisplay3)
        MyReg.UnlicensedNoticeContainers.Add(frmShotClock)
    End Sub

    Private Sub frmController_ParentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ParentChanged

    End Sub
End Class
End Namespace
