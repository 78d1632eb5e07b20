' Secondary scoreboard window that scales its layout to the window size and forwards keys, closing
' and possession clicks to frmScoreboard. Load records the layout in a Stretch object and groups
' labels into three TextAutoSize sets. Each later resize covers the form, stretches the layout,
' uncovers it, then refreshes the three sets' fonts. Resizes before Load do nothing, because both
' steps check for Nothing first.
Option Strict On
Option Explicit On

Namespace Football_Scoreboard_Pro
Public Class frmDisplay3

    Private m_oStretch As MD.Common.Stretch
    Private m_oCover As New MD.Common.RedrawCover(Me)

    Private Const cWindowName As String = "Display3"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmDisplay3_FormClosed(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

    Private Sub frmDisplay3_FormClosing(ByVal sender As Object, _
                                          ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                          Handles MyBase.FormClosing

        ' Passing e hands this form's closing event to the shared close logic on the main form.
        frmScoreboard.CloseScoreboard(e)

    End Sub

    Friend Sub frmDisplay3_KeyDown(ByVal sender As Object, _
                                     ByVal e As System.Windows.Forms.KeyEventArgs) _
                                     Handles MyBase.KeyDown

        Select Case e.KeyCode
            ' F11 is dropped here; every other key goes to the main form's handler.
            Case Windows.Forms.Keys.F11

            Case Else

                frmScoreboard.frmScoreboard_KeyDown(sender, e)

        End Select

    End Sub

    Private Sub frmDisplay3_KeyUp(ByVal sender As Object, _
                                  ByVal e As System.Windows.Forms.KeyEventArgs) _
                                  Handles MyBase.KeyUp

        frmScoreboard.frmScoreboard_KeyUp(sender, e)

    End Sub

    Private Sub frmDisplay3_Load(ByVal sender As Object, _
                                   ByVal e As System.EventArgs) Handles Me.Load

        ' SizeChanged checks m_oStretch, so until this runs, resizing changes nothing.
        Me.m_oStretch = New MD.Common.Stretch(Me, Nothing)
        Me.m_oStretch.RecordProps()

        ' Three groups: team names, play clock, and the bottom-row down, distance, ball-on, period
        ' and timeout labels.
        Me.tasTeamNames = New MD.Common.TextAutoSize(False, New System.Windows.Forms.Control() {lblTeamNameHome, lblTeamNameVisitor})
        Me.tasPlayClock = New MD.Common.TextAutoSize(False, New System.Windows.Forms.Control() {lblPlayClock})
        Me.tasBottomRow = New MD.Common.TextAutoSize(False, New System.Windows.Forms.Control() {lblTolHome, lblDown, lblToGo, lblBallOn, lblPeriod, lblTolVisitor})

    End Sub

    Private tasTeamNames As MD.Common.TextAutoSize
    Private tasPlayClock As MD.Common.TextAutoSize
    Private tasBottomRow As MD.Common.TextAutoSize

    Private Sub frmDisplay3_SizeChanged(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles MyBase.SizeChanged

        ' SizeChanged can fire before Load, while m_oStretch is still Nothing.
        If (Not IsNothing(Me.m_oStretch)) Then

            Me.m_oCover.Cover()

            Me.m_oStretch.StretchProps()

            Me.m_oCover.Uncover()

            ' Load assigns all three sets together, so checking one covers the rest.
            If (Not IsNothing(tasTeamNames)) Then

                tasTeamNames.RefreshFont()
                tasPlayClock.RefreshFont()
                tasBottomRow.RefreshFont()

            End If

        End If

    End Sub

    Private Sub lblPossHome_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPossHome.Click

        ' Home possession maps to the left side; the visitor label calls PossRight.
        frmScoreboard.PossLeft()

    End Sub

    Private Sub lblPossVisitor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPossVisitor.Click

        frmScoreboard.PossRight()

    End Sub

End Class
End Namespace
