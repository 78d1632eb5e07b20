Imports Football_Scoreboard_Pro
Imports Microsoft.Win32
Imports MD.Common

<TestFixture>
Public Class WindowTests

    ''' <summary>
    ''' The registry key under which the shot clock window keeps its place; TearDown deletes it so
    ''' each run starts with nothing saved.
    ''' </summary>
    Private Const cShotClockRegistryName As String = "Acme Sports Displays - Football Scoreboard Pro"

    <SetUp>
    Public Sub SetUp()
        ResetAll()
    End Sub

    <TearDown>
    Public Sub TearDown()
        ResetAll()
        Registry.CurrentUser.DeleteSubKeyTree("Software\" & cShotClockRegistryName, False)
    End Sub

    <Test>
    Public Sub WindowsStretchGoFullScreenReopenWhereClosedAndAskBeforeClosing()
        Dim c As frmController = Forms.frmController
        ' The first layout and fonts, kept to check the scaling and the return to them.
        Dim oOriginal As Rectangle = c.Bounds
        Dim oLed As Rectangle = c.lednScoreHome.Bounds
        Dim sLedFont As Single = c.lednScoreHome.Font.Size
        Dim sTitleFont As Single = c.lblTitle.Font.Size
        Try
            ' Dragged 10% wider and 50% taller: bounds follow each axis, fonts the smaller ratio.
            c.ClientSize = New Size(CInt(c.ClientSize.Width * 1.1), CInt(c.ClientSize.Height * 1.5))
            Pump(100)
            ' Fonts grow by 1.1; bounds may be off by 2 px from rounding, and the LED font by 0.05
            ' pt.
            Assert.AreEqual(oLed.Width * 1.1, c.lednScoreHome.Width, 2)
            Assert.AreEqual(oLed.Height * 1.5, c.lednScoreHome.Height, 2)
            Assert.AreEqual(sLedFont * 1.1, c.lednScoreHome.Font.Size, 0.05)
            Assert.Greater(c.lblTitle.Font.Size, sTitleFont)
            ' The team names share the largest size at which both fit.
            Dim oNames As Control() = {c.lblTeamNameHome, c.lblTeamNameVisitor}
            ' Both names get one size: it fits, and 0.5 pt more does not.
            Dim sNames As Single = c.lblTeamNameHome.Font.Size
            Assert.AreEqual(sNames, c.lblTeamNameVisitor.Font.Size)
            Assert.IsTrue(oNames.All(Function(x) Fits(x, sNames)))
            Assert.IsFalse(oNames.All(Function(x) Fits(x, sNames + 0.5!)))

            ' Back at its first size the layout is as it was, with no drift.
            c.Bounds = oOriginal
            Pump(100)
            ' Equal bounds after the round trip show that the sizes are not built up step by step.
            Assert.AreEqual(oLed, c.lednScoreHome.Bounds)
            Assert.AreEqual(sLedFont, c.lednScoreHome.Font.Size, 0.01)

            ' The display windows stretch their controls the same way.
            For Each w As Form In New Form() {Forms.frmScoreboard, Forms.frmDisplay2, Forms.frmDisplay3}
                ' Each window's visibility and size are kept so it is put back as found after the
                ' doubling check.
                Dim bShown As Boolean = w.Visible, oClient As Size = w.ClientSize
                w.Show()
                Dim oScore As Control = w.Controls.Find("lednScoreHome", True)(0)
                Dim lWidth As Integer = oScore.Width
                w.ClientSize = New Size(oClient.Width * 2, oClient.Height)
                Pump(100)
                Assert.AreEqual(lWidth * 2, oScore.Width, 2, w.Name)
                w.ClientSize = oClient
                w.Visible = bShown
            Next

            ' F11 fills the screen without a border; a second F11 restores the exact bounds and
            ' the sizable border.
            Press(Keys.F11, c)
            Assert.AreEqual(Screen.FromControl(c).Bounds, c.Bounds)
            Assert.AreEqual(FormBorderStyle.None, c.FormBorderStyle)
            Press(Keys.F11, c)
            Assert.AreEqual(oOriginal, c.Bounds)
            Assert.AreEqual(FormBorderStyle.Sizable, c.FormBorderStyle)

            ' A shot clock window opened with nothing saved keeps its own size. Closed while full
            ' screen, the next one opens where and as large as it was before F11.
            Dim oPlace As New Rectangle(60, 50, 500, 300)
            Using s As New frmShotClock
                Dim oOwn As Size = s.Size
                s.Show()
                Pump(100)
                Assert.AreEqual(oOwn, s.Size)
                s.Bounds = oPlace
                Pump(100)
                Press(Keys.F11, s)
                Assert.AreEqual(Screen.FromControl(s).Bounds, s.Bounds)
                ' The close handler is called directly so the place is saved without closing the
                ' window, which would ask a question; Hide then takes it off screen.
                CallPrivate(s, "frmShotClock_FormClosed", s, New FormClosedEventArgs(CloseReason.UserClosing))
                s.Hide()
            End Using
            Using s As New frmShotClock
                s.Show()
                Pump(100)
                ' The saved place is the one from before F11, not the full screen.
                Assert.AreEqual(oPlace, s.Bounds)
                s.Hide()
            End Using

            ' Closing any window asks, and No keeps it open.
            SBOptions.Text("ShowShotClockScreen") = "1"
            ' ApplyOptions with ShowShotClockScreen on makes the shot clock window visible for the
            ' close check.
            Forms.frmScoreboard.ApplyOptions()
            For Each f As Form In New Form() {c, Forms.frmShotClock, Forms.frmScoreboard}
                ' The question's control texts are Yes and No; answering No must keep each form
                ' open and undisposed.
                Assert.AreEqual("Yes|No", AnswerDialog("No", Sub() f.Close()), f.Name)
                Assert.IsTrue(f.Visible AndAlso Not f.IsDisposed, f.Name)
            Next
        Finally
            ' Restored even when an assertion fails, so later tests get the first layout.
            c.Bounds = oOriginal
            Pump(100)
        End Try
    End Sub

    <Test>
    Public Sub EnteringAnLedFramesItInTheOptionsHighlightAndAButtonRemovesIt()
        ' With a thickness of 4, the frame is the LED grown by 4 px on each side.
        SBOptions.Text("SelectedThicknes") = "4"
        SBOptions.Color("SelectedElement") = Color.Lime
        SBOptions.Text("ShowShotClockScreen") = "1"
        Forms.frmScoreboard.ApplyOptions()

        Dim oLeds As Control() = {Forms.frmController.lednToGo, Forms.frmShotClock.lednShotClock}
        Dim oFrames As Highlight() = {Forms.frmController.MyHighlight, Forms.frmShotClock.MyHighlight}
        For i As Integer = 0 To 1
            Dim oLed As Control = oLeds(i), h As Highlight = oFrames(i)
            ' OnEnter is called directly, as focus arriving would call it.
            CallPrivate(oLed, "OnEnter", EventArgs.Empty)
            Assert.IsTrue(h.Visible, oLed.Name)
            Assert.AreEqual(Rectangle.Inflate(oLed.Bounds, 4, 4), h.Bounds, oLed.Name)
            Assert.AreEqual(Color.Lime.ToArgb(), h.BackColor.ToArgb(), oLed.Name)
            ' Just behind the LED, so the LED stays on top of its frame.
            Assert.AreEqual(oLed.Parent.Controls.GetChildIndex(oLed) + 1, oLed.Parent.Controls.GetChildIndex(h), oLed.Name)
        Next

        ' Entering a button must hide the frame.
        CallPrivate(Forms.frmController.btnScoreHomePlus1, "OnEnter", EventArgs.Empty)
        Assert.IsFalse(Forms.frmController.MyHighlight.Visible)
    End Sub

    Private Shared Function Fits(ByVal Label As Control, ByVal Size As Single) As Boolean
        Using oFont As New Font(Label.Font.FontFamily, Size, Label.Font.Style)
            ' Measured at the label's width with unlimited height and word wrapping, with NoPrefix
            ' so that an & prints as itself.
            Dim oNeeded As Size = TextRenderer.MeasureText(Label.Text, oFont, New Size(Label.ClientSize.Width, Integer.MaxValue), TextFormatFlags.WordBreak Or TextFormatFlags.NoPrefix)
            Return oNeeded.Width <= Label.ClientSize.Width AndAlso oNeeded.Height <= Label.ClientSize.Height
        End Using
    End Function

End Class
