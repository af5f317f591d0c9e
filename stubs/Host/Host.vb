' Stand-in for the transcoder host program, which is not in this repository. It does the host's
' part and no more: it loads one add-in assembly, starts the add-in with its own IHost and hands
' it one verb from the command line. The encoders that the host ships beside itself are copied
' from stubs/Encoder into the Encoder folder beside this program.
Module Host
    Private Class HostStandIn
        Implements AddIns.Interfaces.IHost
    End Class

    <STAThread()>
    Function Main(ByVal args() As String) As Integer
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: Host.exe ADDIN.dll info | process SOURCE [DESTINATION] | config | about")
            Return 2
        End If
        Dim addIn As AddIns.Interfaces.IPlugin = Nothing
        For Each t As Type In Reflection.Assembly.LoadFrom(args(0)).GetTypes()
            If t.IsClass AndAlso GetType(AddIns.Interfaces.IPlugin).IsAssignableFrom(t) Then
                addIn = CType(Activator.CreateInstance(t), AddIns.Interfaces.IPlugin)
            End If
        Next
        If addIn Is Nothing Then
            Console.Error.WriteLine(args(0) & " holds no add-in.")
            Return 1
        End If
        addIn.Initialize(New HostStandIn)
        Select Case args(1)
            Case "info"
                Console.WriteLine("Name: " & addIn.Name)
                Console.WriteLine("TypeOfAddIn: " & addIn.TypeOfAddIn())
                Console.WriteLine("GetSuffix: " & addIn.GetSuffix())
                Console.WriteLine("GetFormatLong: " & addIn.GetFormatLong())
                Console.WriteLine("HideMainWindow: " & addIn.HideMainWindow())
                Console.WriteLine("ShowInContextMenu: " & addIn.ShowInContextMenu())
                Console.WriteLine("ContextMenuString: " & addIn.ContextMenuString())
                Console.WriteLine("ProcessType: " & addIn.ProcessType())
                Console.WriteLine("ProcessFileTypeSupport: " & addIn.ProcessFileTypeSupport())
                Console.WriteLine("ProcessFileType: " & addIn.ProcessFileType())
            Case "process"
                addIn.strSourceFile = args(2)
                If args.Length > 3 Then addIn.strDestinationFile = args(3)
                Console.WriteLine("processFile: " & addIn.processFile())
            Case "config"
                addIn.ShowConfig()
            Case "about"
                addIn.About()
            Case Else
                Console.Error.WriteLine("unknown verb: " & args(1))
                Return 2
        End Select
        ' A window that the add-in left open keeps the host running until the last one closes.
        Do While Application.OpenForms.Count > 0
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return 0
    End Function
End Module
