Namespace MD.Common
    ''' <summary>
    ''' Plays a sound file once or in a loop. An empty SoundLocation plays nothing, and a missing
    ''' file or sound device is ignored.
    ''' </summary>
    Public Class PlaySound

#Region "   Private Vars"

        Private m_oPlayer As New System.Media.SoundPlayer
        Private m_sSoundLocation As String = ""
        Private m_IsLooping As Boolean

#End Region

#Region "   Public Properties"

        Public Property SoundLocation As String
            Get
                Return m_sSoundLocation
            End Get
            Set(ByVal value As String)
                m_sSoundLocation = If(value, "")
                m_oPlayer.SoundLocation = m_sSoundLocation
            End Set
        End Property

        ''' <summary>
        ''' True from PlayLooping until StopPlaying or PlayOnce.
        ''' </summary>
        Public ReadOnly Property IsLooping As Boolean
            Get
                Return m_IsLooping
            End Get
        End Property

#End Region

#Region "   Public Methods"

        Public Sub PlayOnce()
            ' The player plays one sound at a time, so this ends any loop.
            m_IsLooping = False
            If m_sSoundLocation = "" Then Exit Sub
            Try
                m_oPlayer.Load()
                m_oPlayer.Play()
            Catch ex As Exception
                ' No file or no sound device: stay silent.
            End Try
        End Sub

        Public Sub PlayLooping()
            m_IsLooping = True
            If m_sSoundLocation = "" Then Exit Sub
            Try
                m_oPlayer.Load()
                m_oPlayer.PlayLooping()
            Catch ex As Exception
                ' No file or no sound device: stay silent.
            End Try
        End Sub

        Public Sub StopPlaying()
            m_IsLooping = False
            Try
                m_oPlayer.Stop()
            Catch ex As Exception
            End Try
        End Sub

#End Region

    End Class
End Namespace
