' Stand-in for the add-in contract of the transcoder host program, which is not in this repository:
' the members that the add-ins implement, and nothing the host would add beyond them.

''' <summary>The add-in that the host loads and drives.</summary>
Public Interface IPlugin
    ReadOnly Property Name() As String
    Property strSourceFile() As String
    Property strDestinationFile() As String
    Sub Initialize(ByVal Host As IHost)
    Function TypeOfAddIn() As String
    Function GetSuffix() As String
    Function GetFormatLong() As String
    Function HideMainWindow() As Boolean
    Function ShowInContextMenu() As Boolean
    Function ContextMenuString() As String
    Function ProcessType() As Integer
    Function ProcessFileTypeSupport() As String
    Function ProcessFileType() As String
    Function processFile() As Boolean
    Sub ShowConfig()
    Sub About()
End Interface

''' <summary>The host as an add-in sees it. No add-in calls a member of it.</summary>
Public Interface IHost
End Interface
