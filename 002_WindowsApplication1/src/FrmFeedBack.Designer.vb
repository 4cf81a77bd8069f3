<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFeedBack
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
        Me.Feedback_New = New System.Windows.Forms.Button()
        Me.btnPoolRequest = New System.Windows.Forms.Button()
        Me.ButExitFrm = New System.Windows.Forms.Button()
        Me.textBoxResults = New System.Windows.Forms.TextBox()
        Me.ButViewResultFile = New System.Windows.Forms.Button()
        Me.ButNikuyResultFile = New System.Windows.Forms.Button()
        Me.label3 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.btnAddDataOnDemand = New System.Windows.Forms.Button()
        Me.textBoxData = New System.Windows.Forms.TextBox()
        Me.btnAddDataMonthly = New System.Windows.Forms.Button()
        Me.btnAddMeta = New System.Windows.Forms.Button()
        Me.btnHello = New System.Windows.Forms.Button()
        Me.label1 = New System.Windows.Forms.Label()
        Me.textBoxMetaData = New System.Windows.Forms.TextBox()
        Me.labelResults = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Feedback_New
        '
        Me.Feedback_New.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Feedback_New.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Feedback_New.Location = New System.Drawing.Point(449, 71)
        Me.Feedback_New.Name = "Feedback_New"
        Me.Feedback_New.Size = New System.Drawing.Size(185, 52)
        Me.Feedback_New.TabIndex = 151
        Me.Feedback_New.Text = "ללחוץ כאן לבדיקת משוב לאחר דיווח שכר חודשי 100"
        Me.Feedback_New.UseVisualStyleBackColor = False
        '
        'btnPoolRequest
        '
        Me.btnPoolRequest.Location = New System.Drawing.Point(228, 12)
        Me.btnPoolRequest.Name = "btnPoolRequest"
        Me.btnPoolRequest.Size = New System.Drawing.Size(108, 27)
        Me.btnPoolRequest.TabIndex = 150
        Me.btnPoolRequest.Text = "מאגר בקשות"
        Me.btnPoolRequest.UseVisualStyleBackColor = True
        Me.btnPoolRequest.Visible = False
        '
        'ButExitFrm
        '
        Me.ButExitFrm.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButExitFrm.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ButExitFrm.Location = New System.Drawing.Point(536, 468)
        Me.ButExitFrm.Name = "ButExitFrm"
        Me.ButExitFrm.Size = New System.Drawing.Size(91, 27)
        Me.ButExitFrm.TabIndex = 149
        Me.ButExitFrm.Text = "יציאה"
        Me.ButExitFrm.UseVisualStyleBackColor = True
        '
        'textBoxResults
        '
        Me.textBoxResults.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxResults.Location = New System.Drawing.Point(12, 67)
        Me.textBoxResults.Multiline = True
        Me.textBoxResults.Name = "textBoxResults"
        Me.textBoxResults.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.textBoxResults.Size = New System.Drawing.Size(420, 374)
        Me.textBoxResults.TabIndex = 136
        Me.textBoxResults.WordWrap = False
        '
        'ButViewResultFile
        '
        Me.ButViewResultFile.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ButViewResultFile.Location = New System.Drawing.Point(267, 468)
        Me.ButViewResultFile.Name = "ButViewResultFile"
        Me.ButViewResultFile.Size = New System.Drawing.Size(138, 27)
        Me.ButViewResultFile.TabIndex = 148
        Me.ButViewResultFile.Text = "הצגת קובץ תוצאות"
        Me.ButViewResultFile.UseVisualStyleBackColor = True
        '
        'ButNikuyResultFile
        '
        Me.ButNikuyResultFile.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ButNikuyResultFile.Location = New System.Drawing.Point(36, 468)
        Me.ButNikuyResultFile.Name = "ButNikuyResultFile"
        Me.ButNikuyResultFile.Size = New System.Drawing.Size(138, 27)
        Me.ButNikuyResultFile.TabIndex = 147
        Me.ButNikuyResultFile.Text = "מחיקת קובץ תוצאות"
        Me.ButNikuyResultFile.UseVisualStyleBackColor = True
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(811, 12)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(62, 13)
        Me.label3.TabIndex = 146
        Me.label3.Text = "version: 1.0"
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.ForeColor = System.Drawing.Color.DarkMagenta
        Me.label2.Location = New System.Drawing.Point(58, 143)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(278, 13)
        Me.label2.TabIndex = 145
        Me.label2.Text = "נתונים אלו רלוונטיים רק עבור דיווחים מתוכנות שכר"
        '
        'btnAddDataOnDemand
        '
        Me.btnAddDataOnDemand.Location = New System.Drawing.Point(12, 237)
        Me.btnAddDataOnDemand.Name = "btnAddDataOnDemand"
        Me.btnAddDataOnDemand.Size = New System.Drawing.Size(148, 23)
        Me.btnAddDataOnDemand.TabIndex = 144
        Me.btnAddDataOnDemand.Text = "רכיבי שכר יעודי"
        Me.btnAddDataOnDemand.UseVisualStyleBackColor = True
        '
        'textBoxData
        '
        Me.textBoxData.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxData.Location = New System.Drawing.Point(12, 237)
        Me.textBoxData.Multiline = True
        Me.textBoxData.Name = "textBoxData"
        Me.textBoxData.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.textBoxData.Size = New System.Drawing.Size(420, 195)
        Me.textBoxData.TabIndex = 143
        Me.textBoxData.WordWrap = False
        '
        'btnAddDataMonthly
        '
        Me.btnAddDataMonthly.Location = New System.Drawing.Point(293, 237)
        Me.btnAddDataMonthly.Name = "btnAddDataMonthly"
        Me.btnAddDataMonthly.Size = New System.Drawing.Size(139, 23)
        Me.btnAddDataMonthly.TabIndex = 142
        Me.btnAddDataMonthly.Text = "רכיבי שכר חודשי"
        Me.btnAddDataMonthly.UseVisualStyleBackColor = True
        '
        'btnAddMeta
        '
        Me.btnAddMeta.Location = New System.Drawing.Point(342, 138)
        Me.btnAddMeta.Name = "btnAddMeta"
        Me.btnAddMeta.Size = New System.Drawing.Size(90, 23)
        Me.btnAddMeta.TabIndex = 141
        Me.btnAddMeta.Text = " נתוני דיווח"
        Me.btnAddMeta.UseVisualStyleBackColor = True
        '
        'btnHello
        '
        Me.btnHello.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnHello.Location = New System.Drawing.Point(12, 12)
        Me.btnHello.Name = "btnHello"
        Me.btnHello.Size = New System.Drawing.Size(173, 27)
        Me.btnHello.TabIndex = 140
        Me.btnHello.Text = "בדיקת התחברות לביטוח לאומי"
        Me.btnHello.UseVisualStyleBackColor = True
        Me.btnHello.Visible = False
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(339, 110)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(93, 13)
        Me.label1.TabIndex = 139
        Me.label1.Text = "נתונים שנשלחים"
        '
        'textBoxMetaData
        '
        Me.textBoxMetaData.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxMetaData.Location = New System.Drawing.Point(12, 126)
        Me.textBoxMetaData.Multiline = True
        Me.textBoxMetaData.Name = "textBoxMetaData"
        Me.textBoxMetaData.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.textBoxMetaData.Size = New System.Drawing.Size(420, 134)
        Me.textBoxMetaData.TabIndex = 138
        Me.textBoxMetaData.WordWrap = False
        '
        'labelResults
        '
        Me.labelResults.AutoSize = True
        Me.labelResults.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelResults.Location = New System.Drawing.Point(394, 46)
        Me.labelResults.Name = "labelResults"
        Me.labelResults.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.labelResults.Size = New System.Drawing.Size(38, 17)
        Me.labelResults.TabIndex = 137
        Me.labelResults.Text = "משוב"
        Me.labelResults.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FrmFeedBack
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(650, 506)
        Me.Controls.Add(Me.Feedback_New)
        Me.Controls.Add(Me.btnPoolRequest)
        Me.Controls.Add(Me.ButExitFrm)
        Me.Controls.Add(Me.textBoxResults)
        Me.Controls.Add(Me.ButViewResultFile)
        Me.Controls.Add(Me.ButNikuyResultFile)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.btnAddDataOnDemand)
        Me.Controls.Add(Me.textBoxData)
        Me.Controls.Add(Me.btnAddDataMonthly)
        Me.Controls.Add(Me.btnAddMeta)
        Me.Controls.Add(Me.btnHello)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.textBoxMetaData)
        Me.Controls.Add(Me.labelResults)
        Me.Name = "FrmFeedBack"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "בדיקת משוב"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents Feedback_New As System.Windows.Forms.Button
    Private WithEvents btnPoolRequest As System.Windows.Forms.Button
    Friend WithEvents ButExitFrm As System.Windows.Forms.Button
    Private WithEvents textBoxResults As System.Windows.Forms.TextBox
    Friend WithEvents ButViewResultFile As System.Windows.Forms.Button
    Friend WithEvents ButNikuyResultFile As System.Windows.Forms.Button
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents btnAddDataOnDemand As System.Windows.Forms.Button
    Private WithEvents textBoxData As System.Windows.Forms.TextBox
    Private WithEvents btnAddDataMonthly As System.Windows.Forms.Button
    Private WithEvents btnAddMeta As System.Windows.Forms.Button
    Private WithEvents btnHello As System.Windows.Forms.Button
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents textBoxMetaData As System.Windows.Forms.TextBox
    Private WithEvents labelResults As System.Windows.Forms.Label
End Class
