' Stand-in for PowerPacks' PrintForm, which can't be had here: it draws the form (or its client
' area) with DrawToBitmap and prints that picture through a PrintDocument, or previews it.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.PowerPacks.Printing
    Public Class PrintForm
        Inherits Component

        Public Enum PrintOption
            FullWindow = 1
            ClientAreaOnly = 2
        End Enum

        Public Property Form As Form
        Public Property DocumentName As String
        Public Property PrintAction As PrintAction
        Public Property PrinterSettings As PrinterSettings
        Public Property PrintFileName As String

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub New(ByVal form As Form)
            Me.Form = form
        End Sub

        Public Sub Print()
            Print(Form, PrintOption.FullWindow)
        End Sub

        Public Sub Print(ByVal printedForm As Form, ByVal printArea As PrintOption)
            Dim picture As New Bitmap(printedForm.Width, printedForm.Height)
            printedForm.DrawToBitmap(picture, New Rectangle(Point.Empty, picture.Size))
            If printArea = PrintOption.ClientAreaOnly Then
                Dim corner As Point = printedForm.PointToScreen(Point.Empty)
                picture = picture.Clone(New Rectangle(New Point(corner.X - printedForm.Left, corner.Y - printedForm.Top), printedForm.ClientSize), picture.PixelFormat)
            End If

            Dim document As New PrintDocument()
            document.DocumentName = DocumentName
            If PrinterSettings IsNot Nothing Then
                document.PrinterSettings = PrinterSettings
            End If
            AddHandler document.PrintPage, Sub(sender, e) e.Graphics.DrawImage(picture, e.MarginBounds.Location)

            ' Any PrintAction other than PrintToPreview prints straight to the printer here, and
            ' PrintFileName is never read; PowerPacks' PrintForm writes the output to
            ' PrintFileName for PrintToFile.
            If PrintAction = PrintAction.PrintToPreview Then
                Using preview As New PrintPreviewDialog()
                    preview.Document = document
                    preview.ShowDialog()
                End Using
            Else
                document.Print()
            End If
        End Sub

    End Class
End Namespace
