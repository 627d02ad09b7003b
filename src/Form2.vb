' Edits the ADVANCEOPTIONCFG section of cfg.ini in the application's startup folder through the
' Win32 profile-string functions. On load, the form first enables or disables the value boxes from
' the check boxes' designer states. It then tints its background by one digit of the current time
' and reads each key into a text box. Reading an ON/OFF key sets its check box, whose
' CheckedChanged handler writes "ON" or "OFF" back into the flag text box and enables or disables
' that group's value boxes. Button1 writes every flag and value back and closes the form, saving
' the flag text boxes rather than the check boxes, so the handlers must keep the two in step.
Option Explicit On
Imports Microsoft.VisualBasic
Imports VB = Microsoft.VisualBasic
Public Class Form2
    ''' <summary>
    ''' ANSI profile functions from kernel32; the % and $ type suffixes make the parameters and
    ''' results Integer and String.
    ''' </summary>
    Private Declare Function GetPrivateProfileString% Lib "kernel32" _
            Alias "GetPrivateProfileStringA" _
         (ByVal lpApplicationName$, ByVal lpKeyName$, _
          ByVal lpDefault$, ByVal lpReturnedString$, _
          ByVal nSize%, ByVal lpFileName$)
    Private Declare Function WritePrivateProfileString% Lib "kernel32" _
          Alias "WritePrivateProfileStringA" _
       (ByVal lpApplicationName$, ByVal lpKeyName$, _
        ByVal lpString$, ByVal lpFileName$)
    ''' <summary>
    ''' localtimes holds the clock time as text, SplitStr the culture's time separator, and timestr
    ''' the single character picked from the time; only Form2_Load uses them.
    ''' </summary>
    Private localtimes, SplitStr, timestr As String
    ''' <summary>
    ''' Buffer that GetPrivateProfileString fills; LSet pads the still-Nothing field to 256 spaces
    ''' so Len can pass the API its size, and every Getini call reuses it.
    ''' </summary>
    Private BKchrstr As String = LSet(BKchrstr, 256)
    ''' <summary>
    ''' Reads one key from the given section and file, getting lpDefault when the key is absent; the
    ''' API truncates a value longer than 255 characters to fit the 256-character buffer including
    ''' its terminator.
    ''' </summary>
    Public Function Getini(ByVal Section As String, ByVal appName As String, ByVal lpDefault As String, ByVal fileName As String) As String
        GetPrivateProfileString(Section, appName, lpDefault, BKchrstr, Len(BKchrstr), fileName)
        ' The result is the buffer text before the first null the API writes: for a value of
        ' "abc", InStr finds the null at 4 and Left takes 3 characters, and an empty value puts
        ' the null at 1 and gives "".
        Getini = VB.Left(BKchrstr, InStr(BKchrstr, vbNullChar) - 1)
    End Function
    ''''''''''''''''写Ini文件'''''''''''''''''''''''''
    Public Function Writeini(ByVal Section As String, ByVal appName As String, ByVal lpDefault As String, ByVal fileName As String) As Long
        ' Returns the API's Integer result widened to Long, nonzero on success; the call creates
        ' or replaces the key, and the callers here ignore the result.
        Writeini = WritePrivateProfileString(Section, appName, lpDefault, fileName)
    End Function

    ''' <summary>
    ''' Saves all settings in one pass, with each call naming cfg.ini separately. Flags come from
    ''' TextBox11–TextBox20, which hold "ON" or "OFF" only after their check box has changed state;
    ''' a flag that loaded as something else and was never toggled is written back unchanged.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Writeini("ADVANCEOPTIONCFG", "UseGradfun2dbTF", TextBox11.Text, Application.StartupPath + "\cfg.ini")
        Writeini("ADVANCEOPTIONCFG", "UseUnDotTF", TextBox12.Text, Application.StartupPath + "\cfg.ini")
        Writeini("ADVANCEOPTIONCFG", "UseCropTF", TextBox13.Text, Application.StartupPath + "\cfg.ini")
        Writeini("ADVANCEOPTIONCFG", "UseSharpenTF", TextBox14.Text, Application.StartupPath + "\cfg.ini")
        Writeini("ADVANCEOPTIONCFG", "UseDelayAudioTF", TextBox15.Text, Application.StartupPath + "\cfg.ini")
        Writeini("ADVANCEOPTIONCFG", "UseAmplifydBTF", TextBox16.Text, Application.StartupPath + "\cfg.ini")
        Writeini("ADVANCEOPTIONCFG", "UseGetChannelTF", TextBox17.Text, Application.StartupPath + "\cfg.ini")
        Writeini("ADVANCEOPTIONCFG", "UseTrimTF", TextBox18.Text, Application.StartupPath + "\cfg.ini")
        Writeini("ADVANCEOPTIONCFG", "UseLevelsTF", TextBox19.Text, Application.StartupPath + "\cfg.ini")
        Writeini("ADVANCEOPTIONCFG", "UseTweakTF", TextBox20.Text, Application.StartupPath + "\cfg.ini")

        ' Value boxes are saved whether or not their flag is ON; a disabled box still keeps its
        ' loaded text and writes it here.
        Writeini("ADVANCEOPTIONCFG", "UseCrop1", TextBox1.Text, Application.StartupPath + "\cfg.ini")
        Writeini("ADVANCEOPTIONCFG", "UseCrop2", TextBox2.Text, Application.StartupPath + "\cfg.ini")
        ' UseCrop3 and UseCrop4 are not taken from TextBox3 and TextBox4 but are derived by
        ' putting a minus sign before the first two crop values, so TextBox1 "16" saves UseCrop3
        ' as "-16".
        Writeini("ADVANCEOPTIONCFG", "UseCrop3", "-" + TextBox1.Text, Application.StartupPath + "\cfg.ini")
        Writeini("ADVANCEOPTIONCFG", "UseCrop4", "-" + TextBox2.Text, Application.StartupPath + "\cfg.ini")
        Writeini("ADVANCEOPTIONCFG", "UseSharpen", TextBox5.Text, Application.StartupPath + "\cfg.ini")
        Writeini("ADVANCEOPTIONCFG", "UseDelayAudio", TextBox6.Text, Application.StartupPath + "\cfg.ini")
        Writeini("ADVANCEOPTIONCFG", "UseAmplifydB", TextBox7.Text, Application.StartupPath + "\cfg.ini")
        Writeini("ADVANCEOPTIONCFG", "UseGetChannel", TextBox8.Text, Application.StartupPath + "\cfg.ini")
        Writeini("ADVANCEOPTIONCFG", "UseTrim1", TextBox9.Text, Application.StartupPath + "\cfg.ini")
        Writeini("ADVANCEOPTIONCFG", "UseTrim2", TextBox10.Text, Application.StartupPath + "\cfg.ini")

        ' The five Levels values map in order from TextBox21–TextBox25, and the four Tweak values
        ' below map from TextBox26–TextBox29.
        Writeini("ADVANCEOPTIONCFG", "UseLevels1", TextBox21.Text, Application.StartupPath + "\cfg.ini")
        Writeini("ADVANCEOPTIONCFG", "UseLevels2", TextBox22.Text, Application.StartupPath + "\cfg.ini")
        Writeini("ADVANCEOPTIONCFG", "UseLevels3", TextBox23.Text, Application.StartupPath + "\cfg.ini")
        Writeini("ADVANCEOPTIONCFG", "UseLevels4", TextBox24.Text, Application.StartupPath + "\cfg.ini")
        Writeini("ADVANCEOPTIONCFG", "UseLevels5", TextBox25.Text, Application.StartupPath + "\cfg.ini")

        Writeini("ADVANCEOPTIONCFG", "UseTweak1", TextBox26.Text, Application.StartupPath + "\cfg.ini")
        Writeini("ADVANCEOPTIONCFG", "UseTweak2", TextBox27.Text, Application.StartupPath + "\cfg.ini")
        Writeini("ADVANCEOPTIONCFG", "UseTweak3", TextBox28.Text, Application.StartupPath + "\cfg.ini")
        Writeini("ADVANCEOPTIONCFG", "UseTweak4", TextBox29.Text, Application.StartupPath + "\cfg.ini")
        ' Close runs after the last write, so reopening the form reloads the values just saved.
        Close()
    End Sub

    ''' <summary>
    ''' Order matters: the enable/disable block runs before the ini is read, using the check boxes'
    ''' designer states. The Getini section later sets Checked, and each real change of state fires
    ''' the matching CheckedChanged handler, which redoes the enabling and rewrites the flag text.
    ''' Setting Checked to the value it already has fires no event.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' TextBox3 and TextBox4 stay disabled in both branches; they only display the saved
        ' negated crop values.
        If CheckBox3.Checked = True Then
            TextBox1.Enabled = True
            TextBox2.Enabled = True
            TextBox3.Enabled = False
            TextBox4.Enabled = False
        Else
            TextBox1.Enabled = False
            TextBox2.Enabled = False
            TextBox3.Enabled = False
            TextBox4.Enabled = False
        End If
        If CheckBox4.Checked = True Then
            TextBox5.Enabled = True
        Else
            TextBox5.Enabled = False
        End If
        If CheckBox5.Checked = True Then
            TextBox6.Enabled = True
        Else
            TextBox6.Enabled = False
        End If
        If CheckBox6.Checked = True Then
            TextBox7.Enabled = True
        Else
            TextBox7.Enabled = False
        End If
        If CheckBox7.Checked = True Then
            TextBox8.Enabled = True
        Else
            TextBox8.Enabled = False
        End If
        If CheckBox8.Checked = True Then
            TextBox9.Enabled = True
            TextBox10.Enabled = True
        Else
            TextBox9.Enabled = False
            TextBox10.Enabled = False
        End If
        ' The same pattern continues: CheckBox9 gates the five Levels boxes and CheckBox10 the
        ' four Tweak boxes.
        If CheckBox9.Checked = True Then
            TextBox21.Enabled = True
            TextBox22.Enabled = True
            TextBox23.Enabled = True
            TextBox24.Enabled = True
            TextBox25.Enabled = True
        Else
            TextBox21.Enabled = False
            TextBox22.Enabled = False
            TextBox23.Enabled = False
            TextBox24.Enabled = False
            TextBox25.Enabled = False
        End If
        If CheckBox10.Checked = True Then
            TextBox26.Enabled = True
            TextBox27.Enabled = True
            TextBox28.Enabled = True
            TextBox29.Enabled = True
        Else
            TextBox26.Enabled = False
            TextBox27.Enabled = False
            TextBox28.Enabled = False
            TextBox29.Enabled = False
        End If
        ' Assigning the Date to a String formats it with the current culture, so the layout of
        ' localtimes depends on the user's regional settings.
        localtimes = My.Computer.Clock.LocalTime
        ' The separator comes from the same culture that formatted localtimes, so the search below
        ' looks for the character actually used, such as ":" in many cultures.
        SplitStr = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.TimeSeparator

        Dim SplitLoc As Integer
        ' Every pass computes the same value; after the loop SplitLoc is the position of the last
        ' separator, or 0 if there is none.
        For n As Integer = 1 To Len(localtimes)
            SplitLoc = InStrRev(localtimes, SplitStr)

        Next
        ' SplitLoc is the last time separator, the one before the seconds. Four characters back is the last
        ' digit of the hour, given two-digit minutes. For example, in "14:37:52" the last colon is
        ' at 6 and Mid at 2 gives "4", so the colour is (128,255,255). Hours 4 and 14 share a
        ' colour.
        timestr = Mid(localtimes, SplitLoc - 4, 1)

        ' Only a digit 0–9 selects a colour; any other character leaves the designer background
        ' unchanged.
        If timestr = "1" Then
            Me.BackColor = Color.FromArgb(255, 255, 0)
        ElseIf timestr = "2" Then
            Me.BackColor = Color.FromArgb(128, 255, 128)
        ElseIf timestr = "3" Then
            Me.BackColor = Color.FromArgb(255, 128, 0)
        ElseIf timestr = "4" Then
            Me.BackColor = Color.FromArgb(128, 255, 255)
        ElseIf timestr = "5" Then
            Me.BackColor = Color.FromArgb(255, 128, 128)
        ElseIf timestr = "6" Then
            Me.BackColor = Color.FromArgb(255, 0, 0)
        ElseIf timestr = "7" Then
            Me.BackColor = Color.FromArgb(0, 128, 255)
        ElseIf timestr = "8" Then
            Me.BackColor = Color.FromArgb(0, 255, 128)
        ElseIf timestr = "9" Then
            Me.BackColor = Color.FromArgb(255, 0, 255)
        ElseIf timestr = "0" Then
            Me.BackColor = Color.FromArgb(80, 180, 255)
        End If


        ' The empty default makes a missing key read as "", which is not "ON", so its check box
        ' ends up cleared.
        TextBox11.Text = Getini("ADVANCEOPTIONCFG", "UseGradfun2dbTF", "", Application.StartupPath + "\cfg.ini")
        ' Only the exact text "ON" counts as set; "OFF", "" or anything else clears the check box.
        If TextBox11.Text = "ON" Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If
        TextBox12.Text = Getini("ADVANCEOPTIONCFG", "UseUnDotTF", "", Application.StartupPath + "\cfg.ini")
        If TextBox12.Text = "ON" Then
            CheckBox2.Checked = True
        Else
            CheckBox2.Checked = False
        End If
        TextBox13.Text = Getini("ADVANCEOPTIONCFG", "UseCropTF", "", Application.StartupPath + "\cfg.ini")
        If TextBox13.Text = "ON" Then
            CheckBox3.Checked = True
        Else
            CheckBox3.Checked = False
        End If
        ' The value boxes are filled after their flag's check box is set, so by the time the text
        ' arrives, whether the box accepts edits has already been decided.
        TextBox1.Text = Getini("ADVANCEOPTIONCFG", "UseCrop1", "", Application.StartupPath + "\cfg.ini")
        TextBox2.Text = Getini("ADVANCEOPTIONCFG", "UseCrop2", "", Application.StartupPath + "\cfg.ini")
        ' UseCrop3 and UseCrop4 go into the two always-disabled boxes; the save path never reads
        ' those boxes back.
        TextBox3.Text = Getini("ADVANCEOPTIONCFG", "UseCrop3", "", Application.StartupPath + "\cfg.ini")
        TextBox4.Text = Getini("ADVANCEOPTIONCFG", "UseCrop4", "", Application.StartupPath + "\cfg.ini")
        ' Each remaining group repeats the pattern: read the flag key into its text box, set the
        ' check box from it, then load that group's values.
        TextBox14.Text = Getini("ADVANCEOPTIONCFG", "UseSharpenTF", "", Application.StartupPath + "\cfg.ini")
        If TextBox14.Text = "ON" Then
            CheckBox4.Checked = True
        Else
            CheckBox4.Checked = False
        End If
        TextBox5.Text = Getini("ADVANCEOPTIONCFG", "UseSharpen", "", Application.StartupPath + "\cfg.ini")
        TextBox15.Text = Getini("ADVANCEOPTIONCFG", "UseDelayAudioTF", "", Application.StartupPath + "\cfg.ini")
        If TextBox15.Text = "ON" Then
            CheckBox5.Checked = True
        Else
            CheckBox5.Checked = False
        End If
        TextBox6.Text = Getini("ADVANCEOPTIONCFG", "UseDelayAudio", "", Application.StartupPath + "\cfg.ini")
        TextBox16.Text = Getini("ADVANCEOPTIONCFG", "UseAmplifydBTF", "", Application.StartupPath + "\cfg.ini")
        If TextBox16.Text = "ON" Then
            CheckBox6.Checked = True
        Else
            CheckBox6.Checked = False
        End If
        TextBox7.Text = Getini("ADVANCEOPTIONCFG", "UseAmplifydB", "", Application.StartupPath + "\cfg.ini")
        TextBox17.Text = Getini("ADVANCEOPTIONCFG", "UseGetChannelTF", "", Application.StartupPath + "\cfg.ini")
        If TextBox17.Text = "ON" Then
            CheckBox7.Checked = True
        Else
            CheckBox7.Checked = False
        End If
        TextBox8.Text = Getini("ADVANCEOPTIONCFG", "UseGetChannel", "", Application.StartupPath + "\cfg.ini")
        TextBox18.Text = Getini("ADVANCEOPTIONCFG", "UseTrimTF", "", Application.StartupPath + "\cfg.ini")
        If TextBox18.Text = "ON" Then
            CheckBox8.Checked = True
        Else
            CheckBox8.Checked = False
        End If
        TextBox9.Text = Getini("ADVANCEOPTIONCFG", "UseTrim1", "", Application.StartupPath + "\cfg.ini")
        TextBox10.Text = Getini("ADVANCEOPTIONCFG", "UseTrim2", "", Application.StartupPath + "\cfg.ini")
        TextBox19.Text = Getini("ADVANCEOPTIONCFG", "UseLevelsTF", "", Application.StartupPath + "\cfg.ini")
        If TextBox19.Text = "ON" Then
            CheckBox9.Checked = True
        Else
            CheckBox9.Checked = False
        End If
        ' Levels values load even when UseLevelsTF is not "ON"; CheckBox9's state only decides
        ' whether they can be edited.
        TextBox21.Text = Getini("ADVANCEOPTIONCFG", "UseLevels1", "", Application.StartupPath + "\cfg.ini")
        TextBox22.Text = Getini("ADVANCEOPTIONCFG", "UseLevels2", "", Application.StartupPath + "\cfg.ini")
        TextBox23.Text = Getini("ADVANCEOPTIONCFG", "UseLevels3", "", Application.StartupPath + "\cfg.ini")
        TextBox24.Text = Getini("ADVANCEOPTIONCFG", "UseLevels4", "", Application.StartupPath + "\cfg.ini")
        TextBox25.Text = Getini("ADVANCEOPTIONCFG", "UseLevels5", "", Application.StartupPath + "\cfg.ini")
        TextBox20.Text = Getini("ADVANCEOPTIONCFG", "UseTweakTF", "", Application.StartupPath + "\cfg.ini")
        If TextBox20.Text = "ON" Then
            CheckBox10.Checked = True
        Else
            CheckBox10.Checked = False
        End If
        ' Last read of the form; after it, every text box that Button1 saves holds the file's
        ' current value or the flag text set by a handler.
        TextBox26.Text = Getini("ADVANCEOPTIONCFG", "UseTweak1", "", Application.StartupPath + "\cfg.ini")
        TextBox27.Text = Getini("ADVANCEOPTIONCFG", "UseTweak2", "", Application.StartupPath + "\cfg.ini")
        TextBox28.Text = Getini("ADVANCEOPTIONCFG", "UseTweak3", "", Application.StartupPath + "\cfg.ini")
        TextBox29.Text = Getini("ADVANCEOPTIONCFG", "UseTweak4", "", Application.StartupPath + "\cfg.ini")
    End Sub

    ''' <summary>
    ''' Keeps the saved UseGradfun2dbTF flag in step with the check box; this flag and UseUnDotTF
    ''' have no value boxes to enable.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            TextBox11.Text = "ON"
        Else
            TextBox11.Text = "OFF"
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            TextBox12.Text = "ON"
        Else
            TextBox12.Text = "OFF"
        End If
    End Sub

    ''' <summary>
    ''' Besides setting the flag text, this toggles the crop inputs exactly as the first block of
    ''' Form2_Load does, so both places must change together.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then
            TextBox13.Text = "ON"
            TextBox1.Enabled = True
            TextBox2.Enabled = True
            ' TextBox3 and TextBox4 stay disabled even when cropping is on, because the save path
            ' derives their keys from TextBox1 and TextBox2.
            TextBox3.Enabled = False
            TextBox4.Enabled = False
        Else
            TextBox13.Text = "OFF"
            TextBox1.Enabled = False
            TextBox2.Enabled = False
            TextBox3.Enabled = False
            TextBox4.Enabled = False
        End If
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If CheckBox4.Checked = True Then
            TextBox14.Text = "ON"
            TextBox5.Enabled = True
        Else
            TextBox14.Text = "OFF"
            TextBox5.Enabled = False
        End If
    End Sub

    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        If CheckBox5.Checked = True Then
            TextBox15.Text = "ON"
            TextBox6.Enabled = True
        Else
            TextBox15.Text = "OFF"
            TextBox6.Enabled = False
        End If
    End Sub

    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        If CheckBox6.Checked = True Then
            TextBox16.Text = "ON"
            TextBox7.Enabled = True
        Else
            TextBox16.Text = "OFF"
            TextBox7.Enabled = False
        End If
    End Sub

    Private Sub CheckBox7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged
        If CheckBox7.Checked = True Then
            TextBox17.Text = "ON"
            TextBox8.Enabled = True
        Else
            TextBox17.Text = "OFF"
            TextBox8.Enabled = False
        End If
    End Sub

    Private Sub CheckBox8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged
        If CheckBox8.Checked = True Then
            TextBox18.Text = "ON"
            TextBox9.Enabled = True
            TextBox10.Enabled = True
        Else
            TextBox18.Text = "OFF"
            TextBox9.Enabled = False
            TextBox10.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Five Levels inputs follow this flag; they are saved as UseLevels1–UseLevels5 whether enabled
    ''' or not.
    ''' </summary>
    Private Sub CheckBox9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged
        If CheckBox9.Checked = True Then
            TextBox19.Text = "ON"
            TextBox21.Enabled = True
            TextBox22.Enabled = True
            TextBox23.Enabled = True
            TextBox24.Enabled = True
            TextBox25.Enabled = True
        Else
            TextBox19.Text = "OFF"
            TextBox21.Enabled = False
            TextBox22.Enabled = False
            TextBox23.Enabled = False
            TextBox24.Enabled = False
            TextBox25.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Last flag handler; its four boxes are saved as UseTweak1–UseTweak4, and TextBox20 carries
    ''' the UseTweakTF flag.
    ''' </summary>
    Private Sub CheckBox10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10.CheckedChanged
        If CheckBox10.Checked = True Then
            TextBox20.Text = "ON"
            TextBox26.Enabled = True
            TextBox27.Enabled = True
            TextBox28.Enabled = True
            TextBox29.Enabled = True

        Else
            TextBox20.Text = "OFF"
            TextBox26.Enabled = False
            TextBox27.Enabled = False
            TextBox28.Enabled = False
            TextBox29.Enabled = False

        End If
    End Sub

End Class
