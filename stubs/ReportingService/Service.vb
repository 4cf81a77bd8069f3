' Stand-in for the national-insurance reporting web service (ServiceReference1.IService) and the wage reporting
' service (Wage1.IWCFReporting): sign-in, checks, payments and the wage operations.
''' <summary>
''' The stand-in service. One instance serves every call (the host is given it), so what it keeps lasts while it runs.
''' </summary>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single)>
Partial Public Class Service
    Implements ServiceReference1.IService, Wage1.IWCFReporting

    ''' <summary>Payments come back unpaid unless a test's own call sets this.</summary>
    Public PaymentsPaid As Boolean = False
    ''' <summary>Every accepted report, by its reference number.</summary>
    Public ReadOnly Reports As New Dictionary(Of String, Object)
    Private intLastReference As Integer = 1000

    ''' <summary>Keeps an accepted report and gives it the next reference number.</summary>
    Protected Function Keep(report As Object) As String
        intLastReference += 1
        Reports(intLastReference.ToString()) = report
        Return intLastReference.ToString()
    End Function

    ''' <summary>An ErrorInfo that says all holds (no argument) or names the rule broken.</summary>
    Public Shared Function Checked(Optional strBroken As String = Nothing) As ServiceReference1.ErrorInfo
        Return New ServiceReference1.ErrorInfo With {.Exists = strBroken IsNot Nothing, .Description = strBroken, .ErrorDateTime = Now}
    End Function

    Private Shared Function NotOffered() As FaultException
        Return New FaultException(Of ServiceReference1.ValidationFault)(New ServiceReference1.ValidationFault With {.Details = {New ServiceReference1.ValidationDetail With {.Key = "Operation", .Message = "This operation is not offered by the stand-in service."}}}, "This operation is not offered by the stand-in service.")
    End Function

    ''' <summary>Card deals charged and paid, with their report type, for CheckExistCreditDeal.</summary>
    Public ReadOnly CreditDeals As New List(Of Tuple(Of String, ServiceReference1.CreditDeal))
    Private Shared ReadOnly BankNames As New Dictionary(Of Short, String) From {{4, "בנק יהב"}, {9, "בנק הדואר"}, {10, "בנק לאומי"}, {11, "בנק דיסקונט"}, {12, "בנק הפועלים"}, {13, "בנק אגוד"}, {14, "בנק אוצר החייל"}, {17, "בנק מרכנתיל דיסקונט"}, {20, "בנק מזרחי טפחות"}, {31, "הבנק הבינלאומי"}, {46, "בנק מסד"}, {52, "בנק פועלי אגודת ישראל"}, {54, "בנק ירושלים"}}

    ''' <summary>
    ''' Charges a card deal for a report of the given type. The deal comes back unpaid, said in its ErrorInfo, unless a
    ''' test has set PaymentsPaid; a paid deal gets payment references and is kept for CheckExistCreditDeal.
    ''' </summary>
    Public Function Charge(creditDeal As ServiceReference1.CreditDeal, strType As String) As ServiceReference1.CreditDeal
        Dim strBroken = If(creditDeal.CreditCardToDebbit Is Nothing, "חסרים פרטי כרטיס אשראי", CardBroken(creditDeal.CreditCardToDebbit))
        If strBroken Is Nothing AndAlso creditDeal.Payment <= 0 Then strBroken = "סכום התשלום חייב להיות גדול מאפס"
        If strBroken Is Nothing AndAlso Not PaymentsPaid Then strBroken = "התשלום לא בוצע: שירות התשלומים אינו זמין"
        creditDeal.ErrorInfo = Checked(strBroken)
        If strBroken Is Nothing Then
            intLastReference += 1
            creditDeal.BTLPaymentReference = intLastReference.ToString()
            creditDeal.CreditPaymentReference = "C" & intLastReference
            creditDeal.Last4Digits = Right(creditDeal.CreditCardToDebbit.Number.ToString(), 4)
            creditDeal.PaymentDate = Now
            creditDeal.FirstPayment = creditDeal.Payment
            CreditDeals.Add(Tuple.Create(strType, creditDeal))
        End If
        Return creditDeal
    End Function

    Private Shared Function CitizenBroken(citizen As ServiceReference1.Citizen) As String
        If citizen.IdNumber <= 0 OrElse citizen.IdNumber > 999999999 Then Return "מספר זהות חייב להיות בן 1 עד 9 ספרות"
        If String.IsNullOrWhiteSpace(citizen.LastName) OrElse String.IsNullOrWhiteSpace(citizen.FirstName) Then Return "חסרים שם משפחה או שם פרטי"
        If citizen.BirthDay > Today Then Return "תאריך הלידה מאוחר מהיום"
        Return Nothing
    End Function

    Private Shared Function CardBroken(creditCard As ServiceReference1.CreditCard) As String
        If creditCard.Number.ToString().Length < 8 OrElse creditCard.Number.ToString().Length > 19 Then Return "מספר כרטיס האשראי אינו תקין"
        If creditCard.Month < 1 OrElse creditCard.Month > 12 Then Return "חודש התוקף חייב להיות בין 1 ל-12"
        Dim intYear = If(creditCard.Year < 100, 2000 + creditCard.Year, CInt(creditCard.Year))
        If intYear * 12 + creditCard.Month < Today.Year * 12 + Today.Month Then Return "תוקף כרטיס האשראי פג"
        If creditCard.CCV < 0 OrElse creditCard.CCV > 999 Then Return "שלוש הספרות בגב הכרטיס אינן תקינות"
        Return Nothing
    End Function

    ''' <summary>Requires account, branch and a known bank; fills the bank and branch names.</summary>
    Private Shared Function AccountBroken(account As ServiceReference1.BankAccount) As String
        If account.BankBranch Is Nothing OrElse account.BankBranch.Bank Is Nothing Then Return "חסרים פרטי הבנק"
        If Not BankNames.ContainsKey(account.BankBranch.Bank.Id) Then Return "מספר בנק " & account.BankBranch.Bank.Id & " אינו קיים"
        If account.BankBranch.Id <= 0 Then Return "חסר מספר סניף"
        If account.Account <= 0 Then Return "חסר מספר חשבון"
        account.BankBranch.Bank.Name = BankNames(account.BankBranch.Bank.Id)
        account.BankBranch.Name = "סניף " & account.BankBranch.Id
        If account.BankBranch.Address Is Nothing Then account.BankBranch.Address = New ServiceReference1.Address
        Return Nothing
    End Function

    Private Shared Function SameAccount(a As ServiceReference1.BankAccount, b As ServiceReference1.BankAccount) As Boolean
        Return a.Account = b.Account AndAlso a.BankBranch.Id = b.BankBranch.Id AndAlso a.BankBranch.Bank.Id = b.BankBranch.Bank.Id
    End Function

    Public Function CheckBankAccount2(ByVal btlUser As ServiceReference1.BTLUser, ByVal debitBankAccount As ServiceReference1.BankAccount) As ServiceReference1.BankAccount Implements ServiceReference1.IService.CheckBankAccount2
        debitBankAccount.ErrorInfo = Checked(AccountBroken(debitBankAccount))
        Return debitBankAccount
    End Function

    Public Function CheckBTLUser(ByVal btlUser As ServiceReference1.BTLUser) As ServiceReference1.BTLUser Implements ServiceReference1.IService.CheckBTLUser
        ' Any filled user passes: no key or password is known to the stand-in.
        btlUser.ErrorInfo = Checked(If(String.IsNullOrWhiteSpace(btlUser.LoginName) OrElse String.IsNullOrWhiteSpace(btlUser.Password), "חסרים שם משתמש או סיסמה", Nothing))
        Return btlUser
    End Function

    Public Function CheckBusiness2(ByVal btlUser As ServiceReference1.BTLUser, ByVal business As ServiceReference1.Business) As ServiceReference1.Business Implements ServiceReference1.IService.CheckBusiness2
        If business.IdNumber <= 0 OrElse business.IdNumber > 999999999 Then
            business.ErrorInfo = Checked("מספר תיק ניכויים חייב להיות בן 1 עד 9 ספרות")
        ElseIf String.IsNullOrWhiteSpace(business.NotebookId) Then
            business.ErrorInfo = Checked("חסר מספר פנקס")
        Else
            business.ErrorInfo = Checked()
        End If
        Return business
    End Function

    Public Function CheckCitizen2(ByVal btlUser As ServiceReference1.BTLUser, ByVal business As ServiceReference1.Business, ByVal citizen As ServiceReference1.Citizen) As ServiceReference1.Citizen Implements ServiceReference1.IService.CheckCitizen2
        citizen.ErrorInfo = Checked(CitizenBroken(citizen))
        Return citizen
    End Function

    Public Function CheckCreditCard2(ByVal btlUser As ServiceReference1.BTLUser, ByVal creditCard As ServiceReference1.CreditCard) As ServiceReference1.CreditCard Implements ServiceReference1.IService.CheckCreditCard2
        creditCard.ErrorInfo = Checked(CardBroken(creditCard))
        Return creditCard
    End Function

    Public Function CheckExistBusinessBankAccountToDebit2(ByVal btlUser As ServiceReference1.BTLUser, ByVal business As ServiceReference1.Business, ByVal debitBankAccount As ServiceReference1.BankAccount) As ServiceReference1.BankAccount Implements ServiceReference1.IService.CheckExistBusinessBankAccountToDebit2
        Dim strBroken = AccountBroken(debitBankAccount)
        If strBroken Is Nothing AndAlso Not Reports.Values.OfType(Of ServiceReference1.AccountDebitAuthorization).Any(Function(a) a.Business.IdNumber = business.IdNumber AndAlso SameAccount(a.BankAccount, debitBankAccount)) Then
            strBroken = "לא קיימת הרשאה לחיוב חשבון זה לתיק " & business.IdNumber
        End If
        debitBankAccount.ErrorInfo = Checked(strBroken)
        Return debitBankAccount
    End Function

    Public Function CheckExistCreditDeal(ByVal btlUser As ServiceReference1.BTLUser, ByVal creditDeal As ServiceReference1.CreditDeal, ByVal paymentType As String) As ServiceReference1.CreditDeal Implements ServiceReference1.IService.CheckExistCreditDeal
        Dim found = CreditDeals.FirstOrDefault(Function(d) d.Item1 = paymentType AndAlso d.Item2.PayeeId = creditDeal.PayeeId AndAlso d.Item2.ClientReference = creditDeal.ClientReference AndAlso d.Item2.CreditCardToDebbit.Number = creditDeal.CreditCardToDebbit.Number)
        If found Is Nothing Then
            creditDeal.ErrorInfo = Checked("לא נמצאה עסקת אשראי לדיווח " & paymentType & " עם אסמכתת המשתמש " & creditDeal.ClientReference)
            Return creditDeal
        End If
        Return found.Item2
    End Function

    Public Function CheckReport100(ByVal btlUser As ServiceReference1.BTLUser, ByVal form100 As ServiceReference1.Form100) As ServiceReference1.Form100 Implements ServiceReference1.IService.CheckReport100
        Throw New NotImplementedException()
    End Function

    Public Function CheckReport501New(ByVal btlUser As ServiceReference1.BTLUser, ByVal form501 As ServiceReference1.Form501New) As ServiceReference1.ReportReference Implements ServiceReference1.IService.CheckReport501New
        Throw New NotImplementedException()
    End Function

    Public Function CheckReporter2(ByVal btlUser As ServiceReference1.BTLUser, ByVal reporter As ServiceReference1.Reporter) As ServiceReference1.Reporter Implements ServiceReference1.IService.CheckReporter2
        Dim strBroken = If(reporter.Citizen Is Nothing, "חסרים פרטי המדווח", CitizenBroken(reporter.Citizen))
        If strBroken Is Nothing AndAlso Not String.IsNullOrWhiteSpace(reporter.Email) AndAlso Not reporter.Email.Contains("@") Then strBroken = "כתובת הדואר האלקטרוני אינה תקינה"
        reporter.ErrorInfo = Checked(strBroken)
        Return reporter
    End Function

    Public Function GetAccountDebitAuthorizationvForm(ByVal btlUser As ServiceReference1.BTLUser, ByVal accountDebitAuthorization As ServiceReference1.AccountDebitAuthorization) As ServiceReference1.AccountDebitAuthorization Implements ServiceReference1.IService.GetAccountDebitAuthorizationvForm
        Throw New NotImplementedException()
    End Function

    Public Function GetRequestsList(ByVal btlUser As ServiceReference1.BTLUser, ByVal reporter As ServiceReference1.Reporter, ByVal businessList() As ServiceReference1.Business) As ServiceReference1.ReportRequestsList() Implements ServiceReference1.IService.GetRequestsList
        Throw New NotImplementedException()
    End Function

    Public Function GetStatementStatusReport(ByVal btlUser As ServiceReference1.BTLUser, ByVal statementStatusReport As ServiceReference1.StatementStatusReport) As ServiceReference1.StatementStatusReport Implements ServiceReference1.IService.GetStatementStatusReport
        Throw New NotImplementedException()
    End Function

    Public Function IsReport100Exist(ByVal btlUser As ServiceReference1.BTLUser, ByVal form100 As ServiceReference1.Form100) As ServiceReference1.Form100 Implements ServiceReference1.IService.IsReport100Exist
        Throw New NotImplementedException()
    End Function

    Public Function Report501New(ByVal btlUser As ServiceReference1.BTLUser, ByVal form501 As ServiceReference1.Form501New) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report501New
        Throw New NotImplementedException()
    End Function

    Public Function SendPaymentRequestBySms(ByVal btlUser As ServiceReference1.BTLUser, ByVal paymentRequest As ServiceReference1.PaymentRequest) As ServiceReference1.PaymentRequest Implements ServiceReference1.IService.SendPaymentRequestBySms
        Throw New NotImplementedException()
    End Function

    Public Function TestConnection(ByVal dummyEnumClass As ServiceReference1.DummyEnumClass) As String Implements ServiceReference1.IService.TestConnection
        Return "החיבור לשירות תקין " & Now.ToString("dd/MM/yyyy HH:mm:ss")
    End Function

    Public Function CheckMonthly(ByVal wage As Wage1.Wage) As Wage1.Results Implements Wage1.IWCFReporting.CheckMonthly
        Throw New NotImplementedException()
    End Function

    Public Function ComCheck(ByVal sender As String) As String Implements Wage1.IWCFReporting.ComCheck
        Throw New NotImplementedException()
    End Function

    Public Function FeedbackRequest_V2(ByVal feedback As Wage1.Feedback_New) As Wage1.Results Implements Wage1.IWCFReporting.FeedbackRequest_V2
        Throw New NotImplementedException()
    End Function

    Public Function GetPoolRequest(ByVal pool As Wage1.Pool) As Wage1.KeyValue() Implements Wage1.IWCFReporting.GetPoolRequest
        Throw New NotImplementedException()
    End Function

    Public Function ReportMonthly(ByVal wage As Wage1.Wage) As Wage1.Results Implements Wage1.IWCFReporting.ReportMonthly
        Throw New NotImplementedException()
    End Function

    Public Function ReportOnDemand(ByVal wage As Wage1.Wage) As Wage1.Results Implements Wage1.IWCFReporting.ReportOnDemand
        Throw New NotImplementedException()
    End Function
End Class
