' Runs the floating toolbar window of the program: it places itself at the top of the primary
' screen, can be dragged by its body or by PictureBox9, and swaps each picture button's image on
' hover and leave. Its core is switchWritingMode, reached from PictureBox2 or from Ctrl+Space
' through a global keyboard hook. It flips EN_DI and creates exactly one of phonetic_char,
' insc_char or cust_char according to the live settings, then disposes the others' m_Hook. The
' custom path first loads a layout file into ds and exposes it as the sorted view dv, and each
' path shows or closes live_text to match the settings.
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.IO
Imports Microsoft.Win32

Public Class main
    ''' <summary>
    ''' Reader for the custom layout file, opened and closed within each switch to the custom path.
    ''' </summary>
    Dim xmlFile As Xml.XmlReader
    ''' <summary>
    ''' Holds the tables read from the custom layout file; it is cleared and refilled on each switch
    ''' into the custom path.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Public view over the first table of ds, sorted by Roman_char; it is replaced on each custom
    ''' load.
    ''' </summary>
    Public dv As DataView


    ''' <summary>
    ''' Only one of ph, insc and cust is created per switch; after a switch on, the two not chosen
    ''' are Nothing, and after a switch off all three are.
    ''' </summary>
    Dim ph As phonetic_char
    Dim insc As insc_char
    Dim cust As cust_char
    ''' <summary>
    ''' Offset from the grab point to the form's top-left corner, stored as negated client
    ''' coordinates so that MouseMove can add it to the cursor's screen position.
    ''' </summary>
    Private mouse_offset As Point
    ''' <summary>
    ''' WithEvents lets the Handles clause below attach to KeyDown; the shortcut works while other
    ''' windows have focus.
    ''' </summary>
    Public WithEvents shortcutkey As New ax.KeyboardLowLevelHook

    ''' <summary>
    ''' Ctrl+Space toggles the writing mode. The key is marked handled before the switch, and other
    ''' keys are left untouched.
    ''' </summary>
    Private Sub shortcutkey_KeyDown(sender As Object, e As KeyEventArgs) Handles shortcutkey.KeyDown
        If e.Control Then
            If (e.KeyCode = Keys.Space) Then
                e.Handled = True
                Me.switchWritingMode()
            End If
        End If
    End Sub

    ''' <summary>
    ''' False means English mode, with the eng icon; True means the input object chosen in
    ''' switchWritingMode is active.
    ''' </summary>
    Public EN_DI As Boolean = False

    Private Sub main_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim x_pos As Integer
        Dim y_pos As Integer


        y_pos = 0
        ' Centre of the working area minus the full form width, so the form sits just left of
        ' centre. Example: width 1920 and form width 400 give 960 - 400 = 560. The Double from "/"
        ' is rounded into the Integer.
        x_pos = (Screen.PrimaryScreen.WorkingArea.Width) / 2 - Me.Width

        Me.Location = New Drawing.Point(x_pos, y_pos)

        ' Starts in English mode, so the language button shows the eng image.
        If EN_DI = False Then

            PictureBox2.Image = My.Resources.eng

        End If

    End Sub

    Private Sub main_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        ' Example: a press at client point (10,5) stores (-10,-5), so a cursor later at screen
        ' (500,300) puts the form at (490,295) and keeps the grab point under the cursor.
        mouse_offset = New Point(-e.X, -e.Y)

    End Sub

    Private Sub main_MouseHover(sender As Object, e As EventArgs) Handles Me.MouseHover

    End Sub

    Private Sub main_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave

    End Sub

    ''' <summary>
    ''' The End statement stops the whole process at once, without raising the forms' closing
    ''' events.
    ''' </summary>
    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        End
    End Sub

    ''' <summary>
    ''' Moves only while the left button is held, using the offset saved in main_MouseDown.
    ''' </summary>
    Private Sub main_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If e.Button = MouseButtons.Left Then
            Dim mouse_pos As Point = Control.MousePosition
            mouse_pos.Offset(mouse_offset.X, mouse_offset.Y)
            Location = mouse_pos
        End If

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Opens the settings menu at the cursor, converted to PictureBox1's client coordinates.
        ContextMenuStrip1.Show(PictureBox1, PictureBox1.PointToClient(Cursor.Position))
    End Sub

    Private Sub PictureBox3_MouseHover(sender As Object, e As EventArgs) Handles PictureBox3.MouseHover

        PictureBox3.Image = My.Resources.x_h

    End Sub

    Private Sub PictureBox3_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox3.MouseLeave

        PictureBox3.Image = My.Resources.x

    End Sub

    Private Sub PictureBox1_MouseClick(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseClick


    End Sub

    Private Sub PictureBox1_MouseHover(sender As Object, e As EventArgs) Handles PictureBox1.MouseHover

        PictureBox1.Image = My.Resources.sett_h
        Return

    End Sub

    Private Sub PictureBox1_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox1.MouseLeave

        PictureBox1.Image = My.Resources.sett

    End Sub

    Private Sub main_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
    End Sub

    Private Sub main_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
    End Sub

    Private Sub PictureBox9_Click(sender As Object, e As EventArgs) Handles PictureBox9.Click

    End Sub

    Private Sub PictureBox9_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox9.MouseDown
        ' The picture box's own Left/Top are subtracted so the offset is relative to the form, not
        ' the box. Example: a box at (20,4) clicked at (3,2) gives (-23,-6).
        mouse_offset = New Point(-e.X - PictureBox9.Left, -e.Y - PictureBox9.Top)

    End Sub

    Private Sub PictureBox9_MouseHover(sender As Object, e As EventArgs) Handles PictureBox9.MouseHover
        ToolTip1.SetToolTip(PictureBox9, "Drag to move the window")
    End Sub

    ''' <summary>
    ''' Shares mouse_offset with the form's drag, so dragging the box or the form moves the window
    ''' the same way.
    ''' </summary>
    Private Sub PictureBox9_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox9.MouseMove
        If e.Button = MouseButtons.Left Then
            Dim mouse_pos As Point = Control.MousePosition()
            mouse_pos.Offset(mouse_offset.X, mouse_offset.Y)
            Location = mouse_pos
        End If

    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        switchWritingMode()
    End Sub

    Private Sub PictureBox2_MouseHover(sender As Object, e As EventArgs) Handles PictureBox2.MouseHover
        ' The hover image shows the mode a click would switch to: ass_h while in English, eng_h
        ' otherwise. The leave handler restores the image of the current mode.
        If EN_DI = False Then
            PictureBox2.Image = My.Resources.ass_h
        Else
            PictureBox2.Image = My.Resources.eng_h
        End If


        ToolTip1.SetToolTip(PictureBox2, "Click to Switch Language(Keyboard Shortcut: Ctrl+Space)")
    End Sub

    Private Sub PictureBox2_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox2.MouseLeave
        If EN_DI = True Then
            PictureBox2.Image = My.Resources.ass
        Else
            PictureBox2.Image = My.Resources.eng
        End If
    End Sub

    Private Sub PictureBox8_Click(sender As Object, e As EventArgs) Handles PictureBox8.Click


        ' Opens the layout form for the first live setting in the order phonetic, inscript,
        ' custom, and opens nothing if none is set.
        If My.Settings.phonetic_live = True Then
            phnLayoutForm.Show()
            Return
        End If


        If My.Settings.inscript_live = True Then
            inscLayoutForm.Show()
            Return
        End If


        If My.Settings.custom_live = True Then
            customLayout.Show()
            Return
        End If

    End Sub


    Private Sub PictureBox8_MouseHover(sender As Object, e As EventArgs) Handles PictureBox8.MouseHover
        PictureBox8.Image = My.Resources.key_h
    End Sub

    Private Sub PictureBox8_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox8.MouseLeave
        PictureBox8.Image = My.Resources.key
    End Sub


    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click

        ' Starts a separate program by the file name "MouseClick" in a normal window; it is
        ' resolved like a shell command.
        Dim startInfo As New ProcessStartInfo()
        startInfo.FileName = "MouseClick"
        startInfo.WindowStyle = ProcessWindowStyle.Normal
        System.Diagnostics.Process.Start(startInfo)

    End Sub

    Private Sub PictureBox7_MouseHover(sender As Object, e As EventArgs) Handles PictureBox7.MouseHover
        PictureBox7.Image = My.Resources.mouse_h
    End Sub

    Private Sub PictureBox7_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox7.MouseLeave
        PictureBox7.Image = My.Resources.mouse
    End Sub

    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        credits.Show()
    End Sub

    Private Sub PictureBox6_MouseHover(sender As Object, e As EventArgs) Handles PictureBox6.MouseHover
        PictureBox6.Image = My.Resources.people_h
    End Sub

    Private Sub PictureBox6_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox6.MouseLeave
        PictureBox6.Image = My.Resources.people
    End Sub

    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        ContextMenuStrip2.Show(PictureBox5, PictureBox5.PointToClient(Cursor.Position))
    End Sub

    Private Sub PictureBox5_MouseHover(sender As Object, e As EventArgs) Handles PictureBox5.MouseHover
        PictureBox5.Image = My.Resources.help_h
    End Sub

    Private Sub PictureBox5_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox5.MouseLeave
        PictureBox5.Image = My.Resources.help
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub PictureBox4_MouseHover(sender As Object, e As EventArgs) Handles PictureBox4.MouseHover
        PictureBox4.Image = My.Resources.min_h
    End Sub

    Private Sub PictureBox4_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox4.MouseLeave
        PictureBox4.Image = My.Resources.min
    End Sub

    ''' <summary>
    ''' Toggles EN_DI. Switching on picks one input object by setting priority: phonetic, then
    ''' inscript, then custom. It creates the object, calls that class's shared Init method, and
    ''' disposes the other two hooks. If none of the three settings is set, the flag and icon still
    ''' flip, but no object is created. Switching off disposes every hook and closes live_text.
    ''' </summary>
    Sub switchWritingMode()



        If EN_DI = False Then


            EN_DI = True
            PictureBox2.Image = My.Resources.ass

            ' Each of the three branches repeats one pattern: create the object, run its
            ' initializer, dispose the other hooks, then show or close live_text.
            If My.Settings.phonetic_live = True Then


                ph = New phonetic_char()

                phonetic_char.Init()

                If Not insc Is Nothing Then
                    insc.m_Hook.Dispose()
                    insc = Nothing
                End If

                If Not cust Is Nothing Then
                    cust.m_Hook.Dispose()
                    cust = Nothing
                End If

                ' With live_window on, live_text is shown and its suggestion list follows
                ' My.Settings.suggestion; otherwise the window is closed if open.
                If My.Settings.live_window = True Then

                    live_text.Show()
                    'usage of if

                    If My.Settings.suggestion = True Then
                        live_text.ListBox1.Visible = True
                    ElseIf My.Settings.suggestion = False Then
                        live_text.ListBox1.Visible = False
                    End If

                Else

                    ' Compares against the stored My.Forms instance instead of the live_text
                    ' property, so no new default instance is created. Close runs only when the
                    ' window is actually open.
                    For Each f As Object In My.Application.OpenForms
                        If f Is My.Forms.m_live_text Then
                            live_text.Close()
                            Exit For
                        End If
                    Next
                End If


            ElseIf My.Settings.inscript_live = True Then

                insc = New insc_char()
                insc_char.Init2()

                If Not ph Is Nothing Then
                    ph.m_Hook.Dispose()
                    ph = Nothing
                End If

                If Not cust Is Nothing Then
                    cust.m_Hook.Dispose()
                    cust = Nothing
                End If

                If My.Settings.live_window = True Then

                    live_text.Show()
                    'usage of if

                    If My.Settings.suggestion = True Then
                        live_text.ListBox1.Visible = True
                    ElseIf My.Settings.suggestion = False Then
                        live_text.ListBox1.Visible = False
                    End If

                Else

                    For Each f As Object In My.Application.OpenForms
                        If f Is My.Forms.m_live_text Then
                            live_text.Close()
                            Exit For
                        End If
                    Next
                End If

            ElseIf My.Settings.custom_live = True Then

                ' Clear empties the rows of existing tables, so a second load does not append to
                ' the previous layout's rows.
                ds.Clear()

                ' The path is relative to the current working directory, for example "Rodali
                ' Layouts/<customlayout>.kblt".
                xmlFile = Xml.XmlReader.Create("Rodali Layouts/" & My.Settings.customlayout & ".kblt", New Xml.XmlReaderSettings())

                Try
                    ds.ReadXml(xmlFile)
                Finally
                    xmlFile.Close()
                End Try
                ' Case-sensitive comparison makes "a" and "A" different Roman_char keys when the
                ' view is sorted or searched.
                ds.CaseSensitive = True

                ' Assumes the file produced at least one table; Tables(0) is its first one.
                dv = New DataView(ds.Tables(0))

                ' Sorting on Roman_char lets callers look up rows by that column through dv.
                dv.Sort = "Roman_char"

                ' The hook object is created only after dv is ready.
                cust = New cust_char()
                cust_char.Init3()

                If Not insc Is Nothing Then
                    insc.m_Hook.Dispose()
                    insc = Nothing
                End If

                If Not ph Is Nothing Then
                    ph.m_Hook.Dispose()
                    ph = Nothing
                End If

                If My.Settings.live_window = True Then

                    live_text.Show()
                    'usage of if

                    If My.Settings.suggestion = True Then
                        live_text.ListBox1.Visible = True
                    ElseIf My.Settings.suggestion = False Then
                        live_text.ListBox1.Visible = False
                    End If

                Else

                    For Each f As Object In My.Application.OpenForms
                        If f Is My.Forms.m_live_text Then
                            live_text.Close()
                            Exit For
                        End If
                    Next
                End If
            End If
        ElseIf EN_DI = True Then
            EN_DI = False
            PictureBox2.Image = My.Resources.eng

            If Not ph Is Nothing Then
                ph.m_Hook.Dispose()
                ph = Nothing
            End If

            If Not insc Is Nothing Then
                insc.m_Hook.Dispose()
                insc = Nothing
            End If

            If Not cust Is Nothing Then
                cust.m_Hook.Dispose()
                cust = Nothing
            End If

            ' Closes live_text only if it is open, using the same check as the on-branches.
            For Each f As Object In My.Application.OpenForms
                If f Is My.Forms.m_live_text Then
                    live_text.Close()
                    Exit For
                End If
            Next
        End If


    End Sub


    Private Sub KeyboardSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KeyboardSettingsToolStripMenuItem.Click
        preference.Show()
    End Sub

    Private Sub ToolTip1_Popup(sender As Object, e As PopupEventArgs) Handles ToolTip1.Popup

    End Sub

    Private Sub ReportErrorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReportErrorToolStripMenuItem.Click
        ' Opens a web page in the default browser through the shell.
        System.Diagnostics.Process.Start("https://forms.example/report-error")
    End Sub

    Private Sub ContextMenuStrip1_MouseHover(sender As Object, e As EventArgs) Handles ContextMenuStrip1.MouseHover

    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub

    Private Sub CheckForDictionaryUpdateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckForDictionaryUpdateToolStripMenuItem.Click
        ' Checks the dictionary version on demand from the menu.
        autoupdate.manualcheckdbversion()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox.Show()
    End Sub

    Private Sub CustomizeKeyboardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CustomizeKeyboardToolStripMenuItem.Click
        Dim startInfo As New ProcessStartInfo()
        ' Starts the separate layout customizer program by file name, the same way PictureBox7
        ' starts its program.
        startInfo.FileName = "RodKBCustomizer"
        startInfo.WindowStyle = ProcessWindowStyle.Normal
        System.Diagnostics.Process.Start(startInfo)

    End Sub

    Private Sub CheckForProgramToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckForProgramToolStripMenuItem.Click
        autoupdate.checkProgramVersion()
    End Sub

    Private Sub JoinSupportForumToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JoinSupportForumToolStripMenuItem.Click
        System.Diagnostics.Process.Start("https://community.example/support-forum")
    End Sub

    Private Sub UserManualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UserManualToolStripMenuItem.Click
        System.Diagnostics.Process.Start("https://manual.example/usermanual")
    End Sub

    Private Sub SubmitMissingWordToolStripMenuItem_Click(sender As Object, e As EventArgs)
        System.Diagnostics.Process.Start("https://forms.example/missing-word")
    End Sub

    Private Sub PictureBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles PictureBox1.KeyDown

    End Sub
End Class
