' Converts an audio file to MP3 by running an external encoder on behalf of a plugin host. The
' host calls Initialize first, which stores the host and registers the audio library. It then sets
' strSourceFile and strDestinationFile and calls processFile. processFile builds a command line
' from the encoder path, the channel and bitrate switches from CreateMP3Rule and the extra flags
' from MoreOptions, quoting each path with QuoteArgument. It runs that command hidden and waits
' for it to finish; most other members return fixed values the host reads to describe the plugin.
Imports Un4seen.Bass
Imports AddIns.Interfaces


Public Class Mp3Plugin

       Implements IPlugin

       Private objHost As Interfaces.IHost
       ''' <summary>
       ''' Source and destination paths are set through the two properties before processFile runs,
       ''' which passes them unchanged to QuoteArgument.
       ''' </summary>
       Private sFile As String
       Private dFile As String

       Public Function HideMainWindow() As Boolean Implements Interfaces.IPlugin.HideMainWindow
           Return False
       End Function

       Public Function ShowInContextMenu() As Boolean Implements Interfaces.IPlugin.ShowInContextMenu
           Return False
       End Function
       Public Function ContextMenuString() As String Implements Interfaces.IPlugin.ContextMenuString
           Return ""
       End Function
       Public Function ProcessType() As Integer Implements Interfaces.IPlugin.ProcessType
           Return 0
       End Function
       Public Function ProcessFileTypeSupport() As String Implements Interfaces.IPlugin.ProcessFileTypeSupport
           Return ""
       End Function
       Public Function ProcessFileType() As String Implements Interfaces.IPlugin.ProcessFileType
           Return ""
       End Function

       Public Sub Initialize(ByVal Host As Interfaces.IHost) Implements Interfaces.IPlugin.Initialize
           objHost = Host
           'Bass.Net Registration
           BassNet.Registration("registrant@vendor.example", "YOUR_BASS_REGISTRATION_KEY")
       End Sub
       Public Function TypeOfAddIn() As String Implements Interfaces.IPlugin.TypeOfAddIn
           Return "format"
       End Function
       Public ReadOnly Property Name() As String Implements Interfaces.IPlugin.Name
           Get
               Return "Sample Transcoder MP3 AddIn"
           End Get
       End Property

       Public Property strSourceFile() As String Implements Interfaces.IPlugin.strSourceFile
           Get
               Return sFile
           End Get
           Set(ByVal value As String)
               sFile = value
           End Set
       End Property
       Public Property strDestinationFile() As String Implements Interfaces.IPlugin.strDestinationFile
           Get
               Return dFile
           End Get
           Set(ByVal value As String)
               dFile = value
           End Set
       End Property
       Public Function processFile() As Boolean Implements Interfaces.IPlugin.processFile
           Dim path As String
           ' Den Pfad der exe ermitteln
           path = My.Application.Info.DirectoryPath
           ' The argument order is executable, rule switches, extra options, source, destination;
           ' the rule and options strings carry their own spaces, so plain concatenation keeps the
           ' switches apart.
           path = QuoteArgument(path & "\Encoder\lame.exe") & " " & CreateMP3Rule() & MoreOptions() & " " & QuoteArgument(sFile) & " " & QuoteArgument(dFile)
           ' The command runs in a hidden window and the call waits for it to exit; a timeout of
           ' -1 blocks until the encoder ends.
           Shell(path, AppWinStyle.Hide, True, -1)
           Return True
       End Function

       Public Function MoreOptions() As String
           Dim mpo As String

           mpo = " "

           If My.Settings.NonOriginal = True Then
               mpo = mpo & "-o "
           End If

           If My.Settings.ISO = True Then
               mpo = mpo & "--strictly-enforce-ISO "
           End If

           If My.Settings.Copyright = True Then
               mpo = mpo & "-c "
           End If

           If My.Settings.BitReservoir = True Then
               mpo = mpo & "--nores "
           End If

           If My.Settings.Emphasis = True Then
               mpo = mpo & "-e 5 "
           End If

           If My.Settings.ErrorProtection = True Then
               mpo = mpo & "-p "
           End If

           ' Priority is appended whatever the other settings are, so the result always ends with
           ' a priority switch.
           mpo = mpo & "--priority " & My.Settings.Priority & " "

           Return mpo
       End Function


       Public Function GetSuffix() As String Implements Interfaces.IPlugin.GetSuffix
           Return "mp3"
       End Function

       Public Sub ShowConfig() Implements Interfaces.IPlugin.ShowConfig
           ' Each call opens a new, modeless settings window.
           Dim frmDlg As New config2
           frmDlg.Show()
       End Sub
       Public Sub About() Implements Interfaces.IPlugin.About
           Dim about As String

           about = "Sample Transcoder MP3 Addin" & vbLf
           about = about & "(C) 2007 by Jane Doe" & vbLf
           about = about & "All rights reserved" & vbLf
           MsgBox(about, MsgBoxStyle.Information, "About")

       End Sub
       Public Function GetFormatLong() As String Implements Interfaces.IPlugin.GetFormatLong
           Return "MPEG-1 Audio Layer 3 (MP3)"
       End Function

       ''' <summary>
       ''' Wraps a value in double quotes by the Windows argument rules. Backslashes matter only
       ''' before a quote, so a run before a literal quote becomes 2n+1 backslashes, and a run at
       ''' the end is doubled so it cannot escape the closing quote. Nothing becomes an empty quoted
       ''' pair. For example, a\"b gives "a\\\"b" and C:\x\ gives "C:\x\\".
       ''' </summary>
       Private Shared Function QuoteArgument(ByVal value As String) As String
           Dim sb As New System.Text.StringBuilder("""")
           Dim backslashes As Integer = 0
           If value Is Nothing Then
               value = ""
           End If
           For Each c As Char In value
               ' Backslashes are counted and held back until the next character decides how many
               ' to write.
               If c = "\"c Then
                   backslashes += 1
               ElseIf c = """"c Then
                   sb.Append("\"c, backslashes * 2 + 1)
                   sb.Append(c)
                   backslashes = 0
               Else
                   sb.Append("\"c, backslashes)
                   sb.Append(c)
                   backslashes = 0
               End If
           Next
           sb.Append("\"c, backslashes * 2)
           sb.Append(""""c)
           Return sb.ToString()
       End Function

       Private Function CreateMP3Rule() As String
           Dim rule As String
           rule = ""

           ' Values 0 to 3 pick the channel-mode switch; any other value adds no -m switch.
           Select Case My.Settings.MP3_Channels
               Case 0
                   rule = rule & " -m m "
               Case 1
                   rule = rule & " -m s "
               Case 2
                   rule = rule & " -m j "
               Case 3
                   rule = rule & " -m f "
           End Select

           ' The three bitrate modes are tested independently, so every mode whose setting is on
           ' appends its switches. With none on, only the channel switch, or an empty string, is
           ' returned.
           If My.Settings.MP3_VBR = True Then
               rule = rule & " -v -b " & My.Settings.MP3_VBRBitrate & " -V " & My.Settings.MP3_VBRQuality & " "
           End If

           If My.Settings.MP3_CBR = True Then
               rule = rule & " -b " & My.Settings.MP3_CBRBitrate & " -q " & My.Settings.MP3_CBRQuality & " --cbr "
           End If

           If My.Settings.MP3_ABR = True Then
               rule = rule & " --abr " & My.Settings.MP3_ABRBitrate & " "
           End If


           Return rule
       End Function

End Class
