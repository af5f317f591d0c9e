Imports MySettings = addins.gx_wv.My.MySettings

Public Class WvPluginTests
    Private ReadOnly plugin As New addins.gx_wv.WvPlugin
    Private ReadOnly wav As String = WriteWav("wv-source.wav")
    Private ReadOnly wv As String = IO.Path.ChangeExtension(wav, ".wv")

    Public Sub New()
        ' Resetting to defaults means the lossless test runs with hybrid compression off.
        SaveDefaults(MySettings.Default)
        IO.File.Delete(wv)
        ' The correction file is the destination path plus c; the lossless test asserts that it is
        ' absent.
        IO.File.Delete(wv & "c")
        plugin.strSourceFile = wav
        plugin.strDestinationFile = wv
    End Sub

    <Fact>
    Public Sub ProcessFile_EncodesTheWavLosslessly()
        Assert.True(plugin.processFile())
        Dim decoded As String = wav & ".decoded.wav"
        ' -y lets the decoder overwrite an output left by an earlier run. The paths are quoted in
        ' case the temp directory holds spaces.
        Run("wvunpack", "-q -y """ & wv & """ -o """ & decoded & """")
        Assert.Equal(IO.File.ReadAllBytes(wav), IO.File.ReadAllBytes(decoded))
        Assert.False(IO.File.Exists(wv & "c"))
    End Sub

    <Fact>
    Public Sub Config_SaveKeepsHybridWithCorrectionFileForTheNextProcess_CancelKeepsNothing()
        Dim dlg As addins.gx_wv.config = ShowConfig(Of addins.gx_wv.config)(plugin, MySettings.Default)
        Assert.False(dlg.chkWVEnableHybridCompression.Checked)
        Assert.Equal(320, dlg.sldrWVHybridCompression.Value)
        ' The label mirrors the slider value as plain text.
        Assert.Equal("320", dlg.lblkbps.Text)
        dlg.chkWVEnableHybridCompression.Checked = True
        dlg.chkWVCreateCorrectionFile.Checked = True
        dlg.chkWVRunInLowPriority.Checked = True
        dlg.sldrWVHybridCompression.Value = 256
        Assert.Equal("256", dlg.lblkbps.Text)
        dlg.btnOK.PerformClick()
        ' Reload makes the next run read what OK stored, as a new start would.
        MySettings.Default.Reload()
        Assert.True(plugin.processFile())
        ' A correction file with content shows that hybrid mode and correction were both on.
        Assert.True(New IO.FileInfo(wv & "c").Length > 0)

        dlg = ShowConfig(Of addins.gx_wv.config)(plugin, MySettings.Default)
        Assert.True(dlg.chkWVCreateCorrectionFile.Checked)
        Assert.Equal(256, dlg.sldrWVHybridCompression.Value)
        Assert.Equal("256", dlg.lblkbps.Text)
        dlg.chkWVCreateCorrectionFile.Checked = False
        ' 9600 and the unchecked box must both be discarded by Cancel.
        dlg.sldrWVHybridCompression.Value = 9600
        dlg.btnCancel.PerformClick()
        dlg = ShowConfig(Of addins.gx_wv.config)(plugin, MySettings.Default)
        Assert.True(dlg.chkWVCreateCorrectionFile.Checked)
        Assert.Equal(256, dlg.sldrWVHybridCompression.Value)
        dlg.Close()
    End Sub
End Class
