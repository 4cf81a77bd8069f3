''' <summary>
''' Tabs 7 to 9 of the program's main form (report 126 and its feedback, unpaid leave 613, the
''' monthly feedback and requests pool forms, the receipts), run against the stand-in service.
''' The main form is the program's default instance, as FrmPrteCredit and the tab 9 buttons reach
''' it that way.
''' </summary>
Public Class Tabs7To9Tests
    Implements IDisposable

    ''' <summary>
    ''' The documents folder where the jobs leave results files, feedback files and receipts; the
    ''' constructor empties it of those so no test sees another test's output.
    ''' </summary>
    Private ReadOnly strDocs As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
    ''' <summary>
    ''' GetTempFileName creates an empty file, so the chosen payroll file exists before any test
    ''' writes it; Dispose deletes it.
    ''' </summary>
    Private ReadOnly strInput As String = Path.GetTempFileName()
    Private ReadOnly frm As FrmDev102BL
    ''' <summary>
    ''' Not ReadOnly because StartService assigns it through its ByRef parameter; tests seed and
    ''' inspect its Reports dictionary.
    ''' </summary>
    Private service As ReportingService.Service
    Private ReadOnly host As IDisposable

    Public Sub New()
        ' The host is started before the form exists, so the first job already finds a listener;
        ' it must be disposed in Dispose, or the next test's constructor cannot open the same
        ' configured port.
        host = StartService(service)
        ' Sets Module1's FileResult field by reflection to ResultFile, so Results() reads exactly
        ' the log the jobs append to.
        GetType(FrmDev102BL).Assembly.GetType("WindowsApplication1.Module1").GetField("FileResult").SetValue(Nothing, ResultFile)
        ' Clears old feedback files, receipts and both results files. The Assert.Empty checks on
        ' Mashov126_*, the "לא נמצאו אישורים" answer and the missing-ResultFile2 message all
        ' depend on this. File.Delete does not throw for a name that is absent.
        For Each strName In Directory.GetFiles(strDocs, "Mashov126_*").Concat(Directory.GetFiles(strDocs, "Receipt*.pdf")).Concat({ResultFile, ResultFile2})
            File.Delete(strName)
        Next
        frm = DefaultMainForm()
        ' Both the form's StPathfileSend and Module1's StPathfileSend2 name strInput, so tests
        ' only rewrite its contents and never choose a file.
        ChooseReportFile(frm, strInput)
        frm.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closes the form, stops the host so the port is free again, and removes the temporary
        ' payroll file.
        frm.Close()
        host.Dispose()
        File.Delete(strInput)
    End Sub

    Private ReadOnly Property ResultFile As String
        Get
            Return Path.Combine(strDocs, "FileResult.Txt")
        End Get
    End Property

    ''' <summary>The wage forms' results file, in the documents folder.</summary>
    Private ReadOnly Property ResultFile2 As String
        Get
            Return Path.Combine(strDocs, "FileResult2.Txt")
        End Get
    End Property

    Private Function Results() As String
        ' Gives "" when no job wrote a log, which the missing-file test asserts. It reads in
        ' Encoding.Default, the same encoding the input files are written in.
        Return If(File.Exists(ResultFile), File.ReadAllText(ResultFile, Text.Encoding.Default), "")
    End Function

    ''' <summary>A 126 file: per business its "0000000001" record (id, notebook, name) and its employee lines.</summary>
    Private Sub Write126(ParamArray businesses() As Tuple(Of Long, String, Integer))
        Dim lstLines As New List(Of String)
        For Each b In businesses
            ' Layout: "0000000001", the id in 11 digits, "1234567" padded to 13, 10 spaces, then
            ' the name padded to 40. For example, 111111111 becomes "00111111111".
            lstLines.Add("0000000001" & b.Item1.ToString("00000000000") & "1234567".PadRight(13) & Space(10) & b.Item2.PadRight(40))
            ' Item3 employee lines follow their business record, each with a 9-digit index.
            ' Business א with 2 lines and ב with 1 give the "מספר עובדים: 2" and "מספר עובדים: 1"
            ' that the feedback test expects.
            For i = 1 To b.Item3
                lstLines.Add("0000000002" & i.ToString("000000000") & " עובד")
            Next
        Next
        ' Overwrites whatever the previous write left in strInput.
        File.WriteAllLines(strInput, lstLines, Text.Encoding.Default)
    End Sub

    ''' <summary>The service keeps a debit authorization of business 123456789's account 12-345-123456.</summary>
    Private Sub AuthorizeDebit()
        ' Stored under key "1", apart from the "1001" reference the report tests read, so Reports
        ' is not empty after this. The receipt's "12-345-123456" is built from bank 12, branch 345
        ' and account 123456.
        service.Reports("1") = New WindowsApplication1.ServiceReference1.AccountDebitAuthorization With {.Business = New WindowsApplication1.ServiceReference1.Business With {.IdNumber = 123456789},
            .BankAccount = New WindowsApplication1.ServiceReference1.BankAccount With {.Account = 123456, .BankBranch = New WindowsApplication1.ServiceReference1.BankBranch With {.Id = 345, .Bank = New WindowsApplication1.ServiceReference1.Bank With {.Id = 12}}}}
    End Sub

    ''' <summary>A 613 file: the first line at FrmPrteCredit's offsets (entity 1 at 267), then one line per employee on unpaid leave.</summary>
    Private Sub Write613(lngBusiness As Long, intEmployees As Integer)
        ' The 256 spaces put "00098765432" at offsets 256–266, "00000000001" at 267–277 and the
        ' 11-digit business at 278–288. With lngBusiness 0 that field is "00000000000", which the
        ' 1-to-9-digit rule rejects.
        Dim strFirst = Space(256) & "00098765432" & "00000000001" & lngBusiness.ToString("00000000000") & "1234567".PadRight(13) & Space(10) & "חברת חלת".PadRight(40)
        Dim lstLines As New List(Of String) From {strFirst}
        ' With intEmployees 0 only the first line is written, which is the file the no-employees
        ' test needs.
        For i = 1 To intEmployees
            lstLines.Add(i.ToString("000000000") & " עובד בחל""ת")
        Next
        File.WriteAllLines(strInput, lstLines, Text.Encoding.Default)
    End Sub

    Private Sub SetFeedbackFields(strYear As String, intPeriod As Integer)
        Ctl(frm, "TxtShanaLadevoah").Text = strYear
        ' The period is 1-based while SelectedIndex is 0-based, so period 2 selects the second
        ' entry.
        CType(Ctl(frm, "comboTkufa"), ComboBox).SelectedIndex = intPeriod - 1
        ' Report number 1, which the not-found message quotes as "מספר 1".
        Ctl(frm, "TxtMsprDoch").Text = "1"
    End Sub

    <Fact>
    Public Sub SendForm126_ReportsTheFileAndLogsItsReference()
        Write126(Tuple.Create(111111111L, "חברה א", 2), Tuple.Create(222222222L, "חברה ב", 1))
        ClickOnItsTab(frm, "btnSendForm126")
        Assert.Contains("*** שודר 126 בהצלחה ***", Results())
        Assert.Contains("אסמכתא: 1001", Results())
        ' Both businesses go out as one report; the stored Form126 carries the first business
        ' record's id.
        Assert.Equal(111111111L, CType(service.Reports("1001"), WindowsApplication1.ServiceReference1.Form126).ReportData.Business.IdNumber)
    End Sub

    <Fact>
    Public Sub SendForm126_FileWithoutBusinessRecord_LogsTheRuleBroken()
        ' Only an employee line and no "0000000001" record, so the job must log the rule and send
        ' nothing.
        File.WriteAllText(strInput, "0000000002000000001 עובד")
        ClickOnItsTab(frm, "btnSendForm126")
        Assert.Contains("*** תקלה ***", Results())
        Assert.Contains("הקובץ אינו מכיל רשומת מעסיק", Results())
        Assert.Empty(service.Reports)
    End Sub

    <Fact>
    Public Sub GetFeedback126Out_SavesAFeedbackFilePerBusinessOfTheFile_AndTheListShowsThem()
        Write126(Tuple.Create(111111111L, "חברה א", 2), Tuple.Create(222222222L, "חברה ב", 1))
        ClickOnItsTab(frm, "btnSendForm126")
        SetFeedbackFields(Today.Year.ToString(), 2)
        ClickOnItsTab(frm, "btnGetFeedback126Out")
        Assert.Contains("מספר עובדים: 2", File.ReadAllText(Path.Combine(strDocs, "Mashov126_111111111_1001.txt"), Text.Encoding.Default))
        Assert.Contains("מספר עובדים: 1", File.ReadAllText(Path.Combine(strDocs, "Mashov126_222222222_1001.txt"), Text.Encoding.Default))
        ' The list button shows one message box with both feedback names, CrLf-separated, in this
        ' order.
        Assert.Contains("Mashov126_111111111_1001.txt" & vbCrLf & "Mashov126_222222222_1001.txt", Answer(Sub() ClickOnItsTab(frm, "ButtonShowMashovFiles")).Single()("msgbox_text"))
    End Sub

    <Fact>
    Public Sub GetFeedback126_ForTheTypedBusiness_SavesItsFeedback()
        Write126(Tuple.Create(111111111L, "חברה א", 2), Tuple.Create(222222222L, "חברה ב", 1))
        ClickOnItsTab(frm, "btnSendForm126")
        ' Only this typed business's feedback may be saved; 111111111's is not, as the exact file
        ' list asserts.
        Ctl(frm, "TxtNumTikBl").Text = "222222222"
        Ctl(frm, "TextNameMaasik").Text = "חברה ב"
        SetFeedbackFields(Today.Year.ToString(), 1)
        ClickOnItsTab(frm, "btnGetFeedback126")
        Assert.Equal({"Mashov126_222222222_1001.txt"}, Directory.GetFiles(strDocs, "Mashov126_*").Select(Function(f) Path.GetFileName(f)))
    End Sub

    <Fact>
    Public Sub GetFeedback126_ForABusinessNotReported_LogsNotFound()
        Write126(Tuple.Create(111111111L, "חברה א", 2))
        ClickOnItsTab(frm, "btnSendForm126")
        ' A business absent from the file. Nothing is saved, and the log names the period's report
        ' number 1.
        Ctl(frm, "TxtNumTikBl").Text = "333333333"
        SetFeedbackFields(Today.Year.ToString(), 1)
        ClickOnItsTab(frm, "btnGetFeedback126")
        Assert.Contains("לא נמצא דיווח 126 מספר 1 לתיק 333333333", Results())
        Assert.Empty(Directory.GetFiles(strDocs, "Mashov126_*"))
    End Sub

    <Fact>
    Public Sub Halat613ReportNoPay_ReportsTheFile_ShowsAndSavesTheReceipt()
        Write613(123456789, 2)
        ' With no reply, Answer closes each dialog; exactly one dialog, the Receipt, must appear.
        Assert.Equal({"Receipt"}, Answer(Sub() ClickOnItsTab(frm, "buttonHalatReportNoPay")).Select(Function(d) d("Form")))
        Dim form613 = CType(service.Reports("1001"), WindowsApplication1.ServiceReference1.Form613_v2)
        Assert.Equal(123456789L, form613.ReportData.Business.IdNumber)
        ' EntityID 1 is read from the "00000000001" field at offset 267.
        Assert.Equal(1L, form613.ReportData.Business.EntityID)
        Assert.Equal(2, form613.TotalNumberOfEmployeesToBePay)
        Assert.Contains("אסמכתת דיווח של ביטוח לאומי" & vbCrLf & "1001", Results())
        ' The receipt file is named after the reference, and its content must begin with the PDF
        ' header.
        Assert.StartsWith("%PDF", File.ReadAllText(Path.Combine(strDocs, "Receipt1001.pdf")))
    End Sub

    <Fact>
    Public Sub Halat613ReportNoPay_FileWithoutEmployees_LogsTheRuleBroken()
        Write613(123456789, 0)
        ClickOnItsTab(frm, "buttonHalatReportNoPay")
        Assert.Contains("הדוח אינו מכיל עובדים בחל""ת", Results())
        Assert.Empty(service.Reports)
    End Sub

    <Fact>
    Public Sub Halat613Amount_ShowsTheSumTheServiceComputes()
        Write613(123456789, 2)
        ClickOnItsTab(frm, "ButtonHalatSkumTsAshray")
        ' The sum is the service's answer, which the form only displays.
        Assert.Equal("371", Ctl(frm, "TextBoxHalatSkumTsAshray").Text)
    End Sub

    <Fact>
    Public Sub Halat613Amount_WithoutBusinessNumber_LogsTheRuleAndLeavesTheSum()
        Write613(0, 2)
        ClickOnItsTab(frm, "ButtonHalatSkumTsAshray")
        Assert.Contains("מספר תיק ניכויים חייב להיות בן 1 עד 9 ספרות", Results())
        ' The box stays empty because the rule stopped the job before any request.
        Assert.Equal("", Ctl(frm, "TextBoxHalatSkumTsAshray").Text)
    End Sub

    <Fact>
    Public Sub Halat613BankAndPay_ReportsAndLogsTheBankDealUnpaid_TheReceiptShowsTheAuthorizedAccount()
        Write613(123456789, 2)
        AuthorizeDebit()
        Ctl(frm, "textHalatCliBank102").Text = "55"
        Dim seen = Answer(Sub() ClickOnItsTab(frm, "buttonHalatBankAndPay"))
        ' An ErrorForm comes first, and the Receipt is still shown after the unpaid deal.
        Assert.Equal({"ErrorForm", "Receipt"}, seen.Select(Function(d) d("Form")))
        Assert.Contains("*** תקלה ***", Results())
        Assert.Contains("Description: התשלום לא בוצע", Results())
        ' The user reference 55 must not reach the log when the payment fails.
        Assert.DoesNotContain("אסמכתת המשתמש: 55", Results())
        Dim dicReceipt = seen(1)
        Assert.Equal("371.00", dicReceipt("textBoxBankPayment"))
        Assert.Equal("12-345-123456", dicReceipt("textBoxAccountNo"))
        Assert.Equal("", dicReceipt("textBoxBarCodeNote"))
    End Sub

    ''' <summary>Code 8 with 6 payments: the deal carries the count, and the receipt shows it with the first payment.</summary>
    <Fact>
    Public Sub Halat613ByCard_ThroughFrmPrteCredit_ReportsAndLogsThePayment_InInstalments()
        Write613(123456789, 2)
        ' Unlike the bank test, PaymentsPaid is set, and this test expects the payment to be
        ' logged.
        service.PaymentsPaid = True
        Ctl(frm, "TextBoxHalatAsmaktaAshray").Text = "77"
        Ctl(frm, "TextBoxHalatSkumTsAshray").Text = "371"
        ' Code 8 selects instalments; the count of 6 is in the next box.
        Ctl(frm, "ComboBoxOfiHalatTsAshray").Text = "8 - תשלומים"
        Ctl(frm, "TextBoxHalatNumTsAshray").Text = "6"
        Dim seen = Answer(Sub() ClickOnItsTab(frm, "ButtonHalatTsAshray"), PayByCard())
        Assert.Equal({"FrmPrteCredit", "Receipt"}, seen.Select(Function(d) d("Form")))
        Assert.Contains("אסמכתת המשתמש: 77", Results())
        Assert.Contains("ארבע ספרות אחרונות של מספר כרטיס: 1234", Results())
        Assert.Contains("סכום התשלום: 371", Results())
        Assert.Equal("6", seen(1)("textBoxNumberOfPayments"))
        ' The asserted values fit 371 as 66 + 5 × 61, with the remainder in the first payment.
        Assert.Equal("66.00", seen(1)("textBoxFirstPayment"))
    End Sub

    ''' <summary>With no payroll file chosen, the tab 7 and 8 jobs say so and call no service.</summary>
    <Fact>
    Public Sub Tabs7And8_WithoutPayrollFile_SayTheFileIsMissing()
        ' Clears only the form's field, the one the tab 7 and 8 jobs read; Module1's
        ' StPathfileSend2 still names the file.
        frm.StPathfileSend = Nothing
        For Each strButton In {"btnSendForm126", "btnGetFeedback126Out", "buttonHalatReportNoPay"}
            ' Each button must raise exactly one message box and nothing else.
            Assert.Equal(" : קובץ דיווח לא קיים", Answer(Sub() ClickOnItsTab(frm, strButton)).Single()("msgbox_text"))
        Next
        ' No job wrote a log line, so no service was reached.
        Assert.Equal("", Results())
    End Sub

    <Fact>
    Public Sub Halat613PayOnlyByBank_HiddenButton_SendsReportCode12()
        Write613(123456789, 1)
        AuthorizeDebit()
        Ctl(frm, "textHalatCliBank102").Text = "56"
        ' ClickOnItsTab makes the hidden button visible before clicking it; Answer closes whatever
        ' dialogs follow.
        Answer(Sub() ClickOnItsTab(frm, "ButtonHalatTsOnlyBank"))
        Assert.Equal(12S, CType(service.Reports("1001"), WindowsApplication1.ServiceReference1.Form613_v2).ReportData.Code)
    End Sub

    <Fact>
    Public Sub ReceiptsManager_ListsTheReceiptsDisplayReceiptSaved()
        Write613(123456789, 2)
        ' Reporting first saves Receipt1001.pdf, which the manager then lists.
        Answer(Sub() ClickOnItsTab(frm, "buttonHalatReportNoPay"))
        Assert.Contains("Receipt1001.pdf", Answer(Sub() ClickOnItsTab(frm, "buttonReceiptsManager")).Single()("msgbox_text"))
    End Sub

    <Fact>
    Public Sub ReceiptsManager_NoneSaved_SaysSo()
        ' With every receipt deleted by the constructor, this manager finds none.
        Assert.Equal("לא נמצאו אישורים", Answer(Sub() ClickOnItsTab(frm, "buttonReceiptsManager102")).Single()("msgbox_text"))
    End Sub

    ''' <summary>Entering tab 9 puts the employer of the file's tag line in the caption.</summary>
    <Fact>
    Public Sub Tab9_Entered_ShowsTheFilesEmployerInTheCaption()
        File.WriteAllText(strInput, "<ReporterId=123456782><EmployerId=987654><EmployerNumber=123456789><EmployerName=חברה א><CountTikim=1>")
        ' Activating the form and focusing a control on tab 9, then pumping messages, lets the
        ' tab's enter handling set the caption before it is read.
        frm.Activate()
        CType(Ctl(frm, "Tabcontrol1"), TabControl).SelectedTab = Ctl(frm, "TabPage9")
        Ctl(frm, "CmdFeedback100Monthly").Focus()
        Application.DoEvents()
        Assert.Equal("תיק ניכויים: 987654  מספר חברה: 123456789  שם חברה: חברה א", frm.Text)
    End Sub

    <Fact>
    Public Sub FeedbackForm_FromItsButton_ShowsAndSavesTheMonthlyFeedback_AndClearsTheResultsFile()
        File.WriteAllText(strInput, "<ReporterId=123456782><ReporterFirstName=דנה><ReporterLastName=כהן><EmployerId=987654321><MonthFrom=1><YearFrom=2020><MonthTo=12><YearTo=2020>")
        Dim strShown As String = Nothing
        ' The reply runs inside FrmFeedBack's own message loop. Feedback_New fetches the results,
        ' the text is captured, and ButNikuyResultFile then asks for confirmation. Answer gives
        ' that message box its first button.
        Dim seen = Answer(Sub() ClickOnItsTab(frm, "CmdFeedback100Monthly"), Sub(f As FrmFeedBack)
                                                      CType(Ctl(f, "Feedback_New"), Button).PerformClick()
                                                      strShown = Ctl(f, "textBoxResults").Text
                                                      CType(Ctl(f, "ButNikuyResultFile"), Button).PerformClick()
                                                  End Sub)
        Assert.Contains("ReportingId: ", strShown)
        Assert.Equal({"FrmFeedBack", "MessageBoxForm"}, seen.Select(Function(d) d("Form")))
        Assert.Equal("? האם את/ה בטוח/ה שברצונך למחוק קובץ תוצאות", seen(1)("msgbox_text"))
        ' The confirmed deletion must remove ResultFile2.
        Assert.False(File.Exists(ResultFile2))
    End Sub

    ''' <summary>A file of two reporter lines: each request asks for its own line's employer alone.</summary>
    <Fact>
    Public Sub FeedbackForm_TwoReporterLines_AsksForEachLinesEmployerOnce()
        ' Two lines with different EmployerId values under one reporter.
        File.WriteAllText(strInput, "<ReporterId=123456782><SoftwareUserId=1><EmployerId=111111111>" & vbCrLf & "<ReporterId=123456782><SoftwareUserId=1><EmployerId=222222222>")
        Dim strShown = Answer(Sub() ClickOnItsTab(frm, "CmdFeedback100Monthly"), Sub(f As FrmFeedBack) CType(Ctl(f, "Feedback_New"), Button).PerformClick()).Single()("textBoxResults")
        ' Exactly two FACTORY NUMBER entries, in file order, so each line's employer is requested
        ' once and alone.
        Assert.Equal({"FACTORY NUMBER: 111111111", "FACTORY NUMBER: 222222222"}, Text.RegularExpressions.Regex.Matches(strShown, "FACTORY NUMBER: \d+").Cast(Of Text.RegularExpressions.Match).Select(Function(m) m.Value))
    End Sub

    <Fact>
    Public Sub RequestForm_FromItsButton_ShowsThePool_AndViewWithoutResultsFileSaysSo()
        File.WriteAllText(strInput, "<ReporterId=123456782><SoftwareBTLCode=1><EmployerId=987654321>")
        Dim strShown As String = Nothing
        Dim seen = Answer(Sub() ClickOnItsTab(frm, "CmdRequest100Demand"), Sub(f As FrmRequest)
                                                    ' Viewing comes before the pool request, so
                                                    ' ResultFile2, deleted by the constructor, does not
                                                    ' exist yet and the view reports it missing.
                                                    CType(Ctl(f, "ButViewResultFile"), Button).PerformClick()
                                                    CType(Ctl(f, "btnPoolRequest"), Button).PerformClick()
                                                    strShown = Ctl(f, "textBoxResults").Text
                                                End Sub)
        Assert.Equal({"FrmRequest", "MessageBoxForm"}, seen.Select(Function(d) d("Form")))
        Assert.Equal(" קובץ לא קיים", seen(1)("msgbox_text"))
        Assert.NotEqual("", strShown)
        ' The pool request writes to ResultFile2 the same text it shows.
        Assert.Equal(strShown.Trim(), File.ReadAllText(ResultFile2, Text.Encoding.Default).Trim())
    End Sub
End Class
