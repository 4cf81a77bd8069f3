<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Receipt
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Receipt))
        Me.groupBoxReportReceipt = New System.Windows.Forms.GroupBox()
        Me.textBoxReceiptFileName = New System.Windows.Forms.TextBox()
        Me.labelBarCode = New System.Windows.Forms.Label()
        Me.textBoxBarCodeNote2 = New System.Windows.Forms.TextBox()
        Me.label124 = New System.Windows.Forms.Label()
        Me.textBoxBarCodeNote = New System.Windows.Forms.TextBox()
        Me.pictureBarCode = New System.Windows.Forms.PictureBox()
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
        Me.labelAmount = New System.Windows.Forms.Label()
        Me.labelBusinessName = New System.Windows.Forms.Label()
        Me.textBoxAmount = New System.Windows.Forms.TextBox()
        Me.textBoxYear = New System.Windows.Forms.TextBox()
        Me.labelNumber = New System.Windows.Forms.Label()
        Me.textBoxCode = New System.Windows.Forms.TextBox()
        Me.textBoxNumber = New System.Windows.Forms.TextBox()
        Me.textBoxMonth = New System.Windows.Forms.TextBox()
        Me.labelCode = New System.Windows.Forms.Label()
        Me.labelYear = New System.Windows.Forms.Label()
        Me.labelMonth = New System.Windows.Forms.Label()
        Me.textBoxRestOfPayments = New System.Windows.Forms.TextBox()
        Me.groupBoxCredit = New System.Windows.Forms.GroupBox()
        Me.labelCreditErrorDescription = New System.Windows.Forms.Label()
        Me.textBoxEveryPaymentAmount = New System.Windows.Forms.TextBox()
        Me.textBoxCreditErrorDescription = New System.Windows.Forms.TextBox()
        Me.textBoxOnerName = New System.Windows.Forms.TextBox()
        Me.labelNumberOfPayments = New System.Windows.Forms.Label()
        Me.labelPaymentsCodeDescription = New System.Windows.Forms.Label()
        Me.labelEveryPaymentAmount = New System.Windows.Forms.Label()
        Me.textBoxNumberOfPayments = New System.Windows.Forms.TextBox()
        Me.textBoxPaymentsCodeDescription = New System.Windows.Forms.TextBox()
        Me.labelCardPaymentDate = New System.Windows.Forms.Label()
        Me.textBoxCardPaymentDate = New System.Windows.Forms.TextBox()
        Me.labelCardPayment = New System.Windows.Forms.Label()
        Me.textBoxCardPayment = New System.Windows.Forms.TextBox()
        Me.labelRestOfPayments = New System.Windows.Forms.Label()
        Me.labelFirstPayment = New System.Windows.Forms.Label()
        Me.labelMonthYear = New System.Windows.Forms.Label()
        Me.textBoxFirstPayment = New System.Windows.Forms.TextBox()
        Me.textBoxMonthYear = New System.Windows.Forms.TextBox()
        Me.labelOnerId = New System.Windows.Forms.Label()
        Me.textBoxOnerId = New System.Windows.Forms.TextBox()
        Me.labelCreditCardNo = New System.Windows.Forms.Label()
        Me.textBoxCreditCardNo = New System.Windows.Forms.TextBox()
        Me.labelBTLPaymentReference = New System.Windows.Forms.Label()
        Me.labelClientReference = New System.Windows.Forms.Label()
        Me.textBoxBTLPaymentReference = New System.Windows.Forms.TextBox()
        Me.textBoxClientReference = New System.Windows.Forms.TextBox()
        Me.labelCreditPaymentReference = New System.Windows.Forms.Label()
        Me.textBoxCreditPaymentReference = New System.Windows.Forms.TextBox()
        Me.labelCreditCardCompanyName = New System.Windows.Forms.Label()
        Me.textBoxCreditCardCompanyName = New System.Windows.Forms.TextBox()
        Me.labelBankPayment = New System.Windows.Forms.Label()
        Me.textBoxAccountNo = New System.Windows.Forms.TextBox()
        Me.printButton = New System.Windows.Forms.Button()
        Me.textBoxBankPayment = New System.Windows.Forms.TextBox()
        Me.groupBoxBank = New System.Windows.Forms.GroupBox()
        Me.labelBankPaymentDate = New System.Windows.Forms.Label()
        Me.textBoxBankPaymentDate = New System.Windows.Forms.TextBox()
        Me.labeltextAccountNo = New System.Windows.Forms.Label()
        Me.textBoxD = New System.Windows.Forms.TextBox()
        Me.pictureBtlReceiptLogo = New System.Windows.Forms.PictureBox()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.displayButton = New System.Windows.Forms.Button()
        Me.groupBoxReportReceipt.SuspendLayout()
        CType(Me.pictureBarCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBoxCredit.SuspendLayout()
        Me.groupBoxBank.SuspendLayout()
        CType(Me.pictureBtlReceiptLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'groupBoxReportReceipt
        '
        Me.groupBoxReportReceipt.Controls.Add(Me.textBoxReceiptFileName)
        Me.groupBoxReportReceipt.Controls.Add(Me.labelBarCode)
        Me.groupBoxReportReceipt.Controls.Add(Me.textBoxBarCodeNote2)
        Me.groupBoxReportReceipt.Controls.Add(Me.label124)
        Me.groupBoxReportReceipt.Controls.Add(Me.textBoxBarCodeNote)
        Me.groupBoxReportReceipt.Controls.Add(Me.pictureBarCode)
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
        Me.groupBoxReportReceipt.Controls.Add(Me.labelAmount)
        Me.groupBoxReportReceipt.Controls.Add(Me.labelBusinessName)
        Me.groupBoxReportReceipt.Controls.Add(Me.textBoxAmount)
        Me.groupBoxReportReceipt.Controls.Add(Me.textBoxYear)
        Me.groupBoxReportReceipt.Controls.Add(Me.labelNumber)
        Me.groupBoxReportReceipt.Controls.Add(Me.textBoxCode)
        Me.groupBoxReportReceipt.Controls.Add(Me.textBoxNumber)
        Me.groupBoxReportReceipt.Controls.Add(Me.textBoxMonth)
        Me.groupBoxReportReceipt.Controls.Add(Me.labelCode)
        Me.groupBoxReportReceipt.Controls.Add(Me.labelYear)
        Me.groupBoxReportReceipt.Controls.Add(Me.labelMonth)
        Me.groupBoxReportReceipt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.groupBoxReportReceipt.Location = New System.Drawing.Point(8, 72)
        Me.groupBoxReportReceipt.Name = "groupBoxReportReceipt"
        Me.groupBoxReportReceipt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.groupBoxReportReceipt.Size = New System.Drawing.Size(668, 279)
        Me.groupBoxReportReceipt.TabIndex = 100
        Me.groupBoxReportReceipt.TabStop = False
        Me.groupBoxReportReceipt.Text = "אישור דיווח לביטוח לאומי"
        '
        'textBoxReceiptFileName
        '
        Me.textBoxReceiptFileName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxReceiptFileName.Location = New System.Drawing.Point(321, 253)
        Me.textBoxReceiptFileName.Name = "textBoxReceiptFileName"
        Me.textBoxReceiptFileName.ReadOnly = True
        Me.textBoxReceiptFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxReceiptFileName.Size = New System.Drawing.Size(162, 20)
        Me.textBoxReceiptFileName.TabIndex = 17
        Me.textBoxReceiptFileName.Text = "שם קובץ אישור דיווח"
        Me.textBoxReceiptFileName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.textBoxReceiptFileName.Visible = False
        '
        'labelBarCode
        '
        Me.labelBarCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.labelBarCode.AutoSize = True
        Me.labelBarCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelBarCode.Location = New System.Drawing.Point(22, 263)
        Me.labelBarCode.Name = "labelBarCode"
        Me.labelBarCode.Size = New System.Drawing.Size(199, 13)
        Me.labelBarCode.TabIndex = 11
        Me.labelBarCode.Text = "99999999999999999999999999999999"
        Me.labelBarCode.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'textBoxBarCodeNote2
        '
        Me.textBoxBarCodeNote2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.textBoxBarCodeNote2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxBarCodeNote2.Location = New System.Drawing.Point(16, 192)
        Me.textBoxBarCodeNote2.Multiline = True
        Me.textBoxBarCodeNote2.Name = "textBoxBarCodeNote2"
        Me.textBoxBarCodeNote2.ReadOnly = True
        Me.textBoxBarCodeNote2.Size = New System.Drawing.Size(292, 32)
        Me.textBoxBarCodeNote2.TabIndex = 102
        Me.textBoxBarCodeNote2.Text = "המסמך משמש קבלה רק לאחר הטבעת חותמת הקופה ו/או חתימת הפקיד"
        '
        'label124
        '
        Me.label124.AutoSize = True
        Me.label124.BackColor = System.Drawing.Color.DarkRed
        Me.label124.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.label124.ForeColor = System.Drawing.SystemColors.Control
        Me.label124.Location = New System.Drawing.Point(92, 240)
        Me.label124.Name = "label124"
        Me.label124.Size = New System.Drawing.Size(129, 16)
        Me.label124.TabIndex = 101
        Me.label124.Text = "הברקוד בשלבי פיתוח"
        '
        'textBoxBarCodeNote
        '
        Me.textBoxBarCodeNote.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.textBoxBarCodeNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxBarCodeNote.Location = New System.Drawing.Point(314, 192)
        Me.textBoxBarCodeNote.Multiline = True
        Me.textBoxBarCodeNote.Name = "textBoxBarCodeNote"
        Me.textBoxBarCodeNote.ReadOnly = True
        Me.textBoxBarCodeNote.Size = New System.Drawing.Size(348, 81)
        Me.textBoxBarCodeNote.TabIndex = 17
        Me.textBoxBarCodeNote.Text = resources.GetString("textBoxBarCodeNote.Text")
        '
        'pictureBarCode
        '
        Me.pictureBarCode.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pictureBarCode.Location = New System.Drawing.Point(16, 233)
        Me.pictureBarCode.Name = "pictureBarCode"
        Me.pictureBarCode.Size = New System.Drawing.Size(268, 31)
        Me.pictureBarCode.TabIndex = 100
        Me.pictureBarCode.TabStop = False
        Me.pictureBarCode.Tag = ""
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.label1.Location = New System.Drawing.Point(587, 141)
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
        Me.labelNote.Location = New System.Drawing.Point(603, 128)
        Me.labelNote.Name = "labelNote"
        Me.labelNote.Size = New System.Drawing.Size(39, 13)
        Me.labelNote.TabIndex = 11
        Me.labelNote.Text = "הערות"
        Me.labelNote.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxNote
        '
        Me.textBoxNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxNote.Location = New System.Drawing.Point(19, 125)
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
        Me.labelFormReference.Location = New System.Drawing.Point(587, 102)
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
        Me.textBoxFormReference.Location = New System.Drawing.Point(19, 99)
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
        Me.labelReportDate.Location = New System.Drawing.Point(132, 76)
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
        Me.label2.Size = New System.Drawing.Size(22, 7)
        Me.label2.TabIndex = 0
        Me.label2.Text = "v1.54"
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
        Me.textBoxReportDate.Location = New System.Drawing.Point(18, 73)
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
        'labelAmount
        '
        Me.labelAmount.AutoSize = True
        Me.labelAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelAmount.Location = New System.Drawing.Point(273, 76)
        Me.labelAmount.Name = "labelAmount"
        Me.labelAmount.Size = New System.Drawing.Size(52, 13)
        Me.labelAmount.TabIndex = 7
        Me.labelAmount.Text = "לתשלום:"
        Me.labelAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'textBoxAmount
        '
        Me.textBoxAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxAmount.Location = New System.Drawing.Point(177, 73)
        Me.textBoxAmount.Name = "textBoxAmount"
        Me.textBoxAmount.ReadOnly = True
        Me.textBoxAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxAmount.Size = New System.Drawing.Size(93, 20)
        Me.textBoxAmount.TabIndex = 8
        Me.textBoxAmount.Text = "99,999,999.00"
        Me.textBoxAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'textBoxYear
        '
        Me.textBoxYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxYear.Location = New System.Drawing.Point(547, 73)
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
        Me.labelNumber.Location = New System.Drawing.Point(350, 76)
        Me.labelNumber.Name = "labelNumber"
        Me.labelNumber.Size = New System.Drawing.Size(48, 13)
        Me.labelNumber.TabIndex = 5
        Me.labelNumber.Text = "מס' דוח:"
        Me.labelNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxCode
        '
        Me.textBoxCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxCode.Location = New System.Drawing.Point(403, 73)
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
        Me.textBoxNumber.Location = New System.Drawing.Point(328, 73)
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
        Me.textBoxMonth.Location = New System.Drawing.Point(489, 73)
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
        Me.labelCode.Location = New System.Drawing.Point(425, 76)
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
        Me.labelYear.Location = New System.Drawing.Point(587, 76)
        Me.labelYear.Name = "labelYear"
        Me.labelYear.Size = New System.Drawing.Size(31, 13)
        Me.labelYear.TabIndex = 0
        Me.labelYear.Text = "שנה:"
        Me.labelYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelMonth
        '
        Me.labelMonth.AutoSize = True
        Me.labelMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelMonth.Location = New System.Drawing.Point(510, 76)
        Me.labelMonth.Name = "labelMonth"
        Me.labelMonth.Size = New System.Drawing.Size(38, 13)
        Me.labelMonth.TabIndex = 0
        Me.labelMonth.Text = "חודש:"
        Me.labelMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxRestOfPayments
        '
        Me.textBoxRestOfPayments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxRestOfPayments.Location = New System.Drawing.Point(19, 74)
        Me.textBoxRestOfPayments.Name = "textBoxRestOfPayments"
        Me.textBoxRestOfPayments.ReadOnly = True
        Me.textBoxRestOfPayments.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxRestOfPayments.Size = New System.Drawing.Size(93, 20)
        Me.textBoxRestOfPayments.TabIndex = 16
        Me.textBoxRestOfPayments.Text = "99,999,999.00"
        Me.textBoxRestOfPayments.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'groupBoxCredit
        '
        Me.groupBoxCredit.Controls.Add(Me.textBoxRestOfPayments)
        Me.groupBoxCredit.Controls.Add(Me.labelCreditErrorDescription)
        Me.groupBoxCredit.Controls.Add(Me.textBoxEveryPaymentAmount)
        Me.groupBoxCredit.Controls.Add(Me.textBoxCreditErrorDescription)
        Me.groupBoxCredit.Controls.Add(Me.textBoxOnerName)
        Me.groupBoxCredit.Controls.Add(Me.labelNumberOfPayments)
        Me.groupBoxCredit.Controls.Add(Me.labelPaymentsCodeDescription)
        Me.groupBoxCredit.Controls.Add(Me.labelEveryPaymentAmount)
        Me.groupBoxCredit.Controls.Add(Me.textBoxNumberOfPayments)
        Me.groupBoxCredit.Controls.Add(Me.textBoxPaymentsCodeDescription)
        Me.groupBoxCredit.Controls.Add(Me.labelCardPaymentDate)
        Me.groupBoxCredit.Controls.Add(Me.textBoxCardPaymentDate)
        Me.groupBoxCredit.Controls.Add(Me.labelCardPayment)
        Me.groupBoxCredit.Controls.Add(Me.textBoxCardPayment)
        Me.groupBoxCredit.Controls.Add(Me.labelRestOfPayments)
        Me.groupBoxCredit.Controls.Add(Me.labelFirstPayment)
        Me.groupBoxCredit.Controls.Add(Me.labelMonthYear)
        Me.groupBoxCredit.Controls.Add(Me.textBoxFirstPayment)
        Me.groupBoxCredit.Controls.Add(Me.textBoxMonthYear)
        Me.groupBoxCredit.Controls.Add(Me.labelOnerId)
        Me.groupBoxCredit.Controls.Add(Me.textBoxOnerId)
        Me.groupBoxCredit.Controls.Add(Me.labelCreditCardNo)
        Me.groupBoxCredit.Controls.Add(Me.textBoxCreditCardNo)
        Me.groupBoxCredit.Controls.Add(Me.labelBTLPaymentReference)
        Me.groupBoxCredit.Controls.Add(Me.labelClientReference)
        Me.groupBoxCredit.Controls.Add(Me.textBoxBTLPaymentReference)
        Me.groupBoxCredit.Controls.Add(Me.textBoxClientReference)
        Me.groupBoxCredit.Controls.Add(Me.labelCreditPaymentReference)
        Me.groupBoxCredit.Controls.Add(Me.textBoxCreditPaymentReference)
        Me.groupBoxCredit.Controls.Add(Me.labelCreditCardCompanyName)
        Me.groupBoxCredit.Controls.Add(Me.textBoxCreditCardCompanyName)
        Me.groupBoxCredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.groupBoxCredit.Location = New System.Drawing.Point(8, 356)
        Me.groupBoxCredit.Name = "groupBoxCredit"
        Me.groupBoxCredit.Size = New System.Drawing.Size(668, 203)
        Me.groupBoxCredit.TabIndex = 102
        Me.groupBoxCredit.TabStop = False
        Me.groupBoxCredit.Text = "אישור פרטי התשלום בכרטיס אשראי"
        '
        'labelCreditErrorDescription
        '
        Me.labelCreditErrorDescription.AutoSize = True
        Me.labelCreditErrorDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelCreditErrorDescription.Location = New System.Drawing.Point(580, 155)
        Me.labelCreditErrorDescription.Name = "labelCreditErrorDescription"
        Me.labelCreditErrorDescription.Size = New System.Drawing.Size(74, 13)
        Me.labelCreditErrorDescription.TabIndex = 11
        Me.labelCreditErrorDescription.Text = "תאור שגיאה:"
        Me.labelCreditErrorDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxEveryPaymentAmount
        '
        Me.textBoxEveryPaymentAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxEveryPaymentAmount.Location = New System.Drawing.Point(468, 74)
        Me.textBoxEveryPaymentAmount.Name = "textBoxEveryPaymentAmount"
        Me.textBoxEveryPaymentAmount.ReadOnly = True
        Me.textBoxEveryPaymentAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxEveryPaymentAmount.Size = New System.Drawing.Size(89, 20)
        Me.textBoxEveryPaymentAmount.TabIndex = 16
        Me.textBoxEveryPaymentAmount.Text = "99,999,999.00"
        Me.textBoxEveryPaymentAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'textBoxCreditErrorDescription
        '
        Me.textBoxCreditErrorDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxCreditErrorDescription.Location = New System.Drawing.Point(19, 155)
        Me.textBoxCreditErrorDescription.Multiline = True
        Me.textBoxCreditErrorDescription.Name = "textBoxCreditErrorDescription"
        Me.textBoxCreditErrorDescription.ReadOnly = True
        Me.textBoxCreditErrorDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.textBoxCreditErrorDescription.Size = New System.Drawing.Size(555, 39)
        Me.textBoxCreditErrorDescription.TabIndex = 12
        Me.textBoxCreditErrorDescription.Text = "?"
        '
        'textBoxOnerName
        '
        Me.textBoxOnerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxOnerName.Location = New System.Drawing.Point(317, 46)
        Me.textBoxOnerName.Name = "textBoxOnerName"
        Me.textBoxOnerName.ReadOnly = True
        Me.textBoxOnerName.Size = New System.Drawing.Size(130, 20)
        Me.textBoxOnerName.TabIndex = 15
        Me.textBoxOnerName.Text = "שם העל הכרטיס"
        '
        'labelNumberOfPayments
        '
        Me.labelNumberOfPayments.AutoSize = True
        Me.labelNumberOfPayments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelNumberOfPayments.Location = New System.Drawing.Point(48, 49)
        Me.labelNumberOfPayments.Name = "labelNumberOfPayments"
        Me.labelNumberOfPayments.Size = New System.Drawing.Size(76, 13)
        Me.labelNumberOfPayments.TabIndex = 13
        Me.labelNumberOfPayments.Text = "מס' תשלומים:"
        Me.labelNumberOfPayments.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelPaymentsCodeDescription
        '
        Me.labelPaymentsCodeDescription.AutoSize = True
        Me.labelPaymentsCodeDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelPaymentsCodeDescription.Location = New System.Drawing.Point(238, 49)
        Me.labelPaymentsCodeDescription.Name = "labelPaymentsCodeDescription"
        Me.labelPaymentsCodeDescription.Size = New System.Drawing.Size(73, 13)
        Me.labelPaymentsCodeDescription.TabIndex = 13
        Me.labelPaymentsCodeDescription.Text = "צורת תשלום:"
        Me.labelPaymentsCodeDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelEveryPaymentAmount
        '
        Me.labelEveryPaymentAmount.AutoSize = True
        Me.labelEveryPaymentAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelEveryPaymentAmount.Location = New System.Drawing.Point(565, 77)
        Me.labelEveryPaymentAmount.Name = "labelEveryPaymentAmount"
        Me.labelEveryPaymentAmount.Size = New System.Drawing.Size(91, 13)
        Me.labelEveryPaymentAmount.TabIndex = 13
        Me.labelEveryPaymentAmount.Text = "סכום כל תשלום:"
        Me.labelEveryPaymentAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxNumberOfPayments
        '
        Me.textBoxNumberOfPayments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxNumberOfPayments.Location = New System.Drawing.Point(19, 46)
        Me.textBoxNumberOfPayments.Name = "textBoxNumberOfPayments"
        Me.textBoxNumberOfPayments.ReadOnly = True
        Me.textBoxNumberOfPayments.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxNumberOfPayments.Size = New System.Drawing.Size(22, 20)
        Me.textBoxNumberOfPayments.TabIndex = 14
        Me.textBoxNumberOfPayments.Text = "99"
        Me.textBoxNumberOfPayments.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'textBoxPaymentsCodeDescription
        '
        Me.textBoxPaymentsCodeDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxPaymentsCodeDescription.Location = New System.Drawing.Point(130, 46)
        Me.textBoxPaymentsCodeDescription.Name = "textBoxPaymentsCodeDescription"
        Me.textBoxPaymentsCodeDescription.ReadOnly = True
        Me.textBoxPaymentsCodeDescription.Size = New System.Drawing.Size(107, 20)
        Me.textBoxPaymentsCodeDescription.TabIndex = 14
        Me.textBoxPaymentsCodeDescription.Text = "קרדיט"
        '
        'labelCardPaymentDate
        '
        Me.labelCardPaymentDate.AutoSize = True
        Me.labelCardPaymentDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelCardPaymentDate.Location = New System.Drawing.Point(340, 132)
        Me.labelCardPaymentDate.Name = "labelCardPaymentDate"
        Me.labelCardPaymentDate.Size = New System.Drawing.Size(81, 13)
        Me.labelCardPaymentDate.TabIndex = 13
        Me.labelCardPaymentDate.Text = "תאריך תשלום:"
        Me.labelCardPaymentDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxCardPaymentDate
        '
        Me.textBoxCardPaymentDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxCardPaymentDate.Location = New System.Drawing.Point(220, 129)
        Me.textBoxCardPaymentDate.Name = "textBoxCardPaymentDate"
        Me.textBoxCardPaymentDate.ReadOnly = True
        Me.textBoxCardPaymentDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxCardPaymentDate.Size = New System.Drawing.Size(115, 20)
        Me.textBoxCardPaymentDate.TabIndex = 14
        Me.textBoxCardPaymentDate.Text = "99/99/9999 99:99:99"
        Me.textBoxCardPaymentDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelCardPayment
        '
        Me.labelCardPayment.AutoSize = True
        Me.labelCardPayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelCardPayment.Location = New System.Drawing.Point(116, 132)
        Me.labelCardPayment.Name = "labelCardPayment"
        Me.labelCardPayment.Size = New System.Drawing.Size(83, 13)
        Me.labelCardPayment.TabIndex = 13
        Me.labelCardPayment.Text = "הסכום ששולם:"
        Me.labelCardPayment.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxCardPayment
        '
        Me.textBoxCardPayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxCardPayment.Location = New System.Drawing.Point(19, 129)
        Me.textBoxCardPayment.Name = "textBoxCardPayment"
        Me.textBoxCardPayment.ReadOnly = True
        Me.textBoxCardPayment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxCardPayment.Size = New System.Drawing.Size(91, 20)
        Me.textBoxCardPayment.TabIndex = 14
        Me.textBoxCardPayment.Text = "99,999,999.00"
        Me.textBoxCardPayment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelRestOfPayments
        '
        Me.labelRestOfPayments.AutoSize = True
        Me.labelRestOfPayments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelRestOfPayments.Location = New System.Drawing.Point(118, 77)
        Me.labelRestOfPayments.Name = "labelRestOfPayments"
        Me.labelRestOfPayments.Size = New System.Drawing.Size(114, 13)
        Me.labelRestOfPayments.TabIndex = 13
        Me.labelRestOfPayments.Text = "סכום יתר התשלומים:"
        Me.labelRestOfPayments.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelFirstPayment
        '
        Me.labelFirstPayment.AutoSize = True
        Me.labelFirstPayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelFirstPayment.Location = New System.Drawing.Point(369, 77)
        Me.labelFirstPayment.Name = "labelFirstPayment"
        Me.labelFirstPayment.Size = New System.Drawing.Size(81, 13)
        Me.labelFirstPayment.TabIndex = 13
        Me.labelFirstPayment.Text = "תשלום ראשון:"
        Me.labelFirstPayment.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelMonthYear
        '
        Me.labelMonthYear.AutoSize = True
        Me.labelMonthYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelMonthYear.Location = New System.Drawing.Point(386, 23)
        Me.labelMonthYear.Name = "labelMonthYear"
        Me.labelMonthYear.Size = New System.Drawing.Size(36, 13)
        Me.labelMonthYear.TabIndex = 13
        Me.labelMonthYear.Text = "תוקף:"
        Me.labelMonthYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxFirstPayment
        '
        Me.textBoxFirstPayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxFirstPayment.Location = New System.Drawing.Point(265, 74)
        Me.textBoxFirstPayment.Name = "textBoxFirstPayment"
        Me.textBoxFirstPayment.ReadOnly = True
        Me.textBoxFirstPayment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxFirstPayment.Size = New System.Drawing.Size(88, 20)
        Me.textBoxFirstPayment.TabIndex = 14
        Me.textBoxFirstPayment.Text = "99,999,999.00"
        Me.textBoxFirstPayment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'textBoxMonthYear
        '
        Me.textBoxMonthYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxMonthYear.Location = New System.Drawing.Point(328, 20)
        Me.textBoxMonthYear.Name = "textBoxMonthYear"
        Me.textBoxMonthYear.ReadOnly = True
        Me.textBoxMonthYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxMonthYear.Size = New System.Drawing.Size(52, 20)
        Me.textBoxMonthYear.TabIndex = 14
        Me.textBoxMonthYear.Text = "תוקף כרטיס"
        Me.textBoxMonthYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'labelOnerId
        '
        Me.labelOnerId.AutoSize = True
        Me.labelOnerId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelOnerId.Location = New System.Drawing.Point(532, 49)
        Me.labelOnerId.Name = "labelOnerId"
        Me.labelOnerId.Size = New System.Drawing.Size(124, 13)
        Me.labelOnerId.TabIndex = 13
        Me.labelOnerId.Text = "זהות ושם בעל הכרטיס:"
        Me.labelOnerId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxOnerId
        '
        Me.textBoxOnerId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxOnerId.Location = New System.Drawing.Point(453, 46)
        Me.textBoxOnerId.Name = "textBoxOnerId"
        Me.textBoxOnerId.ReadOnly = True
        Me.textBoxOnerId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxOnerId.Size = New System.Drawing.Size(68, 20)
        Me.textBoxOnerId.TabIndex = 14
        Me.textBoxOnerId.Text = "999999999"
        Me.textBoxOnerId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'labelCreditCardNo
        '
        Me.labelCreditCardNo.AutoSize = True
        Me.labelCreditCardNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelCreditCardNo.Location = New System.Drawing.Point(584, 22)
        Me.labelCreditCardNo.Name = "labelCreditCardNo"
        Me.labelCreditCardNo.Size = New System.Drawing.Size(72, 13)
        Me.labelCreditCardNo.TabIndex = 13
        Me.labelCreditCardNo.Text = "כרטיס מספר:"
        Me.labelCreditCardNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxCreditCardNo
        '
        Me.textBoxCreditCardNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxCreditCardNo.Location = New System.Drawing.Point(425, 19)
        Me.textBoxCreditCardNo.Name = "textBoxCreditCardNo"
        Me.textBoxCreditCardNo.ReadOnly = True
        Me.textBoxCreditCardNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxCreditCardNo.Size = New System.Drawing.Size(153, 20)
        Me.textBoxCreditCardNo.TabIndex = 14
        Me.textBoxCreditCardNo.Text = "מספר כרטיס"
        Me.textBoxCreditCardNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'labelBTLPaymentReference
        '
        Me.labelBTLPaymentReference.AutoSize = True
        Me.labelBTLPaymentReference.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelBTLPaymentReference.Location = New System.Drawing.Point(150, 103)
        Me.labelBTLPaymentReference.Name = "labelBTLPaymentReference"
        Me.labelBTLPaymentReference.Size = New System.Drawing.Size(82, 13)
        Me.labelBTLPaymentReference.TabIndex = 13
        Me.labelBTLPaymentReference.Text = "אסמכתת בט""ל:"
        Me.labelBTLPaymentReference.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelClientReference
        '
        Me.labelClientReference.AutoSize = True
        Me.labelClientReference.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelClientReference.Location = New System.Drawing.Point(359, 103)
        Me.labelClientReference.Name = "labelClientReference"
        Me.labelClientReference.Size = New System.Drawing.Size(93, 13)
        Me.labelClientReference.TabIndex = 13
        Me.labelClientReference.Text = "אסמכתת המשלם:"
        Me.labelClientReference.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxBTLPaymentReference
        '
        Me.textBoxBTLPaymentReference.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxBTLPaymentReference.Location = New System.Drawing.Point(19, 100)
        Me.textBoxBTLPaymentReference.Name = "textBoxBTLPaymentReference"
        Me.textBoxBTLPaymentReference.ReadOnly = True
        Me.textBoxBTLPaymentReference.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxBTLPaymentReference.Size = New System.Drawing.Size(126, 20)
        Me.textBoxBTLPaymentReference.TabIndex = 14
        Me.textBoxBTLPaymentReference.Text = "אסמכתת בט""ל"
        Me.textBoxBTLPaymentReference.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'textBoxClientReference
        '
        Me.textBoxClientReference.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxClientReference.Location = New System.Drawing.Point(239, 100)
        Me.textBoxClientReference.Name = "textBoxClientReference"
        Me.textBoxClientReference.ReadOnly = True
        Me.textBoxClientReference.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxClientReference.Size = New System.Drawing.Size(114, 20)
        Me.textBoxClientReference.TabIndex = 14
        Me.textBoxClientReference.Text = "אסמכתת המשלם"
        Me.textBoxClientReference.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelCreditPaymentReference
        '
        Me.labelCreditPaymentReference.AutoSize = True
        Me.labelCreditPaymentReference.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelCreditPaymentReference.Location = New System.Drawing.Point(564, 103)
        Me.labelCreditPaymentReference.Name = "labelCreditPaymentReference"
        Me.labelCreditPaymentReference.Size = New System.Drawing.Size(92, 13)
        Me.labelCreditPaymentReference.TabIndex = 13
        Me.labelCreditPaymentReference.Text = "אסמכתת אשראי:"
        Me.labelCreditPaymentReference.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxCreditPaymentReference
        '
        Me.textBoxCreditPaymentReference.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxCreditPaymentReference.Location = New System.Drawing.Point(468, 100)
        Me.textBoxCreditPaymentReference.Name = "textBoxCreditPaymentReference"
        Me.textBoxCreditPaymentReference.ReadOnly = True
        Me.textBoxCreditPaymentReference.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxCreditPaymentReference.Size = New System.Drawing.Size(89, 20)
        Me.textBoxCreditPaymentReference.TabIndex = 14
        Me.textBoxCreditPaymentReference.Text = "אסמכתת אשראי:"
        Me.textBoxCreditPaymentReference.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelCreditCardCompanyName
        '
        Me.labelCreditCardCompanyName.AutoSize = True
        Me.labelCreditCardCompanyName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelCreditCardCompanyName.Location = New System.Drawing.Point(224, 23)
        Me.labelCreditCardCompanyName.Name = "labelCreditCardCompanyName"
        Me.labelCreditCardCompanyName.Size = New System.Drawing.Size(102, 13)
        Me.labelCreditCardCompanyName.TabIndex = 13
        Me.labelCreditCardCompanyName.Text = "שם חברת האשראי:"
        Me.labelCreditCardCompanyName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxCreditCardCompanyName
        '
        Me.textBoxCreditCardCompanyName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxCreditCardCompanyName.Location = New System.Drawing.Point(19, 20)
        Me.textBoxCreditCardCompanyName.Name = "textBoxCreditCardCompanyName"
        Me.textBoxCreditCardCompanyName.ReadOnly = True
        Me.textBoxCreditCardCompanyName.Size = New System.Drawing.Size(199, 20)
        Me.textBoxCreditCardCompanyName.TabIndex = 14
        Me.textBoxCreditCardCompanyName.Text = "שם חברה"
        '
        'labelBankPayment
        '
        Me.labelBankPayment.AutoSize = True
        Me.labelBankPayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelBankPayment.Location = New System.Drawing.Point(116, 22)
        Me.labelBankPayment.Name = "labelBankPayment"
        Me.labelBankPayment.Size = New System.Drawing.Size(83, 13)
        Me.labelBankPayment.TabIndex = 13
        Me.labelBankPayment.Text = "הסכום ששולם:"
        Me.labelBankPayment.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxAccountNo
        '
        Me.textBoxAccountNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxAccountNo.Location = New System.Drawing.Point(434, 19)
        Me.textBoxAccountNo.Name = "textBoxAccountNo"
        Me.textBoxAccountNo.ReadOnly = True
        Me.textBoxAccountNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxAccountNo.Size = New System.Drawing.Size(141, 20)
        Me.textBoxAccountNo.TabIndex = 15
        Me.textBoxAccountNo.Text = "11-222-000-0000000000"
        Me.textBoxAccountNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'printButton
        '
        Me.printButton.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.printButton.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.printButton.Location = New System.Drawing.Point(3, 4)
        Me.printButton.Name = "printButton"
        Me.printButton.Size = New System.Drawing.Size(52, 20)
        Me.printButton.TabIndex = 104
        Me.printButton.Text = "הדפס"
        Me.printButton.UseVisualStyleBackColor = False
        '
        'textBoxBankPayment
        '
        Me.textBoxBankPayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxBankPayment.Location = New System.Drawing.Point(19, 19)
        Me.textBoxBankPayment.Name = "textBoxBankPayment"
        Me.textBoxBankPayment.ReadOnly = True
        Me.textBoxBankPayment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxBankPayment.Size = New System.Drawing.Size(91, 20)
        Me.textBoxBankPayment.TabIndex = 17
        Me.textBoxBankPayment.Text = "99,999,999.00"
        Me.textBoxBankPayment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'groupBoxBank
        '
        Me.groupBoxBank.Controls.Add(Me.textBoxAccountNo)
        Me.groupBoxBank.Controls.Add(Me.labelBankPayment)
        Me.groupBoxBank.Controls.Add(Me.textBoxBankPayment)
        Me.groupBoxBank.Controls.Add(Me.labelBankPaymentDate)
        Me.groupBoxBank.Controls.Add(Me.textBoxBankPaymentDate)
        Me.groupBoxBank.Controls.Add(Me.labeltextAccountNo)
        Me.groupBoxBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.groupBoxBank.Location = New System.Drawing.Point(8, 565)
        Me.groupBoxBank.Name = "groupBoxBank"
        Me.groupBoxBank.Size = New System.Drawing.Size(668, 50)
        Me.groupBoxBank.TabIndex = 103
        Me.groupBoxBank.TabStop = False
        Me.groupBoxBank.Text = "אישור פרטי תשלום בהרשאה לחיוב חשבון בנק"
        '
        'labelBankPaymentDate
        '
        Me.labelBankPaymentDate.AutoSize = True
        Me.labelBankPaymentDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelBankPaymentDate.Location = New System.Drawing.Point(340, 22)
        Me.labelBankPaymentDate.Name = "labelBankPaymentDate"
        Me.labelBankPaymentDate.Size = New System.Drawing.Size(81, 13)
        Me.labelBankPaymentDate.TabIndex = 13
        Me.labelBankPaymentDate.Text = "תאריך תשלום:"
        Me.labelBankPaymentDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxBankPaymentDate
        '
        Me.textBoxBankPaymentDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxBankPaymentDate.Location = New System.Drawing.Point(219, 19)
        Me.textBoxBankPaymentDate.Name = "textBoxBankPaymentDate"
        Me.textBoxBankPaymentDate.ReadOnly = True
        Me.textBoxBankPaymentDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxBankPaymentDate.Size = New System.Drawing.Size(115, 20)
        Me.textBoxBankPaymentDate.TabIndex = 16
        Me.textBoxBankPaymentDate.Text = "99/99/9999 99:99:99"
        Me.textBoxBankPaymentDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labeltextAccountNo
        '
        Me.labeltextAccountNo.AutoSize = True
        Me.labeltextAccountNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labeltextAccountNo.Location = New System.Drawing.Point(581, 22)
        Me.labeltextAccountNo.Name = "labeltextAccountNo"
        Me.labeltextAccountNo.Size = New System.Drawing.Size(73, 13)
        Me.labeltextAccountNo.TabIndex = 13
        Me.labeltextAccountNo.Text = "מספר חשבון:"
        Me.labeltextAccountNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxD
        '
        Me.textBoxD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxD.Location = New System.Drawing.Point(6, 524)
        Me.textBoxD.Name = "textBoxD"
        Me.textBoxD.ReadOnly = True
        Me.textBoxD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textBoxD.Size = New System.Drawing.Size(1, 20)
        Me.textBoxD.TabIndex = 105
        Me.textBoxD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pictureBtlReceiptLogo
        '
        Me.pictureBtlReceiptLogo.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pictureBtlReceiptLogo.Image = My.Resources.Resources.ZalnoliaReceiptLogo1
        Me.pictureBtlReceiptLogo.Location = New System.Drawing.Point(8, -1)
        Me.pictureBtlReceiptLogo.Name = "pictureBtlReceiptLogo"
        Me.pictureBtlReceiptLogo.Size = New System.Drawing.Size(668, 67)
        Me.pictureBtlReceiptLogo.TabIndex = 101
        Me.pictureBtlReceiptLogo.TabStop = False
        '
        'PrintDocument1
        '
        '
        'displayButton
        '
        Me.displayButton.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.displayButton.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.displayButton.Location = New System.Drawing.Point(61, 4)
        Me.displayButton.Name = "displayButton"
        Me.displayButton.Size = New System.Drawing.Size(119, 20)
        Me.displayButton.TabIndex = 106
        Me.displayButton.Text = "הצג אישור/שובר"
        Me.displayButton.UseVisualStyleBackColor = False
        '
        'Receipt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ClientSize = New System.Drawing.Size(684, 627)
        Me.Controls.Add(Me.displayButton)
        Me.Controls.Add(Me.printButton)
        Me.Controls.Add(Me.groupBoxReportReceipt)
        Me.Controls.Add(Me.groupBoxCredit)
        Me.Controls.Add(Me.pictureBtlReceiptLogo)
        Me.Controls.Add(Me.groupBoxBank)
        Me.Controls.Add(Me.textBoxD)
        Me.Name = "Receipt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "אישור למדווח"
        Me.groupBoxReportReceipt.ResumeLayout(False)
        Me.groupBoxReportReceipt.PerformLayout()
        CType(Me.pictureBarCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBoxCredit.ResumeLayout(False)
        Me.groupBoxCredit.PerformLayout()
        Me.groupBoxBank.ResumeLayout(False)
        Me.groupBoxBank.PerformLayout()
        CType(Me.pictureBtlReceiptLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents groupBoxReportReceipt As System.Windows.Forms.GroupBox
    Private WithEvents labelBarCode As System.Windows.Forms.Label
    Private WithEvents textBoxBarCodeNote2 As System.Windows.Forms.TextBox
    Private WithEvents label124 As System.Windows.Forms.Label
    Private WithEvents textBoxBarCodeNote As System.Windows.Forms.TextBox
    Private WithEvents pictureBarCode As System.Windows.Forms.PictureBox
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
    Private WithEvents labelAmount As System.Windows.Forms.Label
    Private WithEvents labelBusinessName As System.Windows.Forms.Label
    Private WithEvents textBoxAmount As System.Windows.Forms.TextBox
    Private WithEvents textBoxYear As System.Windows.Forms.TextBox
    Private WithEvents labelNumber As System.Windows.Forms.Label
    Private WithEvents textBoxCode As System.Windows.Forms.TextBox
    Private WithEvents textBoxNumber As System.Windows.Forms.TextBox
    Private WithEvents textBoxMonth As System.Windows.Forms.TextBox
    Private WithEvents labelCode As System.Windows.Forms.Label
    Private WithEvents labelYear As System.Windows.Forms.Label
    Private WithEvents labelMonth As System.Windows.Forms.Label
    Private WithEvents textBoxRestOfPayments As System.Windows.Forms.TextBox
    Private WithEvents groupBoxCredit As System.Windows.Forms.GroupBox
    Private WithEvents labelCreditErrorDescription As System.Windows.Forms.Label
    Private WithEvents textBoxEveryPaymentAmount As System.Windows.Forms.TextBox
    Private WithEvents textBoxCreditErrorDescription As System.Windows.Forms.TextBox
    Private WithEvents textBoxOnerName As System.Windows.Forms.TextBox
    Private WithEvents labelNumberOfPayments As System.Windows.Forms.Label
    Private WithEvents labelPaymentsCodeDescription As System.Windows.Forms.Label
    Private WithEvents labelEveryPaymentAmount As System.Windows.Forms.Label
    Private WithEvents textBoxNumberOfPayments As System.Windows.Forms.TextBox
    Private WithEvents textBoxPaymentsCodeDescription As System.Windows.Forms.TextBox
    Private WithEvents labelCardPaymentDate As System.Windows.Forms.Label
    Private WithEvents textBoxCardPaymentDate As System.Windows.Forms.TextBox
    Private WithEvents labelCardPayment As System.Windows.Forms.Label
    Private WithEvents textBoxCardPayment As System.Windows.Forms.TextBox
    Private WithEvents labelRestOfPayments As System.Windows.Forms.Label
    Private WithEvents labelFirstPayment As System.Windows.Forms.Label
    Private WithEvents labelMonthYear As System.Windows.Forms.Label
    Private WithEvents textBoxFirstPayment As System.Windows.Forms.TextBox
    Private WithEvents textBoxMonthYear As System.Windows.Forms.TextBox
    Private WithEvents labelOnerId As System.Windows.Forms.Label
    Private WithEvents textBoxOnerId As System.Windows.Forms.TextBox
    Private WithEvents labelCreditCardNo As System.Windows.Forms.Label
    Private WithEvents textBoxCreditCardNo As System.Windows.Forms.TextBox
    Private WithEvents labelBTLPaymentReference As System.Windows.Forms.Label
    Private WithEvents labelClientReference As System.Windows.Forms.Label
    Private WithEvents textBoxBTLPaymentReference As System.Windows.Forms.TextBox
    Private WithEvents textBoxClientReference As System.Windows.Forms.TextBox
    Private WithEvents labelCreditPaymentReference As System.Windows.Forms.Label
    Private WithEvents textBoxCreditPaymentReference As System.Windows.Forms.TextBox
    Private WithEvents labelCreditCardCompanyName As System.Windows.Forms.Label
    Private WithEvents textBoxCreditCardCompanyName As System.Windows.Forms.TextBox
    Private WithEvents pictureBtlReceiptLogo As System.Windows.Forms.PictureBox
    Private WithEvents labelBankPayment As System.Windows.Forms.Label
    Private WithEvents textBoxAccountNo As System.Windows.Forms.TextBox
    Private WithEvents textBoxBankPayment As System.Windows.Forms.TextBox
    Private WithEvents groupBoxBank As System.Windows.Forms.GroupBox
    Private WithEvents labelBankPaymentDate As System.Windows.Forms.Label
    Private WithEvents textBoxBankPaymentDate As System.Windows.Forms.TextBox
    Private WithEvents labeltextAccountNo As System.Windows.Forms.Label
    Private WithEvents textBoxD As System.Windows.Forms.TextBox
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents printButton As System.Windows.Forms.Button
    Private WithEvents displayButton As System.Windows.Forms.Button
    Private WithEvents textBoxReceiptFileName As System.Windows.Forms.TextBox
End Class
