Imports System.IO
Imports System.Text
Imports System.Drawing.Printing

''' <summary>
''' The main form's own controls: the payroll and results files, the tabs, and the entry fields.
''' None of them calls the service.
''' </summary>
Partial Public Class FrmDev102BL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The chosen payroll file is read by every report job; the wage forms read it through
    ''' StPathfileSend2. A new file clears what the previous one left in the report fields.
    ''' </summary>
    Private Sub ButPath102File_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPath102File.Click
        Dim dlgOpen As New OpenFileDialog
        dlgOpen.Title = LblPath102File.Text
        If dlgOpen.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            StPathfileSend = dlgOpen.FileName
            StPathfileSend2 = StPathfileSend
            PubFileInDir = Path.GetDirectoryName(StPathfileSend)
            TxtPath102File.Text = StPathfileSend
            NikuyVariables()
        End If
    End Sub

    ''' <summary>
    ''' The results file is appended to by each job, so choosing an existing one keeps its text.
    ''' </summary>
    Private Sub BtnResultDev102_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnResultDev102.Click
        Dim dlgSave As New SaveFileDialog
        dlgSave.Title = LblResultDev102.Text
        dlgSave.OverwritePrompt = False
        dlgSave.DefaultExt = "Txt"
        If dlgSave.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            FileResult = dlgSave.FileName
            TextResultDev102.Text = FileResult
        End If
    End Sub

    Private Sub ButViewResultFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButViewResultFile.Click
        If File.Exists(FileResult) Then
            ' Opens the file with the program associated with .Txt files.
            Process.Start(FileResult)
        Else
            MessageBox.Show(" קובץ לא קיים", "", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End If
    End Sub

    ''' <summary>
    ''' Prints the results file on the printer chosen in PrintDialog1; docToPrint_PrintPage
    ''' reads it page by page.
    ''' </summary>
    Private Sub ButPrintResultFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPrintResultFile.Click
        If Not File.Exists(FileResult) Then
            MessageBox.Show(" קובץ לא קיים", "", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        docToPrint = New PrintDocument
        docToPrint.DocumentName = FileResult
        PrintDialog1.Document = docToPrint
        If PrintDialog1.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
        streamToPrint = New StreamReader(FileResult, Encoding.Default)
        drawFont = New Font("Arial", 10)
        NumRec = 0
        NumPage = 0
        Try
            docToPrint.Print()
        Catch exp As InvalidPrinterException
            MessageBox.Show(exp.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        Finally
            streamToPrint.Close()
            drawFont.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Each line is drawn from the left margin as the file has it (Hebrew keeps its own
    ''' direction); the page number goes at the foot. NumRec counts the lines printed, NumPage the pages.
    ''' </summary>
    Private Sub docToPrint_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles docToPrint.PrintPage
        ' MarginBounds is in hundredths of an inch; Mono's printer graphics draw in points, so there the page is scaled to it.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then e.Graphics.Transform = New Drawing2D.Matrix(0.72F, 0, 0, 0.72F, 0, 0)
        Dim sngLineHeight As Single = drawFont.GetHeight(e.Graphics)
        Dim intLinesPerPage As Integer = CInt(Math.Floor(e.MarginBounds.Height / sngLineHeight)) - 1
        Dim stLine As String = Nothing
        Dim intCount As Integer = 0

        NumPage += 1
        Do While intCount < intLinesPerPage
            stLine = streamToPrint.ReadLine()
            If stLine Is Nothing Then Exit Do
            e.Graphics.DrawString(stLine, drawFont, Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top + intCount * sngLineHeight)
            intCount += 1
            NumRec += 1
        Loop
        e.Graphics.DrawString("עמוד " & NumPage, drawFont, Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Bottom - sngLineHeight)
        e.HasMorePages = stLine IsNot Nothing AndAlso streamToPrint.Peek() <> -1
    End Sub

    Private Sub ButNikuyResultFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButNikuyResultFile.Click
        If File.Exists(FileResult) Then
            ' Cancel is the default, so pressing Enter does not delete the file.
            If MessageBox.Show("? האם את/ה בטוח/ה שברצונך למחוק קובץ תוצאות", "", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then
                File.Delete(FileResult)
            End If
        Else
            MessageBox.Show(" קובץ לא קיים", "", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the payroll file chosen by ButPath102File once it is no longer needed.
    ''' </summary>
    Private Sub ButNikuySkrFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButNikuySkrFile.Click
        If File.Exists(StPathfileSend) Then
            If MessageBox.Show("? האם את/ה בטוח/ה שברצונך למחוק קובץ מיובא", "", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then
                File.Delete(StPathfileSend)
                TxtPath102File.Text = ""
            End If
        Else
            MessageBox.Show(" קובץ לא קיים", "", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End If
    End Sub

    Private Sub ButExitFrm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButExitFrm.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Entering a tab sets the report type its jobs send (tabs 3 and 5 send none and keep the
    ''' last) and fills the payment-code combos, whose leading number is the credit payments code.
    ''' Tab 9 shows the employer of the chosen file in the caption.
    ''' </summary>
    Private Sub TabPage_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage0.Enter, TabPage1.Enter, TabPage2.Enter, TabPage3.Enter, TabPage4.Enter, TabPage5.Enter, TabPage6.Enter, TabPage7.Enter, TabPage8.Enter, TabPage9.Enter
        Dim stSug As String = Nothing
        Select Case CType(sender, TabPage).Name
            Case "TabPage0" : stSug = "102"
            Case "TabPage1" : stSug = "612"
            Case "TabPage2" : stSug = "659"
            Case "TabPage4" : stSug = "100"
            Case "TabPage6" : stSug = "501"
            Case "TabPage7" : stSug = "126"
            Case "TabPage8" : stSug = "613"
            Case "TabPage9"
                If File.Exists(StPathfileSend) Then FrmCaptionMasik()
        End Select
        If stSug IsNot Nothing Then
            SugDevoah = stSug
            reporttypeDev = stSug
        End If
        For Each cmbPayments As ComboBox In {comboBoxPaymentsCode102, comboBoxPaymentsCode612, ComboBoxOfiHalatTsAshray}
            If cmbPayments.Items.Count = 0 Then
                cmbPayments.Items.AddRange(New Object() {"1 - רגיל", "8 - תשלומים"})
                cmbPayments.SelectedIndex = 0
            End If
        Next
        SetNewCurrentLanguage()
    End Sub

    ''' <summary>
    ''' The number of payments is asked only for code 8 (payments); any other code clears it.
    ''' </summary>
    Private Sub PaymentsCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboBoxPaymentsCode102.TextChanged, comboBoxPaymentsCode612.TextChanged, ComboBoxOfiHalatTsAshray.TextChanged
        Dim txtNumber As TextBox = TextBoxHalatNumTsAshray
        If sender Is comboBoxPaymentsCode102 Then txtNumber = textBoxNumberOfPayments102
        If sender Is comboBoxPaymentsCode612 Then txtNumber = textBoxNumberOfPayments612
        txtNumber.Enabled = (Val(sender.Text) = 8)
        If Not txtNumber.Enabled Then txtNumber.Text = ""
    End Sub

    ''' <summary>
    ''' Enter leaves the number of payments only for 3 to 18.
    ''' </summary>
    Private Sub NumberOfPayments_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles textBoxNumberOfPayments102.KeyDown, textBoxNumberOfPayments612.KeyDown, TextBoxHalatNumTsAshray.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        If Val(sender.Text) < 3 OrElse Val(sender.Text) > 18 Then
            MessageBox.Show("מספר תשלומים מ 3 עד 18", "", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            sender.SelectAll()
        Else
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to the next field in entry order.
    ''' </summary>
    Private Sub NextField_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles textCliBank102.KeyDown, textCliID102.KeyDown, textToPay102.KeyDown, comboBoxPaymentsCode102.KeyDown, textCliBank612.KeyDown, textCliID612.KeyDown, textToPay612.KeyDown, comboBoxPaymentsCode612.KeyDown, TxtNumTikBl.KeyDown, TextNameMaasik.KeyDown, TextMzahePenkasBL.KeyDown, TxtShanaLadevoah.KeyDown, comboTkufa.KeyDown, TxtMsprDoch.KeyDown, textHalatCliBank102.KeyDown, TextBoxHalatAsmaktaAshray.KeyDown, TextBoxHalatSkumTsAshray.KeyDown, ComboBoxOfiHalatTsAshray.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Tag holds the allowed characters. Any other key except Backspace is replaced with Chr(0),
    ''' which the TextBox ignores.
    ''' </summary>
    Private Sub Digits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles textCliBank102.KeyPress, textCliID102.KeyPress, textToPay102.KeyPress, textBoxNumberOfPayments102.KeyPress, textCliBank612.KeyPress, textCliID612.KeyPress, textToPay612.KeyPress, textBoxNumberOfPayments612.KeyPress, textIdNumber.KeyPress, textCode.KeyPress, textYear.KeyPress, textMonth.KeyPress, textNumber.KeyPress, textDbTolalL7.KeyPress, textNotebookId.KeyPress, TxtNumTikBl.KeyPress, TextMzahePenkasBL.KeyPress, TxtShanaLadevoah.KeyPress, TxtMsprDoch.KeyPress, textHalatCliBank102.KeyPress, TextBoxHalatAsmaktaAshray.KeyPress, TextBoxHalatSkumTsAshray.KeyPress, TextBoxHalatNumTsAshray.KeyPress, textConfirmationSMSPhonePrefix.KeyPress, textConfirmationSMSPhoneNumber.KeyPress, textAdditionalConfirmationSMSPhonePrefix.KeyPress, textAdditionalConfirmationSMSPhoneNumber.KeyPress
        If InStr(1, sender.Tag, e.KeyChar) Then Exit Sub
        If e.KeyChar = ChrW(Keys.Back) Then Exit Sub
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Digit fields switch to the English layout, and the name field switches to Hebrew.
    ''' </summary>
    Private Sub EnglishField_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNumTikBl.Enter, TextMzahePenkasBL.Enter, TxtShanaLadevoah.Enter, TxtMsprDoch.Enter
        InputLanguage.CurrentInputLanguage = EnglishInput
    End Sub

    Private Sub TextNameMaasik_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextNameMaasik.Enter
        InputLanguage.CurrentInputLanguage = HebrewInput
    End Sub

End Class
