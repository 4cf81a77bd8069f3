' Captures the screen area covered by the receipt form into a bitmap and prints it to a printer
' chosen in the standard print dialog; a second button opens the file named in a text box.
' Printing runs in a fixed order: hide both buttons, repaint, copy the screen rectangle at the
' form's location and size, show the buttons again, then let the PrintPage handler draw the stored
' image. The image field links the click handler to that callback and is replaced on every print.
' A nested class holds GDI and user32 declarations.
Option Explicit On

Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

Public Class Receipt

    '=============================================================================
    'Receipt:
    '=============================================================================

    Public Declare Sub Sleep Lib "kernel32.dll" (ByVal Milliseconds As Integer)

    ''' <summary>
    ''' Declares the GDI block transfer that copies a pixel rectangle between device contexts; dwRop
    ''' selects the raster operation.
    ''' </summary>
    <DllImport("gdi32.dll", EntryPoint:="BitBlt")> _
    Public Shared Function BitBlt(ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Long
    End Function

    '"System.Drawing.Graphics.CopyFromScreen Method (Int32, Int32, Int32, Int32, System.Drawing.Size)", https://msdn.microsoft.com/en-us/library/az6wcckb(v=vs.110).aspx

    Private Sub printDocument1_PrintPage(ByVal sender As System.Object, _
    ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Draws memoryImage with its top-left corner 10 units in from the page corner.
        e.Graphics.DrawImage(Me.memoryImage, 10, 10)
    End Sub 'printDocument1_PrintPage

    'simple function like PrintWindow but useful as general screen capture function
    Private Function CaptureScreen(ByVal sourceX As Integer, ByVal sourceY As Integer _
    , ByVal destX As Integer, ByVal destY As Integer, ByVal regionSize As Size) As Image

        ' The bitmap matches the region, so a 400x300 form gives a 400x300 bitmap. A destX/destY
        ' other than 0,0 shifts the copy inside it, leaving a blank strip and clipping the far
        ' edges.
        Dim tmpBitmap As Bitmap = New Bitmap(regionSize.Width, regionSize.Height)
        Dim g As Graphics = Graphics.FromImage(tmpBitmap)
        g.CopyFromScreen(sourceX, sourceY, destX, destY, regionSize)
        ' Only the drawing surface is released here; the caller owns the returned bitmap and must
        ' dispose it.
        g.Dispose()
        Return tmpBitmap

    End Function 'captureScreen

    Private memoryImage As Bitmap
    ''' <summary>
    ''' Latest capture, kept between the click and the PrintPage callback; the previous one is
    ''' disposed before each new capture.
    ''' </summary>
    Dim image As Image


    Private Sub printButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printButton.Click
        ' below you set what you specifically need to show on print. 

        Me.printButton.Visible = False
        Me.displayButton.Visible = False
        ' Refresh repaints at once so the hidden buttons are gone from the screen before its
        ' pixels are copied; otherwise the capture could still show them.
        Me.Refresh()

        Me.printButton.Focus()

        ' capture the whole form
        If image IsNot Nothing Then image.Dispose()
        ' A top-level form's Location is in screen coordinates and Size includes border and title
        ' bar, so this copies the whole window plus anything lying over it.
        image = CaptureScreen(Me.Location.X, Me.Location.Y, 0, 0, Me.Size)

        Me.printButton.Visible = True
        Me.displayButton.Visible = True

        Dim pd As New Printing.PrintDocument
        ' A fresh PrintDocument is wired on each click, so the handler reads the image captured
        ' just above.
        AddHandler pd.PrintPage, AddressOf PrintCapturedImage
        Dim pDlg As New PrintDialog
        pDlg.Document = pd
        ' get dialogresult
        Dim result As DialogResult = pDlg.ShowDialog()


        ' Cancelling or closing the dialog skips printing; Print raises PrintPage once, as
        ' HasMorePages is never set.
        If result = System.Windows.Forms.DialogResult.OK Then
            pDlg.Document.Print()
        End If

    End Sub

    Private Sub PrintCapturedImage(ByVal o As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' Coordinates are in the page's default unit of hundredths of an inch; an image wider than
        ' the printable area is clipped, not scaled.
        e.Graphics.DrawImage(image, 10, 10)

    End Sub

    Private Sub Receipt_Shown(sender As Object, e As EventArgs) Handles Me.Shown

    End Sub

    Private Sub displayButton_Click(sender As Object, e As EventArgs) Handles displayButton.Click
        ' An empty box does nothing; otherwise the text is started as a process, and a path that
        ' cannot be started makes Start throw out of this handler.
        If Not (String.IsNullOrEmpty(Me.textBoxReceiptFileName.Text)) Then
            Dim proc As New System.Diagnostics.Process()
            proc.StartInfo.FileName = Me.textBoxReceiptFileName.Text
            proc.Start() ' Start runs the application.
            ' Dispose frees only this Process object; the started program keeps running.
            proc.Dispose()
        End If
    End Sub

    Public Class Win32APICall
        Public Const DIB_RGB_COLORS As Integer = 0
        Public Const BI_RGB As Integer = 0
        ''' <summary>
        ''' Raster operation that fills the target rectangle with white, passed to PatBlt as dwRop.
        ''' </summary>
        Public Const WHITENESS As Integer = &HFF0062

        ''' <summary>
        ''' Sequential layout keeps field order matching the native header; biSize must be set to
        ''' the structure size, 40 bytes, before the call.
        ''' </summary>
        <StructLayout(LayoutKind.Sequential, Pack:=8, CharSet:=CharSet.Auto)> _
        Public Structure BITMAPINFOHEADER
            Public biSize As Integer
            Public biWidth As Integer
            ''' <summary>
            ''' A positive height means bottom-up rows, a negative one top-down.
            ''' </summary>
            Public biHeight As Integer
            Public biPlanes As Short
            Public biBitCount As Short
            Public biCompression As Integer
            Public biSizeImage As Integer
            Public biXPelsPerMeter As Integer
            Public biYPelsPerMeter As Integer
            Public biClrUsed As Integer
            Public biClrImportant As Integer
        End Structure

        Public Sub New()
        End Sub

        <DllImport("user32.dll", EntryPoint:="PrintWindow", SetLastError:=True, CharSet:=CharSet.Unicode, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function PrintWindow(ByVal hWnd As IntPtr, ByVal hDC As IntPtr, ByVal dwFlags As Integer) As UInteger
        End Function

        ''' <summary>
        ''' The returned bitmap handle is freed with DeleteObject once it is no longer selected into
        ''' a DC.
        ''' </summary>
        <DllImport("gdi32.dll", EntryPoint:="CreateDIBSection", SetLastError:=True, CharSet:=CharSet.Unicode, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function CreateDIBSection(ByVal hdc As IntPtr, ByRef pbmi As BITMAPINFOHEADER, ByVal iUsage As Integer, ByVal ppvBits As IntPtr, ByVal hSection As IntPtr, ByVal dwOffset As Integer) As IntPtr
        End Function

        <DllImport("gdi32.dll", EntryPoint:="PatBlt", SetLastError:=True, CharSet:=CharSet.Unicode, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function PatBlt(ByVal hDC As IntPtr, ByVal nXLeft As Integer, ByVal nYLeft As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal dwRop As Integer) As Boolean
        End Function

        ''' <summary>
        ''' Returns the previously selected object, which is reselected before the DC is deleted.
        ''' </summary>
        <DllImport("gdi32.dll", EntryPoint:="SelectObject", SetLastError:=True, CharSet:=CharSet.Unicode, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function SelectObject(ByVal hDC As IntPtr, ByVal hObj As IntPtr) As IntPtr
        End Function

        <DllImport("GDI32.dll", EntryPoint:="CreateCompatibleDC", SetLastError:=True, CharSet:=CharSet.Unicode, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function CreateCompatibleDC(ByVal hRefDC As IntPtr) As IntPtr
        End Function

        <DllImport("GDI32.dll", EntryPoint:="DeleteDC", SetLastError:=True, CharSet:=CharSet.Unicode, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function DeleteDC(ByVal hDC As IntPtr) As Boolean
        End Function

        <DllImport("GDI32.dll", EntryPoint:="DeleteObject", SetLastError:=True, CharSet:=CharSet.Unicode, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function DeleteObject(ByVal hObj As IntPtr) As Boolean
        End Function

        <DllImport("User32.dll", EntryPoint:="ReleaseDC", SetLastError:=True, CharSet:=CharSet.Unicode, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function ReleaseDC(ByVal hWnd As IntPtr, ByVal hDC As IntPtr) As Boolean
        End Function

        ''' <summary>
        ''' Each GetDC is paired with ReleaseDC, whereas DCs from CreateCompatibleDC are freed with
        ''' DeleteDC.
        ''' </summary>
        <DllImport("User32.dll", EntryPoint:="GetDC", SetLastError:=True, CharSet:=CharSet.Unicode, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function GetDC(ByVal hWnd As IntPtr) As IntPtr
        End Function
    End Class

End Class
