<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPrteCredit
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
        Me.label45 = New System.Windows.Forms.Label()
        Me.label44 = New System.Windows.Forms.Label()
        Me.label43 = New System.Windows.Forms.Label()
        Me.label42 = New System.Windows.Forms.Label()
        Me.textCreditGender = New System.Windows.Forms.TextBox()
        Me.tBox_CreditBirthDay = New System.Windows.Forms.DateTimePicker()
        Me.tBox_CreditFirstName = New System.Windows.Forms.TextBox()
        Me.tBox_CreditlastName = New System.Windows.Forms.TextBox()
        Me.label7 = New System.Windows.Forms.Label()
        Me.label6 = New System.Windows.Forms.Label()
        Me.label41 = New System.Windows.Forms.Label()
        Me.label5 = New System.Windows.Forms.Label()
        Me.textBoxCreditIdHolder = New System.Windows.Forms.TextBox()
        Me.textBoxCreditNo = New System.Windows.Forms.TextBox()
        Me.textBoxCreditYear = New System.Windows.Forms.TextBox()
        Me.textBoxCreditMonth = New System.Windows.Forms.TextBox()
        Me.buttonChkCreditCard = New System.Windows.Forms.Button()
        Me.ButEshur = New System.Windows.Forms.Button()
        Me.ButExit = New System.Windows.Forms.Button()
        Me.CmbCreditGender = New System.Windows.Forms.ComboBox()
        Me.buttonCheckExistCreditDeal = New System.Windows.Forms.Button()
        Me.LblKotSchumTshlum = New System.Windows.Forms.Label()
        Me.LblSchumTshlum = New System.Windows.Forms.Label()
        Me.LblShanaSize = New System.Windows.Forms.Label()
        Me.LblHodeshSize = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextCvv = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'label45
        '
        Me.label45.Location = New System.Drawing.Point(292, 207)
        Me.label45.Name = "label45"
        Me.label45.Size = New System.Drawing.Size(132, 13)
        Me.label45.TabIndex = 55
        Me.label45.Text = "תאריך לידה"
        Me.label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label44
        '
        Me.label44.Location = New System.Drawing.Point(292, 233)
        Me.label44.Name = "label44"
        Me.label44.Size = New System.Drawing.Size(135, 13)
        Me.label44.TabIndex = 54
        Me.label44.Text = "(מין (ז/נ "
        Me.label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label43
        '
        Me.label43.Location = New System.Drawing.Point(292, 180)
        Me.label43.Name = "label43"
        Me.label43.Size = New System.Drawing.Size(132, 13)
        Me.label43.TabIndex = 53
        Me.label43.Text = "שם פרטי"
        Me.label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label42
        '
        Me.label42.Location = New System.Drawing.Point(292, 155)
        Me.label42.Name = "label42"
        Me.label42.Size = New System.Drawing.Size(132, 13)
        Me.label42.TabIndex = 52
        Me.label42.Text = "שם משפחה"
        Me.label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textCreditGender
        '
        Me.textCreditGender.Enabled = False
        Me.textCreditGender.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textCreditGender.Location = New System.Drawing.Point(108, 230)
        Me.textCreditGender.MaxLength = 1
        Me.textCreditGender.Name = "textCreditGender"
        Me.textCreditGender.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.textCreditGender.Size = New System.Drawing.Size(30, 20)
        Me.textCreditGender.TabIndex = 51
        Me.textCreditGender.Tag = "זנ"
        Me.textCreditGender.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tBox_CreditBirthDay
        '
        Me.tBox_CreditBirthDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.tBox_CreditBirthDay.Location = New System.Drawing.Point(14, 203)
        Me.tBox_CreditBirthDay.Name = "tBox_CreditBirthDay"
        Me.tBox_CreditBirthDay.Size = New System.Drawing.Size(198, 20)
        Me.tBox_CreditBirthDay.TabIndex = 47
        Me.tBox_CreditBirthDay.Value = New Date(2012, 4, 15, 0, 0, 0, 0)
        '
        'tBox_CreditFirstName
        '
        Me.tBox_CreditFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.tBox_CreditFirstName.Location = New System.Drawing.Point(55, 177)
        Me.tBox_CreditFirstName.MaxLength = 20
        Me.tBox_CreditFirstName.Name = "tBox_CreditFirstName"
        Me.tBox_CreditFirstName.Size = New System.Drawing.Size(157, 20)
        Me.tBox_CreditFirstName.TabIndex = 46
        Me.tBox_CreditFirstName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tBox_CreditlastName
        '
        Me.tBox_CreditlastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.tBox_CreditlastName.Location = New System.Drawing.Point(55, 151)
        Me.tBox_CreditlastName.MaxLength = 20
        Me.tBox_CreditlastName.Name = "tBox_CreditlastName"
        Me.tBox_CreditlastName.Size = New System.Drawing.Size(157, 20)
        Me.tBox_CreditlastName.TabIndex = 45
        Me.tBox_CreditlastName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'label7
        '
        Me.label7.Location = New System.Drawing.Point(292, 75)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(132, 13)
        Me.label7.TabIndex = 51
        Me.label7.Text = "חודש תוקף"
        Me.label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label6
        '
        Me.label6.Location = New System.Drawing.Point(292, 49)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(132, 13)
        Me.label6.TabIndex = 50
        Me.label6.Text = "שנה תוקף"
        Me.label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label41
        '
        Me.label41.Location = New System.Drawing.Point(293, 128)
        Me.label41.Name = "label41"
        Me.label41.Size = New System.Drawing.Size(132, 13)
        Me.label41.TabIndex = 48
        Me.label41.Text = "מספר זהות בעל הכרטיס"
        Me.label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label5
        '
        Me.label5.Location = New System.Drawing.Point(292, 23)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(132, 13)
        Me.label5.TabIndex = 49
        Me.label5.Text = "מספר כרטיס אשראי"
        Me.label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxCreditIdHolder
        '
        Me.textBoxCreditIdHolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxCreditIdHolder.Location = New System.Drawing.Point(135, 125)
        Me.textBoxCreditIdHolder.MaxLength = 9
        Me.textBoxCreditIdHolder.Name = "textBoxCreditIdHolder"
        Me.textBoxCreditIdHolder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxCreditIdHolder.Size = New System.Drawing.Size(77, 20)
        Me.textBoxCreditIdHolder.TabIndex = 44
        Me.textBoxCreditIdHolder.Tag = "0123456789"
        Me.textBoxCreditIdHolder.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'textBoxCreditNo
        '
        Me.textBoxCreditNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxCreditNo.Location = New System.Drawing.Point(82, 20)
        Me.textBoxCreditNo.MaxLength = 20
        Me.textBoxCreditNo.Name = "textBoxCreditNo"
        Me.textBoxCreditNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxCreditNo.Size = New System.Drawing.Size(130, 20)
        Me.textBoxCreditNo.TabIndex = 40
        Me.textBoxCreditNo.Tag = "0123456789"
        Me.textBoxCreditNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'textBoxCreditYear
        '
        Me.textBoxCreditYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxCreditYear.Location = New System.Drawing.Point(174, 46)
        Me.textBoxCreditYear.MaxLength = 4
        Me.textBoxCreditYear.Name = "textBoxCreditYear"
        Me.textBoxCreditYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxCreditYear.Size = New System.Drawing.Size(38, 20)
        Me.textBoxCreditYear.TabIndex = 41
        Me.textBoxCreditYear.Tag = "0123456789"
        Me.textBoxCreditYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'textBoxCreditMonth
        '
        Me.textBoxCreditMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxCreditMonth.Location = New System.Drawing.Point(174, 72)
        Me.textBoxCreditMonth.MaxLength = 2
        Me.textBoxCreditMonth.Name = "textBoxCreditMonth"
        Me.textBoxCreditMonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxCreditMonth.Size = New System.Drawing.Size(38, 20)
        Me.textBoxCreditMonth.TabIndex = 42
        Me.textBoxCreditMonth.Tag = "0123456789"
        Me.textBoxCreditMonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'buttonChkCreditCard
        '
        Me.buttonChkCreditCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.buttonChkCreditCard.Location = New System.Drawing.Point(7, 316)
        Me.buttonChkCreditCard.Name = "buttonChkCreditCard"
        Me.buttonChkCreditCard.Size = New System.Drawing.Size(106, 43)
        Me.buttonChkCreditCard.TabIndex = 53
        Me.buttonChkCreditCard.Text = "בדוק כרטיס אשראי"
        Me.buttonChkCreditCard.UseVisualStyleBackColor = True
        '
        'ButEshur
        '
        Me.ButEshur.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ButEshur.Location = New System.Drawing.Point(161, 316)
        Me.ButEshur.Name = "ButEshur"
        Me.ButEshur.Size = New System.Drawing.Size(117, 43)
        Me.ButEshur.TabIndex = 54
        Me.ButEshur.Text = "אישור"
        Me.ButEshur.UseVisualStyleBackColor = True
        '
        'ButExit
        '
        Me.ButExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ButExit.Location = New System.Drawing.Point(331, 316)
        Me.ButExit.Name = "ButExit"
        Me.ButExit.Size = New System.Drawing.Size(106, 43)
        Me.ButExit.TabIndex = 55
        Me.ButExit.Text = "יציאה"
        Me.ButExit.UseVisualStyleBackColor = True
        '
        'CmbCreditGender
        '
        Me.CmbCreditGender.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.CmbCreditGender.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.CmbCreditGender.FormattingEnabled = True
        Me.CmbCreditGender.Location = New System.Drawing.Point(147, 229)
        Me.CmbCreditGender.Name = "CmbCreditGender"
        Me.CmbCreditGender.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbCreditGender.Size = New System.Drawing.Size(65, 21)
        Me.CmbCreditGender.TabIndex = 50
        '
        'buttonCheckExistCreditDeal
        '
        Me.buttonCheckExistCreditDeal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.buttonCheckExistCreditDeal.Location = New System.Drawing.Point(8, 268)
        Me.buttonCheckExistCreditDeal.Name = "buttonCheckExistCreditDeal"
        Me.buttonCheckExistCreditDeal.Size = New System.Drawing.Size(106, 43)
        Me.buttonCheckExistCreditDeal.TabIndex = 52
        Me.buttonCheckExistCreditDeal.Text = "בדיקת קיום עסקה באשראי"
        Me.buttonCheckExistCreditDeal.UseVisualStyleBackColor = True
        '
        'LblKotSchumTshlum
        '
        Me.LblKotSchumTshlum.Location = New System.Drawing.Point(292, 262)
        Me.LblKotSchumTshlum.Name = "LblKotSchumTshlum"
        Me.LblKotSchumTshlum.Size = New System.Drawing.Size(135, 13)
        Me.LblKotSchumTshlum.TabIndex = 56
        Me.LblKotSchumTshlum.Text = "סכום לתשלום"
        Me.LblKotSchumTshlum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblSchumTshlum
        '
        Me.LblSchumTshlum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSchumTshlum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblSchumTshlum.ForeColor = System.Drawing.Color.Navy
        Me.LblSchumTshlum.Location = New System.Drawing.Point(150, 260)
        Me.LblSchumTshlum.Name = "LblSchumTshlum"
        Me.LblSchumTshlum.Size = New System.Drawing.Size(62, 18)
        Me.LblSchumTshlum.TabIndex = 57
        Me.LblSchumTshlum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblShanaSize
        '
        Me.LblShanaSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblShanaSize.Location = New System.Drawing.Point(126, 48)
        Me.LblShanaSize.Name = "LblShanaSize"
        Me.LblShanaSize.Size = New System.Drawing.Size(46, 15)
        Me.LblShanaSize.TabIndex = 58
        Me.LblShanaSize.Text = "xxxx"
        Me.LblShanaSize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblHodeshSize
        '
        Me.LblHodeshSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblHodeshSize.Location = New System.Drawing.Point(126, 73)
        Me.LblHodeshSize.Name = "LblHodeshSize"
        Me.LblHodeshSize.Size = New System.Drawing.Size(46, 15)
        Me.LblHodeshSize.TabIndex = 59
        Me.LblHodeshSize.Text = "xx"
        Me.LblHodeshSize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label1.Location = New System.Drawing.Point(112, 99)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 15)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "Cvv xxx"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(214, 102)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(211, 13)
        Me.Label2.TabIndex = 61
        Me.Label2.Text = "שלושת הספרות האחרונות בגב הכרטיס"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextCvv
        '
        Me.TextCvv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TextCvv.Location = New System.Drawing.Point(174, 99)
        Me.TextCvv.MaxLength = 3
        Me.TextCvv.Name = "TextCvv"
        Me.TextCvv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextCvv.Size = New System.Drawing.Size(38, 20)
        Me.TextCvv.TabIndex = 43
        Me.TextCvv.Tag = "0123456789"
        Me.TextCvv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FrmPrteCredit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(448, 371)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextCvv)
        Me.Controls.Add(Me.LblHodeshSize)
        Me.Controls.Add(Me.LblShanaSize)
        Me.Controls.Add(Me.LblSchumTshlum)
        Me.Controls.Add(Me.LblKotSchumTshlum)
        Me.Controls.Add(Me.buttonCheckExistCreditDeal)
        Me.Controls.Add(Me.CmbCreditGender)
        Me.Controls.Add(Me.ButExit)
        Me.Controls.Add(Me.ButEshur)
        Me.Controls.Add(Me.buttonChkCreditCard)
        Me.Controls.Add(Me.label45)
        Me.Controls.Add(Me.label44)
        Me.Controls.Add(Me.label43)
        Me.Controls.Add(Me.label42)
        Me.Controls.Add(Me.textCreditGender)
        Me.Controls.Add(Me.tBox_CreditBirthDay)
        Me.Controls.Add(Me.tBox_CreditFirstName)
        Me.Controls.Add(Me.tBox_CreditlastName)
        Me.Controls.Add(Me.label7)
        Me.Controls.Add(Me.label6)
        Me.Controls.Add(Me.label41)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.textBoxCreditIdHolder)
        Me.Controls.Add(Me.textBoxCreditNo)
        Me.Controls.Add(Me.textBoxCreditYear)
        Me.Controls.Add(Me.textBoxCreditMonth)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPrteCredit"
        Me.Text = "פרטי כרטיס אשראי"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents label45 As System.Windows.Forms.Label
    Private WithEvents label44 As System.Windows.Forms.Label
    Private WithEvents label43 As System.Windows.Forms.Label
    Private WithEvents label42 As System.Windows.Forms.Label
    Private WithEvents label7 As System.Windows.Forms.Label
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents label41 As System.Windows.Forms.Label
    Private WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents textBoxCreditNo As System.Windows.Forms.TextBox
    Friend WithEvents textCreditGender As System.Windows.Forms.TextBox
    Friend WithEvents tBox_CreditBirthDay As System.Windows.Forms.DateTimePicker
    Friend WithEvents tBox_CreditFirstName As System.Windows.Forms.TextBox
    Friend WithEvents tBox_CreditlastName As System.Windows.Forms.TextBox
    Friend WithEvents textBoxCreditIdHolder As System.Windows.Forms.TextBox
    Friend WithEvents textBoxCreditYear As System.Windows.Forms.TextBox
    Friend WithEvents textBoxCreditMonth As System.Windows.Forms.TextBox
    Private WithEvents buttonChkCreditCard As System.Windows.Forms.Button
    Friend WithEvents ButEshur As System.Windows.Forms.Button
    Friend WithEvents ButExit As System.Windows.Forms.Button
    Friend WithEvents CmbCreditGender As System.Windows.Forms.ComboBox
    Private WithEvents buttonCheckExistCreditDeal As System.Windows.Forms.Button
    Private WithEvents LblKotSchumTshlum As System.Windows.Forms.Label
    Private WithEvents LblSchumTshlum As System.Windows.Forms.Label
    Private WithEvents LblShanaSize As System.Windows.Forms.Label
    Private WithEvents LblHodeshSize As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextCvv As System.Windows.Forms.TextBox
End Class
