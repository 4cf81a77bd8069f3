' Offers two actions: writing the PDF bytes in draftPdf to a uniquely named file in the temp
' folder and opening it through the process launcher, and printing a screenshot of the form. The
' print click stores the capture in the image field, which PrintCapturedImage then draws on the
' printed page.
Imports System
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Windows.Forms

Public Class ErrorForm

    Private Sub ErrorForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public Event PrintPage As PrintPageEventHandler

    Private image As Image


    ''' <summary>
    ''' Must hold the PDF bytes before buttonDisplayDraft is clicked, because writing Nothing
    ''' throws.
    ''' </summary>
    Public draftPdf As Byte() = Nothing

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub PrintCapturedImage(ByVal o As Object, ByVal e As PrintPageEventArgs)
        ' Offsets the capture 10 units from the page corner.
        e.Graphics.DrawImage(image, 10, 10)
    End Sub

    Private Function CaptureScreen(ByVal sourceX As Integer, ByVal sourceY As Integer, ByVal destX As Integer, ByVal destY As Integer, ByVal regionSize As System.Drawing.Size) As Image
        Dim bitmap As New Bitmap(regionSize.Width, regionSize.Height)
        Using g As Graphics = Graphics.FromImage(bitmap)
            g.CopyFromScreen(sourceX, sourceY, destX, destY, regionSize)
        End Using
        Return bitmap
    End Function

    Private Sub buttonDisplayDraft_Click(sender As Object, e As EventArgs) Handles buttonDisplayDraft.Click
        Dim tempDir As String = IO.Path.GetTempPath()
        Dim tempName As String = "~tmpBTLReceipts"
        ' The random part keeps files from separate clicks apart, giving a name such as
        ' ~tmpBTLReceipts_xxxx.yyy.pdf.
        Dim tempPdfName As String = String.Format("{0}_{1}.pdf", tempName, IO.Path.GetRandomFileName())
        tempPdfName = IO.Path.Combine(tempDir, tempPdfName)
        IO.File.Delete(tempPdfName)
        IO.File.WriteAllBytes(tempPdfName, draftPdf)

        Dim p As New Process
        p.StartInfo.FileName = tempPdfName
        p.Start()
        p.Dispose()

    End Sub

    Private Sub printButton_Click(sender As Object, e As EventArgs) Handles printButton.Click
        ' Hiding the button and repainting first keeps it out of the screenshot.
        printButton.Visible = False
        Me.Refresh()
        printButton.Focus()
        If image IsNot Nothing Then image.Dispose()
        ' Copies the form's screen rectangle, starting at its top-left Location, into a bitmap of
        ' the form's Size.
        image = CaptureScreen(Me.Location.X, Me.Location.Y, 0, 0, Me.Size)
        printButton.Visible = True

        Dim printDoc As New PrintDocument

        AddHandler printDoc.PrintPage, AddressOf PrintCapturedImage
        Dim printDlg As New PrintDialog

        printDlg.Document = printDoc

        Dim result As DialogResult = printDlg.ShowDialog

        If result = System.Windows.Forms.DialogResult.OK Then
            printDlg.Document.Print()
        End If
    End Sub

    Private Sub buttonOK_Click(sender As Object, e As EventArgs) Handles buttonOK.Click
        Me.Close()
    End Sub
End Class
