' Shared module for a desktop client that talks to a web service: it picks the Hebrew and English
' keyboard layouts and turns the service's ErrorInfo and ReportReference results into
' Hebrew/English text. The display methods all build a message string and append it to FileResult
' in the user's Documents folder, and only DisplayErr can show a message box instead. Module-level
' fields carry state between callers and these helpers; for example DisplayErrFrm126 reads
' reporttypeDev to choose its success text. The module also deletes the files in a folder, creates
' a DAO engine object, and reads a path value from a password-protected Access table.
Imports WindowsApplication1.ServiceReference1
Imports System.Text
Imports System.IO
Module Module1
#Region "connect to MDB"
    ''' <summary>
    ''' Read by DisplayErrFrm126: when it holds exactly "126", the success text also lists the
    ''' business details and the closing reference.
    ''' </summary>
    Public reporttypeDev As String
    Public StPathfileSend2 As String
    Public JustfileName2 As String
    Public ChkReport100Monthly As Boolean

#End Region
#Region "cbLanguage_SelectedIndexChanged"
    'סט עברית כשפה ראשית ואנגלית כמשניה
    Public HebrewInput As InputLanguage
    ''' <summary>
    ''' Both fields stay Nothing until SetNewCurrentLanguage has run, so callers must run it before
    ''' switching layouts.
    ''' </summary>
    Public EnglishInput As InputLanguage
    ''' <summary>
    ''' Private module property that every display method resets to Cursors.Default before it builds
    ''' its output.
    ''' </summary>
    Private Property Cursor As Cursor

    ''' <summary>
    ''' Both fields start as the current layout, as a fallback, and then the installed layouts are
    ''' scanned. A later match overwrites an earlier one, so the last he-IL or en-US entry wins. For
    ''' example, with only en-US installed, EnglishInput becomes that layout and HebrewInput keeps
    ''' the current one.
    ''' </summary>
    Public Sub SetNewCurrentLanguage()
        ' To handle occurrences where there may not be
        ' an input language for a specific writing system...
        HebrewInput = InputLanguage.CurrentInputLanguage
        EnglishInput = InputLanguage.CurrentInputLanguage
        Dim i As Integer
        ' To reset all languages back to default,
        ' use the InputLanguage.DefaultInputLanguage property.
        For i = 0 To InputLanguage.InstalledInputLanguages.Count - 1

            ' Exact, case-sensitive tag comparison, so a neutral tag such as "he" does not match.
            If InputLanguage.InstalledInputLanguages(i).Culture.IetfLanguageTag = "he-IL" Then
                HebrewInput = InputLanguage.InstalledInputLanguages.Item(i)
            Else

                ' Tested only in the Else branch, so one installed layout can fill at most one of
                ' the two fields.
                If InputLanguage.InstalledInputLanguages(i).Culture.IetfLanguageTag = "en-US" Then
                    EnglishInput = InputLanguage.InstalledInputLanguages.Item(i)
                End If
            End If
        Next
    End Sub
#End Region

#Region "Conastant Declarations"

#Region "User - Sensitive Data"

#Region "Production"

    Public Const ConstLoginName = "<LOGIN-NAME>"
    Public Const ConstPassword = "<PASSWORD>"
    Public Const ConstLoginId = "<LOGIN-ID>"
    Public Const ConstIsProductionFalse = False
    Public Const ConstIsProductionTrue = True
    Public Const ConstCheckSum = ""

#End Region
#End Region
    'public Const
    Public Const ConstSoftwareDescription = "שכר דוגמה"
    Public Const ConstAppVersion = "1.39"
    Public Const ConstCompanySoftwareName = "חברת דוגמה"
    Public Const ConstSoftwareCodeId = "<SOFTWARE-CODE-ID>"

    ''' <summary>
    ''' Evaluated once when the module is first used, so later changes to the Documents location are
    ''' not picked up during the run.
    ''' </summary>
    Public mydocpath As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & Path.DirectorySeparatorChar
    ''' <summary>
    ''' The shared append-only log that every Display method writes to; StreamWriter creates it on
    ''' the first write if it is missing.
    ''' </summary>
    Public FileResult As String = mydocpath & "\FileResult.Txt"
    Public DevoahCredit As String = ""
    Public ApplicationExecutablePath As String = ""
    Public DevKind As String = ""
    Public ProperReporting As Boolean = False

