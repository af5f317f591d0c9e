''' <summary>
''' A settings dialog that copies stored My.Settings values into a slider and checkboxes when the
''' form loads, and writes them back only when OK is clicked. The slider's label is kept in step
''' with its value. Each setting pairs with one control in both the load and save handlers, so any
''' new option needs a line in each.
''' </summary>
Public Class config

    ''' <summary>
    ''' Changes to the controls never reach My.Settings here, so the next open shows the stored
    ''' values again.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub config_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkWVEnableHybridCompression.Checked = My.Settings.WVEnableHybridCompression
        ' The slider accepts only 24 to 9600, and setting Value outside that range throws
        ' ArgumentOutOfRangeException, so a stored WVKbps outside it stops the form from loading.
        sldrWVHybridCompression.Value = My.Settings.WVKbps
        chkWVNoiseShapingOverride.Checked = My.Settings.WVNoiseShapingOverride
        chkWVCalculateAveragePeak.Checked = My.Settings.WVCalculatePeak
        chkWVCreateCorrectionFile.Checked = My.Settings.WVCreateCorrectionFile
        chkWVMaximumHybridCompression.Checked = My.Settings.WVMaximumHybridCompression
        chkWVFastMode.Checked = My.Settings.WVFastMode
        chkWVRunInLowPriority.Checked = My.Settings.WVRunAtLowPriority
    End Sub

    ''' <summary>
    ''' Load is also handled because setting Value to the slider's current value raises no
    ''' ValueChanged, which would leave the label unset.
    ''' </summary>
    Private Sub sldrWVHybridCompression_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sldrWVHybridCompression.ValueChanged, MyBase.Load
        ' The Integer is converted to text implicitly, which compiles only with Option Strict off.
        lblkbps.Text = sldrWVHybridCompression.Value
    End Sub

    ''' <summary>
    ''' The order of writes does not matter, since each control maps to its own separate setting.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        My.Settings.WVEnableHybridCompression = chkWVEnableHybridCompression.Checked
        My.Settings.WVKbps = sldrWVHybridCompression.Value
        My.Settings.WVNoiseShapingOverride = chkWVNoiseShapingOverride.Checked
        My.Settings.WVCalculatePeak = chkWVCalculateAveragePeak.Checked
        My.Settings.WVCreateCorrectionFile = chkWVCreateCorrectionFile.Checked
        My.Settings.WVMaximumHybridCompression = chkWVMaximumHybridCompression.Checked
        My.Settings.WVFastMode = chkWVFastMode.Checked
        My.Settings.WVRunAtLowPriority = chkWVRunInLowPriority.Checked
        ' Without Save the new values last only for this run; Cancel closes without writing
        ' anything.
        My.Settings.Save()
        Me.Close()
    End Sub
End Class
