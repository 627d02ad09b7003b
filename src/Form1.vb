Imports System.IO
Public Class Form1
    '静态导入ini文件
    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    ''' <summary>
    ''' Both declarations use the ANSI ("A") entry points, so strings are passed in the system code
    ''' page. Every call in this class passes the full path of cfg.ini built from
    ''' Application.StartupPath, so the settings file always sits next to the executable.
    ''' </summary>
    Private Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    '内部变量定义
    Dim temprs() As Byte
    ''' <summary>
    ''' Byte length of tmp.bin in Button1. It sizes the copy buffer and bounds the byte-by-byte
    ''' quote pass.
    ''' </summary>
    Dim sfilesize As Integer
    '数据库变量定义
    Dim SourceType As String
    ''' <summary>
    ''' SubType, FPStype, IVTCtype and ConvertFPS, along with SourceType above, hold the raw text
    ''' read from cfg.ini in sconfigtrue. They are compared with integers there, which converts the
    ''' text to a number.
    ''' </summary>
    Dim SubType As String
    Dim FPStype As String
    Dim IVTCtype As String
    Dim ReSizeType As String
    Dim ConvertFPS As String
    ''' <summary>
    ''' Source width, height and the two ratio terms, parsed with CInt from TextBox1 to TextBox4 in
    ''' Button1. Auto-detection sets both ratio boxes to 0, which selects the plain-width branch of
    ''' the padding calculation.
    ''' </summary>
    Dim RSx As Integer
    Dim RSy As Integer
    Dim ARx As Integer
    Dim ARy As Integer
    ''' <summary>
    ''' Width and height of the padded frame in Button1. PLy minus the source height decides how
    ''' many rows of border go above and below.
    ''' </summary>
    Dim PLx As Single
    Dim PLy As Single
    ''' <summary>
    ''' Horizontal and vertical border sizes. Int() truncates them when they are written into the
    ''' AddBorders line.
    ''' </summary>
    Dim ABx As Single
    Dim ABy As Single
    ''' <summary>
    ''' Target size for the final LanczosResize line, parsed from TextBox5 and TextBox6. ComboBox1's
    ''' preset handler fills those boxes.
    ''' </summary>
    Dim sTRx As Integer
    Dim sTRy As Integer
    ''' <summary>
    ''' Cpx through Tw4 are string copies of Form2's value boxes, taken at the end of sconfigtrue.
    ''' They are pasted verbatim as arguments into the filter lines of the script, so whatever text
    ''' they hold appears unchanged in the output.
    ''' </summary>
    Dim Cpx As String
    Dim Cpy As String
    Dim Spv As String
    Dim Ach As String
    Dim TrS As String
    Dim TrE As String
    Dim DIA As String
    Dim AdB As String
    Dim Lv1 As String
    Dim Lv2 As String
    Dim Lv3 As String
    Dim Lv4 As String
    Dim Lv5 As String
    Dim Tw1 As String
    Dim Tw2 As String
    Dim Tw3 As String
    Dim Tw4 As String
    '路径变量定义 
    Dim dllpath As String
    ''' <summary>
    ''' File name of the script, set by avsnamemod from the media path and used by both save
    ''' buttons.
    ''' </summary>
    Dim avsname As String
    'ini检索变量定义
    Dim BKchrstr As String = LSet(BKchrstr, 256)
    'ini读写模块定义
    Function Getini(ByVal Section As String, ByVal appName As String, ByVal lpDefault As String, ByVal fileName As String) As String
        GetPrivateProfileString(Section, appName, lpDefault, BKchrstr, Len(BKchrstr), fileName)
        Return Microsoft.VisualBasic.Left(BKchrstr, InStr(BKchrstr, Chr(0)) - 1)
    End Function
    ''' <summary>
    ''' Returns the API result, which is nonzero on success; no caller in this class checks it. The
    ''' API creates the file and the section when they are absent, which is how the defaults block
    ''' in Form1_Load brings cfg.ini into existence.
    ''' </summary>
    Function Writeini(ByVal Section As String, ByVal appName As String, ByVal lpDefault As String, ByVal fileName As String) As Long
        Writeini = WritePrivateProfileString(Section, appName, lpDefault, fileName)
    End Function
    ''' <summary>
    ''' Startup order matters: the DLLs are written first, the combo items are added before any Text
    ''' is set (so setting Text can select an item), and the ini is read last so stored choices
    ''' override the hard-coded initial selections.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'dll数据库生成模块
        If Dir(Application.StartupPath + "\dll", Microsoft.VisualBasic.FileAttribute.Directory) = "" Then
            MkDir(Application.StartupPath + "\dll")
        End If
        ' Each plugin is extracted only when its file is missing, so files already in the dll
        ' folder are kept as they are. The same pattern repeats for all six resources, and their
        ' names must match the LoadPlugin paths that Button1 writes; differences in letter case do
        ' not matter on the Windows file system.
        If Dir(Application.StartupPath + "\dll\Decomb.dll", Microsoft.VisualBasic.FileAttribute.Normal) = "" Then
            temprs = My.Resources.Decomb
            Using writer As New IO.FileStream(Application.StartupPath + "\dll\Decomb.dll", IO.FileMode.OpenOrCreate)
                writer.Write(temprs, 0, temprs.Length)
                writer.Close()
            End Using
        End If
        If Dir(Application.StartupPath + "\dll\DGDecode.dll", Microsoft.VisualBasic.FileAttribute.Normal) = "" Then
            temprs = My.Resources.DGDecode
            Using writer As New IO.FileStream(Application.StartupPath + "\dll\DGDecode.dll", IO.FileMode.OpenOrCreate)
                writer.Write(temprs, 0, temprs.Length)
                writer.Close()
            End Using
        End If
        If Dir(Application.StartupPath + "\dll\TomsMoComp.dll", Microsoft.VisualBasic.FileAttribute.Normal) = "" Then
            temprs = My.Resources.TomsMoComp
            Using writer As New IO.FileStream(Application.StartupPath + "\dll\TomsMoComp.dll", IO.FileMode.OpenOrCreate)
                writer.Write(temprs, 0, temprs.Length)
                writer.Close()
            End Using
        End If
        If Dir(Application.StartupPath + "\dll\vsfilter.dll", Microsoft.VisualBasic.FileAttribute.Normal) = "" Then
            temprs = My.Resources.vsfilter
            Using writer As New IO.FileStream(Application.StartupPath + "\dll\vsfilter.dll", IO.FileMode.OpenOrCreate)
                writer.Write(temprs, 0, temprs.Length)
                writer.Close()
            End Using
        End If
        If Dir(Application.StartupPath + "\dll\gradfun2db.dll", Microsoft.VisualBasic.FileAttribute.Normal) = "" Then
            temprs = My.Resources.gradfun2db
            Using writer As New IO.FileStream(Application.StartupPath + "\dll\gradfun2db.dll", IO.FileMode.OpenOrCreate)
                writer.Write(temprs, 0, temprs.Length)
                writer.Close()
            End Using
        End If
        If Dir(Application.StartupPath + "\dll\UnDot.dll", Microsoft.VisualBasic.FileAttribute.Normal) = "" Then
            temprs = My.Resources.UnDot
            Using writer As New IO.FileStream(Application.StartupPath + "\dll\UnDot.dll", IO.FileMode.OpenOrCreate)
                writer.Write(temprs, 0, temprs.Length)
                writer.Close()
            End Using
        End If
        ' Timer1 stays enabled for about half a second after load. ComboBox5's handler opens the
        ' subtitle picker only once the timer has switched itself off, so the selections made here
        ' and in sconfigtrue do not pop up a file dialog.
        Timer1.Enabled = True
        Timer1.Interval = 500
        ' ComboBox4 starts hidden. When "D2V No" is selected below, ComboBox2's handler makes
        ' ComboBox4 visible again.
        ComboBox4.Visible = False
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        'FPS选项添加
        ComboBox1.Items.Add("208p 3GP")
        ComboBox1.Items.Add("272p PSP")
        ComboBox1.Items.Add("288p DVDscr")
        ComboBox1.Items.Add("360p 1CD DVDrip")
        ComboBox1.Items.Add("396p 2CD DVDrip")
        ComboBox1.Items.Add("480p AR PSP")
        ComboBox1.Items.Add("480p")
        ComboBox1.Items.Add("540p")
        ComboBox1.Items.Add("720p AR")
        ComboBox1.Items.Add("720p")
        ComboBox1.Items.Add("1080p AR")
        ComboBox1.Items.Add("1080p")
        'sourceD2V选项添加
        ComboBox2.Items.Add("D2V Yes")
        ComboBox2.Items.Add("D2V No")
        'ReSize选项添加
        ComboBox3.Items.Add("NTSC 23.976")
        ' The option text contains two spaces. Every comparison elsewhere uses the same two-space
        ' form, so the spacing must stay identical in all places.
        ComboBox3.Items.Add("PAL  29.97")
        'ConvertFPS添加
        ComboBox4.Items.Add("23.976")
        ComboBox4.Items.Add("24.000")
        ComboBox4.Items.Add("25.000")
        ComboBox4.Items.Add("29.970")
        ComboBox4.Items.Add("30.000")
        ComboBox4.Items.Add("50.000")
        ComboBox4.Items.Add("59.940")
        ComboBox4.Items.Add("60.000")
        'SubType添加
        ComboBox5.Items.Add("None")
        ComboBox5.Items.Add("sub")
        ComboBox5.Items.Add("srt")
        ComboBox5.Items.Add("ssa")
        ComboBox5.Items.Add("ass")
        '初始化设定
        ComboBox1.Text = "272p PSP"
        ComboBox2.Text = "D2V No"
        ComboBox3.Text = "NTSC 23.976"
        ComboBox4.Text = "23.976"
        ComboBox5.Text = "None"
        If ComboBox5.Text = "None" Then
            TextBox8.Text = ""
        End If
        ' When cfg.ini exists it is loaded at once. Otherwise defaults are written first, and
        ' sconfigtrue below runs on both paths, so the controls always end up showing what the
        ' file holds.
        If Dir(Application.StartupPath + "\cfg.ini") <> "" Then
            sconfigtrue()
        Else
            ' The default index values match the selections made just above: FPStype 1 is "272p
            ' PSP", SourceType 1 is "D2V No", and index 0 for IVTCtype, ConvertFPS and SubType is
            ' the first item of each list. RSx to ARy, Mediapath and Subpath are not written, so
            ' those text boxes come back empty on first run until a file is picked.
            Writeini("AVSOPTIONCFG", "FPStype", "1", Application.StartupPath + "\cfg.ini")
            Writeini("AVSOPTIONCFG", "SourceType", "1", Application.StartupPath + "\cfg.ini")
            Writeini("AVSOPTIONCFG", "IVTCtype", "0", Application.StartupPath + "\cfg.ini")
            Writeini("AVSOPTIONCFG", "ConvertFPS", "0", Application.StartupPath + "\cfg.ini")
            Writeini("AVSOPTIONCFG", "SubType", "0", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseGradfun2dbTF", "OFF", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseUnDotTF", "OFF", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseCropTF", "OFF", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseSharpenTF", "OFF", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseDelayAudioTF", "OFF", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseAmplifydBTF", "OFF", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseGetChannelTF", "OFF", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseTrimTF", "OFF", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseLevelsTF", "OFF", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseTweakTF", "OFF", Application.StartupPath + "\cfg.ini")
            ' Crop values 8 and 62 are what Button1 mirrors into Crop(8,62,-8,-62) when cropping
            ' is switched on.
            Writeini("ADVANCEOPTIONCFG", "UseCrop1", "8", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseCrop2", "62", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseCrop3", "-8", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseCrop4", "-62", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseSharpen", "0.1", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseDelayAudio", "0.5", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseAmplifydB", "10", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseGetChannel", "1", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseTrim1", "0", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseTrim2", "1440", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseLevels1", "0", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseLevels2", "1.2", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseLevels3", "255", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseLevels4", "0", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseLevels5", "255", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseTweak1", "0", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseTweak2", "1.2", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseTweak3", "0", Application.StartupPath + "\cfg.ini")
            Writeini("ADVANCEOPTIONCFG", "UseTweak4", "1", Application.StartupPath + "\cfg.ini")
            ' Form2 is used through its default instance, the same one Button5 shows. These boxes
            ' get the same defaults just written to the ini, and sconfigtrue then reloads them
            ' from the file.
            Form2.TextBox1.Text = "8"
            Form2.TextBox2.Text = "62"
            Form2.TextBox3.Text = "-8"
            Form2.TextBox4.Text = "-62"
            Form2.TextBox5.Text = "0.1"
            Form2.TextBox6.Text = "0.5"
            Form2.TextBox7.Text = "10"
            Form2.TextBox8.Text = "1"
            Form2.TextBox9.Text = "0"
            Form2.TextBox10.Text = "1440"
            Form2.TextBox21.Text = "0"
            Form2.TextBox22.Text = "1.2"
            Form2.TextBox23.Text = "255"
            Form2.TextBox24.Text = "0"
            Form2.TextBox25.Text = "255"
            Form2.TextBox26.Text = "0"
            Form2.TextBox27.Text = "1.2"
            Form2.TextBox28.Text = "0"
            Form2.TextBox29.Text = "1"
        End If
        ' This second load also runs when cfg.ini already existed, so in that case sconfigtrue
        ' runs twice. The second pass reads the same values again.
        sconfigtrue()
    End Sub
    ''' <summary>
    ''' The script is built in RichTextBox1 with '*' wherever a double quote belongs, then rewritten
    ''' into RichTextBox2 with real quotes and saved. Running the button again clears RichTextBox1
    ''' first, so each run produces a complete new script.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click '生成avs脚本 按钮
        RichTextBox1.Text = ""
        ' Main-form settings are written before reloading. The reload refills Form2's check boxes
        ' and values, and the Cpx to Tw4 fields, from cfg.ini, so the script is built from what
        ' the file holds, not from any unsaved text on Form2.
        saveconfig()
        sconfigtrue()
        ' Width, height, both ratio boxes and the media path must all be non-empty. TextBox5 and
        ' TextBox6 are not checked here because the ComboBox1 preset fills them. CInt throws on
        ' text that is not numeric.
        If Not (TextBox1.Text = "") And Not (TextBox2.Text = "") And Not (TextBox3.Text = "") And Not (TextBox4.Text = "") And Not (TextBox7.Text = "") Then
            RSx = CInt(TextBox1.Text)
            RSy = CInt(TextBox2.Text)
            ARx = CInt(TextBox3.Text)
            ARy = CInt(TextBox4.Text)
            ' "/" is floating-point division in Visual Basic, so a zero ARy gives infinity or NaN
            ' here rather than an error. The branch below handles the zero case separately.
            PLx = RSy * (ARx / ARy)
            PLy = PLx / 1.7777
            ABx = 0.022727272727272727272727272727 * PLx
            ABy = (PLy - RSy) / 2
            sTRx = CInt(TextBox5.Text)
            sTRy = CInt(TextBox6.Text)
            '来源视频尺寸不规范处理,计算机处理来源文件
            If ARx = 0 Or ARy = 0 Then
                PLx = RSx
                PLy = RSx / 1.777
            Else
                PLx = RSy * (ARx / ARy)
                PLy = PLx / 1.777
            End If
            ' Every path is wrapped in '*' instead of a quote. With a startup folder of D:\app,
            ' this line becomes LoadPlugin(*D:\app\dll\VSFilter.DLL*) and, after the byte pass,
            ' LoadPlugin("D:\app\dll\VSFilter.DLL").
            dllpath = Application.StartupPath + "\dll"
            RichTextBox1.AppendText("LoadPlugin(*" + dllpath + "\VSFilter.DLL*)" + vbCrLf)
            RichTextBox1.AppendText("LoadPlugin(*" + dllpath + "\DGDecode.DLL*)" + vbCrLf)
            RichTextBox1.AppendText("LoadPlugin(*" + dllpath + "\DeComb.DLL*)" + vbCrLf)
            RichTextBox1.AppendText("LoadPlugin(*" + dllpath + "\TomsMoComp.DLL*)" + vbCrLf)
            RichTextBox1.AppendText("LoadPlugin(*" + dllpath + "\Gradfun2db.DLL*)" + vbCrLf)
            RichTextBox1.AppendText("LoadPlugin(*" + dllpath + "\UnDot.DLL*)" + vbCrLf)
            ' A .d2v source gets Mpeg2Source plus the deinterlace line chosen in ComboBox3. Any
            ' other source gets DirectShowSource with the frame rate text taken from ComboBox4,
            ' e.g. DirectShowSource(*D:\a.avi*,23.976,convertFPS=True). This matches which combo
            ' ComboBox2's handler makes visible.
            If ComboBox2.Text = "D2V Yes" Then '判断是否是d2v来源
                RichTextBox1.AppendText("Mpeg2Source(*" + TextBox7.Text + "*)" + vbCrLf) '输入File位置
                If ComboBox3.Text = "NTSC 23.976" Then
                    RichTextBox1.AppendText("TeleCide(order=1,guide=1).DeCimate(mode=3)" + vbCrLf)
                End If
                If ComboBox3.Text = "PAL  29.97" Then
                    RichTextBox1.AppendText("TomsMoComp(1,5,1)" + vbCrLf)
                End If
            ElseIf ComboBox2.Text = "D2V No" Then
                RichTextBox1.AppendText("DirectShowSource(*" + TextBox7.Text + "*," + ComboBox4.Text + ",convertFPS=True)" + vbCrLf)
            End If
            ' Written after the source line whichever source branch ran, so every later filter
            ' receives YV12 input.
            RichTextBox1.AppendText("ConvertToYV12()" + vbCrLf)
            '选项Crop处理
            If Form2.CheckBox3.Checked = True Then
                RichTextBox1.AppendText("Crop(" + Cpx + "," + Cpy + ",-" + Cpx + ",-" + Cpy + ")" + vbCrLf)
            Else
                RichTextBox1.AppendText("Crop(0,0,0,0)" + vbCrLf)
            End If
            'R480P AR PSP处理
            If ComboBox1.Text = "480p AR PSP" Then
                ABx = 0.022727272727272727272727272727 * RSx / 2
                ABy = (PLy - RSy) / 2
                If ABy > 0 Then
                    RichTextBox1.AppendText("AddBorders(" & Int(ABx) & "," & Int(ABy) & "," & Int(ABx) & "," & Int(ABy) & ")" & vbCrLf)
                Else
                    RichTextBox1.AppendText("AddBorders(" & Int(ABx) & ",0," & Int(ABx) & ",0)" & vbCrLf)
                End If
            Else
                ' For all other presets, borders are added only above and below, and only when the
                ' padded height exceeds the source height. Example: a 720x480 source with ratio
                ' 235:100 gives PLx = 1128, PLy ≈ 634.78, ABy ≈ 77.39, so the line is
                ' AddBorders(0,77,0,77). With 4:3, PLy ≈ 360.16 and the line is
                ' AddBorders(0,0,0,0).
                ABx = 0
                ABy = (PLy - RSy) / 2
                If ABy > 0 Then
                    RichTextBox1.AppendText("AddBorders(" & Int(ABx) & "," & Int(ABy) & "," & Int(ABx) & "," & Int(ABy) & ")" & vbCrLf)
                Else
                    RichTextBox1.AppendText("AddBorders(0,0,0,0)" + vbCrLf)
                End If
            End If
            ' The resize comes after the borders, so the final frame is exactly the preset size,
            ' e.g. LanczosResize(480,272) for "272p PSP", whatever padding was added.
            RichTextBox1.AppendText("LanczosResize(" & sTRx & "," & sTRy & ")" & vbCrLf)
            '高级选项处理
            If Form2.CheckBox1.Checked = True Then
                RichTextBox1.AppendText("Gradfun2db()" + vbCrLf) 'gradfun2db
            Else
                RichTextBox1.AppendText("")
            End If
            If Form2.CheckBox2.Checked = True Then
                RichTextBox1.AppendText("UnDot()" + vbCrLf) 'undot
            Else
                RichTextBox1.AppendText("")
            End If
            If Form2.CheckBox4.Checked = True Then
                RichTextBox1.AppendText("Sharpen(" + Spv + ")" + vbCrLf) 'Sharpen
            Else
                RichTextBox1.AppendText("")
            End If
            If Form2.CheckBox5.Checked = True Then
                RichTextBox1.AppendText("DelayAudio(" + DIA + ")" + vbCrLf) 'DelayAudio
            Else
                RichTextBox1.AppendText("")
            End If
            If Form2.CheckBox6.Checked = True Then
                RichTextBox1.AppendText("AmplifydB(" + AdB + ")" + vbCrLf) 'Amplify
            Else
                RichTextBox1.AppendText("")
            End If
            If Form2.CheckBox7.Checked = True Then
                RichTextBox1.AppendText("GetChannel(" + Ach + ")" + vbCrLf) 'GetChannel
            Else
                RichTextBox1.AppendText("")
            End If
            ' With the defaults this writes Trim(0,1440). It runs after the earlier filters in the
            ' order above.
            If Form2.CheckBox8.Checked = True Then
                RichTextBox1.AppendText("Trim(" + TrS + "," + TrE + ")" + vbCrLf) 'Trim
            Else
                RichTextBox1.AppendText("")
            End If
            If Form2.CheckBox9.Checked = True Then
                ' With the defaults this produces Levels(0,1.2,255,0,255). A following Tweak would
                ' read Tweak(0,1.2,0,1).
                RichTextBox1.AppendText("Levels(" + Lv1 + "," + Lv2 + "," + Lv3 + "," + Lv4 + "," + Lv5 + ")" + vbCrLf) 'Levels
            Else
                RichTextBox1.AppendText("")
            End If
            If Form2.CheckBox10.Checked = True Then
                RichTextBox1.AppendText("Tweak(" + Tw1 + "," + Tw2 + "," + Tw3 + "," + Tw4 + ")" + vbCrLf) 'Tweak
            Else
                RichTextBox1.AppendText("")
            End If
            '字幕处理
            If ComboBox5.Text = "None" Then
                RichTextBox1.AppendText("")
            ElseIf ComboBox5.Text = "sub" Then
                RichTextBox1.AppendText("VobSub(*" + TextBox8.Text + "*)")
            ElseIf ComboBox5.Text = "srt" Then
                RichTextBox1.AppendText("TextSub(*" + TextBox8.Text + "*)")
            ElseIf ComboBox5.Text = "ssa" Then
                RichTextBox1.AppendText("TextSub(*" + TextBox8.Text + "*)")
            ElseIf ComboBox5.Text = "ass" Then
                RichTextBox1.AppendText("TextSub(*" + TextBox8.Text + "*)")
            End If
            '保存avs脚本
            RichTextBox1.SaveFile(Application.StartupPath + "\tmp.bin", RichTextBoxStreamType.PlainText) '生成于本地
            sfilesize = CInt(My.Computer.FileSystem.GetFileInfo(Application.StartupPath + "\tmp.bin").Length)
            ' The first pass copies tmp.bin into tmp1.bin byte for byte, so the two files line up
            ' at every offset before any byte is replaced.
            Using raws As New FileStream(Application.StartupPath + "\tmp.bin", FileMode.Open, FileAccess.Read)
                Using raws1 As New FileStream(Application.StartupPath + "\tmp1.bin", FileMode.OpenOrCreate)
                    Dim temprs(sfilesize - 1) As Byte
                    raws.Read(temprs, 0, temprs.Length)
                    raws1.Write(temprs, 0, temprs.Length)
                    raws.Close()
                    raws1.Close()
                End Using
            End Using
            ' The second pass reads tmp.bin one byte at a time and, wherever it finds the asterisk
            ' byte, overwrites the byte at the same offset in tmp1.bin with the quote byte.
            ' Working byte-for-byte keeps the length and every other byte unchanged. The scan
            ' starts at offset 1, since offset 0 holds the "L" of the first LoadPlugin line.
            Using raws As New FileStream(Application.StartupPath + "\tmp.bin", FileMode.Open, FileAccess.Read)
                Using raws1 As New FileStream(Application.StartupPath + "\tmp1.bin", FileMode.OpenOrCreate)
                    Dim asterisk(0) As Byte
                    Dim onebyte(0) As Byte
                    Dim quote(0) As Byte
                    asterisk(0) = &H2A
                    quote(0) = &H22
                    For idx As Integer = 1 To sfilesize - 1
                        raws.Seek(idx, IO.SeekOrigin.Begin)
                        raws.Read(onebyte, 0, onebyte.Length)
                        If onebyte(0) = asterisk(0) Then
                            raws1.Seek(idx, IO.SeekOrigin.Begin)
                            raws1.Write(quote, 0, quote.Length)
                        End If
                    Next
                    raws.Close()
                    raws1.Close()
                End Using
            End Using
            ' RichTextBox2 receives the quoted script, and RichTextBox1 keeps the '*' form.
            RichTextBox2.LoadFile(Application.StartupPath + "\tmp1.bin", RichTextBoxStreamType.PlainText)
            ' A doubled backslash collapses to one, except right after a quote, where it starts a
            ' network path.
            RichTextBox2.Text = System.Text.RegularExpressions.Regex.Replace(RichTextBox2.Text, "(?<!"")\\\\", "\")
            ' Both temporary files are deleted once RichTextBox2 holds the text, so the next run
            ' starts without them.
            Kill(Application.StartupPath + "\tmp.bin")
            Kill(Application.StartupPath + "\tmp1.bin")
            ' The guard above guarantees TextBox7 is not empty, so avsnamemod sets avsname here. A
            ' source D:\v\clip.rmvb produces clip.avs in the startup folder, overwriting any
            ' earlier script of that name.
            avsnamemod()
            RichTextBox2.SaveFile(Application.StartupPath + "\" + avsname, RichTextBoxStreamType.PlainText)
        Else
            MsgBox("源视频的宽和高像素不能为空，或视频没加载！")
        End If
    End Sub
    ''' <summary>
    ''' This is the single table that turns a preset into the target size in TextBox5 and TextBox6;
    ''' for example, "720p AR" gives 960x720. Assigning an Integer to Text converts it to its
    ''' decimal string. A preset text missing from this chain leaves both boxes unchanged.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged 'Resize Options Selected
        If ComboBox1.Text = "208p 3GP" Then
            TextBox5.Text = 368
            TextBox6.Text = 208
        ElseIf ComboBox1.Text = "272p PSP" Then
            TextBox5.Text = 480
            TextBox6.Text = 272
        ElseIf ComboBox1.Text = "288p DVDscr" Then
            TextBox5.Text = 512
            TextBox6.Text = 288
        ElseIf ComboBox1.Text = "360p 1CD DVDrip" Then
            TextBox5.Text = 640
            TextBox6.Text = 360
        ElseIf ComboBox1.Text = "396p 2CD DVDrip" Then
            TextBox5.Text = 704
            TextBox6.Text = 396
        ElseIf ComboBox1.Text = "480p AR PSP" Then
            TextBox5.Text = 720
            TextBox6.Text = 480
        ElseIf ComboBox1.Text = "480p" Then
            TextBox5.Text = 848
            TextBox6.Text = 480
        ElseIf ComboBox1.Text = "540p" Then
            TextBox5.Text = 960
            TextBox6.Text = 540
        ElseIf ComboBox1.Text = "720p AR" Then
            TextBox5.Text = 960
            TextBox6.Text = 720
        ElseIf ComboBox1.Text = "720p" Then
            TextBox5.Text = 1280
            TextBox6.Text = 720
        ElseIf ComboBox1.Text = "1080p AR" Then
            TextBox5.Text = 1440
            TextBox6.Text = 1080
        ElseIf ComboBox1.Text = "1080p" Then
            TextBox5.Text = 1920
            TextBox6.Text = 1080
        End If
    End Sub
    ''' <summary>
    ''' Shows only the combo that Button1 reads for the selected source kind: ComboBox3 for .d2v
    ''' input and ComboBox4 for other input.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged 'D2V Yes or No
        If ComboBox2.Text = "D2V Yes" Then
            ComboBox3.Visible = True
            ComboBox4.Visible = False
        ElseIf ComboBox2.Text = "D2V No" Then
            ComboBox3.Visible = False
            ComboBox4.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Choosing "None" clears the subtitle path. Choosing a file type opens the picker through
    ''' Button3, but only once Timer1 has switched itself off after load.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        If ComboBox5.Text = "None" Then
            TextBox8.Text = ""
        ElseIf ComboBox5.Text = "sub" Then
            If Timer1.Enabled = False Then Button3.PerformClick()
        ElseIf ComboBox5.Text = "srt" Then
            If Timer1.Enabled = False Then Button3.PerformClick()
        ElseIf ComboBox5.Text = "ssa" Then
            If Timer1.Enabled = False Then Button3.PerformClick()
        ElseIf ComboBox5.Text = "ass" Then
            If Timer1.Enabled = False Then Button3.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' The dialog filter is limited to the chosen extension. For "None" no branch matches and no
    ''' dialog opens.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If ComboBox5.Text = "sub" Then
            OpenFileDialog1.Filter = "sub File (*.sub)|*.sub"
            openfilename()
        ElseIf ComboBox5.Text = "srt" Then
            OpenFileDialog1.Filter = "srt File (*.srt)|*.srt"
            openfilename()
        ElseIf ComboBox5.Text = "ssa" Then
            OpenFileDialog1.Filter = "ssa File (*.ssa)|*.ssa"
            openfilename()
        ElseIf ComboBox5.Text = "ass" Then
            OpenFileDialog1.Filter = "ass File (*.ass)|*.ass"
            openfilename()
        End If
    End Sub
    ''' <summary>
    ''' FileName is cleared so the dialog does not pre-select the previous file. If the dialog is
    ''' cancelled, TextBox8 keeps its old path.
    ''' </summary>
    Sub openfilename()
        OpenFileDialog1.Title = "打开字幕文件"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBox8.Text = OpenFileDialog1.FileName
        End If
    End Sub
    ''' <summary>
    ''' After a file is picked, the source kind is guessed from its extension, its header is
    ''' examined for the frame size, and the file itself is then started as a process.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim extname As String
        OpenFileDialog1.Filter = "media File (*.*)|*.*"
        OpenFileDialog1.Title = "打开视频文件"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBox7.Text = OpenFileDialog1.FileName
            Dim b As String = "."
            Dim j As Integer
            ' When the loop ends, j holds the 1-based position of the last '.'. The three
            ' characters after it are compared case-sensitively, so "ep01.d2v" selects "D2V Yes"
            ' while "ep01.D2V" selects "D2V No".
            For i As Integer = 1 To Len(TextBox7.Text)
                j = InStrRev(TextBox7.Text, b)
            Next
            extname = Mid(TextBox7.Text, j + 1, 3)
            If extname <> "d2v" Then
                ComboBox2.Text = "D2V No"
            Else
                ComboBox2.Text = "D2V Yes"
            End If
            ' The header is examined before the file is launched, so the detected size is already
            ' in the text boxes.
            Call MediaInformation()
            Dim MyProcess As New System.Diagnostics.Process
            MyProcess.StartInfo.FileName = OpenFileDialog1.FileName
            ' On Unix platforms StartInfo is replaced entirely with an xdg-open call, which is why
            ' WindowStyle is set only after this line.
            If Environment.OSVersion.Platform = PlatformID.Unix Then MyProcess.StartInfo = New ProcessStartInfo("xdg-open", """" + OpenFileDialog1.FileName + """")
            MyProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            ' A failed start raises Win32Exception, whose message is shown in a box. The Process
            ' object is disposed in either case.
            Try
                MyProcess.Start()
            Catch ex As System.ComponentModel.Win32Exception
                MsgBox(ex.Message)
            Finally
                MyProcess.Dispose()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Switching itself off on the first tick makes the timer a one-shot, about 500 ms after load.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.Timer1.Enabled = False
    End Sub
    ''' <summary>
    ''' The first four bytes are turned into uppercase, dash-separated hex by BitConverter.ToString
    ''' and compared with each signature; at most one can match. A match fills width and height,
    ''' sets both ratio boxes to 0 so Button1 takes the plain-width branch, writes a format label
    ''' into TextBox9 and reports the size. With no match, TextBox1 to TextBox4 are left as they
    ''' were.
    ''' </summary>
    Sub MediaInformation()
        Dim rmvb As String = "2E-52-4D-46"
        Dim mp4 As String = "00-00-00-18"
        Dim avi As String = "52-49-46-46"
        Dim pmp As String = "70-6D-70-6D"
        Dim mpg As String = "00-00-01-BA"
        TextBox9.Text = "未知"
        Using mediafile As New FileStream(TextBox7.Text, IO.FileMode.Open, FileAccess.Read)
            Dim header(3) As Byte
            mediafile.Seek(0, IO.SeekOrigin.Begin)
            mediafile.Read(header, 0, header.Length)
            Dim headerstr As String
            headerstr = BitConverter.ToString(header)
            Dim rmvbflag(2047) As Byte
            Dim rmvblen(3) As Byte
            Dim rmvbreso As String
            Dim a As Integer
            Dim uix As Integer
            Dim uiy As Integer
            ' The first 2048 bytes are searched as a hex string. Since each byte becomes two hex
            ' characters, the string index divided by 2 is the byte offset. If the marker is
            ' absent, IndexOf returns -1 and CInt(-0.5) rounds to 0, so the size is then read at
            ' offset 8.
            If headerstr = rmvb Then
                mediafile.Seek(0, IO.SeekOrigin.Begin)
                mediafile.Read(rmvbflag, 0, rmvbflag.Length)
                rmvbreso = BitConverter.ToString(rmvbflag)
                rmvbreso = rmvbreso.Replace("-", "")
                Dim rmvbmarker As String = "5649444F52563430" '标志位
                a = CInt(rmvbreso.IndexOf(rmvbmarker) / 2)
                ' The size is read past the 8-byte marker as two big-endian 16-bit values. For
                ' example, bytes 02 80 01 10 give "02800110", width &H0280 = 640 and height &H0110
                ' = 272. Mid(…, 5, 8) on the 8-character string returns its last four characters.
                mediafile.Seek(a + 8, IO.SeekOrigin.Begin)
                mediafile.Read(rmvblen, 0, rmvblen.Length)
                rmvbreso = BitConverter.ToString(rmvblen)
                rmvbreso = rmvbreso.Replace("-", "")
                uix = CInt("&H" + Mid(rmvbreso, 1, 4))
                TextBox1.Text = uix
                uiy = CInt("&H" + Mid(rmvbreso, 5, 8))
                TextBox2.Text = uiy
                TextBox3.Text = "0"
                TextBox4.Text = "0"
                TextBox9.Text = "RMVB"
                MsgBox("自动侦测到视频尺寸为：" + "(" + CStr(uix) + "x" + CStr(uiy) + ")")
            End If
            ' Width and height are two big-endian 16-bit values at fixed offset 476. For example,
            ' bytes 01 E0 01 10 give 480x272.
            If headerstr = mp4 Then
                Dim mp4flag(3) As Byte
                Dim mp4reso As String
                mediafile.Seek(476, IO.SeekOrigin.Begin)
                mediafile.Read(mp4flag, 0, mp4flag.Length)
                mp4reso = BitConverter.ToString(mp4flag)
                mp4reso = mp4reso.Replace("-", "")
                uix = CInt("&H" + Mid(mp4reso, 1, 4))
                TextBox1.Text = uix
                uiy = CInt("&H" + Mid(mp4reso, 5, 8))
                TextBox2.Text = uiy
                TextBox3.Text = "0"
                TextBox4.Text = "0"
                TextBox9.Text = "MP4AVC"
                MsgBox("自动侦测到视频尺寸为：" + "(" + CStr(uix) + "x" + CStr(uiy) + ")")
            End If
            ' At offset 16 the values are little-endian 32-bit integers, so the Mid pairs
            ' reassemble the bytes in reverse order. For example, E0 01 00 00 10 01 00 00 gives
            ' "000001E0" = 480 and "00000110" = 272.
            If headerstr = pmp Then
                Dim pmpflag(8) As Byte
                Dim pmpreso As String
                mediafile.Seek(16, IO.SeekOrigin.Begin)
                mediafile.Read(pmpflag, 0, pmpflag.Length)
                pmpreso = BitConverter.ToString(pmpflag)
                pmpreso = pmpreso.Replace("-", "")
                uix = CInt("&H" + Mid(pmpreso, 7, 2) + Mid(pmpreso, 5, 2) + Mid(pmpreso, 3, 2) + Mid(pmpreso, 1, 2))
                TextBox1.Text = uix
                uiy = CInt("&H" + Mid(pmpreso, 15, 2) + Mid(pmpreso, 13, 2) + Mid(pmpreso, 11, 2) + Mid(pmpreso, 9, 2))
                TextBox2.Text = uiy
                TextBox3.Text = "0"
                TextBox4.Text = "0"
                TextBox9.Text = "PMP"
                MsgBox("自动侦测到视频尺寸为：" + "(" + CStr(uix) + "x" + CStr(uiy) + ")")
            End If
            ' Bytes 8 to 11 must also match a second signature before the size is read. The size
            ' is then two little-endian 32-bit values at offset 64, decoded the same way as in the
            ' PMP branch.
            If headerstr = avi Then
                Dim avihexa(3) As Byte
                Dim avihexastr As String
                Dim avireso As String
                mediafile.Seek(8, IO.SeekOrigin.Begin)
                mediafile.Read(avihexa, 0, avihexa.Length)
                avihexastr = BitConverter.ToString(avihexa)
                If avihexastr = "41-56-49-20" Then
                    Dim avireflag(7) As Byte
                    mediafile.Seek(64, IO.SeekOrigin.Begin)
                    mediafile.Read(avireflag, 0, avireflag.Length)
                    avireso = BitConverter.ToString(avireflag)
                    avireso = avireso.Replace("-", "")
                    uix = CInt("&H" + Mid(avireso, 7, 2) + Mid(avireso, 5, 2) + Mid(avireso, 3, 2) + Mid(avireso, 1, 2))
                    TextBox1.Text = uix
                    uiy = CInt("&H" + Mid(avireso, 15, 2) + Mid(avireso, 13, 2) + Mid(avireso, 11, 2) + Mid(avireso, 9, 2))
                    TextBox2.Text = uiy
                    TextBox3.Text = "0"
                    TextBox4.Text = "0"
                    TextBox9.Text = "AVI"
                    MsgBox("自动侦测到视频尺寸为：" + "(" + CStr(uix) + "x" + CStr(uiy) + ")")
                End If
            End If
            ' The size is read only when the four bytes at offset 2078 match. The next three bytes
            ' split into two 12-bit halves: 2D 01 E0 gives "2D01E0", width &H2D0 = 720 and height
            ' &H1E0 = 480.
            If headerstr = mpg Then
                Dim mpgflag(3) As Byte
                Dim mpgidflag(2) As Byte
                Dim mpgid As String
                Dim mpgreso As String
                mediafile.Seek(2078, IO.SeekOrigin.Begin)
                mediafile.Read(mpgflag, 0, mpgflag.Length)
                mpgid = BitConverter.ToString(mpgflag)
                If mpgid = "00-00-01-B3" Then
                    mediafile.Seek(2082, IO.SeekOrigin.Begin)
                    mediafile.Read(mpgidflag, 0, mpgidflag.Length)
                    mpgreso = BitConverter.ToString(mpgidflag)
                    mpgreso = mpgreso.Replace("-", "")
                    uix = CInt("&H" + Mid(mpgreso, 1, 3))
                    TextBox1.Text = uix
                    uiy = CInt("&H" + Mid(mpgreso, 4, 6))
                    TextBox2.Text = uiy
                    TextBox3.Text = "0"
                    TextBox4.Text = "0"
                    TextBox9.Text = "MPG"
                    MsgBox("自动侦测到视频尺寸为：" + "(" + CStr(uix) + "x" + CStr(uiy) + ")")
                End If
            End If
            mediafile.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Each index key is compared numerically, so it must hold numeric text. A number outside the
    ''' mapped range leaves that combo's current selection. Setting a combo's Text here raises its
    ''' SelectedIndexChanged handler, which refreshes the preset size and combo visibility.
    ''' </summary>
    Sub sconfigtrue()
        TextBox1.Text = Getini("AVSOPTIONCFG", "RSx", "", Application.StartupPath + "\cfg.ini")
        TextBox2.Text = Getini("AVSOPTIONCFG", "RSy", "", Application.StartupPath + "\cfg.ini")
        TextBox3.Text = Getini("AVSOPTIONCFG", "ARx", "", Application.StartupPath + "\cfg.ini")
        TextBox4.Text = Getini("AVSOPTIONCFG", "ARy", "", Application.StartupPath + "\cfg.ini")
        FPStype = Getini("AVSOPTIONCFG", "FPStype", "", Application.StartupPath + "\cfg.ini")
        If FPStype = 0 Then
            ComboBox1.Text = "208p 3GP"
        ElseIf FPStype = 1 Then
            ComboBox1.Text = "272p PSP"
        ElseIf FPStype = 2 Then
            ComboBox1.Text = "288p DVDscr"
        ElseIf FPStype = 3 Then
            ComboBox1.Text = "360p 1CD DVDrip"
        ElseIf FPStype = 4 Then
            ComboBox1.Text = "396p 2CD DVDrip"
        ElseIf FPStype = 5 Then
            ComboBox1.Text = "480p AR PSP"
        ElseIf FPStype = 6 Then
            ComboBox1.Text = "480p"
        ElseIf FPStype = 7 Then
            ComboBox1.Text = "540p"
        ElseIf FPStype = 8 Then
            ComboBox1.Text = "720p AR"
        ElseIf FPStype = 9 Then
            ComboBox1.Text = "720p"
        ElseIf FPStype = 10 Then
            ComboBox1.Text = "1080p AR"
        ElseIf FPStype = 11 Then
            ComboBox1.Text = "1080p"
        End If
        SourceType = Getini("AVSOPTIONCFG", "SourceType", "", Application.StartupPath + "\cfg.ini")
        If SourceType = 0 Then
            ComboBox2.Text = "D2V Yes"
        ElseIf SourceType = 1 Then
            ComboBox2.Text = "D2V No"
        End If
        IVTCtype = Getini("AVSOPTIONCFG", "IVTCtype", "", Application.StartupPath + "\cfg.ini")
        If IVTCtype = 0 Then
            ComboBox3.Text = "NTSC 23.976"
        ElseIf IVTCtype = 1 Then
            ComboBox3.Text = "PAL  29.97"
        End If
        ConvertFPS = Getini("AVSOPTIONCFG", "ConvertFPS", "", Application.StartupPath + "\cfg.ini")
        If ConvertFPS = 0 Then
            ComboBox4.Text = "23.976"
        ElseIf ConvertFPS = 1 Then
            ComboBox4.Text = "24.000"
        ElseIf ConvertFPS = 2 Then
            ComboBox4.Text = "25.000"
        ElseIf ConvertFPS = 3 Then
            ComboBox4.Text = "29.970"
        ElseIf ConvertFPS = 4 Then
            ComboBox4.Text = "30.000"
        ElseIf ConvertFPS = 5 Then
            ComboBox4.Text = "50.000"
        ElseIf ConvertFPS = 6 Then
            ComboBox4.Text = "59.940"
        ElseIf ConvertFPS = 7 Then
            ComboBox4.Text = "60.000"
        End If
        ' saveconfig writes this key as "MediaPath" and "SubPath". Profile-string key lookup
        ' ignores case, so both spellings refer to the same entries.
        TextBox7.Text = Getini("AVSOPTIONCFG", "Mediapath", "", Application.StartupPath + "\cfg.ini")
        TextBox8.Text = Getini("AVSOPTIONCFG", "Subpath", "", Application.StartupPath + "\cfg.ini")
        SubType = Getini("AVSOPTIONCFG", "SubType", "", Application.StartupPath + "\cfg.ini")
        If SubType = 0 Then
            ComboBox5.Text = "None"
        ElseIf SubType = 1 Then
            ComboBox5.Text = "sub"
        ElseIf SubType = 2 Then
            ComboBox5.Text = "srt"
        ElseIf SubType = 3 Then
            ComboBox5.Text = "ssa"
        ElseIf SubType = 4 Then
            ComboBox5.Text = "ass"
        End If
        ' Each flag box holds the stored text, and its check box is ticked only for exactly "ON".
        ' Any other value, including an empty one, clears it.
        Form2.TextBox11.Text = Getini("ADVANCEOPTIONCFG", "UseGradfun2dbTF", "", Application.StartupPath + "\cfg.ini")
        If Form2.TextBox11.Text = "ON" Then
            Form2.CheckBox1.Checked = True
        Else
            Form2.CheckBox1.Checked = False
        End If
        Form2.TextBox12.Text = Getini("ADVANCEOPTIONCFG", "UseUnDotTF", "", Application.StartupPath + "\cfg.ini")
        If Form2.TextBox12.Text = "ON" Then
            Form2.CheckBox2.Checked = True
        Else
            Form2.CheckBox2.Checked = False
        End If
        Form2.TextBox13.Text = Getini("ADVANCEOPTIONCFG", "UseCropTF", "", Application.StartupPath + "\cfg.ini")
        If Form2.TextBox13.Text = "ON" Then
            Form2.CheckBox3.Checked = True
        Else
            Form2.CheckBox3.Checked = False
        End If
        Form2.TextBox1.Text = Getini("ADVANCEOPTIONCFG", "UseCrop1", "", Application.StartupPath + "\cfg.ini")
        Form2.TextBox2.Text = Getini("ADVANCEOPTIONCFG", "UseCrop2", "", Application.StartupPath + "\cfg.ini")
        Form2.TextBox3.Text = Getini("ADVANCEOPTIONCFG", "UseCrop3", "", Application.StartupPath + "\cfg.ini")
        Form2.TextBox4.Text = Getini("ADVANCEOPTIONCFG", "UseCrop4", "", Application.StartupPath + "\cfg.ini")
        Form2.TextBox14.Text = Getini("ADVANCEOPTIONCFG", "UseSharpenTF", "", Application.StartupPath + "\cfg.ini")
        If Form2.TextBox14.Text = "ON" Then
            Form2.CheckBox4.Checked = True
        Else
            Form2.CheckBox4.Checked = False
        End If
        Form2.TextBox5.Text = Getini("ADVANCEOPTIONCFG", "UseSharpen", "", Application.StartupPath + "\cfg.ini")
        Form2.TextBox15.Text = Getini("ADVANCEOPTIONCFG", "UseDelayAudioTF", "", Application.StartupPath + "\cfg.ini")
        If Form2.TextBox15.Text = "ON" Then
            Form2.CheckBox5.Checked = True
        Else
            Form2.CheckBox5.Checked = False
        End If
        Form2.TextBox6.Text = Getini("ADVANCEOPTIONCFG", "UseDelayAudio", "", Application.StartupPath + "\cfg.ini")
        Form2.TextBox16.Text = Getini("ADVANCEOPTIONCFG", "UseAmplifydBTF", "", Application.StartupPath + "\cfg.ini")
        If Form2.TextBox16.Text = "ON" Then
            Form2.CheckBox6.Checked = True
        Else
            Form2.CheckBox6.Checked = False
        End If
        Form2.TextBox7.Text = Getini("ADVANCEOPTIONCFG", "UseAmplifydB", "", Application.StartupPath + "\cfg.ini")
        Form2.TextBox17.Text = Getini("ADVANCEOPTIONCFG", "UseGetChannelTF", "", Application.StartupPath + "\cfg.ini")
        If Form2.TextBox17.Text = "ON" Then
            Form2.CheckBox7.Checked = True
        Else
            Form2.CheckBox7.Checked = False
        End If
        Form2.TextBox8.Text = Getini("ADVANCEOPTIONCFG", "UseGetChannel", "", Application.StartupPath + "\cfg.ini")
        Form2.TextBox18.Text = Getini("ADVANCEOPTIONCFG", "UseTrimTF", "", Application.StartupPath + "\cfg.ini")
        If Form2.TextBox18.Text = "ON" Then
            Form2.CheckBox8.Checked = True
        Else
            Form2.CheckBox8.Checked = False
        End If
        Form2.TextBox9.Text = Getini("ADVANCEOPTIONCFG", "UseTrim1", "", Application.StartupPath + "\cfg.ini")
        Form2.TextBox10.Text = Getini("ADVANCEOPTIONCFG", "UseTrim2", "", Application.StartupPath + "\cfg.ini")
        Form2.TextBox19.Text = Getini("ADVANCEOPTIONCFG", "UseLevelsTF", "", Application.StartupPath + "\cfg.ini")
        If Form2.TextBox19.Text = "ON" Then
            Form2.CheckBox9.Checked = True
        Else
            Form2.CheckBox9.Checked = False
        End If
        Form2.TextBox21.Text = Getini("ADVANCEOPTIONCFG", "UseLevels1", "", Application.StartupPath + "\cfg.ini")
        Form2.TextBox22.Text = Getini("ADVANCEOPTIONCFG", "UseLevels2", "", Application.StartupPath + "\cfg.ini")
        Form2.TextBox23.Text = Getini("ADVANCEOPTIONCFG", "UseLevels3", "", Application.StartupPath + "\cfg.ini")
        Form2.TextBox24.Text = Getini("ADVANCEOPTIONCFG", "UseLevels4", "", Application.StartupPath + "\cfg.ini")
        Form2.TextBox25.Text = Getini("ADVANCEOPTIONCFG", "UseLevels5", "", Application.StartupPath + "\cfg.ini")
        Form2.TextBox20.Text = Getini("ADVANCEOPTIONCFG", "UseTweakTF", "", Application.StartupPath + "\cfg.ini")
        If Form2.TextBox20.Text = "ON" Then
            Form2.CheckBox10.Checked = True
        Else
            Form2.CheckBox10.Checked = False
        End If
        Form2.TextBox26.Text = Getini("ADVANCEOPTIONCFG", "UseTweak1", "", Application.StartupPath + "\cfg.ini")
        Form2.TextBox27.Text = Getini("ADVANCEOPTIONCFG", "UseTweak2", "", Application.StartupPath + "\cfg.ini")
        Form2.TextBox28.Text = Getini("ADVANCEOPTIONCFG", "UseTweak3", "", Application.StartupPath + "\cfg.ini")
        Form2.TextBox29.Text = Getini("ADVANCEOPTIONCFG", "UseTweak4", "", Application.StartupPath + "\cfg.ini")
        ' The copies are taken after Form2's boxes were refilled from the ini, so Button1 always
        ' receives the stored values.
        Cpx = Form2.TextBox1.Text
        Cpy = Form2.TextBox2.Text
        Spv = Form2.TextBox5.Text
        DIA = Form2.TextBox6.Text
        AdB = Form2.TextBox7.Text
        Ach = Form2.TextBox8.Text
        TrS = Form2.TextBox9.Text
        TrE = Form2.TextBox10.Text
        Lv1 = Form2.TextBox21.Text
        Lv2 = Form2.TextBox22.Text
        Lv3 = Form2.TextBox23.Text
        Lv4 = Form2.TextBox24.Text
        Lv5 = Form2.TextBox25.Text
        Tw1 = Form2.TextBox26.Text
        Tw2 = Form2.TextBox27.Text
        Tw3 = Form2.TextBox28.Text
        Tw4 = Form2.TextBox29.Text
    End Sub
    ''' <summary>
    ''' Only the main form's settings are written; the ADVANCEOPTIONCFG section is not touched here.
    ''' The text-to-number tables must stay in step with the reverse tables in sconfigtrue. Combo
    ''' text that matches no entry leaves the stored index unchanged.
    ''' </summary>
    Sub saveconfig()
        Writeini("AVSOPTIONCFG", "RSx", TextBox1.Text, Application.StartupPath + "\cfg.ini")
        Writeini("AVSOPTIONCFG", "RSy", TextBox2.Text, Application.StartupPath + "\cfg.ini")
        Writeini("AVSOPTIONCFG", "ARx", TextBox3.Text, Application.StartupPath + "\cfg.ini")
        Writeini("AVSOPTIONCFG", "ARy", TextBox4.Text, Application.StartupPath + "\cfg.ini")
        If ComboBox1.Text = "208p 3GP" Then
            Writeini("AVSOPTIONCFG", "FPStype", "0", Application.StartupPath + "\cfg.ini")
        ElseIf ComboBox1.Text = "272p PSP" Then
            Writeini("AVSOPTIONCFG", "FPStype", "1", Application.StartupPath + "\cfg.ini")
        ElseIf ComboBox1.Text = "288p DVDscr" Then
            Writeini("AVSOPTIONCFG", "FPStype", "2", Application.StartupPath + "\cfg.ini")
        ElseIf ComboBox1.Text = "360p 1CD DVDrip" Then
            Writeini("AVSOPTIONCFG", "FPStype", "3", Application.StartupPath + "\cfg.ini")
        ElseIf ComboBox1.Text = "396p 2CD DVDrip" Then
            Writeini("AVSOPTIONCFG", "FPStype", "4", Application.StartupPath + "\cfg.ini")
        ElseIf ComboBox1.Text = "480p AR PSP" Then
            Writeini("AVSOPTIONCFG", "FPStype", "5", Application.StartupPath + "\cfg.ini")
        ElseIf ComboBox1.Text = "480p" Then
            Writeini("AVSOPTIONCFG", "FPStype", "6", Application.StartupPath + "\cfg.ini")
        ElseIf ComboBox1.Text = "540p" Then
            Writeini("AVSOPTIONCFG", "FPStype", "7", Application.StartupPath + "\cfg.ini")
        ElseIf ComboBox1.Text = "720p AR" Then
            Writeini("AVSOPTIONCFG", "FPStype", "8", Application.StartupPath + "\cfg.ini")
        ElseIf ComboBox1.Text = "720p" Then
            Writeini("AVSOPTIONCFG", "FPStype", "9", Application.StartupPath + "\cfg.ini")
        ElseIf ComboBox1.Text = "1080p AR" Then
            Writeini("AVSOPTIONCFG", "FPStype", "10", Application.StartupPath + "\cfg.ini")
        ElseIf ComboBox1.Text = "1080p" Then
            Writeini("AVSOPTIONCFG", "FPStype", "11", Application.StartupPath + "\cfg.ini")
        End If
        If ComboBox2.Text = "D2V Yes" Then
            Writeini("AVSOPTIONCFG", "SourceType", "0", Application.StartupPath + "\cfg.ini")
        ElseIf ComboBox2.Text = "D2V No" Then
            Writeini("AVSOPTIONCFG", "SourceType", "1", Application.StartupPath + "\cfg.ini")
        End If
        If ComboBox3.Text = "NTSC 23.976" Then
            Writeini("AVSOPTIONCFG", "IVTCtype", "0", Application.StartupPath + "\cfg.ini")
        ElseIf ComboBox3.Text = "PAL  29.97" Then
            Writeini("AVSOPTIONCFG", "IVTCtype", "1", Application.StartupPath + "\cfg.ini")
        End If
        If ComboBox4.Text = "23.976" Then
            Writeini("AVSOPTIONCFG", "ConvertFPS", "0", Application.StartupPath + "\cfg.ini")
        ElseIf ComboBox4.Text = "24.000" Then
            Writeini("AVSOPTIONCFG", "ConvertFPS", "1", Application.StartupPath + "\cfg.ini")
        ElseIf ComboBox4.Text = "25.000" Then
            Writeini("AVSOPTIONCFG", "ConvertFPS", "2", Application.StartupPath + "\cfg.ini")
        ElseIf ComboBox4.Text = "29.970" Then
            Writeini("AVSOPTIONCFG", "ConvertFPS", "3", Application.StartupPath + "\cfg.ini")
        ElseIf ComboBox4.Text = "30.000" Then
            Writeini("AVSOPTIONCFG", "ConvertFPS", "4", Application.StartupPath + "\cfg.ini")
        ElseIf ComboBox4.Text = "50.000" Then
            Writeini("AVSOPTIONCFG", "ConvertFPS", "5", Application.StartupPath + "\cfg.ini")
        ElseIf ComboBox4.Text = "59.940" Then
            Writeini("AVSOPTIONCFG", "ConvertFPS", "6", Application.StartupPath + "\cfg.ini")
        ElseIf ComboBox4.Text = "60.000" Then
            Writeini("AVSOPTIONCFG", "ConvertFPS", "7", Application.StartupPath + "\cfg.ini")
        End If
        If ComboBox5.Text = "None" Then
            Writeini("AVSOPTIONCFG", "SubType", "0", Application.StartupPath + "\cfg.ini")
        ElseIf ComboBox5.Text = "sub" Then
            Writeini("AVSOPTIONCFG", "SubType", "1", Application.StartupPath + "\cfg.ini")
        ElseIf ComboBox5.Text = "srt" Then
            Writeini("AVSOPTIONCFG", "SubType", "2", Application.StartupPath + "\cfg.ini")
        ElseIf ComboBox5.Text = "ssa" Then
            Writeini("AVSOPTIONCFG", "SubType", "3", Application.StartupPath + "\cfg.ini")
        ElseIf ComboBox5.Text = "ass" Then
            Writeini("AVSOPTIONCFG", "SubType", "4", Application.StartupPath + "\cfg.ini")
        End If
        ' The paths are written as they are. Getini reads back at most 255 characters of each.
        Writeini("AVSOPTIONCFG", "MediaPath", TextBox7.Text, Application.StartupPath + "\cfg.ini")
        Writeini("AVSOPTIONCFG", "SubPath", TextBox8.Text, Application.StartupPath + "\cfg.ini")
    End Sub
    ''' <summary>
    ''' This shows the default Form2 instance, the same one whose controls sconfigtrue fills and
    ''' Button1 reads.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Form2.Show()
    End Sub
    ''' <summary>
    ''' Writes whatever RichTextBox2 currently holds to the same .avs name that Button1 uses.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click '保存AVS
        If RichTextBox2.Text <> "" Then
            avsnamemod()
            RichTextBox2.SaveFile(Application.StartupPath + "\" + avsname, RichTextBoxStreamType.PlainText)
            MsgBox("avs脚本输出框中的内容已保存！")
        Else
            MsgBox("avs脚本框没有输出的内容！")
        End If
    End Sub
    ''' <summary>
    ''' The last '.' is found in the original text, then '/' is replaced by '\' in the part before
    ''' it, and the part after the last '\' becomes the name. For example, D:/v/clip.rmvb gives
    ''' D:\v\clip, then clip, then clip.avs. When TextBox7 is empty, avsname keeps its earlier
    ''' value.
    ''' </summary>
    Sub avsnamemod()
        If TextBox7.Text <> "" Then
            Dim b As String = "."
            Dim i As Integer
            Dim j As Integer
            Dim tmp As String
            For i = 1 To Len(TextBox7.Text)
                j = InStrRev(TextBox7.Text, b)
            Next
            tmp = Mid(TextBox7.Text.Replace("/", "\"), 1, j - 1)
            b = "\"
            For i = 1 To Len(tmp)
                j = InStrRev(tmp, b)
            Next
            ' Mid takes at most 400 characters after the last separator.
            tmp = Mid(tmp, j + 1, 400)
            avsname = tmp + ".avs"
        Else
            MsgBox("源视频路径不能为空！")
        End If
    End Sub
End Class
