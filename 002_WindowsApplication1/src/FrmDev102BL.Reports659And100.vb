Imports System.IO
Imports System.ServiceModel
Imports WindowsApplication1.ServiceReference1

Partial Public Class FrmDev102BL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The user the added handlers sign in with, from Module1's constants.
    ''' </summary>
    Private Function NewBTLUserReq() As BTLUser
        ' Built fresh on each call from the login settings and the IsProduction switch. The
        ' handlers pass it to CheckBTLUser and then use the user that call returns for every later
        ' service call, not this request object.
        Return New BTLUser With {.LoginName = ConstLoginName, .Password = ConstPassword, .LoginId = ConstLoginId, .IsProduction = IsProduction,
                                 .CheckSum = ConstCheckSum, .SoftwareDescription = ConstSoftwareDescription, .SoftwareVersion = ConstAppVersion,
                                 .CompanySoftwareName = ConstCompanySoftwareName, .SoftwareCodeId = ConstSoftwareCodeId}
    End Function

    ''' <summary>
    ''' Credit request 659. Button2 files it, Button3 checks it and Button4 checks it and shows the
    ''' form's list of errors. The business, report data and reporter come from the report file's
    ''' "100" header, read as for form 100, and are checked one by one as Report501 checks them.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click, Button3.Click, Button4.Click
        ' Returns before a client is created, so a missing report file never reaches the Finally
        ' below.
        If Not ReportFileExists() Then Exit Sub
        Dim client As New ServiceClient
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim btluserReq = client.CheckBTLUser(NewBTLUserReq())
            If btluserReq.ErrorInfo.Exists Then
                DisplayErrorInfo(btluserReq.ErrorInfo, Nothing)
                ' Exit Sub inside Try still runs the Finally. The cursor is reset and the client
                ' closed on this exit and on every early exit that follows.
                Exit Sub
            End If
            ' Only the first line is read. An empty file gives Nothing, and the test below catches
            ' that before StartsWith could be called on it.
            Dim sLine As String = File.ReadLines(StPathfileSend, System.Text.Encoding.Default).FirstOrDefault()
            If sLine Is Nothing OrElse Not sLine.StartsWith("100") Then
                MessageBox.Show(" : אין רשומת 100 בקובץ" & StPathfileSend, "", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            End If
            Dim form100 = ChkassignToform100(New Form100, sLine)
            ' Form 659 takes form 100's ReportData and Reporter as they are. No other part of the
            ' 100 record is used.
            Dim form659 As New Form659 With {.ReportData = form100.ReportData, .Reporter = form100.Reporter}

            ' The order of these checks matters. CheckCitizen2 is given the business the service
            ' returned, and CheckReporter2 gets the reporter that holds the checked citizen. Each
            ' answer replaces what was sent, so later steps carry whatever the service filled in.
            form659.ReportData.Business = client.CheckBusiness2(btluserReq, form659.ReportData.Business)
            If form659.ReportData.Business.ErrorInfo.Exists Then
                DisplayErrorInfo(form659.ReportData.Business.ErrorInfo, Nothing)
                Exit Sub
            End If
            form659.Reporter.Citizen = client.CheckCitizen2(btluserReq, form659.ReportData.Business, form659.Reporter.Citizen)
            If form659.Reporter.Citizen.ErrorInfo.Exists Then
                DisplayErrorInfo(form659.Reporter.Citizen.ErrorInfo, Nothing)
                Exit Sub
            End If
            form659.Reporter = client.CheckReporter2(btluserReq, form659.Reporter)
            If form659.Reporter.ErrorInfo.Exists Then
                DisplayErrorInfo(form659.Reporter.ErrorInfo, Nothing)
                Exit Sub
            End If

            ' Button4 only shows what CheckReport659Form returns, even when no error exists. No
            ' filing or receipt follows.
            If sender Is Button4 Then
                DisplayErrorInfo(client.CheckReport659Form(btluserReq, form659).ErrorInfo, Nothing)
                Exit Sub
            End If
            ' Button2 files the request and Button3 only checks it. Both answers go through the
            ' same branch, so a successful check also shows a receipt.
            Dim reportReference = If(sender Is Button2, client.Report659(btluserReq, form659), client.CheckReport659(btluserReq, form659))
            If reportReference.ErrorInfo.Exists Then
                DisplayErrorInfo(reportReference.ErrorInfo, Nothing)
            Else
                DisplayReceipt(reportReference, form659.ReportData)
            End If

        Catch ex As FaultException(Of ValidationFault)
            ' The ValidationFault detail becomes an ErrorInfo. Any other exception below is
            ' wrapped the same way, so every failure shows through DisplayErrorInfo.
            DisplayErrorInfo(AssignErrorToErrorInfo(ex.Detail), Nothing)
        Catch ex As Exception
            DisplayErrorInfo(AssignErrorToErrorInfo(ex), Nothing)
        Finally
            Me.Cursor = Cursors.Default
            CloseServiceClient(client)
        End Try
    End Sub

    ''' <summary>
    ''' Asks whether report 102 or 612 was filed for the business and period typed on the tab. The
    ''' answer's reference and business name are shown on the tab; "not found" comes as an error.
    ''' </summary>
    Private Sub buttonIsReport102Exist_Click(sender As Object, e As EventArgs) Handles buttonIsReport102Exist.Click, buttonIsReport612Exist.Click
        ' Each required text box is paired with the label whose text completes the prompt. The
        ' first empty box found gets the focus, and nothing is sent.
        Dim required As New Dictionary(Of TextBox, Label) From {{textIdNumber, labelIdNumber}, {textCode, labelCode}, {textYear, labelYear},
                                                                {textMonth, labelMonth}, {textNumber, label47}, {textDbTolalL7, label59}}
        For Each kv In required
            If kv.Key.Text.Trim() = "" Then
                MessageBox.Show("נא להקיש " & kv.Value.Text, "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
                kv.Key.Focus()
                Exit Sub
            End If
        Next
        ' Cleared before the call so that a failed lookup does not leave the previous answer on
        ' the tab.
        textBox10.Text = ""
        textBoxShemMaasik3.Text = ""
        Dim client As New ServiceClient
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim btluserReq = client.CheckBTLUser(NewBTLUserReq())
            If btluserReq.ErrorInfo.Exists Then
                DisplayErrorInfo(btluserReq.ErrorInfo, Nothing)
                Exit Sub
            End If
            ' CInt and CShort throw on text that is not numeric. The check above only catches
            ' empty boxes, so such text ends in the general Catch and is shown as an error.
            Dim reportData As New ReportData With {.Number = CInt(textNumber.Text), .Code = CShort(textCode.Text), .Year = CInt(textYear.Text), .Month = CInt(textMonth.Text)}
            reportData.Business = New Business With {.IdNumber = CLng(textIdNumber.Text)}
            ' Outside production the notebook id comes from the id number: it is padded to 11
            ' digits and six digits are taken from position 5. For example, 123456789 becomes
            ' 00123456789, which gives 456789.
            If IsProduction Then
                reportData.Business.NotebookId = textNotebookId.Text
            Else
                reportData.Business.NotebookId = String.Format("{0:00000000000}", reportData.Business.IdNumber).Substring(5, 6)
            End If
            If sender Is buttonIsReport102Exist Then
                ' The service returns a ReportData that replaces the one sent. The textDbTolalL7
                ' value travels as a separate argument, not inside ReportData.
                reportData = client.IsReport102Exist(btluserReq, reportData, CInt(textDbTolalL7.Text))
            Else
                reportData = client.IsReport612Exist(btluserReq, reportData, CInt(textDbTolalL7.Text))
            End If
            If reportData.ErrorInfo.Exists Then
                DisplayErrorInfo(reportData.ErrorInfo, Nothing)
            Else
                ' On success the reference arrives in the error info's SuggestedSolution, not in a
                ' field of its own.
                textBox10.Text = reportData.ErrorInfo.SuggestedSolution
                textBoxShemMaasik3.Text = reportData.Business.Name
            End If

        Catch ex As FaultException(Of ValidationFault)
            DisplayErrorInfo(AssignErrorToErrorInfo(ex.Detail), Nothing)
        Catch ex As Exception
            DisplayErrorInfo(AssignErrorToErrorInfo(ex), Nothing)
        Finally
            Me.Cursor = Cursors.Default
            CloseServiceClient(client)
        End Try
    End Sub

    ''' <summary>
    ''' The wage forms read the tag file from StPathfileSend2: they get the file chosen on the main form.
    ''' FormWageTest sends its batches to the service only as DevKind "MONTHLY".
    ''' </summary>
    Private Sub ButtonWage_Click(sender As Object, e As EventArgs) Handles ButtonWage.Click, ButtonT100Demand.Click
        ' Only the file's existence is tested here; the wage forms read the file themselves.
        If Not File.Exists(StPathfileSend) Then
            MsgBox("קובץ קשר לא נמצא", MsgBoxStyle.MsgBoxRight, "")
            Exit Sub
        End If
        If sender Is ButtonWage Then
            ' DevKind is set before the dialog opens, so FormWageTest sees MONTHLY from its start.
            DevKind = "MONTHLY"
            FormWageTest.ShowDialog(Me)
        Else
            Form100_21.ShowDialog(Me)
        End If
    End Sub

    ''' <summary>
    ''' Form 100 from the report file: btnCheckForm100 checks it, BtnReport100 checks and files it
    ''' and shows the receipt.
    ''' </summary>
    Private Sub btnCheckForm100_Click(sender As Object, e As EventArgs) Handles btnCheckForm100.Click, BtnReport100.Click
        reporttypeDev = "100"
        If Not ReportFileExists() Then Exit Sub
        ChkmyReport100(sender Is BtnReport100)
    End Sub

    ''' <summary>
    ''' Fills Receipt100Form from the service's answer and the form 100 it answers, and shows it.
    ''' </summary>
    Private Sub DisplayReceipt100(ByVal reportReference As ReportReference, ByVal form100 As Form100)
        Dim receipt As New Receipt100Form
        ' Controls are found by name anywhere in the receipt's control tree. If a name is missing,
        ' Find returns an empty array and (0) throws, so these names must match Receipt100Form's
        ' controls.
        Dim setText = Sub(name As String, text As String) receipt.Controls.Find(name, True)(0).Text = text
        ' A form with no monthly salaries becomes an empty array. The count then shows 0 and the
        ' first and last month stay blank.
        Dim months = If(form100.EmployeeMonthSalarys100, New EmployeeMonthSalary100() {})

        setText("textBoxFormName", reportReference.FormName)
        setText("textBoxFormReference", reportReference.CloseReference)
        setText("textBoxReportDate", reportReference.ReportDateTime.ToString("dd/MM/yyyy HH:mm:ss"))
        setText("textClientReference", form100.ClientReference)
        setText("textBoxIdNumber", form100.ReportData.Business.IdNumber.ToString())
        setText("textBoxBusinessName", form100.ReportData.Business.Name)
        setText("textBoxCode", form100.ReportData.Code.ToString())
        setText("textBoxYear", form100.ReportData.Year.ToString())
        setText("textBoxMonth", form100.ReportData.Month.ToString())
        setText("textBoxNumber", form100.ReportData.Number.ToString())
        setText("textBoxCitizenIdNumber", form100.Citizen.IdNumber.ToString())
        setText("textBoxLastName", form100.Citizen.LastName)
        setText("textBoxFirstName", form100.Citizen.FirstName)
        ' The passport and Latin name boxes always get empty text; nothing from form 100 goes
        ' there.
        setText("textBoxPassportId", "")
        setText("textBoxLastNameLatin", "")
        setText("textBoxFirstNameLatin", "")
        setText("textBoxNumberFoMonths", months.Length.ToString())
        ' First and last are taken by position in the array, not by sorting. Each is shown as
        ' MM/yyyy, so month 3 is written as 03 followed by the four-digit year.
        setText("textBoxFirstMonth", If(months.Length = 0, "", String.Format("{0:00}/{1:0000}", months.First().SalaryMonth, months.First().SalaryYear)))
        setText("textBoxLastMonth", If(months.Length = 0, "", String.Format("{0:00}/{1:0000}", months.Last().SalaryMonth, months.Last().SalaryYear)))
        setText("textBoxNote", reportReference.ErrorInfo.CautionDescription)
        ' Shown modally without an owner, so this method returns only after the receipt is closed.
        receipt.ShowDialog()
    End Sub

End Class
