' Prints a screen snapshot of the form. A click hides the print button, repaints, copies the
' form's on-screen area into the shared screenImage bitmap, and then shows a print dialog. If the
' user confirms, the PrintPage handler draws that stored bitmap.
Imports System.Drawing.Printing

Partial Public Class Receipt100Form
    Inherits Form

    Private screenImage As Image

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Print Form"

    Private Sub printButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles printButton.Click
        ' Hiding the button and calling Refresh before capturing keeps the button out of the
        ' snapshot.
        printButton.Visible = False
        Refresh()
        printButton.Focus()
        ' The earlier capture is disposed before it is replaced.
        If screenImage IsNot Nothing Then screenImage.Dispose()
        screenImage = CaptureScreen(Location.X, Location.Y, 0, 0, Size)
        printButton.Visible = True
        Dim aPrintDocument As New PrintDocument
        AddHandler aPrintDocument.PrintPage, AddressOf PrintCapturedImage
        Dim printDialogBox As New PrintDialog
        printDialogBox.Document = aPrintDocument
        Dim result As DialogResult = printDialogBox.ShowDialog()
        If result = DialogResult.OK Then printDialogBox.Document.Print()
    End Sub

    Private Sub PrintCapturedImage(ByVal o As Object, ByVal e As PrintPageEventArgs)
        ' The image is drawn 10 units in from the page's top-left corner.
        e.Graphics.DrawImage(screenImage, 10.0F, 10.0F)
    End Sub

    Private Function CaptureScreen(ByVal sourceX As Integer, ByVal sourceY As Integer, ByVal destX As Integer, ByVal destY As Integer, ByVal regionSize As System.Drawing.Size) As System.Drawing.Image
        Dim bmp As New Bitmap(regionSize.Width, regionSize.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            ' This copies whatever is on screen in that region, including any windows covering the
            ' form.
            g.CopyFromScreen(sourceX, sourceY, destX, destY, regionSize)
        End Using
        Return bmp
    End Function

#End Region

End Class
