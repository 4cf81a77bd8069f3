Imports System.Reflection

''' <summary>
''' The main form's own controls, which call no service: the start, the payroll and results files, the entry fields.
''' </summary>
Public Class MainFormTests
    Private Const AnyInstance = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance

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

    ''' <summary>The payroll file chosen through the file dialog, then deleted after the confirmation.</summary>
    <Fact>
    Public Sub PayrollFile_ChosenThenDeleted()
        Dim stFile = Path.GetTempFileName()
        Dim frm As FrmDev102BL = NewMainForm()
        Try
            Answer(Sub() CType(Ctl(frm, "ButPath102File"), Button).PerformClick(), Sub(dlg As Form) ChooseFile(DialogOf(dlg), stFile))
            Assert.Equal(stFile, frm.StPathfileSend)
            Assert.Equal(stFile, GetType(FrmDev102BL).Assembly.GetType("WindowsApplication1.Module1").GetField("StPathfileSend2").GetValue(Nothing))
            Assert.Equal(stFile, Ctl(frm, "TxtPath102File").Text)

            Dim seen = Answer(Sub() CType(Ctl(frm, "ButNikuySkrFile"), Button).PerformClick())
            Assert.Equal("? האם את/ה בטוח/ה שברצונך למחוק קובץ מיובא", seen.Single()("msgbox_text"))
            Assert.False(File.Exists(stFile))
            Assert.Equal("", Ctl(frm, "TxtPath102File").Text)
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
            Answer(Sub() CType(Ctl(frm, "BtnResultDev102"), Button).PerformClick(), Sub(dlg As Form) ChooseFile(DialogOf(dlg), stResult))
            Assert.Equal(stResult, Ctl(frm, "TextResultDev102").Text)

            Assert.Throws(Of ComponentModel.Win32Exception)(Sub() CType(Ctl(frm, "ButViewResultFile"), Button).PerformClick())

            ' Mono prints only when a printer is installed (CUPS); without one the program says so, and that fails here.
            Assert.Equal({"DialogForm", "DialogForm"}, Answer(Sub() CType(Ctl(frm, "ButPrintResultFile"), Button).PerformClick(), PrintTo(stPrinted)).Select(Function(d) d("Form")))
            Dim intPages = CInt(GetType(FrmDev102BL).GetField("NumPage", AnyInstance).GetValue(frm))
            Assert.Equal(120, CInt(GetType(FrmDev102BL).GetField("NumRec", AnyInstance).GetValue(frm)))
            Assert.True(intPages >= 2)
            Assert.Contains("%%Pages: " & intPages, File.ReadAllText(stPrinted))
            ' Ghostscript reads the printed text back: every line, in order, and each page's footer "עמוד N".
            Dim arPrinted = PrintedLines(stPrinted)
            Dim numberOf = Function(l As String) CInt(Text.RegularExpressions.Regex.Match(l, "\d+").Value)
            Assert.Equal(Enumerable.Range(1, 120), arPrinted.Where(Function(l) l.Contains("***")).Select(numberOf))
            Assert.Equal(Enumerable.Range(1, intPages), arPrinted.Where(Function(l) Not l.Contains("***")).Select(numberOf))

            Dim seen = Answer(Sub() CType(Ctl(frm, "ButNikuyResultFile"), Button).PerformClick())
            Assert.Equal("? האם את/ה בטוח/ה שברצונך למחוק קובץ תוצאות", seen.Single()("msgbox_text"))
            Assert.False(File.Exists(stResult))
            Assert.Equal(" קובץ לא קיים", Answer(Sub() CType(Ctl(frm, "ButViewResultFile"), Button).PerformClick()).Single()("msgbox_text"))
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
            Dim seen = Answer(Sub() TypeInto(txtNumber, "2" & vbCr))
            Assert.Equal("מספר תשלומים מ 3 עד 18", seen.Single()("msgbox_text"))
            Assert.Equal(1, CType(txtNumber, TextBox).SelectionLength)

            txtNumber.Text = ""
            seen = Answer(Sub() TypeInto(txtNumber, "12" & vbCr))
            Application.DoEvents()
            Assert.Empty(seen)

            cmbCode.SelectedIndex = 0
            Assert.False(txtNumber.Enabled)
            Assert.Equal("", txtNumber.Text)
        Finally
            frm.Close()
        End Try
    End Sub
End Class
