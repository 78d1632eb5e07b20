Namespace MD.LED
    ''' <summary>
    ''' Shows its Text as LED digits, right-aligned in as many places as MaxValue has digits. It takes
    ''' focus when clicked, so typed entry reaches the KeyDown handlers.
    ''' </summary>
    Public Class LEDNumber
        Inherits Control

#Region "   Private Vars"

        Private m_DigitType As LEDTypeEnum = LEDTypeEnum.Segments
        Private m_oFontDigitFont As Font = Control.DefaultFont
        Private m_iFontSize As Integer = 0
        Private m_lMaxValue As Long = 99
        Private m_iPaddingHoriz As Integer = 2
        Private m_iPaddingVertical As Integer = 2
        Private m_iSpacing As Integer = 4

#End Region

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or _
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            Me.TabStop = True
            Me.BackColor = Color.Black
            Me.ForeColor = Color.Red
        End Sub

#Region "   Public Properties"

        Public Property DigitType() As LEDTypeEnum
            Get
                Return m_DigitType
            End Get
            Set(ByVal value As LEDTypeEnum)
                m_DigitType = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' The font whose family and style draw the digits when DigitType is Font.
        ''' </summary>
        Public Property FontDigitFont() As Font
            Get
                Return m_oFontDigitFont
            End Get
            Set(ByVal value As Font)
                m_oFontDigitFont = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' Digit height in pixels at the designed size (Height - 2 * PaddingVertical); the drawing
        ''' scales with the present height.
        ''' </summary>
        Public Property FontSize() As Integer
            Get
                Return m_iFontSize
            End Get
            Set(ByVal value As Integer)
                m_iFontSize = value
                Invalidate()
            End Set
        End Property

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

        Public Property PaddingHoriz() As Integer
            Get
                Return m_iPaddingHoriz
            End Get
            Set(ByVal value As Integer)
                m_iPaddingHoriz = value
                Invalidate()
            End Set
        End Property

        Public Property PaddingVertical() As Integer
            Get
                Return m_iPaddingVertical
            End Get
            Set(ByVal value As Integer)
                m_iPaddingVertical = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' Gap between digits at the designed size.
        ''' </summary>
        Public Property Spacing() As Integer
            Get
                Return m_iSpacing
            End Get
            Set(ByVal value As Integer)
                m_iSpacing = value
                Invalidate()
            End Set
        End Property

#End Region

#Region "   Overrides"

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnForeColorChanged(ByVal e As EventArgs)
            MyBase.OnForeColorChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnBackColorChanged(ByVal e As EventArgs)
            MyBase.OnBackColorChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Me.Focus()
        End Sub

        ''' <summary>
        ''' Arrow keys and Enter go to KeyDown instead of moving focus.
        ''' </summary>
        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.Enter
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(Me.BackColor)

            Dim iPlaces As Integer = Math.Max(1, CStr(Math.Abs(m_lMaxValue)).Length)
            Dim sText As String = Me.Text
            If sText Is Nothing Then sText = ""
            If sText.Length > iPlaces Then sText = sText.Substring(sText.Length - iPlaces)
            sText = sText.PadLeft(iPlaces)

            Dim sScale As Single = ScaleFactor(Me.ClientSize.Height, m_iFontSize, m_iPaddingVertical)
            Dim padH As Single = m_iPaddingHoriz * sScale
            Dim padV As Single = m_iPaddingVertical * sScale
            Dim sp As Single = m_iSpacing * sScale
            Dim dh As Single = Me.ClientSize.Height - 2 * padV
            Dim dw As Single = DigitWidth(Me.ClientSize.Width - 2 * padH - (iPlaces - 1) * sp, iPlaces, dh)
            If dh < 1 OrElse dw < 1 Then Exit Sub

            ' Any room left over is shared on both sides.
            Dim x As Single = (Me.ClientSize.Width - (iPlaces * dw + (iPlaces - 1) * sp)) / 2

            PrepareGraphics(g)
            For i As Integer = 0 To iPlaces - 1
                DrawDigit(g, sText.Chars(i), New RectangleF(x, padV, dw, dh), m_DigitType, m_oFontDigitFont, Me.ForeColor)
                x += dw + sp
            Next
        End Sub

#End Region

    End Class
End Namespace
