Imports Microsoft.VisualBasic.PowerPacks

Namespace MD.Common
    ''' <summary>
    ''' Scales a form's controls (bounds and font size) with the form's client size, relative to
    ''' the layout recorded by RecordProps.
    ''' </summary>
    Public Class Stretch

#Region "   Private Vars"

        Private Class ControlProps
            Public Control As Control
            Public Bounds As Rectangle
            Public FontSize As Single
        End Class

        Private Class ShapeProps
            Public Shape As Shape
            Public Bounds As Rectangle
        End Class

        Private m_oForm As Form
        Private m_oExclude As Control
        Private m_oClientSize As Size
        Private m_oControls As New List(Of ControlProps)
        Private m_oShapes As New List(Of ShapeProps)

#End Region

        ''' <summary>
        ''' Exclude (with its children) keeps its own bounds and font.
        ''' </summary>
        Public Sub New(ByVal TheForm As Form, Optional ByVal Exclude As Control = Nothing)
            m_oForm = TheForm
            m_oExclude = Exclude
        End Sub

#Region "   Public Methods"

        ''' <summary>
        ''' Remembers the form's client size and the bounds and font size of every control (and of
        ''' the shapes in any ShapeContainer).
        ''' </summary>
        Public Sub RecordProps()
            m_oClientSize = m_oForm.ClientSize
            m_oControls.Clear()
            m_oShapes.Clear()

            For Each oControl As Control In CommonFunctions.ControlsInside(m_oForm, m_oExclude)
                m_oControls.Add(New ControlProps With {.Control = oControl, .Bounds = oControl.Bounds, .FontSize = oControl.Font.Size})

                If TypeOf oControl Is ShapeContainer Then
                    For Each oShape As Shape In DirectCast(oControl, ShapeContainer).Shapes
                        m_oShapes.Add(New ShapeProps With {.Shape = oShape, .Bounds = New Rectangle(oShape.Location, oShape.Size)})
                    Next
                End If
            Next
        End Sub

        ''' <summary>
        ''' Scales the recorded bounds by the ratio of the present client size to the recorded one,
        ''' and the font sizes by the smaller of the two ratios.
        ''' </summary>
        Public Sub StretchProps()
            Dim oNow As Size = m_oForm.ClientSize
            ' A minimized window has no client area; there is nothing to fit.
            If oNow.Width <= 0 OrElse oNow.Height <= 0 OrElse m_oClientSize.Width <= 0 OrElse m_oClientSize.Height <= 0 Then Exit Sub

            Dim fX As Double = oNow.Width / m_oClientSize.Width
            Dim fY As Double = oNow.Height / m_oClientSize.Height
            Dim fFont As Double = Math.Min(fX, fY)

            For Each oProps As ControlProps In m_oControls
                oProps.Control.Bounds = ScaleRectangle(oProps.Bounds, fX, fY)

                Dim sSize As Single = CSng(Math.Max(1, oProps.FontSize * fFont))
                Dim oFont As Font = oProps.Control.Font
                If oFont.Size <> sSize Then
                    oProps.Control.Font = New Font(oFont.FontFamily, sSize, oFont.Style, oFont.Unit, oFont.GdiCharSet, oFont.GdiVerticalFont)
                End If
            Next

            For Each oProps As ShapeProps In m_oShapes
                Dim oBounds As Rectangle = ScaleRectangle(oProps.Bounds, fX, fY)
                oProps.Shape.Location = oBounds.Location
                oProps.Shape.Size = oBounds.Size
            Next
        End Sub

#End Region

        ''' <summary>
        ''' Scales both edges, so controls that touched still touch after rounding.
        ''' </summary>
        Private Shared Function ScaleRectangle(ByVal Bounds As Rectangle, ByVal fX As Double, ByVal fY As Double) As Rectangle
            Dim iLeft As Integer = CInt(Math.Round(Bounds.Left * fX))
            Dim iTop As Integer = CInt(Math.Round(Bounds.Top * fY))
            Dim iRight As Integer = CInt(Math.Round(Bounds.Right * fX))
            Dim iBottom As Integer = CInt(Math.Round(Bounds.Bottom * fY))
            Return Rectangle.FromLTRB(iLeft, iTop, iRight, iBottom)
        End Function

    End Class
End Namespace
