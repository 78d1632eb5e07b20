' Runs the options dialog for the scoreboard program: Load copies the live SBOptions into a
' private working store, binds the key and color selectors to it and fills every other control
' from it. Each change handler writes its control's new value straight back into that working
' store, so nothing the user edits reaches SBOptions until the form closes. On close, an OK result
' copies the working store over SBOptions and saves it to the registry, while any other result
' simply drops the copy. The Reset buttons and the sound Default buttons refill controls from
' default values inside the same working store.
Namespace Football_Scoreboard_Pro
Public Class frmOptions
    ''' <summary>
    ''' Working copy of the options that the dialog edits. It is separate from SBOptions so that
    ''' cancelling leaves the program's settings untouched.
    ''' </summary>
    Private PageOptionStore As New GALRARIX.Options.OptionStore
    ''' <summary>
    ''' Both transfer helpers are built around the same PageOptionStore instance during field
    ''' initialization, before Load runs, so they later read and write the store that Load fills
    ''' with Copy.
    ''' </summary>
    Private KeyT As New GALRARIX.Options.KeyTransfer(PageOptionStore)
    Private ColorT As New GALRARIX.Options.ColorTransfer(PageOptionStore)

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub

    Private Sub tsTitle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsTitle.Load

    End Sub


    ''' <summary>
    ''' Runs after the form has closed, whether through btnOk, btnCancel or the window's close box.
    ''' Only an OK result commits: the working store is copied over SBOptions first and then
    ''' persisted, so the registry receives the edited values. Any other result, such as Cancel,
    ''' discards every edit, because SBOptions was never written during editing.
    ''' </summary>
    Private Sub frmOptions_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            SBOptions.Copy(PageOptionStore)
            SBOptions.SaveToRegistry(cProgramNameOptions)
        End If
        Me.Dispose()
    End Sub

    Private Sub frmOptions_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' Copy must come first, because the transfers and the direct reads below all pull their values
    ''' from PageOptionStore. Setting a control's value here can raise that control's change
    ''' handler, which writes the same value straight back into the store, so the load itself does
    ''' not alter any setting.
    ''' </summary>
    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        PageOptionStore.Copy(SBOptions)
        ' Every key selector is registered with its option name before LoadFromStore runs, so that
        ' call sees the full set of selectors. Two selectors use names that differ from their
        ' control: ksResetShotClock1 maps to "ResetShotClock" and ksResetDowns maps to
        ' "ResetDown".
        KeyT.AddKeySelect(ksStartStopClock, "StartStopClock")
        KeyT.AddKeySelect(ksResetClock, "ResetClock")
        KeyT.AddKeySelect(ksResetShotClock1, "ResetShotClock")
        KeyT.AddKeySelect(ksResetShotClock2, "ResetShotClock2")
        KeyT.AddKeySelect(ksStartStopShotClock, "StartStopShotClock")
        KeyT.AddKeySelect(ksGameClockSwitch, "GameClockSwitch")
        KeyT.AddKeySelect(ksBuzzer, "Buzzer")
        KeyT.AddKeySelect(ksClearValue, "ClearValue")
        KeyT.AddKeySelect(ksHomeScorePlus1, "HomeScorePlus1")
        KeyT.AddKeySelect(ksHomeScorePlus2, "HomeScorePlus2")
        KeyT.AddKeySelect(ksHomeScorePlus3, "HomeScorePlus3")
        KeyT.AddKeySelect(ksHomeScorePlus6, "HomeScorePlus6")
        KeyT.AddKeySelect(ksHomeTOLMinus1, "HomeTOLMinus1")
        KeyT.AddKeySelect(ksVisitorScorePlus1, "VisitorScorePlus1")
        KeyT.AddKeySelect(ksVisitorScorePlus2, "VisitorScorePlus2")
        KeyT.AddKeySelect(ksVisitorScorePlus3, "VisitorScorePlus3")
        KeyT.AddKeySelect(ksVisitorScorePlus6, "VisitorScorePlus6")
        KeyT.AddKeySelect(ksVisitorTOLMinus1, "VisitorTOLMinus1")
        KeyT.AddKeySelect(ksPeriodPlus1, "PeriodPlus1")
        KeyT.AddKeySelect(ksNewGame, "NewGame")
        KeyT.AddKeySelect(ksNoPoss, "NoPoss")
        KeyT.AddKeySelect(ksDownPlus1, "DownPlus1")
        KeyT.AddKeySelect(ksResetDowns, "ResetDown")
        KeyT.AddKeySelect(ksTimeOut, "TimeOut")
        KeyT.LoadFromStore("")

        ' Colors follow the same pattern as keys: register each selector with its option name,
        ' then load them all at once. btnResetColors later reuses these same registrations.
        ColorT.AddColorSelect(csFormBackground, "FormBackground")
        ColorT.AddColorSelect(csNumberBackground, "NumberBackground")
        ColorT.AddColorSelect(csShotClockTime, "ShotClock")
        ColorT.AddColorSelect(csPeriod, "Period")
        ColorT.AddColorSelect(csScores, "Scores")
        ColorT.AddColorSelect(csText, "Text")
        ColorT.AddColorSelect(csPeriodTime, "PeriodTime")
        ColorT.AddColorSelect(csPossLights, "PossLights")
        ColorT.AddColorSelect(csSelectedElement, "SelectedElement")
        ColorT.LoadFromStore("")

        ' The stored value is converted implicitly to the NumericUpDown's Decimal Value. A value
        ' outside the control's Minimum and Maximum would make NumericUpDown throw, so the stored
        ' number has to fit the range set on the form.
        udSelectedThickness.Value = PageOptionStore.Text("SelectedThicknes")

        tsTeamNameHome.Text = PageOptionStore.Text("TeamNameHome")
        tsTeamNameVisitor.Text = PageOptionStore.Text("TeamNameVisitor")

        psTeamLogoHome.Picture = PageOptionStore.Picture("TeamLogoHome")
        psTeamLogoVisitor.Picture = PageOptionStore.Picture("TeamLogoVisitor")

        psScoreboard.Picture = PageOptionStore.Picture("ScoreboardPicture")

        udTOLsPerGame.Value = PageOptionStore.Text("TOLsPerGame")

        ssBuzzer.Sound = PageOptionStore.Sound("Buzzer")
        ssEndOfPeriod.Sound = PageOptionStore.Sound("EndOfPeriod")
        ssShotClockExpiration.Sound = PageOptionStore.Sound("ShotClockExpiration")
        ssEndOfTimeout.Sound = PageOptionStore.Sound("EndOfTimeOut")

        tsTitle.Text = PageOptionStore.Text("Title")
        tsPeriodHalf.Text = PageOptionStore.Text("PeriodHalf")
        tsPlayClock.Text = PageOptionStore.Text("PlayClock")
        tsTol.Text = PageOptionStore.Text("Tol")
        tsDown.Text = PageOptionStore.Text("Down")
        tsToGo.Text = PageOptionStore.Text("ToGo")
        tsBallOn.Text = PageOptionStore.Text("BallOn")
        tsPeriodLength.Time = PageOptionStore.Time("PeriodLength")
        tsTimeOutLength.Time = PageOptionStore.Time("TimeOutLength")
        tsShotClockLength1.Time = PageOptionStore.Time("ShotClockLength")
        tsShotClockLength2.Time = PageOptionStore.Time("ShotClockLength2")

        cdsPeriodDirection.ClockDirectionSetting = PageOptionStore.ClockDirection("PeriodDirection")
        ' A CheckState enum value is read from a Text entry through VB's implicit conversion. The
        ' matching Click handlers store the enum value the same way, so a round trip keeps
        ' Unchecked, Checked or Indeterminate.
        chkShowControlScreen.CheckState = PageOptionStore.Text("ShowControlScreen")
        chkShowShotClockScreen.CheckState = PageOptionStore.Text("ShowShotClockScreen")
        chkSaveWindowState.CheckState = PageOptionStore.Text("SaveWindowState")
        dsDigitType.DigitTypeSetting = PageOptionStore.DigitType("DigitType")
    End Sub


    ''' <summary>
    ''' Setting DialogResult before Close is what tells FormClosed whether to commit the edits.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reset happens only after the user answers Yes. The helper then reloads every registered key
    ''' selector from the defaults held by the working store, and SBOptions is still untouched until
    ''' OK.
    ''' </summary>
    Private Sub btnResetKeys_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetKeys.Click
        If MsgBox("Are you sure you want to reset all keys?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Reset All Keys?") = MsgBoxResult.Yes Then
            KeyT.LoadFromDefaults("")
        End If
    End Sub

    Private Sub btnResetColors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetColors.Click
        If MsgBox("Are you sure you want to reset all colors?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Reset All Colors?") = MsgBoxResult.Yes Then
            ColorT.LoadFromDefaults("")
        End If

    End Sub

    Private Sub udSelectedThickness_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udSelectedThickness.ValueChanged
        ' The "SelectedThicknes" key has to match the one read in Load exactly, or the thickness
        ' would be saved under one name and loaded from another.
        PageOptionStore.Text("SelectedThicknes") = udSelectedThickness.Value
    End Sub

    Private Sub tsTeamNameHome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsTeamNameHome.TextChanged
        PageOptionStore.Text("TeamNameHome") = tsTeamNameHome.Text
    End Sub

    Private Sub tsTeamNameVisitor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsTeamNameVisitor.TextChanged
        PageOptionStore.Text("TeamNameVisitor") = tsTeamNameVisitor.Text
    End Sub


    ''' <summary>
    ''' The picture selectors report the new picture as a string, and that string is stored as it
    ''' stands.
    ''' </summary>
    Private Sub psTeamLogoHome_PictureChanged(ByRef sender As GALRARIX.Options.PictureSelect, ByVal NewPicture As String) Handles psTeamLogoHome.PictureChanged
        PageOptionStore.Picture("TeamLogoHome") = NewPicture
    End Sub

    Private Sub psTeamLogoVisitor_PictureChanged(ByRef sender As GALRARIX.Options.PictureSelect, ByVal NewPicture As String) Handles psTeamLogoVisitor.PictureChanged
        PageOptionStore.Picture("TeamLogoVisitor") = NewPicture
    End Sub

    Private Sub ssBuzzer_SoundChanged(ByRef sender As GALRARIX.Options.SoundSelect, ByVal NewSound As String) Handles ssBuzzer.SoundChanged
        PageOptionStore.Sound("Buzzer") = NewSound
    End Sub

    Private Sub ssEndOfPeriod_SoundChanged(ByRef sender As GALRARIX.Options.SoundSelect, ByVal NewSound As String) Handles ssEndOfPeriod.SoundChanged
        PageOptionStore.Sound("EndOfPeriod") = NewSound
    End Sub

    ''' <summary>
    ''' The store is not written here. The Buzzer entry changes only if setting Sound raises
    ''' SoundChanged, which is handled by ssBuzzer_SoundChanged.
    ''' </summary>
    Private Sub ssBuzzer_DefaultClicked(ByRef sender As GALRARIX.Options.SoundSelect) Handles ssBuzzer.DefaultClicked
        ssBuzzer.Sound = PageOptionStore.SoundDefault("Buzzer")
    End Sub

    Private Sub ssEndOfPeriod_DefaultClicked(ByRef sender As GALRARIX.Options.SoundSelect) Handles ssEndOfPeriod.DefaultClicked
        ssEndOfPeriod.Sound = PageOptionStore.SoundDefault("EndOfPeriod")
    End Sub

    Private Sub tsTitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsTitle.TextChanged
        PageOptionStore.Text("Title") = tsTitle.Text
    End Sub

    Private Sub tsPeriodHalf_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsPeriodHalf.TextChanged
        PageOptionStore.Text("PeriodHalf") = tsPeriodHalf.Text
    End Sub

    ''' <summary>
    ''' Stores the selected LED digit type enum. Load reads it back with DigitType("DigitType").
    ''' </summary>
    Private Sub dsDigitType_DigitTypeChanged(ByRef sender As GALRARIX.Options.DigitTypeSelect, ByVal NewSetting As MD.LED.LEDTypeEnum) Handles dsDigitType.DigitTypeChanged
        PageOptionStore.DigitType("DigitType") = NewSetting
    End Sub

    ''' <summary>
    ''' Time options hold a TimeSpan. For example, picking 15 minutes stores
    ''' TimeSpan.FromMinutes(15) under "PeriodLength", and Load returns it through
    ''' Time("PeriodLength").
    ''' </summary>
    Private Sub tsPeriodLength_TimeChanged(ByRef sender As GALRARIX.Options.TimeSelect, ByVal NewTime As System.TimeSpan) Handles tsPeriodLength.TimeChanged
        PageOptionStore.Time("PeriodLength") = NewTime
    End Sub

    Private Sub ksBuzzer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ksBuzzer.Load

    End Sub

    Private Sub psScoreboard_PictureChanged(ByRef sender As GALRARIX.Options.PictureSelect, ByVal NewPicture As String) Handles psScoreboard.PictureChanged
        PageOptionStore.Picture("ScoreboardPicture") = NewPicture
    End Sub

    ''' <summary>
    ''' The handler name lacks the "1" suffix, but the Handles clause ties it to tsShotClockLength1,
    ''' which maps to the "ShotClockLength" key used in Load.
    ''' </summary>
    Private Sub tsShotClockLength_TimeChanged(ByRef sender As GALRARIX.Options.TimeSelect, ByVal NewTime As System.TimeSpan) Handles tsShotClockLength1.TimeChanged
        PageOptionStore.Time("ShotClockLength") = NewTime
    End Sub

    Private Sub udTOLsPerGame_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udTOLsPerGame.ValueChanged
        PageOptionStore.Text("TOLsPerGame") = udTOLsPerGame.Value
    End Sub

    ''' <summary>
    ''' Handles Click rather than CheckedChanged, so the programmatic assignment in Load does not
    ''' trigger it. By the time Click fires, a user click has already toggled the box, so CheckState
    ''' holds the new value.
    ''' </summary>
    Private Sub chkShowShotClockScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowShotClockScreen.Click
        PageOptionStore.Text("ShowShotClockScreen") = chkShowShotClockScreen.CheckState
    End Sub

    Private Sub ssShotClockExpiration_DefaultClicked(ByRef sender As GALRARIX.Options.SoundSelect) Handles ssShotClockExpiration.DefaultClicked
        ssShotClockExpiration.Sound = PageOptionStore.SoundDefault("ShotClockExpiration")
    End Sub

    Private Sub ssShotClockExpiration_SoundChanged(ByRef sender As GALRARIX.Options.SoundSelect, ByVal NewSound As String) Handles ssShotClockExpiration.SoundChanged
        PageOptionStore.Sound("ShotClockExpiration") = NewSound
    End Sub

    ''' <summary>
    ''' Stores whether the period clock counts up or down, using the TimeKeeper's count direction
    ''' enum.
    ''' </summary>
    Private Sub cdsPeriodDirection_ClockDirectionChanged(ByRef sender As GALRARIX.Options.ClockDirectionSelect, ByVal NewSetting As MD.Timing.TimeKeeper.CountDirectionEnum) Handles cdsPeriodDirection.ClockDirectionChanged
        PageOptionStore.ClockDirection("PeriodDirection") = NewSetting
    End Sub

    Private Sub tsShotClockLength2_TimeChanged(ByRef sender As GALRARIX.Options.TimeSelect, ByVal NewTime As System.TimeSpan) Handles tsShotClockLength2.TimeChanged
        PageOptionStore.Time("ShotClockLength2") = NewTime
    End Sub



    ''' <summary>
    ''' Printing goes ahead for any dialog result other than Cancel. The printer chosen in the
    ''' dialog is taken over and then forced to landscape before only the form's client area is
    ''' printed, so the title bar and borders are left out.
    ''' </summary>
    Private Sub btnPrintForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintForm.Click
        If PrintDialog1.ShowDialog(Me) <> Windows.Forms.DialogResult.Cancel Then
            PrintForm1.PrinterSettings = PrintDialog1.PrinterSettings
            PrintForm1.PrinterSettings.DefaultPageSettings.Landscape = True
            PrintForm1.Print(Me, Microsoft.VisualBasic.PowerPacks.Printing.PrintForm.PrintOption.ClientAreaOnly)
        End If
    End Sub

    Private Sub chkShowControlScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowControlScreen.Click
        PageOptionStore.Text("ShowControlScreen") = chkShowControlScreen.CheckState
    End Sub

    Private Sub chkSaveWindowState_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSaveWindowState.Click
        PageOptionStore.Text("SaveWindowState") = chkSaveWindowState.CheckState
    End Sub

    Private Sub ssEndOfTimeout_DefaultClicked(ByRef sender As GALRARIX.Options.SoundSelect) Handles ssEndOfTimeout.DefaultClicked
        ssEndOfTimeout.Sound = PageOptionStore.SoundDefault("EndOfTimeOut")
    End Sub

    Private Sub ssEndOfTimeout_SoundChanged(ByRef sender As GALRARIX.Options.SoundSelect, ByVal NewSound As String) Handles ssEndOfTimeout.SoundChanged
        PageOptionStore.Sound("EndOfTimeOut") = NewSound
    End Sub

    ''' <summary>
    ''' Stores the timeout length as a TimeSpan, the same way the period and shot clock lengths are
    ''' stored.
    ''' </summary>
    Private Sub tsTimeOutLength_TimeChanged(ByRef sender As GALRARIX.Options.TimeSelect, ByVal NewTime As System.TimeSpan) Handles tsTimeOutLength.TimeChanged
        PageOptionStore.Time("TimeOutLength") = NewTime
    End Sub


    Private Sub tsPlayClock_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsPlayClock.TextChanged
        PageOptionStore.Text("PlayClock") = tsPlayClock.Text
    End Sub

    Private Sub tsTol_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsTol.TextChanged
        PageOptionStore.Text("Tol") = tsTol.Text
    End Sub

    Private Sub tsDown_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsDown.TextChanged
        PageOptionStore.Text("Down") = tsDown.Text
    End Sub

    Private Sub tsToGo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsToGo.TextChanged
        PageOptionStore.Text("ToGo") = tsToGo.Text
    End Sub

    Private Sub tsBallOn_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsBallOn.TextChanged
        PageOptionStore.Text("BallOn") = tsBallOn.Text
    End Sub

    ''' <summary>
    ''' The controls are reset rather than the store. Each assignment raises that control's
    ''' TextChanged handler, and that handler is what writes the default label into PageOptionStore.
    ''' For example, setting tsDown.Text to "Down" runs tsDown_TextChanged, which stores "Down"
    ''' under the "Down" key.
    ''' </summary>
    Private Sub btnResetAllText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetAllText.Click
        If MsgBox("Are you sure you want to reset all text?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Reset All Text?") = MsgBoxResult.Yes Then

            tsPeriodHalf.Text = "Qtr"
            tsPlayClock.Text = "Play Clock"
            tsTol.Text = "T.O.L."
            tsDown.Text = "Down"
            tsToGo.Text = "To Go"
            tsBallOn.Text = "Ball On"

        End If
    End Sub

End Class
End Namespace
