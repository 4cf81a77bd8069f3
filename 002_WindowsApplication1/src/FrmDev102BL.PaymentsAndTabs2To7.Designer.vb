Partial Class FrmDev102BL
        Inherits System.Windows.Forms.Form

    Friend WithEvents ButNikuySkrFile As System.Windows.Forms.Button
    Friend WithEvents LblNumberOfPayments102 As System.Windows.Forms.Label
    Friend WithEvents LblPaymentsCode102 As System.Windows.Forms.Label
    Friend WithEvents textBoxNumberOfPayments102 As System.Windows.Forms.TextBox
    Friend WithEvents comboBoxPaymentsCode102 As System.Windows.Forms.ComboBox
    Friend WithEvents textBoxNumberOfPayments612 As System.Windows.Forms.TextBox
    Friend WithEvents comboBoxPaymentsCode612 As System.Windows.Forms.ComboBox
    Friend WithEvents LblNumberOfPayments612 As System.Windows.Forms.Label
    Friend WithEvents LblPaymentsCode612 As System.Windows.Forms.Label
    Friend WithEvents ButViewResultFile As System.Windows.Forms.Button
    Friend WithEvents textToPay102 As System.Windows.Forms.TextBox
    Friend WithEvents textCliID102 As System.Windows.Forms.TextBox
    Friend WithEvents textToPay612 As System.Windows.Forms.TextBox
    Friend WithEvents textCliID612 As System.Windows.Forms.TextBox
    Friend WithEvents LblNumTikNikuyim102 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents BtnReport100 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Private WithEvents buttonPaymentRequestFrom1 As Button
    Friend WithEvents buttonPaymentRequestFrom2 As Button
    Private WithEvents butnAccountDebitAuthorization As Button
    Friend WithEvents textAdditionalConfirmationSMSPhonePrefix As TextBox
    Friend WithEvents textAdditionalConfirmationSMSPhoneNumber As TextBox
    Private WithEvents Label6 As Label
    Friend WithEvents textConfirmationSMSPhoneNumber As TextBox
    Private WithEvents label115 As Label
    Friend WithEvents textConfirmationSMSPhonePrefix As TextBox
    Private WithEvents buttonReceiptsManager As Button
    Private WithEvents buttonReceiptsManager102 As Button
    Private WithEvents Button6 As Button
    Private WithEvents Button7 As Button
    Friend WithEvents btnCheckForm100 As Button
    Private WithEvents btnIsForm100Exist As Button
    Friend WithEvents TabPage5 As TabPage
    Private WithEvents btnReportStatus As Button
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents BtnTviaaLmiluiem As Button
    Friend WithEvents TabPage7 As TabPage
    Friend WithEvents btnSendForm126 As Button
    Private WithEvents TxtNumTikBl As TextBox
    Private WithEvents TxtShanaLadevoah As TextBox
End Class
