Imports AddIns.Interfaces

''' <summary>
''' Add-in the host loads. processFile encodes strSourceFile to WavPack at strDestinationFile with
''' the options saved in the config dialog.
''' </summary>
Public Class WvPlugin
    Implements IPlugin

    Private objHost As IHost

    Public Function HideMainWindow() As Boolean Implements IPlugin.HideMainWindow
        Return False
    End Function

    Public Function ShowInContextMenu() As Boolean Implements IPlugin.ShowInContextMenu
        Return False
    End Function

    Public Function ContextMenuString() As String Implements IPlugin.ContextMenuString
        Return ""
    End Function

    Public Function ProcessType() As Integer Implements IPlugin.ProcessType
        Return 0
    End Function

    Public Function ProcessFileTypeSupport() As String Implements IPlugin.ProcessFileTypeSupport
        Return ""
    End Function

    Public Function ProcessFileType() As String Implements IPlugin.ProcessFileType
        Return ""
    End Function

    Public Sub Initialize(ByVal Host As IHost) Implements IPlugin.Initialize
        objHost = Host
    End Sub

    Public Function TypeOfAddIn() As String Implements IPlugin.TypeOfAddIn
        Return "format"
    End Function

    Public ReadOnly Property Name() As String Implements IPlugin.Name
        Get
            Return "Sample Transcoder WavPack AddIn"
        End Get
    End Property

    Public Property strSourceFile() As String Implements IPlugin.strSourceFile

    Public Property strDestinationFile() As String Implements IPlugin.strDestinationFile

    Public Function processFile() As Boolean Implements IPlugin.processFile
        ' The encoder runs hidden, so -y keeps it from stopping to ask before it overwrites.
        Dim options As String = " -y "
        ' WavPack refuses the options of the Hybrid Compression box without -b.
        If My.Settings.WVEnableHybridCompression Then
            options = options & "-b" & My.Settings.WVKbps & " "
            If My.Settings.WVCreateCorrectionFile Then options = options & "-c "
            If My.Settings.WVMaximumHybridCompression Then options = options & "-cc "
            If My.Settings.WVCalculatePeak Then options = options & "-n "
            If My.Settings.WVNoiseShapingOverride Then options = options & "-s1 "
        End If
        If My.Settings.WVFastMode Then options = options & "-f "
        If My.Settings.WVRunAtLowPriority Then options = options & "-l "
        ' WavPack takes every plain argument as a file to encode, so the destination follows -o. Wait
        ' is True and the timeout is -1, so this blocks until the hidden encoder exits.
        Shell("""" & My.Application.Info.DirectoryPath & "\Encoder\wavpack.exe""" & options & """" & strSourceFile & """ -o """ & strDestinationFile & """", AppWinStyle.Hide, True, -1)
        Return True
    End Function

    Public Function GetSuffix() As String Implements IPlugin.GetSuffix
        Return "wv"
    End Function

    Public Sub ShowConfig() Implements IPlugin.ShowConfig
        ' Show is modeless, so this returns before the dialog is closed.
        Dim frmDlg As New config
        frmDlg.Show()
    End Sub

    Public Sub About() Implements IPlugin.About
        MsgBox("Sample Transcoder WavPack Addin" & vbLf, MsgBoxStyle.Information, "About")
    End Sub

    Public Function GetFormatLong() As String Implements IPlugin.GetFormatLong
        Return "WavPack (wv)"
    End Function
End Class
