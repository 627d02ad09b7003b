''' <summary>The first run unpacks the plug-ins and writes the defaults; a later start restores them.</summary>
Public Class StartTests
    <Fact>
    Public Sub FirstStartOfTheBuiltProgramUnpacksPluginsAndWritesDefaults()
        ' The built output is copied into a fresh temp folder, so the first run finds no cfg.ini
        ' and no dll folder.
        Dim built = Path.GetDirectoryName(GetType(Form1).Assembly.Location)
        Dim folder = Path.Combine(Path.GetTempPath(), "avswriter-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        For Each file In Directory.GetFiles(built)
            IO.File.Copy(file, Path.Combine(folder, Path.GetFileName(file)))
        Next
        ' The program runs as a separate process under Mono. MONO_IOMAP=all lets Mono resolve
        ' paths case-insensitively and with backslashes.
        Dim start As New ProcessStartInfo("mono", "AVSWriter.exe") With {.WorkingDirectory = folder, .UseShellExecute = False}
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        Dim cfgFile = Path.Combine(folder, "cfg.ini")
        Using program = Process.Start(start)
            Try
                Dim limit = Date.Now.AddSeconds(30)
                ' The test polls every 200 ms, for up to 30 s, until cfg.ini contains UseTweak4=1,
                ' which it uses as the sign that the defaults are written.
                While Not (IO.File.Exists(cfgFile) AndAlso IO.File.ReadAllText(cfgFile).Contains("UseTweak4=1")) AndAlso Date.Now < limit
                    Threading.Thread.Sleep(200)
                End While
                ' After one more second, the program must still be running, which shows the start
                ' did not fail after writing the defaults.
                Threading.Thread.Sleep(1000)
                Assert.False(program.HasExited)
            Finally
                ' The process is killed in every case, so its files can be read and the folder
                ' deleted.
                If Not program.HasExited Then program.Kill()
            End Try
        End Using
        ' An ordinal sort puts upper-case names before lower-case ones, and the expected order
        ' depends on that.
        Dim plugins = Directory.GetFiles(Path.Combine(folder, "dll")).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f, StringComparer.Ordinal)
        Assert.Equal({"DGDecode.dll", "Decomb.dll", "TomsMoComp.dll", "UnDot.dll", "gradfun2db.dll", "vsfilter.dll"}, plugins)
        ' The unpacked Decomb.dll must match the embedded resource byte for byte.
        Assert.Equal(AVSWriter.My.Resources.Decomb, IO.File.ReadAllBytes(Path.Combine(folder, "dll", "Decomb.dll")))
        Dim written = IO.File.ReadAllLines(cfgFile)
        For Each setting In {"FPStype=1", "SourceType=1", "IVTCtype=0", "ConvertFPS=0", "SubType=0", "UseCropTF=OFF", "UseCrop1=8", "UseCrop4=-62", "UseTrim2=1440", "UseTweak4=1"}
            Assert.Contains(setting, written)
        Next
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub StartShowsTheDefaultsThenRestoresSavedOptionsAndLeavesPluginsAlone()
        Using main = Start()
            Assert.Equal({"272p PSP", "480", "272", "D2V No", "23.976", "None"},
                         {main.ComboBox1.Text, main.TextBox5.Text, main.TextBox6.Text, main.ComboBox2.Text, main.ComboBox4.Text, main.ComboBox5.Text})
        End Using
        Dim plugin = Path.Combine(Folder, "dll", "Decomb.dll")
        ' One plug-in is overwritten. Start deletes cfg.ini and runs a defaults pass, and
        ' afterwards the file must still read "changed", so existing plug-ins are left as they
        ' are.
        IO.File.WriteAllText(plugin, "changed")
        ' FPStype 9 selects the 720p preset at 1280x720, and SubType 2 selects srt.
        Using main = Start("FPStype=9", "MediaPath=/media/clip.avi", "SubPath=/media/clip.srt", "SubType=2", "UseSharpenTF=ON", "UseSharpen=0.3")
            Assert.Equal({"720p", "1280", "720", "/media/clip.avi", "/media/clip.srt", "srt"},
                         {main.ComboBox1.Text, main.TextBox5.Text, main.TextBox6.Text, main.TextBox7.Text, main.TextBox8.Text, main.ComboBox5.Text})
            main.Button5.PerformClick()
            Using options = Application.OpenForms.OfType(Of Form2)().Single()
                Assert.True(options.CheckBox4.Checked)
                Assert.Equal("0.3", options.TextBox5.Text)
                ' No crop setting was written, so Crop stays unchecked while the stored Sharpen
                ' settings appear.
                Assert.False(options.CheckBox3.Checked)
            End Using
        End Using
        Assert.Equal("changed", IO.File.ReadAllText(plugin))
        IO.File.Delete(plugin)
    End Sub
End Class
