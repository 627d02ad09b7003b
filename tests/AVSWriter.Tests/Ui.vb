Imports System.Reflection

''' <summary>
''' Drives the program as a user would: starts Form1 over a cfg.ini in the program folder
''' (Application.StartupPath), and answers the messages and file dialogs that it shows.
''' </summary>
Module Ui
    Public ReadOnly Folder As String = Application.StartupPath
    Public ReadOnly Cfg As String = Path.Combine(Folder, "cfg.ini")
    ''' <summary>What each answered message said, or the title of each answered file dialog.</summary>
    Public ReadOnly Shown As New List(Of String)

    ''' <summary>
    ''' Starts Form1 after a first run that wrote the defaults, with settings such as "FPStype=9"
    ''' written over them ("Use..." keys are advanced options).
    ''' </summary>
    Function Start(ParamArray settings As String()) As Form1
        File.Delete(Cfg)
        Using first As New Form1
            first.Show()
            For Each setting In settings
                Dim pair = setting.Split({"="c}, 2)
                first.Writeini(If(pair(0).StartsWith("Use"), "ADVANCEOPTIONCFG", "AVSOPTIONCFG"), pair(0), pair(1), Cfg)
            Next
        End Using
        Dim main As New Form1
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>Fills the source boxes as a user would, clicks 生成AVS and returns the script's lines.</summary>
    Function Generate(main As Form1, width As String, height As String, aspectX As String, aspectY As String, Optional source As String = "/media/clip.avi") As String()
        For Each written In Directory.GetFiles(Folder, "*.avs")
            File.Delete(written)
        Next
        main.TextBox1.Text = width
        main.TextBox2.Text = height
        main.TextBox3.Text = aspectX
        main.TextBox4.Text = aspectY
        main.TextBox7.Text = source
        Answer(AddressOf main.Button1.PerformClick)
        Return main.RichTextBox2.Text.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>Lets the 500 ms start window pass, so that Timer1 is off.</summary>
    Sub Settle(main As Form1)
        Dim limit = Date.Now.AddSeconds(5)
        While main.Timer1.Enabled AndAlso Date.Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>
    ''' Runs click while a timer answers every modal dialog: a message is noted in Shown and closed;
    ''' a file dialog is noted by its title and given pick to open, or cancelled when pick is Nothing.
    ''' </summary>
    Sub Answer(click As Action, Optional pick As String = Nothing)
        Shown.Clear()
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    timer.Stop()
                    For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToArray()
                        If dialog.GetType().Name = "MessageBoxForm" Then
                            Shown.Add(CStr(Field(dialog, "msgbox_text")))
                            dialog.Close()
                        Else
                            Dim files = Field(dialog, "owner")
                            Shown.Add(dialog.Text)
                            If pick Is Nothing Then
                                CType(Field(files, "cancelButton"), Button).PerformClick()
                            Else
                                CType(Field(files, "fileNameComboBox"), ComboBox).Text = pick
                                CType(Field(files, "openSaveButton"), Button).PerformClick()
                            End If
                        End If
                    Next
                    timer.Start()
                End Sub
            timer.Start()
            click()
        End Using
    End Sub

    Private Function Field(target As Object, name As String) As Object
        Dim type = target.GetType()
        While type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance) Is Nothing
            type = type.BaseType
        End While
        Return type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)
    End Function
End Module
