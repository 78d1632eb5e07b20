Namespace GALRARIX.Handlers
    ''' <summary>
    ''' A minutes-and-seconds clock shown on LEDTime controls, up to MaxTime. Under a minute it can
    ''' show seconds with decimals. It is the sibling of SecondsHandler and follows its rules.
    ''' </summary>
    Friend Class TimeHandler

#Region " Private Variables "

        Private m_oMaxTime As TimeSpan
        Private m_oCountUpToTime As TimeSpan
        Private m_lDecimalsUnderMinute As Integer

        Private m_oLEDTimes As New List(Of MD.LED.LEDTime)
        Private m_Enabled As Boolean = True
        Private m_AllowUserInput As Boolean = True
        Private m_oTimeKeeper As New MD.Timing.TimeKeeper

        ' Digits typed on an LED, waiting for Enter.
        Private m_sTyped As String = ""

        Private m_sDisplayText As String = ""

#End Region

        Public Event TimeTicked(ByVal NewTime As TimeSpan)
        Public Event RunningChanged(ByVal NewRunning As Boolean)

        Public Sub New(ByVal MaxTime As TimeSpan, Optional ByVal DecimalsUnderMinute As Integer = 0)
            m_oMaxTime = MaxTime
            m_oCountUpToTime = MaxTime
            m_lDecimalsUnderMinute = DecimalsUnderMinute

            UpdateValue(AdjustTime(m_oTimeKeeper.ClockTime))
        End Sub

