' Stand-in for the Visual Basic PowerPacks Shape base class (Microsoft.VisualBasic.PowerPacks),
' which is not to be had here. Only the members the program's forms use.
Imports System.ComponentModel

Namespace Microsoft.VisualBasic.PowerPacks

    Public MustInherit Class Shape
        Inherits Component

        Private m_oLocation As Point
        Private m_oSize As Size
        Private m_oBorderColor As Color = SystemColors.ControlText
        Private m_iBorderWidth As Integer = 1

        Public Event Click As EventHandler
        Public Event Enter As EventHandler
        Public Event PreviewKeyDown As PreviewKeyDownEventHandler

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
                Return m_iBorderWidth
            End Get
            Set(ByVal value As Integer)
                m_iBorderWidth = value
                Invalidate()
            End Set
        End Property

        Public ReadOnly Property Bounds As Rectangle
            Get
                Return New Rectangle(m_oLocation, m_oSize)
            End Get
        End Property

        Protected Sub Invalidate()
            If Parent IsNot Nothing Then Parent.Invalidate()
        End Sub

        Friend MustOverride Sub Draw(ByVal g As Graphics)

        Friend Sub RaiseClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

        Friend Sub RaiseEnter()
            RaiseEvent Enter(Me, EventArgs.Empty)
        End Sub

        Friend Sub RaisePreviewKeyDown(ByVal e As PreviewKeyDownEventArgs)
            RaiseEvent PreviewKeyDown(Me, e)
        End Sub

    End Class

End Namespace
