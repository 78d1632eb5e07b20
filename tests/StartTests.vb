Imports Football_Scoreboard_Pro

<TestFixture>
Public Class StartTests

    <Test>
    Public Sub TheStartCommandEndsByItselfAtTheLicenceCheck()
        Dim sFolder As String = AppDomain.CurrentDomain.BaseDirectory
        ' Runs the built program as its own process under mono with both outputs captured, so its
        ' full startup runs, licence check included.
        Dim psi As New ProcessStartInfo("mono", """" & IO.Path.Combine(sFolder, "App.exe") & """") With {
            .UseShellExecute = False, .WorkingDirectory = sFolder,
            .RedirectStandardOutput = True, .RedirectStandardError = True}
        ' MONO_IOMAP=all makes Mono match file paths without regard to case and accept
        ' backslashes.
        psi.EnvironmentVariables("MONO_IOMAP") = "all"

        Using p As Process = Process.Start(psi)
            ' Both streams are read asynchronously before the wait, so a full pipe cannot stall
            ' the process.
            Dim tOut = p.StandardOutput.ReadToEndAsync(), tErr = p.StandardError.ReadToEndAsync()
            Dim Ended As Boolean = p.WaitForExit(60000)
            ' After the timeout the process is killed, and the plain wait then lets it end before
            ' ExitCode is read.
            If Not Ended Then p.Kill()
            p.WaitForExit()
            Dim sAll As String = tOut.Result & tErr.Result
            Assert.IsTrue(Ended, "still running after 60 s (a window left open?): " & sAll)
            Assert.AreEqual(0, p.ExitCode, sAll)
            ' The licence message is expected on standard error, and no exception may appear in
            ' either stream.
            StringAssert.Contains("this copy is not registered", tErr.Result)
            StringAssert.DoesNotContain("Exception", sAll)
        End Using
    End Sub

    <Test>
    Public Sub TheChosenDisplayShowsAloneAndOnlyRegisteredScreensAreOffered()
        ResetAll()
        Dim c As frmController = Forms.frmController
        ' The controller's list of screen options; four are added here and cleared in Finally.
        Dim oAll = DirectCast(GetField(c, "m_oAllScreenOptions"), List(Of CustomScreenChooserOption))
        Dim oScreens As CustomScreenChooserOption() = {
            New CustomScreenChooserOption("Display Screen A", "", Forms.frmScoreboard, 1132),
            New CustomScreenChooserOption("Display Screen S", "", Forms.frmDisplay2, 1134),
            New CustomScreenChooserOption("Display Screen AD-20", "", Forms.frmDisplay3, 1133),
            New CustomScreenChooserOption("Display Screen A-144", "", Forms.frmDisplay384x144, 1150)}
        oAll.AddRange(oScreens)
        Try
            ' Showing the S screen must leave it the only visible one of the four.
            CallPrivate(c, "ShowDisplayScreen", oScreens(1))
            Assert.AreEqual({False, True, False, False}, oScreens.Select(Function(o) o.Form.Visible).ToArray())

            ' The licence stand-in registers no code: nothing is usable and no chooser opens.
            Dim oChosen As Object = oScreens(0)
            ' AnswerDialog returns Nothing when no dialog opened, and the method returns Nothing
            ' too.
            Assert.IsNull(AnswerDialog("Exit", Sub() oChosen = CallPrivate(c, "GetDisplayScreenToShow")))
            Assert.IsNull(oChosen)

            ' The chooser lists the usable screens in order and returns the row picked, or Nothing for Exit.
            Dim oUsable As New List(Of CustomScreenChooserOption)(oScreens.Skip(1))
            Dim sNames As String = ""
            ' The Before step reads the row texts, then moves the selection from the first row to
            ' the third.
            AnswerDialog("OK", Sub() oChosen = CallPrivate(c, "ShowScreenChooser", oUsable),
                         Sub(f)
                             Dim lv As ListView = AllControls(f).OfType(Of ListView)().Single()
                             sNames = String.Join(",", lv.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
                             lv.Items(0).Selected = False
                             lv.Items(2).Selected = True
                         End Sub)
            Assert.AreEqual("Display Screen S,Display Screen AD-20,Display Screen A-144", sNames)
            ' The third usable row is the A-144 screen.
            Assert.AreSame(oScreens(3), oChosen)
            AnswerDialog("Exit", Sub() oChosen = CallPrivate(c, "ShowScreenChooser", oUsable))
            Assert.IsNull(oChosen)
        Finally
            ' Puts the scoreboard back as the display and empties the list, so later tests see the
            ' starting state.
            CallPrivate(c, "ShowDisplayScreen", oScreens(0))
            oAll.Clear()
        End Try
    End Sub

End Class
