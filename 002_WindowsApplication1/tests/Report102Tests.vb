''' <summary>
''' Reports 102 and 612 (tabs 0 and 1) from the program's main form against the stand-in service, on the sample files
''' Sample102.txt and Sample612.txt beside this file.
''' </summary>
Public Class Report102Tests
    Implements IDisposable, IClassFixture(Of Report102Tests.ServiceFixture)

    ''' <summary>
    ''' One stand-in service for the whole class: Mono's client would send a call down the connection kept to a closed
    ''' service, which no longer reads it. Connections kept from an earlier class are dropped first.
    ''' </summary>
    Public Class ServiceFixture
        Implements IDisposable
        ''' <summary>
        ''' Filled by StartService through its argument, and shared by every test of the class. Each
        ''' test's constructor resets it.
        ''' </summary>
        Public service As ReportingService.Service
        Private ReadOnly host As IDisposable

        Public Sub New()
            ' Finds the ServicePoint for the address of the first endpoint element in the
            ' program's configuration file. That ServicePoint holds the kept-alive connections to
            ' the service.
            Dim sp = Net.ServicePointManager.FindServicePoint(New Uri(Xml.Linq.XDocument.Load(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile).Descendants("endpoint").First().Attribute("address").Value))
            ' With an idle time of zero, connections left idle from an earlier class can be
            ' closed. The 300 ms sleep gives them time to go before the idle time is set back to
            ' 100000 ms for this class's own connections.
            sp.MaxIdleTime = 0
            Threading.Thread.Sleep(300)
            sp.MaxIdleTime = 100000
            ' Started only after the old connections are dropped, so the first call from this
            ' class opens a new connection to this service.
            host = StartService(service)
        End Sub

        ''' <summary>
        ''' xUnit disposes a class fixture once, after the last test of the class, so the service
        ''' stays up across all of them.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            host.Dispose()
        End Sub
    End Class

    Private ReadOnly frm As FrmDev102BL
    Private ReadOnly service As ReportingService.Service
    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own empty temporary
    ''' results file.
    ''' </summary>
    Private ReadOnly strResultFile As String = Path.GetTempFileName()

    ''' <summary>The program's own main form (the default instance the other forms read), shown; a fresh results file; the service unpaid and empty.</summary>
    Public Sub New(fixture As ServiceFixture)
        service = fixture.service
        ' The fixture is shared, so reports kept by an earlier test are cleared here. Without
        ' this, service.Reports.Single() in a later test would see more than one report.
        service.Reports.Clear()
        ' Unpaid is the default. The tests that need a successful payment set PaymentsPaid to True
        ' themselves.
        service.PaymentsPaid = False
        ' The default instance is used rather than New, because other forms read the default
        ' instance and would otherwise see a different form.
        frm = DefaultMainForm()
        ' Module1.FileResult is a shared field, so the target is Nothing. Pointing it at this
        ' test's file is what lets ResultLog read exactly what this test wrote.
        GetType(FrmDev102BL).Assembly.GetType("WindowsApplication1.Module1").GetField("FileResult").SetValue(Nothing, strResultFile)
        frm.Show()
    End Sub

    ''' <summary>
    ''' Disposing the default instance ends this test's use of it, and the temporary results file is
    ''' removed with it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Dispose()
        File.Delete(strResultFile)
    End Sub

    Private Shared Function SampleFile(strType As String) As String
        ' Goes three folders up from the output folder. For example, from tests/bin/Debug/x/ it
        ' reaches tests/Sample102.txt.
        Return Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "Sample" & strType & ".txt"))
    End Function

    Private Function ResultLog() As String
        ' Reads the whole log as Encoding.Default text. The tests search it with Contains, so the
        ' order and count of entries don't matter.
        Return File.ReadAllText(strResultFile, Text.Encoding.Default)
    End Function

    ''' <summary>Chooses the payroll file and clicks the button on its tab.</summary>
    Private Sub Click(strButton As String, strFile As String)
        ' The file is chosen before the click, because the button works on the chosen payroll
        ' file.
        ChooseReportFile(frm, strFile)
        ClickOnItsTab(frm, strButton)
    End Sub

    <Theory>
    <InlineData("ButScumPay102", "102", "4800", "LblNameHvr102")>
    <InlineData("ButScumPay612", "612", "1750", "LblNameHvr612")>
    Public Sub AmountToPay_FillsAmountAndEmployer(strButton As String, strType As String, strAmount As String, strLabel As String)
        ' Assert.Empty requires that computing the amount shows no form or message box at all.
        Assert.Empty(Answer(Sub() Click(strButton, SampleFile(strType))))
        ' The box name is built from the report type, for example "textToPay" & "612" gives
        ' textToPay612. The expected amount (4800 or 1750) comes from that type's sample file.
        Assert.Equal(strAmount, Ctl(frm, "textToPay" & strType).Text)
        Assert.Equal("חברת דוגמה בע""מ", Ctl(frm, strLabel).Text)
        Assert.Equal("912345678", Ctl(frm, "LblNumTikNikuyim" & strType).Text)
        Assert.Contains("עבר בהצלחה", ResultLog())
    End Sub

    <Theory>
    <InlineData("button10", "102")>
    <InlineData("button21", "612")>
    Public Sub ReportWithoutPayment_KeepsReportAndLogsReference(strButton As String, strType As String)
        ' Reporting without payment must show only the Receipt form and nothing before or after
        ' it.
        Assert.Equal({"Receipt"}, Answer(Sub() Click(strButton, SampleFile(strType))).Select(Function(d) d("Form")))
        ' Reports was cleared in the constructor, so Single holds just this test's report.
        Dim kept = service.Reports.Single()
        ' CObj makes the access late-bound, so one line reads ReportData.Month whichever report
        ' class the service kept for 102 or 612.
        Assert.Equal(11, CObj(kept.Value).ReportData.Month)
        ' The log must carry the reference line followed on the next line by the key the service
        ' stored the report under.
        Assert.Contains("אסמכתת דיווח של ביטוח לאומי" & vbCrLf & kept.Key, ResultLog())
    End Sub

    <Theory>
    <InlineData("button9", "102", "4800")>
    <InlineData("button22", "612", "1750")>
    Public Sub ReportAndPayByBank_LogsBankPayment_TheReceiptShowsTheFilesAccount(strButton As String, strType As String, strAmount As String)
        ' Makes the service accept the payment. UnpaidBankPayment_IsShownAndLogged covers the
        ' unpaid case.
        service.PaymentsPaid = True
        Ctl(frm, "textToPay" & strType).Text = strAmount
        Ctl(frm, "textCliBank" & strType).Text = "77"
        Dim dicReceipt = Answer(Sub() Click(strButton, SampleFile(strType))).Single()
        ' The account 12-345-123456 comes from the sample file: bank 12, branch 345, account
        ' 123456, the same values the debit authorization form shows.
        Assert.Equal("12-345-123456", dicReceipt("textBoxAccountNo"))
        Dim strLog = ResultLog()
        Assert.Contains(service.Reports.Single().Key, strLog)
        Assert.Contains("אסמכתת המשתמש: 77", strLog)
        ' 3456 is the last four digits of the account 123456.
        Assert.Contains("ארבע ספרות אחרונות של מספר חשבון: 3456", strLog)
        Assert.Contains("סכום התשלום: " & strAmount, strLog)
    End Sub

    <Fact>
    Public Sub PayOnlyByBank_SendsReportCode12()
        service.PaymentsPaid = True
        Ctl(frm, "textToPay102").Text = "4800"
        Answer(Sub() Click("Button6", SampleFile("102")))
        ' The kept report's Code is read late-bound and compared with the Short 12.
        Assert.Equal(12S, CObj(service.Reports.Single().Value).ReportData.Code)
        Assert.Contains("קוד דיווח: 12", ResultLog())
    End Sub

    ''' <summary>The card asked in FrmPrteCredit pays the report; the receipt is shown, saved as a PDF and printed.</summary>
    <Theory>
    <InlineData("button8", "102", "4800")>
    <InlineData("button23", "612", "1750")>
    Public Sub ReportAndPayByCredit_ShowsReceiptAndLogsCardPayment(strButton As String, strType As String, strAmount As String)
        service.PaymentsPaid = True
        Ctl(frm, "textToPay" & strType).Text = strAmount
        Ctl(frm, "textCliID" & strType).Text = "55"
        ' The PostScript output goes beside the results file, so it is named uniquely for this
        ' test.
        Dim strPrinted = strResultFile & ".ps"
        Dim seen = Answer(Sub() Click(strButton, SampleFile(strType)), PayByCard(strPrinted))
        ' The card form comes first, then the receipt, then the two print dialogs that PayByCard
        ' answers to print into strPrinted.
        Assert.Equal({"FrmPrteCredit", "Receipt", "DialogForm", "DialogForm"}, seen.Select(Function(d) d("Form")))
        ' Index 1 is the receipt, following the order asserted above.
        Dim dicReceipt = seen(1)
        Assert.True(File.Exists(dicReceipt("textBoxReceiptFileName")), dicReceipt("textBoxReceiptFileName"))
        Assert.Contains("%%Pages: 1", File.ReadAllText(strPrinted))
        ' The printed and PDF files are deleted before the remaining asserts, so a failing assert
        ' leaves neither of them behind.
        File.Delete(strPrinted)
        File.Delete(dicReceipt("textBoxReceiptFileName"))
        Dim strReference = service.Reports.Single().Key
        Assert.Equal(strReference, dicReceipt("textBoxFormReference"))
        ' Checking that the payment reference is not empty keeps the Contains on the log from
        ' passing against an empty reference.
        Assert.NotEqual("", dicReceipt("textBoxBTLPaymentReference"))
        Assert.Equal("דנה כהן", dicReceipt("textBoxOnerName"))
        Dim strLog = ResultLog()
        Assert.Contains("אסמכתת תשלום של ביטוח לאומי: " & dicReceipt("textBoxBTLPaymentReference"), strLog)
        ' 1234 is the card's last four digits, as PayByCard gives them to FrmPrteCredit.
        Assert.Contains("ארבע ספרות אחרונות של מספר כרטיס: 1234", strLog)
    End Sub

    <Fact>
    Public Sub PayOnlyByCredit_SendsReportCode12()
        service.PaymentsPaid = True
        Ctl(frm, "textToPay102").Text = "4800"
        ' PayByCard is given no output file here. Only the receipt and the kept report are
        ' checked.
        Dim seen = Answer(Sub() Click("button5", SampleFile("102")), PayByCard())
        Assert.Equal(12S, CObj(service.Reports.Single().Value).ReportData.Code)
        ' Several forms are shown, so the receipt is picked by its Form name rather than by
        ' position.
        Assert.Equal(service.Reports.Single().Key, seen.Single(Function(d) d("Form") = "Receipt")("textBoxFormReference"))
    End Sub

    <Fact>
    Public Sub PaymentRequest_SendsSmsFilledFromTheRecord()
        service.PaymentsPaid = True
        Ctl(frm, "textToPay612").Text = "1750"
        Ctl(frm, "textConfirmationSMSPhonePrefix").Text = "050"
        Ctl(frm, "textConfirmationSMSPhoneNumber").Text = "5551234"
        ' The handler runs while PaymentRequestFrm is open and clicks its send-SMS button.
        ' Everything after that click is recorded in seen.
        Dim seen = Answer(Sub() Click("buttonPaymentRequestFrom2", SampleFile("612")), Sub(f As PaymentRequestFrm) CType(Ctl(f, "buttonSendSms"), Button).PerformClick())
        Dim kept = service.Reports.Single()
        Dim request As ServiceReference1.PaymentRequest = kept.Value
        Assert.Equal({"PaymentRequestFrm", "ErrorForm"}, seen.Select(Function(d) d("Form")))
        ' The form shown after the request carries the same id the service kept the request under.
        Assert.Equal(kept.Key, seen(1)("textBoxId"))
        ' Four values are compared as strings in one assert: the file number, the amount typed at
        ' 346, the phone number typed at 348, and the reporter's birth date, formatted so that the
        ' time part is ignored.
        Assert.Equal({"912345678", "1750", "5551234", "1980-01-15"}, {request.ReportData.Business.IdNumber.ToString(), request.Payment.ToString(), request.SendToSmsPhone.Number.ToString(), request.Reporter.Citizen.BirthDay.ToString("yyyy-MM-dd")})
        Assert.Contains("1750", request.PaymentMessage)
    End Sub

    <Fact>
    Public Sub AccountDebitAuthorization_OpensFilledFromTheRecord()
        ' The authorization form must open alone, with its fields taken from the sample's record.
        Dim dicShown = Answer(Sub() Click("butnAccountDebitAuthorization", SampleFile("102"))).Single()
        Assert.Equal({"912345678", "12", "345", "123456"}, {dicShown("BoxTikNo2"), dicShown("textBank"), dicShown("textBankBranch"), dicShown("textAccount")})
    End Sub

    <Fact>
    Public Sub RefusedReport_ShownThroughErrorFormAndLogged()
        Dim strFile = Path.GetTempFileName()
        ' Index 1 is the second line of the sample file, the record that the reporting reads.
        Dim strRecord = File.ReadAllLines(SampleFile("102"))(1)
        ' Replaces the two characters at offsets 17 and 18 with "13" and keeps the record's
        ' length. The expected refusal at 371 is for a month outside 1 to 12.
        File.WriteAllText(strFile, strRecord.Substring(0, 17) & "13" & strRecord.Substring(19))
        Dim seen = Answer(Sub() Click("button10", strFile))
        ' The temporary file is deleted right after the click, so a failing assert cannot leave it
        ' behind.
        File.Delete(strFile)
        Assert.Contains("חודש הדיווח חייב להיות בין 1 ל-12", seen.Single()("textBoxDescription"))
        ' The refused report is never kept by the service.
        Assert.Empty(service.Reports)
        Assert.Contains("*** תקלה ***", ResultLog())
    End Sub

    <Fact>
    Public Sub UnpaidBankPayment_IsShownAndLogged()
        ' PaymentsPaid was left False by the constructor, so the bank payment is refused while the
        ' report itself is accepted.
        Ctl(frm, "textToPay102").Text = "4800"
        Dim seen = Answer(Sub() Click("button9", SampleFile("102")))
        ' The payment error comes first, and the receipt is still shown after it.
        Assert.Equal({"ErrorForm", "Receipt"}, seen.Select(Function(d) d("Form")))
        Assert.Contains("התשלום לא בוצע", seen(0)("textBoxDescription"))
        Assert.Single(service.Reports)
        ' Without a payment, no account digits may be written to the log.
        Assert.DoesNotContain("ארבע ספרות אחרונות של מספר חשבון", ResultLog())
    End Sub
End Class
