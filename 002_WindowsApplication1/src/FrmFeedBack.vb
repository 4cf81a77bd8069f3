' Sends feedback requests to a WCF reporting service, one per line of a text file, and keeps a
' running text log of the answers. Feedback_New_Click reads the file at StPathfileSend, turns each
' line holding a ReporterId tag into metadata and request key/value arrays, calls
' FeedbackRequest_V2, and passes each result to ShowResults2, which appends it to textBoxResults.
' After the loop the textbox contents are appended to FileResult2.Txt under mydocpath, and the
' other buttons open or delete that file. StPathfileSend must be set before the feedback button is
' clicked.
Imports System.IO
Imports System.ServiceModel
Imports System.Text
Imports System


Imports WindowsApplication1.Wage1

Public Class FrmFeedBack


    ''' <summary>
    ''' Full path of the input file read line by line by Feedback_New_Click; the StreamReader
    ''' constructor throws if it is still Nothing when that button is clicked.
    ''' </summary>
    Public StPathfileSend As String

    Private Sub ButExitFrm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButExitFrm.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Opens the shared results file with whatever program the shell associates with .Txt files, or
    ''' shows a warning if no results have been written yet.
    ''' </summary>
    Private Sub ButViewResultFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButViewResultFile.Click
        Dim mes As DialogResult = Windows.Forms.DialogResult.None
        ' The path is built by plain concatenation, so mydocpath must already end with a directory
        ' separator for the file to land inside that folder.
        If File.Exists(mydocpath + "FileResult2.Txt") Then

            Process.Start(mydocpath + "FileResult2.Txt")
        Else
            mes = MessageBox.Show(" קובץ לא קיים", "", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)


        End If
    End Sub

    ''' <summary>
    ''' Deletes the results file only after the user confirms; the same file is appended to by every
    ''' feedback run, so deleting it starts the log afresh.
    ''' </summary>
    Private Sub ButNikuyResultFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButNikuyResultFile.Click
        Dim mes As DialogResult = Windows.Forms.DialogResult.None
        If File.Exists(mydocpath + "FileResult2.Txt") Then
            ' Button2 (Cancel) is the default so pressing Enter does not delete the file;
            ' RightAlign suits the right-to-left message text.
            mes = MessageBox.Show("? האם את/ה בטוח/ה שברצונך למחוק קובץ תוצאות", "", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If mes = DialogResult.OK Then
                File.Delete(mydocpath + "FileResult2.Txt")
            Else

            End If
        Else
            mes = MessageBox.Show(" קובץ לא קיים", "", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)


        End If

    End Sub

    ''' <summary>
    ''' Each input line is expected to carry tags of the form &lt;Name=value&gt;, and only lines
    ''' containing a ReporterId tag are sent. Reporter and software tags go into MetaData, while
    ''' employer and period tags go into Request.
    ''' </summary>
    Private Sub Feedback_New_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Feedback_New.Click

        ' One client instance serves every line in the file and is closed or aborted once after
        ' the loop.
        Dim WcfReporting As New WCFReportingClient
        Dim objRequestResult As New Results
        Dim emp_id As String = ""
        ' The same request object is reused for every line; its two arrays are replaced before
        ' each call.
        Dim FeedbackRequest1 As New Feedback_New

        Dim requests As New List(Of KeyValue)

        Dim metaData As New List(Of KeyValue)
        ' Cleared so that the text appended to the results file at the end holds only this run's
        ' output.
        textBoxResults.Text = ""

        Dim sr1 As StreamReader = New StreamReader(StPathfileSend, System.Text.Encoding.Default, False, 512)

        Dim linestr1 As String = Nothing

        Dim Posinput As Integer = 0
        Dim PosStart As Integer = 0
        Dim PosEnd As Integer = 0

        Do

            ' ReadLine returns Nothing at end of file; InStr on Nothing gives 0, so that final
            ' pass sends nothing and the Loop Until test ends the loop.
            linestr1 = sr1.ReadLine()
            If InStr(1, linestr1, "<ReporterId=") <> 0 Then
                If linestr1 IsNot Nothing Then
                    ' Cleared per line so each service call carries only the tags found on its own
                    ' line.
                    metaData.Clear()
                    requests.Clear()


                    If InStr(1, linestr1, "<ReporterBirthYear=") <> 0 Then
                        ' Value extraction, repeated for every tag: the first "=" after the tag
                        ' start and the first ">" after that bound the value. For
                        ' "<EmployerId=123>" at the start of a line, PosStart is 12 and PosEnd is
                        ' 16, so Mid takes 3 characters from position 13, giving "123". A value
                        ' therefore cannot contain ">".
                        Posinput = InStr(1, linestr1, "<ReporterBirthYear=")
                        PosStart = InStr(Posinput, linestr1, "=")
                        PosEnd = InStr(PosStart, linestr1, ">")
                        metaData.Add(New KeyValue With {
                        .Key = "ReporterBirthYear",
                        .Value = Mid(linestr1, PosStart + 1, PosEnd - (PosStart + 1))})

                    End If
                    If InStr(1, linestr1, "<ReporterFirstName=") <> 0 Then
                        Posinput = InStr(1, linestr1, "<ReporterFirstName=")
                        PosStart = InStr(Posinput, linestr1, "=")
                        PosEnd = InStr(PosStart, linestr1, ">")
                        metaData.Add(New KeyValue With {
                        .Key = "ReporterFirstName",
                        .Value = Mid(linestr1, PosStart + 1, PosEnd - (PosStart + 1))})

                    End If
                    If InStr(1, linestr1, "<ReporterLastName=") <> 0 Then
                        Posinput = InStr(1, linestr1, "<ReporterLastName=")
                        PosStart = InStr(Posinput, linestr1, "=")
                        PosEnd = InStr(PosStart, linestr1, ">")
                        metaData.Add(New KeyValue With {
                    .Key = "ReporterLastName",
                    .Value = Mid(linestr1, PosStart + 1, PosEnd - (PosStart + 1))})

                    End If
                    If InStr(1, linestr1, "<ReporterId=") <> 0 Then
                        Posinput = InStr(1, linestr1, "<ReporterId=")
                        PosStart = InStr(Posinput, linestr1, "=")
                        PosEnd = InStr(PosStart, linestr1, ">")
                        metaData.Add(New KeyValue With {
                    .Key = "ReporterId",
                    .Value = Mid(linestr1, PosStart + 1, PosEnd - (PosStart + 1))})

                    End If
                    If InStr(1, linestr1, "<SoftwareEntryCode=") <> 0 Then
                        Posinput = InStr(1, linestr1, "<SoftwareEntryCode=")
                        PosStart = InStr(Posinput, linestr1, "=")
                        PosEnd = InStr(PosStart, linestr1, ">")
                        metaData.Add(New KeyValue With {
                        .Key = "SoftwareEntryCode",
                        .Value = Mid(linestr1, PosStart + 1, PosEnd - (PosStart + 1))})

                    End If
                    If InStr(1, linestr1, "<SoftwareUserId=") <> 0 Then
                        Posinput = InStr(1, linestr1, "<SoftwareUserId=")
                        PosStart = InStr(Posinput, linestr1, "=")
                        PosEnd = InStr(PosStart, linestr1, ">")
                        metaData.Add(New KeyValue With {
                        .Key = "SoftwareUserId",
                        .Value = Mid(linestr1, PosStart + 1, PosEnd - (PosStart + 1))})

                    End If
                    If InStr(1, linestr1, "<SoftwarePassword=") <> 0 Then
                        Posinput = InStr(1, linestr1, "<SoftwarePassword=")
                        PosStart = InStr(Posinput, linestr1, "=")
                        PosEnd = InStr(PosStart, linestr1, ">")
                        metaData.Add(New KeyValue With {
                        .Key = "SoftwarePassword",
                        .Value = Mid(linestr1, PosStart + 1, PosEnd - (PosStart + 1))})

                    End If
                    If InStr(1, linestr1, "<SoftwareBTLCode=") <> 0 Then
                        Posinput = InStr(1, linestr1, "<SoftwareBTLCode=")
                        PosStart = InStr(Posinput, linestr1, "=")
                        PosEnd = InStr(PosStart, linestr1, ">")
                        metaData.Add(New KeyValue With {
                        .Key = "SoftwareBTLCode",
                        .Value = Mid(linestr1, PosStart + 1, PosEnd - (PosStart + 1))})

                    End If

                    If InStr(1, linestr1, "<EmployerId=") <> 0 Then
                        Posinput = InStr(1, linestr1, "<EmployerId=")
                        PosStart = InStr(Posinput, linestr1, "=")
                        PosEnd = InStr(PosStart, linestr1, ">")
                        requests.Add(New KeyValue With {
                        .Key = "EmployerId",
                        .Value = Mid(linestr1, PosStart + 1, PosEnd - (PosStart + 1))})
                        ' Kept apart from the request list so ShowResults2 can show it as the
                        ' factory number when the service leaves that field empty.
                        emp_id = Mid(linestr1, PosStart + 1, PosEnd - (PosStart + 1))

                    End If
                    If InStr(1, linestr1, "<MonthFrom=") <> 0 Then
                        Posinput = InStr(1, linestr1, "<MonthFrom=")
                        PosStart = InStr(Posinput, linestr1, "=")
                        PosEnd = InStr(PosStart, linestr1, ">")
                        requests.Add(New KeyValue With {
                        .Key = "MonthFrom",
                        .Value = Mid(linestr1, PosStart + 1, PosEnd - (PosStart + 1))})

                    End If
                    If InStr(1, linestr1, "<YearFrom=") <> 0 Then
                        Posinput = InStr(1, linestr1, "<YearFrom=")
                        PosStart = InStr(Posinput, linestr1, "=")
                        PosEnd = InStr(PosStart, linestr1, ">")
                        requests.Add(New KeyValue With {
                        .Key = "YearFrom",
                        .Value = Mid(linestr1, PosStart + 1, PosEnd - (PosStart + 1))})
                    End If
                    If InStr(1, linestr1, "<MonthTo=") <> 0 Then
                        Posinput = InStr(1, linestr1, "<MonthTo=")
                        PosStart = InStr(Posinput, linestr1, "=")
                        PosEnd = InStr(PosStart, linestr1, ">")
                        requests.Add(New KeyValue With {
                        .Key = "MonthTo",
                        .Value = Mid(linestr1, PosStart + 1, PosEnd - (PosStart + 1))})
                    End If
                    If InStr(1, linestr1, "<YearTo=") <> 0 Then
                        Posinput = InStr(1, linestr1, "<YearTo=")
                        PosStart = InStr(Posinput, linestr1, "=")
                        PosEnd = InStr(PosStart, linestr1, ">")
                        requests.Add(New KeyValue With {
                        .Key = "YearTo",
                        .Value = Mid(linestr1, PosStart + 1, PosEnd - (PosStart + 1))})
                    End If

                    ' Only FaultException is caught. It shows the service's message and stops
                    ' reading further lines, but the channel shutdown and the append to the
                    ' results file below still run.
                    Try
                        FeedbackRequest1.MetaData = metaData.ToArray()
                        FeedbackRequest1.Request = requests.ToArray()

                        objRequestResult = WcfReporting.FeedbackRequest_V2(FeedbackRequest1)
                        Call ShowResults2(objRequestResult, emp_id)
                    Catch ex As FaultException 'specific fault
                        MessageBox.Show(ex.Message)
                        Exit Do


                    End Try
                End If
            End If
        Loop Until linestr1 Is Nothing

        ' Close on a faulted WCF channel throws, so a faulted client is aborted instead.
        If WcfReporting.State = CommunicationState.Faulted Then
            WcfReporting.Abort()
        Else
            WcfReporting.Close()
        End If


        sr1.Close()

        ' True opens the file for appending, so results from earlier runs are kept until the
        ' delete button removes the file.
        Dim sw As New StreamWriter(mydocpath + "FileResult2.Txt", True, System.Text.Encoding.Default)

        Dim flag20 As Boolean = False

        ' flag20 is set to False just above, so this branch runs on every click and writes a blank
        ' line before each run's block.
        If flag20 = False Then
            sw.Write(ControlChars.NewLine)
            flag20 = True
        End If

        sw.Write(textBoxResults.Text + ControlChars.NewLine)

        sw.Close()

    End Sub


    ''' <summary>
    ''' results and each message are typed Object, so ReportingId, ErrorFound, Messages and the
    ''' message fields are resolved by late binding at run time. Any member the service type lacks
    ''' fails only when this line runs. Output accumulates across calls because every call appends
    ''' to the textbox.
    ''' </summary>
    Private Sub ShowResults2(ByVal results As Object, Optional ByVal text As String = Nothing)
        ' Show relevant results to end users

        textBoxResults.Text += "ReportingId: " & results.ReportingId & ControlChars.NewLine

        ' One block is written per message, each repeating the result-level ErrorFound flag.
        For Each message As Object In results.Messages

            ' The two branches differ only in the FACTORY NUMBER line. When the service returns an
            ' empty FactoryNumber, the caller's text (the EmployerId sent with the request) is
            ' shown instead; for example, an empty FactoryNumber with text "123" prints "FACTORY
            ' NUMBER: 123".
            If message.FactoryNumber = "" Then

                textBoxResults.Text += "ErrorFound: " & results.ErrorFound & ControlChars.NewLine & _
                                            "LINE: " & message.Line & ControlChars.NewLine & _
                                             "MONTH: " + message.Month & ControlChars.NewLine & _
                                            "CID: " + message.CID & ControlChars.NewLine & _
                                            "NUMBER: " + CStr(message.Number) & ControlChars.NewLine & _
                                             "YEAR: " + message.Year & ControlChars.NewLine & _
      "VALUE: " + message.Value & ControlChars.NewLine & _
      "ID: " + message.Id & ControlChars.NewLine & _
      "CID MEANING:  " + message.CIDMeaning & ControlChars.NewLine & _
      "TEXT: " + message.Text & ControlChars.NewLine & _
      "SUGGESTION: " + message.Suggestion & ControlChars.NewLine & _
      "EMPLOYER NAME: " + message.EmployerName & ControlChars.NewLine & _
      "FACTORY NUMBER: " + text & ControlChars.NewLine & _
         "WORKER NUMBER: " + message.WorkerNumber & ControlChars.NewLine & _
                ControlChars.NewLine

            Else

                ' Here the service supplied its own FactoryNumber, which is printed as returned
                ' and the text argument is ignored.
                textBoxResults.Text += "ErrorFound: " & results.ErrorFound & ControlChars.NewLine & _
                                            "LINE: " & message.Line & ControlChars.NewLine & _
                                             "MONTH: " + message.Month & ControlChars.NewLine & _
                                            "CID: " + message.CID & ControlChars.NewLine & _
                                            "NUMBER: " + CStr(message.Number) & ControlChars.NewLine & _
                                             "YEAR: " + message.Year & ControlChars.NewLine & _
      "VALUE: " + message.Value & ControlChars.NewLine & _
      "ID: " + message.Id & ControlChars.NewLine & _
      "CID MEANING:  " + message.CIDMeaning & ControlChars.NewLine & _
      "TEXT: " + message.Text & ControlChars.NewLine & _
      "SUGGESTION: " + message.Suggestion & ControlChars.NewLine & _
      "EMPLOYER NAME: " + message.EmployerName & ControlChars.NewLine & _
      "FACTORY NUMBER: " + message.FactoryNumber & ControlChars.NewLine & _
      "WORKER NUMBER: " + message.WorkerNumber & ControlChars.NewLine & _
                ControlChars.NewLine

            End If
        Next
    End Sub


End Class
