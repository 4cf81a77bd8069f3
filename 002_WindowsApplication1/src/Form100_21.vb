' Reads a tagged input file, turns reporter tags into key=value metadata and TYPE=100 lines into
' wage records, and sends them through a WCF reporting client. GetReportValues writes each batch's
' metadata and records into textBoxMetaData and textBoxData. Report then reads them back, calls
' ReportOnDemand and passes the reply to ShowResults, which appends it to the results box and to
' FileResult2.Txt. The text boxes are the only channel between these steps, so the metadata box
' must be filled before a batch is sent. The same input file at StPathfileSend2 is reread by the
' connectivity check and by CreatePoolObj, and the pool request output also goes to
' FileResult2.Txt.
Imports System.Text
Imports WindowsApplication1.Wage1

Public Class Form100_21

    ''' <summary>
    ''' Checks and sends whatever is currently in the metadata and data boxes; each failed check
    ''' shows a message box and sends nothing. Only FaultException from the service is caught here,
    ''' so other exceptions from the client reach the caller.
    ''' </summary>
    Private Sub Report(type As String)

        Dim Wage2 = New Wage1.Wage
        Dim meta = Me.GetMetaDataFromTextbox()
        Wage2.Metadata = meta.ToArray()
        ' An empty metadata box gives zero pairs and stops here before the data box is read.
        If Wage2.Metadata.Count() > 0 Then
            Dim data = Me.GetDataFromTextbox()
            Wage2.Data = data.ToArray()

            If Wage2.Data.Count() > 0 Then
                Try
                    Dim client As New Wage1.WCFReportingClient()
                    Dim results As New Wage1.Results()

                    ' Only the first record is inspected, so a batch whose first line starts with
                    ' TYPE=101 is refused whole, while TYPE=101 lines after a different first line
                    ' are sent.
                    If Wage2.Data(0).Record.ToString().StartsWith("TYPE=101") Then
                        System.Windows.Forms.MessageBox.Show("לא ניתן לדווח שכר יעודי עם רשומות המתאימות לדיווח חודשי")
                        Return
                    End If

                    ' ReportOnDemand holds the UI thread until the service replies; the sent Wage
                    ' goes to ShowResults with the reply because ShowResults echoes fields from
                    ' its first record.
                    results = client.ReportOnDemand(Wage2)

                    Me.ShowResults(results, Wage2)
                Catch ex As System.ServiceModel.FaultException
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try

            Else
                System.Windows.Forms.MessageBox.Show("לא ניתן לדווח ללא רשומות רכיבי שכר")
            End If

        Else
            System.Windows.Forms.MessageBox.Show("לא ניתן לדווח ללא נתוני דיווח")
        End If
    End Sub

    ''' <summary>
    ''' Turns each non-empty CRLF-separated line of the metadata box into a KeyValue, splitting on
    ''' '='. Only the text between the first and second '=' becomes the value, so "A=b=c" gives
    ''' Value "b". A line with no '=' makes metaParts(1) throw IndexOutOfRangeException, and lines
    ''' separated by a bare LF stay joined.
    ''' </summary>
    Private Function GetMetaDataFromTextbox() As System.Collections.Generic.List(Of Wage1.KeyValue)
        Dim meta As New System.Collections.Generic.List(Of Wage1.KeyValue)()
        Dim md As Wage1.KeyValue = Nothing

        ' Grab the metadata
        For Each str As String In Me.textBoxMetaData.Text.Split(New String() {Chr(13) & Chr(10)}, System.StringSplitOptions.RemoveEmptyEntries)
            md = New Wage1.KeyValue()
            Dim metaParts As String() = str.Split(New [Char]() {"="c})
            md.[Key] = metaParts(0).Trim()
            md.Value = metaParts(1).Trim()
            meta.Add(md)
        Next

        Return meta
    End Function

    ''' <summary>
    ''' Keeps only lines that begin with "TYPE=" in the first column; a line with leading spaces is
    ''' dropped even though accepted lines are trimmed afterwards. An empty box returns an empty
    ''' list, which Report treats as having no records.
    ''' </summary>
    Private Function GetDataFromTextbox() As System.Collections.Generic.List(Of Wage1.Salary)
        Dim data As New System.Collections.Generic.List(Of Wage1.Salary)()
        Dim sal As Wage1.Salary = Nothing

        ' Grab the data
        For Each str As String In Me.textBoxData.Text.Split(New String() {Chr(13) & Chr(10)}, System.StringSplitOptions.RemoveEmptyEntries)
            If Not str.StartsWith("TYPE=") Then
                Continue For
            End If

            sal = New Wage1.Salary()
            sal.Record = str.Trim()
            data.Add(sal)
        Next

        Return data
    End Function

    ''' <summary>
    ''' results is declared Object, so ReportingId and Messages are resolved by late binding at run
    ''' time, and a reply lacking them fails only when this runs. Passing text replaces the results
    ''' box with it and skips everything else, including the file write.
    ''' </summary>
    Private Sub ShowResults(results As Object, wage As Wage1.Wage, Optional text As String = Nothing)
        Dim s As String = ""

        If text IsNot Nothing Then
            Me.textBoxResults.Text = text
            Exit Sub
        End If

        s = "ReportingId: " & results.ReportingId & vbCrLf

        ' In the layout built by createDataStringOnDemand, positions 0 to 41 hold three
        ' tab-terminated fields: "TYPE=100", "DTAR=" with its 19-character timestamp, and
        ' "DGGC=GV". Characters 42 to 57 are then "MATK=98765432100". The first record must be at
        ' least 58 characters long.
        s = s & wage.Data(0).Record.ToString().Substring(42, 16) & vbCrLf


        ' Substring(0, 8) cannot fail on length here, because the echo above already required 58
        ' characters.
        If wage.Data(0).Record.ToString().Substring(0, 8) = "TYPE=100" Then

            ' Takes 14 characters starting at "MEZH=", the tag plus nine characters; for the
            ' generated record this is exactly "MEZH=123456789". The same slice is the grouping
            ' key in GetReportValues.
            If InStr(1, wage.Data(0).Record.ToString(), "MEZH=") <> 0 Then s = s & Trim(Mid(wage.Data(0).Record.ToString(), InStr(1, wage.Data(0).Record.ToString(), "MEZH="), 14)) & vbCrLf
            ' Takes text from "MZDR=" up to the separator before "MZKM="; for "MZDR=12<tab>MZKM="
            ' the positions are 1 and 9, so the length is 9-1-1 = 7, giving "MZDR=12". A record
            ' with MZDR= but no MZKM= gives a negative length and Mid throws.
            If InStr(1, wage.Data(0).Record.ToString(), "MZDR=") <> 0 Then s = s & Mid(wage.Data(0).Record.ToString(), InStr(1, wage.Data(0).Record.ToString(), "MZDR="), InStr(1, wage.Data(0).Record.ToString(), "MZKM=") - InStr(1, wage.Data(0).Record.ToString(), "MZDR=") - 1) & vbCrLf

        End If

        ' Each message repeats the reply-level ErrorFound flag above its own fields; with no
        ' messages only the ReportingId and the echoed record fields are written.
        For Each msg In results.Messages
            s += vbCrLf & "ErrorFound: " & results.ErrorFound & vbCrLf &
                 "LINE: " & msg.Line & vbCrLf &
                 "MONTH: " + msg.Month & vbCrLf &
                 "CID: " + msg.CID & vbCrLf &
                 "NUMBER: " + CStr(msg.Number) & vbCrLf &
                 "YEAR: " + msg.Year & vbCrLf &
                 "VALUE: " + msg.Value & vbCrLf &
                 "ID: " + msg.Id & vbCrLf &
                 "CID MEANING:  " + msg.CIDMeaning & vbCrLf &
                 "TEXT: " + msg.Text & vbCrLf &
                 "SUGGESTION: " + msg.Suggestion & vbCrLf &
                 "EMPLOYER NAME: " + msg.EmployerName & vbCrLf &
                 "FACTORY NUMBER: " + msg.FactoryNumber & vbCrLf &
                 "WORKER NUMBER: " + msg.WorkerNumber & vbCrLf
        Next
        ' Appends, so results of successive batches from one GetReportValues run stay visible
        ' together; GetReportValues clears the box once at its start.
        Me.textBoxResults.Text += s & vbCrLf & vbCrLf

        ' mydocpath is joined by plain concatenation, so it must end with a directory separator.
        ' The True argument opens in append mode, and each call adds its block plus two blank
        ' lines to the file that ButViewResultFile opens and ButNikuyResultFile deletes.
        Dim sw As New IO.StreamWriter(mydocpath & "FileResult2.Txt", True, System.Text.Encoding.Default)
        Dim s1 As String = ""
        s1 = s.ToString
        sw.Write(s1)
        sw.Write(vbCrLf)
        sw.Write(vbCrLf)
        sw.Close()

    End Sub

    ''' <summary>
    ''' Shows one reply in the results box only; unlike ShowResults it echoes no record fields and
    ''' writes no file.
    ''' </summary>
    Private Sub ShowResults2(results As Object, Optional text As String = Nothing)

        If text IsNot Nothing Then
            Me.textBoxResults.Text = text
            Exit Sub
        End If

        textBoxResults.Text += vbCrLf & "ReportingId: " & results.ReportingId & vbCrLf

        For Each msg In results.Messages
            textBoxResults.Text = "ErrorFound: " & results.ErrorFound & vbCrLf &
                                  "LINE: " & msg.Line & vbCrLf &
                                  "MONTH: " + msg.Month & vbCrLf &
                                  "CID: " + msg.CID & vbCrLf &
                                  "NUMBER: " + CStr(msg.Number) & vbCrLf &
                                  "YEAR: " + msg.Year & vbCrLf &
                                  "VALUE: " + msg.Value & vbCrLf &
                                  "ID: " + msg.Id & vbCrLf &
                                  "CID MEANING:  " + msg.CIDMeaning & vbCrLf &
                                  "TEXT: " + msg.Text & vbCrLf &
                                  "SUGGESTION: " + msg.Suggestion & vbCrLf &
                                  "EMPLOYER NAME: " + msg.EmployerName & vbCrLf &
                                  "FACTORY NUMBER: " + msg.FactoryNumber & vbCrLf &
                                  "WORKER NUMBER: " + msg.WorkerNumber

        Next

    End Sub

    ''' <summary>
    ''' Builds metadata from the input file, sends it to ComCheck and shows the current time plus
    ''' the greeting found in the reply. Every line containing "&lt;ReporterId=" rebuilds the
    ''' metadata box, so when the file holds several reporter blocks the last one is sent.
    ''' </summary>
    Private Sub btnHello_Click(sender As Object, e As EventArgs) Handles btnHello.Click

        Me.textBoxResults.Text = ""
        ' DoEvents lets the cleared results box repaint before the file read and the blocking
        ' service call hold the UI thread.
        Application.DoEvents()


        Dim sr As IO.StreamReader
        ' False turns off byte-order-mark detection, so the file is decoded with Encoding.Default;
        ' 512 is the buffer size.
        sr = New IO.StreamReader(StPathfileSend2, System.Text.Encoding.Default, False, 512)
        Dim metaHeadersOut As StringBuilder = New System.Text.StringBuilder()
        Dim dataHeadersOut As StringBuilder = New System.Text.StringBuilder()
        Dim Stinput As String = Nothing

        Me.textBoxResults.Text = ""
        Do
            Stinput = sr.ReadLine

            ' The loop test runs after the body, so the final Nothing from ReadLine also reaches
            ' this InStr, which returns 0 for a Nothing string and skips it.
            If InStr(1, Stinput, "<ReporterId=") <> 0 Then
                ' createMetaDataString appends to the builder it is given, so the builder is
                ' emptied first to keep an earlier block's pairs out of the next.
                metaHeadersOut.Remove(0, metaHeadersOut.Length)
                Me.textBoxMetaData.Text = createMetaDataString(Stinput, metaHeadersOut)
            End If
        Loop Until Stinput Is Nothing
        sr.Close()

        Me.Cursor = Cursors.Default

        Dim client As New Wage1.WCFReportingClient()

        Dim Message As String = ""

        ' Say hello from others
        Message = client.ComCheck(Me.textBoxMetaData.Text)

        ' "Hello from BTL" is 14 characters, so Mid returns just that phrase when the reply
        ' contains it. When it is absent InStr gives 0, and Mid throws ArgumentException because
        ' its start must be at least 1.
        Me.textBoxResults.Text = "Date-time: " & Date.Now & vbCrLf & vbCrLf & Mid(Message, InStr(Message, "Hello from BTL"), 14)
    End Sub

    ''' <summary>
    ''' Handles btnReportT100 by sending the whole input file, batch by batch, through
    ''' GetReportValues.
    ''' </summary>
    Private Sub btnReportMonthly_Click(sender As Object, e As EventArgs) Handles btnReportT100.Click

        GetReportValues()

    End Sub

    Private Sub btnAddMeta_Click(sender As Object, e As EventArgs) Handles btnAddMeta.Click

    End Sub

    Private Sub btnAddDataMonthly_Click(sender As Object, e As EventArgs) Handles btnAddDataMonthly.Click
    End Sub

    Private Sub btnAddDataOnDemand_Click(sender As Object, e As EventArgs) Handles btnAddDataOnDemand.Click
        ' Replaces the data box with twelve generated records, one per month of 2020, ready for
        ' Report.
        Me.textBoxData.Text = Me.createDataStringOnDemand()
    End Sub

    ''' <summary>
    ''' For each known tag found in the line, reads the text between the tag's '=' and the next
    ''' '&gt;' and appends "Tag=value" plus CRLF to metaData. Pairs come out in the order of the
    ''' checks below, not the order in the line, and absent tags add nothing. Example: in
    ''' "&lt;ReporterId=123&gt;" the '=' is at 12 and the '&gt;' at 16, so Mid(s, 13, 3) gives
    ''' "123". A tag with no later '&gt;' makes the length negative and Mid throws.
    ''' </summary>
    Private Function createMetaDataString(Stinput As String, metaData As StringBuilder) As String
        Me.Cursor = Cursors.WaitCursor
        Dim Posinput As Int32 = 0
        Dim PosStart As Int32 = 0
        Dim PosEnd As Int32 = 0

        If Stinput IsNot Nothing Then

            If InStr(1, Stinput, "<ReporterId=") <> 0 Then
                Posinput = InStr(1, Stinput, "<ReporterId=")
                ' The search for '=' starts at the tag's '<', so it finds the '=' that ends the
                ' tag name and not one inside an earlier value.
                PosStart = InStr(Posinput, Stinput, "=")
                PosEnd = InStr(PosStart, Stinput, ">")
                metaData.AppendFormat("ReporterId={0}" + vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))
            End If

            If InStr(1, Stinput, "<ReporterFirstName=") <> 0 Then
                Posinput = InStr(1, Stinput, "<ReporterFirstName=")
                PosStart = InStr(Posinput, Stinput, "=")
                PosEnd = InStr(PosStart, Stinput, ">")

                metaData.AppendFormat("ReporterFirstName={0}" + vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))
            End If

            If InStr(1, Stinput, "<ReporterLastName=") <> 0 Then
                Posinput = InStr(1, Stinput, "<ReporterLastName=")
                PosStart = InStr(Posinput, Stinput, "=")
                PosEnd = InStr(PosStart, Stinput, ">")

                metaData.AppendFormat("ReporterLastName={0}" + vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))
            End If

            If InStr(1, Stinput, "<ReporterBirthYear=") <> 0 Then
                Posinput = InStr(1, Stinput, "<ReporterBirthYear=")
                PosStart = InStr(Posinput, Stinput, "=")
                PosEnd = InStr(PosStart, Stinput, ">")

                metaData.AppendFormat("ReporterBirthYear={0}" + vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))
            End If

            If InStr(1, Stinput, "<ReporterPhone=") <> 0 Then
                Posinput = InStr(1, Stinput, "<ReporterPhone=")
                PosStart = InStr(Posinput, Stinput, "=")
                PosEnd = InStr(PosStart, Stinput, ">")

                metaData.AppendFormat("ReporterPhone={0}" + vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))
            End If

            If InStr(1, Stinput, "<ReporterSendMeSMS=") <> 0 Then
                Posinput = InStr(1, Stinput, "<ReporterSendMeSMS=")
                PosStart = InStr(Posinput, Stinput, "=")
                PosEnd = InStr(PosStart, Stinput, ">")

                metaData.AppendFormat("ReporterSendMeSMS={0}" + vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))
            End If

            If InStr(1, Stinput, "<ReporterMail=") <> 0 Then
                Posinput = InStr(1, Stinput, "<ReporterMail=")
                PosStart = InStr(Posinput, Stinput, "=")
                PosEnd = InStr(PosStart, Stinput, ">")

                metaData.AppendFormat("ReporterMail={0}" + vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))
            End If

            If InStr(1, Stinput, "<ReporterSendMeMail=") <> 0 Then
                Posinput = InStr(1, Stinput, "<ReporterSendMeMail=")
                PosStart = InStr(Posinput, Stinput, "=")
                PosEnd = InStr(PosStart, Stinput, ">")

                metaData.AppendFormat("ReporterSendMeMail={0}" + vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))
            End If

            If InStr(1, Stinput, "<ReporterOrganizationName=") <> 0 Then
                Posinput = InStr(1, Stinput, "<ReporterOrganizationName=")
                PosStart = InStr(Posinput, Stinput, "=")
                PosEnd = InStr(PosStart, Stinput, ">")

                metaData.AppendFormat("ReporterOrganizationName={0}" + vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))
            End If

            If InStr(1, Stinput, "<SoftwareName=") <> 0 Then
                Posinput = InStr(1, Stinput, "<SoftwareName=")
                PosStart = InStr(Posinput, Stinput, "=")
                PosEnd = InStr(PosStart, Stinput, ">")

                metaData.AppendFormat("SoftwareName={0}" + vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))
            End If

            If InStr(1, Stinput, "<SoftwareVersion=") <> 0 Then
                Posinput = InStr(1, Stinput, "<SoftwareVersion=")
                PosStart = InStr(Posinput, Stinput, "=")
                PosEnd = InStr(PosStart, Stinput, ">")

                metaData.AppendFormat("SoftwareVersion={0}" + vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))
            End If

            If InStr(1, Stinput, "<SoftwareEntryCode=") <> 0 Then
                Posinput = InStr(1, Stinput, "<SoftwareEntryCode=")
                PosStart = InStr(Posinput, Stinput, "=")
                PosEnd = InStr(PosStart, Stinput, ">")

                ' Unlike the reporter tags, this key is written with a fixed value rather than
                ' text from the line; the same holds for SoftwareUserId, SoftwarePassword and
                ' SoftwareBTLCode.
                metaData.AppendFormat("SoftwareEntryCode={0}" + vbCrLf, "<software-entry-code>")
            End If

            If InStr(1, Stinput, "<SoftwareUserId=") <> 0 Then
                Posinput = InStr(1, Stinput, "<SoftwareUserId=")
                PosStart = InStr(Posinput, Stinput, "=")
                PosEnd = InStr(PosStart, Stinput, ">")

                metaData.AppendFormat("SoftwareUserId={0}" + vbCrLf, "<software-user-id>")
            End If

            If InStr(1, Stinput, "<SoftwarePassword=") <> 0 Then
                Posinput = InStr(1, Stinput, "<SoftwarePassword=")
                PosStart = InStr(Posinput, Stinput, "=")
                PosEnd = InStr(PosStart, Stinput, ">")

                metaData.AppendFormat("SoftwarePassword={0}" + vbCrLf, "<software-password>")
            End If

            If InStr(1, Stinput, "<SoftwareBTLCode=") <> 0 Then
                Posinput = InStr(1, Stinput, "<SoftwareBTLCode=")
                PosStart = InStr(Posinput, Stinput, "=")
                PosEnd = InStr(PosStart, Stinput, ">")

                metaData.AppendFormat("SoftwareBTLCode={0}" + vbCrLf, "<software-btl-code>")
            End If

            If InStr(1, Stinput, "<EmployerNotebookId=") <> 0 Then
                Posinput = InStr(1, Stinput, "<EmployerNotebookId=")
                PosStart = InStr(Posinput, Stinput, "=")
                PosEnd = InStr(PosStart, Stinput, ">")

                metaData.AppendFormat("EmployerNotebookId={0}" + vbCrLf, Mid(Stinput, PosStart + 1, PosEnd - (PosStart + 1)))
            End If
        End If
        Me.Cursor = Cursors.Default
        ' Returns the whole builder, including anything the caller left in it.
        Return metaData.ToString()

    End Function

    ''' <summary>
    ''' Returns the builder's current text unchanged.
    ''' </summary>
    Private Function createDataStringMonthly(data As StringBuilder, Stinput As String) As String

        Return data.ToString()
    End Function

    ''' <summary>
    ''' Builds one CRLF-terminated, tab-separated TYPE=100 record per month. The loop runs while
    ''' FromMonth &lt;= ToMonth and adds a month each pass, so January to December 2020 gives 12
    ''' records with SCCH 1 to 12 and SCSH 2020. Apart from SCCH and SCSH, the records differ only
    ''' in DTAR, which takes the current time.
    ''' </summary>
    Private Function createDataStringOnDemand() As String
        Dim data As StringBuilder = New System.Text.StringBuilder()
        Dim FromMonth As Date = New Date(2020, 1, 1)
        Dim ToMonth As Date = New Date(2020, 12, 1)

        Do While FromMonth <= ToMonth

            data.AppendFormat("TYPE={0}" + vbTab, "100")
            ' In a custom format, '/' and ':' are replaced by the current culture's separators;
            ' ShowResults relies on DTAR staying 19 characters.
            data.AppendFormat("DTAR={0}" + vbTab, Date.Now.ToString("dd/MM/yyyy-HH:mm:ss")) 'dd/MM/yyyy-HH:mm:ss
            data.AppendFormat("DGGC={0}" + vbTab, "GV")
            ' 98765432100 is beyond Integer range, so it is a Long literal and formats as its 11
            ' digits, giving the 16-character "MATK=98765432100" that ShowResults reads.
            data.AppendFormat("MATK={0}" + vbTab + "MATM={1}" + vbTab + "DCHZ={2}" + vbTab + "MAMY={3}" + vbTab, 98765432100, 987654321, 1, 987654321)
            data.AppendFormat("MEZH={0}" + vbTab + "MESH={1}" + vbTab + "MEMS={2}" + vbTab + "MELD={3}" + vbTab + "MEMN={4}" + vbTab + "MEOV={5}" + vbTab, 123456789, "ישראל", "ישראלי", "01/01/1900", "ז", "123456")
            data.AppendFormat("MNTR={0}" + vbTab + "MNTA={1}" + vbTab, "05/09/2019", "05/09/2019") 'dd/MM/yyyy
            data.AppendFormat("SCCH={0}" + vbTab + "SCSH={1}" + vbTab, FromMonth.Month, FromMonth.Year)
            data.AppendFormat("MISI={0}" + vbTab, "01")
            ' The last field ends with CRLF instead of a tab, which is what makes
            ' GetDataFromTextbox see each month as its own line.
            data.Append("SLNP=12000.00" + vbTab + "N100=0" + vbTab + "SHHP=0" + vbTab + "SPDB=0" + vbTab + "SCDB=12000.00" + vbTab + "MSRA=1" + vbTab + "AHUZ=100.00" + vbTab + "YACS=22.00" + vbTab + "SNAH=150.00" + vbTab + "SSAN=0" + vbTab + "ASAB=0" + vbTab + "TMCP=0" + vbTab + "YMMC=0" + vbTab + "SMCL=0" + vbTab + "DMMC=0" + vbTab + "SAMC=0" + vbTab + "BLMA=120.00" + vbTab + "BBMA=12.00" + vbTab + "BLMS=180.00" + vbTab + "MSIK=N" + vbTab + "SHLI=N" + vbCrLf)
            FromMonth = FromMonth.AddMonths(1)

        Loop
        Return data.ToString()
    End Function

