Imports System.IO
Imports System.Xml
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class FrmHizunMvneAhid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Converts the annual summary feedback XML named in TxtLoadFileName into a hidden Excel
    ''' workbook, passes the sheet to ShmiratKovezHizun, shuts Excel down, then opens Hizun.xls or
    ''' Hizun.xlsx from the startup folder. The file is read forward once. A section element starts
    ''' a new header block, each known field element adds a header cell one column to the right, and
    ''' each text node goes into the row under that header, in the column of the field seen last.
    ''' An exception in the loop or the save still closes the reader and shuts Excel down.
    ''' </summary>
    Public Sub SubKovezHizunMsakemShnati()
        ' The path is used exactly as typed in the text box. Nothing here checks that it names an
        ' existing file, so a wrong path shows up as an exception from the XML reader, not as a
        ' message to the user.
        Dim ContentPathString As String = Me.TxtLoadFileName.Text
        ' The reader is not in a Using block. The Finally after the loop closes it.
        Dim MyXmlTextReader As New System.Xml.XmlTextReader(ContentPathString)
        ' ParentElement names the section being read and picks the group of text handlers;
        ' ChildElement names the field inside it. Both start as Nothing, so text that comes before
        ' the first known section matches no handler and is dropped.
        Dim ParentElement As String = Nothing
        ' Every known field element writes ChildElement, and every text node reads it. It is the
        ' only link between a text node and the field it belongs to, because the Text case never
        ' looks at the reader's element name.
        Dim ChildElement As String = Nothing
        ' The application, workbook and sheet references are all filled in before the Try and used
        ' throughout the loop. They are handed to releaseObject only in the Finally at the end, so
        ' code between those points must not replace or release them.
        Dim oExcel As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim oBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        ' Missing.Value makes Workbooks.Add use its default template.
        Dim misValue As Object = System.Reflection.Missing.Value
        ' tmpDate is scratch space shared by every date field: the execution date, both value
        ' dates, the correctness date and the birth date. Each handler overwrites it before
        ' reading it, so no date carries over from one field to another.
        Dim tmpDate As Date
        ' Only the execution-date handler fills tmpStrTime. It appends the time after the
        ' formatted date in the same cell.
        Dim tmpStrTime As String
        ' This starts a separate Excel process. It keeps running until Quit is called and the COM
        ' references are released at the end of the method.
        oExcel = New Microsoft.Office.Interop.Excel.Application()
        ' Keeping the instance hidden means the user sees nothing while the sheet is built. The
        ' only thing shown is the Hizun file opened at the end of the method, and only when such a
        ' file exists.
        oExcel.Visible = False
        ' With alerts off, the invisible instance does not stop on a prompt while the workbook is
        ' saved or closed, since no one could answer it.
        oExcel.DisplayAlerts = False
        ' Only the first sheet of the new workbook is filled; any other default sheets stay empty.
        oBook = oExcel.Workbooks.Add(misValue)
        ' Worksheets(1) returns an Object that goes straight into a Worksheet variable. Later
        ' lines assign strings to Cells(...) and compare reader text with numbers. All of these
        ' rely on implicit conversion and late binding, so this file needs Option Strict off.
        oSheet = oBook.Worksheets(1)
        ' The split and freeze below act on the active window, so this sheet must be active first.
        DirectCast(oSheet, Microsoft.Office.Interop.Excel._Worksheet).Activate()
        ' SplitRow 2 freezes rows 1 and 2, the file header titles and their values, so they stay
        ' in view while scrolling through later sections.
        oSheet.Application.ActiveWindow.SplitRow = 2
        ' FreezePanes is switched on after SplitRow, so the freeze takes the split position that
        ' was just set. The first two rows then stay fixed whatever sections follow them.
        oSheet.Application.ActiveWindow.FreezePanes = True
        ' CounterKoteret is the row of the current section's header, and its values always go in
        ' CounterKoteret + 1. CounterColumn is the column of the latest field header, and the text
        ' handlers write into that column.
        Dim CounterKoteret As Int32 = 0
        ' The zero start matters only for the file header, the one section that adds to both
        ' counters instead of setting the column to 1. If a known field element came before any
        ' section element, CounterKoteret would still be 0 and its caption would target row 0,
        ' which Excel rejects with an exception.
        Dim CounterColumn As Int32 = 0
        ' Inside this With block, each bare member such as .Read, .NodeType, .Name and .Value
        ' belongs to the XML reader. So .Value in the text handlers is the text of the current
        ' node, never the value of a cell.
        With MyXmlTextReader
            ' The Try has a Finally but no Catch. An exception from reading, from a value
            ' conversion or from a cell write still runs the cleanup and then leaves the method,
            ' so the lookup for a Hizun file after End With is skipped.
            Try
            ' Read visits every node once, in document order, until end of file. Malformed XML
            ' raises XmlException here. Whitespace between elements comes back as Whitespace
            ' nodes, not Text, so indentation reaches no handler.
            Do While .Read
                ' Only Element, EndElement and Text nodes have a Case. Declarations, comments,
                ' processing instructions and CDATA sections fall through untouched, so a value
                ' wrapped in CDATA never reaches a cell. Read does not return attributes as nodes
                ' of their own, so attribute values are ignored too.
                Select Case .NodeType
                    ' Elements are matched by bare name, whatever section they are in. A field
                    ' name that shows up under a different section still adds a header cell there.
                    Case XmlNodeType.Element
                        ' This block adds 1 to both counters instead of setting them. It lands on
                        ' row 1, column 1 only when it is the first section in the file; if it
                        ' came later, its title would sit one row down and one column right of the
                        ' previous header. If it is missing altogether, the first other section
                        ' starts at row 3.
                        If .Name = "KoteretKovetz" Then
                            ' .Name is the qualified name, so an element written with a namespace
                            ' prefix matches none of the strings in this Case and is handled like
                            ' any unknown element. From here until the next section element, all
                            ' text goes to the file-header group.
                            ParentElement = "KoteretKovetz"
                            ' Clearing the field name keeps text that sits directly inside a
                            ' section element out of the previous section's last column; the
                            ' empty-name branches in the text handler ignore it.
                            ChildElement = ""
                            ' No blank separator row is left above this block. Its values go to
                            ' row CounterKoteret + 1, which is row 2 in the usual case, the second
                            ' of the two frozen rows.
                            CounterKoteret = CounterKoteret + 1
                            CounterColumn = CounterColumn + 1
                            ' Column 1 of every header row holds the section title, and fields
                            ' start at column 2. The file header uses columns 2 to 7.
                            oSheet.Cells(CounterKoteret, CounterColumn) = "קובץ היזון חוזר מסכם שנתי - כותרת"
                            ' Setting ColumnWidth on one cell sets the width of its whole column.
                            ' Later sections reuse the same columns, so the last width written for
                            ' a column is the one kept.
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If

                        ' The checks in this Case are separate If statements, not ElseIf, so each
                        ' element name is compared against every string in turn. The strings all
                        ' differ, so at most one block runs for a given element.
                        If .Name = "SUG-MIMSHAK" Then
                            ' Columns follow the order fields appear in the file, not a fixed
                            ' position per field. A missing or reordered field moves every later
                            ' column in that section one place.
                            CounterColumn = CounterColumn + 1
                            ' ChildElement is set at the start tag so that the text node after it
                            ' goes to the SUG-MIMSHAK handler. With the file-header fields in the
                            ' order of these blocks, this is column 2, with the caption in row 1
                            ' and the value in row 2.
                            ChildElement = "SUG-MIMSHAK"
                            ' Every field caption goes in row CounterKoteret, directly above the
                            ' value cell that the text handler later fills in row CounterKoteret +
                            ' 1 of the same column.
                            oSheet.Cells(CounterKoteret, CounterColumn) = "סוג ממשק"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If

                        ' With the fields in block order, the XML version number is the second
                        ' file-header field and takes column 3. Its value is copied as text with
                        ' no conversion.
                        If .Name = "MISPAR-GIRSAT-XML" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "MISPAR-GIRSAT-XML"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "XML מספר גרסת"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If

                        ' The execution date is the third field and takes column 4. Its value cell
                        ' receives the combined date and time text that the text handler builds
                        ' from the raw digits.
                        If .Name = "TAARICH-BITZUA" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "TAARICH-BITZUA"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "תאריך ביצוע"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If


                        ' The work-environment code is the fourth field and takes column 5. The
                        ' text handler writes one of two fixed words there instead of the number
                        ' itself.
                        If .Name = "KOD-SVIVAT-AVODA" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "KOD-SVIVAT-AVODA"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "קוד סביבת עבודה"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If


                        ' The file number is the fifth field, in column 6, next to the serial
                        ' number that closes the file header.
                        If .Name = "MISPAR-HAKOVETZ" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "MISPAR-HAKOVETZ"
                            ' Worked case of shared widths: column 6 is set to 50 here, but the
                            ' sender section puts its sixth field in column 6 with width 30, so
                            ' the saved sheet shows 30.
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 50
                            ' Here the width is set before the caption, the reverse of most
                            ' blocks. The two writes touch different properties of the cell, so
                            ' their order makes no difference.
                            oSheet.Cells(CounterKoteret, CounterColumn) = "מספר קובץ"
                        End If

                        ' The serial number is the sixth and last file-header field, in column 7.
                        ' The colouring loop below therefore runs over columns 2 to 7 of the
                        ' file-header row.
                        If .Name = "MISPAR-SIDURI" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "MISPAR-SIDURI"
                            ' Column 7 gets width 50 here, but the sender's seventh-column field
                            ' later sets it to 30, the same way column 6 is overwritten. The 50
                            ' survives only if no later block reaches column 7.
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 50
                            oSheet.Cells(CounterKoteret, CounterColumn) = "מספר סידורי"
                            ' The header row is coloured only when the section's last expected
                            ' field arrives. If that element is missing, the row keeps default
                            ' formatting, and fields that come after it stay uncoloured. The loop
                            ' starts at 2, so the title cell in column 1 is never coloured. 40 and
                            ' 25 are ColorIndex positions in the workbook palette, not RGB values.
                            For lColIndex As Int32 = 2 To CounterColumn
                                ' Interior.ColorIndex sets the cell fill and Font.ColorIndex sets
                                ' the caption text colour. The loop touches only the header row,
                                ' so the value row under it keeps default formatting.
                                oSheet.Cells(CounterKoteret, lColIndex).Interior.ColorIndex = 40
                                oSheet.Cells(CounterKoteret, lColIndex).Font.ColorIndex = 25
                            Next
                        End If


                        ' CounterKoteret only grows, so blocks appear in the sheet in the same
                        ' order as their sections in the file. A section that occurs again gets a
                        ' fresh block lower down instead of reusing the earlier one.
                        If .Name = "NetuneiGoremSholech" Then
                            ParentElement = "NetuneiGoremSholech"
                            ChildElement = ""
                            ' Each section moves three rows down: header row, value row, and one
                            ' blank row. With the file header on row 1 and its values on row 2,
                            ' this header goes to row 4, its values to row 5, and row 3 stays
                            ' empty. Setting the column back to 1 puts the title in column 1
                            ' again. Sender fields fill columns 2 to 10.
                            CounterKoteret = CounterKoteret + 3
                            ' Setting the column back to 1, rather than adding to it, is what
                            ' makes every section's fields restart at column 2. Without this, a
                            ' section's captions would continue to the right of the previous
                            ' section's last field.
                            CounterColumn = 1
                            oSheet.Cells(CounterKoteret, CounterColumn) = "נתוני גורם שולח"
                            ' Every section title sets column 1 to width 30, and field captions
                            ' start at column 2, so column 1 keeps width 30 however many sections
                            ' are read.
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The sender code is the first sender field, in column 2 of the sender
                        ' header row. In the usual layout that is row 4, with its label written in
                        ' row 5.
                        If .Name = "KOD-SHOLECH" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "KOD-SHOLECH"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "נתוני גורם שולח"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If


                        ' The sender identifier type is column 3. The text handler replaces its
                        ' numeric code with a label, or leaves the cell empty for a code that has
                        ' no label.
                        If .Name = "SUG-MEZAHE-SHOLECH" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "SUG-MEZAHE-SHOLECH"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "סוג מזהה שולח"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If


                        ' The sender identifier number is column 4. The text handler writes it
                        ' with a leading apostrophe so Excel keeps it as text.
                        If .Name = "MISPAR-ZIHUI-SHOLECH" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "MISPAR-ZIHUI-SHOLECH"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "מספר זיהוי שולח"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If


                        ' The sender name is column 5 and is copied as text with no conversion.
                        If .Name = "SHEM-GOREM-SHOLECH" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "SHEM-GOREM-SHOLECH"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "שם זיהוי שולח"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The contact's first name is column 6 of the sender block.
                        If .Name = "SHEM-PRATI-ISH-KESHER-SHOLECH" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "SHEM-PRATI-ISH-KESHER-SHOLECH"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "שם פרטי איש קשר שולח"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The contact's family name is column 7. Its width of 30 replaces the 50
                        ' that the file header set for that column.
                        If .Name = "SHEM-MISHPACHA-ISH-KESHER-SHOLECH" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "SHEM-MISHPACHA-ISH-KESHER-SHOLECH"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "שם משפחה איש קשר שולח"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The contact's landline number is column 8 and is copied unchanged.
                        If .Name = "MISPAR-TELEPHONE-KAVI-ISH-KESHER-SHOLECH" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "MISPAR-TELEPHONE-KAVI-ISH-KESHER-SHOLECH"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "מספר טלפון קווי איש קשר שולח"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The contact's e-mail address is column 9.
                        If .Name = "E-MAIL-ISH-KESHER-SHOLECH" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "E-MAIL-ISH-KESHER-SHOLECH"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "דואר אלקטרוני איש קשר שולח"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The contact's mobile number is column 10, the last sender field. The
                        ' loop below therefore colours columns 2 to 10 of the sender header row.
                        If .Name = "MISPAR-CELLULARI-ISH-KESHER-SHOLECH" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "MISPAR-CELLULARI-ISH-KESHER-SHOLECH"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "מספר טלפון סילולארי איש קשר שולח"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                            For lColIndex As Int32 = 2 To CounterColumn
                                oSheet.Cells(CounterKoteret, lColIndex).Interior.ColorIndex = 40
                                oSheet.Cells(CounterKoteret, lColIndex).Font.ColorIndex = 25
                            Next
                        End If


                        ' Recipient fields fill columns 2 to 5, and the header is coloured when
                        ' MISPAR-ZIHUI-ETZEL-YATZRAN-NIMAAN arrives.
                        If .Name = "NetuneiGoremNimaan" Then
                            ' With the file-header and sender blocks before it, this block's
                            ' header is row 7 and its values are row 8, leaving row 6 blank.
                            ParentElement = "NetuneiGoremNimaan"
                            ChildElement = ""
                            ' Adding 3 to the sender header row, 4 in the usual layout, gives 7.
                            CounterKoteret = CounterKoteret + 3
                            CounterColumn = 1
                            oSheet.Cells(CounterKoteret, CounterColumn) = "נתוני גורם נמען"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The recipient code is column 2 of the recipient header row.
                        If .Name = "KOD-NIMAAN" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "KOD-NIMAAN"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "קוד גורם נמען"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If


                        ' The recipient identifier type is column 3. Its numeric code is turned
                        ' into a label by the recipient text group.
                        If .Name = "SUG-MEZAHE-NIMAAN" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "SUG-MEZAHE-NIMAAN"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "סוג מזהה נמען"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If


                        ' The recipient identifier number is column 4. The text handler stores it
                        ' as apostrophe-prefixed text.
                        If .Name = "MISPAR-ZIHUI-NIMAAN" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "MISPAR-ZIHUI-NIMAAN"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "מספר זיהוי נמען"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If


                        ' The recipient's identifier at the manufacturer is column 5, the last
                        ' recipient field, so the loop below colours columns 2 to 5.
                        If .Name = "MISPAR-ZIHUI-ETZEL-YATZRAN-NIMAAN" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "MISPAR-ZIHUI-ETZEL-YATZRAN-NIMAAN"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "מספר זיהוי נמען אצל יצרן"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                            For lColIndex As Int32 = 2 To CounterColumn
                                oSheet.Cells(CounterKoteret, lColIndex).Interior.ColorIndex = 40
                                oSheet.Cells(CounterKoteret, lColIndex).Font.ColorIndex = 25
                            Next
                        End If


                        ' Applicant fields fill columns 2 to 11, and the header is coloured when
                        ' MISPAR-CELLULARI arrives.
                        If .Name = "YeshutGoremPoneLemislaka" Then
                            ' In a file with one block of each kind before it, this applicant
                            ' block is the fourth: header row 10, value row 11.
                            ParentElement = "YeshutGoremPoneLemislaka"
                            ChildElement = ""
                            CounterKoteret = CounterKoteret + 3
                            CounterColumn = 1
                            oSheet.Cells(CounterKoteret, CounterColumn) = "ישות גורם פונה למסלקה"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The applicant type is column 2. Its text is mapped with the same party
                        ' codes as the sender and recipient codes.
                        If .Name = "SUG-PONE" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "SUG-PONE"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "סוג פונה"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If


                        ' The applicant identifier type is column 3.
                        If .Name = "SUG-KOD-MEZAHE-PONE" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "SUG-KOD-MEZAHE-PONE"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "סוג קוד מזהה פונה"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If


                        ' The applicant identifier number is column 4 and is written as
                        ' apostrophe-prefixed text.
                        If .Name = "MISPAR-MEZAHE-PONE" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "MISPAR-MEZAHE-PONE"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "מספר מזהה פונה"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If


                        ' The applicant name is column 5.
                        If .Name = "SHEM-GOREM-PONE" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "SHEM-GOREM-PONE"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "שם גורם פונה"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The operator identifier is column 6 and, like the other identifiers, is
                        ' kept as text by a leading apostrophe.
                        If .Name = "MISPAR-MEZAHE-METAFEL" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "MISPAR-MEZAHE-METAFEL"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "מספר מזהה מתפעל"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The contact's first name is column 7 of the applicant block.
                        If .Name = "SHEM-PRATI-PONE-LEMISLAKA" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "SHEM-PRATI-PONE-LEMISLAKA"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "שם פרטי - איש קשר גורם פונה למסלקה"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The contact's family name is column 8.
                        If .Name = "SHEM-MISHPACHA-PONE-LEMISLAKA" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "SHEM-MISHPACHA-PONE-LEMISLAKA"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "שם משפחה - איש קשר גורם פונה למסלקה"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The contact's landline number is column 9.
                        If .Name = "MISPAR-TELEPHONE-KAVI-PONE-LEMISLAKA" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "MISPAR-TELEPHONE-KAVI-PONE-LEMISLAKA"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "מספר טלפון קווי - איש קשר גורם פונה למסלקה"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The contact's e-mail address is column 10.
                        If .Name = "E-MAIL-PONE-LEMISLAKA" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "E-MAIL-PONE-LEMISLAKA"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "כתובת דוא''ל - איש קשר גורם פונה למסלקה"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' Names are compared whole, so this does not match
                        ' MISPAR-CELLULARI-ISH-KESHER-SHOLECH in the sender section.
                        If .Name = "MISPAR-CELLULARI" Then
                            ' The contact's mobile number is column 11, the last applicant field,
                            ' so the loop colours columns 2 to 11.
                            CounterColumn = CounterColumn + 1
                            ChildElement = "MISPAR-CELLULARI"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "טלפון סלולארי - איש קשר גורם פונה למסלקה"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                            For lColIndex As Int32 = 2 To CounterColumn
                                oSheet.Cells(CounterKoteret, lColIndex).Interior.ColorIndex = 40
                                oSheet.Cells(CounterKoteret, lColIndex).Font.ColorIndex = 25
                            Next
                        End If


                        ' This section has nineteen fields in columns 2 to 20. Its header is
                        ' coloured only when MISPAR-MISLAKA, the last of them, arrives.
                        If .Name = "StatosPirteiHaavaratKsafim" Then
                            ' In the usual order this transfer status block is the fifth: header
                            ' row 13, value row 14.
                            ParentElement = "StatosPirteiHaavaratKsafim"
                            ChildElement = ""
                            CounterKoteret = CounterKoteret + 3
                            CounterColumn = 1
                            oSheet.Cells(CounterKoteret, CounterColumn) = "סטאטוס פרטי העברת כספים"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The depositor type is column 2. Its code is copied as it stands.
                        If .Name = "SUG-MAFKID" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "SUG-MAFKID"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "סוג מפקיד"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If


                        ' The employer identifier type is column 3.
                        If .Name = "SUG-MEZAHE-MAASIK" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "SUG-MEZAHE-MAASIK"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "סוג מזהה מעסיק"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If


                        ' The employer identifier number is column 4 and is written as
                        ' apostrophe-prefixed text.
                        If .Name = "MISPAR-ZIHUY-MAASIK" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "MISPAR-ZIHUY-MAASIK"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "מספר זיהוי מעסיק"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If


                        ' The employer's code at the manufacturer is column 5, also kept as text
                        ' with an apostrophe.
                        If .Name = "KOD-MEZAHE-MAASIK-ETZEL-YATZRAN" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "KOD-MEZAHE-MAASIK-ETZEL-YATZRAN"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "קוד מזהה מעסיק אצל יצרן"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The sender's internal payment-system code is column 6. Unlike the
                        ' identifiers, it is written without an apostrophe.
                        If .Name = "KOD-MASAV" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "KOD-MASAV"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "קוד פנימי של גורם שולח במסב"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The employer name is column 7.
                        If .Name = "SHEM-MAASIK" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "SHEM-MAASIK"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "שם מעסיק"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The value date for the manufacturer account is column 8. The text
                        ' handler turns its first eight characters into a formatted date.
                        If .Name = "TAARICH-ERECH-HAFKADA" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "TAARICH-ERECH-HAFKADA"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "תאריך ערך הפקדה לחשבון יצרן"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The value date for the trust account is column 9 and uses the same
                        ' eight-character date parse.
                        If .Name = "TAARICH-ERECH-HAFKADA-CHESHBON-NEHEMANUT" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "TAARICH-ERECH-HAFKADA-CHESHBON-NEHEMANUT"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "תאריך ערך הפקדה לחשבון נאמנות"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The transfer reference number is column 10.
                        If .Name = "MISPAR-ASMACHTA-LEAHAVARAT-KSAFIM" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "MISPAR-ASMACHTA-LEAHAVARAT-KSAFIM"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "מספר אסמכתא להעברת כספים"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The first of four amount fields, column 11. The amounts fill columns 11
                        ' to 14 in file order.
                        If .Name = "SACH-HAFKADA-KUPA-H-P" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "SACH-HAFKADA-KUPA-H-P"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "סך הפקדת מעסיק לקופה/ח.פ"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The amount actually received is column 12.
                        If .Name = "SACH-HAFKADA-KLITA-BAPOAL" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "SACH-HAFKADA-KLITA-BAPOAL"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "סך הפקדה לחשבון יצרן - קליטה בפועל"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The amount assigned to employee accounts is column 13.
                        If .Name = "SACH-KSAFIM-SHUICHU" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "SACH-KSAFIM-SHUICHU"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "סך כספים אשר שויכו לחשבון העובדים"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The amount moved to the manufacturer's transit account is column 14.
                        If .Name = "KSAFIM-BEMAHAVAR" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "KSAFIM-BEMAHAVAR"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "סך כספים שהועברו לחשבון מעבר אצל יצרן"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The handling-status code is column 15. It is copied as raw text, not
                        ' mapped to a label.
                        If .Name = "STATUS-TIPUL-BEKSAFIM" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "STATUS-TIPUL-BEKSAFIM"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "סטאטוס טיפול בכספים"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The status detail text is column 16.
                        If .Name = "PERUT-STATUS" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "PERUT-STATUS"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "פירוט סטאטוס טיפול בכספים"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The interface type this feedback refers to is column 17 and is copied
                        ' unchanged.
                        If .Name = "SUG-MIMSHAK-LEGABAV-MUAVAR-HIZUN-CHOZER" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "SUG-MIMSHAK-LEGABAV-MUAVAR-HIZUN-CHOZER"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "סוג ממשק לגביו מועבר היזון חוזר מסכם"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' Compared as a whole name, so MISPAR-ZIHUI-SHOLECH and
                        ' MISPAR-ZIHUI-NIMAAN never end up here.
                        If .Name = "MISPAR-ZIHUI" Then
                            ' The identifier in column 18 is written with a leading apostrophe by
                            ' the text handler.
                            CounterColumn = CounterColumn + 1
                            ChildElement = "MISPAR-ZIHUI"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "מספר זיהוי"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The information-correctness date is column 19.
                        If .Name = "TAARICH-NECHONUT" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "TAARICH-NECHONUT"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "תאריך נכונות מידע"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        If .Name = "MISPAR-MISLAKA" Then
                            ' The clearing-house number is column 20, the nineteenth field, so the
                            ' loop below colours columns 2 to 20 of the status header row.
                            CounterColumn = CounterColumn + 1
                            ChildElement = "MISPAR-MISLAKA"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "מספר מסלקה"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                            For lColIndex As Int32 = 2 To CounterColumn
                                oSheet.Cells(CounterKoteret, lColIndex).Interior.ColorIndex = 40
                                oSheet.Cells(CounterKoteret, lColIndex).Font.ColorIndex = 25
                            Next
                        End If


                        ' Product fields fill columns 2 to 6.
                        If .Name = "PirteiMutzar" Then
                            ' In the usual order the product block is the sixth: header row 16,
                            ' value row 17.
                            ParentElement = "PirteiMutzar"
                            ChildElement = ""
                            CounterKoteret = CounterKoteret + 3
                            CounterColumn = 1
                            oSheet.Cells(CounterKoteret, CounterColumn) = "פרטי מוצר"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The product type is column 2. The text handler maps its codes to labels.
                        If .Name = "SUG-MUTZAR" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "SUG-MUTZAR"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "סוג מוצר"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If


                        ' The fund identifier code is column 3 and is written as
                        ' apostrophe-prefixed text.
                        If .Name = "KOD-MEZAHE-KUPA" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "KOD-MEZAHE-KUPA"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "קוד זיהוי קופה"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If


                        ' The pension type is column 4. Only two of its codes produce a label.
                        If .Name = "SUG-KEREN-PENSIA" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "SUG-KEREN-PENSIA"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "סוג פנסיה בקרן ותיקה"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If


                        ' The employer's internal fund number is column 5.
                        If .Name = "MISPAR-KUPA-ETZEL-MAASIK" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "MISPAR-KUPA-ETZEL-MAASIK"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "מספר קופה פנימי אצל המעסיק"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The employer's internal fund name is column 6, the last product field,
                        ' so columns 2 to 6 are coloured.
                        If .Name = "SHEM-KUPA-ETZEL-MAASIK" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "SHEM-KUPA-ETZEL-MAASIK"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "שם קופה פנימי אצל המעסיק"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                            For lColIndex As Int32 = 2 To CounterColumn
                                oSheet.Cells(CounterKoteret, lColIndex).Interior.ColorIndex = 40
                                oSheet.Cells(CounterKoteret, lColIndex).Font.ColorIndex = 25
                            Next
                        End If


                        ' Every occurrence of this element gets its own header and value rows,
                        ' three rows below the previous block. Repeated records are not grouped
                        ' under one shared header. Employee fields fill columns 2 to 7.
                        If .Name = "PirteiOved" Then
                            ' After one product block at row 16, the first employee block takes
                            ' rows 19 and 20. A second employee record would take rows 22 and 23
                            ' if no other block came between them.
                            ParentElement = "PirteiOved"
                            ChildElement = ""
                            CounterKoteret = CounterKoteret + 3
                            CounterColumn = 1
                            oSheet.Cells(CounterKoteret, CounterColumn) = "פרטי עובד"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The employee identifier type is column 2.
                        If .Name = "SUG-MEZAHE-OVED" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "SUG-MEZAHE-OVED"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "סוג מזהה עובד"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If


                        ' Compared as a whole name, so MISPAR-MEZAHE-PONE and
                        ' MISPAR-MEZAHE-METAFEL do not match here.
                        If .Name = "MISPAR-MEZAHE" Then
                            ' The employee identifier number is column 3 and is kept as
                            ' apostrophe-prefixed text.
                            CounterColumn = CounterColumn + 1
                            ChildElement = "MISPAR-MEZAHE"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "מספר מזהה עובד"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If


                        ' The employee's first name is column 4.
                        If .Name = "SHEM-PRATI" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "SHEM-PRATI"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "שם פרטי"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If


                        ' The employee's family name is column 5.
                        If .Name = "SHEM-MISHPACHA" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "SHEM-MISHPACHA"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "שם משפחה"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The birth date is column 6 and is converted from its first eight
                        ' characters.
                        If .Name = "TAARICH-LEIDA" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "TAARICH-LEIDA"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "תאריך לידה"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The employee number at the employer is column 7, the last employee
                        ' field, so columns 2 to 7 are coloured.
                        If .Name = "MISPAR-OVED-ETZEL-MAASIK" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "MISPAR-OVED-ETZEL-MAASIK"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "מספר עובד אצל מעסיק"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                            For lColIndex As Int32 = 2 To CounterColumn
                                oSheet.Cells(CounterKoteret, lColIndex).Interior.ColorIndex = 40
                                oSheet.Cells(CounterKoteret, lColIndex).Font.ColorIndex = 25
                            Next
                        End If


                        ' Yearly deposit fields fill columns 2 to 6. Several deposit records
                        ' produce several blocks, one per record.
                        If .Name = "SachHafkadotShnatiot" Then
                            ' Each deposit block sits three rows below whatever block came last,
                            ' whether that was an employee block or an earlier deposit block.
                            ParentElement = "SachHafkadotShnatiot"
                            ChildElement = ""
                            CounterKoteret = CounterKoteret + 3
                            CounterColumn = 1
                            oSheet.Cells(CounterKoteret, CounterColumn) = "סך הפקדות שנתיות"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The policy or account number is column 2 and is copied without an
                        ' apostrophe.
                        If .Name = "MISPAR-POLISA-O-HESHBON" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "MISPAR-POLISA-O-HESHBON"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "מספר פוליסה / מספר חשבון"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If


                        ' The provision type is column 3. The text handler maps its code to a
                        ' label.
                        If .Name = "SUG-HAFRASHA" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "SUG-HAFRASHA"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "סוג הפרשה"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If


                        ' The provision rate is column 4 and is copied as raw text.
                        If .Name = "SHIUR-HAFRASHA" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "SHIUR-HAFRASHA"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "שיעור הפרשה"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If


                        ' The provision amount is column 5.
                        If .Name = "SCHUM-HAFRASHA" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "SCHUM-HAFRASHA"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "סכום הפרשה"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The exempt payments total is column 6, the last deposit field, so
                        ' columns 2 to 6 are coloured.
                        If .Name = "SACH-TASHLUMIM-PTURIM" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "SACH-TASHLUMIM-PTURIM"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "סך תשלומים פטורים"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                            For lColIndex As Int32 = 2 To CounterColumn
                                oSheet.Cells(CounterKoteret, lColIndex).Interior.ColorIndex = 40
                                oSheet.Cells(CounterKoteret, lColIndex).Font.ColorIndex = 25
                            Next
                        End If


                        ' The closing record only shows its counts. Nothing here compares them
                        ' with the number of blocks written above.
                        If .Name = "ReshumatSgira" Then
                            ' In a file with exactly one record of each kind, the closing record's
                            ' header is row 25 and its values are row 26.
                            ParentElement = "ReshumatSgira"
                            ChildElement = ""
                            CounterKoteret = CounterKoteret + 3
                            CounterColumn = 1
                            oSheet.Cells(CounterKoteret, CounterColumn) = "רשומת סגירה"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                        End If


                        ' The count of funds or manufacturers is column 2.
                        If .Name = "MISPAR-KUPOT-YATZRANIM-BAKOVETZ" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "MISPAR-KUPOT-YATZRANIM-BAKOVETZ"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "מספר קופות/יצרנים בקובץ"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If


                        ' The employer count is column 3.
                        If .Name = "MISPAR-MAASIKIM" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "MISPAR-MAASIKIM"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "מספר מעסיקים בקובץ "
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If


                        ' The record count is column 4.
                        If .Name = "MISPAR-RESHUMOT" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "MISPAR-RESHUMOT"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "מספר רשומות בקובץ"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 15
                        End If


                        ' The member count is column 5, the last closing field, so columns 2 to 5
                        ' of the closing header row are coloured.
                        If .Name = "MISPAR-AMITIM" Then
                            CounterColumn = CounterColumn + 1
                            ChildElement = "MISPAR-AMITIM"
                            oSheet.Cells(CounterKoteret, CounterColumn) = "מספר עמיתים בקובץ"
                            oSheet.Cells(CounterKoteret, CounterColumn).ColumnWidth = 30
                            For lColIndex As Int32 = 2 To CounterColumn
                                oSheet.Cells(CounterKoteret, lColIndex).Interior.ColorIndex = 40
                                oSheet.Cells(CounterKoteret, lColIndex).Font.ColorIndex = 25
                            Next
                        End If


                    ' End tags change nothing. ParentElement and ChildElement keep their values
                    ' until the next known element, so any text after a field's end tag is still
                    ' written into that field's cell.
                    Case XmlNodeType.EndElement
                    ' An element that matches none of the names above leaves CounterColumn and
                    ' ChildElement unchanged. Its text therefore overwrites the value of the field
                    ' before it whenever that field writes raw text. If a field has more than one
                    ' text node, each one overwrites the previous.
                    Case XmlNodeType.Text
                        ' Text is routed first by section, then by field. A field name that
                        ' appears under a section with no handler for it gets a header cell, but
                        ' its value cell stays empty.
                        If ParentElement = "KoteretKovetz" Then

                            If ChildElement = "" Then
                            End If

                            ' File-header text goes into row CounterKoteret + 1, in the column of
                            ' the last field element. With the usual layout, the interface type
                            ' lands in row 2, column 2.
                            If ChildElement = "SUG-MIMSHAK" Then
                                ' .Value is a String compared with a number, so VB converts the
                                ' text to a number first. Non-numeric text raises
                                ' InvalidCastException and stops the whole conversion. Leading
                                ' zeros do not matter, so "016" also matches. Only 16 gets the
                                ' label; every other code is written as it stands.
                                If .Value = 16 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "ממשק מעסיקים - היזון חוזר מסכם - שנתי"
                                Else
                                    ' Any code other than 16 is written as the reader's text,
                                    ' unchanged.
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                                End If

                            End If

                            ' The version number is copied as text, with no numeric check.
                            If ChildElement = "MISPAR-GIRSAT-XML" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "TAARICH-BITZUA" Then
                                ' TAARICH-BITZUA must have at least 14 characters: 0-3 year, 4-5
                                ' month, 6-7 day, 8-13 hours, minutes and seconds. Fewer
                                ' characters raise ArgumentOutOfRangeException from Substring, and
                                ' a month or day out of range raises from the Date constructor.
                                ' The time part stays as text and is not checked, so pieces "14",
                                ' "30", "00" become "14:30:00".
                                tmpDate = New Date(.Value.Substring(0, 4), .Value.Substring(4, 2), .Value.Substring(6, 2)) : tmpStrTime = .Value.Substring(8, 2) & ":" & .Value.Substring(10, 2) & ":" & .Value.Substring(12, 2)
                                ' Format replaces the slashes in the dd/MM/yyyy pattern with the
                                ' current culture's date separator, so the cell text follows the
                                ' regional settings of the machine running the conversion. A
                                ' single space then separates the date from the time text.
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = Format(tmpDate, "dd/MM/yyyy") & " " & tmpStrTime
                            End If


                            If ChildElement = "KOD-SVIVAT-AVODA" Then
                                ' Only the value 1 is shown as TEST. Every other numeric value, 0
                                ' included, is shown as PRODUCTION.
                                If .Value = 1 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "TEST"
                                Else
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "PRODUCTION"
                                End If

                            End If


                            If ChildElement = "MISPAR-HAKOVETZ" Then
                                ' The file number is copied as the reader's text, without the
                                ' apostrophe used for identifiers.
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "MISPAR-SIDURI" Then
                                ' The serial number is copied as the reader's text as well.
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If

                        End If


                        ' Only one text group can match, because ParentElement holds one section
                        ' name at a time. The sender group handles every text node from the sender
                        ' section until another section element replaces that name.
                        If ParentElement = "NetuneiGoremSholech" Then

                            If ChildElement = "" Then
                            End If


                            If ChildElement = "KOD-SHOLECH" Then
                                ' Codes 1 to 6 become party labels. Any other number writes
                                ' nothing, so the cell stays empty instead of showing the raw
                                ' code. KOD-NIMAAN and SUG-PONE use the same six labels, so a
                                ' change to this list has to be made in all three places.
                                If .Value = 1 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "יצרן"
                                ElseIf .Value = 2 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "מסלקה"
                                ElseIf .Value = 3 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "מפיץ"
                                ElseIf .Value = 4 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "חוסך"
                                ElseIf .Value = 5 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "מעסיק"
                                ElseIf .Value = 6 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "לשכת שירות"
                                End If

                            End If


                            If ChildElement = "SUG-MEZAHE-SHOLECH" Then
                                ' The identifier-type list skips 6, so 6, 0 and anything above 14
                                ' leave the cell empty. The same list is repeated for the
                                ' recipient, the applicant and the employer, and any change to the
                                ' codes must be made in all four places.
                                If .Value = 1 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "ח.פ"
                                ElseIf .Value = 2 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "ח.צ"
                                ElseIf .Value = 3 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "ת.ז"
                                ElseIf .Value = 4 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "דרכון"
                                ElseIf .Value = 5 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "עוסק מורשה"
                                ElseIf .Value = 7 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "עמותה"
                                ElseIf .Value = 8 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "אגודה שיתופית"
                                ElseIf .Value = 9 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "חברה ממשלתית"
                                ElseIf .Value = 10 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "איגוד"
                                ElseIf .Value = 11 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "שותפות"
                                ElseIf .Value = 12 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "מספר בעל רישיון"
                                ElseIf .Value = 13 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "יישות ללא רשם"
                                ElseIf .Value = 14 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "מספר תיק ניכויים"
                                End If

                            End If


                            ' Identifiers take Excel's leading apostrophe, so Excel keeps them as
                            ' text and does not drop their leading zeros.
                            If ChildElement = "MISPAR-ZIHUI-SHOLECH" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = "'" & .Value
                            End If


                            If ChildElement = "SHEM-GOREM-SHOLECH" Then
                                ' The sender name and the contact fields below it are written as
                                ' the reader's text, with no conversion and no label.
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "SHEM-PRATI-ISH-KESHER-SHOLECH" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "SHEM-MISHPACHA-ISH-KESHER-SHOLECH" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "MISPAR-TELEPHONE-KAVI-ISH-KESHER-SHOLECH" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "E-MAIL-ISH-KESHER-SHOLECH" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "MISPAR-CELLULARI-ISH-KESHER-SHOLECH" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If

                        End If


                        ' The recipient group works like the sender group: each text node lands in
                        ' row CounterKoteret + 1, in the column of the recipient field seen last.
                        If ParentElement = "NetuneiGoremNimaan" Then

                            If ChildElement = "" Then
                            End If


                            If ChildElement = "KOD-NIMAAN" Then
                                If .Value = 1 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "יצרן"
                                ElseIf .Value = 2 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "מסלקה"
                                ElseIf .Value = 3 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "מפיץ"
                                ElseIf .Value = 4 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "חוסך"
                                ElseIf .Value = 5 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "מעסיק"
                                ElseIf .Value = 6 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "לשכת שירות"
                                End If

                            End If


                            ' Same list as the sender's identifier type, with the same gap at 6.
                            If ChildElement = "SUG-MEZAHE-NIMAAN" Then
                                If .Value = 1 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "ח.פ"
                                ElseIf .Value = 2 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "ח.צ"
                                ElseIf .Value = 3 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "ת.ז"
                                ElseIf .Value = 4 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "דרכון"
                                ElseIf .Value = 5 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "עוסק מורשה"
                                ElseIf .Value = 7 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "עמותה"
                                ElseIf .Value = 8 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "אגודה שיתופית"
                                ElseIf .Value = 9 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "חברה ממשלתית"
                                ElseIf .Value = 10 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "איגוד"
                                ElseIf .Value = 11 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "שותפות"
                                ElseIf .Value = 12 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "מספר בעל רישיון"
                                ElseIf .Value = 13 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "יישות ללא רשם"
                                ElseIf .Value = 14 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "מספר תיק ניכויים"
                                End If

                            End If


                            If ChildElement = "MISPAR-ZIHUI-NIMAAN" Then
                                ' The recipient identifier gets the same apostrophe prefix as the
                                ' sender identifier, so Excel stores it as text.
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = "'" & .Value
                            End If


                            If ChildElement = "MISPAR-ZIHUI-ETZEL-YATZRAN-NIMAAN" Then
                                ' The manufacturer-side recipient identifier is also prefixed, so
                                ' a value made only of digits keeps its leading zeros.
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = "'" & .Value
                            End If

                        End If


                        ' Text from the applicant section is handled here until the next section
                        ' element changes ParentElement.
                        If ParentElement = "YeshutGoremPoneLemislaka" Then

                            If ChildElement = "" Then
                            End If


                            If ChildElement = "SUG-PONE" Then
                                If .Value = 1 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "יצרן"
                                ElseIf .Value = 2 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "מסלקה"
                                ElseIf .Value = 3 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "מפיץ"
                                ElseIf .Value = 4 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "חוסך"
                                ElseIf .Value = 5 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "מעסיק"
                                ElseIf .Value = 6 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "לשכת שירות"
                                End If

                            End If


                            ' Same list again, with 6 and values above 14 leaving the cell empty.
                            If ChildElement = "SUG-KOD-MEZAHE-PONE" Then
                                If .Value = 1 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "ח.פ"
                                ElseIf .Value = 2 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "ח.צ"
                                ElseIf .Value = 3 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "ת.ז"
                                ElseIf .Value = 4 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "דרכון"
                                ElseIf .Value = 5 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "עוסק מורשה"
                                ElseIf .Value = 7 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "עמותה"
                                ElseIf .Value = 8 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "אגודה שיתופית"
                                ElseIf .Value = 9 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "חברה ממשלתית"
                                ElseIf .Value = 10 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "איגוד"
                                ElseIf .Value = 11 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "שותפות"
                                ElseIf .Value = 12 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "מספר בעל רישיון"
                                ElseIf .Value = 13 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "יישות ללא רשם"
                                ElseIf .Value = 14 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "מספר תיק ניכויים"
                                End If

                            End If


                            If ChildElement = "MISPAR-MEZAHE-PONE" Then
                                ' The applicant identifier is stored as apostrophe-prefixed text.
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = "'" & .Value
                            End If


                            If ChildElement = "SHEM-GOREM-PONE" Then
                                ' The applicant name and the contact fields after it are copied as
                                ' plain text.
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "MISPAR-MEZAHE-METAFEL" Then
                                ' The operator identifier gets the apostrophe prefix as well.
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = "'" & .Value
                            End If


                            If ChildElement = "SHEM-PRATI-PONE-LEMISLAKA" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "SHEM-MISHPACHA-PONE-LEMISLAKA" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "MISPAR-TELEPHONE-KAVI-PONE-LEMISLAKA" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "E-MAIL-PONE-LEMISLAKA" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "MISPAR-CELLULARI" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If

                        End If


                        ' The transfer status group holds the most handlers: nineteen fields, each
                        ' writing into its own column of the status value row.
                        If ParentElement = "StatosPirteiHaavaratKsafim" Then

                            If ChildElement = "" Then
                            End If


                            ' SUG-MAFKID is written as the raw code, unlike the other coded
                            ' fields.
                            If ChildElement = "SUG-MAFKID" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            ' Employer identifier type uses the same list as the sender, recipient
                            ' and applicant.
                            If ChildElement = "SUG-MEZAHE-MAASIK" Then
                                If .Value = 1 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "ח.פ"
                                ElseIf .Value = 2 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "ח.צ"
                                ElseIf .Value = 3 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "ת.ז"
                                ElseIf .Value = 4 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "דרכון"
                                ElseIf .Value = 5 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "עוסק מורשה"
                                ElseIf .Value = 7 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "עמותה"
                                ElseIf .Value = 8 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "אגודה שיתופית"
                                ElseIf .Value = 9 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "חברה ממשלתית"
                                ElseIf .Value = 10 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "איגוד"
                                ElseIf .Value = 11 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "שותפות"
                                ElseIf .Value = 12 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "מספר בעל רישיון"
                                ElseIf .Value = 13 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "יישות ללא רשם"
                                ElseIf .Value = 14 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "מספר תיק ניכויים"
                                End If

                            End If


                            If ChildElement = "MISPAR-ZIHUY-MAASIK" Then
                                ' The employer identifier is stored as text through the apostrophe
                                ' prefix.
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = "'" & .Value
                            End If


                            If ChildElement = "KOD-MEZAHE-MAASIK-ETZEL-YATZRAN" Then
                                ' The employer's code at the manufacturer is stored the same way.
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = "'" & .Value
                            End If


                            If ChildElement = "KOD-MASAV" Then
                                ' The payment-system code is copied as raw text, with no
                                ' apostrophe.
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "SHEM-MAASIK" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "TAARICH-ERECH-HAFKADA" Then
                                ' Value-date fields use the first eight characters as year, month
                                ' and day. Anything after them is ignored, and a shorter value
                                ' raises ArgumentOutOfRangeException.
                                tmpDate = New Date(.Value.Substring(0, 4), .Value.Substring(4, 2), .Value.Substring(6, 2))
                                ' Unlike the execution date, this cell gets only the formatted
                                ' date, with no time part.
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = Format(tmpDate, "dd/MM/yyyy")
                            End If


                            If ChildElement = "TAARICH-ERECH-HAFKADA-CHESHBON-NEHEMANUT" Then
                                ' The trust-account value date uses the same eight-character parse
                                ' and the same output format.
                                tmpDate = New Date(.Value.Substring(0, 4), .Value.Substring(4, 2), .Value.Substring(6, 2))
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = Format(tmpDate, "dd/MM/yyyy")
                            End If


                            If ChildElement = "MISPAR-ASMACHTA-LEAHAVARAT-KSAFIM" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "SACH-HAFKADA-KUPA-H-P" Then
                                ' The four amount fields are written as the reader's text, and
                                ' Excel decides how to store each value.
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "SACH-HAFKADA-KLITA-BAPOAL" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "SACH-KSAFIM-SHUICHU" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "KSAFIM-BEMAHAVAR" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "STATUS-TIPUL-BEKSAFIM" Then
                                ' The status code and its detail are copied as they stand.
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "PERUT-STATUS" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "SUG-MIMSHAK-LEGABAV-MUAVAR-HIZUN-CHOZER" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "MISPAR-ZIHUI" Then
                                ' This identifier gets the apostrophe prefix like the others.
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = "'" & .Value
                            End If


                            If ChildElement = "TAARICH-NECHONUT" Then
                                ' Same eight-character parse as TAARICH-ERECH-HAFKADA.
                                tmpDate = New Date(.Value.Substring(0, 4), .Value.Substring(4, 2), .Value.Substring(6, 2))
                                ' The correctness date is written in the same day/month/year form
                                ' as the value dates.
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = Format(tmpDate, "dd/MM/yyyy")
                            End If


                            If ChildElement = "MISPAR-MISLAKA" Then
                                ' The clearing-house number is copied as raw text.
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If

                        End If


                        ' Product text is handled here, one value per product field, in the
                        ' product value row.
                        If ParentElement = "PirteiMutzar" Then

                            If ChildElement = "" Then
                            End If


                            If ChildElement = "SUG-MUTZAR" Then
                                ' Product codes 1 to 6 get labels; any other value leaves the cell
                                ' empty.
                                If .Value = 1 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "קופת ביטוח"
                                ElseIf .Value = 2 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "קרן פנסיה"
                                ElseIf .Value = 3 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "קופת גמל"
                                ElseIf .Value = 4 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "קרן השתלמות"
                                ElseIf .Value = 5 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "א.כ.ע"
                                ElseIf .Value = 6 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "פרט"
                                End If

                            End If


                            If ChildElement = "KOD-MEZAHE-KUPA" Then
                                ' The fund identifier code is stored as apostrophe-prefixed text.
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = "'" & .Value
                            End If


                            If ChildElement = "SUG-KEREN-PENSIA" Then
                                ' Only 1 and 3 have labels; 2 or any other code leaves the cell
                                ' empty.
                                If .Value = 1 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "מקיפה"
                                ElseIf .Value = 3 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "יסוד"
                                End If

                            End If


                            If ChildElement = "MISPAR-KUPA-ETZEL-MAASIK" Then
                                ' The internal fund number and name are copied as they stand.
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "SHEM-KUPA-ETZEL-MAASIK" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If

                        End If


                        ' Each employee block moves CounterKoteret, so the text of a second
                        ' employee record goes into that record's own value row, not the first
                        ' one.
                        If ParentElement = "PirteiOved" Then

                            If ChildElement = "" Then
                            End If


                            If ChildElement = "SUG-MEZAHE-OVED" Then
                                ' Only 1 and 3 have labels; any other identifier type leaves the
                                ' cell empty.
                                If .Value = 1 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "מספר תעודת זהות"
                                ElseIf .Value = 3 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "מספר דרכון"
                                End If

                            End If


                            If ChildElement = "MISPAR-MEZAHE" Then
                                ' The employee identifier is stored as apostrophe-prefixed text.
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = "'" & .Value
                            End If


                            If ChildElement = "SHEM-PRATI" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "SHEM-MISHPACHA" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "TAARICH-LEIDA" Then
                                ' Birth date uses the same eight-character year, month and day
                                ' parse as the value dates.
                                tmpDate = New Date(.Value.Substring(0, 4), .Value.Substring(4, 2), .Value.Substring(6, 2))
                                ' The birth date is written in day/month/year form, with the
                                ' separator taken from the current culture.
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = Format(tmpDate, "dd/MM/yyyy")
                            End If


                            If ChildElement = "MISPAR-OVED-ETZEL-MAASIK" Then
                                ' The employee number at the employer is copied unchanged.
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If

                        End If


                        ' Deposit text goes into the value row of the most recent deposit block,
                        ' so each deposit record keeps its own values.
                        If ParentElement = "SachHafkadotShnatiot" Then

                            If ChildElement = "" Then
                            End If


                            If ChildElement = "MISPAR-POLISA-O-HESHBON" Then
                                ' The policy or account number is copied as raw text.
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "SUG-HAFRASHA" Then
                                ' Codes 1 to 9 have labels; 0 or anything above 9 leaves the cell
                                ' empty.
                                If .Value = 1 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "פיצויים"
                                ElseIf .Value = 2 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "תגמולי עובד"
                                ElseIf .Value = 3 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "תגמולי מעביד"
                                ElseIf .Value = 4 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "תגמולים 47"
                                ElseIf .Value = 5 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "א.כ.ע עובד"
                                ElseIf .Value = 6 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "א.כ.ע מעביד"
                                ElseIf .Value = 7 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "א.כ.ע מעביד"
                                ElseIf .Value = 8 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "שונות עובד"
                                ElseIf .Value = 9 Then
                                    oSheet.Cells(CounterKoteret + 1, CounterColumn) = "שונות מעביד"
                                End If

                            End If


                            If ChildElement = "SHIUR-HAFRASHA" Then
                                ' The rate, amount and exempt-payments total are copied as the
                                ' reader's text.
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "SCHUM-HAFRASHA" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "SACH-TASHLUMIM-PTURIM" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If

                        End If


                        ' The closing counts are written as they stand into the closing value row.
                        If ParentElement = "ReshumatSgira" Then

                            If ChildElement = "" Then
                            End If


                            If ChildElement = "MISPAR-KUPOT-YATZRANIM-BAKOVETZ" Then
                                ' Each of the four counts is copied into its own column, 2 to 5.
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "MISPAR-MAASIKIM" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "MISPAR-RESHUMOT" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If


                            If ChildElement = "MISPAR-AMITIM" Then
                                oSheet.Cells(CounterKoteret + 1, CounterColumn) = .Value
                            End If

                        End If

                End Select

            Loop
            ' Makes this sheet active again before it is passed on, so it is the active sheet when
            ' the workbook is saved.
            DirectCast(oSheet, Microsoft.Office.Interop.Excel._Worksheet).Activate()
            ' The XML file is closed before saving, so the source file is no longer held open
            ' while Excel writes.
            .Close()

            ' The lookup below expects the saved workbook in the startup folder as Hizun.xls or
            ' Hizun.xlsx. A save under any other name or folder means nothing gets opened.
            ShmiratKovezHizun(oSheet)

            Finally
            ' On a normal run the reader was already closed just before ShmiratKovezHizun. This
            ' Close covers the path where an exception skipped that earlier call.
            .Close()
            ' Closing the book and quitting Excel before releasing the COM references lets the
            ' hidden process exit. Without Quit it would keep running with no window.
            oBook.Close()
            ' Quit follows Close, so the instance has no open workbook left when it is asked to
            ' exit.
            oExcel.Quit()
            ' Each of the three references is handed to releaseObject after Quit, and none of them
            ' is used again afterwards.
            releaseObject(oExcel)
            releaseObject(oBook)
            releaseObject(oSheet)
            End Try
        End With
        ' .xls is checked first, so if both files exist from earlier runs the .xls one opens. If
        ' neither exists, the method ends without any message. Process.Start with a file path
        ' opens the file in the program associated with its extension.
        If (System.IO.File.Exists(Application.StartupPath & "\Hizun" + ".xls")) Then
            ' StartupPath is the folder of the running executable, not the folder of the loaded
            ' XML file, so the workbook is looked for next to the program.
            System.Diagnostics.Process.Start(Application.StartupPath & "\Hizun" + ".xls")
        ElseIf (System.IO.File.Exists(Application.StartupPath & "\Hizun" + ".xlsx")) Then
            ' The .xlsx name is tried only when no .xls file exists. Process.Start returns at once
            ' and does not wait for the opened program to close.
            System.Diagnostics.Process.Start(Application.StartupPath & "\Hizun" + ".xlsx")
        End If
    End Sub


End Class
