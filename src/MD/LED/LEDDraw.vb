Imports System.Drawing.Drawing2D

Namespace MD.LED
    ''' <summary>
    ''' Drawing shared by LEDNumber and LEDTime: one digit in a cell, and the ':' / '.' separators.
    ''' </summary>
    Friend Module LEDDraw

        ' Segments of each digit 0..9, in the order a (top), b (upper right), c (lower right),
        ' d (bottom), e (lower left), f (upper left), g (middle).
        Private ReadOnly m_sSegments() As String = {"1111110", "0110000", "1101101", "1111001", "0110011", _
                                                     "1011011", "1011111", "1110000", "1111111", "1111011"}

        ''' <summary>
        ''' The layout of the present client size, scaled from the designed height
        ''' (FontSize + 2 * PaddingVertical).
        ''' </summary>
        Friend Function ScaleFactor(ByVal ClientHeight As Integer, ByVal FontSize As Integer, ByVal PaddingVertical As Integer) As Single
            Dim lDesigned As Integer = FontSize + 2 * PaddingVertical
            If FontSize <= 0 OrElse lDesigned <= 0 Then Return 1.0F
            Return CSng(ClientHeight / lDesigned)
        End Function

        ''' <summary>
        ''' The separator width for a digit height.
        ''' </summary>
        Friend Function SeparatorWidth(ByVal DigitHeight As Single) As Single
            Return DigitHeight * 0.12F
        End Function

        ''' <summary>
        ''' Width of one digit place: the room left divided among the places, at most 0.6 of the height.
        ''' </summary>
        Friend Function DigitWidth(ByVal Room As Single, ByVal Places As Integer, ByVal DigitHeight As Single) As Single
            If Places <= 0 Then Return 0
            Return Math.Min(Room / Places, DigitHeight * 0.6F)
        End Function

        Friend Sub PrepareGraphics(ByVal Canvas As Graphics)
            Canvas.SmoothingMode = SmoothingMode.AntiAlias
        End Sub

        ''' <summary>
        ''' Draws the digit Ch in Cell; anything that is not a digit leaves the cell blank.
        ''' </summary>
        Friend Sub DrawDigit(ByVal Canvas As Graphics, ByVal Ch As Char, ByVal Cell As RectangleF, ByVal DigitType As LEDTypeEnum, ByVal DigitFont As Font, ByVal LitColor As Color)
            If Ch < "0"c OrElse Ch > "9"c Then Exit Sub
            If Cell.Width < 1 OrElse Cell.Height < 1 Then Exit Sub

            If DigitType = LEDTypeEnum.Font Then
                DrawFontDigit(Canvas, Ch, Cell, DigitFont, LitColor)
            Else
                DrawSegmentDigit(Canvas, AscW(Ch) - AscW("0"c), Cell, LitColor)
            End If
        End Sub

        ''' <summary>
        ''' Draws ':' as two dots or '.' as one dot at the base line, centred in Rect.
        ''' </summary>
        Friend Sub DrawSeparator(ByVal Canvas As Graphics, ByVal Ch As Char, ByVal Rect As RectangleF, ByVal SepColor As Color)
            Dim sngDot As Single = Math.Min(Rect.Width, Rect.Height * 0.12F)
            If sngDot < 1 Then Exit Sub
            Dim sngX As Single = Rect.X + (Rect.Width - sngDot) / 2

            Using oBrush As New SolidBrush(SepColor)
                If Ch = ":"c Then
                    Canvas.FillRectangle(oBrush, sngX, Rect.Y + Rect.Height * 0.3F - sngDot / 2, sngDot, sngDot)
                    Canvas.FillRectangle(oBrush, sngX, Rect.Y + Rect.Height * 0.7F - sngDot / 2, sngDot, sngDot)
                ElseIf Ch = "."c Then
                    Canvas.FillRectangle(oBrush, sngX, Rect.Bottom - sngDot, sngDot, sngDot)
                End If
            End Using
        End Sub

        Private Sub DrawSegmentDigit(ByVal Canvas As Graphics, ByVal Digit As Integer, ByVal Cell As RectangleF, ByVal LitColor As Color)
            Dim sngThick As Single = Math.Min(Cell.Width * 0.2F, Cell.Height * 0.11F)
            Dim sngGap As Single = sngThick * 0.15F
            Dim sngLeft As Single = Cell.X + sngThick / 2, sngRight As Single = Cell.Right - sngThick / 2
            Dim sngTop As Single = Cell.Y + sngThick / 2, sngMiddle As Single = Cell.Y + Cell.Height / 2, sngBottom As Single = Cell.Bottom - sngThick / 2
            Dim sOn As String = m_sSegments(Digit)

            Using oBrush As New SolidBrush(LitColor)
                If sOn.Chars(0) = "1"c Then Canvas.FillPolygon(oBrush, HorizontalSegment(sngLeft + sngGap, sngRight - sngGap, sngTop, sngThick))
                If sOn.Chars(1) = "1"c Then Canvas.FillPolygon(oBrush, VerticalSegment(sngRight, sngTop + sngGap, sngMiddle - sngGap, sngThick))
                If sOn.Chars(2) = "1"c Then Canvas.FillPolygon(oBrush, VerticalSegment(sngRight, sngMiddle + sngGap, sngBottom - sngGap, sngThick))
                If sOn.Chars(3) = "1"c Then Canvas.FillPolygon(oBrush, HorizontalSegment(sngLeft + sngGap, sngRight - sngGap, sngBottom, sngThick))
                If sOn.Chars(4) = "1"c Then Canvas.FillPolygon(oBrush, VerticalSegment(sngLeft, sngMiddle + sngGap, sngBottom - sngGap, sngThick))
                If sOn.Chars(5) = "1"c Then Canvas.FillPolygon(oBrush, VerticalSegment(sngLeft, sngTop + sngGap, sngMiddle - sngGap, sngThick))
                If sOn.Chars(6) = "1"c Then Canvas.FillPolygon(oBrush, HorizontalSegment(sngLeft + sngGap, sngRight - sngGap, sngMiddle, sngThick))
            End Using
        End Sub

        ''' <summary>
        ''' A hexagon from X0 to X1 around the line CentreY, Thickness thick.
        ''' </summary>
        Private Function HorizontalSegment(ByVal X0 As Single, ByVal X1 As Single, ByVal CentreY As Single, ByVal Thickness As Single) As PointF()
            Dim sngHalf As Single = Thickness / 2
            Return New PointF() {New PointF(X0, CentreY), New PointF(X0 + sngHalf, CentreY - sngHalf), New PointF(X1 - sngHalf, CentreY - sngHalf), _
                                 New PointF(X1, CentreY), New PointF(X1 - sngHalf, CentreY + sngHalf), New PointF(X0 + sngHalf, CentreY + sngHalf)}
        End Function

        ''' <summary>
        ''' A hexagon from Y0 to Y1 around the line CentreX, Thickness thick.
        ''' </summary>
        Private Function VerticalSegment(ByVal CentreX As Single, ByVal Y0 As Single, ByVal Y1 As Single, ByVal Thickness As Single) As PointF()
            Dim sngHalf As Single = Thickness / 2
            Return New PointF() {New PointF(CentreX, Y0), New PointF(CentreX + sngHalf, Y0 + sngHalf), New PointF(CentreX + sngHalf, Y1 - sngHalf), _
                                 New PointF(CentreX, Y1), New PointF(CentreX - sngHalf, Y1 - sngHalf), New PointF(CentreX - sngHalf, Y0 + sngHalf)}
        End Function

        ''' <summary>
        ''' The digit's outline in the font, scaled so an "8" fills the cell's height (and at most its
        ''' width), centred like the "8".
        ''' </summary>
        Private Sub DrawFontDigit(ByVal Canvas As Graphics, ByVal Ch As Char, ByVal Cell As RectangleF, ByVal DigitFont As Font, ByVal LitColor As Color)
            If DigitFont Is Nothing Then DigitFont = Control.DefaultFont
            Dim oRefBounds As RectangleF
            Using oRef As New GraphicsPath
                oRef.AddString("8", DigitFont.FontFamily, CInt(DigitFont.Style), 100.0F, PointF.Empty, StringFormat.GenericTypographic)
                oRefBounds = oRef.GetBounds()
            End Using
            If oRefBounds.Width <= 0 OrElse oRefBounds.Height <= 0 Then Exit Sub

            Dim sngScaleY As Single = Cell.Height / oRefBounds.Height
            Dim sngScaleX As Single = Math.Min(sngScaleY, Cell.Width / oRefBounds.Width)

            Using oPath As New GraphicsPath
                oPath.AddString(CStr(Ch), DigitFont.FontFamily, CInt(DigitFont.Style), 100.0F, PointF.Empty, StringFormat.GenericTypographic)
                Using oMatrix As New Matrix
                    oMatrix.Translate(Cell.X + (Cell.Width - oRefBounds.Width * sngScaleX) / 2 - oRefBounds.X * sngScaleX, Cell.Y - oRefBounds.Y * sngScaleY)
                    oMatrix.Scale(sngScaleX, sngScaleY)
                    oPath.Transform(oMatrix)
                End Using
                Using oBrush As New SolidBrush(LitColor)
                    Canvas.FillPath(oBrush, oPath)
                End Using
            End Using
        End Sub

    End Module
End Namespace
