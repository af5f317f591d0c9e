<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class config2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbPriority = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkEmphasis = New System.Windows.Forms.CheckBox
        Me.chkCopyright = New System.Windows.Forms.CheckBox
        Me.chkNonOriginal = New System.Windows.Forms.CheckBox
        Me.chkErrorProtection = New System.Windows.Forms.CheckBox
        Me.chkBitReservoir = New System.Windows.Forms.CheckBox
        Me.chkISO = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(297, 238)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(86, 33)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(205, 238)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(86, 33)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbPriority)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(371, 49)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Priority"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Priority"
        '
        'cmbPriority
        '
        Me.cmbPriority.FormattingEnabled = True
        Me.cmbPriority.Items.AddRange(New Object() {"Lowest", "Low", "Normal", "High", "Highest"})
        Me.cmbPriority.Location = New System.Drawing.Point(65, 15)
        Me.cmbPriority.Name = "cmbPriority"
        Me.cmbPriority.Size = New System.Drawing.Size(288, 21)
        Me.cmbPriority.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkISO)
        Me.GroupBox2.Controls.Add(Me.chkBitReservoir)
        Me.GroupBox2.Controls.Add(Me.chkErrorProtection)
        Me.GroupBox2.Controls.Add(Me.chkNonOriginal)
        Me.GroupBox2.Controls.Add(Me.chkCopyright)
        Me.GroupBox2.Controls.Add(Me.chkEmphasis)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 67)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(371, 165)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "MP3 Header / Stream Options"
        '
        'chkEmphasis
        '
        Me.chkEmphasis.AutoSize = True
        Me.chkEmphasis.Location = New System.Drawing.Point(9, 21)
        Me.chkEmphasis.Name = "chkEmphasis"
        Me.chkEmphasis.Size = New System.Drawing.Size(120, 17)
        Me.chkEmphasis.TabIndex = 0
        Me.chkEmphasis.Text = "de-emphasis n/5/c"
        Me.chkEmphasis.UseVisualStyleBackColor = True
        '
        'chkCopyright
        '
        Me.chkCopyright.AutoSize = True
        Me.chkCopyright.Location = New System.Drawing.Point(9, 44)
        Me.chkCopyright.Name = "chkCopyright"
        Me.chkCopyright.Size = New System.Drawing.Size(117, 17)
        Me.chkCopyright.TabIndex = 1
        Me.chkCopyright.Text = "mark as copyright"
        Me.chkCopyright.UseVisualStyleBackColor = True
        '
        'chkNonOriginal
        '
        Me.chkNonOriginal.AutoSize = True
        Me.chkNonOriginal.Checked = True
        Me.chkNonOriginal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNonOriginal.Location = New System.Drawing.Point(9, 67)
        Me.chkNonOriginal.Name = "chkNonOriginal"
        Me.chkNonOriginal.Size = New System.Drawing.Size(133, 17)
        Me.chkNonOriginal.TabIndex = 2
        Me.chkNonOriginal.Text = "mark as non-original"
        Me.chkNonOriginal.UseVisualStyleBackColor = True
        '
        'chkErrorProtection
        '
        Me.chkErrorProtection.AutoSize = True
        Me.chkErrorProtection.Location = New System.Drawing.Point(9, 90)
        Me.chkErrorProtection.Name = "chkErrorProtection"
        Me.chkErrorProtection.Size = New System.Drawing.Size(298, 17)
        Me.chkErrorProtection.TabIndex = 3
        Me.chkErrorProtection.Text = "error protection - add 16 bit checksum to every frame"
        Me.chkErrorProtection.UseVisualStyleBackColor = True
        '
        'chkBitReservoir
        '
        Me.chkBitReservoir.AutoSize = True
        Me.chkBitReservoir.Location = New System.Drawing.Point(9, 113)
        Me.chkBitReservoir.Name = "chkBitReservoir"
        Me.chkBitReservoir.Size = New System.Drawing.Size(141, 17)
        Me.chkBitReservoir.TabIndex = 4
        Me.chkBitReservoir.Text = "disable to bit reservoir"
        Me.chkBitReservoir.UseVisualStyleBackColor = True
        '
        'chkISO
        '
        Me.chkISO.AutoSize = True
        Me.chkISO.Location = New System.Drawing.Point(9, 136)
        Me.chkISO.Name = "chkISO"
        Me.chkISO.Size = New System.Drawing.Size(160, 17)
        Me.chkISO.TabIndex = 5
        Me.chkISO.Text = "strictly ISO MPEG comliant"
        Me.chkISO.UseVisualStyleBackColor = True
        '
        'config2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(395, 281)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "config2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "More Config"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbPriority As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkISO As System.Windows.Forms.CheckBox
    Friend WithEvents chkBitReservoir As System.Windows.Forms.CheckBox
    Friend WithEvents chkErrorProtection As System.Windows.Forms.CheckBox
    Friend WithEvents chkNonOriginal As System.Windows.Forms.CheckBox
    Friend WithEvents chkCopyright As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmphasis As System.Windows.Forms.CheckBox
End Class
