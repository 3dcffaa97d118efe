Imports System.IO
Imports System.Windows.Forms
Imports Rodali
Imports Xunit

' The toolbar's buttons and menus, on the toolbar main shows at start.
Public Class ToolbarTests
    Implements IDisposable

    ReadOnly settings As Rodali.My.MySettings = Rodali.My.MySettings.Default
    ReadOnly m As main = Rodali.My.MyProject.Forms.main
    ReadOnly dir As String = WorkIn("Rodali Layouts")

    Sub New()
        m.Show()
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        m.shortcutkey.Dispose()
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub

    Shared Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).SingleOrDefault()
    End Function

    Shared Sub Click(c As Control)
        CallPrivate(c, "OnClick", EventArgs.Empty)
    End Sub

    Shared Sub Xdotool(args As String)
        Process.Start("xdotool", args).WaitForExit()
        RodaliTests.Pump()
    End Sub

    <Fact>
    Sub The_key_button_opens_the_chart_of_the_chosen_layout()
        settings.phonetic_live = True
        Click(m.PictureBox8)
        Assert.NotNull(Opened(Of phnLayoutForm)())
        settings.phonetic_live = False
        settings.inscript_live = True
        Click(m.PictureBox8)
        Assert.NotNull(Opened(Of inscLayoutForm)())
        ' The layout Keyboard Settings chose, before any switch.
        RodaliTests.SaveLayout("mine", "a=x", "b=y")
        settings.inscript_live = False
        settings.custom_live = True
        settings.customlayout = "mine"
        Click(m.PictureBox8)
        Dim grid = Opened(Of customLayout)().DataGridView1
        Assert.Equal({"a", "x", "b", "y"}, grid.Rows.Cast(Of DataGridViewRow).SelectMany(Function(r) {r.Cells("Roman_char").Value, r.Cells("Assamese_char").Value}))
        Assert.True(grid.ReadOnly)
    End Sub

    <Fact>
    Sub Credits_and_About_open_and_About_tells_the_version()
        Click(m.PictureBox6)
        Assert.NotNull(Opened(Of credits)())
        m.AboutToolStripMenuItem.PerformClick()
        Dim about = Opened(Of AboutBox)()
        ' My.Application.Info describes the program that runs: the test runner here, Rodali 3.0 in bin/.
        Dim running = Reflection.Assembly.GetEntryAssembly().GetName()
        Assert.Equal("Version " & running.Version.ToString(2), about.LabelVersion.Text)
        Assert.Equal("3.0", GetType(main).Assembly.GetName().Version.ToString(2))
        about.OKButton.PerformClick()
        Assert.Null(Opened(Of AboutBox)())
    End Sub

    <Fact>
    Sub The_editor_and_the_mouse_keyboard_start_by_name_from_the_working_folder()
        For Each name In {"RodKBCustomizer", "MouseClick"}
            File.WriteAllText(Path.Combine(dir, name), "#!/bin/sh" & vbLf & "touch started-" & name & vbLf)
            Process.Start("chmod", "+x " & name).WaitForExit()
        Next
        m.CustomizeKeyboardToolStripMenuItem.PerformClick()
        Click(m.PictureBox7)
        Threading.Thread.Sleep(500)
        Assert.True(File.Exists(Path.Combine(dir, "started-RodKBCustomizer")))
        Assert.True(File.Exists(Path.Combine(dir, "started-MouseClick")))
    End Sub

    Shared Function FreePort() As Integer
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Any, 0)
        l.Start()
        FreePort = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
    End Function

    <Theory>
    <InlineData("dictionary/dbversion.txt", "Your Dictionary is currently up-to-date.Please check later.", "A new version of the Dictionary is available. Do you want to update it now?")>
    <InlineData("program/proversion.txt", "This version of Rodali is currently up-to-date.Please check later.", "A new version of Rodali is available. Do you want to download it now?")>
    Sub An_update_check_compares_the_stand_in_server_s_version_with_300(file As String, upToDate As String, question As String)
        Dim check = If(file.StartsWith("dictionary"), m.CheckForDictionaryUpdateToolStripMenuItem, m.CheckForProgramToolStripMenuItem)
        ' The stand-in's files, as the build copies them, served as the README says.
        Dim served = Path.Combine(dir, "updates")
        Dim copied = Path.Combine(Path.GetDirectoryName(GetType(ToolbarTests).Assembly.Location), "updates")
        For Each f In Directory.GetFiles(copied, "*.txt", SearchOption.AllDirectories)
            Dim target = Path.Combine(served, f.Substring(copied.Length + 1))
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            IO.File.Copy(f, target)
        Next
        Dim port = FreePort()
        settings("update_server") = "http://localhost:" & port & "/"
        Dim server = Process.Start(New ProcessStartInfo("python3", "-m http.server " & port & " --directory """ & served & """") With {.UseShellExecute = False, .RedirectStandardError = True})
        Try
            For i = 1 To 100
                Try
                    Using c As New Net.Sockets.TcpClient("localhost", port)
                    End Using
                    Exit For
                Catch ex As Net.Sockets.SocketException
                    Threading.Thread.Sleep(100)
                End Try
            Next
            Assert.Equal(upToDate, MessageOf(Sub() check.PerformClick()))
            IO.File.WriteAllText(Path.Combine(served, file), "301")
            ' Answered No, the question is all that happens.
            Assert.Equal(question, MessageOf(Sub() check.PerformClick(), DialogResult.No))
            server.Kill()
            server.WaitForExit()
            Assert.Equal("Couldnot Connect to the Server. Check Your Internet Connection", MessageOf(Sub() check.PerformClick()))
        Finally
            If Not server.HasExited Then server.Kill()
        End Try
    End Sub

    <Fact>
    Sub The_grabbed_point_of_the_grip_stays_under_the_pointer_when_dragged()
        RodaliTests.Pump()
        Dim start = m.Location
        Dim x = m.Left + 30, y = m.Top + 15
        Xdotool("mousemove " & x & " " & y & " mousedown 1")
        Xdotool("mousemove " & (x + 50) & " " & (y + 50))
        Assert.Equal(New Drawing.Point(start.X + 50, start.Y + 50), m.Location)
        Xdotool("mousemove " & (x + 150) & " " & (y + 150))
        Xdotool("mouseup 1")
        Assert.Equal(New Drawing.Point(start.X + 150, start.Y + 150), m.Location)
    End Sub

    Shared Function Lines(program As String, args As String) As String()
        Dim p = Process.Start(New ProcessStartInfo(program, args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Return p.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    <Fact>
    Sub The_close_button_ends_Rodali()
        ' Rodali's own process, told from this one's toolbar by its new window.
        Dim before = Lines("xdotool", "search --name ""Rodali 3.0""")
        Dim exe = GetType(main).Assembly.Location
        Dim p = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False})
        Try
            Dim window As String = Nothing
            For i = 1 To 100
                window = Lines("xdotool", "search --name ""Rodali 3.0""").Except(before).FirstOrDefault()
                If window IsNot Nothing Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.NotNull(window)
            Threading.Thread.Sleep(1000)
            Assert.False(p.HasExited)
            Dim geometry = Lines("xdotool", "getwindowgeometry --shell " & window).Select(Function(l) l.Split("="c)).ToDictionary(Function(kv) kv(0), Function(kv) kv(1))
            Process.Start("xdotool", "mousemove " & (CInt(geometry("X")) + 422) & " " & (CInt(geometry("Y")) + 24) & " click 1").WaitForExit()
            Assert.True(p.WaitForExit(10000))
        Finally
            If Not p.HasExited Then p.Kill()
        End Try
    End Sub
End Class
