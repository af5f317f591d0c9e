Imports MySettings = AddIns.tellafen.My.MySettings

Public Class Mp3PluginTests
    ''' <summary>
    ''' xUnit creates a new instance of this class for every test, so these fields and the
    ''' constructor run again before each one.
    ''' </summary>
    Private ReadOnly plugin As New AddIns.tellafen.Mp3Plugin
    Private ReadOnly wav As String = WriteWav("mp3-source.wav")
    Private ReadOnly mp3 As String = IO.Path.ChangeExtension(wav, ".mp3")
    ''' <summary>
    ''' The lame script writes its arguments here as a single line ending in a line feed, which is
    ''' why the expected strings end in vbLf.
    ''' </summary>
    Private ReadOnly arguments As String = IO.Path.ChangeExtension(wav, ".lame-arguments")

    Public Sub New()
        ' Saving every setting at its default keeps options that an earlier test's dialog saved
        ' from leaking into this test.
        SaveDefaults(MySettings.Default)
        IO.File.Delete(mp3)
        ' The encoder stand-in finds this lame first on the PATH: it keeps its arguments and runs Debian's.
        Dim lame As String = IO.Path.Combine(IO.Path.GetDirectoryName(wav), "bin", "lame")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(lame))
        ' The script records all its arguments, then replaces itself with /usr/bin/lame on the
        ' same arguments, so a real mp3 still gets written.
        IO.File.WriteAllText(lame, "#!/bin/sh" & vbLf & "echo ""$@"" > """ & arguments & """" & vbLf & "exec /usr/bin/lame ""$@""" & vbLf)
        Run("chmod", "+x " & lame)
        ' Prepending the directory makes this process and the programs it starts find the script
        ' before the system lame.
        Environment.SetEnvironmentVariable("PATH", IO.Path.GetDirectoryName(lame) & ":" & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    ''' <summary>Runs processFile as the host does, without a message box, and returns the arguments that
    ''' reached lame.</summary>
    Private Function Process() As String
        plugin.strSourceFile = wav
        plugin.strDestinationFile = mp3
        ' With the old record gone, ReadAllText throws if lame never ran, instead of returning the
        ' previous run's arguments.
        IO.File.Delete(arguments)
        Dim result As Boolean
        ' Any box would be clicked away, but its text would make this list non-empty and fail the
        ' test.
        Assert.Empty(AnswerMessageBoxes(Sub() result = plugin.processFile()))
        Assert.True(result)
        Return IO.File.ReadAllText(arguments)
    End Function

    <Fact>
    Public Sub ProcessFile_EncodesTheWavToMp3WithTheDefaultOptions()
        Assert.Equal("-m j -v -b 192 -V 4 -o " & wav & " " & mp3 & vbLf, Process())
        ' Layer 3 shows that the file at the destination path is real MPEG audio.
        Assert.Equal(3, CType(TagLib.File.Create(mp3).Properties.Codecs.Single(), TagLib.Mpeg.AudioHeader).AudioLayer)
    End Sub

    <Fact>
    Public Sub Config_SaveKeepsTheOptionsForTheNextProcess_CancelKeepsNothing()
        Dim dlg As AddIns.tellafen.config2 = ShowConfig(Of AddIns.tellafen.config2)(plugin, MySettings.Default)
        Assert.Equal("Normal", dlg.cmbPriority.Text)
        Assert.True(dlg.chkNonOriginal.Checked)
        Assert.False(dlg.chkISO.Checked)
        ' Index 4 appears as Highest when the dialog is reopened and becomes --priority 4 in
        ' MoreOptions.
        dlg.cmbPriority.SelectedIndex = 4
        For Each box As CheckBox In {dlg.chkISO, dlg.chkCopyright, dlg.chkBitReservoir, dlg.chkEmphasis, dlg.chkErrorProtection}
            box.Checked = True
        Next
        dlg.btnSave.PerformClick()
        Dim saved As String = " -o --strictly-enforce-ISO -c --nores -e 5 -p " & wav
        Assert.Contains(saved, Process())
        Assert.EndsWith("--priority 4 ", plugin.MoreOptions())

        dlg = ShowConfig(Of AddIns.tellafen.config2)(plugin, MySettings.Default)
        Assert.Equal("Highest", dlg.cmbPriority.Text)
        Assert.True(dlg.chkEmphasis.Checked)
        dlg.cmbPriority.SelectedIndex = 0
        dlg.chkEmphasis.Checked = False
        dlg.chkNonOriginal.Checked = False
        ' Three controls changed before Cancel; the next run and the reopened dialog must still
        ' show the saved state.
        dlg.btnCancel.PerformClick()
        Assert.Contains(saved, Process())
        dlg = ShowConfig(Of AddIns.tellafen.config2)(plugin, MySettings.Default)
        Assert.Equal("Highest", dlg.cmbPriority.Text)
        Assert.True(dlg.chkEmphasis.Checked)
        dlg.Close()
    End Sub

    <Theory>
    <InlineData(0, "-m m ")>
    <InlineData(1, "-m s ")>
    <InlineData(2, "-m j ")>
    <InlineData(3, "-m f ")>
    <InlineData(4, "")>
    Public Sub CommandLine_HasTheChannelModeOfTheSettings(ByVal channels As Integer, ByVal mode As String)
        ' The setting is changed in memory without Save. Index 4 gives no -m option at all.
        MySettings.Default.MP3_Channels = channels
        Assert.StartsWith(mode & "-v -b 192 -V 4 ", Process())
    End Sub

    <Fact>
    Public Sub CommandLine_GivesEachRateModeItsOwnBitrate()
        With MySettings.Default
            .MP3_VBR = False
            .MP3_CBR = True
            .MP3_ABR = True
            .MP3_CBRBitrate = 256
            .MP3_ABRBitrate = 96
        End With
        ' Turning VBR off drops -v and -V 4. CBR and ABR each bring their own bitrate, 256 and 96,
        ' and are not merged into one value.
        Assert.StartsWith("-m j -b 256 -q 5 --cbr --abr 96 -o ", Process())
    End Sub
End Class
