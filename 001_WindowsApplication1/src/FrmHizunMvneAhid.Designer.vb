<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmHizunMvneAhid
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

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
        Me.TxtLoadFileName = New System.Windows.Forms.TextBox
        Me.ButLoadFile = New System.Windows.Forms.Button
        Me.ButOpenFile = New System.Windows.Forms.Button
        Me.ButExitFrmHizunMvneAhid = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'TxtLoadFileName
        '
        Me.TxtLoadFileName.Location = New System.Drawing.Point(9, 24)
        Me.TxtLoadFileName.Name = "TxtLoadFileName"
        Me.TxtLoadFileName.Size = New System.Drawing.Size(576, 20)
        Me.TxtLoadFileName.TabIndex = 9
        '
        'ButLoadFile
        '
        Me.ButLoadFile.Location = New System.Drawing.Point(587, 16)
        Me.ButLoadFile.Name = "ButLoadFile"
        Me.ButLoadFile.Size = New System.Drawing.Size(80, 32)
        Me.ButLoadFile.TabIndex = 8
        Me.ButLoadFile.Text = "טעינת קובץ"
        Me.ButLoadFile.UseVisualStyleBackColor = True
        '
        'ButOpenFile
        '
        Me.ButOpenFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ButOpenFile.Location = New System.Drawing.Point(224, 80)
        Me.ButOpenFile.Name = "ButOpenFile"
        Me.ButOpenFile.Size = New System.Drawing.Size(208, 32)
        Me.ButOpenFile.TabIndex = 10
        Me.ButOpenFile.Text = "עריכת קובץ היזון חוזר באקסל"
        Me.ButOpenFile.UseVisualStyleBackColor = True
        '
        'ButExitFrmHizunMvneAhid
        '
        Me.ButExitFrmHizunMvneAhid.Location = New System.Drawing.Point(584, 152)
        Me.ButExitFrmHizunMvneAhid.Name = "ButExitFrmHizunMvneAhid"
        Me.ButExitFrmHizunMvneAhid.Size = New System.Drawing.Size(80, 32)
        Me.ButExitFrmHizunMvneAhid.TabIndex = 11
        Me.ButExitFrmHizunMvneAhid.Text = "יציאה"
        Me.ButExitFrmHizunMvneAhid.UseVisualStyleBackColor = True
        '
        'FrmHizunMvneAhid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(677, 193)
        Me.Controls.Add(Me.ButExitFrmHizunMvneAhid)
        Me.Controls.Add(Me.ButOpenFile)
        Me.Controls.Add(Me.TxtLoadFileName)
        Me.Controls.Add(Me.ButLoadFile)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmHizunMvneAhid"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "עריכת קובץ היזון חוזר"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtLoadFileName As System.Windows.Forms.TextBox
    Friend WithEvents ButLoadFile As System.Windows.Forms.Button
    Friend WithEvents ButOpenFile As System.Windows.Forms.Button
    Friend WithEvents ButExitFrmHizunMvneAhid As System.Windows.Forms.Button
End Class
