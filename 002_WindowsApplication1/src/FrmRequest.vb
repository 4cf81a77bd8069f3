''' <summary>
''' Sends a pool request to the Wage1 reporting service and keeps a running text log of the replies.
''' The request button builds a Wage1.Pool from the outgoing file named by StPathfileSend through
''' CreatePoolObj, then calls GetPoolRequest. It writes each returned key-value pair to the text box
''' and appends it to FileResult2.Txt under mydocpath. The two other file buttons act on that same
''' result file: one opens it with its associated program, and the other deletes it after
''' confirmation. Because every request appends, the file grows across requests until it is deleted.
''' </summary>
Public Class FrmRequest

    ''' <summary>
    ''' Path of the outgoing file. The caller must set it before the request button is pressed,
    ''' because CreatePoolObj opens it twice and a Nothing or missing path makes the StreamReader
    ''' constructor throw.
    ''' </summary>
    Public StPathfileSend As String
    Private Sub ButExitFrm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButExitFrm.Click
        Me.Close()
    End Sub
    Private Sub ButViewResultFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButViewResultFile.Click
        Dim result As DialogResult
        result = System.Windows.Forms.DialogResult.None
        ' mydocpath is joined by plain string concatenation, so it must already end with a path
        ' separator for the file to land inside that folder. All three handlers that touch the
        ' result file build this same full path.
        If System.IO.File.Exists(mydocpath + "FileResult2.Txt") Then

            Dim result1 As DialogResult
            result1 = System.Windows.Forms.DialogResult.None
            ' Process.Start on a document path opens it with the program Windows associates with
            ' .Txt files and does not wait for that program to exit.
            Process.Start(mydocpath + "FileResult2.Txt")
        Else
            ' RightAlign suits the right-to-left message text, and the returned result is not
            ' inspected.
            result = MessageBox.Show(" קובץ לא קיים", "", MessageBoxButtons.OK, MessageBoxIcon.Warning, _
                        MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

        End If

    End Sub
    Private Sub ButNikuyResultFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButNikuyResultFile.Click
        Dim result As DialogResult
        result = System.Windows.Forms.DialogResult.None
        If System.IO.File.Exists(mydocpath + "FileResult2.Txt") Then
            ' The default button is Button2, which is Cancel, so pressing Enter on the prompt
            ' keeps the file. Only an explicit OK reaches the delete below.
            result = MessageBox.Show("? האם את/ה בטוח/ה שברצונך למחוק קובץ תוצאות", "", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, _
                            MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If result = Windows.Forms.DialogResult.OK Then
                System.IO.File.Delete(mydocpath + "FileResult2.Txt")
            Else

            End If
        Else
            result = MessageBox.Show(" קובץ לא קיים", "", MessageBoxButtons.OK, MessageBoxIcon.Warning, _
                         MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

        End If
    End Sub
    Private Sub btnPoolRequest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPoolRequest.Click
        textBoxResults.Text = ""
        ' The WCF proxy is created on each click and is closed or aborted in the Finally block, so
        ' no channel outlives the handler.
        Dim _client As New Wage1.WCFReportingClient
        textBoxResults.Text = ""
        Dim pool = CreatePoolObj()
        Try
            ' ToList turns the reply into a list that the loop walks once. Each item carries a Key
            ' and a Value, which are printed as "Key: Value".
            Dim p100InResults = _client.GetPoolRequest(pool).ToList()
            ' Bolintro records whether the blank line that opens this reply in the file has been
            ' written. It is reset on every click, so each reply in the accumulated file starts
            ' with one empty line.
            Dim Bolintro As Boolean = False
            textBoxResults.Text = ""


            For Each kvp In p100InResults
                ' The writer is reopened in append mode for every pair and closed at the end of
                ' the iteration, so each pair reaches the file before the next one is written.
                ' Encoding.Default writes with the system ANSI code page, which matches how the
                ' input file is read.
                Dim objWriter As New System.IO.StreamWriter(mydocpath + "FileResult2.Txt", True, System.Text.Encoding.Default)
                If Bolintro = False Then
                    objWriter.Write("" + vbCrLf)
                    Bolintro = True
                End If
                Dim str As String = kvp.Key & ": " & kvp.Value
                ' A blank line goes before EmployerNumber and before EntityId, so each employer or
                ' entity block starts its own paragraph. For example, the pairs EmployerNumber=5
                ' and EntityId=7 give an empty line, "EmployerNumber: 5", an empty line, then
                ' "EntityId: 7".
                If kvp.Key = "EmployerNumber" Then
                    objWriter.Write("" + vbCrLf)
                End If
                If kvp.Key = "EntityId" Then
                    objWriter.Write("" + vbCrLf)
                End If
                ' SoftwareBTLCode is sent in the request metadata but is never echoed to the file
                ' or the text box.
                If kvp.Key <> "SoftwareBTLCode" Then
                    objWriter.Write(str + vbCrLf)
                End If

                objWriter.Close()
                ' The text box repeats the file layout except for the opening blank line, since
                ' the box was cleared at the start of this click.
                If kvp.Key = "EmployerNumber" Then
                    textBoxResults.Text += "" + vbCrLf
                End If
                If kvp.Key = "EntityId" Then
                    textBoxResults.Text += "" + vbCrLf
                End If
                If kvp.Key <> "SoftwareBTLCode" Then
                    textBoxResults.Text += kvp.Key & ": " & kvp.Value & vbCrLf
                End If

            Next

        Catch ex As ServiceModel.FaultException
            ' Only service faults are reported here. Other exceptions from the call or the file
            ' writes propagate after the Finally block runs.
            MessageBox.Show(ex.Message)
        Finally
            ' Calling Close on a faulted WCF channel throws, so Abort is used in that state and
            ' Close otherwise.
            If _client.State = ServiceModel.CommunicationState.Faulted Then
                _client.Abort()
            Else
                _client.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Builds the request from the outgoing file at StPathfileSend, which must be set before this
    ''' runs. Metadata comes only from the first line; employer data comes from every line. Each tag
    ''' takes the text between its "=" and the next "&gt;". For example, the line
    ''' "&lt;ReporterId=123&gt;" gives PosStart = 12 and PosEnd = 16, so Mid(line, 13, 3) returns "123".
    ''' </summary>
    Private Function CreatePoolObj() As Wage1.Pool
        Dim meta = New List(Of Wage1.KeyValue)
        Dim fis As System.IO.StreamReader

        ' Encoding.Default with byte-order-mark detection turned off means the file is always
        ' decoded with the system ANSI code page. The 512 is the buffer size.
        fis = New IO.StreamReader(StPathfileSend, System.Text.Encoding.Default, False, 512)
        Try
        Dim CurrentEntry As String = Nothing
        Dim Posinput As Integer = 0
        Dim PosStart As Integer = 0
        Dim PosEnd As Integer = 0
        CurrentEntry = fis.ReadLine()
        ' Metadata is read only when the first line holds a ReporterId tag. If it does not, or the
        ' file is empty so that ReadLine returns Nothing and InStr yields 0, the request goes out
        ' with empty metadata.
        If InStr(1, CurrentEntry, "<ReporterId=") Then  '0
            If CurrentEntry IsNot Nothing Then
                If InStr(1, CurrentEntry, "<ReporterId=") Then  '0
                    Posinput = InStr(1, CurrentEntry, "<ReporterId=")
                    ' Searching for "=" from the start of the tag finds the tag's own equals sign,
                    ' and searching for ">" from there finds its closing bracket, as long as the
                    ' value itself contains no ">". If no ">" follows, PosEnd is 0, the length
                    ' passed to Mid is negative and Mid throws.
                    PosStart = InStr(Posinput, CurrentEntry, "=")
                    PosEnd = InStr(PosStart, CurrentEntry, ">")
                    Dim kvp = New Wage1.KeyValue
                    kvp.Key = "ReporterId"
                    ' Only the first occurrence of each tag on the line is used, so a repeated tag
                    ' is ignored.
                    kvp.Value = Mid(CurrentEntry, PosStart + 1, PosEnd - (PosStart + 1))
                    meta.Add(kvp)
                End If
                If InStr(1, CurrentEntry, "<ReporterFirstName=") Then  '0
                    Posinput = InStr(1, CurrentEntry, "<ReporterFirstName=")
                    PosStart = InStr(Posinput, CurrentEntry, "=")
                    PosEnd = InStr(PosStart, CurrentEntry, ">")
                    Dim kvp = New Wage1.KeyValue
                    kvp.Key = "ReporterFirstName"
                    kvp.Value = Mid(CurrentEntry, PosStart + 1, PosEnd - (PosStart + 1))
                    meta.Add(kvp)
                End If
                If InStr(1, CurrentEntry, "<ReporterLastName=") Then  '0
                    Posinput = InStr(1, CurrentEntry, "<ReporterLastName=")
                    PosStart = InStr(Posinput, CurrentEntry, "=")
                    PosEnd = InStr(PosStart, CurrentEntry, ">")
                    Dim kvp = New Wage1.KeyValue
                    kvp.Key = "ReporterLastName"
                    kvp.Value = Mid(CurrentEntry, PosStart + 1, PosEnd - (PosStart + 1))
                    meta.Add(kvp)
                End If
                If InStr(1, CurrentEntry, "<ReporterBirthYear=") Then  '0
                    Posinput = InStr(1, CurrentEntry, "<ReporterBirthYear=")
                    PosStart = InStr(Posinput, CurrentEntry, "=")
                    PosEnd = InStr(PosStart, CurrentEntry, ">")
                    Dim kvp = New Wage1.KeyValue
                    kvp.Key = "ReporterBirthYear"
                    kvp.Value = Mid(CurrentEntry, PosStart + 1, PosEnd - (PosStart + 1))
                    meta.Add(kvp)
                End If
                If InStr(1, CurrentEntry, "<ReporterPhone=") Then  '0
                    Posinput = InStr(1, CurrentEntry, "<ReporterPhone=")
                    PosStart = InStr(Posinput, CurrentEntry, "=")
                    PosEnd = InStr(PosStart, CurrentEntry, ">")
                End If
                If InStr(1, CurrentEntry, "<ReporterSendMeSMS=") Then  '0
                    Posinput = InStr(1, CurrentEntry, "<ReporterSendMeSMS=")
                    PosStart = InStr(Posinput, CurrentEntry, "=")
                    PosEnd = InStr(PosStart, CurrentEntry, ">")
                End If
                If InStr(1, CurrentEntry, "<ReporterMail=") Then  '0
                    Posinput = InStr(1, CurrentEntry, "<ReporterMail=")
                    PosStart = InStr(Posinput, CurrentEntry, "=")
                    PosEnd = InStr(PosStart, CurrentEntry, ">")
                End If
                If InStr(1, CurrentEntry, "<ReporterSendMeMail=") Then  '0
                    Posinput = InStr(1, CurrentEntry, "<ReporterSendMeMail=")
                    PosStart = InStr(Posinput, CurrentEntry, "=")
                    PosEnd = InStr(PosStart, CurrentEntry, ">")
                End If
                If InStr(1, CurrentEntry, "<ReporterOrganizationName=") Then  '0
                    Posinput = InStr(1, CurrentEntry, "<ReporterOrganizationName=")
                    PosStart = InStr(Posinput, CurrentEntry, "=")
                    PosEnd = InStr(PosStart, CurrentEntry, ">")
                End If
                If InStr(1, CurrentEntry, "<SoftwareName=") Then  '0
                    Posinput = InStr(1, CurrentEntry, "<SoftwareName=")
                    PosStart = InStr(Posinput, CurrentEntry, "=")
                    PosEnd = InStr(PosStart, CurrentEntry, ">")
                End If
                If InStr(1, CurrentEntry, "<SoftwareVersion=") Then  '0
                    Posinput = InStr(1, CurrentEntry, "<SoftwareVersion=")
                    PosStart = InStr(Posinput, CurrentEntry, "=")
                    PosEnd = InStr(PosStart, CurrentEntry, ">")
                End If
                If InStr(1, CurrentEntry, "<SoftwareEntryCode=") Then  '0
                    Posinput = InStr(1, CurrentEntry, "<SoftwareEntryCode=")
                    PosStart = InStr(Posinput, CurrentEntry, "=")
                    PosEnd = InStr(PosStart, CurrentEntry, ">")
                    Dim kvp = New Wage1.KeyValue
                    kvp.Key = "SoftwareEntryCode"
                    kvp.Value = Mid(CurrentEntry, PosStart + 1, PosEnd - (PosStart + 1))
                    meta.Add(kvp)
                End If
                If InStr(1, CurrentEntry, "<SoftwareUserId=") Then  '0
                    Posinput = InStr(1, CurrentEntry, "<SoftwareUserId=")
                    PosStart = InStr(Posinput, CurrentEntry, "=")
                    PosEnd = InStr(PosStart, CurrentEntry, ">")
                    Dim kvp = New Wage1.KeyValue
                    kvp.Key = "SoftwareUserId"
                    kvp.Value = Mid(CurrentEntry, PosStart + 1, PosEnd - (PosStart + 1))
                    meta.Add(kvp)
                End If
                If InStr(1, CurrentEntry, "<SoftwarePassword=") Then  '0
                    Posinput = InStr(1, CurrentEntry, "<SoftwarePassword=")
                    PosStart = InStr(Posinput, CurrentEntry, "=")
                    PosEnd = InStr(PosStart, CurrentEntry, ">")
                    Dim kvp = New Wage1.KeyValue
                    kvp.Key = "SoftwarePassword"
                    kvp.Value = Mid(CurrentEntry, PosStart + 1, PosEnd - (PosStart + 1))
                    meta.Add(kvp)
                End If
                If InStr(1, CurrentEntry, "<SoftwareBTLCode=") Then  '0
                    Posinput = InStr(1, CurrentEntry, "<SoftwareBTLCode=")
                    PosStart = InStr(Posinput, CurrentEntry, "=")
                    PosEnd = InStr(PosStart, CurrentEntry, ">")
                    Dim kvp = New Wage1.KeyValue
                    kvp.Key = "SoftwareBTLCode"
                    kvp.Value = Mid(CurrentEntry, PosStart + 1, PosEnd - (PosStart + 1))
                    meta.Add(kvp)
                End If
            End If
        End If

        Dim listData = New List(Of Wage1.KeyValue)
        ' The first reader has already consumed line one, so the file is closed and reopened to
        ' rescan from the beginning. That way, employer tags on the first line are also collected.
        ' The Finally block disposes whichever reader fis holds at that moment.
        fis.Close()
        fis = New IO.StreamReader(StPathfileSend, System.Text.Encoding.Default, False, 512)
        While True
            CurrentEntry = fis.ReadLine()

            If CurrentEntry Is Nothing Then


                Exit While
            End If
            ' Both employer tags can appear on one line, and the notebook entry is then added
            ' first. The search for "<EmployerId=" cannot match inside "<EmployerNotebookId="
            ' because the text after "<Employer" differs.
            If InStr(1, CurrentEntry, "<EmployerNotebookId=") Then  '0
                Posinput = InStr(1, CurrentEntry, "<EmployerNotebookId=")
                PosStart = InStr(Posinput, CurrentEntry, "=")
                PosEnd = InStr(PosStart, CurrentEntry, ">")
                Dim kvp3 = New Wage1.KeyValue
                ' The key sent differs from the tag name: EmployerNotebookId becomes
                ' EmployerNotebook, and below, EmployerId becomes EmployerNumber, the same key
                ' name the result display separates with a blank line.
                kvp3.Key = "EmployerNotebook"
                kvp3.Value = Mid(CurrentEntry, PosStart + 1, PosEnd - (PosStart + 1))
                listData.Add(kvp3)
            End If
            If InStr(1, CurrentEntry, "<EmployerId=") Then  '0
                Posinput = InStr(1, CurrentEntry, "<EmployerId=")
                PosStart = InStr(Posinput, CurrentEntry, "=")
                PosEnd = InStr(PosStart, CurrentEntry, ">")
                Dim kvp3 = New Wage1.KeyValue
                kvp3.Key = "EmployerNumber"
                kvp3.Value = Mid(CurrentEntry, PosStart + 1, PosEnd - (PosStart + 1))
                listData.Add(kvp3)
            End If


        End While
        ' Data keeps file order with one entry per tag found, so a file with three EmployerId
        ' lines gives three EmployerNumber entries. An empty file gives empty Metadata and Data
        ' arrays rather than Nothing.
        Dim p = New Wage1.Pool()
        p.Metadata = meta.ToArray()
        p.Data = listData.ToArray()
        Return p
        Finally
            fis.Dispose()
        End Try
    End Function


End Class
