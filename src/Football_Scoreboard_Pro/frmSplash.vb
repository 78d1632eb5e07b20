Namespace Football_Scoreboard_Pro
Public NotInheritable Class frmSplash

    'ENTER Closes window

    Private Sub frmSplash_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F1 and F2 do the same as the Help and Options buttons; any other key falls through and
        ' is ignored.
        Select Case e.KeyCode
            Case Keys.F1
                frmScoreboard.ShowHelp()
            Case Keys.F2
                frmScoreboard.ShowOptions()
        End Select
    End Sub

    Private Sub frmSplash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Close does not leave this handler, so the labels and checkbox below are still filled in.
        If My.Application.CommandLineArgs.Contains("bypass") Then Me.Close()
        'Set the title of the form.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            'If the application title is missing, use the application name, without the extension.
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        Version.Text = My.Application.Info.Version.ToString
        Copyright.Text = My.Application.Info.Copyright
        ' CBool needs stored text it can convert, such as "True" or "1", or it throws
        ' InvalidCastException.
        chkShowHelp.Checked = CBool(modScoreboard.SBOptions.Text("ShowHelpAfterSplash"))
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub Copyright_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Copyright.Click

    End Sub

    Private Sub Version_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Version.Click

    End Sub

    Private Sub frmSplash_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The Boolean is stored as text ("True"/"False"), which the CBool in Load reads back.
        SBOptions.Text("ShowHelpAfterSplash") = chkShowHelp.Checked
        ' Persists under the fixed options name, so a later Load finds the same entry.
        SBOptions.SaveToRegistry(modScoreboard.cProgramNameOptions)
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        frmScoreboard.ShowHelp()
    End Sub

    Private Sub btnOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOptions.Click
        frmScoreboard.ShowOptions()
    End Sub


    Private Sub lnkConfigureMultipleScreens_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkConfigureMultipleScreens.LinkClicked
        System.Diagnostics.Process.Start("http://www.screenhelp.example/screensetup")
    End Sub
End Class
End Namespace
