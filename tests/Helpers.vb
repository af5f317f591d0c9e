Friend Module Helpers
    ''' <summary>Writes half a second of a sine tone as a 16-bit stereo PCM WAV file at 44.1 kHz and
    ''' returns its path.</summary>
    Function WriteWav(ByVal name As String) As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "addins-tests", name)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
        Const frames As Integer = 22050
        Using w As New IO.BinaryWriter(IO.File.Create(path))
            w.Write("RIFF".ToCharArray()) : w.Write(36 + frames * 4) : w.Write("WAVEfmt ".ToCharArray())
            w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(2)) : w.Write(44100) : w.Write(44100 * 4)
            w.Write(CShort(4)) : w.Write(CShort(16)) : w.Write("data".ToCharArray()) : w.Write(frames * 4)
            For i As Integer = 0 To frames - 1
                Dim sample As Short = CShort(Math.Sin(2 * Math.PI * 440 * i / 44100) * 16000)
                w.Write(sample) : w.Write(sample)
            Next
        End Using
        Return path
    End Function

    ''' <summary>Runs a program of Debian's to its end.</summary>
    Sub Run(ByVal program As String, ByVal arguments As String)
        Using p As Diagnostics.Process = Diagnostics.Process.Start(New ProcessStartInfo(program, arguments) With {.UseShellExecute = False})
            p.WaitForExit()
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

    ''' <summary>Runs action and answers each message box that it opens as a user would, with a click on
    ''' the box's first button; returns the texts of the boxes.</summary>
    Function AnswerMessageBoxes(ByVal action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Using t As New Timer With {.Interval = 50}
            AddHandler t.Tick,
                Sub()
                    Dim box As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                    If box Is Nothing Then Return
                    texts.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
                    box.Controls.OfType(Of Button)().First().PerformClick()
                End Sub
            t.Start()
            action()
        End Using
        Return texts
    End Function

    ''' <summary>Saves every setting at its default, as on a first start.</summary>
    Sub SaveDefaults(ByVal settings As Configuration.ApplicationSettingsBase)
        For Each p As Configuration.SettingsProperty In settings.Properties
            settings(p.Name) = Convert.ChangeType(p.DefaultValue, p.PropertyType)
        Next
        settings.Save()
    End Sub

    ''' <summary>Opens the add-in's config dialog as the host does, after a new start has read the
    ''' saved settings, and returns the dialog.</summary>
    Function ShowConfig(Of T As Form)(ByVal plugin As AddIns.Interfaces.IPlugin, ByVal settings As Configuration.ApplicationSettingsBase) As T
        settings.Reload()
        plugin.ShowConfig()
        Return OpenForm(Of T)()
    End Function

    ''' <summary>The one open window of type T, as the add-in left it.</summary>
    Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function
End Module
