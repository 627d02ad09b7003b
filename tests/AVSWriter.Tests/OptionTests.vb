''' <summary>Output size, source type, subtitle and advanced options.</summary>
Public Class OptionTests
    ''' <summary>
    ''' The value is read from the line starting with "key=". Single fails the test if the key is
    ''' missing, or if it appears more than once anywhere in the file, whatever its section.
    ''' </summary>
    Private Shared Function Stored(key As String) As String
        Return File.ReadAllLines(Cfg).Single(Function(l) l.StartsWith(key & "=")).Substring(key.Length + 1)
    End Function

    <Fact>
    Public Sub EachOutputSizeFillsWidthAndHeightAndKeepsItsIndex()
        ' These are the twelve presets in ComboBox1 order, and each index must fill TextBox5 and
        ' TextBox6 with that size.
        Dim sizes = {"368x208", "480x272", "512x288", "640x360", "704x396", "720x480", "848x480", "960x540", "960x720", "1280x720", "1440x1080", "1920x1080"}
        Using main = Start()
            For preset = 0 To 11
                main.ComboBox1.SelectedIndex = preset
                Assert.Equal(sizes(preset), main.TextBox5.Text & "x" & main.TextBox6.Text)
                ' saveconfig stores the index as FPStype. The box is then moved to the next index,
                ' wrapping 11 to 0, so only sconfigtrue reading the file can bring the index back.
                main.saveconfig()
                Assert.Equal(CStr(preset), Stored("FPStype"))
                main.ComboBox1.SelectedIndex = (preset + 1) Mod 12
                main.sconfigtrue()
                Assert.Equal(preset, main.ComboBox1.SelectedIndex)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SourceTypeShowsItsList()
        Using main = Start()
            ' D2V Yes shows only the IVTC list, ComboBox3; D2V No shows only the frame-rate list,
            ' ComboBox4.
            main.ComboBox2.Text = "D2V Yes"
            Assert.Equal({True, False}, {main.ComboBox3.Visible, main.ComboBox4.Visible})
            main.ComboBox2.Text = "D2V No"
            Assert.Equal({False, True}, {main.ComboBox3.Visible, main.ComboBox4.Visible})
        End Using
    End Sub

    <Fact>
    Public Sub SourceTypeIvtcAndFrameRateComeBackAfterARestart()
        Using main = Start()
            main.ComboBox2.Text = "D2V Yes"
            main.ComboBox3.Text = "PAL  29.97"
            main.ComboBox4.Text = "59.940"
            ' After saving, the form is disposed, and a fresh Form1 must read the same choices
            ' back from cfg.ini.
            main.saveconfig()
        End Using
        ' The choices are stored as indices: D2V Yes is 0, PAL 29.97 is IVTC entry 1, and 59.940
        ' is frame-rate entry 6.
        Assert.Equal({"0", "1", "6"}, {Stored("SourceType"), Stored("IVTCtype"), Stored("ConvertFPS")})
        Using again As New Form1
            again.Show()
            Assert.Equal({"D2V Yes", "PAL  29.97", "59.940"}, {again.ComboBox2.Text, again.ComboBox3.Text, again.ComboBox4.Text})
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingASubtitleTypeOpensItsDialogAndTakesTheFile()
        Dim subtitle = Path.Combine(Path.GetTempPath(), "avswriter-clip.srt")
        File.WriteAllText(subtitle, "1")
        Using main = Start()
            ' The test waits for Timer1 to stop. While it runs, changing the subtitle type opens
            ' no dialog, as the next test shows.
            Settle(main)
            ' Setting the text raises the change handler, which opens the file dialog, and Answer
            ' picks the subtitle file in it.
            Answer(Sub() main.ComboBox5.Text = "srt", subtitle)
            Assert.Equal({"打开字幕文件"}, Shown)
            Assert.Equal("srt File (*.srt)|*.srt", main.OpenFileDialog1.Filter)
            Assert.Equal(subtitle, main.TextBox8.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SubtitleCancelKeepsThePathNoneClearsItAndTheStartWindowOpensNoDialog()
        Using main = Start("SubPath=/media/clip.ass")
            ' The form is still inside its start window, so no dialog appears and Shown stays
            ' empty.
            Answer(Sub() main.ComboBox5.Text = "sub")
            Assert.Empty(Shown)
            Settle(main)
            ' With no pick given, the dialog is cancelled and the stored path remains in TextBox8.
            Answer(Sub() main.ComboBox5.Text = "ass")
            Assert.Equal({"打开字幕文件"}, Shown)
            Assert.Equal("ass File (*.ass)|*.ass", main.OpenFileDialog1.Filter)
            Assert.Equal("/media/clip.ass", main.TextBox8.Text)
            ' Choosing None clears the path without any dialog being answered.
            main.ComboBox5.Text = "None"
            Assert.Equal("", main.TextBox8.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OptionsShowStoredValuesAndSaveReachesTheNextGenerate()
        ' Only Sharpen is stored as on, at 0.3. Crop stays off and shows its default left value 8
        ' in a disabled box.
        Using main = Start("UseSharpenTF=ON", "UseSharpen=0.3")
            main.Button5.PerformClick()
            Dim options = Application.OpenForms.OfType(Of Form2)().Single()
            Assert.Equal({True, False}, {options.CheckBox4.Checked, options.CheckBox3.Checked})
            Assert.Equal({"0.3", "8"}, {options.TextBox5.Text, options.TextBox1.Text})
            Assert.Equal({True, False}, {options.TextBox5.Enabled, options.TextBox1.Enabled})
            options.CheckBox4.Checked = False
            options.CheckBox3.Checked = True
            ' A left crop of 10 is mirrored on the right, so UseCrop3 is saved as -10, while the
            ' bottom keeps -62.
            options.TextBox1.Text = "10"
            options.CheckBox9.Checked = True
            options.TextBox22.Text = "1.5"
            ' Button1 saves to cfg.ini and closes Form2, and the next Generate picks up the new
            ' crop and levels and drops Sharpen.
            options.Button1.PerformClick()
            Assert.True(options.IsDisposed)
            Assert.Equal({"OFF", "ON", "10", "-10", "-62", "ON", "1.5"},
                         {Stored("UseSharpenTF"), Stored("UseCropTF"), Stored("UseCrop1"), Stored("UseCrop3"), Stored("UseCrop4"), Stored("UseLevelsTF"), Stored("UseLevels2")})
            Dim lines = Generate(main, "720", "480", "16", "9")
            Assert.Contains("Crop(10,62,-10,-62)", lines)
            Assert.Contains("Levels(0,1.5,255,0,255)", lines)
            Assert.DoesNotContain(lines, Function(l) l.StartsWith("Sharpen"))
        End Using
    End Sub

    <Fact>
    Public Sub EachOptionBoxEnablesItsFieldsAndTheColourFollowsTheHour()
        ' These ten colours are indexed by the hour mod 10; for example, at 13:00 index 3 gives
        ' (255,128,0).
        Dim colours = {Color.FromArgb(80, 180, 255), Color.FromArgb(255, 255, 0), Color.FromArgb(128, 255, 128), Color.FromArgb(255, 128, 0), Color.FromArgb(128, 255, 255),
                       Color.FromArgb(255, 128, 128), Color.FromArgb(255, 0, 0), Color.FromArgb(0, 128, 255), Color.FromArgb(0, 255, 128), Color.FromArgb(255, 0, 255)}
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' Form2 is opened once under the invariant culture and again under fi-FI, to check that
        ' the colour chosen does not depend on culture.
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
        Using main = Start()
            main.Button5.PerformClick()
            ' PerformClick returns with Form2 already open, so the form was not shown modally and
            ' the culture can be restored at once.
            Threading.Thread.CurrentThread.CurrentCulture = culture
            Using options = Application.OpenForms.OfType(Of Form2)().Single()
                Assert.Equal(colours(Date.Now.Hour Mod 10).ToArgb(), options.BackColor.ToArgb())
                ' Each check box is paired with the text boxes it enables. With the defaults, all
                ' of them start unchecked and disabled.
                Dim groups = {
                    (options.CheckBox3, {options.TextBox1, options.TextBox2}), (options.CheckBox4, {options.TextBox5}),
                    (options.CheckBox5, {options.TextBox6}), (options.CheckBox6, {options.TextBox7}), (options.CheckBox7, {options.TextBox8}),
                    (options.CheckBox8, {options.TextBox9, options.TextBox10}),
                    (options.CheckBox9, {options.TextBox21, options.TextBox22, options.TextBox23, options.TextBox24, options.TextBox25}),
                    (options.CheckBox10, {options.TextBox26, options.TextBox27, options.TextBox28, options.TextBox29})}
                For Each group In groups
                    Assert.All(group.Item2, Sub(field) Assert.False(field.Enabled))
                    group.Item1.Checked = True
                    Assert.All(group.Item2, Sub(field) Assert.True(field.Enabled))
                Next
                ' Checking CheckBox3 enables TextBox1 and TextBox2 but leaves TextBox3 and
                ' TextBox4 disabled.
                Assert.Equal({False, False}, {options.TextBox3.Enabled, options.TextBox4.Enabled})
            End Using
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("fi-FI")
            Try
                main.Button5.PerformClick()
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = culture
            End Try
            ' The first Using disposed the earlier Form2, so Single finds only the newly opened
            ' one.
            Using options = Application.OpenForms.OfType(Of Form2)().Single()
                Assert.Equal(colours(Date.Now.Hour Mod 10).ToArgb(), options.BackColor.ToArgb())
            End Using
        End Using
    End Sub
End Class
