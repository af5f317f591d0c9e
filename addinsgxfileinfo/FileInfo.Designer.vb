<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FileInfo
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FileInfo))
        Me.lblFileName = New System.Windows.Forms.Label
        Me.lvInfo = New System.Windows.Forms.ListView
        Me.cItem1 = New System.Windows.Forms.ColumnHeader
        Me.cItem2 = New System.Windows.Forms.ColumnHeader
        Me.btnClose = New System.Windows.Forms.Button
        Me.AudioGenie = New AxAUDIOGENIELib.AxAudioGenie
        CType(Me.AudioGenie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFileName
        '
        Me.lblFileName.Location = New System.Drawing.Point(12, 9)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(358, 21)
        Me.lblFileName.TabIndex = 0
        Me.lblFileName.Text = "FileName"
        '
        'lvInfo
        '
        Me.lvInfo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.cItem1, Me.cItem2})
        Me.lvInfo.Location = New System.Drawing.Point(12, 33)
        Me.lvInfo.Name = "lvInfo"
        Me.lvInfo.Size = New System.Drawing.Size(358, 213)
        Me.lvInfo.TabIndex = 1
        Me.lvInfo.UseCompatibleStateImageBehavior = False
        Me.lvInfo.View = System.Windows.Forms.View.Details
        '
        'cItem1
        '
        Me.cItem1.Text = "Item"
        Me.cItem1.Width = 169
        '
        'cItem2
        '
        Me.cItem2.Text = "Value"
        Me.cItem2.Width = 168
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(279, 252)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(91, 25)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'AudioGenie
        '
        Me.AudioGenie.Enabled = True
        Me.AudioGenie.Location = New System.Drawing.Point(231, 9)
        Me.AudioGenie.Name = "Au"
        Me.AudioGenie.OcxState = CType(resources.GetObject("Au.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AudioGenie.Size = New System.Drawing.Size(30, 21)
        Me.AudioGenie.TabIndex = 3
        '
        'FileInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(382, 289)
        Me.Controls.Add(Me.AudioGenie)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lvInfo)
        Me.Controls.Add(Me.lblFileName)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FileInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FileInfo"
        CType(Me.AudioGenie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblFileName As System.Windows.Forms.Label
    Friend WithEvents lvInfo As System.Windows.Forms.ListView
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents cItem1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cItem2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents AudioGenie As AxAUDIOGENIELib.AxAudioGenie
End Class
