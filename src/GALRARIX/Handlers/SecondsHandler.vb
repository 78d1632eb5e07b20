' Shows a clock time held by a TimeKeeper as whole seconds on any number of registered LED number
' controls, and lets the user edit that time from the keyboard. The clock time is clamped by
' AdjustTime, turned into text by TimeToLEDNumberText and pushed to every control by UpdateValue.
' Keystrokes collect digits in m_sTyped and an operator in m_Mode, and DoCalculation,
' DoTimeCalculation or ChangeTime then turn them into a new time. Changes and clears first raise a
' cancellable "-ing" event, then stop the clock and raise RunningChanged and the "-ed" event. The
' class has no timer of its own, so a running clock is shown only when UpdateDisplay is called.
Option Strict On
Option Explicit On 

Namespace GALRARIX.Handlers
    Friend Class SecondsHandler
        ''' <summary>
        ''' Upper bound for every time AdjustTime returns, and the cap for CountUpToTime.
        ''' </summary>
        Private m_oMaxTime As TimeSpan
        ''' <summary>
        ''' When False, ClearTimeInternal refuses at once, so both ClearTime and the clear key do
        ''' nothing.
        ''' </summary>
        Private m_CanClear As Boolean
        Private m_UpDownKeysIncrementDecrement As Boolean
        ''' <summary>
        ''' When False, the first digit typed after + or - is applied at once as a one-digit delta.
        ''' When True, digits collect until Enter.
        ''' </summary>
        Private m_MultiDigitCalc As Boolean

        Private m_oLEDNumbers As New System.Collections.Generic.List(Of MD.LED.LEDNumber)
        Private m_oCountUpToTime As TimeSpan
        ''' <summary>
        ''' The key branch tests this last, so a key matched by an earlier case (arrows, digits, +,
        ''' -, Space, Enter) never clears.
        ''' </summary>
        Private m_lClearKey As Keys
        Private m_Enabled As Boolean = True
        Private m_AllowUserInput As Boolean = True
        Private m_oTimeKeeper As New MD.Timing.TimeKeeper
        ''' <summary>
        ''' Set by a clear and reset only by a successful ChangeTime. While it is set, the display
        ''' is empty, starting the clock is refused and keyboard arithmetic starts from zero.
        ''' </summary>
        Private m_TimeEmpty As Boolean

        ''' <summary>
        ''' The values double as sign multipliers in DoCalculation. Unknown (0) means no operator is
        ''' pending, so Enter sets the time directly.
        ''' </summary>
        Private Enum ModeEnum
            Unknown = 0
            Add = 1
            Substract = -1
        End Enum

        ''' <summary>
        ''' Digits typed since the last operator or reset. Enter, an operator, Space, Leave, a clear
        ''' and any entry error all empty it.
        ''' </summary>
        Private m_sTyped As String
        Private m_Mode As ModeEnum

        ''' <summary>
        ''' Kept current even while disabled, so Enabled and AddLEDNumber can show the latest text.
        ''' </summary>
        Private m_sDisplayText As String = ""

        Public Event TimeChanging(ByVal OldTime As TimeSpan, ByVal NewTime As TimeSpan, ByVal Reason As TimeChangingReason, ByRef Cancel As Boolean)
        Public Event TimeChanged(ByVal NewTime As TimeSpan, ByVal Reason As TimeChangedReason)
        Public Enum TimeChangedReason
            UserEntry
            TimeProperty
        End Enum
        Public Enum TimeChangingReason
            UserEntry
            TimeProperty
        End Enum

        Public Event TimeClearing(ByVal OldTime As TimeSpan, ByVal Reason As TimeClearingReason, ByRef Cancel As Boolean)
        Public Event TimeCleared(ByVal Reason As TimeClearedReason)
        Public Enum TimeClearedReason
            UserEntry
            ClearTimeCall
        End Enum
        Public Enum TimeClearingReason
            UserEntry
            ClearTimeCall
        End Enum

        Public Event TimeTicked(ByVal NewTime As TimeSpan)
        Public Event RunningChanged(ByVal NewRunning As Boolean)

        ''' <summary>
        ''' No controls exist yet, so this only fills m_sDisplayText.
        ''' </summary>
        Public Sub New(ByVal MaxTime As TimeSpan, ByVal CanClear As Boolean, ByVal UpDownKeysIncrementDecrement As Boolean, Optional ByVal MultiDigitCalc As Boolean = False)
            m_oMaxTime = MaxTime
            m_oCountUpToTime = MaxTime
            m_CanClear = CanClear
            m_UpDownKeysIncrementDecrement = UpDownKeysIncrementDecrement
            m_MultiDigitCalc = MultiDigitCalc

            UpdateValue(AdjustTime(m_oTimeKeeper.ClockTime))
        End Sub

        ''' <summary>
        ''' A duplicate is ignored so the handlers are not attached twice.
        ''' </summary>
        Public Sub AddLEDNumber(ByRef NewNumber As MD.LED.LEDNumber)
            If m_oLEDNumbers.Contains(NewNumber) Then Exit Sub

            m_oLEDNumbers.Add(NewNumber)
            If m_Enabled Then NewNumber.Text = m_sDisplayText
            AddHandler NewNumber.KeyDown, AddressOf LEDNumberKeyDown
            AddHandler NewNumber.Leave, AddressOf LEDNumberLeave
        End Sub

        Public Sub RemoveLEDNumber(ByRef TheNumber As MD.LED.LEDNumber)
            If Not m_oLEDNumbers.Contains(TheNumber) Then Exit Sub

            m_oLEDNumbers.Remove(TheNumber)
            RemoveHandler TheNumber.KeyDown, AddressOf LEDNumberKeyDown
            RemoveHandler TheNumber.Leave, AddressOf LEDNumberLeave
        End Sub


        ''' <summary>
        ''' The setter goes through ChangeTime, so an out-of-range value is dropped instead of
        ''' clamped.
        ''' </summary>
        Public Property Time() As TimeSpan
            Get
                Return AdjustTime(m_oTimeKeeper.ClockTime)
            End Get
            Set(ByVal value As TimeSpan)
                ChangeTime(value, TimeChangingReason.TimeProperty, TimeChangedReason.TimeProperty)
            End Set
        End Property

        Public ReadOnly Property TimeEmpty() As Boolean
            Get
                Return m_TimeEmpty
            End Get
        End Property

        Public Sub ClearTime()
            ClearTimeInternal(TimeClearingReason.ClearTimeCall, TimeClearedReason.ClearTimeCall)
        End Sub
        Private Function ClearTimeInternal(ByVal ClearingReason As TimeClearingReason, ByVal ClearedReason As TimeClearedReason) As Boolean
            Dim Cancel As Boolean = False
            'check if allowed...
            If m_CanClear = False Then   'cannot clear
                Return False
            End If

            RaiseEvent TimeClearing(AdjustTime(m_oTimeKeeper.ClockTime), ClearingReason, Cancel)

            If Cancel Then Return False

            ' The flag must be set before UpdateValue so the text becomes empty rather than "0".
            m_TimeEmpty = True
            m_oTimeKeeper.Running = False

            UpdateValue(TimeSpan.Zero)

            RaiseEvent RunningChanged(False)
            RaiseEvent TimeCleared(ClearedReason)

            Return True
        End Function

        ''' <summary>
        ''' The clock is stopped and clamped under the old direction, then clamped again under the
        ''' new one before the running state is restored. For example, with MaxTime 120s,
        ''' CountUpToTime 60s and a clock at 90s counting down, switching to Up leaves 60s.
        ''' </summary>
        Public Property CountDirection() As MD.Timing.TimeKeeper.CountDirectionEnum
            Get
                Return m_oTimeKeeper.Direction
            End Get
            Set(ByVal value As MD.Timing.TimeKeeper.CountDirectionEnum)
                If value = m_oTimeKeeper.Direction Then Exit Property

                Dim oldRunning As Boolean = m_oTimeKeeper.Running
                m_oTimeKeeper.Running = False
                m_oTimeKeeper.ClockTime = AdjustTime(m_oTimeKeeper.ClockTime)

                m_oTimeKeeper.Direction = value

                m_oTimeKeeper.ClockTime = AdjustTime(m_oTimeKeeper.ClockTime)
                m_oTimeKeeper.Running = oldRunning

            End Set
        End Property

        Public Property Running() As Boolean
            Get
                Return m_oTimeKeeper.Running
            End Get
            Set(ByVal value As Boolean)
                If m_TimeEmpty Then Exit Property
                m_oTimeKeeper.Running = value
                RaiseEvent RunningChanged(value)
            End Set
        End Property

        Public Property CountUpToTime() As TimeSpan
            Get
                Return m_oCountUpToTime
            End Get
            Set(ByVal value As TimeSpan)
                ' With MaxTime 100s, setting 150s stores 100s. The current clock is only clamped
                ' to it when AdjustTime next reads it.
                If value > m_oMaxTime Then value = m_oMaxTime
                m_oCountUpToTime = value
            End Set
        End Property

        Public Property ClearKey() As Keys
            Get
                Return m_lClearKey
            End Get
            Set(ByVal value As Keys)
                m_lClearKey = value
            End Set
        End Property

        Public Property Enabled() As Boolean
            Get
                Return m_Enabled
            End Get
            Set(ByVal value As Boolean)
                m_Enabled = value
                ' Repaints from the clamped clock and also raises TimeTicked.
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

        Public ReadOnly Property DisplayText() As String
            Get
                Return m_sDisplayText
            End Get
        End Property

        ''' <summary>
        ''' Reads the live clock, clamps it, repaints and returns the shown time.
        ''' </summary>
        Public Function UpdateDisplay() As TimeSpan
            Dim displayTime As TimeSpan = AdjustTime(m_oTimeKeeper.ClockTime)
            UpdateValue(displayTime)

            RaiseEvent TimeTicked(displayTime)

            Return displayTime
        End Function

        ''' <summary>
        ''' Negative times become zero first. When counting up, the count-up limit takes precedence
        ''' over MaxTime: with CountUpToTime 30s and MaxTime 60s, 45s gives 30s counting up and 45s
        ''' counting down.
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

        Private Sub ChangeTime(ByVal NewTime As TimeSpan, ByVal ChangingReason As TimeChangingReason, ByVal ChangedReason As TimeChangedReason)
            Dim Cancel As Boolean = False
            'adjust, then validate
            If NewTime <> AdjustTime(NewTime) Then Exit Sub

            ' The old time passed here is the raw clock, while ClearTimeInternal passes the
            ' clamped one.
            RaiseEvent TimeChanging(m_oTimeKeeper.ClockTime, NewTime, ChangingReason, Cancel)
            If Cancel Then Exit Sub

            ' A new time stops the clock, as the RunningChanged(False) below tells the listeners.
            m_oTimeKeeper.Running = False
            m_oTimeKeeper.ClockTime = NewTime
            ' Cleared before UpdateValue so the new time is drawn instead of an empty text.
            m_TimeEmpty = False
            UpdateValue(NewTime)

            RaiseEvent RunningChanged(False)
            RaiseEvent TimeChanged(NewTime, ChangedReason)
        End Sub

        Private Sub UpdateValue(ByVal DisplayTime As TimeSpan)
            m_sDisplayText = TimeToLEDNumberText(DisplayTime)
            If Not Enabled Then Exit Sub

            For Each oLEDNumber As MD.LED.LEDNumber In m_oLEDNumbers
                oLEDNumber.Text = m_sDisplayText
            Next
        End Sub

        Private Function TimeToLEDNumberText(ByVal TheTime As TimeSpan) As String
            If m_TimeEmpty Then Return ""

            Dim lTicks As Int64 = TheTime.Ticks
            'adjust upwards so we get the correct display numbers
            If m_oTimeKeeper.Direction = MD.Timing.TimeKeeper.CountDirectionEnum.Down Then
                ' If the addition overflows, it is skipped and the ticks stay as they were.
                On Error Resume Next
                lTicks += TimeSpan.TicksPerSecond - 1
                On Error GoTo 0
            End If
            Return CStr(lTicks \ TimeSpan.TicksPerSecond)
        End Function

        Private Sub LEDNumberKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
            If Not m_Enabled Then Exit Sub
            If Not m_AllowUserInput Then Exit Sub

            Select Case e.KeyCode
                Case Keys.Up
                    If m_UpDownKeysIncrementDecrement Then
                        DoTimeCalculation(New TimeSpan(0, 0, +1))
                    End If
                Case Keys.Down
                    If m_UpDownKeysIncrementDecrement Then
                        DoTimeCalculation(New TimeSpan(0, 0, -1))
                    End If
                Case Keys.NumPad0 To Keys.NumPad9
                    ' Digit key codes are contiguous, so the difference is the digit itself.
                    m_sTyped &= CStr(e.KeyCode - Keys.NumPad0)
                    ' Without multi-digit mode, "+" then "7" adds 7 seconds at once. With no
                    ' operator pending, digits keep collecting for Enter.
                    If (Not (m_MultiDigitCalc)) And (m_Mode <> ModeEnum.Unknown) Then
                        DoCalculation()
                    End If

                Case Keys.D0 To Keys.D9
                    m_sTyped &= CStr(e.KeyCode - Keys.D0)
                    If (Not (m_MultiDigitCalc)) And (m_Mode <> ModeEnum.Unknown) Then
                        DoCalculation()
                    End If
                Case Keys.Add, Keys.Oemplus
                    m_Mode = ModeEnum.Add
                    m_sTyped = ""
                Case Keys.Subtract, Keys.OemMinus
                    m_Mode = ModeEnum.Substract
                    m_sTyped = ""
                Case Keys.Space
                    m_Mode = ModeEnum.Unknown
                    m_sTyped = ""
                ' With no operator, typed "90" sets 90 seconds. A CInt overflow jumps to SkipSet,
                ' which discards the entry. Enter with nothing typed only resets the mode.
                Case Keys.Enter
                    If m_sTyped <> "" Then      'handled
                        If m_Mode = ModeEnum.Unknown Then
                            'set directly
                            On Error GoTo SkipSet
                            Dim newTime As TimeSpan = New TimeSpan(0, 0, CInt(Val(m_sTyped)))

                            On Error GoTo 0
                            m_sTyped = ""
                            ChangeTime(newTime, TimeChangingReason.UserEntry, TimeChangedReason.UserEntry)
                        Else
                            DoCalculation()
                        End If
                    End If
                    m_Mode = ModeEnum.Unknown

                Case m_lClearKey
                    If ClearTimeInternal(TimeClearingReason.UserEntry, TimeClearedReason.UserEntry) Then
                        m_sTyped = ""
                        m_Mode = ModeEnum.Unknown
                    End If
            End Select

            Exit Sub
