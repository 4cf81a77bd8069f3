' Lets the form check data with a remote web service: it signs in a user, checks the reporter and
' the business, then lists the report requests waiting for that business. Reporter details come
' from a database table, and business details come from a header row of the send file whose path
' is in StPathfileSend. That same path is handed to the feedback and request dialogs, and
' FrmCaptionMasik reads tag values from the file to set the window title. Every service call takes
' the user object returned by CheckBTLUser, so sign-in must come first.
Imports WindowsApplication1.ServiceReference1
Imports System.ServiceModel
Imports System.Text

Partial Public Class FrmDev102BL
    Inherits System.Windows.Forms.Form

    Private Sub btnGetRequestsList_Click(sender As Object, e As EventArgs) Handles btnGetRequestsList.Click
        Dim service As New ServiceReference1.ServiceClient
        ' These are declared without a type and late-bound; "" means "not opened yet", so the
        ' Finally block can tell an open object apart by its type.
        Dim oDB, oDBs, rsLast
        oDB = ""
        oDBs = ""
        rsLast = ""
        dataGridRequestsList.Visible = False
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim user As New BTLUser
            user.LoginName = "<LOGIN_NAME>"
            user.Password = "<PASSWORD>"
            user.LoginId = "<LOGIN_ID>"
            user.IsProduction = IsProduction
            user.CheckSum = ""
            user.SoftwareDescription = "תוכנה לדוגמה"
            user.SoftwareVersion = ConstAppVersion
            user.CompanySoftwareName = "חברת תוכנה לדוגמה"
            user.SoftwareCodeId = "<SOFTWARE_CODE_ID>"
            ' The service returns a new user object, which replaces the local one and is passed to
            ' every later call; a reported error ends the work early, and Exit Try still runs
            ' Finally.
            user = service.CheckBTLUser(user)
            If user.ErrorInfo.Exists Then
                service.Close()
                DisplayErrorInfo(user.ErrorInfo, Nothing)
                Exit Try
            End If

            oDB = GetDBEngine()

            oDBs = oDB.OpenDatabase(Module1.ApplicationExecutablePath, False, False, "; pwd=<DB_PASSWORD>")
            rsLast = oDBs.OpenRecordset("TbNtunimLMarekit")

            Dim oReporter As New Reporter
            Dim bitem As Business
            oReporter.Citizen = New Citizen()
            oReporter.Citizen.LastName = Trim(rsLast.Fields("TbLastSendBL").Value)
            oReporter.Citizen.FirstName = Trim(rsLast.Fields("TbFirstSendBL").Value)
            oReporter.Citizen.IdNumber = Trim(rsLast.Fields("TbNumIdSendBL").Value)
            ' A field value of 0 selects the first code; any other value selects the second.
            oReporter.Citizen.Gender = IIf(rsLast.Fields("TbGenderSendBL").Value = 0, "ז", "נ")
            Dim bdate As Date = Nothing
            bdate = rsLast.Fields("TbBirthdaySendBL").Value
            ' Rebuilding the date from year, month and day drops any time of day stored in the
            ' field.
            oReporter.Citizen.BirthDay = New Date(bdate.Year, bdate.Month, bdate.Day)
            oReporter.Email = Trim(rsLast.Fields("TbEmailSendBL").Value)
            oReporter.CompanyName = Trim(rsLast.Fields("TbComanyNameSendBL").Value)
            oReporter.ClarificationPhone = New Phone()
            ' An empty phone or prefix field becomes 0; a non-numeric value throws a
            ' FormatException, which the general handler catches.
            oReporter.ClarificationPhone.Number = Convert.ToInt32(IIf(Trim(rsLast.Fields("TbTel1SendBL").Value = ""), 0, Trim(rsLast.Fields("TbTel1SendBL").Value)))
            oReporter.ClarificationPhone.Prefix = Convert.ToInt16(IIf(Trim(rsLast.Fields("TbKidomit1SendBL").Value = ""), 0, Trim(rsLast.Fields("TbKidomit1SendBL").Value)))
            oReporter.AdditionalPhone = New Phone()
            oReporter.AdditionalPhone.Number = Convert.ToInt32(IIf(Trim(rsLast.Fields("TbTel2SendBL").Value = ""), 0, Trim(rsLast.Fields("TbTel2SendBL").Value)))
            oReporter.AdditionalPhone.Prefix = Convert.ToInt16(IIf(Trim(rsLast.Fields("TbTelKidomit2SendBL").Value = ""), 0, Trim(rsLast.Fields("TbTelKidomit2SendBL").Value)))

            oReporter = service.CheckReporter2(user, oReporter)

            If oReporter.ErrorInfo.Exists Then
                service.Close()
                DisplayErrorInfo(oReporter.ErrorInfo, Nothing)
                Exit Try
            End If

            ' After closing, both variables are reset to "" so the Finally block does not close
            ' them a second time.
            rsLast.Close()
            oDBs.Close()
            rsLast = ""
            oDBs = ""

            bitem = New Business
            Using oStreamReader As New IO.StreamReader(StPathfileSend, System.Text.Encoding.Default, False, 512)
            Dim RowValue As String = Nothing

            Do
                RowValue = oStreamReader.ReadLine

                If RowValue Is Nothing Then
                Else
                    ' The header row is fixed-width: characters 0-9 are the marker, 10-20 the
                    ' business id, 21-33 the notebook number and 44-83 the name, so the row must
                    ' be at least 84 characters long. Reading stops at the first matching row; if
                    ' none is found, bitem keeps its defaults.
                    If RowValue.Substring(0, 10) = "0000000001" Then
                        bitem.IdNumber = Convert.ToInt64(RowValue.Substring(10, 11))
                        bitem.Name = Trim(RowValue.Substring(44, 40))
                        StNumPenkas = Trim(RowValue.Substring(21, 13))
                        bitem.NotebookId = StNumPenkas
                        Exit Do
                    End If
                End If

            Loop While Not RowValue Is Nothing
            End Using

            ' In production the notebook id read from the file is kept. Otherwise it is built from
            ' the business id: 123456789 is padded to "00123456789", and Substring(5, 6) gives
            ' "456789".
            If user.IsProduction Then
                bitem.NotebookId = bitem.NotebookId
            Else
                bitem.NotebookId = (String.Format("{0:00000000000}", bitem.IdNumber)).Substring(5, 6)
            End If

            bitem = service.CheckBusiness2(user, bitem)

            If bitem.ErrorInfo.Exists Then
                CloseServiceClient(service)
                DisplayErrorInfo(bitem.ErrorInfo, Nothing)
                Exit Try
            End If

            ' GetRequestsList takes an array of businesses; here it holds just this one.
            Dim arBusinesses(0) As Business
            arBusinesses(0) = bitem

            dataGridRequestsList.Rows.Clear()
            Application.DoEvents()

            Dim reportRequestsLists(-1) As ReportRequestsList
            reportRequestsLists = service.GetRequestsList(user, oReporter, arBusinesses)

            ' An empty result shows a message; the error flag is checked on the first list only.
            If reportRequestsLists.Count = 0 Then
                MessageBox.Show("לא נמצאו בקשות לדיווח")
                Exit Try
            ElseIf reportRequestsLists(0).ErrorInfo.Exists Then
                CloseServiceClient(service)
                DisplayErrorInfo(reportRequestsLists(0).ErrorInfo, Nothing)
                Exit Try
            Else
                dataGridRequestsList.Visible = True
            End If

            ' The row index i keeps counting across all lists, because each Rows.Add appends one
            ' row to the grid, which was cleared earlier.
            Dim i As Integer = 0
            For Each requestsList As ReportRequestsList In reportRequestsLists
                For Each item As ReportRequest In requestsList.ListOfReportRequests
                    dataGridRequestsList.Rows.Add()
                    dataGridRequestsList.Rows(i).Cells("RequestBusinessNumber").Value = requestsList.Business.IdNumber
                    dataGridRequestsList.Rows(i).Cells("RequestCustomerID").Value = item.IdNumber
                    dataGridRequestsList.Rows(i).Cells("RequestType").Value = item.ReportType
                    dataGridRequestsList.Rows(i).Cells("RequestFromDate").Value = item.FromDatePeriod.ToString("dd/MM/yyyy")
                    dataGridRequestsList.Rows(i).Cells("RequestToDate").Value = item.ToDatePeriod.ToString("dd/MM/yyyy")
                    dataGridRequestsList.Rows(i).Cells("RequestGviaOrGimla").Value = item.GviaOrGimla
                    dataGridRequestsList.Rows(i).Cells("RequestPurpose").Value = item.Purpose
                    Application.DoEvents()
                    i = i + 1
                Next
            Next

        Catch ex As FaultException(Of ValidationFault)
            service.Close()
            Me.Cursor = Cursors.Default
            DisplayErrorInfo(AssignErrorToErrorInfo(ex.Detail), Nothing)
        Catch ex As TimeoutException
            service.Abort()
            Me.Cursor = Cursors.Default
            DisplayErrorInfo(AssignErrorToErrorInfo(ex), Nothing)
        Catch ex As FaultException
            service.Close()
            Me.Cursor = Cursors.Default
            DisplayErrorInfo(AssignErrorToErrorInfo(ex), Nothing)
        Catch ex As CommunicationException
            service.Abort()
            Me.Cursor = Cursors.Default
            DisplayErrorInfo(AssignErrorToErrorInfo(ex), Nothing)
        Catch ex As Exception
            service.Close()
            Me.Cursor = Cursors.Default
            DisplayErrorInfo(AssignErrorToErrorInfo(ex), Nothing)
        Finally
            ' This runs on every exit path, including Exit Try, so it resets the cursor and
            ' releases whatever is still open.
            Me.Cursor = Cursors.Default
            If Not TypeOf rsLast Is String Then rsLast.Close()
            If Not TypeOf oDBs Is String Then oDBs.Close()
            service.Close()
        End Try

    End Sub

    Private Sub CmdFeedback100Monthly_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdFeedback100Monthly.Click
        Dim pDialogResult As DialogResult = DialogResult.None

        ' The path is set before ShowDialog so that the dialog works on the same send file as this
        ' form.
        FrmFeedBack.StPathfileSend = StPathfileSend
        pDialogResult = FrmFeedBack.ShowDialog(Me)

        If pDialogResult = DialogResult.OK Then
        End If

    End Sub

    Private Sub CmdRequest100Demand_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdRequest100Demand.Click
        Dim pDialogResult As DialogResult = DialogResult.None

        ' The path is handed over in the same way as for the feedback dialog, before the form is
        ' shown modally.
        FrmRequest.StPathfileSend = StPathfileSend
        pDialogResult = FrmRequest.ShowDialog(Me)

        If pDialogResult = DialogResult.OK Then
        End If

    End Sub

    ''' <summary>
    ''' The whole file is scanned, but only lines that contain "&lt;ReporterId=" are examined; if a
    ''' tag appears on more than one such line, the last value found wins.
    ''' </summary>
    Public Sub FrmCaptionMasik()
        Dim StNumPenkasTmp As String
        Dim StCompanyIdTmp As String
        Dim StCompanyNameTmp As String
        Dim oStreamReader As New IO.StreamReader(StPathfileSend, System.Text.Encoding.Default, False, 512)
        Dim RowValue As String = Nothing
        Dim Posinput As Integer = 0, PosStart As Integer = 0, PosEnd As Integer = 0

        StNumPenkasTmp = ""
        StCompanyIdTmp = ""
        StCompanyNameTmp = ""
        Dim StTikOrNo As String = ""

        Try
        Do
            RowValue = oStreamReader.ReadLine
            ' At end of file RowValue is Nothing, and InStr returns 0 for it, so the loop ends
            ' without the inner check being reached.
            If InStr(1, RowValue, "<ReporterId=") <> 0 Then
                If RowValue Is Nothing Then
                Else

                    If InStr(1, RowValue, "<EmployerId=") <> 0 Then
                        ' The value runs from the "=" to the next ">". For "<EmployerId=123>",
                        ' PosStart is 12 and PosEnd is 16, so Mid(RowValue, 13, 3) returns "123".
                        Posinput = InStr(1, RowValue, "<EmployerId=")
                        PosStart = InStr(Posinput, RowValue, "=")
                        PosEnd = InStr(PosStart, RowValue, ">")
                        StNumPenkasTmp = Mid(RowValue, PosStart + 1, PosEnd - (PosStart + 1))
                    End If

                    If InStr(1, RowValue, "<EmployerNumber=") <> 0 Then
                        Posinput = InStr(1, RowValue, "<EmployerNumber=")
                        PosStart = InStr(Posinput, RowValue, "=")
                        PosEnd = InStr(PosStart, RowValue, ">")
                        StCompanyIdTmp = Mid(RowValue, PosStart + 1, PosEnd - (PosStart + 1))
                    End If

                    If InStr(1, RowValue, "<EmployerName=") <> 0 Then
                        Posinput = InStr(1, RowValue, "<EmployerName=")
                        PosStart = InStr(Posinput, RowValue, "=")
                        PosEnd = InStr(PosStart, RowValue, ">")
                        StCompanyNameTmp = Mid(RowValue, PosStart + 1, PosEnd - (PosStart + 1))
                    End If

                    If InStr(1, RowValue, "<CountTikim=") <> 0 Then
                        Posinput = InStr(1, RowValue, "<CountTikim=")
                        PosStart = InStr(Posinput, RowValue, "=")
                        PosEnd = InStr(PosStart, RowValue, ">")
                        StTikOrNo = Mid(RowValue, PosStart + 1, PosEnd - (PosStart + 1))
                    End If
                End If
            End If
        Loop While Not RowValue Is Nothing
        Finally
            ' The reader is closed even when reading throws.
            oStreamReader.Close()
        End Try

        ' Only a CountTikim value of exactly "1" shows the employer details in the title; any
        ' other value, or a missing tag, shows the fixed text.
        If StTikOrNo = "1" Then
            Me.Text = ("תיק ניכויים: " + Trim(StNumPenkasTmp) + "  מספר חברה: " + Trim(StCompanyIdTmp)) + "  שם חברה: " + Trim(StCompanyNameTmp)
        Else
            Me.Text = "בדיקת משוב לאחר דיווח 100 חודשי/בדיקת מאגר הבקשות בביטוח לאומי הממתינות לדיווח 100 ייעודי"
        End If
    End Sub

End Class
