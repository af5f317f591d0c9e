Friend Module Helpers
    ''' <summary>Writes a PCM WAV file of a sine tone and returns its path.</summary>
    Function WriteWav(ByVal name As String, Optional ByVal channels As Short = 2, Optional ByVal bits As Short = 16,
                      Optional ByVal rate As Integer = 44100, Optional ByVal frames As Integer = 22050) As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "addins-tests", name)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
        Dim blockAlign As Short = CShort(channels * bits \ 8)
        Using w As New IO.BinaryWriter(IO.File.Create(path))
            w.Write("RIFF".ToCharArray()) : w.Write(36 + frames * blockAlign) : w.Write("WAVEfmt ".ToCharArray())
            w.Write(16) : w.Write(CShort(1)) : w.Write(channels) : w.Write(rate) : w.Write(rate * blockAlign)
            w.Write(blockAlign) : w.Write(bits) : w.Write("data".ToCharArray()) : w.Write(frames * blockAlign)
            For i As Integer = 0 To frames - 1
                Dim v As Double = Math.Sin(2 * Math.PI * 440 * i / rate) * 0.5
                For c As Integer = 1 To channels
                    If bits = 8 Then w.Write(CByte(128 + v * 127)) Else w.Write(CShort(v * 32767))
                Next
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

    ''' <summary>The one open window of type T, as the add-in left it.</summary>
    Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function
End Module
