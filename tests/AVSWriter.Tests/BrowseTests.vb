''' <summary>Browsing for the source, and the header rules that MediaInformation reads the size by.</summary>
Public Class BrowseTests
    Private Shared ReadOnly Media As String = Path.Combine(Path.GetTempPath(), "avswriter-media")

    ''' <summary>Writes a file of the given length with the given bytes at the given offsets.</summary>
    Private Shared Function Sample(name As String, length As Integer, ParamArray parts As Object()) As String
        Directory.CreateDirectory(Media)
        ' Declaring bytes(length - 1) gives exactly length zeroed bytes, because VB array bounds
        ' are upper indices. Any offset not covered by parts stays zero. A block that runs past
        ' the end makes Array.Copy throw.
        Dim bytes(length - 1) As Byte
        ' The parts alternate between an offset and a byte array, so the loop takes them two at a
        ' time. For example, (0, "RIFF", 8, "AVI ") places two blocks, at offsets 0 and 8.
        For i = 0 To parts.Length - 1 Step 2
            Dim data = CType(parts(i + 1), Byte())
            Array.Copy(data, 0, bytes, CInt(parts(i)), data.Length)
        Next
        Dim file = Path.Combine(Media, name)
        ' WriteAllBytes replaces any earlier sample with the same name, so each test run starts
        ' from freshly written content.
        IO.File.WriteAllBytes(file, bytes)
        Return file
    End Function

    Private Shared Function Ascii(text As String) As Byte()
        Return System.Text.Encoding.ASCII.GetBytes(text)
    End Function

    <Fact>
    Public Sub BrowseFillsThePathTypeAndSizeOfAnAvi()
        ' This builds a 200-byte file with "RIFF" at 0 and "AVI " at 8. It also writes the width
        ' 640 and height 360 as 4-byte integers, in BitConverter byte order, at offsets 64 and 68.
        Dim avi = Sample("clip.avi", 200, 0, Ascii("RIFF"), 8, Ascii("AVI "), 64, BitConverter.GetBytes(640), 68, BitConverter.GetBytes(360))
        Using main = Start()
            ' The source type starts as D2V Yes, so the check below shows that browsing a non-d2v
            ' file switches it back to D2V No.
            main.ComboBox2.Text = "D2V Yes"
            Answer(AddressOf main.Button4.PerformClick, avi)
            ' Shown records the open dialog's title first and then the size message, because
            ' Answer notes both kinds of modal window in the order they appear.
            Assert.Equal({"打开视频文件", "自动侦测到视频尺寸为：(640x360)"}, Shown)
            Assert.Equal({avi, "D2V No", "640", "360", "0", "0", "AVI"},
                         {main.TextBox7.Text, main.ComboBox2.Text, main.TextBox1.Text, main.TextBox2.Text, main.TextBox3.Text, main.TextBox4.Text, main.TextBox9.Text})
            Assert.True(main.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub HeaderRulesGiveTheSizeOrLeaveItUnknown()
        ' Each case pairs the expected type and the three boxes with a sample file. The two 未知
        ' cases, a RIFF file whose form is WAVE and a plain text file, expect the preset values 1,
        ' 2 and 16 to stay as they were.
        Dim cases = {
            ({"RMVB", "640", "480", "0"}, Sample("clip.rmvb", 300, 0, New Byte() {&H2E, &H52, &H4D, &H46}, 40, Ascii("VIDORV40"), 48, New Byte() {2, &H80, 1, &HE0})),
            ({"MP4AVC", "1280", "720", "0"}, Sample("clip.mp4", 600, 0, New Byte() {0, 0, 0, &H18}, 476, New Byte() {5, 0, 2, &HD0})),
            ({"PMP", "480", "272", "0"}, Sample("clip.pmp", 100, 0, Ascii("pmpm"), 16, BitConverter.GetBytes(480), 20, BitConverter.GetBytes(272))),
            ({"MPG", "720", "480", "0"}, Sample("clip.mpg", 2100, 0, New Byte() {0, 0, 1, &HBA}, 2078, New Byte() {0, 0, 1, &HB3, &H2D, 1, &HE0})),
            ({"未知", "1", "2", "16"}, Sample("clip.wav", 100, 0, Ascii("RIFF"), 8, Ascii("WAVE"), 64, BitConverter.GetBytes(640))),
            ({"未知", "1", "2", "16"}, Sample("clip.txt", 100, 0, Ascii("text")))}
        Using main = Start()
            For Each item In cases
                ' The boxes are reset before each case, so an unknown file is seen to leave them
                ' alone rather than carry over the previous case's size.
                main.TextBox1.Text = "1"
                main.TextBox2.Text = "2"
                main.TextBox3.Text = "16"
                main.TextBox7.Text = item.Item2
                Answer(AddressOf main.MediaInformation)
                Assert.Equal(item.Item1, {main.TextBox9.Text, main.TextBox1.Text, main.TextBox2.Text, main.TextBox3.Text})
                ' A recognised header shows exactly one size message; an unknown one shows none.
                Assert.Equal(If(item.Item1(0) = "未知", 0, 1), Shown.Count)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub OnlyALowerCaseD2vPicksD2vYesAndAFileWithNoProgramIsTold()
        Dim search = Environment.GetEnvironmentVariable("PATH")
        Using main = Start()
            ' With only the media folder on the search path, no program can open the file.
            Environment.SetEnvironmentVariable("PATH", Media)
            Try
                Answer(AddressOf main.Button4.PerformClick, Sample("clip.d2v", 10))
            Finally
                Environment.SetEnvironmentVariable("PATH", search)
            End Try
            Assert.Equal("D2V Yes", main.ComboBox2.Text)
            ' The count of two is the open dialog's title plus the single message saying that no
            ' program could open the file.
            Assert.Equal(2, Shown.Count)
            ' The same extension in upper case must give D2V No, so only a lower-case .d2v selects
            ' D2V Yes.
            Answer(AddressOf main.Button4.PerformClick, Sample("other.D2V", 10))
            Assert.Equal("D2V No", main.ComboBox2.Text)
        End Using
    End Sub
End Class
