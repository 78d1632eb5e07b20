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

        Private m_iPaddingSeparator As Integer = 3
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
                Return m_iPaddingSeparator
            End Get
            Set(ByVal value As Integer)
                m_iPaddingSeparator = value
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
            Dim g As Graphics = e.Graphics
            g.Clear(Me.BackColor)

            Dim lParts() As Long = m_lParts
            If lParts Is Nothing OrElse lParts.Length = 0 Then Exit Sub
            Dim iGroups As Integer = lParts.Length

            Dim iPlaces(iGroups - 1) As Integer
            Dim iAllPlaces As Integer = 0
            For i As Integer = 0 To iGroups - 1
                iPlaces(i) = Math.Max(1, CStr(Math.Abs(lParts(i))).Length)
                iAllPlaces += iPlaces(i)
            Next

            ' The text of each group and the separator written before it.
            Dim sGroups(iGroups - 1) As String
            Dim cSeps(iGroups - 1) As Char
            SplitText(sGroups, cSeps)

            Dim sScale As Single = ScaleFactor(Me.ClientSize.Height, FontSize, PaddingVertical)
            Dim padH As Single = PaddingHoriz * sScale
            Dim padV As Single = PaddingVertical * sScale
            Dim padSep As Single = m_iPaddingSeparator * sScale
            Dim sp As Single = Spacing * sScale
            Dim dh As Single = Me.ClientSize.Height - 2 * padV
            Dim sepW As Single = SeparatorWidth(dh)
            Dim fixedW As Single = (iGroups - 1) * (2 * padSep + sepW) + (iAllPlaces - iGroups) * sp
            Dim dw As Single = DigitWidth(Me.ClientSize.Width - 2 * padH - fixedW, iAllPlaces, dh)
            If dh < 1 OrElse dw < 1 Then Exit Sub

            ' Any room left over is shared on both sides.
            Dim x As Single = (Me.ClientSize.Width - (iAllPlaces * dw + fixedW)) / 2

            PrepareGraphics(g)
            For i As Integer = 0 To iGroups - 1
                If i > 0 Then
                    x += padSep
                    If m_ShowSeparators Then DrawSeparator(g, cSeps(i), New RectangleF(x, padV, sepW, dh), m_oSeparatorColor)
                    x += sepW + padSep
                End If

                ' Decimals (after '.') start at the left; other groups are right-aligned.
                Dim s As String = sGroups(i)
                If cSeps(i) = "."c Then
                    If s.Length > iPlaces(i) Then s = s.Substring(0, iPlaces(i))
                    s = s.PadRight(iPlaces(i))
                Else
                    If s.Length > iPlaces(i) Then s = s.Substring(s.Length - iPlaces(i))
                    s = s.PadLeft(iPlaces(i))
                End If

                For j As Integer = 0 To iPlaces(i) - 1
                    If j > 0 Then x += sp
                    DrawDigit(g, s.Chars(j), New RectangleF(x, padV, dw, dh), DigitType, FontDigitFont, Me.ForeColor)
                    x += dw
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
            Dim iGroup As Integer = 0
            For i As Integer = 0 To Groups.Length - 1
                Groups(i) = ""
            Next

            For Each c As Char In sText
                If c = ":"c OrElse c = "."c Then
                    iGroup += 1
                    If iGroup >= Groups.Length Then Exit For
                    Seps(iGroup) = c
                Else
                    Groups(iGroup) &= c
                End If
            Next
        End Sub

#End Region

    End Class
End Namespace
