' Plugin that lets a host program open a file-information window for a selected file. The host
' passes itself in through Initialize and sets strSourceFile before it calls processFile.
' processFile hands that path to the window, which does the reading. The other members return
' fixed values that describe the plugin to the host: it shows a "Fileinfo" context-menu entry,
' reports its type as "process" and leaves the main window visible.
Imports AddIns.Interfaces

Public Class AudioInfoPlugin
    Implements AddIns.Interfaces.IPlugin

    ''' <summary>
    ''' Host interface stored by Initialize.
    ''' </summary>
    Private objHost As AddIns.Interfaces.IHost
    ''' <summary>
    ''' Backing field for strSourceFile, which processFile reads as the path to inspect.
    ''' </summary>
    Private sFile As String
    ''' <summary>
    ''' Backing field for strDestinationFile, kept only through the property.
    ''' </summary>
    Private dFile As String
    Public Function HideMainWindow() As Boolean Implements AddIns.Interfaces.IPlugin.HideMainWindow
        Return False
    End Function

    Public Function ShowInContextMenu() As Boolean Implements AddIns.Interfaces.IPlugin.ShowInContextMenu
        Return True
    End Function

    Public Function ContextMenuString() As String Implements AddIns.Interfaces.IPlugin.ContextMenuString
        Return "Fileinfo"
    End Function

    Public Function ProcessType() As Integer Implements AddIns.Interfaces.IPlugin.ProcessType
        Return 0
    End Function

    Public Function ProcessFileTypeSupport() As String Implements AddIns.Interfaces.IPlugin.ProcessFileTypeSupport
        Return ""
    End Function

    Public Function ProcessFileType() As String Implements AddIns.Interfaces.IPlugin.ProcessFileType
        Return ""
    End Function

    Public Sub Initialize(ByVal Host As AddIns.Interfaces.IHost) Implements AddIns.Interfaces.IPlugin.Initialize
        objHost = Host
    End Sub

    Public Function TypeOfAddIn() As String Implements AddIns.Interfaces.IPlugin.TypeOfAddIn
        Return "process"
    End Function

    Public ReadOnly Property Name() As String Implements AddIns.Interfaces.IPlugin.Name
        Get
            Return "Audio File Info"
        End Get
    End Property

    Public Property strSourceFile() As String Implements AddIns.Interfaces.IPlugin.strSourceFile
        Get
            Return sFile
        End Get
        Set(value As String)
            sFile = value
        End Set
    End Property

    Public Property strDestinationFile() As String Implements AddIns.Interfaces.IPlugin.strDestinationFile
        Get
            Return dFile
        End Get
        Set(value As String)
            dFile = value
        End Set
    End Property

    ''' <summary>
    ''' strSourceFile must be set before this call. The path goes to the window twice: as label text
    ''' and as the argument to ReadFile, which performs the actual file reading.
    ''' </summary>
    Public Function processFile() As Boolean Implements AddIns.Interfaces.IPlugin.processFile
        Dim fInfo As System.IO.FileInfo
        fInfo = New System.IO.FileInfo(strSourceFile)
        Dim fWin As New addins.gx_fileinfo.FileInfo
        fWin.Show()
        fWin.lblFileName.Text = strSourceFile
        fWin.ReadFile(strSourceFile)
    End Function

    Public Function GetSuffix() As String Implements AddIns.Interfaces.IPlugin.GetSuffix
        Return "Audio File Info Plugin"
    End Function

    ''' <summary>
    ''' There are no settings, so this only shows an information message.
    ''' </summary>
    Public Sub ShowConfig() Implements AddIns.Interfaces.IPlugin.ShowConfig
        MsgBox("No config possible.", MsgBoxStyle.Information, "info")
    End Sub

    ''' <summary>
    ''' Builds a three-line text joined with vbLf and shows it in a message box.
    ''' </summary>
    Public Sub About() Implements AddIns.Interfaces.IPlugin.About
        Dim strAbout As String = "PelraVex Transcoder Audio File Info Plugin" + vbLf
        strAbout += "(C) 2007 by Max Example" + vbLf
        strAbout += "All rights reserved" + vbLf
        MsgBox(strAbout, MsgBoxStyle.Information, "About")
    End Sub

    Public Function GetFormatLong() As String Implements AddIns.Interfaces.IPlugin.GetFormatLong
        Return "Audio File Info Plugin"
    End Function
End Class
