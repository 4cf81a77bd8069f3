<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PaymentRequestFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.textCompanyName = New System.Windows.Forms.TextBox()
        Me.groupSender = New System.Windows.Forms.GroupBox()
        Me.labelCompanyName = New System.Windows.Forms.Label()
        Me.lbl_firstName = New System.Windows.Forms.Label()
        Me.textBirthDay = New System.Windows.Forms.DateTimePicker()
        Me.textGender = New System.Windows.Forms.TextBox()
        Me.lbl_birthDay = New System.Windows.Forms.Label()
        Me.tectIdNumber = New System.Windows.Forms.TextBox()
        Me.textFirstName = New System.Windows.Forms.TextBox()
        Me.label6 = New System.Windows.Forms.Label()
        Me.textLastName = New System.Windows.Forms.TextBox()
        Me.Lbl_idNumber = New System.Windows.Forms.Label()
        Me.lbl_lastName = New System.Windows.Forms.Label()
        Me.groupReceiver = New System.Windows.Forms.GroupBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.textNotebookId = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.textShemMaasik = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.textTikNo = New System.Windows.Forms.TextBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.textReceiverName = New System.Windows.Forms.TextBox()
        Me.textConfirmationSMSPhonePrefix = New System.Windows.Forms.TextBox()
        Me.textConfirmationSMSPhoneNumber = New System.Windows.Forms.TextBox()
        Me.label115 = New System.Windows.Forms.Label()
        Me.labelSystemErrorsDes = New System.Windows.Forms.Label()
        Me.groupPayment = New System.Windows.Forms.GroupBox()
        Me.label8 = New System.Windows.Forms.Label()
        Me.textPaymentAmount = New System.Windows.Forms.TextBox()
        Me.labelPaymentAmount = New System.Windows.Forms.Label()
        Me.label4 = New System.Windows.Forms.Label()
        Me.textMonth = New System.Windows.Forms.TextBox()
        Me.textYear = New System.Windows.Forms.TextBox()
        Me.labelSMSLength = New System.Windows.Forms.Label()
        Me.label7 = New System.Windows.Forms.Label()
        Me.button1 = New System.Windows.Forms.Button()
        Me.groupSmsTemplet = New System.Windows.Forms.GroupBox()
        Me.textSmsTemplet = New System.Windows.Forms.TextBox()
        Me.textSms = New System.Windows.Forms.TextBox()
        Me.groupSms = New System.Windows.Forms.GroupBox()
        Me.buttonSendSms = New System.Windows.Forms.Button()
        Me.labelFrmTitel = New System.Windows.Forms.Label()
        Me.groupSender.SuspendLayout()
        Me.groupReceiver.SuspendLayout()
        Me.groupPayment.SuspendLayout()
        Me.groupSmsTemplet.SuspendLayout()
        Me.groupSms.SuspendLayout()
        Me.SuspendLayout()
        '
        'textCompanyName
        '
        Me.textCompanyName.Location = New System.Drawing.Point(28, 155)
        Me.textCompanyName.Name = "textCompanyName"
        Me.textCompanyName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.textCompanyName.Size = New System.Drawing.Size(141, 20)
        Me.textCompanyName.TabIndex = 139
        '
        'groupSender
        '
        Me.groupSender.BackColor = System.Drawing.SystemColors.ControlLight
        Me.groupSender.Controls.Add(Me.textCompanyName)
        Me.groupSender.Controls.Add(Me.labelCompanyName)
        Me.groupSender.Controls.Add(Me.lbl_firstName)
        Me.groupSender.Controls.Add(Me.textBirthDay)
        Me.groupSender.Controls.Add(Me.textGender)
        Me.groupSender.Controls.Add(Me.lbl_birthDay)
        Me.groupSender.Controls.Add(Me.tectIdNumber)
        Me.groupSender.Controls.Add(Me.textFirstName)
        Me.groupSender.Controls.Add(Me.label6)
        Me.groupSender.Controls.Add(Me.textLastName)
        Me.groupSender.Controls.Add(Me.Lbl_idNumber)
        Me.groupSender.Controls.Add(Me.lbl_lastName)
        Me.groupSender.Location = New System.Drawing.Point(6, 46)
        Me.groupSender.Name = "groupSender"
        Me.groupSender.Size = New System.Drawing.Size(390, 182)
        Me.groupSender.TabIndex = 150
        Me.groupSender.TabStop = False
        Me.groupSender.Text = "פרטי שולח הבקשה"
        '
        'labelCompanyName
        '
        Me.labelCompanyName.AutoSize = True
        Me.labelCompanyName.Location = New System.Drawing.Point(175, 158)
        Me.labelCompanyName.Name = "labelCompanyName"
        Me.labelCompanyName.Size = New System.Drawing.Size(200, 13)
        Me.labelCompanyName.TabIndex = 138
        Me.labelCompanyName.Text = "#CN שם החברה (מייצג/רואה חשבון...)"
        '
        'lbl_firstName
        '
        Me.lbl_firstName.AutoSize = True
        Me.lbl_firstName.Location = New System.Drawing.Point(300, 80)
        Me.lbl_firstName.Name = "lbl_firstName"
        Me.lbl_firstName.Size = New System.Drawing.Size(74, 13)
        Me.lbl_firstName.TabIndex = 129
        Me.lbl_firstName.Text = "#SL שם פרטי"
        '
        'textBirthDay
        '
        Me.textBirthDay.Location = New System.Drawing.Point(96, 104)
        Me.textBirthDay.Name = "textBirthDay"
        Me.textBirthDay.Size = New System.Drawing.Size(186, 20)
        Me.textBirthDay.TabIndex = 135
        Me.textBirthDay.Value = New Date(2014, 11, 18, 0, 0, 0, 0)
        '
        'textGender
        '
        Me.textGender.Location = New System.Drawing.Point(252, 132)
        Me.textGender.Name = "textGender"
        Me.textGender.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.textGender.Size = New System.Drawing.Size(30, 20)
        Me.textGender.TabIndex = 136
        '
        'lbl_birthDay
        '
        Me.lbl_birthDay.AutoSize = True
        Me.lbl_birthDay.Location = New System.Drawing.Point(305, 108)
        Me.lbl_birthDay.Name = "lbl_birthDay"
        Me.lbl_birthDay.Size = New System.Drawing.Size(69, 13)
        Me.lbl_birthDay.TabIndex = 130
        Me.lbl_birthDay.Text = "תאריך לידה"
        '
        'tectIdNumber
        '
        Me.tectIdNumber.Location = New System.Drawing.Point(216, 25)
        Me.tectIdNumber.Name = "tectIdNumber"
        Me.tectIdNumber.Size = New System.Drawing.Size(66, 20)
        Me.tectIdNumber.TabIndex = 132
        '
        'textFirstName
        '
        Me.textFirstName.Location = New System.Drawing.Point(105, 77)
        Me.textFirstName.Name = "textFirstName"
        Me.textFirstName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.textFirstName.Size = New System.Drawing.Size(177, 20)
        Me.textFirstName.TabIndex = 134
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.Location = New System.Drawing.Point(311, 132)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(63, 13)
        Me.label6.TabIndex = 137
        Me.label6.Text = "(מין (ז/נ/ל "
        '
        'textLastName
        '
        Me.textLastName.Location = New System.Drawing.Point(105, 51)
        Me.textLastName.Name = "textLastName"
        Me.textLastName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.textLastName.Size = New System.Drawing.Size(177, 20)
        Me.textLastName.TabIndex = 133
        '
        'Lbl_idNumber
        '
        Me.Lbl_idNumber.AutoSize = True
        Me.Lbl_idNumber.Location = New System.Drawing.Point(313, 28)
        Me.Lbl_idNumber.Name = "Lbl_idNumber"
        Me.Lbl_idNumber.Size = New System.Drawing.Size(61, 13)
        Me.Lbl_idNumber.TabIndex = 128
        Me.Lbl_idNumber.Text = "מספר זהות"
        '
        'lbl_lastName
        '
        Me.lbl_lastName.AutoSize = True
        Me.lbl_lastName.Location = New System.Drawing.Point(286, 54)
        Me.lbl_lastName.Name = "lbl_lastName"
        Me.lbl_lastName.Size = New System.Drawing.Size(88, 13)
        Me.lbl_lastName.TabIndex = 131
        Me.lbl_lastName.Text = "#SN שם משפחה"
        '
        'groupReceiver
        '
        Me.groupReceiver.BackColor = System.Drawing.SystemColors.ControlLight
        Me.groupReceiver.Controls.Add(Me.label1)
        Me.groupReceiver.Controls.Add(Me.textNotebookId)
        Me.groupReceiver.Controls.Add(Me.label3)
        Me.groupReceiver.Controls.Add(Me.textShemMaasik)
        Me.groupReceiver.Controls.Add(Me.label2)
        Me.groupReceiver.Controls.Add(Me.textTikNo)
        Me.groupReceiver.Controls.Add(Me.label5)
        Me.groupReceiver.Controls.Add(Me.textReceiverName)
        Me.groupReceiver.Controls.Add(Me.textConfirmationSMSPhonePrefix)
        Me.groupReceiver.Controls.Add(Me.textConfirmationSMSPhoneNumber)
        Me.groupReceiver.Controls.Add(Me.label115)
        Me.groupReceiver.Location = New System.Drawing.Point(402, 46)
        Me.groupReceiver.Name = "groupReceiver"
        Me.groupReceiver.Size = New System.Drawing.Size(390, 182)
        Me.groupReceiver.TabIndex = 149
        Me.groupReceiver.TabStop = False
        Me.groupReceiver.Text = " פרטי מקבל הבקשה"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(293, 27)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(83, 13)
        Me.label1.TabIndex = 102
        Me.label1.Text = " #FN מספר תיק"
        '
        'textNotebookId
        '
        Me.textNotebookId.Location = New System.Drawing.Point(219, 76)
        Me.textNotebookId.Name = "textNotebookId"
        Me.textNotebookId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textNotebookId.Size = New System.Drawing.Size(46, 20)
        Me.textNotebookId.TabIndex = 103
        Me.textNotebookId.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(312, 79)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(62, 13)
        Me.label3.TabIndex = 101
        Me.label3.Text = "מזהה פנקס"
        '
        'textShemMaasik
        '
        Me.textShemMaasik.Location = New System.Drawing.Point(108, 50)
        Me.textShemMaasik.Name = "textShemMaasik"
        Me.textShemMaasik.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textShemMaasik.Size = New System.Drawing.Size(157, 20)
        Me.textShemMaasik.TabIndex = 105
        Me.textShemMaasik.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(290, 53)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(84, 13)
        Me.label2.TabIndex = 100
        Me.label2.Text = "#BN שם מעסיק"
        '
        'textTikNo
        '
        Me.textTikNo.Location = New System.Drawing.Point(189, 24)
        Me.textTikNo.Name = "textTikNo"
        Me.textTikNo.Size = New System.Drawing.Size(76, 20)
        Me.textTikNo.TabIndex = 104
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(220, 134)
        Me.label5.Name = "label5"
        Me.label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.label5.Size = New System.Drawing.Size(154, 13)
        Me.label5.TabIndex = 127
        Me.label5.Text = "#RN שם הנמען מקבל המסרון"
        '
        'textReceiverName
        '
        Me.textReceiverName.Location = New System.Drawing.Point(74, 131)
        Me.textReceiverName.Name = "textReceiverName"
        Me.textReceiverName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textReceiverName.Size = New System.Drawing.Size(138, 20)
        Me.textReceiverName.TabIndex = 126
        Me.textReceiverName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'textConfirmationSMSPhonePrefix
        '
        Me.textConfirmationSMSPhonePrefix.Location = New System.Drawing.Point(53, 105)
        Me.textConfirmationSMSPhonePrefix.Name = "textConfirmationSMSPhonePrefix"
        Me.textConfirmationSMSPhonePrefix.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textConfirmationSMSPhonePrefix.Size = New System.Drawing.Size(28, 20)
        Me.textConfirmationSMSPhonePrefix.TabIndex = 114
        '
        'textConfirmationSMSPhoneNumber
        '
        Me.textConfirmationSMSPhoneNumber.Location = New System.Drawing.Point(87, 105)
        Me.textConfirmationSMSPhoneNumber.Name = "textConfirmationSMSPhoneNumber"
        Me.textConfirmationSMSPhoneNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textConfirmationSMSPhoneNumber.Size = New System.Drawing.Size(51, 20)
        Me.textConfirmationSMSPhoneNumber.TabIndex = 115
        '
        'label115
        '
        Me.label115.AutoSize = True
        Me.label115.Location = New System.Drawing.Point(143, 108)
        Me.label115.Name = "label115"
        Me.label115.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.label115.Size = New System.Drawing.Size(231, 13)
        Me.label115.TabIndex = 118
        Me.label115.Text = "מספר טלפון נייד של הנמען למשלוח המסרון"
        '
        'labelSystemErrorsDes
        '
        Me.labelSystemErrorsDes.AutoSize = True
        Me.labelSystemErrorsDes.Location = New System.Drawing.Point(12, 311)
        Me.labelSystemErrorsDes.MaximumSize = New System.Drawing.Size(450, 7000)
        Me.labelSystemErrorsDes.MinimumSize = New System.Drawing.Size(0, 20)
        Me.labelSystemErrorsDes.Name = "labelSystemErrorsDes"
        Me.labelSystemErrorsDes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labelSystemErrorsDes.Size = New System.Drawing.Size(10, 20)
        Me.labelSystemErrorsDes.TabIndex = 146
        Me.labelSystemErrorsDes.Text = "."
        '
        'groupPayment
        '
        Me.groupPayment.BackColor = System.Drawing.SystemColors.ControlLight
        Me.groupPayment.Controls.Add(Me.label8)
        Me.groupPayment.Controls.Add(Me.textPaymentAmount)
        Me.groupPayment.Controls.Add(Me.labelPaymentAmount)
        Me.groupPayment.Controls.Add(Me.label4)
        Me.groupPayment.Controls.Add(Me.textMonth)
        Me.groupPayment.Controls.Add(Me.textYear)
        Me.groupPayment.Location = New System.Drawing.Point(3, 234)
        Me.groupPayment.Name = "groupPayment"
        Me.groupPayment.Size = New System.Drawing.Size(786, 53)
        Me.groupPayment.TabIndex = 156
        Me.groupPayment.TabStop = False
        Me.groupPayment.Text = "פרטי התשלום"
        '
        'label8
        '
        Me.label8.AutoSize = True
        Me.label8.Location = New System.Drawing.Point(182, 25)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(81, 13)
        Me.label8.TabIndex = 128
        Me.label8.Text = "עד 25,000 ש""ח"
        '
        'textPaymentAmount
        '
        Me.textPaymentAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textPaymentAmount.Location = New System.Drawing.Point(269, 22)
        Me.textPaymentAmount.Name = "textPaymentAmount"
        Me.textPaymentAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textPaymentAmount.Size = New System.Drawing.Size(88, 20)
        Me.textPaymentAmount.TabIndex = 127
        Me.textPaymentAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelPaymentAmount
        '
        Me.labelPaymentAmount.AutoSize = True
        Me.labelPaymentAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelPaymentAmount.Location = New System.Drawing.Point(363, 25)
        Me.labelPaymentAmount.Name = "labelPaymentAmount"
        Me.labelPaymentAmount.Size = New System.Drawing.Size(117, 13)
        Me.labelPaymentAmount.TabIndex = 126
        Me.labelPaymentAmount.Text = "#PA סכום לתשלום"
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(614, 25)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(145, 13)
        Me.label4.TabIndex = 124
        Me.label4.Text = "#YR#MO חודש ושנת דיווח"
        '
        'textMonth
        '
        Me.textMonth.Location = New System.Drawing.Point(585, 22)
        Me.textMonth.Name = "textMonth"
        Me.textMonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textMonth.Size = New System.Drawing.Size(22, 20)
        Me.textMonth.TabIndex = 123
        '
        'textYear
        '
        Me.textYear.Location = New System.Drawing.Point(543, 22)
        Me.textYear.Name = "textYear"
        Me.textYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textYear.Size = New System.Drawing.Size(36, 20)
        Me.textYear.TabIndex = 125
        '
        'labelSMSLength
        '
        Me.labelSMSLength.AutoSize = True
        Me.labelSMSLength.Location = New System.Drawing.Point(496, 506)
        Me.labelSMSLength.Name = "labelSMSLength"
        Me.labelSMSLength.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labelSMSLength.Size = New System.Drawing.Size(25, 13)
        Me.labelSMSLength.TabIndex = 155
        Me.labelSMSLength.Text = "000"
        Me.labelSMSLength.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(527, 506)
        Me.label7.Name = "label7"
        Me.label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.label7.Size = New System.Drawing.Size(272, 13)
        Me.label7.TabIndex = 154
        Me.label7.Text = "אורך מחושב של המסרון בתווים (מקסימום מותר 256)"
        '
        'button1
        '
        Me.button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.button1.Location = New System.Drawing.Point(708, 538)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(81, 26)
        Me.button1.TabIndex = 153
        Me.button1.Text = "סגור"
        Me.button1.UseVisualStyleBackColor = True
        '
        'groupSmsTemplet
        '
        Me.groupSmsTemplet.BackColor = System.Drawing.SystemColors.ControlLight
        Me.groupSmsTemplet.Controls.Add(Me.textSmsTemplet)
        Me.groupSmsTemplet.Location = New System.Drawing.Point(9, 293)
        Me.groupSmsTemplet.Name = "groupSmsTemplet"
        Me.groupSmsTemplet.Size = New System.Drawing.Size(783, 95)
        Me.groupSmsTemplet.TabIndex = 151
        Me.groupSmsTemplet.TabStop = False
        Me.groupSmsTemplet.Text = "תבנית למסרון היוצא"
        '
        'textSmsTemplet
        '
        Me.textSmsTemplet.Location = New System.Drawing.Point(9, 15)
        Me.textSmsTemplet.Multiline = True
        Me.textSmsTemplet.Name = "textSmsTemplet"
        Me.textSmsTemplet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.textSmsTemplet.Size = New System.Drawing.Size(758, 72)
        Me.textSmsTemplet.TabIndex = 46
        Me.textSmsTemplet.Text = "שלום RN, שלחתי לך מסרון עם קישור תשלום לביטוח לאומי, תיק FN, לחודש MO/YR בסך PA ש" &
    """ח.  בברכה SN SL ,CN"
        '
        'textSms
        '
        Me.textSms.ForeColor = System.Drawing.SystemColors.InfoText
        Me.textSms.Location = New System.Drawing.Point(9, 15)
        Me.textSms.Multiline = True
        Me.textSms.Name = "textSms"
        Me.textSms.ReadOnly = True
        Me.textSms.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.textSms.Size = New System.Drawing.Size(758, 72)
        Me.textSms.TabIndex = 46
        '
        'groupSms
        '
        Me.groupSms.BackColor = System.Drawing.SystemColors.ControlLight
        Me.groupSms.Controls.Add(Me.textSms)
        Me.groupSms.Location = New System.Drawing.Point(9, 394)
        Me.groupSms.Name = "groupSms"
        Me.groupSms.Size = New System.Drawing.Size(783, 95)
        Me.groupSms.TabIndex = 152
        Me.groupSms.TabStop = False
        Me.groupSms.Text = "נוסח המסרון שיצא"
        '
        'buttonSendSms
        '
        Me.buttonSendSms.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.buttonSendSms.Location = New System.Drawing.Point(6, 535)
        Me.buttonSendSms.Name = "buttonSendSms"
        Me.buttonSendSms.Size = New System.Drawing.Size(180, 29)
        Me.buttonSendSms.TabIndex = 147
        Me.buttonSendSms.Text = "שלח מסרון לנמען"
        Me.buttonSendSms.UseVisualStyleBackColor = True
        '
        'labelFrmTitel
        '
        Me.labelFrmTitel.AutoSize = True
        Me.labelFrmTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelFrmTitel.Location = New System.Drawing.Point(77, 9)
        Me.labelFrmTitel.Name = "labelFrmTitel"
        Me.labelFrmTitel.Size = New System.Drawing.Size(646, 24)
        Me.labelFrmTitel.TabIndex = 148
        Me.labelFrmTitel.Text = "שליחת בקשת תשלום באשראי למעסיק/למשלם באמצעות מסרון סלולרי (SMS)"
        Me.labelFrmTitel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PaymentRequestFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(801, 576)
        Me.Controls.Add(Me.groupSender)
        Me.Controls.Add(Me.groupReceiver)
        Me.Controls.Add(Me.labelSystemErrorsDes)
        Me.Controls.Add(Me.groupPayment)
        Me.Controls.Add(Me.labelSMSLength)
        Me.Controls.Add(Me.label7)
        Me.Controls.Add(Me.button1)
        Me.Controls.Add(Me.groupSmsTemplet)
        Me.Controls.Add(Me.groupSms)
        Me.Controls.Add(Me.buttonSendSms)
        Me.Controls.Add(Me.labelFrmTitel)
        Me.Name = "PaymentRequestFrm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "שליחת מסרון (SMS) בקשה לתשלום מלמעסיק"
        Me.groupSender.ResumeLayout(False)
        Me.groupSender.PerformLayout()
        Me.groupReceiver.ResumeLayout(False)
        Me.groupReceiver.PerformLayout()
        Me.groupPayment.ResumeLayout(False)
        Me.groupPayment.PerformLayout()
        Me.groupSmsTemplet.ResumeLayout(False)
        Me.groupSmsTemplet.PerformLayout()
        Me.groupSms.ResumeLayout(False)
        Me.groupSms.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents textCompanyName As TextBox
    Private WithEvents groupSender As GroupBox
    Private WithEvents labelCompanyName As Label
    Private WithEvents lbl_firstName As Label
    Private WithEvents textBirthDay As DateTimePicker
    Private WithEvents textGender As TextBox
    Private WithEvents lbl_birthDay As Label
    Private WithEvents tectIdNumber As TextBox
    Private WithEvents textFirstName As TextBox
    Private WithEvents label6 As Label
    Private WithEvents textLastName As TextBox
    Private WithEvents Lbl_idNumber As Label
    Private WithEvents lbl_lastName As Label
    Private WithEvents groupReceiver As GroupBox
    Private WithEvents label1 As Label
    Private WithEvents textNotebookId As TextBox
    Private WithEvents label3 As Label
    Private WithEvents textShemMaasik As TextBox
    Private WithEvents label2 As Label
    Private WithEvents textTikNo As TextBox
    Private WithEvents label5 As Label
    Private WithEvents textReceiverName As TextBox
    Private WithEvents textConfirmationSMSPhonePrefix As TextBox
    Private WithEvents textConfirmationSMSPhoneNumber As TextBox
    Private WithEvents label115 As Label
    Private WithEvents labelSystemErrorsDes As Label
    Private WithEvents groupPayment As GroupBox
    Private WithEvents label8 As Label
    Private WithEvents textPaymentAmount As TextBox
    Private WithEvents labelPaymentAmount As Label
    Private WithEvents label4 As Label
    Private WithEvents textMonth As TextBox
    Private WithEvents textYear As TextBox
    Private WithEvents labelSMSLength As Label
    Private WithEvents label7 As Label
    Private WithEvents button1 As Button
    Private WithEvents groupSmsTemplet As GroupBox
    Private WithEvents textSmsTemplet As TextBox
    Private WithEvents textSms As TextBox
    Private WithEvents groupSms As GroupBox
    Private WithEvents buttonSendSms As Button
    Private WithEvents labelFrmTitel As Label
End Class