#Region "Report values"

    ''' <summary>
    ''' Reads the input file in one pass and sends TYPE=100 lines in batches, one per employee key
    ''' within each reporter block. For each batch it fills the text boxes and calls Report, which
    ''' reads them back. Example: lines keyed "MEZH=111111111", "MEZH=111111111", "MEZH=222222222".
    ''' The third differs from groupKey, so the first two are sent, and the third starts a new batch
    ''' that is sent at end of file.
    ''' </summary>
    Public Sub GetReportValues()
        Dim sr As IO.StreamReader
        sr = New IO.StreamReader(StPathfileSend2, System.Text.Encoding.Default, False, 512)
        Dim metaHeadersOut As StringBuilder = New System.Text.StringBuilder()
        Dim dataHeadersOut As StringBuilder = New System.Text.StringBuilder()
        Dim Stinput As String = Nothing
        Dim groupKey As String = "" 'הגדרות עובד
        Me.textBoxResults.Text = ""
        Do

            Stinput = sr.ReadLine
            ' Records are grouped per employee. groupKey holds the key of the employee whose lines are
            ' in dataHeadersOut. At end of file the pending batch is sent only while a key is set.
            If groupKey <> "" Then   '11/08/21

                ' At end of file the pending batch is sent before the loop is left.
                If Stinput Is Nothing Then
                    If dataHeadersOut.Length > 0 Then

                        Me.textBoxData.Text = dataHeadersOut.ToString
                        Report(DevKind)
                        dataHeadersOut.Remove(0, dataHeadersOut.Length)

                    End If
                    Exit Do
                End If

            End If

            ' The pending batch is sent before the metadata is replaced below, so it goes out with
            ' the reporter block it was read under. groupKey is cleared so the next record starts a
            ' fresh batch without a key comparison.
            If InStr(1, Stinput, "<ReporterId=") <> 0 Then
                If dataHeadersOut.Length > 0 Then
                    groupKey = ""
                    Me.textBoxData.Text = dataHeadersOut.ToString
                    Report(DevKind)
                    dataHeadersOut.Remove(0, dataHeadersOut.Length)
                End If
            End If

            ' The key is compared before the current line is appended below, so a change of key
            ' sends only the earlier lines and the new line opens the next batch. Lines with MZDR=
            ' are compared only by the MZDR slice, and MEZH= lines without MZDR= only by the MEZH
            ' slice.
            If groupKey <> "" Then
                If InStr(1, Stinput, "MEZH=") > 0 And InStr(1, Stinput, "MZDR=") = 0 Then
                    ' This is the same 14-character slice used where groupKey is set below, e.g.
                    ' "MEZH=123456789", so both sides have one format.
                    If groupKey <> Trim(Mid(Stinput, InStr(1, Stinput, "MEZH="), 14)) Then
                        Me.textBoxData.Text = dataHeadersOut.ToString
                        Report(DevKind)
                        dataHeadersOut.Remove(0, dataHeadersOut.Length)
                    End If

                End If
                If InStr(1, Stinput, "MZDR=") <> 0 Then
                    ' The slice runs from "MZDR=" to just before the tab preceding "MZKM="; a line
                    ' lacking MZKM= gives a negative length and Mid throws.
                    If groupKey <> Mid(Stinput, InStr(1, Stinput, "MZDR="), InStr(1, Stinput, "MZKM=") - InStr(1, Stinput, "MZDR=") - 1) Then
                        Me.textBoxData.Text = dataHeadersOut.ToString
                        Report(DevKind)
                        dataHeadersOut.Remove(0, dataHeadersOut.Length)
                    End If
                End If
            End If


            ' All reporter tags must sit on the same line as <ReporterId=, since only that line is
            ' parsed for metadata.
            If InStr(1, Stinput, "<ReporterId=") <> 0 Then
                ' Records read before the first such line are sent with whatever the metadata box
                ' already held.
                metaHeadersOut.Remove(0, metaHeadersOut.Length)
                Me.textBoxMetaData.Text = createMetaDataString(Stinput, metaHeadersOut)

            ElseIf Stinput IsNot Nothing AndAlso Stinput.StartsWith("TYPE=100", StringComparison.Ordinal) Then
                'נקרא חבר עובדים
                If InStr(1, Stinput, "MEZH=") <> 0 Then
                    ' groupKey is set from each appended line, so it names the last line added to
                    ' the batch.
                    groupKey = Trim(Mid(Stinput, InStr(1, Stinput, "MEZH="), 14))
                    dataHeadersOut.Append(Stinput & vbCrLf)
                End If
                If InStr(1, Stinput, "MZDR=") <> 0 Then
                    groupKey = Mid(Stinput, InStr(1, Stinput, "MZDR="), InStr(1, Stinput, "MZKM=") - InStr(1, Stinput, "MZDR=") - 1)
                    dataHeadersOut.Append(Stinput & vbCrLf)
                End If
            End If

        Loop Until Stinput Is Nothing
        sr.Close()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Batches by reporter block only: all TYPE=100 lines between two "&lt;ReporterId=" lines go
    ''' out in one Report call, with no split per employee. End of file is handled at the top of the
    ''' loop, so the StartsWith below never sees Nothing.
    ''' </summary>
    Public Sub GetReportValues2()
        Dim sr As IO.StreamReader
        sr = New IO.StreamReader(StPathfileSend2, System.Text.Encoding.Default, False, 512)
        Dim metaHeadersOut As StringBuilder = New System.Text.StringBuilder()
        Dim dataHeadersOut As StringBuilder = New System.Text.StringBuilder()
        Dim Stinput As String = Nothing
        Me.textBoxResults.Text = ""


        Do

            Stinput = sr.ReadLine
            If Stinput Is Nothing Then
                If dataHeadersOut.Length > 0 Then

                    Me.textBoxData.Text = dataHeadersOut.ToString
                    Report(DevKind)
                    dataHeadersOut.Remove(0, dataHeadersOut.Length)

                End If
                Exit Do
            End If

            If InStr(1, Stinput, "<ReporterId=") <> 0 Then
                If dataHeadersOut.Length > 0 Then
                    Me.textBoxData.Text = dataHeadersOut.ToString
                    Report(DevKind)
                    dataHeadersOut.Remove(0, dataHeadersOut.Length)
                End If
                metaHeadersOut.Remove(0, metaHeadersOut.Length)
                Me.textBoxMetaData.Text = createMetaDataString(Stinput, metaHeadersOut)
            ElseIf Stinput.StartsWith("TYPE=100", StringComparison.Ordinal) Then

                ' No MEZH= or MZDR= check is made here; any TYPE=100 line is queued.
                dataHeadersOut.Append(Stinput & vbCrLf)
            End If

        Loop Until Stinput Is Nothing
        sr.Close()

        Me.Cursor = Cursors.Default
    End Sub
