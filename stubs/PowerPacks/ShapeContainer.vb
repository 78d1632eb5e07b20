' Stand-in for the Visual Basic PowerPacks ShapeContainer: a transparent control that draws its
' shapes; a click on a shape takes the focus and raises the shape's Enter.
Namespace Microsoft.VisualBasic.PowerPacks

    Public Class ShapeContainer
        Inherits Control

#Region "   Private Vars"

        Private m_oShapes As ShapeCollection

#End Region

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint Or _
                     ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
            BackColor = Color.Transparent
            m_oShapes = New ShapeCollection(Me)
        End Sub

#Region "   Public Properties"

        Public ReadOnly Property Shapes As ShapeCollection
            Get
                Return m_oShapes
            End Get
        End Property

#End Region

#Region "   Overrides"

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            ' The last shape added lies at the back, as in the designer's z-order.
            For lIndex As Integer = m_oShapes.Count - 1 To 0 Step -1
                m_oShapes(lIndex).Draw(e.Graphics)
            Next
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            For Each oShape As Shape In m_oShapes
                If oShape.Bounds.Contains(e.Location) Then
                    Focus()
                    oShape.RaiseEnter()
                    Exit For
                End If
            Next
        End Sub

        ''' <summary>
        ''' Every shape gets the key here, whichever was entered; in PowerPacks only the shape that
        ''' has the focus receives key events.
        ''' </summary>
        Protected Overrides Sub OnPreviewKeyDown(ByVal e As PreviewKeyDownEventArgs)
            MyBase.OnPreviewKeyDown(e)
            For Each oShape As Shape In m_oShapes
                oShape.RaisePreviewKeyDown(e)
            Next
        End Sub

#End Region

    End Class

    Public Class ShapeCollection
        Inherits System.Collections.ObjectModel.Collection(Of Shape)

#Region "   Private Vars"

        Private m_oOwner As ShapeContainer

#End Region

        Friend Sub New(ByVal Owner As ShapeContainer)
            m_oOwner = Owner
        End Sub

#Region "   Public Methods"

        Public Sub AddRange(ByVal NewShapes() As Shape)
            For Each oShape As Shape In NewShapes
                Add(oShape)
            Next
        End Sub

#End Region

#Region "   Overrides"

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Shape)
            MyBase.InsertItem(index, item)
            item.Parent = m_oOwner
            m_oOwner.Invalidate()
        End Sub

#End Region

    End Class

End Namespace
