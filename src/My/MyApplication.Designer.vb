Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Football_Scoreboard_Pro.frmController
        End Sub
    End Class
End Namespace
