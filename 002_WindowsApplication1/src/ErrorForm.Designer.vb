<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErrorForm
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
        Me.buttonDisplayDraft = New System.Windows.Forms.Button()
        Me.labelDate = New System.Windows.Forms.Label()
        Me.textSystemErrorsDes = New System.Windows.Forms.TextBox()
        Me.buttonOK = New System.Windows.Forms.Button()
        Me.printButton = New System.Windows.Forms.Button()
        Me.labelSystemErrorsDes = New System.Windows.Forms.Label()
        Me.textBoxSuggestedSolution = New System.Windows.Forms.TextBox()
        Me.labelSuggestedSolution = New System.Windows.Forms.Label()
        Me.labelSystemErrors = New System.Windows.Forms.Label()
        Me.textBoxSource = New System.Windows.Forms.TextBox()
        Me.labelSource = New System.Windows.Forms.Label()
        Me.textBoxCautionDescription = New System.Windows.Forms.TextBox()
        Me.labelCautionDescription = New System.Windows.Forms.Label()
        Me.textBoxDescription = New System.Windows.Forms.TextBox()
        Me.labelDescription = New System.Windows.Forms.Label()
        Me.textDate = New System.Windows.Forms.TextBox()
        Me.textBoxNumber = New System.Windows.Forms.TextBox()
        Me.labelNumber = New System.Windows.Forms.Label()
        Me.textBoxId = New System.Windows.Forms.TextBox()
        Me.labelId = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'buttonDisplayDraft
        '
        Me.buttonDisplayDraft.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.buttonDisplayDraft.Location = New System.Drawing.Point(555, 102)
        Me.buttonDisplayDraft.Name = "buttonDisplayDraft"
        Me.buttonDisplayDraft.Size = New System.Drawing.Size(70, 30)
        Me.buttonDisplayDraft.TabIndex = 122
        Me.buttonDisplayDraft.Text = "הצג טיוטה"
        Me.buttonDisplayDraft.UseVisualStyleBackColor = True
        '
        'labelDate
        '
        Me.labelDate.AutoSize = True
        Me.labelDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelDate.Location = New System.Drawing.Point(406, 10)
        Me.labelDate.Name = "labelDate"
        Me.labelDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.labelDate.Size = New System.Drawing.Size(43, 13)
        Me.labelDate.TabIndex = 121
        Me.labelDate.Text = "תאריך:"
        Me.labelDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textSystemErrorsDes
        '
        Me.textSystemErrorsDes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textSystemErrorsDes.Location = New System.Drawing.Point(12, 299)
        Me.textSystemErrorsDes.Multiline = True
        Me.textSystemErrorsDes.Name = "textSystemErrorsDes"
        Me.textSystemErrorsDes.ReadOnly = True
        Me.textSystemErrorsDes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textSystemErrorsDes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.textSystemErrorsDes.Size = New System.Drawing.Size(534, 20)
        Me.textSystemErrorsDes.TabIndex = 120
        '
        'buttonOK
        '
        Me.buttonOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.buttonOK.Location = New System.Drawing.Point(555, 66)
        Me.buttonOK.Name = "buttonOK"
        Me.buttonOK.Size = New System.Drawing.Size(70, 30)
        Me.buttonOK.TabIndex = 103
        Me.buttonOK.Text = "OK"
        Me.buttonOK.UseVisualStyleBackColor = True
        '
        'printButton
        '
        Me.printButton.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.printButton.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.printButton.Location = New System.Drawing.Point(12, 6)
        Me.printButton.Name = "printButton"
        Me.printButton.Size = New System.Drawing.Size(52, 20)
        Me.printButton.TabIndex = 119
        Me.printButton.Text = "הדפס"
        Me.printButton.UseVisualStyleBackColor = False
        '
        'labelSystemErrorsDes
        '
        Me.labelSystemErrorsDes.AutoSize = True
        Me.labelSystemErrorsDes.Location = New System.Drawing.Point(12, 296)
        Me.labelSystemErrorsDes.MaximumSize = New System.Drawing.Size(450, 7000)
        Me.labelSystemErrorsDes.MinimumSize = New System.Drawing.Size(0, 20)
        Me.labelSystemErrorsDes.Name = "labelSystemErrorsDes"
        Me.labelSystemErrorsDes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labelSystemErrorsDes.Size = New System.Drawing.Size(10, 20)
        Me.labelSystemErrorsDes.TabIndex = 118
        Me.labelSystemErrorsDes.Text = "."
        '
        'textBoxSuggestedSolution
        '
        Me.textBoxSuggestedSolution.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxSuggestedSolution.Location = New System.Drawing.Point(12, 137)
        Me.textBoxSuggestedSolution.Multiline = True
        Me.textBoxSuggestedSolution.Name = "textBoxSuggestedSolution"
        Me.textBoxSuggestedSolution.ReadOnly = True
        Me.textBoxSuggestedSolution.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.textBoxSuggestedSolution.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.textBoxSuggestedSolution.Size = New System.Drawing.Size(535, 47)
        Me.textBoxSuggestedSolution.TabIndex = 113
        '
        'labelSuggestedSolution
        '
        Me.labelSuggestedSolution.AutoSize = True
        Me.labelSuggestedSolution.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelSuggestedSolution.Location = New System.Drawing.Point(553, 140)
        Me.labelSuggestedSolution.Name = "labelSuggestedSolution"
        Me.labelSuggestedSolution.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.labelSuggestedSolution.Size = New System.Drawing.Size(46, 13)
        Me.labelSuggestedSolution.TabIndex = 116
        Me.labelSuggestedSolution.Text = "הנחיות:"
        Me.labelSuggestedSolution.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelSystemErrors
        '
        Me.labelSystemErrors.AutoSize = True
        Me.labelSystemErrors.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelSystemErrors.Location = New System.Drawing.Point(552, 303)
        Me.labelSystemErrors.Name = "labelSystemErrors"
        Me.labelSystemErrors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labelSystemErrors.Size = New System.Drawing.Size(74, 13)
        Me.labelSystemErrors.TabIndex = 114
        Me.labelSystemErrors.Text = ":System Errors"
        Me.labelSystemErrors.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxSource
        '
        Me.textBoxSource.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxSource.Location = New System.Drawing.Point(12, 273)
        Me.textBoxSource.Name = "textBoxSource"
        Me.textBoxSource.ReadOnly = True
        Me.textBoxSource.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.textBoxSource.Size = New System.Drawing.Size(535, 20)
        Me.textBoxSource.TabIndex = 117
        '
        'labelSource
        '
        Me.labelSource.AutoSize = True
        Me.labelSource.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelSource.Location = New System.Drawing.Point(553, 276)
        Me.labelSource.Name = "labelSource"
        Me.labelSource.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.labelSource.Size = New System.Drawing.Size(35, 13)
        Me.labelSource.TabIndex = 112
        Me.labelSource.Text = "מקור:"
        Me.labelSource.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxCautionDescription
        '
        Me.textBoxCautionDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxCautionDescription.Location = New System.Drawing.Point(12, 192)
        Me.textBoxCautionDescription.Multiline = True
        Me.textBoxCautionDescription.Name = "textBoxCautionDescription"
        Me.textBoxCautionDescription.ReadOnly = True
        Me.textBoxCautionDescription.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.textBoxCautionDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.textBoxCautionDescription.Size = New System.Drawing.Size(535, 75)
        Me.textBoxCautionDescription.TabIndex = 115
        '
        'labelCautionDescription
        '
        Me.labelCautionDescription.AutoSize = True
        Me.labelCautionDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelCautionDescription.Location = New System.Drawing.Point(553, 195)
        Me.labelCautionDescription.Name = "labelCautionDescription"
        Me.labelCautionDescription.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.labelCautionDescription.Size = New System.Drawing.Size(45, 13)
        Me.labelCautionDescription.TabIndex = 111
        Me.labelCautionDescription.Text = "התראה:"
        Me.labelCautionDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxDescription
        '
        Me.textBoxDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxDescription.Location = New System.Drawing.Point(12, 33)
        Me.textBoxDescription.Multiline = True
        Me.textBoxDescription.Name = "textBoxDescription"
        Me.textBoxDescription.ReadOnly = True
        Me.textBoxDescription.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.textBoxDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.textBoxDescription.Size = New System.Drawing.Size(535, 98)
        Me.textBoxDescription.TabIndex = 110
        '
        'labelDescription
        '
        Me.labelDescription.AutoSize = True
        Me.labelDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelDescription.Location = New System.Drawing.Point(553, 36)
        Me.labelDescription.Name = "labelDescription"
        Me.labelDescription.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.labelDescription.Size = New System.Drawing.Size(74, 13)
        Me.labelDescription.TabIndex = 104
        Me.labelDescription.Text = "תאור שגיאה:"
        Me.labelDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textDate
        '
        Me.textDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textDate.Location = New System.Drawing.Point(297, 7)
        Me.textDate.Name = "textDate"
        Me.textDate.ReadOnly = True
        Me.textDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textDate.Size = New System.Drawing.Size(110, 20)
        Me.textDate.TabIndex = 106
        Me.textDate.Text = "99/99/9999 99:99:99"
        Me.textDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'textBoxNumber
        '
        Me.textBoxNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxNumber.Location = New System.Drawing.Point(462, 7)
        Me.textBoxNumber.Name = "textBoxNumber"
        Me.textBoxNumber.ReadOnly = True
        Me.textBoxNumber.Size = New System.Drawing.Size(85, 20)
        Me.textBoxNumber.TabIndex = 105
        Me.textBoxNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelNumber
        '
        Me.labelNumber.AutoSize = True
        Me.labelNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelNumber.Location = New System.Drawing.Point(553, 10)
        Me.labelNumber.Name = "labelNumber"
        Me.labelNumber.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.labelNumber.Size = New System.Drawing.Size(75, 13)
        Me.labelNumber.TabIndex = 109
        Me.labelNumber.Text = "מספר שגיאה:"
        Me.labelNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBoxId
        '
        Me.textBoxId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.textBoxId.Location = New System.Drawing.Point(70, 7)
        Me.textBoxId.Name = "textBoxId"
        Me.textBoxId.ReadOnly = True
        Me.textBoxId.Size = New System.Drawing.Size(175, 20)
        Me.textBoxId.TabIndex = 108
        Me.textBoxId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'labelId
        '
        Me.labelId.AutoSize = True
        Me.labelId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.labelId.Location = New System.Drawing.Point(251, 10)
        Me.labelId.Name = "labelId"
        Me.labelId.Size = New System.Drawing.Size(21, 13)
        Me.labelId.TabIndex = 107
        Me.labelId.Text = ":ID"
        Me.labelId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ErrorForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(640, 327)
        Me.ControlBox = False
        Me.Controls.Add(Me.buttonDisplayDraft)
        Me.Controls.Add(Me.labelDate)
        Me.Controls.Add(Me.textSystemErrorsDes)
        Me.Controls.Add(Me.buttonOK)
        Me.Controls.Add(Me.printButton)
        Me.Controls.Add(Me.labelSystemErrorsDes)
        Me.Controls.Add(Me.textBoxSuggestedSolution)
        Me.Controls.Add(Me.labelSuggestedSolution)
        Me.Controls.Add(Me.labelSystemErrors)
        Me.Controls.Add(Me.textBoxSource)
        Me.Controls.Add(Me.labelSource)
        Me.Controls.Add(Me.textBoxCautionDescription)
        Me.Controls.Add(Me.labelCautionDescription)
        Me.Controls.Add(Me.textBoxDescription)
        Me.Controls.Add(Me.labelDescription)
        Me.Controls.Add(Me.textDate)
        Me.Controls.Add(Me.textBoxNumber)
        Me.Controls.Add(Me.labelNumber)
        Me.Controls.Add(Me.textBoxId)
        Me.Controls.Add(Me.labelId)
        Me.Name = "ErrorForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "שגיאה"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents buttonDisplayDraft As System.Windows.Forms.Button
    Private WithEvents labelDate As System.Windows.Forms.Label
    Private WithEvents textSystemErrorsDes As System.Windows.Forms.TextBox
    Private WithEvents buttonOK As System.Windows.Forms.Button
    Private WithEvents printButton As System.Windows.Forms.Button
    Private WithEvents labelSystemErrorsDes As System.Windows.Forms.Label
    Private WithEvents textBoxSuggestedSolution As System.Windows.Forms.TextBox
    Private WithEvents labelSuggestedSolution As System.Windows.Forms.Label
    Private WithEvents labelSystemErrors As System.Windows.Forms.Label
    Private WithEvents textBoxSource As System.Windows.Forms.TextBox
    Private WithEvents labelSource As System.Windows.Forms.Label
    Private WithEvents textBoxCautionDescription As System.Windows.Forms.TextBox
    Private WithEvents labelCautionDescription As System.Windows.Forms.Label
    Private WithEvents textBoxDescription As System.Windows.Forms.TextBox
    Private WithEvents labelDescription As System.Windows.Forms.Label
    Private WithEvents textDate As System.Windows.Forms.TextBox
    Private WithEvents textBoxNumber As System.Windows.Forms.TextBox
    Private WithEvents labelNumber As System.Windows.Forms.Label
    Private WithEvents textBoxId As System.Windows.Forms.TextBox
    Private WithEvents labelId As System.Windows.Forms.Label
End Class
