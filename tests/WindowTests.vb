Imports Football_Scoreboard_Pro
Imports Microsoft.Win32
Imports MD.Common

<TestFixture>
Public Class WindowTests

    Private Const cOwnRegistryName As String = "Tests - WindowTests"

    <SetUp>
    Public Sub SetUp()
        ResetAll()
    End Sub

    <TearDown>
    Public Sub TearDown()
        ResetAll()
        Registry.CurrentUser.DeleteSubKeyTree("Software\" & TestRegistryName & "\Control", False)
        Registry.CurrentUser.DeleteSubKeyTree("Software\" & cOwnRegistryName, False)
    End Sub

    <Test>
    Public Sub WindowsStretchGoFullScreenReopenWhereClosedAndAskBeforeClosing()
        Dim c As frmController = Forms.frmController
        Dim oOriginal As Rectangle = c.Bounds
        Dim oLed As Rectangle = c.lednScoreHome.Bounds
        Dim sLedFont As Single = c.lednScoreHome.Font.Size
        Dim sTitleFont As Single = c.lblTitle.Font.Size
        Try
            ' Dragged 10% wider and 50% taller: bounds follow each axis, fonts the smaller ratio.
            c.ClientSize = New Size(CInt(c.ClientSize.Width * 1.1), CInt(c.ClientSize.Height * 1.5))
            Pump(100)
            Assert.AreEqual(oLed.Width * 1.1, c.lednScoreHome.Width, 2)
            Assert.AreEqual(oLed.Height * 1.5, c.lednScoreHome.Height, 2)
            Assert.AreEqual(sLedFont * 1.1, c.lednScoreHome.Font.Size, 0.05)
            Assert.Greater(c.lblTitle.Font.Size, sTitleFont)

            ' Closed while full screen, it reopens where and as large as it was before F11.
            Dim oPlace As New Rectangle(60, 50, 1000, 620)
            c.Bounds = oPlace
            Pump(100)
            Press(Keys.F11, c)
            Assert.AreEqual(Screen.FromControl(c).Bounds, c.Bounds)
            Assert.AreEqual(FormBorderStyle.None, c.FormBorderStyle)
            CallPrivate(c, "frmController_FormClosed", c, New FormClosedEventArgs(CloseReason.UserClosing))
            Press(Keys.F11, c)
            Assert.AreEqual(oPlace, c.Bounds)
            Assert.AreEqual(FormBorderStyle.Sizable, c.FormBorderStyle)
            c.Bounds = oOriginal
            Pump(100)
            Assert.IsTrue(SaveWindowState())
            Dim oReopened As New WindowState(TestRegistryName, "Control", c)
            oReopened.Load()
            Pump(100)
            Assert.AreEqual(oPlace, c.Bounds)

            ' The shot clock window flips too.
            SBOptions.Text("ShowShotClockScreen") = "1"
            Forms.frmScoreboard.ApplyOptions()
            Dim s As frmShotClock = Forms.frmShotClock
            Dim oShot As Rectangle = s.Bounds
            Press(Keys.F11, s)
            Assert.AreEqual(Screen.FromControl(s).Bounds, s.Bounds)
            Press(Keys.F11, s)
            Assert.AreEqual(oShot, s.Bounds)

            ' Closing any window asks, and No keeps it open.
            For Each f As Form In New Form() {c, s, Forms.frmScoreboard}
                Assert.AreEqual("Yes|No", AnswerDialog("No", Sub() f.Close()), f.Name)
                Assert.IsTrue(f.Visible AndAlso Not f.IsDisposed, f.Name)
            Next
        Finally
            c.Bounds = oOriginal
            Pump(100)
        End Try
    End Sub

    <Test>
    Public Sub EnteringAnLedFramesItInTheOptionsHighlightAndAButtonRemovesIt()
        SBOptions.Text("SelectedThicknes") = "4"
        SBOptions.Color("SelectedElement") = Color.Lime
        SBOptions.Text("ShowShotClockScreen") = "1"
        Forms.frmScoreboard.ApplyOptions()

        Dim oLeds As Control() = {Forms.frmController.lednToGo, Forms.frmShotClock.lednShotClock}
        Dim oFrames As Highlight() = {Forms.frmController.MyHighlight, Forms.frmShotClock.MyHighlight}
        For i As Integer = 0 To 1
            Dim oLed As Control = oLeds(i), h As Highlight = oFrames(i)
            CallPrivate(oLed, "OnEnter", EventArgs.Empty)
            Assert.IsTrue(h.Visible, oLed.Name)
            Assert.AreEqual(Rectangle.Inflate(oLed.Bounds, 4, 4), h.Bounds, oLed.Name)
            Assert.AreEqual(Color.Lime.ToArgb(), h.BackColor.ToArgb(), oLed.Name)
            ' Just behind the LED, so the LED stays on top of its frame.
            Assert.AreEqual(oLed.Parent.Controls.GetChildIndex(oLed) + 1, oLed.Parent.Controls.GetChildIndex(h), oLed.Name)
        Next

        CallPrivate(Forms.frmController.btnScoreHomePlus1, "OnEnter", EventArgs.Empty)
        Assert.IsFalse(Forms.frmController.MyHighlight.Visible)
    End Sub

    <Test>
    Public Sub StretchScalesFromTheRecordedLayoutAndKeepsNeighboursTouching()
        Using f As New Form With {.ClientSize = New Size(200, 200)}
            Dim a As New Label With {.Bounds = New Rectangle(1, 1, 1, 10), .Font = New Font("Arial", 10)}
            Dim b As New Label With {.Bounds = New Rectangle(2, 1, 1, 10), .Font = New Font("Arial", 10)}
            f.Controls.AddRange(New Control() {a, b})
            Dim oStretch As New Stretch(f)
            oStretch.RecordProps()

            f.ClientSize = New Size(260, 600)
            oStretch.StretchProps()
            Assert.AreEqual(a.Right, b.Left)
            Assert.AreEqual(30, a.Height)
            Assert.AreEqual(13, a.Font.Size, 0.01)

            ' Back at the recorded size the layout is exactly as recorded, with no drift.
            f.ClientSize = New Size(200, 200)
            oStretch.StretchProps()
            Assert.AreEqual(New Rectangle(1, 1, 1, 10), a.Bounds)
            Assert.AreEqual(New Rectangle(2, 1, 1, 10), b.Bounds)
            Assert.AreEqual(10, b.Font.Size, 0.01)
        End Using
    End Sub

    <Test>
    Public Sub TextAutoSizeGivesTheGroupTheLargestSizeAtWhichAllTextsFit()
        Using f As New Form
            Dim oShort As New Label With {.Size = New Size(200, 60), .Text = "Down"}
            Dim oLong As New Label With {.Size = New Size(200, 60), .Text = "Visitor Team Name"}
            Dim oEmpty As New Label With {.Size = New Size(20, 5), .Text = ""}
            f.Controls.AddRange(New Control() {oShort, oLong, oEmpty})
            Dim tas As New TextAutoSize(False, oShort, oLong, oEmpty)
            tas.RefreshFont()

            Dim sSize As Single = oLong.Font.Size
            Assert.AreEqual(sSize, oShort.Font.Size)
            Assert.IsTrue(Fits(oLong, sSize) AndAlso Fits(oShort, sSize))
            Assert.IsFalse(Fits(oLong, sSize + 0.5!))
            Assert.IsTrue(Fits(oShort, sSize + 0.5!), "the short text alone could be larger")

            ' Enabled, it refits whenever a text changes.
            Dim tasLive As New TextAutoSize(True, oShort)
            oShort.Text = "A much longer text now"
            Assert.IsTrue(Fits(oShort, oShort.Font.Size))
            Assert.IsFalse(Fits(oShort, oShort.Font.Size + 0.5!))
        End Using
    End Sub

    <Test>
    Public Sub WindowStateReopensASavedWindowBeforeItIsShownAndLeavesOthersAlone()
        Dim oPlace As New Rectangle(70, 80, 500, 300)
        Using a As New Form With {.StartPosition = FormStartPosition.Manual, .Bounds = oPlace}
            Call New WindowState(cOwnRegistryName, "A", a).Save()
        End Using

        Using b As New Form With {.StartPosition = FormStartPosition.CenterScreen, .Size = New Size(320, 240)}
            ' Nothing saved under this name: the window keeps its own size.
            Call New WindowState(cOwnRegistryName, "B", b).Load()
            Assert.AreEqual(New Size(320, 240), b.Size)
            Assert.AreEqual(FormStartPosition.CenterScreen, b.StartPosition)

            ' As in Load: restored before the window is first shown, and it opens there.
            Call New WindowState(cOwnRegistryName, "A", b).Load()
            b.Show()
            Pump(200)
            Assert.AreEqual(oPlace, b.Bounds)
        End Using
    End Sub

    Private Shared Function Fits(ByVal Label As Control, ByVal Size As Single) As Boolean
        Using oFont As New Font(Label.Font.FontFamily, Size, Label.Font.Style)
            Dim oNeeded As Size = TextRenderer.MeasureText(Label.Text, oFont, New Size(Label.ClientSize.Width, Integer.MaxValue), TextFormatFlags.WordBreak Or TextFormatFlags.NoPrefix)
            Return oNeeded.Width <= Label.ClientSize.Width AndAlso oNeeded.Height <= Label.ClientSize.Height
        End Using
    End Function

End Class
