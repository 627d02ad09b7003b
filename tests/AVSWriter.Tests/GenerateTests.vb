''' <summary>Generating and saving the script, and the rules that the script rests on.</summary>
Public Class GenerateTests
    ''' <summary>
    ''' The script is read back from clip.avs in the program folder, which matches the source name
    ''' clip.avi that Generate passes by default.
    ''' </summary>
    Private Shared ReadOnly Script As String = Path.Combine(Folder, "clip.avs")

    <Fact>
    Public Sub GenerateShowsAndWritesTheScript()
        Using main = Start()
            ' With 720x480 at 16:9 and the default 272p PSP preset, there is no crop and no
            ' borders, and the script resizes to 480x272. The frame rate 23.976 is the default
            ' shown at start.
            Dim lines = Generate(main, "720", "480", "16", "9")
            ' The plug-in paths are the program folder plus "\dll\", written with a backslash
            ' whatever the platform.
            Dim plugins = Folder & "\dll\"
            Assert.Equal({
                "LoadPlugin(""" & plugins & "VSFilter.DLL"")",
                "LoadPlugin(""" & plugins & "DGDecode.DLL"")",
                "LoadPlugin(""" & plugins & "DeComb.DLL"")",
                "LoadPlugin(""" & plugins & "TomsMoComp.DLL"")",
                "LoadPlugin(""" & plugins & "Gradfun2db.DLL"")",
                "LoadPlugin(""" & plugins & "UnDot.DLL"")",
                "DirectShowSource(""/media/clip.avi"",23.976,convertFPS=True)",
                "ConvertToYV12()",
                "Crop(0,0,0,0)",
                "AddBorders(0,0,0,0)",
                "LanczosResize(480,272)"}, lines)
            Assert.Empty(Shown)
            ' The saved file may contain blank lines that the box split drops, so blanks are
            ' filtered out before the two are compared.
            Assert.Equal(lines, File.ReadAllLines(Script).Where(Function(l) l <> ""))
        End Using
    End Sub

    <Fact>
    Public Sub SourceLineFollowsTheSourceTypeAndFrameRate()
        Using main = Start()
            main.ComboBox2.Text = "D2V Yes"
            ' Skip(6) steps past the six LoadPlugin lines. With D2V Yes, the source is Mpeg2Source
            ' and the TeleCide/DeCimate line follows it.
            Assert.Equal({"Mpeg2Source(""/media/clip.d2v"")", "TeleCide(order=1,guide=1).DeCimate(mode=3)", "ConvertToYV12()"},
                         Generate(main, "720", "480", "16", "9", "/media/clip.d2v").Skip(6).Take(3))
            ' The PAL 29.97 IVTC choice, spelled with two spaces, replaces the TeleCide/DeCimate
            ' line with TomsMoComp(1,5,1).
            main.ComboBox3.Text = "PAL  29.97"
            Assert.Equal({"Mpeg2Source(""/media/clip.d2v"")", "TomsMoComp(1,5,1)", "ConvertToYV12()"},
                         Generate(main, "720", "480", "16", "9", "/media/clip.d2v").Skip(6).Take(3))
            main.ComboBox2.Text = "D2V No"
            ' With D2V No, the ComboBox4 frame rate goes into DirectShowSource and no IVTC line
            ' follows.
            main.ComboBox4.Text = "25.000"
            Assert.Equal({"DirectShowSource(""/media/clip.avi"",25.000,convertFPS=True)", "ConvertToYV12()"},
                         Generate(main, "720", "480", "16", "9").Skip(6).Take(2))
        End Using
    End Sub

    <Fact>
    Public Sub BordersFollowThe480pArPspRuleOrTheAspect()
        Using main = Start()
            main.ComboBox1.Text = "480p AR PSP"
            ' Skip(9) passes the six plug-ins, the source line, ConvertToYV12 and Crop. Under 480p
            ' AR PSP, 720x480 at 16:9 is padded by 8 on each side and resized to 720x480.
            Assert.Equal({"AddBorders(8,0,8,0)", "LanczosResize(720,480)"}, Generate(main, "720", "480", "16", "9").Skip(9))
            main.ComboBox1.Text = "272p PSP"
            ' A 640x480 source at 21:9 under 272p PSP gets 75 rows of border at top and bottom.
            ' With aspect 0:0 on the next line, no borders are added.
            Assert.Equal({"AddBorders(0,75,0,75)", "LanczosResize(480,272)"}, Generate(main, "640", "480", "21", "9").Skip(9))
            Assert.Equal({"AddBorders(0,0,0,0)", "LanczosResize(480,272)"}, Generate(main, "720", "480", "0", "0").Skip(9))
        End Using
    End Sub

    <Fact>
    Public Sub EveryAdvancedFilterThatIsOnFollowsInItsOrder()
        ' Each flag is turned on while the other stored values keep their defaults. Crop fills its
        ' own slot at index 8 with 8,62,-8,-62, and every other filter follows the resize in a
        ' fixed order.
        Using main = Start("UseGradfun2dbTF=ON", "UseUnDotTF=ON", "UseCropTF=ON", "UseSharpenTF=ON", "UseDelayAudioTF=ON",
                           "UseAmplifydBTF=ON", "UseGetChannelTF=ON", "UseTrimTF=ON", "UseLevelsTF=ON", "UseTweakTF=ON")
            Dim lines = Generate(main, "720", "480", "16", "9")
            Assert.Equal("Crop(8,62,-8,-62)", lines(8))
            Assert.Equal({"LanczosResize(480,272)", "Gradfun2db()", "UnDot()", "Sharpen(0.1)", "DelayAudio(0.5)", "AmplifydB(10)",
                          "GetChannel(1)", "Trim(0,1440)", "Levels(0,1.2,255,0,255)", "Tweak(0,1.2,0,1)"}, lines.Skip(10))
        End Using
    End Sub

    <Fact>
    Public Sub SubtitleLineIsVobSubForSubAndTextSubForTheOthers()
        Using main = Start("SubType=1", "SubPath=/media/clip.sub")
            ' The subtitle line comes last: SubType 1 writes VobSub and SubType 4 writes TextSub.
            Assert.Equal("VobSub(""/media/clip.sub"")", Generate(main, "720", "480", "16", "9").Last())
        End Using
        Using main = Start("SubType=4", "SubPath=/media/clip.ass")
            Assert.Equal("TextSub(""/media/clip.ass"")", Generate(main, "720", "480", "16", "9").Last())
        End Using
    End Sub

    <Fact>
    Public Sub EmptySizeAspectOrSourceShowsTheMessageAndWritesNothing()
        Dim values = {"720", "480", "16", "9", "/media/clip.avi"}
        Using main = Start()
            ' Each pass blanks one of the five inputs. That single blank must show the message and
            ' leave no .avs, since Generate deleted any earlier scripts first.
            For empty = 0 To values.Length - 1
                ' ToArray copies values, so each pass blanks only one entry and leaves the rest at
                ' their originals.
                Dim given = values.ToArray()
                given(empty) = ""
                Generate(main, given(0), given(1), given(2), given(3), given(4))
                Assert.Equal({"源视频的宽和高像素不能为空，或视频没加载！"}, Shown)
                Assert.Empty(Directory.GetFiles(Folder, "*.avs"))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesTheEditedScriptUnderTheSameName()
        Using main = Start()
            Generate(main, "720", "480", "16", "9")
            ' The edit goes only into the output box. Button2 then writes the box's current text
            ' to the same clip.avs.
            main.RichTextBox2.AppendText(vbLf & "Trim(0,100)")
            Answer(AddressOf main.Button2.PerformClick)
            Assert.Equal({"avs脚本输出框中的内容已保存！"}, Shown)
            Assert.Equal("Trim(0,100)", File.ReadAllLines(Script).Last(Function(l) l <> ""))
            ' An empty box gives the nothing-to-save message instead of writing a file.
            main.RichTextBox2.Text = ""
            Answer(AddressOf main.Button2.PerformClick)
            Assert.Equal({"avs脚本框没有输出的内容！"}, Shown)
        End Using
    End Sub
End Class
