' Converts one XML feedback file, whose path the user typed into the form, into a worksheet of a
' hidden Excel instance, passes that sheet to ShmiratKovezHizun, and then opens a Hizun workbook
' file from the startup folder if one is there. KovezHiZunRashoney reads the XML once, forward
' only. Each recognised section start tag opens a new label row, and each recognised field start
' tag adds a label one column to the right. The text inside a field goes into the row just below
' its label, with many numeric codes replaced by fixed Hebrew descriptions. Four locals carry
' state from each start tag to the text that follows it: the current section name, the current
' field name, the label row K and the column l. Option Strict Off lets the code compare the
' reader's strings with numbers and set Excel cells through late binding.
Option Strict Off
Option Explicit On
Imports Microsoft.Office.Interop

Partial Public Class FrmHizunMvneAhid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the whole sheet in a single pass and returns nothing. The layout comes only from the
    ''' counters, so the order of start tags in the file decides where every label and value lands.
    ''' The visible result is whatever ShmiratKovezHizun does with the sheet, plus the file that is
    ''' opened from the startup folder after the Try block.
    ''' </summary>
    Public Sub KovezHiZunRashoney()

        ' The path must name a readable XML file. It is not checked here, so a bad path surfaces
        ' as an exception from the reader, either at construction or at the first Read.
        Dim LoadPath As String = TxtLoadFileName.Text
        ' The reader is forward-only and sees each node once. A text value can therefore only be
        ' placed using the state left by the start tag read just before it.
        Dim xmlReader As Xml.XmlTextReader = New Xml.XmlTextReader(LoadPath)
        ' K is the 1-based sheet row of the current label row. Every value write below targets row
        ' K + 1, directly under the labels.
        Dim K As Integer
        ' StrKod1 and StrKod2 hold the time part and the date part of the execution timestamp
        ' while it is reformatted; nothing else uses them.
        Dim StrKod1 As String
        Dim StrKod2 As Date
        ' prevKod holds the section element most recently opened, and prevSug the field element
        ' most recently opened inside it. The Text branch needs both to choose a cell and a
        ' translation. An empty prevSug means the section tag has been read but none of its fields
        ' yet.
        Dim prevKod As String
        Dim prevSug As String


        Dim appEXL As Excel.Application
        Dim wkbEXL As Excel.Workbook
        Dim shtEXL As Excel.Worksheet

        ' Missing.Value fills the optional template argument of Workbooks.Add through COM, which
        ' gives a default new workbook.
        Dim missing As Object = System.Reflection.Missing.Value


        Dim i As Integer

        ' l is the 1-based column of the most recent label. It restarts at 1 for each section, so
        ' the section title sits in column 1 and its fields follow from column 2.
        Dim l As Integer
        l = 0
        ' Excel is started as a separate process through COM interop. The Try block further down
        ' is what closes the workbook and quits it.
        appEXL = New Excel.Application

        ' Excel stays hidden, and turning DisplayAlerts off suppresses its dialog prompts. The
        ' conversion therefore needs no user interaction until the finished file is opened at the
        ' end.
        appEXL.Visible = False
        appEXL.DisplayAlerts = False
        wkbEXL = appEXL.Workbooks.Add(missing)
        ' All output goes to the first worksheet of the new workbook; the Worksheets collection is
        ' 1-based.
        shtEXL = wkbEXL.Worksheets.Item(1)
        ' SplitRow and FreezePanes act on the active window, which shows the active sheet, so the
        ' sheet is activated first. Freezing below row 2 keeps rows 1 and 2 in view while
        ' scrolling: the header labels and the header values.
        shtEXL.Activate()
        shtEXL.Application.ActiveWindow.SplitRow = 2
        shtEXL.Application.ActiveWindow.FreezePanes = True

        ' Both counters start at 0 because the header tag increments them rather than setting
        ' them. After that increment the first title lands at row 1, column 1.
        K = 0
        l = 0
        prevKod = Nothing
        prevSug = Nothing
        StrKod1 = Nothing

        ' The Try covers reading, writing and saving. After its Finally runs, an exception keeps
        ' propagating, so the file-opening step after End Try runs only after a clean pass.
        Try
        ' Read advances one node at a time, and only start tags and text nodes are acted on.
        ' Whitespace between tags comes back as a separate node type and falls through the Select.
        Do While xmlReader.Read()
            Select Case xmlReader.NodeType
                ' The Ifs below are separate tests, not ElseIf, but each tests a different name.
                ' The two shared names, MISPAR-HAKOVETZ and MISPAR-ZIHUI-ETZEL-YATZRAN-NIMAAN, are
                ' guarded by prevKod, so at most one block runs per start tag.
                Case Xml.XmlNodeType.Element
                    ' The header section increments K and l instead of setting them. If a file
                    ' repeated this tag, the new title would land one row down and one column
                    ' right of the previous one.
                    If xmlReader.Name = "KoteretKovetz" Then
                        prevKod = "KoteretKovetz"
                        prevSug = ""
                        K = K + 1
                        l = l + 1
                        shtEXL.Cells(K, l) = "קובץ היזון חוזר ראשוני - כותרת"
                        ' ColumnWidth sets the width of the whole column, and later sections reuse
                        ' the same columns. A column's final width is therefore the one set by the
                        ' last label written into it.
                        shtEXL.Cells(K, l).ColumnWidth = 25
                        'SUG-MIMSHAK
                    End If

                    ' Each field tag moves one column right and records its name in prevSug. The
                    ' text node that follows then lands under this label at row K + 1, in the same
                    ' column.
                    If xmlReader.Name = "SUG-MIMSHAK" Then
                        l = l + 1
                        prevSug = "SUG-MIMSHAK"
                        shtEXL.Cells(K, l) = "סוג ממשק"
                        shtEXL.Cells(K, l).ColumnWidth = 15
                        'MISPAR-GIRSAT-XML
                    End If

                    If xmlReader.Name = "MISPAR-GIRSAT-XML" Then
                        l = l + 1
                        prevSug = "MISPAR-GIRSAT-XML"
                        shtEXL.Cells(K, l) = "XML מספר גרסת"
                        shtEXL.Cells(K, l).ColumnWidth = 15
                        'TAARICH-BITZUA
                    End If

                    If xmlReader.Name = "TAARICH-BITZUA" Then
                        l = l + 1
                        prevSug = "TAARICH-BITZUA"
                        shtEXL.Cells(K, l) = "תאריך ביצוע"
                        shtEXL.Cells(K, l).ColumnWidth = 15
                        'KOD-SVIVAT-AVODA
                    End If

                    If xmlReader.Name = "KOD-SVIVAT-AVODA" Then
                        l = l + 1
                        prevSug = "KOD-SVIVAT-AVODA"
                        shtEXL.Cells(K, l) = "קוד סביבת עבודה"
                        shtEXL.Cells(K, l).ColumnWidth = 15
                        'MISPAR-HAKOVETZ
                    End If


                    ' The same tag name is also a field of the SugMashov section, where it has its
                    ' own label. The prevKod check keeps this header version out of that section.
                    If xmlReader.Name = "MISPAR-HAKOVETZ" AndAlso prevKod = "KoteretKovetz" Then
                        l = l + 1
                        prevSug = "MISPAR-HAKOVETZ"
                        shtEXL.Cells(K, l).ColumnWidth = 50
                        shtEXL.Cells(K, l) = "מספר קובץ"
                        'MISPAR-SIDURI
                    End If


                    ' This is the last header field. After its label is written, the field labels
                    ' of this row (columns 2 to l) are coloured and the title in column 1 stays
                    ' plain. Each section repeats this on its closing field, so a section whose
                    ' closing field is missing keeps an uncoloured row.
                    If xmlReader.Name = "MISPAR-SIDURI" Then
                        l = l + 1
                        prevSug = "MISPAR-SIDURI"
                        shtEXL.Cells(K, l).ColumnWidth = 50
                        shtEXL.Cells(K, l) = "מספר סידורי"
                        ' With all six header fields present, l is 7 here, so columns 2 through 7
                        ' of row 1 are coloured. Both numbers set on the cells are Excel palette
                        ' indices.
                        For i = 2 To l
                            shtEXL.Cells(K, i).Interior.ColorIndex = 40
                            shtEXL.Cells(K, i).Font.ColorIndex = 25
                        Next i
                        'NetuneiGoremSholech
                    End If


                    ' A new section moves K down by 3, leaving the previous value row at K + 1 and
                    ' one blank row between sections. When the header comes first, its labels are
                    ' on row 1 and its values on row 2, so these labels go on row 4 and their
                    ' values on row 5.
                    If xmlReader.Name = "NetuneiGoremSholech" Then
                        prevKod = "NetuneiGoremSholech"
                        prevSug = ""
                        K = K + 3
                        ' Setting l to 1 instead of incrementing it puts every section title in
                        ' column 1, however wide the previous section was.
                        l = 1
                        shtEXL.Cells(K, l) = "נתוני גורם שולח"
                        shtEXL.Cells(K, l).ColumnWidth = 25
                        'KOD-SHOLECH
                    End If

                    If xmlReader.Name = "KOD-SHOLECH" Then
                        l = l + 1
                        prevSug = "KOD-SHOLECH"
                        shtEXL.Cells(K, l) = "נתוני גורם שולח"
                        shtEXL.Cells(K, l).ColumnWidth = 15
                        'SUG-MEZAHE-SHOLECH
                    End If

                    If xmlReader.Name = "SUG-MEZAHE-SHOLECH" Then
                        l = l + 1
                        prevSug = "SUG-MEZAHE-SHOLECH"
                        shtEXL.Cells(K, l) = "סוג מזהה שולח"
                        shtEXL.Cells(K, l).ColumnWidth = 15
                        'MISPAR-ZIHUI-SHOLECH
                    End If

                    If xmlReader.Name = "MISPAR-ZIHUI-SHOLECH" Then
                        l = l + 1
                        prevSug = "MISPAR-ZIHUI-SHOLECH"
                        shtEXL.Cells(K, l) = "מספר זיהוי שולח"
                        shtEXL.Cells(K, l).ColumnWidth = 15
                        'SHEM-GOREM-SHOLECH
                    End If

                    If xmlReader.Name = "SHEM-GOREM-SHOLECH" Then
                        l = l + 1
                        prevSug = "SHEM-GOREM-SHOLECH"
                        shtEXL.Cells(K, l) = "שם זיהוי שולח"
                        shtEXL.Cells(K, l).ColumnWidth = 30
                        'SHEM-PRATI-ISH-KESHER-SHOLECH
                    End If

                    If xmlReader.Name = "SHEM-PRATI-ISH-KESHER-SHOLECH" Then
                        l = l + 1
                        prevSug = "SHEM-PRATI-ISH-KESHER-SHOLECH"
                        shtEXL.Cells(K, l) = "שם פרטי איש קשר שולח"
                        shtEXL.Cells(K, l).ColumnWidth = 30

                        'SHEM-MISHPACHA-ISH-KESHER-SHOLECH
                    End If

                    If xmlReader.Name = "SHEM-MISHPACHA-ISH-KESHER-SHOLECH" Then
                        l = l + 1
                        prevSug = "SHEM-MISHPACHA-ISH-KESHER-SHOLECH"
                        shtEXL.Cells(K, l) = "שם משפחה איש קשר שולח"
                        shtEXL.Cells(K, l).ColumnWidth = 30
                        'MISPAR-TELEPHONE-KAVI-ISH-KESHER-SHOLECH
                    End If

                    If xmlReader.Name = "MISPAR-TELEPHONE-KAVI-ISH-KESHER-SHOLECH" Then
                        l = l + 1
                        prevSug = "MISPAR-TELEPHONE-KAVI-ISH-KESHER-SHOLECH"
                        shtEXL.Cells(K, l) = "מספר טלפון קווי איש קשר שולח"
                        shtEXL.Cells(K, l).ColumnWidth = 30
                        'E-MAIL-ISH-KESHER-SHOLECH
                    End If

                    If xmlReader.Name = "E-MAIL-ISH-KESHER-SHOLECH" Then
                        l = l + 1
                        prevSug = "E-MAIL-ISH-KESHER-SHOLECH"
                        shtEXL.Cells(K, l) = "דואר אלקטרוני איש קשר שולח"
                        shtEXL.Cells(K, l).ColumnWidth = 30
                        'MISPAR-CELLULARI-ISH-KESHER-SHOLECH
                    End If

                    If xmlReader.Name = "MISPAR-CELLULARI-ISH-KESHER-SHOLECH" Then
                        l = l + 1
                        prevSug = "MISPAR-CELLULARI-ISH-KESHER-SHOLECH"
                        shtEXL.Cells(K, l) = "מספר טלפון סילולארי איש קשר שולח"
                        shtEXL.Cells(K, l).ColumnWidth = 30
                        'MISPAR-ZIHUI-ETZEL-YATZRAN-NIMAAN
                    End If

                    ' The same tag closes three different sections. Here prevKod says the sender
                    ' section is open, so this is the last sender field and triggers the colouring
                    ' of the sender label row.
                    If xmlReader.Name = "MISPAR-ZIHUI-ETZEL-YATZRAN-NIMAAN" AndAlso prevKod = "NetuneiGoremSholech" Then
                        l = l + 1
                        prevSug = "MISPAR-ZIHUI-ETZEL-YATZRAN-NIMAAN"
                        shtEXL.Cells(K, l) = "מספר מזהה פנימי אצל יצרן"
                        shtEXL.Cells(K, l).ColumnWidth = 30


                        For i = 2 To l
                            shtEXL.Cells(K, i).Interior.ColorIndex = 40
                            shtEXL.Cells(K, i).Font.ColorIndex = 25
                        Next i
                        'NetuneiGoremNimaan
                    End If

                    ' The recipient section is laid out like the sender section. When the header
                    ' and sender sections each appear once before it, its labels fall on row 7 and
                    ' its values on row 8.
                    If xmlReader.Name = "NetuneiGoremNimaan" Then
                        prevKod = "NetuneiGoremNimaan"
                        prevSug = ""
                        K = K + 3
                        l = 1
                        shtEXL.Cells(K, l) = "נתוני גורם נמען"
                        shtEXL.Cells(K, l).ColumnWidth = 25
                        'KOD-NIMAAN
                    End If

                    If xmlReader.Name = "KOD-NIMAAN" Then
                        l = l + 1
                        prevSug = "KOD-NIMAAN"
                        shtEXL.Cells(K, l) = "קוד גורם נמען"
                        shtEXL.Cells(K, l).ColumnWidth = 15
                        'SUG-MEZAHE-NIMAAN
                    End If

                    If xmlReader.Name = "SUG-MEZAHE-NIMAAN" Then
                        l = l + 1
                        prevSug = "SUG-MEZAHE-NIMAAN"
                        shtEXL.Cells(K, l) = "סוג מזהה נמען"
                        shtEXL.Cells(K, l).ColumnWidth = 15
                        'MISPAR-ZIHUI-NIMAAN
                    End If

                    If xmlReader.Name = "MISPAR-ZIHUI-NIMAAN" Then
                        l = l + 1
                        prevSug = "MISPAR-ZIHUI-NIMAAN"
                        shtEXL.Cells(K, l) = "מספר זיהוי נמען"
                        shtEXL.Cells(K, l).ColumnWidth = 15
                        'MISPAR-ZIHUI-ETZEL-YATZRAN-NIMAAN
                    End If

                    ' This is the closing recipient field. The prevKod guard keeps the sender and
                    ' requester versions of this tag from adding a column here.
                    If xmlReader.Name = "MISPAR-ZIHUI-ETZEL-YATZRAN-NIMAAN" AndAlso prevKod = "NetuneiGoremNimaan" Then
                        l = l + 1
                        prevSug = "MISPAR-ZIHUI-ETZEL-YATZRAN-NIMAAN"
                        shtEXL.Cells(K, l) = "מספר זיהוי נמען אצל יצרן"
                        shtEXL.Cells(K, l).ColumnWidth = 30
                        For i = 2 To l
                            shtEXL.Cells(K, i).Interior.ColorIndex = 40
                            shtEXL.Cells(K, i).Font.ColorIndex = 25
                        Next i
                        'YeshutGoremPoneLemislaka
                    End If

                    ' The requester section gets a new label row 3 below the previous one, and its
                    ' fields again start from column 2.
                    If xmlReader.Name = "YeshutGoremPoneLemislaka" Then
                        prevKod = "YeshutGoremPoneLemislaka"
                        prevSug = ""
                        K = K + 3
                        l = 1
                        shtEXL.Cells(K, l) = "ישות גורם פונה למסלקה"
                        shtEXL.Cells(K, l).ColumnWidth = 25
                        'SUG-PONE
                    End If

                    If xmlReader.Name = "SUG-PONE" Then
                        l = l + 1
                        prevSug = "SUG-PONE"
                        shtEXL.Cells(K, l) = "סוג פונה"
                        shtEXL.Cells(K, l).ColumnWidth = 15
                        'SUG-KOD-MEZAHE-PONE
                    End If

                    If xmlReader.Name = "SUG-KOD-MEZAHE-PONE" Then
                        l = l + 1
                        prevSug = "SUG-KOD-MEZAHE-PONE"
                        shtEXL.Cells(K, l) = "סוג קוד מזהה פונה"
                        shtEXL.Cells(K, l).ColumnWidth = 15
                        'MISPAR-MEZAHE-PONE
                    End If

                    If xmlReader.Name = "MISPAR-MEZAHE-PONE" Then
                        l = l + 1
                        prevSug = "MISPAR-MEZAHE-PONE"
                        shtEXL.Cells(K, l) = "מספר מזהה פונה"
                        shtEXL.Cells(K, l).ColumnWidth = 15
                        'SHEM-GOREM-PONE
                    End If

                    If xmlReader.Name = "SHEM-GOREM-PONE" Then
                        l = l + 1
                        prevSug = "SHEM-GOREM-PONE"
                        shtEXL.Cells(K, l) = "שם גורם פונה"
                        shtEXL.Cells(K, l).ColumnWidth = 30
                        'MISPAR-MEZAHE-METAFEL
                    End If

                    If xmlReader.Name = "MISPAR-MEZAHE-METAFEL" Then
                        l = l + 1
                        prevSug = "MISPAR-MEZAHE-METAFEL"
                        shtEXL.Cells(K, l) = "מספר מזהה מתפעל"
                        shtEXL.Cells(K, l).ColumnWidth = 30
                        'SHEM-PRATI-PONE-LEMISLAKA
                    End If

                    If xmlReader.Name = "SHEM-PRATI-PONE-LEMISLAKA" Then
                        l = l + 1
                        prevSug = "SHEM-PRATI-PONE-LEMISLAKA"
                        shtEXL.Cells(K, l) = "שם פרטי - איש קשר גורם פונה למסלקה"
                        shtEXL.Cells(K, l).ColumnWidth = 30
                        'SHEM-MISHPACHA-PONE-LEMISLAKA
                    End If

                    If xmlReader.Name = "SHEM-MISHPACHA-PONE-LEMISLAKA" Then
                        l = l + 1
                        prevSug = "SHEM-MISHPACHA-PONE-LEMISLAKA"
                        shtEXL.Cells(K, l) = "שם משפחה - איש קשר גורם פונה למסלקה"
                        shtEXL.Cells(K, l).ColumnWidth = 30
                        'MISPAR-TELEPHONE-KAVI-PONE-LEMISLAKA
                    End If

                    If xmlReader.Name = "MISPAR-TELEPHONE-KAVI-PONE-LEMISLAKA" Then
                        l = l + 1
                        prevSug = "MISPAR-TELEPHONE-KAVI-PONE-LEMISLAKA"
                        shtEXL.Cells(K, l) = "מספר טלפון קווי - איש קשר גורם פונה למסלקה"
                        shtEXL.Cells(K, l).ColumnWidth = 30
                        'E-MAIL-PONE-LEMISLAKA
                    End If

                    If xmlReader.Name = "E-MAIL-PONE-LEMISLAKA" Then
                        l = l + 1
                        prevSug = "E-MAIL-PONE-LEMISLAKA"
                        shtEXL.Cells(K, l) = "כתובת דוא''ל - איש קשר גורם פונה למסלקה"
                        shtEXL.Cells(K, l).ColumnWidth = 30
                        'MISPAR-CELLULARI
                    End If

                    If xmlReader.Name = "MISPAR-CELLULARI" Then
                        l = l + 1
                        prevSug = "MISPAR-CELLULARI"
                        shtEXL.Cells(K, l) = "טלפון סלולארי - איש קשר גורם פונה למסלקה"
                        shtEXL.Cells(K, l).ColumnWidth = 30
                        'MISPAR-ZIHUI-ETZEL-YATZRAN-NIMAAN
                    End If

                    ' This is the last requester field. Colouring covers its field labels in
                    ' columns 2 to l; with all ten fields present, l is 11 here.
                    If xmlReader.Name = "MISPAR-ZIHUI-ETZEL-YATZRAN-NIMAAN" AndAlso prevKod = "YeshutGoremPoneLemislaka" Then
                        l = l + 1
                        prevSug = "MISPAR-ZIHUI-ETZEL-YATZRAN-NIMAAN"
                        shtEXL.Cells(K, l) = "מספר מזהה פנימי אצל יצרן "
                        shtEXL.Cells(K, l).ColumnWidth = 30
                        For i = 2 To l
                            shtEXL.Cells(K, i).Interior.ColorIndex = 40
                            shtEXL.Cells(K, i).Font.ColorIndex = 25
                        Next i
                        'SugMashov
                    End If

                    ' This section and every one after it add new rows each time their start tag
                    ' appears. Repeated feedback blocks in the file therefore produce a stack of
                    ' label and value row pairs, each 3 rows below the previous pair.
                    If xmlReader.Name = "SugMashov" Then
                        prevKod = "SugMashov"
                        prevSug = ""
                        K = K + 3
                        l = 1
                        shtEXL.Cells(K, l) = "סוג מממשק לגביו מועבר היזון חוזר"
                        shtEXL.Cells(K, l).ColumnWidth = 25
                        'SUG-MIMSHAK-LEGABAV-MUAVAR-HIZUN-CHOZER
                    End If

                    If xmlReader.Name = "SUG-MIMSHAK-LEGABAV-MUAVAR-HIZUN-CHOZER" Then
                        l = l + 1
                        prevSug = "SUG-MIMSHAK-LEGABAV-MUAVAR-HIZUN-CHOZER"
                        shtEXL.Cells(K, l) = "סוג ממשק לגביו מועבר היזון חוזר"
                        shtEXL.Cells(K, l).ColumnWidth = 20
                        'SHEM-HAKOVETZ
                    End If

                    If xmlReader.Name = "SHEM-HAKOVETZ" Then
                        l = l + 1
                        prevSug = "SHEM-HAKOVETZ"
                        shtEXL.Cells(K, l) = "שם הקובץ לגביו מועבר היזון חוזר"
                        shtEXL.Cells(K, l).ColumnWidth = 15
                        'MISPAR-HAKOVETZ
                    End If

                    ' The prevKod guard gives this occurrence of the shared file-number tag its
                    ' own label, separate from the header version above.
                    If xmlReader.Name = "MISPAR-HAKOVETZ" AndAlso prevKod = "SugMashov" Then
                        l = l + 1
                        prevSug = "MISPAR-HAKOVETZ"
                        shtEXL.Cells(K, l) = "מספר הקובץ לגביו מועבר היזון חוזר"
                        shtEXL.Cells(K, l).ColumnWidth = 15
                        'RAMAT-MASHOV
                    End If

                    If xmlReader.Name = "RAMAT-MASHOV" Then
                        l = l + 1
                        prevSug = "RAMAT-MASHOV"
                        shtEXL.Cells(K, l) = "רמת משוב"
                        shtEXL.Cells(K, l).ColumnWidth = 15
                        'SUG-MASHOV
                    End If

                    If xmlReader.Name = "SUG-MASHOV" Then
                        l = l + 1
                        prevSug = "SUG-MASHOV"
                        shtEXL.Cells(K, l) = "סוג המשוב"
                        shtEXL.Cells(K, l).ColumnWidth = 30

                        'SUG-DIVUACH
                    End If

                    If xmlReader.Name = "SUG-DIVUACH" Then
                        l = l + 1
                        prevSug = "SUG-DIVUACH"
                        shtEXL.Cells(K, l) = "סוג דיווח"
                        shtEXL.Cells(K, l).ColumnWidth = 30
                    End If

                    'KAMUT-RESHUMOT-TKINOT
                    If xmlReader.Name = "KAMUT-RESHUMOT-TKINOT" Then
                        l = l + 1
                        prevSug = "KAMUT-RESHUMOT-TKINOT"
                        shtEXL.Cells(K, l) = "כמות רשומות תקינות  בקובץ"
                        shtEXL.Cells(K, l).ColumnWidth = 30
                        'KAMUT-RESHUMOT-KOLEL
                    End If

                    ' Total record count is the closing field of this section. Once it is read,
                    ' columns 2 to l of the label row are coloured.
                    If xmlReader.Name = "KAMUT-RESHUMOT-KOLEL" Then
                        l = l + 1
                        prevSug = "KAMUT-RESHUMOT-KOLEL"
                        shtEXL.Cells(K, l) = "כמות מספרי רשומה בקובץ - כוללת"
                        shtEXL.Cells(K, l).ColumnWidth = 30
                        For i = 2 To l
                            shtEXL.Cells(K, i).Interior.ColorIndex = 40
                            shtEXL.Cells(K, i).Font.ColorIndex = 25
                        Next i
                        'MashovBeramatKovetz
                    End If

                    If xmlReader.Name = "MashovBeramatKovetz" Then
                        prevKod = "MashovBeramatKovetz"
                        prevSug = ""
                        K = K + 3
                        l = 1
                        shtEXL.Cells(K, l) = "משוב ברמת הקובץ"
                        shtEXL.Cells(K, l).ColumnWidth = 25
                        'KOD-SHGIHA
                    End If
                    ' This section has a single field, so colouring runs right after its label: l
                    ' is 2 and only column 2 is coloured.
                    If xmlReader.Name = "KOD-SHGIHA" Then
                        l = l + 1
                        prevSug = "KOD-SHGIHA"
                        shtEXL.Cells(K, l) = "קוד שגיאה ברמת הקובץ"
                        shtEXL.Cells(K, l).ColumnWidth = 15
                        For i = 2 To l
                            shtEXL.Cells(K, i).Interior.ColorIndex = 40
                            shtEXL.Cells(K, i).Font.ColorIndex = 25
                        Next i
                        'PerutShgihaBeramatKovetz
                    End If

                    If xmlReader.Name = "PerutShgihaBeramatKovetz" Then
                        prevKod = "PerutShgihaBeramatKovetz"
                        prevSug = ""
                        K = K + 3
                        l = 1
                        shtEXL.Cells(K, l) = "פרוט שגיאה ברמת קובץ"
                        shtEXL.Cells(K, l).ColumnWidth = 25
                        'PERUT-SHGIHA-BERAMAT-KOVETZ
                    End If
                    ' Like the file-level error code, this single-field section colours only
                    ' column 2 of its label row.
                    If xmlReader.Name = "PERUT-SHGIHA-BERAMAT-KOVETZ" Then
                        l = l + 1
                        prevSug = "PERUT-SHGIHA-BERAMAT-KOVETZ"
                        shtEXL.Cells(K, l) = "פרוט שגיאה"
                        shtEXL.Cells(K, l).ColumnWidth = 15
                        For i = 2 To l
                            shtEXL.Cells(K, i).Interior.ColorIndex = 40
                            shtEXL.Cells(K, i).Font.ColorIndex = 25
                        Next i

                        'MashovBeramatReshuma
                    End If
                    ' The record-level feedback section is usually the one that repeats. Each
                    ' occurrence starts 3 rows below the previous section's label row.
                    If xmlReader.Name = "MashovBeramatReshuma" Then
                        prevKod = "MashovBeramatReshuma"
                        prevSug = ""
                        K = K + 3
                        l = 1
                        shtEXL.Cells(K, l) = "משוב ברמת הרשומה"
                        shtEXL.Cells(K, l).ColumnWidth = 25
                        'MISPAR-MISLAKA
                    End If

                    If xmlReader.Name = "MISPAR-MISLAKA" Then
                        l = l + 1
                        prevSug = "MISPAR-MISLAKA"
                        shtEXL.Cells(K, l) = "מספר מסלקה/זיהוי"
                        shtEXL.Cells(K, l).ColumnWidth = 15
                        'MISPAR-MEZAHE-RESHUMA
                    End If

                    If xmlReader.Name = "MISPAR-MEZAHE-RESHUMA" Then
                        l = l + 1
                        prevSug = "MISPAR-MEZAHE-RESHUMA"
                        shtEXL.Cells(K, l) = "מספר מזהה רשומה"
                        shtEXL.Cells(K, l).ColumnWidth = 15
                        'STATUS-RESHUMA
                    End If

                    If xmlReader.Name = "STATUS-RESHUMA" Then
                        l = l + 1
                        prevSug = "STATUS-RESHUMA"
                        shtEXL.Cells(K, l) = "סטאטוס רשומה"
                        shtEXL.Cells(K, l).ColumnWidth = 15
                        'KOD-SHGIHA-BERAMAT-RESHUMA
                    End If

                    ' This is the closing record-level field. With all four fields present, l is 5
                    ' and columns 2 to 5 are coloured.
                    If xmlReader.Name = "KOD-SHGIHA-BERAMAT-RESHUMA" Then
                        l = l + 1
                        prevSug = "KOD-SHGIHA-BERAMAT-RESHUMA"
                        shtEXL.Cells(K, l) = "קוד שגיאה ברמת רשומה"
                        shtEXL.Cells(K, l).ColumnWidth = 30
                        For i = 2 To l
                            shtEXL.Cells(K, i).Interior.ColorIndex = 40
                            shtEXL.Cells(K, i).Font.ColorIndex = 25
                        Next i
                        'MaaneMiYazran
                    End If

                    If xmlReader.Name = "MaaneMiYazran" Then
                        prevKod = "MaaneMiYazran"
                        prevSug = ""
                        K = K + 3
                        l = 1
                        shtEXL.Cells(K, l) = "מענה מיצרן"
                        shtEXL.Cells(K, l).ColumnWidth = 25
                        'MAANE-BERAMAT-RESHUMA
                    End If

                    ' This single-field section colours its one label right away.
                    If xmlReader.Name = "MAANE-BERAMAT-RESHUMA" Then
                        l = l + 1
                        prevSug = "MAANE-BERAMAT-RESHUMA"
                        shtEXL.Cells(K, l) = "מענה ברמת רשומה"
                        shtEXL.Cells(K, l).ColumnWidth = 15
                        For i = 2 To l
                            shtEXL.Cells(K, i).Interior.ColorIndex = 40
                            shtEXL.Cells(K, i).Font.ColorIndex = 25
                        Next i
                        'PerutShgihaBeramatReshuma
                    End If
                    ' The section title goes in column 1. The single detail field that follows
                    ' goes in column 2.
                    If xmlReader.Name = "PerutShgihaBeramatReshuma" Then
                        prevKod = "PerutShgihaBeramatReshuma"
                        prevSug = ""
                        K = K + 3
                        l = 1
                        shtEXL.Cells(K, l) = "פרוט שגיאה ברמת רשומה"
                        shtEXL.Cells(K, l).ColumnWidth = 25
                        'PERUT-SHGIHA-BERAMAT-RESHUMA
                    End If
                    ' The free-text error detail closes this section, so its label is coloured
                    ' immediately.
                    If xmlReader.Name = "PERUT-SHGIHA-BERAMAT-RESHUMA" Then
                        l = l + 1
                        prevSug = "PERUT-SHGIHA-BERAMAT-RESHUMA"
                        shtEXL.Cells(K, l) = "פרוט שגיאה"
                        shtEXL.Cells(K, l).ColumnWidth = 15
                        For i = 2 To l
                            shtEXL.Cells(K, i).Interior.ColorIndex = 40
                            shtEXL.Cells(K, i).Font.ColorIndex = 25
                        Next i
                    End If

                ' Text is written to row K + 1 in column l, under the label of the field whose
                ' start tag was read last. Both prevKod and prevSug must match a branch below;
                ' text read while prevSug is empty writes nothing.
                Case Xml.XmlNodeType.Text
                    If prevKod = "KoteretKovetz" Then

                        If prevSug = "" Then
                        End If
                        If prevSug = "SUG-MIMSHAK" Then
                            ' With Option Strict Off, the reader's string is converted to a number
                            ' for this comparison, so both 20 and 020 match. Text that is not
                            ' numeric throws InvalidCastException, and the run ends through the
                            ' Finally block.
                            If xmlReader.Value = 20 Then
                                shtEXL.Cells(K + 1, l) = "ממשק היזון חוזר ראשוני"
                            Else
                                ' Any other interface code is copied as it appears in the file.
                                shtEXL.Cells(K + 1, l) = xmlReader.Value
                            End If

                        End If
                        If prevSug = "MISPAR-GIRSAT-XML" Then
                            shtEXL.Cells(K + 1, l) = xmlReader.Value
                        End If
                        If prevSug = "TAARICH-BITZUA" Then
                            ' The timestamp is read by position: characters 0 to 3 are the year, 4
                            ' to 5 the month and 6 to 7 the day, then 8 to 13 give hour, minute
                            ' and second. The value needs at least 14 characters and a valid
                            ' calendar date; otherwise Substring or the Date constructor throws.
                            StrKod2 = New Date(xmlReader.Value.Substring(0, 4), xmlReader.Value.Substring(4, 2), xmlReader.Value.Substring(6, 2))
                            StrKod1 = xmlReader.Value.Substring(8, 2) & ":" & xmlReader.Value.Substring(10, 2) & ":" & xmlReader.Value.Substring(12, 2)
                            ' In this Format pattern the slash stands for the culture's date
                            ' separator. Day, month and year keep this order, but the separator
                            ' follows the machine's regional settings, and the time is appended as
                            ' hh:mm:ss text.
                            shtEXL.Cells(K + 1, l) = Format(StrKod2, "dd/MM/yyyy") & " " & StrKod1
                        End If
                        If prevSug = "KOD-SVIVAT-AVODA" Then
                            ' The value 1 is shown as TEST. Any other numeric value, not just one
                            ' particular second code, is shown as PRODUCTION.
                            If xmlReader.Value = 1 Then
                                shtEXL.Cells(K + 1, l) = "TEST"
                            Else
                                shtEXL.Cells(K + 1, l) = "PRODUCTION"
                            End If
                        End If
                        ' This branch is reached only inside the header section. The SugMashov
                        ' field with the same name is written by its own branch further down.
                        If prevSug = "MISPAR-HAKOVETZ" Then
                            shtEXL.Cells(K + 1, l) = xmlReader.Value
                        End If

                        If prevSug = "MISPAR-SIDURI" Then
                            shtEXL.Cells(K + 1, l) = xmlReader.Value
                        End If
                    End If

                    If prevKod = "NetuneiGoremSholech" Then

                        If prevSug = "" Then
                        End If

                        ' Role codes 1 to 7 become Hebrew role names, and any other number leaves
                        ' the value cell empty. The same table is repeated for the recipient and
                        ' requester sections, so a change to it must be made in all three places.
                        If prevSug = "KOD-SHOLECH" Then
                            If xmlReader.Value = 1 Then
                                shtEXL.Cells(K + 1, l) = "יצרן"

                            ElseIf xmlReader.Value = 2 Then
                                shtEXL.Cells(K + 1, l) = "מסלקה"
                            ElseIf xmlReader.Value = 3 Then
                                shtEXL.Cells(K + 1, l) = "מפיץ"
                            ElseIf xmlReader.Value = 4 Then
                                shtEXL.Cells(K + 1, l) = "חוסך"
                            ElseIf xmlReader.Value = 5 Then
                                shtEXL.Cells(K + 1, l) = "מעסיק"
                            ElseIf xmlReader.Value = 6 Then
                                shtEXL.Cells(K + 1, l) = "לשכת שירות"
                            ElseIf xmlReader.Value = 7 Then
                                shtEXL.Cells(K + 1, l) = "גורם מתפעל"
                            End If

                        End If

                        ' Identifier-type codes 1 to 5 and 7 to 14 have names; 6, and any value
                        ' outside the list, leaves the cell empty. This table also appears three
                        ' times and must be kept the same in each.
                        If prevSug = "SUG-MEZAHE-SHOLECH" Then
                            If xmlReader.Value = 1 Then
                                shtEXL.Cells(K + 1, l) = "ח.פ"
                            ElseIf xmlReader.Value = 2 Then
                                shtEXL.Cells(K + 1, l) = "ח.צ"
                            ElseIf xmlReader.Value = 3 Then
                                shtEXL.Cells(K + 1, l) = "ת.ז"
                            ElseIf xmlReader.Value = 4 Then
                                shtEXL.Cells(K + 1, l) = "דרכון"
                            ElseIf xmlReader.Value = 5 Then
                                shtEXL.Cells(K + 1, l) = "עוסק מורשה"
                            ElseIf xmlReader.Value = 7 Then
                                shtEXL.Cells(K + 1, l) = "עמותה"
                            ElseIf xmlReader.Value = 8 Then
                                shtEXL.Cells(K + 1, l) = "אגודה שיתופית"
                            ElseIf xmlReader.Value = 9 Then
                                shtEXL.Cells(K + 1, l) = "חברה ממשלתית"
                            ElseIf xmlReader.Value = 10 Then
                                shtEXL.Cells(K + 1, l) = "איגוד"
                            ElseIf xmlReader.Value = 11 Then
                                shtEXL.Cells(K + 1, l) = "שותפות"
                            ElseIf xmlReader.Value = 12 Then
                                shtEXL.Cells(K + 1, l) = "מספר בעל רישיון"
                            ElseIf xmlReader.Value = 13 Then
                                shtEXL.Cells(K + 1, l) = "יישות ללא רשם"
                            ElseIf xmlReader.Value = 14 Then
                                shtEXL.Cells(K + 1, l) = "מספר תיק ניכויים"
                            End If

                        End If

                        ' Identifiers, names and contact details are copied as text, with no
                        ' checking or reformatting. Identifiers take Excel's leading apostrophe, so
                        ' Excel keeps them as text and does not drop their leading zeros.
                        If prevSug = "MISPAR-ZIHUI-SHOLECH" Then
                            shtEXL.Cells(K + 1, l) = "'" & xmlReader.Value
                        End If


                        If prevSug = "SHEM-GOREM-SHOLECH" Then
                            shtEXL.Cells(K + 1, l) = xmlReader.Value
                            'SHEM-PRATI-ISH-KESHER-SHOLECH
                        End If

                        If prevSug = "SHEM-PRATI-ISH-KESHER-SHOLECH" Then
                            shtEXL.Cells(K + 1, l) = xmlReader.Value

                        End If


                        If prevSug = "SHEM-MISHPACHA-ISH-KESHER-SHOLECH" Then
                            shtEXL.Cells(K + 1, l) = xmlReader.Value

                        End If

                        If prevSug = "MISPAR-TELEPHONE-KAVI-ISH-KESHER-SHOLECH" Then
                            shtEXL.Cells(K + 1, l) = xmlReader.Value
                        End If
                        If prevSug = "E-MAIL-ISH-KESHER-SHOLECH" Then
                            shtEXL.Cells(K + 1, l) = xmlReader.Value
                        End If
                        If prevSug = "MISPAR-CELLULARI-ISH-KESHER-SHOLECH" Then
                            shtEXL.Cells(K + 1, l) = xmlReader.Value
                        End If
                        ' This branch runs only while prevKod names the sender section, so it
                        ' handles the sender's identifier at the producer. The recipient and
                        ' requester branches below hold their own copies for the same tag.
                        If prevSug = "MISPAR-ZIHUI-ETZEL-YATZRAN-NIMAAN" Then
                            shtEXL.Cells(K + 1, l) = "'" & xmlReader.Value
                        End If
                    End If

                    ' Only four recipient fields have labels, so only these four branches write
                    ' values in this section.
                    If prevKod = "NetuneiGoremNimaan" Then

                        If prevSug = "" Then
                        End If

                        If prevSug = "KOD-NIMAAN" Then
                            If xmlReader.Value = 1 Then
                                shtEXL.Cells(K + 1, l) = "יצרן"

                            ElseIf xmlReader.Value = 2 Then
                                shtEXL.Cells(K + 1, l) = "מסלקה"
                            ElseIf xmlReader.Value = 3 Then
                                shtEXL.Cells(K + 1, l) = "מפיץ"
                            ElseIf xmlReader.Value = 4 Then
                                shtEXL.Cells(K + 1, l) = "חוסך"
                            ElseIf xmlReader.Value = 5 Then
                                shtEXL.Cells(K + 1, l) = "מעסיק"
                            ElseIf xmlReader.Value = 6 Then
                                shtEXL.Cells(K + 1, l) = "לשכת שירות"
                            ElseIf xmlReader.Value = 7 Then
                                shtEXL.Cells(K + 1, l) = "גורם מתפעל"
                            End If

                        End If

                        If prevSug = "SUG-MEZAHE-NIMAAN" Then
                            If xmlReader.Value = 1 Then
                                shtEXL.Cells(K + 1, l) = "ח.פ"
                            ElseIf xmlReader.Value = 2 Then
                                shtEXL.Cells(K + 1, l) = "ח.צ"
                            ElseIf xmlReader.Value = 3 Then
                                shtEXL.Cells(K + 1, l) = "ת.ז"
                            ElseIf xmlReader.Value = 4 Then
                                shtEXL.Cells(K + 1, l) = "דרכון"
                            ElseIf xmlReader.Value = 5 Then
                                shtEXL.Cells(K + 1, l) = "עוסק מורשה"
                            ElseIf xmlReader.Value = 7 Then
                                shtEXL.Cells(K + 1, l) = "עמותה"
                            ElseIf xmlReader.Value = 8 Then
                                shtEXL.Cells(K + 1, l) = "אגודה שיתופית"
                            ElseIf xmlReader.Value = 9 Then
                                shtEXL.Cells(K + 1, l) = "חברה ממשלתית"
                            ElseIf xmlReader.Value = 10 Then
                                shtEXL.Cells(K + 1, l) = "איגוד"
                            ElseIf xmlReader.Value = 11 Then
                                shtEXL.Cells(K + 1, l) = "שותפות"
                            ElseIf xmlReader.Value = 12 Then
                                shtEXL.Cells(K + 1, l) = "מספר בעל רישיון"
                            ElseIf xmlReader.Value = 13 Then
                                shtEXL.Cells(K + 1, l) = "יישות ללא רשם"
                            ElseIf xmlReader.Value = 14 Then
                                shtEXL.Cells(K + 1, l) = "מספר תיק ניכויים"
                            End If

                        End If

                        ' Recipient identifiers take the same apostrophe prefix as the sender's,
                        ' so Excel keeps them as text.
                        If prevSug = "MISPAR-ZIHUI-NIMAAN" Then
                            shtEXL.Cells(K + 1, l) = "'" & xmlReader.Value
                        End If
                        If prevSug = "MISPAR-ZIHUI-ETZEL-YATZRAN-NIMAAN" Then
                            shtEXL.Cells(K + 1, l) = "'" & xmlReader.Value
                        End If
                    End If


                    ' The requester branch covers the ten fields labelled for this section. The
                    ' role and identifier-type tables below repeat the sender's.
                    If prevKod = "YeshutGoremPoneLemislaka" Then

                        If prevSug = "" Then
                        End If
                        If prevSug = "SUG-PONE" Then
                            If xmlReader.Value = 1 Then
                                shtEXL.Cells(K + 1, l) = "יצרן"

                            ElseIf xmlReader.Value = 2 Then
                                shtEXL.Cells(K + 1, l) = "מסלקה"
                            ElseIf xmlReader.Value = 3 Then
                                shtEXL.Cells(K + 1, l) = "מפיץ"
                            ElseIf xmlReader.Value = 4 Then
                                shtEXL.Cells(K + 1, l) = "חוסך"
                            ElseIf xmlReader.Value = 5 Then
                                shtEXL.Cells(K + 1, l) = "מעסיק"
                            ElseIf xmlReader.Value = 6 Then
                                shtEXL.Cells(K + 1, l) = "לשכת שירות"
                            ElseIf xmlReader.Value = 7 Then
                                shtEXL.Cells(K + 1, l) = "גורם מתפעל"
                            End If

                        End If

                        If prevSug = "SUG-KOD-MEZAHE-PONE" Then
                            If xmlReader.Value = 1 Then
                                shtEXL.Cells(K + 1, l) = "ח.פ"
                            ElseIf xmlReader.Value = 2 Then
                                shtEXL.Cells(K + 1, l) = "ח.צ"
                            ElseIf xmlReader.Value = 3 Then
                                shtEXL.Cells(K + 1, l) = "ת.ז"
                            ElseIf xmlReader.Value = 4 Then
                                shtEXL.Cells(K + 1, l) = "דרכון"
                            ElseIf xmlReader.Value = 5 Then
                                shtEXL.Cells(K + 1, l) = "עוסק מורשה"
                            ElseIf xmlReader.Value = 7 Then
                                shtEXL.Cells(K + 1, l) = "עמותה"
                            ElseIf xmlReader.Value = 8 Then
                                shtEXL.Cells(K + 1, l) = "אגודה שיתופית"
                            ElseIf xmlReader.Value = 9 Then
                                shtEXL.Cells(K + 1, l) = "חברה ממשלתית"
                            ElseIf xmlReader.Value = 10 Then
                                shtEXL.Cells(K + 1, l) = "איגוד"
                            ElseIf xmlReader.Value = 11 Then
                                shtEXL.Cells(K + 1, l) = "שותפות"
                            ElseIf xmlReader.Value = 12 Then
                                shtEXL.Cells(K + 1, l) = "מספר בעל רישיון"
                            ElseIf xmlReader.Value = 13 Then
                                shtEXL.Cells(K + 1, l) = "יישות ללא רשם"
                            ElseIf xmlReader.Value = 14 Then
                                shtEXL.Cells(K + 1, l) = "מספר תיק ניכויים"
                            End If

                        End If

                        If prevSug = "MISPAR-MEZAHE-PONE" Then
                            shtEXL.Cells(K + 1, l) = "'" & xmlReader.Value
                        End If
                        If prevSug = "SHEM-GOREM-PONE" Then
                            shtEXL.Cells(K + 1, l) = xmlReader.Value
                        End If
                        If prevSug = "MISPAR-MEZAHE-METAFEL" Then
                            shtEXL.Cells(K + 1, l) = "'" & xmlReader.Value
                        End If

                        ' Names and contact details of the requester are copied unchanged. Because
                        ' they carry no apostrophe, Excel treats them like typed input.
                        If prevSug = "SHEM-PRATI-PONE-LEMISLAKA" Then
                            shtEXL.Cells(K + 1, l) = xmlReader.Value
                        End If
                        If prevSug = "SHEM-MISHPACHA-PONE-LEMISLAKA" Then
                            shtEXL.Cells(K + 1, l) = xmlReader.Value
                        End If
                        If prevSug = "MISPAR-TELEPHONE-KAVI-PONE-LEMISLAKA" Then
                            shtEXL.Cells(K + 1, l) = xmlReader.Value
                        End If
                        If prevSug = "E-MAIL-PONE-LEMISLAKA" Then
                            shtEXL.Cells(K + 1, l) = xmlReader.Value
                        End If

                        If prevSug = "MISPAR-CELLULARI" Then
                            shtEXL.Cells(K + 1, l) = xmlReader.Value
                        End If
                        If prevSug = "MISPAR-ZIHUI-ETZEL-YATZRAN-NIMAAN" Then
                            shtEXL.Cells(K + 1, l) = "'" & xmlReader.Value
                        End If

                    End If

                    ' Text of the feedback-type section; each branch matches one of the seven
                    ' fields labelled above.
                    If prevKod = "SugMashov" Then
                        If prevSug = "" Then
                        End If
                        'SUG-MIMSHAK-LEGABAV-MUAVAR-HIZUN-CHOZER
                        If prevSug = "SUG-MIMSHAK-LEGABAV-MUAVAR-HIZUN-CHOZER" Then
                            ' Interface-type codes are not contiguous. Only the listed values get
                            ' a name, and any other value leaves the cell empty; code 20 gives the
                            ' same text the header shows for its own interface type 20.
                            If xmlReader.Value = 1 Then
                                shtEXL.Cells(K + 1, l) = "ממשק אחזקות"
                            ElseIf xmlReader.Value = 2 Then
                                shtEXL.Cells(K + 1, l) = "ממשק טרום ייעוץ"
                            ElseIf xmlReader.Value = 3 Then
                                shtEXL.Cells(K + 1, l) = "ממשק אחזקות + טרום ייעוץ"
                            ElseIf xmlReader.Value = 6 Then
                                shtEXL.Cells(K + 1, l) = "ממשק אירועים"
                            ElseIf xmlReader.Value = 12 Then
                                shtEXL.Cells(K + 1, l) = "ממשק מעסיקים - דיווח שוטף"
                            ElseIf xmlReader.Value = 13 Then
                                shtEXL.Cells(K + 1, l) = "ממשק מעסיקים - דיווח שלילי"
                            ElseIf xmlReader.Value = 14 Then
                                shtEXL.Cells(K + 1, l) = "ממשק מעסיקים - היזון חוזר מסכם"
                            ElseIf xmlReader.Value = 15 Then
                                shtEXL.Cells(K + 1, l) = "ממשק מעסיקים - היזון חוזר מסכם - עדכון סטאטוס חודשי"
                            ElseIf xmlReader.Value = 16 Then
                                shtEXL.Cells(K + 1, l) = "ממשק מעסיקים - היזון חוזר מסכם - שנתי "
                            ElseIf xmlReader.Value = 17 Then
                                shtEXL.Cells(K + 1, l) = "ממשק יתרות פיצויים"
                            ElseIf xmlReader.Value = 18 Then
                                shtEXL.Cells(K + 1, l) = "ממשק מעסיקים - היזון חוזר מסכם - שבועי"
                            ElseIf xmlReader.Value = 20 Then
                                shtEXL.Cells(K + 1, l) = "ממשק היזון חוזר ראשוני"
                            ElseIf xmlReader.Value = 30 Then
                                shtEXL.Cells(K + 1, l) = "ממשק גריעה עבור פרודוקציה"
                            ElseIf xmlReader.Value = 40 Then
                                shtEXL.Cells(K + 1, l) = "ממשק דמי סליקה"
                            ElseIf xmlReader.Value = 41 Then
                                shtEXL.Cells(K + 1, l) = "היזון מסכם דמי סליקה"
                            End If

                        End If
                        'SHEM-HAKOVETZ
                        If prevSug = "SHEM-HAKOVETZ" Then
                            shtEXL.Cells(K + 1, l) = xmlReader.Value
                        End If
                        'MISPAR-HAKOVETZ
                        If prevSug = "MISPAR-HAKOVETZ" Then
                            shtEXL.Cells(K + 1, l) = xmlReader.Value
                        End If
                        'RAMAT-MASHOV
                        If prevSug = "RAMAT-MASHOV" Then
                            ' The value 1 means feedback at file level. Every other numeric value
                            ' is shown as record-level feedback.
                            If xmlReader.Value = 1 Then
                                shtEXL.Cells(K + 1, l) = "ברמת קובץ"
                            Else
                                shtEXL.Cells(K + 1, l) = "ברמת רשומה"
                            End If
                        End If
                        'SUG-MASHOV
                        If prevSug = "SUG-MASHOV" Then
                            ' Feedback-type codes 1 to 4 have descriptions; anything else leaves
                            ' the cell empty.
                            If xmlReader.Value = 1 Then
                                shtEXL.Cells(K + 1, l) = "שלב א': משוב טכני"
                            ElseIf xmlReader.Value = 2 Then
                                shtEXL.Cells(K + 1, l) = "שלב ב': משוב ברמת תוכן הבקשה"
                            ElseIf xmlReader.Value = 3 Then
                                shtEXL.Cells(K + 1, l) = "התראה על אי קבלת מענה"
                            ElseIf xmlReader.Value = 4 Then
                                shtEXL.Cells(K + 1, l) = "התראה על איכות מידע"
                            End If

                        End If
                        'SUG-DIVUACH
                        If prevSug = "SUG-DIVUACH" Then
                            ' Report-type codes 1 to 3 have descriptions; anything else leaves the
                            ' cell empty.
                            If xmlReader.Value = 1 Then
                                shtEXL.Cells(K + 1, l) = "דחייה ברמת קובץ"
                            ElseIf xmlReader.Value = 2 Then
                                shtEXL.Cells(K + 1, l) = " אישור על תקינות מלאה של קובץ ללא פירוט רשומות"
                            ElseIf xmlReader.Value = 3 Then
                                shtEXL.Cells(K + 1, l) = "קליטה חלקית של הקובץ ופירוט הרשומות השגויות"
                            End If

                        End If
                        'KAMUT-RESHUMOT-TKINOT
                        If prevSug = "KAMUT-RESHUMOT-TKINOT" Then
                            ' The counts are written without an apostrophe, so Excel treats them
                            ' like typed input and may store them as numbers, unlike the prefixed
                            ' identifiers.
                            shtEXL.Cells(K + 1, l) = xmlReader.Value
                        End If
                        'KAMUT-RESHUMOT-KOLEL
                        If prevSug = "KAMUT-RESHUMOT-KOLEL" Then
                            shtEXL.Cells(K + 1, l) = xmlReader.Value
                        End If
                    End If

                    ' File-level error codes 1 to 12 and 15 to 17 have descriptions; 13, 14 and
                    ' any other value leave the cell empty.
                    If prevKod = "MashovBeramatKovetz" Then
                        If prevSug = "" Then
                        End If
                        'KOD-SHGIHA
                        If prevSug = "KOD-SHGIHA" Then
                            If xmlReader.Value = 1 Then
                                shtEXL.Cells(K + 1, l) = "שם קובץ לא תקין"

                            ElseIf xmlReader.Value = 2 Then
                                shtEXL.Cells(K + 1, l) = "קובץ לא קריא"
                            ElseIf xmlReader.Value = 3 Then
                                shtEXL.Cells(K + 1, l) = "מבנה קובץ לא חוקי"
                            ElseIf xmlReader.Value = 4 Then
                                shtEXL.Cells(K + 1, l) = "היררכיה ראשית בקובץ לא תקינה"
                            ElseIf xmlReader.Value = 5 Then
                                shtEXL.Cells(K + 1, l) = "אישור על קבלת הודעת שגיאה ברמת הקובץ"
                            ElseIf xmlReader.Value = 6 Then
                                shtEXL.Cells(K + 1, l) = "כמות רשומות לא מתאימה לרשומת ביקורת"
                            ElseIf xmlReader.Value = 7 Then
                                shtEXL.Cells(K + 1, l) = "סך הכל הפרשה לא מתאים לרשומת סגירה"
                            ElseIf xmlReader.Value = 8 Then
                                shtEXL.Cells(K + 1, l) = "כמות קבצים חודשית גדולה מהמוגדר לשולח"
                            ElseIf xmlReader.Value = 9 Then
                                shtEXL.Cells(K + 1, l) = "תאריך קובץ מוקדם או שווה לתאריך קובץ קודם שנקלט במסלקה"
                            ElseIf xmlReader.Value = 10 Then
                                shtEXL.Cells(K + 1, l) = "תאריך קובץ מוקדם מדי"
                            ElseIf xmlReader.Value = 11 Then
                                shtEXL.Cells(K + 1, l) = "תאריך קובץ עתידי"
                            ElseIf xmlReader.Value = 12 Then
                                shtEXL.Cells(K + 1, l) = "הסיכומים אינם תואמים את הדיווח"
                            ElseIf xmlReader.Value = 15 Then
                                shtEXL.Cells(K + 1, l) = "אישור קבלת קובץ תקין"
                            ElseIf xmlReader.Value = 16 Then
                                shtEXL.Cells(K + 1, l) = "כמות רשומות משוב א לא מתאימה לקובץ עליו עונים"
                            ElseIf xmlReader.Value = 17 Then
                                shtEXL.Cells(K + 1, l) = "קובץ ZIP לא נפתח / לא קריא"
                            End If

                        End If
                    End If

                    ' The error detail is free text and is copied as it is.
                    If prevKod = "PerutShgihaBeramatKovetz" Then
                        If prevSug = "" Then
                        End If
                        If prevSug = "PERUT-SHGIHA-BERAMAT-KOVETZ" Then
                            shtEXL.Cells(K + 1, l) = xmlReader.Value
                        End If
                    End If

                    If prevKod = "MashovBeramatReshuma" Then
                        If prevSug = "" Then
                        End If
                        'MISPAR-MISLAKA
                        If prevSug = "MISPAR-MISLAKA" Then
                            shtEXL.Cells(K + 1, l) = xmlReader.Value
                        End If
                        'MISPAR-MEZAHE-RESHUMA
                        If prevSug = "MISPAR-MEZAHE-RESHUMA" Then
                            shtEXL.Cells(K + 1, l) = "'" & xmlReader.Value
                        End If
                        'STATUS-RESHUMA
                        If prevSug = "STATUS-RESHUMA" Then
                            ' Record status codes 1 to 7 have descriptions; other values leave the
                            ' status cell empty.
                            If xmlReader.Value = 1 Then
                                shtEXL.Cells(K + 1, l) = "נקלט תקין"

                            ElseIf xmlReader.Value = 2 Then
                                shtEXL.Cells(K + 1, l) = "לא נקלט"
                            ElseIf xmlReader.Value = 3 Then
                                shtEXL.Cells(K + 1, l) = "תזכורת"
                            ElseIf xmlReader.Value = 4 Then
                                shtEXL.Cells(K + 1, l) = "התראה ראשונה"
                            ElseIf xmlReader.Value = 5 Then
                                shtEXL.Cells(K + 1, l) = "התראה שנייה"
                            ElseIf xmlReader.Value = 6 Then
                                shtEXL.Cells(K + 1, l) = "התראה שלישית"
                            ElseIf xmlReader.Value = 7 Then
                                shtEXL.Cells(K + 1, l) = "התראה על איכות מידע"
                            End If

                        End If
                        'KOD-SHGIHA-BERAMAT-RESHUMA
                        If prevSug = "KOD-SHGIHA-BERAMAT-RESHUMA" Then
                            ' Record-level error codes form a sparse list between 100 and 126. A
                            ' code not listed leaves the cell empty, so a new code needs its own
                            ' ElseIf here.
                            If xmlReader.Value = 100 Then
                                shtEXL.Cells(K + 1, l) = "מספר ת.ז לא תקין ברמה הטכנית"
                            ElseIf xmlReader.Value = 102 Then
                                shtEXL.Cells(K + 1, l) = "לא צורף מסמך/טופס"
                            ElseIf xmlReader.Value = 105 Then
                                shtEXL.Cells(K + 1, l) = "אחר"
                            ElseIf xmlReader.Value = 110 Then
                                shtEXL.Cells(K + 1, l) = "לא התקבל היזון חוזר ראשוני שלב א"
                            ElseIf xmlReader.Value = 111 Then
                                shtEXL.Cells(K + 1, l) = "לא התקבלה תשובת יצרן שלב ב"
                            ElseIf xmlReader.Value = 117 Then
                                shtEXL.Cells(K + 1, l) = "מידע מגוף מוסדי מסויים בגין פעולה 9201 לא התקבל החודש מיצרן"
                            ElseIf xmlReader.Value = 118 Then
                                shtEXL.Cells(K + 1, l) = "בקשה 9201 נסגרה באופן יזום על ידי המסלקה"
                            ElseIf xmlReader.Value = 119 Then
                                shtEXL.Cells(K + 1, l) = "לא התקבל היזון חוזר מסכם"
                            ElseIf xmlReader.Value = 120 Then
                                shtEXL.Cells(K + 1, l) = "לא התקבל היזון חוזר מסכם חודשי"
                            ElseIf xmlReader.Value = 121 Then
                                shtEXL.Cells(K + 1, l) = "לא התקבל היזון חוזר מסכם שנתי"
                            ElseIf xmlReader.Value = 122 Then
                                shtEXL.Cells(K + 1, l) = "בקשת פקודוקציה נסגרה באופן יזום על ידי מסלקה"
                            ElseIf xmlReader.Value = 123 Then
                                shtEXL.Cells(K + 1, l) = "לא התקבל דוח גריעה"
                            ElseIf xmlReader.Value = 124 Then
                                shtEXL.Cells(K + 1, l) = "מידע בגין בקשת פרודוקציה לא התקבל החודש מיצרן"
                            ElseIf xmlReader.Value = 125 Then
                                shtEXL.Cells(K + 1, l) = "התקבלו תשובות סותרות ממוקדים שונים של אותו יצרן לבקשה"
                            ElseIf xmlReader.Value = 126 Then
                                shtEXL.Cells(K + 1, l) = "לא התקבל היזון חוזר מסכם שבועי"
                            End If
                        End If
                    End If


                    ' The producer's answer is one of the 1000-range or 1100-range codes below.
                    If prevKod = "MaaneMiYazran" Then
                        If prevSug = "" Then
                        End If
                        'MAANE-BERAMAT-RESHUMA
                        If prevSug = "MAANE-BERAMAT-RESHUMA" Then
                            ' Answer codes from 1001 upward and from 1101 to 1105 are matched one
                            ' by one. Codes without a text here leave the value cell empty.
                            If xmlReader.Value = 1001 Then
                                shtEXL.Cells(K + 1, l) = "עמית לא מוכר במערכת"
                            ElseIf xmlReader.Value = 1002 Then
                                shtEXL.Cells(K + 1, l) = "לעמית אין זכויות במערכת"
                            ElseIf xmlReader.Value = 1003 Then
                                shtEXL.Cells(K + 1, l) = "מעסיק לא קיים"
                            ElseIf xmlReader.Value = 1004 Then
                                shtEXL.Cells(K + 1, l) = "מספר חשבון לא קיים"
                            ElseIf xmlReader.Value = 1005 Then
                                shtEXL.Cells(K + 1, l) = "מספר חשבון לא תואם מספר ת.ז"
                            ElseIf xmlReader.Value = 1006 Then
                                shtEXL.Cells(K + 1, l) = "חשבון מבוטל"
                            ElseIf xmlReader.Value = 1007 Then
                                shtEXL.Cells(K + 1, l) = "לא קיים ייפוי כח לבעל רישיון"
                            ElseIf xmlReader.Value = 1008 Then
                                shtEXL.Cells(K + 1, l) = "עובד חתום על סעיף 14"
                            ElseIf xmlReader.Value = 1009 Then
                                shtEXL.Cells(K + 1, l) = "טופס לא חתום"
                            ElseIf xmlReader.Value = 1010 Then
                                shtEXL.Cells(K + 1, l) = "מספר קידוד אחיד שגוי"
                            ElseIf xmlReader.Value = 1011 Then
                                shtEXL.Cells(K + 1, l) = "אחר"
                            ElseIf xmlReader.Value = 1012 Then
                                shtEXL.Cells(K + 1, l) = "קיים ייפוי כח לסוכן אחר"
                            ElseIf xmlReader.Value = 1013 Then
                                shtEXL.Cells(K + 1, l) = "לא רשומות לזכות העמית זכויות לעניין כספי פיצויים"
                            ElseIf xmlReader.Value = 1014 Then
                                shtEXL.Cells(K + 1, l) = "בקשה למתן ייפוי כח (פעולה 1700) אושרה על ידי יצרן"
                            ElseIf xmlReader.Value = 1015 Then
                                shtEXL.Cells(K + 1, l) = "בקשה למתן ייפוי כח (פעולה 1700) נדחתה על ידי יצרן"
                            ElseIf xmlReader.Value = 1016 Then
                                shtEXL.Cells(K + 1, l) = "טיפול בבקשת 9201 הופסק באופן יזום על ידי גוף מוסדי"
                            ElseIf xmlReader.Value = 1017 Then
                            ElseIf xmlReader.Value = 1018 Then
                                shtEXL.Cells(K + 1, l) = "מנתונים המצויים בידינו עולה כי העמית לגביו מבוקש המידע נפטר"
                            ElseIf xmlReader.Value = 1019 Then
                                shtEXL.Cells(K + 1, l) = "עמית מקבל קצבה"
                            ElseIf xmlReader.Value = 1020 Then
                                shtEXL.Cells(K + 1, l) = "הטפסים התקבלו והועברו לטיפול"
                            ElseIf xmlReader.Value = 1021 Then
                                shtEXL.Cells(K + 1, l) = "לא ניתן לבצע את הטיפול בבקשה לפי הטפסים שהתקבלו"
                            ElseIf xmlReader.Value = 1022 Then
                                shtEXL.Cells(K + 1, l) = "לא ניתן לעדכן פרטי הורה נתמך"
                            ElseIf xmlReader.Value = 1023 Then
                                shtEXL.Cells(K + 1, l) = "לא התקבלו כל המסמכים הנדרשים "
                            ElseIf xmlReader.Value = 1024 Then
                                shtEXL.Cells(K + 1, l) = "למפיץ אין הסכם מול יצרן"
                            ElseIf xmlReader.Value = 1025 Then
                                shtEXL.Cells(K + 1, l) = "בקשת ביטול יפוי כוח נדחתה על ידי יצרן"
                            ElseIf xmlReader.Value = 1026 Then
                                shtEXL.Cells(K + 1, l) = "בקשת ביטול יפוי כוח טופלה על ידי יצרן"
                            ElseIf xmlReader.Value = 1027 Then
                                shtEXL.Cells(K + 1, l) = "הפרטים עודכנו"
                            ElseIf xmlReader.Value = 1028 Then
                                shtEXL.Cells(K + 1, l) = "לא ניתן לבצע את הבקשה , הכייסוי הביטוחי נרכש ממבטח חיצוני,לפי תקנות הפיקוח על שרותים פיננסיים,קופת גמל,כיסויים ביטוחיים בקופת גמל, תשע''ג,2013"
                            ElseIf xmlReader.Value = 1029 Then
                                shtEXL.Cells(K + 1, l) = "הבקשה נדחתה עקב אי התאמה בין הממשק לטופס המצורף"
                            ElseIf xmlReader.Value = 1030 Then
                                shtEXL.Cells(K + 1, l) = "טיפול בבקשת פרודוקציה מתמשכת (2100/1, 2200/1, 2300/1, 2400/1) הופסקה באופן יזום על ידי גוף מוסדי"
                            ElseIf xmlReader.Value = 1031 Then
                                shtEXL.Cells(K + 1, l) = "בקשת מפיץ  לביטול דוח פרודוקציה  אושרה 2500"
                            ElseIf xmlReader.Value = 1032 Then
                                shtEXL.Cells(K + 1, l) = "לא ניתן לספק דוח פרודוקציה עבור המפיץ הפונה"
                            ElseIf xmlReader.Value = 1033 Then
                                shtEXL.Cells(K + 1, l) = "בקשת מפיץ  לביטול דוח פרודוקציה לא אושרה"
                            ElseIf xmlReader.Value = 1101 Then
                                shtEXL.Cells(K + 1, l) = "לעמית אין קרן בסטטוס עמית לא מפקיד"
                            ElseIf xmlReader.Value = 1102 Then
                                shtEXL.Cells(K + 1, l) = "קיים מוצר בסטטוס עמית לא מפקיד בקרן מקיפה בלבד"
                            ElseIf xmlReader.Value = 1103 Then
                                shtEXL.Cells(K + 1, l) = "קיים מוצר בסטטוס עמית לא מפקיד בקרן כללית בלבד"
                            ElseIf xmlReader.Value = 1104 Then
                                shtEXL.Cells(K + 1, l) = "קיים מוצר בסטטוס עמית לא מפקיד בקרן מקיפה ובקרן כללית"
                            ElseIf xmlReader.Value = 1105 Then
                                shtEXL.Cells(K + 1, l) = "לא קיים נספח ד' והטופס שהועבר אינו חתום"

                            End If
                        End If
                    End If

                    ' The record-level error detail is free text, copied the same way as the
                    ' file-level detail.
                    If prevKod = "PerutShgihaBeramatReshuma" Then
                        If prevSug = "" Then
                        End If
                        If prevSug = "PERUT-SHGIHA-BERAMAT-RESHUMA" Then
                            shtEXL.Cells(K + 1, l) = xmlReader.Value
                        End If
                    End If

                ' End tags change nothing. prevKod and prevSug keep their values until the next
                ' matching start tag replaces them.
                Case Xml.XmlNodeType.EndElement

            End Select


        Loop
        ' The sheet is made active again before it is handed on, so it is the sheet shown in the
        ' workbook window.
        shtEXL.Activate()
        xmlReader.Close()
        ' ShmiratKovezHizun gets the filled sheet while Excel is still running. The Finally block
        ' then closes the workbook and quits Excel, so any use of the sheet has to be finished
        ' within this call.
        ShmiratKovezHizun(shtEXL)

        Finally
        ' Also when reading or saving fails, the reader is closed and Excel is shut down.
        xmlReader.Close()
        ' The workbook is closed before Excel quits. DisplayAlerts was turned off earlier, so no
        ' prompt appears at this point.
        wkbEXL.Close()
        appEXL.Quit()

        ' Each of the three COM references, application, workbook and sheet, is handed to
        ' releaseObject after Excel has quit.
        releaseObject(appEXL)
        releaseObject(wkbEXL)
        releaseObject(shtEXL)
        End Try
        ' This runs only when the Try block finished without an exception. The .xls name is
        ' checked before .xlsx, so if both files exist the .xls one is opened; Process.Start hands
        ' the path to the shell, which uses the program associated with that extension.
        If System.IO.File.Exists(Application.StartupPath & "\Hizun.xls") Then
            System.Diagnostics.Process.Start(Application.StartupPath & "\Hizun.xls")
        ElseIf System.IO.File.Exists(Application.StartupPath & "\Hizun.xlsx") Then
            System.Diagnostics.Process.Start(Application.StartupPath & "\Hizun.xlsx")
        End If
    End Sub
End Class