#Region " Public "

        Public Sub AddLEDTime(ByVal NewTime As MD.LED.LEDTime)
            ' Duplicates are ignored so the handlers are never attached twice.
            If m_oLEDTimes.Contains(NewTime) Then Exit Sub

            m_oLEDTimes.Add(NewTime)
            ' While disabled, a new LED keeps its own text.
            If m_Enabled Then NewTime.Text = m_sDisplayText
            AddHandler NewTime.KeyDown, AddressOf LEDTimeKeyDown
            AddHandler NewTime.Leave, AddressOf LEDTimeLeave
        End Sub

        ''' <summary>
        ''' Setting a time that clamping would change (below zero, above MaxTime, or above
        ''' CountUpToTime when counting up) is ignored. A running clock keeps running from the new
        ''' time.
        ''' </summary>
        Public Property Time() As TimeSpan
            Get
                Return AdjustTime(m_oTimeKeeper.ClockTime)
            End Get
            Set(ByVal value As TimeSpan)
                ChangeTime(value)
            End Set
        End Property

        Public Property Running() As Boolean
            Get
                Return m_oTimeKeeper.Running
            End Get
            Set(ByVal value As Boolean)
                m_oTimeKeeper.Running = value
                RaiseEvent RunningChanged(value)
            End Set
        End Property

        Public Property CountDirection() As MD.Timing.TimeKeeper.CountDirectionEnum
            Get
                Return m_oTimeKeeper.Direction
            End Get
            Set(ByVal value As MD.Timing.TimeKeeper.CountDirectionEnum)
                If value = m_oTimeKeeper.Direction Then Exit Property

                Dim oldRunning As Boolean = m_oTimeKeeper.Running
                m_oTimeKeeper.Running = False
                ' Clamped under the old direction, then under the new one (Up caps at
                ' CountUpToTime); the running state is restored afterwards.
                m_oTimeKeeper.ClockTime = AdjustTime(m_oTimeKeeper.ClockTime)

                m_oTimeKeeper.Direction = value

                m_oTimeKeeper.ClockTime = AdjustTime(m_oTimeKeeper.ClockTime)
                m_oTimeKeeper.Running = oldRunning

                ' The shown digits depend on the direction (rounding up when counting down).
                UpdateValue(AdjustTime(m_oTimeKeeper.ClockTime))
            End Set
        End Property

        Public Property CountUpToTime() As TimeSpan
            Get
                Return m_oCountUpToTime
            End Get
            Set(ByVal value As TimeSpan)
                ' The limit is capped at MaxTime; lower values are kept as given.
                If value > m_oMaxTime Then value = m_oMaxTime
                m_oCountUpToTime = value
            End Set
        End Property

        ''' <summary>
        ''' How many decimals of a second are shown under a minute; 0 shows minutes and seconds
        ''' throughout.
        ''' </summary>
        Public Property DecimalsUnderMinute() As Integer
            Get
                Return m_lDecimalsUnderMinute
            End Get
            Set(ByVal value As Integer)
                m_lDecimalsUnderMinute = value
                UpdateValue(AdjustTime(m_oTimeKeeper.ClockTime))
            End Set
        End Property

        ''' <summary>
        ''' While disabled the LEDs are not written and typed entry is ignored; enabling refreshes
        ''' the display (and raises TimeTicked).
        ''' </summary>
        Public Property Enabled() As Boolean
            Get
                Return m_Enabled
            End Get
            Set(ByVal value As Boolean)
                m_Enabled = value
                If m_Enabled Then UpdateDisplay()
            End Set
        End Property

        Public Property AllowUserEntry() As Boolean
            Get
                Return m_AllowUserInput
            End Get
            Set(ByVal value As Boolean)
                m_AllowUserInput = value
            End Set
        End Property

        ''' <summary>
        ''' Shows the current (clamped) time and raises TimeTicked with it.
        ''' </summary>
        Public Function UpdateDisplay() As TimeSpan
            Dim displayTime As TimeSpan = AdjustTime(m_oTimeKeeper.ClockTime)
            UpdateValue(displayTime)

            RaiseEvent TimeTicked(displayTime)

            Return displayTime
        End Function

#End Region

#Region " Private "

        ''' <summary>
        ''' Negative becomes zero; counting up caps at CountUpToTime, otherwise at MaxTime.
        ''' </summary>
        Private Function AdjustTime(ByVal TheTime As TimeSpan) As TimeSpan
            If TheTime < TimeSpan.Zero Then
                Return TimeSpan.Zero
            ElseIf (m_oTimeKeeper.Direction = MD.Timing.TimeKeeper.CountDirectionEnum.Up) AndAlso (TheTime > m_oCountUpToTime) Then
                Return m_oCountUpToTime
            ElseIf TheTime > m_oMaxTime Then
                Return m_oMaxTime
            Else
                Return TheTime
            End If
        End Function

        Private Sub ChangeTime(ByVal NewTime As TimeSpan)
            If NewTime <> AdjustTime(NewTime) Then Exit Sub

            m_oTimeKeeper.ClockTime = NewTime
            UpdateValue(NewTime)
        End Sub

        Private Sub UpdateValue(ByVal DisplayTime As TimeSpan)
            ' The text is kept even while disabled; the LEDs are written only while enabled.
            m_sDisplayText = TimeToLEDTimeText(DisplayTime)
            If Not m_Enabled Then Exit Sub

            For Each oLEDTime As MD.LED.LEDTime In m_oLEDTimes
                oLEDTime.Text = m_sDisplayText
            Next
        End Sub

        ''' <summary>
        ''' "m:ss" (minutes not padded: "20:00", "5:07", "0:45"). Counting down, the whole seconds
        ''' round up (4.2 s shows 0:05). Under a minute with DecimalsUnderMinute above zero, seconds
        ''' with that many decimals, truncated: 45.37 s with 1 decimal shows "45.3".
        ''' </summary>
        Private Function TimeToLEDTimeText(ByVal TheTime As TimeSpan) As String
            Dim lTicks As Long = TheTime.Ticks

            If m_lDecimalsUnderMinute > 0 AndAlso TheTime < TimeSpan.FromMinutes(1) Then
                Dim lScale As Long = CLng(10 ^ m_lDecimalsUnderMinute)
                Dim lUnits As Long = lTicks \ (TimeSpan.TicksPerSecond \ lScale)
                Return CStr(lUnits \ lScale) & "." & CStr(lUnits Mod lScale).PadLeft(m_lDecimalsUnderMinute, "0"c)
            End If

            If m_oTimeKeeper.Direction = MD.Timing.TimeKeeper.CountDirectionEnum.Down Then
                ' One tick short of a second is added so the division rounds up, while exact
                ' seconds stay as they are.
                lTicks += TimeSpan.TicksPerSecond - 1
            End If
            Dim lSeconds As Long = lTicks \ TimeSpan.TicksPerSecond
            Return CStr(lSeconds \ 60) & ":" & CStr(lSeconds Mod 60).PadLeft(2, "0"c)
        End Function

        Private Sub LEDTimeKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If Not m_Enabled Then Exit Sub
            If Not m_AllowUserInput Then Exit Sub

            Select Case e.KeyCode
                Case Keys.NumPad0 To Keys.NumPad9
                    m_sTyped &= CStr(e.KeyCode - Keys.NumPad0)

                Case Keys.D0 To Keys.D9
                    m_sTyped &= CStr(e.KeyCode - Keys.D0)

                Case Keys.Enter
                    If m_sTyped <> "" Then
                        ' The last two digits are seconds, the rest minutes: "1230" is 12:30, "45"
                        ' is 0:45. The entry is dropped even when the time is refused.
                        Dim sTyped As String = m_sTyped
                        m_sTyped = ""

                        Dim lSplit As Integer = Math.Max(sTyped.Length - 2, 0)
                        Dim lMinutes As Integer
                        If Not Integer.TryParse("0" & sTyped.Substring(0, lSplit), lMinutes) Then Exit Sub
                        Dim lSeconds As Integer = CInt(sTyped.Substring(lSplit))

                        ChangeTime(New TimeSpan(0, lMinutes, lSeconds))
                    End If
            End Select
        End Sub

        Private Sub LEDTimeLeave(ByVal sender As Object, ByVal e As EventArgs)
            ' Losing focus discards any partial entry.
            m_sTyped = ""
        End Sub

#End Region

    End Class
End Namespace
