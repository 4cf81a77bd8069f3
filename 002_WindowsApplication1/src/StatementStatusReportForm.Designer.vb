<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class StatementStatusReportForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.CodeDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StstusDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.textBoxCautionDescription = New System.Windows.Forms.TextBox()
        Me.labelCautionDescription = New System.Windows.Forms.Label()
        Me.printButton = New System.Windows.Forms.Button()
        Me.RoportNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PopulationDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.labelDate = New System.Windows.Forms.Label()
        Me.textDate = New System.Windows.Forms.TextBox()
        Me.pictureBtlReceiptLogo = New System.Windows.Forms.PictureBox()
        Me.MonthYear = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.label4 = New System.Windows.Forms.Label()
        Me.dataGridView1 = New System.Windows.Forms.DataGridView()
        Me.label3 = New System.Windows.Forms.Label()
        Me.labelFrmTitel = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.textBoxToMonth = New System.Windows.Forms.TextBox()
        Me.textBoxFromMonth = New System.Windows.Forms.TextBox()
        Me.textBoxIdNumber = New System.Windows.Forms.TextBox()
        Me.textBoxBusinessName = New System.Windows.Forms.TextBox()
        Me.labelIdNumber = New System.Windows.Forms.Label()
        Me.labelBusinessName = New System.Windows.Forms.Label()
        CType(Me.pictureBtlReceiptLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CodeDescription
        '
        Me.CodeDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.CodeDescription.DataPropertyName = "CodeDescription"
        Me.CodeDescription.FillWeight = 90.0!
        Me.CodeDescription.HeaderText = "קוד דיווח"
        Me.CodeDescription.Name = "CodeDescription"
        Me.CodeDescription.ReadOnly = True
        Me.CodeDescription.ToolTipText = "קוד דיווח"
        Me.CodeDescription.Width = 77
        '
        'StstusDescription
        '
        Me.StstusDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.StstusDescription.DataPropertyName = "StstusDescription"
        Me.StstusDescription.HeaderText = "מצב הדיווח"
        Me.StstusDescription.Name = "StstusDescription"
        Me.StstusDescription.ReadOnly = True
        Me.StstusDescription.Width = 85
        '
        'textBoxCautionDescription
        '
        Me.textBoxCautionDescription.BackColor = System.Drawing.SystemColors.HighlightText
        Me.textBoxCautionDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxCautionDescription.Location = New System.Drawing.Point(8, 158)
        Me.textBoxCautionDescription.Name = "textBoxCautionDescription"
        Me.textBoxCautionDescription.ReadOnly = True
        Me.textBoxCautionDescription.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.textBoxCautionDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.textBoxCautionDescription.Size = New System.Drawing.Size(584, 20)
        Me.textBoxCautionDescription.TabIndex = 115
        '
        'labelCautionDescription
        '
        Me.labelCautionDescription.AutoSize = True
        Me.labelCautionDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelCautionDescription.Location = New System.Drawing.Point(618, 161)
        Me.labelCautionDescription.Name = "labelCautionDescription"
        Me.labelCautionDescription.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.labelCautionDescription.Size = New System.Drawing.Size(45, 13)
        Me.labelCautionDescription.TabIndex = 122
        Me.labelCautionDescription.Text = "התראה:"
        Me.labelCautionDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'printButton
        '
        Me.printButton.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.printButton.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.printButton.Location = New System.Drawing.Point(10, 12)
        Me.printButton.Name = "printButton"
        Me.printButton.Size = New System.Drawing.Size(52, 20)
        Me.printButton.TabIndex = 121
        Me.printButton.Text = "הדפס"
        Me.printButton.UseVisualStyleBackColor = False
        '
        'RoportNumber
        '
        Me.RoportNumber.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.RoportNumber.DataPropertyName = "RoportNumber"
        Me.RoportNumber.FillWeight = 60.0!
        Me.RoportNumber.HeaderText = "מס' דוח"
        Me.RoportNumber.Name = "RoportNumber"
        Me.RoportNumber.ReadOnly = True
        Me.RoportNumber.ToolTipText = "מספר דוח"
        Me.RoportNumber.Width = 65
        '
        'iNo
        '
        Me.iNo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.iNo.DataPropertyName = "iNo"
        Me.iNo.FillWeight = 55.0!
        Me.iNo.HeaderText = "מס רץ'"
        Me.iNo.Name = "iNo"
        Me.iNo.ReadOnly = True
        Me.iNo.Width = 60
        '
        'PopulationDescription
        '
        Me.PopulationDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.PopulationDescription.DataPropertyName = "PopulationDescription"
        Me.PopulationDescription.HeaderText = "אוכלוסיה מדווחת"
        Me.PopulationDescription.Name = "PopulationDescription"
        Me.PopulationDescription.ReadOnly = True
        Me.PopulationDescription.Width = 114
        '
        'labelDate
        '
        Me.labelDate.AutoSize = True
        Me.labelDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelDate.Location = New System.Drawing.Point(119, 107)
        Me.labelDate.Name = "labelDate"
        Me.labelDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.labelDate.Size = New System.Drawing.Size(43, 13)
        Me.labelDate.TabIndex = 120
        Me.labelDate.Text = "תאריך:"
        Me.labelDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textDate
        '
        Me.textDate.BackColor = System.Drawing.SystemColors.HighlightText
        Me.textDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textDate.Location = New System.Drawing.Point(10, 104)
        Me.textDate.Name = "textDate"
        Me.textDate.ReadOnly = True
        Me.textDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textDate.Size = New System.Drawing.Size(110, 20)
        Me.textDate.TabIndex = 110
        Me.textDate.Text = "99/99/9999 99:99:99"
        Me.textDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pictureBtlReceiptLogo
        '
        Me.pictureBtlReceiptLogo.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pictureBtlReceiptLogo.Image = My.Resources.Resources.ZalnoliaReceiptLogo
        Me.pictureBtlReceiptLogo.Location = New System.Drawing.Point(0, 0)
        Me.pictureBtlReceiptLogo.Name = "pictureBtlReceiptLogo"
        Me.pictureBtlReceiptLogo.Size = New System.Drawing.Size(668, 67)
        Me.pictureBtlReceiptLogo.TabIndex = 108
        Me.pictureBtlReceiptLogo.TabStop = False
        '
        'MonthYear
        '
        Me.MonthYear.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.MonthYear.DataPropertyName = "MonthYear"
        Me.MonthYear.HeaderText = "שנה / חודש"
        Me.MonthYear.Name = "MonthYear"
        Me.MonthYear.ReadOnly = True
        Me.MonthYear.Width = 85
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.label4.Location = New System.Drawing.Point(150, 187)
        Me.label4.Name = "label4"
        Me.label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.label4.Size = New System.Drawing.Size(511, 13)
        Me.label4.TabIndex = 123
        Me.label4.Text = "הערה: כאשר הדיווח חסר ואין קביעה – יתכן ששולם בבנק או שודר דיווח וטרם נקלט."
        Me.label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dataGridView1
        '
        Me.dataGridView1.AllowUserToAddRows = False
        Me.dataGridView1.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.dataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dataGridView1.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MonthYear, Me.PopulationDescription, Me.StstusDescription, Me.CodeDescription, Me.RoportNumber, Me.iNo})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.Desktop
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.dataGridView1.Location = New System.Drawing.Point(10, 211)
        Me.dataGridView1.Name = "dataGridView1"
        Me.dataGridView1.ReadOnly = True
        Me.dataGridView1.ShowEditingIcon = False
        Me.dataGridView1.ShowRowErrors = False
        Me.dataGridView1.Size = New System.Drawing.Size(649, 36)
        Me.dataGridView1.TabIndex = 116
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.label3.Location = New System.Drawing.Point(579, 107)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(84, 13)
        Me.label3.TabIndex = 119
        Me.label3.Text = "לתקופה החל מ:"
        Me.label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelFrmTitel
        '
        Me.labelFrmTitel.AutoSize = True
        Me.labelFrmTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelFrmTitel.Location = New System.Drawing.Point(52, 70)
        Me.labelFrmTitel.Name = "labelFrmTitel"
        Me.labelFrmTitel.Size = New System.Drawing.Size(387, 24)
        Me.labelFrmTitel.TabIndex = 118
        Me.labelFrmTitel.Text = "מצב הדיווחים/קביעות בהעדר דיווח בחודשים"
        Me.labelFrmTitel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.label1.Location = New System.Drawing.Point(484, 107)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(21, 13)
        Me.label1.TabIndex = 117
        Me.label1.Text = "עד"
        Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxToMonth
        '
        Me.textBoxToMonth.BackColor = System.Drawing.SystemColors.HighlightText
        Me.textBoxToMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxToMonth.Location = New System.Drawing.Point(425, 104)
        Me.textBoxToMonth.Name = "textBoxToMonth"
        Me.textBoxToMonth.ReadOnly = True
        Me.textBoxToMonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxToMonth.Size = New System.Drawing.Size(53, 20)
        Me.textBoxToMonth.TabIndex = 109
        Me.textBoxToMonth.Text = "99/9999"
        Me.textBoxToMonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'textBoxFromMonth
        '
        Me.textBoxFromMonth.BackColor = System.Drawing.SystemColors.HighlightText
        Me.textBoxFromMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxFromMonth.Location = New System.Drawing.Point(520, 104)
        Me.textBoxFromMonth.Name = "textBoxFromMonth"
        Me.textBoxFromMonth.ReadOnly = True
        Me.textBoxFromMonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxFromMonth.Size = New System.Drawing.Size(53, 20)
        Me.textBoxFromMonth.TabIndex = 107
        Me.textBoxFromMonth.Text = "99/9999"
        Me.textBoxFromMonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'textBoxIdNumber
        '
        Me.textBoxIdNumber.BackColor = System.Drawing.SystemColors.HighlightText
        Me.textBoxIdNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxIdNumber.Location = New System.Drawing.Point(8, 130)
        Me.textBoxIdNumber.Name = "textBoxIdNumber"
        Me.textBoxIdNumber.ReadOnly = True
        Me.textBoxIdNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxIdNumber.Size = New System.Drawing.Size(112, 21)
        Me.textBoxIdNumber.TabIndex = 114
        Me.textBoxIdNumber.Text = "99999999999"
        Me.textBoxIdNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'textBoxBusinessName
        '
        Me.textBoxBusinessName.BackColor = System.Drawing.SystemColors.HighlightText
        Me.textBoxBusinessName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxBusinessName.Location = New System.Drawing.Point(236, 132)
        Me.textBoxBusinessName.Name = "textBoxBusinessName"
        Me.textBoxBusinessName.ReadOnly = True
        Me.textBoxBusinessName.Size = New System.Drawing.Size(356, 20)
        Me.textBoxBusinessName.TabIndex = 112
        '
        'labelIdNumber
        '
        Me.labelIdNumber.AutoSize = True
        Me.labelIdNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelIdNumber.Location = New System.Drawing.Point(126, 135)
        Me.labelIdNumber.Name = "labelIdNumber"
        Me.labelIdNumber.Size = New System.Drawing.Size(90, 13)
        Me.labelIdNumber.TabIndex = 111
        Me.labelIdNumber.Text = "מס' תיק ניכויים:"
        Me.labelIdNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelBusinessName
        '
        Me.labelBusinessName.AutoSize = True
        Me.labelBusinessName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelBusinessName.Location = New System.Drawing.Point(591, 135)
        Me.labelBusinessName.Name = "labelBusinessName"
        Me.labelBusinessName.Size = New System.Drawing.Size(69, 13)
        Me.labelBusinessName.TabIndex = 113
        Me.labelBusinessName.Text = "שם המעסיק:"
        Me.labelBusinessName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StatementStatusReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(677, 271)
        Me.Controls.Add(Me.textBoxCautionDescription)
        Me.Controls.Add(Me.labelCautionDescription)
        Me.Controls.Add(Me.printButton)
        Me.Controls.Add(Me.labelDate)
        Me.Controls.Add(Me.textDate)
        Me.Controls.Add(Me.pictureBtlReceiptLogo)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.dataGridView1)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.labelFrmTitel)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.textBoxToMonth)
        Me.Controls.Add(Me.textBoxFromMonth)
        Me.Controls.Add(Me.textBoxIdNumber)
        Me.Controls.Add(Me.textBoxBusinessName)
        Me.Controls.Add(Me.labelIdNumber)
        Me.Controls.Add(Me.labelBusinessName)
        Me.MaximumSize = New System.Drawing.Size(685, 1000)
        Me.MinimumSize = New System.Drawing.Size(685, 290)
        Me.Name = "StatementStatusReportForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "מצב הדיווחים/קביעות בהעדר דיווח בתיק המעסיק בחמשת החודשים האחרונים"
        CType(Me.pictureBtlReceiptLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents CodeDescription As DataGridViewTextBoxColumn
    Private WithEvents StstusDescription As DataGridViewTextBoxColumn
    Private WithEvents textBoxCautionDescription As TextBox
    Private WithEvents labelCautionDescription As Label
    Private WithEvents printButton As Button
    Private WithEvents RoportNumber As DataGridViewTextBoxColumn
    Private WithEvents iNo As DataGridViewTextBoxColumn
    Private WithEvents PopulationDescription As DataGridViewTextBoxColumn
    Private WithEvents labelDate As Label
    Private WithEvents textDate As TextBox
    Private WithEvents pictureBtlReceiptLogo As PictureBox
    Private WithEvents MonthYear As DataGridViewTextBoxColumn
    Private WithEvents label4 As Label
    Private WithEvents dataGridView1 As DataGridView
    Private WithEvents label3 As Label
    Private WithEvents labelFrmTitel As Label
    Private WithEvents label1 As Label
    Private WithEvents textBoxToMonth As TextBox
    Private WithEvents textBoxFromMonth As TextBox
    Private WithEvents textBoxIdNumber As TextBox
    Private WithEvents textBoxBusinessName As TextBox
    Private WithEvents labelIdNumber As Label
    Private WithEvents labelBusinessName As Label
End Class
