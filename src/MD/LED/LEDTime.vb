Namespace MD.LED
    ''' <summary>
    ''' Shows a time text such as "20:00" or "45.3" as groups of LED digits (one group per entry of
    ''' Parts) with ':' or '.' drawn between them in SeparatorColor.
    ''' </summary>
    Public Class LEDTime
        Inherits LEDControl

        ''' <summary>
        ''' Interpreted: the text is split at ':' and '.' into the digit groups.
        ''' </summary>
        Public Enum TextModeEnum
            Interpreted = 0
        End Enum

#Region "   Private Vars"

        Private m_lPaddingSeparator As Integer = 3
        Private m_lParts() As Long = New Long() {99, 99}
        Private m_ShowSeparators As Boolean = True
        Private m_oSeparatorColor As Color = Color.White
        Private m_TextMode As TextModeEnum = TextModeEnum.Interpreted

#End Region

#Region "   Public Properties"

        ''' <summary>
        ''' Space on each side of a separator at the designed size.
        ''' </summary>
        Public Property PaddingSeparator() As Integer
            Get
                Return m_lPaddingSeparator
            End Get
            Set(ByVal value As Integer)
                m_lPaddingSeparator = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' The largest value of each digit group; {99, 99} gives two groups of two digits.
        ''' </summary>
        Public Property Parts() As Long()
            Get
                Return m_lParts
            End Get
            Set(ByVal value As Long())
                m_lParts = value
                Invalidate()
            End Set
        End Property

        Public Property ShowSeparators() As Boolean
            Get
                Return m_ShowSeparators
            End Get
            Set(ByVal value As Boolean)
                m_ShowSeparators = value
                Invalidate()
            End Set
        End Property

        Public Property SeparatorColor() As Color
            Get
                Return m_oSeparatorColor
            End Get
            Set(ByVal value As Color)
                m_oSeparatorColor = value
                Invalidate()
            End Set
        End Property

        Public Property TextMode() As TextModeEnum
            Get
                Return m_TextMode
            End Get
            Set(ByVal value As TextModeEnum)
                m_TextMode = value
                Invalidate()
            End Set
        End Property

#End Region

#Region "   Overrides"

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim oGraphics As Graphics = e.Graphics
            oGraphics.Clear(Me.BackColor)

            Dim lParts() As Long = m_lParts
            If lParts Is Nothing OrElse lParts.Length = 0 Then Exit Sub
            Dim lGroups As Integer = lParts.Length

            Dim lPlaces(lGroups - 1) As Integer
            Dim lAllPlaces As Integer = 0
            For lGroup As Integer = 0 To lGroups - 1
                lPlaces(lGroup) = Math.Max(1, CStr(Math.Abs(lParts(lGroup))).Length)
                lAllPlaces += lPlaces(lGroup)
            Next

            ' The text of each group and the separator written before it.
            Dim sGroups(lGroups - 1) As String
            Dim sSeps(lGroups - 1) As Char
            SplitText(sGroups, sSeps)

            Dim sngScale As Single = ScaleFactor(Me.ClientSize.Height, FontSize, PaddingVertical)
            Dim sngPadHoriz As Single = PaddingHoriz * sngScale
            Dim sngPadVertical As Single = PaddingVertical * sngScale
            Dim sngPadSeparator As Single = m_lPaddingSeparator * sngScale
            Dim sngSpacing As Single = Spacing * sngScale
            Dim sngDigitHeight As Single = Me.ClientSize.Height - 2 * sngPadVertical
            Dim sngSeparatorWidth As Single = SeparatorWidth(sngDigitHeight)
            Dim sngFixedWidth As Single = (lGroups - 1) * (2 * sngPadSeparator + sngSeparatorWidth) + (lAllPlaces - lGroups) * sngSpacing
            Dim sngDigitWidth As Single = DigitWidth(Me.ClientSize.Width - 2 * sngPadHoriz - sngFixedWidth, lAllPlaces, sngDigitHeight)
            If sngDigitHeight < 1 OrElse sngDigitWidth < 1 Then Exit Sub

            ' Any room left over is shared on both sides.
            Dim sngX As Single = (Me.ClientSize.Width - (lAllPlaces * sngDigitWidth + sngFixedWidth)) / 2

            PrepareGraphics(oGraphics)
            For lGroup As Integer = 0 To lGroups - 1
                If lGroup > 0 Then
                    sngX += sngPadSeparator
                    If m_ShowSeparators Then DrawSeparator(oGraphics, sSeps(lGroup), New RectangleF(sngX, sngPadVertical, sngSeparatorWidth, sngDigitHeight), m_oSeparatorColor)
                    sngX += sngSeparatorWidth + sngPadSeparator
                End If

                ' Decimals (after '.') start at the left; other groups are right-aligned.
                Dim sDigits As String = sGroups(lGroup)
                If sSeps(lGroup) = "."c Then
                    If sDigits.Length > lPlaces(lGroup) Then sDigits = sDigits.Substring(0, lPlaces(lGroup))
                    sDigits = sDigits.PadRight(lPlaces(lGroup))
                Else
                    If sDigits.Length > lPlaces(lGroup) Then sDigits = sDigits.Substring(sDigits.Length - lPlaces(lGroup))
                    sDigits = sDigits.PadLeft(lPlaces(lGroup))
                End If

                For lDigit As Integer = 0 To lPlaces(lGroup) - 1
                    If lDigit > 0 Then sngX += sngSpacing
                    DrawDigit(oGraphics, sDigits.Chars(lDigit), New RectangleF(sngX, sngPadVertical, sngDigitWidth, sngDigitHeight), DigitType, FontDigitFont, Me.ForeColor)
                    sngX += sngDigitWidth
                Next
            Next
        End Sub

#End Region

#Region "   Private Functions"

        ''' <summary>
        ''' Splits the text at ':' and '.' into the groups, from the left; Seps(i) is the separator
        ''' in front of group i (Nothing when the text has none there). Extra groups are dropped.
        ''' </summary>
        Private Sub SplitText(ByVal Groups() As String, ByVal Seps() As Char)
            Dim sText As String = Me.Text
            If sText Is Nothing Then sText = ""
            Dim lGroup As Integer = 0
            For lIndex As Integer = 0 To Groups.Length - 1
                Groups(lIndex) = ""
            Next

            For Each sChar As Char In sText
                If sChar = ":"c OrElse sChar = "."c Then
                    lGroup += 1
                    If lGroup >= Groups.Length Then Exit For
                    Seps(lGroup) = sChar
                Else
                    Groups(lGroup) &= sChar
                End If
            Next
        End Sub

#End Region

    End Class
End Namespace
