' Runs a football scoreboard. This form owns the game state: number handlers for scores, timeouts
' left, downs, to-go, ball-on and period, plus period, play (shot) clock and timeout clocks. Each
' handler is bound to matching LED controls on this form, frmController, frmShotClock, frmDisplay2
' and frmDisplay3, so one value change shows on every screen. Key presses, label clicks and
' controller calls go through the Friend methods. These check ShowMode before starting, stopping
' or resetting clocks, then call UpdateControlScreenInterface so the controller's buttons match.
' ScoreboardLoad must run first; it registers option defaults, binds the LEDs, applies options and
' starts a new game.
#Region " Imports "

Imports MD.Common.CommonFunctions
Imports MD.Common

#End Region

Namespace Football_Scoreboard_Pro
Public Class frmScoreboard

#Region " Private Variables "

    ' help
    Friend Help As New MD.Common.HelpFile(frmSplash.Icon, _
                                          "Football Scoreboard Pro", _
                                          Application.StartupPath & "\Football Scoreboard Pro.rtf")

    ' stretch object used to resize and reposition controls to fit
    ' form as it's resized
    Private m_oStretch As MD.Common.Stretch

    ' used to redraw scoreboard without flickering
    Private m_oCover As New MD.Common.RedrawCover(Me)

    ' form name in registry - used to store form location and size
    Private Const cWindowName As String = "Scoreboard"

    ' NumberHandlers that handle score, period, downs
    Friend WithEvents hScoreH As New GALRARIX.Handlers.NumberHandler(0L, 199L)
    ''' <summary>
    ''' The visitor score uses the same 0 to 199 bounds as the home score, so both scores have the
    ''' same range.
    ''' </summary>
    Friend WithEvents hScoreV As New GALRARIX.Handlers.NumberHandler(0L, 199L)
    ''' <summary>
    ''' Timeouts left (home and visitor), downs, to-go and ball-on all start at 0; timeouts and
    ''' downs are bounded at 9, to-go and ball-on at 99. NewGame sets downs to 1 and timeouts to the
    ''' TOLsPerGame option.
    ''' </summary>
    Friend WithEvents hTolH As New GALRARIX.Handlers.NumberHandler( _
                      0L, 9L, True)

    Friend WithEvents hTolV As New GALRARIX.Handlers.NumberHandler( _
                      0L, 9L, True)

    Friend WithEvents hDowns As New GALRARIX.Handlers.NumberHandler( _
                      0L, 9L, True)

    Friend WithEvents hToGo As New GALRARIX.Handlers.NumberHandler( _
                      0L, 99L, True)

    Friend WithEvents hBallOn As New GALRARIX.Handlers.NumberHandler( _
                      0L, 99L, True)


    ''' <summary>
    ''' The period starts at 1, not 0, so PeriodMinus1 cannot take it below the first period if the
    ''' handler keeps values inside its bounds.
    ''' </summary>
    Friend WithEvents hPeriod As New GALRARIX.Handlers.NumberHandler( _
                      1L, 9L)

    ''' <summary>
    ''' The period clock accepts up to 99:59. It drives the same LED time controls as hTimeOutTime,
    ''' so the Enabled flags and tmrClocks_Tick decide which of the two is shown.
    ''' </summary>
    Friend WithEvents hPeriodTime As New GALRARIX.Handlers.TimeHandler( _
                      New TimeSpan(0, 99, 59), _
                      decimalsunderminute:=2)

    ''' <summary>
    ''' The play clock is held in whole seconds up to 99. Its length comes from the ShotClockLength
    ''' or ShotClockLength2 option when it is reset.
    ''' </summary>
    Friend WithEvents hShotClockTime As New GALRARIX.Handlers.SecondsHandler( _
                      New TimeSpan(0, 0, 99), _
                      True, True)

    ''' <summary>
    ''' The timeout countdown is loaded from the TimeOutLength option in TimeOutPressed.
    ''' ScoreboardLoad turns off user entry, so only code sets it.
    ''' </summary>
    Friend WithEvents hTimeOutTime As New GALRARIX.Handlers.TimeHandler( _
                      New TimeSpan(0, 99, 59), _
                      decimalsunderminute:=2)


    ' sounds
    Private psEndOfPeriodBuzzer As New PlaySound()
    ''' <summary>
    ''' Each sound's file path is set from the options in ApplyOptions. Until that runs, the players
    ''' have no location.
    ''' </summary>
    Private psShotClockExpirationHorn As New PlaySound()
    Private psBuzzer As New PlaySound()
    Private psEndOfTimeOutHorn As New PlaySound()

    ''' <summary>
    ''' These three are created in the Load handler and re-fitted on every resize. SizeChanged
    ''' checks for Nothing before using them because resize events can arrive before Load.
    ''' </summary>
    Private tasTeamNames As MD.Common.TextAutoSize
    Private tasPlayClock As MD.Common.TextAutoSize
    Private tasBottomRow As MD.Common.TextAutoSize

#End Region

#Region " Public "

    ' showing scoreboard?
    Private ShowMode As ShowModeEnum = ShowModeEnum.Period

    ''' <summary>
    ''' Period shows the running game clock, CurrentTime puts the wall clock on the same LEDs, and
    ''' Timeout shows the timeout countdown. Only Period allows the period clock to be started,
    ''' stopped or reset.
    ''' </summary>
    Private Enum ShowModeEnum
        Period
        CurrentTime
        Timeout
    End Enum

    ''' <summary>
    ''' Possession arrow state. It is changed only through PossLeft, PossRight and PossNone, each of
    ''' which repaints the lights through UpdatePossession.
    ''' </summary>
    Friend PossIndicator As PossEnum
    Friend Enum PossEnum
        None
        Home
        Visitor
    End Enum

#End Region
    Private Sub frmScoreboard_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub
    ''' <summary>
    ''' Every close attempt goes through CloseScoreboard, which may cancel it.
    ''' </summary>
    Private Sub frmScoreboard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CloseScoreboard(e)
    End Sub

    ''' <summary>
    ''' Enables the controller's clock buttons from the current mode and clock state. Call it after
    ''' any change to ShowMode, the period clock's Running flag or the play clock's time, or the
    ''' buttons go stale. Set and the period time box follow the same rule as start/stop, so the
    ''' period time can only be edited in Period mode.
    ''' </summary>
    Private Sub UpdateControlScreenInterface()

        frmController.btnPeriodStartStop.Enabled = _
            CanStartStopPeriodClock()

        frmController.btnPeriodReset.Enabled = _
            CanResetPeriodClock()

        frmController.btnPeriodSet.Enabled = _
            CanStartStopPeriodClock()

        frmController.tsPeriodTime.Enabled = _
            CanStartStopPeriodClock()

        frmController.btnGameClock.Enabled = _
            CanSwitchGameClock()

        frmController.btnShotClockStartStop.Enabled = _
            CanStartStopShotClock()

    End Sub

    ''' <summary>
    ''' A possession light is "off" by painting it in the number background colour, so it blends
    ''' into the board. For example, Home lights lblPossHome in PossLights and dims the visitor
    ''' light. The colours are then copied to the controller and both extra displays, and the
    ''' 384x144 display repaints itself.
    ''' </summary>
    Private Sub UpdatePossession()

        Select Case PossIndicator
            Case PossEnum.None
                lblPossHome.ForeColor = SBOptions.Color("NumberBackground")
                lblPossVisitor.ForeColor = lblPossHome.ForeColor
            Case PossEnum.Home
                lblPossHome.ForeColor = SBOptions.Color("PossLights")
                lblPossVisitor.ForeColor = SBOptions.Color("NumberBackground")
            Case PossEnum.Visitor
                lblPossHome.ForeColor = SBOptions.Color("NumberBackground")
                lblPossVisitor.ForeColor = SBOptions.Color("PossLights")
        End Select

        frmController.lblPossHome.ForeColor = lblPossHome.ForeColor
        frmController.lblPossVisitor.ForeColor = lblPossVisitor.ForeColor

        frmDisplay2.lblPossHome.ForeColor = lblPossHome.ForeColor
        frmDisplay2.lblPossVisitor.ForeColor = lblPossVisitor.ForeColor

        frmDisplay3.lblPossHome.ForeColor = lblPossHome.ForeColor
        frmDisplay3.lblPossVisitor.ForeColor = lblPossVisitor.ForeColor

        frmDisplay384x144.UpdatePossession()

    End Sub

    ''' <summary>
    ''' Application.Exit closes the forms with reason ApplicationExitCall, which skips the prompt
    ''' when this handler runs again. DefaultButton2 makes No the default answer, so pressing Enter
    ''' does not end the program.
    ''' </summary>
    Friend Sub CloseScoreboard(ByRef e As System.Windows.Forms.FormClosingEventArgs)

        ' if close in progress because application is exiting don't prompt

        If Not (e.CloseReason = CloseReason.ApplicationExitCall) Then
            Select Case MsgBox("Would you like to close the scoreboard?", _
                                   MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2)

                Case MsgBoxResult.Yes
                    Application.Exit()

                Case Else
                    e.Cancel = True

            End Select
        End If
    End Sub

