Option Strict Off
Option Explicit On

Imports System.Drawing.Printing

Namespace Global.ADSIMShared

    Public Class PrintHelper

        ''' <summary>Prints the image of the window with this handle on the default printer.</summary>
        Public Shared Sub PrintWindow(ByVal hWnd As Integer)
            ' Print runs the PrintPage handler before it returns, so the image is still undisposed
            ' when drawn; both are disposed afterwards.
            Using image As Bitmap = General.WindowImage(hWnd), document As New PrintDocument()
                AddHandler document.PrintPage, Sub(sender As Object, e As PrintPageEventArgs)
                                                   ' Only one page prints, since HasMorePages stays
                                                   ' False; the image is placed unscaled at the
                                                   ' top-left corner of the margins.
                                                   e.Graphics.DrawImage(image, e.MarginBounds.Location)
                                               End Sub
                document.Print()
            End Using
        End Sub

    End Class

End Namespace
