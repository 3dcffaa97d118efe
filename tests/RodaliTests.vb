Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Rodali
Imports Xunit

Public Class RodaliTests
    ReadOnly settings As Rodali.My.MySettings = Rodali.My.MySettings.Default

    ''' <summary>The settings Keyboard Settings writes: the layout and the live window's options.</summary>
    Sub Choose(layout As String, live As Boolean, suggest As Boolean, Optional custom As String = "")
        settings.phonetic_live = layout = "phonetic"
        settings.inscript_live = layout = "inscript"
        settings.custom_live = layout = "custom"
        settings.live_window = live
        settings.suggestion = suggest
        settings.customlayout = custom
    End Sub

    ''' <summary>Saves a layout with the layout editor, as a user would.</summary>
    Shared Sub SaveLayout(name As String, ParamArray rows As String())
        Using f As New RodKBCustomizer.welcome()
            f.Show()
            f.TextBox1.Text = name
            For Each r In rows
                f.DataGridView1.Rows.Add(r.Split("="c))
            Next
            f.Button2.PerformClick()
        End Using
    End Sub

    Shared Function Engine(m As main, field As String) As Object
        Return GetType(main).GetField(field, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(m)
    End Function

    Shared Function LiveOpen() As Boolean
        Return Application.OpenForms.Cast(Of Form).Contains(Rodali.My.MyProject.Forms.m_live_text)
    End Function

    Shared Sub Pump()
        For i = 1 To 25
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
    End Sub

    <Theory>
    <InlineData("phonetic", "ph", True, True)>
    <InlineData("inscript", "insc", False, True)>
    <InlineData("custom", "cust", True, False)>
    Sub The_language_button_starts_the_chosen_engine_and_stops_it(layout As String, field As String, live As Boolean, suggest As Boolean)
        WorkIn("Rodali Layouts")
        SaveLayout("mine", "k=ক")
        Choose(layout, live, suggest, "mine")
        Dim m = Rodali.My.MyProject.Forms.main
        Try
            m.Show()
            CallPrivate(m.PictureBox2, "OnClick", EventArgs.Empty)
            Assert.True(m.EN_DI)
            For Each name In {"ph", "insc", "cust"}
                Assert.Equal(name = field, Engine(m, name) IsNot Nothing)
            Next
            Assert.Equal(live, LiveOpen())
            If live Then Assert.Equal(suggest, Rodali.My.MyProject.Forms.m_live_text.ListBox1.Visible)
            CallPrivate(m.PictureBox2, "OnClick", EventArgs.Empty)
            Assert.False(m.EN_DI)
            Assert.Null(Engine(m, field))
            Assert.False(LiveOpen())
        Finally
            m.shortcutkey.Dispose()
            m.Dispose()
        End Try
    End Sub

    <Fact>
    Sub Ctrl_Space_typed_on_the_toolbar_switches_the_language_through_the_hook()
        WorkIn()
        Choose("phonetic", False, False)
        Dim m = Rodali.My.MyProject.Forms.main
        Try
            m.Show()
            Pump()
            Dim where = (m.Left + 40) & " " & (m.Top + 20)
            Process.Start("xdotool", "mousemove " & where & " key ctrl+space").WaitForExit()
            Pump()
            Assert.True(m.EN_DI)
            Assert.NotNull(Engine(m, "ph"))
            ' Space alone is no shortcut.
            Process.Start("xdotool", "key space").WaitForExit()
            Pump()
            Assert.True(m.EN_DI)
            Process.Start("xdotool", "key ctrl+space").WaitForExit()
            Pump()
            Assert.False(m.EN_DI)
        Finally
            m.shortcutkey.Dispose()
            m.Dispose()
        End Try
    End Sub

    <Fact>
    Sub The_engine_s_own_output_passes_its_hook_and_leaves_the_word()
        WorkIn("Rodali Layouts")
        SaveLayout("mine", "a=x", "b=y")
        Choose("custom", True, False, "mine")
        Dim m = Rodali.My.MyProject.Forms.main
        Try
            m.Show()
            Pump()
            ' The toolbar made the active window, so that SendKeys output arrives through the hooks.
            Process.Start("xdotool", "windowfocus " & m.Handle.ToInt64() & " key ctrl+space").WaitForExit()
            Pump()
            For Each key In {"a", "b"}
                Process.Start("xdotool", "key " & key).WaitForExit()
                Pump()
            Next
            Assert.Equal("ab", phonetic_char.word)
            ' Once Timer1 has ticked, the live window shows while a Rodali window has the X focus,
            ' and hides when the focus is back on PointerRoot (1), as Xvfb starts.
            Pump() : Pump()
            Dim live = Rodali.My.MyProject.Forms.m_live_text
            Assert.True(live.Visible)
            Assert.Equal("ab", live.Label1.Text)
            Process.Start("xdotool", "windowfocus 1").WaitForExit()
            Pump() : Pump()
            Assert.False(live.Visible)
        Finally
            If m.EN_DI Then m.switchWritingMode()
            m.shortcutkey.Dispose()
            m.Dispose()
            ' The X focus back on PointerRoot, so that no Rodali window is active.
            Process.Start("xdotool", "windowfocus 1").WaitForExit()
        End Try
    End Sub

    <Fact>
    Sub The_three_layouts_convert_keys_a_custom_one_as_the_editor_saved_it()
        Assert.Equal("কখি", phonetic_word.eng2assam("kakhi"))
        Assert.Equal("কখি", insc_word.eng2assam("kKf"))
        WorkIn("Rodali Layouts")
        SaveLayout("mine", "k=ক", "K=খ", "i=ি")
        Choose("custom", False, False, "mine")
        Dim m = Rodali.My.MyProject.Forms.main
        Try
            m.switchWritingMode()
            ' Case-sensitive, and a key the layout lacks gives nothing.
            Assert.Equal("কখি", cust_word.eng2assam("kKzi"))
            m.switchWritingMode()
        Finally
            m.shortcutkey.Dispose()
            m.Dispose()
        End Try
    End Sub

    <Fact>
    Sub Keyboard_Settings_saves_the_choice_and_refuses_custom_with_no_layout()
        Dim dir = WorkIn("Rodali Layouts")
        File.WriteAllText(Path.Combine(dir, "Rodali Layouts", "notes.txt"), "")
        SaveLayout("mine", "k=ক")
        Choose("phonetic", True, True)
        settings.Save()
        Using f As New preference()
            f.Show()
            Assert.Equal({"mine"}, f.ComboBox1.Items.Cast(Of String)())
            f.RadioButton3.Checked = True
            Assert.Equal("Please choose a custom layout", MessageOf(Sub() f.Button1.PerformClick()))
            Assert.True(f.Visible)
            Assert.True(settings.phonetic_live)
            f.ComboBox1.SelectedItem = "mine"
            f.CheckBox1.Checked = False
            f.Button1.PerformClick()
            Assert.True(f.IsDisposed)
        End Using
        settings.Reload()
        Assert.Equal({False, False, True, False, True}, {settings.phonetic_live, settings.inscript_live, settings.custom_live, settings.live_window, settings.suggestion})
        Assert.Equal("mine", settings.customlayout)
    End Sub
End Class