#Region " Clocks "

    ''' <summary>
    ''' Toggles the period clock. PeriodClockSetRunning may still refuse to start it when it is at
    ''' its limit.
    ''' </summary>
    Friend Sub PeriodClockStartStop()

        If CanStartStopPeriodClock() Then
            PeriodClockSetRunning(Not hPeriodTime.Running)
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when the Running flag was actually set. Starting is refused outside Period
    ''' mode. It is also refused when a countdown is already at 0:00, or when a count-up clock
    ''' already equals CountUpToTime (the period length, set in ApplyOptions). Stopping is refused
    ''' only outside Period mode.
    ''' </summary>
    Friend Function PeriodClockSetRunning( _
      ByVal NewRunning As Boolean) _
      As Boolean

        If CanStartStopPeriodClock() = False Then
            Return False
        End If

        If NewRunning Then
            If SBOptions.ClockDirection("PeriodDirection") = _
    MD.Timing.TimeKeeper.CountDirectionEnum.Down Then
                If hPeriodTime.Time = TimeSpan.Zero Then
                    ' the period clock is already at 0 -- exit and don't change.
                    Return False
                End If
            Else
                If hPeriodTime.Time = hPeriodTime.CountUpToTime Then
                    ' the period clock has already counted past it's end of period time -- exit and don't change
                    Return False
                End If
            End If
        End If

        hPeriodTime.Running = NewRunning
        Return True

    End Function

    ''' <summary>
    ''' The period clock may be controlled only while it is what the display shows. In CurrentTime
    ''' or Timeout mode the LEDs belong to something else.
    ''' </summary>
    Private Function CanStartStopPeriodClock() As Boolean

        Return (ShowMode = ShowModeEnum.Period)

    End Function

    ''' <summary>
    ''' A countdown resets to PeriodLength (20:00 by default). A count-up clock resets to zero, so
    ''' the clock always starts from the end opposite its stopping point.
    ''' </summary>
    Friend Sub PeriodClockReset()

        If CanResetPeriodClock() Then
            If SBOptions.ClockDirection("PeriodDirection") = _
                    MD.Timing.TimeKeeper.CountDirectionEnum.Down And ShowMode = ShowModeEnum.Period Then

                hPeriodTime.Time = SBOptions.Time("PeriodLength")
            Else
                hPeriodTime.Time = TimeSpan.Zero
            End If
        End If

    End Sub

    Private Function CanResetPeriodClock() As Boolean

        Return (ShowMode = ShowModeEnum.Period)

    End Function

    ''' <summary>
    ''' Toggles the play clock. Because of CanStartStopShotClock, nothing happens once the clock
    ''' reads zero.
    ''' </summary>
    Friend Sub ShotClockStartStop()

        If CanStartStopShotClock() Then
            ShotClockSetRunning(Not hShotClockTime.Running)
        End If

    End Sub

    ''' <summary>
    ''' Returns False when the clock was left unchanged, either because it is at zero or because
    ''' starting from zero was asked for. Only a reset to a positive length lets it run again.
    ''' </summary>
    Friend Function ShotClockSetRunning(ByVal NewRunning As Boolean) As Boolean

        If CanStartStopShotClock() = False Then
            Return False
        End If

        If NewRunning = True AndAlso _
                  hShotClockTime.Time = TimeSpan.Zero Then

            ' shot clock is already at 0 -- exit and don't change.
            Return False
        End If

        hShotClockTime.Running = NewRunning
        Return True

    End Function

    ''' <summary>
    ''' Depends only on the play clock's time, not on ShowMode, so the play clock can be run during
    ''' a timeout or while the wall clock is shown.
    ''' </summary>
    Private Function CanStartStopShotClock() As Boolean

        Return hShotClockTime.Time > TimeSpan.Zero

    End Function

    ''' <summary>
    ''' Loads the first play-clock length (40 seconds by default). ShotClockReset2 loads the second
    ''' (25 seconds by default). Neither starts or stops the clock.
    ''' </summary>
    Friend Sub ShotClockReset1()

        If CanResetShotClock() Then
            Me.hShotClockTime.Time = SBOptions.Time("ShotClockLength")
        End If
    End Sub

    Friend Sub ShotClockReset2()

        If CanResetShotClock() Then
            Me.hShotClockTime.Time = SBOptions.Time("ShotClockLength2")
        End If

    End Sub

    Private Function CanResetShotClock() As Boolean

        Return True

    End Function

    ''' <summary>
    ''' Swaps between the period clock and the wall clock on the time display. Timeout mode is never
    ''' entered or left here, and the swap is blocked while the period clock runs. hPeriodTime is
    ''' disabled while the wall clock shows, so its value waits unchanged until the swap back.
    ''' </summary>
    Friend Sub GameClockSwitch()

        If CanSwitchGameClock() = False Then
            Exit Sub
        End If

        If ShowMode = ShowModeEnum.Period Then
            ShowMode = ShowModeEnum.CurrentTime
        ElseIf ShowMode = ShowModeEnum.CurrentTime Then
            ShowMode = ShowModeEnum.Period
        End If

        ' can only change the clock when the clock is being shown.

        hPeriodTime.Enabled = (ShowMode = ShowModeEnum.Period)

        UpdateControlScreenInterface()

    End Sub

    ''' <summary>
    ''' Both conditions are needed: switching a running clock away would hide a live game clock, and
    ''' Timeout is left only through TimeOutPressed.
    ''' </summary>
    Private Function CanSwitchGameClock() As Boolean

        Return (hPeriodTime.Running = False) And (ShowMode <> ShowModeEnum.Timeout)

    End Function

    ''' <summary>
    ''' Toggles timeout mode on and off. On entry, the clocks are stopped, the prior mode is saved
    ''' in lastShowMode and the timeout countdown starts on the shared time LEDs. On exit, the saved
    ''' mode is restored and the period clock is re-enabled only if that mode is Period.
    ''' </summary>
    Friend Sub TimeOutPressed()

        ' is this a start a time out to game mode switch or change to number sequence switch

        If ShowMode <> ShowModeEnum.Timeout Then

            ' currently in the game -– switching to timeout mode switch
            ' first stop running or disable shot, game, and tol displays.  
            ' Once time is up, game will be restored to current state

            ' disable the clocks
            PeriodClockSetRunning(False)
            ' The period clock is stopped before ShowMode becomes Timeout, because
            ' PeriodClockSetRunning refuses all changes outside Period mode. Reversing this order
            ' would leave the game clock running under the timeout display.
            ShotClockSetRunning(False)
            hPeriodTime.Enabled = False


            ' set time out clock to correct time and enable
            hTimeOutTime.Time = SBOptions.Time("TimeOutLength")
            ' The timeout handler must be enabled here because it shares LEDs with the period
            ' clock, which was just disabled.
            hTimeOutTime.Enabled = True

            ' start clock running
            hTimeOutTime.Running = True

            ' remember last showmode
            lastShowMode = ShowMode

            ' set timeout showmode
            ShowMode = ShowModeEnum.Timeout


        Else
            ' currently in timeout mode -– switching to number sequence switch
            ' turn off timeout clock
            hTimeOutTime.Enabled = False

            ' lastShowMode is only ever Period or CurrentTime, so leaving a timeout never lands
            ' back in Timeout.
            hTimeOutTime.Running = False

            ' restore to proper show mode
            ShowMode = lastShowMode
            hPeriodTime.Enabled = (ShowMode = ShowModeEnum.Period)

        End If

        ' Show the TIMEOUT label on every screen only while in Timeout mode. The controller
        ' buttons are then refreshed because the mode changed.
        lblTimeout.Visible = (ShowMode = ShowModeEnum.Timeout)

        frmController.lblTimeout.Visible = (ShowMode = ShowModeEnum.Timeout)
        frmDisplay2.lblTimeout.Visible = (ShowMode = ShowModeEnum.Timeout)
        frmDisplay3.lblTimeout.Visible = (ShowMode = ShowModeEnum.Timeout)
        frmDisplay384x144.lblTimeout.Visible = (ShowMode = ShowModeEnum.Timeout)


        UpdateControlScreenInterface()

    End Sub
    ''' <summary>
    ''' Toggles home possession. For example, None or Visitor becomes Home, and pressing it again
    ''' when already Home clears possession. PossRight does the same for the visitor.
    ''' </summary>
    Friend Sub PossLeft()
        If PossIndicator <> PossEnum.Home Then
            PossIndicator = PossEnum.Home
        Else
            PossIndicator = PossEnum.None
        End If
        UpdatePossession()
    End Sub
    Friend Sub PossRight()
        If PossIndicator <> PossEnum.Visitor Then
            PossIndicator = PossEnum.Visitor
        Else
            PossIndicator = PossEnum.None
        End If
        UpdatePossession()
    End Sub