' Reached only through an error trap and drops the partial entry.
SkipSet:
            m_sTyped = ""
            m_Mode = ModeEnum.Unknown
        End Sub

        ''' <summary>
        ''' The mode sign times the typed value gives the delta: Substract with "15" gives -15s. An
        ''' overflow discards the entry.
        ''' </summary>
        Private Sub DoCalculation()
            On Error GoTo SkipSet
            DoTimeCalculation(New TimeSpan(0, 0, CInt(m_Mode * Val(m_sTyped))))

            On Error GoTo 0
            Exit Sub
SkipSet:
            m_sTyped = ""
            m_Mode = ModeEnum.Unknown
        End Sub

        ''' <summary>
        ''' Starts from zero when empty, otherwise from the raw clock. The entry state is reset
        ''' before ChangeTime, so an arrow key also drops a pending operator entry. ChangeTime may
        ''' still reject the result: 3s minus 5s gives -2s and leaves the time unchanged.
        ''' </summary>
        Private Sub DoTimeCalculation(ByVal TimeDelta As TimeSpan)
            Dim newTime As TimeSpan = TimeSpan.Zero
            If Not m_TimeEmpty Then
                newTime = m_oTimeKeeper.ClockTime
            End If
            On Error GoTo SkipSet
            newTime = newTime.Add(TimeDelta)
            On Error GoTo 0
            m_sTyped = ""
            m_Mode = ModeEnum.Unknown

            ChangeTime(newTime, TimeChangingReason.UserEntry, TimeChangedReason.UserEntry)

            Exit Sub
SkipSet:
            m_sTyped = ""
            m_Mode = ModeEnum.Unknown
        End Sub

        ''' <summary>
        ''' Moving focus off any control discards a partial entry.
        ''' </summary>
        Private Sub LEDNumberLeave(ByVal sender As Object, ByVal e As System.EventArgs)
            m_Mode = ModeEnum.Unknown
            m_sTyped = ""
        End Sub

    End Class
End Namespace
