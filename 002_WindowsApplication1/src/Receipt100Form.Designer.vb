<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Receipt100Form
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
        Me.textClientReference = New System.Windows.Forms.TextBox()
        Me.labelClientReference = New System.Windows.Forms.Label()
        Me.groupBoxReportReceipt = New System.Windows.Forms.GroupBox()
        Me.textBoxNumberFoMonths = New System.Windows.Forms.TextBox()
        Me.labelNumberFoMonths = New System.Windows.Forms.Label()
        Me.textBoxLastMonth = New System.Windows.Forms.TextBox()
        Me.labelLastMonth = New System.Windows.Forms.Label()
        Me.textBoxFirstMonth = New System.Windows.Forms.TextBox()
        Me.labelFirstMonth = New System.Windows.Forms.Label()
        Me.textBoxFirstNameLatin = New System.Windows.Forms.TextBox()
        Me.labelFirstNameLatin = New System.Windows.Forms.Label()
        Me.textBoxLastNameLatin = New System.Windows.Forms.TextBox()
        Me.textBoxPassportId = New System.Windows.Forms.TextBox()
        Me.labelPassportId = New System.Windows.Forms.Label()
        Me.labelFirstName = New System.Windows.Forms.Label()
        Me.textBoxFirstName = New System.Windows.Forms.TextBox()
        Me.textBoxLastName = New System.Windows.Forms.TextBox()
        Me.textBoxCitizenIdNumber = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.labelNote = New System.Windows.Forms.Label()
        Me.textBoxNote = New System.Windows.Forms.TextBox()
        Me.textBoxIdNumber = New System.Windows.Forms.TextBox()
        Me.labelFormReference = New System.Windows.Forms.Label()
        Me.textBoxFormName = New System.Windows.Forms.TextBox()
        Me.textBoxFormReference = New System.Windows.Forms.TextBox()
        Me.textBoxBusinessName = New System.Windows.Forms.TextBox()
        Me.labelReportDate = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.labelIdNumber = New System.Windows.Forms.Label()
        Me.textBoxReportDate = New System.Windows.Forms.TextBox()
        Me.labelFormName = New System.Windows.Forms.Label()
        Me.labelLastNameLatin = New System.Windows.Forms.Label()
        Me.labelLastName = New System.Windows.Forms.Label()
        Me.labelCitizenIdNumber = New System.Windows.Forms.Label()
        Me.labelBusinessName = New System.Windows.Forms.Label()
        Me.textBoxYear = New System.Windows.Forms.TextBox()
        Me.labelNumber = New System.Windows.Forms.Label()
        Me.textBoxCode = New System.Windows.Forms.TextBox()
        Me.textBoxNumber = New System.Windows.Forms.TextBox()
        Me.textBoxMonth = New System.Windows.Forms.TextBox()
        Me.labelCode = New System.Windows.Forms.Label()
        Me.labelYear = New System.Windows.Forms.Label()
        Me.labelMonth = New System.Windows.Forms.Label()
        Me.printButton = New System.Windows.Forms.Button()
        Me.pictureBtlReceiptLogo = New System.Windows.Forms.PictureBox()
        Me.groupBoxReportReceipt.SuspendLayout()
        CType(Me.pictureBtlReceiptLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'textClientReference
        '
        Me.textClientReference.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textClientReference.Location = New System.Drawing.Point(19, 177)
        Me.textClientReference.Name = "textClientReference"
        Me.textClientReference.ReadOnly = True
        Me.textClientReference.Size = New System.Drawing.Size(562, 20)
        Me.textClientReference.TabIndex = 28
        Me.textClientReference.Text = "?"
        Me.textClientReference.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelClientReference
        '
        Me.labelClientReference.AutoSize = True
        Me.labelClientReference.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelClientReference.Location = New System.Drawing.Point(587, 180)
        Me.labelClientReference.Name = "labelClientReference"
        Me.labelClientReference.Size = New System.Drawing.Size(69, 13)
        Me.labelClientReference.TabIndex = 27
        Me.labelClientReference.Text = "אס' משתמש:"
        Me.labelClientReference.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'groupBoxReportReceipt
        '
        Me.groupBoxReportReceipt.Controls.Add(Me.textClientReference)
        Me.groupBoxReportReceipt.Controls.Add(Me.labelClientReference)
        Me.groupBoxReportReceipt.Controls.Add(Me.textBoxNumberFoMonths)
        Me.groupBoxReportReceipt.Controls.Add(Me.labelNumberFoMonths)
        Me.groupBoxReportReceipt.Controls.Add(Me.textBoxLastMonth)
        Me.groupBoxReportReceipt.Controls.Add(Me.labelLastMonth)
        Me.groupBoxReportReceipt.Controls.Add(Me.textBoxFirstMonth)
        Me.groupBoxReportReceipt.Controls.Add(Me.labelFirstMonth)
        Me.groupBoxReportReceipt.Controls.Add(Me.textBoxFirstNameLatin)
        Me.groupBoxReportReceipt.Controls.Add(Me.labelFirstNameLatin)
        Me.groupBoxReportReceipt.Controls.Add(Me.textBoxLastNameLatin)
        Me.groupBoxReportReceipt.Controls.Add(Me.textBoxPassportId)
        Me.groupBoxReportReceipt.Controls.Add(Me.labelPassportId)
        Me.groupBoxReportReceipt.Controls.Add(Me.labelFirstName)
        Me.groupBoxReportReceipt.Controls.Add(Me.textBoxFirstName)
        Me.groupBoxReportReceipt.Controls.Add(Me.textBoxLastName)
        Me.groupBoxReportReceipt.Controls.Add(Me.textBoxCitizenIdNumber)
        Me.groupBoxReportReceipt.Controls.Add(Me.label1)
        Me.groupBoxReportReceipt.Controls.Add(Me.labelNote)
        Me.groupBoxReportReceipt.Controls.Add(Me.textBoxNote)
        Me.groupBoxReportReceipt.Controls.Add(Me.textBoxIdNumber)
        Me.groupBoxReportReceipt.Controls.Add(Me.labelFormReference)
        Me.groupBoxReportReceipt.Controls.Add(Me.textBoxFormName)
        Me.groupBoxReportReceipt.Controls.Add(Me.textBoxFormReference)
        Me.groupBoxReportReceipt.Controls.Add(Me.textBoxBusinessName)
        Me.groupBoxReportReceipt.Controls.Add(Me.labelReportDate)
        Me.groupBoxReportReceipt.Controls.Add(Me.label2)
        Me.groupBoxReportReceipt.Controls.Add(Me.labelIdNumber)
        Me.groupBoxReportReceipt.Controls.Add(Me.textBoxReportDate)
        Me.groupBoxReportReceipt.Controls.Add(Me.labelFormName)
        Me.groupBoxReportReceipt.Controls.Add(Me.labelLastNameLatin)
        Me.groupBoxReportReceipt.Controls.Add(Me.labelLastName)
        Me.groupBoxReportReceipt.Controls.Add(Me.labelCitizenIdNumber)
        Me.groupBoxReportReceipt.Controls.Add(Me.labelBusinessName)
        Me.groupBoxReportReceipt.Controls.Add(Me.textBoxYear)
        Me.groupBoxReportReceipt.Controls.Add(Me.labelNumber)
        Me.groupBoxReportReceipt.Controls.Add(Me.textBoxCode)
        Me.groupBoxReportReceipt.Controls.Add(Me.textBoxNumber)
        Me.groupBoxReportReceipt.Controls.Add(Me.textBoxMonth)
        Me.groupBoxReportReceipt.Controls.Add(Me.labelCode)
        Me.groupBoxReportReceipt.Controls.Add(Me.labelYear)
        Me.groupBoxReportReceipt.Controls.Add(Me.labelMonth)
        Me.groupBoxReportReceipt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.groupBoxReportReceipt.Location = New System.Drawing.Point(8, 71)
        Me.groupBoxReportReceipt.Name = "groupBoxReportReceipt"
        Me.groupBoxReportReceipt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.groupBoxReportReceipt.Size = New System.Drawing.Size(668, 302)
        Me.groupBoxReportReceipt.TabIndex = 99
        Me.groupBoxReportReceipt.TabStop = False
        Me.groupBoxReportReceipt.Text = "אישור דיווח לביטוח לאומי"
        '
        'textBoxNumberFoMonths
        '
        Me.textBoxNumberFoMonths.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxNumberFoMonths.Location = New System.Drawing.Point(278, 151)
        Me.textBoxNumberFoMonths.Name = "textBoxNumberFoMonths"
        Me.textBoxNumberFoMonths.ReadOnly = True
        Me.textBoxNumberFoMonths.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxNumberFoMonths.Size = New System.Drawing.Size(26, 20)
        Me.textBoxNumberFoMonths.TabIndex = 26
        Me.textBoxNumberFoMonths.Text = "99"
        Me.textBoxNumberFoMonths.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'labelNumberFoMonths
        '
        Me.labelNumberFoMonths.AutoSize = True
        Me.labelNumberFoMonths.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelNumberFoMonths.Location = New System.Drawing.Point(302, 154)
        Me.labelNumberFoMonths.Name = "labelNumberFoMonths"
        Me.labelNumberFoMonths.Size = New System.Drawing.Size(80, 13)
        Me.labelNumberFoMonths.TabIndex = 25
        Me.labelNumberFoMonths.Text = "מספר חודשים:"
        Me.labelNumberFoMonths.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxLastMonth
        '
        Me.textBoxLastMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxLastMonth.Location = New System.Drawing.Point(388, 151)
        Me.textBoxLastMonth.Name = "textBoxLastMonth"
        Me.textBoxLastMonth.ReadOnly = True
        Me.textBoxLastMonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxLastMonth.Size = New System.Drawing.Size(52, 20)
        Me.textBoxLastMonth.TabIndex = 24
        Me.textBoxLastMonth.Text = "99/9999"
        Me.textBoxLastMonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'labelLastMonth
        '
        Me.labelLastMonth.AutoSize = True
        Me.labelLastMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelLastMonth.Location = New System.Drawing.Point(446, 154)
        Me.labelLastMonth.Name = "labelLastMonth"
        Me.labelLastMonth.Size = New System.Drawing.Size(72, 13)
        Me.labelLastMonth.TabIndex = 23
        Me.labelLastMonth.Text = "חודש אחרון:"
        Me.labelLastMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxFirstMonth
        '
        Me.textBoxFirstMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxFirstMonth.Location = New System.Drawing.Point(529, 151)
        Me.textBoxFirstMonth.Name = "textBoxFirstMonth"
        Me.textBoxFirstMonth.ReadOnly = True
        Me.textBoxFirstMonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxFirstMonth.Size = New System.Drawing.Size(52, 20)
        Me.textBoxFirstMonth.TabIndex = 22
        Me.textBoxFirstMonth.Text = "99/9999"
        Me.textBoxFirstMonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'labelFirstMonth
        '
        Me.labelFirstMonth.AutoSize = True
        Me.labelFirstMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelFirstMonth.Location = New System.Drawing.Point(587, 154)
        Me.labelFirstMonth.Name = "labelFirstMonth"
        Me.labelFirstMonth.Size = New System.Drawing.Size(74, 13)
        Me.labelFirstMonth.TabIndex = 21
        Me.labelFirstMonth.Text = "חודש ראשון:"
        Me.labelFirstMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxFirstNameLatin
        '
        Me.textBoxFirstNameLatin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxFirstNameLatin.Location = New System.Drawing.Point(19, 99)
        Me.textBoxFirstNameLatin.Name = "textBoxFirstNameLatin"
        Me.textBoxFirstNameLatin.ReadOnly = True
        Me.textBoxFirstNameLatin.Size = New System.Drawing.Size(130, 20)
        Me.textBoxFirstNameLatin.TabIndex = 20
        Me.textBoxFirstNameLatin.Text = "XXXXXXXXXXXXXXXXX"
        Me.textBoxFirstNameLatin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelFirstNameLatin
        '
        Me.labelFirstNameLatin.AutoSize = True
        Me.labelFirstNameLatin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelFirstNameLatin.Location = New System.Drawing.Point(155, 102)
        Me.labelFirstNameLatin.Name = "labelFirstNameLatin"
        Me.labelFirstNameLatin.Size = New System.Drawing.Size(64, 13)
        Me.labelFirstNameLatin.TabIndex = 19
        Me.labelFirstNameLatin.Text = "פרטי בלעז:"
        Me.labelFirstNameLatin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxLastNameLatin
        '
        Me.textBoxLastNameLatin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxLastNameLatin.Location = New System.Drawing.Point(239, 99)
        Me.textBoxLastNameLatin.Name = "textBoxLastNameLatin"
        Me.textBoxLastNameLatin.ReadOnly = True
        Me.textBoxLastNameLatin.Size = New System.Drawing.Size(130, 20)
        Me.textBoxLastNameLatin.TabIndex = 18
        Me.textBoxLastNameLatin.Text = "XXXXXXXXXXXXXXXXX"
        Me.textBoxLastNameLatin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'textBoxPassportId
        '
        Me.textBoxPassportId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxPassportId.Location = New System.Drawing.Point(476, 99)
        Me.textBoxPassportId.Name = "textBoxPassportId"
        Me.textBoxPassportId.ReadOnly = True
        Me.textBoxPassportId.Size = New System.Drawing.Size(105, 20)
        Me.textBoxPassportId.TabIndex = 17
        Me.textBoxPassportId.Text = "XXXXXXXXXXXXX"
        '
        'labelPassportId
        '
        Me.labelPassportId.AutoSize = True
        Me.labelPassportId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelPassportId.Location = New System.Drawing.Point(587, 102)
        Me.labelPassportId.Name = "labelPassportId"
        Me.labelPassportId.Size = New System.Drawing.Size(59, 13)
        Me.labelPassportId.TabIndex = 16
        Me.labelPassportId.Text = "מס' דרכון:"
        Me.labelPassportId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelFirstName
        '
        Me.labelFirstName.AutoSize = True
        Me.labelFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelFirstName.Location = New System.Drawing.Point(250, 76)
        Me.labelFirstName.Name = "labelFirstName"
        Me.labelFirstName.Size = New System.Drawing.Size(54, 13)
        Me.labelFirstName.TabIndex = 15
        Me.labelFirstName.Text = "שם פרטי:"
        Me.labelFirstName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxFirstName
        '
        Me.textBoxFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxFirstName.Location = New System.Drawing.Point(131, 73)
        Me.textBoxFirstName.Name = "textBoxFirstName"
        Me.textBoxFirstName.ReadOnly = True
        Me.textBoxFirstName.Size = New System.Drawing.Size(113, 20)
        Me.textBoxFirstName.TabIndex = 14
        Me.textBoxFirstName.Text = "XXXXXXXXXXXXXXX"
        '
        'textBoxLastName
        '
        Me.textBoxLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxLastName.Location = New System.Drawing.Point(310, 73)
        Me.textBoxLastName.Name = "textBoxLastName"
        Me.textBoxLastName.ReadOnly = True
        Me.textBoxLastName.Size = New System.Drawing.Size(130, 20)
        Me.textBoxLastName.TabIndex = 14
        Me.textBoxLastName.Text = "XXXXXXXXXXXXXXXXX"
        '
        'textBoxCitizenIdNumber
        '
        Me.textBoxCitizenIdNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxCitizenIdNumber.Location = New System.Drawing.Point(518, 73)
        Me.textBoxCitizenIdNumber.Name = "textBoxCitizenIdNumber"
        Me.textBoxCitizenIdNumber.ReadOnly = True
        Me.textBoxCitizenIdNumber.Size = New System.Drawing.Size(63, 20)
        Me.textBoxCitizenIdNumber.TabIndex = 13
        Me.textBoxCitizenIdNumber.Text = "999999999"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.label1.Location = New System.Drawing.Point(587, 246)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(55, 13)
        Me.label1.TabIndex = 11
        Me.label1.Text = "והתראות:"
        Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelNote
        '
        Me.labelNote.AutoSize = True
        Me.labelNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelNote.Location = New System.Drawing.Point(601, 229)
        Me.labelNote.Name = "labelNote"
        Me.labelNote.Size = New System.Drawing.Size(39, 13)
        Me.labelNote.TabIndex = 11
        Me.labelNote.Text = "הערות"
        Me.labelNote.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxNote
        '
        Me.textBoxNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxNote.Location = New System.Drawing.Point(19, 229)
        Me.textBoxNote.Multiline = True
        Me.textBoxNote.Name = "textBoxNote"
        Me.textBoxNote.ReadOnly = True
        Me.textBoxNote.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.textBoxNote.Size = New System.Drawing.Size(562, 61)
        Me.textBoxNote.TabIndex = 12
        Me.textBoxNote.Text = "?"
        '
        'textBoxIdNumber
        '
        Me.textBoxIdNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxIdNumber.Location = New System.Drawing.Point(19, 16)
        Me.textBoxIdNumber.Name = "textBoxIdNumber"
        Me.textBoxIdNumber.ReadOnly = True
        Me.textBoxIdNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxIdNumber.Size = New System.Drawing.Size(112, 21)
        Me.textBoxIdNumber.TabIndex = 2
        Me.textBoxIdNumber.Text = "99999999999"
        Me.textBoxIdNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'labelFormReference
        '
        Me.labelFormReference.AutoSize = True
        Me.labelFormReference.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelFormReference.Location = New System.Drawing.Point(587, 206)
        Me.labelFormReference.Name = "labelFormReference"
        Me.labelFormReference.Size = New System.Drawing.Size(53, 13)
        Me.labelFormReference.TabIndex = 9
        Me.labelFormReference.Text = "אסמכתה:"
        Me.labelFormReference.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxFormName
        '
        Me.textBoxFormName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxFormName.Location = New System.Drawing.Point(18, 47)
        Me.textBoxFormName.Name = "textBoxFormName"
        Me.textBoxFormName.ReadOnly = True
        Me.textBoxFormName.Size = New System.Drawing.Size(563, 20)
        Me.textBoxFormName.TabIndex = 2
        '
        'textBoxFormReference
        '
        Me.textBoxFormReference.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxFormReference.Location = New System.Drawing.Point(18, 203)
        Me.textBoxFormReference.Name = "textBoxFormReference"
        Me.textBoxFormReference.ReadOnly = True
        Me.textBoxFormReference.Size = New System.Drawing.Size(562, 20)
        Me.textBoxFormReference.TabIndex = 10
        Me.textBoxFormReference.Text = "?"
        Me.textBoxFormReference.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'textBoxBusinessName
        '
        Me.textBoxBusinessName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxBusinessName.Location = New System.Drawing.Point(238, 18)
        Me.textBoxBusinessName.Name = "textBoxBusinessName"
        Me.textBoxBusinessName.ReadOnly = True
        Me.textBoxBusinessName.Size = New System.Drawing.Size(343, 20)
        Me.textBoxBusinessName.TabIndex = 1
        '
        'labelReportDate
        '
        Me.labelReportDate.AutoSize = True
        Me.labelReportDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelReportDate.Location = New System.Drawing.Point(132, 128)
        Me.labelReportDate.Name = "labelReportDate"
        Me.labelReportDate.Size = New System.Drawing.Size(43, 13)
        Me.labelReportDate.TabIndex = 9
        Me.labelReportDate.Text = "תאריך:"
        Me.labelReportDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.label2.Location = New System.Drawing.Point(6, 3)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(18, 7)
        Me.label2.TabIndex = 0
        Me.label2.Text = "v1.3"
        Me.label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelIdNumber
        '
        Me.labelIdNumber.AutoSize = True
        Me.labelIdNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelIdNumber.Location = New System.Drawing.Point(131, 21)
        Me.labelIdNumber.Name = "labelIdNumber"
        Me.labelIdNumber.Size = New System.Drawing.Size(90, 13)
        Me.labelIdNumber.TabIndex = 0
        Me.labelIdNumber.Text = "מס' תיק ניכויים:"
        Me.labelIdNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxReportDate
        '
        Me.textBoxReportDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxReportDate.Location = New System.Drawing.Point(18, 125)
        Me.textBoxReportDate.Name = "textBoxReportDate"
        Me.textBoxReportDate.ReadOnly = True
        Me.textBoxReportDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxReportDate.Size = New System.Drawing.Size(113, 20)
        Me.textBoxReportDate.TabIndex = 10
        Me.textBoxReportDate.Text = "99/99/9999 99:99:33"
        Me.textBoxReportDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelFormName
        '
        Me.labelFormName.AutoSize = True
        Me.labelFormName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelFormName.Location = New System.Drawing.Point(587, 50)
        Me.labelFormName.Name = "labelFormName"
        Me.labelFormName.Size = New System.Drawing.Size(75, 13)
        Me.labelFormName.TabIndex = 0
        Me.labelFormName.Text = "תאור הדיווח:"
        Me.labelFormName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelLastNameLatin
        '
        Me.labelLastNameLatin.AutoSize = True
        Me.labelLastNameLatin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelLastNameLatin.Location = New System.Drawing.Point(375, 102)
        Me.labelLastNameLatin.Name = "labelLastNameLatin"
        Me.labelLastNameLatin.Size = New System.Drawing.Size(95, 13)
        Me.labelLastNameLatin.TabIndex = 0
        Me.labelLastNameLatin.Text = "שם משפחה בלעז:"
        Me.labelLastNameLatin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelLastName
        '
        Me.labelLastName.AutoSize = True
        Me.labelLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelLastName.Location = New System.Drawing.Point(446, 76)
        Me.labelLastName.Name = "labelLastName"
        Me.labelLastName.Size = New System.Drawing.Size(66, 13)
        Me.labelLastName.TabIndex = 0
        Me.labelLastName.Text = "שם משפחה:"
        Me.labelLastName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelCitizenIdNumber
        '
        Me.labelCitizenIdNumber.AutoSize = True
        Me.labelCitizenIdNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelCitizenIdNumber.Location = New System.Drawing.Point(587, 76)
        Me.labelCitizenIdNumber.Name = "labelCitizenIdNumber"
        Me.labelCitizenIdNumber.Size = New System.Drawing.Size(53, 13)
        Me.labelCitizenIdNumber.TabIndex = 0
        Me.labelCitizenIdNumber.Text = "מס' זהות:"
        Me.labelCitizenIdNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelBusinessName
        '
        Me.labelBusinessName.AutoSize = True
        Me.labelBusinessName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelBusinessName.Location = New System.Drawing.Point(587, 21)
        Me.labelBusinessName.Name = "labelBusinessName"
        Me.labelBusinessName.Size = New System.Drawing.Size(69, 13)
        Me.labelBusinessName.TabIndex = 0
        Me.labelBusinessName.Text = "שם המעסיק:"
        Me.labelBusinessName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxYear
        '
        Me.textBoxYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxYear.Location = New System.Drawing.Point(547, 125)
        Me.textBoxYear.Name = "textBoxYear"
        Me.textBoxYear.ReadOnly = True
        Me.textBoxYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxYear.Size = New System.Drawing.Size(34, 20)
        Me.textBoxYear.TabIndex = 2
        Me.textBoxYear.Text = "9999"
        Me.textBoxYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'labelNumber
        '
        Me.labelNumber.AutoSize = True
        Me.labelNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelNumber.Location = New System.Drawing.Point(350, 128)
        Me.labelNumber.Name = "labelNumber"
        Me.labelNumber.Size = New System.Drawing.Size(48, 13)
        Me.labelNumber.TabIndex = 5
        Me.labelNumber.Text = "מס' דוח:"
        Me.labelNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxCode
        '
        Me.textBoxCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxCode.Location = New System.Drawing.Point(403, 125)
        Me.textBoxCode.Name = "textBoxCode"
        Me.textBoxCode.ReadOnly = True
        Me.textBoxCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxCode.Size = New System.Drawing.Size(20, 20)
        Me.textBoxCode.TabIndex = 4
        Me.textBoxCode.Text = "99"
        Me.textBoxCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'textBoxNumber
        '
        Me.textBoxNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxNumber.Location = New System.Drawing.Point(328, 125)
        Me.textBoxNumber.Name = "textBoxNumber"
        Me.textBoxNumber.ReadOnly = True
        Me.textBoxNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxNumber.Size = New System.Drawing.Size(20, 20)
        Me.textBoxNumber.TabIndex = 6
        Me.textBoxNumber.Text = "99"
        Me.textBoxNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'textBoxMonth
        '
        Me.textBoxMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxMonth.Location = New System.Drawing.Point(489, 125)
        Me.textBoxMonth.Name = "textBoxMonth"
        Me.textBoxMonth.ReadOnly = True
        Me.textBoxMonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxMonth.Size = New System.Drawing.Size(20, 20)
        Me.textBoxMonth.TabIndex = 2
        Me.textBoxMonth.Text = "99"
        Me.textBoxMonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'labelCode
        '
        Me.labelCode.AutoSize = True
        Me.labelCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelCode.Location = New System.Drawing.Point(425, 128)
        Me.labelCode.Name = "labelCode"
        Me.labelCode.Size = New System.Drawing.Size(61, 13)
        Me.labelCode.TabIndex = 3
        Me.labelCode.Text = "קוד דיווח:"
        Me.labelCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelYear
        '
        Me.labelYear.AutoSize = True
        Me.labelYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelYear.Location = New System.Drawing.Point(587, 128)
        Me.labelYear.Name = "labelYear"
        Me.labelYear.Size = New System.Drawing.Size(63, 13)
        Me.labelYear.TabIndex = 0
        Me.labelYear.Text = "שנת דיווח:"
        Me.labelYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelMonth
        '
        Me.labelMonth.AutoSize = True
        Me.labelMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelMonth.Location = New System.Drawing.Point(510, 128)
        Me.labelMonth.Name = "labelMonth"
        Me.labelMonth.Size = New System.Drawing.Size(38, 13)
        Me.labelMonth.TabIndex = 0
        Me.labelMonth.Text = "חודש:"
        Me.labelMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'printButton
        '
        Me.printButton.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.printButton.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.printButton.Location = New System.Drawing.Point(3, 4)
        Me.printButton.Name = "printButton"
        Me.printButton.Size = New System.Drawing.Size(52, 20)
        Me.printButton.TabIndex = 101
        Me.printButton.Text = "הדפס"
        Me.printButton.UseVisualStyleBackColor = False
        '
        'pictureBtlReceiptLogo
        '
        Me.pictureBtlReceiptLogo.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pictureBtlReceiptLogo.Image = My.Resources.Resources.ZalnoliaReceiptLogo
        Me.pictureBtlReceiptLogo.Location = New System.Drawing.Point(8, -2)
        Me.pictureBtlReceiptLogo.Name = "pictureBtlReceiptLogo"
        Me.pictureBtlReceiptLogo.Size = New System.Drawing.Size(668, 67)
        Me.pictureBtlReceiptLogo.TabIndex = 100
        Me.pictureBtlReceiptLogo.TabStop = False
        '
        'Receipt100Form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ClientSize = New System.Drawing.Size(684, 382)
        Me.Controls.Add(Me.groupBoxReportReceipt)
        Me.Controls.Add(Me.printButton)
        Me.Controls.Add(Me.pictureBtlReceiptLogo)
        Me.Name = "Receipt100Form"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "אישור למדווח"
        Me.groupBoxReportReceipt.ResumeLayout(False)
        Me.groupBoxReportReceipt.PerformLayout()
        CType(Me.pictureBtlReceiptLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents textClientReference As System.Windows.Forms.TextBox
    Private WithEvents labelClientReference As System.Windows.Forms.Label
    Private WithEvents groupBoxReportReceipt As System.Windows.Forms.GroupBox
    Private WithEvents textBoxNumberFoMonths As System.Windows.Forms.TextBox
    Private WithEvents labelNumberFoMonths As System.Windows.Forms.Label
    Private WithEvents textBoxLastMonth As System.Windows.Forms.TextBox
    Private WithEvents labelLastMonth As System.Windows.Forms.Label
    Private WithEvents textBoxFirstMonth As System.Windows.Forms.TextBox
    Private WithEvents labelFirstMonth As System.Windows.Forms.Label
    Private WithEvents textBoxFirstNameLatin As System.Windows.Forms.TextBox
    Private WithEvents labelFirstNameLatin As System.Windows.Forms.Label
    Private WithEvents textBoxLastNameLatin As System.Windows.Forms.TextBox
    Private WithEvents textBoxPassportId As System.Windows.Forms.TextBox
    Private WithEvents labelPassportId As System.Windows.Forms.Label
    Private WithEvents labelFirstName As System.Windows.Forms.Label
    Private WithEvents textBoxFirstName As System.Windows.Forms.TextBox
    Private WithEvents textBoxLastName As System.Windows.Forms.TextBox
    Private WithEvents textBoxCitizenIdNumber As System.Windows.Forms.TextBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents labelNote As System.Windows.Forms.Label
    Private WithEvents textBoxNote As System.Windows.Forms.TextBox
    Private WithEvents textBoxIdNumber As System.Windows.Forms.TextBox
    Private WithEvents labelFormReference As System.Windows.Forms.Label
    Private WithEvents textBoxFormName As System.Windows.Forms.TextBox
    Private WithEvents textBoxFormReference As System.Windows.Forms.TextBox
    Private WithEvents textBoxBusinessName As System.Windows.Forms.TextBox
    Private WithEvents labelReportDate As System.Windows.Forms.Label
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents labelIdNumber As System.Windows.Forms.Label
    Private WithEvents textBoxReportDate As System.Windows.Forms.TextBox
    Private WithEvents labelFormName As System.Windows.Forms.Label
    Private WithEvents labelLastNameLatin As System.Windows.Forms.Label
    Private WithEvents labelLastName As System.Windows.Forms.Label
    Private WithEvents labelCitizenIdNumber As System.Windows.Forms.Label
    Private WithEvents labelBusinessName As System.Windows.Forms.Label
    Private WithEvents textBoxYear As System.Windows.Forms.TextBox
    Private WithEvents labelNumber As System.Windows.Forms.Label
    Private WithEvents textBoxCode As System.Windows.Forms.TextBox
    Private WithEvents textBoxNumber As System.Windows.Forms.TextBox
    Private WithEvents textBoxMonth As System.Windows.Forms.TextBox
    Private WithEvents labelCode As System.Windows.Forms.Label
    Private WithEvents labelYear As System.Windows.Forms.Label
    Private WithEvents labelMonth As System.Windows.Forms.Label
    Private WithEvents pictureBtlReceiptLogo As System.Windows.Forms.PictureBox
    Private WithEvents printButton As System.Windows.Forms.Button
End Class
