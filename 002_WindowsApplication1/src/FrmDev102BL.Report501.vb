' Builds a form 501 claim and sends it to a remote service. Report501 validates a BTLUser, reads
' one fixed-width header record from StPathfileSend, and fills business, reporter and citizen
' objects from character offsets in it. Each object goes to a matching Check service call, and the
' object the call returns replaces the local one; the first one carrying ErrorInfo closes the
' client, shows the errors and ends the run. Bank, address and reserve-period data come from the
' controls of FrmTviaaLmiluiem, and GetReportValues then streams StPathfileSend2, grouping
' TYPE=100 lines and handing each group to Report through that form's text boxes. The action
' argument finally chooses between validating the whole form and submitting it.
Imports System.Text
Imports System.IO
Imports System.ServiceModel
Imports WindowsApplication1.ServiceReference1
Partial Public Class FrmDev102BL
    Inherits Form

    ''' <summary>
    ''' Shared across every instance of the form; it is copied into the user sent to CheckBTLUser
    ''' and decides below whether NotebookId comes from the header record or is derived from the
    ''' business id.
    ''' </summary>
    Public Shared IsProduction As Boolean
    Public Sub Report501(ByVal action As String)
        ' The client is created outside the Try so every Catch and the Finally can close or abort
        ' it; each early exit below closes it first, and the Finally still passes it to
        ' CloseServiceClient.
        Dim myService As New ServiceClient
        Try
            Cursor = Cursors.WaitCursor
            Dim myUser As New BTLUser
            myUser.LoginName = "YOUR_LOGIN_NAME"
            myUser.Password = "YOUR_PASSWORD"
            myUser.LoginId = "YOUR_LOGIN_ID"
            myUser.IsProduction = IsProduction
            myUser.CheckSum = ""
            myUser.SoftwareDescription = "velnonex שכר"

            myUser.SoftwareVersion = ConstAppVersion
            myUser.CompanySoftwareName = "velnonex ניהול עסק בע''מ"

            myUser.SoftwareCodeId = "YOUR_SOFTWARE_CODE_ID"

            ' Rejection is signalled by ErrorInfo on the returned user, not by an exception, and
            ' no file is read until that check is clean.
            myUser = myService.CheckBTLUser(myUser)
            If myUser.ErrorInfo.Exists Then
                myService.Close()
                DisplayErrorInfo(myUser.ErrorInfo, Nothing)
            Else
                'Open File Data
                Dim ioFile As New IO.StreamReader(StPathfileSend, System.Text.Encoding.Default, False, 512)
                Dim stLineData As String = Nothing
                Dim sExternalBusinesId As String = Nothing

                ' Only the first line of the file is used; the reader is created without
                ' byte-order-mark detection and closed at once, so the header record must be the
                ' file's first line.
                stLineData = ioFile.ReadLine
                ioFile.Close()
                ' An empty file produces no report and no message; the Finally still restores the
                ' cursor.
                If stLineData Is Nothing Then

                Else
                    ' Lines not beginning with record code 100 are ignored silently. The offsets
                    ' below run up to character 792 (name at 752, 40 wide), so a shorter line
                    ' raises ArgumentOutOfRangeException and is shown through the general Catch.
                    If stLineData.Substring(0, 3) = "100" Then
                        '------- תיאור קובץ
                        IntNumDoch = 1
                        ShCodDoch = Convert.ToInt16(stLineData.Substring(105, 1))
                        IntYearDoch = Convert.ToInt32(stLineData.Substring(112, 4))
                        ' Month and year sit together in the record, month at 110–111 and year at
                        ' 112–115.
                        IntMonthDoch = Convert.ToInt32(stLineData.Substring(110, 2))

                        StTikNekuyemDoch = Convert.ToInt64(stLineData.Substring(718, 11))
                        StTikNekuyemMas = Convert.ToInt64(stLineData.Substring(85, 9))
                        StNameMaasikDoch = Trim(stLineData.Substring(752, 40))
                        StNumPenkas = Trim(stLineData.Substring(729, 13))
                        StExternalBusinesNum = Trim(stLineData.Substring(742, 10))

                        '------- פרטי בר המערכת מגיש הדוח
                        sExternalBusinesId = Trim(stLineData.Substring(94, 11))

                        StLastNameSend = Trim(stLineData.Substring(534, 20))
                        StFirstNameSend = Trim(stLineData.Substring(554, 20))
                        IntNumIdSend = Convert.ToInt32(stLineData.Substring(574, 9))
                        ' The character is compared with the number 0, so "0" gives the first
                        ' letter and any other digit the second; a non-digit raises a conversion
                        ' error handled by the general Catch.
                        StGenderSend = IIf(stLineData.Substring(583, 1) = 0, "ז", "נ")
                        ' Birth date is read as yyyy at 584, mm at 588 and dd at 590; an
                        ' impossible date such as month 13 throws and ends the run in the general
                        ' Catch.
                        DtBirthDaySend = New Date(stLineData.Substring(584, 4), stLineData.Substring(588, 2), stLineData.Substring(590, 2))
                        StEmail102Send = Trim(stLineData.Substring(592, 50))

                        StCompanyNameSend = Trim(stLineData.Substring(642, 40))

                        ' CInt requires the 15-character phone field to hold a value within
                        ' Integer range.
                        IntNumTel1Send = CInt(stLineData.Substring(682, 15))
                        ShKedomet1Send = CShort(stLineData.Substring(697, 3))

                        IntNumTel2Send = CInt(stLineData.Substring(700, 15))
                        ShKedomet2Send = CShort(stLineData.Substring(715, 3))

                        '------------------------------------- כותרת דוח--------------------------------------------------------------------
                        'בדיקות עסק
                        Dim b_form501 As New Form501New
                        b_form501.ReportData = New ReportData
                        '------------------------------------- כותרת דוח--------------------------------------------------------------------
                        b_form501.ReportData.Number = IntNumDoch
                        b_form501.ReportData.Code = ShCodDoch
                        b_form501.ReportData.Year = IntYearDoch
                        b_form501.ReportData.Month = IntMonthDoch
                        'בדיקות עסק
                        b_form501.ReportData.Business = New Business
                        b_form501.ReportData.Business.IdNumber = StTikNekuyemDoch
                        b_form501.ReportData.Business.Name = StNameMaasikDoch
                        ' A blank external business id maps to EntityID 0 instead of failing in
                        ' Convert.ToInt64.
                        If Trim(sExternalBusinesId) <> "" Then
                            b_form501.ReportData.Business.EntityID = Convert.ToInt64(sExternalBusinesId)
                        Else
                            b_form501.ReportData.Business.EntityID = 0
                        End If
                        b_form501.ReportData.Business.IRSIdNumber = StTikNekuyemMas
                        b_form501.ReportData.Business.ExternalBusinesID = StExternalBusinesNum
                        If IsProduction Then
                            b_form501.ReportData.Business.NotebookId = StNumPenkas
                        Else
                            ' Outside production the notebook id is the six characters from offset
                            ' 5 of the business id padded to eleven digits; for a numeric id
                            ' 12345678 that is 00012345678, giving 345678.
                            b_form501.ReportData.Business.NotebookId = String.Format("{0:00000000000}", b_form501.ReportData.Business.IdNumber).Substring(5, 6)
                        End If
                        ' The returned business is what CheckCitizen2, the later checks and
                        ' GetReportValues (through its NotebookId) receive.
                        b_form501.ReportData.Business = myService.CheckBusiness2(myUser, b_form501.ReportData.Business)
                        If b_form501.ReportData.Business.ErrorInfo.Exists Then
                            myService.Close()
                            DisplayErrorInfo(b_form501.ReportData.Business.ErrorInfo, Nothing)
                            Exit Sub
                        End If

                        'פרטי בר המערכת מגיש הדוח-------------------------------------------------------------------------------------
                        b_form501.Reporter = New Reporter
                        b_form501.Reporter.Citizen = New Citizen
                        b_form501.Reporter.Citizen.LastName = StLastNameSend
                        b_form501.Reporter.Citizen.FirstName = StFirstNameSend
                        b_form501.Reporter.Citizen.IdNumber = IntNumIdSend
                        b_form501.Reporter.Citizen.Gender = StGenderSend
                        b_form501.Reporter.Citizen.BirthDay = DtBirthDaySend
                        b_form501.Reporter.Email = StEmail102Send
                        b_form501.Reporter.CompanyName = StCompanyNameSend

                        b_form501.Reporter.ClarificationPhone = New Phone
                        b_form501.Reporter.ClarificationPhone.Number = IntNumTel1Send
                        b_form501.Reporter.ClarificationPhone.Prefix = ShKedomet1Send

                        b_form501.Reporter.AdditionalPhone = New Phone
                        b_form501.Reporter.AdditionalPhone.Number = IntNumTel2Send
                        b_form501.Reporter.AdditionalPhone.Prefix = ShKedomet2Send

                        ' All four receipt options are always switched on for this report.
                        b_form501.Reporter.GenerateReceiptToReportReference = True
                        b_form501.Reporter.AddCopyFormToTheReceipt = True
                        b_form501.Reporter.AddVoucherToTheReceipt = True
                        b_form501.Reporter.SendMeReceiptsToMyMmail = True

                        ' This runs before CheckReporter2, so that call receives the citizen
                        ' object returned here rather than the one built from the record.
                        b_form501.Reporter.Citizen = myService.CheckCitizen2(myUser, b_form501.ReportData.Business, b_form501.Reporter.Citizen)
                        If b_form501.Reporter.Citizen.ErrorInfo.Exists Then
                            myService.Close()
                            DisplayErrorInfo(b_form501.Reporter.Citizen.ErrorInfo, Nothing)
                            Exit Sub
                        End If

                        b_form501.Reporter = myService.CheckReporter2(myUser, b_form501.Reporter)

                        If b_form501.Reporter.ErrorInfo.Exists Then
                            myService.Close()
                            DisplayErrorInfo(b_form501.Reporter.ErrorInfo, Nothing)
                            Exit Sub
                        End If

                        ' The claimant comes from the same header line at its own offsets:
                        ' external id 3, last name 14, first name 34, id 54, gender 63, birth date
                        ' 64. Unlike the reporter, the gender character is passed through
                        ' unmapped.
                        b_form501.Citizen = New Citizen
                        b_form501.Citizen.FirstName = Trim(stLineData.Substring(34, 20))
                        b_form501.Citizen.LastName = Trim(stLineData.Substring(14, 20))
                        b_form501.Citizen.IdNumber = Convert.ToInt32(stLineData.Substring(54, 9))
                        b_form501.Citizen.Gender = stLineData.Substring(63, 1)
                        b_form501.Citizen.BirthDay = New Date(stLineData.Substring(64, 4), stLineData.Substring(68, 2), stLineData.Substring(70, 2))
                        b_form501.Citizen.ExternalCitizenID = Trim(stLineData.Substring(3, 11))

                        b_form501.Citizen = myService.CheckCitizen2(myUser, b_form501.ReportData.Business, b_form501.Citizen)
                        If b_form501.Citizen.ErrorInfo.Exists Then
                            myService.Close()
                            DisplayErrorInfo(b_form501.Citizen.ErrorInfo, Nothing)
                            Exit Sub
                        End If


                        ' These values are read from the controls of FrmTviaaLmiluiem, which must
                        ' already hold the user's input when this runs.
                        b_form501.ThisIsMyFirstClaim = FrmTviaaLmiluiem.checkBoxThisIsMyFirstClaim.Checked
                        b_form501.UpdateMyBusinessPostalAddress = FrmTviaaLmiluiem.checkBoxUpdateMyBusinessPostalAddress.Checked
                        b_form501.UpdateMyCreditBankAccount = FrmTviaaLmiluiem.checkBoxUpdateMyCreditBankAccount.Checked
                        b_form501.CreditBankAccount = New BankAccount
                        b_form501.CreditBankAccount.BankBranch = New BankBranch
                        b_form501.CreditBankAccount.BankBranch.Bank = New Bank
                        ' A blank box becomes 0, while non-numeric text makes Convert throw and is
                        ' reported through the general Catch; IIf evaluates both branches, which
                        ' is harmless here because both are plain values.
                        b_form501.CreditBankAccount.Account = Convert.ToInt32(IIf(FrmTviaaLmiluiem.textBoxAccount.Text = "", 0, FrmTviaaLmiluiem.textBoxAccount.Text))
                        b_form501.CreditBankAccount.AccountType = Convert.ToInt32(IIf(FrmTviaaLmiluiem.textBoxAccountType.Text = "", 0, FrmTviaaLmiluiem.textBoxAccountType.Text))
                        b_form501.CreditBankAccount.BankBranch.Id = Convert.ToInt16(IIf(FrmTviaaLmiluiem.textBoxBankBranchId.Text = "", 0, FrmTviaaLmiluiem.textBoxBankBranchId.Text))
                        b_form501.CreditBankAccount.BankBranch.Bank.Id = Convert.ToInt16(IIf(FrmTviaaLmiluiem.textBoxBankId.Text = "", 0, FrmTviaaLmiluiem.textBoxBankId.Text))

                        b_form501.CreditBankAccount = myService.CheckBankAccount2(myUser, b_form501.CreditBankAccount)
                        If b_form501.CreditBankAccount.ErrorInfo.Exists Then
                            myService.Close()
                            DisplayErrorInfo(b_form501.CreditBankAccount.ErrorInfo, Nothing)
                            Exit Sub
                        End If

                        '------------------------------------------------------------פרטי דואר לעסק כנדרש-----------------------------------
                        b_form501.BusinessPostalAddress = New Address
                        ' The address type is a fixed value; only the remaining address parts come
                        ' from the form.
                        b_form501.BusinessPostalAddress.AddressType = "מכתבים"
                        b_form501.BusinessPostalAddress.StreetName = FrmTviaaLmiluiem.textBoxStreetName.Text
                        b_form501.BusinessPostalAddress.HouseNumber = Convert.ToInt16(IIf(FrmTviaaLmiluiem.textBoxHouseNumber.Text = "", 0, FrmTviaaLmiluiem.textBoxHouseNumber.Text))
                        b_form501.BusinessPostalAddress.HouseLetter = FrmTviaaLmiluiem.textBoxHouseLetter.Text
                        b_form501.BusinessPostalAddress.Apartment = FrmTviaaLmiluiem.textBoxApartment.Text
                        b_form501.BusinessPostalAddress.Entrance = FrmTviaaLmiluiem.textBoxEntrance.Text
                        b_form501.BusinessPostalAddress.CityName = FrmTviaaLmiluiem.textBoxCityName.Text

                        '------------------------------------------------------------פרטי נפגע כנדרש-----------------------------------
                        b_form501.Kinship = FrmTviaaLmiluiem.textBoxKinship.Text
                        b_form501.ImprobabilityExplanation = FrmTviaaLmiluiem.textBoxImprobabilityExplanation.Text

                        '------------------------------------------------------------טבלת תקופות וקצבאות כנדרש-----------------------------------
                        Dim rvp As ReservePeriod501() = New ReservePeriod501() {}
                        Dim [iN] As Integer = 0
                        Dim dtMin As Date = New Date()
                        For i As Integer = 0 To FrmTviaaLmiluiem.dataGridReservePeriod501.RowCount - 1
                            If Not FrmTviaaLmiluiem.dataGridReservePeriod501.Rows(i).Cells("FromDate").Value Is Nothing AndAlso
                               Not FrmTviaaLmiluiem.dataGridReservePeriod501.Rows(i).Cells("ToDate").Value Is Nothing AndAlso
                               FrmTviaaLmiluiem.dataGridReservePeriod501.Rows(i).Cells("FromDate").Value.ToString() <> "" AndAlso
                               FrmTviaaLmiluiem.dataGridReservePeriod501.Rows(i).Cells("ToDate").Value.ToString() <> "" Then
                                Array.Resize(rvp, rvp.Count() + 1)
                                rvp(rvp.Count() - 1) = New ReservePeriod501
                                Dim dtFrom As Date = New Date()
                                ' A date that fails to parse leaves Date.MinValue, the same value
                                ' as New Date(), and the row is still added.
                                Date.TryParse(FrmTviaaLmiluiem.dataGridReservePeriod501.Rows(i).Cells("FromDate").Value.ToString(), dtFrom)
                                rvp(rvp.Count() - 1).FromPeriodDate = dtFrom

                                Dim dtTo As Date = New Date()
                                Date.TryParse(FrmTviaaLmiluiem.dataGridReservePeriod501.Rows(i).Cells("ToDate").Value.ToString(), dtTo)
                                rvp(rvp.Count() - 1).ToPeriodDate = dtTo

                                ' Each enum comes from the first character of its cell, so a cell
                                ' text beginning with 3 gives 3; a failed parse sets iN to 0, so a
                                ' value never carries over from the previous column.
                                Int32.TryParse(FrmTviaaLmiluiem.dataGridReservePeriod501.Rows(i).Cells("ReserveServiceType").Value.ToString().Substring(0, 1), [iN])
                                rvp(rvp.Count() - 1).ReserveServiceType501Enum = [iN]

                                Int32.TryParse(FrmTviaaLmiluiem.dataGridReservePeriod501.Rows(i).Cells("ClaimType").Value.ToString().Substring(0, 1), [iN])
                                rvp(rvp.Count() - 1).ClaimType501Enum = [iN]

                                Int32.TryParse(FrmTviaaLmiluiem.dataGridReservePeriod501.Rows(i).Cells("Resolution").Value.ToString().Substring(0, 1), [iN])
                                rvp(rvp.Count() - 1).Resolution501Enum = [iN]

                                ' An empty amount cell is written back to the grid as "0" so the
                                ' ToString below has a value; an unparsable amount is sent as 0.
                                If FrmTviaaLmiluiem.dataGridReservePeriod501.Rows(i).Cells("ClaimAmount").Value Is Nothing Then
                                    FrmTviaaLmiluiem.dataGridReservePeriod501.Rows(i).Cells("ClaimAmount").Value = "0"
                                End If

                                Dim iCa As Integer = 0
                                Int32.TryParse(FrmTviaaLmiluiem.dataGridReservePeriod501.Rows(i).Cells("ClaimAmount").Value.ToString(), iCa)
                                rvp(rvp.Count() - 1).EstimateClaimAmount = iCa

                                ' dtMin takes the first from-date and then keeps the later of
                                ' itself and each next one, so after the loop it holds the latest
                                ' from-date among the rows.
                                If dtMin = New Date() Then dtMin = dtFrom

                                dtMin = If(dtMin > dtFrom, dtMin, dtFrom)
                            End If
                        Next
                        b_form501.ReservePeriods501Array = rvp
                        '------------------------------------- נתוני שכר כנדרש--------------------------------------------------------------------
                        Dim wage501 As Wage = New Wage
                        ' Salary data is gathered from the second file into wage501 before it is
                        ' attached as Form100Wage; exceptions from that file, including failure to
                        ' open it, land in this method's Catch blocks.
                        GetReportValues(wage501, b_form501.Reporter, b_form501, myUser, b_form501.ReportData.Business.NotebookId)

                        b_form501.Form100Wage = wage501

                        Dim reportReferenceAttitude As New ReportReference

                        ' The first action value only validates the form through
                        ' CheckReport501New, and the second submits it through Report501New; both
                        ' display the receipt on success, while any other value sends nothing and
                        ' just restores the cursor.
                        If action = "בדיקה" Then
                            reportReferenceAttitude = myService.CheckReport501New(myUser, b_form501)
                            If reportReferenceAttitude.ErrorInfo.Exists Then
                                myService.Close()
                                DisplayErrorInfo(reportReferenceAttitude.ErrorInfo, Nothing)
                                Exit Sub
                            Else
                                myService.Close()
                                DisplayReceipt(reportReferenceAttitude, b_form501.ReportData)
                            End If
                        ElseIf action = "דיווח" Then
                            reportReferenceAttitude = myService.Report501New(myUser, b_form501)
                            If reportReferenceAttitude.ErrorInfo.Exists Then
                                myService.Close()
                                DisplayErrorInfo(reportReferenceAttitude.ErrorInfo, Nothing)
                                Exit Sub
                            Else
                                myService.Close()
                                DisplayReceipt(reportReferenceAttitude, b_form501.ReportData)
                            End If
                        End If
                        Cursor = Cursors.Default
                    End If
                End If
            End If
        Catch ex As ServiceModel.FaultException(Of ValidationFault)
            ' Catch order matters: FaultException(Of ValidationFault) is more specific than
            ' FaultException, which derives from CommunicationException, so reordering would make
            ' earlier handlers unreachable. A typed fault leaves the channel usable, so it is
            ' closed normally.
            myService.Close()
            Cursor = Cursors.Default
            DisplayErrorInfo(AssignErrorToErrorInfo(ex.Detail), Nothing)
        Catch ex As TimeoutException
            ' A timed-out or failed channel may not close cleanly, so it is aborted instead.
            myService.Abort()
            Cursor = Cursors.Default
            DisplayErrorInfo(AssignErrorToErrorInfo(ex), Nothing)
        Catch ex As ServiceModel.FaultException
            myService.Abort()
            Cursor = Cursors.Default
            DisplayErrorInfo(AssignErrorToErrorInfo(ex), Nothing)
        Catch ex As ServiceModel.CommunicationException
            myService.Abort()
            Cursor = Cursors.Default
            DisplayErrorInfo(AssignErrorToErrorInfo(ex), Nothing)
        Catch ex As Exception
            ' Parsing and conversion errors from the header record, the form controls and
            ' GetReportValues end up here.
            myService.Close()
            Cursor = Cursors.Default
            DisplayErrorInfo(AssignErrorToErrorInfo(ex), Nothing)
        Finally
            ' Runs after every path, including each Exit Sub above, so the wait cursor is always
            ' cleared; CloseServiceClient receives the client even when it was already closed or
            ' aborted.
            Cursor = Cursors.Default
            CloseServiceClient(myService)
        End Try
    End Sub
    ''' <summary>
    ''' Reads StPathfileSend2 line by line and groups TYPE=100 lines by a key taken from their MEZH=
    ''' or MZDR= field. Each finished group is placed in textBoxData and passed with form501 and
    ''' wage to Report. A group ends when the key changes, a reporter line appears or the file ends,
    ''' and reporter lines also rebuild the metadata box.
    ''' </summary>
    Public Sub GetReportValues(wage As Wage, reporter As Reporter, form501 As Form501New, myUser As BTLUser, notebookId As String)

        ' The reader is opened before the Try, so an open failure skips the Finally and propagates
        ' to the caller's handlers.
        Dim ioFile As New IO.StreamReader(StPathfileSend2, System.Text.Encoding.Default, False, 512)
        Try
        Dim stLineData As String = Nothing
        Dim sTextMetaData As StringBuilder
        sTextMetaData = New StringBuilder
        Dim sTextTypeData As StringBuilder
        sTextTypeData = New StringBuilder
        Dim groupKey As String = ""
        ' The results box is cleared once per run, before any group is reported.
        FrmTviaaLmiluiem.textBoxResults.Text = ""
        Do
            stLineData = ioFile.ReadLine
            ' At end of file a pending group is reported before leaving. When groupKey is empty
            ' the buffer is already empty, because lines are buffered only when a key is set and
            ' the key is reset only after a flush. InStr on Nothing returns 0, so the checks below
            ' pass and the loop condition ends the loop.
            If groupKey <> "" Then
                If stLineData Is Nothing Then
                    If sTextTypeData.Length > 0 Then
                        FrmTviaaLmiluiem.textBoxData.Text = sTextTypeData.ToString()
                        Report(DevKind, form501, wage)
                        sTextTypeData.Remove(0, sTextTypeData.Length)
                    End If
                    Exit Do
                End If
            End If

            ' A reporter line flushes the previous group before the metadata box is overwritten
            ' below, so that group is reported while the earlier reporter's metadata is still in
            ' the box.
            If InStr(1, stLineData, "<ReporterId=") Then
                If sTextTypeData.Length > 0 Then
                    groupKey = ""
                    FrmTviaaLmiluiem.textBoxData.Text = sTextTypeData.ToString()
                    Report(DevKind, form501, wage)
                    sTextTypeData.Remove(0, sTextTypeData.Length)
                End If
            End If

            If groupKey <> "" Then
                ' The MEZH key is the 14 characters starting at MEZH= (the marker plus nine),
                ' trimmed; lines that also carry MZDR= are left to the MZDR check.
                If InStr(1, stLineData, "MEZH=") > 0 And InStr(1, stLineData, "MZDR=") = 0 Then
                    If groupKey <> Trim(Mid(stLineData, InStr(1, stLineData, "MEZH="), 14)) Then
                        FrmTviaaLmiluiem.textBoxData.Text = sTextTypeData.ToString()
                        Report(DevKind, form501, wage)
                        sTextTypeData.Remove(0, sTextTypeData.Length)
                    End If
                End If

                If InStr(1, stLineData, "MZDR=") Then
                    ' The MZDR key runs from MZDR= to the character before MZKM=: in "MZDR=123
                    ' MZKM=" the markers sit at 1 and 10, so the length is 10-1-1 = 8 and the key
                    ' is "MZDR=123". Such a line must contain MZKM= after MZDR=, or Mid gets a
                    ' negative length and throws.
                    If groupKey <> Mid(stLineData, InStr(1, stLineData, "MZDR="), InStr(1, stLineData, "MZKM=") - InStr(1, stLineData, "MZDR=") - 1) Then
                        FrmTviaaLmiluiem.textBoxData.Text = sTextTypeData.ToString()
                        Report(DevKind, form501, wage)
                        sTextTypeData.Remove(0, sTextTypeData.Length)
                    End If
                End If
            End If

            ' The builder is cleared first, so each reporter's metadata replaces the previous one
            ' rather than appending to it.
            If InStr(1, stLineData, "<ReporterId=") Then
                sTextMetaData.Remove(0, sTextMetaData.Length)
                FrmTviaaLmiluiem.textBoxMetaData.Text = createMetaDataString(stLineData, sTextMetaData, wage, reporter, myUser, notebookId)
            ElseIf stLineData IsNot Nothing AndAlso stLineData.StartsWith("TYPE=100", StringComparison.Ordinal) Then
                If InStr(1, stLineData, "MEZH=") Then
                    groupKey = Trim(Mid(stLineData, InStr(1, stLineData, "MEZH="), 14))
                    sTextTypeData.Append(stLineData & vbNewLine)
                End If
                ' The MZDR= key is assigned last, so it becomes the group key when both markers
                ' appear.
                If InStr(1, stLineData, "MZDR=") Then
                    groupKey = Mid(stLineData, InStr(1, stLineData, "MZDR="), InStr(1, stLineData, "MZKM=") - InStr(1, stLineData, "MZDR=") - 1)
                    sTextTypeData.Append(stLineData & vbNewLine)
                End If
            End If
        Loop While stLineData IsNot Nothing

        Finally
            ' Closes the reader on every exit, including an exception raised inside Report.
            ioFile.Close()
        End Try
        ' Report501's Finally resets the cursor again once the whole submission ends.
        Cursor = Cursors.Default
    End Sub

End Class
