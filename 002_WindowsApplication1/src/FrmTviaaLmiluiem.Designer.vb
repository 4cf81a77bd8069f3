<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTviaaLmiluiem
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.buttonReport501 = New System.Windows.Forms.Button()
        Me.groupBox19 = New System.Windows.Forms.GroupBox()
        Me.checkBoxUpdateMyCreditBankAccount = New System.Windows.Forms.CheckBox()
        Me.checkBoxThisIsMyFirstClaim = New System.Windows.Forms.CheckBox()
        Me.checkBoxUpdateMyBusinessPostalAddress = New System.Windows.Forms.CheckBox()
        Me.groupBox18 = New System.Windows.Forms.GroupBox()
        Me.label169 = New System.Windows.Forms.Label()
        Me.label168 = New System.Windows.Forms.Label()
        Me.label170 = New System.Windows.Forms.Label()
        Me.label167 = New System.Windows.Forms.Label()
        Me.label166 = New System.Windows.Forms.Label()
        Me.label165 = New System.Windows.Forms.Label()
        Me.textBoxApartment = New System.Windows.Forms.TextBox()
        Me.textBoxHouseLetter = New System.Windows.Forms.TextBox()
        Me.textBoxEntrance = New System.Windows.Forms.TextBox()
        Me.textBoxHouseNumber = New System.Windows.Forms.TextBox()
        Me.textBoxCityName = New System.Windows.Forms.TextBox()
        Me.textBoxStreetName = New System.Windows.Forms.TextBox()
        Me.groupBox17 = New System.Windows.Forms.GroupBox()
        Me.label163 = New System.Windows.Forms.Label()
        Me.label161 = New System.Windows.Forms.Label()
        Me.label164 = New System.Windows.Forms.Label()
        Me.textBoxAccount = New System.Windows.Forms.TextBox()
        Me.textBoxAccountType = New System.Windows.Forms.TextBox()
        Me.textBoxBankBranchId = New System.Windows.Forms.TextBox()
        Me.label162 = New System.Windows.Forms.Label()
        Me.textBoxBankId = New System.Windows.Forms.TextBox()
        Me.label172 = New System.Windows.Forms.Label()
        Me.label147 = New System.Windows.Forms.Label()
        Me.textBoxKinship = New System.Windows.Forms.TextBox()
        Me.buttonCheckReport501 = New System.Windows.Forms.Button()
        Me.labelKinship = New System.Windows.Forms.Label()
        Me.dataGridReservePeriod501 = New System.Windows.Forms.DataGridView()
        Me.ReserveServiceType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.FromDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PeriodDays = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClaimType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Resolution = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ClaimAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.groupBox20 = New System.Windows.Forms.GroupBox()
        Me.textBoxImprobabilityExplanation = New System.Windows.Forms.TextBox()
        Me.ButExitFrm = New System.Windows.Forms.Button()
        Me.textBoxResults = New System.Windows.Forms.TextBox()
        Me.textBoxMetaData = New System.Windows.Forms.TextBox()
        Me.textBoxData = New System.Windows.Forms.TextBox()
        Me.groupBox19.SuspendLayout()
        Me.groupBox18.SuspendLayout()
        Me.groupBox17.SuspendLayout()
        CType(Me.dataGridReservePeriod501, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBox20.SuspendLayout()
        Me.SuspendLayout()
        '
        'buttonReport501
        '
        Me.buttonReport501.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.buttonReport501.Location = New System.Drawing.Point(328, 432)
        Me.buttonReport501.Name = "buttonReport501"
        Me.buttonReport501.Size = New System.Drawing.Size(160, 43)
        Me.buttonReport501.TabIndex = 98
        Me.buttonReport501.Text = "הגשת תביעת מילואים"
        Me.buttonReport501.UseVisualStyleBackColor = True
        '
        'groupBox19
        '
        Me.groupBox19.Controls.Add(Me.checkBoxUpdateMyCreditBankAccount)
        Me.groupBox19.Controls.Add(Me.checkBoxThisIsMyFirstClaim)
        Me.groupBox19.Controls.Add(Me.checkBoxUpdateMyBusinessPostalAddress)
        Me.groupBox19.Location = New System.Drawing.Point(64, 195)
        Me.groupBox19.Name = "groupBox19"
        Me.groupBox19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.groupBox19.Size = New System.Drawing.Size(369, 126)
        Me.groupBox19.TabIndex = 3
        Me.groupBox19.TabStop = False
        Me.groupBox19.Text = "צרוף של טופס בל305 לתביעה בגין עדכון כתובת ו/או חשבון בנק"
        '
        'checkBoxUpdateMyCreditBankAccount
        '
        Me.checkBoxUpdateMyCreditBankAccount.AutoSize = True
        Me.checkBoxUpdateMyCreditBankAccount.Location = New System.Drawing.Point(45, 65)
        Me.checkBoxUpdateMyCreditBankAccount.Name = "checkBoxUpdateMyCreditBankAccount"
        Me.checkBoxUpdateMyCreditBankAccount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.checkBoxUpdateMyCreditBankAccount.Size = New System.Drawing.Size(314, 17)
        Me.checkBoxUpdateMyCreditBankAccount.TabIndex = 13
        Me.checkBoxUpdateMyCreditBankAccount.Text = "אבקש לעדכן את חשבון הבנק שלי לחשבון החדש שלהלן"
        Me.checkBoxUpdateMyCreditBankAccount.UseVisualStyleBackColor = True
        '
        'checkBoxThisIsMyFirstClaim
        '
        Me.checkBoxThisIsMyFirstClaim.AutoSize = True
        Me.checkBoxThisIsMyFirstClaim.Location = New System.Drawing.Point(116, 19)
        Me.checkBoxThisIsMyFirstClaim.Name = "checkBoxThisIsMyFirstClaim"
        Me.checkBoxThisIsMyFirstClaim.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.checkBoxThisIsMyFirstClaim.Size = New System.Drawing.Size(243, 17)
        Me.checkBoxThisIsMyFirstClaim.TabIndex = 11
        Me.checkBoxThisIsMyFirstClaim.Text = "זו תביעת המילואים הראשונה שלי כמעסיק"
        Me.checkBoxThisIsMyFirstClaim.UseVisualStyleBackColor = True
        '
        'checkBoxUpdateMyBusinessPostalAddress
        '
        Me.checkBoxUpdateMyBusinessPostalAddress.AutoSize = True
        Me.checkBoxUpdateMyBusinessPostalAddress.Location = New System.Drawing.Point(81, 42)
        Me.checkBoxUpdateMyBusinessPostalAddress.Name = "checkBoxUpdateMyBusinessPostalAddress"
        Me.checkBoxUpdateMyBusinessPostalAddress.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.checkBoxUpdateMyBusinessPostalAddress.Size = New System.Drawing.Size(278, 17)
        Me.checkBoxUpdateMyBusinessPostalAddress.TabIndex = 12
        Me.checkBoxUpdateMyBusinessPostalAddress.Text = "אבקש לעדכן את כתובתי לכתובתי החדשה שלהלן"
        Me.checkBoxUpdateMyBusinessPostalAddress.UseVisualStyleBackColor = True
        '
        'groupBox18
        '
        Me.groupBox18.Controls.Add(Me.label169)
        Me.groupBox18.Controls.Add(Me.label168)
        Me.groupBox18.Controls.Add(Me.label170)
        Me.groupBox18.Controls.Add(Me.label167)
        Me.groupBox18.Controls.Add(Me.label166)
        Me.groupBox18.Controls.Add(Me.label165)
        Me.groupBox18.Controls.Add(Me.textBoxApartment)
        Me.groupBox18.Controls.Add(Me.textBoxHouseLetter)
        Me.groupBox18.Controls.Add(Me.textBoxEntrance)
        Me.groupBox18.Controls.Add(Me.textBoxHouseNumber)
        Me.groupBox18.Controls.Add(Me.textBoxCityName)
        Me.groupBox18.Controls.Add(Me.textBoxStreetName)
        Me.groupBox18.Location = New System.Drawing.Point(438, 195)
        Me.groupBox18.Name = "groupBox18"
        Me.groupBox18.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.groupBox18.Size = New System.Drawing.Size(283, 126)
        Me.groupBox18.TabIndex = 2
        Me.groupBox18.TabStop = False
        Me.groupBox18.Text = "כתובת למשלוח דואר בנושא החזר תמלוגי מילואים"
        '
        'label169
        '
        Me.label169.AutoSize = True
        Me.label169.Location = New System.Drawing.Point(241, 97)
        Me.label169.Name = "label169"
        Me.label169.Size = New System.Drawing.Size(36, 13)
        Me.label169.TabIndex = 70
        Me.label169.Text = "ישוב:"
        '
        'label168
        '
        Me.label168.AutoSize = True
        Me.label168.Location = New System.Drawing.Point(142, 69)
        Me.label168.Name = "label168"
        Me.label168.Size = New System.Drawing.Size(35, 13)
        Me.label168.TabIndex = 70
        Me.label168.Text = "דירה:"
        '
        'label170
        '
        Me.label170.AutoSize = True
        Me.label170.Location = New System.Drawing.Point(125, 45)
        Me.label170.Name = "label170"
        Me.label170.Size = New System.Drawing.Size(52, 13)
        Me.label170.TabIndex = 70
        Me.label170.Text = "אות בית:"
        '
        'label167
        '
        Me.label167.AutoSize = True
        Me.label167.Location = New System.Drawing.Point(236, 71)
        Me.label167.Name = "label167"
        Me.label167.Size = New System.Drawing.Size(41, 13)
        Me.label167.TabIndex = 70
        Me.label167.Text = "כניסה:"
        '
        'label166
        '
        Me.label166.AutoSize = True
        Me.label166.Location = New System.Drawing.Point(229, 45)
        Me.label166.Name = "label166"
        Me.label166.Size = New System.Drawing.Size(48, 13)
        Me.label166.TabIndex = 70
        Me.label166.Text = "מס' בית:"
        '
        'label165
        '
        Me.label165.AutoSize = True
        Me.label165.Location = New System.Drawing.Point(242, 19)
        Me.label165.Name = "label165"
        Me.label165.Size = New System.Drawing.Size(35, 13)
        Me.label165.TabIndex = 70
        Me.label165.Text = "רחוב:"
        '
        'textBoxApartment
        '
        Me.textBoxApartment.Location = New System.Drawing.Point(90, 68)
        Me.textBoxApartment.Name = "textBoxApartment"
        Me.textBoxApartment.Size = New System.Drawing.Size(29, 20)
        Me.textBoxApartment.TabIndex = 9
        '
        'textBoxHouseLetter
        '
        Me.textBoxHouseLetter.Location = New System.Drawing.Point(90, 42)
        Me.textBoxHouseLetter.Name = "textBoxHouseLetter"
        Me.textBoxHouseLetter.Size = New System.Drawing.Size(29, 20)
        Me.textBoxHouseLetter.TabIndex = 7
        '
        'textBoxEntrance
        '
        Me.textBoxEntrance.Location = New System.Drawing.Point(182, 68)
        Me.textBoxEntrance.Name = "textBoxEntrance"
        Me.textBoxEntrance.Size = New System.Drawing.Size(41, 20)
        Me.textBoxEntrance.TabIndex = 8
        '
        'textBoxHouseNumber
        '
        Me.textBoxHouseNumber.Location = New System.Drawing.Point(182, 42)
        Me.textBoxHouseNumber.Name = "textBoxHouseNumber"
        Me.textBoxHouseNumber.Size = New System.Drawing.Size(41, 20)
        Me.textBoxHouseNumber.TabIndex = 6
        '
        'textBoxCityName
        '
        Me.textBoxCityName.Location = New System.Drawing.Point(142, 94)
        Me.textBoxCityName.Name = "textBoxCityName"
        Me.textBoxCityName.Size = New System.Drawing.Size(81, 20)
        Me.textBoxCityName.TabIndex = 10
        '
        'textBoxStreetName
        '
        Me.textBoxStreetName.Location = New System.Drawing.Point(142, 16)
        Me.textBoxStreetName.Name = "textBoxStreetName"
        Me.textBoxStreetName.Size = New System.Drawing.Size(81, 20)
        Me.textBoxStreetName.TabIndex = 5
        '
        'groupBox17
        '
        Me.groupBox17.Controls.Add(Me.label163)
        Me.groupBox17.Controls.Add(Me.label161)
        Me.groupBox17.Controls.Add(Me.label164)
        Me.groupBox17.Controls.Add(Me.textBoxAccount)
        Me.groupBox17.Controls.Add(Me.textBoxAccountType)
        Me.groupBox17.Controls.Add(Me.textBoxBankBranchId)
        Me.groupBox17.Controls.Add(Me.label162)
        Me.groupBox17.Controls.Add(Me.textBoxBankId)
        Me.groupBox17.Location = New System.Drawing.Point(732, 195)
        Me.groupBox17.Name = "groupBox17"
        Me.groupBox17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.groupBox17.Size = New System.Drawing.Size(208, 126)
        Me.groupBox17.TabIndex = 1
        Me.groupBox17.TabStop = False
        Me.groupBox17.Text = "מספר חשבון לזיכוי תמלוגי מילואים"
        '
        'label163
        '
        Me.label163.AutoSize = True
        Me.label163.Location = New System.Drawing.Point(146, 19)
        Me.label163.Name = "label163"
        Me.label163.Size = New System.Drawing.Size(56, 13)
        Me.label163.TabIndex = 70
        Me.label163.Text = "מספר בנק"
        '
        'label161
        '
        Me.label161.AutoSize = True
        Me.label161.Location = New System.Drawing.Point(132, 97)
        Me.label161.Name = "label161"
        Me.label161.Size = New System.Drawing.Size(70, 13)
        Me.label161.TabIndex = 66
        Me.label161.Text = "מספר חשבון"
        '
        'label164
        '
        Me.label164.AutoSize = True
        Me.label164.Location = New System.Drawing.Point(140, 71)
        Me.label164.Name = "label164"
        Me.label164.Size = New System.Drawing.Size(61, 13)
        Me.label164.TabIndex = 72
        Me.label164.Text = "סוג חשבון"
        '
        'textBoxAccount
        '
        Me.textBoxAccount.Location = New System.Drawing.Point(45, 94)
        Me.textBoxAccount.Name = "textBoxAccount"
        Me.textBoxAccount.Size = New System.Drawing.Size(81, 20)
        Me.textBoxAccount.TabIndex = 4
        '
        'textBoxAccountType
        '
        Me.textBoxAccountType.Location = New System.Drawing.Point(114, 68)
        Me.textBoxAccountType.Name = "textBoxAccountType"
        Me.textBoxAccountType.Size = New System.Drawing.Size(26, 20)
        Me.textBoxAccountType.TabIndex = 3
        '
        'textBoxBankBranchId
        '
        Me.textBoxBankBranchId.Location = New System.Drawing.Point(114, 43)
        Me.textBoxBankBranchId.Name = "textBoxBankBranchId"
        Me.textBoxBankBranchId.Size = New System.Drawing.Size(26, 20)
        Me.textBoxBankBranchId.TabIndex = 2
        '
        'label162
        '
        Me.label162.AutoSize = True
        Me.label162.Location = New System.Drawing.Point(141, 46)
        Me.label162.Name = "label162"
        Me.label162.Size = New System.Drawing.Size(61, 13)
        Me.label162.TabIndex = 71
        Me.label162.Text = "מספר סניף"
        '
        'textBoxBankId
        '
        Me.textBoxBankId.Location = New System.Drawing.Point(114, 16)
        Me.textBoxBankId.Name = "textBoxBankId"
        Me.textBoxBankId.Size = New System.Drawing.Size(26, 20)
        Me.textBoxBankId.TabIndex = 1
        '
        'label172
        '
        Me.label172.AutoSize = True
        Me.label172.Location = New System.Drawing.Point(445, 357)
        Me.label172.Name = "label172"
        Me.label172.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.label172.Size = New System.Drawing.Size(496, 13)
        Me.label172.TabIndex = 91
        Me.label172.Text = "קרוב הינו: בן זוג, אח, אחות, הורה, הורי הורה, צאצא וצאצאי בן הזוג, ובן זוגו של כל" & _
    " אחד מאלה"
        '
        'label147
        '
        Me.label147.AutoSize = True
        Me.label147.Location = New System.Drawing.Point(860, 7)
        Me.label147.Name = "label147"
        Me.label147.Size = New System.Drawing.Size(80, 13)
        Me.label147.TabIndex = 90
        Me.label147.Text = "תקופות שירות"
        '
        'textBoxKinship
        '
        Me.textBoxKinship.Location = New System.Drawing.Point(538, 333)
        Me.textBoxKinship.Name = "textBoxKinship"
        Me.textBoxKinship.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxKinship.Size = New System.Drawing.Size(92, 20)
        Me.textBoxKinship.TabIndex = 14
        Me.textBoxKinship.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'buttonCheckReport501
        '
        Me.buttonCheckReport501.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.buttonCheckReport501.Location = New System.Drawing.Point(528, 432)
        Me.buttonCheckReport501.Name = "buttonCheckReport501"
        Me.buttonCheckReport501.Size = New System.Drawing.Size(160, 43)
        Me.buttonCheckReport501.TabIndex = 97
        Me.buttonCheckReport501.Text = "בדיקת תביעת מילואים"
        Me.buttonCheckReport501.UseVisualStyleBackColor = True
        '
        'labelKinship
        '
        Me.labelKinship.AutoSize = True
        Me.labelKinship.Location = New System.Drawing.Point(626, 336)
        Me.labelKinship.Name = "labelKinship"
        Me.labelKinship.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.labelKinship.Size = New System.Drawing.Size(315, 13)
        Me.labelKinship.TabIndex = 92
        Me.labelKinship.Text = "האם קיימת קרבה משפחתית בין המעסיק לעובד ציין מה היא :"
        '
        'dataGridReservePeriod501
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dataGridReservePeriod501.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dataGridReservePeriod501.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridReservePeriod501.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ReserveServiceType, Me.FromDate, Me.ToDate, Me.PeriodDays, Me.ClaimType, Me.Resolution, Me.ClaimAmount})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dataGridReservePeriod501.DefaultCellStyle = DataGridViewCellStyle2
        Me.dataGridReservePeriod501.Location = New System.Drawing.Point(216, 20)
        Me.dataGridReservePeriod501.Name = "dataGridReservePeriod501"
        Me.dataGridReservePeriod501.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dataGridReservePeriod501.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dataGridReservePeriod501.Size = New System.Drawing.Size(721, 164)
        Me.dataGridReservePeriod501.TabIndex = 0
        '
        'ReserveServiceType
        '
        Me.ReserveServiceType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ReserveServiceType.FillWeight = 130.0!
        Me.ReserveServiceType.Items.AddRange(New Object() {"1 - רגיל", "2 - שירות במשק לשעת חירום", "3 - חצי יום שירות"})
        Me.ReserveServiceType.HeaderText = "סוג שירות"
        Me.ReserveServiceType.Name = "ReserveServiceType"
        Me.ReserveServiceType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ReserveServiceType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ReserveServiceType.Width = 130
        '
        'FromDate
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.Format = "d"
        Me.FromDate.DefaultCellStyle = DataGridViewCellStyle4
        Me.FromDate.FillWeight = 80.0!
        Me.FromDate.HeaderText = "מתאריך"
        Me.FromDate.Name = "FromDate"
        Me.FromDate.Width = 80
        '
        'ToDate
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.Format = "d"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.ToDate.DefaultCellStyle = DataGridViewCellStyle5
        Me.ToDate.FillWeight = 80.0!
        Me.ToDate.HeaderText = "עד תאריך"
        Me.ToDate.Name = "ToDate"
        Me.ToDate.Width = 80
        '
        'PeriodDays
        '
        DataGridViewCellStyle6.Format = "N0"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.PeriodDays.DefaultCellStyle = DataGridViewCellStyle6
        Me.PeriodDays.FillWeight = 50.0!
        Me.PeriodDays.HeaderText = "מס' ימים"
        Me.PeriodDays.Name = "PeriodDays"
        Me.PeriodDays.ReadOnly = True
        Me.PeriodDays.Width = 50
        '
        'ClaimType
        '
        Me.ClaimType.Items.AddRange(New Object() {"1 - מקור"})
        Me.ClaimType.HeaderText = "סוג תביעה"
        Me.ClaimType.Name = "ClaimType"
        Me.ClaimType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ClaimType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Resolution
        '
        Me.Resolution.FillWeight = 120.0!
        Me.Resolution.Items.AddRange(New Object() {"1 - אישור", "2 - ביטול"})
        Me.Resolution.HeaderText = "החלטה"
        Me.Resolution.Name = "Resolution"
        Me.Resolution.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Resolution.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Resolution.Width = 120
        '
        'ClaimAmount
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.Format = "C0"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.ClaimAmount.DefaultCellStyle = DataGridViewCellStyle7
        Me.ClaimAmount.HeaderText = "סכום התגמול המוערך, אם אפס מחושב"
        Me.ClaimAmount.Name = "ClaimAmount"
        '
        'groupBox20
        '
        Me.groupBox20.Controls.Add(Me.textBoxImprobabilityExplanation)
        Me.groupBox20.Location = New System.Drawing.Point(64, 320)
        Me.groupBox20.Name = "groupBox20"
        Me.groupBox20.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.groupBox20.Size = New System.Drawing.Size(379, 64)
        Me.groupBox20.TabIndex = 4
        Me.groupBox20.TabStop = False
        '
        'textBoxImprobabilityExplanation
        '
        Me.textBoxImprobabilityExplanation.Location = New System.Drawing.Point(6, 11)
        Me.textBoxImprobabilityExplanation.Multiline = True
        Me.textBoxImprobabilityExplanation.Name = "textBoxImprobabilityExplanation"
        Me.textBoxImprobabilityExplanation.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.textBoxImprobabilityExplanation.Size = New System.Drawing.Size(368, 46)
        Me.textBoxImprobabilityExplanation.TabIndex = 15
        '
        'ButExitFrm
        '
        Me.ButExitFrm.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButExitFrm.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ButExitFrm.Location = New System.Drawing.Point(844, 432)
        Me.ButExitFrm.Name = "ButExitFrm"
        Me.ButExitFrm.Size = New System.Drawing.Size(91, 43)
        Me.ButExitFrm.TabIndex = 100
        Me.ButExitFrm.Text = "יציאה"
        Me.ButExitFrm.UseVisualStyleBackColor = True
        '
        'textBoxResults
        '
        Me.textBoxResults.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxResults.Location = New System.Drawing.Point(12, 7)
        Me.textBoxResults.Multiline = True
        Me.textBoxResults.Name = "textBoxResults"
        Me.textBoxResults.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.textBoxResults.Size = New System.Drawing.Size(39, 38)
        Me.textBoxResults.TabIndex = 115
        Me.textBoxResults.Visible = False
        Me.textBoxResults.WordWrap = False
        '
        'textBoxMetaData
        '
        Me.textBoxMetaData.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxMetaData.Location = New System.Drawing.Point(12, 51)
        Me.textBoxMetaData.Multiline = True
        Me.textBoxMetaData.Name = "textBoxMetaData"
        Me.textBoxMetaData.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.textBoxMetaData.Size = New System.Drawing.Size(39, 37)
        Me.textBoxMetaData.TabIndex = 117
        Me.textBoxMetaData.Visible = False
        Me.textBoxMetaData.WordWrap = False
        '
        'textBoxData
        '
        Me.textBoxData.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxData.Location = New System.Drawing.Point(12, 94)
        Me.textBoxData.Multiline = True
        Me.textBoxData.Name = "textBoxData"
        Me.textBoxData.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.textBoxData.Size = New System.Drawing.Size(39, 45)
        Me.textBoxData.TabIndex = 122
        Me.textBoxData.Visible = False
        Me.textBoxData.WordWrap = False
        '
        'FrmTviaaLmiluiem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(943, 486)
        Me.Controls.Add(Me.textBoxData)
        Me.Controls.Add(Me.textBoxMetaData)
        Me.Controls.Add(Me.textBoxResults)
        Me.Controls.Add(Me.ButExitFrm)
        Me.Controls.Add(Me.groupBox20)
        Me.Controls.Add(Me.buttonReport501)
        Me.Controls.Add(Me.groupBox19)
        Me.Controls.Add(Me.groupBox18)
        Me.Controls.Add(Me.groupBox17)
        Me.Controls.Add(Me.label172)
        Me.Controls.Add(Me.label147)
        Me.Controls.Add(Me.textBoxKinship)
        Me.Controls.Add(Me.buttonCheckReport501)
        Me.Controls.Add(Me.labelKinship)
        Me.Controls.Add(Me.dataGridReservePeriod501)
        Me.Name = "FrmTviaaLmiluiem"
        Me.Text = "תביעה למילואים"
        Me.groupBox19.ResumeLayout(False)
        Me.groupBox19.PerformLayout()
        Me.groupBox18.ResumeLayout(False)
        Me.groupBox18.PerformLayout()
        Me.groupBox17.ResumeLayout(False)
        Me.groupBox17.PerformLayout()
        CType(Me.dataGridReservePeriod501, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBox20.ResumeLayout(False)
        Me.groupBox20.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents buttonReport501 As System.Windows.Forms.Button
    Private WithEvents groupBox19 As System.Windows.Forms.GroupBox
    Private WithEvents groupBox18 As System.Windows.Forms.GroupBox
    Private WithEvents label169 As System.Windows.Forms.Label
    Private WithEvents label168 As System.Windows.Forms.Label
    Private WithEvents label170 As System.Windows.Forms.Label
    Private WithEvents label167 As System.Windows.Forms.Label
    Private WithEvents label166 As System.Windows.Forms.Label
    Private WithEvents label165 As System.Windows.Forms.Label
    Private WithEvents groupBox17 As System.Windows.Forms.GroupBox
    Private WithEvents label163 As System.Windows.Forms.Label
    Private WithEvents label161 As System.Windows.Forms.Label
    Private WithEvents label164 As System.Windows.Forms.Label
    Private WithEvents label162 As System.Windows.Forms.Label
    Private WithEvents label172 As System.Windows.Forms.Label
    Private WithEvents label147 As System.Windows.Forms.Label
    Private WithEvents buttonCheckReport501 As System.Windows.Forms.Button
    Private WithEvents labelKinship As System.Windows.Forms.Label
    Private WithEvents ReserveServiceType As System.Windows.Forms.DataGridViewComboBoxColumn
    Private WithEvents FromDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents ToDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents PeriodDays As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents ClaimType As System.Windows.Forms.DataGridViewComboBoxColumn
    Private WithEvents Resolution As System.Windows.Forms.DataGridViewComboBoxColumn
    Private WithEvents ClaimAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents groupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents dataGridReservePeriod501 As System.Windows.Forms.DataGridView
    Friend WithEvents checkBoxUpdateMyCreditBankAccount As System.Windows.Forms.CheckBox
    Friend WithEvents checkBoxThisIsMyFirstClaim As System.Windows.Forms.CheckBox
    Friend WithEvents checkBoxUpdateMyBusinessPostalAddress As System.Windows.Forms.CheckBox
    Friend WithEvents textBoxApartment As System.Windows.Forms.TextBox
    Friend WithEvents textBoxHouseLetter As System.Windows.Forms.TextBox
    Friend WithEvents textBoxEntrance As System.Windows.Forms.TextBox
    Friend WithEvents textBoxHouseNumber As System.Windows.Forms.TextBox
    Friend WithEvents textBoxCityName As System.Windows.Forms.TextBox
    Friend WithEvents textBoxStreetName As System.Windows.Forms.TextBox
    Friend WithEvents textBoxAccount As System.Windows.Forms.TextBox
    Friend WithEvents textBoxAccountType As System.Windows.Forms.TextBox
    Friend WithEvents textBoxBankId As System.Windows.Forms.TextBox
    Friend WithEvents textBoxKinship As System.Windows.Forms.TextBox
    Friend WithEvents textBoxImprobabilityExplanation As System.Windows.Forms.TextBox
    Friend WithEvents ButExitFrm As System.Windows.Forms.Button
    Friend WithEvents textBoxBankBranchId As System.Windows.Forms.TextBox
    Public WithEvents textBoxResults As System.Windows.Forms.TextBox
    Public WithEvents textBoxMetaData As System.Windows.Forms.TextBox
    Public WithEvents textBoxData As System.Windows.Forms.TextBox
End Class
