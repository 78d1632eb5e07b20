Namespace GALRARIX.Handlers
    ''' <summary>
    ''' Holds a whole number between a minimum and a maximum and shows it on every LED added. Values
    ''' outside the range, or not whole numbers, are refused and the old value is kept. A handler made
    ''' with CanClear can also be blank (Value "").
    ''' </summary>
    Friend Class NumberHandler

#Region " Private Variables "

        Private m_lMin As Long
        Private m_lMax As Long
        Private m_CanClear As Boolean

        Private m_sValue As String
        Private m_lClearKey As Keys

        Private m_oLEDNumbers As New List(Of MD.LED.LEDNumber)

        ' Digits typed on an LED, waiting for Enter.
        Private m_sTyped As String = ""

#End Region

        Public Sub New(ByVal Min As Long, ByVal Max As Long, Optional ByVal CanClear As Boolean = False)
            m_lMin = Min
            m_lMax = Max
            m_CanClear = CanClear
            m_sValue = CStr(Min)
        End Sub

#Region " Public "

        Public Sub AddLEDNumber(ByVal NewNumber As MD.LED.LEDNumber)
            ' Duplicates are ignored so the handlers are never attached twice.
            If m_oLEDNumbers.Contains(NewNumber) Then Exit Sub

            m_oLEDNumbers.Add(NewNumber)
            NewNumber.Text = m_sValue
            AddHandler NewNumber.KeyDown, AddressOf LEDNumberKeyDown
            AddHandler NewNumber.Leave, AddressOf LEDNumberLeave
        End Sub

        ''' <summary>
        ''' The number as text, "" when blank. Setting a value that is not a whole number in range is
        ''' ignored; "" is accepted only when the handler can clear.
        ''' </summary>
        Public Property Value() As String
            Get
                Return m_sValue
            End Get
            Set(ByVal value As String)
                ChangeValue(value)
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

#End Region

#Region " Private "

        ''' <summary>
        ''' A refused value leaves everything as it was. Accepted numbers are stored in plain form
        ''' (" 07" becomes "7").
        ''' </summary>
        Private Sub ChangeValue(ByVal NewValue As String)
            NewValue = Trim(NewValue)

            If NewValue = "" Then
                If Not m_CanClear Then Exit Sub
            Else
                Dim lNew As Long
                If Not Long.TryParse(NewValue, Globalization.NumberStyles.Integer, _
                                     Globalization.CultureInfo.InvariantCulture, lNew) Then
                    Exit Sub
                End If
                If lNew < m_lMin OrElse lNew > m_lMax Then Exit Sub
                NewValue = CStr(lNew)
            End If

            m_sValue = NewValue
            For Each oLEDNumber As MD.LED.LEDNumber In m_oLEDNumbers
                oLEDNumber.Text = m_sValue
            Next
        End Sub

        Private Sub LEDNumberKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            Select Case e.KeyCode
                Case Keys.NumPad0 To Keys.NumPad9
                    m_sTyped &= CStr(e.KeyCode - Keys.NumPad0)

                Case Keys.D0 To Keys.D9
                    m_sTyped &= CStr(e.KeyCode - Keys.D0)

                Case Keys.Enter
                    If m_sTyped <> "" Then
                        ' The entry is dropped even when the value is refused.
                        Dim sTyped As String = m_sTyped
                        m_sTyped = ""
                        ChangeValue(sTyped)
                    End If

                ' Compared after the fixed keys, so a clear key equal to one of them never clears.
                Case m_lClearKey
                    If m_CanClear Then
                        m_sTyped = ""
                        ChangeValue("")
                    End If
            End Select
        End Sub

        Private Sub LEDNumberLeave(ByVal sender As Object, ByVal e As EventArgs)
            ' Losing focus discards any partial entry.
            m_sTyped = ""
        End Sub

#End Region

    End Class
End Namespace
