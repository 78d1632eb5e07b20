Imports MD.LED.LEDTime.TextModeEnum

Namespace Football_Scoreboard_Pro
''' <summary>
''' The board keeps no game state itself. Its LEDs are fed by the handlers on frmScoreboard, and its
''' keys and closing go there too.
''' </summary>
Public Class frmDisplay384x144

    Dim tasTeamNames As MD.Common.TextAutoSize
    Dim tasPlayClock As MD.Common.TextAutoSize
    Dim tasBottomRow As MD.Common.TextAutoSize

    Private Sub frmDisplay384x144_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Call the close routine
        frmScoreboard.CloseScoreboard(e)
    End Sub

    Friend Sub frmDisplay384x144_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' F11 is deliberately not forwarded to frmScoreboard. Every other key goes through
            ' unchanged.
            Case Keys.F11
                ' Do not process these keys here
            Case Else
                ' Simply call the method on frmScoreboard to handle the event
                frmScoreboard.frmScoreboard_KeyDown(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' KeyUp is forwarded without filtering, unlike KeyDown.
    ''' </summary>
    Private Sub frmDisplay384x144_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Just call the performance methods on the frmScoreboard form
        frmScoreboard.frmScoreboard_KeyUp(sender, e)
    End Sub

    Private Sub frmDisplay384x144_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Create the Auto Size text classes
        tasTeamNames = New MD.Common.TextAutoSize(False, lblTeamNameHome, lblTeamNameVisitor)
        tasPlayClock = New MD.Common.TextAutoSize(False, lblPlayClock)
        tasBottomRow = New MD.Common.TextAutoSize(False, lblTolHome, lblDown, lblToGo, lblBallOn, lblPeriod, lblTolVisitor)

        ' Prevent these images when using the designer
        picTeamLogoHome.Image = Nothing
        picTeamLogoVisitor.Image = Nothing
        picScoreboard.Image = Nothing

        ' Now add all the scoring LEDs to the scoring TimeHandlers
        frmScoreboard.hPeriodTime.AddLEDTime(ledtPeriodTime)
        frmScoreboard.hShotClockTime.AddLEDNumber(lednShotClock)
        frmScoreboard.hScoreH.AddLEDNumber(lednScoreHome)
        frmScoreboard.hScoreV.AddLEDNumber(lednScoreVisitor)
        frmScoreboard.hPeriod.AddLEDNumber(lednPeriod)
        frmScoreboard.hTolH.AddLEDNumber(lednTolH)
        frmScoreboard.hTolV.AddLEDNumber(lednTolV)
        frmScoreboard.hDowns.AddLEDNumber(lednDowns)
        frmScoreboard.hToGo.AddLEDNumber(lednToGo)
        frmScoreboard.hBallOn.AddLEDNumber(lednBallOn)
        ' The period-time LED is also registered with the timeout handler, so this one display
        ' shows both the period time and the timeout time.
        frmScoreboard.hTimeOutTime.AddLEDTime(ledtPeriodTime)
    End Sub

    ''' <summary>
    ''' Arrow keys are normally used for focus navigation. Marking them as input keys lets them
    ''' reach KeyDown and be forwarded to frmScoreboard.
    ''' </summary>
    Private Sub ArrowKeys_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown, shpInner.PreviewKeyDown, ShapeContainer1.PreviewKeyDown
        If (e.KeyCode = Keys.Left) Or (e.KeyCode = Keys.Right) Or (e.KeyCode = Keys.Up) Or (e.KeyCode = Keys.Down) Then
            e.IsInputKey = True
        End If
    End Sub

    Protected Overrides Sub ScaleControl(ByVal factor As System.Drawing.SizeF, ByVal specified As System.Windows.Forms.BoundsSpecified)
        ' Acording to MS Technology support on scaling, shapes do not scale properly on forms
        ' or user controls. This code, courtesy of Tech Support @ MS, should take care of this
        MD.Common.CommonFunctions.ScaleShapes(ShapeContainer1, factor, specified)
        ' And we continue as normal
        MyBase.ScaleControl(factor, specified)
    End Sub

    Friend Sub ApplyOptions()

        Me.BackColor = SBOptions.Color("FormBackground")
        MD.Common.CommonFunctions.SetProperty(Me, GetType(MD.LED.LEDNumber), "BackColor", SBOptions.Color("NumberBackground"), Nothing)
        ledtPeriodTime.ForeColor = SBOptions.Color("PeriodTime")
        lednShotClock.ForeColor = SBOptions.Color("ShotClock")
        ' The pass above selects LEDNumber controls by type. ledtPeriodTime is declared as
        ' LEDTime, so its background is set here explicitly.
        ledtPeriodTime.BackColor = SBOptions.Color("NumberBackground")
        ledtPeriodTime.SeparatorColor = SBOptions.Color("Text")
        ' This pass recolours every Label, including lblTimeout and the possession arrows.
        ' lblTimeout is recoloured below, and UpdatePossession runs last so the arrow colours are
        ' not overwritten.
        MD.Common.CommonFunctions.SetProperty(Me, GetType(Label), "ForeColor", SBOptions.Color("Text"), Nothing)
        shpInner.BorderColor = SBOptions.Color("Text")
        lednScoreHome.ForeColor = SBOptions.Color("Scores")
        lednScoreVisitor.ForeColor = SBOptions.Color("Scores")
        lednPeriod.ForeColor = SBOptions.Color("Period")
        lednTolH.ForeColor = SBOptions.Color("Period")
        lednTolV.ForeColor = SBOptions.Color("Period")
        lednDowns.ForeColor = SBOptions.Color("Period")
        lednToGo.ForeColor = SBOptions.Color("Period")
        lednBallOn.ForeColor = SBOptions.Color("Period")
        lblTimeout.BackColor = SBOptions.Color("NumberBackground")
        lblTimeout.ForeColor = SBOptions.Color("PeriodTime")

        ' Set the text on things that are not LEDs
        lblTeamNameHome.Text = SBOptions.Text("TeamNameHome")
        lblTeamNameVisitor.Text = SBOptions.Text("TeamNameVisitor")
        lblPeriod.Text = SBOptions.Text("PeriodHalf")
        lblPlayClock.Text = SBOptions.Text("PlayClock")
        lblTolHome.Text = SBOptions.Text("Tol")
        lblTolVisitor.Text = SBOptions.Text("Tol")
        lblDown.Text = SBOptions.Text("Down")
        lblToGo.Text = SBOptions.Text("ToGo")
        lblBallOn.Text = SBOptions.Text("BallOn")

        ' Set the pictures we are actually using
        picTeamLogoHome.ImageLocation = SBOptions.Picture("TeamLogoHome")
        picTeamLogoVisitor.ImageLocation = SBOptions.Picture("TeamLogoVisitor")
        picScoreboard.ImageLocation = SBOptions.Picture("ScoreboardPicture")

        ' Set the digit type (if it is useful at all)
        MD.Common.CommonFunctions.SetDigitType(Me, SBOptions.DigitType("DigitType"), Nothing)

        ' This must stay after the label colour pass, or both arrows keep the plain text colour.
        UpdatePossession()

    End Sub

    Friend Sub UpdatePossession()
        ' Update the possession indicators
        Select Case frmScoreboard.PossIndicator
            Case frmScoreboard.PossEnum.None
                lblPossHome.ForeColor = SBOptions.Color("NumberBackground")
                lblPossVisitor.ForeColor = SBOptions.Color("NumberBackground")
            Case frmScoreboard.PossEnum.Home
                lblPossHome.ForeColor = SBOptions.Color("PossLights")
                lblPossVisitor.ForeColor = SBOptions.Color("NumberBackground")
            Case frmScoreboard.PossEnum.Visitor
                lblPossHome.ForeColor = SBOptions.Color("NumberBackground")
                lblPossVisitor.ForeColor = SBOptions.Color("PossLights")
        End Select

    End Sub

End Class
End Namespace
