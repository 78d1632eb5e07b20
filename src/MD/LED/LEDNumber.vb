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
            Dim oGraphics As Graphics = e.Graphics
            oGraphics.Clear(Me.BackColor)

            Dim lPlaces As Integer = Math.Max(1, CStr(Math.Abs(m_lMaxValue)).Length)
            Dim sText As String = Me.Text
            If sText Is Nothing Then sText = ""
            If sText.Length > lPlaces Then sText = sText.Substring(sText.Length - lPlaces)
            sText = sText.PadLeft(lPlaces)

            Dim sngScale As Single = ScaleFactor(Me.ClientSize.Height, FontSize, PaddingVertical)
            Dim sngPadHoriz As Single = PaddingHoriz * sngScale
            Dim sngPadVertical As Single = PaddingVertical * sngScale
            Dim sngSpacing As Single = Spacing * sngScale
            Dim sngDigitHeight As Single = Me.ClientSize.Height - 2 * sngPadVertical
            Dim sngDigitWidth As Single = DigitWidth(Me.ClientSize.Width - 2 * sngPadHoriz - (lPlaces - 1) * sngSpacing, lPlaces, sngDigitHeight)
            If sngDigitHeight < 1 OrElse sngDigitWidth < 1 Then Exit Sub

            ' Any room left over is shared on both sides.
            Dim sngX As Single = (Me.ClientSize.Width - (lPlaces * sngDigitWidth + (lPlaces - 1) * sngSpacing)) / 2

            PrepareGraphics(oGraphics)
            For lIndex As Integer = 0 To lPlaces - 1
                DrawDigit(oGraphics, sText.Chars(lIndex), New RectangleF(sngX, sngPadVertical, sngDigitWidth, sngDigitHeight), DigitType, FontDigitFont, Me.ForeColor)
                sngX += sngDigitWidth + sngSpacing
            Next
        End Sub

    End Class
End Namespace
