' Stand-in for the Visual Basic PowerPacks RectangleShape: a rectangle border, with rounded
' corners when CornerRadius is above zero.
Imports System.Drawing.Drawing2D

Namespace Microsoft.VisualBasic.PowerPacks

    Public Class RectangleShape
        Inherits Shape

#Region "   Private Vars"

        Private m_lCornerRadius As Integer

#End Region

#Region "   Public Properties"

        Public Property CornerRadius As Integer
            Get
                Return m_lCornerRadius
            End Get
            Set(ByVal value As Integer)
                m_lCornerRadius = value
                Invalidate()
            End Set
        End Property

#End Region

#Region "   Overrides"

        ''' <summary>
        ''' Only the border is drawn here; PowerPacks' RectangleShape also paints BackColor when
        ''' BackStyle is Opaque and a fill when FillStyle is set, and this stub has neither.
        ''' </summary>
        Friend Overrides Sub Draw(ByVal Canvas As Graphics)
            If BorderWidth <= 0 Then Exit Sub
            ' The border lies inside the bounds, as the real shape draws it.
            Dim sngHalf As Single = BorderWidth / 2.0!
            Dim oBorder As New RectangleF(Location.X + sngHalf, Location.Y + sngHalf, Size.Width - BorderWidth, Size.Height - BorderWidth)
            If oBorder.Width <= 0 OrElse oBorder.Height <= 0 Then Exit Sub

            Using oPen As New Pen(BorderColor, BorderWidth)
                If m_lCornerRadius <= 0 Then
                    Canvas.DrawRectangle(oPen, oBorder.X, oBorder.Y, oBorder.Width, oBorder.Height)
                Else
                    Dim sngDiameter As Single = Math.Min(m_lCornerRadius * 2, Math.Min(oBorder.Width, oBorder.Height))
                    Using oPath As New GraphicsPath()
                        oPath.AddArc(oBorder.X, oBorder.Y, sngDiameter, sngDiameter, 180, 90)
                        oPath.AddArc(oBorder.Right - sngDiameter, oBorder.Y, sngDiameter, sngDiameter, 270, 90)
                        oPath.AddArc(oBorder.Right - sngDiameter, oBorder.Bottom - sngDiameter, sngDiameter, sngDiameter, 0, 90)
                        oPath.AddArc(oBorder.X, oBorder.Bottom - sngDiameter, sngDiameter, sngDiameter, 90, 90)
                        oPath.CloseFigure()
                        Canvas.SmoothingMode = SmoothingMode.AntiAlias
                        Canvas.DrawPath(oPen, oPath)
                    End Using
                End If
            End Using
        End Sub

#End Region

    End Class

End Namespace
