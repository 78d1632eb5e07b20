Namespace MD.LED
    ''' <summary>
    ''' What LEDNumber and LEDTime share: the digit settings, repainting on change, and taking focus
    ''' when clicked so that typed entry reaches the KeyDown handlers.
    ''' </summary>
    Public MustInherit Class LEDControl
        Inherits Control

#Region "   Private Vars"

        Private m_DigitType As LEDTypeEnum = LEDTypeEnum.Segments
        Private m_oFontDigitFont As Font = Control.DefaultFont
        Private m_lFontSize As Integer = 0
        Private m_lPaddingHoriz As Integer = 2
        Private m_lPaddingVertical As Integer = 2
        Private m_lSpacing As Integer = 4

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
                Return m_lFontSize
            End Get
            Set(ByVal value As Integer)
                m_lFontSize = value
                Invalidate()
            End Set
        End Property

        Public Property PaddingHoriz() As Integer
            Get
                Return m_lPaddingHoriz
            End Get
            Set(ByVal value As Integer)
                m_lPaddingHoriz = value
                Invalidate()
            End Set
        End Property

        Public Property PaddingVertical() As Integer
            Get
                Return m_lPaddingVertical
            End Get
            Set(ByVal value As Integer)
                m_lPaddingVertical = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' Gap between digits at the designed size.
        ''' </summary>
        Public Property Spacing() As Integer
            Get
                Return m_lSpacing
            End Get
            Set(ByVal value As Integer)
                m_lSpacing = value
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

#End Region

    End Class
End Namespace