#End Region

#Region " Downs Other "

    ''' <summary>
    ''' Val turns the handler's value into a number before adding. Whether a result above the
    ''' handler's maximum of 9 is rejected or clamped is up to the handler.
    ''' </summary>
    Friend Sub DownsPlus1()

        hDowns.Value = Val(hDowns.Value) + 1

    End Sub

    ''' <summary>
    ''' Resets to first down, the same value NewGame uses.
    ''' </summary>
    Friend Sub DownsReset()

        hDowns.Value = 1

    End Sub

    Friend Sub PossNone()

        PossIndicator = PossEnum.None
        UpdatePossession()


    End Sub

#End Region

#Region " Scores Period TOL "

    ''' <summary>
    ''' The score buttons each add a fixed number of points to one team through the same
    ''' read-add-write pattern. The handler's 0 to 199 bounds apply to the result.
    ''' </summary>
    Friend Sub ScoreHomePlus1()

        hScoreH.Value = Val(hScoreH.Value) + 1

    End Sub

    Friend Sub ScoreHomePlus2()

        hScoreH.Value = Val(hScoreH.Value) + 2

    End Sub

    Friend Sub ScoreHomePlus3()

        hScoreH.Value = Val(hScoreH.Value) + 3

    End Sub

    Friend Sub ScoreHomePlus6()

        hScoreH.Value = Val(hScoreH.Value) + 6

    End Sub

    ''' <summary>
    ''' Takes back one point, for correcting a mistaken entry. The handler's lower bound of 0
    ''' applies.
    ''' </summary>
    Friend Sub ScoreHomeMinus1()

        hScoreH.Value = Val(hScoreH.Value) - 1

    End Sub

    Friend Sub ScoreVisitorPlus1()

        hScoreV.Value = Val(hScoreV.Value) + 1

    End Sub

    Friend Sub ScoreVisitorPlus2()

        hScoreV.Value = Val(hScoreV.Value) + 2

    End Sub

    Friend Sub ScoreVisitorPlus3()

        hScoreV.Value = Val(hScoreV.Value) + 3

    End Sub

    Friend Sub ScoreVisitorPlus6()

        hScoreV.Value = Val(hScoreV.Value) + 6

    End Sub

    Friend Sub ScoreVisitorMinus1()

        hScoreV.Value = Val(hScoreV.Value) - 1

    End Sub

    ''' <summary>
    ''' Moves between periods within the handler's range of 1 to 9. The period clock is not reset
    ''' here.
    ''' </summary>
    Friend Sub PeriodPlus1()

        hPeriod.Value = Val(hPeriod.Value) + 1

    End Sub

    Friend Sub PeriodMinus1()

        hPeriod.Value = Val(hPeriod.Value) - 1

    End Sub

    ''' <summary>
    ''' Adjusts home timeouts left. Only the minus-1 actions for each team have default keys in
    ''' ScoreboardLoad.
    ''' </summary>
    Friend Sub TolHomePlus1()

        hTolH.Value = Val(hTolH.Value) + 1

    End Sub

    Friend Sub TolHomeMinus1()

        hTolH.Value = Val(hTolH.Value) - 1

    End Sub

    Friend Sub TolVisitorPlus1()

        hTolV.Value = Val(hTolV.Value) + 1

    End Sub

    Friend Sub TolVisitorMinus1()

        hTolV.Value = Val(hTolV.Value) - 1

    End Sub

#End Region

#Region " Keyboard "

    ''' <summary>
    ''' Mode to return to when a timeout ends. TimeOutPressed sets it on entry and reads it on exit.
    ''' </summary>
    Private lastShowMode As ShowModeEnum
    ''' <summary>
    ''' Maps a key press to an action. F1 and F2 are fixed, and the rest come from the key options
    ''' set in ScoreboardLoad. Select Case takes the first matching case, so if two options share a
    ''' key only the earlier action runs. Left and Right are fixed possession keys; DisallowedKeys
    ''' keeps them out of the options.
    ''' </summary>
    Friend Sub frmScoreboard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.F1

                ShowHelp()

            Case Keys.F2

                ShowOptions()

            ' F11 is matched here and does nothing, so it cannot fall through to any option key.
            Case Keys.F11

            Case SBOptions("Buzzer")
                BuzzerStart()

            Case SBOptions("NewGame")
                NewGameWithPrompt()   ' prompt will take longer than full buzz or horn so insert first

            Case SBOptions("GameClockSwitch")
                GameClockSwitch()

            Case SBOptions("StartStopClock")
                PeriodClockStartStop()

            Case SBOptions("ResetClock")
                PeriodClockReset()

            Case SBOptions("ResetShotClock")
                ShotClockReset1()

            Case SBOptions("ResetShotClock2")
                ShotClockReset2()

            Case SBOptions("StartStopShotClock")
                ShotClockStartStop()

            Case Keys.Left
                PossLeft()

            Case Keys.Right
                PossRight()

            Case SBOptions("NoPoss")
                PossNone()

            Case SBOptions("PeriodPlus1")
                PeriodPlus1()

            Case SBOptions("HomeScorePlus1")
                ScoreHomePlus1()

            Case SBOptions("HomeScorePlus2")
                ScoreHomePlus2()

            Case SBOptions("HomeScorePlus3")
                ScoreHomePlus3()

            Case SBOptions("HomeScorePlus6")
                ScoreHomePlus6()

            Case SBOptions("VisitorScorePlus1")
                ScoreVisitorPlus1()

            Case SBOptions("VisitorScorePlus2")
                ScoreVisitorPlus2()

            Case SBOptions("VisitorScorePlus3")
                ScoreVisitorPlus3()

            Case SBOptions("VisitorScorePlus6")
                ScoreVisitorPlus6()

            Case SBOptions("HomeTOLMinus1")
                TolHomeMinus1()

            Case SBOptions("VisitorTOLMinus1")
                TolVisitorMinus1()

            Case SBOptions("DownPlus1")
                DownsPlus1()

            Case SBOptions("ResetDown")
                DownsReset()

            Case SBOptions("TimeOut")
                TimeOutPressed()

        End Select

        ' Ctrl+Alt+Shift+R is checked after the Select, so the R key's own action (ResetClock by
        ' default) also runs.
        If e.Control AndAlso e.Alt AndAlso e.Shift AndAlso e.KeyCode = Keys.R Then
            ShowRegDuringRun()
        End If

    End Sub

    ''' <summary>
    ''' Help is shown over the controller window rather than this form.
    ''' </summary>
    Friend Sub ShowHelp()

        Help.Show(frmController)

    End Sub

    ''' <summary>
    ''' If the options window is already open it is brought forward instead of opened again.
    ''' Settings are re-applied only when the dialog closes with OK.
    ''' </summary>
    Friend Sub ShowOptions()

        If frmOptions.Visible Then
            frmOptions.Activate()
        Else
            If frmOptions.ShowDialog(frmController) = Windows.Forms.DialogResult.OK Then
                ApplyOptions()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Key auto-repeat sends KeyDown again and again while the key is held. The IsLooping check
    ''' keeps each repeat from restarting the loop, so the buzzer sounds until KeyUp calls
    ''' BuzzerStop.
    ''' </summary>
    Friend Sub BuzzerStart()

        If Not psBuzzer.IsLooping Then
            psBuzzer.PlayLooping()
        End If
    End Sub

    Friend Sub BuzzerStop()
        psBuzzer.StopPlaying()
    End Sub

    ''' <summary>
    ''' Copies every stored option onto all scoreboard screens: colours, label texts, pictures,
    ''' sounds, digit style, clear keys and the period clock's direction. It runs at load, after a
    ''' new game is confirmed, after the options dialog and on every resize, so it must be safe to
    ''' repeat. The 384x144 display gets its settings through its own ApplyOptions at the end.
    ''' </summary>
    Friend Sub ApplyOptions()

        ' Despite the variable's name, this reads ShowShotClockScreen, which controls whether
        ' frmShotClock is shown at the end of this method. ScoreboardLoad sets that option to 0
        ' after loading, so at start-up the form is hidden.
        Dim ShowControlScreen As Boolean = (Val(SBOptions.Text("ShowShotClockScreen")) = 1)

        ' The same clear key is given to the play clock and the single-digit number handlers. The
        ' scores, period and time handlers are not given one here.
        hShotClockTime.ClearKey = SBOptions("ClearValue")
        hTolH.ClearKey = SBOptions("ClearValue")
        hTolV.ClearKey = SBOptions("ClearValue")
        hDowns.ClearKey = SBOptions("ClearValue")
        hToGo.ClearKey = SBOptions("ClearValue")
        hBallOn.ClearKey = SBOptions("ClearValue")

        Me.BackColor = SBOptions.Color("FormBackground")

        frmController.BackColor = SBOptions.Color("FormBackground")
        frmShotClock.BackColor = SBOptions.Color("FormBackground")

        frmDisplay2.BackColor = SBOptions.Color("FormBackground")

        frmDisplay3.BackColor = SBOptions.Color("FormBackground")

        ' SetProperty sets a property on every control of the given type on a form. Here it sets
        ' the LED number backgrounds, and further down it sets label text colour.
        SetProperty(Me, GetType(MD.LED.LEDNumber), "BackColor", SBOptions.Color("NumberBackground"))

        SetProperty(frmController, GetType(MD.LED.LEDNumber), "BackColor", SBOptions.Color("NumberBackground"))

        SetProperty(frmShotClock, GetType(MD.LED.LEDNumber), "BackColor", SBOptions.Color("NumberBackground"))

        SetProperty(frmDisplay2, GetType(MD.LED.LEDNumber), "BackColor", SBOptions.Color("NumberBackground"))

        SetProperty(frmDisplay3, GetType(MD.LED.LEDNumber), "BackColor", SBOptions.Color("NumberBackground"))

        ledtPeriodTime.ForeColor = SBOptions.Color("PeriodTime")
        frmController.ledtPeriodTime.ForeColor = SBOptions.Color("PeriodTime")
        frmShotClock.ledtPeriodTime.ForeColor = SBOptions.Color("PeriodTime")
        frmDisplay2.ledtPeriodTime.ForeColor = SBOptions.Color("PeriodTime")
        frmDisplay3.ledtPeriodTime.ForeColor = SBOptions.Color("PeriodTime")

        lednShotClock.ForeColor = SBOptions.Color("ShotClock")
        frmController.lednShotClock.ForeColor = SBOptions.Color("ShotClock")
        frmShotClock.lednShotClock.ForeColor = SBOptions.Color("ShotClock")
        frmDisplay2.lednShotClock.ForeColor = SBOptions.Color("ShotClock")
        frmDisplay3.lednShotClock.ForeColor = SBOptions.Color("ShotClock")

        ledtPeriodTime.BackColor = SBOptions.Color("NumberBackground")
        frmController.ledtPeriodTime.BackColor = SBOptions.Color("NumberBackground")
        frmShotClock.ledtPeriodTime.BackColor = SBOptions.Color("NumberBackground")
        frmDisplay2.ledtPeriodTime.BackColor = SBOptions.Color("NumberBackground")
        frmDisplay3.ledtPeriodTime.BackColor = SBOptions.Color("NumberBackground")

        ledtPeriodTime.SeparatorColor = SBOptions.Color("Text")
        frmController.ledtPeriodTime.SeparatorColor = SBOptions.Color("Text")
        frmShotClock.ledtPeriodTime.SeparatorColor = SBOptions.Color("Text")
        frmDisplay2.ledtPeriodTime.SeparatorColor = SBOptions.Color("Text")
        frmDisplay3.ledtPeriodTime.SeparatorColor = SBOptions.Color("Text")


        SetProperty(Me, GetType(System.Windows.Forms.Label), "ForeColor", SBOptions.Color("Text"))

        SetProperty(frmController, GetType(System.Windows.Forms.Label), "ForeColor", SBOptions.Color("Text"))
        SetProperty(frmShotClock, GetType(System.Windows.Forms.Label), "ForeColor", SBOptions.Color("Text"))

        SetProperty(frmDisplay2, GetType(System.Windows.Forms.Label), "ForeColor", SBOptions.Color("Text"))

        SetProperty(frmDisplay3, GetType(System.Windows.Forms.Label), "ForeColor", SBOptions.Color("Text"))

        frmController.shpOuter.BorderColor = SBOptions.Color("Text")
        shpInner.BorderColor = SBOptions.Color("Text")
        frmController.shpInner.BorderColor = SBOptions.Color("Text")
        frmDisplay2.shpInner.BorderColor = SBOptions.Color("Text")

        lednScoreHome.ForeColor = SBOptions.Color("Scores")
        frmController.lednScoreHome.ForeColor = SBOptions.Color("Scores")
        frmDisplay2.lednScoreHome.ForeColor = SBOptions.Color("Scores")
        frmDisplay3.lednScoreHome.ForeColor = SBOptions.Color("Scores")

        lednScoreVisitor.ForeColor = SBOptions.Color("Scores")
        frmController.lednScoreVisitor.ForeColor = SBOptions.Color("Scores")
        frmDisplay2.lednScoreVisitor.ForeColor = SBOptions.Color("Scores")
        frmDisplay3.lednScoreVisitor.ForeColor = SBOptions.Color("Scores")

        lednPeriod.ForeColor = SBOptions.Color("Period")
        frmController.lednPeriod.ForeColor = SBOptions.Color("Period")
        frmDisplay2.lednPeriod.ForeColor = SBOptions.Color("Period")
        frmDisplay3.lednPeriod.ForeColor = SBOptions.Color("Period")

        lednTolH.ForeColor = SBOptions.Color("Period")
        frmController.lednTolH.ForeColor = SBOptions.Color("Period")
        frmDisplay2.lednTolH.ForeColor = SBOptions.Color("Period")
        frmDisplay3.lednTolH.ForeColor = SBOptions.Color("Period")

        lednTolV.ForeColor = SBOptions.Color("Period")
        frmController.lednTolV.ForeColor = SBOptions.Color("Period")
        frmDisplay2.lednTolV.ForeColor = SBOptions.Color("Period")
        frmDisplay3.lednTolV.ForeColor = SBOptions.Color("Period")

        lednDowns.ForeColor = SBOptions.Color("Period")
        frmController.lednDowns.ForeColor = SBOptions.Color("Period")
        frmDisplay2.lednDowns.ForeColor = SBOptions.Color("Period")
        frmDisplay3.lednDowns.ForeColor = SBOptions.Color("Period")

        lednToGo.ForeColor = SBOptions.Color("Period")
        frmController.lednToGo.ForeColor = SBOptions.Color("Period")
        frmDisplay2.lednToGo.ForeColor = SBOptions.Color("Period")
        frmDisplay3.lednToGo.ForeColor = SBOptions.Color("Period")

        lednBallOn.ForeColor = SBOptions.Color("Period")
        frmController.lednBallOn.ForeColor = SBOptions.Color("Period")
        frmDisplay2.lednBallOn.ForeColor = SBOptions.Color("Period")
        frmDisplay3.lednBallOn.ForeColor = SBOptions.Color("Period")

        ' The controller and frmShotClock share one highlight colour and thickness.
        ' SelectedElement is called after both are set so the highlight redraws with them.
        frmController.MyHighlight.BackColor = SBOptions.Color("SelectedElement")
        frmShotClock.MyHighlight.BackColor = frmController.MyHighlight.BackColor

        ' Val yields 0 for text that is not a number, which is also the default thickness set in
        ' ScoreboardLoad.
        frmController.MyHighlight.Thickness = Val(SBOptions.Text("SelectedThicknes"))
        frmShotClock.MyHighlight.Thickness = frmController.MyHighlight.Thickness

        frmController.MyHighlight.SelectedElement()
        frmShotClock.MyHighlight.SelectedElement()

        lblTimeout.BackColor = SBOptions.Color("NumberBackground")
        frmController.lblTimeout.BackColor = lblTimeout.BackColor
        frmDisplay2.lblTimeout.BackColor = lblTimeout.BackColor
        frmDisplay3.lblTimeout.BackColor = lblTimeout.BackColor

        lblTimeout.ForeColor = SBOptions.Color("PeriodTime")
        frmController.lblTimeout.ForeColor = lblTimeout.ForeColor
        frmDisplay2.lblTimeout.ForeColor = lblTimeout.ForeColor
        frmDisplay3.lblTimeout.ForeColor = lblTimeout.ForeColor

        frmController.lblTitle.Text = SBOptions.Text("Title")

        lblTeamNameHome.Text = SBOptions.Text("TeamNameHome")
        frmController.lblTeamNameHome.Text = SBOptions.Text("TeamNameHome")
        frmDisplay2.lblTeamNameHome.Text = SBOptions.Text("TeamNameHome")
        frmDisplay3.lblTeamNameHome.Text = SBOptions.Text("TeamNameHome")

        lblTeamNameVisitor.Text = SBOptions.Text("TeamNameVisitor")
        frmController.lblTeamNameVisitor.Text = SBOptions.Text("TeamNameVisitor")
        frmDisplay2.lblTeamNameVisitor.Text = SBOptions.Text("TeamNameVisitor")
        frmDisplay3.lblTeamNameVisitor.Text = SBOptions.Text("TeamNameVisitor")

        lblPeriod.Text = SBOptions.Text("PeriodHalf")
        frmController.lblPeriod.Text = SBOptions.Text("PeriodHalf")
        frmDisplay2.lblPeriod.Text = SBOptions.Text("PeriodHalf")
        frmDisplay3.lblPeriod.Text = SBOptions.Text("PeriodHalf")

        lblPlayClock.Text = SBOptions.Text("PlayClock")
        frmController.lblPlayClock.Text = SBOptions.Text("PlayClock")
        frmDisplay2.lblPlayClock.Text = SBOptions.Text("PlayClock")
        frmDisplay3.lblPlayClock.Text = SBOptions.Text("PlayClock")

        lblTolHome.Text = SBOptions.Text("Tol")
        frmController.lblTolHome.Text = SBOptions.Text("Tol")
        frmDisplay2.lblTolHome.Text = SBOptions.Text("Tol")
        frmDisplay3.lblTolHome.Text = SBOptions.Text("Tol")

        lblTolVisitor.Text = SBOptions.Text("Tol")
        frmController.lblTolVisitor.Text = SBOptions.Text("Tol")
        frmDisplay2.lblTolVisitor.Text = SBOptions.Text("Tol")
        frmDisplay3.lblTolVisitor.Text = SBOptions.Text("Tol")

        lblDown.Text = SBOptions.Text("Down")
        frmController.lblDown.Text = SBOptions.Text("Down")
        frmDisplay2.lblDown.Text = SBOptions.Text("Down")
        frmDisplay3.lblDown.Text = SBOptions.Text("Down")

        lblToGo.Text = SBOptions.Text("ToGo")
        frmController.lblToGo.Text = SBOptions.Text("ToGo")
        frmDisplay2.lblToGo.Text = SBOptions.Text("ToGo")
        frmDisplay3.lblToGo.Text = SBOptions.Text("ToGo")

        lblBallOn.Text = SBOptions.Text("BallOn")
        frmController.lblBallOn.Text = SBOptions.Text("BallOn")
        frmDisplay2.lblBallOn.Text = SBOptions.Text("BallOn")
        frmDisplay3.lblBallOn.Text = SBOptions.Text("BallOn")

        ' CountUpToTime is the end point that PeriodClockSetRunning compares against when counting
        ' up. It must follow PeriodLength, or a count-up clock could be started past the period's
        ' end.
        hPeriodTime.CountDirection = SBOptions.ClockDirection("PeriodDirection")
        hPeriodTime.CountUpToTime = SBOptions.Time("PeriodLength")

        If SBOptions.ClockDirection("PeriodDirection") = MD.Timing.TimeKeeper.CountDirectionEnum.Down Then
            ' countdown show tenths only at end of period
            hPeriodTime.DecimalsUnderMinute = 1
        Else
            ' count up - don't show decimals
            hPeriodTime.DecimalsUnderMinute = 0
        End If

        ' Images are loaded by path through ImageLocation. The defaults in ScoreboardLoad are
        ' empty paths, and the Load code clears any design-time image before this runs.
        picTeamLogoHome.ImageLocation = SBOptions.Picture("TeamLogoHome")
        frmController.picTeamLogoHome.ImageLocation = SBOptions.Picture("TeamLogoHome")
        frmDisplay2.picTeamLogoHome.ImageLocation = SBOptions.Picture("TeamLogoHome")
        frmDisplay3.picTeamLogoHome.ImageLocation = SBOptions.Picture("TeamLogoHome")

        picTeamLogoVisitor.ImageLocation = SBOptions.Picture("TeamLogoVisitor")
        frmController.picTeamLogoVisitor.ImageLocation = SBOptions.Picture("TeamLogoVisitor")
        frmDisplay2.picTeamLogoVisitor.ImageLocation = SBOptions.Picture("TeamLogoVisitor")
        frmDisplay3.picTeamLogoVisitor.ImageLocation = SBOptions.Picture("TeamLogoVisitor")

        picScoreboard.ImageLocation = SBOptions.Picture("ScoreboardPicture")
        frmController.picScoreboard.ImageLocation = SBOptions.Picture("ScoreboardPicture")
        frmDisplay2.picScoreboard.ImageLocation = SBOptions.Picture("ScoreboardPicture")
        frmDisplay3.picScoreboard.ImageLocation = SBOptions.Picture("ScoreboardPicture")

        ' Sound paths are re-read on every call, so a sound file changed in the options takes
        ' effect without a restart.
        psEndOfPeriodBuzzer.SoundLocation = SBOptions.Sound("EndOfPeriod")
        psBuzzer.SoundLocation = SBOptions.Sound("Buzzer")
        psShotClockExpirationHorn.SoundLocation = SBOptions.Sound("ShotClockExpiration")
        psEndOfTimeOutHorn.SoundLocation = SBOptions.Sound("EndOfTimeOut")

        SetDigitType(Me, SBOptions.DigitType("DigitType"))
        SetDigitType(frmController, SBOptions.DigitType("DigitType"))
        SetDigitType(frmShotClock, SBOptions.DigitType("DigitType"))
        SetDigitType(frmDisplay2, SBOptions.DigitType("DigitType"))
        SetDigitType(frmDisplay3, SBOptions.DigitType("DigitType"))


        frmController.tsPeriodTime.ForeColor = SBOptions.Color("Text")
        frmController.tsShotClock.ForeColor = SBOptions.Color("Text")


        ' Possession colours depend on the NumberBackground and PossLights colours, so they are
        ' redrawn after the colours change.
        UpdatePossession()

        If ShowControlScreen = True Then
            frmShotClock.Show()
        Else
            frmShotClock.Hide()
        End If

        ' frmDisplay384x144 is not covered by the loops above and applies its own settings.
        frmDisplay384x144.ApplyOptions()

    End Sub

    ''' <summary>
    ''' Stops the looping buzzer when its key is released. Other keys need no KeyUp handling.
    ''' </summary>
    Friend Sub frmScoreboard_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp

        Select Case e.KeyCode
            Case SBOptions("Buzzer")
                BuzzerStop()

        End Select
    End Sub

#End Region

#Region " Load "

    ''' <summary>
    ''' Start-up sequence for the whole scoreboard. It reserves keys, declares every option with its
    ''' default, loads saved options from the registry, binds each handler to its LED controls on
    ''' all screens, applies options and starts a new game. Options must be declared before
    ''' ApplyOptions, and LEDs bound before NewGame sets values, or the screens would not show the
    ''' new game's values.
    ''' </summary>
    Friend Sub ScoreboardLoad()

        ' *** load options for this app ***

        DisallowedKeys(SBOptions)

        ' add key
        SBOptions.KeyAdd("StartStopClock", Keys.S)
        ' Default key bindings follow; each name must match a Case in the KeyDown or KeyUp handler
        ' to have any effect.
        SBOptions.KeyAdd("ResetClock", Keys.R)
        SBOptions.KeyAdd("ResetShotClock", Keys.X)
        SBOptions.KeyAdd("ResetShotClock2", Keys.V)
        SBOptions.KeyAdd("StartStopShotClock", Keys.Z)
        SBOptions.KeyAdd("GameClockSwitch", Keys.C)
        SBOptions.KeyAdd("Buzzer", Keys.B)
        SBOptions.KeyAdd("ClearValue", Keys.Back)

        SBOptions.KeyAdd("HomeScorePlus1", Keys.Y)
        SBOptions.KeyAdd("HomeScorePlus2", Keys.U)
        SBOptions.KeyAdd("HomeScorePlus3", Keys.I)
        SBOptions.KeyAdd("HomeScorePlus6", Keys.O)
        SBOptions.KeyAdd("HomeTOLMinus1", Keys.Insert)
        SBOptions.KeyAdd("VisitorScorePlus1", Keys.H)
        SBOptions.KeyAdd("VisitorScorePlus2", Keys.J)
        SBOptions.KeyAdd("VisitorScorePlus3", Keys.K)
        SBOptions.KeyAdd("VisitorScorePlus6", Keys.L)
        SBOptions.KeyAdd("VisitorTOLMinus1", Keys.PageUp)
        SBOptions.KeyAdd("PeriodPlus1", Keys.P)
        SBOptions.KeyAdd("NewGame", Keys.N)
        SBOptions.KeyAdd("NoPoss", Keys.Home)
        SBOptions.KeyAdd("DownPlus1", Keys.Delete)
        SBOptions.KeyAdd("ResetDown", Keys.PageDown)
        SBOptions.KeyAdd("TimeOut", Keys.Pause)


        ' add color
        SBOptions.ColorAdd("FormBackground", Color.Blue)
        ' Colour defaults; PossLights and NumberBackground together define the on and off states
        ' of the possession lights.
        SBOptions.ColorAdd("NumberBackground", Color.Black)
        SBOptions.ColorAdd("ShotClock", Color.Red)
        SBOptions.ColorAdd("Period", Color.FromArgb(0, 192, 0))
        SBOptions.ColorAdd("Scores", Color.Orange)
        SBOptions.ColorAdd("Text", Color.White)

        SBOptions.ColorAdd("PeriodTime", Color.Orange)
        SBOptions.ColorAdd("PossLights", Color.Orange)
        SBOptions.ColorAdd("SelectedElement", Color.Orange)

        ' Numeric settings are stored through TextAdd and later read back with Val.
        SBOptions.TextAdd("SelectedThicknes", 0)

        ' add text
        SBOptions.TextAdd("TeamNameHome", "Home Team")
        SBOptions.TextAdd("TeamNameVisitor", "Visitor Team")

        ' add picture
        SBOptions.PictureAdd("TeamLogoHome", "")
        SBOptions.PictureAdd("TeamLogoVisitor", "")
        SBOptions.PictureAdd("ScoreboardPicture", "")

        ' add sound
        SBOptions.SoundAdd("EndOfPeriod", My.Application.Info.DirectoryPath & "\Buzzer.wav")
        SBOptions.SoundAdd("ShotClockExpiration", My.Application.Info.DirectoryPath & "\horn.wav")
        SBOptions.SoundAdd("Buzzer", My.Application.Info.DirectoryPath & "\BuzzerLoop.wav")
        SBOptions.SoundAdd("EndOfTimeOut", My.Application.Info.DirectoryPath & "\Horn.wav")

        ' add time
        SBOptions.TimeAdd("PeriodLength", New TimeSpan(0, 20, 0))
        ' Default lengths: a 40-second and a 25-second play clock, and a 30-second timeout.
        SBOptions.TimeAdd("ShotClockLength", New TimeSpan(0, 0, 40))
        SBOptions.TimeAdd("ShotClockLength2", New TimeSpan(0, 0, 25))
        SBOptions.TimeAdd("TimeOutLength", New TimeSpan(0, 0, 30))

        ' On/off settings are stored as 1 or 0 and read back by comparing Val of the text with 1.
        SBOptions.TextAdd("ShowControlScreen", 1)
        SBOptions.TextAdd("ShowShotClockScreen", 0)
        SBOptions.TextAdd("ShowHelpAfterSplash", 1)
        SBOptions.TextAdd("SaveWindowState", 1)

        SBOptions.TextAdd("TOLsPerGame", "3")
        SBOptions.TextAdd("Title", "Field Name")

        SBOptions.TextAdd("PeriodHalf", "Qtr")
        SBOptions.TextAdd("PlayClock", "Play Clock")
        SBOptions.TextAdd("Tol", "T.O.L.")
        SBOptions.TextAdd("Down", "Down")
        SBOptions.TextAdd("ToGo", "To Go")
        SBOptions.TextAdd("BallOn", "Ball On")

        SBOptions.ClockDirectionAdd("PeriodDirection", MD.Timing.TimeKeeper.CountDirectionEnum.Down)

        SBOptions.DigitTypeAdd("DigitType", MD.LED.LEDTypeEnum.Segments)

        ' load options (colors, directory, etc.)
        SBOptions.LoadFromRegistry(cProgramNameOptions)

        ' Overrides whatever value was loaded, so the play-clock-only screen starts hidden every
        ' time.
        SBOptions.Text("ShowShotClockScreen") = 0
        ' *** end load options ***

        ' *** load application-specific controls ***

        picTeamLogoHome.Image = Nothing
        ' Clears any design-time logo images; ApplyOptions later loads the configured files by
        ' path.
        picTeamLogoVisitor.Image = Nothing

        ' set up clocks
        hPeriodTime.AddLEDTime(ledtPeriodTime)
        ' The period time feeds five LED time displays, frmShotClock's included. The direction and
        ' decimals set just below are replaced by the stored options when ApplyOptions runs.
        hPeriodTime.AddLEDTime(frmController.ledtPeriodTime)
        hPeriodTime.AddLEDTime(frmShotClock.ledtPeriodTime)
        hPeriodTime.AddLEDTime(frmDisplay2.ledtPeriodTime)
        hPeriodTime.AddLEDTime(frmDisplay3.ledtPeriodTime)
        hPeriodTime.CountDirection = MD.Timing.TimeKeeper.CountDirectionEnum.Down
        hPeriodTime.DecimalsUnderMinute = 1

        ' The play clock counts down, and its value goes to the same five screens as the period
        ' time.
        hShotClockTime.AddLEDNumber(lednShotClock)
        hShotClockTime.AddLEDNumber(frmController.lednShotClock)
        hShotClockTime.AddLEDNumber(frmShotClock.lednShotClock)
        hShotClockTime.AddLEDNumber(frmDisplay2.lednShotClock)
        hShotClockTime.AddLEDNumber(frmDisplay3.lednShotClock)
        hShotClockTime.CountDirection = MD.Timing.TimeKeeper.CountDirectionEnum.Down

        hScoreH.AddLEDNumber(lednScoreHome)
        hScoreH.AddLEDNumber(frmController.lednScoreHome)
        hScoreH.AddLEDNumber(frmDisplay2.lednScoreHome)
        hScoreH.AddLEDNumber(frmDisplay3.lednScoreHome)

        hScoreV.AddLEDNumber(lednScoreVisitor)
        hScoreV.AddLEDNumber(frmController.lednScoreVisitor)
        hScoreV.AddLEDNumber(frmDisplay2.lednScoreVisitor)
        hScoreV.AddLEDNumber(frmDisplay3.lednScoreVisitor)

        hPeriod.AddLEDNumber(lednPeriod)
        hPeriod.AddLEDNumber(frmController.lednPeriod)
        hPeriod.AddLEDNumber(frmDisplay2.lednPeriod)
        hPeriod.AddLEDNumber(frmDisplay3.lednPeriod)

        hTolH.AddLEDNumber(lednTolH)
        hTolH.AddLEDNumber(frmController.lednTolH)
        hTolH.AddLEDNumber(frmDisplay2.lednTolH)
        hTolH.AddLEDNumber(frmDisplay3.lednTolH)

        hTolV.AddLEDNumber(lednTolV)
        hTolV.AddLEDNumber(frmController.lednTolV)
        hTolV.AddLEDNumber(frmDisplay2.lednTolV)
        hTolV.AddLEDNumber(frmDisplay3.lednTolV)

        hDowns.AddLEDNumber(lednDowns)
        hDowns.AddLEDNumber(frmController.lednDowns)
        hDowns.AddLEDNumber(frmDisplay2.lednDowns)
        hDowns.AddLEDNumber(frmDisplay3.lednDowns)

        hToGo.AddLEDNumber(lednToGo)
        hToGo.AddLEDNumber(frmController.lednToGo)
        hToGo.AddLEDNumber(frmDisplay2.lednToGo)
        hToGo.AddLEDNumber(frmDisplay3.lednToGo)

        hBallOn.AddLEDNumber(lednBallOn)
        hBallOn.AddLEDNumber(frmController.lednBallOn)
        hBallOn.AddLEDNumber(frmDisplay2.lednBallOn)
        hBallOn.AddLEDNumber(frmDisplay3.lednBallOn)


        ' The timeout clock is bound to the same LED time controls as the period clock but starts
        ' disabled. TimeOutPressed and NewGame switch Enabled between the two so only one owns the
        ' displays at a time.
        hTimeOutTime.Enabled = False
        hTimeOutTime.AllowUserEntry = False
        hTimeOutTime.AddLEDTime(ledtPeriodTime)
        hTimeOutTime.AddLEDTime(frmController.ledtPeriodTime)
        hTimeOutTime.AddLEDTime(frmShotClock.ledtPeriodTime)
        hTimeOutTime.AddLEDTime(frmDisplay2.ledtPeriodTime)
        hTimeOutTime.AddLEDTime(frmDisplay3.ledtPeriodTime)

        ' ApplyOptions must run before NewGame: PeriodClockReset reads the period direction to
        ' choose between PeriodLength and zero.
        ApplyOptions()

        NewGame()

    End Sub

    Private Sub frmScoreboard_Load(ByVal sender As System.Object, _
                                          ByVal e As System.EventArgs) _
                                          Handles MyBase.Load

        ' RecordProps captures the designed layout before any resize. SizeChanged then rescales
        ' from these recorded props and skips its work until this object exists.
        m_oStretch = New MD.Common.Stretch(Me)
        m_oStretch.RecordProps()

        ' Fits label fonts to their boxes; labels in one group share one font size.
        tasTeamNames = New MD.Common.TextAutoSize(False, lblTeamNameHome, lblTeamNameVisitor)
        tasPlayClock = New MD.Common.TextAutoSize(False, lblPlayClock)
        tasBottomRow = New MD.Common.TextAutoSize( _
                                    False, lblTolHome, lblDown, lblToGo, lblBallOn, lblPeriod, lblTolVisitor)

    End Sub

#End Region

#Region " New Game "

    ''' <summary>
    ''' ApplyOptions runs before NewGame so the period clock's direction and end time match the
    ''' current options when it is reset.
    ''' </summary>
    Friend Sub NewGameWithPrompt()

        If MsgBox("Are you sure you want to clear all values and start a new game?", MsgBoxStyle.YesNo, "Start new game?") = MsgBoxResult.Yes Then
            ApplyOptions()
            NewGame()
        End If

    End Sub

    ''' <summary>
    ''' Resets every value for a new game. A running timeout is ended first through TimeOutPressed
    ''' so lastShowMode and the TIMEOUT labels are restored properly. Then Period mode is forced,
    ''' because PeriodClockReset does nothing in any other mode.
    ''' </summary>
    Private Sub NewGame()

        If ShowMode = ShowModeEnum.Timeout Then
            TimeOutPressed()
        End If

        If ShowMode <> ShowModeEnum.Period Then
            ShowMode = ShowModeEnum.Period
            hPeriodTime.Enabled = True
        End If

        PeriodClockReset()
        ShotClockReset1()
        hScoreH.Value = 0
        hScoreV.Value = 0
        hPeriod.Value = 1
        hDowns.Value = 1
        hToGo.Value = 0
        hBallOn.Value = 0

        ' The handler is given the TOLsPerGame text directly ("3" by default).
        hTolH.Value = SBOptions.Text("TOLsPerGame")
        hTolV.Value = SBOptions.Text("TOLsPerGame")

        PossNone()


    End Sub

#End Region

#Region " Misc "

    ''' <summary>
    ''' Marks keys that may not be assigned to option actions. F1, F2, Left and Right are handled
    ''' directly in the KeyDown handler, and reserving them keeps an option key from being shadowed
    ''' by or shadowing those fixed cases.
    ''' </summary>
    Private Sub DisallowedKeys( _
      ByVal SBOptionStore As GALRARIX.Options.OptionStore)

        SBOptionStore.KeyDisallow(Keys.Escape)
        SBOptionStore.KeyDisallow(Keys.F1)
        SBOptionStore.KeyDisallow(Keys.F2)
        SBOptionStore.KeyDisallow(Keys.F10)
        SBOptionStore.KeyDisallow(Keys.F11)
        SBOptionStore.KeyDisallow(Keys.Capital)
        SBOptionStore.KeyDisallow(Keys.Tab)
        SBOptionStore.KeyDisallow(Keys.Menu)
        SBOptionStore.KeyDisallow(Keys.Oemplus)
        SBOptionStore.KeyDisallow(Keys.OemMinus)
        SBOptionStore.KeyDisallow(Keys.Return)
        SBOptionStore.KeyDisallow(Keys.Subtract)
        SBOptionStore.KeyDisallow(Keys.Add)
        SBOptionStore.KeyDisallow(Keys.OemPeriod)
        SBOptionStore.KeyDisallow(Keys.Decimal)
        SBOptionStore.KeyDisallow(Keys.NumLock)
        SBOptionStore.KeyDisallow(Keys.Scroll)
        SBOptionStore.KeyDisallow(Keys.LWin)
        SBOptionStore.KeyDisallow(Keys.RWin)
        SBOptionStore.KeyDisallow(Keys.Apps)

        SBOptionStore.KeyDisallow(Keys.D0)
        SBOptionStore.KeyDisallow(Keys.D1)
        SBOptionStore.KeyDisallow(Keys.D2)
        SBOptionStore.KeyDisallow(Keys.D3)
        SBOptionStore.KeyDisallow(Keys.D4)
        SBOptionStore.KeyDisallow(Keys.D5)
        SBOptionStore.KeyDisallow(Keys.D6)
        SBOptionStore.KeyDisallow(Keys.D7)
        SBOptionStore.KeyDisallow(Keys.D8)
        SBOptionStore.KeyDisallow(Keys.D9)

        SBOptionStore.KeyDisallow(Keys.NumPad0)
        SBOptionStore.KeyDisallow(Keys.NumPad1)
        SBOptionStore.KeyDisallow(Keys.NumPad2)
        SBOptionStore.KeyDisallow(Keys.NumPad3)
        SBOptionStore.KeyDisallow(Keys.NumPad4)
        SBOptionStore.KeyDisallow(Keys.NumPad5)
        SBOptionStore.KeyDisallow(Keys.NumPad6)
        SBOptionStore.KeyDisallow(Keys.NumPad7)
        SBOptionStore.KeyDisallow(Keys.NumPad8)
        SBOptionStore.KeyDisallow(Keys.NumPad9)

        SBOptionStore.KeyDisallow(Keys.Up)
        SBOptionStore.KeyDisallow(Keys.Down)
        SBOptionStore.KeyDisallow(Keys.Left)
        SBOptionStore.KeyDisallow(Keys.Right)
        SBOptionStore.KeyDisallow(Keys.OemSemicolon)


    End Sub

#End Region

#Region " Form show and resize; preview size change "


    Private Sub frmScoreboard_Shown(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles Me.Shown  ' not repaint, resize

    End Sub

    ''' <summary>
    ''' Restretches the controls while the form is covered to avoid flicker. It then reapplies all
    ''' options and refits label fonts to the new sizes.
    ''' </summary>
    Private Sub frmScoreboard_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                             Handles MyBase.SizeChanged
        ' Size changes can occur before the Load handler creates the stretch object; those are
        ' ignored.
        If Not IsNothing(m_oStretch) Then


            ' free cover currently protecting screen from redraw
            m_oCover.Cover()
            ' The controls are restretched while the form is covered.
            m_oStretch.StretchProps()
            m_oCover.Uncover()

            ' Reapplying options after the stretch keeps the colours, texts and digit styles set
            ' on controls whose layout has just changed.
            ApplyOptions()

            If IsNothing(tasTeamNames) = False Then
                tasTeamNames.RefreshFont()
                tasPlayClock.RefreshFont()
                tasBottomRow.RefreshFont()
            End If


        End If

    End Sub

#End Region


#Region " Registration during run "

    ''' <summary>
    ''' The timer is stopped while the verification runs so its Tick cannot call this again in the
    ''' middle of a call. It is restarted afterwards.
    ''' </summary>
    Private Sub ShowRegDuringRun()

        tmrReg.Enabled = False
        MyReg.VerifyRegDuringRun(15, 0, Nothing, "")
        frmController.UpdateDisplayScreenDuringRun()
        tmrReg.Enabled = True

    End Sub

    ''' <summary>
    ''' The timer and the Ctrl+Alt+Shift+R key both call the same routine.
    ''' </summary>
    Private Sub tmrReg_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrReg.Tick
        ShowRegDuringRun()
    End Sub

#End Region

#Region " Clocks "

    ''' <summary>
    ''' CanSwitchGameClock depends on the period clock's Running flag, so controller buttons are
    ''' refreshed whenever it changes.
    ''' </summary>
    Private Sub hPeriodTime_RunningChanged(ByVal NewRunning As Boolean) Handles hPeriodTime.RunningChanged

        UpdateControlScreenInterface()

    End Sub


    ''' <summary>
    ''' Time from the previous tick, used to detect the single tick on which the period ends.
    ''' </summary>
    Private oldGameTime As TimeSpan
    ''' <summary>
    ''' Stops the clock and sounds the buzzer once at the end of a period. When counting down, this
    ''' happens when the time goes from above zero to zero, for example 0:00.1 to 0:00. Later ticks
    ''' that stay at zero do not sound again.
    ''' </summary>
    Private Sub hPeriodTime_TimeTicked(ByVal NewTime As System.TimeSpan) Handles hPeriodTime.TimeTicked
        If SBOptions.ClockDirection("PeriodDirection") = MD.Timing.TimeKeeper.CountDirectionEnum.Down Then
            If oldGameTime > TimeSpan.Zero AndAlso NewTime = TimeSpan.Zero Then
                hPeriodTime.Running = False
                psEndOfPeriodBuzzer.PlayOnce()
                UpdateControlScreenInterface()
            End If
        Else
            ' When counting up, the end is the tick that first reaches PeriodLength. For example,
            ' with 20:00, a move from 19:59.9 to 20:00 stops the clock and a later tick at 20:00
            ' does nothing.
            If oldGameTime < SBOptions.Time("PeriodLength") AndAlso NewTime >= SBOptions.Time("PeriodLength") Then
                hPeriodTime.Running = False
                psEndOfPeriodBuzzer.PlayOnce()
                UpdateControlScreenInterface()
            End If
        End If

        ' Saved on every tick, including ticks that ended the period, so the next comparison uses
        ' the latest value.
        oldGameTime = NewTime
    End Sub

    ''' <summary>
    ''' Refreshes the shared time LEDs from whichever source the current mode shows. The play clock
    ''' is refreshed every tick in every mode.
    ''' </summary>
    Private Sub tmrClocks_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrClocks.Tick

        If ShowMode = ShowModeEnum.Period Then
            hPeriodTime.UpdateDisplay()
        ElseIf ShowMode = ShowModeEnum.CurrentTime Then
            ' Converts the 24-hour clock to 12-hour time. Hour 0 gives (0+11) Mod 12 + 1 = 12,
            ' hour 13 gives 1, and hour 12 gives 12. The hour is padded with a space and the
            ' minutes with a zero, so 13:05 shows as " 1:05".
            ledtPeriodTime.Text = ((Now.Hour + 11) Mod 12 + 1).ToString.PadLeft(2, " "c) & ":" & Now.Minute.ToString.PadLeft(2, "0"c)
            frmController.ledtPeriodTime.Text = Me.ledtPeriodTime.Text
            frmShotClock.ledtPeriodTime.Text = Me.ledtPeriodTime.Text
            frmDisplay2.ledtPeriodTime.Text = Me.ledtPeriodTime.Text
            frmDisplay3.ledtPeriodTime.Text = Me.ledtPeriodTime.Text
            frmDisplay384x144.ledtPeriodTime.Text = Me.ledtPeriodTime.Text
        Else
            hTimeOutTime.UpdateDisplay()
        End If

        hShotClockTime.UpdateDisplay()

    End Sub

#End Region

#Region "Possesion"
    ''' <summary>
    ''' Clicking a possession light acts like the Left or Right key, toggling that side.
    ''' </summary>
    Private Sub lblPossHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPossHome.Click
        PossLeft()
    End Sub

    Private Sub lblPossVisitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPossVisitor.Click
        PossRight()
    End Sub

    Private Sub lblPoss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PossNone()
    End Sub
#End Region

#Region "Shot clock"

    ''' <summary>
    ''' Start/stop is allowed only while the play clock is above zero, so the controller buttons are
    ''' refreshed on every change of its time.
    ''' </summary>
    Private Sub hShotClockTime_TimeChanged(ByVal NewTime As System.TimeSpan, ByVal Reason As GALRARIX.Handlers.SecondsHandler.TimeChangedReason) Handles hShotClockTime.TimeChanged
        UpdateControlScreenInterface()
    End Sub

    ''' <summary>
    ''' Time from the previous play clock tick, used to detect the expiry tick.
    ''' </summary>
    Private oldShotClockTime As TimeSpan
    Private Sub hShotClockTime_TimeTicked(ByVal NewTime As System.TimeSpan) Handles hShotClockTime.TimeTicked
        ' The horn sounds only on the tick that moves from above zero to zero, and only if the
        ' clock is not empty. A cleared clock at zero does not sound.
        If oldShotClockTime > TimeSpan.Zero AndAlso NewTime = TimeSpan.Zero AndAlso hShotClockTime.TimeEmpty = False Then
            ' just expired
            hShotClockTime.Running = False
            psShotClockExpirationHorn.PlayOnce()
            UpdateControlScreenInterface()
        End If

        oldShotClockTime = NewTime
    End Sub
#End Region

#Region " allow arrow key handling by form"

    ''' <summary>
    ''' Arrow keys normally move focus between controls. Marking them as input keys sends them to
    ''' KeyDown, where Left and Right set possession.
    ''' </summary>
    Private Sub ArrowKeys_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) _
                Handles Me.PreviewKeyDown, shpInner.PreviewKeyDown

        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            e.IsInputKey = True
        End If

    End Sub

    Private Sub lblCreatedBy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PossNone()

    End Sub

#End Region


    ''' <summary>
    ''' Shapes in ShapeContainer1 are scaled by the same factor before the base class scales the
    ''' ordinary controls, so both scale together.
    ''' </summary>
    Protected Overrides Sub ScaleControl(ByVal factor As System.Drawing.SizeF, ByVal specified As System.Windows.Forms.BoundsSpecified)
        MD.Common.CommonFunctions.ScaleShapes(ShapeContainer1, factor, specified)
        MyBase.ScaleControl(factor, specified)
    End Sub

    ''' <summary>
    ''' Time from the previous timeout tick, used to detect expiry.
    ''' </summary>
    Private oldTimeOutTime As TimeSpan
    Private Sub hTimeOutTime_TimeTicked(ByVal NewTime As System.TimeSpan) Handles hTimeOutTime.TimeTicked

        ' Requiring Timeout mode means the horn does not sound if the user has already ended the
        ' timeout. The below-zero-to-zero check means it sounds once only.
        If oldTimeOutTime > TimeSpan.Zero AndAlso NewTime <= TimeSpan.Zero AndAlso ShowMode = ShowModeEnum.Timeout Then
            ' just expired (if we hit 0 again, don't sound again)
            hTimeOutTime.Running = False
            psEndOfTimeOutHorn.PlayOnce()
            ' Ends the timeout as if the timeout key had been pressed, restoring the saved mode
            ' and the period clock display.
            TimeOutPressed()    ' swaps back to show mode (unless user has swapped since)
        End If

        oldTimeOutTime = NewTime
    End Sub


End Class
End Namespace
