' Reads one fixed-width record from the send file, fills the form with business and bank details,
' and runs a sequence of checks against a service client whose user check must come first; every
' later call receives the user object that check returns. The constructor reads the record once
' and keeps two of its values in private fields for the authorization request. Each button handler
' creates its own client, makes calls in order, and stops at the first result whose ErrorInfo
' reports a problem. AccountDebitAuthorization rereads the same record for reporter details,
' requests the authorization form, saves it as HTML and opens a print dialog for it.
Imports System.IO
Imports System.ServiceModel
Imports System.Text

Public Class FrmAccountDebitAuthorization
    Public c
    ''' <summary>
    ''' Set by the constructor from offset 4 (9 digits) of the matching record and converted to a
    ''' number in AccountDebitAuthorization; it stays Nothing if no record matched, which
    ''' Convert.ToInt64 turns into 0.
    ''' </summary>
    Dim StTikNikuyimBmas As String = Nothing
    ''' <summary>
    ''' Set by the constructor from offset 438 (12 characters), or to "0" when that slice is blank;
    ''' it stays Nothing if no record matched, and AccountDebitAuthorization then sends EntityID 0.
    ''' </summary>
    Dim StNumYshut As String = Nothing

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Dim sr As StreamReader
        ' Encoding.Default is the system ANSI code page and byte-order marks are not detected, so
        ' the file must be written in that code page for the fixed character offsets below to line
        ' up.
        sr = New StreamReader(FrmDev102BL.StPathfileSend, Encoding.Default, False, 512)
        Dim MyString As String = Nothing
        Do
            MyString = sr.ReadLine
            If Not MyString Is Nothing Then
                ' Every line read must have at least 4 characters, and a matching line at least
                ' 450 (438 + 12), or Substring throws ArgumentOutOfRangeException out of the
                ' constructor.
                If MyString.Substring(0, 4) = "8102" Then
                    If MyString.Substring(35, 1) = "1" Then
                        ' Converting through Int64 before assigning to Text drops leading zeros,
                        ' e.g. "00012345678" is shown as "12345678"; a non-numeric slice throws
                        ' FormatException.
                        BoxTikNo2.Text = Convert.ToInt64(MyString.Substring(404, 11))
                        textBoxShemMaasik.Text = Trim(MyString.Substring(162, 40))
                        textBoxNotebookId1.Text = Trim(MyString.Substring(415, 13))

                        StTikNikuyimBmas = Convert.ToInt64(MyString.Substring(4, 9))
                        ' A blank entity slice becomes "0" so that Convert.ToInt64 in
                        ' AccountDebitAuthorization gets a number rather than spaces.
                        If Trim(MyString.Substring(438, 12)) <> "" Then
                            StNumYshut = Convert.ToInt64(MyString.Substring(438, 12))
                        Else
                            StNumYshut = "0"
                        End If

                        ' Bank (2 characters at 202), branch (3 at 204) and account (13 at 207)
                        ' are adjacent fields; for "12" + "034" + "0000000456789" the boxes show
                        ' 12, 34 and 456789.
                        textBank.Text = Convert.ToInt64(MyString.Substring(202, 2))
                        textBankBranch.Text = Convert.ToInt64(MyString.Substring(204, 3))
                        textAccount.Text = Convert.ToInt64(MyString.Substring(207, 13))
                        ' Only the first line that starts with 8102 and has "1" at offset 35 is
                        ' used; if none matches, the boxes and both fields keep their initial
                        ' values.
                        Exit Do
                    End If
                End If
            End If
        Loop Until MyString Is Nothing
        sr.Close()

    End Sub

    ''' <summary>
    ''' Close throws on a faulted channel, so Abort is the fallback. Any exception from either is
    ''' swallowed, because the catch blocks and then Finally both call this on the same client.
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
    ''' Runs four calls in order (user, business, bank account, business-to-account debit check) and
    ''' fills the branch labels from the last result; any failure stops at that step with the labels
    ''' left as they were.
    ''' </summary>
    Private Sub buttonChkHarshaa_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonChkHarshaa.Click

        ' Created before Try so every Catch and the Finally can close it; an Exit Sub inside Try
        ' still runs Finally, which restores the cursor.
        Dim ServiceClient As New ServiceReference1.ServiceClient
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim btlUser As New ServiceReference1.BTLUser
            btlUser.LoginName = "demouser"
            btlUser.Password = "YOUR_PASSWORD"
            btlUser.LoginId = "YOUR_LOGIN_ID"
            btlUser.IsProduction = FrmDev102BL.IsProduction
            btlUser.CheckSum = ""
            btlUser.SoftwareDescription = "velnonex שכר"
            btlUser.SoftwareVersion = ConstAppVersion
            btlUser.CompanySoftwareName = "velnonex ניהול עסק בע''מ"
            btlUser.SoftwareCodeId = "YOUR_SOFTWARE_CODE_ID"

            ' The returned user object replaces the local one and is the one passed to every later
            ' call.
            btlUser = ServiceClient.CheckBTLUser(btlUser)

            If btlUser.ErrorInfo.Exists Then
                DisplayErr(btlUser.ErrorInfo, False)
                ServiceClient.Close()
                Exit Sub
            End If

            Dim Business As ServiceReference1.Business = New ServiceReference1.Business
            Business.IdNumber = Convert.ToInt64(BoxTikNo2.Text)
            Business.Name = textBoxShemMaasik.Text
            If FrmDev102BL.IsProduction Then
                Business.NotebookId = textBoxNotebookId1.Text
            Else
                ' Outside production the notebook id comes from the business number padded to 11
                ' digits; 123456789 becomes "00123456789", and Substring(5, 6) gives "456789".
                Business.NotebookId = String.Format("{0:00000000000}", Business.IdNumber).Substring(5, 6)
            End If

            Business = ServiceClient.CheckBusiness2(btlUser, Business)
            If Business.ErrorInfo.Exists Then
                CloseServiceClient(ServiceClient)
                FrmDev102BL.DisplayErrorInfo(Business.ErrorInfo, Nothing)
                Exit Sub
            End If

            Dim BankAccount As New ServiceReference1.BankAccount
            BankAccount.BankBranch = New ServiceReference1.BankBranch
            BankAccount.BankBranch.Bank = New ServiceReference1.Bank

            ' The account is sent as Int32, so a value above 2,147,483,647 from the 13-character
            ' file field throws OverflowException, which the last Catch handles.
            BankAccount.Account = Convert.ToInt32(textAccount.Text)
            BankAccount.BankBranch.Id = Convert.ToInt16(textBankBranch.Text)
            BankAccount.BankBranch.Bank.Id = Convert.ToInt16(textBank.Text)

            BankAccount = ServiceClient.CheckBankAccount2(btlUser, BankAccount)

            If BankAccount.ErrorInfo.Exists Then
                CloseServiceClient(ServiceClient)
                FrmDev102BL.DisplayErrorInfo(BankAccount.ErrorInfo, Nothing)
                Exit Sub
            End If


            ' The client is closed before the labels are filled; the labels read Address, Bank and
            ' Name from the returned object, which assumes the service filled those nested
            ' objects.
            BankAccount = ServiceClient.CheckExistBusinessBankAccountToDebit2(btlUser, Business, BankAccount)
            CloseServiceClient(ServiceClient)

            labelBankBranchAddress.Text = BankAccount.BankBranch.Address.StreetName
            labelBankName.Text = BankAccount.BankBranch.Bank.Name
            labelBankBranchName.Text = BankAccount.BankBranch.Name
            labelBankBranchCity.Text = BankAccount.BankBranch.Address.CityName

            ' The final ErrorInfo is passed to the display routine whether or not it reports
            ' anything; only the earlier steps exit on an error.
            FrmDev102BL.DisplayErrorInfo(BankAccount.ErrorInfo, Nothing)

        Catch ex As FaultException(Of ServiceReference1.ValidationFault)
            ' FaultException(Of ValidationFault) derives from FaultException, which derives from
            ' CommunicationException, so these Catch blocks must stay in this order or the typed
            ' fault detail would never be reached.
            CloseServiceClient(ServiceClient)
            Me.Cursor = Cursors.Default
            FrmDev102BL.DisplayErrorInfo(FrmDev102BL.AssignErrorToErrorInfo(ex.Detail), Nothing)
        Catch ex As TimeoutException
            CloseServiceClient(ServiceClient)
            Me.Cursor = Cursors.Default
            FrmDev102BL.DisplayErrorInfo(FrmDev102BL.AssignErrorToErrorInfo(ex), Nothing)
        Catch ex As FaultException
            CloseServiceClient(ServiceClient)
            Me.Cursor = Cursors.Default
            FrmDev102BL.DisplayErrorInfo(FrmDev102BL.AssignErrorToErrorInfo(ex), Nothing)
        Catch ex As CommunicationException
            CloseServiceClient(ServiceClient)
            Me.Cursor = Cursors.Default
            FrmDev102BL.DisplayErrorInfo(FrmDev102BL.AssignErrorToErrorInfo(ex), Nothing)
        Catch ex As Exception
            CloseServiceClient(ServiceClient)
            Me.Cursor = Cursors.Default
            FrmDev102BL.DisplayErrorInfo(FrmDev102BL.AssignErrorToErrorInfo(ex), Nothing)
        Finally
            Me.Cursor = Cursors.Default
            CloseServiceClient(ServiceClient)
        End Try

    End Sub

    ''' <summary>
    ''' Validates only the bank account, sending the account type and checksum typed by the user,
    ''' and writes the checksum returned by the service back into its box.
    ''' </summary>
    Private Sub buttonValidBankAccount_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonValidBankAccount.Click
        Dim ServiceClient As New ServiceReference1.ServiceClient
        Try
            Me.Cursor = Cursors.WaitCursor

            ' Labels are cleared first so results from an earlier check do not remain on screen if
            ' this one fails.
            labelBankBranchAddress.Text = ""
            labelBankName.Text = ""
            labelBankBranchName.Text = ""
            labelBankBranchCity.Text = ""

            Dim btlUser As New ServiceReference1.BTLUser
            btlUser.LoginName = "demouser"
            btlUser.Password = "YOUR_PASSWORD"
            btlUser.LoginId = "YOUR_LOGIN_ID"
            btlUser.IsProduction = FrmDev102BL.IsProduction
            btlUser.CheckSum = ""
            btlUser.SoftwareDescription = "velnonex שכר"
            btlUser.SoftwareVersion = ConstAppVersion
            btlUser.CompanySoftwareName = "velnonex ניהול עסק בע''מ"
            btlUser.SoftwareCodeId = "YOUR_SOFTWARE_CODE_ID"

            btlUser = ServiceClient.CheckBTLUser(btlUser)

            If btlUser.ErrorInfo.Exists Then
                DisplayErr(btlUser.ErrorInfo, False)
                ServiceClient.Close()
                Exit Sub
            End If

            Dim BankAccount As New ServiceReference1.BankAccount
            BankAccount.BankBranch = New ServiceReference1.BankBranch
            BankAccount.BankBranch.Bank = New ServiceReference1.Bank
            BankAccount.Account = Convert.ToInt32(textAccount.Text)
            BankAccount.AccountType = Convert.ToInt32(textAccountType.Text)
            BankAccount.BankBranch.Id = Convert.ToInt16(textBankBranch.Text)
            BankAccount.BankBranch.Bank.Id = Convert.ToInt16(textBank.Text)
            BankAccount.CheckSum = textAccChkSum.Text

            BankAccount = ServiceClient.CheckBankAccount2(btlUser, BankAccount)
            CloseServiceClient(ServiceClient)

            labelBankBranchAddress.Text = BankAccount.BankBranch.Address.StreetName
            labelBankName.Text = BankAccount.BankBranch.Bank.Name
            labelBankBranchName.Text = BankAccount.BankBranch.Name
            labelBankBranchCity.Text = BankAccount.BankBranch.Address.CityName
            textAccChkSum.Text = BankAccount.CheckSum

            FrmDev102BL.DisplayErrorInfo(BankAccount.ErrorInfo, Nothing)

        Catch ex As FaultException(Of ServiceReference1.ValidationFault)
            CloseServiceClient(ServiceClient)
            Me.Cursor = Cursors.Default
            FrmDev102BL.DisplayErrorInfo(FrmDev102BL.AssignErrorToErrorInfo(ex.Detail), Nothing)
        Catch ex As TimeoutException
            CloseServiceClient(ServiceClient)
            Me.Cursor = Cursors.Default
            FrmDev102BL.DisplayErrorInfo(FrmDev102BL.AssignErrorToErrorInfo(ex), Nothing)
        Catch ex As FaultException
            CloseServiceClient(ServiceClient)
            Me.Cursor = Cursors.Default
            FrmDev102BL.DisplayErrorInfo(FrmDev102BL.AssignErrorToErrorInfo(ex), Nothing)
        Catch ex As CommunicationException
            CloseServiceClient(ServiceClient)
            Me.Cursor = Cursors.Default
            FrmDev102BL.DisplayErrorInfo(FrmDev102BL.AssignErrorToErrorInfo(ex), Nothing)
        Catch ex As Exception
            CloseServiceClient(ServiceClient)
            Me.Cursor = Cursors.Default
            FrmDev102BL.DisplayErrorInfo(FrmDev102BL.AssignErrorToErrorInfo(ex), Nothing)
        Finally
            Me.Cursor = Cursors.Default
            CloseServiceClient(ServiceClient)
        End Try
    End Sub

    ''' <summary>
    ''' This button only closes the form; the authorization itself is started by
    ''' buttonAccountDebitAuthorization.
    ''' </summary>
    Private Sub BtnAccountDebitAuthorization_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAccountDebitAuthorization.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Public so the authorization can be started without its button. Every service step must
    ''' succeed before the form is requested. The steps run in this order: user, business, reporter,
    ''' new bank account, and then the optional current bank account.
    ''' </summary>
    Public Sub AccountDebitAuthorization()
        Me.Cursor = Cursors.WaitCursor

        Dim ServiceClient As New ServiceReference1.ServiceClient

        Try

            Dim btlUser As New ServiceReference1.BTLUser
            btlUser.LoginName = "demouser"
            btlUser.Password = "YOUR_PASSWORD"
            btlUser.LoginId = "YOUR_LOGIN_ID"
            btlUser.IsProduction = FrmDev102BL.IsProduction
            btlUser.CheckSum = ""
            btlUser.SoftwareDescription = "velnonex שכר"
            btlUser.SoftwareVersion = ConstAppVersion
            btlUser.CompanySoftwareName = "velnonex ניהול עסק בע''מ"
            btlUser.SoftwareCodeId = "YOUR_SOFTWARE_CODE_ID"

            btlUser = ServiceClient.CheckBTLUser(btlUser)

            If btlUser.ErrorInfo.Exists Then
                DisplayErr(btlUser.ErrorInfo, False)
                ServiceClient.Close()
                Exit Sub
            End If

            Dim Business As ServiceReference1.Business = New ServiceReference1.Business
            Business.IdNumber = Convert.ToInt64(BoxTikNo2.Text)
            Business.Name = textBoxShemMaasik.Text
            ' Trim of Nothing returns an empty string, so this also handles a constructor that
            ' found no matching record.
            If Trim(StNumYshut) <> "" Then
                Business.EntityID = Convert.ToInt64(StNumYshut)
            Else
                Business.EntityID = 0
            End If

            Business.IRSIdNumber = Convert.ToInt64(StTikNikuyimBmas)
            ' Here the production flag is read from the user object the service returned, not from
            ' FrmDev102BL.
            If btlUser.IsProduction Then
                Business.NotebookId = textBoxNotebookId1.Text
            Else
                Business.NotebookId = String.Format("{0:00000000000}", Business.IdNumber).Substring(5, 6)
            End If
            Business = ServiceClient.CheckBusiness2(btlUser, Business)
            If Business.ErrorInfo.Exists Then
                CloseServiceClient(ServiceClient)
                FrmDev102BL.DisplayErrorInfo(Business.ErrorInfo, Nothing)
                Exit Sub
            End If

            Dim Address As New ServiceReference1.Address
            Address.CityName = textCityName.Text
            Address.StreetName = textStreetName.Text
            Address.HouseLetter = textHouseLetter.Text
            Address.Apartment = textApartment.Text
            Address.Entrance = textEntrance.Text

            Dim Num As Short = 0
            ' TryParse leaves 0 when the text is blank or not a number, e.g. "12a" sends house
            ' number 0 rather than failing.
            Short.TryParse(textHouseNumber.Text, Num)
            Address.HouseNumber = Num
            Dim ZipCodeNum As Integer = 0
            Integer.TryParse(textZipCode.Text, ZipCodeNum)
            Address.ZipCode = ZipCodeNum

            Dim sr As StreamReader
            sr = New StreamReader(FrmDev102BL.StPathfileSend, Encoding.Default, False, 512)
            Dim MyString As String = Nothing
            Dim textReporter As New ServiceReference1.Reporter
            textReporter.Citizen = New ServiceReference1.Citizen

            ' The record is read again here for reporter details that the constructor did not
            ' keep; if no line matches, neither check below runs and the reporter goes on with an
            ' empty citizen.
            Do
                MyString = sr.ReadLine
                If Not MyString Is Nothing Then
                    If MyString.Substring(0, 4) = "8102" Then
                        If MyString.Substring(35, 1) = "1" Then
                            textReporter.Citizen.LastName = Trim(MyString.Substring(220, 20))
                            textReporter.Citizen.FirstName = Trim(MyString.Substring(240, 20))
                            textReporter.Citizen.IdNumber = Convert.ToInt32(MyString.Substring(260, 9))
                            ' A flag character of 0 at offset 269 selects the first letter and
                            ' anything else numeric the second; the string is compared to the
                            ' number 0 through Visual Basic's implicit conversion.
                            textReporter.Citizen.Gender = IIf(MyString.Substring(269, 1) = 0, "ז", "נ")
                            ' The birth date is stored as yyyyMMdd from offset 270, so "19850312"
                            ' gives year 1985, month 3, day 12; an impossible date throws and
                            ' lands in the last Catch.
                            textReporter.Citizen.BirthDay = New Date(MyString.Substring(270, 4), MyString.Substring(274, 2), MyString.Substring(276, 2))


                            textReporter.Email = Trim(MyString.Substring(278, 50))
                            textReporter.CompanyName = Trim(MyString.Substring(328, 40))

                            textReporter.ClarificationPhone = New ServiceReference1.Phone

                            ' Each phone is a 15-character number followed by a 3-character
                            ' prefix; the number must fit Int32 and the prefix Short.
                            textReporter.ClarificationPhone.Number = CInt(MyString.Substring(368, 15))
                            textReporter.ClarificationPhone.Prefix = CShort(MyString.Substring(383, 3))

                            textReporter.AdditionalPhone = New ServiceReference1.Phone

                            textReporter.AdditionalPhone.Number = CInt(MyString.Substring(386, 15))
                            textReporter.AdditionalPhone.Prefix = CShort(MyString.Substring(401, 3))


                            ' The checked citizen replaces the one on the reporter, so
                            ' CheckReporter2 receives the service's version of it.
                            textReporter.Citizen = ServiceClient.CheckCitizen2(btlUser, Business, textReporter.Citizen)
                            If textReporter.Citizen.ErrorInfo.Exists Then
                                CloseServiceClient(ServiceClient)
                                FrmDev102BL.DisplayErrorInfo(textReporter.Citizen.ErrorInfo, Nothing)
                                Exit Sub
                            End If

                            textReporter = ServiceClient.CheckReporter2(btlUser, textReporter)
                            If textReporter.ErrorInfo.Exists Then
                                CloseServiceClient(ServiceClient)
                                FrmDev102BL.DisplayErrorInfo(textReporter.ErrorInfo, Nothing)
                                Exit Sub
                            End If

                            Exit Do
                        End If
                    End If
                End If
            Loop Until MyString Is Nothing
            sr.Close()

            Dim AccountBank As New ServiceReference1.BankAccount
            AccountBank.BankBranch = New ServiceReference1.BankBranch
            AccountBank.BankBranch.Bank = New ServiceReference1.Bank
            AccountBank.Account = Convert.ToInt32(textAccount.Text)
            AccountBank.BankBranch.Id = Convert.ToInt16(textBankBranch.Text)
            AccountBank.BankBranch.Bank.Id = Convert.ToInt16(textBank.Text)
            AccountBank.AccountName = textBankAccountName.Text
            AccountBank = ServiceClient.CheckBankAccount2(btlUser, AccountBank)
            If AccountBank.ErrorInfo.Exists Then

                CloseServiceClient(ServiceClient)
                FrmDev102BL.DisplayErrorInfo(AccountBank.ErrorInfo, Nothing)
                Exit Sub
            End If

            Dim AccountBankOld As New ServiceReference1.BankAccount
            AccountBankOld.BankBranch = New ServiceReference1.BankBranch
            AccountBankOld.BankBranch.Bank = New ServiceReference1.Bank
            ' textBankOld must hold a number, since blank text throws FormatException. A value of
            ' 0 means no current account: the empty object, with blank branch and bank, is sent as
            ' CurrentBankAccount.
            If Convert.ToInt16(textBankOld.Text) <> 0 Then
                AccountBankOld.Account = Convert.ToInt32(textAccountOld.Text)
                AccountBankOld.BankBranch.Id = Convert.ToInt16(textBankBranchOld.Text)
                AccountBankOld.BankBranch.Bank.Id = Convert.ToInt16(textBankOld.Text)
                AccountBankOld = ServiceClient.CheckBankAccount2(btlUser, AccountBankOld)
                If AccountBankOld.ErrorInfo.Exists Then

                    CloseServiceClient(ServiceClient)
                    FrmDev102BL.DisplayErrorInfo(AccountBankOld.ErrorInfo, Nothing)
                    Exit Sub
                End If
            End If

            Dim DebitAuthorization As New ServiceReference1.AccountDebitAuthorization
            DebitAuthorization.Address = Address
            DebitAuthorization.BankAccount = AccountBank
            DebitAuthorization.Business = Business
            DebitAuthorization.Reporter = textReporter
            DebitAuthorization.CurrentBankAccount = AccountBankOld

            DebitAuthorization = ServiceClient.GetAccountDebitAuthorizationvForm(btlUser, DebitAuthorization)
            If DebitAuthorization.ErrorInfo.Exists Then

                CloseServiceClient(ServiceClient)
                FrmDev102BL.DisplayErrorInfo(DebitAuthorization.ErrorInfo, Nothing)
                Exit Sub
            End If

            ' A caution closes the client and is shown, but unlike an error it does not stop the
            ' method, so the form is still saved and printed.
            If DebitAuthorization.ErrorInfo.CautionExist Then
                CloseServiceClient(ServiceClient)
                FrmDev102BL.DisplayErrorInfo(DebitAuthorization.ErrorInfo, Nothing)
            End If


            If Not System.IO.Directory.Exists("c:\temp\") Then
                System.IO.Directory.CreateDirectory("c:\temp\")
            End If

            ' The file name is fixed, so each run overwrites the previous form.
            Dim Path As String = "c:\temp\accountDebitAuthorization.html"
            IO.File.WriteAllBytes(Path, DebitAuthorization.FileBuffer)
            Dim browser As New WebBrowser()

            If Not AccountBank.ErrorInfo.Exists Then
                ' Navigate loads asynchronously, so messages are pumped with DoEvents until the
                ' document is complete; showing the print dialog earlier would print an unloaded
                ' page.
                browser.Navigate(New Uri(Path))
                While browser.ReadyState <> WebBrowserReadyState.Complete
                    Application.DoEvents()
                End While
                browser.ShowPrintDialog()
            Else
                CloseServiceClient(ServiceClient)
                FrmDev102BL.DisplayErrorInfo(AccountBank.ErrorInfo, Nothing)
            End If

        Catch ex As FaultException(Of ServiceReference1.ValidationFault)
            CloseServiceClient(ServiceClient)
            Me.Cursor = Cursors.Default
            FrmDev102BL.DisplayErrorInfo(FrmDev102BL.AssignErrorToErrorInfo(ex.Detail), Nothing)
        Catch ex As TimeoutException
            CloseServiceClient(ServiceClient)
            Me.Cursor = Cursors.Default
            FrmDev102BL.DisplayErrorInfo(FrmDev102BL.AssignErrorToErrorInfo(ex), Nothing)
        Catch ex As FaultException
            CloseServiceClient(ServiceClient)
            Me.Cursor = Cursors.Default
            FrmDev102BL.DisplayErrorInfo(FrmDev102BL.AssignErrorToErrorInfo(ex), Nothing)
        Catch ex As CommunicationException
            CloseServiceClient(ServiceClient)
            Me.Cursor = Cursors.Default
            FrmDev102BL.DisplayErrorInfo(FrmDev102BL.AssignErrorToErrorInfo(ex), Nothing)
        Catch ex As Exception
            CloseServiceClient(ServiceClient)
            Me.Cursor = Cursors.Default
            FrmDev102BL.DisplayErrorInfo(FrmDev102BL.AssignErrorToErrorInfo(ex), Nothing)
        Finally
            ' Runs after every path, including the early Exit Sub returns, so the wait cursor is
            ' always cleared and the client closed.
            Me.Cursor = Cursors.Default
            CloseServiceClient(ServiceClient)
        End Try

    End Sub

    ''' <summary>
    ''' Delegates to the public method so the button and outside callers share one path.
    ''' </summary>
    Private Sub buttonAccountDebitAuthorization_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonAccountDebitAuthorization.Click

        AccountDebitAuthorization()

    End Sub
    Private Sub FrmAccountDebitAuthorization_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centers the form on screen when it loads.
        CenterToScreen()
    End Sub
End Class
