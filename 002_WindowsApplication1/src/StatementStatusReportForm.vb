' Prints a screenshot of this form: the button handler hides the print button, copies the form's
' screen area into the shared image field, and hands it to the page handler through a print
' dialog. Resizing refits the grid height.
Imports System.Drawing.Printing

Public Class StatementStatusReportForm

    Private image As Image

    ''' <summary>
    ''' Returns a new bitmap that the caller must dispose.
    ''' </summary>
    Private Function CaptureScreen(ByVal sourceX As Integer, ByVal sourceY As Integer, ByVal destX As Integer, ByVal destY As Integer, ByVal regionSize As Size) As Image
        Dim bmp As New Bitmap(regionSize.Width, regionSize.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.CopyFromScreen(sourceX, sourceY, destX, destY, regionSize)
        g.Dispose()
        Return bmp

    End Function

    ''' <summary>
    ''' Draws the stored capture at 10,10 on the page, so the image must be captured before
    ''' printing.
    ''' </summary>
    Private Sub PrintCapturedImage(ByVal o As Object, ByVal e As PrintPageEventArgs)
        e.Graphics.DrawImage(image, 10.0F, 10.0F)
    End Sub

    Private Sub printButton_Click(sender As Object, e As EventArgs) Handles printButton.Click
        ' Hiding the button and then refreshing keeps it out of the capture.
        Me.printButton.Visible = False
        Me.Refresh()
        printButton.Focus()
        If Me.image IsNot Nothing Then Me.image.Dispose()
        Me.image = Me.CaptureScreen(Me.Location.X, Me.Location.Y, 0, 0, Me.Size)
        Me.printButton.Visible = True
        Dim printDoc As New PrintDocument()
        AddHandler printDoc.PrintPage, AddressOf PrintCapturedImage
        Dim printDialog1 As New PrintDialog()
        printDialog1.Document = printDoc
        Dim result As DialogResult = printDialog1.ShowDialog()
        ' If the result is OK then print the document.
        If result = DialogResult.OK Then
            printDialog1.Document.Print()
        End If
    End Sub

    Private Sub StatementStatusReportForm_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        ' Leaves 50 pixels below the grid: a form height of 600 with the grid at Y 100 gives a
        ' grid height of 450.
        Me.dataGridView1.Height = Me.Height - Me.dataGridView1.Location.Y - 50
    End Sub
End Class
