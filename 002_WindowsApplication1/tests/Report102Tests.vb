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
        Public service As ReportingService.Service
        Private ReadOnly host As IDisposable

        Public Sub New()
            Dim sp = Net.ServicePointManager.FindServicePoint(New Uri(Xml.Linq.XDocument.Load(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile).Descendants("endpoint").First().Attribute("address").Value))
            sp.MaxIdleTime = 0
            Threading.Thread.Sleep(300)
            sp.MaxIdleTime = 100000
            host = StartService(service)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            host.Dispose()
        End Sub
    End Class

    Private ReadOnly frm As FrmDev102BL
    Private ReadOnly service As ReportingService.Service
    Private ReadOnly strResultFile As String = Path.GetTempFileName()
    Private ReadOnly lstShown As New List(Of String)

    ''' <summary>The program's own main form (the default instance the other forms read), shown; a fresh results file; the service unpaid and empty.</summary>
    Public Sub New(fixture As ServiceFixture)
        service = fixture.service
        service.Reports.Clear()
        service.PaymentsPaid = False
        frm = DefaultMainForm()
        GetType(FrmDev102BL).Assembly.GetType("WindowsApplication1.Module1").GetField("FileResult").SetValue(Nothing, strResultFile)
        frm.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Dispose()
        File.Delete(strResultFile)
    End Sub

    Private Shared Function SampleFile(strType As String) As String
        Return Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "Sample" & strType & ".txt"))
    End Function

    Private Function Ctl(strName As String) As Control
        Return frm.Controls.Find(strName, True)(0)
    End Function

    Private Function ResultLog() As String
        Return File.ReadAllText(strResultFile, Text.Encoding.Default)
    End Function

    ''' <summary>
    ''' Clicks the button on its tab with the given file, answering message boxes and ErrorForms (texts kept in
    ''' lstShown) and handing every other form the job opens to answer, once.
    ''' </summary>
    Private Sub Click(strButton As String, strFile As String, Optional answer As Action(Of Form) = Nothing)
        frm.StPathfileSend = strFile
        Dim btn = Ctl(strButton)
        CType(btn.Parent.Parent, TabControl).SelectedTab = btn.Parent
        Dim setAnswered As New HashSet(Of Form)
        Using tmr As New Timer With {.Interval = 150}
            AddHandler tmr.Tick, Sub()
                                     For Each f In Application.OpenForms.Cast(Of Form).ToList()
                                         If f Is frm OrElse f.GetType().Name = "MessageBoxForm" OrElse TypeOf f Is ErrorForm OrElse Not f.Visible OrElse Not setAnswered.Add(f) Then Continue For
                                         answer(f)
                                     Next
                                 End Sub
            If answer IsNot Nothing Then tmr.Start()
            lstShown.AddRange(AnswerMessages(Sub() CType(btn, Button).PerformClick()))
        End Using
    End Sub

    ''' <summary>
    ''' Fills FrmPrteCredit with a valid card and confirms; keeps the receipt's texts and closes it, after printing it
    ''' from its own message loop when strPrinted is given (the print dialogs are then answered by PrintToFile).
    ''' </summary>
    Private Function CardAndReceipt(dicReceipt As Dictionary(Of String, String), Optional strPrinted As String = Nothing) As Action(Of Form)
        Return Sub(f)
                   If TypeOf f Is FrmPrteCredit Then
                       Dim strFields() As String = {"textBoxCreditNo", "4580123412341234", "textBoxCreditYear", (Today.Year + 2).ToString(), "textBoxCreditMonth", "12", "TextCvv", "123",
                                                    "textBoxCreditIdHolder", "123456782", "tBox_CreditlastName", "כהן", "tBox_CreditFirstName", "דנה"}
                       For i = 0 To strFields.Length - 1 Step 2
                           f.Controls.Find(strFields(i), True)(0).Text = strFields(i + 1)
                       Next
                       CType(f.Controls.Find("ButEshur", True)(0), Button).PerformClick()
                   ElseIf TypeOf f Is Receipt Then
                       For Each t In {"textBoxFormReference", "textBoxBTLPaymentReference", "textBoxAmount", "textBoxCreditErrorDescription", "textBoxOnerName", "textBoxReceiptFileName"}
                           dicReceipt(t) = f.Controls.Find(t, True)(0).Text
                       Next
                       If strPrinted Is Nothing Then
                           f.Close()
                       Else
                           f.BeginInvoke(Sub()
                                             CType(f.Controls.Find("printButton", True)(0), Button).PerformClick()
                                             f.Close()
                                         End Sub)
                       End If
                   End If
               End Sub
    End Function

    <Theory>
    <InlineData("ButScumPay102", "102", "4800", "LblNameHvr102")>
    <InlineData("ButScumPay612", "612", "1750", "LblNameHvr612")>
    Public Sub AmountToPay_FillsAmountAndEmployer(strButton As String, strType As String, strAmount As String, strLabel As String)
        Click(strButton, SampleFile(strType))
        Assert.Empty(lstShown)
        Assert.Equal(strAmount, Ctl("textToPay" & strType).Text)
        Assert.Equal("חברת דוגמה בע""מ", Ctl(strLabel).Text)
        Assert.Equal("912345678", Ctl("LblNumTikNikuyim" & strType).Text)
        Assert.Contains("עבר בהצלחה", ResultLog())
    End Sub

    <Theory>
    <InlineData("button10", "102")>
    <InlineData("button21", "612")>
    Public Sub ReportWithoutPayment_KeepsReportAndLogsReference(strButton As String, strType As String)
        Click(strButton, SampleFile(strType))
        Assert.Empty(lstShown)
        Dim kept = service.Reports.Single()
        Assert.Equal(11, CObj(kept.Value).ReportData.Month)
        Assert.Contains("אסמכתת דיווח של ביטוח לאומי" & vbCrLf & kept.Key, ResultLog())
    End Sub

    <Theory>
    <InlineData("button9", "102", "4800")>
    <InlineData("button22", "612", "1750")>
    Public Sub ReportAndPayByBank_LogsBankPayment(strButton As String, strType As String, strAmount As String)
        service.PaymentsPaid = True
        Ctl("textToPay" & strType).Text = strAmount
        Ctl("textCliBank" & strType).Text = "77"
        Click(strButton, SampleFile(strType))
        Assert.Empty(lstShown)
        Dim strLog = ResultLog()
        Assert.Contains(service.Reports.Single().Key, strLog)
        Assert.Contains("אסמכתת המשתמש: 77", strLog)
        Assert.Contains("ארבע ספרות אחרונות של מספר חשבון: 3456", strLog)
        Assert.Contains("סכום התשלום: " & strAmount, strLog)
    End Sub

    <Fact>
    Public Sub PayOnlyByBank_SendsReportCode12()
        service.PaymentsPaid = True
        Ctl("textToPay102").Text = "4800"
        Click("Button6", SampleFile("102"))
        Assert.Equal(12S, CObj(service.Reports.Single().Value).ReportData.Code)
        Assert.Contains("קוד דיווח: 12", ResultLog())
    End Sub

    <Theory>
    <InlineData("button8", "102", "4800")>
    <InlineData("button23", "612", "1750")>
    Public Sub ReportAndPayByCredit_ShowsReceiptAndLogsCardPayment(strButton As String, strType As String, strAmount As String)
        Dim dicReceipt As New Dictionary(Of String, String)
        service.PaymentsPaid = True
        Ctl("textToPay" & strType).Text = strAmount
        Ctl("textCliID" & strType).Text = "55"
        Dim strPrinted = strResultFile & ".ps"
        MainFormTests.PrintToFile(Sub() Click(strButton, SampleFile(strType), CardAndReceipt(dicReceipt, strPrinted)), strPrinted)
        Assert.Empty(lstShown)
        Assert.True(File.Exists(dicReceipt("textBoxReceiptFileName")), dicReceipt("textBoxReceiptFileName"))
        Assert.Contains("%%Pages: 1", File.ReadAllText(strPrinted))
        File.Delete(strPrinted)
        File.Delete(dicReceipt("textBoxReceiptFileName"))
        Dim strReference = service.Reports.Single().Key
        Assert.Equal(strReference, dicReceipt("textBoxFormReference"))
        Assert.NotEqual("", dicReceipt("textBoxBTLPaymentReference"))
        Assert.Equal("דנה כהן", dicReceipt("textBoxOnerName"))
        Dim strLog = ResultLog()
        Assert.Contains("אסמכתת תשלום של ביטוח לאומי: " & dicReceipt("textBoxBTLPaymentReference"), strLog)
        Assert.Contains("ארבע ספרות אחרונות של מספר כרטיס: 1234", strLog)
    End Sub

    <Fact>
    Public Sub PayOnlyByCredit_SendsReportCode12()
        Dim dicReceipt As New Dictionary(Of String, String)
        service.PaymentsPaid = True
        Ctl("textToPay102").Text = "4800"
        Click("button5", SampleFile("102"), CardAndReceipt(dicReceipt))
        Assert.Equal(12S, CObj(service.Reports.Single().Value).ReportData.Code)
        Assert.Equal(service.Reports.Single().Key, dicReceipt("textBoxFormReference"))
    End Sub

    <Fact>
    Public Sub PaymentRequest_SendsSmsFilledFromTheRecord()
        service.PaymentsPaid = True
        Ctl("textToPay612").Text = "1750"
        Ctl("textConfirmationSMSPhonePrefix").Text = "050"
        Ctl("textConfirmationSMSPhoneNumber").Text = "5551234"
        Click("buttonPaymentRequestFrom2", SampleFile("612"),
              Sub(f)
                  CType(f.Controls.Find("buttonSendSms", True)(0), Button).PerformClick()
                  f.Close()
              End Sub)
        Dim kept = service.Reports.Single()
        Dim request As ServiceReference1.PaymentRequest = kept.Value
        Assert.Contains(kept.Key, Assert.Single(lstShown))
        Assert.Equal({"912345678", "1750", "5551234", "1980-01-15"}, {request.ReportData.Business.IdNumber.ToString(), request.Payment.ToString(), request.SendToSmsPhone.Number.ToString(), request.Reporter.Citizen.BirthDay.ToString("yyyy-MM-dd")})
        Assert.Contains("1750", request.PaymentMessage)
    End Sub

    <Fact>
    Public Sub AccountDebitAuthorization_OpensFilledFromTheRecord()
        Dim dicShown As New Dictionary(Of String, String)
        Click("butnAccountDebitAuthorization", SampleFile("102"),
              Sub(f)
                  For Each t In {"BoxTikNo2", "textBank", "textBankBranch", "textAccount"}
                      dicShown(t) = f.Controls.Find(t, True)(0).Text
                  Next
                  f.Close()
              End Sub)
        Assert.Equal({"912345678", "12", "345", "123456"}, dicShown.Values.ToArray())
    End Sub

    <Fact>
    Public Sub RefusedReport_ShownThroughErrorFormAndLogged()
        Dim strFile = Path.GetTempFileName()
        Dim strRecord = File.ReadAllLines(SampleFile("102"))(1)
        File.WriteAllText(strFile, strRecord.Substring(0, 17) & "13" & strRecord.Substring(19))
        Click("button10", strFile)
        File.Delete(strFile)
        Assert.Contains("חודש הדיווח חייב להיות בין 1 ל-12", Assert.Single(lstShown))
        Assert.Empty(service.Reports)
        Assert.Contains("*** תקלה ***", ResultLog())
    End Sub

    <Fact>
    Public Sub UnpaidBankPayment_IsShownAndLogged()
        Ctl("textToPay102").Text = "4800"
        Click("button9", SampleFile("102"))
        Assert.Contains("התשלום לא בוצע", Assert.Single(lstShown))
        Assert.Single(service.Reports)
        Assert.DoesNotContain("ארבע ספרות אחרונות של מספר חשבון", ResultLog())
    End Sub

    <Fact>
    Public Sub NumberOfPaymentsOutOfRange_IsRefused()
        Dim dicReceipt As New Dictionary(Of String, String)
        service.PaymentsPaid = True
        Ctl("textToPay102").Text = "4800"
        Ctl("comboBoxPaymentsCode102").Text = "8 - תשלומים"
        Ctl("textBoxNumberOfPayments102").Text = "20"
        Click("button8", SampleFile("102"), CardAndReceipt(dicReceipt))
        Assert.Contains("מספר התשלומים חייב להיות מ 3 עד 18", Assert.Single(lstShown))
        Assert.Empty(service.Reports)
        Assert.Empty(dicReceipt)
    End Sub
End Class
