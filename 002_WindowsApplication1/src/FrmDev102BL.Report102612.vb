Imports System.IO
Imports System.ServiceModel
Imports WindowsApplication1.ServiceReference1

Partial Public Class FrmDev102BL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each of the six report handlers serves both tabs. Report102612 tells the 102 and 612 tabs
    ''' apart by the sender's parent. For the amount action, blnBank plays no part, because that
    ''' action returns before any deal is built.
    ''' </summary>
    Private Sub ButScumPay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButScumPay102.Click, ButScumPay612.Click
        Report102612(sender, "סכום", False)
    End Sub

    ''' <summary>
    ''' With the filing-only action no deal is built whatever blnBank holds, so the plain Report102
    ''' or Report612 call is made.
    ''' </summary>
    Private Sub ReportNoPay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button10.Click, button21.Click
        Report102612(sender, "דיווח", False)
    End Sub

    ''' <summary>
    ''' True selects a BankDeal. It is built from the tab's client reference box, the amount in the
    ''' tab's pay box, and the bank, branch and account read from the "8102" record.
    ''' </summary>
    Private Sub ReportAndPayBank_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button9.Click, button22.Click
        Report102612(sender, "דיווח ותשלום", True)
    End Sub

    ''' <summary>
    ''' The same bank deal as above, but reportData.Code is sent as 12 instead of the record's
    ''' report code.
    ''' </summary>
    Private Sub PayOnlyBank_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button6.Click, Button7.Click
        Report102612(sender, "תשלום בלבד", True)
    End Sub

    ''' <summary>
    ''' False makes Report102612 open FrmPrteCredit for the card. Cancelling that dialog stops
    ''' before anything is sent.
    ''' </summary>
    Private Sub ReportAndPayCredit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button8.Click, button23.Click
        Report102612(sender, "דיווח ותשלום", False)
    End Sub

    Private Sub PayOnlyCredit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button5.Click, Button1.Click
        Report102612(sender, "תשלום בלבד", False)
    End Sub

    ''' <summary>
    ''' The SMS payment request form fills itself from the report fields, so the file's "8102" record is read into
    ''' them first.
    ''' </summary>
    Private Sub buttonPaymentRequestFrom_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonPaymentRequestFrom1.Click, buttonPaymentRequestFrom2.Click
        ' The readiness check also sets SugDevoah, which Read8102 uses to choose the 102 or 612
        ' figure layout, so it has to run first.
        If Not File102612Ready(sender) Then Exit Sub
        Try
            ' When no reported record is found, Read8102 has already shown its message and the
            ' request form does not open. A malformed field throws and lands in the handler below.
            If Read8102() Then
                Using frmRequest As New PaymentRequestFrm
                    frmRequest.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            DisplayErrorInfo(AssignErrorToErrorInfo(ex), Nothing)
        End Try
    End Sub

    Private Sub butnAccountDebitAuthorization_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butnAccountDebitAuthorization.Click
        If Not File102612Ready(sender) Then Exit Sub
        Try
            ' Unlike the payment request, no "8102" record is read before this dialog opens; only
            ' the file's existence is checked.
            Using frmAuthorization As New FrmAccountDebitAuthorization
                frmAuthorization.ShowDialog()
            End Using
        Catch ex As Exception
            DisplayErrorInfo(AssignErrorToErrorInfo(ex), Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the report type from the tab the button is on (TabPage0 is 102, TabPage1 is 612) and says whether the
    ''' report file exists.
    ''' </summary>
    Private Function File102612Ready(ByVal sender As Object) As Boolean
        ' Any parent other than TabPage0 counts as 612, including a panel placed inside TabPage0.
        SugDevoah = If(CType(sender, Control).Parent Is TabPage0, "102", "612")
        reporttypeDev = SugDevoah
        Return ReportFileExists()
    End Function

    ''' <summary>
    ''' Says whether the chosen payroll file exists, and when it does not, says so to the user.
    ''' </summary>
    Private Function ReportFileExists() As Boolean
        ' The check runs on every button press, so a file removed after it was chosen is reported
        ' here rather than by the StreamReader.
        If File.Exists(StPathfileSend) Then Return True
        MessageBox.Show(" : קובץ דיווח לא קיים" & StPathfileSend, "", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        Return False
    End Function

    ''' <summary>
    ''' Reads the first "8102" record with "1" (reported) at 35, as FrmPrteCredit does, into the report fields:
    ''' deduction number at 4 (9), year at 13 (4), month at 17 (2), report code at 19 (2), name at 162 (40), bank at
    ''' 202 (2), branch at 204 (3), account at 207 (13), the reporter at 220 (184, in the order of the "100" header's
    ''' 534-718), deduction file at 404 (11), notebook at 415 (13), entity at 438 (12), then from 450 the figures of
    ''' the report type, 10 digits each. False, with a message, when the file has no such record.
    ''' </summary>
    Private Function Read8102() As Boolean
        ' This call runs even when the file turns out to have no reported record.
        NikuyVariables()
        Dim stLine As String
        ' The False turns off byte-order-mark detection, so the file is always decoded with the
        ' system's default ANSI code page.
        Using ioFile As New StreamReader(StPathfileSend, System.Text.Encoding.Default, False, 512)
            ' Lines are skipped until the first "8102" line with "1" at offset 35. OrElse tests
            ' for end of file first, so StartsWith is never called on Nothing. An "8102" line
            ' shorter than 36 characters makes Substring throw.
            Do
                stLine = ioFile.ReadLine
            Loop Until stLine Is Nothing OrElse (stLine.StartsWith("8102") AndAlso stLine.Substring(35, 1) = "1")
        End Using
        If stLine Is Nothing Then
            MessageBox.Show("8102 לא נמצאה רשומה מדווחת", "", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Return False
        End If
        ' The record carries no report number, so it is always 1.
        IntNumDoch = 1
        ' Offsets are zero-based: "at 4 (9)" means characters 4 to 12. A blank or non-digit slice
        ' makes Convert throw FormatException, which the callers' handlers show.
        StTikNekuyemMas = Convert.ToInt64(stLine.Substring(4, 9))
        IntYearDoch = Convert.ToInt32(stLine.Substring(13, 4))
        IntMonthDoch = Convert.ToInt32(stLine.Substring(17, 2))
        ShCodDoch = Convert.ToInt16(stLine.Substring(19, 2))
        StNameMaasikDoch = Trim(stLine.Substring(162, 40))
        BankNumberHvr = Convert.ToInt16(stLine.Substring(202, 2))
        BankBranchHvr = Convert.ToInt16(stLine.Substring(204, 3))
        BankAccountHvr = Convert.ToInt64(stLine.Substring(207, 13))
        StLastNameSend = Trim(stLine.Substring(220, 20))
        StFirstNameSend = Trim(stLine.Substring(240, 20))
        IntNumIdSend = Convert.ToInt32(stLine.Substring(260, 9))
        StGenderSend = IIf(stLine.Substring(269, 1) = 0, "ז", "נ")
        DtBirthDaySend = New Date(stLine.Substring(270, 4), stLine.Substring(274, 2), stLine.Substring(276, 2))
        StEmail102Send = Trim(stLine.Substring(278, 50))
        StCompanyNameSend = Trim(stLine.Substring(328, 40))
        IntNumTel1Send = CInt(stLine.Substring(368, 15))
        ShKedomet1Send = CShort(stLine.Substring(383, 3))
        IntNumTel2Send = CInt(stLine.Substring(386, 15))
        ShKedomet2Send = CShort(stLine.Substring(401, 3))
        ' This number becomes the business IdNumber and the PayeeId of both deal kinds in
        ' Report102612.
        StTikNekuyemDoch = Convert.ToInt64(stLine.Substring(404, 11))
        StNumPenkas = Trim(stLine.Substring(415, 13))
        ' The entity is kept as text; Report102612 turns it into a number with Val, so a blank
        ' gives 0.
        StExternalBusinesNum = Trim(stLine.Substring(438, 12))

        ' fig(i) reads the i-th 10-character field. For example, i = 3 reads characters 480 to
        ' 489. Val turns a blank field into 0 instead of throwing, but a value above
        ' Int32.MaxValue, which 10 digits allow, makes CInt throw OverflowException.
        Dim fig = Function(i As Integer) CInt(Val(stLine.Substring(450 + 10 * i, 10)))
        ' The 102 layout uses 23 fields (0 to 22), ending at character 679. The 612 layout uses 13
        ' fields (0 to 12), ending at character 579.
        If SugDevoah = "102" Then
            ' Three groups of the same seven fields: group n starts at field 7 × (n − 1). Fields
            ' 21 and 22 follow the three groups.
            IntNumOvdim1 = fig(0) : IntScrShoalm1 = fig(1) : IntScrMofhatOvd1 = fig(2) : IntScrMalHknsaOvd1 = fig(3) : IntScrMofhatMvd1 = fig(4) : IntScrMalHknsaMvd1 = fig(5) : IntDmeBetoah1 = fig(6)
            IntNumOvdim2 = fig(7) : IntScrShoalm2 = fig(8) : IntScrMofhatOvd2 = fig(9) : IntScrMalHknsaOvd2 = fig(10) : IntScrMofhatMvd2 = fig(11) : IntScrMalHknsaMvd2 = fig(12) : IntDmeBetoah2 = fig(13)
            IntNumOvdim3 = fig(14) : IntScrShoalm3 = fig(15) : IntScrMofhatOvd3 = fig(16) : IntScrMalHknsaOvd3 = fig(17) : IntScrMofhatMvd3 = fig(18) : IntScrMalHknsaMvd3 = fig(19) : IntDmeBetoah3 = fig(20)
            IntScrAdMofhat1 = fig(21) : SngTshlumBfoal102 = fig(22)
        Else
            ' The 612 groups have different sizes: seven fields, then four, then the two closing
            ' fields.
            IntNumOvdim612_1 = fig(0) : IntScrShoalm612_1 = fig(1) : IntScrPaturOvd612_1 = fig(2) : IntScrMalHknsaOvd612_1 = fig(3) : IntDmeBetoah612_1 = fig(4) : IntNumOvdimNsf612_1 = fig(5) : IntScrMofhatOvd612_1 = fig(6)
            IntNumOvdim612_2 = fig(7) : IntScrShoalm612_2 = fig(8) : IntScrPaturOvd612_2 = fig(9) : IntDmeBetoah612_2 = fig(10)
            IntZikyDmeBetoah612_3 = fig(11) : SngTshlumBfoal612 = fig(12)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Logs a filed report and its payment; a deal the service did not carry out says so in its ErrorInfo, and is
    ''' logged and shown instead. The receipt ends it.
    ''' </summary>
    Private Sub DisplayFiledReport(ByVal reportReference As ReportReference, ByVal reportData As ReportData)
        ' The report reference is shown first, even when a deal failed, because the report itself
        ' was filed.
        DisplayReportRef(reportReference, reportData)
        ' The bank reference is skipped when the bank deal carries an error. The credit reference
        ' is shown whenever a credit deal exists.
        If reportReference.BankDeal IsNot Nothing AndAlso Not reportReference.BankDeal.ErrorInfo.Exists Then DisplayBankRef(reportReference)
        If reportReference.CreditDeal IsNot Nothing Then DisplayCreditRef(reportReference)
        ' When both deals are present, only the bank deal's error is looked at.
        Dim dealError As ErrorInfo = If(reportReference.BankDeal IsNot Nothing, reportReference.BankDeal.ErrorInfo, If(reportReference.CreditDeal IsNot Nothing, reportReference.CreditDeal.ErrorInfo, Nothing))
        If dealError IsNot Nothing AndAlso dealError.Exists Then
            DisplayErrFrm(dealError, reportData)
            DisplayErrorInfo(dealError, Nothing)
        End If
        ' The receipt is shown on every path through this method, including after a deal error.
        DisplayReceipt(reportReference, reportData)
    End Sub

    ''' <summary>
    ''' The card typed in FrmPrteCredit, with its holder.
    ''' </summary>
    Private Shared Function CreditCardOf(ByVal frmCredit As FrmPrteCredit) As CreditCard
        ' Empty or non-numeric box text makes Convert throw, and Report102612's general handler
        ' shows it. A month above 255 overflows Byte. This runs inside the Using block, so the
        ' controls are read before the dialog is disposed.
        Return New CreditCard With {.Number = Convert.ToInt64(frmCredit.textBoxCreditNo.Text.Trim), .Month = Convert.ToByte(frmCredit.textBoxCreditMonth.Text.Trim),
            .Year = Convert.ToInt16(frmCredit.textBoxCreditYear.Text.Trim), .CCV = Convert.ToInt32(frmCredit.TextCvv.Text.Trim),
            .OnerId = New Citizen With {.IdNumber = Convert.ToInt32(frmCredit.textBoxCreditIdHolder.Text), .FirstName = frmCredit.tBox_CreditFirstName.Text, .LastName = frmCredit.tBox_CreditlastName.Text,
                                        .BirthDay = frmCredit.tBox_CreditBirthDay.Value, .Gender = frmCredit.textCreditGender.Text}}
    End Function

    ''' <summary>
    ''' One job of tab 102 or 612: "סכום" asks the amount to pay (CalcReport102 / CheckReport612) into textToPay and
    ''' the employer labels; "דיווח" files the report; "דיווח ותשלום" files and pays; "תשלום בלבד" pays alone, as
    ''' report code 12. Payment is by bank (blnBank) or by the card asked for in FrmPrteCredit. The user, business,
    ''' reporter's citizen and reporter are checked first, as Report501 does; results go to the results file.
    ''' </summary>
    Private Sub Report102612(ByVal sender As Object, ByVal stAction As String, ByVal blnBank As Boolean)
        ' This sets SugDevoah, which the next line reads, and stops when the report file is
        ' missing.
        If Not File102612Ready(sender) Then Exit Sub
        Dim is102 As Boolean = SugDevoah = "102"
        ' This box is both the output of the amount action and the input of every payment.
        ' Payments send Val of whatever it holds, typed or calculated.
        Dim textToPay As TextBox = If(is102, textToPay102, textToPay612)
        ' The client is created outside Try so that Finally can close it on every path, including
        ' each Exit Sub.
        Dim myService As New ServiceClient
        Try
            Cursor = Cursors.WaitCursor
            ' A failed user check stops before the file is read; the returned user is what every
            ' later call passes.
            Dim myUser As BTLUser = myService.CheckBTLUser(NewBTLUserReq())
            If myUser.ErrorInfo.Exists Then
                DisplayErrorInfo(myUser.ErrorInfo, Nothing)
                Exit Sub
            End If
            If Not Read8102() Then Exit Sub

            ' For example, the pay-only action sends code 12 whatever the record holds; every
            ' other action sends the record's ShCodDoch.
            Dim reportData As New ReportData With {.Number = IntNumDoch, .Code = If(stAction = "תשלום בלבד", 12, ShCodDoch), .Year = IntYearDoch, .Month = IntMonthDoch}
            reportData.Business = New Business With {.IdNumber = StTikNekuyemDoch, .Name = StNameMaasikDoch, .IRSIdNumber = StTikNekuyemMas, .EntityID = Val(StExternalBusinesNum)}
            reportData.Business.NotebookId = If(IsProduction, StNumPenkas, String.Format("{0:00000000000}", reportData.Business.IdNumber).Substring(5, 6))
            ' The business the service returns replaces the one built here; CheckCitizen2 below
            ' receives that returned object.
            reportData.Business = myService.CheckBusiness2(myUser, reportData.Business)
            If reportData.Business.ErrorInfo.Exists Then
                DisplayErrorInfo(reportData.Business.ErrorInfo, Nothing)
                Exit Sub
            End If

            Dim reporter As New Reporter With {.Email = StEmail102Send, .CompanyName = StCompanyNameSend,
                                               .ClarificationPhone = New Phone With {.Number = IntNumTel1Send, .Prefix = ShKedomet1Send},
                                               .AdditionalPhone = New Phone With {.Number = IntNumTel2Send, .Prefix = ShKedomet2Send},
                                               .GenerateReceiptToReportReference = True, .AddCopyFormToTheReceipt = True, .AddVoucherToTheReceipt = True, .SendMeReceiptsToMyMmail = True}
            reporter.Citizen = New Citizen With {.LastName = StLastNameSend, .FirstName = StFirstNameSend, .IdNumber = IntNumIdSend, .Gender = StGenderSend, .BirthDay = DtBirthDaySend}
            reporter.Citizen = myService.CheckCitizen2(myUser, reportData.Business, reporter.Citizen)
            If reporter.Citizen.ErrorInfo.Exists Then
                DisplayErrorInfo(reporter.Citizen.ErrorInfo, Nothing)
                Exit Sub
            End If
            reporter = myService.CheckReporter2(myUser, reporter)
            If reporter.ErrorInfo.Exists Then
                DisplayErrorInfo(reporter.ErrorInfo, Nothing)
                Exit Sub
            End If

            ' Both forms are built from the shared fields whatever the tab. Only the one matching
            ' is102 is sent, so the other form holds leftover or default values.
            Dim form102 As New Form102 With {.ReportData = reportData, .Reporter = reporter, .ActualPayment = SngTshlumBfoal102, .AddReducedSalary1 = IntScrAdMofhat1,
                .NumOfEmployees1 = IntNumOvdim1, .TotalSalary1 = IntScrShoalm1, .ReducedSalaryEmployees1 = IntScrMofhatOvd1, .FullSalaryEmployees1 = IntScrMalHknsaOvd1, .ReducedSalaryEmployers1 = IntScrMofhatMvd1, .FullSalaryEmployers1 = IntScrMalHknsaMvd1, .InsuranceFee1 = IntDmeBetoah1,
                .NumOfEmployees2 = IntNumOvdim2, .TotalSalary2 = IntScrShoalm2, .ReducedSalaryEmployees2 = IntScrMofhatOvd2, .FullSalaryEmployees2 = IntScrMalHknsaOvd2, .ReducedSalaryEmployers2 = IntScrMofhatMvd2, .FullSalaryEmployers2 = IntScrMalHknsaMvd2, .InsuranceFee2 = IntDmeBetoah2,
                .NumOfEmployees3 = IntNumOvdim3, .TotalSalary3 = IntScrShoalm3, .ReducedSalaryEmployees3 = IntScrMofhatOvd3, .FullSalaryEmployees3 = IntScrMalHknsaOvd3, .ReducedSalaryEmployers3 = IntScrMofhatMvd3, .FullSalaryEmployers3 = IntScrMalHknsaMvd3, .InsuranceFee3 = IntDmeBetoah3}
            Dim form612 As New Form612 With {.ReportData = reportData, .Reporter = reporter, .ActualPayment = SngTshlumBfoal612,
                .NumOfEmployees1 = IntNumOvdim612_1, .TotalSalary1 = IntScrShoalm612_1, .ExemptSalary1 = IntScrPaturOvd612_1, .FullSalary1 = IntScrMalHknsaOvd612_1, .InsuranceFee1 = IntDmeBetoah612_1, .NumOfAdditionalEmployees1 = IntNumOvdimNsf612_1, .ReducedSalary1 = IntScrMofhatOvd612_1,
                .NumOfEmployees2 = IntNumOvdim612_2, .TotalSalary2 = IntScrShoalm612_2, .ExemptSalary2 = IntScrPaturOvd612_2, .InsuranceFee2 = IntDmeBetoah612_2, .InsuranceFeeCredit3 = IntZikyDmeBetoah612_3}

            Dim reportReference As ReportReference
            If stAction = "סכום" Then
                Dim errorInfo As ErrorInfo
                Dim lngAmount As Long
                If is102 Then
                    ' The 102 amount comes from CalcReport102 on the form itself. The 612 amount
                    ' comes from CheckReport612's reference. Both paths yield an ErrorInfo and a
                    ' DebitAmount.
                    form102 = myService.CalcReport102(myUser, form102)
                    errorInfo = form102.ErrorInfo
                    lngAmount = form102.DebitAmount
                Else
                    reportReference = myService.CheckReport612(myUser, form612)
                    errorInfo = reportReference.ErrorInfo
                    lngAmount = reportReference.DebitAmount
                End If
                ' DisplayErrFrm is called before the error check, so it runs even when no error
                ' exists.
                DisplayErrFrm(errorInfo, reportData)
                If errorInfo.Exists Then
                    DisplayErrorInfo(errorInfo, Nothing)
                    Exit Sub
                End If
                ' A later payment action reads this amount back with Val.
                textToPay.Text = lngAmount.ToString()
                Dim lblName As Label = If(is102, LblNameHvr102, LblNameHvr612), lblTik As Label = If(is102, LblNumTikNikuyim102, LblNumTikNikuyim612)
                lblName.Text = reportData.Business.Name
                lblTik.Text = reportData.Business.IdNumber.ToString()
                ' The amount action ends here: no report is filed and no deal is built.
                Exit Sub
            End If

            Dim bankDeal As BankDeal = Nothing
            Dim creditDeal As CreditDeal = Nothing
            ' The filing-only action builds no deal. Every other action builds a bank deal when
            ' blnBank is set, and a credit deal otherwise.
            If stAction <> "דיווח" AndAlso blnBank Then
                ' Val gives 0 for a blank box and ignores text after the leading number.
                bankDeal = New BankDeal With {.ClientReference = Val(If(is102, textCliBank102, textCliBank612).Text), .Payment = Val(textToPay.Text), .PayeeId = StTikNekuyemDoch,
                    .DebitBankAccount = New BankAccount With {.Account = BankAccountHvr, .BankBranch = New BankBranch With {.Id = BankBranchHvr, .Bank = New Bank With {.Id = BankNumberHvr}}}}
            ElseIf stAction <> "דיווח" Then
                DevoahCredit = stAction
                Using frmCredit As New FrmPrteCredit
                    ' Cancelling the card dialog returns before any report call; Finally still
                    ' closes the client.
                    If frmCredit.ShowDialog() <> DialogResult.OK Then Exit Sub
                    creditDeal = New CreditDeal With {.ClientReference = Val(If(is102, textCliID102, textCliID612).Text), .Payment = Val(textToPay.Text), .PayeeId = StTikNekuyemDoch,
                        .PaymentsCode = Val(If(is102, comboBoxPaymentsCode102, comboBoxPaymentsCode612).Text), .NumberOfPayments = Val(If(is102, textBoxNumberOfPayments102, textBoxNumberOfPayments612).Text),
                        .CreditCardToDebbit = CreditCardOf(frmCredit)}
                End Using
            End If

            ' The service call is chosen by tab and deal kind. For example, the 612 tab with the
            ' filing-and-payment action and blnBank False has a creditDeal, so
            ' Report612AndPayByCredit is called. The 102 calls pass Nothing as their third
            ' argument.
            If is102 AndAlso bankDeal IsNot Nothing Then
                reportReference = myService.Report102AndPayByBank(myUser, form102, Nothing, bankDeal)
            ElseIf is102 AndAlso creditDeal IsNot Nothing Then
                reportReference = myService.Report102AndPayByCredit(myUser, form102, Nothing, creditDeal)
            ElseIf is102 Then
                reportReference = myService.Report102(myUser, form102, Nothing)
            ElseIf bankDeal IsNot Nothing Then
                reportReference = myService.Report612AndPayByBank(myUser, form612, bankDeal)
            ElseIf creditDeal IsNot Nothing Then
                reportReference = myService.Report612AndPayByCredit(myUser, form612, creditDeal)
            Else
                reportReference = myService.Report612(myUser, form612)
            End If

            ' A top-level error shows both the form error details and the message, and
            ' DisplayFiledReport is not reached.
            If reportReference.ErrorInfo.Exists Then
                DisplayErrFrm(reportReference.ErrorInfo, reportData)
                DisplayErrorInfo(reportReference.ErrorInfo, Nothing)
                Exit Sub
            End If
            DisplayFiledReport(reportReference, reportData)

        Catch ex As FaultException(Of ValidationFault)
            DisplayErrorInfo(AssignErrorToErrorInfo(ex.Detail), Nothing)
        Catch ex As Exception
            DisplayErrorInfo(AssignErrorToErrorInfo(ex), Nothing)
        Finally
            ' Finally runs after each Exit Sub as well, so the cursor is reset and the client
            ' closed on every path.
            Cursor = Cursors.Default
            CloseServiceClient(myService)
        End Try
    End Sub

End Class
