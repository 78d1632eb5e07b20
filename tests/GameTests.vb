Imports Football_Scoreboard_Pro

''' <summary>Helpers for GameTests and HandlerTests.</summary>
Friend Module GameSupport

    ''' <summary>A control's Text on the scoreboard, the controller and display 2, joined by '|'.</summary>
    Friend Function Shown(ByVal Name As String) As String
        ' Find(Name, True)(0) takes the first match among nested controls and throws if a window
        ' lacks the control; the order is scoreboard, controller, display 2, so "23|23|23" means
        ' all three agree.
        Return String.Join("|", {Forms.frmScoreboard, Forms.frmController, Forms.frmDisplay2}.Select(Function(f) f.Controls.Find(Name, True)(0).Text))
    End Function

    ''' <summary>Silences a frmScoreboard sound and sets it looping: IsLooping False later means PlayOnce ran.</summary>
    Friend Function Arm(ByVal Name As String) As MD.Common.PlaySound
        Dim p As MD.Common.PlaySound = DirectCast(GetField(Forms.frmScoreboard, Name), MD.Common.PlaySound)
        p.SoundLocation = ""
        p.PlayLooping()
        Return p
    End Function

    ''' <summary>
    ''' Polls Condition, pumping 10 ms between checks, for about 3 s; a timeout returns False rather
    ''' than throwing, so callers wrap it in Assert.IsTrue.
    ''' </summary>
    Friend Function WaitFor(ByVal Condition As Func(Of Boolean)) As Boolean
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Do Until Condition()
            If sw.ElapsedMilliseconds > 3000 Then Return False
            Pump(10)
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Keys go to Window one by one in the given order, which matters where one key's result feeds
    ''' the next.
    ''' </summary>
    Friend Sub PressAll(ByVal Window As Form, ParamArray Keys() As Keys)
        For Each k As Keys In Keys
            Press(k, Window)
        Next
    End Sub

    Friend Sub ClickAll(ParamArray Buttons() As Control)
        For Each b As Control In Buttons
            Click(b)
        Next
    End Sub

End Module

<TestFixture>
Public Class GameTests

    ''' <summary>
    ''' Fetched again in Init after ResetAll, before every test.
    ''' </summary>
    Private sb As frmScoreboard, c As frmController

    <SetUp>
    Public Sub Init()
        ResetAll()
        sb = Forms.frmScoreboard
        c = Forms.frmController
    End Sub

    <Test>
    Public Sub Scores()
        PressAll(c, Keys.Y, Keys.U, Keys.I, Keys.O)
        PressAll(sb, Keys.H, Keys.J, Keys.K, Keys.L)
        ' The buttons add 1+2+3+6-1 = 11 to home and take 1 from visitor, so the keys alone must
        ' have given 12 each (home 12+11 = 23, visitor 12-1 = 11).
        ClickAll(c.btnScoreHomePlus1, c.btnScoreHomePlus2, c.btnScoreHomePlus3, c.btnScoreHomePlus6, c.btnScoreHomeMinus1, c.btnScoreVisitorMinus1)
        Assert.AreEqual("23|23|23 11|11|11", Shown("lednScoreHome") & " " & Shown("lednScoreVisitor"))
    End Sub

    <Test>
    Public Sub Period()
        Press(Keys.P)
        ' The buttons add one net, so P must have left the period at 2 for 3 to show.
        ClickAll(c.btnPeriodPlus1, c.btnPeriodPlus1, c.btnPeriodMinus1)
        Assert.AreEqual("3|3|3", Shown("lednPeriod"))
    End Sub

    <Test>
    Public Sub TimeoutsLeft()
        PressAll(c, Keys.Insert, Keys.Insert, Keys.PageUp)
        ' The buttons cancel out for home and add one net for visitor, so the keys alone must
        ' leave home at 1 and visitor at 2.
        ClickAll(c.btnTolHPlus1, c.btnTolVPlus1, c.btnTolVPlus1, c.btnTolHMinus1, c.btnTolVMinus1)
        Assert.AreEqual("1|1|1 3|3|3", Shown("lednTolH") & " " & Shown("lednTolV"))
    End Sub

    <Test>
    Public Sub DownsToGoAndBallOn()
        Press(Keys.Delete)
        ' Delete then one more down gives 3; PageDown then brings 3 back to 1, and the Downs reset
        ' button also leaves 1.
        Click(c.btnDownPlus1)
        Assert.AreEqual("3|3|3", Shown("lednDowns"))
        Press(Keys.PageDown)
        Assert.AreEqual("1|1|1", Shown("lednDowns"))
        Press(Keys.Delete)
        Click(c.btnDownsReset)
        Assert.AreEqual("1|1|1", Shown("lednDowns"))
        TypeInto(c.lednToGo, Keys.D1, Keys.D0, Keys.Enter)
        ' Number-pad digits are typed like top-row ones; Enter ends each entry, and Backspace
        ' later clears To Go on every window.
        TypeInto(sb.lednBallOn, Keys.NumPad3, Keys.NumPad5, Keys.Enter)
        Assert.AreEqual("10|10|10 35|35|35", Shown("lednToGo") & " " & Shown("lednBallOn"))
        TypeInto(c.lednToGo, Keys.Back)
        Assert.AreEqual("||", Shown("lednToGo"))
    End Sub

    <Test>
    Public Sub PeriodClockRunsDownToTheBuzzer()
        Press(Keys.S)
        Assert.IsTrue(sb.hPeriodTime.Running)
        Press(Keys.S)
        Assert.IsFalse(sb.hPeriodTime.Running)
        c.tsPeriodTime.Time = New TimeSpan(0, 1, 5)
        Click(c.btnPeriodSet)
        ' Zeroing the picker after Set shows the clocks keep the value taken at Set time: 65 s
        ' reads "1:05".
        c.tsPeriodTime.Time = TimeSpan.Zero
        Assert.AreEqual("1:05|1:05|1:05", Shown("ledtPeriodTime"))
        Press(Keys.R)
        Assert.AreEqual("20:00|20:00|20:00", Shown("ledtPeriodTime"))
        Dim buzzer = Arm("psEndOfPeriodBuzzer")
        sb.hPeriodTime.Time = TimeSpan.FromMilliseconds(300)
        Click(c.btnPeriodStartStop)
        Assert.IsTrue(WaitFor(Function() Not sb.hPeriodTime.Running))
        ' Under a minute the clock shows tenths, and it reads 0.0 at the end rather than a
        ' negative time.
        Assert.AreEqual("0.0|0.0|0.0", Shown("ledtPeriodTime"))
        Assert.IsFalse(buzzer.IsLooping, "buzzer")
        ' Ticking on at zero stays silent: the buzzer sounds once, at the end.
        buzzer.PlayLooping()
        Pump(200)
        ' The buzzer is set looping again by hand; if the clock kept replaying it at zero,
        ' IsLooping would turn False.
        Assert.IsTrue(buzzer.IsLooping, "silent at zero again")
    End Sub

    <Test>
    Public Sub PeriodClockCountsUpWhenTheOptionSaysUp()
        SBOptions.ClockDirection("PeriodDirection") = MD.Timing.TimeKeeper.CountDirectionEnum.Up
        sb.ApplyOptions()
        Press(Keys.R)
        Assert.AreEqual("0:00|0:00|0:00", Shown("ledtPeriodTime"))
        Dim buzzer = Arm("psEndOfPeriodBuzzer")
        ' Counting up from 19:59.7 the clock stops at the 20:00 period length 300 ms later and
        ' shows exactly 20:00, with the buzzer sounded.
        sb.hPeriodTime.Time = New TimeSpan(0, 0, 19, 59, 700)
        Press(Keys.S)
        Assert.IsTrue(WaitFor(Function() Not sb.hPeriodTime.Running))
        Assert.AreEqual("20:00|20:00|20:00", Shown("ledtPeriodTime"))
        Assert.IsFalse(buzzer.IsLooping, "buzzer")
    End Sub

    <Test>
    Public Sub PlayClockRunsDownToTheHorn()
        Press(Keys.V)
        Assert.AreEqual("25|25|25", Shown("lednShotClock"))
        Press(Keys.X)
        Assert.AreEqual("40|40|40", Shown("lednShotClock"))
        c.tsShotClock.Time = New TimeSpan(0, 0, 7)
        Click(c.btnShotClockSet)
        c.tsShotClock.Time = TimeSpan.Zero
        Assert.AreEqual("7|7|7", Shown("lednShotClock"))
        TypeInto(c.lednShotClock, Keys.D1, Keys.D2, Keys.Enter)
        Assert.AreEqual("12|12|12", Shown("lednShotClock"))
        Press(Keys.Z)
        Assert.IsTrue(sb.hShotClockTime.Running)
        Press(Keys.Z)
        Assert.IsFalse(sb.hShotClockTime.Running)
        ' A reset stops a running clock, as the control window is told.
        Press(Keys.Z)
        Press(Keys.X)
        Assert.IsFalse(sb.hShotClockTime.Running, "reset stops")
        Dim horn = Arm("psShotClockExpirationHorn")
        sb.hShotClockTime.Time = TimeSpan.FromMilliseconds(300)
        Click(c.btnShotClockStartStop)
        Assert.IsTrue(WaitFor(Function() Not sb.hShotClockTime.Running))
        Assert.AreEqual("0|0|0", Shown("lednShotClock"))
        ' Or makes this False only when the horn has stopped looping and the Start/Stop button is
        ' disabled.
        Assert.IsFalse(horn.IsLooping Or c.btnShotClockStartStop.Enabled, "horn, button")
    End Sub

    <Test>
    Public Sub TimeOfDay()
        ' The time of day is padded to five characters, e.g. "9:05" becomes " 9:05"; taking it
        ' before and after the key lets a minute that turns over during the test still pass.
        Dim hm As Func(Of String) = Function() String.Join("|", Enumerable.Repeat(Now.ToString("h:mm", Globalization.CultureInfo.InvariantCulture).PadLeft(5), 3))
        Dim before As String = hm()
        Press(Keys.C)
        Pump(150)
        Assert.That({before, hm()}, Has.Member(Shown("ledtPeriodTime")))
        Press(Keys.C)
        Assert.AreEqual("20:00|20:00|20:00", Shown("ledtPeriodTime"))
    End Sub

    <Test>
    Public Sub TimeoutCountsDownOnEveryWindowAndReturns()
        SBOptions.Time("TimeOutLength") = TimeSpan.FromMilliseconds(400)
        Dim d2 As frmDisplay2 = Forms.frmDisplay2
        ' Visible is only True for a label whose window is shown, so display 2 must be shown for
        ' its timeout label to be checked.
        d2.Show()   ' a hidden window's label never reads Visible
        Try
            Press(Keys.S)
            Dim horn = Arm("psEndOfTimeOutHorn")
            Press(Keys.Pause)
            Assert.IsFalse(sb.hPeriodTime.Running)
            ' The timeout stops the period clock and counts its own 400 ms length down in the
            ' period-time display, then hides the labels, sounds the horn and puts 20:00 back.
            Assert.AreEqual("0.40|0.40|0.40", Shown("ledtPeriodTime"))
            Assert.IsTrue(sb.lblTimeout.Visible And c.lblTimeout.Visible And d2.lblTimeout.Visible)
            Assert.IsTrue(WaitFor(Function() Not c.lblTimeout.Visible))
            Assert.IsFalse(sb.lblTimeout.Visible Or d2.lblTimeout.Visible Or horn.IsLooping)
            Assert.AreEqual("20:00|20:00|20:00", Shown("ledtPeriodTime"))
        Finally
            d2.Hide()
        End Try
    End Sub

    <Test>
    Public Sub Possession()
        ' Six flags, the home light on scoreboard, controller and display 2, then the visitor
        ' light on the same three windows; "1" where the light shows the PossLights colour.
        Dim lit As Func(Of String) = Function() String.Join("", From n In {"lblPossHome", "lblPossVisitor"}, f In {sb, CType(c, Form), Forms.frmDisplay2}
                                                                 Select If(f.Controls.Find(n, True)(0).ForeColor = SBOptions.Color("PossLights"), "1", "0"))
        Press(Keys.Left)
        Assert.AreEqual("111000", lit())
        Press(Keys.Left)
        Assert.AreEqual("000000", lit(), "the same arrow again clears it")
        Press(Keys.Right)
        Assert.AreEqual("000111", lit())
        Click(c.lblPossHome)
        Assert.AreEqual("111000", lit())
        Press(Keys.Home)
        Assert.AreEqual("000000", lit())
    End Sub

    <Test>
    Public Sub BuzzerWhileHeld()
        Dim buzz As MD.Common.PlaySound = DirectCast(GetField(sb, "psBuzzer"), MD.Common.PlaySound)
        buzz.SoundLocation = ""
        Dim m As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
        ' KeyDown and KeyUp are called directly, so the buzzer follows the key being held, and a
        ' repeated KeyDown is sent just as Windows repeats a held key.
        CallPrivate(c, "OnKeyDown", New KeyEventArgs(Keys.B))
        Assert.IsTrue(buzz.IsLooping)
        ' A held key repeats KeyDown, and the loop already sounding is not started again: a start
        ' would load the sound now given.
        buzz.SoundLocation = Defaults.Sound("Buzzer")
        CallPrivate(c, "OnKeyDown", New KeyEventArgs(Keys.B))
        ' IsLoadCompleted still False means the player did not load the newly given sound, so the
        ' loop was not restarted.
        Assert.IsFalse(DirectCast(GetField(buzz, "m_oPlayer"), Media.SoundPlayer).IsLoadCompleted, "restarted on a repeat")
        CallPrivate(c, "OnKeyUp", New KeyEventArgs(Keys.B))
        Assert.IsFalse(buzz.IsLooping)
        buzz.SoundLocation = ""
        CallPrivate(c.btnBuzzer, "OnMouseDown", m)
        Assert.IsTrue(buzz.IsLooping)
        CallPrivate(c.btnBuzzer, "OnMouseUp", m)
        Assert.IsFalse(buzz.IsLooping)
    End Sub

    <Test>
    Public Sub NewGameAsksThenResetsFromTheOptions()
        PressAll(c, Keys.Y, Keys.H, Keys.P, Keys.Delete, Keys.Insert, Keys.V, Keys.Left)
        SBOptions.Text("TOLsPerGame") = "5"
        SBOptions.Time("PeriodLength") = New TimeSpan(0, 15, 0)
        ' Answering No leaves the game as it was; the score is still 1.
        AnswerDialog("No", Sub() Press(Keys.N))
        Assert.AreEqual("1|1|1", Shown("lednScoreHome"))
        Assert.IsNotNull(AnswerDialog("Yes", Sub() Click(c.btnNewGame)), "asks first")
        ' After Yes the timeouts (5) and period length (15:00) come from the options set above,
        ' with no ApplyOptions call, and scores, period, downs and the 40 play clock are reset.
        Assert.AreEqual("0|0|0 0|0|0 1|1|1 1|1|1 5|5|5 5|5|5 15:00|15:00|15:00 40|40|40",
            String.Join(" ", {"lednScoreHome", "lednScoreVisitor", "lednPeriod", "lednDowns", "lednTolH", "lednTolV", "ledtPeriodTime", "lednShotClock"}.Select(AddressOf Shown)))
        Assert.AreEqual(frmScoreboard.PossEnum.None, sb.PossIndicator)
    End Sub

End Class
