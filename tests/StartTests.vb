Imports Football_Scoreboard_Pro

<TestFixture>
Public Class StartTests

    <Test>
    Public Sub BehindTheCheckTheScoreboardShowsAndKeysWork()
        ResetAll()
        Press(Keys.Y)
        Assert.AreEqual("1", Forms.frmScoreboard.lednScoreHome.Text)
        Assert.AreEqual("1", Forms.frmController.lednScoreHome.Text)
    End Sub

End Class
