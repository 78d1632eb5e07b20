' Stand-in for the Visual Basic PowerPacks Printing.PrintForm component: prints an image of a
' form's client area through a PrintDocument with the given PrinterSettings.
Imports System.ComponentModel
Imports System.Drawing.Printing

Namespace Microsoft.VisualBasic.PowerPacks.Printing

    Public Class PrintForm
        Inherits Component

        Public Enum PrintOption
            ClientAreaOnly
        End Enum

        Public Property Form As Form
        Public Property PrintAction As PrintAction = PrintAction.PrintToPrinter
        Public Property PrinterSettings As PrinterSettings
        Public Property DocumentName As String = "document"
        Public Property PrintFileName As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            Container.Add(Me)
        End Sub

        Public Sub Print(ByVal PrintForm As Form, ByVal Options As PrintOption)
            Dim oImage As Bitmap = CaptureClientArea(PrintForm)
            Using oDoc As New PrintDocument()
                If PrinterSettings IsNot Nothing Then oDoc.PrinterSettings = PrinterSettings
                oDoc.DefaultPageSettings.Landscape = oDoc.PrinterSettings.DefaultPageSettings.Landscape
                oDoc.DocumentName = DocumentName
                If PrintAction = PrintAction.PrintToFile Then
                    oDoc.PrinterSettings.PrintToFile = True
                    oDoc.PrinterSettings.PrintFileName = PrintFileName
                End If
                AddHandler oDoc.PrintPage, Sub(sender As Object, e As PrintPageEventArgs)
                                               ' Shrunk to fit the margins when the image is larger, never enlarged.
                                               Dim r As Rectangle = e.MarginBounds
                                               Dim f As Single = Math.Min(1.0!, Math.Min(r.Width / CSng(oImage.Width), r.Height / CSng(oImage.Height)))
                                               e.Graphics.DrawImage(oImage, r.X, r.Y, oImage.Width * f, oImage.Height * f)
                                           End Sub
                oDoc.Print()
            End Using
            oImage.Dispose()
        End Sub

        ''' <summary>
        ''' The client area with its controls, each drawn over its parent in z-order (a form's own
        ''' DrawToBitmap leaves its child controls out under Mono).
        ''' </summary>
        Private Function CaptureClientArea(ByVal TheForm As Form) As Bitmap
            Dim oImage As New Bitmap(Math.Max(1, TheForm.ClientSize.Width), Math.Max(1, TheForm.ClientSize.Height))
            Using g As Graphics = Graphics.FromImage(oImage)
                g.Clear(TheForm.BackColor)
            End Using
            DrawChildren(TheForm, oImage, Point.Empty)
            Return oImage
        End Function

        Private Sub DrawChildren(ByVal Parent As Control, ByVal Image As Bitmap, ByVal Origin As Point)
            For i As Integer = Parent.Controls.Count - 1 To 0 Step -1
                Dim c As Control = Parent.Controls(i)
                If c.Visible AndAlso c.Width > 0 AndAlso c.Height > 0 Then
                    Dim oAt As New Point(Origin.X + c.Left, Origin.Y + c.Top)
                    c.DrawToBitmap(Image, New Rectangle(oAt, c.Size))
                    DrawChildren(c, Image, oAt)
                End If
            Next
        End Sub

    End Class

End Namespace
