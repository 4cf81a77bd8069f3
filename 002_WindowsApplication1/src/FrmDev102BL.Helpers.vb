Imports System.Text
Imports System.IO
Imports WindowsApplication1.ServiceReference1

Partial Public Class FrmDev102BL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The error form of the whole program is FormWageTest's; the other forms reach it through
    ''' FrmDev102BL.
    ''' </summary>
    Public Shared Function DisplayErrorInfo(ByVal errorInfo As ErrorInfo, Optional draftPdf As Byte() = Nothing) As ErrorInfo
        Return FormWageTest.DisplayErrorInfo(errorInfo, draftPdf)
    End Function

    Private Sub DisplayError(ByVal errorInfo As ErrorInfo)
        FormWageTest.DisplayErrorInfo(errorInfo)
    End Sub

    Public Shared Function AssignErrorToErrorInfo(ByVal ex As Exception) As ErrorInfo
        Return FormWageTest.AssignErrorToErrorInfo(ex)
    End Function

    ''' <summary>
    ''' A validation fault is the service refusing its input, so each broken rule becomes a line
    ''' of the description and its key a line of Source; no system error is recorded.
    ''' </summary>
    Public Shared Function AssignErrorToErrorInfo(ByVal validationFault As ValidationFault) As ErrorInfo
        Dim errorInfo As New ErrorInfo With {.ErrorDateTime = DateTime.Now, .Exists = True}
        For Each detail As ValidationDetail In If(validationFault.Details, {})
            errorInfo.Description &= detail.Message & vbCrLf
            errorInfo.Source &= detail.Key & vbCrLf
        Next
        Return errorInfo
    End Function

    ''' <summary>
    ''' Close throws when the WCF channel is faulted. The channel is then aborted, and failures from
    ''' both are swallowed so the caller's error display still runs.
    ''' </summary>
    Private Sub CloseServiceClient(ByVal Service As ServiceReference1.ServiceClient)
        Try
            Service.Close()
        Catch
            Try
                Service.Abort()
            Catch
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Clears what an earlier report file left in the report fields, so that nothing of it is
    ''' sent with the next file. The chosen file and report type stay.
    ''' </summary>
    Private Sub NikuyVariables()
        IntNumDoch = 0
        ShCodDoch = 0
        IntYearDoch = 0
        IntMonthDoch = 0
        StExternalBusinesNum = Nothing
        StTikNekuyemDoch = 0
        StTikNekuyemMas = 0
        StNameMaasikDoch = Nothing
        StNumPenkas = Nothing
        BankAccountHvr = 0
        BankBranchHvr = 0
        BankNumberHvr = 0
        StLastNameSend = Nothing
        StFirstNameSend = Nothing
        IntNumIdSend = 0
        StGenderSend = Nothing
        DtBirthDaySend = Nothing
        StEmail102Send = Nothing
        StCompanyNameSend = Nothing
        IntNumTel1Send = 0
        ShKedomet1Send = 0
        IntNumTel2Send = 0
        ShKedomet2Send = 0
    End Sub

    ''' <summary>
    ''' Fills the receipt from the service's answer and the report it answers, and shows it. The
    ''' credit and bank parts show only when the answer carries that payment; a receipt or voucher
    ''' the service sent is saved in the documents folder for the display button.
    ''' </summary>
    Private Sub DisplayReceipt(ByVal reportReference As ReportReference, ByVal reportData As ReportData)
        Dim receipt As New Receipt
        Dim setText = Sub(name As String, text As String) receipt.Controls.Find(name, True)(0).Text = text

        setText("textBoxFormName", reportReference.FormName)
        setText("textBoxFormReference", reportReference.CloseReference)
        setText("textBoxReportDate", reportReference.ReportDateTime.ToString("dd/MM/yyyy HH:mm:ss"))
        setText("textBoxIdNumber", reportData.Business.IdNumber.ToString())
        setText("textBoxBusinessName", reportData.Business.Name)
        setText("textBoxCode", reportData.Code.ToString())
        setText("textBoxYear", reportData.Year.ToString())
        setText("textBoxMonth", reportData.Month.ToString())
        setText("textBoxNumber", reportData.Number.ToString())
        setText("textBoxAmount", reportReference.DebitAmount.ToString("#,##0.00"))
        setText("textBoxNote", reportReference.ErrorInfo.CautionDescription)
        setText("labelBarCode", reportReference.BarCodeNumber)
        If reportReference.BarCodeImageBuffer IsNot Nothing AndAlso reportReference.BarCodeImageBuffer.Length > 0 Then
            CType(receipt.Controls.Find("pictureBarCode", True)(0), PictureBox).Image = Image.FromStream(New MemoryStream(reportReference.BarCodeImageBuffer))
        End If

        receipt.Controls.Find("groupBoxCredit", True)(0).Visible = reportReference.CreditDeal IsNot Nothing
        If reportReference.CreditDeal IsNot Nothing Then
            setText("textBoxBTLPaymentReference", reportReference.CreditDeal.BTLPaymentReference)
            setText("textBoxClientReference", reportReference.CreditDeal.ClientReference.ToString())
            setText("textBoxCreditPaymentReference", reportReference.CreditDeal.CreditPaymentReference)
            setText("textBoxCreditCardNo", reportReference.CreditDeal.Last4Digits)
            setText("textBoxCardPayment", reportReference.CreditDeal.Payment.ToString("#,##0.00"))
            setText("textBoxCardPaymentDate", reportReference.CreditDeal.PaymentDate.ToString("dd/MM/yyyy HH:mm:ss"))
            setText("textBoxFirstPayment", reportReference.CreditDeal.FirstPayment.ToString("#,##0.00"))
            setText("textBoxRestOfPayments", reportReference.CreditDeal.RestOfPayments.ToString("#,##0.00"))
            setText("textBoxCreditErrorDescription", reportReference.CreditDeal.ErrorInfo.Description)
            setText("textBoxNumberOfPayments", reportReference.CreditDeal.NumberOfPayments.ToString())
            setText("textBoxPaymentsCodeDescription", reportReference.CreditDeal.PaymentsCode.ToString())
            setText("textBoxEveryPaymentAmount", reportReference.CreditDeal.RestOfPayments.ToString("#,##0.00"))
            With reportReference.CreditDeal.CreditCardToDebbit
                setText("textBoxMonthYear", String.Format("{0:00}/{1}", .Month, .Year))
                setText("textBoxCreditCardCompanyName", .CreditCardCompanyName)
                setText("textBoxOnerId", .OnerId.IdNumber.ToString())
                setText("textBoxOnerName", .OnerId.FirstName & " " & .OnerId.LastName)
            End With
        End If

        receipt.Controls.Find("groupBoxBank", True)(0).Visible = reportReference.BankDeal IsNot Nothing
        If reportReference.BankDeal IsNot Nothing Then
            setText("textBoxBankPayment", reportReference.BankDeal.Payment.ToString("#,##0.00"))
            setText("textBoxBankPaymentDate", reportReference.BankDeal.PaymentDate.ToString("dd/MM/yyyy HH:mm:ss"))
            Dim account As BankAccount = reportReference.BankDeal.DebitBankAccount
            setText("textBoxAccountNo", String.Format("{0}-{1}-{2}", account.BankBranch.Bank.Id, account.BankBranch.Id, account.Account))
        End If

        setText("textBoxReceiptFileName", "")
        If reportReference.PaymentReceiptOrVoucherBuffer IsNot Nothing AndAlso reportReference.PaymentReceiptOrVoucherBuffer.Length > 0 Then
            Dim receiptFileName As String = Path.Combine(mydocpath, "Receipt" & reportReference.CloseReference & ".pdf")
            File.WriteAllBytes(receiptFileName, reportReference.PaymentReceiptOrVoucherBuffer)
            setText("textBoxReceiptFileName", receiptFileName)
        End If
        receipt.Controls.Find("displayButton", True)(0).Visible = receipt.Controls.Find("textBoxReceiptFileName", True)(0).Text <> ""

        receipt.ShowDialog()
    End Sub

    ''' <summary>
    ''' Adds the batch in FrmTviaaLmiluiem's data box to the claim's wage, under the "Key=value"
    ''' lines of its metadata box, read as FormWageTest.Report reads its boxes. Records are added
    ''' after those of earlier batches, so the claim carries every batch of the file.
    ''' </summary>
    Private Sub Report(ByVal type As String, ByVal form501 As Form501New, ByVal wage As Wage)
        Dim metaData As New List(Of KeyValue)
        For Each line As String In FrmTviaaLmiluiem.textBoxMetaData.Text.Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
            Dim a() As String = line.Split("="c)
            metaData.Add(New KeyValue With {.Key = a(0).Trim(), .Value = a(1).Trim()})
        Next
        wage.Metadata = metaData.ToArray()

        Dim data As New List(Of Salary)
        If wage.Data IsNot Nothing Then data.AddRange(wage.Data)
        For Each line As String In FrmTviaaLmiluiem.textBoxData.Text.Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
            If line.StartsWith("TYPE=") Then data.Add(New Salary With {.Record = line.Trim()})
        Next
        wage.Data = data.ToArray()
        form501.Form100Wage = wage
    End Sub

    ''' <summary>
    ''' Writes a header line's &lt;Name=value&gt; tags as "Name=value" lines, in FormWageTest's
    ''' order. A reporter, software or notebook tag the line lacks is taken from the claim's own
    ''' reporter, user and notebook id.
    ''' </summary>
    Private Function createMetaDataString(ByVal Stinput As String, ByVal metaData As StringBuilder, ByVal wage As Wage, ByVal reporter As Reporter, ByVal btlUser As BTLUser, ByVal notebookId As String) As String
        Dim tags() As String = {"ReporterId", "ReporterFirstName", "ReporterLastName", "ReporterBirthYear", "ReporterPhone", "ReporterSendMeSMS", "ReporterMail",
                                "ReporterSendMeMail", "ReporterOrganizationName", "SoftwareName", "SoftwareVersion", "SoftwareEntryCode", "SoftwareUserId",
                                "SoftwarePassword", "SoftwareBTLCode", "EmployerNotebookId"}
        Dim fromClaim() As String = {reporter.Citizen.IdNumber.ToString(), reporter.Citizen.FirstName, reporter.Citizen.LastName, reporter.Citizen.BirthDay.Year.ToString(),
                                     "", "", reporter.Email, "", reporter.CompanyName, btlUser.SoftwareDescription, btlUser.SoftwareVersion, "", btlUser.LoginName,
                                     "", btlUser.SoftwareCodeId, notebookId}
        For i As Integer = 0 To tags.Length - 1
            Dim value As String = fromClaim(i)
            Dim posStart As Integer = InStr(1, Stinput, "<" & tags(i) & "=")
            If posStart > 0 Then
                posStart += tags(i).Length + 2
                value = Mid(Stinput, posStart, InStr(posStart, Stinput, ">") - posStart)
            End If
            If Not String.IsNullOrEmpty(value) Then metaData.AppendFormat("{0}={1}" & vbCrLf, tags(i), value)
        Next
        Return metaData.ToString()
    End Function

End Class
