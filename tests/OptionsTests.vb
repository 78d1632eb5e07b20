Imports Football_Scoreboard_Pro
Imports GALRARIX.Options
Imports Microsoft.Win32
Imports CountDir = MD.Timing.TimeKeeper.CountDirectionEnum

''' <summary>The option store and its saving, the Options dialog (F2) and printing the key list.</summary>
<TestFixture>
Public Class OptionsTests

    ''' <summary>
    ''' m_Logo is a real 4×4 PNG, while m_Wav is only a path in the folder with no file written
    ''' there, so it names a missing sound.
    ''' </summary>
    Private m_Dir, m_Logo, m_Wav As String

    <SetUp> Public Sub Init()
        ResetAll()
        ' A new folder name for each test, so files never carry over between tests.
        m_Dir = IO.Path.Combine(IO.Path.GetTempPath(), "options-tests-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(m_Dir)
        m_Logo = IO.Path.Combine(m_Dir, "logo.png")
        m_Wav = IO.Path.Combine(m_Dir, "b.wav")
        Using bmp As New Bitmap(4, 4)
            bmp.Save(m_Logo)
        End Using
    End Sub

    <TearDown> Public Sub Done()
        ' Deleting the saved options (with no error if there are none) lets the next test check
        ' whether anything was saved; ResetAll then undoes whatever the test left in the running
        ' store.
        Registry.CurrentUser.DeleteSubKeyTree("Software\" & cProgramNameOptions, False)
        IO.Directory.Delete(m_Dir, True)
        ResetAll()
    End Sub

    ''' <summary>A new start: ScoreboardLoad fills a new option store and loads it.</summary>
    Private Shared Function NextStart() As OptionStore
        Dim oRunning As OptionStore = SBOptions
        ' ScoreboardLoad fills whatever store SBOptions points at, so a blank store is put there
        ' to read back what a new start would load.
        SBOptions = New OptionStore
        Try
            Forms.frmScoreboard.ScoreboardLoad()
            Return SBOptions
        Finally
            ' Puts the running store back even if loading throws, so later code keeps the options
            ' in force.
            SBOptions = oRunning
        End Try
    End Function

    ''' <summary>Sets a value of each kind away from its default; Seen then shows Changed.</summary>
    Private Sub Change(ByVal s As OptionStore)
        ' One option for each accessor used, set in the order Seen reads them.
        s("StartStopClock") = Keys.G
        s.Color("Scores") = Color.Purple
        s.Time("PeriodLength") = New TimeSpan(0, 12, 34)
        s.ClockDirection("PeriodDirection") = CountDir.Up
        s.DigitType("DigitType") = MD.LED.LEDTypeEnum.Font
        s.Text("TeamNameHome") = "Lions"
        s.Text("TOLsPerGame") = "5"
        s.Text("SelectedThicknes") = "2"
        s.Picture("TeamLogoHome") = m_Logo
        s.Sound("Buzzer") = m_Wav
    End Sub

    Private Function Changed() As String
        ' Colors compare as ARGB integers and the time as its text, 00:12:34, matching how Seen
        ' joins them.
        Return "G|" & Color.Purple.ToArgb() & "|00:12:34|Up|Font|Lions|5|2|" & m_Logo & "|" & m_Wav
    End Function

    Private Shared Function Seen(ByVal s As OptionStore) As String
        Return String.Join("|", s("StartStopClock"), s.Color("Scores").ToArgb(), s.Time("PeriodLength"), s.ClockDirection("PeriodDirection"), s.DigitType("DigitType"),
                           s.Text("TeamNameHome"), s.Text("TOLsPerGame"), s.Text("SelectedThicknes"), s.Picture("TeamLogoHome"), s.Sound("Buzzer"))
    End Function

    <Test>
    Public Sub EveryDefaultKeyRunsItsActionFromEveryWindowAndOtherKeysDoNothing()
        ' Failures are gathered instead of asserted at once, so one run reports every window and
        ' key that went wrong.
        Dim sb As frmScoreboard = Forms.frmScoreboard, bad As New List(Of String)
        ' Each window must handle the default keys the same way as the controller.
        For Each w As Form In New Form() {Forms.frmController, sb, Forms.frmShotClock, Forms.frmDisplay2, Forms.frmDisplay3, Forms.frmDisplay384x144}
            ' Reset for each window, so every pass starts from the same new game and the expected
            ' strings hold for each.
            ResetAll()
            Dim buzz As MD.Common.PlaySound = DirectCast(GetField(sb, "psBuzzer"), MD.Common.PlaySound)
            ' An empty location keeps the buzzer from playing a file; looping is checked instead.
            buzz.SoundLocation = ""
            ' Presses the keys in order on the window under test; if the probe's value differs, it
            ' records the window, the keys and that value.
            Dim check = Sub(ks As Keys(), probe As Func(Of String), expected As String)
                For Each k As Keys In ks
                    Press(k, w)
                Next
                If probe() <> expected Then bad.Add(w.Name & " " & String.Join(",", ks) & ": " & probe())
            End Sub
            ' Expected in State's order: scores, time-outs, period, downs, possession, period
            ' clock time, running and enabled, play clock time and running, and the timeout label.
            check({Keys.Y, Keys.U, Keys.I, Keys.O, Keys.H, Keys.J, Keys.K, Keys.L, Keys.Insert, Keys.PageUp, Keys.P, Keys.Delete, Keys.V},
                  AddressOf State, "12|12|2|2|2|2|None|00:20:00|False|True|00:00:25|False|False")
            ' Possession and 5:00 are set first, so the next keys visibly clear possession, bring
            ' the period clock back to 20:00 and set the play clock to 40.
            sb.PossLeft()
            sb.hPeriodTime.Time = TimeSpan.FromMinutes(5)
            check({Keys.Home, Keys.PageDown, Keys.X, Keys.R}, AddressOf State, "12|12|2|2|2|1|None|00:20:00|False|True|00:00:40|False|False")
            Dim running As Func(Of String) = Function() sb.hShotClockTime.Running & "|" & sb.hPeriodTime.Running
            ' Each pair runs twice: the first starts both clocks and the second stops them, so Z
            ' and S toggle.
            check({Keys.Z, Keys.S}, running, "True|True") : check({Keys.Z, Keys.S}, running, "False|False")
            ' C and Pause also toggle, checked through the period clock's Enabled and the timeout
            ' label.
            check({Keys.C}, Function() sb.hPeriodTime.Enabled.ToString(), "False") : check({Keys.C}, Function() sb.hPeriodTime.Enabled.ToString(), "True")
            check({Keys.Pause}, Function() sb.lblTimeout.Visible.ToString(), "True") : check({Keys.Pause}, Function() sb.lblTimeout.Visible.ToString(), "False")
            ' B sounds while held: down starts it, up stops it.
            CallPrivate(w, "OnKeyDown", New KeyEventArgs(Keys.B))
            If Not buzz.IsLooping Then bad.Add(w.Name & " B down: silent")
            ' Up is sent on its own after looping was checked, since Press sends down and up
            ' together.
            CallPrivate(w, "OnKeyUp", New KeyEventArgs(Keys.B))
            If buzz.IsLooping Then bad.Add(w.Name & " B up: still sounding")
            ' Stopped in any case, so a failure does not leave the buzzer sounding for the next
            ' window.
            buzz.StopPlaying()
            ' AnswerDialog returns Nothing when no new form appeared; answering No keeps the
            ' current game.
            If AnswerDialog("No", Sub() Press(Keys.N, w)) Is Nothing Then bad.Add(w.Name & " N: no question")
            ' State() here is taken before the presses run, so A and F12 must leave every field
            ' unchanged.
            check({Keys.A, Keys.F12}, AddressOf State, State())
        Next
        Assert.IsEmpty(bad)
    End Sub

    Private Shared Function State() As String
        Dim sb As frmScoreboard = Forms.frmScoreboard
        Return String.Join("|", sb.hScoreH.Value, sb.hScoreV.Value, sb.hTolH.Value, sb.hTolV.Value, sb.hPeriod.Value, sb.hDowns.Value, sb.PossIndicator,
                           sb.hPeriodTime.Time, sb.hPeriodTime.Running, sb.hPeriodTime.Enabled, sb.hShotClockTime.Time, sb.hShotClockTime.Running, sb.lblTimeout.Visible)
    End Function

    <Test>
    Public Sub SplashContinueSavesShowHelpForTheNextStart()
        ' The Before step unticks the box before Continue is pressed.
        AnswerDialog("Continue", Sub() Forms.frmSplash.ShowDialog(Forms.frmController), Sub(f) CType(f, frmSplash).chkShowHelp.Checked = False)
        Dim s As OptionStore = NextStart()
        ' The team name still at its default shows that the new start reads defaults for whatever
        ' was not changed.
        Assert.IsFalse(CBool(s.Text("ShowHelpAfterSplash")))
        Assert.AreEqual("Home Team", s.Text("TeamNameHome"))
    End Sub

    ''' <summary>Opens Options with F2 on the controller, lets Work change it, then presses Answer.</summary>
    Private Shared Sub OptionsDialog(ByVal Answer As String, ByVal Work As Action(Of frmOptions))
        ' A failure inside Work is held back so that the button is still pressed and the modal
        ' dialog closes before the test goes on.
        Dim failed As Exception = Nothing
        AnswerDialog(Answer, Sub() Press(Keys.F2), Sub(f)
            Try
                Work(CType(f, frmOptions))
            Catch ex As Exception
                failed = ex ' rethrown once the dialog is answered
            End Try
        End Sub)
        If failed IsNot Nothing Then Throw New Exception("in the dialog", failed)
    End Sub

    Private Shared Sub TypeKey(ByVal Box As Control, ByVal Key As Keys)
        ' The key setting control takes keys through its child named txtKey.
        CallPrivate(Box.Controls("txtKey"), "OnKeyDown", New KeyEventArgs(Key))
    End Sub

    <Test>
    Public Sub F2ShowsTheCurrentOptionsAndCancelChangesNothing()
        ' The store is changed without ApplyOptions, so the scoreboard still shows Home Team.
        Change(SBOptions)
        Dim shown As String = Nothing
        OptionsDialog("Cancel", Sub(o)
            ' Read before the edits below, so it holds what F2 showed.
            shown = String.Join("|", o.ksStartStopClock.KeyCode, o.csScores.SelectedColor.ToArgb(), o.tsPeriodLength.Time, o.cdsPeriodDirection.ClockDirectionSetting,
                o.dsDigitType.DigitTypeSetting, o.tsTeamNameHome.Text, o.udTOLsPerGame.Value, o.udSelectedThickness.Value, o.psTeamLogoHome.Picture, o.ssBuzzer.Sound)
            o.tsTeamNameHome.Text = "Zebras"
            TypeKey(o.ksStartStopClock, Keys.Q)
            o.csScores.SelectedColor = Color.Red
        End Sub)
        Assert.AreEqual(Changed(), shown)
        ' After Cancel, the store and the scoreboard are as they were before the dialog.
        Assert.AreEqual(Changed() & "|Home Team", Seen(SBOptions) & "|" & Forms.frmScoreboard.lblTeamNameHome.Text)
        Assert.IsNull(Registry.CurrentUser.OpenSubKey("Software\" & cProgramNameOptions), "Cancel saves nothing")
    End Sub

    <Test>
    Public Sub OkShowsEveryChangeAtOnceOnEveryWindowAndTheNextStartLoadsIt()
        OptionsDialog("OK", Sub(o)
            TypeKey(o.ksStartStopClock, Keys.G)
            ' Changed begins with G, so G must stay the key.
            TypeKey(o.ksStartStopClock, Keys.F1) ' disallowed: refused
            o.csScores.SelectedColor = Color.Purple
            o.tsPeriodLength.Time = New TimeSpan(0, 12, 34)
            o.cdsPeriodDirection.ClockDirectionSetting = CountDir.Up
            o.dsDigitType.DigitTypeSetting = MD.LED.LEDTypeEnum.Font
            o.tsTeamNameHome.Text = "Lions"
            o.udTOLsPerGame.Value = 5
            o.udSelectedThickness.Value = 2
            o.psTeamLogoHome.Picture = m_Logo
            o.ssBuzzer.Sound = m_Wav
            o.tsDown.Text = "Dn"
            o.tsShotClockLength2.Time = TimeSpan.FromSeconds(20)
            ' The shot clock window must show at once (asserted below), yet both boxes are read
            ' back as 0 at the next start.
            Click(o.chkShowShotClockScreen)
            Click(o.chkShowControlScreen)
        End Sub)
        Dim sb As frmScoreboard = Forms.frmScoreboard, c As frmController = Forms.frmController
        ' Values come in pairs, so each change must appear on both the scoreboard and the
        ' controller.
        Assert.AreEqual(String.Join("|", "Lions", "Lions", "Dn", "Dn", Color.Purple.ToArgb(), Color.Purple.ToArgb(), m_Logo, m_Logo, m_Wav, "Up", "00:12:34", "Font", "Font", 2, True),
                        String.Join("|", sb.lblTeamNameHome.Text, c.lblTeamNameHome.Text, sb.lblDown.Text, c.lblDown.Text, sb.lednScoreHome.ForeColor.ToArgb(),
                                    c.lednScoreHome.ForeColor.ToArgb(), sb.picTeamLogoHome.ImageLocation, c.picTeamLogoHome.ImageLocation,
                                    DirectCast(GetField(sb, "psBuzzer"), MD.Common.PlaySound).SoundLocation, sb.hPeriodTime.CountDirection, sb.hPeriodTime.CountUpToTime,
                                    sb.lednScoreHome.DigitType, c.lednScoreHome.DigitType, c.MyHighlight.Thickness, Forms.frmShotClock.Visible))
        ' A new game starts from the new options; the new key runs the clock, the old one no longer does.
        AnswerDialog("Yes", Sub() Press(Keys.N))
        ' The new game takes 5 time-outs from TOLsPerGame and, counting up, starts the period
        ' clock at 0:00.
        Dim newGame As String = String.Join("|", c.lednTolH.Text, sb.lednTolV.Text, sb.hPeriodTime.Time)
        Press(Keys.S)
        Dim sRan As Boolean = sb.hPeriodTime.Running
        Press(Keys.G)
        Dim gRan As Boolean = sb.hPeriodTime.Running
        ' Stopped so that V and the next tests start from a still clock.
        sb.hPeriodTime.Running = False
        ' V sets the play clock to ShotClockLength2, now 20 s; with defaults it gave 25 s in the
        ' key test.
        Press(Keys.V)
        Assert.AreEqual("5|5|00:00:00|False|True|00:00:20", String.Join("|", newGame, sRan, gRan, sb.hShotClockTime.Time))
        ' A sound file that is missing stays silent.
        Assert.DoesNotThrow(Sub() Press(Keys.B))
        ' The next start loads every change, but opens without the shot clock window.
        Dim s As OptionStore = NextStart()
        ' Seen on the loaded store must match Changed, so every kind of value survived saving.
        Assert.AreEqual(Changed() & "|Dn|00:00:20|0|0", String.Join("|", Seen(s), s.Text("Down"), s.Time("ShotClockLength2"), s.Text("ShowShotClockScreen"), s.Text("ShowControlScreen")))
    End Sub

    <Test>
    Public Sub ResetButtonsAskThenRestoreDefaultsAndDefaultRestoresASound()
        Dim asked As New List(Of String)
        OptionsDialog("OK", Sub(o)
            TypeKey(o.ksStartStopClock, Keys.G)
            o.csScores.SelectedColor = Color.Purple
            o.tsDown.Text = "Dn"
            o.tsTitle.Text = "Stadium"
            o.ssBuzzer.Sound = m_Wav
            ' State is recorded before each round, that is, before the No round and after it, so
            ' two matches show No kept every change; the Yes round then resets.
            For Each answer As String In {"No", "Yes"}
                asked.Add(String.Join("|", o.ksStartStopClock.KeyCode, o.csScores.SelectedColor.ToArgb(), o.tsDown.Text))
                For Each b As Button In {o.btnResetKeys, o.btnResetColors, o.btnResetAllText}
                    If AnswerDialog(answer, Sub() Click(b)) Is Nothing Then asked.Add(b.Name & " did not ask")
                Next
            Next
            ' The sound control's Default button puts the buzzer's default sound back.
            Click(AllControls(o.ssBuzzer).First(Function(x) x.Text = "Default"))
        End Sub)
        Dim kept As String = "G|" & Color.Purple.ToArgb() & "|Dn"
        Assert.AreEqual({kept, kept}, asked, "each reset asks, and No keeps the changes")
        ' After Yes, keys, colors and the Down text are back at defaults, yet Title stays Stadium,
        ' so the all-text reset leaves the title alone; the buzzer has its default sound.
        Assert.AreEqual(String.Join("|", "S", Color.Orange.ToArgb(), "Down", "Stadium", Defaults.SoundDefault("Buzzer")),
                        String.Join("|", SBOptions("StartStopClock"), SBOptions.Color("Scores").ToArgb(), SBOptions.Text("Down"), SBOptions.Text("Title"), SBOptions.Sound("Buzzer")))
    End Sub

    <Test>
    Public Sub PrintSendsTheKeyTabToThePrinterChosen()
        ' The print dialogs need an installed printer; without one the test is skipped.
        If Drawing.Printing.PrinterSettings.InstalledPrinters.Count = 0 Then Assert.Ignore("No printer: needs CUPS running with a queue")
        Dim ps As String = IO.Path.Combine(m_Dir, "keys.ps"), printedOnCancel As Boolean
        ' Ticks Print to file in the print dialog, so the output goes to PrintFileName.
        Dim toFile As Action(Of Form) = Sub(d) AllControls(d).OfType(Of CheckBox).First(Function(x) x.Text.Replace("&", "") = "Print to file").Checked = True
        OptionsDialog("Cancel", Sub(o)
            o.PrintDialog1.PrinterSettings.PrintFileName = ps
            AnswerDialog("Cancel", Sub() Click(o.btnPrintForm), toFile)
            ' Checked between the two prints, so a file found later can only come from the OK one.
            printedOnCancel = IO.File.Exists(ps)
            AnswerDialog("OK", Sub() Click(o.btnPrintForm), toFile)
        End Sub)
        Assert.IsFalse(printedOnCancel, "Cancel prints nothing")
        Assert.IsTrue(IO.File.Exists(ps), "OK prints to the printer chosen")
        Dim doc As String = IO.File.ReadAllText(ps)
        ' DocumentMedia gives the page width and then the height in points; a width above the
        ' height means landscape.
        Dim media As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(doc, "%%DocumentMedia: \S+ (\d+) (\d+)")
        Assert.That(doc, Does.StartWith("%!PS").And.Contain("%%Pages: 1"))
        Assert.Greater(CInt(media.Groups(1).Value), CInt(media.Groups(2).Value), "landscape")
    End Sub

End Class
