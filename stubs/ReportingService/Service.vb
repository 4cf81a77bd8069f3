' Stand-in for the national-insurance reporting web service (ServiceReference1.IService) and the wage reporting
' service (Wage1.IWCFReporting): sign-in, connection test, the checks of business, citizen, reporter, card and bank
' account, the debit authorization form, forms 501 and 100, statement status, pending requests, SMS payment requests and
' the wage operations. Payments stay unpaid unless a test sets PaymentsPaid; pending requests come from a test
' (PendingRequests) or from the file given at start (Program.LoadRequests).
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
    ''' test has set PaymentsPaid; a paid deal gets payment references, its instalments for code 8, and is kept for
    ''' CheckExistCreditDeal.
    ''' </summary>
    Public Function Charge(creditDeal As ServiceReference1.CreditDeal, strType As String) As ServiceReference1.CreditDeal
        Dim strBroken = If(creditDeal.Payment <= 0, "סכום התשלום חייב להיות גדול מאפס", Nothing)
        If strBroken Is Nothing AndAlso Not PaymentsPaid Then strBroken = "התשלום לא בוצע: שירות התשלומים אינו זמין"
        creditDeal.ErrorInfo = Checked(strBroken)
        If strBroken Is Nothing Then
            intLastReference += 1
            creditDeal.BTLPaymentReference = intLastReference.ToString()
            creditDeal.CreditPaymentReference = "C" & intLastReference
            creditDeal.Last4Digits = Right(creditDeal.CreditCardToDebbit.Number.ToString(), 4)
            creditDeal.PaymentDate = Now
            creditDeal.FirstPayment = creditDeal.Payment
            If creditDeal.PaymentsCode = 8 Then
                creditDeal.RestOfPayments = Math.Floor(creditDeal.Payment / creditDeal.NumberOfPayments)
                creditDeal.FirstPayment = creditDeal.Payment - creditDeal.RestOfPayments * (creditDeal.NumberOfPayments - 1)
            End If
            CreditDeals.Add(Tuple.Create(strType, creditDeal))
        End If
        Return creditDeal
    End Function

    ''' <summary>The card of a deal, and for code 8 (instalments) its 3 to 18 payments.</summary>
    Private Shared Function DealBroken(creditDeal As ServiceReference1.CreditDeal) As String
        Dim strBroken = If(creditDeal.CreditCardToDebbit Is Nothing, "חסרים פרטי כרטיס אשראי", CardBroken(creditDeal.CreditCardToDebbit))
        If strBroken Is Nothing AndAlso creditDeal.PaymentsCode = 8 AndAlso (creditDeal.NumberOfPayments < 3 OrElse creditDeal.NumberOfPayments > 18) Then strBroken = "מספר התשלומים חייב להיות מ 3 עד 18"
        Return strBroken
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

    ''' <summary>The account a bank deal debits: given, and holding AccountBroken's rules.</summary>
    Private Shared Function DebitAccountBroken(bankDeal As ServiceReference1.BankDeal) As String
        Return If(bankDeal.DebitBankAccount Is Nothing, "חסר חשבון בנק לחיוב", AccountBroken(bankDeal.DebitBankAccount))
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

    ''' <summary>On-demand requests pending per business; a test or the requests file adds them. ReportOnDemand answers them.</summary>
    Public ReadOnly PendingRequests As New List(Of ServiceReference1.ReportRequestsList)

    ''' <summary>The rules a form 100 must hold; Nothing when all hold.</summary>
    Public Shared Function Form100Broken(form100 As ServiceReference1.Form100) As String
        If form100.ReportData Is Nothing OrElse form100.ReportData.Business Is Nothing OrElse form100.Citizen Is Nothing Then Return "חסרים פרטי הדוח, המעסיק או העובד"
        If form100.ReportData.Month < 1 OrElse form100.ReportData.Month > 12 Then Return "חודש הדיווח חייב להיות בין 1 ל-12"
        Dim strBroken = CitizenBroken(form100.Citizen)
        If strBroken IsNot Nothing Then Return strBroken
        If form100.EmployeeMonthSalarys100 Is Nothing OrElse form100.EmployeeMonthSalarys100.Length = 0 Then Return "אין בדוח שורות שכר"
        For Each m In form100.EmployeeMonthSalarys100
            If m.SalaryMonth < 1 OrElse m.SalaryMonth > 12 Then Return "חודש השכר חייב להיות בין 1 ל-12"
            Dim negative = If(m.EmployeeSalaryPropertys, {}).FirstOrDefault(Function(p) p.ValueDecimal < 0)
            If negative IsNot Nothing Then Return "סכום שלילי ב-" & negative.CodeName & " לחודש " & m.SalaryMonth & "/" & m.SalaryYear
        Next
        Return Nothing
    End Function

    Private Shared Function Same100(a As ServiceReference1.Form100, b As ServiceReference1.Form100) As Boolean
        Return a.ReportData.Business.IdNumber = b.ReportData.Business.IdNumber AndAlso a.Citizen.IdNumber = b.Citizen.IdNumber AndAlso a.ReportData.Year = b.ReportData.Year AndAlso a.ReportData.Month = b.ReportData.Month AndAlso a.ReportData.Code = b.ReportData.Code
    End Function

    ''' <summary>Checks a form 501; when it holds and keep is given, keeps it and answers with its reference.</summary>
    Private Function Reference501(form501 As ServiceReference1.Form501New, keep As Func(Of String)) As ServiceReference1.ReportReference
        Dim strBroken As String = Nothing
        If form501.ReportData Is Nothing OrElse form501.ReportData.Business Is Nothing OrElse form501.Citizen Is Nothing Then
            strBroken = "חסרים פרטי הדוח, המעסיק או העובד"
        ElseIf form501.ReservePeriods501Array Is Nothing OrElse form501.ReservePeriods501Array.Length = 0 Then
            strBroken = "לא צוינו תקופות שירות"
        Else
            strBroken = CitizenBroken(form501.Citizen)
            For Each p In form501.ReservePeriods501Array
                If strBroken Is Nothing AndAlso (p.FromPeriodDate = Nothing OrElse p.ToPeriodDate < p.FromPeriodDate) Then strBroken = "תקופת השירות שמתחילה ב-" & p.FromPeriodDate.ToString("dd/MM/yyyy") & " אינה תקינה"
                If strBroken Is Nothing AndAlso p.EstimateClaimAmount < 0 Then strBroken = "סכום התביעה אינו יכול להיות שלילי"
            Next
        End If
        Dim reference As New ServiceReference1.ReportReference With {.FormName = "501", .ReportDateTime = Now, .ErrorInfo = Checked(strBroken)}
        If strBroken Is Nothing Then
            reference.CreditAmount = form501.ReservePeriods501Array.Sum(Function(p) p.EstimateClaimAmount)
            If keep IsNot Nothing Then reference.CloseReference = keep()
        End If
        Return reference
    End Function

    ''' <summary>The ReportData of a kept report, when its type has one.</summary>
    Private Shared Function DataOf(report As Object) As ServiceReference1.ReportData
        Dim prop = report.GetType().GetProperty("ReportData")
        Return If(prop Is Nothing, Nothing, TryCast(prop.GetValue(report), ServiceReference1.ReportData))
    End Function

    ''' <summary>The value of KEY=value in a tab-separated wage record, or Nothing.</summary>
    Private Shared Function Field(strRecord As String, strKey As String) As String
        Return strRecord.Split(ControlChars.Tab).Where(Function(f) f.StartsWith(strKey & "=")).Select(Function(f) f.Substring(strKey.Length + 1).Trim()).FirstOrDefault()
    End Function

    ''' <summary>Wage sign-in: any filled software user passes.</summary>
    Private Shared Function SignedIn(metadata As Wage1.KeyValue()) As Boolean
        Return metadata IsNot Nothing AndAlso metadata.Any(Function(k) k.Key = "SoftwareUserId" AndAlso Not String.IsNullOrWhiteSpace(k.Value))
    End Function

    ''' <summary>
    ''' Validates each salary record into Messages (type, employer, worker, month, year, amounts). When report is set and
    ''' no record breaks a rule, keeps the wage and gives its ReportingId.
    ''' </summary>
    Private Function WageResults(wage As Wage1.Wage, types As String(), report As Boolean) As Wage1.Results
        Dim messages As New List(Of Wage1.Message)
        Dim add = Sub(intAt As Integer, strRecord As String, strKey As String, strMeaning As String, strText As String) messages.Add(New Wage1.Message With {
            .Line = intAt, .Number = messages.Count + 1, .CID = strKey, .CIDMeaning = strMeaning, .Value = If(strRecord Is Nothing, Nothing, Field(strRecord, strKey)), .Text = strText,
            .Suggestion = "יש לתקן את השדה ולדווח שוב", .Month = If(strRecord Is Nothing, Nothing, Field(strRecord, "SCCH")), .Year = If(strRecord Is Nothing, Nothing, Field(strRecord, "SCSH")),
            .Id = If(strRecord Is Nothing, Nothing, Field(strRecord, "MEZH")), .FactoryNumber = If(strRecord Is Nothing, Nothing, Field(strRecord, "MATK")), .WorkerNumber = If(strRecord Is Nothing, Nothing, Field(strRecord, "MEOV"))})
        If Not SignedIn(wage.Metadata) Then add(0, Nothing, "SoftwareUserId", "קוד משתמש", "חסר קוד משתמש")
        If wage.Data Is Nothing OrElse wage.Data.Length = 0 Then add(0, Nothing, "TYPE", "סוג רשומה", "אין רשומות שכר")
        Dim intLine = 0
        For Each s In If(wage.Data, {})
            intLine += 1
            Dim r = s.Record
            Dim lngNum As Long, decNum As Decimal
            If Not types.Contains(Field(r, "TYPE")) Then add(intLine, r, "TYPE", "סוג רשומה", "סוג הרשומה חייב להיות " & String.Join(" או ", types))
            If Not Long.TryParse(Field(r, "MATK"), lngNum) OrElse lngNum <= 0 Then add(intLine, r, "MATK", "מספר תיק ניכויים", "חסר מספר תיק ניכויים או שאינו מספר")
            If Field(r, "TYPE") <> "102" AndAlso (Not Long.TryParse(Field(r, "MEZH"), lngNum) OrElse lngNum <= 0 OrElse lngNum > 999999999) Then add(intLine, r, "MEZH", "מספר זהות העובד", "מספר זהות חייב להיות בן 1 עד 9 ספרות")
            If Not Long.TryParse(Field(r, "SCCH"), lngNum) OrElse lngNum < 1 OrElse lngNum > 12 Then add(intLine, r, "SCCH", "חודש השכר", "חודש השכר חייב להיות בין 1 ל-12")
            If Not Long.TryParse(Field(r, "SCSH"), lngNum) OrElse lngNum < 1900 OrElse lngNum > Today.Year + 1 Then add(intLine, r, "SCSH", "שנת השכר", "שנת השכר אינה תקינה")
            For Each strKey In {"SLNP", "SCDB", "SHHP", "SPDB"}
                If Field(r, strKey) IsNot Nothing AndAlso (Not Decimal.TryParse(Field(r, strKey), Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, decNum) OrElse decNum < 0) Then add(intLine, r, strKey, "סכום", "הסכום חייב להיות מספר שאינו שלילי")
            Next
        Next
        Dim results As New Wage1.Results With {.ErrorFound = messages.Count > 0, .Messages = messages.ToArray(), .ReportingId = ""}
        If report AndAlso Not results.ErrorFound Then results.ReportingId = Keep(wage)
        Return results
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
        form100.ErrorInfo = Checked(Form100Broken(form100))
        Return form100
    End Function

    Public Function CheckReport501New(ByVal btlUser As ServiceReference1.BTLUser, ByVal form501 As ServiceReference1.Form501New) As ServiceReference1.ReportReference Implements ServiceReference1.IService.CheckReport501New
        Return Reference501(form501, Nothing)
    End Function

    Public Function CheckReporter2(ByVal btlUser As ServiceReference1.BTLUser, ByVal reporter As ServiceReference1.Reporter) As ServiceReference1.Reporter Implements ServiceReference1.IService.CheckReporter2
        Dim strBroken = If(reporter.Citizen Is Nothing, "חסרים פרטי המדווח", CitizenBroken(reporter.Citizen))
        If strBroken Is Nothing AndAlso Not String.IsNullOrWhiteSpace(reporter.Email) AndAlso Not reporter.Email.Contains("@") Then strBroken = "כתובת הדואר האלקטרוני אינה תקינה"
        reporter.ErrorInfo = Checked(strBroken)
        Return reporter
    End Function

    Public Function GetAccountDebitAuthorizationvForm(ByVal btlUser As ServiceReference1.BTLUser, ByVal accountDebitAuthorization As ServiceReference1.AccountDebitAuthorization) As ServiceReference1.AccountDebitAuthorization Implements ServiceReference1.IService.GetAccountDebitAuthorizationvForm
        Dim ada = accountDebitAuthorization
        Dim strBroken = If(ada.Business Is Nothing OrElse ada.Business.IdNumber <= 0, "חסר מספר תיק ניכויים", Nothing)
        If strBroken Is Nothing Then strBroken = If(ada.BankAccount Is Nothing, "חסרים פרטי החשבון לחיוב", AccountBroken(ada.BankAccount))
        If strBroken Is Nothing Then strBroken = If(ada.Reporter Is Nothing OrElse ada.Reporter.Citizen Is Nothing, "חסרים פרטי המדווח", CitizenBroken(ada.Reporter.Citizen))
        If strBroken Is Nothing AndAlso (ada.Address Is Nothing OrElse String.IsNullOrWhiteSpace(ada.Address.CityName) OrElse String.IsNullOrWhiteSpace(ada.Address.StreetName)) Then strBroken = "חסרים יישוב או רחוב בכתובת"
        ada.ErrorInfo = Checked(strBroken)
        If strBroken Is Nothing Then
            Dim strReference = Keep(ada)
            Dim h = Function(o As Object) Net.WebUtility.HtmlEncode(Convert.ToString(o))
            ada.FileBuffer = Text.Encoding.UTF8.GetBytes(String.Format("<html dir=""rtl""><head><meta charset=""utf-8""><title>הרשאה לחיוב חשבון</title></head><body>" &
                "<h2>הרשאה לחיוב חשבון - אסמכתא {0}</h2><p>תיק ניכויים: {1} {2}</p><p>בנק: {3} {4}, סניף {5}, חשבון {6}</p><p>כתובת: {7} {8}, {9}</p><p>מגיש: {10} {11}, ת.ז. {12}</p><p>תאריך: {13:dd/MM/yyyy}</p></body></html>",
                strReference, ada.Business.IdNumber, h(ada.Business.Name), ada.BankAccount.BankBranch.Bank.Id, h(ada.BankAccount.BankBranch.Bank.Name), ada.BankAccount.BankBranch.Id, ada.BankAccount.Account,
                h(ada.Address.StreetName), ada.Address.HouseNumber, h(ada.Address.CityName), h(ada.Reporter.Citizen.FirstName), h(ada.Reporter.Citizen.LastName), ada.Reporter.Citizen.IdNumber, Today))
        End If
        Return ada
    End Function

    Public Function GetRequestsList(ByVal btlUser As ServiceReference1.BTLUser, ByVal reporter As ServiceReference1.Reporter, ByVal businessList() As ServiceReference1.Business) As ServiceReference1.ReportRequestsList() Implements ServiceReference1.IService.GetRequestsList
        Dim strBroken = If(reporter Is Nothing OrElse reporter.Citizen Is Nothing, "חסרים פרטי המדווח", CitizenBroken(reporter.Citizen))
        If strBroken Is Nothing AndAlso (businessList Is Nothing OrElse businessList.Length = 0) Then strBroken = "לא נשלחו תיקים"
        If strBroken IsNot Nothing Then Return {New ServiceReference1.ReportRequestsList With {.ErrorInfo = Checked(strBroken), .ListOfReportRequests = {}}}
        Return PendingRequests.Where(Function(p) businessList.Any(Function(b) b.IdNumber = p.Business.IdNumber) AndAlso p.ListOfReportRequests.Length > 0).Select(Function(p) New ServiceReference1.ReportRequestsList With {.Business = p.Business, .Number = p.ListOfReportRequests.Length, .ListOfReportRequests = p.ListOfReportRequests, .ErrorInfo = Checked()}).ToArray()
    End Function

    Public Function GetStatementStatusReport(ByVal btlUser As ServiceReference1.BTLUser, ByVal statementStatusReport As ServiceReference1.StatementStatusReport) As ServiceReference1.StatementStatusReport Implements ServiceReference1.IService.GetStatementStatusReport
        Dim ssr = statementStatusReport
        If ssr.Business Is Nothing OrElse ssr.Business.IdNumber <= 0 Then
            ssr.ErrorInfo = Checked("חסר מספר תיק ניכויים")
            Return ssr
        End If
        Dim rows = Reports.Select(Function(r) New With {.Key = r.Key, .Data = DataOf(r.Value), .Name = r.Value.GetType().Name}).Where(Function(r) r.Data IsNot Nothing AndAlso r.Data.Business IsNot Nothing AndAlso r.Data.Business.IdNumber = ssr.Business.IdNumber).ToList()
        If ssr.ToDate = Nothing Then ssr.ToDate = Today
        If ssr.FromDate = Nothing Then ssr.FromDate = If(rows.Any(), rows.Min(Function(r) New Date(Math.Max(r.Data.Year, 1), Math.Min(Math.Max(r.Data.Month, 1), 12), 1)), New Date(Today.Year, Today.Month, 1))
        rows = rows.Where(Function(r) r.Data.Year * 12 + r.Data.Month >= ssr.FromDate.Year * 12 + ssr.FromDate.Month AndAlso r.Data.Year * 12 + r.Data.Month <= ssr.ToDate.Year * 12 + ssr.ToDate.Month).ToList()
        ssr.ReportStatuses = rows.Select(Function(r, i) New ServiceReference1.ReportStatus With {.Index = i + 1, .Code = r.Data.Code, .CodeDescription = r.Name.Replace("Form", "דוח ") & " אסמכתא " & r.Key, .Number = r.Data.Number, .Year = r.Data.Year, .Month = r.Data.Month,
            .ReportPopulationDescription = "מעסיק", .ReportStstusCode = "ד", .ReportStstusDescription = "דווח", .ErrorInfo = Checked()}).ToArray()
        ssr.StatusDate = Now
        ssr.ErrorInfo = Checked()
        If rows.Count = 0 Then
            ssr.ErrorInfo.CautionExist = True
            ssr.ErrorInfo.CautionDescription = "לא נמצאו דיווחים לתיק בתקופה זו"
        End If
        Return ssr
    End Function

    Public Function IsReport100Exist(ByVal btlUser As ServiceReference1.BTLUser, ByVal form100 As ServiceReference1.Form100) As ServiceReference1.Form100 Implements ServiceReference1.IService.IsReport100Exist
        Dim found = Reports.Where(Function(r) TypeOf r.Value Is ServiceReference1.Form100 AndAlso Same100(DirectCast(r.Value, ServiceReference1.Form100), form100)).Select(Function(r) r.Key).LastOrDefault()
        form100.ErrorInfo = Checked()
        form100.ErrorInfo.SuggestedSolution = If(found Is Nothing, "לא נמצא דוח 100 לעובד ולתקופה אלה", "דוח 100 לעובד ולתקופה אלה התקבל, אסמכתא:")
        form100.Reference = found
        Return form100
    End Function

    Public Function Report501New(ByVal btlUser As ServiceReference1.BTLUser, ByVal form501 As ServiceReference1.Form501New) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report501New
        Return Reference501(form501, Function() Keep(form501))
    End Function

    Public Function SendPaymentRequestBySms(ByVal btlUser As ServiceReference1.BTLUser, ByVal paymentRequest As ServiceReference1.PaymentRequest) As ServiceReference1.PaymentRequest Implements ServiceReference1.IService.SendPaymentRequestBySms
        Dim pr = paymentRequest
        Dim strBroken As String = Nothing
        If pr.Payment <= 0 Then
            strBroken = "סכום התשלום חייב להיות גדול מאפס"
        ElseIf pr.SendToSmsPhone Is Nothing OrElse pr.SendToSmsPhone.Number <= 0 OrElse pr.SendToSmsPhone.Prefix <= 0 Then
            strBroken = "חסר מספר טלפון נייד לשליחת המסרון"
        ElseIf pr.ReportData Is Nothing OrElse pr.ReportData.Month < 1 OrElse pr.ReportData.Month > 12 Then
            strBroken = "חודש הדיווח חייב להיות בין 1 ל-12"
        ElseIf Not PaymentsPaid Then
            strBroken = "בקשת התשלום לא נשלחה: שירות התשלומים אינו זמין, לא בוצע תשלום"
        End If
        pr.ErrorInfo = Checked(strBroken)
        If strBroken Is Nothing Then pr.ErrorInfo.Id = Keep(pr)
        Return pr
    End Function

    Public Function TestConnection(ByVal dummyEnumClass As ServiceReference1.DummyEnumClass) As String Implements ServiceReference1.IService.TestConnection
        Return "החיבור לשירות תקין " & Now.ToString("dd/MM/yyyy HH:mm:ss")
    End Function

    Public Function CheckMonthly(ByVal wage As Wage1.Wage) As Wage1.Results Implements Wage1.IWCFReporting.CheckMonthly
        Return WageResults(wage, {"101", "102"}, False)
    End Function

    Public Function ComCheck(ByVal sender As String) As String Implements Wage1.IWCFReporting.ComCheck
        Return "Hello from BTL " & sender
    End Function

    Public Function FeedbackRequest_V2(ByVal feedback As Wage1.Feedback_New) As Wage1.Results Implements Wage1.IWCFReporting.FeedbackRequest_V2
        If Not SignedIn(feedback.MetaData) Then Return New Wage1.Results With {.ReportingId = "", .ErrorFound = True, .Messages = {New Wage1.Message With {.CID = "SoftwareUserId", .Text = "חסר קוד משתמש"}}}
        Dim messages As New List(Of Wage1.Message)
        Dim request = feedback.Request
        For i = 0 To request.Length - 1
            If request(i).Key <> "EmployerId" Then Continue For
            Dim strEmployer = request(i).Value
            Dim d = request.Skip(i + 1).TakeWhile(Function(k) k.Key <> "EmployerId").GroupBy(Function(k) k.Key).ToDictionary(Function(g) g.Key, Function(g) Val(g.First().Value))
            Dim intFrom = If(d.ContainsKey("YearFrom"), d("YearFrom"), 0) * 12 + If(d.ContainsKey("MonthFrom"), d("MonthFrom"), 0)
            Dim intTo = If(d.ContainsKey("YearTo"), d("YearTo"), 9999) * 12 + If(d.ContainsKey("MonthTo"), d("MonthTo"), 12)
            Dim intFound = messages.Count
            For Each r In Reports.Where(Function(x) TypeOf x.Value Is Wage1.Wage)
                For Each s In DirectCast(r.Value, Wage1.Wage).Data
                    Dim intMonth = Val(Field(s.Record, "SCSH")) * 12 + Val(Field(s.Record, "SCCH"))
                    If Val(Field(s.Record, "MATK")) = Val(strEmployer) AndAlso intMonth >= intFrom AndAlso intMonth <= intTo Then
                        messages.Add(New Wage1.Message With {.Number = CLng(r.Key), .FactoryNumber = strEmployer, .Id = Field(s.Record, "MEZH"), .WorkerNumber = Field(s.Record, "MEOV"),
                            .Month = Field(s.Record, "SCCH"), .Year = Field(s.Record, "SCSH"), .Text = "שכר העובד לחודש זה התקבל בדיווח " & r.Key})
                    End If
                Next
            Next
            If messages.Count = intFound Then messages.Add(New Wage1.Message With {.FactoryNumber = strEmployer, .Text = "לא נמצא דיווח שכר למעסיק בתקופה המבוקשת"})
        Next
        Return New Wage1.Results With {.ReportingId = "", .ErrorFound = False, .Messages = messages.ToArray()}
    End Function

    Public Function GetPoolRequest(ByVal pool As Wage1.Pool) As Wage1.KeyValue() Implements Wage1.IWCFReporting.GetPoolRequest
        If Not SignedIn(pool.Metadata) Then Return {New Wage1.KeyValue With {.Key = "Error", .Value = "חסר קוד משתמש (SoftwareUserId)"}}
        Dim employers = pool.Data.Where(Function(k) k.Key = "EmployerNumber").Select(Function(k) Val(k.Value)).ToList()
        Dim answer As New List(Of Wage1.KeyValue)
        For Each p In PendingRequests.Where(Function(r) employers.Contains(r.Business.IdNumber) AndAlso r.ListOfReportRequests.Length > 0)
            answer.Add(New Wage1.KeyValue With {.Key = "EmployerNumber", .Value = p.Business.IdNumber.ToString()})
            For Each q In p.ListOfReportRequests
                answer.Add(New Wage1.KeyValue With {.Key = "EntityId", .Value = q.Number.ToString()})
                answer.Add(New Wage1.KeyValue With {.Key = "WorkerId", .Value = q.IdNumber.ToString()})
                answer.Add(New Wage1.KeyValue With {.Key = "FromDate", .Value = q.FromDatePeriod.ToString("dd/MM/yyyy")})
                answer.Add(New Wage1.KeyValue With {.Key = "ToDate", .Value = q.ToDatePeriod.ToString("dd/MM/yyyy")})
                answer.Add(New Wage1.KeyValue With {.Key = "Purpose", .Value = q.Purpose})
            Next
        Next
        Return answer.ToArray()
    End Function

    Public Function ReportMonthly(ByVal wage As Wage1.Wage) As Wage1.Results Implements Wage1.IWCFReporting.ReportMonthly
        Return WageResults(wage, {"101", "102"}, True)
    End Function

    Public Function ReportOnDemand(ByVal wage As Wage1.Wage) As Wage1.Results Implements Wage1.IWCFReporting.ReportOnDemand
        Dim results = WageResults(wage, {"100"}, True)
        If Not results.ErrorFound Then
            ' Lines reported on demand answer the pending requests for their employer and worker.
            For Each p In PendingRequests
                p.ListOfReportRequests = p.ListOfReportRequests.Where(Function(q) Not wage.Data.Any(Function(s) Val(Field(s.Record, "MATK")) = p.Business.IdNumber AndAlso Val(Field(s.Record, "MEZH")) = q.IdNumber)).ToArray()
            Next
        End If
        Return results
    End Function
End Class
