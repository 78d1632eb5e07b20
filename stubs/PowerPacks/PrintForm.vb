' Stand-in for the Visual Basic PowerPacks Printing.PrintForm component: prints an image of a
' form through a PrintDocument with the given PrinterSettings.
Imports System.ComponentModel
Imports System.Drawing.Printing

Namespace Microsoft.VisualBasic.PowerPacks.Printing

    Public Class PrintForm
        Inherits Component

        Public Enum PrintOption
            ClientAreaOnly
            FullWindow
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
            Dim oImage As Bitmap = CaptureForm(PrintForm, Options)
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

        Private Function CaptureForm(ByVal TheForm As Form, ByVal Options As PrintOption) As Bitmap
            Dim oWhole As New Bitmap(TheForm.Width, TheForm.Height)
            TheForm.DrawToBitmap(oWhole, New Rectangle(0, 0, TheForm.Width, TheForm.Height))
            If Options = PrintOption.FullWindow Then Return oWhole

            ' The client area's offset inside the window, from its border and title bar.
            Dim oOrigin As Point = TheForm.PointToScreen(Point.Empty)
            Dim oClient As New Rectangle(oOrigin.X - TheForm.Left, oOrigin.Y - TheForm.Top, TheForm.ClientSize.Width, TheForm.ClientSize.Height)
            oClient.Intersect(New Rectangle(Point.Empty, oWhole.Size))
            If oClient.Width <= 0 OrElse oClient.Height <= 0 Then Return oWhole
            Dim oPart As Bitmap = oWhole.Clone(oClient, oWhole.PixelFormat)
            oWhole.Dispose()
            Return oPart
        End Function

    End Class

End Namespace
