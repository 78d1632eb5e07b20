' Stand-in for the Visual Basic PowerPacks RectangleShape: a rectangle border, with rounded
' corners when CornerRadius is above zero.
Imports System.Drawing.Drawing2D

Namespace Microsoft.VisualBasic.PowerPacks

    Public Class RectangleShape
        Inherits Shape

        Private m_iCornerRadius As Integer

        Public Property CornerRadius As Integer
            Get
                Return m_iCornerRadius
            End Get
            Set(ByVal value As Integer)
                m_iCornerRadius = value
                Invalidate()
            End Set
        End Property

        Friend Overrides Sub Draw(ByVal g As Graphics)
            If BorderWidth <= 0 Then Exit Sub
            ' The border lies inside the bounds, as the real shape draws it.
            Dim half As Single = BorderWidth / 2.0!
            Dim r As New RectangleF(Location.X + half, Location.Y + half, Size.Width - BorderWidth, Size.Height - BorderWidth)
            If r.Width <= 0 OrElse r.Height <= 0 Then Exit Sub

            Using oPen As New Pen(BorderColor, BorderWidth)
                If m_iCornerRadius <= 0 Then
                    g.DrawRectangle(oPen, r.X, r.Y, r.Width, r.Height)
                Else
                    Dim d As Single = Math.Min(m_iCornerRadius * 2, Math.Min(r.Width, r.Height))
                    Using oPath As New GraphicsPath()
                        oPath.AddArc(r.X, r.Y, d, d, 180, 90)
                        oPath.AddArc(r.Right - d, r.Y, d, d, 270, 90)
                        oPath.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
                        oPath.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
                        oPath.CloseFigure()
                        g.SmoothingMode = SmoothingMode.AntiAlias
                        g.DrawPath(oPen, oPath)
                    End Using
                End If
            End Using
        End Sub

    End Class

End Namespace
