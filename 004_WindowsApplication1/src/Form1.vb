' Reads a one-line control file named by a registry setting, builds a text input path and an XML
' output path from its comma-separated fields, and converts that fixed-width text file into nested
' XML before ending the application. Form1_Load parses the control line into form fields and then
' calls YzertxmlfileMvneAhid. The converter depends on FilePathNameTxt and FilePathNameXml being
' set first, and it keeps its parsing state in SugKotert and SugMmshak from one line to the next.
' It deletes the text file only after a complete conversion and calls End from its Finally block.
' Two button handlers read and rewrite an XML file at a fixed path and print to the console, and
' Lpad and Rpad build fixed-length strings.
Imports System.IO
Imports System.Text
Imports System.Xml

''' <summary>
''' Every path and value parsed from the control file lives in form-level fields, so the order of
''' work is fixed: Form1_Load fills them from one control line, and only then may
''' YzertxmlfileMvneAhid run. The converter also keeps its between-line state in fields, and the End
''' in its Finally block stops the process after that one run.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Folder prefix read from the registry in Form1_Load. It is joined directly to a relative
    ''' path, so it must end with a backslash.
    ''' </summary>
    Dim ApplicationExecutablePath As String = ""
    ''' <summary>
    ''' Holds the full path of the control file, not only a folder: the registry prefix plus
    ''' Mastar\MvneAhd.Txt.
    ''' </summary>
    Dim FileInDir As String = ""
    Dim FileInName As String = ""
    ''' <summary>
    ''' Field 0 of the control line with double quotes removed, used as the prefix of both
    ''' FilePathNameTxt and FilePathNameXml.
    ''' </summary>
    Dim FileInPath As String = ""
    ''' <summary>
    ''' Field 5 of the control line, built up digit by digit as a Short. The field must therefore
    ''' hold digits only and stay within 32767.
    ''' </summary>
    Dim Numerator As Short = 0
    Dim GibDateAndTime As String = ""
    Dim GibMsprMizaheHagoremHasholeah As String = ""
    ''' <summary>
    ''' Full path of the fixed-width input read by YzertxmlfileMvneAhid. The file is deleted after a
    ''' successful conversion.
    ''' </summary>
    Dim FilePathNameTxt As String = ""
    ''' <summary>
    ''' Full path of the XML output. The file is created when the converter's writer is constructed
    ''' and removed again if the conversion throws.
    ''' </summary>
    Dim FilePathNameXml As String = ""
    ''' <summary>
    ''' Field 2 of the control line, appended after FileInName as the XML file's extension.
    ''' </summary>
    Dim FileExt As String = ""
    ''' <summary>
    ''' Name of the section whose one data line is expected next, or empty when none is pending. The
    ''' starting value, a single apostrophe, matches no section name, so no line before the first
    ''' marker is treated as data.
    ''' </summary>
    Dim SugKotert As String = "'"
    ''' <summary>
    ''' Value taken from the first two columns of the KoteretKovetz data line: 12 or 13 when those
    ''' digits appear, and 0 before that. Only the value 12 adds SACH-TASHLUMIM-PTURIM to the
    ''' PizulHafrashotOvedBeKupa records.
    ''' </summary>
    Dim SugMmshak As Integer
    ''' <summary>
    ''' XML Schema instance namespace, declared on the root element under the xsi prefix so that
    ''' every xsi:nil attribute written later resolves to it.
    ''' </summary>
    Const xsiNs As String = "http://www.w3.org/2001/XMLSchema-instance"
    ''' <summary>
    ''' Dumps an XML file to the console in document order: element names followed by a colon, the
    ''' value of each element's first attribute, text node values, and comments. Whitespace,
    ''' end-element and declaration nodes reach the Select but match no Case, so they print nothing.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The reader is created before the Try, so the Finally below closes it only for errors
        ' raised once reading has started.
        Dim reader As New XmlTextReader("c:\Temp\persons.xml")
        Try
        Do While (reader.Read())
            Select Case reader.NodeType
                Case XmlNodeType.Element
                    Console.WriteLine(reader.Name + ":")
                    ' GetAttribute(0) gives the first attribute's value without its name, and no
                    ' further attributes are printed.
                    If reader.HasAttributes Then Console.WriteLine(reader.GetAttribute(0))
                Case XmlNodeType.Text
                    Console.WriteLine(reader.Value)
                Case XmlNodeType.Comment
                    Console.WriteLine("Comment: " + reader.Value)
            End Select
        Loop

        Finally
        ' Closing here releases the file even when Read throws on malformed XML part way through.
        reader.Close()
        End Try


    End Sub
    ''' <summary>
    ''' Loads the whole XML file into memory and replaces the text Noam with Noam2 in matching
    ''' second-level nodes. Each change is logged to the console, and the result is saved to a
    ''' separate file, so the source file is not rewritten.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click


        'MODIFY XML
        Dim doc As New XmlDocument()

        doc.Load("c:\Temp\persons.xml")

        ' product starts as the root element and is then reused as the loop variable of the outer
        ' For Each.
        Dim product As XmlNode = doc.DocumentElement

        ' The collection expression is evaluated once, before product is reassigned, so the loop
        ' walks the root's children, and inside the loop product is each child in turn.
        For Each product In product.ChildNodes

            ' Only grandchildren of the root are tested. InnerText joins the text of all
            ' descendants, so an element such as <name>Noam</name> matches, and so does any
            ' element whose combined inner text is exactly Noam.
            For Each node As XmlNode In product.ChildNodes

                If node.InnerText = "Noam" Then

                    ' oldPrice keeps the value before replacement. The message below reads
                    ' node.InnerText directly, which still holds the old value at that point.
                    Dim oldPrice As String = node.InnerText

                    Dim newPrice As String = "Noam2"

                    Console.WriteLine("Old Price = " + node.InnerText + vbTab + "New price = " + newPrice)
                    ' Assigning InnerText replaces all children of the node with a single text
                    ' node, so any markup inside a matched node is lost.
                    node.InnerText = newPrice
                End If

            Next node
        Next product

        ' Save writes to persons2.xml and replaces that file if it exists, while persons.xml
        ' itself is left as loaded.
        doc.Save("c:\Temp\persons2.xml")

    End Sub
    ''' <summary>
    ''' Locates the control file from a registry setting, reads its first non-empty line into the
    ''' path fields, and then runs the conversion while the control file is still open. A missing
    ''' control file or a missing usable line ends the process with a message.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' GetSetting reads a value stored by SaveSetting under application Skrtr, section Startup,
        ' key SkrtrPath. When none exists it returns the default "0", which turns the path below
        ' into the relative 0Mastar\MvneAhd.Txt.
        ApplicationExecutablePath = GetSetting("Skrtr", "Startup", "SkrtrPath", "0")

        ' No separator is added, so the setting must end with a backslash. C:\Skrtr\ gives
        ' C:\Skrtr\Mastar\MvneAhd.Txt, while C:\Skrtr would give C:\SkrtrMastar\MvneAhd.Txt.
        FileInDir = ApplicationExecutablePath + "Mastar\MvneAhd.Txt"


        ' A missing control file shows a right-aligned message box, and End then stops the whole
        ' process at once, so neither the parsing nor the conversion runs.
        If Not File.Exists(FileInDir) Then


            MsgBox("קובץ קשר לא נמצא", MsgBoxStyle.MsgBoxRight, "")
            End
        End If

        ' OpenText reads the control file as UTF-8. The file stays open until
        ' YzertxmlfileMvneAhid, called inside this block, ends the process from its Finally, so in
        ' a normal run the Using block's own disposal is never reached.
        Using sr As StreamReader = File.OpenText(FileInDir)
            Dim Txtline As String = Nothing
            Do
                Txtline = sr.ReadLine
                ' ReadLine returns Nothing only at end of file. An empty file, or one whose lines
                ' are all empty, therefore ends the process with the same message as a missing
                ' file.
                If Txtline Is Nothing Then
                    MsgBox("קובץ קשר לא נמצא", MsgBoxStyle.MsgBoxRight, "")
                    End
                End If
                ' In a Do...Loop While, Continue Do jumps to the While test, which is true for an
                ' empty line, so reading resumes. After the first non-empty line is parsed, the
                ' test is false and the loop ends, so later lines are ignored.
                If String.IsNullOrEmpty(Txtline) Then Continue Do

                Dim MyStr() As String
                Dim CheckStr As Short = 0

                ' Fields 0 to 5 go to FileInPath, FileInName, FileExt, GibDateAndTime,
                ' GibMsprMizaheHagoremHasholeah and Numerator. The split is on every comma, and
                ' quotes do not protect a comma, so no field may contain one. The line needs at
                ' least six fields, or the index into MyStr throws.
                MyStr = Txtline.Split(",")
                ' Each field is copied one character at a time, skipping code 34, the double
                ' quote, wherever it occurs in the field; "C:\Exp\" becomes C:\Exp\. The copy is
                ' appended to the field's current value, which is still its empty starting value
                ' because only one line is parsed.
                For CheckStr = 0 To Len(MyStr(0)) - 1
                    If Asc(MyStr(0).Substring(CheckStr, 1)) <> 34 Then
                        FileInPath = FileInPath + Chr(Asc(MyStr(0).Substring(CheckStr, 1)))
                    End If

                Next

                ' Field 1 is cleaned the same way and becomes the name stem shared by the text
                ' file and the XML file.
                For CheckStr = 0 To Len(MyStr(1)) - 1
                    If Asc(MyStr(1).Substring(CheckStr, 1)) <> 34 Then
                        FileInName = FileInName + Chr(Asc(MyStr(1).Substring(CheckStr, 1)))
                    End If
                Next

                ' Field 2, the XML extension, loses its quotes just as the other fields do.
                For CheckStr = 0 To Len(MyStr(2)) - 1
                    If Asc(MyStr(2).Substring(CheckStr, 1)) <> 34 Then
                        FileExt = FileExt + Chr(Asc(MyStr(2).Substring(CheckStr, 1)))
                    End If
                Next

                For CheckStr = 0 To Len(MyStr(3)) - 1
                    If Asc(MyStr(3).Substring(CheckStr, 1)) <> 34 Then
                        GibDateAndTime = GibDateAndTime + Chr(Asc(MyStr(3).Substring(CheckStr, 1)))
                    End If
                Next

                For CheckStr = 0 To Len(MyStr(4)) - 1
                    If Asc(MyStr(4).Substring(CheckStr, 1)) <> 34 Then
                        GibMsprMizaheHagoremHasholeah = GibMsprMizaheHagoremHasholeah + Chr(Asc(MyStr(4).Substring(CheckStr, 1)))
                    End If
                Next

                For CheckStr = 0 To Len(MyStr(5)) - 1
                    If Asc(MyStr(5).Substring(CheckStr, 1)) <> 34 Then
                        ' Numerator & character joins the current number's digits and the new
                        ' character as a string, and the assignment converts the result back to a
                        ' Short, so the digits accumulate in decimal. For the field 12: 0 & "1"
                        ' gives "01", stored as 1; then 1 & "2" gives "12", stored as 12. A
                        ' non-digit character or a total above 32767 makes that conversion throw,
                        ' and an empty field leaves 0.
                        Numerator = Numerator & Chr(Asc(MyStr(5).Substring(CheckStr, 1)))
                    End If
                Next

                Numerator = Convert.ToInt16(Numerator)

                ' No separator is added between the parts. With path C:\Exp\ and name Mvne. the
                ' text file is C:\Exp\Mvne.Txt, and with extension xml the output is
                ' C:\Exp\Mvne.xml. So FileInPath needs its trailing backslash and FileInName its
                ' trailing dot.
                FilePathNameTxt = FileInPath + FileInName + "Txt"

                ' The text path ends in Txt and the XML path in the extension from field 2. Field
                ' 2 must therefore not be Txt in any letter case, or both paths name the same file
                ' on Windows.
                FilePathNameXml = FileInPath + FileInName + FileExt
            Loop While String.IsNullOrEmpty(Txtline) = True

            ' FilePathNameTxt and FilePathNameXml must be set by this point. The control file
            ' stays open while the conversion runs.
            YzertxmlfileMvneAhid()

        End Using

    End Sub
    ''' <summary>
    ''' Converts the fixed-width text file at FilePathNameTxt into XML at FilePathNameXml. The text
    ''' alternates between marker lines and data lines. A marker must equal a section name exactly.
    ''' It opens the element of that name and stores the name in SugKotert. The next line is cut
    ''' into fields at fixed zero-based offsets, and then SugKotert is cleared. So each marker takes
    ''' exactly one data line, and any other line that is not a marker is ignored. Nesting is not
    ''' read from the text. It comes only from how many WriteEndElement calls each section makes.
    ''' The sections must therefore arrive in this order: MimshakMaasikim, KoteretKovetz,
    ''' NetuneiGoremSholech, NetuneiGoremNimaan, GufHamimshak, YeshutGoremPoneLemislaka, then any
    ''' number of PirteiHaavaratKsafim groups, and ReshumatSgira last.
    ''' </summary>
    Public Sub YzertxmlfileMvneAhid()
        ' Constructing the writer creates or overwrites the XML file at once, before any input is
        ' read. Because this happens before the Try, a failure here is not handled by the Catch,
        ' and the Finally does not run.
        Dim writer As New XmlTextWriter(FilePathNameXml, System.Text.Encoding.UTF8)
        ' Indented formatting only adds line breaks and indentation between elements, and the text
        ' written into elements is unchanged.
        writer.Formatting = Formatting.Indented
        Dim sr As StreamReader = Nothing
        ' Set only after the whole document has been written and closed. The Finally uses it to
        ' decide whether the text input may be deleted.
        Dim Converted As Boolean = False
        Dim line As String = Nothing
        ' Empty until the first PirteiHaavaratKsafim data line, and emptied again only by the next
        ' group marker. While it is non-empty, a PirteiHaavaratKsafim element is open and must be
        ' closed before the next group or ReshumatSgira. The stored characters are only tested for
        ' emptiness.
        Dim FlagKupa_H_p As String = ""
        Try
            ' Encoding.Default decodes with the system's default encoding, and False turns off
            ' byte-order-mark detection, so the text must already be in that encoding. Every
            ' Substring offset below counts decoded characters, and 512 is the buffer size.
            sr = New StreamReader(FilePathNameTxt, System.Text.Encoding.Default, False, 512)
            ' The wait cursor is restored in the Finally on both success and failure.
            Me.Cursor = Cursors.WaitCursor

            ' Writes the XML declaration. WriteEndDocument at the end closes whatever elements are
            ' still open.
            writer.WriteStartDocument()
            Do
                ' Every line passes through all the section tests below, in order. For each
                ' section the marker test comes before the data test, and the data test excludes
                ' the marker text itself, so the marker line opens the element and only the
                ' following line is parsed.
                line = sr.ReadLine()

                ' ReadLine returns Nothing only at end of input, and the same condition ends the
                ' loop.
                If Not line Is Nothing Then

                    ' Opens the root element at depth 1 and declares the xsi and xsd prefixes on
                    ' it. Clearing SugKotert means the root takes no data line.
                    If line = "MimshakMaasikim" Then
                        writer.WriteStartElement("MimshakMaasikim")
                        writer.WriteAttributeString("xmlns:xsi", xsiNs)
                        writer.WriteAttributeString("xmlns:xsd", "http://www.w3.org/2001/XMLSchema")
                        SugKotert = ""
                    End If
                    ' KoteretKovetz opens at depth 2, and its data block does not close it, so the
                    ' next two sections nest inside it. The second WriteEndElement in
                    ' NetuneiGoremNimaan's data block is what closes it.
                    If line = "KoteretKovetz" Then
                        writer.WriteStartElement("KoteretKovetz")
                        SugKotert = "KoteretKovetz"
                    End If
                    ' Header layout by zero-based column: 0-1 SUG-MIMSHAK, 2-4 MISPAR-GIRSAT-XML,
                    ' 5-18 TAARICH-BITZUA, 19 KOD-SVIVAT-AVODA, 20-53 MISPAR-HAKOVETZ, 54-57
                    ' MISPAR-SIDURI. The line needs at least 58 characters or Substring throws.
                    ' The first five fields are written untrimmed and are never nil.
                    If SugKotert = "KoteretKovetz" And line <> "KoteretKovetz" Then
                        writer.WriteStartElement("SUG-MIMSHAK")
                        ' Only the codes 12 and 13 change SugMmshak. Any other code leaves the
                        ' earlier value, 0 in a fresh run, and SACH-TASHLUMIM-PTURIM is then left
                        ' out of every PizulHafrashotOvedBeKupa record.
                        If line.Substring(0, 2) = "12" Then
                            SugMmshak = 12
                        End If
                        If line.Substring(0, 2) = "13" Then
                            SugMmshak = 13
                        End If
                        writer.WriteString(line.Substring(0, 2))
                        writer.WriteEndElement()
                        writer.WriteStartElement("MISPAR-GIRSAT-XML")
                        writer.WriteString(line.Substring(2, 3))
                        writer.WriteEndElement()
                        writer.WriteStartElement("TAARICH-BITZUA")
                        writer.WriteString(line.Substring(5, 14))
                        writer.WriteEndElement()
                        writer.WriteStartElement("KOD-SVIVAT-AVODA")
                        writer.WriteString(line.Substring(19, 1))
                        writer.WriteEndElement()
                        writer.WriteStartElement("MISPAR-HAKOVETZ")
                        writer.WriteString(line.Substring(20, 34))
                        writer.WriteEndElement()
                        ' This is the optional-field pattern used throughout. If the column slice
                        ' holds only spaces, the element is written empty with xsi:nil="true";
                        ' otherwise its trimmed text is written. Fields outside this pattern are
                        ' emitted as text even when blank, which gives an empty element without
                        ' nil.
                        If Trim(line.Substring(54, 4)) = "" Then
                            writer.WriteStartElement("MISPAR-SIDURI")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-SIDURI")
                            writer.WriteString(Trim(line.Substring(54, 4)))
                        End If
                        writer.WriteEndElement()
                        ' Clearing the pending section here is what limits each marker to one data
                        ' line. A second line would fall through every test and be ignored.
                        SugKotert = ""
                    End If
                    ' Opens at depth 3, inside the still-open KoteretKovetz.
                    If line = "NetuneiGoremSholech" Then
                        writer.WriteStartElement("NetuneiGoremSholech")
                        SugKotert = "NetuneiGoremSholech"
                    End If
                    ' Sender layout: column 0 KOD-SHOLECH, 1-2 SUG-MEZAHE-SHOLECH, 3-18
                    ' MISPAR-ZIHUI-SHOLECH, 19-118 SHEM-GOREM-SHOLECH, then 119-138, 139-158,
                    ' 159-169, 170-219 and 220-234 for the contact fields. The line needs at least
                    ' 235 characters. Only the first two fields are required; the rest may be nil.
                    If SugKotert = "NetuneiGoremSholech" And line <> "NetuneiGoremSholech" Then
                        writer.WriteStartElement("KOD-SHOLECH")
                        writer.WriteString(line.Substring(0, 1))
                        writer.WriteEndElement()
                        writer.WriteStartElement("SUG-MEZAHE-SHOLECH")
                        writer.WriteString(Trim(line.Substring(1, 2)))
                        writer.WriteEndElement()
                        If Trim(line.Substring(3, 16)) = "" Then
                            writer.WriteStartElement("MISPAR-ZIHUI-SHOLECH")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-ZIHUI-SHOLECH")
                            writer.WriteString(Trim(line.Substring(3, 16)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(19, 100)) = "" Then
                            writer.WriteStartElement("SHEM-GOREM-SHOLECH")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SHEM-GOREM-SHOLECH")
                            writer.WriteString(Trim(line.Substring(19, 100)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(119, 20)) = "" Then
                            writer.WriteStartElement("SHEM-PRATI-ISH-KESHER-SHOLECH")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SHEM-PRATI-ISH-KESHER-SHOLECH")
                            writer.WriteString(Trim(line.Substring(119, 20)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(139, 20)) = "" Then
                            writer.WriteStartElement("SHEM-MISHPACHA-ISH-KESHER-SHOLECH")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SHEM-MISHPACHA-ISH-KESHER-SHOLECH")
                            writer.WriteString(Trim(line.Substring(139, 20)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(159, 11)) = "" Then
                            writer.WriteStartElement("MISPAR-TELEPHONE-KAVI-ISH-KESHER-SHOLECH")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-TELEPHONE-KAVI-ISH-KESHER-SHOLECH")
                            writer.WriteString(Trim(line.Substring(159, 11)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(170, 50)) = "" Then
                            writer.WriteStartElement("E-MAIL-ISH-KESHER-SHOLECH")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("E-MAIL-ISH-KESHER-SHOLECH")
                            writer.WriteString(Trim(line.Substring(170, 50)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(220, 15)) = "" Then
                            writer.WriteStartElement("MISPAR-CELLULARI-ISH-KESHER-SHOLECH")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-CELLULARI-ISH-KESHER-SHOLECH")
                            writer.WriteString(Trim(line.Substring(220, 15)))
                        End If
                        writer.WriteEndElement()
                        ' Closes NetuneiGoremSholech only, which leaves KoteretKovetz open at
                        ' depth 2 for NetuneiGoremNimaan.
                        writer.WriteEndElement()

                        SugKotert = ""
                    End If
                    ' Opens at depth 3, again inside KoteretKovetz, so it must come after the
                    ' sender section and before anything else.
                    If line = "NetuneiGoremNimaan" Then
                        writer.WriteStartElement("NetuneiGoremNimaan")
                        SugKotert = "NetuneiGoremNimaan"
                    End If
                    ' Recipient layout: column 0 KOD-NIMAAN, 1-2 SUG-MEZAHE-NIMAAN, then 3-18 and
                    ' 19-34 for the two optional identifiers. The line needs at least 35
                    ' characters.
                    If SugKotert = "NetuneiGoremNimaan" And line <> "NetuneiGoremNimaan" Then
                        writer.WriteStartElement("KOD-NIMAAN")
                        writer.WriteString(line.Substring(0, 1))
                        writer.WriteEndElement()
                        writer.WriteStartElement("SUG-MEZAHE-NIMAAN")
                        writer.WriteString(Trim(line.Substring(1, 2)))
                        writer.WriteEndElement()
                        If Trim(line.Substring(3, 16)) = "" Then
                            writer.WriteStartElement("MISPAR-ZIHUI-NIMAAN")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-ZIHUI-NIMAAN")
                            writer.WriteString(Trim(line.Substring(3, 16)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(19, 16)) = "" Then
                            writer.WriteStartElement("MISPAR-ZIHUI-ETZEL-YATZRAN-NIMAAN")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-ZIHUI-ETZEL-YATZRAN-NIMAAN")
                            writer.WriteString(Trim(line.Substring(19, 16)))
                        End If
                        writer.WriteEndElement()
                        ' These are two closings: this one ends NetuneiGoremNimaan and the next
                        ' ends KoteretKovetz, which leaves only the root open.
                        writer.WriteEndElement()
                        writer.WriteEndElement()
                        SugKotert = ""
                    End If
                    ' GufHamimshak opens at depth 2 and takes no data line. Nothing closes it
                    ' until the ReshumatSgira marker arrives.
                    If line = "GufHamimshak" Then
                        writer.WriteStartElement("GufHamimshak")
                        SugKotert = ""
                    End If
                    ' Opens at depth 3 inside GufHamimshak. Unlike the sender section, it stays
                    ' open after its data line, so every PirteiHaavaratKsafim group becomes its
                    ' child until ReshumatSgira closes it.
                    If line = "YeshutGoremPoneLemislaka" Then
                        writer.WriteStartElement("YeshutGoremPoneLemislaka")
                        SugKotert = "YeshutGoremPoneLemislaka"
                    End If
                    ' Layout: column 0 SUG-PONE, then 1-2, 3-18, 19-68, 69-84, 85-104, 105-124,
                    ' 125-135, 136-185 and 186-200. The line needs at least 201 characters. Every
                    ' field here may become nil.
                    If SugKotert = "YeshutGoremPoneLemislaka" And line <> "YeshutGoremPoneLemislaka" Then
                        ' SUG-PONE is tested after trimming but written untrimmed. For a
                        ' one-character field that is not a space, the two forms are the same.
                        If Trim(line.Substring(0, 1)) = "" Then
                            writer.WriteStartElement("SUG-PONE")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SUG-PONE")
                            writer.WriteString(line.Substring(0, 1))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(1, 2)) = "" Then
                            writer.WriteStartElement("SUG-KOD-MEZAHE-PONE")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SUG-KOD-MEZAHE-PONE")
                            writer.WriteString(Trim(line.Substring(1, 2)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(3, 16)) = "" Then
                            writer.WriteStartElement("MISPAR-MEZAHE-PONE")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-MEZAHE-PONE")
                            writer.WriteString(Trim(line.Substring(3, 16)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(19, 50)) = "" Then
                            writer.WriteStartElement("SHEM-GOREM-PONE")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SHEM-GOREM-PONE")
                            writer.WriteString(Trim(line.Substring(19, 50)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(69, 16)) = "" Then
                            writer.WriteStartElement("MISPAR-MEZAHE-METAFEL")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-MEZAHE-METAFEL")
                            writer.WriteString(Trim(line.Substring(69, 16)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(85, 20)) = "" Then
                            writer.WriteStartElement("SHEM-PRATI-PONE-LEMISLAKA")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SHEM-PRATI-PONE-LEMISLAKA")
                            writer.WriteString(Trim(line.Substring(85, 20)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(105, 20)) = "" Then
                            writer.WriteStartElement("SHEM-MISHPACHA-PONE-LEMISLAKA")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SHEM-MISHPACHA-PONE-LEMISLAKA")
                            writer.WriteString(Trim(line.Substring(105, 20)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(125, 11)) = "" Then
                            writer.WriteStartElement("MISPAR-TELEPHONE-KAVI-PONE-LEMISLAKA")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-TELEPHONE-KAVI-PONE-LEMISLAKA")
                            writer.WriteString(Trim(line.Substring(125, 11)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(136, 50)) = "" Then
                            writer.WriteStartElement("E-MAIL-PONE-LEMISLAKA")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("E-MAIL-PONE-LEMISLAKA")
                            writer.WriteString(Trim(line.Substring(136, 50)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(186, 15)) = "" Then
                            writer.WriteStartElement("MISPAR-CELLULARI")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-CELLULARI")
                            writer.WriteString(Trim(line.Substring(186, 15)))
                        End If
                        writer.WriteEndElement()
                        SugKotert = ""
                    End If

                    '
                    ' רשומות הפרשת כספים ומוצרים
                    '
                    If line = "PirteiHaavaratKsafim" Then
                        ' A non-empty flag means the previous group is still open. It is closed
                        ' first, so the new group becomes its sibling at depth 4 rather than its
                        ' child. For the first group the flag is empty and nothing is closed.
                        If FlagKupa_H_p <> "" Then
                            FlagKupa_H_p = ""
                            writer.WriteEndElement()
                        End If
                        writer.WriteStartElement("PirteiHaavaratKsafim")
                        SugKotert = "PirteiHaavaratKsafim"
                    End If
                    ' The transfer layout runs to column 618, because MISPAR-TIK-NIKUIM-MAASIK
                    ' sits at 603-618. Every data line here must therefore be at least 619
                    ' characters long, even when that field is blank.
                    If SugKotert = "PirteiHaavaratKsafim" And line <> "PirteiHaavaratKsafim" Then
                        If FlagKupa_H_p = "" Then
                            ' A 9-character Substring is never empty, so any data line reaching
                            ' this point marks the group as open for the closing logic at the next
                            ' group marker and at ReshumatSgira.
                            FlagKupa_H_p = line.Substring(0, 9)
                        End If
                        ' KOD-MEZAHE-KUPA-H-P takes columns 0-29 and is written trimmed, never as
                        ' nil.
                        writer.WriteStartElement("KOD-MEZAHE-KUPA-H-P")
                        writer.WriteString(Trim(line.Substring(0, 30)))
                        writer.WriteEndElement()
                        If Trim(line.Substring(30, 1)) = "" Then
                            writer.WriteStartElement("SUG-MAFKID")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SUG-MAFKID")
                            writer.WriteString(line.Substring(30, 1))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(31, 2)) = "" Then
                            writer.WriteStartElement("SUG-MEZAHE-MAASIK")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SUG-MEZAHE-MAASIK")
                            writer.WriteString(Trim(line.Substring(31, 2)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(33, 16)) = "" Then
                            writer.WriteStartElement("MISPAR-ZIHUY-MAASIK")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-ZIHUY-MAASIK")
                            writer.WriteString(Trim(line.Substring(33, 16)))
                        End If
                        writer.WriteEndElement()

                        ' Written fourth, although its columns, 603-618, are the last on the line,
                        ' because element order follows these calls and not column order. It is
                        ' never nil, so a blank slice yields an empty element.
                        writer.WriteStartElement("MISPAR-TIK-NIKUIM-MAASIK")
                        writer.WriteString(Trim(line.Substring(603, 16)))
                        writer.WriteEndElement()
                        ' KOD-MEZAHE-MAASIK-ETZEL-YATZRAN here comes from columns 49-64, and
                        ' KOD-MASAV follows at 65-80.
                        If Trim(line.Substring(49, 16)) = "" Then
                            writer.WriteStartElement("KOD-MEZAHE-MAASIK-ETZEL-YATZRAN")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("KOD-MEZAHE-MAASIK-ETZEL-YATZRAN")
                            writer.WriteString(Trim(line.Substring(49, 16)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(65, 16)) = "" Then
                            writer.WriteStartElement("KOD-MASAV")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("KOD-MASAV")
                            writer.WriteString(Trim(line.Substring(65, 16)))
                        End If
                        writer.WriteEndElement()
                        ' SCHUM-HAFKADA-KOLEL, columns 81-98, is required and is written even when
                        ' blank.
                        writer.WriteStartElement("SCHUM-HAFKADA-KOLEL")

                        writer.WriteString(Trim(line.Substring(81, 18)))

                        writer.WriteEndElement()
                        ' The employer name at 99-198 and the contact fields at 199-314 follow the
                        ' optional pattern, so each may become nil.
                        If Trim(line.Substring(99, 100)) = "" Then
                            writer.WriteStartElement("SHEM-MAASIK")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SHEM-MAASIK")
                            writer.WriteString(Trim(line.Substring(99, 100)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(199, 20)) = "" Then
                            writer.WriteStartElement("SHEM-PRATI-ISH-KESHER-MAASIK")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SHEM-PRATI-ISH-KESHER-MAASIK")
                            writer.WriteString(Trim(line.Substring(199, 20)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(219, 20)) = "" Then
                            writer.WriteStartElement("SHEM-MISHPACHA-ISH-KESHER-MAASIK")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SHEM-MISHPACHA-ISH-KESHER-MAASIK")
                            writer.WriteString(Trim(line.Substring(219, 20)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(239, 11)) = "" Then
                            writer.WriteStartElement("MISPAR-TELEPHONE-KAVI-ISH-KESHER-MAASIK")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-TELEPHONE-KAVI-ISH-KESHER-MAASIK")
                            writer.WriteString(Trim(line.Substring(239, 11)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(250, 50)) = "" Then
                            writer.WriteStartElement("E-MAIL-ISH-KESHER-MAASIK")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("E-MAIL-ISH-KESHER-MAASIK")
                            writer.WriteString(Trim(line.Substring(250, 50)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(300, 15)) = "" Then
                            writer.WriteStartElement("MISPAR-CELLULARI-ISH-KESHER-MAASIK")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-CELLULARI-ISH-KESHER-MAASIK")
                            writer.WriteString(Trim(line.Substring(300, 15)))
                        End If
                        writer.WriteEndElement()
                        ' SUG-PEULA at column 315 and KOD-EMTZAI-TASHLUM at 316 are required
                        ' single characters written untrimmed, so a space is written as a space.
                        writer.WriteStartElement("SUG-PEULA")
                        writer.WriteString(line.Substring(315, 1))
                        writer.WriteEndElement()
                        writer.WriteStartElement("KOD-EMTZAI-TASHLUM")
                        writer.WriteString(line.Substring(316, 1))
                        writer.WriteEndElement()
                        ' SACH-HAFKADA-KUPA-H-P, columns 317-334, is required and trimmed.
                        writer.WriteStartElement("SACH-HAFKADA-KUPA-H-P")
                        writer.WriteString(Trim(line.Substring(317, 18)))
                        writer.WriteEndElement()
                        ' The two date fields, 335-342 and 343-350, are written untrimmed when
                        ' present, so they must fill all eight columns.
                        If Trim(line.Substring(335, 8)) = "" Then
                            writer.WriteStartElement("TAARICH-ERECH-HAFKADA-LEKUPA")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("TAARICH-ERECH-HAFKADA-LEKUPA")
                            writer.WriteString(line.Substring(335, 8))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(343, 8)) = "" Then
                            writer.WriteStartElement("TAARICH-ERECH-HAFKADA-CHESHBON-NEHEMANUT")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("TAARICH-ERECH-HAFKADA-CHESHBON-NEHEMANUT")
                            writer.WriteString(line.Substring(343, 8))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(351, 50)) = "" Then
                            writer.WriteStartElement("MISPAR-ASMACHTA-LEAHAVARAT-KSAFIM")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-ASMACHTA-LEAHAVARAT-KSAFIM")
                            writer.WriteString(Trim(line.Substring(351, 50)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(401, 36)) = "" Then
                            writer.WriteStartElement("MISPAR-ZIHUI")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-ZIHUI")
                            writer.WriteString(Trim(line.Substring(401, 36)))
                        End If
                        writer.WriteEndElement()
                        ' Bank details come in two sets of bank 3, branch 3 and account 20
                        ' columns: the first at 437-462 and the second at 469-494. Between them
                        ' are SUG-CHESHBON at 463-465 and single-character codes at 466, 467 and
                        ' 468.
                        If Trim(line.Substring(437, 3)) = "" Then
                            writer.WriteStartElement("MISPAR-BANK-MAASIK")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-BANK-MAASIK")
                            writer.WriteString(Trim(line.Substring(437, 3)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(440, 3)) = "" Then
                            writer.WriteStartElement("MISPAR-SNIF-MAASIK")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-SNIF-MAASIK")
                            writer.WriteString(Trim(line.Substring(440, 3)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(443, 20)) = "" Then
                            writer.WriteStartElement("MISPAR-CHESHBON-MAASIK")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-CHESHBON-MAASIK")
                            writer.WriteString(Trim(line.Substring(443, 20)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(463, 3)) = "" Then
                            writer.WriteStartElement("SUG-CHESHBON")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SUG-CHESHBON")
                            writer.WriteString(Trim(line.Substring(463, 3)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(466, 1)) = "" Then
                            writer.WriteStartElement("SUG-KARTIS-MAASIK")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SUG-KARTIS-MAASIK")
                            writer.WriteString(line.Substring(466, 1))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(467, 1)) = "" Then
                            writer.WriteStartElement("SUG-CHESHBON-MAASIK")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SUG-CHESHBON-MAASIK")
                            writer.WriteString(line.Substring(467, 1))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(468, 1)) = "" Then
                            writer.WriteStartElement("SUG-CHESHBON-KOLET-TASHLUM")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SUG-CHESHBON-KOLET-TASHLUM")
                            writer.WriteString(line.Substring(468, 1))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(469, 3)) = "" Then
                            writer.WriteStartElement("MISPAR-BANK-KOLET")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-BANK-KOLET")
                            writer.WriteString(Trim(line.Substring(469, 3)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(472, 3)) = "" Then
                            writer.WriteStartElement("MISPAR-SNIF-KOLET")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-SNIF-KOLET")
                            writer.WriteString(Trim(line.Substring(472, 3)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(475, 20)) = "" Then
                            writer.WriteStartElement("MISPAR-CHESHBON-KOLET")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-CHESHBON-KOLET")
                            writer.WriteString(Trim(line.Substring(475, 20)))
                        End If
                        writer.WriteEndElement()
                        ' Three 36-character identifiers follow at 495, 531 and 567, which ends at
                        ' column 602, just before MISPAR-TIK-NIKUIM-MAASIK.
                        If Trim(line.Substring(495, 36)) = "" Then
                            writer.WriteStartElement("MISPAR-ZIHUI-KODEM")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-ZIHUI-KODEM")
                            writer.WriteString(Trim(line.Substring(495, 36)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(531, 36)) = "" Then
                            writer.WriteStartElement("MISPAR-MISLAKA")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-MISLAKA")
                            writer.WriteString(Trim(line.Substring(531, 36)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(567, 36)) = "" Then
                            writer.WriteStartElement("MISPAR-MISLAKA-KODEM")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-MISLAKA-KODEM")
                            writer.WriteString(Trim(line.Substring(567, 36)))
                        End If
                        writer.WriteEndElement()
                        ' The data line is finished, but the PirteiHaavaratKsafim element stays
                        ' open at depth 4. The sections that follow become its children until the
                        ' next group marker or ReshumatSgira.
                        SugKotert = ""
                    End If
                    ' Opens at depth 5 inside the current group and closes itself after its single
                    ' data line.
                    If line = "ZihuiShemMismachBeramatEirua" Then
                        writer.WriteStartElement("ZihuiShemMismachBeramatEirua")
                        SugKotert = "ZihuiShemMismachBeramatEirua"
                    End If
                    ' Layout: columns 0-99 hold the file name, trimmed, and column 100 holds
                    ' SUG-MISMACH, untrimmed, so the line needs at least 101 characters.
                    If SugKotert = "ZihuiShemMismachBeramatEirua" And line <> "ZihuiShemMismachBeramatEirua" Then
                        writer.WriteStartElement("SHEM-KOVETZ-SHEL-MISMACH-BERAMAT-EIRUA-VEBERAMAT-LAKOACH")
                        writer.WriteString(Trim(line.Substring(0, 100)))
                        writer.WriteEndElement()
                        writer.WriteStartElement("SUG-MISMACH")
                        writer.WriteString(line.Substring(100, 1))
                        writer.WriteEndElement()
                        ' This extra closing ends ZihuiShemMismachBeramatEirua and returns to the
                        ' enclosing group.
                        writer.WriteEndElement()
                        SugKotert = ""
                    End If
                    ' פרטי קופה
                    If line = "PirteiKupa" Then
                        ' PirteiKupa opens at depth 5 and is left open so that employee sections
                        ' nest in it. SachHafrashaLeKupaMaasik closes it, so one group may hold
                        ' several funds in turn.
                        writer.WriteStartElement("PirteiKupa")
                        SugKotert = "PirteiKupa"
                    End If
                    ' Layout: column 0 SUG-KUPA, 1 SUG-KEREN-PENSIA, 2-101 SHEM-KUPA-ETZEL-MAASIK,
                    ' 102-113 MISPAR-KUPA-ETZEL-MAASIK, so the line needs at least 114 characters.
                    If SugKotert = "PirteiKupa" And line <> "PirteiKupa" Then
                        writer.WriteStartElement("SUG-KUPA")
                        writer.WriteString(line.Substring(0, 1))
                        writer.WriteEndElement()
                        If Trim(line.Substring(1, 1)) = "" Then
                            writer.WriteStartElement("SUG-KEREN-PENSIA")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SUG-KEREN-PENSIA")
                            writer.WriteString(line.Substring(1, 1))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(2, 100)) = "" Then
                            writer.WriteStartElement("SHEM-KUPA-ETZEL-MAASIK")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SHEM-KUPA-ETZEL-MAASIK")
                            writer.WriteString(Trim(line.Substring(2, 100)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(102, 12)) = "" Then
                            writer.WriteStartElement("MISPAR-KUPA-ETZEL-MAASIK")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-KUPA-ETZEL-MAASIK")
                            writer.WriteString(Trim(line.Substring(102, 12)))
                        End If
                        writer.WriteEndElement()
                        SugKotert = ""
                    End If

                    If line = "PirteiOved" Then
                        ' PirteiOved opens at depth 6 inside PirteiKupa and stays open for its
                        ' monthly sections. SachHafrashaLeOvedBekupa closes it, so one fund may
                        ' hold several employees in turn.
                        writer.WriteStartElement("PirteiOved")
                        SugKotert = "PirteiOved"
                    End If
                    ' The layout ends with single-character fields at 258, 267, 268 and 269, so
                    ' the line needs at least 270 characters. The first four fields, columns 0-56,
                    ' are required and never nil.
                    If SugKotert = "PirteiOved" And line <> "PirteiOved" Then
                        writer.WriteStartElement("SUG-MEZAHE-OVED")
                        writer.WriteString(line.Substring(0, 1))
                        writer.WriteEndElement()
                        writer.WriteStartElement("MISPAR-MEZAHE")
                        writer.WriteString(Trim(line.Substring(1, 16)))
                        writer.WriteEndElement()
                        writer.WriteStartElement("SHEM-PRATI")
                        writer.WriteString(Trim(line.Substring(17, 20)))
                        writer.WriteEndElement()
                        writer.WriteStartElement("SHEM-MISHPACHA")
                        writer.WriteString(Trim(line.Substring(37, 20)))
                        writer.WriteEndElement()
                        ' The date is tested trimmed but written untrimmed, so a present
                        ' TAARICH-LEIDA must fill all eight columns 57-64.
                        If Trim(line.Substring(57, 8)) = "" Then
                            writer.WriteStartElement("TAARICH-LEIDA")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("TAARICH-LEIDA")
                            writer.WriteString(line.Substring(57, 8))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(65, 20)) = "" Then
                            writer.WriteStartElement("MISPAR-OVED-ETZEL-MAASIK")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-OVED-ETZEL-MAASIK")
                            writer.WriteString(Trim(line.Substring(65, 20)))
                        End If
                        writer.WriteEndElement()
                        ' The same element name as in the transfer section, but here it is read
                        ' from columns 85-100.
                        If Trim(line.Substring(85, 16)) = "" Then
                            writer.WriteStartElement("KOD-MEZAHE-MAASIK-ETZEL-YATZRAN")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("KOD-MEZAHE-MAASIK-ETZEL-YATZRAN")
                            writer.WriteString(Trim(line.Substring(85, 16)))
                        End If
                        writer.WriteEndElement()
                        ' The address block covers 101-192: SHEM-YISHUV, SHEM-RECHOV, MISPAR-BAIT,
                        ' MISPAR-DIRA, MIKUD and TA-DOAR, each optional.
                        If Trim(line.Substring(101, 20)) = "" Then
                            writer.WriteStartElement("SHEM-YISHUV")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SHEM-YISHUV")
                            writer.WriteString(Trim(line.Substring(101, 20)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(121, 42)) = "" Then
                            writer.WriteStartElement("SHEM-RECHOV")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SHEM-RECHOV")
                            writer.WriteString(Trim(line.Substring(121, 42)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(163, 8)) = "" Then
                            writer.WriteStartElement("MISPAR-BAIT")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-BAIT")
                            writer.WriteString(Trim(line.Substring(163, 8)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(171, 5)) = "" Then
                            writer.WriteStartElement("MISPAR-DIRA")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-DIRA")
                            writer.WriteString(Trim(line.Substring(171, 5)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(176, 7)) = "" Then
                            writer.WriteStartElement("MIKUD")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MIKUD")
                            writer.WriteString(Trim(line.Substring(176, 7)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(183, 10)) = "" Then
                            writer.WriteStartElement("TA-DOAR")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("TA-DOAR")
                            writer.WriteString(Trim(line.Substring(183, 10)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(193, 50)) = "" Then
                            writer.WriteStartElement("E-MAIL")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("E-MAIL")
                            writer.WriteString(Trim(line.Substring(193, 50)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(243, 15)) = "" Then
                            writer.WriteStartElement("MISPAR-CELLULARI")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-CELLULARI")
                            writer.WriteString(Trim(line.Substring(243, 15)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(258, 1)) = "" Then
                            writer.WriteStartElement("MIN")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MIN")
                            writer.WriteString(Trim(line.Substring(258, 1)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(259, 8)) = "" Then
                            writer.WriteStartElement("MOED-TCHILAT-AHASAKAT-OVED")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MOED-TCHILAT-AHASAKAT-OVED")
                            writer.WriteString(Trim(line.Substring(259, 8)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(267, 1)) = "" Then
                            writer.WriteStartElement("HASHAVA-KIBUTZI")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("HASHAVA-KIBUTZI")
                            writer.WriteString(Trim(line.Substring(267, 1)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(268, 1)) = "" Then
                            writer.WriteStartElement("HATZHARAT-OVED")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("HATZHARAT-OVED")
                            writer.WriteString(Trim(line.Substring(268, 1)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(269, 1)) = "" Then
                            writer.WriteStartElement("SEIF-ARBA-ESRE-LAOVED")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SEIF-ARBA-ESRE-LAOVED")
                            writer.WriteString(Trim(line.Substring(269, 1)))
                        End If
                        writer.WriteEndElement()
                        SugKotert = ""
                    End If

                    If line = "ChodeshMaskoretVestatusOved" Then
                        ' Opens at depth 7 inside PirteiOved and stays open while its contribution
                        ' records are written. SachHafrashaLeKupaBechodeshMaskoretOved closes it,
                        ' so an employee may have several months.
                        writer.WriteStartElement("ChodeshMaskoretVestatusOved")
                        SugKotert = "ChodeshMaskoretVestatusOved"
                    End If
                    ' Layout: 0-5 CHODESH-MASKORET, single characters at 6, 7, 8 and 9, 10-27
                    ' SACHAR-MEDUVACH, 28-29 status, 30-37 TAARICH-TCHILAT-STATUS, then optional
                    ' 38-45, 46-47 and 48-67. The line needs at least 68 characters.
                    If SugKotert = "ChodeshMaskoretVestatusOved" And line <> "ChodeshMaskoretVestatusOved" Then

                        ' The first four fields are written untrimmed, so CHODESH-MASKORET keeps
                        ' all six columns, including any spaces.
                        writer.WriteStartElement("CHODESH-MASKORET")
                        writer.WriteString(line.Substring(0, 6))
                        writer.WriteEndElement()
                        writer.WriteStartElement("MAHAMAD-HAFKADA-BEKUPA")
                        writer.WriteString(line.Substring(6, 1))
                        writer.WriteEndElement()
                        writer.WriteStartElement("SUG-TAKBUL")
                        writer.WriteString(line.Substring(7, 1))
                        writer.WriteEndElement()
                        writer.WriteStartElement("ROVED-SACHAR")
                        writer.WriteString(line.Substring(8, 1))
                        writer.WriteEndElement()
                        If Trim(line.Substring(9, 1)) = "" Then
                            writer.WriteStartElement("SIBAT-BAKASH-LECHZER-KSAFIM")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SIBAT-BAKASH-LECHZER-KSAFIM")
                            writer.WriteString(Trim(line.Substring(9, 1)))
                        End If
                        writer.WriteEndElement()
                        writer.WriteStartElement("SACHAR-MEDUVACH")
                        writer.WriteString(Trim(line.Substring(10, 18)))
                        writer.WriteEndElement()
                        writer.WriteStartElement("STATUS-OVED-BECHODESH-MASKORET")
                        writer.WriteString(Trim(line.Substring(28, 2)))
                        writer.WriteEndElement()
                        writer.WriteStartElement("TAARICH-TCHILAT-STATUS")
                        writer.WriteString(Trim(line.Substring(30, 8)))
                        writer.WriteEndElement()
                        If Trim(line.Substring(38, 8)) = "" Then
                            writer.WriteStartElement("CHELKIUT-MISRA")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("CHELKIUT-MISRA")
                            writer.WriteString(Trim(line.Substring(38, 8)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(46, 2)) = "" Then
                            writer.WriteStartElement("YEMEI-AVODA-BECHODESH")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("YEMEI-AVODA-BECHODESH")
                            writer.WriteString(Trim(line.Substring(46, 2)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(48, 20)) = "" Then
                            writer.WriteStartElement("MISPAR-POLISA-O-HESHBON")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-POLISA-O-HESHBON")
                            writer.WriteString(Trim(line.Substring(48, 20)))
                        End If
                        writer.WriteEndElement()

                        SugKotert = ""
                    End If

                    ' There are seven markers that begin PizulHafrashotOvedBeKupa_, and all of
                    ' them open the same element. The suffix only chooses which SugKotert value,
                    ' and so which identical data block, handles the next line. The output
                    ' therefore does not record which marker was used.
                    If line = "PizulHafrashotOvedBeKupa_Pizuiem" Then

                        writer.WriteStartElement("PizulHafrashotOvedBeKupa")
                        SugKotert = "PizulHafrashotOvedBeKupa_Pizuiem"
                    End If
                    ' Layout shared by all seven variants: 0 SUG-HAFRASHA, 1-7 SHIUR-HAFRASHA,
                    ' 8-25 SCHUM-HAFRASHA, 26-43 SACH-TASHLUMIM-PTURIM, 44-79
                    ' MISPAR-MEZAHE-RESHUMA, 80-115 MISPAR-MEZAHE-RESHUMA-KODEM. The line needs
                    ' 116 characters even when columns 26-43 are not emitted.
                    If SugKotert = "PizulHafrashotOvedBeKupa_Pizuiem" And line <> "PizulHafrashotOvedBeKupa_Pizuiem" Then
                        writer.WriteStartElement("SUG-HAFRASHA")
                        writer.WriteString(line.Substring(0, 1))
                        writer.WriteEndElement()
                        If Trim(line.Substring(1, 7)) = "" Then
                            writer.WriteStartElement("SHIUR-HAFRASHA")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SHIUR-HAFRASHA")
                            writer.WriteString(Trim(line.Substring(1, 7)))
                        End If
                        writer.WriteEndElement()
                        writer.WriteStartElement("SCHUM-HAFRASHA")
                        writer.WriteString(Trim(line.Substring(8, 18)))
                        writer.WriteEndElement()

                        ' When SugMmshak is not 12, the element is left out entirely rather than
                        ' written as nil. For example, a header that starts with 13 gives records
                        ' where SCHUM-HAFRASHA is followed directly by MISPAR-MEZAHE-RESHUMA.
                        If SugMmshak = 12 Then
                            If Trim(line.Substring(26, 18)) = "" Then
                                writer.WriteStartElement("SACH-TASHLUMIM-PTURIM")
                                writer.WriteAttributeString("xsi:nil", "true")
                            Else
                                writer.WriteStartElement("SACH-TASHLUMIM-PTURIM")
                                writer.WriteString(Trim(line.Substring(26, 18)))
                            End If
                            writer.WriteEndElement()
                        End If
                        ' MISPAR-MEZAHE-RESHUMA is required and is written even when blank.
                        writer.WriteStartElement("MISPAR-MEZAHE-RESHUMA")
                        writer.WriteString(Trim(line.Substring(44, 36)))
                        writer.WriteEndElement()
                        If Trim(line.Substring(80, 36)) = "" Then
                            writer.WriteStartElement("MISPAR-MEZAHE-RESHUMA-KODEM")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-MEZAHE-RESHUMA-KODEM")
                            writer.WriteString(Trim(line.Substring(80, 36)))
                        End If
                        writer.WriteEndElement()
                        ' Ends PizulHafrashotOvedBeKupa and returns to depth 7 inside
                        ' ChodeshMaskoretVestatusOved, so any number of these records may follow
                        ' within one month.
                        writer.WriteEndElement()

                        SugKotert = ""
                    End If

                    ' This is the second variant. Its data block matches the first one column for
                    ' column, so any layout change has to be repeated in all seven blocks.
                    If line = "PizulHafrashotOvedBeKupa_TgmuleOved" Then

                        writer.WriteStartElement("PizulHafrashotOvedBeKupa")
                        SugKotert = "PizulHafrashotOvedBeKupa_TgmuleOved"
                    End If
                    If SugKotert = "PizulHafrashotOvedBeKupa_TgmuleOved" And line <> "PizulHafrashotOvedBeKupa_TgmuleOved" Then
                        writer.WriteStartElement("SUG-HAFRASHA")
                        writer.WriteString(line.Substring(0, 1))
                        writer.WriteEndElement()
                        If Trim(line.Substring(1, 7)) = "" Then
                            writer.WriteStartElement("SHIUR-HAFRASHA")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SHIUR-HAFRASHA")
                            writer.WriteString(Trim(line.Substring(1, 7)))
                        End If
                        writer.WriteEndElement()
                        writer.WriteStartElement("SCHUM-HAFRASHA")
                        writer.WriteString(Trim(line.Substring(8, 18)))
                        writer.WriteEndElement()
                        If SugMmshak = 12 Then
                            If Trim(line.Substring(26, 18)) = "" Then
                                writer.WriteStartElement("SACH-TASHLUMIM-PTURIM")
                                writer.WriteAttributeString("xsi:nil", "true")
                            Else
                                writer.WriteStartElement("SACH-TASHLUMIM-PTURIM")
                                writer.WriteString(Trim(line.Substring(26, 18)))
                            End If
                            writer.WriteEndElement()
                        End If
                        writer.WriteStartElement("MISPAR-MEZAHE-RESHUMA")
                        writer.WriteString(Trim(line.Substring(44, 36)))
                        writer.WriteEndElement()
                        If Trim(line.Substring(80, 36)) = "" Then
                            writer.WriteStartElement("MISPAR-MEZAHE-RESHUMA-KODEM")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-MEZAHE-RESHUMA-KODEM")
                            writer.WriteString(Trim(line.Substring(80, 36)))
                        End If
                        writer.WriteEndElement()
                        writer.WriteEndElement()

                        SugKotert = ""
                    End If

                    ' The third variant has the same layout and the same SugMmshak rule.
                    If line = "PizulHafrashotOvedBeKupa_TgmuleMaved" Then

                        writer.WriteStartElement("PizulHafrashotOvedBeKupa")
                        SugKotert = "PizulHafrashotOvedBeKupa_TgmuleMaved"
                    End If
                    If SugKotert = "PizulHafrashotOvedBeKupa_TgmuleMaved" And line <> "PizulHafrashotOvedBeKupa_TgmuleMaved" Then
                        writer.WriteStartElement("SUG-HAFRASHA")
                        writer.WriteString(line.Substring(0, 1))
                        writer.WriteEndElement()
                        If Trim(line.Substring(1, 7)) = "" Then
                            writer.WriteStartElement("SHIUR-HAFRASHA")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SHIUR-HAFRASHA")
                            writer.WriteString(Trim(line.Substring(1, 7)))
                        End If
                        writer.WriteEndElement()
                        writer.WriteStartElement("SCHUM-HAFRASHA")
                        writer.WriteString(Trim(line.Substring(8, 18)))
                        writer.WriteEndElement()
                        If SugMmshak = 12 Then
                            If Trim(line.Substring(26, 18)) = "" Then
                                writer.WriteStartElement("SACH-TASHLUMIM-PTURIM")
                                writer.WriteAttributeString("xsi:nil", "true")
                            Else
                                writer.WriteStartElement("SACH-TASHLUMIM-PTURIM")
                                writer.WriteString(Trim(line.Substring(26, 18)))
                            End If
                            writer.WriteEndElement()
                        End If
                        writer.WriteStartElement("MISPAR-MEZAHE-RESHUMA")
                        writer.WriteString(Trim(line.Substring(44, 36)))
                        writer.WriteEndElement()
                        If Trim(line.Substring(80, 36)) = "" Then
                            writer.WriteStartElement("MISPAR-MEZAHE-RESHUMA-KODEM")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-MEZAHE-RESHUMA-KODEM")
                            writer.WriteString(Trim(line.Substring(80, 36)))
                        End If
                        writer.WriteEndElement()
                        writer.WriteEndElement()

                        SugKotert = ""
                    End If

                    ' The fourth variant closes its own element at the end of its data line, like
                    ' the others.
                    If line = "PizulHafrashotOvedBeKupa_OKA" Then
                        writer.WriteStartElement("PizulHafrashotOvedBeKupa")
                        SugKotert = "PizulHafrashotOvedBeKupa_OKA"
                    End If
                    If SugKotert = "PizulHafrashotOvedBeKupa_OKA" And line <> "PizulHafrashotOvedBeKupa_OKA" Then
                        writer.WriteStartElement("SUG-HAFRASHA")
                        writer.WriteString(line.Substring(0, 1))
                        writer.WriteEndElement()
                        If Trim(line.Substring(1, 7)) = "" Then
                            writer.WriteStartElement("SHIUR-HAFRASHA")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SHIUR-HAFRASHA")
                            writer.WriteString(Trim(line.Substring(1, 7)))
                        End If
                        writer.WriteEndElement()
                        writer.WriteStartElement("SCHUM-HAFRASHA")
                        writer.WriteString(Trim(line.Substring(8, 18)))
                        writer.WriteEndElement()
                        If SugMmshak = 12 Then
                            If Trim(line.Substring(26, 18)) = "" Then
                                writer.WriteStartElement("SACH-TASHLUMIM-PTURIM")
                                writer.WriteAttributeString("xsi:nil", "true")
                            Else
                                writer.WriteStartElement("SACH-TASHLUMIM-PTURIM")
                                writer.WriteString(Trim(line.Substring(26, 18)))
                            End If
                            writer.WriteEndElement()
                        End If
                        writer.WriteStartElement("MISPAR-MEZAHE-RESHUMA")
                        writer.WriteString(Trim(line.Substring(44, 36)))
                        writer.WriteEndElement()
                        If Trim(line.Substring(80, 36)) = "" Then
                            writer.WriteStartElement("MISPAR-MEZAHE-RESHUMA-KODEM")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-MEZAHE-RESHUMA-KODEM")
                            writer.WriteString(Trim(line.Substring(80, 36)))
                        End If
                        writer.WriteEndElement()
                        writer.WriteEndElement()
                        SugKotert = ""
                    End If


                    ' The fifth variant has an identical layout.
                    If line = "PizulHafrashotOvedBeKupa_Tagmulim47" Then
                        writer.WriteStartElement("PizulHafrashotOvedBeKupa")
                        SugKotert = "PizulHafrashotOvedBeKupa_Tagmulim47"
                    End If
                    If SugKotert = "PizulHafrashotOvedBeKupa_Tagmulim47" And line <> "PizulHafrashotOvedBeKupa_Tagmulim47" Then
                        writer.WriteStartElement("SUG-HAFRASHA")
                        writer.WriteString(line.Substring(0, 1))
                        writer.WriteEndElement()
                        If Trim(line.Substring(1, 7)) = "" Then
                            writer.WriteStartElement("SHIUR-HAFRASHA")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SHIUR-HAFRASHA")
                            writer.WriteString(Trim(line.Substring(1, 7)))
                        End If
                        writer.WriteEndElement()
                        writer.WriteStartElement("SCHUM-HAFRASHA")
                        writer.WriteString(Trim(line.Substring(8, 18)))
                        writer.WriteEndElement()
                        If SugMmshak = 12 Then
                            If Trim(line.Substring(26, 18)) = "" Then
                                writer.WriteStartElement("SACH-TASHLUMIM-PTURIM")
                                writer.WriteAttributeString("xsi:nil", "true")
                            Else
                                writer.WriteStartElement("SACH-TASHLUMIM-PTURIM")
                                writer.WriteString(Trim(line.Substring(26, 18)))
                            End If
                            writer.WriteEndElement()
                        End If
                        writer.WriteStartElement("MISPAR-MEZAHE-RESHUMA")
                        writer.WriteString(Trim(line.Substring(44, 36)))
                        writer.WriteEndElement()
                        If Trim(line.Substring(80, 36)) = "" Then
                            writer.WriteStartElement("MISPAR-MEZAHE-RESHUMA-KODEM")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-MEZAHE-RESHUMA-KODEM")
                            writer.WriteString(Trim(line.Substring(80, 36)))
                        End If
                        writer.WriteEndElement()
                        writer.WriteEndElement()
                        SugKotert = ""
                    End If


                    ' The sixth variant has an identical layout.
                    If line = "PizulHafrashotOvedBeKupa_ShonotOved" Then
                        writer.WriteStartElement("PizulHafrashotOvedBeKupa")
                        SugKotert = "PizulHafrashotOvedBeKupa_ShonotOved"
                    End If
                    If SugKotert = "PizulHafrashotOvedBeKupa_ShonotOved" And line <> "PizulHafrashotOvedBeKupa_ShonotOved" Then
                        writer.WriteStartElement("SUG-HAFRASHA")
                        writer.WriteString(line.Substring(0, 1))
                        writer.WriteEndElement()
                        If Trim(line.Substring(1, 7)) = "" Then
                            writer.WriteStartElement("SHIUR-HAFRASHA")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SHIUR-HAFRASHA")
                            writer.WriteString(Trim(line.Substring(1, 7)))
                        End If
                        writer.WriteEndElement()
                        writer.WriteStartElement("SCHUM-HAFRASHA")
                        writer.WriteString(Trim(line.Substring(8, 18)))
                        writer.WriteEndElement()
                        If SugMmshak = 12 Then
                            If Trim(line.Substring(26, 18)) = "" Then
                                writer.WriteStartElement("SACH-TASHLUMIM-PTURIM")
                                writer.WriteAttributeString("xsi:nil", "true")
                            Else
                                writer.WriteStartElement("SACH-TASHLUMIM-PTURIM")
                                writer.WriteString(Trim(line.Substring(26, 18)))
                            End If
                            writer.WriteEndElement()
                        End If
                        writer.WriteStartElement("MISPAR-MEZAHE-RESHUMA")
                        writer.WriteString(Trim(line.Substring(44, 36)))
                        writer.WriteEndElement()
                        If Trim(line.Substring(80, 36)) = "" Then
                            writer.WriteStartElement("MISPAR-MEZAHE-RESHUMA-KODEM")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-MEZAHE-RESHUMA-KODEM")
                            writer.WriteString(Trim(line.Substring(80, 36)))
                        End If
                        writer.WriteEndElement()
                        writer.WriteEndElement()
                        SugKotert = ""
                    End If

                    ' The seventh variant also opens PizulHafrashotOvedBeKupa at depth 8.
                    If line = "PizulHafrashotOvedBeKupa_ShonotMaved" Then
                        writer.WriteStartElement("PizulHafrashotOvedBeKupa")
                        SugKotert = "PizulHafrashotOvedBeKupa_ShonotMaved"
                    End If
                    If SugKotert = "PizulHafrashotOvedBeKupa_ShonotMaved" And line <> "PizulHafrashotOvedBeKupa_ShonotMaved" Then
                        writer.WriteStartElement("SUG-HAFRASHA")
                        writer.WriteString(line.Substring(0, 1))
                        writer.WriteEndElement()
                        If Trim(line.Substring(1, 7)) = "" Then
                            writer.WriteStartElement("SHIUR-HAFRASHA")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SHIUR-HAFRASHA")
                            writer.WriteString(Trim(line.Substring(1, 7)))
                        End If
                        writer.WriteEndElement()
                        writer.WriteStartElement("SCHUM-HAFRASHA")
                        writer.WriteString(Trim(line.Substring(8, 18)))
                        writer.WriteEndElement()
                        If SugMmshak = 12 Then
                            If Trim(line.Substring(26, 18)) = "" Then
                                writer.WriteStartElement("SACH-TASHLUMIM-PTURIM")
                                writer.WriteAttributeString("xsi:nil", "true")
                            Else
                                writer.WriteStartElement("SACH-TASHLUMIM-PTURIM")
                                writer.WriteString(Trim(line.Substring(26, 18)))
                            End If
                            writer.WriteEndElement()
                        End If
                        writer.WriteStartElement("MISPAR-MEZAHE-RESHUMA")
                        writer.WriteString(Trim(line.Substring(44, 36)))
                        writer.WriteEndElement()
                        If Trim(line.Substring(80, 36)) = "" Then
                            writer.WriteStartElement("MISPAR-MEZAHE-RESHUMA-KODEM")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-MEZAHE-RESHUMA-KODEM")
                            writer.WriteString(Trim(line.Substring(80, 36)))
                        End If
                        writer.WriteEndElement()
                        writer.WriteEndElement()
                        SugKotert = ""
                    End If
                    '
                    ' סכמים
                    '

                    If line = "SachHafrashaLeKupaBechodeshMaskoretOved" Then
                        ' Opens at depth 8 inside the month. Its data line needs at least 18
                        ' characters.
                        writer.WriteStartElement("SachHafrashaLeKupaBechodeshMaskoretOved")
                        SugKotert = "SachHafrashaLeKupaBechodeshMaskoretOved"
                    End If
                    If SugKotert = "SachHafrashaLeKupaBechodeshMaskoretOved" And line <> "SachHafrashaLeKupaBechodeshMaskoretOved" Then
                        If Trim(line.Substring(0, 18)) = "" Then
                            writer.WriteStartElement("SACH-HAFRASHA-BECHODESH-MASKORET")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SACH-HAFRASHA-BECHODESH-MASKORET")
                            writer.WriteString(Trim(line.Substring(0, 18)))
                        End If
                        writer.WriteEndElement()
                        ' These are two closings: this one ends
                        ' SachHafrashaLeKupaBechodeshMaskoretOved and the next ends the enclosing
                        ' ChodeshMaskoretVestatusOved. This total must therefore be the last
                        ' section of each month.
                        writer.WriteEndElement()
                        writer.WriteEndElement()
                        SugKotert = ""
                    End If
                    If line = "SachHafrashaLeOvedBekupa" Then
                        ' Opens at depth 7, directly inside PirteiOved, after the month has been
                        ' closed.
                        writer.WriteStartElement("SachHafrashaLeOvedBekupa")
                        SugKotert = "SachHafrashaLeOvedBekupa"
                    End If
                    If SugKotert = "SachHafrashaLeOvedBekupa" And line <> "SachHafrashaLeOvedBekupa" Then
                        If Trim(line.Substring(0, 18)) = "" Then
                            writer.WriteStartElement("SACH-HAFRASHA-LEOVED-BEKUPA")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SACH-HAFRASHA-LEOVED-BEKUPA")
                            writer.WriteString(Trim(line.Substring(0, 18)))
                        End If
                        writer.WriteEndElement()
                        ' Ends this total and then PirteiOved, returning to PirteiKupa at depth 5.
                        writer.WriteEndElement()
                        writer.WriteEndElement()
                        SugKotert = ""
                    End If
                    If line = "SachHafrashaLeKupaMaasik" Then
                        ' Opens at depth 6 inside PirteiKupa. Its data line holds columns 0-17,
                        ' 18-35 and 36-41, so it needs at least 42 characters.
                        writer.WriteStartElement("SachHafrashaLeKupaMaasik")
                        SugKotert = "SachHafrashaLeKupaMaasik"
                    End If
                    If SugKotert = "SachHafrashaLeKupaMaasik" And line <> "SachHafrashaLeKupaMaasik" Then
                        If Trim(line.Substring(0, 18)) = "" Then
                            writer.WriteStartElement("SACH-HAFRASHA-LEKUPA-BERAMAT-MAASIK")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SACH-HAFRASHA-LEKUPA-BERAMAT-MAASIK")
                            writer.WriteString(Trim(line.Substring(0, 18)))
                        End If
                        writer.WriteEndElement()

                        If Trim(line.Substring(18, 18)) = "" Then
                            writer.WriteStartElement("SACH-HAFKADA-LEKUPA-BERAMAT-MAASIK")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("SACH-HAFKADA-LEKUPA-BERAMAT-MAASIK")
                            writer.WriteString(Trim(line.Substring(18, 18)))
                        End If
                        writer.WriteEndElement()
                        If Trim(line.Substring(36, 6)) = "" Then
                            writer.WriteStartElement("MISPAR-AMITIM-BERAMAT-MAASIK")
                            writer.WriteAttributeString("xsi:nil", "true")
                        Else
                            writer.WriteStartElement("MISPAR-AMITIM-BERAMAT-MAASIK")
                            writer.WriteString(Trim(line.Substring(36, 6)))
                        End If
                        writer.WriteEndElement()
                        ' Ends this total and then PirteiKupa, returning to the current
                        ' PirteiHaavaratKsafim at depth 4, where another PirteiKupa or a new group
                        ' may follow.
                        writer.WriteEndElement()
                        writer.WriteEndElement()
                        SugKotert = ""
                    End If

                    ' ReshumatSgira unwinds what is still open. First it closes the last
                    ' PirteiHaavaratKsafim, if any group had data, then YeshutGoremPoneLemislaka
                    ' and GufHamimshak, so the open elements drop from depth 4 to the root alone.
                    If line = "ReshumatSgira" Then
                        If FlagKupa_H_p <> "" Then
                            writer.WriteEndElement()
                        End If

                        writer.WriteEndElement()

                        writer.WriteEndElement()
                        ' Opens at depth 2, as a sibling of GufHamimshak under the root.
                        writer.WriteStartElement("ReshumatSgira")
                        SugKotert = "ReshumatSgira"
                    End If

                    ' Six required counts and totals sit at 0-14, 15-29, 30-44, 45-59, 60-77 and
                    ' 78-95, so the line needs at least 96 characters. All are trimmed and none
                    ' may be nil.
                    If SugKotert = "ReshumatSgira" And line <> "ReshumatSgira" Then
                        writer.WriteStartElement("MISPAR-KUPOT-YATZRANIM-BAKOVETZ")
                        writer.WriteString(Trim(line.Substring(0, 15)))
                        writer.WriteEndElement()
                        writer.WriteStartElement("MISPAR-MAASIKIM")
                        writer.WriteString(Trim(line.Substring(15, 15)))
                        writer.WriteEndElement()
                        writer.WriteStartElement("MISPAR-RESHUMOT")
                        writer.WriteString(Trim(line.Substring(30, 15)))
                        writer.WriteEndElement()
                        writer.WriteStartElement("MISPAR-AMITIM")
                        writer.WriteString(Trim(line.Substring(45, 15)))
                        writer.WriteEndElement()
                        writer.WriteStartElement("SACH-HAFRASHOT-BAKOVETZ")
                        writer.WriteString(Trim(line.Substring(60, 18)))
                        writer.WriteEndElement()
                        writer.WriteStartElement("SACH-HAFKADOT-BAKOVETZ")
                        writer.WriteString(Trim(line.Substring(78, 18)))
                        writer.WriteEndElement()
                        ' Ends ReshumatSgira and then the root, so no element remains open.
                        writer.WriteEndElement()
                        writer.WriteEndElement()
                        SugKotert = ""
                    End If

                End If
            Loop Until line Is Nothing

            ' WriteEndDocument closes any element still open, so input that stops early still
            ' produces closed tags. The nesting then depends on where the input stopped.
            writer.WriteEndDocument()
            'Close the document.
            writer.Close()
            ' The success message is shown before Converted is set, and the flag then lets the
            ' Finally delete the text input.
            MsgBox("הקובץ הוכן בהצלחה", MsgBoxStyle.MsgBoxRight, "מבנה אחיד לשוק החסכון הפנסיוני xml יצירת קובץ")
            Converted = True

        Catch ex As Exception
            ' The partial XML file is closed and removed, and the message is shown. The Finally
            ' block still runs, so the application ends even after a failed conversion, and the
            ' text file is kept.
            writer.Close()
            ' The writer created the file when it was constructed, so a failure part way through
            ' leaves a partial file, which is removed here. A data line shorter than its layout,
            ' for example, surfaces in ex.Message as the Substring range error.
            If File.Exists(FilePathNameXml) Then
                File.Delete(FilePathNameXml)
            End If
            MessageBox.Show(ex.Message)
        Finally
            ' sr is still Nothing if opening the text file failed, so it is closed only when it
            ' was created.
            If sr IsNot Nothing Then sr.Close()

            writer.Close()
            ' The text export is deleted only when the XML was completed.
            If Converted AndAlso File.Exists(FilePathNameTxt) Then
                File.Delete(FilePathNameTxt)
            End If
            ' After the cursor is restored, End stops the process, so control does not return to
            ' Form1_Load.
            Me.Cursor = Cursors.Default

            End
        End Try

    End Sub
    ''' <summary>
    ''' Returns MyValue preceded by enough copies of MyPadCharacter to reach MyPaddedLength. With no
    ''' As clause, the result is typed Object. Lpad("42", "0", 5) gives padLen 3 and returns 00042.
    ''' A value already that long or longer comes back unchanged and is not cut. A pad string of
    ''' several characters is repeated whole, so the result may then be longer than MyPaddedLength.
    ''' </summary>
    Function Lpad(ByVal MyValue As String, ByVal MyPadCharacter As String, ByVal MyPaddedLength As Short)

        'this function will pad your MyValue using the MyPadCharacter to form a fixed length string. sorta like the RPAD() and LPAD() functions in ORACLE

        Dim pstr As String = ""

        ' A difference of zero or less makes the For loop below run no times.
        Dim padLen As Short = MyPaddedLength - Len(MyValue)

        'append the pad characters as necessary
        Dim i As Integer
        For i = 1 To padLen

            pstr = pstr + MyPadCharacter

        Next i

        ' Putting the padding in front right-aligns the value within the fixed width.
        Lpad = pstr + MyValue

    End Function

    ''' <summary>
    ''' Works like Lpad but appends the padding: Rpad("42", " ", 5) gives padLen 3 and returns 42
    ''' followed by three spaces. Longer values come back unchanged, and the result is typed Object.
    ''' </summary>
    Function Rpad(ByVal MyValue As String, ByVal MyPadCharacter As String, ByVal MyPaddedLength As Short)
        'this function will pad your MyValue using the MyPadCharacter to form a fixed length string. can be used as a RPAD() function.

        Dim pstr As String = ""

        Dim padLen As Short = MyPaddedLength - Len(MyValue)

        'append the pad characters as necessary
        Dim i As Integer
        For i = 1 To padLen

            ' Prepending here builds the same string that appending would, because every piece is
            ' the same pad string.
            pstr = MyPadCharacter + pstr

        Next i

        ' Putting the padding after the value left-aligns it within the fixed width.
        Rpad = (MyValue & pstr)

    End Function
End Class
