' A secondary scoreboard display that scales its controls to the window size, refits label text
' and hands user actions to frmScoreboard. Load records the starting layout and groups the labels
' into three text-sizing sets. Each resize then stretches the controls behind a redraw cover and
' refits the fonts. Key presses, closing and clicks on the possession labels are forwarded to
' frmScoreboard.
Imports MD.Common.TextAutoSize

Namespace Football_Scoreboard_Pro
Public Class frmDisplay2

    'Stretch this form
    Private m_oStretch As MD.Common.Stretch
    ''' <summary>
    ''' Hides the form's intermediate redraws while the controls are being stretched.
    ''' </summary>
    Private m_oCover As New MD.Common.RedrawCover(Me)

    Private Const cWindowName As String = "Display2"

    'Text resizing
    Private tasTeamNames As MD.Common.TextAutoSize
    Private tasPlayClock As MD.Common.TextAutoSize
    Private tasBottomRow As MD.Common.TextAutoSize

#Region " Form events "

    Private Sub frmDisplay2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub
    Private Sub frmDisplay2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Closing is decided by frmScoreboard, which receives this form's closing event args.
        frmScoreboard.CloseScoreboard(e)
    End Sub
    Friend Sub frmDisplay2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Only F11 stays on this form; every other key goes to frmScoreboard.
        Select Case e.KeyCode
            Case Keys.F11
                'F11 is handled by shapecontainer1.keydown
            Case Else
                'pass this to frmScoreboard
                frmScoreboard.frmScoreboard_KeyDown(sender, e)
        End Select
    End Sub
    Private Sub frmDisplay2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        frmScoreboard.frmScoreboard_KeyUp(sender, e)
    End Sub
    Private Sub frmDisplay2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        m_oStretch = New MD.Common.Stretch(Me, Nothing)
        ' The recorded layout is the base that StretchProps scales from on each resize.
        m_oStretch.RecordProps()

        tasTeamNames = New MD.Common.TextAutoSize(False, lblTeamNameHome, lblTeamNameVisitor)
        tasPlayClock = New MD.Common.TextAutoSize(False, lblPlayClock)
        tasBottomRow = New MD.Common.TextAutoSize(False, lblTolHome, lblDown, lblToGo, lblBallOn, lblPeriod, lblTolVisitor)

    End Sub
    Private Sub frmDisplay2_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged

        ' SizeChanged can fire during form setup before Load runs, so nothing is stretched until
        ' m_oStretch exists.
        If Not IsNothing(m_oStretch) Then

            m_oCover.Cover()

            m_oStretch.StretchProps()

            m_oCover.Uncover()

            'Resize text
            If Not IsNothing(tasTeamNames) Then
                tasTeamNames.RefreshFont()
                tasPlayClock.RefreshFont()
                tasBottomRow.RefreshFont()
            End If

        End If

    End Sub

#End Region

    Private Sub lblPossHome_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPossHome.Click

        ' The home possession label maps to the left side and the visitor label to the right.
        frmScoreboard.PossLeft()

    End Sub
    Private Sub lblPossVisitor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPossVisitor.Click

        frmScoreboard.PossRight()

    End Sub

End Class
End Namespace
