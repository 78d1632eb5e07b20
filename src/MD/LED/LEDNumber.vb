Namespace MD.LED
    ''' <summary>
    ''' Shows its Text as LED digits, right-aligned in as many places as MaxValue has digits.
    ''' </summary>
    Public Class LEDNumber
        Inherits LEDControl

        Private m_lMaxValue As Long = 99

        ''' <summary>
        ''' The largest value shown; its digit count is the number of digit places.
        ''' </summary>
        Public Property MaxValue() As Long
            Get
                Return m_lMaxValue
            End Get
            Set(ByVal value As Long)
                m_lMaxValue = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(Me.BackColor)

            Dim iPlaces As Integer = Math.Max(1, CStr(Math.Abs(m_lMaxValue)).Length)
            Dim sText As String = Me.Text
            If sText Is Nothing Then sText = ""
            If sText.Length > iPlaces Then sText = sText.Substring(sText.Length - iPlaces)
            sText = sText.PadLeft(iPlaces)

            Dim sScale As Single = ScaleFactor(Me.ClientSize.Height, FontSize, PaddingVertical)
            Dim padH As Single = PaddingHoriz * sScale
            Dim padV As Single = PaddingVertical * sScale
            Dim sp As Single = Spacing * sScale
            Dim dh As Single = Me.ClientSize.Height - 2 * padV
            Dim dw As Single = DigitWidth(Me.ClientSize.Width - 2 * padH - (iPlaces - 1) * sp, iPlaces, dh)
            If dh < 1 OrElse dw < 1 Then Exit Sub

            ' Any room left over is shared on both sides.
            Dim x As Single = (Me.ClientSize.Width - (iPlaces * dw + (iPlaces - 1) * sp)) / 2

            PrepareGraphics(g)
            For i As Integer = 0 To iPlaces - 1
                DrawDigit(g, sText.Chars(i), New RectangleF(x, padV, dw, dh), DigitType, FontDigitFont, Me.ForeColor)
                x += dw + sp
            Next
        End Sub

    End Class
End Namespace
