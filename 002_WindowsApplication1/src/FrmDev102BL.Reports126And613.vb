Imports System.IO
Imports System.ServiceModel
Imports WindowsApplication1.ServiceReference1

''' <summary>
''' Tab 7 (report 126 and its feedback), tab 8 (unpaid leave 613) and the saved receipts and
''' feedback files.
''' </summary>
Partial Public Class FrmDev102BL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The businesses of the 126 file: each "0000000001" record, read at the offsets
    ''' btnGetRequestsList reads (id at 10, notebook at 21, name at 44).
    ''' </summary>
    Private Function Businesses126() As List(Of Business)
        Dim lstBusinesses As New List(Of Business)
        For Each RowValue As String In File.ReadAllLines(StPathfileSend, System.Text.Encoding.Default)
            If RowValue.StartsWith("0000000001") Then
                Dim bitem As New Business With {.IdNumber = Convert.ToInt64(RowValue.Substring(10, 11)), .NotebookId = Trim(RowValue.Substring(21, 13)), .Name = Trim(RowValue.Substring(44, 40))}
                If Not IsProduction Then bitem.NotebookId = String.Format("{0:00000000000}", bitem.IdNumber).Substring(5, 6)
                lstBusinesses.Add(bitem)
            End If
        Next
        Return lstBusinesses
    End Function

    ''' <summary>
    ''' Sends the whole 126 file under its first business and logs the answer in the results file.
    ''' </summary>
    Private Sub btnSendForm126_Click(sender As Object, e As EventArgs) Handles btnSendForm126.Click
        If Not ReportFileExists() Then Exit Sub
        Dim client As New ServiceClient
        reporttypeDev = "126"
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim user As BTLUser = client.CheckBTLUser(NewBTLUserReq())
            If user.ErrorInfo.Exists Then
                DisplayErrorInfo(user.ErrorInfo, Nothing)
                Exit Try
            End If
            Dim lstBusinesses As List(Of Business) = Businesses126()
            Dim form126 As New Form126
            form126.ReportData = New ReportData With {.Code = 126, .Number = 1, .Business = If(lstBusinesses.Count > 0, lstBusinesses(0), New Business)}
            form126.FileBuffer = File.ReadAllBytes(StPathfileSend)
            Dim reportReference As ReportReference = client.Report126(user, form126)
            DisplayErrFrm126(reportReference.ErrorInfo, form126.ReportData, reportReference)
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
    ''' The feedback on a sent 126 file for each business in the imported file.
    ''' </summary>
    Private Sub btnGetFeedback126Out_Click(sender As Object, e As EventArgs) Handles btnGetFeedback126Out.Click
        If ReportFileExists() Then GetFeedback126(Nothing)
    End Sub

    ''' <summary>
    ''' The feedback on a sent 126 file for the business typed on the tab.
    ''' </summary>
    Private Sub btnGetFeedback126_Click(sender As Object, e As EventArgs) Handles btnGetFeedback126.Click
        GetFeedback126(New Business With {.IdNumber = Val(TxtNumTikBl.Text), .Name = TextNameMaasik.Text, .NotebookId = TextMzahePenkasBL.Text})
    End Sub

    ''' <summary>
    ''' Asks GetFeedback126 for the year, period (first digit of comboTkufa, sent as Month) and
    ''' report number on the tab, for the business given or else for each business of the file.
    ''' Each answer is logged; each feedback found is saved as Mashov126_business_reference.txt in
    ''' the documents folder.
    ''' </summary>
    Private Sub GetFeedback126(ByVal business As Business)
        Dim client As New ServiceClient
        reporttypeDev = "126"
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim user As BTLUser = client.CheckBTLUser(NewBTLUserReq())
            If user.ErrorInfo.Exists Then
                DisplayErrorInfo(user.ErrorInfo, Nothing)
                Exit Try
            End If
            Dim lstBusinesses As List(Of Business) = If(business Is Nothing, Businesses126(), New List(Of Business) From {business})
            For Each bitem As Business In lstBusinesses
                Dim reportData As New ReportData With {.Business = bitem, .Code = 126, .Year = Val(TxtShanaLadevoah.Text), .Month = Val(Strings.Left(comboTkufa.Text, 1)), .Number = Val(TxtMsprDoch.Text)}
                Dim reportReference As ReportReference = client.GetFeedback126(user, reportData)
                DisplayErrFrm126(reportReference.ErrorInfo, reportData, reportReference)
                If Not reportReference.ErrorInfo.Exists Then
                    File.WriteAllText(Path.Combine(mydocpath, "Mashov126_" & bitem.IdNumber & "_" & reportReference.CloseReference & ".txt"), String.Join(vbCrLf, New String() {
                        "משוב על דיווח 126 לשנת " & reportData.Year & " תקופה " & reportData.Month & " דוח מספר " & reportData.Number,
                        "מספר תיק ניכויים: " & bitem.IdNumber, "שם חברה: " & bitem.Name, "אסמכתא: " & reportReference.CloseReference,
                        "תאריך דיווח: " & reportReference.ReportDateTime.ToString("dd/MM/yyyy HH:mm:ss"), "מספר עובדים: " & reportReference.NoOfEmployees,
                        "הערות: " & reportReference.ErrorInfo.CautionDescription}), System.Text.Encoding.Default)
                End If
            Next
        Catch ex As FaultException(Of ValidationFault)
            DisplayErrorInfo(AssignErrorToErrorInfo(ex.Detail), Nothing)
        Catch ex As Exception
            DisplayErrorInfo(AssignErrorToErrorInfo(ex), Nothing)
        Finally
            Me.Cursor = Cursors.Default
            CloseServiceClient(client)
        End Try
    End Sub

    Private Sub ButtonShowMashovFiles_Click(sender As Object, e As EventArgs) Handles ButtonShowMashovFiles.Click
        ShowSavedFiles("Mashov126_*.txt", "לא נמצאו קבצי משוב")
    End Sub

    ''' <summary>
    ''' The receipts DisplayReceipt saved in the documents folder.
    ''' </summary>
    Private Sub buttonReceiptsManager_Click(sender As Object, e As EventArgs) Handles buttonReceiptsManager.Click, buttonReceiptsManager102.Click
        ShowSavedFiles("Receipt*.pdf", "לא נמצאו אישורים")
    End Sub

    ''' <summary>
    ''' Lists the files of the documents folder that match the pattern, by name.
    ''' </summary>
    Private Sub ShowSavedFiles(ByVal strPattern As String, ByVal strNone As String)
        Dim arFiles() As String = Directory.GetFiles(mydocpath, strPattern)
        For i As Integer = 0 To arFiles.Length - 1
            arFiles(i) = Path.GetFileName(arFiles(i))
        Next
        Array.Sort(arFiles)
        MessageBox.Show(If(arFiles.Length = 0, strNone, mydocpath & vbCrLf & String.Join(vbCrLf, arFiles)), "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
    End Sub

    ''' <summary>
    ''' Tab 8. The amount button asks CheckReport613_v2 for the sum to pay; the others report the
    ''' 613 file without payment, with a bank transfer (client reference textHalatCliBank102) or by
    ''' card through FrmPrteCredit. The hidden pay-only buttons send report code 12. The business is
    ''' the one FrmPrteCredit reads from the file's first line; each further line is one employee.
    ''' </summary>
    Private Sub Halat613_Click(sender As Object, e As EventArgs) Handles buttonHalatReportNoPay.Click, buttonHalatBankAndPay.Click, ButtonHalatTsAshray.Click,
                                                                         ButtonHalatSkumTsAshray.Click, ButtonHalatTsOnlyBank.Click, ButtonHalatTsOnlyAshray.Click
        If Not ReportFileExists() Then Exit Sub
        Dim client As New ServiceClient
        reporttypeDev = "613"
        SugDevoah = "613"
        Dim shCode As Short = If(sender Is ButtonHalatTsOnlyBank OrElse sender Is ButtonHalatTsOnlyAshray, 12S, 1S)
        DevoahCredit = If(shCode = 12, "תשלום בלבד", "דיווח ותשלום")
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim user As BTLUser = client.CheckBTLUser(NewBTLUserReq())
            If user.ErrorInfo.Exists Then
                DisplayErrorInfo(user.ErrorInfo, Nothing)
                Exit Try
            End If
            Using frmCredit As New FrmPrteCredit
                Dim form613 As New Form613_v2
                form613.ReportData = New ReportData With {.Code = shCode, .Number = 1, .Business = New Business With {.IdNumber = frmCredit.StTikNekuyemDoch,
                    .Name = frmCredit.StNameMaasikDoch, .NotebookId = frmCredit.StNumPenkas, .IRSIdNumber = Val(frmCredit.StTikNikuyimBmas), .EntityID = Val(frmCredit.StNumYshut)}}
                Dim arLines() As String = File.ReadAllLines(StPathfileSend, System.Text.Encoding.Default)
                For i As Integer = 1 To arLines.Length - 1
                    If Trim(arLines(i)) <> "" Then form613.TotalNumberOfEmployeesToBePay += 1
                Next

                Dim reportReference As ReportReference
                If sender Is ButtonHalatSkumTsAshray Then
                    reportReference = client.CheckReport613_v2(user, form613)
                    If Not reportReference.ErrorInfo.Exists Then TextBoxHalatSkumTsAshray.Text = reportReference.DebitAmount.ToString()
                    DisplayErrFrm(reportReference.ErrorInfo, form613.ReportData)
                    Exit Try
                ElseIf sender Is buttonHalatReportNoPay Then
                    reportReference = client.Report613_v2(user, form613)
                ElseIf sender Is buttonHalatBankAndPay OrElse sender Is ButtonHalatTsOnlyBank Then
                    reportReference = client.Report613_v2AndPayByBank(user, form613, New BankDeal With {.ClientReference = Val(textHalatCliBank102.Text), .PayeeId = frmCredit.StTikNekuyemDoch})
                Else
                    If frmCredit.ShowDialog(Me) <> DialogResult.OK Then Exit Try
                    Dim creditDeal As New CreditDeal With {.ClientReference = Val(TextBoxHalatAsmaktaAshray.Text), .Payment = Val(TextBoxHalatSkumTsAshray.Text), .PayeeId = frmCredit.StTikNekuyemDoch,
                                                           .PaymentsCode = Val(ComboBoxOfiHalatTsAshray.Text), .NumberOfPayments = Val(TextBoxHalatNumTsAshray.Text), .CreditCardToDebbit = CreditCardOf(frmCredit)}
                    reportReference = client.Report613_v2AndPayByCredit(user, form613, creditDeal)
                End If

                If reportReference.ErrorInfo.Exists Then
                    DisplayErrFrm(reportReference.ErrorInfo, form613.ReportData)
                    Exit Try
                End If
                DisplayFiledReport(reportReference, form613.ReportData)
            End Using
        Catch ex As FaultException(Of ValidationFault)
            DisplayErrorInfo(AssignErrorToErrorInfo(ex.Detail), Nothing)
        Catch ex As Exception
            DisplayErrorInfo(AssignErrorToErrorInfo(ex), Nothing)
        Finally
            Me.Cursor = Cursors.Default
            CloseServiceClient(client)
        End Try
    End Sub

End Class
