''' <summary>
''' Tests the Audio File Info add-in end to end, driving processFile, ShowConfig and About as the
''' host would and checking what the user would see. Rows finds the window that processFile opened,
''' reads its list view and closes it. Encode turns the shared WAV into another format with an
''' external encoder, so the theory can check that format's rows. A window left open would make
''' later tests find the wrong form, so Rows requires that none remain.
''' </summary>
Public Class FileInfoTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test writes this WAV afresh.
    ''' </summary>
    Private ReadOnly wav As String = WriteWav("info-source.wav")

    ''' <summary>Runs processFile as the host does and returns the rows of the window that it opened,
    ''' each as "Item Value", after a check of the path label; then closes the window.</summary>
    Private Shared Function Rows(ByVal path As String) As String()
        Dim plugin As New addins.gx_fileinfo.AudioInfoPlugin With {.strSourceFile = path}
        plugin.processFile()
        Dim window As addins.gx_fileinfo.FileInfo = OpenForm(Of addins.gx_fileinfo.FileInfo)()
        Assert.Equal(path, window.lblFileName.Text)
        Rows = window.lvInfo.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text & " " & i.SubItems(1).Text).ToArray()
        window.btnClose.PerformClick()
        Assert.Empty(Application.OpenForms)
    End Function

    ''' <summary>Encodes the test's WAV file with a program of Debian's and returns the new file.</summary>
    Private Function Encode(ByVal extension As String, ByVal program As String, ByVal arguments As String) As String
        Dim path As String = IO.Path.ChangeExtension(wav, extension)
        ' Deleting first means a failed encode can't leave an older file behind to be read;
        ' File.Delete does nothing when no file exists.
        IO.File.Delete(path)
        ' For .flac the arguments become -s -f "…\info-source.wav" -o "…\info-source.flac", with
        ' each path quoted so spaces in it survive.
        Run(program, String.Format(arguments, """" & wav & """", """" & path & """"))
        Return path
    End Function

    <Fact>
    Public Sub ProcessFile_OpensAWindowWithTheRowsOfTheWav()
        ' Here the whole list of rows must match, in order, unlike the theory below.
        Assert.Equal({"Bits/Sample: 16", "Format ID: 1", "Format: PCM Audio", "Header Size: 44", "Block Align: 4",
                      "Bytes/Seconds: 176400", "Channels: 2"}, Rows(wav))
    End Sub

    <Theory>
    <InlineData(".mp3", "lame", "--quiet -V 4 -c -p -e 5 -o {0} {1}",
                "Encoder: LAME3.100|Layer: 3|Version: 1|Frames: 21|Copyrighted: True|Original: False|Private: False|Protected: True|Is VBR: True|Emphasis: 1")>
    <InlineData(".flac", "flac", "-s -f {0} -o {1}", "Samples: 22050|Bits/Sample: 16|Max. Blocksize: 4096|Min. Blocksize: 4096")>
    <InlineData(".ogg", "oggenc", "-Q -b 128 -c ARTIST=x -c TITLE=y {0} -o {1}", "Nominal Bitrate: 128|Item Keys: ARTIST,TITLE")>
    <InlineData(".mpc", "mpcenc", "--silent --overwrite {0} {1}", "Stream Version: 8|Frames: 20")>
    <InlineData(".aac", "ffmpeg", "-loglevel error -y -i {0} -c:a aac -f adts {1}", "Bitrate Type: VBR|Header Type: ADTS|AAC Profile: LC")>
    <InlineData(".wma", "ffmpeg", "-loglevel error -y -i {0} -c:a wmav2 -metadata encoded_by=Someone -metadata WM/InitialKey=Am -metadata WM/ToolName=tool {1}",
                "Initial Key: Am|Encoded By: Someone|Tool Name: tool")>
    <InlineData(".ape", "jmac", "c2 {0} {1}", "Compression: 2000|Frames: 1|Samples: 22050|Samples/Frame: 73728")>
    Public Sub ProcessFile_ShowsTheRowsOfTheFormat(ByVal extension As String, ByVal program As String, ByVal arguments As String, ByVal expected As String)
        Dim shown As String() = Rows(Encode(extension, program, arguments))
        ' Only presence is checked, so extra rows and their order don't fail the test.
        For Each row As String In expected.Split("|"c)
            Assert.Contains(row, shown)
        Next
    End Sub

    <Fact>
    Public Sub ProcessFile_ShowsNoRowsForAFileOfNoKnownFormat()
        Dim text As String = IO.Path.ChangeExtension(wav, ".txt")
        IO.File.WriteAllText(text, "no audio")
        Assert.Empty(Rows(text))
    End Sub

    <Fact>
    Public Sub ConfigAndAbout_ShowTheirMessageBoxes()
        Dim plugin As New addins.gx_fileinfo.AudioInfoPlugin
        ' Single also fails when the call shows no box or more than one.
        Assert.Equal("No config possible.", AnswerMessageBoxes(AddressOf plugin.ShowConfig).Single())
        Dim about As String = AnswerMessageBoxes(AddressOf plugin.About).Single()
        Assert.Contains("Audio File Info Plugin", about)
        Assert.Contains("All rights reserved", about)
    End Sub
End Class
