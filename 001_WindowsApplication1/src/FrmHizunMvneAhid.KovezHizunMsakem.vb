Imports System.IO
Imports System.Xml
Imports System.Xml.XPath
Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports Excel = Microsoft.Office.Interop.Excel  '--add reference in References Microsoft Excel 14.0 Object Library

Partial Public Class FrmHizunMvneAhid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Converts the feedback XML named in TxtLoadFileName into one worksheet. Each section element
    ''' starts a block: its title goes in column 1 of a heading row, each field element adds a
    ''' heading to the right, and the field's text goes directly below in the next row. Reader
    ''' errors and value-conversion errors are not caught here, so they propagate to the caller.
    ''' </summary>
    Public Sub KovezHizunMsakem()
        ' The path is read from the text box once, at the start, so editing the box while the
        ' conversion runs has no effect on this run. Nothing here checks that the text is
        ' non-empty or that it names an existing file. Any such problem is reported by the reader.
        ' Because this method catches no errors, it reaches whoever called it.
        Dim LoadFileName As String = TxtLoadFileName.Text
        ' The reader moves forward only, one node per Read call, so the whole conversion is a
        ' single pass. A value can only be placed relative to headings already written; nothing is
        ' looked up later. The Name it reports includes any namespace prefix, so an element
        ' written as prefix:SUG-MIMSHAK matches none of the names compared below.
        Dim XmlTextReader As New Xml.XmlTextReader(LoadFileName)
        ' With no resolver, the reader does not fetch external DTDs or entities named in the file.
        XmlTextReader.XmlResolver = Nothing
        ' TagHizunHozer holds the name of the section element most recently started. It is the
        ' only key the Text branch uses to choose which group of field checks runs. Every section
        ' branch must therefore set it before any of that section's fields arrive.
        Dim TagHizunHozer As String
        ' TagFieldName holds the name of the most recent listed field element, or an empty string
        ' right after a section starts. Together with RowNumber and ColNumber, it links a heading
        ' written on the start tag to the text node that follows.
        Dim TagFieldName As String
        ' Dt is scratch space shared by every date field. It is overwritten by each parse and read
        ' right after, so it carries nothing from one field to the next.
        Dim Dt As Date
        ' Sh holds the time part of the execution timestamp as text. Only the TAARICH-BITZUA
        ' branch assigns or reads it.
        Dim Sh As String

        ' The three Excel objects are COM objects created by this method. All three are passed to
        ' releaseObject in the Finally block, after the workbook is closed and Excel has quit.
        Dim objApp As Excel.Application
        Dim objBook As Excel.Workbook
        Dim objSheet As Excel.Worksheet
        ' J is the column index for the heading-colouring loops, which run from column 2 up to the
        ' current ColNumber.
        Dim J As Integer

        ' Typed as Object so it can hold Missing.Value and be passed where the interop signature
        ' takes an Object argument.
        Dim oMissing As Object
        ' Missing.Value is what interop expects for an omitted optional argument. Passed to
        ' Workbooks.Add, it creates a workbook from the default template.
        oMissing = System.Reflection.Missing.Value

        'Start Excel and get Application object.
        objApp = New Excel.ApplicationClass
        ' Excel runs hidden. The user sees only the file opened at the end.
        objApp.Visible = False
        ' With the application hidden, any prompt would wait on a dialog nobody can see, so alerts
        ' are turned off.
        objApp.DisplayAlerts = False

        ' Workbooks.Add returns the new workbook and makes it the active one. That is what lets
        ' the ActiveWindow calls below reach this workbook's window.
        objBook = objApp.Workbooks.Add(oMissing)
        ' Everything is written to the first sheet. Any other sheets the template creates stay
        ' empty.
        objSheet = CType(objBook.Worksheets.Item(1), Excel.Worksheet)
        ' ActiveWindow belongs to the active sheet, so this sheet must be active before the split
        ' and freeze are applied.
        objSheet.Activate()
        ' Freezing below row 2 keeps the file-header headings and values in view while the later
        ' blocks scroll.
        objSheet.Application.ActiveWindow.SplitRow = 2
        ' FreezePanes locks the split set on the previous line, so setting SplitRow first fixes
        ' the frozen area at rows 1 and 2. The split is set once, before any data is written, so
        ' it stays at row 2 however many blocks follow.
        objSheet.Application.ActiveWindow.FreezePanes = True
 
        ' Both counters start at 0, so the increments in the KoteretKovetz branch put its title on
        ' cell (1,1).
        Dim RowNumber As Integer = 0
        ' ColNumber is the column of the heading just written in the current row. Field branches
        ' add one to it and section branches reset it to 1, so within a block it equals the number
        ' of listed fields seen so far plus one. For example, after a sender title and three
        ' sender fields it is 4.
        Dim ColNumber As Integer = 0
        ' Starting as Nothing means text before any section matches none of the section checks.
        ' With VB's = operator, Nothing compares equal to an empty string, so TagFieldName behaves
        ' here exactly as it does after a section start. The sender-field checks that ignore the
        ' section also find no match, so leading text writes nothing.
        TagHizunHozer = Nothing
        TagFieldName = Nothing
        ' Sh is read only in the same step that assigns it, so this starting value is never
        ' written to a cell.
        Sh = Nothing


        ' Everything from the read loop to the save is inside this block. An exception thrown
        ' anywhere in it skips the rest of the loop, the save, and the file opening after End Try.
        ' The Finally block still runs before the exception leaves the method.
        Try
        ' This is a streaming read with no tree. Section and field are tracked in TagHizunHozer
        ' and TagFieldName, set when an element starts and read when the next text node arrives.
        While XmlTextReader.Read()
            ' Only Element and Text nodes do any work. EndElement is listed but empty, and every
            ' other node type falls through the Select with no matching Case. That includes CDATA,
            ' so a value written as a CDATA section arrives as a CDATA node and leaves its value
            ' cell empty. Read never visits attributes, so data held in attributes is not
            ' exported.
            Select Case XmlTextReader.NodeType
                ' End tags change nothing, so both tag variables keep their values until another
                ' listed element starts. An element whose name is not listed leaves them
                ' unchanged, and its text is written into the value cell of the last listed field,
                ' replacing what was there.
                Case XmlNodeType.EndElement
                ' The element checks are separate If statements, not ElseIf, so every name is
                ' tested for each element. Because all listed names are distinct, at most one
                ' branch runs. The checks do not look at TagHizunHozer, so a listed field element
                ' nested in an unexpected section still adds its heading to the current row.
                Case XmlNodeType.Element

                    ' This section increments RowNumber and ColNumber instead of setting the
                    ' column to 1. It lands on row 1, column 1 only because it comes before any
                    ' other listed element while both counters are still 0.
                    If XmlTextReader.Name = "KoteretKovetz" Then
                        TagHizunHozer = "KoteretKovetz"
                        ' Cleared so that text inside the section element before its first field
                        ' matches no field branch.
                        TagFieldName = ""
                        ' A second KoteretKovetz would continue these increments from wherever the
                        ' counters stand. For example, straight after a complete file header (row
                        ' 1, column 7), it would put its title at row 2, column 8, which is the
                        ' value row of the first block.
                        RowNumber = RowNumber + 1
                        ColNumber = ColNumber + 1

                        ' Assigning to Cells(row, column) sets the cell's value through the
                        ' range's default member. Excel numbers rows and columns from 1 and
                        ' rejects row 0. A listed field element that arrives before any section
                        ' element would target row 0 and end the conversion with an exception.
                        objSheet.Cells(RowNumber, ColNumber) = "קובץ היזון חוזר מסכם - כותרת"
                        ' ColumnWidth on one cell sets the width of its whole column. Later blocks
                        ' set widths for the same column numbers, so the last block that reaches a
                        ' column decides its width.
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 25
                    End If

                    ' Every field branch does the same three things: move one column right,
                    ' remember the field name for the text node that follows, and write the Hebrew
                    ' heading. Columns follow document order, not a fixed slot per field, so an
                    ' absent element shifts every later field of the block one column left.
                    If XmlTextReader.Name = "SUG-MIMSHAK" Then
                        ' SUG-MIMSHAK is the first file-header field, so in a complete header it
                        ' lands in column 2, beside the title in column 1. The following header
                        ' fields take columns 3 to 7 in the order they appear.
                        ColNumber = ColNumber + 1
                        TagFieldName = "SUG-MIMSHAK"
                        objSheet.Cells(RowNumber, ColNumber) = "סוג ממשק"
                        ' Column width is measured in Excel's character-based width units, not in
                        ' pixels, so 15 means room for roughly fifteen characters of the standard
                        ' font.
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15
                    End If

                    If XmlTextReader.Name = "MISPAR-GIRSAT-XML" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "MISPAR-GIRSAT-XML"
                        objSheet.Cells(RowNumber, ColNumber) = "XML מספר גרסת"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15
                    End If
                    ' The heading is written as soon as the start tag is seen. The value under it
                    ' needs parsing in the Text branch, and if that parsing throws, the heading
                    ' stays written and the whole run stops.
                    If XmlTextReader.Name = "TAARICH-BITZUA" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "TAARICH-BITZUA"
                        objSheet.Cells(RowNumber, ColNumber) = "תאריך ביצוע"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15
                    End If

                    ' In a complete header this is column 5. Its value cell shows a fixed word
                    ' chosen from the code rather than the code itself.
                    If XmlTextReader.Name = "KOD-SVIVAT-AVODA" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "KOD-SVIVAT-AVODA"
                        objSheet.Cells(RowNumber, ColNumber) = "קוד סביבת עבודה"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15
                    End If

                    ' In a complete file header this is column 6, and MISPAR-SIDURI below is
                    ' column 7. A complete sender block later sets both columns to 30 through its
                    ' contact-name headings, so the width of 50 survives in the finished sheet
                    ' only if no later heading reaches these columns.
                    If XmlTextReader.Name = "MISPAR-HAKOVETZ" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "MISPAR-HAKOVETZ"
                        ' Here the width is set before the heading is written. The order makes no
                        ' difference, since the width applies to the column, not the text.
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 50
                        objSheet.Cells(RowNumber, ColNumber) = "מספר קובץ"
                    End If

                    If XmlTextReader.Name = "MISPAR-SIDURI" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "MISPAR-SIDURI"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 50
                        objSheet.Cells(RowNumber, ColNumber) = "מספר סידורי"

                        ' Runs on the last expected field of the block. It colours every heading
                        ' cell from column 2 to the current column and leaves the title in column
                        ' 1 as it is. A field that arrives after this one in the same block stays
                        ' uncoloured. ColorIndex values are indexes into the workbook's colour
                        ' palette.
                        For J = 2 To ColNumber
                            ' Interior.ColorIndex fills the cell background and Font.ColorIndex
                            ' sets the text colour, each through its own COM call, so the loop
                            ' makes two calls per column. With a complete file header ColNumber is
                            ' 7 here, so columns 2 to 7 are coloured. If MISPAR-SIDURI is absent,
                            ' no cell of this heading row is coloured.
                            objSheet.Cells(RowNumber, J).Interior.ColorIndex = 40
                            objSheet.Cells(RowNumber, J).Font.ColorIndex = 25
                        Next
                    End If

                    ' Each later section moves down three rows from the previous heading row: past
                    ' that row, its value row, and one blank row. For example, file-header
                    ' headings in row 1 and values in row 2 put this block's headings in row 4 and
                    ' its values in row 5. ColNumber returns to 1 for the title.
                    If XmlTextReader.Name = "NetuneiGoremSholech" Then
                        ' Setting the section name switches the Text branch from file-header
                        ' fields to sender fields. Values already written for the header stay
                        ' where they are.
                        TagHizunHozer = "NetuneiGoremSholech"
                        TagFieldName = ""
                        ' The three-row step is fixed and does not depend on whether the previous
                        ' block had any values. An empty previous block still leaves its value row
                        ' and a blank row below it.
                        RowNumber = RowNumber + 3
                        ' ColNumber is set to 1 rather than incremented, so this title returns to
                        ' column 1 however many fields the previous block had.
                        ColNumber = 1
                        objSheet.Cells(RowNumber, ColNumber) = "נתוני גורם שולח"
                        ' Column 1 receives only section titles, and each of them sets its width
                        ' to 25, so that column's width is the same whichever block comes last.
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 25

                    End If


                    ' KOD-SHOLECH opens a complete sender block in column 2. Its value is decoded
                    ' only while TagHizunHozer is NetuneiGoremSholech. Under any other section its
                    ' heading is still written, but the cell below stays empty.
                    If XmlTextReader.Name = "KOD-SHOLECH" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "KOD-SHOLECH"
                        objSheet.Cells(RowNumber, ColNumber) = "נתוני גורם שולח"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15

                    End If
                    If XmlTextReader.Name = "SUG-MEZAHE-SHOLECH" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SUG-MEZAHE-SHOLECH"
                        objSheet.Cells(RowNumber, ColNumber) = "סוג מזהה שולח"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15

                    End If
                    ' In a complete sender block this is column 4. Its value goes in through the
                    ' section-independent checks in the Text branch.
                    If XmlTextReader.Name = "MISPAR-ZIHUI-SHOLECH" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "MISPAR-ZIHUI-SHOLECH"
                        objSheet.Cells(RowNumber, ColNumber) = "מספר זיהוי שולח"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15

                    End If
                    If XmlTextReader.Name = "SHEM-GOREM-SHOLECH" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SHEM-GOREM-SHOLECH"
                        objSheet.Cells(RowNumber, ColNumber) = "שם זיהוי שולח"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If

                    ' The contact-person fields take columns 6 to 10 of a complete sender block,
                    ' and each is 30 wide. Their values are copied as received.
                    If XmlTextReader.Name = "SHEM-PRATI-ISH-KESHER-SHOLECH" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SHEM-PRATI-ISH-KESHER-SHOLECH"
                        objSheet.Cells(RowNumber, ColNumber) = "שם פרטי איש קשר שולח"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If

                    If XmlTextReader.Name = "SHEM-MISHPACHA-ISH-KESHER-SHOLECH" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SHEM-MISHPACHA-ISH-KESHER-SHOLECH"
                        objSheet.Cells(RowNumber, ColNumber) = "שם משפחה איש קשר שולח"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If
                    If XmlTextReader.Name = "MISPAR-TELEPHONE-KAVI-ISH-KESHER-SHOLECH" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "MISPAR-TELEPHONE-KAVI-ISH-KESHER-SHOLECH"
                        objSheet.Cells(RowNumber, ColNumber) = "מספר טלפון קווי איש קשר שולח"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If

                    If XmlTextReader.Name = "E-MAIL-ISH-KESHER-SHOLECH" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "E-MAIL-ISH-KESHER-SHOLECH"
                        objSheet.Cells(RowNumber, ColNumber) = "דואר אלקטרוני איש קשר שולח"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If

                    If XmlTextReader.Name = "MISPAR-CELLULARI-ISH-KESHER-SHOLECH" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "MISPAR-CELLULARI-ISH-KESHER-SHOLECH"
                        objSheet.Cells(RowNumber, ColNumber) = "מספר טלפון סילולארי איש קשר שולח"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                        ' Same colouring rule as the file header: columns 2 to the current column
                        ' of this heading row.
                        For J = 2 To ColNumber
                            ' With all nine sender fields present, ColNumber is 10 here, so
                            ' columns 2 to 10 are coloured. If the mobile-number element is
                            ' missing, the sender heading row stays uncoloured.
                            objSheet.Cells(RowNumber, J).Interior.ColorIndex = 40
                            objSheet.Cells(RowNumber, J).Font.ColorIndex = 25
                        Next
                    End If


                    ' The recipient section starts the same way as the sender's. In a file whose
                    ' only header is at row 1 and whose sender block sits at row 4, its headings
                    ' go to row 7 and its values to row 8.
                    If XmlTextReader.Name = "NetuneiGoremNimaan" Then
                        TagHizunHozer = "NetuneiGoremNimaan"
                        TagFieldName = ""
                        RowNumber = RowNumber + 3
                        ColNumber = 1
                        objSheet.Cells(RowNumber, ColNumber) = "נתוני גורם נמען"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 25

                    End If
                    ' KOD-NIMAAN's value is decoded only under NetuneiGoremNimaan, with the same
                    ' party-type table as KOD-SHOLECH.
                    If XmlTextReader.Name = "KOD-NIMAAN" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "KOD-NIMAAN"
                        objSheet.Cells(RowNumber, ColNumber) = "קוד גורם נמען"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15


                    End If
                    If XmlTextReader.Name = "SUG-MEZAHE-NIMAAN" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SUG-MEZAHE-NIMAAN"
                        objSheet.Cells(RowNumber, ColNumber) = "סוג מזהה נמען"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15


                    End If

                    ' In a complete recipient block this is column 4, 15 wide. Its value is stored
                    ' with a leading apostrophe, which Excel keeps as a text marker and does not
                    ' display in the cell.
                    If XmlTextReader.Name = "MISPAR-ZIHUI-NIMAAN" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "MISPAR-ZIHUI-NIMAAN"
                        objSheet.Cells(RowNumber, ColNumber) = "מספר זיהוי נמען"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15
                    End If

                    If XmlTextReader.Name = "MISPAR-ZIHUI-ETZEL-YATZRAN-NIMAAN" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "MISPAR-ZIHUI-ETZEL-YATZRAN-NIMAAN"
                        objSheet.Cells(RowNumber, ColNumber) = "מספר זיהוי נמען אצל יצרן"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                        For J = 2 To ColNumber
                            ' With all four recipient fields present, ColNumber is 5 here, so
                            ' columns 2 to 5 are coloured.
                            objSheet.Cells(RowNumber, J).Interior.ColorIndex = 40
                            objSheet.Cells(RowNumber, J).Font.ColorIndex = 25
                        Next
                    End If

                    ' Same layout rule as the other sections: three rows down, title in column 1,
                    ' fields from column 2.
                    If XmlTextReader.Name = "YeshutGoremPoneLemislaka" Then
                        ' Following a recipient block at row 7, this section's heading row would
                        ' be row 10 and its value row 11.
                        TagHizunHozer = "YeshutGoremPoneLemislaka"
                        TagFieldName = ""
                        RowNumber = RowNumber + 3
                        ColNumber = 1
                        objSheet.Cells(RowNumber, ColNumber) = "ישות גורם פונה למסלקה"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 25

                    End If

                    If XmlTextReader.Name = "SUG-PONE" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SUG-PONE"
                        objSheet.Cells(RowNumber, ColNumber) = "סוג פונה"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15


                    End If


                    If XmlTextReader.Name = "SUG-KOD-MEZAHE-PONE" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SUG-KOD-MEZAHE-PONE"
                        objSheet.Cells(RowNumber, ColNumber) = "סוג קוד מזהה פונה"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15

                    End If

                    If XmlTextReader.Name = "MISPAR-MEZAHE-PONE" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "MISPAR-MEZAHE-PONE"
                        objSheet.Cells(RowNumber, ColNumber) = "מספר מזהה פונה"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15

                    End If
                    If XmlTextReader.Name = "SHEM-GOREM-PONE" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SHEM-GOREM-PONE"
                        objSheet.Cells(RowNumber, ColNumber) = "שם גורם פונה"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If

                    If XmlTextReader.Name = "MISPAR-MEZAHE-METAFEL" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "MISPAR-MEZAHE-METAFEL"
                        objSheet.Cells(RowNumber, ColNumber) = "מספר מזהה מתפעל"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If


                    ' The requester's contact-person fields fill columns 7 to 11 of a complete
                    ' block, each 30 wide, after the two codes, two identifiers and the name in
                    ' columns 2 to 6.
                    If XmlTextReader.Name = "SHEM-PRATI-PONE-LEMISLAKA" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SHEM-PRATI-PONE-LEMISLAKA"
                        objSheet.Cells(RowNumber, ColNumber) = "שם פרטי - איש קשר גורם פונה למסלקה"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30


                    End If

                    If XmlTextReader.Name = "SHEM-MISHPACHA-PONE-LEMISLAKA" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SHEM-MISHPACHA-PONE-LEMISLAKA"
                        objSheet.Cells(RowNumber, ColNumber) = "שם משפחה - איש קשר גורם פונה למסלקה"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30
                    End If
                    If XmlTextReader.Name = "MISPAR-TELEPHONE-KAVI-PONE-LEMISLAKA" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "MISPAR-TELEPHONE-KAVI-PONE-LEMISLAKA"
                        objSheet.Cells(RowNumber, ColNumber) = "מספר טלפון קווי - איש קשר גורם פונה למסלקה"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30


                    End If
                    If XmlTextReader.Name = "E-MAIL-PONE-LEMISLAKA" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "E-MAIL-PONE-LEMISLAKA"
                        objSheet.Cells(RowNumber, ColNumber) = "כתובת דוא''ל - איש קשר גורם פונה למסלקה"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30
                    End If

                    ' The field name matched here is exact. MISPAR-CELLULARI-ISH-KESHER-SHOLECH in
                    ' the sender block is a different name and does not reach this branch.
                    If XmlTextReader.Name = "MISPAR-CELLULARI" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "MISPAR-CELLULARI"
                        objSheet.Cells(RowNumber, ColNumber) = "טלפון סלולארי - איש קשר גורם פונה למסלקה"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                        For J = 2 To ColNumber
                            ' With all ten requester fields present, ColNumber is 11 here, so
                            ' columns 2 to 11 are coloured.
                            objSheet.Cells(RowNumber, J).Interior.ColorIndex = 40
                            objSheet.Cells(RowNumber, J).Font.ColorIndex = 25
                        Next
                    End If

                    ' This is the widest block: with all of its nineteen fields present, they fill
                    ' columns 2 to 20. Columns 12 to 20 are reached by no other block, so their
                    ' width of 30 is always set here.
                    If XmlTextReader.Name = "StatosPirteiHaavaratKsafim" Then
                        TagHizunHozer = "StatosPirteiHaavaratKsafim"
                        TagFieldName = ""
                        RowNumber = RowNumber + 3
                        ColNumber = 1
                        objSheet.Cells(RowNumber, ColNumber) = "סטאטוס פרטי העברת כספים"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 25


                    End If


                    If XmlTextReader.Name = "SUG-MAFKID" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SUG-MAFKID"
                        objSheet.Cells(RowNumber, ColNumber) = "סוג מפקיד"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15


                    End If
                    If XmlTextReader.Name = "SUG-MEZAHE-MAASIK" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SUG-MEZAHE-MAASIK"
                        objSheet.Cells(RowNumber, ColNumber) = "סוג מזהה מעסיק"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15


                    End If

                    If XmlTextReader.Name = "MISPAR-ZIHUY-MAASIK" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "MISPAR-ZIHUY-MAASIK"
                        objSheet.Cells(RowNumber, ColNumber) = "מספר זיהוי מעסיק"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15


                    End If
                    ' From this field, column 5 of a complete block, through column 20, every
                    ' money-transfer heading is 30 wide. The first three fields are 15 wide.
                    If XmlTextReader.Name = "KOD-MEZAHE-MAASIK-ETZEL-YATZRAN" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "KOD-MEZAHE-MAASIK-ETZEL-YATZRAN"
                        objSheet.Cells(RowNumber, ColNumber) = "קוד מזהה מעסיק אצל יצרן"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30


                    End If

                    If XmlTextReader.Name = "KOD-MASAV" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "KOD-MASAV"
                        objSheet.Cells(RowNumber, ColNumber) = "קוד פנימי של גורם שולח במסב"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30


                    End If

                    If XmlTextReader.Name = "SHEM-MAASIK" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SHEM-MAASIK"
                        objSheet.Cells(RowNumber, ColNumber) = "שם מעסיק"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If

                    ' The heading is written here. The Text branch later turns the first eight
                    ' characters of the value into a day/month/year string in the cell below.
                    If XmlTextReader.Name = "TAARICH-ERECH-HAFKADA" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "TAARICH-ERECH-HAFKADA"
                        objSheet.Cells(RowNumber, ColNumber) = "תאריך ערך הפקדה לחשבון יצרן"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If
                    If XmlTextReader.Name = "TAARICH-ERECH-HAFKADA-CHESHBON-NEHEMANUT" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "TAARICH-ERECH-HAFKADA-CHESHBON-NEHEMANUT"
                        objSheet.Cells(RowNumber, ColNumber) = "תאריך ערך הפקדה לחשבון נאמנות"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If

                    If XmlTextReader.Name = "MISPAR-ASMACHTA-LEAHAVARAT-KSAFIM" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "MISPAR-ASMACHTA-LEAHAVARAT-KSAFIM"
                        objSheet.Cells(RowNumber, ColNumber) = "מספר אסמכתא להעברת כספים"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If
                    If XmlTextReader.Name = "SACH-HAFKADA-KUPA-H-P" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SACH-HAFKADA-KUPA-H-P"
                        objSheet.Cells(RowNumber, ColNumber) = "סך הפקדת מעסיק לקופה/ח.פ"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If
                    If XmlTextReader.Name = "SACH-HAFKADA-KLITA-BAPOAL" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SACH-HAFKADA-KLITA-BAPOAL"
                        objSheet.Cells(RowNumber, ColNumber) = "סך הפקדה לחשבון יצרן - קליטה בפועל"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If
                    If XmlTextReader.Name = "SACH-KSAFIM-SHUICHU" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SACH-KSAFIM-SHUICHU"
                        objSheet.Cells(RowNumber, ColNumber) = "סך כספים אשר שויכו לחשבון העובדים"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If

                    If XmlTextReader.Name = "KSAFIM-BEMAHAVAR" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "KSAFIM-BEMAHAVAR"
                        objSheet.Cells(RowNumber, ColNumber) = "סך כספים שהועברו לחשבון מעבר אצל יצרן"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If

                    ' STATUS-TIPUL-BEKSAFIM is column 15 of a complete block. Its value goes
                    ' through the long status table in the Text branch. PERUT-STATUS, in column
                    ' 16, holds the matching free text.
                    If XmlTextReader.Name = "STATUS-TIPUL-BEKSAFIM" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "STATUS-TIPUL-BEKSAFIM"
                        objSheet.Cells(RowNumber, ColNumber) = "סטאטוס טיפול בכספים"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If
                    If XmlTextReader.Name = "PERUT-STATUS" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "PERUT-STATUS"
                        objSheet.Cells(RowNumber, ColNumber) = "פירוט סטאטוס טיפול בכספים"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If
                    ' This name is distinct from SUG-MIMSHAK. Because matching is on the whole
                    ' name, this heading and the file-header interface heading never trigger each
                    ' other's branch.
                    If XmlTextReader.Name = "SUG-MIMSHAK-LEGABAV-MUAVAR-HIZUN-CHOZER" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SUG-MIMSHAK-LEGABAV-MUAVAR-HIZUN-CHOZER"
                        objSheet.Cells(RowNumber, ColNumber) = "סוג ממשק לגביו מועבר היזון חוזר מסכם"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If
                    ' MISPAR-ZIHUI is matched by its full name, so it does not catch
                    ' MISPAR-ZIHUI-NIMAAN or MISPAR-ZIHUI-SHOLECH, which have their own branches.
                    If XmlTextReader.Name = "MISPAR-ZIHUI" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "MISPAR-ZIHUI"
                        objSheet.Cells(RowNumber, ColNumber) = "מספר זיהוי"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If
                    If XmlTextReader.Name = "TAARICH-NECHONUT" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "TAARICH-NECHONUT"
                        objSheet.Cells(RowNumber, ColNumber) = "תאריך נכונות מידע"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If
                    If XmlTextReader.Name = "MISPAR-MISLAKA" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "MISPAR-MISLAKA"
                        objSheet.Cells(RowNumber, ColNumber) = "מספר מסלקה"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                        For J = 2 To ColNumber
                            ' With all nineteen fields present, ColNumber is 20 here, so the loop
                            ' colours columns 2 to 20 with thirty-eight COM calls.
                            objSheet.Cells(RowNumber, J).Interior.ColorIndex = 40
                            objSheet.Cells(RowNumber, J).Font.ColorIndex = 25
                        Next
                    End If

                    ' If this element occurs more than once, each occurrence starts its own block
                    ' three rows further down. Blocks are related to each other only by their
                    ' order in the file.
                    If XmlTextReader.Name = "PirteiOved" Then
                        ' In a file with many employees this branch runs once per employee, each
                        ' time moving three rows further down. The employee's record-status and
                        ' rights blocks that follow in the file are placed below it in the same
                        ' way.
                        TagHizunHozer = "PirteiOved"
                        TagFieldName = ""
                        RowNumber = RowNumber + 3
                        ColNumber = 1
                        objSheet.Cells(RowNumber, ColNumber) = "פרטי עובד"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 25

                    End If

                    If XmlTextReader.Name = "SUG-MEZAHE-OVED" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SUG-MEZAHE-OVED"
                        objSheet.Cells(RowNumber, ColNumber) = "סוג מזהה עובד"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15


                    End If
                    ' MISPAR-MEZAHE is matched exactly, so MISPAR-MEZAHE-PONE,
                    ' MISPAR-MEZAHE-METAFEL and MISPAR-MEZAHE-RESHUMA each reach only their own
                    ' branches.
                    If XmlTextReader.Name = "MISPAR-MEZAHE" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "MISPAR-MEZAHE"
                        objSheet.Cells(RowNumber, ColNumber) = "מספר מזהה עובד"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15

                    End If
                    ' SHEM-PRATI and SHEM-MISHPACHA are matched whole, so they do not catch the
                    ' longer contact-name fields of the sender and requester blocks.
                    If XmlTextReader.Name = "SHEM-PRATI" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SHEM-PRATI"
                        objSheet.Cells(RowNumber, ColNumber) = "שם פרטי"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15

                    End If
                    If XmlTextReader.Name = "SHEM-MISHPACHA" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SHEM-MISHPACHA"
                        objSheet.Cells(RowNumber, ColNumber) = "שם משפחה"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If
                    If XmlTextReader.Name = "TAARICH-LEIDA" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "TAARICH-LEIDA"
                        objSheet.Cells(RowNumber, ColNumber) = "תאריך לידה"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If

                    If XmlTextReader.Name = "MISPAR-OVED-ETZEL-MAASIK" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "MISPAR-OVED-ETZEL-MAASIK"
                        objSheet.Cells(RowNumber, ColNumber) = "מספר עובד אצל מעסיק"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                        For J = 2 To ColNumber
                            ' With all six employee fields present, ColNumber is 7 here, so
                            ' columns 2 to 7 are coloured.
                            objSheet.Cells(RowNumber, J).Interior.ColorIndex = 40
                            objSheet.Cells(RowNumber, J).Font.ColorIndex = 25
                        Next
                    End If

                    ' Record-intake status blocks follow the same three-row step, so each record's
                    ' status sits in its own heading/value pair of rows.
                    If XmlTextReader.Name = "StatosPirteiKlitatReshuma" Then
                        TagHizunHozer = "StatosPirteiKlitatReshuma"
                        TagFieldName = ""
                        ' Because every block steps by three whatever its content, a file that
                        ' starts with one file header places its nth later section element at row
                        ' 1 + 3n. For example, the fourth one lands at row 13, with its values in
                        ' row 14.
                        RowNumber = RowNumber + 3
                        ColNumber = 1
                        objSheet.Cells(RowNumber, ColNumber) = "סטאטוס פרטי קליטת רשומה"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 25


                    End If

                    If XmlTextReader.Name = "MISPAR-MEZAHE-RESHUMA" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "MISPAR-MEZAHE-RESHUMA"
                        objSheet.Cells(RowNumber, ColNumber) = "מספר מזהה רשומה"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15
                    End If
                    ' RESHUMA-NIKLETA is column 3 of a complete intake block, between the record
                    ' identifier in column 2 and the error type in column 4.
                    If XmlTextReader.Name = "RESHUMA-NIKLETA" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "RESHUMA-NIKLETA"
                        objSheet.Cells(RowNumber, ColNumber) = "רשומה נקלטה"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15


                    End If
                    If XmlTextReader.Name = "SUG-SHGIHA" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SUG-SHGIHA"
                        objSheet.Cells(RowNumber, ColNumber) = "סוג שגיאה"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15
                    End If
                    If XmlTextReader.Name = "PERUT-SHGIHA" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "PERUT-SHGIHA"
                        objSheet.Cells(RowNumber, ColNumber) = "פירוט שגיאה"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                        For J = 2 To ColNumber
                            ' With all four intake fields present, ColNumber is 5 here, so columns
                            ' 2 to 5 are coloured.
                            objSheet.Cells(RowNumber, J).Interior.ColorIndex = 40
                            objSheet.Cells(RowNumber, J).Font.ColorIndex = 25
                        Next
                    End If

                    ' Rights blocks use the same layout, and repeated occurrences are laid out one
                    ' below another.
                    If XmlTextReader.Name = "OfenRishumZchuiot" Then
                        TagHizunHozer = "OfenRishumZchuiot"
                        TagFieldName = ""
                        RowNumber = RowNumber + 3
                        ColNumber = 1
                        objSheet.Cells(RowNumber, ColNumber) = "אופי רישום זכויות"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 25
                    End If

                    ' KOD-MEZAHE-KUPA-H-P opens the rights block's fields in column 2. It is the
                    ' only field in this block stored with a leading apostrophe.
                    If XmlTextReader.Name = "KOD-MEZAHE-KUPA-H-P" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "KOD-MEZAHE-KUPA-H-P"
                        objSheet.Cells(RowNumber, ColNumber) = "קוד זיהוי קופה/ח.פ"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If

                    If XmlTextReader.Name = "SACHAR-MECHUSHAV" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SACHAR-MECHUSHAV"
                        objSheet.Cells(RowNumber, ColNumber) = "שכר מחושב"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15

                    End If
                    ' CHODESH-MASKORET is column 4 of a complete rights block. Its value is copied
                    ' as received, without the date parsing used for the date fields.
                    If XmlTextReader.Name = "CHODESH-MASKORET" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "CHODESH-MASKORET"
                        objSheet.Cells(RowNumber, ColNumber) = "חודש משכורת"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15

                    End If
                    If XmlTextReader.Name = "MISPAR-POLISA-O-HESHBON" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "MISPAR-POLISA-O-HESHBON"
                        objSheet.Cells(RowNumber, ColNumber) = "מספר פוליסה / מספר חשבון"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15

                    End If
                    If XmlTextReader.Name = "SUG-HAFRASHA" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SUG-HAFRASHA"
                        objSheet.Cells(RowNumber, ColNumber) = "סוג הפרשה"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If
                    If XmlTextReader.Name = "SHIUR-HAFRASHA" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SHIUR-HAFRASHA"
                        objSheet.Cells(RowNumber, ColNumber) = "שיעור הפרשה"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If
                    If XmlTextReader.Name = "SCHUM-HAFRASHA" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SCHUM-HAFRASHA"
                        objSheet.Cells(RowNumber, ColNumber) = "סכום הפרשה"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If
                    If XmlTextReader.Name = "SACH-TASHLUMIM-PTURIM" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SACH-TASHLUMIM-PTURIM"
                        objSheet.Cells(RowNumber, ColNumber) = "סך תשלומים פטורים"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If
                    If XmlTextReader.Name = "SHIUR-HAFRASHA-METZUPE" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SHIUR-HAFRASHA-METZUPE"
                        objSheet.Cells(RowNumber, ColNumber) = "שיעור הפרשה מצופה לא.כ.ע/שונות"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If
                    If XmlTextReader.Name = "SCHUM-HAFRASHA-METZUPE" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SCHUM-HAFRASHA-METZUPE"
                        objSheet.Cells(RowNumber, ColNumber) = "סכום הפרשה מצופה לא.כ.ע/שונות"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                        For J = 2 To ColNumber
                            objSheet.Cells(RowNumber, J).Interior.ColorIndex = 40
                            ' With all ten rights fields present, ColNumber is 11 here, so columns
                            ' 2 to 11 are coloured.
                            objSheet.Cells(RowNumber, J).Font.ColorIndex = 25
                        Next
                    End If

                    ' The closing record's counts and totals are copied as written. They are not
                    ' compared with the number of blocks produced above.
                    If XmlTextReader.Name = "ReshumatSgira" Then
                        TagHizunHozer = "ReshumatSgira"
                        TagFieldName = ""
                        RowNumber = RowNumber + 3
                        ColNumber = 1
                        objSheet.Cells(RowNumber, ColNumber) = "רשומת סגירה"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 25

                    End If
                    ' In a file that ends with a complete closing record, these five headings set
                    ' the final widths of columns 2 to 6: 15, 15, 15, 30 and 30.
                    If XmlTextReader.Name = "MISPAR-YATZRANIM" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "MISPAR-YATZRANIM"
                        objSheet.Cells(RowNumber, ColNumber) = "מספר קופות/יצרנים בקובץ"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15

                    End If
                    If XmlTextReader.Name = "MISPAR-MAASIKIM" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "MISPAR-MAASIKIM"
                        objSheet.Cells(RowNumber, ColNumber) = "מספר מעסיקים בקובץ "
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15

                    End If
                    If XmlTextReader.Name = "MISPAR-RESHUMOT" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "MISPAR-RESHUMOT"
                        objSheet.Cells(RowNumber, ColNumber) = "מספר רשומות בקובץ"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 15

                    End If
                    If XmlTextReader.Name = "MISPAR-AMITIM" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "MISPAR-AMITIM"
                        objSheet.Cells(RowNumber, ColNumber) = "מספר עמיתים בקובץ"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                    End If
                    If XmlTextReader.Name = "SACH-HAFRASHOT-BAKOVETZ" Then
                        ColNumber = ColNumber + 1
                        TagFieldName = "SACH-HAFRASHOT-BAKOVETZ"
                        objSheet.Cells(RowNumber, ColNumber) = "סה''כ הפרשות בקובץ"
                        objSheet.Cells(RowNumber, ColNumber).ColumnWidth = 30

                        For J = 2 To ColNumber
                            objSheet.Cells(RowNumber, J).Interior.ColorIndex = 40
                            ' With all five closing fields present, ColNumber is 6 here, so
                            ' columns 2 to 6 are coloured.
                            objSheet.Cells(RowNumber, J).Font.ColorIndex = 25
                        Next
                    End If

                ' XmlTextReader reports indentation between elements as Whitespace nodes, not
                ' Text, so formatting whitespace never reaches this branch.
                Case XmlNodeType.Text
                    ' Text is routed by section first, then by field. Every write goes to
                    ' RowNumber + 1 at the current ColNumber, which is the cell directly under the
                    ' heading just written for that field.
                    If TagHizunHozer = "KoteretKovetz" Then
                        If TagFieldName = "" Then

                        End If

                        If TagFieldName = "SUG-MIMSHAK" Then
                            ' Comparing the text with an integer makes VB convert the string to a
                            ' number. Text with leading zeros still matches the code, and text
                            ' that is not numeric throws InvalidCastException. A numeric code not
                            ' listed here leaves the value cell empty.
                            If XmlTextReader.Value = 14 Then
                                ' The cell gets a fixed description instead of the number, so the
                                ' original interface code is not kept anywhere in the sheet.
                                objSheet.Cells(RowNumber + 1, ColNumber) = "ממשק מעסיקים - היזון חוזר מסכם שוטף"
                            ElseIf XmlTextReader.Value = 15 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "ממשק מעסיקים - היזון חוזר מסכם - עדכון סטאטוס חודשי"
                            ElseIf XmlTextReader.Value = 18 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "ממשק מעסיקים - היזון חוזר מסכם - שבועי"
                            End If
                        End If

                        ' If a field's text is split by a comment or processing instruction, the
                        ' reader returns two Text nodes. Each is written to the same cell, so only
                        ' the last piece remains.
                        If TagFieldName = "MISPAR-GIRSAT-XML" Then
                            ' The version is assigned without an apostrophe, so Excel may store a
                            ' numeric-looking version as a number and drop trailing zeros after
                            ' the decimal point.
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If

                        ' The Date constructor receives three substrings. VB converts each to
                        ' Integer, so 04 becomes 4, and a non-digit character throws
                        ' InvalidCastException before any range check. The time digits are only
                        ' cut and joined, never checked, so positions 10–11 holding 75 appear as
                        ' :75: in the cell.
                        If TagFieldName = "TAARICH-BITZUA" Then
                            ' The text must have at least 14 characters: 0–3 year, 4–5 month, 6–7
                            ' day, 8–13 hours, minutes and seconds. Shorter text makes Substring
                            ' throw ArgumentOutOfRangeException. A month or day out of range makes
                            ' the Date constructor throw.
                            Dt = New Date(XmlTextReader.Value.Substring(0, 4), XmlTextReader.Value.Substring(4, 2), XmlTextReader.Value.Substring(6, 2))
                            ' The time is rebuilt as HH:mm:ss text. For example, the digits 153005
                            ' in positions 8–13 become "15:30:05".
                            Sh = XmlTextReader.Value.Substring(8, 2) & ":" & XmlTextReader.Value.Substring(10, 2) & ":" & XmlTextReader.Value.Substring(12, 2)
                            ' The date and time go into the cell as one piece of text, the date
                            ' as day/month/year.
                            objSheet.Cells(RowNumber + 1, ColNumber) = Format(Dt, "dd/MM/yyyy") & " " & Sh
                        End If

                        If TagFieldName = "KOD-SVIVAT-AVODA" Then
                            ' Only the value 1 is shown as TEST. Every other numeric value,
                            ' including 0, is shown as PRODUCTION.
                            If XmlTextReader.Value = 1 Then
                                ' Because the comparison is numeric, 01 also counts as 1 and gives
                                ' TEST.
                                objSheet.Cells(RowNumber + 1, ColNumber) = "TEST"
                            Else
                                objSheet.Cells(RowNumber + 1, ColNumber) = "PRODUCTION"
                            End If
                        End If
                 
                        If TagFieldName = "MISPAR-HAKOVETZ" Then
                            ' MISPAR-HAKOVETZ and MISPAR-SIDURI are copied without an apostrophe,
                            ' so unlike the identifier fields further down, they are not forced to
                            ' text.
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If

                        If TagFieldName = "MISPAR-SIDURI" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If
                     
                   
                    End If

                    ' Only the two coded sender fields are inside this section check. The rest of
                    ' the sender's fields are handled after its End If, without reference to the
                    ' section.
                    If TagHizunHozer = "NetuneiGoremSholech" Then
                        If TagFieldName = "" Then

                        End If

                        If TagFieldName = "KOD-SHOLECH" Then
                            ' Party-type code table 1 to 6. The same table is decoded again for
                            ' KOD-NIMAAN and SUG-PONE, so a change here must be repeated there.
                            If XmlTextReader.Value = 1 Then
                                ' Each ElseIf converts the text again. A non-numeric value
                                ' therefore throws on the first comparison, and none of the later
                                ' branches run.
                                objSheet.Cells(RowNumber + 1, ColNumber) = "יצרן"
                            ElseIf XmlTextReader.Value = 2 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "מסלקה"
                            ElseIf XmlTextReader.Value = 3 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "מפיץ"
                            ElseIf XmlTextReader.Value = 4 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "חוסך"
                            ElseIf XmlTextReader.Value = 5 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "מעסיק"
                            ElseIf XmlTextReader.Value = 6 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "לשכת שירות"
                            End If
                        End If

                        If TagFieldName = "SUG-MEZAHE-SHOLECH" Then
                            ' Identifier-type code table, repeated for the recipient, the
                            ' requester and the employer. Code 6 is not in the table, so like any
                            ' unlisted code it leaves the value cell empty.
                            If XmlTextReader.Value = 1 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "ח.פ"
                            ElseIf XmlTextReader.Value = 2 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "ח.צ"
                            ElseIf XmlTextReader.Value = 3 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "ת.ז"
                            ElseIf XmlTextReader.Value = 4 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "דרכון"
                            ElseIf XmlTextReader.Value = 5 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "עוסק מורשה"
                            ElseIf XmlTextReader.Value = 7 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "עמותה"
                            ElseIf XmlTextReader.Value = 8 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "אגודה שיתופית"
                            ElseIf XmlTextReader.Value = 9 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "חברה ממשלתית"
                            ElseIf XmlTextReader.Value = 10 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "איגוד"
                            ElseIf XmlTextReader.Value = 11 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "שותפות"
                            ElseIf XmlTextReader.Value = 12 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "מספר בעל רישיון"
                            ElseIf XmlTextReader.Value = 13 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "יישות ללא רשם"
                            End If
                        End If
                    End If


                    ' These sender field checks sit outside the NetuneiGoremSholech branch, so
                    ' they run whatever section is current. Each one matches only its own field
                    ' name, and no other section uses these names. Identifiers take Excel's
                    ' leading apostrophe, so Excel keeps them as text and their leading zeros.
                    If TagFieldName = "MISPAR-ZIHUI-SHOLECH" Then
                        objSheet.Cells(RowNumber + 1, ColNumber) = "'" & XmlTextReader.Value
                    End If
                    If TagFieldName = "SHEM-GOREM-SHOLECH" Then
                        ' An empty element produces no Text node, so for this and every other
                        ' field the cell under its heading stays blank when the element has no
                        ' content.
                        objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                    End If
                

                    If TagFieldName = "SHEM-PRATI-ISH-KESHER-SHOLECH" Then
                        objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                    End If

                    If TagFieldName = "SHEM-MISHPACHA-ISH-KESHER-SHOLECH" Then
                        objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                    End If


                    If TagFieldName = "MISPAR-TELEPHONE-KAVI-ISH-KESHER-SHOLECH" Then
                        objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                    End If


                    If TagFieldName = "E-MAIL-ISH-KESHER-SHOLECH" Then
                        objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                    End If


                    If TagFieldName = "MISPAR-CELLULARI-ISH-KESHER-SHOLECH" Then
                        ' Because this check runs for every section, a
                        ' MISPAR-CELLULARI-ISH-KESHER-SHOLECH element placed inside another
                        ' section still has its text written under the heading it created there.
                        objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                    End If


                    ' Recipient block. The code tables match the sender's, so the same codes give
                    ' the same text.
                    If TagHizunHozer = "NetuneiGoremNimaan" Then
                        If TagFieldName = "" Then

                        End If

                        If TagFieldName = "KOD-NIMAAN" Then
                            If XmlTextReader.Value = 1 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "יצרן"
                            ElseIf XmlTextReader.Value = 2 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "מסלקה"
                            ElseIf XmlTextReader.Value = 3 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "מפיץ"
                            ElseIf XmlTextReader.Value = 4 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "חוסך"
                            ElseIf XmlTextReader.Value = 5 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "מעסיק"
                            ElseIf XmlTextReader.Value = 6 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "לשכת שירות"
                            End If
                        End If

                        If TagFieldName = "SUG-MEZAHE-NIMAAN" Then
                            If XmlTextReader.Value = 1 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "ח.פ"
                            ElseIf XmlTextReader.Value = 2 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "ח.צ"
                            ElseIf XmlTextReader.Value = 3 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "ת.ז"
                            ElseIf XmlTextReader.Value = 4 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "דרכון"
                            ElseIf XmlTextReader.Value = 5 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "עוסק מורשה"
                            ElseIf XmlTextReader.Value = 7 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "עמותה"
                            ElseIf XmlTextReader.Value = 8 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "אגודה שיתופית"
                            ElseIf XmlTextReader.Value = 9 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "חברה ממשלתית"
                            ElseIf XmlTextReader.Value = 10 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "איגוד"
                            ElseIf XmlTextReader.Value = 11 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "שותפות"
                            ElseIf XmlTextReader.Value = 12 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "מספר בעל רישיון"
                            ElseIf XmlTextReader.Value = 13 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "יישות ללא רשם"
                            End If
                        End If


                        If TagFieldName = "MISPAR-ZIHUI-NIMAAN" Then
                            ' Both recipient identifiers are prefixed with an apostrophe, so a
                            ' value such as 000123 stays as those six characters instead of
                            ' becoming 123.
                            objSheet.Cells(RowNumber + 1, ColNumber) = "'" & XmlTextReader.Value
                        End If


                        If TagFieldName = "MISPAR-ZIHUI-ETZEL-YATZRAN-NIMAAN" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = "'" & XmlTextReader.Value
                        End If

                    End If


                    ' Requester block. Its party-type and identifier-type tables are the same as
                    ' the sender's.
                    If TagHizunHozer = "YeshutGoremPoneLemislaka" Then
                        If TagFieldName = "" Then

                        End If


                        If TagFieldName = "SUG-PONE" Then
                            If XmlTextReader.Value = 1 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "יצרן"
                            ElseIf XmlTextReader.Value = 2 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "מסלקה"
                            ElseIf XmlTextReader.Value = 3 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "מפיץ"
                            ElseIf XmlTextReader.Value = 4 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "חוסך"
                            ElseIf XmlTextReader.Value = 5 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "מעסיק"
                            ElseIf XmlTextReader.Value = 6 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "לשכת שירות"
                            End If
                        End If

                        If TagFieldName = "SUG-KOD-MEZAHE-PONE" Then
                            If XmlTextReader.Value = 1 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "ח.פ"
                            ElseIf XmlTextReader.Value = 2 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "ח.צ"
                            ElseIf XmlTextReader.Value = 3 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "ת.ז"
                            ElseIf XmlTextReader.Value = 4 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "דרכון"
                            ElseIf XmlTextReader.Value = 5 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "עוסק מורשה"
                            ElseIf XmlTextReader.Value = 7 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "עמותה"
                            ElseIf XmlTextReader.Value = 8 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "אגודה שיתופית"
                            ElseIf XmlTextReader.Value = 9 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "חברה ממשלתית"
                            ElseIf XmlTextReader.Value = 10 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "איגוד"
                            ElseIf XmlTextReader.Value = 11 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "שותפות"
                            ElseIf XmlTextReader.Value = 12 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "מספר בעל רישיון"
                            ElseIf XmlTextReader.Value = 13 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "יישות ללא רשם"
                            End If
                        End If


                        If TagFieldName = "MISPAR-MEZAHE-PONE" Then
                            ' The requester and operator identifiers are stored as text. The name
                            ' and contact fields that follow are copied raw.
                            objSheet.Cells(RowNumber + 1, ColNumber) = "'" & XmlTextReader.Value
                        End If


                        If TagFieldName = "SHEM-GOREM-PONE" Then
                            ' SHEM-GOREM-PONE has no apostrophe, so a name made only of digits may
                            ' be read by Excel as a number.
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If

                        If TagFieldName = "MISPAR-MEZAHE-METAFEL" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = "'" & XmlTextReader.Value
                        End If

                  

                        If TagFieldName = "SHEM-PRATI-PONE-LEMISLAKA" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If
                        If TagFieldName = "SHEM-MISHPACHA-PONE-LEMISLAKA" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If

                        If TagFieldName = "MISPAR-TELEPHONE-KAVI-PONE-LEMISLAKA" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If

                        If TagFieldName = "E-MAIL-PONE-LEMISLAKA" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If

                        If TagFieldName = "MISPAR-CELLULARI" Then
                            ' Here MISPAR-CELLULARI is handled only inside the requester section.
                            ' The sender's mobile number, by contrast, is checked whatever section
                            ' is current.
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If


                    End If


                    ' Within this section, coded fields are decoded, identifiers get an
                    ' apostrophe, dates are reformatted and everything else is copied raw.
                    If TagHizunHozer = "StatosPirteiHaavaratKsafim" Then
                        If TagFieldName = "" Then

                        End If

                        ' Only depositor types 1 and 2 are decoded. Any other numeric value leaves
                        ' the cell empty.
                        If TagFieldName = "SUG-MAFKID" Then
                            If XmlTextReader.Value = 1 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "מעסיק"
                            ElseIf XmlTextReader.Value = 2 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "עצמאי"
                            End If
                        End If

                        If TagFieldName = "SUG-MEZAHE-MAASIK" Then
                            If XmlTextReader.Value = 1 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "ח.פ"
                            ElseIf XmlTextReader.Value = 2 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "ח.צ"
                            ElseIf XmlTextReader.Value = 3 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "ת.ז"
                            ElseIf XmlTextReader.Value = 4 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "דרכון"
                            ElseIf XmlTextReader.Value = 5 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "עוסק מורשה"
                            ElseIf XmlTextReader.Value = 7 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "עמותה"
                            ElseIf XmlTextReader.Value = 8 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "אגודה שיתופית"
                            ElseIf XmlTextReader.Value = 9 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "חברה ממשלתית"
                            ElseIf XmlTextReader.Value = 10 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "איגוד"
                            ElseIf XmlTextReader.Value = 11 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "שותפות"
                            ElseIf XmlTextReader.Value = 12 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "מספר בעל רישיון"
                            ElseIf XmlTextReader.Value = 13 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "יישות ללא רשם"

                            End If
                        End If

                        ' Employer identifiers go in as text (Excel's leading apostrophe), so their
                        ' zeros and digits stay. Bank code and name are copied as raw text.
                        If TagFieldName = "MISPAR-ZIHUY-MAASIK" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = "'" & XmlTextReader.Value
                        End If

                        If TagFieldName = "KOD-MEZAHE-MAASIK-ETZEL-YATZRAN" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = "'" & XmlTextReader.Value
                        End If

                        If TagFieldName = "KOD-MASAV" Then
                            ' KOD-MASAV is copied without an apostrophe, so a code with leading
                            ' zeros can lose them when Excel reads it as a number.
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If

                        If TagFieldName = "SHEM-MAASIK" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If

                        If TagFieldName = "TAARICH-ERECH-HAFKADA" Then
                            ' Date-only fields read the first eight characters as year, month and
                            ' day, and ignore any characters after that. Fewer than eight
                            ' characters makes Substring throw ArgumentOutOfRangeException.
                            Dt = New Date(XmlTextReader.Value.Substring(0, 4), XmlTextReader.Value.Substring(4, 2), XmlTextReader.Value.Substring(6, 2))
                            ' Format pads day and month to two digits. In a .NET custom date
                            ' format the slash stands for the current culture's date separator, so
                            ' on a system whose separator is a dot, the cell shows dots.
                            objSheet.Cells(RowNumber + 1, ColNumber) = Format(Dt, "dd/MM/yyyy")
                        End If

                        If TagFieldName = "TAARICH-ERECH-HAFKADA-CHESHBON-NEHEMANUT" Then
                            ' Same eight-character year-month-day rule as the deposit value date
                            ' above.
                            Dt = New Date(XmlTextReader.Value.Substring(0, 4), XmlTextReader.Value.Substring(4, 2), XmlTextReader.Value.Substring(6, 2))
                            ' The trust-account value date has its own Date construction, so an
                            ' invalid value here stops the run even when the deposit date above
                            ' was valid.
                            objSheet.Cells(RowNumber + 1, ColNumber) = Format(Dt, "dd/MM/yyyy")
                        End If

                        If TagFieldName = "MISPAR-ASMACHTA-LEAHAVARAT-KSAFIM" Then
                            ' The transfer reference is copied raw. Excel keeps at most fifteen
                            ' significant digits of a number, so a longer all-digit reference may
                            ' be stored rounded or shown in scientific notation.
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If

                        ' Amounts are copied as the element's raw text. No sum or balance check is
                        ' made between the deposit, intake, assigned and transit amounts.
                        If TagFieldName = "SACH-HAFKADA-KUPA-H-P" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If
                        If TagFieldName = "SACH-HAFKADA-KLITA-BAPOAL" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If

                        If TagFieldName = "SACH-KSAFIM-SHUICHU" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If

                        If TagFieldName = "KSAFIM-BEMAHAVAR" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If
                        ' Money-handling status codes 1 to 41. Code 6 writes an empty string, so
                        ' its cell looks the same as one for an unlisted code.
                        If TagFieldName = "STATUS-TIPUL-BEKSAFIM" Then
                            If XmlTextReader.Value = 1 Then
                                ' The If/ElseIf chain stops at the first match. For code 41, the
                                ' text is converted and compared forty-one times before the cell
                                ' is written.
                                objSheet.Cells(RowNumber + 1, ColNumber) = "תשלום נפרע במלואו"
                            ElseIf XmlTextReader.Value = 2 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "תשלום לא אותר בחשבון יצרן"
                            ElseIf XmlTextReader.Value = 3 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "עודף תשלום ביחס לסך הכספים שדווחו"
                            ElseIf XmlTextReader.Value = 4 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "חוסר תשלום ביחס לסך הכספים שדווחו"
                            ElseIf XmlTextReader.Value = 5 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "היעדר אסמכתא להעברת תשלום לחשבון יצרן"
                            ElseIf XmlTextReader.Value = 6 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = ""
                            ElseIf XmlTextReader.Value = 7 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "בקשת אישור כיסוי נדחתה בהיעדר כיסוי"
                            ElseIf XmlTextReader.Value = 8 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "בקשת אישור כיסוי לא נענתה על ידי הבנק"
                            ElseIf XmlTextReader.Value = 9 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "ממתין לבקשת אישור כיסוי חוזרת ביום העסקים הבא"
                            ElseIf XmlTextReader.Value = 10 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "התקבל אישור לבקשת כיסוי"
                            ElseIf XmlTextReader.Value = 11 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "סליקה נכשלה"
                            ElseIf XmlTextReader.Value = 12 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "מעסיק לא קיים אצל יצרן"
                            ElseIf XmlTextReader.Value = 13 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "בקשה להחזר תשלום ישירות למעסיק אושרה על ידי יצרן"
                            ElseIf XmlTextReader.Value = 14 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "בקשה להחזר תשלום נדחתה על ידי יצרן"
                            ElseIf XmlTextReader.Value = 15 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "בקשה לביטול תנועות אושרה על ידי יצרן"
                            ElseIf XmlTextReader.Value = 16 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "בקשה לביטול תנועות נדחתה על ידי יצרן"
                            ElseIf XmlTextReader.Value = 17 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "לא אותר מספר זיהוי קודם"
                            ElseIf XmlTextReader.Value = 18 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "אחר"
                            ElseIf XmlTextReader.Value = 19 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "הבקשה להחזר תשלום בוצעה חלקית"
                            ElseIf XmlTextReader.Value = 20 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "צ'ק הוחזר למעסיק\סוכן"
                            ElseIf XmlTextReader.Value = 21 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "צק דחוי"
                            ElseIf XmlTextReader.Value = 22 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "הצ'ק לא תקין טכנית"
                            ElseIf XmlTextReader.Value = 23 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "קוד אמצעי תשלום שהועבר בדיווח שוטף לא אפשרי אצל היצרן"
                            ElseIf XmlTextReader.Value = 24 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "הבקשה להחזר תשלום נדחתה בגלל הצהרה לא תקינה"
                            ElseIf XmlTextReader.Value = 25 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "מס' הקופה בשדה פרטי קוד זיהוי קופה/ח.פ לא קיים אצל יצרן"
                            ElseIf XmlTextReader.Value = 26 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "מספר זיהוי/מסלקה כפול"
                            ElseIf XmlTextReader.Value = 27 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "דווח ח.פ יצרן שגוי בשדה פרטי קוד זיהוי קופה/ח.פ"
                            ElseIf XmlTextReader.Value = 28 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "פרטי בנק/סניף/חשבון קולט תשלום לא תואמים את הנתונים של היצרן"
                            ElseIf XmlTextReader.Value = 29 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "התקבלה בקשה לעדכון סטטוס עובדים בלבד ללא הפקדת כספים כנגדה"
                            ElseIf XmlTextReader.Value = 30 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "אמצעי תשלום לא תקין"
                            ElseIf XmlTextReader.Value = 31 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "אי התאמה בין פרטי הגורם הנמען לבין קוד זיהוי קופה"
                            ElseIf XmlTextReader.Value = 32 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "נבחר בשדה 37 סוג פעולה אשר אינו תואם את סוג הדיווח שהוגדר בשדה סוג הממשק"
                            ElseIf XmlTextReader.Value = 33 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "לא ניתן להשיב תשלום שהופקד ביתר לאמצעי התשלום שהוגדר בממשק דיווח שלילי"
                            ElseIf XmlTextReader.Value = 34 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "תאריך ערך שהועבר אינו תקין"
                            ElseIf XmlTextReader.Value = 35 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "תאריך ערך חשבון נאמנות אינו תקין"
                            ElseIf XmlTextReader.Value = 36 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "שדה מספר זיהוי איננו מכיל נתונים"
                            ElseIf XmlTextReader.Value = 37 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "אי התאמה בין סוג הקופה לבין קוד זיהוי קופה"
                            ElseIf XmlTextReader.Value = 38 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "התקבל מסמך ריק"
                            ElseIf XmlTextReader.Value = 39 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "בקשה להחזר תשלום למעסיק בטיפול אצל יצרן"
                            ElseIf XmlTextReader.Value = 40 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "לא דווח סכום התשלום"
                            ElseIf XmlTextReader.Value = 41 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "לא דווח סכום בקשה להחזר"
                            End If
                        End If

                        ' The free-text status detail is written as received, next to the decoded
                        ' status.
                        If TagFieldName = "PERUT-STATUS" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If

                        If TagFieldName = "SUG-MIMSHAK-LEGABAV-MUAVAR-HIZUN-CHOZER" Then
                            ' Only 12 and 13 are decoded for the interface this feedback refers
                            ' to.
                            If XmlTextReader.Value = 12 Then
                                ' Any other code, including the file-header values 14, 15 and 18,
                                ' leaves this cell empty, because the two tables are separate.
                                objSheet.Cells(RowNumber + 1, ColNumber) = "ממשק מעסיקים - דיווח שוטף"
                            ElseIf XmlTextReader.Value = 13 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "ממשק מעסיקים - דיווח שלילי"
                            End If
                        End If

                        If TagFieldName = "MISPAR-ZIHUI" Then
                            ' MISPAR-ZIHUI is stored as text with the apostrophe, like the other
                            ' identifiers in this section.
                            objSheet.Cells(RowNumber + 1, ColNumber) = "'" & XmlTextReader.Value
                        End If

                        If TagFieldName = "TAARICH-NECHONUT" Then
                            ' Same eight-character year-month-day rule as the other date-only
                            ' fields.
                            Dt = New Date(XmlTextReader.Value.Substring(0, 4), XmlTextReader.Value.Substring(4, 2), XmlTextReader.Value.Substring(6, 2))
                            objSheet.Cells(RowNumber + 1, ColNumber) = Format(Dt, "dd/MM/yyyy")
                        End If

                        If TagFieldName = "MISPAR-MISLAKA" Then
                            ' MISPAR-MISLAKA is copied raw. Its heading branch is the one that
                            ' colours this block's heading row.
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If

                    End If


                    ' The employee's values include one coded field and two identifiers handled
                    ' differently: MISPAR-MEZAHE gets an apostrophe and MISPAR-OVED-ETZEL-MAASIK
                    ' does not. There is also one date and two names copied as received.
                    If TagHizunHozer = "PirteiOved" Then
                        If TagFieldName = "" Then

                        End If

                        If TagFieldName = "SUG-MEZAHE-OVED" Then
                            ' Employee identifier type has only two decoded values, 1 and 2.
                            If XmlTextReader.Value = 1 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "מספר תעודת זהות"
                            ElseIf XmlTextReader.Value = 2 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "מספר דרכון"
                            End If
                        End If
                        If TagFieldName = "MISPAR-MEZAHE" Then
                            ' The apostrophe keeps every digit of the employee identifier,
                            ' including a leading 0.
                            objSheet.Cells(RowNumber + 1, ColNumber) = "'" & XmlTextReader.Value
                        End If
                        If TagFieldName = "SHEM-PRATI" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If
                        If TagFieldName = "SHEM-MISHPACHA" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If

                        If TagFieldName = "TAARICH-LEIDA" Then
                            ' Birth date follows the same eight-character year-month-day rule.
                            Dt = New Date(XmlTextReader.Value.Substring(0, 4), XmlTextReader.Value.Substring(4, 2), XmlTextReader.Value.Substring(6, 2))
                            ' Birth dates go through the same Date constructor, so a day such as
                            ' 31 in a 30-day month, or 30 in month 02, throws and ends the run.
                            objSheet.Cells(RowNumber + 1, ColNumber) = Format(Dt, "dd/MM/yyyy")
                        End If
                     
                        If TagFieldName = "MISPAR-OVED-ETZEL-MAASIK" Then
                            ' The employer's employee number is copied raw with no apostrophe,
                            ' unlike MISPAR-MEZAHE above.
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If

                    End If


                    ' Only the record identifier, the intake result and the error type are treated
                    ' specially. The error detail is copied as received.
                    If TagHizunHozer = "StatosPirteiKlitatReshuma" Then
                        If TagFieldName = "" Then

                        End If

                        If TagFieldName = "MISPAR-MEZAHE-RESHUMA" Then
                            ' The record identifier is stored as text with the apostrophe, keeping
                            ' every digit as received.
                            objSheet.Cells(RowNumber + 1, ColNumber) = "'" & XmlTextReader.Value
                        End If

                        ' Intake results 1 to 3. Any other numeric value leaves the cell empty.
                        If TagFieldName = "RESHUMA-NIKLETA" Then
                            If XmlTextReader.Value = 1 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "רשומה נקלטה על ידי יצרן"
                            ElseIf XmlTextReader.Value = 2 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "רשומה בטיפול יצרן"
                            ElseIf XmlTextReader.Value = 3 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "רשומה הועברה לטיפול מעסיק"
                            End If

                        End If

                        ' Error-type codes 1 to 57. Code 10 writes an empty string, and codes
                        ' outside the range leave the cell empty.
                        If TagFieldName = "SUG-SHGIHA" Then
                            If XmlTextReader.Value = 1 Then
                                ' Code 1 is the no-error result, so a record with no error still
                                ' shows a description here rather than an empty cell.
                                objSheet.Cells(RowNumber + 1, ColNumber) = "אין שגיאה"
                            ElseIf XmlTextReader.Value = 2 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "רשומה פוצלה בין פוליסות שונות"
                            ElseIf XmlTextReader.Value = 3 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "רשומה פוצלה בין קרן חדשה מקיפה לקרן חדשה כללית"
                            ElseIf XmlTextReader.Value = 4 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "ת.ז לא קיימת/שגויה"
                            ElseIf XmlTextReader.Value = 5 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "הפקדה לתכנית מבוטלת"
                            ElseIf XmlTextReader.Value = 6 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "חוסר תשלום"
                            ElseIf XmlTextReader.Value = 7 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "עודף תשלום"
                            ElseIf XmlTextReader.Value = 8 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "דיווח שלא בהתאם לתקנה 19 לתקנות מס הכנסה"
                            ElseIf XmlTextReader.Value = 9 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "לא אותר מספר רשומה קודם"
                            ElseIf XmlTextReader.Value = 10 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = ""
                            ElseIf XmlTextReader.Value = 11 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "ת.ז לא מתאימה לתאריך לידה"
                            ElseIf XmlTextReader.Value = 12 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "ת.ז לא מתאימה למספר החשבון"
                            ElseIf XmlTextReader.Value = 13 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "בחשבון אין כספים - לא ניתן להשיב תשלום שהופקד ביתר"
                            ElseIf XmlTextReader.Value = 14 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "אחר"
                            ElseIf XmlTextReader.Value = 15 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "הפקדה לתכנית מסולקת"
                            ElseIf XmlTextReader.Value = 16 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "לא ניתן להפקיד לרכיב תגמולי עובד ללא רכיב תגמולי מעביד"
                            ElseIf XmlTextReader.Value = 17 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "לא ניתן להפקיד לרכיב תגמולי מעביד ללא רכיב תגמולי עובד"
                            ElseIf XmlTextReader.Value = 18 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "חסר ערך בשדה חובה מותנית, שם השדה מופיע בפירוט השגיאה"
                            ElseIf XmlTextReader.Value = 19 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "לא ניתן לדווח הפקדה לעובד במקביל לדיווח סטטוס לפיו לא הועברו הפקדות"
                            ElseIf XmlTextReader.Value = 20 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "הפקדת רכיב פיצויים לעמית/מבוטח במעמד עצמאי"
                            ElseIf XmlTextReader.Value = 21 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "הפקדת רכיב תגמולי מעביד לעמית/מבוטח במעמד עצמאי"
                            ElseIf XmlTextReader.Value = 22 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "הפקדה לרכיב שאינו קיים בחשבון/פוליסה"
                            ElseIf XmlTextReader.Value = 23 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "לא ניתן להפקיד לרכיב פיצויים ותגמולי עובד ללא תגמולי מעביד"
                            ElseIf XmlTextReader.Value = 24 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "אין קופת גמל לעובד תחת המעסיק"
                            ElseIf XmlTextReader.Value = 25 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "אין קרן השתלמות לעובד תחת המעסיק"
                            ElseIf XmlTextReader.Value = 26 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "אין קרן פנסיה לעובד תחת המעסיק"
                            ElseIf XmlTextReader.Value = 27 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "הפקדה בגין חודש שכר עתידי"
                            ElseIf XmlTextReader.Value = 28 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "חודש שכר דווח כפול"
                            ElseIf XmlTextReader.Value = 29 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "לא ניתן לבטל זכויות לחשבון מעוקל עבור דיווח שלילי"
                            ElseIf XmlTextReader.Value = 30 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "לא ניתן לשייך / לבטל זכויות בחשבון משועבד"
                            ElseIf XmlTextReader.Value = 31 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "התנועה המקורית תקינה ומותאמת עבור דיווח מתקן"
                            ElseIf XmlTextReader.Value = 32 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "מספר מזהה רשומה דווח בעבר"
                            ElseIf XmlTextReader.Value = 33 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "תאריך תחילת סטטוס עובד שגוי"
                            ElseIf XmlTextReader.Value = 34 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "העמית נפטר"
                            ElseIf XmlTextReader.Value = 35 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "היעדר התאמה בין סך התשלום שהועבר בקוד 8 (בשדה מס' 37 בממשק השוטף) ובתשלום המקורי (קוד 1) לבין סך ההפרשות שדווחו על ידי מעסיק בקובץ"
                            ElseIf XmlTextReader.Value = 36 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "היעדר התאמה בין תאריך הערך של תשלום שדווח בקוד 8 לבין תאריך הערך של תשלום שדווח תחת קוד 1 "
                            ElseIf XmlTextReader.Value = 37 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "פרטי חברה מנהלת שונים בדיווח שהועברו בקוד 8 לדיווח התשלום המקורי שהועבר לחברה"
                            ElseIf XmlTextReader.Value = 38 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "בדיווח באמצעות קוד 8 לא צויין מספר הזיהוי המקורי/מספר המסלקה המקורי של התשלום שהועבר בקוד 1"
                            ElseIf XmlTextReader.Value = 39 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "הפקדה להצעה שטרם הושלם בגינה תהליך הפקת הפוליסה/חשבון"
                            ElseIf XmlTextReader.Value = 40 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "חוסר ברכיב אבדן כושר עבודה"
                            ElseIf XmlTextReader.Value = 41 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "עודף ברכיב אבדן כושר עבודה"
                            ElseIf XmlTextReader.Value = 42 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "אין קופת ביטוח לעובד תחת המעסיק"
                            ElseIf XmlTextReader.Value = 43 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "דווחה תנועה כפולה"
                            ElseIf XmlTextReader.Value = 44 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "דיווח לא תקין על אחוז משרה/ימי עבודה בחודש"
                            ElseIf XmlTextReader.Value = 45 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "אין יתרה זמינה בחשבון המעסיק לפירעון רשימת ההפקדה"
                            ElseIf XmlTextReader.Value = 46 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "לא ניתן לקלוט תשלום לחשבון העמית בקרן ותיקה, שכן לא דווחה תנועה לעמית יותר מ-24 חודשים"
                            ElseIf XmlTextReader.Value = 47 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "לא ניתן לקלוט תנועה לעמית המקבל קצבת זקנה בקרן ותיקה"
                            ElseIf XmlTextReader.Value = 48 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "לא ניתן לקלוט תנועה לעמית המקבל קצבת נכות מלאה"
                            ElseIf XmlTextReader.Value = 49 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "לא ניתן לקלוט תנועה לעמית שמשך כספים מקרן ותיקה"
                            ElseIf XmlTextReader.Value = 50 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "דיווח כפול על מספר זיהוי של פרטי העברת כספים"
                            ElseIf XmlTextReader.Value = 51 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "דווחה תנועה שלילית הגדולה מהיתרה לעמית בחודש העבודה המדווח"
                            ElseIf XmlTextReader.Value = 52 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "אין הסכם לעמית בקרן ותיקה מול המעסיק"
                            ElseIf XmlTextReader.Value = 53 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "אין התאמה בין אחוז הפרשה, סכום הפרשה ושכר"
                            ElseIf XmlTextReader.Value = 54 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "הפקדה בגין חודש שכר קודם למועד פתיחת התכנית"
                            ElseIf XmlTextReader.Value = 55 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "לא ניתן לקלוט הפקדה בשל אי השלמת מסמכים"
                            ElseIf XmlTextReader.Value = 56 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "דווח חשבון עו ש שגוי להפקדת כספים"
                            ElseIf XmlTextReader.Value = 57 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "רשומה פוצלה במלואה לקרן חדשה כללית"

                            End If
                        End If

                        ' The error detail text is copied as received. For code 18 it is where the
                        ' missing field name appears.
                        If TagFieldName = "PERUT-SHGIHA" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If

                    End If


                    If TagHizunHozer = "OfenRishumZchuiot" Then
                        If TagFieldName = "" Then

                        End If

                        If TagFieldName = "KOD-MEZAHE-KUPA-H-P" Then
                            ' The fund code goes in as text, like the other identifiers. Salary,
                            ' salary month, policy number, rates and amounts are copied as raw text.
                            objSheet.Cells(RowNumber + 1, ColNumber) = "'" & XmlTextReader.Value
                        End If
                        If TagFieldName = "SACHAR-MECHUSHAV" Then
                            ' Salary is copied raw, so Excel may store a value such as 1234.50 as
                            ' a number and show it as 1234.5.
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If

                        If TagFieldName = "CHODESH-MASKORET" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If

                        If TagFieldName = "MISPAR-POLISA-O-HESHBON" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If

                        If TagFieldName = "SUG-HAFRASHA" Then
                            ' Provision-type codes 1 to 8. Any other numeric value leaves the cell
                            ' empty.
                            If XmlTextReader.Value = 1 Then
                                ' Provision types are replaced by their description, so the code
                                ' itself is not kept in the sheet. The rate and amount cells that
                                ' follow stay raw.
                                objSheet.Cells(RowNumber + 1, ColNumber) = "פיצויים"
                            ElseIf XmlTextReader.Value = 2 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "תגמולי עובד"
                            ElseIf XmlTextReader.Value = 3 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "תגמולי מעביד"
                            ElseIf XmlTextReader.Value = 4 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "תגמולים47"
                            ElseIf XmlTextReader.Value = 5 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "א.כ.ע עובד"
                            ElseIf XmlTextReader.Value = 6 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "א.כ.ע מעביד"
                            ElseIf XmlTextReader.Value = 7 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "שונות עובד"
                            ElseIf XmlTextReader.Value = 8 Then
                                objSheet.Cells(RowNumber + 1, ColNumber) = "שונות מעביד"

                            End If
                        End If

                        If TagFieldName = "SHIUR-HAFRASHA" Then
                            ' No check ties the rate, the amount and the salary together. Each is
                            ' written exactly as it appears.
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If

                        If TagFieldName = "SCHUM-HAFRASHA" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If
                        If TagFieldName = "SACH-TASHLUMIM-PTURIM" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If
                        If TagFieldName = "SHIUR-HAFRASHA-METZUPE" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If

                        If TagFieldName = "SCHUM-HAFRASHA-METZUPE" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If

                    End If


                    If TagHizunHozer = "ReshumatSgira" Then
                        If TagFieldName = "" Then

                        End If


                        ' Closing-record counts and totals are copied as raw text.
                        If TagFieldName = "MISPAR-YATZRANIM" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If

                        If TagFieldName = "MISPAR-MAASIKIM" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If

                        If TagFieldName = "MISPAR-RESHUMOT" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If

                        If TagFieldName = "MISPAR-AMITIM" Then
                            ' When the closing record is the last part of the file, these are the
                            ' final values the loop writes. After the closing end tags, Read
                            ' returns False and the loop ends.
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If

                        If TagFieldName = "SACH-HAFRASHOT-BAKOVETZ" Then
                            objSheet.Cells(RowNumber + 1, ColNumber) = XmlTextReader.Value
                        End If
                    End If

            End Select
        End While

        ' The loop itself never changes the active sheet. Activating the sheet again leaves it
        ' selected when it is passed on to be saved.
        objSheet.Activate()
        ' Closing the reader before saving and opening releases its handle on the input file.
        XmlTextReader.Close()
        ' This must run before objBook.Close, because once the workbook is closed its sheet can no
        ' longer be used.
        ShmiratKovezHizun(objSheet)
        Finally
        ' Also when reading or saving fails, the reader is closed and Excel is shut down.
        XmlTextReader.Close()
        ' Type.Missing, like Missing.Value above, leaves SaveChanges and the other arguments at
        ' Excel's defaults. With alerts off, no prompt appears when the workbook closes.
        objBook.Close(Type.Missing)
        ' Quit comes after Close, so the application ends with no workbook of this run still open.
        objApp.Quit()
        ' Each of the three COM references is passed to releaseObject only after Quit, the
        ' application first and the sheet last.
        releaseObject(objApp)
        releaseObject(objBook)
        releaseObject(objSheet)
        End Try
        ' The output is looked up in the application folder under a fixed name, .xls first and
        ' then .xlsx. If neither exists, nothing opens and no message is shown. Process.Start
        ' hands the path to the shell, which opens it with the program associated with the
        ' extension.
        If System.IO.File.Exists(Application.StartupPath & "\Hizun.xls") Then
            ' This code is reached only when the Try finishes without an exception. The existence
            ' check does not tie the file to this run, so any file of that name already in the
            ' application folder is opened. The Process that Start returns is not kept or waited
            ' on, so the method ends while the spreadsheet program starts.
            System.Diagnostics.Process.Start(Application.StartupPath & "\Hizun.xls")
        ElseIf System.IO.File.Exists(Application.StartupPath & "\Hizun.xlsx") Then
            ' The .xlsx name is tried only when no .xls file exists, so if both are present, the
            ' .xls one is opened.
            System.Diagnostics.Process.Start(Application.StartupPath & "\Hizun.xlsx")
        End If
    End Sub

End Class
