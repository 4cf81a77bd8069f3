' Stand-in for the national-insurance reporting web service: reports 102 and 612 and their payments.
Partial Public Class Service

    ''' <summary>The rule a report's data breaks, or Nothing when all holds.</summary>
    Private Shared Function BrokenReportData(reportData As ServiceReference1.ReportData, reporter As ServiceReference1.Reporter, figures As Double()) As String
        If reportData Is Nothing OrElse reportData.Business Is Nothing OrElse reportData.Business.IdNumber <= 0 Then Return "חסר מספר תיק ניכויים"
        If reportData.Month < 1 OrElse reportData.Month > 12 Then Return "חודש הדיווח חייב להיות בין 1 ל-12"
        If reportData.Year < 1900 OrElse reportData.Year > Now.Year + 1 Then Return "שנת הדיווח אינה תקינה"
        If reporter Is Nothing OrElse reporter.Citizen Is Nothing OrElse reporter.Citizen.IdNumber <= 0 Then Return "חסרים פרטי מגיש הדוח"
        If figures.Any(Function(d) d < 0) Then Return "סכום או מספר עובדים שלילי"
        Return Nothing
    End Function

    Private Shared Function Figures102(f As ServiceReference1.Form102) As Double()
        Return {f.NumOfEmployees1, f.TotalSalary1, f.ReducedSalaryEmployees1, f.FullSalaryEmployees1, f.ReducedSalaryEmployers1, f.FullSalaryEmployers1, f.InsuranceFee1, f.AddReducedSalary1,
                f.NumOfEmployees2, f.TotalSalary2, f.ReducedSalaryEmployees2, f.FullSalaryEmployees2, f.ReducedSalaryEmployers2, f.FullSalaryEmployers2, f.InsuranceFee2,
                f.NumOfEmployees3, f.TotalSalary3, f.ReducedSalaryEmployees3, f.FullSalaryEmployees3, f.ReducedSalaryEmployers3, f.FullSalaryEmployers3, f.InsuranceFee3, f.ActualPayment}
    End Function

    Private Shared Function Figures612(f As ServiceReference1.Form612) As Double()
        Return {f.NumOfEmployees1, f.TotalSalary1, f.ExemptSalary1, f.FullSalary1, f.InsuranceFee1, f.NumOfAdditionalEmployees1, f.ReducedSalary1,
                f.NumOfEmployees2, f.TotalSalary2, f.ExemptSalary2, f.InsuranceFee2, f.InsuranceFeeCredit3, f.ActualPayment}
    End Function

    ''' <summary>The fees of the three population groups of a 102 report.</summary>
    Private Shared Function Amount102(f As ServiceReference1.Form102) As Long
        Return CLng(f.InsuranceFee1) + f.InsuranceFee2 + f.InsuranceFee3
    End Function

    ''' <summary>The fees of a 612 report's two groups less the fee credit of group 3 (never below 0).</summary>
    Private Shared Function Amount612(f As ServiceReference1.Form612) As Long
        Return Math.Max(0L, CLng(f.InsuranceFee1) + f.InsuranceFee2 - f.InsuranceFeeCredit3)
    End Function

    ''' <summary>
    ''' Checks, keeps and answers one report with its payment. A refused report, account or card is not kept. A deal
    ''' comes back unpaid (its ErrorInfo says so) unless PaymentsPaid is set. A reporter who asks for a receipt gets it
    ''' as a PDF.
    ''' </summary>
    Private Function Filed(strForm As String, report As Object, strBroken As String, lngAmount As Long,
                           bankDeal As ServiceReference1.BankDeal, creditDeal As ServiceReference1.CreditDeal) As ServiceReference1.ReportReference
        Dim answer As New ServiceReference1.ReportReference With {.FormName = strForm, .DebitAmount = lngAmount, .ReportDateTime = Now}
        If strBroken Is Nothing AndAlso bankDeal IsNot Nothing Then strBroken = DebitAccountBroken(bankDeal)
        If strBroken Is Nothing AndAlso creditDeal IsNot Nothing Then strBroken = DealBroken(creditDeal)
        answer.ErrorInfo = Checked(strBroken)
        If strBroken IsNot Nothing Then Return answer

        answer.CloseReference = Keep(report)
        If report.Reporter IsNot Nothing AndAlso report.Reporter.GenerateReceiptToReportReference Then
            answer.PaymentReceiptOrVoucherBuffer = ReceiptPdf("Report " & strForm & " - reference " & answer.CloseReference, "Business " & report.ReportData.Business.IdNumber, "Amount " & lngAmount, Now.ToString("dd/MM/yyyy HH:mm:ss"))
        End If
        If bankDeal IsNot Nothing Then
            bankDeal.ErrorInfo = Checked(If(bankDeal.Payment <= 0, "סכום התשלום חייב להיות גדול מאפס", If(PaymentsPaid, Nothing, "התשלום לא בוצע: שירות התשלומים אינו זמין")))
            If Not bankDeal.ErrorInfo.Exists Then
                bankDeal.BTLPaymentReference = "B" & answer.CloseReference
                bankDeal.Last4Digits = Right(bankDeal.DebitBankAccount.Account.ToString(), 4)
                bankDeal.PaymentDate = Now
            End If
            answer.BankDeal = bankDeal
        End If
        If creditDeal IsNot Nothing Then
            answer.CreditDeal = Charge(creditDeal, strForm)
        End If
        Return answer
    End Function

    Public Function CalcReport102(ByVal btlUser As ServiceReference1.BTLUser, ByVal form102 As ServiceReference1.Form102) As ServiceReference1.Form102 Implements ServiceReference1.IService.CalcReport102
        form102.ErrorInfo = Checked(BrokenReportData(form102.ReportData, form102.Reporter, Figures102(form102)))
        If Not form102.ErrorInfo.Exists Then form102.DebitAmount = Amount102(form102)
        Return form102
    End Function

    Public Function CheckReport612(ByVal btlUser As ServiceReference1.BTLUser, ByVal form612 As ServiceReference1.Form612) As ServiceReference1.ReportReference Implements ServiceReference1.IService.CheckReport612
        Return New ServiceReference1.ReportReference With {.FormName = "612", .DebitAmount = Amount612(form612), .ErrorInfo = Checked(BrokenReportData(form612.ReportData, form612.Reporter, Figures612(form612)))}
    End Function

    Public Function Report102(ByVal btlUser As ServiceReference1.BTLUser, ByVal form102 As ServiceReference1.Form102, ByVal employeesSalary102() As ServiceReference1.EmployeeSalary102) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report102
        Return Report102AndPayByBank(btlUser, form102, employeesSalary102, Nothing)
    End Function

    Public Function Report102AndPayByBank(ByVal btlUser As ServiceReference1.BTLUser, ByVal form102 As ServiceReference1.Form102, ByVal employeesSalary102() As ServiceReference1.EmployeeSalary102, ByVal bankDeal As ServiceReference1.BankDeal) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report102AndPayByBank
        Return Filed("102", form102, BrokenReportData(form102.ReportData, form102.Reporter, Figures102(form102)), Amount102(form102), bankDeal, Nothing)
    End Function

    Public Function Report102AndPayByCredit(ByVal btlUser As ServiceReference1.BTLUser, ByVal form102 As ServiceReference1.Form102, ByVal employeesSalary102() As ServiceReference1.EmployeeSalary102, ByVal creditDeal As ServiceReference1.CreditDeal) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report102AndPayByCredit
        Return Filed("102", form102, BrokenReportData(form102.ReportData, form102.Reporter, Figures102(form102)), Amount102(form102), Nothing, creditDeal)
    End Function

    Public Function Report612(ByVal btlUser As ServiceReference1.BTLUser, ByVal form612 As ServiceReference1.Form612) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report612
        Return Report612AndPayByBank(btlUser, form612, Nothing)
    End Function

    Public Function Report612AndPayByBank(ByVal btlUser As ServiceReference1.BTLUser, ByVal form612 As ServiceReference1.Form612, ByVal bankDeal As ServiceReference1.BankDeal) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report612AndPayByBank
        Return Filed("612", form612, BrokenReportData(form612.ReportData, form612.Reporter, Figures612(form612)), Amount612(form612), bankDeal, Nothing)
    End Function

    Public Function Report612AndPayByCredit(ByVal btlUser As ServiceReference1.BTLUser, ByVal form612 As ServiceReference1.Form612, ByVal creditDeal As ServiceReference1.CreditDeal) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report612AndPayByCredit
        Return Filed("612", form612, BrokenReportData(form612.ReportData, form612.Reporter, Figures612(form612)), Amount612(form612), Nothing, creditDeal)
    End Function
End Class
