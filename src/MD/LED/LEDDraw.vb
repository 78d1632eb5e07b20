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
            Dim designed As Integer = FontSize + 2 * PaddingVertical
            If FontSize <= 0 OrElse designed <= 0 Then Return 1.0F
            Return CSng(ClientHeight / designed)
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

        Friend Sub PrepareGraphics(ByVal g As Graphics)
            g.SmoothingMode = SmoothingMode.AntiAlias
        End Sub

        ''' <summary>
        ''' Draws the digit Ch in Cell; anything that is not a digit leaves the cell blank.
        ''' </summary>
        Friend Sub DrawDigit(ByVal g As Graphics, ByVal Ch As Char, ByVal Cell As RectangleF, ByVal DigitType As LEDTypeEnum, ByVal DigitFont As Font, ByVal LitColor As Color)
            If Ch < "0"c OrElse Ch > "9"c Then Exit Sub
            If Cell.Width < 1 OrElse Cell.Height < 1 Then Exit Sub

            If DigitType = LEDTypeEnum.Font Then
                DrawFontDigit(g, Ch, Cell, DigitFont, LitColor)
            Else
                DrawSegmentDigit(g, AscW(Ch) - AscW("0"c), Cell, LitColor)
            End If
        End Sub

        ''' <summary>
        ''' Draws ':' as two dots or '.' as one dot at the base line, centred in Rect.
        ''' </summary>
        Friend Sub DrawSeparator(ByVal g As Graphics, ByVal Ch As Char, ByVal Rect As RectangleF, ByVal SepColor As Color)
            Dim dot As Single = Math.Min(Rect.Width, Rect.Height * 0.12F)
            If dot < 1 Then Exit Sub
            Dim x As Single = Rect.X + (Rect.Width - dot) / 2

            Using oBrush As New SolidBrush(SepColor)
                If Ch = ":"c Then
                    g.FillRectangle(oBrush, x, Rect.Y + Rect.Height * 0.3F - dot / 2, dot, dot)
                    g.FillRectangle(oBrush, x, Rect.Y + Rect.Height * 0.7F - dot / 2, dot, dot)
                ElseIf Ch = "."c Then
                    g.FillRectangle(oBrush, x, Rect.Bottom - dot, dot, dot)
                End If
            End Using
        End Sub

        Private Sub DrawSegmentDigit(ByVal g As Graphics, ByVal Digit As Integer, ByVal Cell As RectangleF, ByVal LitColor As Color)
            Dim t As Single = Math.Min(Cell.Width * 0.2F, Cell.Height * 0.11F)
            Dim gap As Single = t * 0.15F
            Dim xl As Single = Cell.X + t / 2, xr As Single = Cell.Right - t / 2
            Dim yt As Single = Cell.Y + t / 2, ym As Single = Cell.Y + Cell.Height / 2, yb As Single = Cell.Bottom - t / 2
            Dim sOn As String = m_sSegments(Digit)

            Using oBrush As New SolidBrush(LitColor)
                If sOn.Chars(0) = "1"c Then g.FillPolygon(oBrush, HorizontalSegment(xl + gap, xr - gap, yt, t))
                If sOn.Chars(1) = "1"c Then g.FillPolygon(oBrush, VerticalSegment(xr, yt + gap, ym - gap, t))
                If sOn.Chars(2) = "1"c Then g.FillPolygon(oBrush, VerticalSegment(xr, ym + gap, yb - gap, t))
                If sOn.Chars(3) = "1"c Then g.FillPolygon(oBrush, HorizontalSegment(xl + gap, xr - gap, yb, t))
                If sOn.Chars(4) = "1"c Then g.FillPolygon(oBrush, VerticalSegment(xl, ym + gap, yb - gap, t))
                If sOn.Chars(5) = "1"c Then g.FillPolygon(oBrush, VerticalSegment(xl, yt + gap, ym - gap, t))
                If sOn.Chars(6) = "1"c Then g.FillPolygon(oBrush, HorizontalSegment(xl + gap, xr - gap, ym, t))
            End Using
        End Sub

        ''' <summary>
        ''' A hexagon from X0 to X1 around the line Y, T thick.
        ''' </summary>
        Private Function HorizontalSegment(ByVal X0 As Single, ByVal X1 As Single, ByVal Y As Single, ByVal T As Single) As PointF()
            Dim h As Single = T / 2
            Return New PointF() {New PointF(X0, Y), New PointF(X0 + h, Y - h), New PointF(X1 - h, Y - h), _
                                 New PointF(X1, Y), New PointF(X1 - h, Y + h), New PointF(X0 + h, Y + h)}
        End Function

        ''' <summary>
        ''' A hexagon from Y0 to Y1 around the line X, T thick.
        ''' </summary>
        Private Function VerticalSegment(ByVal X As Single, ByVal Y0 As Single, ByVal Y1 As Single, ByVal T As Single) As PointF()
            Dim h As Single = T / 2
            Return New PointF() {New PointF(X, Y0), New PointF(X + h, Y0 + h), New PointF(X + h, Y1 - h), _
                                 New PointF(X, Y1), New PointF(X - h, Y1 - h), New PointF(X - h, Y0 + h)}
        End Function

        ''' <summary>
        ''' The digit's outline in the font, scaled so an "8" fills the cell's height (and at most its
        ''' width), centred like the "8".
        ''' </summary>
        Private Sub DrawFontDigit(ByVal g As Graphics, ByVal Ch As Char, ByVal Cell As RectangleF, ByVal DigitFont As Font, ByVal LitColor As Color)
            If DigitFont Is Nothing Then DigitFont = Control.DefaultFont
            Dim rRef As RectangleF
            Using oRef As New GraphicsPath
                oRef.AddString("8", DigitFont.FontFamily, CInt(DigitFont.Style), 100.0F, PointF.Empty, StringFormat.GenericTypographic)
                rRef = oRef.GetBounds()
            End Using
            If rRef.Width <= 0 OrElse rRef.Height <= 0 Then Exit Sub

            Dim sy As Single = Cell.Height / rRef.Height
            Dim sx As Single = Math.Min(sy, Cell.Width / rRef.Width)

            Using oPath As New GraphicsPath
                oPath.AddString(CStr(Ch), DigitFont.FontFamily, CInt(DigitFont.Style), 100.0F, PointF.Empty, StringFormat.GenericTypographic)
                Using oMatrix As New Matrix
                    oMatrix.Translate(Cell.X + (Cell.Width - rRef.Width * sx) / 2 - rRef.X * sx, Cell.Y - rRef.Y * sy)
                    oMatrix.Scale(sx, sy)
                    oPath.Transform(oMatrix)
                End Using
                Using oBrush As New SolidBrush(LitColor)
                    g.FillPath(oBrush, oPath)
                End Using
            End Using
        End Sub

    End Module
End Namespace
