' Collects a payer's credit-card and cardholder details and checks them against a remote service
' through a WCF client, for a report being sent from the main report form. The constructor reads
' the report file that has already been produced. From it, it takes the employer identifiers and
' name that the service requests need, and keeps them in the public fields. The check button then
' validates the login, the business, the cardholder and the card in that order, and each call
' feeds the next. A second button asks whether a credit deal already exists. The confirm and exit
' buttons only hide the form and set DialogResult, so the caller acts on the outcome, while key
' and focus handlers restrict typing and move focus from field to field.
Partial Public Class FrmPrteCredit

    ''' <summary>
    ''' The constructor sets these from the report file, and the service buttons copy them into
    ''' request objects. StTikNikuyimBmas and StNumYshut are strings filled from Int64 conversions,
    ''' so they hold decimal text without leading zeros.
    ''' </summary>
    Public IntNumDoch As Integer, ShCodDoch As Short, IntYearDoch As Integer, IntMonthDoch As Integer, StTikNikuyimBmas As String = Nothing, StNumYshut As String = Nothing
    ''' <summary>
    ''' StTikNekuyemDoch becomes Business.IdNumber and CreditDeal.PayeeId. StNumPenkas becomes the
    ''' business NotebookId only when running in production.
    ''' </summary>
    Public StTikNekuyemDoch As Long, StNameMaasikDoch As String, StNumPenkas As String, BankAccountHvr As Long, BankBranchHvr As Short, BankNumberHvr As Short

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Dim FileReadP As New System.IO.StreamReader(FrmDev102BL.StPathfileSend, System.Text.Encoding.Default, False, 512)
        Dim StOneLine As String = Nothing
        Try
        ' For report type 613 only the first line is used: its fields are read and the loop exits
        ' at once. That line must be at least 352 characters long, otherwise Substring throws.
        ' Because the Try has only a Finally, the exception leaves the constructor after the
        ' reader is closed.
        If FrmDev102BL.SugDevoah = "613" Then
            Do : StOneLine = FileReadP.ReadLine
                If StOneLine Is Nothing Then Exit Do

                ' Convert.ToInt64 requires the 11-character field to be all digits; a space inside
                ' it throws.
                StTikNekuyemDoch = Convert.ToInt64(StOneLine.Substring(278, 11))
                StNameMaasikDoch = Trim(StOneLine.Substring(312, 40))
                StNumPenkas = Trim(StOneLine.Substring(289, 13))
                StTikNikuyimBmas = Convert.ToInt64(StOneLine.Substring(256, 11))
                ' A blank entity field is stored as "0" so the later Convert.ToInt64 in the check
                ' button gets a number.
                If Trim(StOneLine.Substring(267, 11)) <> "" Then
                    StNumYshut = Convert.ToInt64(StOneLine.Substring(267, 11))
                Else
                    StNumYshut = "0"
                End If
                ' Outside production the notebook id is derived from the employer number instead
                ' of read from the file. For example, 123456789 is padded to "00123456789", and
                ' Substring(5, 6) keeps its last six digits, "456789". The check button applies
                ' the same rule.
                If Not FrmDev102BL.IsProduction Then
                    StNumPenkas = String.Format("{0:00000000000}", StTikNekuyemDoch).Substring(5, 6)
                End If
                Exit Do
            Loop Until StOneLine Is Nothing
        Else
            ' For other report types, lines are scanned until the first record that starts with
            ' "8102" and has "1" at position 35. Its fields are taken and scanning stops. If no
            ' line matches, the fields keep their initial values, Nothing or 0. A matching line
            ' must reach position 450.
            Do : StOneLine = FileReadP.ReadLine
                If StOneLine Is Nothing Then Exit Do
                If StOneLine.Substring(0, 4) = "8102" Then
                    If StOneLine.Substring(35, 1) = "1" Then 'דווח
                        StTikNekuyemDoch = Convert.ToInt64(StOneLine.Substring(404, 11))
                        StNameMaasikDoch = Trim(StOneLine.Substring(162, 40))
                        StNumPenkas = Trim(StOneLine.Substring(415, 13))
                        ' In this layout the IRS number is a 9-character field at position 4,
                        ' unlike the 11-character field in the 613 layout.
                        StTikNikuyimBmas = Convert.ToInt64(StOneLine.Substring(4, 9))
                        If Trim(StOneLine.Substring(438, 12)) <> "" Then
                            StNumYshut = Convert.ToInt64(StOneLine.Substring(438, 12))
                        Else
                            StNumYshut = "0"
                        End If

                        Exit Do
                    End If
                End If
            Loop Until StOneLine Is Nothing
        End If

        Finally
            ' Closing in Finally releases the file even when a Substring or a conversion above
            ' throws.
            FileReadP.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Close throws when the WCF channel is faulted. The channel is then aborted, and failures from
    ''' both are swallowed so the caller's error display still runs.
    ''' </summary>
    Private Sub CloseServiceClient(ByVal Service As ServiceReference1.ServiceClient)
        Try
            Service.Close()
        Catch
            Try
                Service.Abort()
            Catch
            End Try
        End Try
    End Sub


    ''' <summary>
    ''' Calls the service in this order: CheckBTLUser, CheckBusiness2, CheckCitizen2,
    ''' CheckCreditCard2. Each step replaces its local object with the copy the service returns and
    ''' checks ErrorInfo.Exists before going on. The required-field checks run only after the login
    ''' and business steps succeed.
    ''' </summary>
    Private Sub buttonChkCreditCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonChkCreditCard.Click
        Dim client As New ServiceReference1.ServiceClient
        Try
            Dim btlUser As ServiceReference1.BTLUser = New ServiceReference1.BTLUser
            ' The same login block is built in buttonCheckExistCreditDeal; a change to one must be
            ' made to the other.
            btlUser.LoginName = "YOUR_LOGIN_NAME"
            btlUser.Password = "YOUR_PASSWORD"
            btlUser.LoginId = "YOUR_LOGIN_ID"
            btlUser.IsProduction = FrmDev102BL.IsProduction
            btlUser.CheckSum = ""
            btlUser.SoftwareDescription = "תוכנת שכר"
            btlUser.SoftwareVersion = ConstAppVersion
            btlUser.CompanySoftwareName = "חברת תוכנה לדוגמה בע''מ"
            btlUser.SoftwareCodeId = "YOUR_SOFTWARE_CODE_ID"
            ' The returned user carries ErrorInfo and is the object passed to every later call.
            btlUser = client.CheckBTLUser(btlUser)
            If (btlUser.ErrorInfo.Exists) Then
                DisplayErr(btlUser.ErrorInfo, False)
                client.Close()
                Exit Sub
            End If
            Dim business As New ServiceReference1.Business


            business.IdNumber = StTikNekuyemDoch
            business.Name = StNameMaasikDoch
            ' Trim of Nothing gives "" in Visual Basic, so a missing file record also leads to
            ' EntityID 0.
            If Trim(StNumYshut) <> "" Then
                business.EntityID = Convert.ToInt64(StNumYshut)
            Else
                business.EntityID = 0
            End If

            ' Convert.ToInt64 of a Nothing string returns 0, so a missing record gives 0 here
            ' rather than an exception.
            business.IRSIdNumber = Convert.ToInt64(StTikNikuyimBmas)

            ' The production flag is read from the user object the service returned, not from the
            ' form.
            If btlUser.IsProduction Then
                business.NotebookId = StNumPenkas
            Else
                business.NotebookId = String.Format("{0:00000000000}", business.IdNumber).Substring(5, 6)
            End If

            business = client.CheckBusiness2(btlUser, business)
            If (business.ErrorInfo.Exists) Then
                CloseServiceClient(client)
                ' A business failure is reported through the main form's DisplayErrorInfo, while
                ' the other steps use DisplayErr.
                FrmDev102BL.DisplayErrorInfo(business.ErrorInfo, Nothing)
                Exit Sub
            End If
            ' The wait cursor starts only here; Finally restores the default cursor on every exit
            ' path.
            Me.Cursor = Cursors.WaitCursor
            Dim creditCard As New ServiceReference1.CreditCard
            creditCard.OnerId = New ServiceReference1.Citizen

            ' Each blank required field shows a Hebrew prompt, puts focus on that field and
            ' leaves. Exit Sub inside Try still runs Finally, which closes the client and resets
            ' the cursor. Birth date and gender have no check: the date picker always has a value
            ' and Load fills the gender text.
            If Me.textBoxCreditNo.Text.Trim = "" Then
                MessageBox.Show("נא להקיש מספר כרטיס אשראי", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
                Me.textBoxCreditNo.Focus()
                Exit Sub
            End If
            If Me.textBoxCreditYear.Text.Trim = "" Then
                MessageBox.Show("נא להקיש שנה לתוקף כרטיס אשראי", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
                Me.textBoxCreditYear.Focus()
                Exit Sub
            End If
            If Me.textBoxCreditMonth.Text.Trim = "" Then
                MessageBox.Show("נא להקיש חודש לתוקף כרטיס אשראי", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
                Me.textBoxCreditMonth.Focus()
                Exit Sub
            End If
            If Me.TextCvv.Text.Trim = "" Then
                MessageBox.Show("נא להקיש שלוש ספרות אחרונות בגב הכרטיס", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
                Me.TextCvv.Focus()
                Exit Sub
            End If
            If Me.textBoxCreditIdHolder.Text.Trim = "" Then
                MessageBox.Show("נא להקיש מספר זהות בעל כרטיס האשראי", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
                Me.textBoxCreditIdHolder.Focus()
                Exit Sub
            End If
            If Me.tBox_CreditlastName.Text.Trim = "" Then
                MessageBox.Show("נא להקיש שם משפחה לבעל כרטיס האשראי", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
                Me.tBox_CreditlastName.Focus()
                Exit Sub
            End If
            If Me.tBox_CreditFirstName.Text.Trim = "" Then
                MessageBox.Show("נא להקיש שם פרטי לבעל כרטיס האשראי", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
                Me.tBox_CreditFirstName.Focus()
                Exit Sub
            End If

            ' Convert.ToInt32 throws on non-numeric text or values over Int32.MaxValue, and the
            ' Catch below shows the message. The KeyPress filter limits typing to the characters
            ' held in the control's Tag.
            creditCard.OnerId.IdNumber = Convert.ToInt32(Me.textBoxCreditIdHolder.Text)
            creditCard.OnerId.FirstName = Me.tBox_CreditFirstName.Text
            creditCard.OnerId.LastName = Me.tBox_CreditlastName.Text
            creditCard.OnerId.BirthDay = Me.tBox_CreditBirthDay.Value
            creditCard.OnerId.Gender = Me.textCreditGender.Text
            ' CheckCitizen2 needs the user and business returned by the two earlier calls.
            creditCard.OnerId = client.CheckCitizen2(btlUser, business, creditCard.OnerId)
            If (creditCard.OnerId.ErrorInfo.Exists) Then
                DisplayErr(creditCard.OnerId.ErrorInfo, True)

                client.Close()
                Exit Sub
            End If
            ' Convert.ToByte overflows for a month above 255 and lands in the Catch. The month
            ' LostFocus check stops 13 to 255 before this point.
            creditCard.Number = Convert.ToInt64(Me.textBoxCreditNo.Text.Trim)
            creditCard.Month = Convert.ToByte(Me.textBoxCreditMonth.Text.Trim)
            creditCard.Year = Convert.ToInt16(Me.textBoxCreditYear.Text.Trim)
            creditCard.CCV = Convert.ToInt32(Me.TextCvv.Text.Trim)
            creditCard = client.CheckCreditCard2(btlUser, creditCard)
            ' The card check result goes to DisplayErr whether or not its ErrorInfo reports an
            ' error.
            DisplayErr(creditCard.ErrorInfo, True)

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show("Exception error in client.CheckCreditCard: " & ex.Message + ", " & ex.Source)
        Finally
            CloseServiceClient(client)

            Me.Cursor = Cursors.Default
        End Try
        Me.Cursor = Cursors.Default
        CloseServiceClient(client)
    End Sub

    ''' <summary>
    ''' Runs the same required-field checks as the service buttons but makes no service call. It
    ''' hides the form and sets DialogResult to OK so the caller can go on with the report.
    ''' </summary>
    Private Sub ButEshur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButEshur.Click
        If Me.textBoxCreditNo.Text.Trim = "" Then
            MessageBox.Show("נא להקיש מספר כרטיס אשראי", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
            Me.textBoxCreditNo.Focus()
            Exit Sub
        End If
        If Me.textBoxCreditYear.Text.Trim = "" Then
            MessageBox.Show("נא להקיש שנה לתוקף כרטיס אשראי", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
            Me.textBoxCreditYear.Focus()
            Exit Sub
        End If
        If Me.textBoxCreditMonth.Text.Trim = "" Then
            MessageBox.Show("נא להקיש חודש לתוקף כרטיס אשראי", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
            Me.textBoxCreditMonth.Focus()
            Exit Sub
        End If
        If Me.TextCvv.Text.Trim = "" Then
            MessageBox.Show("נא להקיש שלוש ספרות אחרונות בגב הכרטיס", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
            Me.TextCvv.Focus()
            Exit Sub
        End If
        If Me.textBoxCreditIdHolder.Text.Trim = "" Then
            MessageBox.Show("נא להקיש מספר זהות בעל כרטיס האשראי", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
            Me.textBoxCreditIdHolder.Focus()
            Exit Sub
        End If
        If Me.tBox_CreditlastName.Text.Trim = "" Then
            MessageBox.Show("נא להקיש שם משפחה לבעל כרטיס האשראי", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
            Me.tBox_CreditlastName.Focus()
            Exit Sub
        End If
        If Me.tBox_CreditFirstName.Text.Trim = "" Then
            MessageBox.Show("נא להקיש שם פרטי לבעל כרטיס האשראי", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
            Me.tBox_CreditFirstName.Focus()
            Exit Sub
        End If
        Me.Hide()
        DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    ''' <summary>
    ''' Hides the form with DialogResult Cancel; the caller tells the two outcomes apart by this
    ''' value.
    ''' </summary>
    Private Sub ButExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButExit.Click
        Me.Hide()
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Numeric fields switch the keyboard to EnglishInput when entered, and the name fields switch
    ''' to HebrewInput.
    ''' </summary>
    Private Sub textBoxCreditNo_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles textBoxCreditNo.Enter
        InputLanguage.CurrentInputLanguage = EnglishInput
    End Sub
    ''' <summary>
    ''' Enter moves focus along the chain card number, year, month, CVV, holder ID, last name, first
    ''' name, birth date, gender, check button. F12 clears the current field.
    ''' </summary>
    Private Sub textBoxCreditNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles textBoxCreditNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            textBoxCreditYear.Focus()
        ElseIf e.KeyCode = Keys.F12 Then
            textBoxCreditNo.Text = ""
        End If
    End Sub
    Private Sub textBoxCreditNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles textBoxCreditNo.KeyPress
        ' Tag holds the characters allowed in this box. InStr returns the character's position,
        ' and any nonzero position counts as True, so the key is kept. Backspace is always kept.
        ' Any other key is replaced with Chr(0), which the text box ignores. The other KeyPress
        ' handlers follow the same pattern.
        If InStr(1, textBoxCreditNo.Tag, e.KeyChar) Then Exit Sub
        If e.KeyChar = ChrW(Keys.Back) Then Exit Sub
        e.KeyChar = Chr(0)
        Exit Sub
    End Sub

    Private Sub textBoxCreditYear_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles textBoxCreditYear.Enter
        InputLanguage.CurrentInputLanguage = EnglishInput
    End Sub
    Private Sub textBoxCreditYear_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles textBoxCreditYear.KeyDown
        If e.KeyCode = Keys.Enter Then
            textBoxCreditMonth.Focus()
        ElseIf e.KeyCode = Keys.F12 Then
            textBoxCreditYear.Text = ""
        End If
    End Sub
    Private Sub textBoxCreditYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles textBoxCreditYear.KeyPress
        If InStr(1, textBoxCreditYear.Tag, e.KeyChar) Then Exit Sub
        If e.KeyChar = ChrW(Keys.Back) Then Exit Sub
        e.KeyChar = Chr(0)
        Exit Sub
    End Sub

    Private Sub textBoxCreditMonth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles textBoxCreditMonth.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextCvv.Focus()
        ElseIf e.KeyCode = Keys.F12 Then
            textBoxCreditMonth.Text = ""
        End If
    End Sub
    Private Sub textBoxCreditMonth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles textBoxCreditMonth.KeyPress
        If InStr(1, textBoxCreditMonth.Tag, e.KeyChar) Then Exit Sub
        If e.KeyChar = ChrW(Keys.Back) Then Exit Sub
        e.KeyChar = Chr(0)
        Exit Sub
    End Sub
    Private Sub textBoxCreditIdHolder_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles textBoxCreditIdHolder.Enter
        InputLanguage.CurrentInputLanguage = EnglishInput
    End Sub
    Private Sub textBoxCreditIdHolder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles textBoxCreditIdHolder.KeyDown
        If e.KeyCode = Keys.Enter Then
            tBox_CreditlastName.Focus()
        ElseIf e.KeyCode = Keys.F12 Then
            textBoxCreditIdHolder.Text = ""
        End If
    End Sub
    Private Sub textBoxCreditIdHolder_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles textBoxCreditIdHolder.KeyPress
        If InStr(1, textBoxCreditIdHolder.Tag, e.KeyChar) Then Exit Sub
        If e.KeyChar = ChrW(Keys.Back) Then Exit Sub
        e.KeyChar = Chr(0)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Enter in the gender box jumps straight to the check button.
    ''' </summary>
    Private Sub textCreditGender_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles textCreditGender.KeyDown
        If e.KeyCode = Keys.Enter Then
            buttonChkCreditCard.Focus()
        End If
    End Sub
    Private Sub textCreditGender_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles textCreditGender.KeyPress
        If InStr(1, textCreditGender.Tag, e.KeyChar) Then Exit Sub
        If e.KeyChar = ChrW(Keys.Back) Then Exit Sub
        e.KeyChar = Chr(0)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Escape closes the form, while ButExit only hides it.
    ''' </summary>
    Private Sub FrmPrteCredit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Setting SelectedIndex to 0 raises SelectedIndexChanged, so textCreditGender is filled before
    ''' the user touches the combo.
    ''' </summary>
    Private Sub FrmPrteCredit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
        CmbCreditGender.Items.Clear()
        CmbCreditGender.Items.Add("זכר")
        CmbCreditGender.Items.Add("נקבה")
        CmbCreditGender.SelectedIndex = 0
        ' The amount shown comes from the main form field that matches the report type; 613 uses a
        ' different field from 102 and 612.
        If reporttypeDev = "102" Then
            LblSchumTshlum.Text = FrmDev102BL.textToPay102.Text
        End If
        If reporttypeDev = "612" Then
            LblSchumTshlum.Text = FrmDev102BL.textToPay612.Text
        End If
        If reporttypeDev = "613" Then
            LblSchumTshlum.Text = FrmDev102BL.TextBoxHalatSkumTsAshray.Text
        End If
        ' The confirm button caption is changed only for these two DevoahCredit values; any other
        ' value keeps the designer caption.
        If DevoahCredit = "דיווח ותשלום" Then
            ButEshur.Text = "דיווח ותשלום"
        ElseIf DevoahCredit = "תשלום בלבד" Then
            ButEshur.Text = "תשלום בלבד"
        End If

        SetNewCurrentLanguage()
    End Sub

    Private Sub tBox_CreditlastName_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tBox_CreditlastName.Enter
        InputLanguage.CurrentInputLanguage = HebrewInput
    End Sub
    Private Sub tBox_CreditlastName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tBox_CreditlastName.KeyDown
        If e.KeyCode = Keys.Enter Then
            tBox_CreditFirstName.Focus()
        ElseIf e.KeyCode = Keys.F12 Then
            tBox_CreditlastName.Text = ""
        End If
    End Sub

    Private Sub tBox_CreditBirthDay_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tBox_CreditBirthDay.Enter
        InputLanguage.CurrentInputLanguage = EnglishInput
    End Sub
    Private Sub tBox_CreditBirthDay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tBox_CreditBirthDay.KeyDown
        If e.KeyCode = Keys.Enter Then
            CmbCreditGender.Focus()
        End If
    End Sub

    Private Sub tBox_CreditFirstName_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tBox_CreditFirstName.Enter
        InputLanguage.CurrentInputLanguage = HebrewInput
    End Sub
    Private Sub tBox_CreditFirstName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tBox_CreditFirstName.KeyDown
        If e.KeyCode = Keys.Enter Then
            tBox_CreditBirthDay.Focus()
        ElseIf e.KeyCode = Keys.F12 Then
            tBox_CreditFirstName.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Val reads the leading number and gives 0 for empty text, so only values above 12 are refused
    ''' here and focus is sent back.
    ''' </summary>
    Private Sub textBoxCreditMonth_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles textBoxCreditMonth.LostFocus
        If (Val(textBoxCreditMonth.Text)) > 12 Then
            MessageBox.Show("חודש לא תקין", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
            Me.textBoxCreditMonth.Focus()
        End If
    End Sub

    Private Sub CmbCreditGender_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCreditGender.Enter
        InputLanguage.CurrentInputLanguage = EnglishInput
    End Sub
    Private Sub CmbCreditGender_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCreditGender.KeyDown
        If e.KeyCode = Keys.Enter Then
            buttonChkCreditCard.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The one-letter code set here is what CheckCitizen2 receives as the cardholder's Gender.
    ''' </summary>
    Private Sub CmbCreditGender_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCreditGender.SelectedIndexChanged
        If CmbCreditGender.SelectedIndex = 0 Then
            textCreditGender.Text = "ז"
        ElseIf CmbCreditGender.SelectedIndex = 1 Then
            textCreditGender.Text = "נ"
        End If
    End Sub

    ''' <summary>
    ''' Validates the fields first, then builds the login and the deal and calls
    ''' CheckExistCreditDeal directly, with no separate login check. Client reference and payment
    ''' come from the main form fields for report type 102 or 612. For any other report type the
    ''' deal is neither filled from the main form nor sent.
    ''' </summary>
    Private Sub buttonCheckExistCreditDeal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buttonCheckExistCreditDeal.Click
        Dim client As New ServiceReference1.ServiceClient
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim btlUser As ServiceReference1.BTLUser = New ServiceReference1.BTLUser
            If Me.textBoxCreditNo.Text.Trim = "" Then
                MessageBox.Show("נא להקיש מספר כרטיס אשראי", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
                Me.textBoxCreditNo.Focus()
                Exit Sub
            End If
            If Me.textBoxCreditYear.Text.Trim = "" Then
                MessageBox.Show("נא להקיש שנה לתוקף כרטיס אשראי", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
                Me.textBoxCreditYear.Focus()
                Exit Sub
            End If
            If Me.textBoxCreditMonth.Text.Trim = "" Then
                MessageBox.Show("נא להקיש חודש לתוקף כרטיס אשראי", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
                Me.textBoxCreditMonth.Focus()
                Exit Sub
            End If
            If Me.TextCvv.Text.Trim = "" Then
                MessageBox.Show("נא להקיש שלוש ספרות אחרונות בגב הכרטיס", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
                Me.TextCvv.Focus()
                Exit Sub
            End If
            If Me.textBoxCreditIdHolder.Text.Trim = "" Then
                MessageBox.Show("נא להקיש מספר זהות בעל כרטיס האשראי", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
                Me.textBoxCreditIdHolder.Focus()
                Exit Sub
            End If
            If Me.tBox_CreditlastName.Text.Trim = "" Then
                MessageBox.Show("נא להקיש שם משפחה לבעל כרטיס האשראי", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
                Me.tBox_CreditlastName.Focus()
                Exit Sub
            End If
            If Me.tBox_CreditFirstName.Text.Trim = "" Then
                MessageBox.Show("נא להקיש שם פרטי לבעל כרטיס האשראי", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
                Me.tBox_CreditFirstName.Focus()
                Exit Sub
            End If

            btlUser.LoginName = "YOUR_LOGIN_NAME"
            btlUser.Password = "YOUR_PASSWORD"
            btlUser.LoginId = "YOUR_LOGIN_ID"
            btlUser.IsProduction = FrmDev102BL.IsProduction
            btlUser.CheckSum = ""

            btlUser.SoftwareDescription = "תוכנת שכר"
            btlUser.SoftwareVersion = ConstAppVersion
            btlUser.CompanySoftwareName = "חברת תוכנה לדוגמה בע''מ"
            btlUser.SoftwareCodeId = "YOUR_SOFTWARE_CODE_ID"


            Dim creditDeal As New ServiceReference1.CreditDeal
            If FrmDev102BL.SugDevoah = "102" Then
                ' Convert.ToInt32 throws if the main form's client ID is blank or non-numeric; the
                ' Catch shows the message.
                creditDeal.ClientReference = Convert.ToInt32(FrmDev102BL.textCliID102.Text)
            End If
            If FrmDev102BL.SugDevoah = "612" Then
                creditDeal.ClientReference = Convert.ToInt32(FrmDev102BL.textCliID612.Text)
            End If
            If FrmDev102BL.SugDevoah = "102" Then
                ' Convert.ToSingle parses the amount with the current culture's number format.
                creditDeal.Payment = Convert.ToSingle(FrmDev102BL.textToPay102.Text)
            End If
            If FrmDev102BL.SugDevoah = "612" Then
                creditDeal.Payment = Convert.ToSingle(FrmDev102BL.textToPay612.Text)
            End If

            creditDeal.PayeeId = StTikNekuyemDoch
            creditDeal.CreditCardToDebbit = New ServiceReference1.CreditCard
            creditDeal.CreditCardToDebbit.Number = Convert.ToInt64(Me.textBoxCreditNo.Text.Trim)
            creditDeal.CreditCardToDebbit.Month = Convert.ToByte(Me.textBoxCreditMonth.Text.Trim)
            creditDeal.CreditCardToDebbit.Year = Convert.ToInt16(Me.textBoxCreditYear.Text.Trim)
            creditDeal.CreditCardToDebbit.CCV = Convert.ToInt32(Me.TextCvv.Text.Trim)

            If FrmDev102BL.SugDevoah = "102" Then
                ' The report type is passed as its own argument alongside the deal.
                creditDeal = client.CheckExistCreditDeal(btlUser, creditDeal, "102")
            End If
            If FrmDev102BL.SugDevoah = "612" Then
                creditDeal = client.CheckExistCreditDeal(btlUser, creditDeal, "612")
            End If

            ' Exit Sub inside Try still runs Finally, so the client is closed and the cursor
            ' reset.
            DisplayErr(creditDeal.ErrorInfo, True)
            Exit Sub

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MessageBox.Show("Exception error : " & ex.Message + ", " & ex.Source)
        Finally
            CloseServiceClient(client)
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub TextCvv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextCvv.KeyDown
        If e.KeyCode = Keys.Enter Then
            textBoxCreditIdHolder.Focus()
        ElseIf e.KeyCode = Keys.F12 Then
            TextCvv.Text = ""
        End If
    End Sub
    Private Sub TextCvv_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextCvv.KeyPress
        If InStr(1, TextCvv.Tag, e.KeyChar) Then Exit Sub
        If e.KeyChar = ChrW(Keys.Back) Then Exit Sub
        e.KeyChar = Chr(0)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Val gives 0 for empty text, so only a value below zero is refused here, and focus returns to
    ''' the CVV box.
    ''' </summary>
    Private Sub TextCvv_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextCvv.LostFocus
        If (Val(TextCvv.Text)) < 0 Then
            MessageBox.Show("נתון לא תקין", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
            Me.TextCvv.Focus()
        End If
    End Sub
End Class
