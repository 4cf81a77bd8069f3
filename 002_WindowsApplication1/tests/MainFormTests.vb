Imports System.Drawing.Printing
Imports System.Reflection

''' <summary>
''' The main form's own controls, which call no service: the start, the payroll and results files, the entry fields.
''' </summary>
Public Class MainFormTests
    Private Const AnyInstance = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance

    Private Shared Function Ctl(frm As Form, stName As String) As Control
        Return frm.Controls.Find(stName, True)(0)
    End Function

    ''' <summary>Runs act while a timer hands each open common dialog (Mono's DialogForm) to answer.</summary>
    Private Shared Sub AnswerDialog(Of T As CommonDialog)(act As Action, answer As Action(Of T))
        Using tmr As New Timer With {.Interval = 200}
            AddHandler tmr.Tick, Sub()
                                     Dim frmDlg = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "DialogForm" AndAlso f.Visible)
                                     ' A dialog just shown may still be filling its boxes: answered on each tick until it closes.
                                     If frmDlg Is Nothing Then Exit Sub
                                     Dim dlgOwner = TryCast(frmDlg.GetType().GetField("owner", AnyInstance).GetValue(frmDlg), T)
                                     If dlgOwner IsNot Nothing Then answer(dlgOwner)
                                 End Sub
            tmr.Start()
            act()
        End Using
    End Sub

    ''' <summary>Runs act, answering the print dialog it opens with "print to file" into stPrinted.</summary>
    Friend Shared Sub PrintToFile(act As Action, stPrinted As String)
        AnswerDialog(Of CommonDialog)(act,
                     Sub(dlg As CommonDialog)
                         ' Printing to a file asks for its name once the pages are drawn.
                         If TypeOf dlg Is SaveFileDialog Then ChooseFile(dlg, stPrinted) : Exit Sub
                         Dim dlgPrint = CType(dlg, PrintDialog)
                         CType(GetType(PrintDialog).GetField("chkbox_print", AnyInstance).GetValue(dlgPrint), CheckBox).Checked = True
                         CType(GetType(PrintDialog).GetField("accept_button", AnyInstance).GetValue(dlgPrint), Button).PerformClick()
                     End Sub)
    End Sub

    ''' <summary>Types stFile into a file dialog's name box and presses its Open/Save button.</summary>
    Private Shared Sub ChooseFile(dlg As FileDialog, stFile As String)
        Dim fldOf = Function(stField As String) GetType(FileDialog).GetField(stField, AnyInstance).GetValue(dlg)
        CType(fldOf("fileNameComboBox"), ComboBox).Text = stFile
        CType(fldOf("openSaveButton"), Button).PerformClick()
    End Sub

    ''' <summary>Types into ctl as the keyboard does: a key down for Enter, a character message for the rest.</summary>
    Private Shared Sub TypeInto(ctl As Control, stKeys As String)
        Dim mtdWndProc = GetType(Control).GetMethod("WndProc", AnyInstance)
        For Each ch In stKeys
            Dim msg = If(ch = vbCr, Message.Create(ctl.Handle, &H100, New IntPtr(Keys.Enter), IntPtr.Zero), Message.Create(ctl.Handle, &H102, New IntPtr(AscW(ch)), IntPtr.Zero))
            mtdWndProc.Invoke(ctl, New Object() {msg})
        Next
        Application.DoEvents()
    End Sub

    Private Shared Function NewMainForm() As Form
        Dim frm As New FrmDev102BL
        frm.Show()
        frm.Activate()
        Application.DoEvents()
        Return frm
    End Function

    <Fact>
    Public Sub ProgramStarts_MainFormShownWithEveryTab()
        ' As the program starts: My.MyApplication creates the main form, and it is shown.
        Dim typApp = GetType(FrmDev102BL).Assembly.GetType("WindowsApplication1.My.MyApplication")
        Dim app = Activator.CreateInstance(typApp, True)
        typApp.GetMethod("OnCreateMainForm", AnyInstance).Invoke(app, Nothing)
        Dim frm As FrmDev102BL = typApp.GetProperty("MainForm", AnyInstance).GetValue(app)
        Try
            frm.Show()
            Application.DoEvents()
            Assert.True(frm.Visible)
            Assert.Equal("דיווח לביטוח לאומי", frm.Text)
            Dim tabs = CType(Ctl(frm, "Tabcontrol1"), TabControl)
            Assert.Equal(10, tabs.TabPages.Count)
            For Each page As TabPage In tabs.TabPages
                tabs.SelectedTab = page
                Application.DoEvents()
                Assert.True(page.Visible, page.Name)
            Next
            ' Entering the 613 tab sets its report type.
            tabs.SelectedTab = tabs.TabPages("TabPage8")
            Ctl(frm, "textHalatCliBank102").Focus()
            Application.DoEvents()
            Assert.Equal("613", frm.SugDevoah)
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ButPath102File_SetsPathAndFileBox()
        Dim stFile = Path.GetTempFileName()
        Dim frm As FrmDev102BL = NewMainForm()
        Try
            AnswerDialog(Sub() CType(Ctl(frm, "ButPath102File"), Button).PerformClick(), Sub(dlg As OpenFileDialog) ChooseFile(dlg, stFile))
            Assert.Equal(stFile, frm.StPathfileSend)
            Assert.Equal(stFile, Ctl(frm, "TxtPath102File").Text)
        Finally
            frm.Close()
            File.Delete(stFile)
        End Try
    End Sub

    ''' <summary>
    ''' The chosen results file is shown (Mono cannot open it with a program: Process.Start throws after the file
    ''' check), printed to a file through the print dialog, and cleared after the confirmation.
    ''' </summary>
    <Fact>
    Public Sub ResultsFile_ShownPrintedCleared()
        Dim stResult = Path.Combine(Path.GetTempPath(), "FileResult" & Guid.NewGuid().ToString("N") & ".Txt")
        Dim stPrinted = stResult & ".ps"
        File.WriteAllLines(stResult, Enumerable.Range(1, 120).Select(Function(i) "*** עבר בהצלחה *** " & i), Text.Encoding.Default)
        Dim frm As FrmDev102BL = NewMainForm()
        Try
            AnswerDialog(Sub() CType(Ctl(frm, "BtnResultDev102"), Button).PerformClick(), Sub(dlg As SaveFileDialog) ChooseFile(dlg, stResult))
            Assert.Equal(stResult, Ctl(frm, "TextResultDev102").Text)

            Assert.Throws(Of ComponentModel.Win32Exception)(Sub() CType(Ctl(frm, "ButViewResultFile"), Button).PerformClick())

            ' Mono prints only when a printer is installed (CUPS); without one the program says so, and that fails here.
            Assert.Empty(AnswerMessages(Sub() PrintToFile(Sub() CType(Ctl(frm, "ButPrintResultFile"), Button).PerformClick(), stPrinted)))
            Dim intPages = CInt(GetType(FrmDev102BL).GetField("NumPage", AnyInstance).GetValue(frm))
            Assert.Equal(120, CInt(GetType(FrmDev102BL).GetField("NumRec", AnyInstance).GetValue(frm)))
            Assert.True(intPages >= 2)
            Assert.Contains("%%Pages: " & intPages, File.ReadAllText(stPrinted))
            ' Ghostscript reads the printed text back: every line, in order, and each page's footer "עמוד N".
            Dim arPrinted = PrintedLines(stPrinted)
            Dim numberOf = Function(l As String) CInt(Text.RegularExpressions.Regex.Match(l, "\d+").Value)
            Assert.Equal(Enumerable.Range(1, 120), arPrinted.Where(Function(l) l.Contains("***")).Select(numberOf))
            Assert.Equal(Enumerable.Range(1, intPages), arPrinted.Where(Function(l) Not l.Contains("***")).Select(numberOf))

            Dim lstTexts As New List(Of String)
            Using tmr As New Timer With {.Interval = 200}
                AddHandler tmr.Tick, Sub()
                                         Dim frmMsg = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                                         If frmMsg Is Nothing Then Exit Sub
                                         Dim butOk = CType(frmMsg.GetType().GetField("buttons", AnyInstance).GetValue(frmMsg), Button())?.FirstOrDefault()
                                         If butOk Is Nothing Then Exit Sub
                                         lstTexts.Add(frmMsg.GetType().GetField("msgbox_text", AnyInstance).GetValue(frmMsg))
                                         butOk.PerformClick()
                                     End Sub
                tmr.Start()
                CType(Ctl(frm, "ButNikuyResultFile"), Button).PerformClick()
            End Using
            Assert.Equal({"? האם את/ה בטוח/ה שברצונך למחוק קובץ תוצאות"}, lstTexts)
            Assert.False(File.Exists(stResult))
            Assert.Equal({" קובץ לא קיים"}, AnswerMessages(Sub() CType(Ctl(frm, "ButViewResultFile"), Button).PerformClick()))
        Finally
            frm.Close()
            File.Delete(stResult)
            File.Delete(stPrinted)
        End Try
    End Sub

    ''' <summary>The text lines of a printed PostScript file, as Ghostscript's text device gives them.</summary>
    Private Shared Function PrintedLines(stPrinted As String) As String()
        Dim psi As New ProcessStartInfo("gs", "-q -dNOPAUSE -dBATCH -sDEVICE=txtwrite -sOutputFile=- """ & stPrinted & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8}
        Using prc = Process.Start(psi)
            Dim stText = prc.StandardOutput.ReadToEnd()
            prc.WaitForExit()
            Return stText.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Trim()).Where(Function(l) l <> "").ToArray()
        End Using
    End Function

    <Fact>
    Public Sub DigitFields_TakeDigitsOnly()
        Dim frm As FrmDev102BL = NewMainForm()
        Try
            Dim txtId = Ctl(frm, "textIdNumber")
            CType(Ctl(frm, "Tabcontrol1"), TabControl).SelectedTab = CType(Ctl(frm, "TabPage3"), TabPage)
            TypeInto(txtId, "a1b2-3")
            Assert.Equal("123", txtId.Text)
        Finally
            frm.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The number of payments is open only for the payments code 8, and Enter leaves it only for 3 to 18.
    ''' </summary>
    <Fact>
    Public Sub PaymentsCombo_NumberOfPaymentsOnlyForPayments3To18()
        Dim frm As FrmDev102BL = NewMainForm()
        Try
            Dim cmbCode = CType(Ctl(frm, "comboBoxPaymentsCode102"), ComboBox)
            Dim txtNumber = Ctl(frm, "textBoxNumberOfPayments102")
            Assert.Equal(New Object() {"1 - רגיל", "8 - תשלומים"}, cmbCode.Items.Cast(Of Object).ToArray())
            Assert.False(txtNumber.Enabled)

            cmbCode.SelectedIndex = 1
            Assert.True(txtNumber.Enabled)
            txtNumber.Focus()
            Dim lstTexts = AnswerMessages(Sub() TypeInto(txtNumber, "2" & vbCr))
            Assert.Equal({"מספר תשלומים מ 3 עד 18"}, lstTexts)
            Assert.Equal(1, CType(txtNumber, TextBox).SelectionLength)

            txtNumber.Text = ""
            lstTexts = AnswerMessages(Sub() TypeInto(txtNumber, "12" & vbCr))
            Application.DoEvents()
            Assert.Empty(lstTexts)

            cmbCode.SelectedIndex = 0
            Assert.False(txtNumber.Enabled)
            Assert.Equal("", txtNumber.Text)
        Finally
            frm.Close()
        End Try
    End Sub
End Class
