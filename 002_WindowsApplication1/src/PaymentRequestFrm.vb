' Builds a payment request from employer, reporter and period details and sends it by SMS through
' a WCF service client. The constructor copies these values from FrmDev102BL into the form and
' renders the SMS text from a token template. GenSms runs again whenever the receiver name changes
' and just before sending. Sending validates the user, business, citizen and reporter through the
' service in that order. Each call returns a checked object that feeds the next, and sending stops
' at the first one whose ErrorInfo reports an error.
Imports WindowsApplication1.ServiceReference1
Imports System.ServiceModel
Imports System.Text.RegularExpressions

Public Class PaymentRequestFrm

    Public d As Object

    ''' <summary>
    ''' Values are read from FrmDev102BL only here, so they must be set before this form is created,
    ''' and later changes there do not reach an open form.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.textTikNo.Text = FrmDev102BL.StTikNekuyemDoch
        Me.textShemMaasik.Text = FrmDev102BL.StNameMaasikDoch
        Me.textNotebookId.Text = FrmDev102BL.StNumPenkas
        Me.tectIdNumber.Text = FrmDev102BL.IntNumIdSend
        Me.textLastName.Text = FrmDev102BL.StLastNameSend
        Me.textFirstName.Text = FrmDev102BL.StFirstNameSend
        Me.textBirthDay.Value = FrmDev102BL.DtBirthDaySend
        Me.textGender.Text = FrmDev102BL.StGenderSend
        Me.textCompanyName.Text = FrmDev102BL.StCompanyNameSend
        Me.textMonth.Text = FrmDev102BL.IntMonthDoch
        Me.textYear.Text = FrmDev102BL.IntYearDoch
        ' When reporttypeDev is neither "102" nor "612", the amount box keeps its designer value.
        If reporttypeDev = "102" Then
            ' The amount text is copied as entered.
            Me.textPaymentAmount.Text = FrmDev102BL.textToPay102.Text
        ElseIf reporttypeDev = "612" Then
            Me.textPaymentAmount.Text = FrmDev102BL.textToPay612.Text
        End If
        Me.textConfirmationSMSPhonePrefix.Text = FrmDev102BL.textConfirmationSMSPhonePrefix.Text
        Me.textConfirmationSMSPhoneNumber.Text = FrmDev102BL.textConfirmationSMSPhoneNumber.Text
        ' Renders the message once, so the preview matches the prefilled fields before any edit.
        GenSms()

    End Sub
    Private Sub button1_Click(sender As Object, e As EventArgs) Handles button1.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Only receiver name edits regenerate the preview live; edits to other boxes reach the message
    ''' when the send button regenerates it.
    ''' </summary>
    Private Sub textReceiverName_TextChanged(sender As Object, e As EventArgs) Handles textReceiverName.TextChanged
        GenSms()
    End Sub
    ''' <summary>
    ''' Example: template "Pay PA for MO/YR" with amount 500, month 3 and year 2020 gives "Pay 500
    ''' for 3/2020"; tokens also match inside longer words, such as the MO in "MONTH".
    ''' </summary>
    Private Sub GenSms()
        ' Tokens are replaced case-sensitively in a single pass over the template, so a value
        ' inserted for one token, such as a receiver name holding "PA", is not
        ' rewritten.
        textSms.Text = Regex.Replace(textSmsTemplet.Text, "FN|BN|MO|YR|RN|SL|SN|CN|PA", Function(m As Match) SmsTokenValue(m.Value))
        Dim len As Integer = GetSmsLength(textSms.Text)
        labelSMSLength.Text = len.ToString()
        ' The limit is strict, so exactly 256 stays black; the colour only warns and does not
        ' block sending.
        If (len > 256) Then
            labelSMSLength.ForeColor = Color.Red
            groupSms.ForeColor = Color.Red
        Else
            labelSMSLength.ForeColor = Color.Black
            groupSms.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Close can throw on a faulted channel, and Abort then tears the channel down without the
    ''' graceful close.
    ''' </summary>
    Private Sub CloseServiceClient(Service As ServiceReference1.ServiceClient)
        Try
            Service.Close()
        Catch
            Service.Abort()
        End Try
    End Sub

    ''' <summary>
    ''' Each token maps to the trimmed text of one field, so a month box holding " 3 " inserts "3".
    ''' </summary>
    Private Function SmsTokenValue(token As String) As String
        Select Case token
            Case "FN" : Return textTikNo.Text.Trim()
            Case "BN" : Return textShemMaasik.Text.Trim()
            Case "MO" : Return textMonth.Text.Trim()
            Case "YR" : Return textYear.Text.Trim()
            Case "RN" : Return textReceiverName.Text.Trim()
            Case "SL" : Return textLastName.Text.Trim()
            Case "SN" : Return textFirstName.Text.Trim()
            Case "CN" : Return textCompanyName.Text.Trim()
            Case "PA" : Return textPaymentAmount.Text.Trim()
        End Select
        Return token
    End Function
    ''' <summary>
    ''' Each character found in heb counts as two and every other character counts as one.
    ''' </summary>
    Private Function GetSmsLength(smsMessage As String) As Integer
        '-- Hebrew characters are expanding by factor of 2 for empty spaces
        Dim tempSmsMesg = smsMessage
        Dim heb As String = "אבגדהוזחטיכךלמםנןסעפףצץקרשת"
        For i As Integer = 0 To (heb.Length - 1)
            tempSmsMesg = tempSmsMesg.Replace(heb.Substring(i, 1), "")
        Next

        ' Example: a 10-character message with 3 listed letters leaves 7 characters after removal,
        ' giving 7 + (10 - 7) * 2 = 13.
        Return tempSmsMesg.Length + ((smsMessage.Length - tempSmsMesg.Length) * 2)
    End Function

    Private Sub buttonSendSms_Click(sender As Object, e As EventArgs) Handles buttonSendSms.Click
        ' The client is created before the Try so the handlers and Finally can always reach it.
        Dim Service As ServiceReference1.ServiceClient = New ServiceReference1.ServiceClient()
        ' Regenerating here picks up edits made to any field since the last receiver-name change.
        GenSms()

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim BTLUser As New ServiceReference1.BTLUser()
            BTLUser.LoginName = "<login-name>"
            BTLUser.Password = "<password>"
            BTLUser.LoginId = "<login-id>"
            BTLUser.IsProduction = FrmDev102BL.IsProduction
            BTLUser.SoftwareDescription = "Sample Payroll"
            BTLUser.SoftwareVersion = ConstAppVersion
            BTLUser.CompanySoftwareName = "Sample Software Ltd"
            BTLUser.SoftwareCodeId = "<software-code-id>"

            'CheckBTLUser
            BTLUser = Service.CheckBTLUser(BTLUser)
            ' The service returns a checked copy of the user, and that copy is what every later
            ' call receives.
            If BTLUser.ErrorInfo.Exists Then
                FrmDev102BL.DisplayErrorInfo(BTLUser.ErrorInfo, Nothing)
                Exit Sub
            End If

            Dim paymentRequest As New ServiceReference1.PaymentRequest()
            paymentRequest.ReportData = New ReportData()
            paymentRequest.ReportData.Business = New Business()
            ' Convert.ToInt64 throws on empty or non-numeric text, and the general Exception
            ' handler shows that error.
            paymentRequest.ReportData.Business.IdNumber = Convert.ToInt64(textTikNo.Text)
            paymentRequest.ReportData.Business.Name = textShemMaasik.Text
            paymentRequest.ReportData.Business.EntityID = 0
            paymentRequest.ReportData.Business.IRSIdNumber = 0
            paymentRequest.ReportData.Business.NotebookId = textNotebookId.Text
            'CheckBusiness
            paymentRequest.ReportData.Business = Service.CheckBusiness2(BTLUser, paymentRequest.ReportData.Business)
            ' The returned business replaces the local one, and CheckCitizen2 receives that
            ' checked copy.
            If (paymentRequest.ReportData.Business.ErrorInfo.Exists) Then
                FrmDev102BL.DisplayErrorInfo(paymentRequest.ReportData.Business.ErrorInfo, Nothing)
                Exit Sub
            End If

            paymentRequest.Reporter = New Reporter()
            paymentRequest.Reporter.Citizen = New Citizen()
            paymentRequest.Reporter.Citizen.LastName = textLastName.Text
            paymentRequest.Reporter.Citizen.FirstName = textFirstName.Text
            paymentRequest.Reporter.Citizen.IdNumber = tectIdNumber.Text
            paymentRequest.Reporter.Citizen.Gender = textGender.Text
            paymentRequest.Reporter.Citizen.BirthDay = textBirthDay.Value
            paymentRequest.Reporter.CompanyName = textCompanyName.Text

            paymentRequest.Reporter.ClarificationPhone = New Phone()
            paymentRequest.Reporter.ClarificationPhone.Number = FrmDev102BL.IntNumTel1Send
            paymentRequest.Reporter.ClarificationPhone.Prefix = FrmDev102BL.ShKedomet1Send
            paymentRequest.Reporter.AdditionalPhone = New Phone()
            paymentRequest.Reporter.AdditionalPhone.Number = FrmDev102BL.IntNumTel2Send
            paymentRequest.Reporter.AdditionalPhone.Prefix = FrmDev102BL.ShKedomet2Send

            'CheckCitizen2
            paymentRequest.Reporter.Citizen = Service.CheckCitizen2(BTLUser, paymentRequest.ReportData.Business, paymentRequest.Reporter.Citizen)
            ' The citizen is checked first because CheckReporter2 then receives the reporter
            ' carrying this checked citizen.
            If (paymentRequest.Reporter.Citizen.ErrorInfo.Exists) Then
                FrmDev102BL.DisplayErrorInfo(paymentRequest.Reporter.Citizen.ErrorInfo, Nothing)
                Exit Sub
            End If

            'CheckReporter
            paymentRequest.Reporter = Service.CheckReporter2(BTLUser, paymentRequest.Reporter)

            If (paymentRequest.Reporter.ErrorInfo.Exists) Then
                FrmDev102BL.DisplayErrorInfo(paymentRequest.Reporter.ErrorInfo, Nothing)
                Exit Sub
            End If

            paymentRequest.ReportData.Month = textMonth.Text
            paymentRequest.ReportData.Year = textYear.Text
            paymentRequest.Payment = textPaymentAmount.Text
            paymentRequest.SendToSmsPhone = New Phone()
            ' These conversions throw on empty, non-numeric or out-of-range text; the prefix must
            ' fit a 16-bit integer, from -32768 to 32767.
            paymentRequest.SendToSmsPhone.Number = Convert.ToInt32(textConfirmationSMSPhoneNumber.Text)
            paymentRequest.SendToSmsPhone.Prefix = Convert.ToInt16(textConfirmationSMSPhonePrefix.Text)
            paymentRequest.PaymentMessage = textSms.Text
            paymentRequest = Service.SendPaymentRequestBySms(BTLUser, paymentRequest)
            ' The result's ErrorInfo is shown whatever it holds, so the user sees the outcome on
            ' success as well as failure.
            FrmDev102BL.DisplayErrorInfo(paymentRequest.ErrorInfo, Nothing)

        Catch ex As FaultException(Of ValidationFault)
            ' ValidationFault faults are caught first because FaultException(Of T) derives from
            ' FaultException, which derives from CommunicationException, so a general handler
            ' placed earlier would catch them instead.
            CloseServiceClient(Service)
            Me.Cursor = Cursors.Default
            FrmDev102BL.DisplayErrorInfo(FrmDev102BL.AssignErrorToErrorInfo(ex.Detail), Nothing)
        Catch ex As FaultException
            CloseServiceClient(Service)
            Me.Cursor = Cursors.Default
            FrmDev102BL.DisplayErrorInfo(FrmDev102BL.AssignErrorToErrorInfo(ex), Nothing)
        Catch ex As CommunicationException
            CloseServiceClient(Service)
            Me.Cursor = Cursors.Default
            FrmDev102BL.DisplayErrorInfo(FrmDev102BL.AssignErrorToErrorInfo(ex), Nothing)
        Catch ex As Exception
            CloseServiceClient(Service)
            Me.Cursor = Cursors.Default
            FrmDev102BL.DisplayErrorInfo(FrmDev102BL.AssignErrorToErrorInfo(ex), Nothing)
        Finally
            ' Finally also runs after each Exit Sub on a validation error, so the cursor resets
            ' and the client closes on those paths too.
            Me.Cursor = Cursors.Default
            CloseServiceClient(Service)
        End Try

    End Sub

    Private Sub PaymentRequestFrm_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Centres the form on screen each time it loads.
        Me.CenterToScreen()
    End Sub
End Class
