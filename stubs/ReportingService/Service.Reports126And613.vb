' Stand-in for the national-insurance reporting web service: report 126 and its feedback, unpaid leave 613.
Partial Public Class Service

    ''' <summary>The stand-in's own rates for 613: the minimum wage and the employer's rate (percent) on it.</summary>
    Public Const MinimumWage613 As Integer = 5300
    Public Const DBRate613 As Decimal = 3.5D

    ''' <summary>Employees of each business in a 126 file: the lines after its "0000000001" record (id at 10, 11 digits).</summary>
    Private Shared Function Employees126(form126 As ServiceReference1.Form126) As Dictionary(Of Long, Integer)
        Dim dicEmployees As New Dictionary(Of Long, Integer)
        Dim lngBusiness As Long = -1
        For Each strLine In New IO.StreamReader(New IO.MemoryStream(If(form126.FileBuffer, New Byte() {})), Text.Encoding.Default).ReadToEnd().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            If strLine.StartsWith("0000000001") AndAlso strLine.Length >= 21 AndAlso Long.TryParse(strLine.Substring(10, 11), lngBusiness) Then
                dicEmployees(lngBusiness) = 0
            ElseIf dicEmployees.ContainsKey(lngBusiness) Then
                dicEmployees(lngBusiness) += 1
            End If
        Next
        Return dicEmployees
    End Function

    Public Function Report126(ByVal btlUser As ServiceReference1.BTLUser, ByVal form126 As ServiceReference1.Form126) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report126
        Dim dicEmployees = Employees126(form126)
        Dim strBroken As String = Nothing
        If dicEmployees.Count = 0 Then
            strBroken = "הקובץ אינו מכיל רשומת מעסיק (0000000001)"
        ElseIf Not dicEmployees.ContainsKey(form126.ReportData.Business.IdNumber) Then
            strBroken = "תיק הניכויים " & form126.ReportData.Business.IdNumber & " אינו בקובץ"
        End If
        Dim reportReference As New ServiceReference1.ReportReference With {.FormName = "126", .ReportDateTime = Now, .ErrorInfo = Checked(strBroken)}
        If strBroken Is Nothing Then
            form126.ReportData.ReportDateTime = reportReference.ReportDateTime
            reportReference.CloseReference = Keep(form126)
            reportReference.NoOfEmployees = dicEmployees.Values.Sum()
        End If
        Return reportReference
    End Function

    ''' <summary>Answers from the latest kept 126 file with the business and report number; Month holds the period (1 to 3).</summary>
    Public Function GetFeedback126(ByVal btlUser As ServiceReference1.BTLUser, ByVal reportData As ServiceReference1.ReportData) As ServiceReference1.ReportReference Implements ServiceReference1.IService.GetFeedback126
        Dim strBroken As String = Nothing
        Dim lngBusiness = reportData.Business.IdNumber
        Dim found = Reports.Where(Function(r) TypeOf r.Value Is ServiceReference1.Form126 AndAlso CType(r.Value, ServiceReference1.Form126).ReportData.Number = reportData.Number AndAlso
                                              Employees126(r.Value).ContainsKey(lngBusiness)).LastOrDefault()
        If lngBusiness <= 0 OrElse lngBusiness > 99999999999 Then
            strBroken = "חסר מספר תיק ניכויים"
        ElseIf reportData.Year < 2000 OrElse reportData.Year > Today.Year Then
            strBroken = "השנה חייבת להיות בין 2000 ל-" & Today.Year
        ElseIf reportData.Month < 1 OrElse reportData.Month > 3 Then
            strBroken = "יש לבחור תקופה 1 עד 3"
        ElseIf found.Value Is Nothing Then
            strBroken = "לא נמצא דיווח 126 מספר " & reportData.Number & " לתיק " & lngBusiness
        End If
        Dim reportReference As New ServiceReference1.ReportReference With {.FormName = "126", .ErrorInfo = Checked(strBroken)}
        If strBroken Is Nothing Then
            reportReference.CloseReference = found.Key
            reportReference.ReportDateTime = CType(found.Value, ServiceReference1.Form126).ReportData.ReportDateTime
            reportReference.NoOfEmployees = Employees126(found.Value)(lngBusiness)
        End If
        Return reportReference
    End Function

    ''' <summary>Validates the 613 form and computes its sum: employees x minimum wage x rate.</summary>
    Private Function Check613(form613 As ServiceReference1.Form613_v2) As ServiceReference1.ReportReference
        Dim strBroken As String = Nothing
        If form613.ReportData Is Nothing OrElse form613.ReportData.Business Is Nothing OrElse form613.ReportData.Business.IdNumber <= 0 OrElse form613.ReportData.Business.IdNumber > 999999999 Then
            strBroken = "מספר תיק ניכויים חייב להיות בן 1 עד 9 ספרות"
        ElseIf form613.TotalNumberOfEmployeesToBePay < 1 Then
            strBroken = "הדוח אינו מכיל עובדים בחל""ת"
        End If
        Dim intTotalDB = CInt(Math.Round(form613.TotalNumberOfEmployeesToBePay * MinimumWage613 * DBRate613 / 100))
        Return New ServiceReference1.ReportReference With {.FormName = "613", .ReportDateTime = Now, .DebitAmount = intTotalDB,
                                                           .NoOfEmployees = form613.TotalNumberOfEmployeesToBePay, .ErrorInfo = Checked(strBroken)}
    End Function

    Public Function CheckReport613_v2(ByVal btlUser As ServiceReference1.BTLUser, ByVal form613 As ServiceReference1.Form613_v2) As ServiceReference1.ReportReference Implements ServiceReference1.IService.CheckReport613_v2
        Return Check613(form613)
    End Function

    ''' <summary>Keeps a valid 613 form under a new reference and gives its receipt; a payment not made is a caution.</summary>
    Private Function Keep613(form613 As ServiceReference1.Form613_v2, paymentError As ServiceReference1.ErrorInfo) As ServiceReference1.ReportReference
        Dim reportReference = Check613(form613)
        If reportReference.ErrorInfo.Exists Then Return reportReference
        reportReference.CloseReference = Keep(form613)
        If paymentError IsNot Nothing AndAlso paymentError.Exists Then
            reportReference.ErrorInfo.CautionExist = True
            reportReference.ErrorInfo.CautionDescription = paymentError.Description
        End If
        reportReference.PaymentReceiptOrVoucherBuffer = ReceiptPdf("Report 613 - reference " & reportReference.CloseReference, "Business " & form613.ReportData.Business.IdNumber,
                                                                   "Employees " & form613.TotalNumberOfEmployeesToBePay, "Amount " & reportReference.DebitAmount,
                                                                   If(paymentError Is Nothing, "No payment", If(paymentError.Exists, "Not paid", "Paid")), Now.ToString("dd/MM/yyyy HH:mm:ss"))
        Return reportReference
    End Function

    Public Function Report613_v2(ByVal btlUser As ServiceReference1.BTLUser, ByVal form613_v2 As ServiceReference1.Form613_v2) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report613_v2
        Return Keep613(form613_v2, Nothing)
    End Function

    ''' <summary>
    ''' The bank debit is a billing service: unpaid unless a test has set PaymentsPaid. The account debited is the one of
    ''' the business's latest debit authorization; with none, the report is refused.
    ''' </summary>
    Public Function Report613_v2AndPayByBank(ByVal btlUser As ServiceReference1.BTLUser, ByVal form613_v2 As ServiceReference1.Form613_v2, ByVal bankDeal As ServiceReference1.BankDeal) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report613_v2AndPayByBank
        Dim check = Check613(form613_v2)
        If check.ErrorInfo.Exists Then Return check
        If bankDeal.ClientReference <= 0 Then Return New ServiceReference1.ReportReference With {.FormName = "613", .ErrorInfo = Checked("חסרה אסמכתת המשתמש להעברה הבנקאית")}
        bankDeal.Payment = check.DebitAmount
        bankDeal.DebitBankAccount = Reports.Values.OfType(Of ServiceReference1.AccountDebitAuthorization).Where(Function(a) a.Business.IdNumber = form613_v2.ReportData.Business.IdNumber).Select(Function(a) a.BankAccount).LastOrDefault()
        Dim strBroken = DebitAccountBroken(bankDeal)
        If strBroken IsNot Nothing Then Return New ServiceReference1.ReportReference With {.FormName = "613", .ErrorInfo = Checked(strBroken)}
        bankDeal.ErrorInfo = Checked(If(PaymentsPaid, Nothing, "התשלום לא בוצע: שירות התשלומים אינו זמין"))
        If PaymentsPaid Then
            intLastReference += 1
            bankDeal.BTLPaymentReference = intLastReference.ToString()
            bankDeal.PaymentDate = Now
        End If
        Dim reportReference = Keep613(form613_v2, bankDeal.ErrorInfo)
        reportReference.BankDeal = bankDeal
        Return reportReference
    End Function

    Public Function Report613_v2AndPayByCredit(ByVal btlUser As ServiceReference1.BTLUser, ByVal form613 As ServiceReference1.Form613_v2, ByVal creditDeal As ServiceReference1.CreditDeal) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report613_v2AndPayByCredit
        Dim check = Check613(form613)
        If check.ErrorInfo.Exists Then Return check
        Dim strBroken = DealBroken(creditDeal)
        If strBroken IsNot Nothing Then Return New ServiceReference1.ReportReference With {.FormName = "613", .ErrorInfo = Checked(strBroken)}
        creditDeal = Charge(creditDeal, "613")
        Dim reportReference = Keep613(form613, creditDeal.ErrorInfo)
        reportReference.CreditDeal = creditDeal
        Return reportReference
    End Function

    ''' <summary>A one-page PDF with the given lines (ASCII), as the receipt or voucher of a report.</summary>
    Private Shared Function ReceiptPdf(ParamArray lines() As String) As Byte()
        Dim content As New Text.StringBuilder("BT /F1 12 Tf 50 800 Td 18 TL")
        For Each strLine In lines
            content.Append(" (" & strLine.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") '")
        Next
        content.Append(" ET")
        Dim arObjects() As String = {"<< /Type /Catalog /Pages 2 0 R >>", "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
                                     "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 4 0 R >> >> /Contents 5 0 R >>",
                                     "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica >>",
                                     "<< /Length " & content.Length & " >>" & vbLf & "stream" & vbLf & content.ToString() & vbLf & "endstream"}
        Dim pdf As New Text.StringBuilder("%PDF-1.4" & vbLf)
        Dim lstOffsets As New List(Of Integer)
        For i = 0 To arObjects.Length - 1
            lstOffsets.Add(pdf.Length)
            pdf.Append((i + 1) & " 0 obj" & vbLf & arObjects(i) & vbLf & "endobj" & vbLf)
        Next
        Dim intXref = pdf.Length
        pdf.Append("xref" & vbLf & "0 " & (arObjects.Length + 1) & vbLf & "0000000000 65535 f " & vbLf)
        For Each intOffset In lstOffsets
            pdf.Append(intOffset.ToString("0000000000") & " 00000 n " & vbLf)
        Next
        pdf.Append("trailer << /Size " & (arObjects.Length + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & intXref & vbLf & "%%EOF")
        Return Text.Encoding.ASCII.GetBytes(pdf.ToString())
    End Function
End Class
