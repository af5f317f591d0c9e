' Stand-in for the Windows Forms wrapper of the AudioGenie ActiveX control, which can't be had here
' (there is no COM, and no package serves it): a plain control with just the members that the Audio
' File Info add-in uses. AUDIOAnalyzeFile reads the file with TagLibSharp, and every getter answers
' from the file analysed last; what TagLibSharp doesn't expose is read from the format's own header
' bytes.
Public Class AxAudioGenie
    Inherits System.Windows.Forms.Control
    Implements System.ComponentModel.ISupportInitialize

    Private file As TagLib.File

    Public Property OcxState() As System.Windows.Forms.AxHost.State

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
    End Sub

    ''' <summary>The control's licence key check. The stand-in accepts no key.</summary>
    Public Function DisablePopupKey(ByVal key As String) As Boolean
        Return False
    End Function

    ''' <summary>Reads the file and returns its format: 1 MP3, 2 WMA, 3 Monkey's Audio, 4 FLAC, 5 WAV,
    ''' 6 Ogg Vorbis, 7 Musepack, 9 AAC, and 0 for a file of none of these.</summary>
    Public Function AUDIOAnalyzeFile(ByVal fileName As String) As Integer
        file = Nothing
        Try
            file = TagLib.File.Create(fileName)
        Catch ex As TagLib.UnsupportedFormatException
            Return 0
        Catch ex As TagLib.CorruptFileException
            Return 0
        End Try
        Select Case True
            Case TypeOf file Is TagLib.Mpeg.AudioFile : Return 1
            Case TypeOf file Is TagLib.Asf.File : Return 2
            Case TypeOf file Is TagLib.Ape.File : Return 3
            Case TypeOf file Is TagLib.Flac.File : Return 4
            Case TypeOf file Is TagLib.Riff.File : Return 5
            Case TypeOf file Is TagLib.Ogg.File : Return 6
            Case TypeOf file Is TagLib.MusePack.File : Return 7
            Case TypeOf file Is TagLib.Aac.File : Return 9
        End Select
        Return 0
    End Function

    Private Function Codec(Of T As TagLib.ICodec)() As T
        Return file.Properties.Codecs.OfType(Of T)().First()
    End Function

    Private Function Bytes(ByVal position As Long, ByVal count As Integer) As TagLib.ByteVector
        file.Mode = TagLib.File.AccessMode.Read
        file.Seek(position)
        Bytes = file.ReadBlock(count)
        file.Mode = TagLib.File.AccessMode.Closed
    End Function

    Private Function Find(ByVal pattern As String) As Long
        file.Mode = TagLib.File.AccessMode.Read
        Find = file.Find(TagLib.ByteVector.FromString(pattern, TagLib.StringType.Latin1))
        file.Mode = TagLib.File.AccessMode.Closed
    End Function

    ''' <summary>The compressed file's size in percent of the PCM data it holds.</summary>
    Private Function CompressionRatio(ByVal samples As Long, ByVal channels As Integer, ByVal bits As Integer) As Double
        Return Math.Round(100 * New IO.FileInfo(file.Name).Length / (samples * channels * bits / 8), 2)
    End Function

    ''' <summary>The names of the file's Vorbis comment fields, comma-separated.</summary>
    Private Function XiphKeys() As String
        Dim comment As TagLib.Ogg.XiphComment = TryCast(file.GetTag(TagLib.TagTypes.Xiph), TagLib.Ogg.XiphComment)
        If comment Is Nothing Then Return ""
        Return String.Join(",", comment)
    End Function

    ' MPEG audio

    Private ReadOnly Property Mpeg() As TagLib.Mpeg.AudioHeader
        Get
            Return Codec(Of TagLib.Mpeg.AudioHeader)()
        End Get
    End Property

    ''' <summary>The position of the first frame: the first frame sync after the leading tags.</summary>
    Private Function MpegFramePosition() As Long
        Dim start As Long = CType(file, TagLib.NonContainer.File).InvariantStartPosition
        Dim data As TagLib.ByteVector = Bytes(start, 65536)
        For i As Integer = 0 To data.Count - 2
            If data(i) = &HFF AndAlso (data(i + 1) And &HE0) = &HE0 Then Return start + i
        Next
        Return start
    End Function

    ''' <summary>The Xing or Info header that leads the first frame, and where it starts; Nothing
    ''' where the frame holds none.</summary>
    Private Function XingHeader(ByRef position As Long) As TagLib.ByteVector
        position = MpegFramePosition() + TagLib.Mpeg.XingHeader.XingHeaderOffset(Mpeg.Version, Mpeg.ChannelMode)
        Dim xing As TagLib.ByteVector = Bytes(position, 12)
        If xing.StartsWith("Xing") OrElse xing.StartsWith("Info") Then Return xing
        Return Nothing
    End Function

    Public Function MPEGGetEncoder() As String
        ' The LAME tag, behind the Xing or Info header, begins with 9 characters naming the encoder.
        Dim position As Long
        Dim xing As TagLib.ByteVector = XingHeader(position)
        If xing Is Nothing Then Return ""
        Dim flags As UInteger = xing.Mid(4, 4).ToUInt()
        position += 8 + 4 * (flags And 1) + 4 * (flags >> 1 And 1) + 100 * (flags >> 2 And 1) + 4 * (flags >> 3 And 1)
        Return Bytes(position, 9).ToString(TagLib.StringType.Latin1).TrimEnd(ChrW(0), " "c)
    End Function

    Public Function MPEGGetLayer() As Integer
        Return Mpeg.AudioLayer
    End Function

    Public Function MPEGGetVersion() As Double
        Return New Double() {1, 2, 2.5}(Mpeg.Version)
    End Function

    Public Function MPEGGetFrames() As Long
        Dim xing As TagLib.ByteVector = XingHeader(0)
        If xing IsNot Nothing AndAlso (xing(7) And 1) = 1 Then Return xing.Mid(8, 4).ToUInt()
        If Mpeg.VBRIHeader.Present Then Return Mpeg.VBRIHeader.TotalFrames
        Return (New IO.FileInfo(file.Name).Length - MpegFramePosition()) \ Mpeg.AudioFrameLength
    End Function

    Public Function MPEGGetFrameSize() As Integer
        Return Mpeg.AudioFrameLength
    End Function

    Public Function MPEGIsCopyrighted() As Boolean
        Return Mpeg.IsCopyrighted
    End Function

    Public Function MPEGIsOriginal() As Boolean
        Return Mpeg.IsOriginal
    End Function

    Public Function MPEGIsPadding() As Boolean
        Return Mpeg.IsPadded
    End Function

    Public Function MPEGIsPrivate() As Boolean
        Return (Bytes(MpegFramePosition() + 2, 1)(0) And 1) = 1
    End Function

    Public Function MPEGIsProtected() As Boolean
        Return Mpeg.IsProtected
    End Function

    Public Function MPEGIsVBR() As Boolean
        Return Mpeg.XingHeader.Present OrElse Mpeg.VBRIHeader.Present
    End Function

    ''' <summary>0 none, 1 50/15 ms, 2 reserved, 3 CCITT J.17.</summary>
    Public Function MPEGGetEmphasis() As Integer
        Return Bytes(MpegFramePosition() + 3, 1)(0) And 3
    End Function

    ' Windows Media Audio

    Private Function WmaDescriptor(ByVal name As String) As String
        Return If(CType(file.GetTag(TagLib.TagTypes.Asf), TagLib.Asf.Tag).GetDescriptorString(name), "")
    End Function

    Public Function WMAInitialKey() As String
        Return WmaDescriptor("WM/InitialKey")
    End Function

    Public Function WMAEncodedBy() As String
        Return WmaDescriptor("WM/EncodedBy")
    End Function

    Public Function WMAEncodingSettings() As String
        Return WmaDescriptor("WM/EncodingSettings")
    End Function

    Public Function WMAEncodingTime() As String
        Return WmaDescriptor("WM/EncodingTime")
    End Function

    Public Function WMAToolName() As String
        Return WmaDescriptor("WM/ToolName")
    End Function

    ' Monkey's Audio: the header that follows the descriptor (file version 3.98 and later)

    Private Function MonkeyHeader() As TagLib.ByteVector
        Dim start As Long = Find("MAC ")
        Return Bytes(start + Bytes(start + 8, 4).ToUInt(False), 24)
    End Function

    Public Function MONKEYGetCompression() As Integer
        Return Codec(Of TagLib.Ape.StreamHeader)().Compression
    End Function

    Public Function MONKEYGetCompressionRatio() As Double
        Dim ape As TagLib.Ape.StreamHeader = Codec(Of TagLib.Ape.StreamHeader)()
        Return CompressionRatio(MONKEYGetSamples(), ape.AudioChannels, ape.BitsPerSample)
    End Function

    Public Function MONKEYGetFrames() As Long
        Return MonkeyHeader().Mid(12, 4).ToUInt(False)
    End Function

    ''' <summary>The peak level, which only headers older than version 3.98 store (behind format
    ''' flag 4); 0 where the file holds none.</summary>
    Public Function MONKEYGetPeak() As Long
        Dim header As TagLib.ByteVector = Bytes(Find("MAC "), 36)
        If header.Mid(4, 2).ToUShort(False) >= 3980 OrElse (header(8) And 4) = 0 Then Return 0
        Return header.Mid(32, 4).ToUInt(False)
    End Function

    Public Function MONKEYGetSamples() As Long
        Dim header As TagLib.ByteVector = MonkeyHeader()
        Dim frames As Long = header.Mid(12, 4).ToUInt(False)
        Return If(frames = 0, 0, (frames - 1) * header.Mid(4, 4).ToUInt(False) + header.Mid(8, 4).ToUInt(False))
    End Function

    Public Function MONKEYGetSamplesPerFrame() As Long
        Return MonkeyHeader().Mid(4, 4).ToUInt(False)
    End Function

    ' FLAC: the STREAMINFO block that follows the "fLaC" marker

    Private Function FlacStreamInfo() As TagLib.ByteVector
        Return Bytes(Find("fLaC") + 8, 18)
    End Function

    Public Function FLACGetItemKeys() As String
        Return XiphKeys()
    End Function

    Public Function FLACGetCompressionRatio() As Double
        Dim flac As TagLib.Flac.StreamHeader = Codec(Of TagLib.Flac.StreamHeader)()
        Return CompressionRatio(FLACGetSamples(), flac.AudioChannels, flac.BitsPerSample)
    End Function

    Public Function FLACGetSamples() As Long
        Dim info As TagLib.ByteVector = FlacStreamInfo()
        Return CLng(info(13) And &HF) << 32 Or info.Mid(14, 4).ToUInt()
    End Function

    Public Function FLACGetBitsPerSample() As Integer
        Return Codec(Of TagLib.Flac.StreamHeader)().BitsPerSample
    End Function

    Public Function FLACGetMinBlockSize() As Integer
        Return FlacStreamInfo().Mid(0, 2).ToUShort()
    End Function

    Public Function FLACGetMaxBlockSize() As Integer
        Return FlacStreamInfo().Mid(2, 2).ToUShort()
    End Function

    Public Function FLACGetMinFrameSize() As Integer
        Return FlacStreamInfo().Mid(4, 3).ToUInt()
    End Function

    Public Function FLACGetMaxFrameSize() As Integer
        Return FlacStreamInfo().Mid(7, 3).ToUInt()
    End Function

    ' WAV

    Private ReadOnly Property Wave() As TagLib.Riff.WaveFormatEx
        Get
            Return Codec(Of TagLib.Riff.WaveFormatEx)()
        End Get
    End Property

    ''' <summary>The position of the data of the RIFF chunk with that id, or -1.</summary>
    Private Function RiffChunk(ByVal id As String) As Long
        Dim position As Long = 12
        Do
            Dim header As TagLib.ByteVector = Bytes(position, 8)
            If header.Count < 8 Then Return -1
            If header.StartsWith(id) Then Return position + 8
            Dim size As Long = header.Mid(4).ToUInt(False)
            position += 8 + size + (size And 1)
        Loop
    End Function

    Public Function WAVGetBitsPerSample() As Integer
        Return Wave.BitsPerSample
    End Function

    Public Function WAVGetFormatID() As Integer
        Return Wave.FormatTag
    End Function

    Public Function WAVGetFormat() As String
        Return Wave.Description
    End Function

    ''' <summary>The bytes before the sample data.</summary>
    Public Function WAVGetHeaderSize() As Long
        Return RiffChunk("data")
    End Function

    Public Function WAVGetBlockAlign() As Integer
        Return Bytes(RiffChunk("fmt ") + 12, 2).ToUShort(False)
    End Function

    Public Function WAVGetBytesPerSecond() As Long
        Return Wave.AverageBytesPerSecond
    End Function

    Public Function WAVGetChannels() As Integer
        Return Wave.AudioChannels
    End Function

    ' Ogg Vorbis

    ''' <summary>The nominal bitrate of the identification header, in kbit/s.</summary>
    Public Function OGGGetBitRateNominal() As Integer
        Return Codec(Of TagLib.Ogg.Codecs.Vorbis)().AudioBitrate
    End Function

    Public Function OGGGetItemKeys() As String
        Return XiphKeys()
    End Function

    ' Musepack

    Public Function MPPGetStreamVersion() As Integer
        Return Codec(Of TagLib.MusePack.StreamHeader)().Version
    End Function

    ''' <summary>Frames of 1152 samples each.</summary>
    Public Function MPPGetFrames() As Long
        Dim mpc As TagLib.MusePack.StreamHeader = Codec(Of TagLib.MusePack.StreamHeader)()
        Return CLng(Math.Ceiling(Math.Round(mpc.Duration.TotalSeconds * mpc.AudioSampleRate) / 1152))
    End Function

    ' AAC

    Private Function AacHeader() As TagLib.ByteVector
        Return Bytes(CType(file, TagLib.NonContainer.File).InvariantStartPosition, 7)
    End Function

    ''' <summary>VBR where the ADTS buffer fullness is 0x7FF, else CBR.</summary>
    Public Function AACGetBitRateType() As String
        Dim header As TagLib.ByteVector = AacHeader()
        Return If(((header(5) And &H1F) << 6 Or header(6) >> 2) = &H7FF, "VBR", "CBR")
    End Function

    Public Function AACGetHeaderType() As String
        Dim header As TagLib.ByteVector = AacHeader()
        If header.StartsWith("ADIF") Then Return "ADIF"
        Return If(header(0) = &HFF AndAlso (header(1) And &HF6) = &HF0, "ADTS", "RAW")
    End Function

    Public Function AACGetProfile() As String
        Return New String() {"Main", "LC", "SSR", "LTP"}(AacHeader()(2) >> 6)
    End Function
End Class
