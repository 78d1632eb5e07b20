Imports Football_Scoreboard_Pro
Imports System.Reflection
Imports MD.LED

''' <summary>
''' Checks that every display window mirrors the scoreboard's values, colours and digit type,
''' drawing controls into bitmaps to see which pixels are lit.
''' </summary>
<TestFixture>
Public Class DisplayTests

    <SetUp>
    Public Sub SetUp()
        ResetAll()
    End Sub

    ''' <summary>The points a control draws exactly in a colour (DrawToBitmap).</summary>
    Friend Shared Function Lit(ByVal c As Control, ByVal Col As Color) As List(Of Point)
        ' Pixels match only by exact ARGB value, so anti-aliased edges in blended colours are not
        ' counted, and a control of zero width or height makes the Bitmap constructor throw.
        Dim pts As New List(Of Point)
        Using bmp As New Bitmap(c.Width, c.Height)
            c.DrawToBitmap(bmp, New Rectangle(0, 0, c.Width, c.Height))
            For x As Integer = 0 To bmp.Width - 1
                For y As Integer = 0 To bmp.Height - 1
                    If bmp.GetPixel(x, y).ToArgb() = Col.ToArgb() Then pts.Add(New Point(x, y))
                Next
            Next
        End Using
        Return pts
    End Function

    Private Shared Function Find(ByVal w As Form, ByVal Name As String) As Control
        ' Single throws unless exactly one control of that name lies anywhere under the form, so a
        ' missing or duplicated name fails the test at once.
        Return w.Controls.Find(Name, True).Single()
    End Function

    <Test>
    Public Sub EveryWindowShowsTheHandlersValuesInTheOptionColoursAndDigitType()
        Dim sb As frmScoreboard = Forms.frmScoreboard
        Dim windows() As Form = {sb, Forms.frmDisplay2, Forms.frmDisplay3, Forms.frmDisplay384x144, Forms.frmController}
        Dim shown As New List(Of Form)
        Try
            For Each w As Form In windows
                ' In a one-line If both statements after Then belong to it, so only windows this
                ' test opened are recorded, and only those are hidden again in Finally.
                If Not w.Visible Then w.Show() : shown.Add(w)
            Next
            Pump(200)
            SBOptions.Color("Scores") = Color.Yellow
            SBOptions.Color("Text") = Color.Cyan
            SBOptions.Color("NumberBackground") = Color.Navy
            SBOptions.Color("PossLights") = Color.Lime
            SBOptions.Text("TeamNameHome") = "Lions"
            SBOptions.Text("Down") = "Dn"
            sb.ApplyOptions()
            ' Y and Left give the home team a score of 1 and possession, the values checked on
            ' every window below.
            Press(Keys.Y)
            Press(Keys.Left)
            Pump(100)

            ' Kept to compare with the same score drawn in the other digit type at the end.
            Dim before As List(Of Point) = Lit(sb.lednScoreHome, Color.Yellow)
            Assert.IsTrue(before.All(Function(p) p.X > sb.lednScoreHome.Width \ 2), "one digit lights the last of two places")
            For Each w As Form In windows
                Dim score As Control = Find(w, "lednScoreHome")
                Dim time As LEDTime = DirectCast(Find(w, "ledtPeriodTime"), LEDTime)
                Assert.AreEqual("1", score.Text, w.Name)
                Assert.AreEqual(Color.Navy.ToArgb(), score.BackColor.ToArgb(), w.Name)
                Assert.IsNotEmpty(Lit(score, Color.Yellow), w.Name & ": score drawn in the Scores colour")
                Assert.AreEqual("Lions", Find(w, "lblTeamNameHome").Text, w.Name)
                Assert.AreEqual("Dn", Find(w, "lblDown").Text, w.Name)
                Assert.AreEqual(Color.Cyan.ToArgb(), Find(w, "lblDown").ForeColor.ToArgb(), w.Name)
                Assert.AreEqual("20:00", time.Text, w.Name)
                Assert.IsNotEmpty(Lit(time, Color.Cyan), w.Name & ": separator drawn in the Text colour")
                ' After Left only home has possession, so its light takes PossLights while the
                ' visitor's stays in the NumberBackground colour, Navy.
                Assert.AreEqual(Color.Lime.ToArgb(), Find(w, "lblPossHome").ForeColor.ToArgb(), w.Name)
                Assert.AreEqual(Color.Navy.ToArgb(), Find(w, "lblPossVisitor").ForeColor.ToArgb(), w.Name)
            Next

            ' ':' is two dots, '.' one at the base line; a cleared LED lights nothing.
            Dim colon As List(Of Point) = Lit(sb.ledtPeriodTime, Color.Cyan)
            ' A colon must light points both above and below the middle row; at 45.3 s the clock
            ' shows a '.', whose lit points must all lie below it.
            Dim middle As Integer = sb.ledtPeriodTime.Height \ 2
            Assert.IsTrue(colon.Any(Function(p) p.Y < middle) And colon.Any(Function(p) p.Y > middle), "':'")
            sb.hPeriodTime.Time = TimeSpan.FromSeconds(45.3)
            Assert.IsTrue(Lit(sb.ledtPeriodTime, Color.Cyan).All(Function(p) p.Y > middle), "'.'")
            ' Backspace on the controller clears To Go on every window, so the scoreboard's copy
            ' has no pixel in its own ForeColor.
            TypeInto(Forms.frmController.lednToGo, Keys.Back)
            Assert.IsEmpty(Lit(sb.lednToGo, sb.lednToGo.ForeColor), "cleared")

            SBOptions.DigitType("DigitType") = LEDTypeEnum.Font
            sb.ApplyOptions()
            For Each w As Form In windows
                Assert.AreEqual(LEDTypeEnum.Font, DirectCast(Find(w, "lednScoreHome"), LEDNumber).DigitType, w.Name)
                Assert.AreEqual(LEDTypeEnum.Font, DirectCast(Find(w, "ledtPeriodTime"), LEDTime).DigitType, w.Name)
            Next
            Dim after As List(Of Point) = Lit(sb.lednScoreHome, Color.Yellow)
            Assert.IsNotEmpty(after)
            ' Same colour and same score, so a different set of lit pixels shows the digits really
            ' changed kind rather than merely being redrawn.
            Assert.IsFalse(after.SequenceEqual(before), "the digits are drawn in the other kind")
        Finally
            For Each w As Form In shown
                w.Hide()
            Next
        End Try
    End Sub

End Class

''' <summary>
''' Checks that F1 and the splash's buttons open the help and Options windows.
''' </summary>
<TestFixture>
Public Class HelpTests

    <SetUp>
    Public Sub SetUp()
        ResetAll()
    End Sub

    Private Shared Function HelpWindows() As List(Of Form)
        ' A help window is found by its content, not its type: any open form holding a RichTextBox
        ' whose text contains "Default keys".
        Return Application.OpenForms.Cast(Of Form)().Where(Function(f) AllControls(f).OfType(Of RichTextBox)().Any(Function(r) r.Text.Contains("Default keys"))).ToList()
    End Function

    Private Shared Sub CloseHelp()
        For Each f As Form In HelpWindows()
            f.Close()
        Next
    End Sub

    <Test>
    Public Sub F1OpensOneHelpWindowWithTheHelpText()
        Try
            ' F1 is pressed twice and exactly one help window must exist afterwards, so a second
            ' press must not open another.
            Press(Keys.F1)
            Press(Keys.F1)
            Pump(200)
            Dim help As List(Of Form) = HelpWindows()
            Assert.AreEqual(1, help.Count)
            Assert.IsTrue(help(0).Visible)
        Finally
            ' Closing every help window even on failure keeps a stray one from being counted by
            ' the next test.
            CloseHelp()
        End Try
    End Sub

    <Test>
    Public Sub SplashShowsTitleVersionCopyrightAndOpensHelpAndOptions()
        Dim splash As frmSplash = Forms.frmSplash
        ' Sentinels: if the callback never runs, helpCount stays -1 and optionsTexts stays
        ' Nothing, so both checks below fail.
        Dim helpCount As Integer = -1
        Dim optionsTexts As String = Nothing
        ' No button answers "(close)": the splash is closed, so Continue's storing (covered elsewhere) does not run.
        Dim texts As String = AnswerDialog("(close)", Sub() splash.ShowDialog(Forms.frmController),
                                           Sub(f)
                                               Click(splash.btnHelp)
                                               Pump(200)
                                               helpCount = HelpWindows().Count
                                               CloseHelp()
                                               optionsTexts = AnswerDialog("Cancel", Sub() Click(splash.btnOptions))
                                           End Sub)
        Dim app As Assembly = GetType(frmSplash).Assembly
        For Each shown As String In {app.GetCustomAttribute(Of AssemblyTitleAttribute)().Title, app.GetName().Version.ToString(),
                                     app.GetCustomAttribute(Of AssemblyCopyrightAttribute)().Copyright}
            Assert.Contains(shown, texts.Split("|"c))
        Next
        Assert.AreEqual(1, helpCount, "Help opens the help window")
        Assert.IsNotNull(optionsTexts, "Options opens the Options dialog")
    End Sub

End Class
