<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAccountDebitAuthorization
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
        Me.textEntrance = New System.Windows.Forms.TextBox()
        Me.labelEntrance = New System.Windows.Forms.Label()
        Me.textZipCode = New System.Windows.Forms.TextBox()
        Me.labelZipCode = New System.Windows.Forms.Label()
        Me.textApartment = New System.Windows.Forms.TextBox()
        Me.labelApartment = New System.Windows.Forms.Label()
        Me.textHouseLetter = New System.Windows.Forms.TextBox()
        Me.labelHouseLetter = New System.Windows.Forms.Label()
        Me.buttonValidBankAccount = New System.Windows.Forms.Button()
        Me.textHouseNumber = New System.Windows.Forms.TextBox()
        Me.labelHouseNumber = New System.Windows.Forms.Label()
        Me.textStreetName = New System.Windows.Forms.TextBox()
        Me.labelStreetName = New System.Windows.Forms.Label()
        Me.textCityName = New System.Windows.Forms.TextBox()
        Me.labelCityName = New System.Windows.Forms.Label()
        Me.label81 = New System.Windows.Forms.Label()
        Me.textBankAccountName = New System.Windows.Forms.TextBox()
        Me.label10 = New System.Windows.Forms.Label()
        Me.textAccount = New System.Windows.Forms.TextBox()
        Me.groupBox4 = New System.Windows.Forms.GroupBox()
        Me.buttonAccountDebitAuthorization = New System.Windows.Forms.Button()
        Me.buttonChkHarshaa = New System.Windows.Forms.Button()
        Me.label50 = New System.Windows.Forms.Label()
        Me.groupBox3 = New System.Windows.Forms.GroupBox()
        Me.textBankBranch = New System.Windows.Forms.TextBox()
        Me.textBank = New System.Windows.Forms.TextBox()
        Me.label11 = New System.Windows.Forms.Label()
        Me.textAccChkSum = New System.Windows.Forms.TextBox()
        Me.labelBankBranchName = New System.Windows.Forms.Label()
        Me.labelBankBranchAddress = New System.Windows.Forms.Label()
        Me.label23 = New System.Windows.Forms.Label()
        Me.labelBankBranchCity = New System.Windows.Forms.Label()
        Me.textAccountType = New System.Windows.Forms.TextBox()
        Me.label12 = New System.Windows.Forms.Label()
        Me.label13 = New System.Windows.Forms.Label()
        Me.labelBankName = New System.Windows.Forms.Label()
        Me.BoxTikNo2 = New System.Windows.Forms.TextBox()
        Me.label14 = New System.Windows.Forms.Label()
        Me.textBoxShemMaasik = New System.Windows.Forms.TextBox()
        Me.textBoxNotebookId1 = New System.Windows.Forms.TextBox()
        Me.label15 = New System.Windows.Forms.Label()
        Me.groupBox1 = New System.Windows.Forms.GroupBox()
        Me.label88 = New System.Windows.Forms.Label()
        Me.label109 = New System.Windows.Forms.Label()
        Me.label110 = New System.Windows.Forms.Label()
        Me.label111 = New System.Windows.Forms.Label()
        Me.textBankOld = New System.Windows.Forms.TextBox()
        Me.textBankBranchOld = New System.Windows.Forms.TextBox()
        Me.textAccountOld = New System.Windows.Forms.TextBox()
        Me.textAccountTypeOld = New System.Windows.Forms.TextBox()
        Me.BtnAccountDebitAuthorization = New System.Windows.Forms.Button()
        Me.groupBox4.SuspendLayout
        Me.groupBox3.SuspendLayout
        Me.groupBox1.SuspendLayout
        Me.SuspendLayout
        '
        'textEntrance
        '
        Me.textEntrance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.textEntrance.Location = New System.Drawing.Point(472, 262)
        Me.textEntrance.Name = "textEntrance"
        Me.textEntrance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textEntrance.Size = New System.Drawing.Size(31, 20)
        Me.textEntrance.TabIndex = 12
        Me.textEntrance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelEntrance
        '
        Me.labelEntrance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.labelEntrance.Location = New System.Drawing.Point(505, 265)
        Me.labelEntrance.Name = "labelEntrance"
        Me.labelEntrance.Size = New System.Drawing.Size(38, 13)
        Me.labelEntrance.TabIndex = 41
        Me.labelEntrance.Text = "כניסה"
        '
        'textZipCode
        '
        Me.textZipCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.textZipCode.Location = New System.Drawing.Point(369, 262)
        Me.textZipCode.MaxLength = 7
        Me.textZipCode.Name = "textZipCode"
        Me.textZipCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textZipCode.Size = New System.Drawing.Size(53, 20)
        Me.textZipCode.TabIndex = 13
        Me.textZipCode.Tag = "0123456789"
        Me.textZipCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelZipCode
        '
        Me.labelZipCode.AutoSize = true
        Me.labelZipCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.labelZipCode.Location = New System.Drawing.Point(428, 265)
        Me.labelZipCode.Name = "labelZipCode"
        Me.labelZipCode.Size = New System.Drawing.Size(38, 13)
        Me.labelZipCode.TabIndex = 39
        Me.labelZipCode.Text = "מיקוד"
        '
        'textApartment
        '
        Me.textApartment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.textApartment.Location = New System.Drawing.Point(9, 232)
        Me.textApartment.Name = "textApartment"
        Me.textApartment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textApartment.Size = New System.Drawing.Size(31, 20)
        Me.textApartment.TabIndex = 11
        Me.textApartment.Tag = "0123456789"
        Me.textApartment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelApartment
        '
        Me.labelApartment.AutoSize = true
        Me.labelApartment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.labelApartment.Location = New System.Drawing.Point(46, 235)
        Me.labelApartment.Name = "labelApartment"
        Me.labelApartment.Size = New System.Drawing.Size(32, 13)
        Me.labelApartment.TabIndex = 37
        Me.labelApartment.Text = "דירה"
        '
        'textHouseLetter
        '
        Me.textHouseLetter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.textHouseLetter.Location = New System.Drawing.Point(93, 232)
        Me.textHouseLetter.Name = "textHouseLetter"
        Me.textHouseLetter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textHouseLetter.Size = New System.Drawing.Size(31, 20)
        Me.textHouseLetter.TabIndex = 10
        Me.textHouseLetter.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelHouseLetter
        '
        Me.labelHouseLetter.AutoSize = true
        Me.labelHouseLetter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.labelHouseLetter.Location = New System.Drawing.Point(130, 235)
        Me.labelHouseLetter.Name = "labelHouseLetter"
        Me.labelHouseLetter.Size = New System.Drawing.Size(27, 13)
        Me.labelHouseLetter.TabIndex = 35
        Me.labelHouseLetter.Text = "אות"
        '
        'buttonValidBankAccount
        '
        Me.buttonValidBankAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.buttonValidBankAccount.Location = New System.Drawing.Point(24, 152)
        Me.buttonValidBankAccount.Name = "buttonValidBankAccount"
        Me.buttonValidBankAccount.Size = New System.Drawing.Size(132, 22)
        Me.buttonValidBankAccount.TabIndex = 5
        Me.buttonValidBankAccount.Text = "בדוק חשבון ולידי"
        Me.buttonValidBankAccount.UseVisualStyleBackColor = true
        '
        'textHouseNumber
        '
        Me.textHouseNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.textHouseNumber.Location = New System.Drawing.Point(159, 232)
        Me.textHouseNumber.Name = "textHouseNumber"
        Me.textHouseNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textHouseNumber.Size = New System.Drawing.Size(31, 20)
        Me.textHouseNumber.TabIndex = 9
        Me.textHouseNumber.Tag = "0123456789"
        Me.textHouseNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelHouseNumber
        '
        Me.labelHouseNumber.AutoSize = true
        Me.labelHouseNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.labelHouseNumber.Location = New System.Drawing.Point(189, 235)
        Me.labelHouseNumber.Name = "labelHouseNumber"
        Me.labelHouseNumber.Size = New System.Drawing.Size(23, 13)
        Me.labelHouseNumber.TabIndex = 33
        Me.labelHouseNumber.Text = "מס'"
        '
        'textStreetName
        '
        Me.textStreetName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.textStreetName.Location = New System.Drawing.Point(218, 232)
        Me.textStreetName.Name = "textStreetName"
        Me.textStreetName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textStreetName.Size = New System.Drawing.Size(123, 20)
        Me.textStreetName.TabIndex = 8
        Me.textStreetName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelStreetName
        '
        Me.labelStreetName.AutoSize = true
        Me.labelStreetName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.labelStreetName.Location = New System.Drawing.Point(347, 236)
        Me.labelStreetName.Name = "labelStreetName"
        Me.labelStreetName.Size = New System.Drawing.Size(32, 13)
        Me.labelStreetName.TabIndex = 31
        Me.labelStreetName.Text = "רחוב"
        '
        'textCityName
        '
        Me.textCityName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.textCityName.Location = New System.Drawing.Point(386, 233)
        Me.textCityName.Name = "textCityName"
        Me.textCityName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textCityName.Size = New System.Drawing.Size(123, 20)
        Me.textCityName.TabIndex = 7
        Me.textCityName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelCityName
        '
        Me.labelCityName.AutoSize = true
        Me.labelCityName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.labelCityName.Location = New System.Drawing.Point(510, 236)
        Me.labelCityName.Name = "labelCityName"
        Me.labelCityName.Size = New System.Drawing.Size(33, 13)
        Me.labelCityName.TabIndex = 29
        Me.labelCityName.Text = "ישוב"
        '
        'label81
        '
        Me.label81.AutoSize = true
        Me.label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.label81.Location = New System.Drawing.Point(359, 209)
        Me.label81.Name = "label81"
        Me.label81.Size = New System.Drawing.Size(184, 13)
        Me.label81.TabIndex = 3
        Me.label81.Text = "שם בעל החשבון כפי שמופיע בבנק"
        '
        'textBankAccountName
        '
        Me.textBankAccountName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.textBankAccountName.Location = New System.Drawing.Point(9, 206)
        Me.textBankAccountName.Name = "textBankAccountName"
        Me.textBankAccountName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBankAccountName.Size = New System.Drawing.Size(344, 20)
        Me.textBankAccountName.TabIndex = 6
        Me.textBankAccountName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'label10
        '
        Me.label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.label10.Location = New System.Drawing.Point(470, 73)
        Me.label10.Name = "label10"
        Me.label10.Size = New System.Drawing.Size(70, 13)
        Me.label10.TabIndex = 14
        Me.label10.Text = "מספר חשבון"
        '
        'textAccount
        '
        Me.textAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.textAccount.Location = New System.Drawing.Point(383, 70)
        Me.textAccount.MaxLength = 13
        Me.textAccount.Name = "textAccount"
        Me.textAccount.Size = New System.Drawing.Size(81, 20)
        Me.textAccount.TabIndex = 2
        Me.textAccount.Tag = "0123456789/-"
        '
        'groupBox4
        '
        Me.groupBox4.Controls.Add(Me.buttonAccountDebitAuthorization)
        Me.groupBox4.Controls.Add(Me.buttonChkHarshaa)
        Me.groupBox4.Controls.Add(Me.label50)
        Me.groupBox4.Controls.Add(Me.groupBox3)
        Me.groupBox4.Controls.Add(Me.textEntrance)
        Me.groupBox4.Controls.Add(Me.labelEntrance)
        Me.groupBox4.Controls.Add(Me.BoxTikNo2)
        Me.groupBox4.Controls.Add(Me.label14)
        Me.groupBox4.Controls.Add(Me.textZipCode)
        Me.groupBox4.Controls.Add(Me.textBoxShemMaasik)
        Me.groupBox4.Controls.Add(Me.labelZipCode)
        Me.groupBox4.Controls.Add(Me.textBoxNotebookId1)
        Me.groupBox4.Controls.Add(Me.textApartment)
        Me.groupBox4.Controls.Add(Me.label15)
        Me.groupBox4.Controls.Add(Me.labelApartment)
        Me.groupBox4.Controls.Add(Me.textHouseLetter)
        Me.groupBox4.Controls.Add(Me.labelHouseLetter)
        Me.groupBox4.Controls.Add(Me.textHouseNumber)
        Me.groupBox4.Controls.Add(Me.labelHouseNumber)
        Me.groupBox4.Controls.Add(Me.textStreetName)
        Me.groupBox4.Controls.Add(Me.labelStreetName)
        Me.groupBox4.Controls.Add(Me.textCityName)
        Me.groupBox4.Controls.Add(Me.labelCityName)
        Me.groupBox4.Controls.Add(Me.label81)
        Me.groupBox4.Controls.Add(Me.textBankAccountName)
        Me.groupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.groupBox4.Location = New System.Drawing.Point(258, 8)
        Me.groupBox4.Name = "groupBox4"
        Me.groupBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.groupBox4.Size = New System.Drawing.Size(553, 363)
        Me.groupBox4.TabIndex = 1
        Me.groupBox4.TabStop = false
        Me.groupBox4.Text = "הנפקת טופס להרשאה לחיוב חשבון"
        '
        'buttonAccountDebitAuthorization
        '
        Me.buttonAccountDebitAuthorization.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.buttonAccountDebitAuthorization.Location = New System.Drawing.Point(12, 330)
        Me.buttonAccountDebitAuthorization.Name = "buttonAccountDebitAuthorization"
        Me.buttonAccountDebitAuthorization.Size = New System.Drawing.Size(179, 22)
        Me.buttonAccountDebitAuthorization.TabIndex = 18
        Me.buttonAccountDebitAuthorization.Text = "הנפק טופס הרשאה לחיוב חשבון"
        Me.buttonAccountDebitAuthorization.UseVisualStyleBackColor = true
        '
        'buttonChkHarshaa
        '
        Me.buttonChkHarshaa.Location = New System.Drawing.Point(372, 317)
        Me.buttonChkHarshaa.Name = "buttonChkHarshaa"
        Me.buttonChkHarshaa.Size = New System.Drawing.Size(167, 38)
        Me.buttonChkHarshaa.TabIndex = 17
        Me.buttonChkHarshaa.Text = "בדוק האם קיימת הרשאה לחיוב חשבון למעסיק"
        Me.buttonChkHarshaa.UseVisualStyleBackColor = true
        '
        'label50
        '
        Me.label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.label50.Location = New System.Drawing.Point(96, 289)
        Me.label50.Name = "label50"
        Me.label50.Size = New System.Drawing.Size(62, 13)
        Me.label50.TabIndex = 27
        Me.label50.Text = "מזהה פנקס"
        '
        'groupBox3
        '
        Me.groupBox3.Controls.Add(Me.buttonValidBankAccount)
        Me.groupBox3.Controls.Add(Me.label10)
        Me.groupBox3.Controls.Add(Me.textAccount)
        Me.groupBox3.Controls.Add(Me.textBankBranch)
        Me.groupBox3.Controls.Add(Me.textBank)
        Me.groupBox3.Controls.Add(Me.label11)
        Me.groupBox3.Controls.Add(Me.textAccChkSum)
        Me.groupBox3.Controls.Add(Me.labelBankBranchName)
        Me.groupBox3.Controls.Add(Me.labelBankBranchAddress)
        Me.groupBox3.Controls.Add(Me.label23)
        Me.groupBox3.Controls.Add(Me.labelBankBranchCity)
        Me.groupBox3.Controls.Add(Me.textAccountType)
        Me.groupBox3.Controls.Add(Me.label12)
        Me.groupBox3.Controls.Add(Me.label13)
        Me.groupBox3.Controls.Add(Me.labelBankName)
        Me.groupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.groupBox3.Location = New System.Drawing.Point(6, 16)
        Me.groupBox3.Name = "groupBox3"
        Me.groupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.groupBox3.Size = New System.Drawing.Size(544, 185)
        Me.groupBox3.TabIndex = 0
        Me.groupBox3.TabStop = false
        Me.groupBox3.Text = "פרטי חשבון הבנק"
        '
        'textBankBranch
        '
        Me.textBankBranch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.textBankBranch.Location = New System.Drawing.Point(438, 44)
        Me.textBankBranch.MaxLength = 3
        Me.textBankBranch.Name = "textBankBranch"
        Me.textBankBranch.Size = New System.Drawing.Size(26, 20)
        Me.textBankBranch.TabIndex = 1
        Me.textBankBranch.Tag = "0123456789"
        '
        'textBank
        '
        Me.textBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.textBank.Location = New System.Drawing.Point(438, 18)
        Me.textBank.MaxLength = 2
        Me.textBank.Name = "textBank"
        Me.textBank.Size = New System.Drawing.Size(26, 20)
        Me.textBank.TabIndex = 0
        Me.textBank.Tag = "0123456789"
        '
        'label11
        '
        Me.label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.label11.Location = New System.Drawing.Point(470, 47)
        Me.label11.Name = "label11"
        Me.label11.Size = New System.Drawing.Size(69, 13)
        Me.label11.TabIndex = 16
        Me.label11.Text = "מספר סניף"
        '
        'textAccChkSum
        '
        Me.textAccChkSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.textAccChkSum.Location = New System.Drawing.Point(23, 126)
        Me.textAccChkSum.Name = "textAccChkSum"
        Me.textAccChkSum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textAccChkSum.Size = New System.Drawing.Size(441, 20)
        Me.textAccChkSum.TabIndex = 4
        Me.textAccChkSum.TabStop = false
        '
        'labelBankBranchName
        '
        Me.labelBankBranchName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.labelBankBranchName.Location = New System.Drawing.Point(90, 47)
        Me.labelBankBranchName.Name = "labelBankBranchName"
        Me.labelBankBranchName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.labelBankBranchName.Size = New System.Drawing.Size(342, 13)
        Me.labelBankBranchName.TabIndex = 16
        '
        'labelBankBranchAddress
        '
        Me.labelBankBranchAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.labelBankBranchAddress.Location = New System.Drawing.Point(35, 73)
        Me.labelBankBranchAddress.Name = "labelBankBranchAddress"
        Me.labelBankBranchAddress.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.labelBankBranchAddress.Size = New System.Drawing.Size(342, 13)
        Me.labelBankBranchAddress.TabIndex = 16
        '
        'label23
        '
        Me.label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.label23.Location = New System.Drawing.Point(470, 129)
        Me.label23.Name = "label23"
        Me.label23.Size = New System.Drawing.Size(69, 13)
        Me.label23.TabIndex = 23
        Me.label23.Text = "ChkSum"
        '
        'labelBankBranchCity
        '
        Me.labelBankBranchCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.labelBankBranchCity.Location = New System.Drawing.Point(90, 100)
        Me.labelBankBranchCity.Name = "labelBankBranchCity"
        Me.labelBankBranchCity.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.labelBankBranchCity.Size = New System.Drawing.Size(342, 13)
        Me.labelBankBranchCity.TabIndex = 16
        '
        'textAccountType
        '
        Me.textAccountType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.textAccountType.Location = New System.Drawing.Point(438, 97)
        Me.textAccountType.Name = "textAccountType"
        Me.textAccountType.Size = New System.Drawing.Size(26, 20)
        Me.textAccountType.TabIndex = 3
        Me.textAccountType.Text = "000"
        '
        'label12
        '
        Me.label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.label12.Location = New System.Drawing.Point(470, 22)
        Me.label12.Name = "label12"
        Me.label12.Size = New System.Drawing.Size(69, 13)
        Me.label12.TabIndex = 16
        Me.label12.Text = "מספר בנק"
        '
        'label13
        '
        Me.label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.label13.Location = New System.Drawing.Point(470, 100)
        Me.label13.Name = "label13"
        Me.label13.Size = New System.Drawing.Size(69, 13)
        Me.label13.TabIndex = 17
        Me.label13.Text = "סוג חשבון"
        '
        'labelBankName
        '
        Me.labelBankName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.labelBankName.Location = New System.Drawing.Point(90, 20)
        Me.labelBankName.Name = "labelBankName"
        Me.labelBankName.Size = New System.Drawing.Size(342, 13)
        Me.labelBankName.TabIndex = 16
        '
        'BoxTikNo2
        '
        Me.BoxTikNo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.BoxTikNo2.Location = New System.Drawing.Point(403, 287)
        Me.BoxTikNo2.MaxLength = 11
        Me.BoxTikNo2.Name = "BoxTikNo2"
        Me.BoxTikNo2.Size = New System.Drawing.Size(75, 20)
        Me.BoxTikNo2.TabIndex = 14
        Me.BoxTikNo2.Tag = "0123456789"
        '
        'label14
        '
        Me.label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.label14.Location = New System.Drawing.Point(483, 290)
        Me.label14.Name = "label14"
        Me.label14.Size = New System.Drawing.Size(60, 17)
        Me.label14.TabIndex = 20
        Me.label14.Text = "מספר תיק"
        '
        'textBoxShemMaasik
        '
        Me.textBoxShemMaasik.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.textBoxShemMaasik.Location = New System.Drawing.Point(171, 287)
        Me.textBoxShemMaasik.Name = "textBoxShemMaasik"
        Me.textBoxShemMaasik.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxShemMaasik.Size = New System.Drawing.Size(157, 20)
        Me.textBoxShemMaasik.TabIndex = 15
        Me.textBoxShemMaasik.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'textBoxNotebookId1
        '
        Me.textBoxNotebookId1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.textBoxNotebookId1.Location = New System.Drawing.Point(47, 285)
        Me.textBoxNotebookId1.MaxLength = 6
        Me.textBoxNotebookId1.Name = "textBoxNotebookId1"
        Me.textBoxNotebookId1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxNotebookId1.Size = New System.Drawing.Size(46, 20)
        Me.textBoxNotebookId1.TabIndex = 16
        Me.textBoxNotebookId1.Tag = "0123456789"
        Me.textBoxNotebookId1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'label15
        '
        Me.label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.label15.Location = New System.Drawing.Point(334, 290)
        Me.label15.Name = "label15"
        Me.label15.Size = New System.Drawing.Size(59, 13)
        Me.label15.TabIndex = 21
        Me.label15.Text = "שם מעסיק"
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.label88)
        Me.groupBox1.Controls.Add(Me.label109)
        Me.groupBox1.Controls.Add(Me.label110)
        Me.groupBox1.Controls.Add(Me.label111)
        Me.groupBox1.Controls.Add(Me.textBankOld)
        Me.groupBox1.Controls.Add(Me.textBankBranchOld)
        Me.groupBox1.Controls.Add(Me.textAccountOld)
        Me.groupBox1.Controls.Add(Me.textAccountTypeOld)
        Me.groupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.groupBox1.Location = New System.Drawing.Point(5, 8)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.groupBox1.Size = New System.Drawing.Size(249, 172)
        Me.groupBox1.TabIndex = 2
        Me.groupBox1.TabStop = false
        Me.groupBox1.Text = "פרטי הרשאה נוכחית (אם קיימת) - יש להזין את פרטי חשבון הבנק הנוכחי רק במידה וקיימת " &
    "הרשאה ומעוניינים להחליפה באחרת"
        '
        'label88
        '
        Me.label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.label88.Location = New System.Drawing.Point(176,74)
        Me.label88.Name = "label88"
        Me.label88.Size = New System.Drawing.Size(56, 13)
        Me.label88.TabIndex = 16
        Me.label88.Text = "מספר בנק"
        Me.label88.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label109
        '
        Me.label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.label109.Location = New System.Drawing.Point(171,98)
        Me.label109.Name = "label109"
        Me.label109.Size = New System.Drawing.Size(61, 13)
        Me.label109.TabIndex = 16
        Me.label109.Text = "מספר סניף"
        Me.label109.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label110
        '
        Me.label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.label110.Location = New System.Drawing.Point(162,122)
        Me.label110.Name = "label110"
        Me.label110.Size = New System.Drawing.Size(70, 13)
        Me.label110.TabIndex = 14
        Me.label110.Text = "מספר חשבון"
        Me.label110.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label111
        '
        Me.label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.label111.Location = New System.Drawing.Point(171,146)
        Me.label111.Name = "label111"
        Me.label111.Size = New System.Drawing.Size(61, 13)
        Me.label111.TabIndex = 17
        Me.label111.Text = "סוג חשבון"
        Me.label111.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'textBankOld
        '
        Me.textBankOld.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.textBankOld.Location = New System.Drawing.Point(135,71)
        Me.textBankOld.MaxLength = 2
        Me.textBankOld.Name = "textBankOld"
        Me.textBankOld.Size = New System.Drawing.Size(26, 20)
        Me.textBankOld.TabIndex = 19
        Me.textBankOld.Tag = "0123456789"
        Me.textBankOld.Text = "00"
        '
        'textBankBranchOld
        '
        Me.textBankBranchOld.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.textBankBranchOld.Location = New System.Drawing.Point(135,95)
        Me.textBankBranchOld.MaxLength = 3
        Me.textBankBranchOld.Name = "textBankBranchOld"
        Me.textBankBranchOld.Size = New System.Drawing.Size(26, 20)
        Me.textBankBranchOld.TabIndex = 20
        Me.textBankBranchOld.Tag = "0123456789"
        Me.textBankBranchOld.Text = "00"
        '
        'textAccountOld
        '
        Me.textAccountOld.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.textAccountOld.Location = New System.Drawing.Point(80,119)
        Me.textAccountOld.MaxLength = 13
        Me.textAccountOld.Name = "textAccountOld"
        Me.textAccountOld.Size = New System.Drawing.Size(81, 20)
        Me.textAccountOld.TabIndex = 21
        Me.textAccountOld.Tag = "0123456789/-"
        Me.textAccountOld.Text = "0"
        '
        'textAccountTypeOld
        '
        Me.textAccountTypeOld.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.textAccountTypeOld.Location = New System.Drawing.Point(135,143)
        Me.textAccountTypeOld.Name = "textAccountTypeOld"
        Me.textAccountTypeOld.Size = New System.Drawing.Size(26, 20)
        Me.textAccountTypeOld.TabIndex = 22
        Me.textAccountTypeOld.Text = "000"
        '
        'BtnAccountDebitAuthorization
        '
        Me.BtnAccountDebitAuthorization.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177,Byte))
        Me.BtnAccountDebitAuthorization.Location = New System.Drawing.Point(722, 378)
        Me.BtnAccountDebitAuthorization.Name = "BtnAccountDebitAuthorization"
        Me.BtnAccountDebitAuthorization.Size = New System.Drawing.Size(88, 32)
        Me.BtnAccountDebitAuthorization.TabIndex = 19
        Me.BtnAccountDebitAuthorization.Text = "סגור"
        Me.BtnAccountDebitAuthorization.UseVisualStyleBackColor = true
        '
        'FrmAccountDebitAuthorization
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(816, 418)
        Me.Controls.Add(Me.BtnAccountDebitAuthorization)
        Me.Controls.Add(Me.groupBox1)
        Me.Controls.Add(Me.groupBox4)
        Me.Name = "FrmAccountDebitAuthorization"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "הנפקת טופס להרשאת חשבון"
        Me.groupBox4.ResumeLayout(false)
        Me.groupBox4.PerformLayout
        Me.groupBox3.ResumeLayout(false)
        Me.groupBox3.PerformLayout
        Me.groupBox1.ResumeLayout(false)
        Me.groupBox1.PerformLayout
        Me.ResumeLayout(false)

