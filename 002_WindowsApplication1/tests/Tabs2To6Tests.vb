''' <summary>
''' Tabs 2 to 6 of FrmDev102BL and the wage buttons, run against the stand-in service: credits 659, report exists,
''' form 100, wage reports, reporting status and reserve duty 501.
''' </summary>
Public Class Tabs2To6Tests
    Implements IDisposable

    ''' <summary>
    ''' Built per test instance. Guid's "N" format gives 32 hex digits with no hyphens, so parallel
    ''' runs never share a file. Dispose removes it.
    ''' </summary>
    Private ReadOnly strFile As String = Path.Combine(Path.GetTempPath(), "tabs2to6-" & Guid.NewGuid().ToString("N") & ".txt")

    ''' <summary>
    ''' One fixed-width "100" record: employee, report period 05/2024 code 1, reporter and business at the offsets the
    ''' program reads; the salary fields are zero.
    ''' </summary>
    Public Shared Function Record100(Optional strMonth As String = "05") As String
        ' 808 zeros, so every field that is not put below stays zero, including the salary fields.
        Dim rec = New String("0"c, 808).ToCharArray()
        ' String.CopyTo writes text into rec starting at pos. It throws if pos plus the length
        ' runs past 808.
        Dim put = Sub(pos As Integer, text As String) text.CopyTo(0, rec, pos, text.Length)
        ' Names are padded to 20 characters, so the next field still starts at its fixed offset;
        ' for example 14 + 20 = 34.
        put(0, "100") : put(14, "כהן".PadRight(20)) : put(34, "דנה".PadRight(20)) : put(54, "012345678") : put(63, "2") : put(64, "19800101")
        ' strMonth goes at offset 110. Record100("13") puts 13 there, which the month test relies
        ' on.
        put(105, "1") : put(106, "2024") : put(110, strMonth) : put(112, "2024") : put(116, "05") : put(118, "20200101") : put(126, "20200101")
        put(534, "לוי".PadRight(20)) : put(554, "משה".PadRight(20)) : put(574, "023456789") : put(583, "0") : put(584, "19700101")
        ' Widths chain the offsets: 592 + 50 = 642, 642 + 40 = 682, 682 + 15 = 697.
        put(592, "reporter@example.com".PadRight(50)) : put(642, "חברת שכר".PadRight(40)) : put(682, "000000003123456") : put(697, "003")
        ' 752 + 40 = 792, so the last 16 characters of the 808 stay zeros.
        put(718, "00123456789") : put(729, "0000000000123") : put(752, "מעסיק לדוגמה".PadRight(40))
        Return New String(rec)
    End Function

    ''' <summary>The main form, shown, with the report file chosen (written first when its content is given).</summary>
    Private Function MainForm(Optional strContent As String = Nothing) As FrmDev102BL
        ' When no content is given, the file is left as it is, possibly not yet written. The tests
        ' that pass nothing type their data into the tab's fields instead.
        If strContent IsNot Nothing Then File.WriteAllText(strFile, strContent, Text.Encoding.Default)
        Dim frm As New FrmDev102BL
        ' The file is chosen before the form is shown, and later clicks on the form use it.
        ChooseReportFile(frm, strFile)
        frm.Show()
        Return frm
    End Function

    ''' <summary>Clicks a wage form's buttons in turn; the text of its results box after each.</summary>
    Private Shared Function ResultsAfter(dlg As Form, ParamArray strButtons() As String) As String()
        ' ToArray runs the lazy Select at once and in order, so results(i) is the box text right
        ' after the i-th button. Without it, no button would be clicked until the array was read.
        Return strButtons.Select(Function(strButton)
                                     CType(Ctl(dlg, strButton), Button).PerformClick()
                                     Return Ctl(dlg, "textBoxResults").Text
                                 End Function).ToArray()
    End Function

    ''' <summary>Gives the stand-in one pending on-demand request, a line of its requests file.</summary>
    Private Shared Sub LoadRequest(service As ReportingService.Service, strLine As String)
        ' A one-line requests file is written and read by LoadRequests, then deleted. The service
        ' keeps the request after the file is gone.
        Dim strRequests = Path.GetTempFileName()
        File.WriteAllText(strRequests, strLine & vbLf)
        ReportingService.Program.LoadRequests(service, strRequests)
        File.Delete(strRequests)
    End Sub

    ''' <summary>Report 659 checked only (the receipt says so, nothing is kept), then filed (kept under the receipt's reference).</summary>
    <Fact>
    Public Sub Credits659_CheckedOnlyThenFiled_EachShowsItsReceipt()
        Dim service As ReportingService.Service = Nothing
        ' The Using stops the service even when an assert fails. The form opened inside is never
        ' closed by this test.
        Using StartService(service)
            Dim frm = MainForm(Record100())
            ' Button3 only checks the report. Its receipt carries the check-only note, and nothing
            ' is kept.
            Dim seen = Answer(Sub() ClickOnItsTab(frm, "Button3"))
            Assert.Equal("Receipt", seen.Single()("Form"))
            Assert.Equal("בדיקה בלבד: הדוח תקין ולא דווח", seen.Single()("textBoxNote"))
            Assert.Empty(service.Reports)

            ' Button2 files the same record. The kept report is then looked up by the reference
            ' the receipt shows.
            seen = Answer(Sub() ClickOnItsTab(frm, "Button2"))
            Assert.Equal("Receipt", seen.Single()("Form"))
            Dim kept As ServiceReference1.Form659 = service.Reports(seen.Single()("textBoxFormReference"))
            ' 123456789 comes from "00123456789" at offset 718, with the leading zeros dropped
            ' once read as a number.
            Assert.Equal(123456789L, kept.ReportData.Business.IdNumber)
            ' 23456789 comes from "023456789" at offset 574, the reporter's id without its leading
            ' zero.
            Assert.Equal(23456789, kept.Reporter.Citizen.IdNumber)
            Assert.Equal("מעסיק לדוגמה", seen.Single()("textBoxBusinessName"))
        End Using
    End Sub

    <Fact>
    Public Sub Button4_ShowsTheServicesErrorList_ForMonth13()
        Dim service As ReportingService.Service = Nothing
        Using StartService(service)
            ' Record100("13") puts month 13 at offset 110. The message at 464 is the service's own
            ' text, shown in the error form.
            Dim frm = MainForm(Record100("13"))
            Dim seen = Answer(Sub() ClickOnItsTab(frm, "Button4"))

            Assert.Equal("ErrorForm", seen.Single()("Form"))
            Assert.Equal("חודש הדיווח חייב להיות בין 1 ל-12", seen.Single()("textBoxDescription"))
            Assert.Empty(service.Reports)
        End Using
    End Sub

    <Fact>
    Public Sub IsReport102Exist_ShowsTheKeptReportsReferenceAndEmployerOnTheTab()
        Dim service As ReportingService.Service = Nothing
        Using StartService(service)
            ' Seeds a kept 102 report under reference 1234. Its two fees add up to 3000 + 2000 =
            ' 5000, the total typed at 476.
            service.Reports("1234") = New ServiceReference1.Form102 With {.InsuranceFee1 = 3000, .InsuranceFee3 = 2000, .ReportData = New ServiceReference1.ReportData With {.Year = 2024, .Month = 5, .Code = 1, .Number = 1,
                .Business = New ServiceReference1.Business With {.IdNumber = 123456789, .Name = "מעסיק לדוגמה"}}}
            Dim frm = MainForm()
            ' Each pair is a control name and the text typed into it. The search fields must match
            ' the seeded report: business 123456789, code 1, 2024/5, number 1.
            For Each kv In {({"textIdNumber", "123456789"}), ({"textCode", "1"}), ({"textYear", "2024"}), ({"textMonth", "5"}), ({"textNumber", "1"}), ({"textDbTolalL7", "5000"})}
                Ctl(frm, kv(0)).Text = kv(1)
            Next
            Dim seen = Answer(Sub() ClickOnItsTab(frm, "buttonIsReport102Exist"))

            ' A found report shows no form. Its reference and employer go into the tab's own
            ' boxes.
            Assert.Empty(seen)
            Assert.Equal("1234", Ctl(frm, "textBox10").Text)
            Assert.Equal("מעסיק לדוגמה", Ctl(frm, "textBoxShemMaasik3").Text)
        End Using
    End Sub

    <Fact>
    Public Sub IsReport612Exist_RefusesAnEmptyTotal_AndShowsNotFound()
        Dim service As ReportingService.Service = Nothing
        Using StartService(service)
            Dim frm = MainForm()
            For Each kv In {({"textIdNumber", "123456789"}), ({"textCode", "1"}), ({"textYear", "2024"}), ({"textMonth", "5"}), ({"textNumber", "1"})}
                Ctl(frm, kv(0)).Text = kv(1)
            Next
            Dim seen = Answer(Sub() ClickOnItsTab(frm, "buttonIsReport612Exist"))
            ' With the total box empty, the click is refused by a message box. Only the second
            ' click, after the total is typed, reaches the service.
            Assert.Equal("נא להקיש סך דמי ביטוח שורה 7 טור 4", seen.Single()("msgbox_text"))

            Ctl(frm, "textDbTolalL7").Text = "5000"
            seen = Answer(Sub() ClickOnItsTab(frm, "buttonIsReport612Exist"))
            ' No 612 report is kept, so the service answers that none was found. The typed month 5
            ' is shown as 05/2024, and the reference box stays empty.
            Assert.Equal("לא נמצא דיווח 612 לתיק 123456789 לחודש 05/2024", seen.Single()("textBoxDescription"))
            Assert.Equal("", Ctl(frm, "textBox10").Text)
        End Using
    End Sub

    ''' <summary>Form 100 filed, then found by "report exists"; neither job leaves the report file open.</summary>
    <Fact>
    Public Sub BtnReport100_ChecksAndFilesForm100_AndShowsItsReceipt()
        Dim service As ReportingService.Service = Nothing
        Using StartService(service)
            ' Daily required hours 8.00 at 211 (6), monthly hours 186.00 at 217 (6).
            Dim frm = MainForm(Record100().Remove(211, 12).Insert(211, "000800018600"))
            Dim seen = Answer(Sub() ClickOnItsTab(frm, "BtnReport100"))

            Assert.Equal("Receipt100Form", seen.Single()("Form"))
            Dim kept As ServiceReference1.Form100 = service.Reports(seen.Single()("textBoxFormReference"))
            ' 12345678 comes from "012345678" at offset 54, the employee's id without its leading
            ' zero.
            Assert.Equal(12345678, kept.Citizen.IdNumber)
            Assert.Equal("05/2024", seen.Single()("textBoxFirstMonth"))
            ' The six digits "000800" arrive in the kept report as the decimal 800 under
            ' DailyRequiredHours.
            Assert.Equal(800D, kept.EmployeeMonthSalarys100.Single().EmployeeSalaryPropertys.Single(Function(p) p.CodeName = "DailyRequiredHours").ValueDecimal)

            Dim strReference = seen.Single()("textBoxFormReference")
            seen = Answer(Sub() ClickOnItsTab(frm, "btnIsForm100Exist"))
            ' Only the first form shown is checked: its text must name the reference just filed.
            Assert.Equal("דוח 100 לעובד ולתקופה אלה התקבל, אסמכתא: " & strReference, seen(0)("msgbox_text"))
            ' Opening with FileShare.None throws if the program still holds the report file open,
            ' which is how this test checks that both jobs closed it.
            File.Open(strFile, FileMode.Open, FileAccess.ReadWrite, FileShare.None).Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub ButtonWage_ChecksAndReportsTheMonthlyWage_AndShowsTheAnswer()
        Dim service As ReportingService.Service = Nothing
        Using StartService(service)
            ' A header line of reporter fields, then one tab-separated KEY=value wage record of
            ' TYPE=101 for business 123456789, month 5 of 2024.
            Dim frm = MainForm("<ReporterId=023456789><SoftwareName=Payroll><SoftwareUserId=user>" & vbCrLf &
                               "TYPE=101" & vbTab & "DTAR=01/06/2024-10:00:00" & vbTab & "DGGC=GV" & vbTab & "MATK=123456789" & vbTab & "MEZH=012345678" & vbTab & "SCCH=5" & vbTab & "SCSH=2024" & vbTab & "SLNP=5000" & vbCrLf)
            Dim results() As String = Nothing
            ' The handler runs while FormWageTest is open. It clicks the four buttons in turn, and
            ' each result is read before the next click.
            Dim seen = Answer(Sub() ClickOnItsTab(frm, "ButtonWage"),
                              Sub(dlg As FormWageTest) results = ResultsAfter(dlg, "btnHello", "ButtonChkReport100Monthly", "btnReportMonthly", "Feedback_New"))

            Assert.Equal("FormWageTest", seen.Single()("Form"))
            Assert.Contains("Hello from BTL", results(0))
            ' ReportingId followed directly by a line break shows that the check alone gives no
            ' reporting id.
            Assert.Contains("ReportingId: " & vbCrLf, results(1))
            ' The monthly report that follows is the service's first, so its id is 1. The feedback
            ' at 541 answers that same report.
            Assert.Contains("ReportingId: 1", results(2))
            Assert.Contains("התקבל בדיווח 1", results(3))
            Assert.Equal(1, service.Reports.Count)
        End Using
    End Sub

    ''' <summary>The header record of the status report: "0000000001", business 123456789, notebook and name.</summary>
    Private Const Header0000000001 = "0000000001" & "00123456789" & "0000000000123          " & "מעסיק לדוגמה                            "

    <Fact>
    Public Sub BtnReportStatus_ShowsTheBusinessReports_AndPrintsThem()
        Dim service As ReportingService.Service = Nothing
        Dim strPrinted = strFile & ".ps"
        Using StartService(service)
            ' One kept 102 report for business 123456789, the business of the header record, so
            ' the status report lists exactly one row.
            service.Reports("1234") = New ServiceReference1.Form102 With {.ReportData = New ServiceReference1.ReportData With {.Year = 2024, .Month = 5, .Code = 1, .Number = 1,
                .Business = New ServiceReference1.Business With {.IdNumber = 123456789}}}
            ' The report file holds only the header record and no wage records.
            Dim frm = MainForm(Header0000000001 & vbCrLf)
            Dim lstRows As New List(Of String)
            Dim seen = Answer(Sub() ClickOnItsTab(frm, "btnReportStatus"),
                              PrintTo(strPrinted, Sub(frmStatus As Form)
                                                      For Each row As DataGridViewRow In CType(Ctl(frmStatus, "dataGridView1"), DataGridView).Rows
                                                          ' The & operator turns each cell's Object value into
                                                          ' text, so a row reads as its code description, then
                                                          ' a space, then its month and year.
                                                          lstRows.Add(row.Cells("CodeDescription").Value & " " & row.Cells("MonthYear").Value)
                                                      Next
                                                      CType(Ctl(frmStatus, "printButton"), Button).PerformClick()
                                                  End Sub))

            Assert.Equal({"StatementStatusReportForm", "DialogForm", "DialogForm"}, seen.Select(Function(d) d("Form")))
            ' The single row joins the code description and the month/year as "2024 / 05".
            Assert.Equal({"דוח 102 אסמכתא 1234 2024 / 05"}, lstRows)
            Assert.Contains("%%Pages: 1", File.ReadAllText(strPrinted))
            File.Delete(strPrinted)
        End Using
    End Sub

    <Fact>
    Public Sub BtnReportStatus_ShowsTheServicesError_ForAFileWithoutHeader()
        Dim service As ReportingService.Service = Nothing
        Using StartService(service)
            ' A file with no "0000000001" header record; the service's answer is passed through to
            ' the error form.
            Dim frm = MainForm("8102 no header record" & vbCrLf)
            Dim seen = Answer(Sub() ClickOnItsTab(frm, "btnReportStatus"))

            Assert.Equal("ErrorForm", seen.Single()("Form"))
            Assert.Equal("מספר תיק ניכויים חייב להיות בן 1 עד 9 ספרות", seen.Single()("textBoxDescription"))
        End Using
    End Sub

    ''' <summary>
    ''' Reserve duty 501 from the program's own main form, on a file of its "100" record and the wage lines the claim
    ''' carries: FrmTviaaLmiluiem gets a credit account and the periods given, then strButton is clicked. Returns the
    ''' forms shown, FrmTviaaLmiluiem first.
    ''' </summary>
    Private Function ReserveDutyClaim(strButton As String, ParamArray periods As Object()()) As List(Of Dictionary(Of String, String))
        ' The file holds the "100" record, then a header line and one TYPE=100 wage line, which
        ' the claim carries as its wage record.
        File.WriteAllText(strFile, Record100() & vbCrLf & "<ReporterId=023456789><SoftwareName=Payroll>" & vbCrLf &
                          "TYPE=100" & vbTab & "MATK=123456789" & vbTab & "MEZH=012345678" & vbTab & "SCCH=5" & vbTab & "SCSH=2024" & vbTab & "SLNP=5000" & vbCrLf, Text.Encoding.Default)
        ' The default instance is used, so FrmTviaaLmiluiem reads this same form and its chosen
        ' file.
        Dim frm = DefaultMainForm()
        ChooseReportFile(frm, strFile)
        frm.Show()
        Try
            ' The handler runs while FrmTviaaLmiluiem is open: it fills the credit account, adds
            ' one grid row per period, then clicks strButton.
            Return Answer(Sub() ClickOnItsTab(frm, "BtnTviaaLmiluiem"),
                          Sub(dlg As FrmTviaaLmiluiem)
                              For Each kv In {({"textBoxBankId", "12"}), ({"textBoxBankBranchId", "345"}), ({"textBoxAccount", "123456"})}
                                  Ctl(dlg, kv(0)).Text = kv(1)
                              Next
                              Dim grid = CType(Ctl(dlg, "dataGridReservePeriod501"), DataGridView)
                              For Each period In periods
                                  ' Rows.Add() returns the new row's index. SetValues then fills
                                  ' that row's cells in column order.
                                  grid.Rows(grid.Rows.Add()).SetValues(period)
                              Next
                              CType(Ctl(dlg, strButton), Button).PerformClick()
                          End Sub)
        Finally
            ' The list of forms is computed before the Finally runs, and the main form is disposed
            ' even when Answer throws.
            frm.Dispose()
        End Try
    End Function

    <Fact>
    Public Sub BtnTviaaLmiluiem_FilesTheReserveDutyClaim_AndShowsTheReceipt()
        Dim service As ReportingService.Service = Nothing
        Using StartService(service)
            ' One period row: service type, from 02/05/2024 to 15/05/2024, no day count, claim
            ' type, resolution, and claim amount 5000.
            Dim seen = ReserveDutyClaim("buttonReport501", New Object() {"1 - רגיל", "02/05/2024", "15/05/2024", Nothing, "1 - מקור", "1 - אישור", "5000"})

            Assert.Equal({"FrmTviaaLmiluiem", "Receipt"}, seen.Select(Function(d) d("Form")))
            Dim kept As ServiceReference1.Form501New = service.Reports(seen(1)("textBoxFormReference"))
            Assert.Equal(12345678, kept.Citizen.IdNumber)
            Assert.Equal(5000, kept.ReservePeriods501Array.Single().EstimateClaimAmount)
            ' The dates are read day first, so "15/05/2024" becomes 15 May 2024.
            Assert.Equal(New Date(2024, 5, 15), kept.ReservePeriods501Array.Single().ToPeriodDate)
            ' The wage line written at 591 travels inside the claim as its Form100Wage record.
            Assert.Contains("MEZH=012345678", kept.Form100Wage.Data.Single().Record)
        End Using
    End Sub

    <Fact>
    Public Sub ReserveDutyGrid_FillsThePeriodRow_AndThenStopsFormatting()
        Dim frm As New FrmTviaaLmiluiem
        frm.Show()
        Dim grid = CType(Ctl(frm, "dataGridReservePeriod501"), DataGridView)
        ' The type, claim type and resolution cells are left empty, and so is the day count. The
        ' assert at 645 shows which values the grid fills in.
        grid.Rows(grid.Rows.Add()).SetValues(Nothing, "01/05/2024", "10/05/2024", Nothing, Nothing, Nothing, "5000")
        ' About 300 ms of message pumping, 30 rounds of DoEvents and 10 ms, so any pending grid
        ' work has run.
        Dim pump = Sub()
                       For i = 1 To 30
                           Application.DoEvents()
                           Threading.Thread.Sleep(10)
                       Next
                   End Sub
        pump()
        Dim intFormatted = 0
        ' The counter is attached only after the first pump, so it counts formatting done after
        ' the row was already filled.
        AddHandler grid.CellFormatting, Sub() intFormatted += 1
        pump()

        ' From 01/05 to 10/05 counting both ends gives 10 - 1 + 1 = 10 days. The empty type cells
        ' take their first choices.
        Assert.Equal({"1 - רגיל", "10", "1 - מקור", "1 - אישור"}, {grid.Rows(0).Cells("ReserveServiceType").Value, grid.Rows(0).Cells("PeriodDays").Value, grid.Rows(0).Cells("ClaimType").Value, grid.Rows(0).Cells("Resolution").Value})
        ' Zero means the grid raised no further CellFormatting once the row was filled.
        Assert.Equal(0, intFormatted)
        frm.Close()
    End Sub

    <Fact>
    Public Sub ReserveDutyCheck_ShowsTheServicesError_WithNoPeriod()
        Dim service As ReportingService.Service = Nothing
        Using StartService(service)
            ' No periods are passed, so the grid stays empty and the service's refusal reaches the
            ' error form.
            Dim seen = ReserveDutyClaim("buttonCheckReport501")

            Assert.Equal({"FrmTviaaLmiluiem", "ErrorForm"}, seen.Select(Function(d) d("Form")))
            Assert.Equal("לא צוינו תקופות שירות", seen(1)("textBoxDescription"))
            Assert.Empty(service.Reports)
        End Using
    End Sub

    ''' <summary>
    ''' An employer with one pending on-demand request for the worker, from the stand-in's requests file: the pool shows
    ''' it until the on-demand report answers it.
    ''' </summary>
    <Fact>
    Public Sub ButtonT100Demand_ReportsOnDemand_AndShowsTheAnswerAndThePool()
        Dim service As ReportingService.Service = Nothing
        Using StartService(service)
            ' One request line: employer 123456789, worker 12345678, from 01/05/2024 to
            ' 31/05/2024, and the kind of payment.
            LoadRequest(service, "123456789, 12345678, 01/05/2024, 31/05/2024, דמי לידה")
            Dim frm = MainForm("<ReporterId=023456789><SoftwareName=Payroll><SoftwareUserId=user>" & vbCrLf &
                               "TYPE=100" & vbTab & "DTAR=01/06/2024-10:00:00" & vbTab & "DGGC=GV" & vbTab & "MATK=123456789" & vbTab & "MEZH=012345678" & vbTab & "SCCH=5" & vbTab & "SCSH=2024" & vbTab & "SLNP=5000" & vbCrLf)
            Dim results() As String = Nothing
            ' The handler runs while Form100_21 is open. The pool is asked before and after the
            ' on-demand report, so results(1) and results(3) can be compared.
            Dim seen = Answer(Sub() ClickOnItsTab(frm, "ButtonT100Demand"),
                              Sub(dlg As Form100_21) results = ResultsAfter(dlg, "btnHello", "btnPoolRequest", "btnReportT100", "btnPoolRequest"))

            Assert.Equal("Form100_21", seen.Single()("Form"))
            Assert.Contains("Hello from BTL", results(0))
            Assert.Contains("WorkerId: 12345678", results(1))
            Assert.Contains("FromDate: 01/05/2024", results(1))
            Assert.Contains("ReportingId: 1", results(2))
            Assert.Equal(1, service.Reports.Count)
            ' Once the on-demand report has answered it, the request is no longer in the pool.
            Assert.DoesNotContain("WorkerId: 12345678", results(3))
        End Using
    End Sub

    ''' <summary>
    ''' The wage forms, on a header with no notebook and the records of two employers: the pool request asks for the
    ''' second employer too, and the on-demand sample keeps MNTA and SCCH apart.
    ''' </summary>
    <Fact>
    Public Sub WageForms_PoolRequestAsksForEveryEmployer_AndTheOnDemandSampleSeparatesItsFields()
        Dim service As ReportingService.Service = Nothing
        Using StartService(service)
            ' The pending request is for employer 222222222, the second employer in the file, so
            ' only a pool request that covers every employer finds it.
            LoadRequest(service, "222222222, 12345678, 01/05/2024, 31/05/2024, דמי לידה")
            ' Each pair is a main-form button and the TYPE code its records carry. Both wage forms
            ' go through the same steps.
            For Each form In {({"ButtonWage", "101"}), ({"ButtonT100Demand", "100"})}
                ' Two records, one per employer, each ending in a tab. The header line has no
                ' SoftwareName.
                Dim frm = MainForm("<ReporterId=023456789><SoftwareUserId=user>" & vbCrLf & "TYPE=" & form(1) & vbTab & "MATK=123456789" & vbTab & vbCrLf &
                                   "TYPE=" & form(1) & vbTab & "MATK=222222222" & vbTab & vbCrLf)
                Dim strPool As String = Nothing, strData As String = Nothing
                ' The handler is typed as Form, so one lambda serves both FormWageTest and
                ' Form100_21.
                Answer(Sub() ClickOnItsTab(frm, form(0)), Sub(dlg As Form)
                                                              strPool = ResultsAfter(dlg, "btnPoolRequest").Single()
                                                              CType(Ctl(dlg, "btnAddDataOnDemand"), Button).PerformClick()
                                                              strData = Ctl(dlg, "textBoxData").Text
                                                          End Sub)
                Assert.Contains("WorkerId: 12345678", strPool)
                ' The on-demand sample must put a tab between the MNTA and SCCH fields.
                Assert.Contains("MNTA=05/09/2019" & vbTab & "SCCH=1" & vbTab, strData)
            Next
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Not every test writes strFile, so it is deleted only when it exists.
        If File.Exists(strFile) Then File.Delete(strFile)
    End Sub
End Class
