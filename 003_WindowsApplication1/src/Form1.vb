' Converts a line-based text export into an indented UTF-8 XML file and then ends the process. On
' load, the form reads a base folder from the registry settings and reads a small key file under
' it to learn the input text path and the output XML folder and name. It then calls
' YzertxmlfileMvneAhid, which walks the text line by line and maps each recognised marker to
' XmlTextWriter start, value or end calls. Nesting is tracked only by the writer's open-element
' stack plus a set of Boolean flags, so the order of markers in the input decides the shape of the
' XML. Two button handlers separately read and rewrite a fixed sample XML file and print to the
' console, and Lpad and Rpad are standalone padding helpers.
Imports System.IO
Imports System.Xml
Imports System.Text
Public Class Form1

    ''' <summary>
    ''' Base folder read by Form1_Load. It is joined to the rest of the path with no separator
    ''' added, so the stored value must already end with a backslash.
    ''' </summary>
    Private ApplicationExecutablePath As String = ""
    ''' <summary>
    ''' Holds the full path of the key file, not just a folder; it is built from
    ''' ApplicationExecutablePath in Form1_Load.
    ''' </summary>
    Private FileInDir As String = ""
    ''' <summary>
    ''' FileInName and FileInPath are filled from the &lt;FileName161Txt&gt; and
    ''' &lt;PathFileName161&gt; key lines and joined, path first, into FilePathNameTxt. A key that
    ''' never appears leaves its field empty.
    ''' </summary>
    Private FileInName As String = ""
    Private FileInPath As String = ""
    Private GibDateAndTime As String = ""
    Private GibMsprMizaheHagoremHasholeah As String = ""
    ''' <summary>
    ''' Full path of the text export that the converter reads. It is deleted in the converter's
    ''' Finally only after a complete conversion.
    ''' </summary>
    Private FilePathNameTxt As String = ""
    ''' <summary>
    ''' The converter writes the XML here. Its Catch deletes this file again when conversion fails
    ''' part way.
    ''' </summary>
    Private FilePathNameXml As String = ""
    Private FileInNameXml As String = ""
    Private SugKotert As String = "'"
    Private SugMmshak As Integer
    ''' <summary>
    ''' Written on the root element as the xmlns:xsi declaration, next to the xsd declaration that
    ''' is spelled out inline.
    ''' </summary>
    Private Const xsiNs As String = "http://www.w3.org/2001/XMLSchema-instance"

    ''' <summary>
    ''' Streams the fixed sample file forward-only and echoes part of it to the console. Element
    ''' names get a trailing colon, and text and comment values are printed. End elements,
    ''' whitespace and other node types fall outside the Select and print nothing. Finally closes
    ''' the reader even when Read throws on malformed XML.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim reader As XmlTextReader = New XmlTextReader("c:\Temp\persons.xml")
        Try
        Do While (reader.Read())
            Select Case reader.NodeType
                Case XmlNodeType.Element
                    Console.WriteLine(reader.Name + ":")
                    If reader.HasAttributes Then
                        ' Only the attribute at index 0 is printed; any further attributes of the
                        ' element are skipped.
                        Console.WriteLine(reader.GetAttribute(0))
                    End If
                Case XmlNodeType.Text
                    Console.WriteLine(reader.Value)
                Case XmlNodeType.Comment
                    Console.WriteLine("Comment: " + reader.Value)
            End Select
        Loop
        Finally
        reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the whole sample file into a DOM and walks the nodes exactly two levels below the root
    ''' element. It replaces every grandchild whose text equals a fixed value, then saves the result
    ''' to a second file. The source file is left unchanged.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim document As XmlDocument = New XmlDocument()
        document.Load("c:\Temp\persons.xml")
        Dim node_root As XmlNode = document.DocumentElement
        ' The ChildNodes collection is taken from the root once, before the loop starts. Reusing
        ' node_root as the loop variable therefore walks the root's direct children.
        For Each node_root In node_root.ChildNodes
            For Each A_root2 As XmlNode In node_root.ChildNodes
                If A_root2.InnerText = "Noam" Then
                    Dim oldPrice As String = A_root2.InnerText
                    Dim newPrice As String = "Noam2"
                    Console.WriteLine("Old Price = " & A_root2.InnerText & vbTab & "New price = " & newPrice)
                    A_root2.InnerText = newPrice
                End If
            Next
        Next
        ' Save creates or overwrites the second file; nothing is written back to the file that was
        ' loaded.
        document.Save("c:\Temp\persons2.xml")

    End Sub

    ''' <summary>
    ''' Startup path: reads the registry base folder and parses the key file into the path fields.
    ''' It then hands control to the converter, which ends the process when it finishes.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' GetSetting reads the current user's Visual Basic program settings in the registry. When
        ' the value is missing, the default "0" is used as a prefix, giving the relative path
        ' 0Mastar\Data161.Txt, which is resolved against the current directory.
        ApplicationExecutablePath = GetSetting("Skrtr", "Startup", "SkrtrPath", "0")
        FileInDir = ApplicationExecutablePath & "Mastar\Data161.Txt"
        ' A missing key file shows a message and then End stops the process at once. No form is
        ' shown, and no later code in this handler runs.
        If Not System.IO.File.Exists(FileInDir) Then
            MsgBox("קובץ קשר לא נמצא", MsgBoxStyle.MsgBoxRight, "")
            End
        End If

        ' Encoding.Default is the system ANSI code page. With detection off, a byte order mark
        ' does not switch the decoding. The 512 is the buffer size. Using disposes the reader even
        ' when an exception escapes.
        Using ReadFromFile As New StreamReader(FileInDir, System.Text.Encoding.Default, False, 512)
            Dim TextLine As String = Nothing
            Do
                TextLine = ReadFromFile.ReadLine
                ' PadWidth is the length of the matched key, used as the start offset of the
                ' value.
                Dim PadWidth As Int16 = 0

                ' InStr returns 0 when TextLine is Nothing, so the final read falls through every
                ' check.
                If (InStr(1, TextLine, "<PathFileName161>") <> 0) Then
                    PadWidth = Len("<PathFileName161>")
                    ' The key must start the line; everything after it, including trailing spaces,
                    ' becomes the value. If the same key appears on several lines, the last one
                    ' read wins.
                    FileInPath = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                End If

                If (InStr(1, TextLine, "<FileName161Txt>") <> 0) Then
                    PadWidth = Len("<FileName161Txt>")
                    ' Example: "<FileName161Txt>in.txt" gives a PadWidth of 16 and Len 22, so
                    ' Substring(16, 6) returns "in.txt".
                    FileInName = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                End If

                If (InStr(1, TextLine, "<Path161Xml>") <> 0) Then
                    PadWidth = Len("<Path161Xml>")
                    ' At this point the value is only a folder; the file name from
                    ' <FileName161Xml> is appended below.
                    FilePathNameXml = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                End If

                If (InStr(1, TextLine, "<FileName161Xml>") <> 0) Then
                    PadWidth = Len("<FileName161Xml>")
                    FileInNameXml = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                End If


            Loop Until String.IsNullOrEmpty(TextLine)
            ReadFromFile.Close()

            ' Joined with no separator, so the <PathFileName161> value must end with a backslash
            ' for the file name to land inside that folder.
            FilePathNameTxt = FileInPath & FileInName
            ' FilePathNameXml held only the folder until now. From here on it is the full output
            ' path.
            FilePathNameXml = FilePathNameXml & FileInNameXml
            ' The converter finishes with End in its Finally block, on success and on failure
            ' alike. Control therefore never returns past this call.
            YzertxmlfileMvneAhid()
        End Using

    End Sub

    ''' <summary>
    ''' Translates the text export into the XML tree in one pass. Each marker line either opens
    ''' containers, writes one leaf element, or closes earlier sections through the flags below. The
    ''' writer's stack is the only record of nesting: every start must be matched by an end issued
    ''' by some later marker, so a missing or reordered input line shifts where the later elements
    ''' land.
    ''' </summary>
    Sub YzertxmlfileMvneAhid()

        Dim settings As XmlWriterSettings = New XmlWriterSettings()
        ' UTF8Encoding(False) writes no byte order mark. The settings object serves only as the
        ' holder of this encoding; the XmlTextWriter itself is built from the encoding alone.
        settings.Encoding = New UTF8Encoding(False)

        ' The output file is created or overwritten here, before the Try. A failure to open this
        ' path therefore raises without reaching the Catch or Finally below.
        Dim Writer As XmlTextWriter = New XmlTextWriter(FilePathNameXml, settings.Encoding)
        Writer.Formatting = Formatting.Indented
        Dim ReadFromFile As StreamReader = Nothing
        ' Set only after every write, the final Close and the success message have run. It gates
        ' the deletion of the input text file.
        Dim Converted As Boolean = False
        Dim TextLine As String = Nothing
        Dim TextValue As String = ""
        Dim PadWidth As Int16 = 0

        ' Ensures NonConsecutiveWorkPeriods is opened at most once. The flag is never reset, so
        ' the container is opened at most once per run.
        Dim NewMivneAhid As Boolean = False
        ' Set by every <Period> line. It tells the next section marker (<SA6>, <SA7>, <MA8> to
        ' <MA11>) that NonConsecutiveWorkPeriods is still open and needs one end call.
        Dim mvneahid_con_init As Boolean = False
        ' NotCreate, NewA8_matana, NewNo_EtzbonTakof and NewNo_KatzbaValc_IskaAcher each ensure
        ' their container (NonTaxExemptGrants, RetirementInstallmentsGrant, TaxExemptGrants,
        ' PreRetirementPension) is opened at most once.
        Dim NotCreate As Boolean = False
        ' True while NonTaxExemptGrants is open. <MA10> or <MA11> ends that element and clears the
        ' flag.
        Dim NewNo_EtzbonNonTakof As Boolean = False
        Dim NewA8_matana As Boolean = False
        Dim NewNo_EtzbonTakof As Boolean = False
        ' True while RetirementInstallmentsGrant is open; it is set on each <MA8>. <MA9>, <MA10>
        ' or <MA11> ends that element.
        Dim NewA9_matana As Boolean = False
        ' True while TaxExemptGrants is open; <MA11> ends it.
        Dim NewA10_matana As Boolean = False
        Dim NewNo_KatzbaValc_IskaAcher As Boolean = False
        ' Set by each <PayerNameA11> line. After the loop it is the only trigger that ends
        ' PreRetirementPension, so an <MA11> with no A11 grant leaves that container for the final
        ' Close.
        Dim NewA11_matana As Boolean = False

        Try
            ' The wait cursor is restored in Finally, just before End.
            Me.Cursor = Cursors.WaitCursor
            ' The input is read as ANSI, the same way as the key file.
            ReadFromFile = New StreamReader(FilePathNameTxt, System.Text.Encoding.Default, False, 512)
            Writer.Formatting = Formatting.Indented
            Writer.Indentation = 2
            ' The root element is never ended explicitly; Writer.Close ends it along with any
            ' other element still open.
            Writer.WriteStartElement("EmploymentTerminationInterface")
            ' Passing the prefixed name "xmlns:xsi" makes the writer emit a namespace declaration
            ' rather than an ordinary attribute.
            Writer.WriteAttributeString("xmlns:xsi", xsiNs)
            Writer.WriteAttributeString("xmlns:xsd", "http://www.w3.org/2001/XMLSchema")
            Do
                TextLine = ReadFromFile.ReadLine
                ' Only end of file stops this loop. Blank lines are not Nothing, so they pass
                ' through every test, match no marker and write nothing, unlike the key-file loop,
                ' which stops at the first empty line.
                If TextLine IsNot Nothing Then

                    ' Opens three levels that stay open until the end calls after the loop.
                    ' <EmployeeList> later nests inside EmployerDetails, because nothing closes it
                    ' first.
                    If (InStr(1, TextLine, "<EmployerDetails>") <> 0) Then
                        Writer.WriteStartElement("InterfaceBody")
                        Writer.WriteStartElement("AddressingEntity")
                        Writer.WriteStartElement("EmployerDetails")
                    End If
                    ' The first three employer fields are separate If blocks, not part of the
                    ' ElseIf chain below, so they are tested on every line. Example:
                    ' "<EmployerDeductionFileNumber>ABC" gives a PadWidth of 29 and Len 32, so
                    ' Substring(29, 3) returns "ABC".
                    If (InStr(1, TextLine, "<EmployerDeductionFileNumber>") <> 0) Then
                        Writer.WriteStartElement("EmployerDeductionFileNumber")
                        PadWidth = Len("<EmployerDeductionFileNumber>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        ' An empty value becomes a single space, so the element still has text
                        ' content. Numeric fields further down use "0" instead.
                        If TextValue = "" Then TextValue = " "
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    End If

                    If (InStr(1, TextLine, "<ContactMobileNumber>") <> 0) Then
                        Writer.WriteStartElement("ContactMobileNumber")
                        PadWidth = Len("<ContactMobileNumber>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = " "
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    End If

                    If (InStr(1, TextLine, "<ContactEmail>") <> 0) Then
                        Writer.WriteStartElement("ContactEmail")
                        PadWidth = Len("<ContactEmail>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        ' An empty email value is replaced by a fixed placeholder address, not by
                        ' a space.
                        If TextValue = "" Then TextValue = "employer@example.com"
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    End If


                    ' A single EmployeeDetails element is opened here, and every employee field
                    ' that follows lands in it. Both elements are ended only by the calls after
                    ' the loop.
                    If (InStr(1, TextLine, "<EmployeeList>") <> 0) Then
                        Writer.WriteStartElement("EmployeeList")
                        Writer.WriteStartElement("EmployeeDetails")
                    End If

                    ' From here on, the tests form one ElseIf chain checked in source order. A
                    ' line fires at most one of these branches, and a line containing no marker
                    ' writes nothing.
                    If (InStr(1, TextLine, "<EmployeeIdNumber>") <> 0) Then
                        Writer.WriteStartElement("EmployeeIdNumber")
                        PadWidth = Len("<EmployeeIdNumber>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = " "
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<FirstName>") <> 0) Then
                        Writer.WriteStartElement("FirstName")
                        PadWidth = Len("<FirstName>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = " "
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<LastName>") <> 0) Then
                        Writer.WriteStartElement("LastName")
                        PadWidth = Len("<LastName>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = " "
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<EmployeeMobileNumber>") <> 0) Then
                        ' Opens EmployeeContactDetails, which the <EmployeeEmail> branch ends with
                        ' its second end call. An empty mobile value is written as empty, with no
                        ' default.
                        Writer.WriteStartElement("EmployeeContactDetails")
                        Writer.WriteStartElement("EmployeeMobileNumber")
                        PadWidth = Len("<EmployeeMobileNumber>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<EmployeeEmail>") <> 0) Then
                        Writer.WriteStartElement("EmployeeEmail")
                        PadWidth = Len("<EmployeeEmail>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = "employee@example.com"
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                        ' The second end call closes EmployeeContactDetails. The email line must
                        ' therefore follow the mobile line, or this call ends whichever element is
                        ' open instead.
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<HolderOfControllingInterest>") <> 0) Then
                        Writer.WriteStartElement("HolderOfControllingInterest")
                        PadWidth = Len("<HolderOfControllingInterest>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = " "
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<RelativeHolderOfControllingInterest>") <> 0) Then
                        Writer.WriteStartElement("RelativeHolderOfControllingInterest")
                        PadWidth = Len("<RelativeHolderOfControllingInterest>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        ' An empty value defaults to "2" rather than to a space.
                        If TextValue = "" Then TextValue = "2"
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<RetirmentReason>") <> 0) Then
                        Writer.WriteStartElement("RetirmentReason")
                        PadWidth = Len("<RetirmentReason>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        ' Written exactly as read, even when empty.
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<EmploymentPeriod>") <> 0) Then
                        ' EmploymentPeriod stays open until the second end call in the
                        ' <EmploymentRetirementDate> branch.
                        Writer.WriteStartElement("EmploymentPeriod")
                    ElseIf (InStr(1, TextLine, "<EmploymentStartDate>") <> 0) Then
                        Writer.WriteStartElement("EmploymentStartDate")
                        PadWidth = Len("<EmploymentStartDate>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        ' Reorders characters 6–9, then 3–4, then 0–1, and drops the separators at
                        ' positions 2 and 5. So "ab/cd/efgh" becomes "efghcdab". Anything after
                        ' the tenth character is dropped. A non-empty value shorter than ten
                        ' characters makes Substring throw, which lands in the Catch and removes
                        ' the partial XML.
                        If TextValue <> "" Then TextValue = TextValue.Substring(6, 4) & TextValue.Substring(3, 2) & TextValue.Substring(0, 2)
                        If TextValue = "" Then TextValue = " "
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<EmploymentRetirementDate>") <> 0) Then
                        Writer.WriteStartElement("EmploymentRetirementDate")
                        PadWidth = Len("<EmploymentRetirementDate>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue <> "" Then TextValue = TextValue.Substring(6, 4) & TextValue.Substring(3, 2) & TextValue.Substring(0, 2)
                        If TextValue = "" Then TextValue = " "
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                        ' Closes EmploymentPeriod.
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<Period>") <> 0) Then
                        If Not (NewMivneAhid = True) Then
                            Writer.WriteStartElement("NonConsecutiveWorkPeriods")
                            NewMivneAhid = True
                        End If
                        ' Each <Period> line opens one WorkPeriod, which the
                        ' <WorkPeriodLastSalary> branch closes. The flag records that the
                        ' surrounding container still needs closing.
                        Writer.WriteStartElement("WorkPeriod")
                        mvneahid_con_init = True
                    ElseIf (InStr(1, TextLine, "<WorkPeriodStartDate>") <> 0) Then
                        Writer.WriteStartElement("WorkPeriodStartDate")
                        PadWidth = Len("<WorkPeriodStartDate>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue <> "" Then TextValue = TextValue.Substring(6, 4) & TextValue.Substring(3, 2) & TextValue.Substring(0, 2)
                        If TextValue = "" Then TextValue = " "
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<WorkPeriodEndDate>") <> 0) Then
                        Writer.WriteStartElement("WorkPeriodEndDate")
                        PadWidth = Len("<WorkPeriodEndDate>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue <> "" Then TextValue = TextValue.Substring(6, 4) & TextValue.Substring(3, 2) & TextValue.Substring(0, 2)
                        If TextValue = "" Then TextValue = " "
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<WorkPeriodEmploymentRate>") <> 0) Then
                        Writer.WriteStartElement("WorkPeriodEmploymentRate")
                        PadWidth = Len("<WorkPeriodEmploymentRate>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        ' Numeric fields default to "0" when empty.
                        If TextValue = "" Then TextValue = "0"
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<WorkPeriodLastSalary>") <> 0) Then
                        Writer.WriteStartElement("WorkPeriodLastSalary")
                        PadWidth = Len("<WorkPeriodLastSalary>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = "0"
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                        ' Closes WorkPeriod, so WorkPeriodLastSalary must be the last field of
                        ' each period.
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<SA6>") <> 0) Then
                        ' <SA6> writes no element of its own. It only ends
                        ' NonConsecutiveWorkPeriods if it is still open, and it clears the flag so
                        ' that later section markers do not end a second element.
                        If (mvneahid_con_init = True) Then
                            Writer.WriteEndElement()
                            mvneahid_con_init = False
                        End If
                    ElseIf (InStr(1, TextLine, "<FullLastSalaryBeforeRetirement>") <> 0) Then
                        ' These three salary fields go to whatever element is currently open.
                        ' After <SA6> that is EmployeeDetails.
                        Writer.WriteStartElement("FullLastSalaryBeforeRetirement")
                        PadWidth = Len("<FullLastSalaryBeforeRetirement>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = "0"
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<LastInsuredSalary>") <> 0) Then
                        Writer.WriteStartElement("LastInsuredSalary")
                        PadWidth = Len("<LastInsuredSalary>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = "0"
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<SeveranceSalary>") <> 0) Then
                        Writer.WriteStartElement("SeveranceSalary")
                        PadWidth = Len("<SeveranceSalary>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = "0"
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<SA7>") <> 0) Then
                        ' If <SA6> was missing, the work-period container is ended here instead.
                        ' BudgetaryPension is then opened, and the second end call of the
                        ' <SalaryForBudgetaryPensionCalculation> branch closes it.
                        If (mvneahid_con_init = True) Then
                            Writer.WriteEndElement()
                            mvneahid_con_init = False
                        End If
                        Writer.WriteStartElement("BudgetaryPension")
                    ElseIf (InStr(1, TextLine, "<EntitlementDate>") <> 0) Then
                        Writer.WriteStartElement("EntitlementDate")
                        PadWidth = Len("<EntitlementDate>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue <> "" Then TextValue = TextValue.Substring(6, 4) & TextValue.Substring(3, 2) & TextValue.Substring(0, 2)
                        If TextValue = "" Then TextValue = " "
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<SalaryForBudgetaryPensionCalculation>") <> 0) Then
                        Writer.WriteStartElement("SalaryForBudgetaryPensionCalculation")
                        PadWidth = Len("<SalaryForBudgetaryPensionCalculation>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = "0"
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                        ' Closes BudgetaryPension.
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<MA8>") <> 0) Then
                        ' Each section marker from <MA8> to <MA11> issues one end call for every
                        ' flag still set and clears it. It then opens its own container, so the
                        ' earlier sections are closed before the new one starts.
                        If (mvneahid_con_init = True) Then
                            Writer.WriteEndElement()
                            mvneahid_con_init = False
                        End If
                        If Not (NewA8_matana) Then
                            Writer.WriteStartElement("RetirementInstallmentsGrant")
                            NewA8_matana = True
                        End If
                        NewA9_matana = True
                    ElseIf (InStr(1, TextLine, "<PaymentTaxYear>") <> 0) Then
                        ' Each grant in this section runs from <PaymentTaxYear>, which opens the
                        ' Grant, to <PaymentAmount>, which closes it.
                        Writer.WriteStartElement("Grant")
                        Writer.WriteStartElement("PaymentTaxYear")
                        PadWidth = Len("<PaymentTaxYear>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = " "
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<PaymentAmount>") <> 0) Then
                        Writer.WriteStartElement("PaymentAmount")
                        PadWidth = Len("<PaymentAmount>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = "0"
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                        ' Closes the Grant opened by <PaymentTaxYear>.
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<MA9>") <> 0) Then
                        If (mvneahid_con_init = True) Then
                            Writer.WriteEndElement()
                            mvneahid_con_init = False
                        End If
                        If (NewA9_matana = True) Then
                            Writer.WriteEndElement()
                            NewA9_matana = False
                        End If
                        If Not (NotCreate) Then
                            Writer.WriteStartElement("NonTaxExemptGrants")
                            NotCreate = True
                        End If
                        ' Marks NonTaxExemptGrants as open so that <MA10> or <MA11> will end it.
                        NewNo_EtzbonNonTakof = True
                    ElseIf (InStr(1, TextLine, "<PayerNameA9>") <> 0) Then
                        ' A non-tax-exempt grant runs from <PayerNameA9> to
                        ' <AdditionalAccumulation>. The A9 suffix is dropped from the element
                        ' names written.
                        Writer.WriteStartElement("Grant")
                        Writer.WriteStartElement("PayerName")
                        PadWidth = Len("<PayerNameA9>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = " "
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<NonTaxExemptPayerDeductionFileNumberA9>") <> 0) Then
                        Writer.WriteStartElement("NonTaxExemptPayerDeductionFileNumber")
                        PadWidth = Len("<NonTaxExemptPayerDeductionFileNumberA9>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = " "
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<PayerTypeCodeA9>") <> 0) Then
                        Writer.WriteStartElement("PayerTypeCode")
                        PadWidth = Len("<PayerTypeCodeA9>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = " "
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<PaymentTypeA9>") <> 0) Then
                        Writer.WriteStartElement("PaymentType")
                        PadWidth = Len("<PaymentTypeA9>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = " "
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<FirstDepositDate>") <> 0) Then
                        Writer.WriteStartElement("FirstDepositDate")
                        PadWidth = Len("<FirstDepositDate>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue <> "" Then TextValue = TextValue.Substring(6, 4) & TextValue.Substring(3, 2) & TextValue.Substring(0, 2)
                        If TextValue = "" Then TextValue = " "
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<LastDepositDate>") <> 0) Then
                        Writer.WriteStartElement("LastDepositDate")
                        PadWidth = Len("<LastDepositDate>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue <> "" Then TextValue = TextValue.Substring(6, 4) & TextValue.Substring(3, 2) & TextValue.Substring(0, 2)
                        If TextValue = "" Then TextValue = " "
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<AmountForRetirementDay>") <> 0) Then
                        Writer.WriteStartElement("AmountForRetirementDay")
                        PadWidth = Len("<AmountForRetirementDay>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = "0"
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<AdditionalAccumulation>") <> 0) Then
                        Writer.WriteStartElement("AdditionalAccumulation")
                        PadWidth = Len("<AdditionalAccumulation>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = "0"
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                        ' Closes the Grant opened by <PayerNameA9>.
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<MA10>") <> 0) Then
                        If (mvneahid_con_init = True) Then
                            Writer.WriteEndElement()
                            mvneahid_con_init = False
                        End If
                        If (NewA9_matana = True) Then
                            Writer.WriteEndElement()
                            NewA9_matana = False
                        End If
                        If (NewNo_EtzbonNonTakof = True) Then
                            Writer.WriteEndElement()
                            NewNo_EtzbonNonTakof = False
                        End If

                        If Not (NewNo_EtzbonTakof) Then
                            Writer.WriteStartElement("TaxExemptGrants")
                            NewNo_EtzbonTakof = True
                        End If
                        ' Marks TaxExemptGrants as open so that <MA11> will end it.
                        NewA10_matana = True
                    ElseIf (InStr(1, TextLine, "<PayerNameA10>") <> 0) Then
                        ' A tax-exempt grant runs from <PayerNameA10> to
                        ' <RealDeductiblePaymentAmountA10>.
                        Writer.WriteStartElement("Grant")
                        Writer.WriteStartElement("PayerName")
                        PadWidth = Len("<PayerNameA10>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = " "
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<TaxExemptPayerDeductionFileNumberA10>") <> 0) Then
                        Writer.WriteStartElement("TaxExemptPayerDeductionFileNumber")
                        PadWidth = Len("<TaxExemptPayerDeductionFileNumberA10>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = " "
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()

                    ElseIf (InStr(1, TextLine, "<NominalDeductiblePaymentAmountA10>") <> 0) Then
                        Writer.WriteStartElement("NominalDeductiblePaymentAmount")
                        PadWidth = Len("<NominalDeductiblePaymentAmountA10>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = "0"
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<RealDeductiblePaymentAmountA10>") <> 0) Then
                        Writer.WriteStartElement("RealDeductiblePaymentAmount")
                        PadWidth = Len("<RealDeductiblePaymentAmountA10>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = "0"
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                        ' Closes the Grant opened by <PayerNameA10>.
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<MA11>") <> 0) Then
                        If (mvneahid_con_init = True) Then
                            Writer.WriteEndElement()
                            mvneahid_con_init = False
                        End If
                        If (NewA9_matana = True) Then
                            Writer.WriteEndElement()
                            NewA9_matana = False
                        End If
                        If (NewNo_EtzbonNonTakof = True) Then
                            Writer.WriteEndElement()
                            NewNo_EtzbonNonTakof = False
                        End If
                        If (NewA10_matana = True) Then
                            Writer.WriteEndElement()
                            NewA10_matana = False
                        End If

                        ' No flag set here records that PreRetirementPension is open. Only
                        ' <PayerNameA11> sets the flag that ends it after the loop.
                        If Not (NewNo_KatzbaValc_IskaAcher) Then
                            Writer.WriteStartElement("PreRetirementPension")
                            NewNo_KatzbaValc_IskaAcher = True
                        End If
                    ElseIf (InStr(1, TextLine, "<PayerNameA11>") <> 0) Then
                        ' Set on every A11 grant. Setting it again for later grants changes
                        ' nothing, because the container is ended only once after the loop.
                        NewA11_matana = True
                        Writer.WriteStartElement("Grant")
                        Writer.WriteStartElement("PayerName")
                        PadWidth = Len("<PayerNameA11>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = " "
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<PayerDeductionFileNumberA11>") <> 0) Then
                        Writer.WriteStartElement("PayerDeductionFileNumber")
                        PadWidth = Len("<PayerDeductionFileNumberA11>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = " "
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<PayerTypeCodeA11>") <> 0) Then
                        Writer.WriteStartElement("PayerTypeCode")
                        PadWidth = Len("<PayerTypeCodeA11>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = " "
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<PensionConversionDateA11>") <> 0) Then
                        Writer.WriteStartElement("PensionConversionDate")
                        PadWidth = Len("<PensionConversionDateA11>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue <> "" Then TextValue = TextValue.Substring(6, 4) & TextValue.Substring(3, 2) & TextValue.Substring(0, 2)
                        If TextValue = "" Then TextValue = " "
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<PensionAmountA11>") <> 0) Then
                        Writer.WriteStartElement("PensionAmount")
                        PadWidth = Len("<PensionAmountA11>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = "0"
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                    ElseIf (InStr(1, TextLine, "<ConvertionAmountBallanceA11>") <> 0) Then
                        Writer.WriteStartElement("ConvertionAmountBallance")
                        PadWidth = Len("<ConvertionAmountBallanceA11>")
                        TextValue = TextLine.Substring(PadWidth, Len(TextLine) - PadWidth)
                        If TextValue = "" Then TextValue = "0"
                        Writer.WriteString(TextValue)
                        Writer.WriteEndElement()
                        ' Closes the Grant opened by <PayerNameA11>.
                        Writer.WriteEndElement()
                    End If
                End If
            Loop Until TextLine Is Nothing
            ' Ends PreRetirementPension once the whole input has been read.
            If NewA11_matana Then
                Writer.WriteEndElement()
                NewA11_matana = False
            End If
            ' For input that had both <EmployerDetails> and <EmployeeList>, and in which every
            ' section was closed, these five calls end EmployeeDetails, EmployeeList,
            ' EmployerDetails, AddressingEntity and InterfaceBody in that order.
            Writer.WriteEndElement()
            Writer.WriteEndElement()
            Writer.WriteEndElement()
            Writer.WriteEndElement()
            Writer.WriteEndElement()
            ' Close ends the root and flushes the file, so the XML is complete on disk before the
            ' success message shows its path.
            Writer.Close()
            ' SystemModal keeps the message above other windows, and the right-to-left flags lay
            ' out the text. The full output path is appended on a new line.
            MsgBox("קובץ אקסמל לדיווח המעסיק בחלק א' של טופס 161 הוכן בהצלחה בנתיב הבא:" & Environment.NewLine & FilePathNameXml, MsgBoxStyle.SystemModal Or MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.MsgBoxRtlReading, "")
            ' Reached only when every step above succeeded, which is what allows the Finally block
            ' to delete the input.
            Converted = True
        Catch ex As Exception
            ' The partial XML file is closed and removed, and the message is shown. Finally then
            ' keeps the input and ends.
            Writer.Close()
            ' The writer has already been closed above, so the file handle is released and Delete
            ' is not blocked by this process.
            If System.IO.File.Exists(FilePathNameXml) Then
                System.IO.File.Delete(FilePathNameXml)
            End If
            ' Only the exception text is shown; no detail of which input line failed is reported.
            MessageBox.Show(ex.Message)
        Finally
            ' Finally runs on success and on failure. The text export is deleted only when the XML
            ' was completed, and End then terminates the process, so the form opened by Form1_Load
            ' is never left running.
            If ReadFromFile IsNot Nothing Then ReadFromFile.Close()
            Writer.Close()
            ' The text export is kept after any failure so the run can be repeated on the same
            ' input.
            If Converted AndAlso System.IO.File.Exists(FilePathNameTxt) Then
                System.IO.File.Delete(FilePathNameTxt)
            End If
            Me.Cursor = Cursors.Default


            End

        End Try

    End Sub

    ''' <summary>
    ''' Prefixes MyPadCharacter PadCount times, then appends the value. For example, Lpad("7", "0",
    ''' 3) gives a PadCount of 2 and returns "007". When the value is already as long as the target
    ''' or longer, PadCount is zero or negative, the loop is skipped and the value comes back
    ''' unchanged, never cut. A pad string of several characters is repeated whole, so the result
    ''' can be longer than the target.
    ''' </summary>
    Function Lpad(ByVal MyValue As String, ByVal MyPadCharacter As String, ByVal MyPaddedLength As Int16)
        Dim PadCount As Int16
        Dim o As Integer
        Dim MyPaddedValue As String = ""
        ' PadCount is Int16, so a difference outside its range throws an OverflowException.
        ' Len(Nothing) is 0, so a Nothing value yields padding only.
        PadCount = MyPaddedLength - Len(MyValue)
        For o = 1 To PadCount
            MyPaddedValue = MyPaddedValue + MyPadCharacter
        Next
        MyPaddedValue = MyPaddedValue + MyValue
        Lpad = MyPaddedValue
    End Function
    ''' <summary>
    ''' Mirror of Lpad with the padding after the value. For example, Rpad("7", " ", 3) returns "7"
    ''' followed by two spaces. A value that is already long enough is returned unchanged, and a
    ''' multi-character pad string is repeated whole.
    ''' </summary>
    Function Rpad(ByVal MyValue As String, ByVal MyPadCharacter As String, ByVal MyPaddedLength As Int16)
        Dim PadCount As Int16
        Dim c As Integer
        Dim MyPaddedValue As String = ""
        PadCount = MyPaddedLength - Len(MyValue)
        For c = 1 To PadCount
            MyPaddedValue = MyPadCharacter + MyPaddedValue
        Next
        MyPaddedValue = MyValue + MyPaddedValue
        Rpad = MyPaddedValue
    End Function

End Class
