''' <summary>
''' Non-modal window that shows one Item/Value row per technical property of a single audio file, as
''' reported by the AudioGenie ActiveX control.
''' </summary>
Public Class FileInfo

    ''' <summary>
    ''' The Handles clause connects btnClose's Click event to this method without any AddHandler
    ''' call, so removing or renaming the btnClose field breaks this clause when the project is
    ''' compiled.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' processFile opens this window with Show rather than ShowDialog, so Close also disposes
        ' the form and its ActiveX control. processFile keeps no reference after it returns, so
        ' each window lives only until the user closes it.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Load fires on the first Show, so this runs before processFile calls ReadFile and before any
    ''' analysis.
    ''' </summary>
    Private Sub FileInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This call sits in Load, so it runs once per window and before the first AUDIOAnalyzeFile
        ' call in ReadFile. Every processFile call builds a new window, so it repeats this call on
        ' a fresh control instance.
        AudioGenie.DisablePopupKey("YOUR_AUDIOGENIE_KEY")
    End Sub

    ''' <summary>
    ''' The form must already be shown, because the ActiveX control has to exist. Rows are appended
    ''' and lvInfo is never cleared, so a second call on the same window adds a second set. Rows
    ''' appear in insertion order because the list has no sorting.
    ''' </summary>
    Public Sub ReadFile(ByVal strFilename As String)
        ' One variable is rebound to a new ListViewItem before each row. Once a row is added, the
        ' list holds that instance, so any edit to itm must happen before its Items.Add, or it
        ' changes the row already shown.
        Dim itm As ListViewItem
        With AudioGenie
            ' The branch depends on the format code that AUDIOAnalyzeFile returns. Any code
            ' without a Case here, 8 included, adds no rows and leaves only the filename label.
            Select Case AudioGenie.AUDIOAnalyzeFile(strFilename)
                ' The getters below take no file argument, so they report on the file last passed
                ' to AUDIOAnalyzeFile in the Select Case. They must stay after that call. This
                ' branch adds twelve rows in the order written.
                Case 1 'MP3
                    ' Each row needs a fresh ListViewItem. One item cannot be in a ListView twice,
                    ' and adding the same instance again throws ArgumentException.
                    itm = New ListViewItem
                    itm.Text = "Encoder:"
                    ' A new ListViewItem starts with one subitem that mirrors Text, so this Add
                    ' becomes subitem index 1 and fills the Value column beside the label. Every
                    ' row in every branch follows this pattern of Text plus one subitem.
                    itm.SubItems.Add(AudioGenie.MPEGGetEncoder.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Layer:"
                    itm.SubItems.Add(AudioGenie.MPEGGetLayer.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Version:"
                    itm.SubItems.Add(AudioGenie.MPEGGetVersion.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Frames:"
                    itm.SubItems.Add(AudioGenie.MPEGGetFrames.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Framesize:"
                    itm.SubItems.Add(AudioGenie.MPEGGetFrameSize.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Copyrighted:"
                    ' Boolean flags are shown as True or False through ToString.
                    itm.SubItems.Add(AudioGenie.MPEGIsCopyrighted.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Original:"
                    itm.SubItems.Add(AudioGenie.MPEGIsOriginal.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Padding:"
                    itm.SubItems.Add(AudioGenie.MPEGIsPadding.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Private:"
                    itm.SubItems.Add(AudioGenie.MPEGIsPrivate.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Protected:"
                    itm.SubItems.Add(AudioGenie.MPEGIsProtected.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Is VBR:"
                    itm.SubItems.Add(AudioGenie.MPEGIsVBR.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Emphasis:"
                    itm.SubItems.Add(AudioGenie.MPEGGetEmphasis.ToString)
                    lvInfo.Items.Add(itm)
                ' This branch adds five rows. Labels and getters are worded differently, for
                ' example "Encoder Settings:" shows WMAEncodingSettings and "Encoder Time:" shows
                ' WMAEncodingTime, so search by getter name when changing a row. The blank lines
                ' between rows only group the statements.
                Case 2 'WMA
                    itm = New ListViewItem
                    itm.Text = "Initial Key:"
                    itm.SubItems.Add(AudioGenie.WMAInitialKey.ToString)
                    lvInfo.Items.Add(itm)

                    itm = New ListViewItem
                    itm.Text = "Encoded By:"
                    itm.SubItems.Add(AudioGenie.WMAEncodedBy.ToString)
                    lvInfo.Items.Add(itm)

                    itm = New ListViewItem
                    itm.Text = "Encoder Settings:"
                    itm.SubItems.Add(AudioGenie.WMAEncodingSettings.ToString)
                    lvInfo.Items.Add(itm)

                    itm = New ListViewItem
                    itm.Text = "Encoder Time:"
                    itm.SubItems.Add(AudioGenie.WMAEncodingTime.ToString)
                    lvInfo.Items.Add(itm)

                    itm = New ListViewItem
                    itm.Text = "Tool Name:"
                    itm.SubItems.Add(AudioGenie.WMAToolName.ToString)
                    lvInfo.Items.Add(itm)
                ' This branch adds six rows for code 3. As in every branch, a getter that throws
                ' ends ReadFile midway, leaves the rows already added in place, and passes the
                ' exception up to processFile.
                Case 3 'Monkeys Audio
                    itm = New ListViewItem
                    itm.Text = "Compression:"
                    itm.SubItems.Add(AudioGenie.MONKEYGetCompression.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Compression Ratio:"
                    itm.SubItems.Add(AudioGenie.MONKEYGetCompressionRatio.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Frames:"
                    itm.SubItems.Add(AudioGenie.MONKEYGetFrames.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Peak:"
                    itm.SubItems.Add(AudioGenie.MONKEYGetPeak.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Samples:"
                    itm.SubItems.Add(AudioGenie.MONKEYGetSamples.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Samples/Frame:"
                    itm.SubItems.Add(AudioGenie.MONKEYGetSamplesPerFrame.ToString)
                    lvInfo.Items.Add(itm)
                ' This branch adds eight rows for code 4, with each Max row placed before its Min
                ' row. The "Samples:" label also appears under code 3, but there it comes from a
                ' different getter, so equal labels do not mean equal sources.
                Case 4 'FLAC Audio
                    itm = New ListViewItem
                    itm.Text = "Flac Version:"
                    itm.SubItems.Add(AudioGenie.FLACGetItemKeys.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Compression:"
                    itm.SubItems.Add(AudioGenie.FLACGetCompressionRatio.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Samples:"
                    itm.SubItems.Add(AudioGenie.FLACGetSamples.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Bits/Sample:"
                    itm.SubItems.Add(AudioGenie.FLACGetBitsPerSample.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Max. Blocksize:"
                    itm.SubItems.Add(AudioGenie.FLACGetMaxBlockSize.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Min. Blocksize:"
                    itm.SubItems.Add(AudioGenie.FLACGetMinBlockSize.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Max. Framesize:"
                    itm.SubItems.Add(AudioGenie.FLACGetMaxFrameSize.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Min. Framesize:"
                    itm.SubItems.Add(AudioGenie.FLACGetMinFrameSize.ToString)
                    lvInfo.Items.Add(itm)
                ' This branch reads the WAV getters.
                Case 5
                    ' This branch adds seven rows for code 5. For a file with this code, one
                    ' ReadFile call leaves exactly seven rows, and a second call on the same
                    ' window leaves fourteen, because nothing clears lvInfo.
                    itm = New ListViewItem
                    itm.Text = "Bits/Sample:"
                    itm.SubItems.Add(AudioGenie.WAVGetBitsPerSample.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Format ID:"
                    itm.SubItems.Add(AudioGenie.WAVGetFormatID.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Format:"
                    itm.SubItems.Add(AudioGenie.WAVGetFormat.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Header Size:"
                    itm.SubItems.Add(AudioGenie.WAVGetHeaderSize.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Block Align:"
                    itm.SubItems.Add(AudioGenie.WAVGetBlockAlign.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Bytes/Seconds:"
                    itm.SubItems.Add(AudioGenie.WAVGetBytesPerSecond.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Channels:"
                    itm.SubItems.Add(AudioGenie.WAVGetChannels.ToString)
                    lvInfo.Items.Add(itm)
                ' This branch reads the OGG getters.
                Case 6
                    ' This branch adds two rows for code 6: the nominal bitrate first, then the
                    ' item keys value, each converted with ToString.
                    itm = New ListViewItem
                    itm.Text = "Nominal Bitrate:"
                    itm.SubItems.Add(AudioGenie.OGGGetBitRateNominal.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Item Keys:"
                    itm.SubItems.Add(AudioGenie.OGGGetItemKeys.ToString)
                    lvInfo.Items.Add(itm)
                Case 7
                    ' Only the value returned by AUDIOAnalyzeFile picks the branch, so a file
                    ' classified as code 7 gets these two MPP rows, stream version then frames,
                    ' whatever its extension is.
                    itm = New ListViewItem
                    itm.Text = "Stream Version:"
                    itm.SubItems.Add(AudioGenie.MPPGetStreamVersion.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Frames:"
                    itm.SubItems.Add(AudioGenie.MPPGetFrames.ToString)
                    lvInfo.Items.Add(itm)
                Case 9
                    'AAC
                    itm = New ListViewItem
                    ' This branch adds three rows for code 9, the highest code handled here.
                    ' Counting all branches, code 1 is the longest with twelve rows, and codes 6
                    ' and 7 are the shortest with two rows each.
                    itm.Text = "Bitrate Type:"
                    itm.SubItems.Add(AudioGenie.AACGetBitRateType.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "Header Type:"
                    itm.SubItems.Add(AudioGenie.AACGetHeaderType.ToString)
                    lvInfo.Items.Add(itm)
                    itm = New ListViewItem
                    itm.Text = "AAC Profile:"
                    itm.SubItems.Add(AudioGenie.AACGetProfile.ToString)
                    lvInfo.Items.Add(itm)
            End Select
        End With
    End Sub
End Class
