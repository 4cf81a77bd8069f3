' Checks and submits a payroll "100" report and queries report status through the WCF
' ServiceClient. It reads records from the fixed-width file at StPathfileSend and shows the
' service's results in message boxes or dialogs. Every service flow first validates a BTLUser with
' CheckBTLUser and passes the returned user to each later call. The flows then build request
' objects from the file, send them to successive Check* calls and stop at the first reply whose
' ErrorInfo.Exists is set. Field values parsed from the record are written into form-level
' variables such as StNumPenkas, and the request objects are built from them.
Imports System.IO
Imports System.ServiceModel
Imports WindowsApplication1.ServiceReference1

Partial Public Class FrmDev102BL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the full check chain for a form 100 built from the first line of the send file, and
    ''' submits it only when bReport is True. The order is reporter citizen, reporter, business,
    ''' reported citizen, then CheckReport100. Each call returns a replacement object that is stored
    ''' back into form100Req, so later calls see what the service sent back.
    ''' </summary>
    Private Sub ChkmyReport100(Optional ByVal bReport As Boolean = False)

        Dim form100Req As WindowsApplication1.ServiceReference1.Form100 = New WindowsApplication1.ServiceReference1.Form100
        Dim client = New ServiceReference1.ServiceClient()
        Dim btluserReq = New ServiceReference1.BTLUser()
        Dim objReader As StreamReader = Nothing

        Try
            Me.Cursor = Cursors.WaitCursor
            btluserReq.LoginName = "YOUR_LOGIN_NAME"
            btluserReq.Password = "YOUR_PASSWORD"
            btluserReq.LoginId = "YOUR_LOGIN_ID"

            btluserReq.IsProduction = IsProduction

            btluserReq.CheckSum = ""
            btluserReq.SoftwareDescription = "תוכנת שכר לדוגמה"
            btluserReq.SoftwareVersion = ConstAppVersion
            btluserReq.CompanySoftwareName = "חברת תוכנה לדוגמה בע''מ"
            btluserReq.SoftwareCodeId = "SOFTWARE_CODE_ID"

            ' The user returned here replaces the request and is the one sent on every later call,
            ' so any data the service adds to it carries forward.
            btluserReq = client.CheckBTLUser(btluserReq)
            If btluserReq.ErrorInfo.Exists Then
                DisplayError(btluserReq.ErrorInfo)
                Exit Sub
            End If

            ' Reads with Encoding.Default, the system ANSI code page, and does not detect a byte
            ' order mark. The fixed character offsets used when parsing assume one character per
            ' byte.
            objReader = New System.IO.StreamReader(StPathfileSend, System.Text.Encoding.Default, False, 512)
            Dim sLine As String = Nothing

            ' Only the first line is read. If the file is empty, ReadLine returns Nothing and the
            ' method ends without calling the service. A first line shorter than three characters
            ' makes Substring throw, which the Catch below reports.
            sLine = objReader.ReadLine
            If sLine IsNot Nothing Then
                If (sLine.Substring(0, 3) = "100") Then
                    form100Req = assignToform100(form100Req, sLine)

                    form100Req.Reporter.Citizen = client.CheckCitizen2(btluserReq, form100Req.ReportData.Business, form100Req.Reporter.Citizen)
                    If form100Req.Reporter.Citizen.ErrorInfo.Exists Then
                        client.Close()
                        DisplayError(form100Req.Reporter.Citizen.ErrorInfo)
                        Exit Sub
                    End If
                    form100Req.Reporter = client.CheckReporter2(btluserReq, form100Req.Reporter)
                    If form100Req.Reporter.ErrorInfo.Exists Then
                        client.Close()
                        DisplayError(form100Req.Reporter.ErrorInfo)
                        Exit Sub
                    End If
                    form100Req.ReportData.Business = client.CheckBusiness2(btluserReq, form100Req.ReportData.Business)
                    If form100Req.ReportData.Business.ErrorInfo.Exists Then
                        client.Close()
                        DisplayError(form100Req.ReportData.Business.ErrorInfo)
                        Exit Sub
                    End If
                    form100Req.Citizen = client.CheckCitizen2(btluserReq, form100Req.ReportData.Business, form100Req.Citizen)
                    If form100Req.Citizen.ErrorInfo.Exists Then
                        client.Close()
                        DisplayError(form100Req.Citizen.ErrorInfo)
                        Exit Sub
                    End If

                    ' CheckReport100 returns the whole form, so form100Req is replaced and its
                    ' ErrorInfo reflects this check rather than the earlier ones.
                    form100Req = client.CheckReport100(btluserReq, form100Req)

                    If form100Req.ErrorInfo.Exists Then
                        client.Close()
                        DisplayErrorInfo(form100Req.ErrorInfo, Nothing)
                        Exit Sub
                    End If
                    Dim rr100Data As ServiceReference1.ReportReference = New ServiceReference1.ReportReference
                    ' With bReport False the method stops after the check and shows
                    ' form100Req.ErrorInfo through DisplayErrorInfo. With True it sends Report100
                    ' and shows either the error or the receipt.
                    If bReport Then
                        rr100Data = client.Report100(btluserReq, form100Req)
                        client.Close()
                        If rr100Data.ErrorInfo.Exists Then DisplayErrorInfo(rr100Data.ErrorInfo, Nothing) Else DisplayReceipt100(rr100Data, form100Req)
                        Exit Sub
                    End If
                    client.Close()
                    DisplayErrorInfo(form100Req.ErrorInfo, Nothing)
                    Exit Sub
                End If
            End If

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show("Exception error in client.CheckReport100: " + ex.Message + ", " + ex.Source)

        Finally
            ' Runs after the Catch, so on an exception the cursor ends as Arrow even though the
            ' Catch set it to Default.
            Me.Cursor = Cursors.Arrow
            If objReader IsNot Nothing Then objReader.Close()

            Try
                client.Close()
            Catch ex As Exception
                client.Abort()
                MessageBox.Show("Exception error in client" + ex.Message + ", " + ex.Source)

            End Try

        End Try
    End Sub


    ''' <summary>
    ''' Sets reporttypeDev to "100" before any other step. It also verifies that the send file
    ''' exists, so ChkIsForm100Exist never opens a missing path from this button.
    ''' </summary>
    Private Sub btnIsForm100Exist_Click(sender As Object, e As EventArgs) Handles btnIsForm100Exist.Click

        reporttypeDev = "100"
        Try
            Me.Cursor = Cursors.WaitCursor
            If Not File.Exists(StPathfileSend) Then
                MessageBox.Show(" : קובץ דיווח לא קיים" & StPathfileSend, "", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            End If

            ChkIsForm100Exist()
            ' Shown whenever ChkIsForm100Exist returns, whether it succeeded or not. That method
            ' catches its own exceptions, so this message also follows an error dialog.
            MessageBox.Show(StPathfileSend & " : סוף בדיקת דיווח", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show("Exception error : " + ex.Message + ", " + ex.Source)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Parses one fixed-width form 100 record into form-level variables and into the passed
    ''' Form100, then returns that same object. The offsets are zero-based Substring positions. For
    ''' example, the year is 4 characters at 112 and the month 2 characters at 110. Any field that
    ''' is too short or not numeric throws a conversion or range exception to the caller.
    ''' </summary>
    Private Function ChkassignToform100(ByVal form100 As ServiceReference1.Form100, ByVal Stinput As String) As ServiceReference1.Form100
        ' The report number is always set to 1 here and is not read from the record.
        IntNumDoch = 1
        ShCodDoch = Convert.ToInt16(Stinput.Substring(105, 1))
        IntYearDoch = Convert.ToInt32(Stinput.Substring(112, 4))
        IntMonthDoch = Convert.ToInt32(Stinput.Substring(110, 2))
        StTikNekuyemDoch = Convert.ToInt64(Stinput.Substring(718, 11))
        StNameMaasikDoch = Trim(Stinput.Substring(752, 40))
        StNumPenkas = Trim(Stinput.Substring(729, 13))
        StExternalBusinesNum = Trim(Stinput.Substring(428, 10))

        StLastNameSend = Trim(Stinput.Substring(534, 20))
        StFirstNameSend = Trim(Stinput.Substring(554, 20))
        IntNumIdSend = Convert.ToInt32(Stinput.Substring(574, 9))
        ' The one-character string is compared with the number 0 through implicit conversion. "0"
        ' gives the first letter, any other digit gives the second, and a non-digit throws.
        StGenderSend = IIf(Stinput.Substring(583, 1) = 0, "ז", "נ")
        ' The birth date is stored as yyyyMMdd at offset 584. A date that does not exist, such as
        ' day 31 in a 30-day month, makes the Date constructor throw.
        DtBirthDaySend = New Date(CInt(Stinput.Substring(584, 4)), CInt(Stinput.Substring(588, 2)), CInt(Stinput.Substring(590, 2)))
        StEmail102Send = Trim(Stinput.Substring(592, 50))
        StCompanyNameSend = Trim(Stinput.Substring(642, 40))
        IntNumTel1Send = CInt(Stinput.Substring(682, 15))
        ShKedomet1Send = CShort(Stinput.Substring(697, 3))
        IntNumTel2Send = CInt(Stinput.Substring(700, 15))
        ShKedomet2Send = CShort(Stinput.Substring(715, 3))

        form100.ReportedSoftware = New ReportedSoftware
        form100.ReportedSoftware.SoftwareDescription = "תוכנת שכר לדוגמה"
        form100.ReportedSoftware.SoftwareVersion = ConstAppVersion
        form100.ReportedSoftware.CompanySoftwareName = "חברת תוכנה לדוגמה בע''מ"
        form100.ReportedSoftware.SoftwareCodeId = "SOFTWARE_CODE_ID"

        form100.Reporter = New ServiceReference1.Reporter    'מגיש דוח
        form100.Reporter.Citizen = New ServiceReference1.Citizen    'אזרח מגיש דוח
        form100.Reporter.Citizen.LastName = StLastNameSend
        form100.Reporter.Citizen.FirstName = StFirstNameSend
        form100.Reporter.Citizen.IdNumber = IntNumIdSend
        form100.Reporter.Citizen.Gender = StGenderSend
        form100.Reporter.Citizen.BirthDay = DtBirthDaySend
        form100.Reporter.Email = StEmail102Send
        form100.Reporter.CompanyName = StCompanyNameSend
        form100.Reporter.ClarificationPhone = New ServiceReference1.Phone
        form100.Reporter.ClarificationPhone.Number = IntNumTel1Send
        form100.Reporter.ClarificationPhone.Prefix = ShKedomet1Send
        form100.Reporter.AdditionalPhone = New ServiceReference1.Phone
        form100.Reporter.AdditionalPhone.Number = IntNumTel2Send
        form100.Reporter.AdditionalPhone.Prefix = ShKedomet2Send
        form100.Citizen = New ServiceReference1.Citizen    'אזרח שם מוגש הדוח
        ' The reported citizen's fields come from the start of the record. The last name is at 14
        ' and the first name at 34, each 20 characters, and the ID is 9 digits at 54.
        form100.Citizen.FirstName = Trim(Stinput.Substring(34, 20))
        form100.Citizen.LastName = Trim(Stinput.Substring(14, 20))
        form100.Citizen.IdNumber = Convert.ToInt32(Stinput.Substring(54, 9))
        form100.Citizen.Gender = Stinput.Substring(63, 1)
        form100.Citizen.BirthDay = New Date(CInt(Stinput.Substring(64, 4)), CInt(Stinput.Substring(68, 2)), CInt(Stinput.Substring(70, 2)))
        form100.Citizen.ExternalCitizenID = ""
        form100.ReportData = New ServiceReference1.ReportData
        form100.ReportData.Business = New ServiceReference1.Business
        form100.ReportData.Business.IdNumber = StTikNekuyemDoch
        form100.ReportData.Business.Name = StNameMaasikDoch
        form100.ReportData.Business.EntityID = 0
        form100.ReportData.Business.IRSIdNumber = 0
        form100.ReportData.Business.ExternalBusinesID = StExternalBusinesNum
        ' In production the notebook ID is the 13-character field from the file. Otherwise it is
        ' derived from the business ID.
        If IsProduction Then
            form100.ReportData.Business.NotebookId = StNumPenkas
        Else
            ' The business ID is zero-padded to 11 digits and characters 5 to 10 are taken. For
            ' example, 12345678 becomes "00012345678", which yields "345678".
            form100.ReportData.Business.NotebookId = String.Format("{0:00000000000}", form100.ReportData.Business.IdNumber).Substring(5, 6)
        End If
        form100.ReportData.Year = IntYearDoch
        form100.ReportData.Month = IntMonthDoch
        form100.ReportData.Code = ShCodDoch
        form100.ReportData.Number = IntNumDoch
        ' The reference joins the business ID padded to 10 digits, the citizen ID padded to 9, the
        ' year padded to 4, and the month and code padded to 2 each. That gives 27 characters when
        ' no value exceeds its width. For example, month 5 and code 1 end it with "0501". A
        ' business ID longer than 10 digits is written in full, which makes the result longer.
        form100.ClientReference = String.Format("{0:0000000000}{1:000000000}{2:0000}{3:00}{4:00}", form100.ReportData.Business.IdNumber, form100.Citizen.IdNumber, form100.ReportData.Year, form100.ReportData.Month, form100.ReportData.Code)

        Return form100

    End Function

    ''' <summary>
    ''' Asks the service whether a form 100 built from the first line of the send file already
    ''' exists. Only the business is checked first, unlike ChkmyReport100, which also checks the
    ''' reporter and both citizens.
    ''' </summary>
    Public Sub ChkIsForm100Exist()
        Dim form100Req As WindowsApplication1.ServiceReference1.Form100 = New WindowsApplication1.ServiceReference1.Form100

        Dim client = New ServiceReference1.ServiceClient()

        Dim btluserReq = New ServiceReference1.BTLUser()
        Dim objReader As StreamReader = Nothing

        Try
            Me.Cursor = Cursors.WaitCursor
            btluserReq.LoginName = "YOUR_LOGIN_NAME"
            btluserReq.Password = "YOUR_PASSWORD"
            btluserReq.LoginId = "YOUR_LOGIN_ID"

            btluserReq.IsProduction = IsProduction

            btluserReq.CheckSum = ""
            btluserReq.SoftwareDescription = "תוכנת שכר לדוגמה"
            btluserReq.SoftwareVersion = ConstAppVersion
            btluserReq.CompanySoftwareName = "חברת תוכנה לדוגמה בע''מ"
            btluserReq.SoftwareCodeId = "SOFTWARE_CODE_ID"

            btluserReq = client.CheckBTLUser(btluserReq)
            If btluserReq.ErrorInfo.Exists Then
                DisplayError(btluserReq.ErrorInfo)
                Exit Sub
            End If

            objReader = New System.IO.StreamReader(StPathfileSend, System.Text.Encoding.Default, False, 512)
            Dim sLine As String = Nothing

            sLine = objReader.ReadLine
            If sLine IsNot Nothing Then
                If (sLine.Substring(0, 3) = "100") Then
                    ' Uses ChkassignToform100, which fills the reporter, business and report
                    ' period that IsReport100Exist needs.
                    form100Req = ChkassignToform100(form100Req, sLine)
                    form100Req.ReportData.Business = client.CheckBusiness2(btluserReq, form100Req.ReportData.Business)
                    If form100Req.ReportData.Business.ErrorInfo.Exists Then
                        client.Close()
                        DisplayError(form100Req.ReportData.Business.ErrorInfo)
                        Exit Sub
                    End If
                    form100Req = client.IsReport100Exist(btluserReq, form100Req)

                    If form100Req.ErrorInfo.Exists Then
                        client.Close()
                        DisplayErrorInfo(form100Req.ErrorInfo, Nothing)
                    Else
                        ' On success the service's SuggestedSolution text is shown together with
                        ' the reference it returned on the form.
                        MessageBox.Show(form100Req.ErrorInfo.SuggestedSolution + " " + form100Req.Reference)
                    End If
                    Exit Sub
                End If
            End If

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show("Exception error in client.CheckReport100: " + ex.Message + ", " + ex.Source)

        Finally
            Me.Cursor = Cursors.Arrow
            If objReader IsNot Nothing Then objReader.Close()

            ' When Close throws, for instance on a faulted channel, the client is aborted and the
            ' error is reported here instead of escaping the Finally.
            Try
                client.Close()
            Catch ex As Exception
                client.Abort()
                MessageBox.Show("Exception error in client" + ex.Message + ", " + ex.Source)

            End Try

        End Try
    End Sub

    ''' <summary>
    ''' Copies a StatementStatusReport into a new StatementStatusReportForm, fills its grid and
    ''' shows it modally. Controls are found by name. A missing name returns Nothing, and the
    ''' following property access then throws.
    ''' </summary>
    Private Sub DisplayStatementStatusReportForm(ByVal statementStatusReport As StatementStatusReport, ByVal MaxRowsToDisplay As Integer)
        Dim StatementStatusReportForm As New StatementStatusReportForm

        StatementStatusReportForm.Controls("textBoxIdNumber").Text = statementStatusReport.Business.IdNumber.ToString

        StatementStatusReportForm.Controls("textBoxBusinessName").Text = statementStatusReport.Business.Name

        StatementStatusReportForm.Controls("textBoxFromMonth").Text = statementStatusReport.FromDate.ToString("MM/yyyy")
        StatementStatusReportForm.Controls("textBoxToMonth").Text = statementStatusReport.ToDate.ToString("MM/yyyy")
        ' The placeholders are swapped on purpose: {1} is the from-month and {0} is the to-month,
        ' so the title reads from-month first.
        StatementStatusReportForm.Controls("labelFrmTitel").Text = String.Format("מצב הדיווחים/קביעות בהעדר דיווח בחודשים {1} עד {0}", StatementStatusReportForm.Controls("textBoxToMonth").Text, StatementStatusReportForm.Controls("textBoxFromMonth").Text)
        StatementStatusReportForm.Controls("textDate").Text = statementStatusReport.StatusDate.ToString("dd/MM/yyyy HH:mm:ss")
        StatementStatusReportForm.Controls("textBoxCautionDescription").Text = statementStatusReport.ErrorInfo.CautionDescription
        StatementStatusReportForm.Controls("textBoxCautionDescription").Focus()
        Dim dataGridView1 = New DataGridView

        dataGridView1 = CType(StatementStatusReportForm.Controls("dataGridView1"), DataGridView)



        ''מוריד גם עתודות




        statementStatusReport.ReportStatuses = Linq.Enumerable.ToArray(Linq.Enumerable.Where(statementStatusReport.ReportStatuses, Function(x) x.ReportStstusCode <> "ע"))

        Dim iRow As Integer = 0
        Dim tempSumHeight As Integer = 0
        For Each status As ReportStatus In statementStatusReport.ReportStatuses

            dataGridView1.Rows.Add()
            dataGridView1.Rows(iRow).Cells("PopulationDescription").Value = status.ReportPopulationDescription
            dataGridView1.Rows(iRow).Cells("StstusDescription").Value = status.ReportStstusDescription
            dataGridView1.Rows(iRow).Cells("RoportNumber").Value = status.Number
            dataGridView1.Rows(iRow).Cells("CodeDescription").Value = status.CodeDescription
            dataGridView1.Rows(iRow).Cells("CodeDescription").ToolTipText = status.CodeDescription
            dataGridView1.Rows(iRow).Cells("MonthYear").Value = String.Format("{0:0000} / {1:00}", status.Year, status.Month)
            dataGridView1.Rows(iRow).Cells("iNo").Value = statementStatusReport.ReportStatuses.Count - iRow
            ' Year*12 is always even, so the parity follows the month alone. Month 5 is shaded
            ' Beige and month 6 is not, which alternates the shading from month to month.
            Dim isOdd As Boolean = (status.Month + status.Year * 12) Mod 2 <> 0
            For Each dataGridViewCell As DataGridViewCell In dataGridView1.Rows(iRow).Cells
                If isOdd Then
                    dataGridViewCell.Style.BackColor = Color.Beige
                End If
                ' Status codes not listed here keep the grid's default fore colour. The background
                ' shading above applies whatever the code.
                Select Case status.ReportStstusCode
                    Case "ח"
                        dataGridViewCell.Style.ForeColor = Color.Purple
                    Case "ק"
                        dataGridViewCell.Style.ForeColor = Color.Red
                    Case "ש"
                        dataGridViewCell.Style.ForeColor = Color.Blue
                    Case "ת"
                        dataGridViewCell.Style.ForeColor = Color.Green
                    Case "ל"
                        dataGridViewCell.Style.ForeColor = Color.Black


                End Select
            Next

            iRow += 1
        Next
        dataGridView1.Sort(dataGridView1.Columns("iNo"), System.ComponentModel.ListSortDirection.Ascending)
        ' The grid and form grow by one row height for each row, capped at MaxRowsToDisplay. For
        ' example, 4 rows of 22 pixels with a cap of 11 add 88 pixels.
        tempSumHeight = dataGridView1.Rows(0).Height * Math.Min(MaxRowsToDisplay, dataGridView1.Rows.Count)

        dataGridView1.Height += tempSumHeight
        StatementStatusReportForm.Height += tempSumHeight
        System.Media.SystemSounds.Beep.Play()
        StatementStatusReportForm.ShowDialog()

    End Sub
    ''' <summary>
    ''' Builds a status request for the business named in the send file and shows the service's
    ''' status report. The request goes through CheckBTLUser, CheckBusiness2 and
    ''' GetStatementStatusReport in that order, stopping at the first reply that reports an error.
    ''' </summary>
    Private Sub btnReportStatus_Click(sender As Object, e As EventArgs) Handles btnReportStatus.Click
        Dim client = New ServiceClient()
        Dim statementStatusReport As StatementStatusReport
        Dim objReader As StreamReader
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim btluserReq = New BTLUser()
            btluserReq.LoginName = "YOUR_LOGIN_NAME"
            btluserReq.Password = "YOUR_PASSWORD"
            btluserReq.LoginId = "YOUR_LOGIN_ID"

            btluserReq.IsProduction = IsProduction

            btluserReq.CheckSum = ""
            btluserReq.SoftwareDescription = "תוכנת שכר לדוגמה"
            btluserReq.SoftwareVersion = ConstAppVersion
            btluserReq.CompanySoftwareName = "חברת תוכנה לדוגמה בע''מ"
            btluserReq.SoftwareCodeId = "SOFTWARE_CODE_ID"

            btluserReq = client.CheckBTLUser(btluserReq)
            If btluserReq.ErrorInfo.Exists Then
                client.Close()
                DisplayErrorInfo(btluserReq.ErrorInfo, Nothing)
                Exit Sub
            End If
            NikuyVariables()


            ' Runs after the user check, so a missing file is reported only once the service has
            ' accepted the user.
            If Not File.Exists(StPathfileSend) Then
                MessageBox.Show(" : קובץ דיווח לא קיים" & StPathfileSend, "", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            End If

            statementStatusReport = New StatementStatusReport

            statementStatusReport.Business = New Business

            objReader = New System.IO.StreamReader(StPathfileSend, System.Text.Encoding.Default, False, 512)
            Dim sLine As String = Nothing
            ' Scans line by line for the first record starting with "0000000001". That record
            ' supplies the business ID (11 digits at 10), the notebook number (13 characters at
            ' 21) and the name (40 characters at 44). If no line matches, the business keeps its
            ' default values.
            Do
                sLine = objReader.ReadLine
                If sLine IsNot Nothing Then
                    If (sLine.Substring(0, 10) = "0000000001") Then
                        statementStatusReport.Business.IdNumber = Convert.ToInt64(sLine.Substring(10, 11))
                        statementStatusReport.Business.Name = Trim(sLine.Substring(44, 40))
                        StNumPenkas = Trim(sLine.Substring(21, 13))
                        Exit Do
                    End If

                End If
            Loop Until sLine Is Nothing
            objReader.Close()
            ' Uses the same notebook ID rule as ChkassignToform100. In production it takes the
            ' file's value, otherwise it takes characters 5 to 10 of the business ID padded to 11
            ' digits.
            If btluserReq.IsProduction Then
                statementStatusReport.Business.NotebookId = StNumPenkas
            Else
                statementStatusReport.Business.NotebookId = String.Format("{0:00000000000}", statementStatusReport.Business.IdNumber).Substring(5, 6)
            End If
            statementStatusReport.Business = client.CheckBusiness2(btluserReq, statementStatusReport.Business)

            If statementStatusReport.Business.ErrorInfo.Exists Then
                client.Close()
                DisplayErrorInfo(statementStatusReport.Business.ErrorInfo, Nothing)
                Exit Sub
            End If

            statementStatusReport = client.GetStatementStatusReport(btluserReq, statementStatusReport)
            If statementStatusReport.ErrorInfo.Exists Then

                client.Close()
                DisplayErrorInfo(statementStatusReport.ErrorInfo, Nothing)
                Exit Sub

            End If
            client.Close()

            ' Shows the report with the grid growth capped at 11 rows.
            DisplayStatementStatusReportForm(statementStatusReport, 11)


        Catch ex As FaultException(Of ValidationFault)
            client.Close()
            Me.Cursor = Cursors.Default
            DisplayErrorInfo(AssignErrorToErrorInfo(ex.Detail), Nothing)

        Catch ex As TimeoutException
            client.Abort()
            Me.Cursor = Cursors.Default
            DisplayErrorInfo(AssignErrorToErrorInfo(ex), Nothing)

        Catch ex As FaultException
            client.Close()
            Me.Cursor = Cursors.Default
            DisplayErrorInfo(AssignErrorToErrorInfo(ex), Nothing)

        Catch ex As CommunicationException
            client.Abort()
            Me.Cursor = Cursors.Default
            DisplayErrorInfo(AssignErrorToErrorInfo(ex), Nothing)

        Catch ex As Exception
            client.Close()
            Me.Cursor = Cursors.Default
            DisplayErrorInfo(AssignErrorToErrorInfo(ex), Nothing)

        Finally
            Me.Cursor = Cursors.Default

            CloseServiceClient(client)

        End Try

    End Sub

    ''' <summary>
    ''' Opens the default instance of FrmTviaaLmiluiem modally, and only when the send file exists.
    ''' </summary>
    Private Sub BtnTviaaLmiluiem_Click(sender As Object, e As EventArgs) Handles BtnTviaaLmiluiem.Click

        If Not File.Exists(StPathfileSend) Then
            MsgBox("קובץ קשר לא נמצא", MsgBoxStyle.MsgBoxRight, "")
            Exit Sub
        End If
        FrmTviaaLmiluiem.ShowDialog()
    End Sub
End Class
