Namespace MD.Common
    ''' <summary>
    ''' A frame in BackColor around the selected element: the control lies just behind the element,
    ''' Thickness larger on every side.
    ''' </summary>
    Public Class Highlight
        Inherits Control

#Region "   Private Vars"

        Private m_oElement As Control
        Private m_HideHighlight As Boolean
        Private m_lThickness As Long
        Private m_sThicknessProportion As Single = 1.0!

#End Region

        Public Sub New()
            SetStyle(ControlStyles.Selectable, False)
            TabStop = False
            Visible = False
        End Sub

#Region "   Public Properties"

        ''' <summary>
        ''' True keeps the highlight hidden whatever is selected.
        ''' </summary>
        Public Property HideHighlight As Boolean
            Get
                Return m_HideHighlight
            End Get
            Set(ByVal value As Boolean)
                m_HideHighlight = value
                UpdateHighlight()
            End Set
        End Property

        ''' <summary>
        ''' Frame width in pixels. 0 shows nothing.
        ''' </summary>
        Public Property Thickness As Long
            Get
                Return m_lThickness
            End Get
            Set(ByVal value As Long)
                m_lThickness = value
                UpdateHighlight()
            End Set
        End Property

        ''' <summary>
        ''' The drawn frame is Thickness times this (1 = as is).
        ''' </summary>
        Public Property ThicknessProportion As Single
            Get
                Return m_sThicknessProportion
            End Get
            Set(ByVal value As Single)
                m_sThicknessProportion = value
                UpdateHighlight()
            End Set
        End Property

#End Region

#Region "   Public Methods"

        ''' <summary>
        ''' Draws the frame again around the current element, after a change of colour, thickness
        ''' or layout.
        ''' </summary>
        Public Sub SelectedElement()
            UpdateHighlight()
        End Sub

        ''' <summary>
        ''' Frames Element; Nothing hides the frame. With FocusElement the element also gets the
        ''' focus.
        ''' </summary>
        Public Sub SelectedElement(ByVal Element As Control, Optional ByVal FocusElement As Boolean = False)
            m_oElement = Element
            UpdateHighlight()
            If FocusElement AndAlso Element IsNot Nothing Then Element.Focus()
        End Sub

        Public Sub SelectNothing()
            SelectedElement(Nothing)
        End Sub

#End Region

        Private Sub UpdateHighlight()
            Dim iThickness As Integer = CInt(Math.Round(m_lThickness * m_sThicknessProportion))

            If m_oElement Is Nothing OrElse m_oElement.Parent Is Nothing OrElse m_HideHighlight OrElse iThickness <= 0 Then
                Visible = False
                Exit Sub
            End If

            Dim oParent As Control = m_oElement.Parent
            If Parent IsNot oParent Then oParent.Controls.Add(Me)

            ' Just behind the element in the z-order (a higher index lies further back).
            Dim iElement As Integer = oParent.Controls.GetChildIndex(m_oElement)
            Dim iMine As Integer = oParent.Controls.GetChildIndex(Me)
            oParent.Controls.SetChildIndex(Me, If(iMine < iElement, iElement, iElement + 1))

            Dim oBounds As Rectangle = m_oElement.Bounds
            oBounds.Inflate(iThickness, iThickness)
            Bounds = oBounds
            Visible = True
        End Sub

    End Class
End Namespace
