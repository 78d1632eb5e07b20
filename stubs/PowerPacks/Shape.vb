' Stand-in for the Visual Basic PowerPacks Shape base class (Microsoft.VisualBasic.PowerPacks),
' which is not to be had here. Only the members the program's forms use.
Imports System.ComponentModel

Namespace Microsoft.VisualBasic.PowerPacks

    Public MustInherit Class Shape
        Inherits Component

#Region "   Public Events"

        ''' <summary>
        ''' Only these two events exist here, raised only through the container; PowerPacks shapes
        ''' also raise Click, MouseDown, KeyDown and the other control-like events.
        ''' </summary>
        Public Event Enter As EventHandler
        Public Event PreviewKeyDown As PreviewKeyDownEventHandler

#End Region

#Region "   Private Vars"

        Private m_oLocation As Point
        Private m_oSize As Size
        Private m_oBorderColor As Color = SystemColors.ControlText
        Private m_lBorderWidth As Integer = 1

#End Region

#Region "   Public Properties"

        Public Property Name As String

        Public Property Parent As ShapeContainer

        Public Property SelectionColor As Color = Color.Transparent

        Public Property Location As Point
            Get
                Return m_oLocation
            End Get
            Set(ByVal value As Point)
                m_oLocation = value
                Invalidate()
            End Set
        End Property

        Public Property Size As Size
            Get
                Return m_oSize
            End Get
            Set(ByVal value As Size)
                m_oSize = value
                Invalidate()
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return m_oBorderColor
            End Get
            Set(ByVal value As Color)
                m_oBorderColor = value
                Invalidate()
            End Set
        End Property

        Public Property BorderWidth As Integer
            Get
                Return m_lBorderWidth
            End Get
            Set(ByVal value As Integer)
                m_lBorderWidth = value
                Invalidate()
            End Set
        End Property

        Public ReadOnly Property Bounds As Rectangle
            Get
                Return New Rectangle(m_oLocation, m_oSize)
            End Get
        End Property

#End Region

#Region "   Protected Methods"

        Protected Sub Invalidate()
            If Parent IsNot Nothing Then Parent.Invalidate()
        End Sub

#End Region

#Region "   Friend Methods"

        Friend MustOverride Sub Draw(ByVal Canvas As Graphics)

        Friend Sub RaiseEnter()
            RaiseEvent Enter(Me, EventArgs.Empty)
        End Sub

        Friend Sub RaisePreviewKeyDown(ByVal e As PreviewKeyDownEventArgs)
            RaiseEvent PreviewKeyDown(Me, e)
        End Sub

#End Region

    End Class

End Namespace
