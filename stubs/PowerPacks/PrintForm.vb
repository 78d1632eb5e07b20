' Stand-in for the Visual Basic PowerPacks Printing.PrintForm component: prints an image of a
' form's client area through a PrintDocument with the given PrinterSettings.
Imports System.ComponentModel
Imports System.Drawing.Printing

Namespace Microsoft.VisualBasic.PowerPacks.Printing

    ''' <summary>
    ''' PowerPacks honours PrintAction (a preview for PrintToPreview, a file named by PrintFileName
    ''' for PrintToFile) and the print option; this stub ignores PrintAction, PrintFileName and
    ''' Options, always sends the page to the printer and always prints the client area.
    ''' </summary>
    Public Class PrintForm
        Inherits Component

        Public Enum PrintOption
            ClientAreaOnly
        End Enum

        Public Sub New(ByVal Container As IContainer)
            Container.Add(Me)
        End Sub

#Region "   Public Properties"

        Public Property Form As Form
        Public Property PrintAction As PrintAction = PrintAction.PrintToPrinter
        Public Property PrinterSettings As PrinterSettings
        Public Property DocumentName As String = "document"
        Public Property PrintFileName As String

#End Region

#Region "   Public Methods"

        Public Sub Print(ByVal PrintForm As Form, ByVal Options As PrintOption)
            Dim oImage As Bitmap = CaptureClientArea(PrintForm)
            Using oDoc As New PrintDocument()
                If PrinterSettings IsNot Nothing Then oDoc.PrinterSettings = PrinterSettings
                oDoc.DefaultPageSettings.Landscape = oDoc.PrinterSettings.DefaultPageSettings.Landscape
                oDoc.DocumentName = DocumentName
                AddHandler oDoc.PrintPage, Sub(sender As Object, e As PrintPageEventArgs)
                                               ' Shrunk to fit the margins when the image is larger, never enlarged.
                                               Dim oMargins As Rectangle = e.MarginBounds
                                               Dim sngScale As Single = Math.Min(1.0!, Math.Min(oMargins.Width / CSng(oImage.Width), oMargins.Height / CSng(oImage.Height)))
                                               e.Graphics.DrawImage(oImage, oMargins.X, oMargins.Y, oImage.Width * sngScale, oImage.Height * sngScale)
                                           End Sub
                oDoc.Print()
            End Using
            oImage.Dispose()
        End Sub

#End Region

#Region "   Private Methods"

        ''' <summary>
        ''' The client area with its controls, each drawn over its parent in z-order (a form's own
        ''' DrawToBitmap leaves its child controls out under Mono).
        ''' </summary>
        Private Function CaptureClientArea(ByVal TheForm As Form) As Bitmap
            Dim oImage As New Bitmap(Math.Max(1, TheForm.ClientSize.Width), Math.Max(1, TheForm.ClientSize.Height))
            Using oGraphics As Graphics = Graphics.FromImage(oImage)
                oGraphics.Clear(TheForm.BackColor)
            End Using
            DrawChildren(TheForm, oImage, Point.Empty)
            Return oImage
        End Function

        Private Sub DrawChildren(ByVal Parent As Control, ByVal Image As Bitmap, ByVal Origin As Point)
            For lIndex As Integer = Parent.Controls.Count - 1 To 0 Step -1
                Dim oControl As Control = Parent.Controls(lIndex)
                If oControl.Visible AndAlso oControl.Width > 0 AndAlso oControl.Height > 0 Then
                    Dim oAt As New Point(Origin.X + oControl.Left, Origin.Y + oControl.Top)
                    oControl.DrawToBitmap(Image, New Rectangle(oAt, oControl.Size))
                    DrawChildren(oControl, Image, oAt)
                End If
            Next
        End Sub

#End Region

    End Class

End Namespace