End Sub

    Private WithEvents textEntrance As TextBox
    Private WithEvents labelEntrance As Label
    Private WithEvents textZipCode As TextBox
    Private WithEvents labelZipCode As Label
    Private WithEvents textApartment As TextBox
    Private WithEvents labelApartment As Label
    Private WithEvents textHouseLetter As TextBox
    Private WithEvents labelHouseLetter As Label
    Private WithEvents buttonValidBankAccount As Button
    Private WithEvents textHouseNumber As TextBox
    Private WithEvents labelHouseNumber As Label
    Private WithEvents textStreetName As TextBox
    Private WithEvents labelStreetName As Label
    Private WithEvents textCityName As TextBox
    Private WithEvents labelCityName As Label
    Private WithEvents label81 As Label
    Private WithEvents textBankAccountName As TextBox
    Private WithEvents label10 As Label
    Private WithEvents textAccount As TextBox
    Private WithEvents groupBox4 As GroupBox
    Private WithEvents textBank As TextBox
    Private WithEvents label11 As Label
    Private WithEvents label23 As Label
    Private WithEvents label12 As Label
    Private WithEvents textBankBranch As TextBox
    Private WithEvents groupBox3 As GroupBox
    Private WithEvents textAccChkSum As TextBox
    Private WithEvents labelBankBranchName As Label
    Private WithEvents labelBankBranchAddress As Label
    Private WithEvents labelBankBranchCity As Label
    Private WithEvents textAccountType As TextBox
    Private WithEvents label13 As Label
    Private WithEvents labelBankName As Label
    Private WithEvents label50 As Label
    Private WithEvents buttonChkHarshaa As Button
    Private WithEvents BoxTikNo2 As TextBox
    Private WithEvents label14 As Label
    Private WithEvents textBoxShemMaasik As TextBox
    Private WithEvents textBoxNotebookId1 As TextBox
    Private WithEvents label15 As Label
    Private WithEvents groupBox1 As GroupBox
    Private WithEvents label88 As Label
    Private WithEvents label109 As Label
    Private WithEvents label110 As Label
    Private WithEvents label111 As Label
    Private WithEvents textBankOld As TextBox
    Private WithEvents textBankBranchOld As TextBox
    Private WithEvents textAccountOld As TextBox
    Private WithEvents textAccountTypeOld As TextBox
    Friend WithEvents BtnAccountDebitAuthorization As Button
    Private WithEvents buttonAccountDebitAuthorization As Button
End Class