#End Region
    ''' <summary>
    ''' Formats one service result; MsgShow chooses the output, either a message box when True or an
    ''' appended, timestamped entry in FileResult when False, never both.
    ''' </summary>
    Public Sub DisplayErr(ByVal errorInfo As WindowsApplication1.ServiceReference1.ErrorInfo, ByVal MsgShow As Boolean)
        Dim ErrorStr As New StringBuilder
        ' A missing ErrorInfo is replaced by a new instance, so the property reads below never
        ' dereference Nothing.
        If errorInfo Is Nothing OrElse IsDBNull(errorInfo) = True Then
            errorInfo = New WindowsApplication1.ServiceReference1.ErrorInfo
        End If
        Cursor = Cursors.Default
        ' Exists = False is the success path, but cautions are still reported there, so a
        ' successful call can still carry warnings.
        If errorInfo.Exists = False Then
            ErrorStr.Append("*** עבר בהצלחה ***")
            If errorInfo.CautionExist = True Then
                ErrorStr.Append(vbCrLf & "***  התראה  CAUTION ****" & vbCrLf)
                ErrorStr.Append("Caution Description :")
                ErrorStr.Append(errorInfo.CautionDescription)
            End If
        Else

            ErrorStr.Append("*** תקלה ***" & vbCrLf)
            ErrorStr.Append("Id: ")
            ErrorStr.Append(errorInfo.Id)
            ErrorStr.Append(vbCrLf)
            ErrorStr.Append("Number: ")
            ErrorStr.Append(errorInfo.Number)
            ErrorStr.Append(vbCrLf)
            ErrorStr.Append("Description: ")
            ErrorStr.Append(errorInfo.Description)
            ErrorStr.Append(vbCrLf)
            ErrorStr.Append("SuggestedSolution: ")
            ErrorStr.Append(errorInfo.SuggestedSolution)
            ErrorStr.Append(vbCrLf)
            ErrorStr.Append("Source: ")
            ErrorStr.Append(errorInfo.Source)
            ErrorStr.Append("SystemErrors: ")
            ErrorStr.Append(errorInfo.SystemErrors)
            If errorInfo.CautionExist = True Then
                ErrorStr.Append(vbCrLf & "*** Caution ****" & vbCrLf)
                ErrorStr.Append("Caution Description :")
                ErrorStr.Append(errorInfo.CautionDescription)
            End If
        End If
        If MsgShow = False Then
            ' Append mode with Encoding.Default writes the Hebrew text in the machine's ANSI code
            ' page, so readers of the file must use the same code page.
            Dim MyWriter = New StreamWriter(FileResult, True, Encoding.Default)
            Dim sMyStr As String = ErrorStr.ToString()
            MyWriter.Write(sMyStr)
            MyWriter.Write(vbCrLf)
            ' Day-first date and 24-hour time, built from two separate reads of the clock, so an
            ' entry written exactly at midnight can pair one day's date with the next day's time.
            MyWriter.Write("תאריך: " & (Format(Date.Today, "dd/MM/yyyy") & "    שעה: " & Format(TimeOfDay, "HH:mm:ss")))
            MyWriter.Write(vbCrLf)
            MyWriter.Write(vbCrLf)
            MyWriter.Write(vbCrLf)
            MyWriter.Close()
        End If
        If MsgShow = True Then
            Dim dialogResult As DialogResult = DialogResult.None
            ' RightAlign suits the right-to-left Hebrew text; the returned DialogResult is not
            ' acted on.
            dialogResult = MessageBox.Show(ErrorStr.ToString(), "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End If
    End Sub

    ''' <summary>
    ''' Same text as DisplayErr, except that failures also name the business, and the result always
    ''' goes to FileResult with no dialog. ReportData.Business is read only on the failure path, so
    ''' it must be non-null whenever errorInfo.Exists is True.
    ''' </summary>
    Public Sub DisplayErrFrm(ByVal errorInfo As WindowsApplication1.ServiceReference1.ErrorInfo, ByVal ReportData As WindowsApplication1.ServiceReference1.ReportData)
        Dim ErrorStr As New StringBuilder

        If errorInfo Is Nothing OrElse IsDBNull(errorInfo) = True Then
            errorInfo = New WindowsApplication1.ServiceReference1.ErrorInfo
        End If

        Cursor = Cursors.Default
        If errorInfo.Exists = False Then
            ErrorStr.Append("*** עבר בהצלחה ***")

            If errorInfo.CautionExist = True Then
                ErrorStr.Append(vbCrLf & "***  התראה  CAUTION ****" & vbCrLf)

                ErrorStr.Append("Caution Description :")
                ErrorStr.Append(errorInfo.CautionDescription)
            End If
        Else

            ErrorStr.Append("*** תקלה ***" & vbCrLf)

            ErrorStr.Append("מספר תיק ניכווים: ")
            ErrorStr.Append(ReportData.Business.IdNumber & vbCrLf)
            ErrorStr.Append("שם חברה: ")
            ErrorStr.Append(ReportData.Business.Name & vbCrLf)
            ErrorStr.Append("Id: ")
            ErrorStr.Append(errorInfo.Id)
            ErrorStr.Append(vbCrLf)
            ErrorStr.Append("Number: ")
            ErrorStr.Append(errorInfo.Number)
            ErrorStr.Append(vbCrLf)
            ErrorStr.Append("Description: ")
            ErrorStr.Append(errorInfo.Description)
            ErrorStr.Append(vbCrLf)
            ErrorStr.Append("SuggestedSolution: ")
            ErrorStr.Append(errorInfo.SuggestedSolution)
            ErrorStr.Append(vbCrLf)
            ErrorStr.Append("Source: ")
            ErrorStr.Append(errorInfo.Source)
            ErrorStr.Append("SystemErrors: ")
            ErrorStr.Append(errorInfo.SystemErrors)
            If errorInfo.CautionExist = True Then

                ErrorStr.Append(vbCrLf & "*** Caution ****" & vbCrLf)
                ErrorStr.Append("Caution Description :")
                ErrorStr.Append(errorInfo.CautionDescription)

            End If
        End If

        Dim MyWriter = New StreamWriter(FileResult, True, Encoding.Default)
        Dim sMyStr As String = ErrorStr.ToString()
        MyWriter.Write(sMyStr)
        MyWriter.Write(vbCrLf)
        MyWriter.Write("תאריך: " & (Format(Date.Today, "dd/MM/yyyy") & "    שעה: " & Format(TimeOfDay, "HH:mm:ss")))
        MyWriter.Write(vbCrLf)
        MyWriter.Write(vbCrLf)
        MyWriter.Write(vbCrLf)
        MyWriter.Close()
        Dim dialogResult As DialogResult = DialogResult.None
    End Sub


    ''' <summary>
    ''' Like DisplayErrFrm, but on success it reads the module field reporttypeDev. When that is
    ''' "126", ReportData.Business and reportReference must both be non-null, because their
    ''' IdNumber, Name and CloseReference go into the text; any other value gives the generic
    ''' success line.
    ''' </summary>
    Public Sub DisplayErrFrm126(ByVal errorInfo As WindowsApplication1.ServiceReference1.ErrorInfo, ByVal ReportData As WindowsApplication1.ServiceReference1.ReportData, ByVal reportReference As WindowsApplication1.ServiceReference1.ReportReference)
        Dim ErrorStr As New StringBuilder
        If errorInfo Is Nothing OrElse IsDBNull(errorInfo) = True Then
            errorInfo = New WindowsApplication1.ServiceReference1.ErrorInfo
        End If
        Cursor = Cursors.Default
        If errorInfo.Exists = False Then

            If reporttypeDev = "126" Then

                ErrorStr.Append("*** שודר 126 בהצלחה ***")
                ErrorStr.Append(vbCrLf & "מספר תיק ניכווים: ")
                ErrorStr.Append(ReportData.Business.IdNumber & vbCrLf)
                ErrorStr.Append("שם חברה: ")
                ErrorStr.Append(ReportData.Business.Name & vbCrLf)
                ErrorStr.Append("אסמכתא: ")
                ErrorStr.Append(reportReference.CloseReference)
            Else
                ErrorStr.Append("*** עבר בהצלחה ***")
            End If
            If errorInfo.CautionExist = True Then
                ErrorStr.Append(vbCrLf & "***  התראה  CAUTION ****" & vbCrLf)
                ErrorStr.Append("Caution Description :")
                ErrorStr.Append(errorInfo.CautionDescription)
            End If
        Else

            ' Failure text is the same as in DisplayErrFrm, so both methods produce matching log
            ' entries for errors.
            ErrorStr.Append("*** תקלה ***" & vbCrLf)
            ErrorStr.Append("מספר תיק ניכווים: ")
            ErrorStr.Append(ReportData.Business.IdNumber & vbCrLf)
            ErrorStr.Append("שם חברה: ")
            ErrorStr.Append(ReportData.Business.Name & vbCrLf)
            ErrorStr.Append("Id: ")
            ErrorStr.Append(errorInfo.Id)
            ErrorStr.Append(vbCrLf)
            ErrorStr.Append("Number: ")
            ErrorStr.Append(errorInfo.Number)
            ErrorStr.Append(vbCrLf)
            ErrorStr.Append("Description: ")
            ErrorStr.Append(errorInfo.Description)
            ErrorStr.Append(vbCrLf)
            ErrorStr.Append("SuggestedSolution: ")
            ErrorStr.Append(errorInfo.SuggestedSolution)
            ErrorStr.Append(vbCrLf)
            ErrorStr.Append("Source: ")
            ErrorStr.Append(errorInfo.Source)
            ErrorStr.Append("SystemErrors: ")
            ErrorStr.Append(errorInfo.SystemErrors)
            If errorInfo.CautionExist = True Then
                ErrorStr.Append(vbCrLf & "*** Caution ****" & vbCrLf)
                ErrorStr.Append("Caution Description :")
                ErrorStr.Append(errorInfo.CautionDescription)
            End If
        End If
        Dim MyWriter = New StreamWriter(FileResult, True, Encoding.Default)
        Dim sMyStr As String = ErrorStr.ToString()
        MyWriter.Write(sMyStr)
        MyWriter.Write(vbCrLf)
        MyWriter.Write("תאריך: " & (Format(Date.Today, "dd/MM/yyyy") & "    שעה: " & Format(TimeOfDay, "HH:mm:ss")))
        MyWriter.Write(vbCrLf)
        MyWriter.Write(vbCrLf)
        MyWriter.Write(vbCrLf)
        MyWriter.Close()
        Dim dialogResult As DialogResult = DialogResult.None

    End Sub

    ''' <summary>
    ''' Writes to FileResult only when the credit deal has a BTL payment reference; otherwise
    ''' nothing is logged at all. ReportReference.CreditDeal must be non-null even to make that
    ''' check, and unlike the other methods no date/time line is added.
    ''' </summary>
    Public Sub DisplayCreditRef(ByVal ReportReference As WindowsApplication1.ServiceReference1.ReportReference)
        Cursor = Cursors.Default
        If Not String.IsNullOrEmpty(ReportReference.CreditDeal.BTLPaymentReference) Then
            ' String.Format renders Payment, PaymentDate and the other non-string values with the
            ' current culture, so their look in the log follows the machine's regional settings.
            Dim sb As String = "*** עבר בהצלחה ***" & vbCrLf & _
               String.Format("    אסמכתת דיווח של ביטוח לאומי: {0}" & vbCrLf, ReportReference.CloseReference) & _
               String.Format("    אסמכתת תשלום של ביטוח לאומי: {0}" & vbCrLf, ReportReference.CreditDeal.BTLPaymentReference) & _
               String.Format("    אסמכתת המשתמש: {0}" & vbCrLf, ReportReference.CreditDeal.ClientReference) & _
               String.Format("    מספר חברת האשראי: {0}" & vbCrLf, ReportReference.CreditDeal.CreditCardToDebbit.CreditCardCompanyId) & _
               String.Format("    שם חברת האשראי: {0}" & vbCrLf, ReportReference.CreditDeal.CreditCardToDebbit.CreditCardCompanyName) & _
               String.Format("    אסמכתת תשלום של חברת האשראי: {0}" & vbCrLf, ReportReference.CreditDeal.CreditPaymentReference) & _
               String.Format("    ארבע ספרות אחרונות של מספר כרטיס: {0}" & vbCrLf, ReportReference.CreditDeal.Last4Digits) & _
               String.Format("    סכום התשלום: {0}" & vbCrLf, ReportReference.CreditDeal.Payment) & _
               String.Format("    תאריך התשלום: {0}" & vbCrLf, ReportReference.CreditDeal.PaymentDate) & _
               String.Format("    קוד תשלומים: {0}" & vbCrLf, ReportReference.CreditDeal.PaymentsCode) & _
               String.Format("    סכום התשלום הראשון: {0}" & vbCrLf, ReportReference.CreditDeal.FirstPayment) & _
               String.Format("    סכום יתר התשלומים: {0}" & vbCrLf, ReportReference.CreditDeal.RestOfPayments) & _
               String.Format("    מזהה מוטב - מספר תיק או זהות: {0}" & vbCrLf, ReportReference.CreditDeal.PayeeId)

            ' CreditDeal.ErrorInfo must be non-null here; caution text is appended only after the
            ' payment details.
            If ReportReference.CreditDeal.ErrorInfo.CautionExist Then
                sb += vbCrLf + "*** Caution ****" + vbCrLf + "Caution Description :" + ReportReference.CreditDeal.ErrorInfo.CautionDescription
            End If
            Dim MyWriter = New StreamWriter(FileResult, True, Encoding.Default)
            Dim sMyStr As String = sb.ToString()
            MyWriter.Write(sMyStr)
            MyWriter.Write(vbCrLf)
            MyWriter.Write(vbCrLf)
            MyWriter.Write(vbCrLf)
            MyWriter.Close()
            Dim dialogResult As DialogResult = DialogResult.None

        End If
    End Sub
    ''' <summary>
    ''' Always logs a success header, then the report code, business id and name. The closing
    ''' reference is added only when it is non-empty and cautions only when flagged, so
    ''' ReportReference.ErrorInfo and reportData.Business must both be non-null.
    ''' </summary>
    Public Sub DisplayReportRef(ByVal ReportReference As WindowsApplication1.ServiceReference1.ReportReference, ByVal reportData As WindowsApplication1.ServiceReference1.ReportData)
        Dim sb As String = "*** עבר בהצלחה ***"
        sb += "" + vbCrLf

        ' The & operator converts reportData.Code to text whatever its type, which lets it be
        ' joined straight into the message.
        sb += "קוד דיווח: " & reportData.Code & vbCrLf & "מספר תיק ניכויים: " & reportData.Business.IdNumber & vbCrLf & "שם חברה: " & reportData.Business.Name

        If Not String.IsNullOrEmpty(ReportReference.CloseReference) Then

            sb += vbCrLf + "אסמכתת דיווח של ביטוח לאומי" + vbCrLf + ReportReference.CloseReference

        End If
        If ReportReference.ErrorInfo.CautionExist Then
            sb += vbCrLf & "הדוח נמצא עם ההתראות הבאות: " & vbCrLf & ReportReference.ErrorInfo.CautionDescription

        End If
        Cursor = Cursors.Default
        Dim MyWriter = New StreamWriter(FileResult, True, Encoding.Default)

        Dim sMyStr As String = sb.ToString()
        MyWriter.Write(sMyStr)
        MyWriter.Write(vbCrLf)
        MyWriter.Write("תאריך: " & (Format(Date.Today, "dd/MM/yyyy") & "    שעה: " & Format(TimeOfDay, "HH:mm:ss")))
        MyWriter.Write(vbCrLf)
        MyWriter.Write(vbCrLf)
        MyWriter.Write(vbCrLf)
        MyWriter.Close()
        Dim dialogResult As DialogResult = DialogResult.None

    End Sub

    ''' <summary>
    ''' Logs the bank payment details with no emptiness check and no date/time line, so
    ''' ReportReference.BankDeal must be non-null for every call.
    ''' </summary>
    Public Sub DisplayBankRef(ByVal ReportReference As WindowsApplication1.ServiceReference1.ReportReference)
        Dim sb As String = "*** עבר בהצלחה ***" + vbCrLf + " :אסמכתת דיווח של ביטוח לאומי" + vbCrLf
        sb += ReportReference.CloseReference + vbCrLf +
        String.Format("    אסמכתת המשתמש: {0}", ReportReference.BankDeal.ClientReference) + vbCrLf +
        String.Format("    ארבע ספרות אחרונות של מספר חשבון: {0}", ReportReference.BankDeal.Last4Digits) + vbCrLf +
        String.Format("    סכום התשלום: {0}", ReportReference.BankDeal.Payment) + vbCrLf +
        String.Format("    תאריך התשלום: {0}", ReportReference.BankDeal.PaymentDate) + vbCrLf +
        String.Format("    מזהה מוטב - מספר תיק או זהות: {0}", ReportReference.BankDeal.PayeeId)

        Cursor = Cursors.Default
        Dim MyWriter = New StreamWriter(FileResult, True, Encoding.Default)

        Dim sMyStr As String = sb.ToString()
        MyWriter.Write(sMyStr)
        MyWriter.Write(vbCrLf)
        MyWriter.Write(vbCrLf)
        MyWriter.Write(vbCrLf)
        MyWriter.Close()
        Dim dialogResult As DialogResult = DialogResult.None
    End Sub

    ''' <summary>
    ''' Deletes only the top-level files of the folder; subfolders and their contents stay. Any
    ''' failure (missing folder, locked or read-only file) ends the loop at that entry and shows a
    ''' message box, and files deleted before that point stay deleted.
    ''' </summary>
    Public Sub DeleteFilesInFolder(ByVal StPathfileSend As String)
        Try
            Dim strEntries() As String
            ' Returns full paths of both files and folders, which is why each entry is checked
            ' against Directory.Exists below.
            strEntries = Directory.GetFileSystemEntries(StPathfileSend)

            Dim strEntry As String

            For Each strEntry In strEntries
                'only files are deleted, sub folders are skipped
                If Not Directory.Exists(strEntry) Then

                    File.Delete(Path.Combine(StPathfileSend, Path.GetFileName(strEntry)))

                End If
            Next

        Catch exp As Exception
            MessageBox.Show("Exception error : " & exp.Message & ", " & exp.Source)

        Finally
        End Try

    End Sub


    ''' <summary>
    ''' Late-bound creation of a DAO engine that tries the 120, 36 and 35 ProgIDs in that order
    ''' under Resume Next and returns the first object created. If none can be created, the untyped
    ''' return value stays Nothing.
    ''' </summary>
    Public Function GetDBEngine()
        On Error Resume Next

        GetDBEngine = CreateObject("DAO.DBEngine.120")

        If Err.Number <> 0 Then

            Err.Clear()

            GetDBEngine = CreateObject("DAO.DBEngine.36")

            If Err.Number <> 0 Then

                GetDBEngine = CreateObject("DAO.DBEngine.35")

                Err.Clear()

            End If

        End If

        ' Turns normal error handling back on so that later code in the function is not silently
        ' skipped.
        On Error GoTo 0

    End Function
    ''' <summary>
    ''' The parameter hides the module field of the same name and is used as the Jet Data Source, so
    ''' it must be the full path of the database file. The whole table is loaded into a DataSet and
    ''' every row is scanned for the column captioned TbPath1. No rows or no such column gives ""; a
    ''' DBNull cell gives the two-character text "''".
    ''' </summary>
    Function ConnectMdb(ByVal ApplicationExecutablePath As String) As String

        Const ConstDataBasePassword As String = "<DB-PASSWORD>"

        'the name of the table I will work with from the database file  TbNtunimLMarekit
        Const ConstTableName As String = "TbNtunimLMarekit"

        Dim DbCommand As New System.Data.OleDb.OleDbCommand
        Dim DbDataSet As New System.Data.DataSet
        Dim ConnString As String
        Dim DbConnection As System.Data.OleDb.OleDbConnection

        ConnectMdb = ""

        ' The file path and password are joined straight into the connection string, so the path
        ' value must not contain a semicolon.
        ConnString = System.Convert.ToString(
             System.Convert.ToString("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=") +
             ApplicationExecutablePath +
             ";Jet OLEDB:Database Password=") + ConstDataBasePassword + ";"

        DbConnection = New System.Data.OleDb.OleDbConnection(ConnString)
        'Connect to database
        Try
        ' Open and Fill errors are not caught here: they pass to the caller, and the Finally block
        ' still closes the connection.
        DbConnection.Open()
        DbCommand.Connection = DbConnection
        DbCommand.CommandText = "SELECT * FROM " + ConstTableName
        Dim BaseAdapter As New System.Data.OleDb.OleDbDataAdapter(DbCommand)
        BaseAdapter.Fill(DbDataSet, ConstTableName)

        'actually what i have done until know is filling a data set with the table
        Dim DbDataTable As System.Data.DataTable

        'get the table
        DbDataTable = DbDataSet.Tables(ConstTableName)

        Dim ResultRow As System.Data.DataRow
        Dim CurrentColumn As String
        'prepare a var as an counter for the columns in the table
        Dim ColumnCounter As Integer

        For Each ResultRow In DbDataTable.Rows ' go through each row

            For ColumnCounter = 0 To DbDataTable.Columns.Count - 1 ' go from column to cilumn
                'get the current column's title name
                If DbDataTable.Columns(ColumnCounter).Caption = "TbPath1" Then
                    CurrentColumn = DbDataTable.Columns(ColumnCounter).Caption
                    'if the column is empty or have some deleted data in it
                    ConnectMdb = IIf(IsDBNull(ResultRow(ColumnCounter)), "''", ResultRow(ColumnCounter))
                    ' Leaves only the column loop; the row loop goes on, which is why later rows
                    ' replace earlier values.
                    Exit For
                End If
            Next ' for column  
        Next ' for row 
        Finally
            DbConnection.Close()
        End Try
    End Function

End Module
