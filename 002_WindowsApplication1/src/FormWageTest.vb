' Drives a test form that sends wage reports to a WCF reporting service. Its input is a send file:
' header lines carry <Tag=value> metadata, and TYPE=... lines carry tab-separated salary records.
' GetReportValues streams that file and places each header's metadata and its TYPE=101/102 records
' in textBoxMetaData and textBoxData, then calls Report, which parses the two text boxes back into
' a Wage object, sends it and passes the reply to ShowResults. The pool and feedback buttons
' reread the same file to build Pool and Feedback_New requests, and these results and the
' reporting results are appended to FileResult2.Txt under mydocpath. Service failures become
' ErrorInfo objects that DisplayErrorInfo lays out on an ErrorForm.
Imports System.IO
Imports System.Text
Imports System.ServiceModel

Public Class FormWageTest

  ''' <summary>
  '''     Reporting
  ''' </summary>
  ''' <param name="type">MONTHLY</param>
  Private Sub Report(type As String)
    ' The request is built from the two text boxes, not from the file, so GetReportValues must
    ' fill them before calling here. Metadata is checked before data: with both boxes empty, only
    ' the metadata message appears, and either empty box returns before any client is created.
    Dim wage = New Wage1.Wage()
    Dim metaData As List(Of Wage1.KeyValue) = GetMetaDataFromTextbox()
    wage.Metadata = metaData.ToArray()

    If wage.Metadata.Count <= 0 Then
      MessageBox.Show("לא ניתן לדווח ללא נתוני דיווח")
      Exit Sub
    End If

    Dim data As List(Of Wage1.Salary) = GetDataFromTextbox()
    wage.Data = data.ToArray()

    If wage.Data.Count <= 0 Then
      MessageBox.Show("לא ניתן לדווח ללא רשומות רכיבי שכר")
      Exit Sub
    End If
    ' Only FaultException is handled here, and it is shown as a plain message box; a new client is
    ' created on every call.
    Try
      Dim clnt As Wage1.WCFReportingClient = New Wage1.WCFReportingClient()
      Dim results As New Wage1.Results
      ' Only the value MONTHLY leads to a service call. GetReportValues passes DevKind as this
      ' value.
      Select Case type
        ' Only the first record is inspected. A batch whose first line starts with TYPE=100, such
        ' as the rows createDataStringOnDemand builds, is refused, while TYPE=100 lines after the
        ' first one are not checked.
        Case "MONTHLY"
          'בדיקת תקינות דיווח שכר חודשי
          If wage.Data(0).Record.ToString.StartsWith("TYPE=100") Then
            MessageBox.Show("לא ניתן לדווח שכר חודשי עם רשומות המתאימות לדיווח יעודי")
            Exit Sub
          End If
          ' The button handlers set ChkReport100Monthly before GetReportValues runs: True sends
          ' the batch to CheckMonthly and False sends it to ReportMonthly, so both calls receive
          ' the same Wage object.
          If ChkReport100Monthly Then
            results = clnt.CheckMonthly(wage)
          Else
            'דיווח שכר חודשי
            results = clnt.ReportMonthly(wage)
          End If

      End Select
      ShowResults(results, wage)
    Catch ex As FaultException
      MessageBox.Show(ex.Message)
    End Try

  End Sub

  ''' <summary>
  '''   Get metdata list from textbox
  ''' </summary>
  ''' <returns></returns>
  Private Function GetMetaDataFromTextbox() As List(Of Wage1.KeyValue)
    ' Lines are split on CRLF only, and empty entries are dropped, but a whitespace-only line is
    ' kept. Every kept line must contain '=', because a line without one leaves a with a single
    ' element and a(1) raises IndexOutOfRangeException. Example: " SoftwareUserId = u1 " gives key
    ' SoftwareUserId and value u1, while "A=b=c" gives value b, since only the piece between the
    ' first and second '=' is kept.
    Dim metaData As List(Of Wage1.KeyValue) = New List(Of Wage1.KeyValue)

    Dim kv As Wage1.KeyValue = Nothing
    For Each line As String In textBoxMetaData.Text.Split(New String() {vbCrLf},
                                                          StringSplitOptions.RemoveEmptyEntries)
      ' A fresh KeyValue for each line keeps the list entries distinct; reusing one instance would
      ' leave every entry holding the last pair.
      kv = New Wage1.KeyValue()
      Dim a() As String = line.Split(New [Char]() {"="c})
      kv.Key = a(0).Trim()
      kv.Value = a(1).Trim()
      metaData.Add(kv)
    Next

    Return metaData
  End Function

  ''' <summary>
  '''   Get data list from the textbox
  ''' </summary>
  ''' <returns></returns>
  Private Function GetDataFromTextbox() As List(Of Wage1.Salary)
    ' The TYPE= test runs before Trim, so a line with leading spaces is dropped, while the stored
    ' Record is trimmed. Each kept line, tabs included, becomes one Salary record.
    Dim data As List(Of Wage1.Salary) = New List(Of Wage1.Salary)

    For Each line As String In textBoxData.Text.Split(New String() {vbCrLf},
                                                      StringSplitOptions.RemoveEmptyEntries)
      If Not line.StartsWith("TYPE=") Then
        Continue For
      End If
      Dim salary As Wage1.Salary = New Wage1.Salary()
      salary.Record = line.Trim()
      data.Add(salary)
    Next

    Return data
  End Function

  ''' <summary>
  ''' results is typed Object, so ReportingId, Messages, ErrorFound and the message fields are
  ''' resolved by late binding at run time. When text is passed, it replaces the results box and
  ''' nothing is written to the file.
  ''' </summary>
  Private Sub ShowResults(ByVal results As Object, ByVal wage As Wage1.Wage, Optional text As String = Nothing)
    Dim allResults As String = ""
    If text IsNot Nothing Then
      Me.textBoxResults.Text = text
    Else
      allResults = "ReportingId: " & results.ReportingId & vbCrLf
      ' Adds 16 characters starting at zero-based index 34 of the first record; a record shorter
      ' than 50 characters makes Substring throw ArgumentOutOfRangeException.
      allResults &= wage.Data(0).Record.ToString().Substring(34, 16) & vbCrLf
      ' ErrorFound belongs to the whole result, yet it is repeated at the top of every message
      ' block.
      For Each msg In results.Messages
        allResults += vbCrLf & "ErrorFound: " & results.ErrorFound & vbCrLf & "LINE: " & msg.Line & vbCrLf & "MONTH: " +
                      msg.Month &
                      vbCrLf & "CID: " + msg.CID & vbCrLf & "NUMBER: " + CStr(msg.Number) & vbCrLf & "YEAR: " + msg.Year & vbCrLf &
                      "VALUE: " +
                      msg.Value & vbCrLf & "ID: " + msg.Id & vbCrLf & "CID MEANING:  " + msg.CIDMeaning & vbCrLf & "TEXT: " +
                      msg.Text &
                      vbCrLf & "SUGGESTION: " + msg.Suggestion & vbCrLf & "EMPLOYER NAME: " + msg.EmployerName & vbCrLf &
                      "FACTORY NUMBER: " + msg.FactoryNumber &
                      vbCrLf & "WORKER NUMBER: " + msg.WorkerNumber & vbCrLf
      Next msg

      ' The box accumulates across calls, so a file with several headers shows each batch in turn;
      ' GetReportValues clears it only once, at the start of a run.
      Me.textBoxResults.Text += allResults + vbCrLf + vbCrLf

      ' Append mode keeps earlier runs in the file. mydocpath is concatenated directly, so it must
      ' already end with a path separator.
      Dim sw As New StreamWriter(mydocpath & "FileResult2.Txt", True, System.Text.Encoding.Default)
      Dim strResult As String
      strResult = allResults.ToString
      sw.Write(strResult)
      sw.Write(vbCrLf)

      sw.Write(vbCrLf)
      sw.Close()

    End If

  End Sub

  '--------------------------------------------------------------------
  Private Sub ShowResults2(ByVal results As Object, Optional text As String = Nothing)
    ' Appends to the results box without clearing it, one block per message with a blank line
    ' after each block. When a message has an empty FactoryNumber, the text argument is printed in
    ' its place; chkFeedback_New passes the employer number taken from MATK.
    Me.textBoxResults.Text += "ReportingId: " & results.ReportingId & vbCrLf
    For Each msg In results.Messages
      If msg.FactoryNumber = "" Then
        Me.textBoxResults.Text += "ErrorFound: " & results.ErrorFound & vbCrLf & "LINE: " & msg.Line & vbCrLf &
                                  "MONTH: " + msg.Month & vbCrLf & "CID: " + msg.CID & vbCrLf & "NUMBER: " + CStr(msg.Number) &
                                  vbCrLf &
                                  "YEAR: " + msg.Year & vbCrLf & "VALUE: " + msg.Value & vbCrLf & "ID: " + msg.Id & vbCrLf &
                                  "CID MEANING:  " + msg.CIDMeaning &
                                  vbCrLf & "TEXT: " + msg.Text & vbCrLf & "SUGGESTION: " + msg.Suggestion & vbCrLf &
                                  "EMPLOYER NAME: " + msg.EmployerName & vbCrLf &
                                  "FACTORY NUMBER: " + text & vbCrLf & "WORKER NUMBER: " + msg.WorkerNumber & vbCrLf & vbCrLf
      Else
        Me.textBoxResults.Text += "ErrorFound: " & results.ErrorFound & vbCrLf & "LINE: " & msg.Line & vbCrLf &
                                  "MONTH: " + msg.Month & vbCrLf & "CID: " + msg.CID & vbCrLf & "NUMBER: " + CStr(msg.Number) &
                                  vbCrLf &
                                  "YEAR: " + msg.Year & vbCrLf & "VALUE: " + msg.Value & vbCrLf & "ID: " + msg.Id & vbCrLf &
                                  "CID MEANING:  " + msg.CIDMeaning &
                                  vbCrLf & "TEXT: " + msg.Text & vbCrLf & "SUGGESTION: " + msg.Suggestion & vbCrLf &
                                  "EMPLOYER NAME: " + msg.EmployerName & vbCrLf &
                                  "FACTORY NUMBER: " + msg.FactoryNumber & vbCrLf & "WORKER NUMBER: " + msg.WorkerNumber &
                                  vbCrLf & vbCrLf

      End If

    Next msg

  End Sub

  Private Sub btnHello_Click(sender As System.Object, e As System.EventArgs) Handles btnHello.Click
    ' DoEvents lets the cleared box repaint before the blocking file read and service call.
    textBoxResults.Text = ""
    Application.DoEvents()

    ' The reader is opened before the Try, so a missing StPathfileSend2 raises before any handler
    ' below can run.
    Dim file As New StreamReader(StPathfileSend2, System.Text.Encoding.Default, False, 512)
    Dim metaData As New StringBuilder
    Dim data As New StringBuilder
    Dim Line As String = Nothing
    Try
      textBoxResults.Text = ""

      ' Each header line overwrites textBoxMetaData, so the last header in the file is the one
      ' sent to ComCheck. InStr treats the Nothing returned at end of file as empty, so the last
      ' pass finds nothing and the loop ends.
      Do
        Line = file.ReadLine()

        If InStr(1, Line, "<ReporterId=") Then
          metaData.Remove(0, metaData.Length)
          textBoxMetaData.Text = createMetaDataString(Line, metaData)
        End If
      Loop While Line IsNot Nothing
      file.Close()

      Me.Cursor = Cursors.Default


      Dim clnt As Wage1.WCFReportingClient = New Wage1.WCFReportingClient()
      ' ComCheck receives the raw Key=Value text from the box. Mid then keeps 14 characters
      ' starting where the searched greeting begins. If the greeting is absent, InStr returns 0
      ' and Mid raises ArgumentException, which reaches the general Exception handler.
      Dim st As String = clnt.ComCheck(textBoxMetaData.Text)
      textBoxResults.Text = "Date-time: " & Date.Now & vbCrLf + vbCrLf + Mid(st, InStr(st, "Hello from BTL"), 14)
    Catch ex As FaultException(Of ServiceReference1.ValidationFault)
      Me.Cursor = Cursors.Default
    Catch ex As TimeoutException
      Me.Cursor = Cursors.Default
    Catch ex As FaultException
      Me.Cursor = Cursors.Default

      DisplayErrorInfo(AssignErrorToErrorInfo(ex))
    Catch ex As CommunicationException
      Me.Cursor = Cursors.Default

      ' Wrapping keeps only the message of the original exception; its stack trace and data
      ' entries do not reach _BuildSystemErrorsMessage.
      DisplayErrorInfo(AssignErrorToErrorInfo(New FaultException(ex.Message)))
    Catch ex As Exception
      Me.Cursor = Cursors.Default

      DisplayErrorInfo(AssignErrorToErrorInfo(New FaultException(ex.Message)))
    Finally
      Me.Cursor = Cursors.Default
    End Try
  End Sub

  Private Sub btnReportMonthly_Click(sender As System.Object, e As System.EventArgs) Handles btnReportMonthly.Click
    ' Clearing the flag before GetReportValues makes every Report call in this run use
    ' ReportMonthly.
    ChkReport100Monthly = False
    GetReportValues()
  End Sub

  Private Sub btnAddMeta_Click(sender As System.Object, e As System.EventArgs) Handles btnAddMeta.Click
  End Sub

  Private Sub btnAddDataMonthly_Click(sender As System.Object, e As System.EventArgs) Handles btnAddDataMonthly.Click
  End Sub

  Private Sub btnAddDataOnDemand_Click(sender As System.Object, e As System.EventArgs) Handles btnAddDataOnDemand.Click
    ' Replaces the data box with twelve generated TYPE=100 lines; a MONTHLY Report rejects them
    ' because the first line starts with TYPE=100.
    textBoxData.Text = createDataStringOnDemand()
  End Sub

  ''' <summary>
  ''' Appends one Key=Value line to metaData for each known tag found in Stinput and returns the
  ''' builder's whole text. Tags that are absent add nothing, and Nothing input returns whatever the
  ''' builder already held, so callers clear it first.
  ''' </summary>
  Private Function createMetaDataString(ByVal Stinput As String, ByVal metaData As StringBuilder) As String

    Me.Cursor = Cursors.WaitCursor

    Dim Posinput As Integer = 0
    Dim PosStart As Integer = 0
    Dim PosEnd As Integer = 0

    If Stinput IsNot Nothing Then

      ' The leading '<' keeps tags apart, so "<ReporterMail=" cannot match inside
      ' "<ReporterSendMeMail=". PosStart is the tag's own '=', and PosEnd is the first '>' after
      ' it, so a value that contains '>' is cut there.
      If InStr(1, Stinput, "<ReporterId=") Then
        Posinput = InStr(1, Stinput, "<ReporterId=")
        PosStart = InStr(Posinput, Stinput, "=")
        PosEnd = InStr(PosStart, Stinput, ">")

        ' Example: for "<ReporterId=123>", InStr finds '=' at 12 and '>' at 16, so Mid(Stinput,
        ' 13, 3) yields "123" and the line "ReporterId=123" is appended.
        metaData.AppendFormat("ReporterId={0}" & vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))

      End If

      If InStr(1, Stinput, "<ReporterFirstName=") Then
        Posinput = InStr(1, Stinput, "<ReporterFirstName=")
        PosStart = InStr(Posinput, Stinput, "=")
        PosEnd = InStr(PosStart, Stinput, ">")
        metaData.AppendFormat("ReporterFirstName={0}" & vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))
      End If

      If InStr(1, Stinput, "<ReporterLastName=") Then
        Posinput = InStr(1, Stinput, "<ReporterLastName=")
        PosStart = InStr(Posinput, Stinput, "=")
        PosEnd = InStr(PosStart, Stinput, ">")
        metaData.AppendFormat("ReporterLastName={0}" & vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))
      End If

      If InStr(1, Stinput, "<ReporterBirthYear=") Then
        Posinput = InStr(1, Stinput, "<ReporterBirthYear=")
        PosStart = InStr(Posinput, Stinput, "=")
        PosEnd = InStr(PosStart, Stinput, ">")
        metaData.AppendFormat("ReporterBirthYear={0}" & vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))
      End If

      If InStr(1, Stinput, "<ReporterPhone=") Then
        Posinput = InStr(1, Stinput, "<ReporterPhone=")
        PosStart = InStr(Posinput, Stinput, "=")
        PosEnd = InStr(PosStart, Stinput, ">")
        metaData.AppendFormat("ReporterPhone={0}" & vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))
      End If

      If InStr(1, Stinput, "<ReporterSendMeSMS=") Then
        Posinput = InStr(1, Stinput, "<ReporterSendMeSMS=")
        PosStart = InStr(Posinput, Stinput, "=")
        PosEnd = InStr(PosStart, Stinput, ">")
        metaData.AppendFormat("ReporterSendMeSMS={0}" & vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))
      End If

      If InStr(1, Stinput, "<ReporterMail=") Then
        Posinput = InStr(1, Stinput, "<ReporterMail=")
        PosStart = InStr(Posinput, Stinput, "=")
        PosEnd = InStr(PosStart, Stinput, ">")
        metaData.AppendFormat("ReporterMail={0}" & vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))
      End If

      If InStr(1, Stinput, "<ReporterSendMeMail=") Then
        Posinput = InStr(1, Stinput, "<ReporterSendMeMail=")
        PosStart = InStr(Posinput, Stinput, "=")
        PosEnd = InStr(PosStart, Stinput, ">")
        metaData.AppendFormat("ReporterSendMeMail={0}" & vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))
      End If

      If InStr(1, Stinput, "<ReporterOrganizationName=") Then
        Posinput = InStr(1, Stinput, "<ReporterOrganizationName=")
        PosStart = InStr(Posinput, Stinput, "=")
        PosEnd = InStr(PosStart, Stinput, ">")
        metaData.AppendFormat("ReporterOrganizationName={0}" & vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))
      End If

      If InStr(1, Stinput, "<SoftwareName=") Then
        Posinput = InStr(1, Stinput, "<SoftwareName=")
        PosStart = InStr(Posinput, Stinput, "=")
        PosEnd = InStr(PosStart, Stinput, ">")
        metaData.AppendFormat("SoftwareName={0}" & vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))
      End If

      If InStr(1, Stinput, "<SoftwareVersion=") Then
        Posinput = InStr(1, Stinput, "<SoftwareVersion=")
        PosStart = InStr(Posinput, Stinput, "=")
        PosEnd = InStr(PosStart, Stinput, ">")
        metaData.AppendFormat("SoftwareVersion={0}" & vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))
      End If

      If InStr(1, Stinput, "<SoftwareEntryCode=") Then
        Posinput = InStr(1, Stinput, "<SoftwareEntryCode=")
        PosStart = InStr(Posinput, Stinput, "=")
        PosEnd = InStr(PosStart, Stinput, ">")
        metaData.AppendFormat("SoftwareEntryCode={0}" & vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))
      End If

      If InStr(1, Stinput, "<SoftwareUserId=") Then
        Posinput = InStr(1, Stinput, "<SoftwareUserId=")
        PosStart = InStr(Posinput, Stinput, "=")
        PosEnd = InStr(PosStart, Stinput, ">")
        metaData.AppendFormat("SoftwareUserId={0}" & vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))
      End If

      If InStr(1, Stinput, "<SoftwarePassword=") Then
        Posinput = InStr(1, Stinput, "<SoftwarePassword=")
        PosStart = InStr(Posinput, Stinput, "=")
        PosEnd = InStr(PosStart, Stinput, ">")
        metaData.AppendFormat("SoftwarePassword={0}" & vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))
      End If

      If InStr(1, Stinput, "<SoftwareBTLCode=") Then
        Posinput = InStr(1, Stinput, "<SoftwareBTLCode=")
        PosStart = InStr(Posinput, Stinput, "=")
        PosEnd = InStr(PosStart, Stinput, ">")
        metaData.AppendFormat("SoftwareBTLCode={0}" & vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))
      End If

      If InStr(1, Stinput, "<EmployerNotebookId=") Then
        Posinput = InStr(1, Stinput, "<EmployerNotebookId=")
        PosStart = InStr(Posinput, Stinput, "=")
        PosEnd = InStr(PosStart, Stinput, ">")
        metaData.AppendFormat("EmployerNotebookId={0}" & vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))
      End If

    End If

    Me.Cursor = Cursors.Default

    ' Fields come out in this fixed order whatever their order on the input line, which matches
    ' the order GetMetaDataFromTextbox later reads back.
    Return metaData.ToString()
  End Function

  Private Function createDataStringMonthly(ByVal data As StringBuilder, ByVal Stinput As String) As String

    Return data.ToString()
  End Function

  ''' <summary>
  ''' Builds one tab-separated TYPE=100 line for each month from January to December 2020, with
  ''' fixed sample values except the timestamp and the month fields.
  ''' </summary>
  Private Function createDataStringOnDemand() As String
    Dim strData As New StringBuilder

    Dim firstDay As New DateTime(2020, 1, 1)
    Dim lastDay As New DateTime(2020, 12, 1)

    Dim i As DateTime = firstDay
    ' The comparison is inclusive, so the twelfth pass (i = 1 Dec 2020) still runs, and AddMonths
    ' then moves i to January 2021 to end the loop.
    Do While i <= lastDay
      strData.AppendFormat("TYPE={0}" & vbTab, "100")
      ' DTAR is taken from the clock on each pass, so lines built in the same second share a
      ' timestamp.
      strData.AppendFormat("DTAR={0}" & vbTab, DateTime.Now.ToString("dd/MM/yyyy-HH:mm:ss"))
      strData.AppendFormat("DGGC={0}" & vbTab, "GV")

      strData.AppendFormat("MATK={0}" & vbTab & "MATM={1}" & vbTab & "DCHZ={2}" & vbTab & "MAMY={3}" & vbTab, 98765432100, 987654321, 1, 987654321)
      strData.AppendFormat("MEZH={0}" & vbTab & "MESH={1}" & vbTab & "MEMS={2}" & vbTab & "MELD={3}" & vbTab & "MEMN={4}" & vbTab & "MEOV={5}" & vbTab, 123456789, "ישראל", "ישראלי", "01/01/1900", "ז", "123456")
      strData.AppendFormat("MNTR={0}" & vbTab & "MNTA={1}" & vbTab, "05/09/2019", "05/09/2019")

      ' The month is not zero-padded: the third pass writes SCCH=3 and SCSH=2020.
      strData.AppendFormat("SCCH={0}" & vbTab & "SCSH={1}" & vbTab, i.Month, i.Year)
      strData.AppendFormat("MISI={0}" & vbTab, "01") ' twoDIGITS 
      ' The last field ends with CRLF instead of a tab, so each month forms one line, which
      ' GetDataFromTextbox keeps because it starts with TYPE=.
      strData.Append("SLNP=12000.00" & vbTab & "N100=0" & vbTab & "SHHP=0" & vbTab & "SPDB=0" & vbTab & "SCDB=12000.00" & vbTab & "MSRA=1" & vbTab &
                     "AHUZ=100.00" & vbTab & "YACS=22.00" & vbTab & "SNAH=150.00" & vbTab & "SSAN=0" & vbTab & "ASAB=0" & vbTab &
                     "TMCP=0" & vbTab & "YMMC=0" & vbTab & "SMCL=0" & vbTab & "DMMC=0" & vbTab & "SAMC=0" & vbTab &
                     "BLMA=120.00" & vbTab & "BBMA=12.00" & vbTab & "BLMS=180.00" & vbTab & "MSIK=N" & vbTab & "SHLI=N" & vbCrLf)
      i = i.AddMonths(1)
    Loop
    Return strData.ToString()
  End Function

  Public Sub GetReportValues()
    ' Groups the file into batches: each header line starts a new batch, and each batch's
    ' TYPE=101/102 lines are sent through Report before the next header replaces the metadata.
    Dim file As New StreamReader(StPathfileSend2, System.Text.Encoding.Default, False, 512)
    Dim metaData As New StringBuilder
    Dim data As New StringBuilder

    Dim Line As String = Nothing
    textBoxResults.Text = ""


    Do
      Line = file.ReadLine()
      ' At end of file, the records gathered since the last header are flushed, and nothing is
      ' sent if there are none.
      If Line Is Nothing Then
        If data.Length > 0 Then
          textBoxData.Text = data.ToString()
          Report(DevKind)
          data.Remove(0, data.Length)
        End If
        Exit Do
      End If

      ' The pending batch is flushed before the metadata is replaced, because Report reads
      ' textBoxMetaData, which still holds the header that those records belong to.
      If InStr(1, Line, "<ReporterId=") Then
        If data.Length > 0 Then
          textBoxData.Text = data.ToString()
          Report(DevKind)
          data.Remove(0, data.Length)
        End If
        ' createMetaDataString appends, so the builder is emptied first; otherwise the previous
        ' header's fields would be repeated.
        metaData.Remove(0, metaData.Length)
        textBoxMetaData.Text = createMetaDataString(Line, metaData)

      ElseIf InStr(1, Line, "TYPE=101") Then
        data.Append(Line + vbCrLf)
      ElseIf InStr(1, Line, "TYPE=102") Then
        data.Append(Line + vbCrLf)
      End If

    Loop While Line IsNot Nothing

    ' The reader is closed only here, so an exception raised inside Report leaves it open.
    file.Close()

    Me.Cursor = Cursors.Default

  End Sub

  Private Sub ButViewResultFile_Click(sender As System.Object, e As System.EventArgs) Handles ButViewResultFile.Click
    Dim res As DialogResult = DialogResult.None
    ' Process.Start hands the path to the shell, so the file opens in the program registered for
    ' .Txt files.
    If File.Exists(mydocpath & "FileResult2.Txt") Then
      System.Diagnostics.Process.Start(mydocpath & "FileResult2.Txt")
    Else
      res = MessageBox.Show(" קובץ לא קיים", "", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
    End If
  End Sub

  Private Sub ButNikuyResultFile_Click(sender As System.Object, e As System.EventArgs) Handles ButNikuyResultFile.Click
    Dim res As DialogResult = DialogResult.None
    If File.Exists(mydocpath & "FileResult2.Txt") Then
      ' Button2 makes Cancel the default, so pressing Enter keeps the file.
      res = MessageBox.Show("? האם את/ה בטוח/ה שברצונך למחוק קובץ תוצאות", "", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
      If res = DialogResult.OK Then
        File.Delete(mydocpath & "FileResult2.Txt")
      Else

      End If
    Else
      res = MessageBox.Show(" קובץ לא קיים", "", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
    End If
  End Sub

  Private Sub ButExitFrm_Click(sender As System.Object, e As System.EventArgs) Handles ButExitFrm.Click
    Me.Close()
  End Sub
  Private Sub FormWageTest_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
    CenterToScreen()
  End Sub


  ''' <summary>
  ''' Fills an ErrorForm from errorInfo, removes the controls of each empty field and stacks the
  ''' rest top to bottom, then shows the form modally and returns the same errorInfo. A missing
  ''' draftPdf becomes an empty array so that the Length checks below never see Nothing.
  ''' </summary>
  Public Shared Function DisplayErrorInfo(ByVal errorInfo As ServiceReference1.ErrorInfo, Optional draftPdf As Byte() = Nothing) As ServiceReference1.ErrorInfo
    Dim eForm As New ErrorForm
    If draftPdf Is Nothing Then draftPdf = New Byte() {} Else eForm.draftPdf = draftPdf

    ' top is the running y coordinate: each shown row is placed at top and advances it by its
    ' height plus vertDist, and labels sit inDist lower so they line up with their text boxes.
    Dim top As Integer = 7
    Dim vertDist As Integer = 7, inDist As Integer = 3
    eForm.Text = ""
    If String.IsNullOrEmpty(errorInfo.Id) Then
      eForm.Controls.RemoveByKey("textBoxId")
      eForm.Controls.RemoveByKey("labelId")
      eForm.Controls.RemoveByKey("textDate")
      eForm.Controls.RemoveByKey("labelDate")
    Else
      ' The Id and Number fields share one row, since both are placed at the same top before it
      ' advances.
      eForm.Controls("textBoxId").Text = errorInfo.Id
      eForm.Controls("textBoxId").Location = New Point(eForm.Controls("textBoxId").Location.X, top)
      eForm.Controls("labelId").Location = New Point(eForm.Controls("labelId").Location.X, top + inDist)
      eForm.Controls("textDate").Text = errorInfo.ErrorDateTime.ToString("dd/MM/yyyy HH:mm:ss")
      eForm.Controls("textDate").Location = New Point(eForm.Controls("textDate").Location.X, top)
      eForm.Controls("labelDate").Location = New Point(eForm.Controls("labelDate").Location.X, top + inDist)
    End If

    If errorInfo.Number = 0 Then
      eForm.Controls.RemoveByKey("textBoxNumber")
      eForm.Controls.RemoveByKey("labelNumber")
    Else
      eForm.Controls("textBoxNumber").Text = errorInfo.Number.ToString()
      eForm.Controls("textBoxNumber").Location = New Point(eForm.Controls("textBoxNumber").Location.X, top)
      eForm.Controls("labelNumber").Location = New Point(eForm.Controls("labelNumber").Location.X, top + inDist)
    End If

    ' The advance past the Id/Number row uses textBoxId's height, or printButton's height when
    ' neither field is shown.
    If errorInfo.Number <> 0 OrElse Not String.IsNullOrEmpty(errorInfo.Id) Then
      top += eForm.Controls("textBoxId").Height + vertDist
    Else
      top += eForm.Controls("printButton").Height + vertDist
    End If

    ' Example: with top 7 and a 20-pixel textBoxId, the description box lands at y 34 and its
    ' label at 37, and top becomes 34 plus the description box's height plus 7.
    If String.IsNullOrEmpty(errorInfo.Description) Then
      eForm.Controls.RemoveByKey("textBoxDescription")
      eForm.Controls.RemoveByKey("labelDescription")
    Else
      eForm.Controls("textBoxDescription").Text = errorInfo.Description
      eForm.Controls("textBoxDescription").Location = New Point(eForm.Controls("textBoxDescription").Location.X, top)
      eForm.Controls("labelDescription").Location = New Point(eForm.Controls("labelDescription").Location.X, top + inDist)
      top += eForm.Controls("textBoxDescription").Height + vertDist
      ' The title collects a word from each shown section, joined with '/', so a form with both a
      ' description and a caution gets both words.
      If Not String.IsNullOrEmpty(eForm.Text) Then eForm.Text += "/"
      eForm.Text += "שגיאה"
    End If

    If String.IsNullOrEmpty(errorInfo.SuggestedSolution) Then
      eForm.Controls.RemoveByKey("textBoxSuggestedSolution")
      eForm.Controls.RemoveByKey("labelSuggestedSolution")
    Else
      eForm.Controls("textBoxSuggestedSolution").Text = errorInfo.SuggestedSolution
      eForm.Controls("textBoxSuggestedSolution").Location = New Point(
        eForm.Controls("textBoxSuggestedSolution").Location.X, top)
      eForm.Controls("labelSuggestedSolution").Location = New Point(
        eForm.Controls("labelSuggestedSolution").Location.X, top + inDist)
      top += eForm.Controls("textBoxSuggestedSolution").Height + vertDist
    End If

    If String.IsNullOrEmpty(errorInfo.CautionDescription) Then
      eForm.Controls.RemoveByKey("textBoxCautionDescription")
      eForm.Controls.RemoveByKey("labelCautionDescription")
    Else
      eForm.Controls("textBoxCautionDescription").Text = errorInfo.CautionDescription
      eForm.Controls("textBoxCautionDescription").Location = New Point(
        eForm.Controls("textBoxCautionDescription").Location.X, top)
      eForm.Controls("labelCautionDescription").Location = New Point(
        eForm.Controls("labelCautionDescription").Location.X, top + inDist)
      top += eForm.Controls("textBoxCautionDescription").Height + vertDist
      If Not String.IsNullOrEmpty(eForm.Text) Then eForm.Text += "/"
      eForm.Text += "התראה"
    End If

    If String.IsNullOrEmpty(errorInfo.Source) Then
      eForm.Controls.RemoveByKey("textBoxSource")
      eForm.Controls.RemoveByKey("labelSource")
    Else
      eForm.Controls("textBoxSource").Text = errorInfo.Source
      eForm.Controls("textBoxSource").Location = New Point(eForm.Controls("textBoxSource").Location.X, top)
      eForm.Controls("labelSource").Location = New Point(eForm.Controls("labelSource").Location.X, top + inDist)
      top += eForm.Controls("textBoxSource").Height + vertDist
    End If

    If String.IsNullOrEmpty(errorInfo.SystemErrors) Then
      eForm.Controls.RemoveByKey("labelSystemErrorsDes")
      eForm.Controls.RemoveByKey("labelSystemErrors")
      eForm.Controls.RemoveByKey("textSystemErrorsDes")
    Else
      ' The label receives the text first, the text box then takes the label's location and
      ' height, and the label is removed, leaving only the text box in that slot.
      eForm.Controls("labelSystemErrorsDes").Text = errorInfo.SystemErrors
      eForm.Controls("textSystemErrorsDes").Text = errorInfo.SystemErrors
      eForm.Controls("labelSystemErrorsDes").Location = New Point(eForm.Controls("labelSystemErrorsDes").Location.X, top)
      eForm.Controls("labelSystemErrors").Location = New Point(eForm.Controls("labelSystemErrors").Location.X, top)
      top += eForm.Controls("labelSystemErrorsDes").Height + vertDist
      eForm.Controls("textSystemErrorsDes").Location = eForm.Controls("labelSystemErrorsDes").Location
      eForm.Size = New Size(10, 10)
      eForm.Controls("textSystemErrorsDes").Height = eForm.Controls("labelSystemErrorsDes").Height
      eForm.Controls.RemoveByKey("labelSystemErrorsDes")
    End If

    eForm.Size = New Size(10, 10)
    ' buttonOK goes below the last shown row; the draft button is placed at a fixed offset under a
    ' button-height gap.
    eForm.Controls("buttonOK").Location = New Point(10, top)
    If draftPdf.Length = 0 Then
      eForm.Controls.RemoveByKey("buttonDisplayDraft")
    Else
      eForm.Controls("buttonDisplayDraft").Location = New Point(25, 25 + eForm.Controls("buttonOK").Size.Height + 10)
    End If
    eForm.Refresh()

    ' When neither an error nor a caution exists, the form shrinks to a bare OK dialog. Example: a
    ' 75×23 buttonOK gives a 140×113 form, or 140×136 when the draft button is present.
    If Not errorInfo.Exists AndAlso Not errorInfo.CautionExist Then
      eForm.Controls("printButton").Visible = False
      eForm.Text = "OK"
      eForm.Controls("buttonOK").Location = New Point(25, 25)
      If draftPdf.Length = 0 Then
        eForm.Size = New Size(eForm.Controls("buttonOK").Size.Width + 65,
                              eForm.Controls("buttonOK").Size.Height + 90)
      Else
        eForm.Size = New Size(eForm.Controls("buttonOK").Size.Width + 65,
                              eForm.Controls("buttonOK").Size.Height*2 + 90)
      End If
    End If

    System.Media.SystemSounds.Beep.Play()
    eForm.ShowDialog()
    Return errorInfo
  End Function



  ''' <summary>
  ''' Turns any exception into an ErrorInfo with a fixed Id, number and description. Because Exists
  ''' is True and both Id and Number are set, DisplayErrorInfo shows the full layout with the
  ''' Id/Number row.
  ''' </summary>
  Public Shared Function AssignErrorToErrorInfo(
    ByVal ex As Exception) As ServiceReference1.ErrorInfo


    Dim errorInfo As ServiceReference1.ErrorInfo =
        New ServiceReference1.ErrorInfo()

    errorInfo.ErrorDateTime = DateTime.Now
    errorInfo.Exists = True
    errorInfo.Id = "00000001820140407007777"
    errorInfo.Number = 7777
    errorInfo.Description = "שגיאת מערכת בתוך שירותי ביטוח לאומי"
    errorInfo.Source = ex.Source
    errorInfo.SystemErrors = _
        _BuildSystemErrorsMessage(ex)
    Return errorInfo
  End Function


  ''' <summary>
  ''' Builds a multi-line text: time, message, target site and stack trace, then the first inner
  ''' exception's message and any Data entries.
  ''' </summary>
  Private Shared Function _BuildSystemErrorsMessage(
    ByVal ex As Exception) As String

    Dim errorMessage As String = "Error Date: " & DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss")
    errorMessage +=
        String.Format(vbCrLf & "Error Message: {0} " & vbCrLf & "TargetSite: {1} " & vbCrLf & "StackTrace: {2}", ex.Message, ex.TargetSite, ex.StackTrace)

    ' Only one level of inner exception is reported; deeper causes are left out.
    If Not ex.InnerException Is Nothing Then
      If Not ex.InnerException.Message Is Nothing Then _
        errorMessage += String.Format(vbCrLf & "InnerException: {0}", ex.InnerException.Message)
    End If

    ' Each Data entry is written as one quoted Key/Value line under a single heading, and the
    ' heading is skipped when Data is empty.
    If Not ex.Data Is Nothing Then
      If ex.Data.Count > 0 Then
        errorMessage += vbCrLf & "Extra Data details:"
        For Each de As DictionaryEntry In ex.Data
          errorMessage += String.Format(vbCrLf & "Key:'{0}', Value: '{1}'", de.Key, de.Value)
        Next
      End If
    End If

    Return errorMessage
  End Function

  ''' <summary>
  ''' Sends a Pool built from the send file and lists every returned pair both in the results box
  ''' and at the end of FileResult2.Txt.
  ''' </summary>
  Private Sub btnPoolRequest_Click(sender As System.Object, e As System.EventArgs) Handles btnPoolRequest.Click

    textBoxResults.Text = ""
    Dim clnt As Wage1.WCFReportingClient = New Wage1.WCFReportingClient()
    Dim results As List(Of Wage1.KeyValue)


    textBoxResults.Text = ""
    ' CreatePoolObj runs before the Try, so a file error raises straight out of this handler, and
    ' the Finally does not run for it.
    Dim pool As Wage1.Pool = CreatePoolObj()
    Try

      results = clnt.GetPoolRequest(pool).ToList()
      Dim t As Boolean = False
      textBoxResults.Text = ""
      For Each msg In results
        ' The writer is opened and closed for every pair, so pairs already written stay in the
        ' file if a later one fails.
        Dim sw As New StreamWriter(mydocpath & "FileResult2.Txt", True, System.Text.Encoding.Default)
        ' t makes only the first pair get a leading blank line, separating this run from earlier
        ' content in the file.
        If Not t Then
          sw.Write(vbCrLf)
          t = True
        End If
        Dim strResult As String
        strResult = msg.Key + ": " + msg.Value
        ' A blank line before each EntityId pair groups the returned pairs into one block per
        ' entity, in both the file and the box.
        If msg.Key = "EntityId" Then
          sw.Write(vbCrLf)
        End If
        sw.Write(strResult + vbCrLf)
        sw.Close()

        If msg.Key = "EntityId" Then
          Me.textBoxResults.Text += vbCrLf
        End If
        Me.textBoxResults.Text += msg.Key + ": " + msg.Value + vbCrLf

      Next msg

    Catch ex As FaultException
      MessageBox.Show(ex.Message)
    Finally
      ' A faulted channel is aborted, because Close on a faulted WCF channel throws; a healthy
      ' channel is closed normally.
      If clnt.State = CommunicationState.Faulted Then
        clnt.Abort()
      Else
        clnt.Close()
      End If
    End Try

  End Sub

  ''' <summary>
  ''' Reads the send file twice. The first pass collects header metadata into Metadata; the second
  ''' collects EmployerNotebook and EmployerNumber pairs into DataId.
  ''' </summary>
  Private Function CreatePoolObj() As Wage1.Pool
    Dim Metadata As List(Of Wage1.KeyValue) = New List(Of Wage1.KeyValue)

    Dim file As New StreamReader(StPathfileSend2, System.Text.Encoding.Default, False, 512)
    Dim Line As String = Nothing


    Dim Posinput As Integer = 0
    Dim PosStart As Integer = 0
    Dim PosEnd As Integer = 0

    Do
      Line = file.ReadLine()

      ' InStr treats the final Nothing line as empty, so end of file fails this test, and the loop
      ' condition then ends the pass.
      If InStr(1, Line, "<ReporterId=") Then
        If Line IsNot Nothing Then

          If InStr(1, Line, "<ReporterId=") Then
            Posinput = InStr(1, Line, "<ReporterId=")
            PosStart = InStr(Posinput, Line, "=")
            PosEnd = InStr(PosStart, Line, ">")
            ' Pairs are added for every header line, so a file with two headers puts each
            ' collected key into Metadata twice.
            Metadata.Add(New Wage1.KeyValue() With {.Key = "ReporterId", .Value = Mid(Line, PosStart + 1, PosEnd - (PosStart + 1))})
          End If

          If InStr(1, Line, "<ReporterFirstName=") Then
            Posinput = InStr(1, Line, "<ReporterFirstName=")
            PosStart = InStr(Posinput, Line, "=")
            PosEnd = InStr(PosStart, Line, ">")
            Metadata.Add(New Wage1.KeyValue() With {.Key = "ReporterFirstName", .Value = Mid(Line, PosStart + 1, PosEnd - (PosStart + 1))})
          End If

          If InStr(1, Line, "<ReporterLastName=") Then
            Posinput = InStr(1, Line, "<ReporterLastName=")
            PosStart = InStr(Posinput, Line, "=")
            PosEnd = InStr(PosStart, Line, ">")
            Metadata.Add(New Wage1.KeyValue() With {.Key = "ReporterLastName", .Value = Mid(Line, PosStart + 1, PosEnd - (PosStart + 1))})
          End If

          If InStr(1, Line, "<ReporterBirthYear=") Then
            Posinput = InStr(1, Line, "<ReporterBirthYear=")
            PosStart = InStr(Posinput, Line, "=")
            PosEnd = InStr(PosStart, Line, ">")
            Metadata.Add(New Wage1.KeyValue() With {.Key = "ReporterBirthYear", .Value = Mid(Line, PosStart + 1, PosEnd - (PosStart + 1))})
          End If

          If InStr(1, Line, "<ReporterPhone=") Then
            Posinput = InStr(1, Line, "<ReporterPhone=")
            PosStart = InStr(Posinput, Line, "=")
            PosEnd = InStr(PosStart, Line, ">")
          End If

          If InStr(1, Line, "<ReporterSendMeSMS=") Then
            Posinput = InStr(1, Line, "<ReporterSendMeSMS=")
            PosStart = InStr(Posinput, Line, "=")
            PosEnd = InStr(PosStart, Line, ">")
          End If

          If InStr(1, Line, "<ReporterMail=") Then
            Posinput = InStr(1, Line, "<ReporterMail=")
            PosStart = InStr(Posinput, Line, "=")
            PosEnd = InStr(PosStart, Line, ">")
          End If

          If InStr(1, Line, "<ReporterSendMeMail=") Then
            Posinput = InStr(1, Line, "<ReporterSendMeMail=")
            PosStart = InStr(Posinput, Line, "=")
            PosEnd = InStr(PosStart, Line, ">")
          End If

          If InStr(1, Line, "<ReporterOrganizationName=") Then
            Posinput = InStr(1, Line, "<ReporterOrganizationName=")
            PosStart = InStr(Posinput, Line, "=")
            PosEnd = InStr(PosStart, Line, ">")
          End If

          If InStr(1, Line, "<SoftwareName=") Then
            Posinput = InStr(1, Line, "<SoftwareName=")
            PosStart = InStr(Posinput, Line, "=")
            PosEnd = InStr(PosStart, Line, ">")
          End If

          If InStr(1, Line, "<SoftwareVersion=") Then
            Posinput = InStr(1, Line, "<SoftwareVersion=")
            PosStart = InStr(Posinput, Line, "=")
            PosEnd = InStr(PosStart, Line, ">")
          End If

          If InStr(1, Line, "<SoftwareEntryCode=") Then
            Posinput = InStr(1, Line, "<SoftwareEntryCode=")
            PosStart = InStr(Posinput, Line, "=")
            PosEnd = InStr(PosStart, Line, ">")
            Metadata.Add(New Wage1.KeyValue() With {.Key = "SoftwareEntryCode", .Value = Mid(Line, PosStart + 1, PosEnd - (PosStart + 1))})
          End If

          If InStr(1, Line, "<SoftwareUserId=") Then
            Posinput = InStr(1, Line, "<SoftwareUserId=")
            PosStart = InStr(Posinput, Line, "=")
            PosEnd = InStr(PosStart, Line, ">")
            Metadata.Add(New Wage1.KeyValue() With {.Key = "SoftwareUserId", .Value = Mid(Line, PosStart + 1, PosEnd - (PosStart + 1))})
          End If

          If InStr(1, Line, "<SoftwarePassword=") Then
            Posinput = InStr(1, Line, "<SoftwarePassword=")
            PosStart = InStr(Posinput, Line, "=")
            PosEnd = InStr(PosStart, Line, ">")
            Metadata.Add(New Wage1.KeyValue() With {.Key = "SoftwarePassword", .Value = Mid(Line, PosStart + 1, PosEnd - (PosStart + 1))})
          End If

          If InStr(1, Line, "<SoftwareBTLCode=") Then
            Posinput = InStr(1, Line, "<SoftwareBTLCode=")
            PosStart = InStr(Posinput, Line, "=")
            PosEnd = InStr(PosStart, Line, ">")
            Metadata.Add(New Wage1.KeyValue() With {.Key = "SoftwareBTLCode", .Value = Mid(Line, PosStart + 1, PosEnd - (PosStart + 1))})
          End If

          If InStr(1, Line, "<EmployerNotebookId=") Then
            Posinput = InStr(1, Line, "<EmployerNotebookId=")
            PosStart = InStr(Posinput, Line, "=")
            PosEnd = InStr(PosStart, Line, ">")
          End If


        End If
      End If
    Loop While Not Line Is Nothing
    file.Close()

    Dim DataId As List(Of Wage1.KeyValue) = New List(Of Wage1.KeyValue)

    ' The second pass checks each line both as a header and as a TYPE=101 record, so the
    ' EmployerNotebook and EmployerNumber pairs come out interleaved in file order.
    Dim file2 As New StreamReader(StPathfileSend2, System.Text.Encoding.Default, False, 512)
    Dim lastEmployer As String = ""
    ' Each line is examined both as a header and as a TYPE=101 record.
    Do
      Line = file2.ReadLine()
      If Line Is Nothing Then
        Exit Do
      End If

      If InStr(1, Line, "<ReporterId=") Then

        ' A header line without <EmployerNotebookId= adds no entry.
        If InStr(1, Line, "<EmployerNotebookId=") Then
          Posinput = InStr(1, Line, "<EmployerNotebookId=")
          PosStart = InStr(Posinput, Line, "=")
          PosEnd = InStr(PosStart, Line, ">")
          DataId.Add(New Wage1.KeyValue() With {.Key = "EmployerNotebook", .Value = Mid(Line, PosStart + 1, PosEnd - (PosStart + 1))})
        End If

      End If
      ' Unlike the other passes, this test is ordinal and anchored at the start of the line.
      If Line.StartsWith("TYPE=101", StringComparison.Ordinal) Then
        If InStr(1, Line, "MATK=") Then
          Posinput = InStr(1, Line, "MATK=")
          PosStart = InStr(Posinput, Line, "=")
          ' The MATK value must be followed by a tab; without one PosEnd is 0, the length passed
          ' to Mid is negative, and Mid raises ArgumentException.
          PosEnd = InStr(PosStart, Line, vbTab)

          ' Only consecutive repeats are dropped: employers A, A, B, A in that order yield
          ' EmployerNumber pairs A, B, A.
          If lastEmployer = "" Or lastEmployer <> Mid(Line, PosStart + 1, PosEnd - (PosStart + 1)) Then
            DataId.Add(New Wage1.KeyValue() With {.Key = "EmployerNumber", .Value = Mid(Line, PosStart + 1, PosEnd - (PosStart + 1))})
            lastEmployer = Mid(Line, PosStart + 1, PosEnd - (PosStart + 1))

          End If

        End If

      End If
    Loop While Not Line Is Nothing
    file2.Close()

    Dim pool As Wage1.Pool = New Wage1.Pool()
    pool.Metadata = Metadata.ToArray
    pool.Data = DataId.ToArray

    Return pool
  End Function

  ''' <summary>
  ''' Runs the feedback requests, then appends the whole results box, which they filled, to
  ''' FileResult2.Txt.
  ''' </summary>
  Private Sub Feedback_New_Click(sender As System.Object, e As System.EventArgs) Handles Feedback_New.Click
    textBoxResults.Text = ""

    chkFeedback_New()
    Dim sw As New StreamWriter(mydocpath & "FileResult2.Txt", True, System.Text.Encoding.Default)
    Dim strResult As String

    strResult = textBoxResults.Text
    sw.Write(strResult + vbCrLf)
    sw.Close()
  End Sub

  Private Sub ButtonChkReport100Monthly_Click(sender As Object, e As EventArgs) Handles ButtonChkReport100Monthly.Click
    ' Setting the flag before GetReportValues routes every Report call in this run to
    ' CheckMonthly.
    ChkReport100Monthly = True
    GetReportValues()

  End Sub

  ''' <summary>
  ''' Walks the send file and sends one FeedbackRequest_V2 each time the MATK employer changes,
  ''' using the metadata of the most recent header. Each reply is added to the results box through
  ''' ShowResults2.
  ''' </summary>
  Sub chkFeedback_New()
    Dim file As New StreamReader(StPathfileSend2, System.Text.Encoding.Default, False, 512)
    Dim Line As String = Nothing

    Dim Posinput As Integer = 0
    Dim PosStart As Integer = 0
    Dim PosEnd As Integer = 0
    Dim lastEmployer As String = ""
    Dim clnt As Wage1.WCFReportingClient = New Wage1.WCFReportingClient()
    Dim results As New Wage1.Results
    Dim feedback As New Wage1.Feedback_New
    Dim feedbackArr As List(Of Wage1.KeyValue) = New List(Of Wage1.KeyValue)
    Dim MetadataArr As List(Of Wage1.KeyValue) = New List(Of Wage1.KeyValue)

    Do
      Line = file.ReadLine()
      If InStr(1, Line, "<ReporterId=") Then
        If Not Line Is Nothing Then
          ' Clearing the list at each header makes the next request carry only that header's
          ' fields.
          MetadataArr.Clear()

          If InStr(1, Line, "<ReporterBirthYear=") Then
            Posinput = InStr(1, Line, "<ReporterBirthYear=")
            PosStart = InStr(Posinput, Line, "=")
            PosEnd = InStr(PosStart, Line, ">")
            MetadataArr.Add(New Wage1.KeyValue() With {.Key = "ReporterBirthYear", .Value = Mid(Line, PosStart + 1, PosEnd - (PosStart + 1))})

          End If

          If InStr(1, Line, "<ReporterFirstName=") Then
            Posinput = InStr(1, Line, "<ReporterFirstName=")
            PosStart = InStr(Posinput, Line, "=")
            PosEnd = InStr(PosStart, Line, ">")
            MetadataArr.Add(New Wage1.KeyValue() With {.Key = "ReporterFirstName", .Value = Mid(Line, PosStart + 1, PosEnd - (PosStart + 1))})
          End If

          If InStr(1, Line, "<ReporterLastName=") Then
            Posinput = InStr(1, Line, "<ReporterLastName=")
            PosStart = InStr(Posinput, Line, "=")
            PosEnd = InStr(PosStart, Line, ">")
            MetadataArr.Add(New Wage1.KeyValue() With {.Key = "ReporterLastName", .Value = Mid(Line, PosStart + 1, PosEnd - (PosStart + 1))})
          End If

          If InStr(1, Line, "<ReporterId=") Then
            Posinput = InStr(1, Line, "<ReporterId=")
            PosStart = InStr(Posinput, Line, "=")
            PosEnd = InStr(PosStart, Line, ">")
            MetadataArr.Add(New Wage1.KeyValue() With {.Key = "ReporterId", .Value = Mid(Line, PosStart + 1, PosEnd - (PosStart + 1))})
          End If

          If InStr(1, Line, "<SoftwareEntryCode=") Then
            Posinput = InStr(1, Line, "<SoftwareEntryCode=")
            PosStart = InStr(Posinput, Line, "=")
            PosEnd = InStr(PosStart, Line, ">")
            MetadataArr.Add(New Wage1.KeyValue() With {.Key = "SoftwareEntryCode", .Value = Mid(Line, PosStart + 1, PosEnd - (PosStart + 1))})
          End If

          If InStr(1, Line, "<SoftwareUserId=") Then
            Posinput = InStr(1, Line, "<SoftwareUserId=")
            PosStart = InStr(Posinput, Line, "=")
            PosEnd = InStr(PosStart, Line, ">")
            MetadataArr.Add(New Wage1.KeyValue() With {.Key = "SoftwareUserId", .Value = Mid(Line, PosStart + 1, PosEnd - (PosStart + 1))})
          End If

          If InStr(1, Line, "<SoftwarePassword=") Then
            Posinput = InStr(1, Line, "<SoftwarePassword=")
            PosStart = InStr(Posinput, Line, "=")
            PosEnd = InStr(PosStart, Line, ">")
            MetadataArr.Add(New Wage1.KeyValue() With {.Key = "SoftwarePassword", .Value = Mid(Line, PosStart + 1, PosEnd - (PosStart + 1))})
          End If

          If InStr(1, Line, "<SoftwareBTLCode=") Then
            Posinput = InStr(1, Line, "<SoftwareBTLCode=")
            PosStart = InStr(Posinput, Line, "=")
            PosEnd = InStr(PosStart, Line, ">")
            MetadataArr.Add(New Wage1.KeyValue() With {.Key = "SoftwareBTLCode", .Value = Mid(Line, PosStart + 1, PosEnd - (PosStart + 1))})
          End If

        End If
      Else
        ' lastEmployer is not reset at a new header, so an employer that continues under a new
        ' header gets no second request.
        If InStr(1, Line, "TYPE=101") Then
          If InStr(1, Line, "MATK=") Then
            Posinput = InStr(1, Line, "MATK=")
            PosStart = InStr(Posinput, Line, "=")
            PosEnd = InStr(PosStart, Line, vbTab)

            If lastEmployer = "" Or lastEmployer <> Mid(Line, PosStart + 1, PosEnd - (PosStart + 1)) Then
              feedbackArr.Clear()
              feedbackArr.Add(New Wage1.KeyValue() With {.Key = "EmployerId", .Value = Mid(Line, PosStart + 1, PosEnd - (PosStart + 1))})
              lastEmployer = Mid(Line, PosStart + 1, PosEnd - (PosStart + 1))
              ' The line must contain SCCH= and SCSH=, each followed by a tab; a missing key makes
              ' Posinput 0, and InStr with start 0 raises ArgumentException.
              Posinput = InStr(1, Line, "SCCH=")
              PosStart = InStr(Posinput, Line, "=")
              PosEnd = InStr(PosStart, Line, vbTab)
              feedbackArr.Add(New Wage1.KeyValue() With {.Key = "MonthFrom", .Value = Mid(Line, PosStart + 1, PosEnd - (PosStart + 1))})

              Posinput = InStr(1, Line, "SCSH=")
              PosStart = InStr(Posinput, Line, "=")
              PosEnd = InStr(PosStart, Line, vbTab)
              feedbackArr.Add(New Wage1.KeyValue() With {.Key = "YearFrom", .Value = Mid(Line, PosStart + 1, PosEnd - (PosStart + 1))})

              ' MonthTo and YearTo repeat the same SCCH/SCSH values, so each request covers only
              ' the month of the employer's first record.
              Posinput = InStr(1, Line, "SCCH=")
              PosStart = InStr(Posinput, Line, "=")
              PosEnd = InStr(PosStart, Line, vbTab)
              feedbackArr.Add(New Wage1.KeyValue() With {.Key = "MonthTo", .Value = Mid(Line, PosStart + 1, PosEnd - (PosStart + 1))})

              Posinput = InStr(1, Line, "SCSH=")
              PosStart = InStr(Posinput, Line, "=")
              PosEnd = InStr(PosStart, Line, vbTab)
              feedbackArr.Add(New Wage1.KeyValue() With {.Key = "YearTo", .Value = Mid(Line, PosStart + 1, PosEnd - (PosStart + 1))})

              Try
                ' ToArray copies the lists, so the later Clear calls do not change a request that
                ' was already built; the one feedback object is reused for every call.
                feedback.Request = feedbackArr.ToArray
                feedback.MetaData = MetadataArr.ToArray
                results = clnt.FeedbackRequest_V2(feedback)
                ShowResults2(results, lastEmployer)
              Catch exce As FaultException
                MessageBox.Show(exce.Message)
                ' A fault stops the walk over the file, and the reader and client are still closed
                ' after the loop.
                Exit Do
              End Try

            End If
          End If
        End If
      End If

    Loop While Not Line Is Nothing
    file.Close()
    ' As in the pool handler, a faulted client is aborted and a healthy one is closed.
    If clnt.State = CommunicationState.Faulted Then
      clnt.Abort()
    Else
      clnt.Close()
    End If
    
  End Sub

End Class
