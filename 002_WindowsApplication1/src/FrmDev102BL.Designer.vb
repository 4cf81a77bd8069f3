Partial Class FrmDev102BL
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButExitFrm = New System.Windows.Forms.Button()
        Me.ButBdiktConnection = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.textBox10 = New System.Windows.Forms.TextBox()
        Me.textBoxShemMaasik3 = New System.Windows.Forms.TextBox()
        Me.textIdNumber = New System.Windows.Forms.TextBox()
        Me.textCode = New System.Windows.Forms.TextBox()
        Me.textYear = New System.Windows.Forms.TextBox()
        Me.textNumber = New System.Windows.Forms.TextBox()
        Me.textMonth = New System.Windows.Forms.TextBox()
        Me.textNotebookId = New System.Windows.Forms.TextBox()
        Me.textDbTolalL7 = New System.Windows.Forms.TextBox()
        Me.LblCheckKyomDevoah = New System.Windows.Forms.Label()
        Me.buttonIsReport612Exist = New System.Windows.Forms.Button()
        Me.label61 = New System.Windows.Forms.Label()
        Me.label49 = New System.Windows.Forms.Label()
        Me.buttonIsReport102Exist = New System.Windows.Forms.Button()
        Me.labelMonth = New System.Windows.Forms.Label()
        Me.labelYear = New System.Windows.Forms.Label()
        Me.labelIdNumber = New System.Windows.Forms.Label()
        Me.labelCode = New System.Windows.Forms.Label()
        Me.label59 = New System.Windows.Forms.Label()
        Me.label47 = New System.Windows.Forms.Label()
        Me.labelNotebookId = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LblNumberOfPayments612Teuor = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.buttonPaymentRequestFrom2 = New System.Windows.Forms.Button()
        Me.textBoxNumberOfPayments612 = New System.Windows.Forms.TextBox()
        Me.comboBoxPaymentsCode612 = New System.Windows.Forms.ComboBox()
        Me.LblNumberOfPayments612 = New System.Windows.Forms.Label()
        Me.LblPaymentsCode612 = New System.Windows.Forms.Label()
        Me.textCliBank612 = New System.Windows.Forms.TextBox()
        Me.textToPay612 = New System.Windows.Forms.TextBox()
        Me.textCliID612 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LblNumTikNikuyim612 = New System.Windows.Forms.Label()
        Me.LblNameHvr612 = New System.Windows.Forms.Label()
        Me.ButScumPay612 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.button23 = New System.Windows.Forms.Button()
        Me.button22 = New System.Windows.Forms.Button()
        Me.button21 = New System.Windows.Forms.Button()
        Me.TabPage0 = New System.Windows.Forms.TabPage()
        Me.ButtonWage = New System.Windows.Forms.Button()
        Me.LblNumberOfPayments102Teuor = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.butnAccountDebitAuthorization = New System.Windows.Forms.Button()
        Me.buttonPaymentRequestFrom1 = New System.Windows.Forms.Button()
        Me.textBoxNumberOfPayments102 = New System.Windows.Forms.TextBox()
        Me.comboBoxPaymentsCode102 = New System.Windows.Forms.ComboBox()
        Me.LblNumberOfPayments102 = New System.Windows.Forms.Label()
        Me.LblPaymentsCode102 = New System.Windows.Forms.Label()
        Me.textCliBank102 = New System.Windows.Forms.TextBox()
        Me.textToPay102 = New System.Windows.Forms.TextBox()
        Me.textCliID102 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblNumTikNikuyim102 = New System.Windows.Forms.Label()
        Me.LblNameHvr102 = New System.Windows.Forms.Label()
        Me.ButScumPay102 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.label21 = New System.Windows.Forms.Label()
        Me.button5 = New System.Windows.Forms.Button()
        Me.button8 = New System.Windows.Forms.Button()
        Me.label33 = New System.Windows.Forms.Label()
        Me.button10 = New System.Windows.Forms.Button()
        Me.button9 = New System.Windows.Forms.Button()
        Me.Tabcontrol1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.ButtonT100Demand = New System.Windows.Forms.Button()
        Me.btnIsForm100Exist = New System.Windows.Forms.Button()
        Me.btnCheckForm100 = New System.Windows.Forms.Button()
        Me.BtnReport100 = New System.Windows.Forms.Button()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.dataGridRequestsList = New System.Windows.Forms.DataGridView()
        Me.RequestError = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RequestPurpose = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RequestGviaOrGimla = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RequestToDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RequestFromDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RequestType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RequestCustomerID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RequestBusinessNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnGetRequestsList = New System.Windows.Forms.Button()
        Me.btnReportStatus = New System.Windows.Forms.Button()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.BtnTviaaLmiluiem = New System.Windows.Forms.Button()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.LblMzahePenkasBL = New System.Windows.Forms.Label()
        Me.TextMzahePenkasBL = New System.Windows.Forms.TextBox()
        Me.TextNameMaasik = New System.Windows.Forms.TextBox()
        Me.ButtonShowMashovFiles = New System.Windows.Forms.Button()
        Me.comboTkufa = New System.Windows.Forms.ComboBox()
        Me.label173 = New System.Windows.Forms.Label()
        Me.btnGetFeedback126Out = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnGetFeedback126 = New System.Windows.Forms.Button()
        Me.TxtNumTikBl = New System.Windows.Forms.TextBox()
        Me.TxtShanaLadevoah = New System.Windows.Forms.TextBox()
        Me.TxtMsprDoch = New System.Windows.Forms.TextBox()
        Me.LblNameMaasik = New System.Windows.Forms.Label()
        Me.LblShanaLadevoah = New System.Windows.Forms.Label()
        Me.LblNumTikBl = New System.Windows.Forms.Label()
        Me.LblMsprDoch = New System.Windows.Forms.Label()
        Me.btnSendForm126 = New System.Windows.Forms.Button()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.textHalatCliBank102 = New System.Windows.Forms.TextBox()
        Me.LabelHalatCliBank102 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.buttonHalatReportNoPay = New System.Windows.Forms.Button()
        Me.buttonHalatBankAndPay = New System.Windows.Forms.Button()
        Me.LabelHalatNum2TsAshray = New System.Windows.Forms.Label()
        Me.ButtonHalatTsOnlyBank = New System.Windows.Forms.Button()
        Me.TextBoxHalatNumTsAshray = New System.Windows.Forms.TextBox()
        Me.ComboBoxOfiHalatTsAshray = New System.Windows.Forms.ComboBox()
        Me.LabelHalatNum1TsAshray = New System.Windows.Forms.Label()
        Me.LabelOfiHalatTsAshray = New System.Windows.Forms.Label()
        Me.TextBoxHalatSkumTsAshray = New System.Windows.Forms.TextBox()
        Me.TextBoxHalatAsmaktaAshray = New System.Windows.Forms.TextBox()
        Me.ButtonHalatSkumTsAshray = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LabelHalatTsOnlyAshray = New System.Windows.Forms.Label()
        Me.ButtonHalatTsOnlyAshray = New System.Windows.Forms.Button()
        Me.ButtonHalatTsAshray = New System.Windows.Forms.Button()
        Me.LabelHalatAsmaktaAshray = New System.Windows.Forms.Label()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.CmdRequest100Demand = New System.Windows.Forms.Button()
        Me.CmdFeedback100Monthly = New System.Windows.Forms.Button()
        Me.BtnResultDev102 = New System.Windows.Forms.Button()
        Me.LblResultDev102 = New System.Windows.Forms.Label()
        Me.ButPath102File = New System.Windows.Forms.Button()
        Me.LblPath102File = New System.Windows.Forms.Label()
        Me.TextResultDev102 = New System.Windows.Forms.TextBox()
        Me.TxtPath102File = New System.Windows.Forms.TextBox()
        Me.ButNikuyResultFile = New System.Windows.Forms.Button()
        Me.ButPrintResultFile = New System.Windows.Forms.Button()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.ButNikuySkrFile = New System.Windows.Forms.Button()
        Me.ButViewResultFile = New System.Windows.Forms.Button()
        Me.textAdditionalConfirmationSMSPhonePrefix = New System.Windows.Forms.TextBox()
        Me.textAdditionalConfirmationSMSPhoneNumber = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.textConfirmationSMSPhonePrefix = New System.Windows.Forms.TextBox()
        Me.textConfirmationSMSPhoneNumber = New System.Windows.Forms.TextBox()
        Me.label115 = New System.Windows.Forms.Label()
        Me.buttonReceiptsManager = New System.Windows.Forms.Button()
        Me.buttonReceiptsManager102 = New System.Windows.Forms.Button()
        Me.TabPage3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage0.SuspendLayout()
        Me.Tabcontrol1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.dataGridRequestsList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButExitFrm
        '
        Me.ButExitFrm.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButExitFrm.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ButExitFrm.Location = New System.Drawing.Point(737, 401)
        Me.ButExitFrm.Name = "ButExitFrm"
        Me.ButExitFrm.Size = New System.Drawing.Size(91, 40)
        Me.ButExitFrm.TabIndex = 11
        Me.ButExitFrm.Text = "יציאה"
        Me.ButExitFrm.UseVisualStyleBackColor = True
        '
        'ButBdiktConnection
        '
        Me.ButBdiktConnection.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButBdiktConnection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ButBdiktConnection.Location = New System.Drawing.Point(8, 29)
        Me.ButBdiktConnection.Name = "ButBdiktConnection"
        Me.ButBdiktConnection.Size = New System.Drawing.Size(78, 38)
        Me.ButBdiktConnection.TabIndex = 65
        Me.ButBdiktConnection.Text = "בדיקת התחברות"
        Me.ButBdiktConnection.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.textBox10)
        Me.TabPage3.Controls.Add(Me.textBoxShemMaasik3)
        Me.TabPage3.Controls.Add(Me.textIdNumber)
        Me.TabPage3.Controls.Add(Me.textCode)
        Me.TabPage3.Controls.Add(Me.textYear)
        Me.TabPage3.Controls.Add(Me.textNumber)
        Me.TabPage3.Controls.Add(Me.textMonth)
        Me.TabPage3.Controls.Add(Me.textNotebookId)
        Me.TabPage3.Controls.Add(Me.textDbTolalL7)
        Me.TabPage3.Controls.Add(Me.LblCheckKyomDevoah)
        Me.TabPage3.Controls.Add(Me.buttonIsReport612Exist)
        Me.TabPage3.Controls.Add(Me.label61)
        Me.TabPage3.Controls.Add(Me.label49)
        Me.TabPage3.Controls.Add(Me.buttonIsReport102Exist)
        Me.TabPage3.Controls.Add(Me.labelMonth)
        Me.TabPage3.Controls.Add(Me.labelYear)
        Me.TabPage3.Controls.Add(Me.labelIdNumber)
        Me.TabPage3.Controls.Add(Me.labelCode)
        Me.TabPage3.Controls.Add(Me.label59)
        Me.TabPage3.Controls.Add(Me.label47)
        Me.TabPage3.Controls.Add(Me.labelNotebookId)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(909, 372)
        Me.TabPage3.TabIndex = 8
        Me.TabPage3.Text = "בדיקת קיום דיווח 612/102"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'textBox10
        '
        Me.textBox10.Location = New System.Drawing.Point(272, 246)
        Me.textBox10.Name = "textBox10"
        Me.textBox10.Size = New System.Drawing.Size(439, 20)
        Me.textBox10.TabIndex = 8
        '
        'textBoxShemMaasik3
        '
        Me.textBoxShemMaasik3.Location = New System.Drawing.Point(584, 59)
        Me.textBoxShemMaasik3.Name = "textBoxShemMaasik3"
        Me.textBoxShemMaasik3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxShemMaasik3.Size = New System.Drawing.Size(157, 20)
        Me.textBoxShemMaasik3.TabIndex = 1
        Me.textBoxShemMaasik3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'textIdNumber
        '
        Me.textIdNumber.Location = New System.Drawing.Point(644, 31)
        Me.textIdNumber.MaxLength = 11
        Me.textIdNumber.Name = "textIdNumber"
        Me.textIdNumber.Size = New System.Drawing.Size(97, 20)
        Me.textIdNumber.TabIndex = 0
        Me.textIdNumber.Tag = "0123456789"
        '
        'textCode
        '
        Me.textCode.Location = New System.Drawing.Point(641, 90)
        Me.textCode.MaxLength = 2
        Me.textCode.Name = "textCode"
        Me.textCode.Size = New System.Drawing.Size(97, 20)
        Me.textCode.TabIndex = 2
        Me.textCode.Tag = "0123456789"
        '
        'textYear
        '
        Me.textYear.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.textYear.Location = New System.Drawing.Point(641, 116)
        Me.textYear.MaxLength = 4
        Me.textYear.Name = "textYear"
        Me.textYear.Size = New System.Drawing.Size(97, 20)
        Me.textYear.TabIndex = 3
        Me.textYear.Tag = "0123456789"
        '
        'textNumber
        '
        Me.textNumber.Location = New System.Drawing.Point(641, 169)
        Me.textNumber.MaxLength = 1
        Me.textNumber.Name = "textNumber"
        Me.textNumber.Size = New System.Drawing.Size(97, 20)
        Me.textNumber.TabIndex = 5
        Me.textNumber.Tag = "0123456789"
        '
        'textMonth
        '
        Me.textMonth.Location = New System.Drawing.Point(641, 142)
        Me.textMonth.MaxLength = 2
        Me.textMonth.Name = "textMonth"
        Me.textMonth.Size = New System.Drawing.Size(97, 20)
        Me.textMonth.TabIndex = 4
        Me.textMonth.Tag = "0123456789"
        '
        'textNotebookId
        '
        Me.textNotebookId.Location = New System.Drawing.Point(544, 220)
        Me.textNotebookId.MaxLength = 13
        Me.textNotebookId.Name = "textNotebookId"
        Me.textNotebookId.Size = New System.Drawing.Size(97, 20)
        Me.textNotebookId.TabIndex = 7
        Me.textNotebookId.Tag = "0123456789"
        '
        'textDbTolalL7
        '
        Me.textDbTolalL7.Location = New System.Drawing.Point(544, 194)
        Me.textDbTolalL7.MaxLength = 10
        Me.textDbTolalL7.Name = "textDbTolalL7"
        Me.textDbTolalL7.Size = New System.Drawing.Size(97, 20)
        Me.textDbTolalL7.TabIndex = 6
        Me.textDbTolalL7.Tag = "0123456789"
        '
        'LblCheckKyomDevoah
        '
        Me.LblCheckKyomDevoah.AutoSize = True
        Me.LblCheckKyomDevoah.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblCheckKyomDevoah.Location = New System.Drawing.Point(269, 8)
        Me.LblCheckKyomDevoah.Name = "LblCheckKyomDevoah"
        Me.LblCheckKyomDevoah.Size = New System.Drawing.Size(180, 16)
        Me.LblCheckKyomDevoah.TabIndex = 85
        Me.LblCheckKyomDevoah.Text = "בדיקת קיום דיווח 612/102"
        '
        'buttonIsReport612Exist
        '
        Me.buttonIsReport612Exist.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.buttonIsReport612Exist.Location = New System.Drawing.Point(165, 315)
        Me.buttonIsReport612Exist.Name = "buttonIsReport612Exist"
        Me.buttonIsReport612Exist.Size = New System.Drawing.Size(119, 36)
        Me.buttonIsReport612Exist.TabIndex = 10
        Me.buttonIsReport612Exist.Text = "בדיקת קיום דיווח 612"
        Me.buttonIsReport612Exist.UseVisualStyleBackColor = True
        '
        'label61
        '
        Me.label61.Location = New System.Drawing.Point(720, 249)
        Me.label61.Name = "label61"
        Me.label61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label61.Size = New System.Drawing.Size(82, 13)
        Me.label61.TabIndex = 83
        Me.label61.Text = "אסמכתת דיווח"
        Me.label61.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label49
        '
        Me.label49.Location = New System.Drawing.Point(747, 62)
        Me.label49.Name = "label49"
        Me.label49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label49.Size = New System.Drawing.Size(59, 13)
        Me.label49.TabIndex = 81
        Me.label49.Text = "שם מעסיק"
        Me.label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'buttonIsReport102Exist
        '
        Me.buttonIsReport102Exist.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.buttonIsReport102Exist.Location = New System.Drawing.Point(385, 315)
        Me.buttonIsReport102Exist.Name = "buttonIsReport102Exist"
        Me.buttonIsReport102Exist.Size = New System.Drawing.Size(119, 36)
        Me.buttonIsReport102Exist.TabIndex = 9
        Me.buttonIsReport102Exist.Text = "בדיקת קיום דיווח 102"
        Me.buttonIsReport102Exist.UseVisualStyleBackColor = True
        '
        'labelMonth
        '
        Me.labelMonth.Location = New System.Drawing.Point(767, 144)
        Me.labelMonth.Name = "labelMonth"
        Me.labelMonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labelMonth.Size = New System.Drawing.Size(35, 13)
        Me.labelMonth.TabIndex = 76
        Me.labelMonth.Text = "חודש"
        Me.labelMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelYear
        '
        Me.labelYear.Location = New System.Drawing.Point(774, 121)
        Me.labelYear.Name = "labelYear"
        Me.labelYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labelYear.Size = New System.Drawing.Size(28, 13)
        Me.labelYear.TabIndex = 73
        Me.labelYear.Text = "שנה"
        Me.labelYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelIdNumber
        '
        Me.labelIdNumber.Location = New System.Drawing.Point(751, 31)
        Me.labelIdNumber.Name = "labelIdNumber"
        Me.labelIdNumber.Size = New System.Drawing.Size(56, 13)
        Me.labelIdNumber.TabIndex = 74
        Me.labelIdNumber.Text = "מספר תיק"
        Me.labelIdNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelCode
        '
        Me.labelCode.Location = New System.Drawing.Point(745, 93)
        Me.labelCode.Name = "labelCode"
        Me.labelCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labelCode.Size = New System.Drawing.Size(58, 13)
        Me.labelCode.TabIndex = 79
        Me.labelCode.Text = "קוד דיווח"
        Me.labelCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label59
        '
        Me.label59.Location = New System.Drawing.Point(656, 201)
        Me.label59.Name = "label59"
        Me.label59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label59.Size = New System.Drawing.Size(146, 13)
        Me.label59.TabIndex = 78
        Me.label59.Text = "סך דמי ביטוח שורה 7 טור 4"
        Me.label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label47
        '
        Me.label47.Location = New System.Drawing.Point(746, 172)
        Me.label47.Name = "label47"
        Me.label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label47.Size = New System.Drawing.Size(56, 13)
        Me.label47.TabIndex = 75
        Me.label47.Text = "מספר דוח"
        Me.label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelNotebookId
        '
        Me.labelNotebookId.AutoSize = True
        Me.labelNotebookId.Location = New System.Drawing.Point(739, 223)
        Me.labelNotebookId.Name = "labelNotebookId"
        Me.labelNotebookId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labelNotebookId.Size = New System.Drawing.Size(63, 13)
        Me.labelNotebookId.TabIndex = 77
        Me.labelNotebookId.Text = "מספר פנקס"
        Me.labelNotebookId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.LblNumberOfPayments612Teuor)
        Me.TabPage1.Controls.Add(Me.Button7)
        Me.TabPage1.Controls.Add(Me.buttonPaymentRequestFrom2)
        Me.TabPage1.Controls.Add(Me.textBoxNumberOfPayments612)
        Me.TabPage1.Controls.Add(Me.comboBoxPaymentsCode612)
        Me.TabPage1.Controls.Add(Me.LblNumberOfPayments612)
        Me.TabPage1.Controls.Add(Me.LblPaymentsCode612)
        Me.TabPage1.Controls.Add(Me.textCliBank612)
        Me.TabPage1.Controls.Add(Me.textToPay612)
        Me.TabPage1.Controls.Add(Me.textCliID612)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.LblNumTikNikuyim612)
        Me.TabPage1.Controls.Add(Me.LblNameHvr612)
        Me.TabPage1.Controls.Add(Me.ButScumPay612)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.button23)
        Me.TabPage1.Controls.Add(Me.button22)
        Me.TabPage1.Controls.Add(Me.button21)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(909, 372)
        Me.TabPage1.TabIndex = 7
        Me.TabPage1.Text = "612 תושבי חוץ"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'LblNumberOfPayments612Teuor
        '
        Me.LblNumberOfPayments612Teuor.Location = New System.Drawing.Point(158, 223)
        Me.LblNumberOfPayments612Teuor.Name = "LblNumberOfPayments612Teuor"
        Me.LblNumberOfPayments612Teuor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblNumberOfPayments612Teuor.Size = New System.Drawing.Size(59, 13)
        Me.LblNumberOfPayments612Teuor.TabIndex = 125
        Me.LblNumberOfPayments612Teuor.Text = "מ 3 עד 18"
        Me.LblNumberOfPayments612Teuor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Button7.Location = New System.Drawing.Point(348, 269)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(145, 36)
        Me.Button7.TabIndex = 87
        Me.Button7.Text = "תשלום בהעברה בנקאית"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'buttonPaymentRequestFrom2
        '
        Me.buttonPaymentRequestFrom2.Location = New System.Drawing.Point(18, 202)
        Me.buttonPaymentRequestFrom2.Name = "buttonPaymentRequestFrom2"
        Me.buttonPaymentRequestFrom2.Size = New System.Drawing.Size(137, 88)
        Me.buttonPaymentRequestFrom2.TabIndex = 86
        Me.buttonPaymentRequestFrom2.Text = "שליחת בקשת תשלום באשראי למעסיק/למשלם באמצעות מסרון סלולרי (SMS)"
        Me.buttonPaymentRequestFrom2.UseVisualStyleBackColor = True
        '
        'textBoxNumberOfPayments612
        '
        Me.textBoxNumberOfPayments612.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxNumberOfPayments612.Location = New System.Drawing.Point(218, 219)
        Me.textBoxNumberOfPayments612.MaxLength = 2
        Me.textBoxNumberOfPayments612.Name = "textBoxNumberOfPayments612"
        Me.textBoxNumberOfPayments612.Size = New System.Drawing.Size(28, 20)
        Me.textBoxNumberOfPayments612.TabIndex = 6
        Me.textBoxNumberOfPayments612.Tag = "0123456789"
        Me.textBoxNumberOfPayments612.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'comboBoxPaymentsCode612
        '
        Me.comboBoxPaymentsCode612.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.comboBoxPaymentsCode612.FormattingEnabled = True
        Me.comboBoxPaymentsCode612.Location = New System.Drawing.Point(166, 196)
        Me.comboBoxPaymentsCode612.Name = "comboBoxPaymentsCode612"
        Me.comboBoxPaymentsCode612.Size = New System.Drawing.Size(87, 21)
        Me.comboBoxPaymentsCode612.TabIndex = 5
        '
        'LblNumberOfPayments612
        '
        Me.LblNumberOfPayments612.AutoSize = True
        Me.LblNumberOfPayments612.Location = New System.Drawing.Point(248, 222)
        Me.LblNumberOfPayments612.Name = "LblNumberOfPayments612"
        Me.LblNumberOfPayments612.Size = New System.Drawing.Size(84, 13)
        Me.LblNumberOfPayments612.TabIndex = 85
        Me.LblNumberOfPayments612.Text = "מספר תשלומים"
        Me.LblNumberOfPayments612.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblPaymentsCode612
        '
        Me.LblPaymentsCode612.AutoSize = True
        Me.LblPaymentsCode612.Location = New System.Drawing.Point(255, 200)
        Me.LblPaymentsCode612.Name = "LblPaymentsCode612"
        Me.LblPaymentsCode612.Size = New System.Drawing.Size(77, 13)
        Me.LblPaymentsCode612.TabIndex = 84
        Me.LblPaymentsCode612.Text = "צורת התשלום"
        Me.LblPaymentsCode612.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textCliBank612
        '
        Me.textCliBank612.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textCliBank612.Location = New System.Drawing.Point(580, 163)
        Me.textCliBank612.MaxLength = 12
        Me.textCliBank612.Name = "textCliBank612"
        Me.textCliBank612.Size = New System.Drawing.Size(85, 20)
        Me.textCliBank612.TabIndex = 1
        Me.textCliBank612.Tag = "0123456789"
        '
        'textToPay612
        '
        Me.textToPay612.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textToPay612.Location = New System.Drawing.Point(225, 143)
        Me.textToPay612.MaxLength = 12
        Me.textToPay612.Name = "textToPay612"
        Me.textToPay612.Size = New System.Drawing.Size(85, 20)
        Me.textToPay612.TabIndex = 4
        Me.textToPay612.Tag = "0123456789"
        '
        'textCliID612
        '
        Me.textCliID612.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textCliID612.Location = New System.Drawing.Point(225, 113)
        Me.textCliID612.MaxLength = 12
        Me.textCliID612.Name = "textCliID612"
        Me.textCliID612.Size = New System.Drawing.Size(85, 20)
        Me.textCliID612.TabIndex = 3
        Me.textCliID612.Tag = "0123456789"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label5.Location = New System.Drawing.Point(668, 166)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(143, 13)
        Me.Label5.TabIndex = 81
        Me.Label5.Text = "אסמכתא של המשתמש"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblNumTikNikuyim612
        '
        Me.LblNumTikNikuyim612.Location = New System.Drawing.Point(73, 173)
        Me.LblNumTikNikuyim612.Name = "LblNumTikNikuyim612"
        Me.LblNumTikNikuyim612.Size = New System.Drawing.Size(138, 16)
        Me.LblNumTikNikuyim612.TabIndex = 79
        Me.LblNumTikNikuyim612.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblNameHvr612
        '
        Me.LblNameHvr612.Location = New System.Drawing.Point(213, 173)
        Me.LblNameHvr612.Name = "LblNameHvr612"
        Me.LblNameHvr612.Size = New System.Drawing.Size(267, 16)
        Me.LblNameHvr612.TabIndex = 78
        Me.LblNameHvr612.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButScumPay612
        '
        Me.ButScumPay612.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ButScumPay612.Location = New System.Drawing.Point(328, 142)
        Me.ButScumPay612.Name = "ButScumPay612"
        Me.ButScumPay612.Size = New System.Drawing.Size(150, 24)
        Me.ButScumPay612.TabIndex = 77
        Me.ButScumPay612.Text = "סכום לתשלום / פרטים"
        Me.ButScumPay612.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(597, 87)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(215, 18)
        Me.Label10.TabIndex = 76
        Me.Label10.Text = "דיווח 612 למספר תיקים ביחד"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Purple
        Me.Label8.Location = New System.Drawing.Point(247, 254)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(197, 13)
        Me.Label8.TabIndex = 75
        Me.Label8.Text = "תשלום בלבד 612 קוד 12"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Button1.Location = New System.Drawing.Point(200, 269)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(145, 36)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "תשלום בכרטיס אשראי"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(160, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(321, 18)
        Me.Label4.TabIndex = 73
        Me.Label4.Text = "דיווח ותשלום 612 בכרטיס אשראי לתיק יחיד"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label2.Location = New System.Drawing.Point(337, 116)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(143, 13)
        Me.Label2.TabIndex = 71
        Me.Label2.Text = "אסמכתא של המשתמש"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'button23
        '
        Me.button23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.button23.Location = New System.Drawing.Point(333, 199)
        Me.button23.Name = "button23"
        Me.button23.Size = New System.Drawing.Size(145, 36)
        Me.button23.TabIndex = 7
        Me.button23.Text = "דיווח ותשלום 612 בכרטיס אשראי"
        Me.button23.UseVisualStyleBackColor = True
        '
        'button22
        '
        Me.button22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.button22.Location = New System.Drawing.Point(663, 192)
        Me.button22.Name = "button22"
        Me.button22.Size = New System.Drawing.Size(145, 36)
        Me.button22.TabIndex = 2
        Me.button22.Text = "דיווח ותשלום 612 בהעברה בנקאית"
        Me.button22.UseVisualStyleBackColor = True
        '
        'button21
        '
        Me.button21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.button21.Location = New System.Drawing.Point(663, 112)
        Me.button21.Name = "button21"
        Me.button21.Size = New System.Drawing.Size(145, 36)
        Me.button21.TabIndex = 0
        Me.button21.Text = "דיווח 612 ללא תשלום"
        Me.button21.UseVisualStyleBackColor = True
        '
        'TabPage0
        '
        Me.TabPage0.Controls.Add(Me.ButtonWage)
        Me.TabPage0.Controls.Add(Me.LblNumberOfPayments102Teuor)
        Me.TabPage0.Controls.Add(Me.Button6)
        Me.TabPage0.Controls.Add(Me.butnAccountDebitAuthorization)
        Me.TabPage0.Controls.Add(Me.buttonPaymentRequestFrom1)
        Me.TabPage0.Controls.Add(Me.textBoxNumberOfPayments102)
        Me.TabPage0.Controls.Add(Me.comboBoxPaymentsCode102)
        Me.TabPage0.Controls.Add(Me.LblNumberOfPayments102)
        Me.TabPage0.Controls.Add(Me.LblPaymentsCode102)
        Me.TabPage0.Controls.Add(Me.textCliBank102)
        Me.TabPage0.Controls.Add(Me.textToPay102)
        Me.TabPage0.Controls.Add(Me.textCliID102)
        Me.TabPage0.Controls.Add(Me.Label1)
        Me.TabPage0.Controls.Add(Me.LblNumTikNikuyim102)
        Me.TabPage0.Controls.Add(Me.LblNameHvr102)
        Me.TabPage0.Controls.Add(Me.ButScumPay102)
        Me.TabPage0.Controls.Add(Me.Label9)
        Me.TabPage0.Controls.Add(Me.Label3)
        Me.TabPage0.Controls.Add(Me.label21)
        Me.TabPage0.Controls.Add(Me.button5)
        Me.TabPage0.Controls.Add(Me.button8)
        Me.TabPage0.Controls.Add(Me.label33)
        Me.TabPage0.Controls.Add(Me.button10)
        Me.TabPage0.Controls.Add(Me.button9)
        Me.TabPage0.Location = New System.Drawing.Point(4, 22)
        Me.TabPage0.Name = "TabPage0"
        Me.TabPage0.Size = New System.Drawing.Size(909, 372)
        Me.TabPage0.TabIndex = 5
        Me.TabPage0.Text = "102 תושבי ישראל"
        Me.TabPage0.UseVisualStyleBackColor = True
        '
        'ButtonWage
        '
        Me.ButtonWage.BackColor = System.Drawing.Color.PowderBlue
        Me.ButtonWage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ButtonWage.Location = New System.Drawing.Point(663, 254)
        Me.ButtonWage.Name = "ButtonWage"
        Me.ButtonWage.Size = New System.Drawing.Size(142, 36)
        Me.ButtonWage.TabIndex = 143
        Me.ButtonWage.Text = "דיווח שכר חודשי 100"
        Me.ButtonWage.UseVisualStyleBackColor = False
        '
        'LblNumberOfPayments102Teuor
        '
        Me.LblNumberOfPayments102Teuor.Location = New System.Drawing.Point(158, 223)
        Me.LblNumberOfPayments102Teuor.Name = "LblNumberOfPayments102Teuor"
        Me.LblNumberOfPayments102Teuor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblNumberOfPayments102Teuor.Size = New System.Drawing.Size(59, 13)
        Me.LblNumberOfPayments102Teuor.TabIndex = 124
        Me.LblNumberOfPayments102Teuor.Text = "מ 3 עד 18"
        Me.LblNumberOfPayments102Teuor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Button6.Location = New System.Drawing.Point(348, 269)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(145, 36)
        Me.Button6.TabIndex = 123
        Me.Button6.Text = "תשלום בהעברה בנקאית"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'butnAccountDebitAuthorization
        '
        Me.butnAccountDebitAuthorization.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.butnAccountDebitAuthorization.Location = New System.Drawing.Point(585, 317)
        Me.butnAccountDebitAuthorization.Name = "butnAccountDebitAuthorization"
        Me.butnAccountDebitAuthorization.Size = New System.Drawing.Size(224, 26)
        Me.butnAccountDebitAuthorization.TabIndex = 122
        Me.butnAccountDebitAuthorization.Text = "הנפקת טופס להרשאת חיוב חשבון"
        Me.butnAccountDebitAuthorization.UseVisualStyleBackColor = True
        '
        'buttonPaymentRequestFrom1
        '
        Me.buttonPaymentRequestFrom1.Location = New System.Drawing.Point(18, 202)
        Me.buttonPaymentRequestFrom1.Name = "buttonPaymentRequestFrom1"
        Me.buttonPaymentRequestFrom1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.buttonPaymentRequestFrom1.Size = New System.Drawing.Size(137, 88)
        Me.buttonPaymentRequestFrom1.TabIndex = 121
        Me.buttonPaymentRequestFrom1.Text = "שליחת בקשת תשלום באשראי למעסיק/למשלם באמצעות מסרון סלולרי (SMS)"
        Me.buttonPaymentRequestFrom1.UseVisualStyleBackColor = True
        '
        'textBoxNumberOfPayments102
        '
        Me.textBoxNumberOfPayments102.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxNumberOfPayments102.Location = New System.Drawing.Point(218, 219)
        Me.textBoxNumberOfPayments102.MaxLength = 2
        Me.textBoxNumberOfPayments102.Name = "textBoxNumberOfPayments102"
        Me.textBoxNumberOfPayments102.Size = New System.Drawing.Size(28, 20)
        Me.textBoxNumberOfPayments102.TabIndex = 6
        Me.textBoxNumberOfPayments102.Tag = "0123456789"
        Me.textBoxNumberOfPayments102.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'comboBoxPaymentsCode102
        '
        Me.comboBoxPaymentsCode102.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.comboBoxPaymentsCode102.FormattingEnabled = True
        Me.comboBoxPaymentsCode102.Location = New System.Drawing.Point(166, 196)
        Me.comboBoxPaymentsCode102.Name = "comboBoxPaymentsCode102"
        Me.comboBoxPaymentsCode102.Size = New System.Drawing.Size(87, 21)
        Me.comboBoxPaymentsCode102.TabIndex = 5
        '
        'LblNumberOfPayments102
        '
        Me.LblNumberOfPayments102.AutoSize = True
        Me.LblNumberOfPayments102.Location = New System.Drawing.Point(248, 222)
        Me.LblNumberOfPayments102.Name = "LblNumberOfPayments102"
        Me.LblNumberOfPayments102.Size = New System.Drawing.Size(84, 13)
        Me.LblNumberOfPayments102.TabIndex = 80
        Me.LblNumberOfPayments102.Text = "מספר תשלומים"
        Me.LblNumberOfPayments102.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblPaymentsCode102
        '
        Me.LblPaymentsCode102.AutoSize = True
        Me.LblPaymentsCode102.Location = New System.Drawing.Point(255, 200)
        Me.LblPaymentsCode102.Name = "LblPaymentsCode102"
        Me.LblPaymentsCode102.Size = New System.Drawing.Size(77, 13)
        Me.LblPaymentsCode102.TabIndex = 79
        Me.LblPaymentsCode102.Text = "צורת התשלום"
        Me.LblPaymentsCode102.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textCliBank102
        '
        Me.textCliBank102.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textCliBank102.Location = New System.Drawing.Point(580, 163)
        Me.textCliBank102.MaxLength = 12
        Me.textCliBank102.Name = "textCliBank102"
        Me.textCliBank102.Size = New System.Drawing.Size(85, 20)
        Me.textCliBank102.TabIndex = 1
        Me.textCliBank102.Tag = "0123456789"
        '
        'textToPay102
        '
        Me.textToPay102.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textToPay102.Location = New System.Drawing.Point(225, 143)
        Me.textToPay102.MaxLength = 12
        Me.textToPay102.Name = "textToPay102"
        Me.textToPay102.Size = New System.Drawing.Size(85, 20)
        Me.textToPay102.TabIndex = 4
        Me.textToPay102.Tag = "0123456789"
        '
        'textCliID102
        '
        Me.textCliID102.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textCliID102.Location = New System.Drawing.Point(224, 113)
        Me.textCliID102.MaxLength = 12
        Me.textCliID102.Name = "textCliID102"
        Me.textCliID102.Size = New System.Drawing.Size(85, 20)
        Me.textCliID102.TabIndex = 3
        Me.textCliID102.Tag = "0123456789"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label1.Location = New System.Drawing.Point(668, 166)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(143, 13)
        Me.Label1.TabIndex = 78
        Me.Label1.Text = "אסמכתא של המשתמש"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblNumTikNikuyim102
        '
        Me.LblNumTikNikuyim102.Location = New System.Drawing.Point(73, 173)
        Me.LblNumTikNikuyim102.Name = "LblNumTikNikuyim102"
        Me.LblNumTikNikuyim102.Size = New System.Drawing.Size(138, 16)
        Me.LblNumTikNikuyim102.TabIndex = 76
        Me.LblNumTikNikuyim102.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblNameHvr102
        '
        Me.LblNameHvr102.Location = New System.Drawing.Point(213, 173)
        Me.LblNameHvr102.Name = "LblNameHvr102"
        Me.LblNameHvr102.Size = New System.Drawing.Size(267, 16)
        Me.LblNameHvr102.TabIndex = 75
        Me.LblNameHvr102.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButScumPay102
        '
        Me.ButScumPay102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ButScumPay102.Location = New System.Drawing.Point(328, 142)
        Me.ButScumPay102.Name = "ButScumPay102"
        Me.ButScumPay102.Size = New System.Drawing.Size(150, 24)
        Me.ButScumPay102.TabIndex = 74
        Me.ButScumPay102.Text = "סכום לתשלום / פרטים"
        Me.ButScumPay102.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(597, 87)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(215, 18)
        Me.Label9.TabIndex = 73
        Me.Label9.Text = "דיווח 102 למספר תיקים ביחד"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(160, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(321, 18)
        Me.Label3.TabIndex = 72
        Me.Label3.Text = "דיווח ותשלום 102 בכרטיס אשראי לתיק יחיד"
        '
        'label21
        '
        Me.label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.label21.ForeColor = System.Drawing.Color.Purple
        Me.label21.Location = New System.Drawing.Point(261, 254)
        Me.label21.Name = "label21"
        Me.label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label21.Size = New System.Drawing.Size(168, 13)
        Me.label21.TabIndex = 71
        Me.label21.Text = "תשלום בלבד 102 קוד 12"
        Me.label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'button5
        '
        Me.button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.button5.Location = New System.Drawing.Point(200, 269)
        Me.button5.Name = "button5"
        Me.button5.Size = New System.Drawing.Size(145, 36)
        Me.button5.TabIndex = 8
        Me.button5.Text = "תשלום בכרטיס אשראי"
        Me.button5.UseVisualStyleBackColor = True
        '
        'button8
        '
        Me.button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.button8.Location = New System.Drawing.Point(333, 199)
        Me.button8.Name = "button8"
        Me.button8.Size = New System.Drawing.Size(145, 36)
        Me.button8.TabIndex = 7
        Me.button8.Text = "דיווח ותשלום 102 בכרטיס אשראי"
        Me.button8.UseVisualStyleBackColor = True
        '
        'label33
        '
        Me.label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.label33.Location = New System.Drawing.Point(337, 116)
        Me.label33.Name = "label33"
        Me.label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label33.Size = New System.Drawing.Size(143, 13)
        Me.label33.TabIndex = 67
        Me.label33.Text = "אסמכתא של המשתמש"
        Me.label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'button10
        '
        Me.button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.button10.Location = New System.Drawing.Point(663, 112)
        Me.button10.Name = "button10"
        Me.button10.Size = New System.Drawing.Size(145, 36)
        Me.button10.TabIndex = 0
        Me.button10.Text = "דיווח 102 ללא תשלום"
        Me.button10.UseVisualStyleBackColor = True
        '
        'button9
        '
        Me.button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.button9.Location = New System.Drawing.Point(663, 192)
        Me.button9.Name = "button9"
        Me.button9.Size = New System.Drawing.Size(145, 36)
        Me.button9.TabIndex = 2
        Me.button9.Text = "דיווח ותשלום 102 בהעברה בנקאית"
        Me.button9.UseVisualStyleBackColor = True
        '
        'Tabcontrol1
        '
        Me.Tabcontrol1.Controls.Add(Me.TabPage0)
        Me.Tabcontrol1.Controls.Add(Me.TabPage1)
        Me.Tabcontrol1.Controls.Add(Me.TabPage3)
        Me.Tabcontrol1.Controls.Add(Me.TabPage2)
        Me.Tabcontrol1.Controls.Add(Me.TabPage4)
        Me.Tabcontrol1.Controls.Add(Me.TabPage5)
        Me.Tabcontrol1.Controls.Add(Me.TabPage6)
        Me.Tabcontrol1.Controls.Add(Me.TabPage7)
        Me.Tabcontrol1.Controls.Add(Me.TabPage8)
        Me.Tabcontrol1.Controls.Add(Me.TabPage9)
        Me.Tabcontrol1.Location = New System.Drawing.Point(-1, 0)
        Me.Tabcontrol1.Name = "Tabcontrol1"
        Me.Tabcontrol1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Tabcontrol1.RightToLeftLayout = True
        Me.Tabcontrol1.SelectedIndex = 0
        Me.Tabcontrol1.Size = New System.Drawing.Size(917, 398)
        Me.Tabcontrol1.TabIndex = 0
        Me.Tabcontrol1.Tag = ""
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(909, 372)
        Me.TabPage2.TabIndex = 9
        Me.TabPage2.Text = "בקשת זיכויים"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Button4.Location = New System.Drawing.Point(416, 144)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(391, 40)
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "בדיקת תקינות הדוח לפני דיווחו והחזרתו עם רשימת שגיאות"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Button3.Location = New System.Drawing.Point(416, 96)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(392, 40)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "בדיקה האם הטופס תקין לפני דיווחו"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Button2.Location = New System.Drawing.Point(417, 191)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(391, 40)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "דיווח לבקשת זיכויים"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.ButtonT100Demand)
        Me.TabPage4.Controls.Add(Me.btnIsForm100Exist)
        Me.TabPage4.Controls.Add(Me.btnCheckForm100)
        Me.TabPage4.Controls.Add(Me.BtnReport100)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(909, 372)
        Me.TabPage4.TabIndex = 10
        Me.TabPage4.Text = "טופס 100"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'ButtonT100Demand
        '
        Me.ButtonT100Demand.BackColor = System.Drawing.Color.PowderBlue
        Me.ButtonT100Demand.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonT100Demand.Location = New System.Drawing.Point(600, 101)
        Me.ButtonT100Demand.Name = "ButtonT100Demand"
        Me.ButtonT100Demand.Size = New System.Drawing.Size(211, 42)
        Me.ButtonT100Demand.TabIndex = 24
        Me.ButtonT100Demand.Text = "דיווח שכר ייעודי (100)"
        Me.ButtonT100Demand.UseVisualStyleBackColor = False
        '
        'btnIsForm100Exist
        '
        Me.btnIsForm100Exist.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnIsForm100Exist.Location = New System.Drawing.Point(600, 258)
        Me.btnIsForm100Exist.Name = "btnIsForm100Exist"
        Me.btnIsForm100Exist.Size = New System.Drawing.Size(207, 40)
        Me.btnIsForm100Exist.TabIndex = 23
        Me.btnIsForm100Exist.Text = "בדיקת קיום דיווח טופס 100"
        Me.btnIsForm100Exist.UseVisualStyleBackColor = True
        Me.btnIsForm100Exist.Visible = False
        '
        'btnCheckForm100
        '
        Me.btnCheckForm100.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnCheckForm100.Location = New System.Drawing.Point(600, 158)
        Me.btnCheckForm100.Name = "btnCheckForm100"
        Me.btnCheckForm100.Size = New System.Drawing.Size(207, 40)
        Me.btnCheckForm100.TabIndex = 5
        Me.btnCheckForm100.Text = "בדיקת טופס 100 לפני דיווחו"
        Me.btnCheckForm100.UseVisualStyleBackColor = True
        Me.btnCheckForm100.Visible = False
        '
        'BtnReport100
        '
        Me.BtnReport100.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnReport100.Location = New System.Drawing.Point(600, 208)
        Me.BtnReport100.Name = "BtnReport100"
        Me.BtnReport100.Size = New System.Drawing.Size(207, 40)
        Me.BtnReport100.TabIndex = 4
        Me.BtnReport100.Text = "דיווח טופס 100"
        Me.BtnReport100.UseVisualStyleBackColor = True
        Me.BtnReport100.Visible = False
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.dataGridRequestsList)
        Me.TabPage5.Controls.Add(Me.btnGetRequestsList)
        Me.TabPage5.Controls.Add(Me.btnReportStatus)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(909, 372)
        Me.TabPage5.TabIndex = 11
        Me.TabPage5.Text = "תקינות דיווחים"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'dataGridRequestsList
        '
        Me.dataGridRequestsList.AllowUserToAddRows = False
        Me.dataGridRequestsList.AllowUserToDeleteRows = False
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        Me.dataGridRequestsList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
        Me.dataGridRequestsList.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dataGridRequestsList.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dataGridRequestsList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.dataGridRequestsList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridRequestsList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RequestError, Me.RequestPurpose, Me.RequestGviaOrGimla, Me.RequestToDate, Me.RequestFromDate, Me.RequestType, Me.RequestCustomerID, Me.RequestBusinessNumber})
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.Desktop
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dataGridRequestsList.DefaultCellStyle = DataGridViewCellStyle16
        Me.dataGridRequestsList.Location = New System.Drawing.Point(19, 145)
        Me.dataGridRequestsList.MultiSelect = False
        Me.dataGridRequestsList.Name = "dataGridRequestsList"
        Me.dataGridRequestsList.ReadOnly = True
        Me.dataGridRequestsList.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dataGridRequestsList.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.dataGridRequestsList.ShowEditingIcon = False
        Me.dataGridRequestsList.ShowRowErrors = False
        Me.dataGridRequestsList.Size = New System.Drawing.Size(734, 185)
        Me.dataGridRequestsList.TabIndex = 148
        Me.dataGridRequestsList.Visible = False
        '
        'RequestError
        '
        Me.RequestError.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.RequestError.DataPropertyName = "RequestError"
        Me.RequestError.FillWeight = 55.0!
        Me.RequestError.HeaderText = "שגיאה"
        Me.RequestError.Name = "RequestError"
        Me.RequestError.ReadOnly = True
        Me.RequestError.Width = 67
        '
        'RequestPurpose
        '
        Me.RequestPurpose.DataPropertyName = "RequestPurpose"
        Me.RequestPurpose.HeaderText = "מטרה"
        Me.RequestPurpose.Name = "RequestPurpose"
        Me.RequestPurpose.ReadOnly = True
        '
        'RequestGviaOrGimla
        '
        Me.RequestGviaOrGimla.DataPropertyName = "RequestGviaOrGimla"
        Me.RequestGviaOrGimla.HeaderText = "גביה/גמלאות"
        Me.RequestGviaOrGimla.Name = "RequestGviaOrGimla"
        Me.RequestGviaOrGimla.ReadOnly = True
        '
        'RequestToDate
        '
        Me.RequestToDate.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.RequestToDate.DataPropertyName = "RequestToDate"
        Me.RequestToDate.FillWeight = 55.0!
        Me.RequestToDate.HeaderText = "עד תאריך"
        Me.RequestToDate.Name = "RequestToDate"
        Me.RequestToDate.ReadOnly = True
        Me.RequestToDate.Width = 82
        '
        'RequestFromDate
        '
        Me.RequestFromDate.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.RequestFromDate.DataPropertyName = "RequestFromDate"
        Me.RequestFromDate.FillWeight = 60.0!
        Me.RequestFromDate.HeaderText = "מתאריך"
        Me.RequestFromDate.Name = "RequestFromDate"
        Me.RequestFromDate.ReadOnly = True
        Me.RequestFromDate.Width = 72
        '
        'RequestType
        '
        Me.RequestType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.RequestType.DataPropertyName = "RequestType"
        Me.RequestType.FillWeight = 90.0!
        Me.RequestType.HeaderText = "סוג בקשה"
        Me.RequestType.Name = "RequestType"
        Me.RequestType.ReadOnly = True
        Me.RequestType.Width = 83
        '
        'RequestCustomerID
        '
        Me.RequestCustomerID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.RequestCustomerID.DataPropertyName = "RequestCustomerID"
        Me.RequestCustomerID.FillWeight = 55.0!
        Me.RequestCustomerID.HeaderText = "מזהה לקוח"
        Me.RequestCustomerID.Name = "RequestCustomerID"
        Me.RequestCustomerID.ReadOnly = True
        Me.RequestCustomerID.Width = 87
        '
        'RequestBusinessNumber
        '
        Me.RequestBusinessNumber.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.RequestBusinessNumber.DataPropertyName = "RequestBusinessNumber"
        Me.RequestBusinessNumber.FillWeight = 55.0!
        Me.RequestBusinessNumber.HeaderText = "תיק מעסיק"
        Me.RequestBusinessNumber.Name = "RequestBusinessNumber"
        Me.RequestBusinessNumber.ReadOnly = True
        Me.RequestBusinessNumber.Width = 87
        '
        'btnGetRequestsList
        '
        Me.btnGetRequestsList.Location = New System.Drawing.Point(326, 96)
        Me.btnGetRequestsList.Name = "btnGetRequestsList"
        Me.btnGetRequestsList.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnGetRequestsList.Size = New System.Drawing.Size(221, 38)
        Me.btnGetRequestsList.TabIndex = 147
        Me.btnGetRequestsList.Text = "קבל בקשות הממתינות לדיווח"
        Me.btnGetRequestsList.UseVisualStyleBackColor = True
        Me.btnGetRequestsList.Visible = False
        '
        'btnReportStatus
        '
        Me.btnReportStatus.Location = New System.Drawing.Point(586, 96)
        Me.btnReportStatus.Name = "btnReportStatus"
        Me.btnReportStatus.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnReportStatus.Size = New System.Drawing.Size(221, 38)
        Me.btnReportStatus.TabIndex = 144
        Me.btnReportStatus.Text = "בדיקת תקינות דיווחים לביטוח לאומי"
        Me.btnReportStatus.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.BtnTviaaLmiluiem)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(909, 372)
        Me.TabPage6.TabIndex = 12
        Me.TabPage6.Text = "מילואים"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'BtnTviaaLmiluiem
        '
        Me.BtnTviaaLmiluiem.Location = New System.Drawing.Point(607, 128)
        Me.BtnTviaaLmiluiem.Name = "BtnTviaaLmiluiem"
        Me.BtnTviaaLmiluiem.Size = New System.Drawing.Size(175, 40)
        Me.BtnTviaaLmiluiem.TabIndex = 0
        Me.BtnTviaaLmiluiem.Text = "אישור תביעה למילואים"
        Me.BtnTviaaLmiluiem.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.LblMzahePenkasBL)
        Me.TabPage7.Controls.Add(Me.TextMzahePenkasBL)
        Me.TabPage7.Controls.Add(Me.TextNameMaasik)
        Me.TabPage7.Controls.Add(Me.ButtonShowMashovFiles)
        Me.TabPage7.Controls.Add(Me.comboTkufa)
        Me.TabPage7.Controls.Add(Me.label173)
        Me.TabPage7.Controls.Add(Me.btnGetFeedback126Out)
        Me.TabPage7.Controls.Add(Me.Label7)
        Me.TabPage7.Controls.Add(Me.btnGetFeedback126)
        Me.TabPage7.Controls.Add(Me.TxtNumTikBl)
        Me.TabPage7.Controls.Add(Me.TxtShanaLadevoah)
        Me.TabPage7.Controls.Add(Me.TxtMsprDoch)
        Me.TabPage7.Controls.Add(Me.LblNameMaasik)
        Me.TabPage7.Controls.Add(Me.LblShanaLadevoah)
        Me.TabPage7.Controls.Add(Me.LblNumTikBl)
        Me.TabPage7.Controls.Add(Me.LblMsprDoch)
        Me.TabPage7.Controls.Add(Me.btnSendForm126)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(909, 372)
        Me.TabPage7.TabIndex = 13
        Me.TabPage7.Text = "דיווח קובץ 126"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'LblMzahePenkasBL
        '
        Me.LblMzahePenkasBL.Location = New System.Drawing.Point(745, 148)
        Me.LblMzahePenkasBL.Name = "LblMzahePenkasBL"
        Me.LblMzahePenkasBL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblMzahePenkasBL.Size = New System.Drawing.Size(62, 13)
        Me.LblMzahePenkasBL.TabIndex = 147
        Me.LblMzahePenkasBL.Text = "מזהה פנקס"
        Me.LblMzahePenkasBL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextMzahePenkasBL
        '
        Me.TextMzahePenkasBL.Location = New System.Drawing.Point(682, 144)
        Me.TextMzahePenkasBL.MaxLength = 6
        Me.TextMzahePenkasBL.Name = "TextMzahePenkasBL"
        Me.TextMzahePenkasBL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextMzahePenkasBL.Size = New System.Drawing.Size(60, 20)
        Me.TextMzahePenkasBL.TabIndex = 84
        Me.TextMzahePenkasBL.Tag = "0123456789"
        Me.TextMzahePenkasBL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextNameMaasik
        '
        Me.TextNameMaasik.Location = New System.Drawing.Point(488, 118)
        Me.TextNameMaasik.MaxLength = 40
        Me.TextNameMaasik.Name = "TextNameMaasik"
        Me.TextNameMaasik.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextNameMaasik.Size = New System.Drawing.Size(255, 20)
        Me.TextNameMaasik.TabIndex = 83
        Me.TextNameMaasik.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonShowMashovFiles
        '
        Me.ButtonShowMashovFiles.Location = New System.Drawing.Point(10, 324)
        Me.ButtonShowMashovFiles.Name = "ButtonShowMashovFiles"
        Me.ButtonShowMashovFiles.Size = New System.Drawing.Size(134, 38)
        Me.ButtonShowMashovFiles.TabIndex = 2
        Me.ButtonShowMashovFiles.Text = "הצג רשימת קבצי משוב"
        Me.ButtonShowMashovFiles.UseVisualStyleBackColor = True
        '
        'comboTkufa
        '
        Me.comboTkufa.DisplayMember = "בחר"
        Me.comboTkufa.FormattingEnabled = True
        Me.comboTkufa.Items.AddRange(New Object() {"1 דיווח יולי - מינואר עד יוני שנה נוכחית", "2 דיווח ינואר- מינואר עד דצמבר שנה קודמת", "3 דיווח אפריל- מינואר עד דצמבר שנה קודמת"})
        Me.comboTkufa.Location = New System.Drawing.Point(489, 195)
        Me.comboTkufa.Name = "comboTkufa"
        Me.comboTkufa.Size = New System.Drawing.Size(253, 21)
        Me.comboTkufa.TabIndex = 86
        Me.comboTkufa.Text = "בחר"
        '
        'label173
        '
        Me.label173.Location = New System.Drawing.Point(767, 199)
        Me.label173.Name = "label173"
        Me.label173.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.label173.Size = New System.Drawing.Size(40, 13)
        Me.label173.TabIndex = 97
        Me.label173.Text = "תקופה"
        Me.label173.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnGetFeedback126Out
        '
        Me.btnGetFeedback126Out.Location = New System.Drawing.Point(247, 192)
        Me.btnGetFeedback126Out.Name = "btnGetFeedback126Out"
        Me.btnGetFeedback126Out.Size = New System.Drawing.Size(191, 32)
        Me.btnGetFeedback126Out.TabIndex = 1
        Me.btnGetFeedback126Out.Text = "קבלת משוב על קבצי 126 שנשלחו"
        Me.btnGetFeedback126Out.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label7.Location = New System.Drawing.Point(496, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(323, 13)
        Me.Label7.TabIndex = 94
        Me.Label7.Text = "הזנת  נתונים לתיק יחיד לבדיקת משוב על קובץ 126 שנשלח"
        '
        'btnGetFeedback126
        '
        Me.btnGetFeedback126.Location = New System.Drawing.Point(640, 254)
        Me.btnGetFeedback126.Name = "btnGetFeedback126"
        Me.btnGetFeedback126.Size = New System.Drawing.Size(163, 38)
        Me.btnGetFeedback126.TabIndex = 88
        Me.btnGetFeedback126.Text = "קבלת משוב על קובץ 126 שנשלח מפרטים שהוזנו"
        Me.btnGetFeedback126.UseVisualStyleBackColor = True
        '
        'TxtNumTikBl
        '
        Me.TxtNumTikBl.Location = New System.Drawing.Point(646, 94)
        Me.TxtNumTikBl.MaxLength = 11
        Me.TxtNumTikBl.Name = "TxtNumTikBl"
        Me.TxtNumTikBl.Size = New System.Drawing.Size(97, 20)
        Me.TxtNumTikBl.TabIndex = 82
        Me.TxtNumTikBl.Tag = "0123456789"
        '
        'TxtShanaLadevoah
        '
        Me.TxtShanaLadevoah.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TxtShanaLadevoah.Location = New System.Drawing.Point(691, 170)
        Me.TxtShanaLadevoah.MaxLength = 4
        Me.TxtShanaLadevoah.Name = "TxtShanaLadevoah"
        Me.TxtShanaLadevoah.Size = New System.Drawing.Size(51, 20)
        Me.TxtShanaLadevoah.TabIndex = 85
        Me.TxtShanaLadevoah.Tag = "0123456789"
        '
        'TxtMsprDoch
        '
        Me.TxtMsprDoch.Location = New System.Drawing.Point(715, 220)
        Me.TxtMsprDoch.MaxLength = 1
        Me.TxtMsprDoch.Name = "TxtMsprDoch"
        Me.TxtMsprDoch.Size = New System.Drawing.Size(27, 20)
        Me.TxtMsprDoch.TabIndex = 87
        Me.TxtMsprDoch.Tag = "0123456789"
        Me.TxtMsprDoch.Text = "1"
        '
        'LblNameMaasik
        '
        Me.LblNameMaasik.Location = New System.Drawing.Point(749, 122)
        Me.LblNameMaasik.Name = "LblNameMaasik"
        Me.LblNameMaasik.Size = New System.Drawing.Size(64, 13)
        Me.LblNameMaasik.TabIndex = 91
        Me.LblNameMaasik.Text = "שם מעסיק"
        Me.LblNameMaasik.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblShanaLadevoah
        '
        Me.LblShanaLadevoah.Location = New System.Drawing.Point(780, 173)
        Me.LblShanaLadevoah.Name = "LblShanaLadevoah"
        Me.LblShanaLadevoah.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblShanaLadevoah.Size = New System.Drawing.Size(28, 13)
        Me.LblShanaLadevoah.TabIndex = 87
        Me.LblShanaLadevoah.Text = "שנה"
        Me.LblShanaLadevoah.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblNumTikBl
        '
        Me.LblNumTikBl.Location = New System.Drawing.Point(752, 96)
        Me.LblNumTikBl.Name = "LblNumTikBl"
        Me.LblNumTikBl.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblNumTikBl.Size = New System.Drawing.Size(58, 13)
        Me.LblNumTikBl.TabIndex = 88
        Me.LblNumTikBl.Text = "מספר תיק"
        Me.LblNumTikBl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblMsprDoch
        '
        Me.LblMsprDoch.Location = New System.Drawing.Point(751, 223)
        Me.LblMsprDoch.Name = "LblMsprDoch"
        Me.LblMsprDoch.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblMsprDoch.Size = New System.Drawing.Size(56, 13)
        Me.LblMsprDoch.TabIndex = 89
        Me.LblMsprDoch.Text = "מספר דוח"
        Me.LblMsprDoch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSendForm126
        '
        Me.btnSendForm126.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnSendForm126.Location = New System.Drawing.Point(224, 104)
        Me.btnSendForm126.Name = "btnSendForm126"
        Me.btnSendForm126.Size = New System.Drawing.Size(246, 40)
        Me.btnSendForm126.TabIndex = 0
        Me.btnSendForm126.Text = "אישור דיווח 126 לביטוח לאומי"
        Me.btnSendForm126.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.textHalatCliBank102)
        Me.TabPage8.Controls.Add(Me.LabelHalatCliBank102)
        Me.TabPage8.Controls.Add(Me.Label12)
        Me.TabPage8.Controls.Add(Me.buttonHalatReportNoPay)
        Me.TabPage8.Controls.Add(Me.buttonHalatBankAndPay)
        Me.TabPage8.Controls.Add(Me.LabelHalatNum2TsAshray)
        Me.TabPage8.Controls.Add(Me.ButtonHalatTsOnlyBank)
        Me.TabPage8.Controls.Add(Me.TextBoxHalatNumTsAshray)
        Me.TabPage8.Controls.Add(Me.ComboBoxOfiHalatTsAshray)
        Me.TabPage8.Controls.Add(Me.LabelHalatNum1TsAshray)
        Me.TabPage8.Controls.Add(Me.LabelOfiHalatTsAshray)
        Me.TabPage8.Controls.Add(Me.TextBoxHalatSkumTsAshray)
        Me.TabPage8.Controls.Add(Me.TextBoxHalatAsmaktaAshray)
        Me.TabPage8.Controls.Add(Me.ButtonHalatSkumTsAshray)
        Me.TabPage8.Controls.Add(Me.Label14)
        Me.TabPage8.Controls.Add(Me.LabelHalatTsOnlyAshray)
        Me.TabPage8.Controls.Add(Me.ButtonHalatTsOnlyAshray)
        Me.TabPage8.Controls.Add(Me.ButtonHalatTsAshray)
        Me.TabPage8.Controls.Add(Me.LabelHalatAsmaktaAshray)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(909, 372)
        Me.TabPage8.TabIndex = 14
        Me.TabPage8.Text = "חל""ת"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'textHalatCliBank102
        '
        Me.textHalatCliBank102.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textHalatCliBank102.Location = New System.Drawing.Point(580, 163)
        Me.textHalatCliBank102.MaxLength = 12
        Me.textHalatCliBank102.Name = "textHalatCliBank102"
        Me.textHalatCliBank102.Size = New System.Drawing.Size(85, 20)
        Me.textHalatCliBank102.TabIndex = 1
        Me.textHalatCliBank102.Tag = "0123456789"
        '
        'LabelHalatCliBank102
        '
        Me.LabelHalatCliBank102.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LabelHalatCliBank102.Location = New System.Drawing.Point(668, 166)
        Me.LabelHalatCliBank102.Name = "LabelHalatCliBank102"
        Me.LabelHalatCliBank102.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelHalatCliBank102.Size = New System.Drawing.Size(143, 13)
        Me.LabelHalatCliBank102.TabIndex = 143
        Me.LabelHalatCliBank102.Text = "אסמכתא של המשתמש"
        Me.LabelHalatCliBank102.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label12.Location = New System.Drawing.Point(650, 87)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(162, 18)
        Me.Label12.TabIndex = 142
        Me.Label12.Text = "דיווח חל''ת לתיק יחיד"
        '
        'buttonHalatReportNoPay
        '
        Me.buttonHalatReportNoPay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.buttonHalatReportNoPay.Location = New System.Drawing.Point(663, 112)
        Me.buttonHalatReportNoPay.Name = "buttonHalatReportNoPay"
        Me.buttonHalatReportNoPay.Size = New System.Drawing.Size(145, 36)
        Me.buttonHalatReportNoPay.TabIndex = 0
        Me.buttonHalatReportNoPay.Text = "דיווח חל''ת ללא תשלום"
        Me.buttonHalatReportNoPay.UseVisualStyleBackColor = True
        '
        'buttonHalatBankAndPay
        '
        Me.buttonHalatBankAndPay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.buttonHalatBankAndPay.Location = New System.Drawing.Point(663, 192)
        Me.buttonHalatBankAndPay.Name = "buttonHalatBankAndPay"
        Me.buttonHalatBankAndPay.Size = New System.Drawing.Size(145, 36)
        Me.buttonHalatBankAndPay.TabIndex = 2
        Me.buttonHalatBankAndPay.Text = "דיווח ותשלום חל''ת בהעברה בנקאית"
        Me.buttonHalatBankAndPay.UseVisualStyleBackColor = True
        '
        'LabelHalatNum2TsAshray
        '
        Me.LabelHalatNum2TsAshray.Location = New System.Drawing.Point(158, 223)
        Me.LabelHalatNum2TsAshray.Name = "LabelHalatNum2TsAshray"
        Me.LabelHalatNum2TsAshray.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelHalatNum2TsAshray.Size = New System.Drawing.Size(59, 13)
        Me.LabelHalatNum2TsAshray.TabIndex = 138
        Me.LabelHalatNum2TsAshray.Text = "מ 3 עד 18"
        Me.LabelHalatNum2TsAshray.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonHalatTsOnlyBank
        '
        Me.ButtonHalatTsOnlyBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ButtonHalatTsOnlyBank.Location = New System.Drawing.Point(348, 269)
        Me.ButtonHalatTsOnlyBank.Name = "ButtonHalatTsOnlyBank"
        Me.ButtonHalatTsOnlyBank.Size = New System.Drawing.Size(145, 36)
        Me.ButtonHalatTsOnlyBank.TabIndex = 8
        Me.ButtonHalatTsOnlyBank.Text = "תשלום בהעברה בנקאית"
        Me.ButtonHalatTsOnlyBank.UseVisualStyleBackColor = True
        Me.ButtonHalatTsOnlyBank.Visible = False
        '
        'TextBoxHalatNumTsAshray
        '
        Me.TextBoxHalatNumTsAshray.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TextBoxHalatNumTsAshray.Location = New System.Drawing.Point(218, 219)
        Me.TextBoxHalatNumTsAshray.MaxLength = 2
        Me.TextBoxHalatNumTsAshray.Name = "TextBoxHalatNumTsAshray"
        Me.TextBoxHalatNumTsAshray.Size = New System.Drawing.Size(28, 20)
        Me.TextBoxHalatNumTsAshray.TabIndex = 7
        Me.TextBoxHalatNumTsAshray.Tag = "0123456789"
        Me.TextBoxHalatNumTsAshray.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ComboBoxOfiHalatTsAshray
        '
        Me.ComboBoxOfiHalatTsAshray.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ComboBoxOfiHalatTsAshray.FormattingEnabled = True
        Me.ComboBoxOfiHalatTsAshray.Location = New System.Drawing.Point(166, 196)
        Me.ComboBoxOfiHalatTsAshray.MaxDropDownItems = 6
        Me.ComboBoxOfiHalatTsAshray.Name = "ComboBoxOfiHalatTsAshray"
        Me.ComboBoxOfiHalatTsAshray.Size = New System.Drawing.Size(87, 21)
        Me.ComboBoxOfiHalatTsAshray.TabIndex = 127
        '
        'LabelHalatNum1TsAshray
        '
        Me.LabelHalatNum1TsAshray.AutoSize = True
        Me.LabelHalatNum1TsAshray.Location = New System.Drawing.Point(248, 222)
        Me.LabelHalatNum1TsAshray.Name = "LabelHalatNum1TsAshray"
        Me.LabelHalatNum1TsAshray.Size = New System.Drawing.Size(84, 13)
        Me.LabelHalatNum1TsAshray.TabIndex = 136
        Me.LabelHalatNum1TsAshray.Text = "מספר תשלומים"
        Me.LabelHalatNum1TsAshray.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelOfiHalatTsAshray
        '
        Me.LabelOfiHalatTsAshray.AutoSize = True
        Me.LabelOfiHalatTsAshray.Location = New System.Drawing.Point(255, 200)
        Me.LabelOfiHalatTsAshray.Name = "LabelOfiHalatTsAshray"
        Me.LabelOfiHalatTsAshray.Size = New System.Drawing.Size(77, 13)
        Me.LabelOfiHalatTsAshray.TabIndex = 135
        Me.LabelOfiHalatTsAshray.Text = "צורת התשלום"
        Me.LabelOfiHalatTsAshray.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxHalatSkumTsAshray
        '
        Me.TextBoxHalatSkumTsAshray.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TextBoxHalatSkumTsAshray.Location = New System.Drawing.Point(225, 143)
        Me.TextBoxHalatSkumTsAshray.MaxLength = 12
        Me.TextBoxHalatSkumTsAshray.Name = "TextBoxHalatSkumTsAshray"
        Me.TextBoxHalatSkumTsAshray.Size = New System.Drawing.Size(85, 20)
        Me.TextBoxHalatSkumTsAshray.TabIndex = 4
        Me.TextBoxHalatSkumTsAshray.Tag = "0123456789"
        '
        'TextBoxHalatAsmaktaAshray
        '
        Me.TextBoxHalatAsmaktaAshray.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TextBoxHalatAsmaktaAshray.Location = New System.Drawing.Point(225, 113)
        Me.TextBoxHalatAsmaktaAshray.MaxLength = 12
        Me.TextBoxHalatAsmaktaAshray.Name = "TextBoxHalatAsmaktaAshray"
        Me.TextBoxHalatAsmaktaAshray.Size = New System.Drawing.Size(85, 20)
        Me.TextBoxHalatAsmaktaAshray.TabIndex = 3
        Me.TextBoxHalatAsmaktaAshray.Tag = "0123456789"
        '
        'ButtonHalatSkumTsAshray
        '
        Me.ButtonHalatSkumTsAshray.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ButtonHalatSkumTsAshray.Location = New System.Drawing.Point(328, 142)
        Me.ButtonHalatSkumTsAshray.Name = "ButtonHalatSkumTsAshray"
        Me.ButtonHalatSkumTsAshray.Size = New System.Drawing.Size(150, 24)
        Me.ButtonHalatSkumTsAshray.TabIndex = 134
        Me.ButtonHalatSkumTsAshray.Text = "סכום לתשלום / פרטים"
        Me.ButtonHalatSkumTsAshray.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label14.Location = New System.Drawing.Point(215, 87)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(288, 18)
        Me.Label14.TabIndex = 133
        Me.Label14.Text = " תשלום חל''ת בכרטיס אשראי לתיק יחיד"
        '
        'LabelHalatTsOnlyAshray
        '
        Me.LabelHalatTsOnlyAshray.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LabelHalatTsOnlyAshray.Location = New System.Drawing.Point(261, 254)
        Me.LabelHalatTsOnlyAshray.Name = "LabelHalatTsOnlyAshray"
        Me.LabelHalatTsOnlyAshray.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelHalatTsOnlyAshray.Size = New System.Drawing.Size(168, 13)
        Me.LabelHalatTsOnlyAshray.TabIndex = 132
        Me.LabelHalatTsOnlyAshray.Text = "תשלום בלבד חל''ת קוד 12"
        Me.LabelHalatTsOnlyAshray.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelHalatTsOnlyAshray.Visible = False
        '
        'ButtonHalatTsOnlyAshray
        '
        Me.ButtonHalatTsOnlyAshray.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ButtonHalatTsOnlyAshray.Location = New System.Drawing.Point(200, 269)
        Me.ButtonHalatTsOnlyAshray.Name = "ButtonHalatTsOnlyAshray"
        Me.ButtonHalatTsOnlyAshray.Size = New System.Drawing.Size(145, 36)
        Me.ButtonHalatTsOnlyAshray.TabIndex = 9
        Me.ButtonHalatTsOnlyAshray.Text = "תשלום בכרטיס אשראי"
        Me.ButtonHalatTsOnlyAshray.UseVisualStyleBackColor = True
        Me.ButtonHalatTsOnlyAshray.Visible = False
        '
        'ButtonHalatTsAshray
        '
        Me.ButtonHalatTsAshray.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ButtonHalatTsAshray.Location = New System.Drawing.Point(333, 199)
        Me.ButtonHalatTsAshray.Name = "ButtonHalatTsAshray"
        Me.ButtonHalatTsAshray.Size = New System.Drawing.Size(145, 36)
        Me.ButtonHalatTsAshray.TabIndex = 5
        Me.ButtonHalatTsAshray.Text = "דיווח ותשלום חל''ת בכרטיס אשראי"
        Me.ButtonHalatTsAshray.UseVisualStyleBackColor = True
        '
        'LabelHalatAsmaktaAshray
        '
        Me.LabelHalatAsmaktaAshray.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LabelHalatAsmaktaAshray.Location = New System.Drawing.Point(337, 116)
        Me.LabelHalatAsmaktaAshray.Name = "LabelHalatAsmaktaAshray"
        Me.LabelHalatAsmaktaAshray.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelHalatAsmaktaAshray.Size = New System.Drawing.Size(143, 13)
        Me.LabelHalatAsmaktaAshray.TabIndex = 131
        Me.LabelHalatAsmaktaAshray.Text = "אסמכתא של המשתמש"
        Me.LabelHalatAsmaktaAshray.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.CmdRequest100Demand)
        Me.TabPage9.Controls.Add(Me.CmdFeedback100Monthly)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(909, 372)
        Me.TabPage9.TabIndex = 15
        Me.TabPage9.Text = "בדיקות שונות"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'CmdRequest100Demand
        '
        Me.CmdRequest100Demand.BackColor = System.Drawing.Color.PowderBlue
        Me.CmdRequest100Demand.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.CmdRequest100Demand.Location = New System.Drawing.Point(565, 190)
        Me.CmdRequest100Demand.Name = "CmdRequest100Demand"
        Me.CmdRequest100Demand.Size = New System.Drawing.Size(242, 36)
        Me.CmdRequest100Demand.TabIndex = 145
        Me.CmdRequest100Demand.Text = "בדיקת מאגר הבקשות לדיווח 100 ייעודי"
        Me.CmdRequest100Demand.UseVisualStyleBackColor = False
        '
        'CmdFeedback100Monthly
        '
        Me.CmdFeedback100Monthly.BackColor = System.Drawing.Color.PowderBlue
        Me.CmdFeedback100Monthly.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.CmdFeedback100Monthly.Location = New System.Drawing.Point(566, 133)
        Me.CmdFeedback100Monthly.Name = "CmdFeedback100Monthly"
        Me.CmdFeedback100Monthly.Size = New System.Drawing.Size(242, 36)
        Me.CmdFeedback100Monthly.TabIndex = 144
        Me.CmdFeedback100Monthly.Text = "בדיקת משוב לאחר דיווח 100 חודשי"
        Me.CmdFeedback100Monthly.UseVisualStyleBackColor = False
        '
        'BtnResultDev102
        '
        Me.BtnResultDev102.Location = New System.Drawing.Point(217, 47)
        Me.BtnResultDev102.Name = "BtnResultDev102"
        Me.BtnResultDev102.Size = New System.Drawing.Size(47, 23)
        Me.BtnResultDev102.TabIndex = 113
        Me.BtnResultDev102.Text = "עיון"
        Me.BtnResultDev102.UseVisualStyleBackColor = True
        '
        'LblResultDev102
        '
        Me.LblResultDev102.AutoSize = True
        Me.LblResultDev102.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblResultDev102.Location = New System.Drawing.Point(274, 33)
        Me.LblResultDev102.Name = "LblResultDev102"
        Me.LblResultDev102.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblResultDev102.Size = New System.Drawing.Size(207, 13)
        Me.LblResultDev102.TabIndex = 114
        Me.LblResultDev102.Text = "שמירת קובץ החזרת תוצאות בזמן דיווח"
        Me.LblResultDev102.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButPath102File
        '
        Me.ButPath102File.Location = New System.Drawing.Point(549, 47)
        Me.ButPath102File.Name = "ButPath102File"
        Me.ButPath102File.Size = New System.Drawing.Size(47, 23)
        Me.ButPath102File.TabIndex = 110
        Me.ButPath102File.Text = "עיון"
        Me.ButPath102File.UseVisualStyleBackColor = True
        '
        'LblPath102File
        '
        Me.LblPath102File.AutoSize = True
        Me.LblPath102File.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblPath102File.Location = New System.Drawing.Point(610, 33)
        Me.LblPath102File.Name = "LblPath102File"
        Me.LblPath102File.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblPath102File.Size = New System.Drawing.Size(203, 13)
        Me.LblPath102File.TabIndex = 111
        Me.LblPath102File.Text = "פתיחת קןבץ דיווח מיובא מתוכנת שכר"
        Me.LblPath102File.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextResultDev102
        '
        Me.TextResultDev102.Location = New System.Drawing.Point(265, 48)
        Me.TextResultDev102.Name = "TextResultDev102"
        Me.TextResultDev102.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextResultDev102.Size = New System.Drawing.Size(213, 20)
        Me.TextResultDev102.TabIndex = 112
        '
        'TxtPath102File
        '
        Me.TxtPath102File.Location = New System.Drawing.Point(597, 48)
        Me.TxtPath102File.Name = "TxtPath102File"
        Me.TxtPath102File.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPath102File.Size = New System.Drawing.Size(213, 20)
        Me.TxtPath102File.TabIndex = 109
        '
        'ButNikuyResultFile
        '
        Me.ButNikuyResultFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ButNikuyResultFile.Location = New System.Drawing.Point(165, 71)
        Me.ButNikuyResultFile.Name = "ButNikuyResultFile"
        Me.ButNikuyResultFile.Size = New System.Drawing.Size(115, 23)
        Me.ButNikuyResultFile.TabIndex = 115
        Me.ButNikuyResultFile.Text = "מחיקת קובץ תוצאות"
        Me.ButNikuyResultFile.UseVisualStyleBackColor = True
        '
        'ButPrintResultFile
        '
        Me.ButPrintResultFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ButPrintResultFile.Location = New System.Drawing.Point(284, 71)
        Me.ButPrintResultFile.Name = "ButPrintResultFile"
        Me.ButPrintResultFile.Size = New System.Drawing.Size(125, 23)
        Me.ButPrintResultFile.TabIndex = 116
        Me.ButPrintResultFile.Text = "הדפסת קובץ תוצאות"
        Me.ButPrintResultFile.UseVisualStyleBackColor = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'ButNikuySkrFile
        '
        Me.ButNikuySkrFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ButNikuySkrFile.Location = New System.Drawing.Point(696, 71)
        Me.ButNikuySkrFile.Name = "ButNikuySkrFile"
        Me.ButNikuySkrFile.Size = New System.Drawing.Size(115, 23)
        Me.ButNikuySkrFile.TabIndex = 117
        Me.ButNikuySkrFile.Text = "מחיקת קובץ מיובא"
        Me.ButNikuySkrFile.UseVisualStyleBackColor = True
        '
        'ButViewResultFile
        '
        Me.ButViewResultFile.Location = New System.Drawing.Point(412, 71)
        Me.ButViewResultFile.Name = "ButViewResultFile"
        Me.ButViewResultFile.Size = New System.Drawing.Size(119, 23)
        Me.ButViewResultFile.TabIndex = 118
        Me.ButViewResultFile.Text = "הצגת קובץ תוצאות"
        Me.ButViewResultFile.UseVisualStyleBackColor = True
        '
        'textAdditionalConfirmationSMSPhonePrefix
        '
        Me.textAdditionalConfirmationSMSPhonePrefix.Location = New System.Drawing.Point(85, 358)
        Me.textAdditionalConfirmationSMSPhonePrefix.MaxLength = 3
        Me.textAdditionalConfirmationSMSPhonePrefix.Name = "textAdditionalConfirmationSMSPhonePrefix"
        Me.textAdditionalConfirmationSMSPhonePrefix.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textAdditionalConfirmationSMSPhonePrefix.Size = New System.Drawing.Size(28, 20)
        Me.textAdditionalConfirmationSMSPhonePrefix.TabIndex = 7
        Me.textAdditionalConfirmationSMSPhonePrefix.Tag = "0123456789"
        '
        'textAdditionalConfirmationSMSPhoneNumber
        '
        Me.textAdditionalConfirmationSMSPhoneNumber.Location = New System.Drawing.Point(119, 358)
        Me.textAdditionalConfirmationSMSPhoneNumber.MaxLength = 8
        Me.textAdditionalConfirmationSMSPhoneNumber.Name = "textAdditionalConfirmationSMSPhoneNumber"
        Me.textAdditionalConfirmationSMSPhoneNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textAdditionalConfirmationSMSPhoneNumber.Size = New System.Drawing.Size(51, 20)
        Me.textAdditionalConfirmationSMSPhoneNumber.TabIndex = 8
        Me.textAdditionalConfirmationSMSPhoneNumber.Tag = "0123456789"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label6.Location = New System.Drawing.Point(179, 361)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(318, 13)
        Me.Label6.TabIndex = 140
        Me.Label6.Text = "מספר טלפון נייד נוסף של הנמען למשלוח מסרון לקבלת תשלום"
        '
        'textConfirmationSMSPhonePrefix
        '
        Me.textConfirmationSMSPhonePrefix.Location = New System.Drawing.Point(85, 336)
        Me.textConfirmationSMSPhonePrefix.MaxLength = 3
        Me.textConfirmationSMSPhonePrefix.Name = "textConfirmationSMSPhonePrefix"
        Me.textConfirmationSMSPhonePrefix.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textConfirmationSMSPhonePrefix.Size = New System.Drawing.Size(28, 20)
        Me.textConfirmationSMSPhonePrefix.TabIndex = 5
        Me.textConfirmationSMSPhonePrefix.Tag = "0123456789"
        '
        'textConfirmationSMSPhoneNumber
        '
        Me.textConfirmationSMSPhoneNumber.Location = New System.Drawing.Point(119, 336)
        Me.textConfirmationSMSPhoneNumber.MaxLength = 8
        Me.textConfirmationSMSPhoneNumber.Name = "textConfirmationSMSPhoneNumber"
        Me.textConfirmationSMSPhoneNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textConfirmationSMSPhoneNumber.Size = New System.Drawing.Size(51, 20)
        Me.textConfirmationSMSPhoneNumber.TabIndex = 6
        Me.textConfirmationSMSPhoneNumber.Tag = "0123456789"
        '
        'label115
        '
        Me.label115.AutoSize = True
        Me.label115.BackColor = System.Drawing.Color.White
        Me.label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.label115.Location = New System.Drawing.Point(206, 339)
        Me.label115.Name = "label115"
        Me.label115.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.label115.Size = New System.Drawing.Size(291, 13)
        Me.label115.TabIndex = 137
        Me.label115.Text = "מספר טלפון נייד של הנמען למשלוח מסרון לקבלת תשלום"
        '
        'buttonReceiptsManager
        '
        Me.buttonReceiptsManager.BackColor = System.Drawing.Color.LightSteelBlue
        Me.buttonReceiptsManager.Location = New System.Drawing.Point(516, 401)
        Me.buttonReceiptsManager.Name = "buttonReceiptsManager"
        Me.buttonReceiptsManager.Size = New System.Drawing.Size(125, 38)
        Me.buttonReceiptsManager.TabIndex = 141
        Me.buttonReceiptsManager.Text = "אישורים בחודש השכר"
        Me.buttonReceiptsManager.UseVisualStyleBackColor = False
        '
        'buttonReceiptsManager102
        '
        Me.buttonReceiptsManager102.BackColor = System.Drawing.Color.LightSteelBlue
        Me.buttonReceiptsManager102.Location = New System.Drawing.Point(376, 401)
        Me.buttonReceiptsManager102.Name = "buttonReceiptsManager102"
        Me.buttonReceiptsManager102.Size = New System.Drawing.Size(134, 38)
        Me.buttonReceiptsManager102.TabIndex = 142
        Me.buttonReceiptsManager102.Text = "הצג אישורי דיווח לטופס זה"
        Me.buttonReceiptsManager102.UseVisualStyleBackColor = False
        Me.buttonReceiptsManager102.Visible = False
        '
        'FrmDev102BL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(916, 445)
        Me.Controls.Add(Me.textAdditionalConfirmationSMSPhonePrefix)
        Me.Controls.Add(Me.textConfirmationSMSPhonePrefix)
        Me.Controls.Add(Me.textAdditionalConfirmationSMSPhoneNumber)
        Me.Controls.Add(Me.textConfirmationSMSPhoneNumber)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.label115)
        Me.Controls.Add(Me.buttonReceiptsManager102)
        Me.Controls.Add(Me.buttonReceiptsManager)
        Me.Controls.Add(Me.ButViewResultFile)
        Me.Controls.Add(Me.ButNikuySkrFile)
        Me.Controls.Add(Me.ButPrintResultFile)
        Me.Controls.Add(Me.ButNikuyResultFile)
        Me.Controls.Add(Me.BtnResultDev102)
        Me.Controls.Add(Me.LblResultDev102)
        Me.Controls.Add(Me.ButPath102File)
        Me.Controls.Add(Me.LblPath102File)
        Me.Controls.Add(Me.TextResultDev102)
        Me.Controls.Add(Me.TxtPath102File)
        Me.Controls.Add(Me.ButBdiktConnection)
        Me.Controls.Add(Me.ButExitFrm)
        Me.Controls.Add(Me.Tabcontrol1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FrmDev102BL"
        Me.Text = "דיווח לביטוח לאומי"
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage0.ResumeLayout(False)
        Me.TabPage0.PerformLayout()
        Me.Tabcontrol1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        CType(Me.dataGridRequestsList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
