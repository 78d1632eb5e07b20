Imports Football_Scoreboard_Pro

''' <summary>
''' Each test drives the controller by keys, buttons and LED typing, then reads the scoreboard's
''' holders and LED texts.
''' </summary>
<TestFixture>
Public Class HandlerTests

    Private sb As frmScoreboard, c As frmController

    <SetUp>
    Public Sub Init()
        ' Starts the program once, then restores default options, stops both clocks and begins a
        ' new game, so each test starts from the same state.
        ResetAll()
        sb = Forms.frmScoreboard
        c = Forms.frmController
    End Sub

    <Test>
    Public Sub NumbersOutsideTheRangeAreRefused()
        ' Each value sits at an edge of its range (home 199, visitor 0, period 9, time-outs 0 and
        ' 9), and the presses and clicks that follow must leave all five unchanged.
        sb.hScoreH.Value = "199"
        sb.hPeriod.Value = "9"
        sb.hTolH.Value = "0"
        sb.hTolV.Value = "9"
        PressAll(c, Keys.Y, Keys.P, Keys.Insert)
        ClickAll(c.btnScoreVisitorMinus1, c.btnTolVPlus1)
        Assert.AreEqual("199 0 9 0 9", String.Join(" ", {sb.hScoreH, sb.hScoreV, sb.hPeriod, sb.hTolH, sb.hTolV}.Select(Function(h) h.Value)))
        sb.hPeriod.Value = "1"
        ' 1 is the lowest period, so the minus button must keep it at 1.
        Click(c.btnPeriodMinus1)
        ' A padded text with a leading zero reads as 7, and a non-number is refused, which leaves
        ' 7 on each of the three texts Shown joins.
        sb.hScoreV.Value = " 07"
        sb.hScoreV.Value = "x"
        Assert.AreEqual("1 7|7|7", sb.hPeriod.Value & " " & Shown("lednScoreVisitor"))
    End Sub

    <Test>
    Public Sub NumberEntryAndClear()
        Dim led As MD.LED.LEDNumber = c.lednScoreHome
        ' Typed digits wait in the LED until Enter; meanwhile the holder keeps 0.
        TypeInto(led, Keys.D1, Keys.D5)
        Assert.AreEqual("0", sb.hScoreH.Value)
        TypeInto(led, Keys.Enter)
        Assert.AreEqual("15|15|15", Shown("lednScoreHome"))
        ' Enter ends an entry, so the 3 typed after it starts a new number rather than extending
        ' 250.
        TypeInto(led, Keys.D2, Keys.D5, Keys.D0, Keys.Enter, Keys.D3, Keys.Enter)
        Assert.AreEqual("3", sb.hScoreH.Value)
        TypeInto(led, Keys.D4)
        ' Leaving drops the unfinished 4, so the later 6 commits as 6, not 46.
        CallPrivate(led, "OnLeave", EventArgs.Empty)
        TypeInto(led, Keys.D6, Keys.Enter)
        Assert.AreEqual("6", sb.hScoreH.Value)
        ' Backspace removes the only digit, and Enter on the empty entry blanks downs on every
        ' display.
        TypeInto(c.lednDowns, Keys.D2, Keys.Back, Keys.Enter)
        Assert.AreEqual("||", Shown("lednDowns"))
        ' Delete on the controller then brings downs from blank back to 1.
        Press(Keys.Delete)
        Assert.AreEqual("1", sb.hDowns.Value)
    End Sub

    <Test>
    Public Sub PeriodTimeClampingEntryAndTexts()
        Dim h = sb.hPeriodTime, led As MD.LED.LEDTime = c.ledtPeriodTime
        h.Time = New TimeSpan(0, 19, 0)
        ' Counting down, 100 minutes is past the limit, so 19:00 stays.
        h.Time = New TimeSpan(0, 100, 0)
        Assert.AreEqual("19:00", led.Text, "over 99:59: refused")
        ' The last two digits typed are seconds: 1230 becomes 12:30.
        TypeInto(led, Keys.D1, Keys.D2, Keys.D3, Keys.D0, Keys.Enter)
        Assert.AreEqual("12:30|12:30|12:30", Shown("ledtPeriodTime"))
        ' Counting down, part seconds round up: 64.2 s shows 1:05.
        h.Time = TimeSpan.FromSeconds(64.2)
        Assert.AreEqual("1:05", led.Text)
        TypeInto(led, Keys.D4, Keys.D5, Keys.Enter, Keys.D7)
        CallPrivate(led, "OnLeave", EventArgs.Empty)
        TypeInto(led, Keys.Enter)
        Assert.AreEqual("45.0", led.Text, "tenths under a minute; leaving drops what was typed")
        ' Started at 50 ms and left running for 80 ms, the clock stops at zero rather than going
        ' negative.
        h.Time = TimeSpan.FromMilliseconds(50)
        h.Running = True
        Threading.Thread.Sleep(80)
        Assert.AreEqual(TimeSpan.Zero, h.Time)
        h.Running = False
        ' In a timeout the LEDs show the timeout clock, which takes no typing.
        Press(Keys.Pause)
        TypeInto(led, Keys.D5, Keys.D0, Keys.D0, Keys.Enter)
        Assert.AreEqual(TimeSpan.Zero, h.Time)
        Assert.LessOrEqual(sb.hTimeOutTime.Time, TimeSpan.FromSeconds(30))
        Press(Keys.Pause)
        ' Counting up: whole seconds, truncated, up to the period length.
        SBOptions.ClockDirection("PeriodDirection") = MD.Timing.TimeKeeper.CountDirectionEnum.Up
        ' ApplyOptions passes the new count direction on to the holder.
        sb.ApplyOptions()
        ' Counting up, the limit is the period length, 20:00 by default, so 20:01 is refused.
        h.Time = New TimeSpan(0, 19, 0)
        h.Time = New TimeSpan(0, 20, 1)
        Assert.AreEqual(New TimeSpan(0, 19, 0), h.Time, "over the period length: refused")
        ' Counting up truncates and shows no tenths: 64.2 s is 1:04 and 45.37 s is 0:45.
        h.Time = TimeSpan.FromSeconds(64.2)
        Assert.AreEqual("1:04", led.Text)
        h.Time = TimeSpan.FromSeconds(45.37)
        Assert.AreEqual("0:45", led.Text)
    End Sub

    <Test>
    Public Sub PlayClockEntryCalculationAndClear()
        Dim led As MD.LED.LEDNumber = c.lednShotClock
        ' Neither the typed 120 nor the 100 s set directly lifts the LED above 40.
        TypeInto(led, Keys.D1, Keys.D2, Keys.D0, Keys.Enter)
        sb.hShotClockTime.Time = TimeSpan.FromSeconds(100)
        Assert.AreEqual("40", led.Text)
        ' The result fits 40 + 5 − 9 = 36, then one more per Up to 38; the 7 is dropped on
        ' leaving, and the empty Enter commits nothing.
        TypeInto(led, Keys.Oemplus, Keys.D5, Keys.OemMinus, Keys.D9, Keys.Up, Keys.Up, Keys.D7)
        CallPrivate(led, "OnLeave", EventArgs.Empty)
        TypeInto(led, Keys.Enter)
        Assert.AreEqual("38", led.Text)
        ' Part seconds round up here too: 0.3 s shows 1.
        sb.hShotClockTime.Time = TimeSpan.FromMilliseconds(300)
        Assert.AreEqual("1", led.Text)
        TypeInto(led, Keys.Back)
        ' Z, which starts the play clock in the options tests, leaves a cleared clock blank and
        ' stopped.
        Press(Keys.Z)
        Assert.AreEqual("||", Shown("lednShotClock"))
        Assert.IsFalse(sb.hShotClockTime.Running)
    End Sub

    <Test>
    Public Sub PeriodClockStartAndShowModeRules()
        sb.hPeriodTime.Time = TimeSpan.Zero
        Press(Keys.S)
        Assert.IsFalse(sb.hPeriodTime.Running, "not from 0:00")
        ' With the period clock running after R and S, C must change nothing.
        PressAll(c, Keys.R, Keys.S, Keys.Z, Keys.C)
        Assert.IsTrue(c.btnPeriodStartStop.Enabled, "no C while running")
        ' Pause starts a timeout: both clocks stop and the game clock button is disabled.
        Press(Keys.Pause)
        Assert.IsFalse(sb.hPeriodTime.Running Or sb.hShotClockTime.Running Or c.btnGameClock.Enabled)
        ' Once the timeout ends, C switches to the time of day, and a timeout begun and ended
        ' there returns to the time of day, not to the period clock.
        PressAll(c, Keys.Pause, Keys.C, Keys.Pause, Keys.Pause)
        Assert.IsTrue(c.btnGameClock.Enabled And Not c.btnPeriodStartStop.Enabled, "back to time of day")
        SBOptions.ClockDirection("PeriodDirection") = MD.Timing.TimeKeeper.CountDirectionEnum.Up
        sb.ApplyOptions()
        ' C returns to the period clock, and counting up, R resets it to 0:00.
        PressAll(c, Keys.C, Keys.R)
        Assert.AreEqual(TimeSpan.Zero, sb.hPeriodTime.Time)
        ' Counting up, 20:00 is the period length and so the end.
        sb.hPeriodTime.Time = New TimeSpan(0, 20, 0)
        Press(Keys.S)
        Assert.IsFalse(sb.hPeriodTime.Running, "not from the end")
    End Sub

End Class