#End Region

    ''' <summary>
    ''' Process.Start with a file path opens the file in the program associated with its extension;
    ''' a missing file only shows a right-aligned message.
    ''' </summary>
    Private Sub ButViewResultFile_Click(sender As Object, e As EventArgs) Handles ButViewResultFile.Click
        Dim result As System.Windows.Forms.DialogResult = Windows.Forms.DialogResult.None
        If System.IO.File.Exists(mydocpath & "FileResult2.Txt") Then

            Process.Start(mydocpath & "FileResult2.Txt")

        Else
            result = Windows.Forms.MessageBox.Show(" קובץ לא קיים", "",
                                                   MessageBoxButtons.OK,
                                                   MessageBoxIcon.Exclamation,
                                                   MessageBoxDefaultButton.Button1,
                                                   MessageBoxOptions.RightAlign)


        End If
    End Sub

    ''' <summary>
    ''' Button2, which is Cancel, is the default, so pressing Enter keeps the file; only OK deletes
    ''' it.
    ''' </summary>
    Private Sub ButNikuyResultFile_Click(sender As Object, e As EventArgs) Handles ButNikuyResultFile.Click
        Dim result As System.Windows.Forms.DialogResult = Windows.Forms.DialogResult.None
        If System.IO.File.Exists(mydocpath & "FileResult2.Txt") Then
            result = Windows.Forms.MessageBox.Show("? האם את/ה בטוח/ה שברצונך למחוק קובץ תוצאות", "",
                                                   MessageBoxButtons.OKCancel,
                                                   MessageBoxIcon.Exclamation,
                                                   MessageBoxDefaultButton.Button2,
                                                   MessageBoxOptions.RightAlign)
            If result = Windows.Forms.DialogResult.OK Then
                System.IO.File.Delete(mydocpath & "FileResult2.Txt")
            Else


            End If
        Else
            result = Windows.Forms.MessageBox.Show(" קובץ לא קיים", "",
                                                   MessageBoxButtons.OK,
                                                   MessageBoxIcon.Exclamation,
                                                   MessageBoxDefaultButton.Button1,
                                                   MessageBoxOptions.RightAlign)
        End If
    End Sub

    Private Sub ButExitFrm_Click(sender As Object, e As EventArgs) Handles ButExitFrm.Click
        Me.Close()
    End Sub

    Private Sub Form100_21_Load(sender As Object, e As EventArgs) Handles Me.Load
        'מרכז המסך  DesktopBounds
        Me.CenterToScreen()
    End Sub

    ''' <summary>
    ''' Sends a Pool built from the input file to GetPoolRequest and lists each returned key/value
    ''' pair in the results box and in FileResult2.Txt. One blank line is written to the file per
    ''' click before the first pair, and a blank line goes before each EntityId pair in both
    ''' outputs, so each entity starts a new paragraph.
    ''' </summary>
    Private Sub btnPoolRequest_Click(sender As Object, e As EventArgs) Handles btnPoolRequest.Click
        Me.textBoxResults.Text = ""

        Dim client As New Wage1.WCFReportingClient()


        Me.textBoxResults.Text = ""

        Dim Pool1 = CreatePoolObj()

        Try
            Dim temp = client.GetPoolRequest(Pool1).ToList
            Dim flag As Boolean = False
            Me.textBoxResults.Text = ""

            For Each i In temp
                ' The writer is opened in append mode and closed for each pair, so the file keeps
                ' earlier runs and output up to the current pair survives a later failure.
                Dim sw As New IO.StreamWriter(mydocpath & "FileResult2.Txt", True, System.Text.Encoding.Default)
                If Not flag Then
                    sw.Write(vbCrLf)
                    flag = True
                End If
                Dim Result As String = i.[Key] & ": " & i.Value
                If i.Key = "EntityId" Then
                    sw.Write(vbCrLf)
                End If
                    sw.Write(Result & vbCrLf)
                    sw.Close()
                    If i.Key = "EntityId" Then
                        Me.textBoxResults.Text += vbCrLf
                    End If
                    Me.textBoxResults.Text += i.Key & ": " & i.Value & vbCrLf
            Next

        Catch ex As System.ServiceModel.FaultException
            System.Windows.Forms.MessageBox.Show(ex.Message)
        Finally
            ' A faulted WCF channel throws on Close, so it is aborted instead; either way the
            ' client is released, even after a FaultException.
            If client.State = System.ServiceModel.CommunicationState.Faulted Then
                client.Abort()
            Else
                client.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Reads the input file twice. The first pass collects reporter metadata from every
    ''' "&lt;ReporterId=" line. The second collects employer identifiers from reporter lines and
    ''' TYPE=100 records, and both lists become the arrays of the returned Pool.
    ''' </summary>
    Private Function CreatePoolObj() As Pool

        Dim listMeta As List(Of KeyValue) = New List(Of KeyValue)()
        Dim sr1 As IO.StreamReader
        sr1 = New IO.StreamReader(StPathfileSend2, System.Text.Encoding.Default, False, 512)
        Dim Stinput1 As String = Nothing
        Dim Posinput As Int32 = 0
        Dim PosStart As Int32 = 0
        Dim PosEnd As Int32 = 0


        ' Only ReporterId, ReporterFirstName, ReporterLastName, ReporterBirthYear and the four
        ' Software keys reach listMeta; other tags on the line add nothing. With several reporter
        ' lines, the same keys are added once per line.
        Do
            Stinput1 = sr1.ReadLine
            ' InStr returns 0 for the Nothing read at end of file, so that read skips the body and
            ' the loop test ends the pass.
            If InStr(1, Stinput1, "<ReporterId=") <> 0 Then


                If Stinput1 Is Nothing Then
                    Exit Do
                End If


                If InStr(1, Stinput1, "<ReporterId=") <> 0 Then
                    Posinput = InStr(1, Stinput1, "<ReporterId=")
                    PosStart = InStr(Posinput, Stinput1, "=")
                    PosEnd = InStr(PosStart, Stinput1, ">")
                    listMeta.Add(New KeyValue() With {.Key = "ReporterId", .Value = Mid(Stinput1, PosStart + 1, PosEnd - (PosStart + 1))})

                End If

                If InStr(1, Stinput1, "<ReporterFirstName=") <> 0 Then
                    Posinput = InStr(1, Stinput1, "<ReporterFirstName=")
                    PosStart = InStr(Posinput, Stinput1, "=")
                    PosEnd = InStr(PosStart, Stinput1, ">")
                    listMeta.Add(New KeyValue() With {.Key = "ReporterFirstName", .Value = Mid(Stinput1, PosStart + 1, PosEnd - (PosStart + 1))})

                End If

                If InStr(1, Stinput1, "<ReporterLastName=") <> 0 Then
                    Posinput = InStr(1, Stinput1, "<ReporterLastName=")
                    PosStart = InStr(Posinput, Stinput1, "=")
                    PosEnd = InStr(PosStart, Stinput1, ">")
                    listMeta.Add(New KeyValue() With {.Key = "ReporterLastName", .Value = Mid(Stinput1, PosStart + 1, PosEnd - (PosStart + 1))})

                End If

                If InStr(1, Stinput1, "<ReporterBirthYear=") <> 0 Then
                    Posinput = InStr(1, Stinput1, "<ReporterBirthYear=")
                    PosStart = InStr(Posinput, Stinput1, "=")
                    PosEnd = InStr(PosStart, Stinput1, ">")
                    listMeta.Add(New KeyValue() With {.Key = "ReporterBirthYear", .Value = Mid(Stinput1, PosStart + 1, PosEnd - (PosStart + 1))})

                End If

                If InStr(1, Stinput1, "<ReporterPhone=") <> 0 Then
                    Posinput = InStr(1, Stinput1, "<ReporterPhone=")
                    PosStart = InStr(Posinput, Stinput1, "=")
                    PosEnd = InStr(PosStart, Stinput1, ">")

                End If

                If InStr(1, Stinput1, "<ReporterSendMeSMS=") <> 0 Then
                    Posinput = InStr(1, Stinput1, "<ReporterSendMeSMS=")
                    PosStart = InStr(Posinput, Stinput1, "=")
                    PosEnd = InStr(PosStart, Stinput1, ">")

                End If

                If InStr(1, Stinput1, "<ReporterMail=") <> 0 Then
                    Posinput = InStr(1, Stinput1, "<ReporterMail=")
                    PosStart = InStr(Posinput, Stinput1, "=")
                    PosEnd = InStr(PosStart, Stinput1, ">")

                End If

                If InStr(1, Stinput1, "<ReporterSendMeMail=") <> 0 Then
                    Posinput = InStr(1, Stinput1, "<ReporterSendMeMail=")
                    PosStart = InStr(Posinput, Stinput1, "=")
                    PosEnd = InStr(PosStart, Stinput1, ">")

                End If

                If InStr(1, Stinput1, "<ReporterOrganizationName=") <> 0 Then
                    Posinput = InStr(1, Stinput1, "<ReporterOrganizationName=")
                    PosStart = InStr(Posinput, Stinput1, "=")
                    PosEnd = InStr(PosStart, Stinput1, ">")

                End If

                If InStr(1, Stinput1, "<SoftwareName=") <> 0 Then
                    Posinput = InStr(1, Stinput1, "<SoftwareName=")
                    PosStart = InStr(Posinput, Stinput1, "=")
                    PosEnd = InStr(PosStart, Stinput1, ">")

                End If

                If InStr(1, Stinput1, "<SoftwareVersion=") <> 0 Then
                    Posinput = InStr(1, Stinput1, "<SoftwareVersion=")
                    PosStart = InStr(Posinput, Stinput1, "=")
                    PosEnd = InStr(PosStart, Stinput1, ">")

                End If

                If InStr(1, Stinput1, "<SoftwareEntryCode=") <> 0 Then
                    Posinput = InStr(1, Stinput1, "<SoftwareEntryCode=")
                    PosStart = InStr(Posinput, Stinput1, "=")
                    PosEnd = InStr(PosStart, Stinput1, ">")
                    listMeta.Add(New KeyValue() With {.Key = "SoftwareEntryCode", .Value = "<software-entry-code>"})

                End If

                If InStr(1, Stinput1, "<SoftwareUserId=") <> 0 Then
                    Posinput = InStr(1, Stinput1, "<SoftwareUserId=")
                    PosStart = InStr(Posinput, Stinput1, "=")
                    PosEnd = InStr(PosStart, Stinput1, ">")
                    listMeta.Add(New KeyValue() With {.Key = "SoftwareUserId", .Value = "<software-user-id>"})

                End If

                If InStr(1, Stinput1, "<SoftwarePassword=") <> 0 Then
                    Posinput = InStr(1, Stinput1, "<SoftwarePassword=")
                    PosStart = InStr(Posinput, Stinput1, "=")
                    PosEnd = InStr(PosStart, Stinput1, ">")
                    listMeta.Add(New KeyValue() With {.Key = "SoftwarePassword", .Value = "<software-password>"})

                End If

                If InStr(1, Stinput1, "<SoftwareBTLCode=") <> 0 Then
                    Posinput = InStr(1, Stinput1, "<SoftwareBTLCode=")
                    PosStart = InStr(Posinput, Stinput1, "=")
                    PosEnd = InStr(PosStart, Stinput1, ">")
                    listMeta.Add(New KeyValue() With {.Key = "SoftwareBTLCode", .Value = "<software-btl-code>"})

                End If

                If InStr(1, Stinput1, "<EmployerNotebookId=") <> 0 Then
                    Posinput = InStr(1, Stinput1, "<EmployerNotebookId=")
                    PosStart = InStr(Posinput, Stinput1, "=")
                    PosEnd = InStr(PosStart, Stinput1, ">")

                End If
            End If
        Loop Until Stinput1 Is Nothing
        sr1.Close()


        Dim listData As List(Of KeyValue) = New List(Of KeyValue)()
        Dim lastEmployer As String = ""


        Dim sr2 As IO.StreamReader
        sr2 = New IO.StreamReader(StPathfileSend2, System.Text.Encoding.Default, False, 512)
        Dim Stinput2 As String = Nothing
        Do

            ' Each line is checked both for reporter tags and as a TYPE=100 record.
            Stinput2 = sr2.ReadLine

            ' This pass exits before its checks because StartsWith below would throw on Nothing.
            If Stinput2 Is Nothing Then
                Exit Do
            End If
            If InStr(1, Stinput2, "<ReporterId=") <> 0 Then

                If InStr(1, Stinput2, "<EmployerNotebookId=") <> 0 Then
                    Posinput = InStr(1, Stinput2, "<EmployerNotebookId=")
                    PosStart = InStr(Posinput, Stinput2, "=")
                    PosEnd = InStr(PosStart, Stinput2, ">")
                    ' The key stored is "EmployerNotebook", not the tag name EmployerNotebookId.
                    listData.Add(New KeyValue() With {.Key = "EmployerNotebook", .Value = Mid(Stinput2, PosStart + 1, PosEnd - (PosStart + 1))})
                End If
            End If

            If Stinput2.StartsWith("TYPE=100", StringComparison.Ordinal) Then
                If InStr(1, Stinput2, "MATK=") <> 0 Then
                    Posinput = InStr(1, Stinput2, "MATK=")
                    PosStart = InStr(Posinput, Stinput2, "=")
                    ' The value ends at the next tab, so MATK= must not be the last field.
                    ' "MATK=98765432100<tab>" yields "98765432100", while no later tab gives
                    ' PosEnd 0 and Mid throws.
                    PosEnd = InStr(PosStart, Stinput2, vbTab)
                    ' Only consecutive repeats are collapsed: employers A, A, B, A add
                    ' EmployerNumber entries A, B, A.
                    If lastEmployer = "" Or lastEmployer <> Mid(Stinput2, PosStart + 1, PosEnd - (PosStart + 1)) Then
                        listData.Add(New KeyValue() With {.Key = "EmployerNumber", .Value = Mid(Stinput2, PosStart + 1, PosEnd - (PosStart + 1))})
                        lastEmployer = Mid(Stinput2, PosStart + 1, PosEnd - (PosStart + 1))

                    End If
                End If

            End If

        Loop Until Stinput2 Is Nothing
        sr2.Close()

        Dim Pool1 As Pool = New Pool()
        Pool1.Metadata = listMeta.ToArray()
        Pool1.Data = listData.ToArray()
        Return Pool1

    End Function


End Class
