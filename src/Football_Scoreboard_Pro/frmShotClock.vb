' Shows a shot clock and period time in a secondary window, rescales its controls on resize, keeps
' its position and size between runs, and hands keys and closing to the main scoreboard form. Load
' must create the Stretch object before any resize is handled, and it creates the window-state
' object that FormClosed later saves.
Option Explicit On
Option Strict On

Imports MD.Common

Namespace Football_Scoreboard_Pro
Public Class frmShotClock


    Private m_oStretch As Stretch

    Private m_oWindowState As WindowState

    ''' <summary>
    ''' Brackets the control rescale in SizeChanged, with Cover before StretchProps and Uncover
    ''' after it.
    ''' </summary>
    Private m_oCover As New RedrawCover(Me)


    Private Const cWindowName As String = "Shot Clock"

    Private Sub frmShotClock_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed


        If m_oWindowState IsNot Nothing Then
            m_oWindowState.Save()
        End If

    End Sub

    Private Sub frmShotClock_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The closing event args are passed on, so the scoreboard form decides how closing
        ' proceeds.
        frmScoreboard.CloseScoreboard(e)
    End Sub

    Friend Sub frmShotClock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode

            Case Keys.F11
                Me.m_oWindowState.FlipFullScreen()
                ' After toggling full screen, any highlighted element is cleared.
                MyHighlight.SelectedElement(Nothing)

            Case Else
                ' All other keys go to the scoreboard's handler, so its shortcuts work while this
                ' window has focus.
                frmScoreboard.frmScoreboard_KeyDown(sender, e)

        End Select

    End Sub
    Friend Sub frmShotClock_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        frmScoreboard.frmScoreboard_KeyUp(sender, e)
    End Sub

    Private Sub frmShotClock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.m_oStretch = New Stretch(Me)
        ' Records the starting control properties that StretchProps scales from; until this runs,
        ' SizeChanged skips stretching because m_oStretch is Nothing.
        Me.m_oStretch.RecordProps()

        Me.m_oWindowState = New WindowState("Acme Sports Displays - Football Scoreboard Pro", cWindowName, Me)

        ' The saved layout is restored only when SaveWindowState returns True, but FormClosed
        ' saves it either way.
        If SaveWindowState() = True Then
            Me.m_oWindowState.Load()
        End If

    End Sub

    Private Sub frmShotClock_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged

        If IsNothing(Me.m_oStretch) = False Then

            m_oCover.Cover()

            Me.m_oStretch.StretchProps()

            m_oCover.Uncover()

            MyHighlight.SelectedElement(Nothing)


        End If


    End Sub


    Private Sub HighlightElement_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lednShotClock.Enter, ledtPeriodTime.Enter
        MyHighlight.SelectedElement(CType(sender, Control))
    End Sub

    Private Sub HighlightNothing_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        MyHighlight.SelectNothing()
    End Sub

    Private Sub ArrowKeys_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown

        ' Marking arrow keys as input keys sends them to KeyDown instead of letting them move
        ' focus between controls.
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then e.IsInputKey = True

    End Sub


End Class
End Namespace
