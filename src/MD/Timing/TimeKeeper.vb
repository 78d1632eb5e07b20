Namespace MD.Timing
    ''' <summary>
    ''' A clock that counts down or up with real time while running. The time is worked out from a
    ''' stopwatch whenever it is read, so no timer is needed. Counting down it may go below zero;
    ''' the handlers clamp it.
    ''' </summary>
    Public Class TimeKeeper

        Public Enum CountDirectionEnum
            Up
            Down
        End Enum

#Region " Private Variables "

        Private m_Direction As CountDirectionEnum = CountDirectionEnum.Down
        ' The clock time when the stopwatch was last restarted (or the frozen time while stopped).
        Private m_oBaseTime As TimeSpan = TimeSpan.Zero
        Private m_oWatch As New Stopwatch

#End Region

#Region " Public Properties "

        Public Property Direction() As CountDirectionEnum
            Get
                Return m_Direction
            End Get
            Set(ByVal value As CountDirectionEnum)
                If value = m_Direction Then Exit Property
                ' The time so far is fixed first, so changing direction while running does not jump.
                Rebase()
                m_Direction = value
            End Set
        End Property

        Public Property ClockTime() As TimeSpan
            Get
                If Not m_oWatch.IsRunning Then Return m_oBaseTime

                If m_Direction = CountDirectionEnum.Down Then
                    Return m_oBaseTime - m_oWatch.Elapsed
                Else
                    Return m_oBaseTime + m_oWatch.Elapsed
                End If
            End Get
            Set(ByVal value As TimeSpan)
                ' While running, the clock continues from the new value.
                m_oBaseTime = value
                If m_oWatch.IsRunning Then m_oWatch.Restart()
            End Set
        End Property

        Public Property Running() As Boolean
            Get
                Return m_oWatch.IsRunning
            End Get
            Set(ByVal value As Boolean)
                If value = m_oWatch.IsRunning Then Exit Property

                If value Then
                    m_oWatch.Restart()
                Else
                    ' Stopping keeps the clock where it is.
                    m_oBaseTime = ClockTime
                    m_oWatch.Reset()
                End If
            End Set
        End Property

#End Region

#Region " Private "

        Private Sub Rebase()
            If Not m_oWatch.IsRunning Then Exit Sub
            m_oBaseTime = ClockTime
            m_oWatch.Restart()
        End Sub

#End Region

    End Class
End Namespace
