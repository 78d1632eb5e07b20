Namespace MD.Common
    ''' <summary>
    ''' A window showing an RTF help file. Only one such window is open at a time.
    ''' </summary>
    Public Class HelpFile

#Region "   Private Vars"

        Private m_oIcon As Icon
        Private m_sTitle As String
        Private m_sPath As String
        Private m_oWindow As Form

#End Region

        Public Sub New(ByVal TheIcon As Icon, ByVal Title As String, ByVal Path As String)
            m_oIcon = TheIcon
            m_sTitle = Title
            m_sPath = Path
        End Sub

        ''' <summary>
        ''' Opens the help window, or brings it forward if it is already open.
        ''' </summary>
        Public Sub Show(ByVal Owner As IWin32Window)
            If m_oWindow IsNot Nothing AndAlso Not m_oWindow.IsDisposed Then
                If Not m_oWindow.Visible Then m_oWindow.Show(Owner)
                m_oWindow.Activate()
                Exit Sub
            End If

            Dim oText As New RichTextBox
            oText.Dock = DockStyle.Fill
            oText.ReadOnly = True
            oText.BackColor = SystemColors.Window
            oText.LoadFile(m_sPath)

            m_oWindow = New Form
            m_oWindow.Text = m_sTitle
            m_oWindow.Icon = m_oIcon
            m_oWindow.ClientSize = New Size(640, 480)
            m_oWindow.StartPosition = FormStartPosition.CenterScreen
            m_oWindow.Controls.Add(oText)
            m_oWindow.Show(Owner)
        End Sub

    End Class
End Namespace
