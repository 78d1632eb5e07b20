Imports Microsoft.Win32

Namespace MD.Common
    ''' <summary>
    ''' Saves and restores a window's position, size and state in the current user's registry, and
    ''' switches it to full screen and back.
    ''' </summary>
    Public Class WindowState

#Region "   Private Vars"

        Private m_sKeyName As String
        Private m_oForm As Form

        Private m_FullScreen As Boolean
        Private m_oSavedBorderStyle As FormBorderStyle
        Private m_oSavedState As FormWindowState
        Private m_oSavedBounds As Rectangle

#End Region

        Public Sub New(ByVal RegistryName As String, ByVal WindowName As String, ByVal TheForm As Form)
            m_sKeyName = "Software\" & RegistryName & "\" & WindowName
            m_oForm = TheForm
        End Sub

#Region "   Public Methods"

        ''' <summary>
        ''' Stores the normal bounds and whether the window is maximized. In full screen the bounds
        ''' and state from before full screen are stored.
        ''' </summary>
        Public Sub Save()
            Dim oBounds As Rectangle
            Dim Maximized As Boolean

            If m_FullScreen Then
                oBounds = m_oSavedBounds
                Maximized = (m_oSavedState = FormWindowState.Maximized)
            Else
                oBounds = NormalBounds()
                Maximized = (m_oForm.WindowState = FormWindowState.Maximized)
            End If

            Using oKey As RegistryKey = Registry.CurrentUser.CreateSubKey(m_sKeyName)
                oKey.SetValue("Left", oBounds.Left, RegistryValueKind.DWord)
                oKey.SetValue("Top", oBounds.Top, RegistryValueKind.DWord)
                oKey.SetValue("Width", oBounds.Width, RegistryValueKind.DWord)
                oKey.SetValue("Height", oBounds.Height, RegistryValueKind.DWord)
                oKey.SetValue("Maximized", If(Maximized, 1, 0), RegistryValueKind.DWord)
            End Using
        End Sub

        ''' <summary>
        ''' Puts back the stored bounds and state. Nothing happens if none were stored.
        ''' </summary>
        Public Sub Load()
            Using oKey As RegistryKey = Registry.CurrentUser.OpenSubKey(m_sKeyName)
                If oKey Is Nothing Then Exit Sub

                Dim oBounds As New Rectangle(CInt(oKey.GetValue("Left", m_oForm.Left)), _
                                             CInt(oKey.GetValue("Top", m_oForm.Top)), _
                                             CInt(oKey.GetValue("Width", m_oForm.Width)), _
                                             CInt(oKey.GetValue("Height", m_oForm.Height)))
                Dim Maximized As Boolean = (CInt(oKey.GetValue("Maximized", 0)) = 1)

                m_oForm.WindowState = FormWindowState.Normal
                m_oForm.StartPosition = FormStartPosition.Manual
                m_oForm.Bounds = oBounds
                If Maximized Then m_oForm.WindowState = FormWindowState.Maximized
            End Using
        End Sub

        ''' <summary>
        ''' Switches between borderless full screen on the window's screen and the border style,
        ''' state and bounds it had before.
        ''' </summary>
        Public Sub FlipFullScreen()
            If Not m_FullScreen Then
                m_oSavedBorderStyle = m_oForm.FormBorderStyle
                m_oSavedState = m_oForm.WindowState
                m_oSavedBounds = NormalBounds()
                Dim oScreenBounds As Rectangle = Screen.FromControl(m_oForm).Bounds

                m_FullScreen = True
                m_oForm.WindowState = FormWindowState.Normal
                m_oForm.FormBorderStyle = FormBorderStyle.None
                m_oForm.Bounds = oScreenBounds
            Else
                m_FullScreen = False
                m_oForm.FormBorderStyle = m_oSavedBorderStyle
                m_oForm.Bounds = m_oSavedBounds
                m_oForm.WindowState = m_oSavedState
            End If
        End Sub

#End Region

        ''' <summary>
        ''' The bounds of the window when it is neither maximized nor minimized.
        ''' </summary>
        Private Function NormalBounds() As Rectangle
            If m_oForm.WindowState = FormWindowState.Normal Then
                Return m_oForm.Bounds
            Else
                Return m_oForm.RestoreBounds
            End If
        End Function

    End Class
End Namespace
