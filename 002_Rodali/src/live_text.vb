' A floating window that follows the user's foreground application and lists word suggestions for
' the romanized text held in Label1, drawn from a local SQLite database. Load decrypts the SQL
' fragments, opens the shared connection and runs one setup command. Timer1_Tick then decides
' whether the window is shown and calls one of three generate_pattern methods, depending on which
' live input setting is on. Those methods fill ListBox1 and clear gen_pat, so later ticks skip the
' rebuild. Double-clicking a suggestion returns focus to the target window, erases the typed
' characters with backspaces and sends the chosen word.
Imports System.Runtime.InteropServices
Imports System.Data.SQLite
Public Class live_text
    ''' <summary>
    ''' Supplies the active process name, caret tracking and window placement used by the timer.
    ''' </summary>
    Dim ctrl As New form_controller
    ''' <summary>
    ''' Opened once in Load and shared by every generator, each of which creates its own command
    ''' from it. It is disposed only when the form is disposed.
    ''' </summary>
    Dim cons As New SQLiteConnection
    Dim cmd As New SQLiteCommand
    Dim cmd1 As New SQLiteCommand
    Dim sql As String
    Dim reader, reader1 As SQLiteDataReader
    ''' <summary>
    ''' si holds the text being looked up, tblName is chosen per query between two decrypted names,
    ''' and its_kaar holds a vowel sign for the phonetic list.
    ''' </summary>
    Public si, si2, tblName, its_kaar As String
    Public rowcount As Integer
    ''' <summary>
    ''' sPosition is the mouse-down point inside PictureBox1, used as the anchor when dragging the
    ''' window.
    ''' </summary>
    Public predict_track As Boolean = False : Dim sPosition As New Point
    ''' <summary>
    ''' While True, the next tick clears and rebuilds the list. A generator sets it False as soon as
    ''' it adds any item, so an empty result keeps it True and the lookup repeats each tick.
    ''' </summary>
    Public gen_pat As Boolean = True
    Private Declare Function SetForegroundWindow Lib "user32.dll" (ByVal hWnd As IntPtr) As Boolean
    Private Declare Function GetForegroundWindow Lib "user32.dll" () As IntPtr
    Dim sqlt() As String = {"JKY0S+or7jboRyf1u2XZD8p9Wjnr23V6", _
                                "ZrwOP6whiUIkWZl7iAWF2WG08b5LUEgy73Gvjuc8gE4wLPQT13/NLU575AQfjjDjm40p9S2svfAL/Ac+N6z0BQ=="}
    Dim sqlt_ins() As String = {"JKY0S+or7jZDUbxGJcE+NzenbSRCROREz8R6obEFDYk=", _
                                "JKY0S+or7jZ4FIvOMqNKB6nkFn3AczwK", _
                                "KnrqopaUjOLE1tsJkgskQBUygYhv9qHaPFTVWUdYRSPa2sgCwYmVhYwYk3JnLYyiBCAQSMet3xM="
                                }
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
    End Sub
    ''' <summary>
    ''' The timer is stopped before the connection is disposed so that no tick can query a disposed
    ''' connection.
    ''' </summary>
    Private Sub live_text_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Timer1.Enabled = False
        cons.Dispose()
    End Sub
    Private Sub live_text_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
    End Sub
    Private Sub live_text_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Decryption overwrites the array entries. Running Load twice on one instance would
        ' decrypt already plain text.
        sqlt(0) = Crypto.Decrypt(sqlt(0), "ঋক্ষকঅ")
        sqlt(1) = Crypto.Decrypt(sqlt(1), "ঋক্ষকঅ")
        sqlt_ins(0) = Crypto.Decrypt(sqlt_ins(0), "ঋক্ষকঅ")
        sqlt_ins(1) = Crypto.Decrypt(sqlt_ins(1), "ঋক্ষকঅ")
        sqlt_ins(2) = Crypto.Decrypt(sqlt_ins(2), "ঋক্ষকঅ")
        ' Starts at the top-right corner of the primary screen.
        Me.Location = New Point(Screen.PrimaryScreen.Bounds.Right - Me.Width, 0)
        ListBox1.Height = suggestion.max * ListBox1.ItemHeight
        Dim userPath As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData)
        userPath = userPath + Crypto.Decrypt("yFdX0dOTXrQpNN2wZRsRQpGIr9F2/jsN", "ঋক্ষকঅ")
        ' The connection string is built from decrypted text around the user's local application
        ' data folder path.
        cons.ConnectionString = Crypto.Decrypt("cIn0EF4jrVcH1l+JvYlRYw==", "ঋক্ষকঅ") + userPath + Crypto.Decrypt("aK2KZSWrzCdXBKgZNH7jt7/zlOhUA/KH41Cbx++M6p8trs2MkMUSLpx6J2Aef7sS", "ঋক্ষকঅ")
        cons.Open()
        cmd = cons.CreateCommand()
        ' Runs once at load, before any suggestion query uses the connection.
        cmd.CommandText = Crypto.Decrypt("jPPCgW2FrXmXpmOn5B3Np1eHqsZmMc3QrCWyRA331qA=", "ঋক্ষকঅ")
        cmd.ExecuteNonQuery()
        cmd.Dispose()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If My.Settings.live_window = True Then
            ' Nothing is done while this window itself is in front, so clicking the list does not
            ' hide or move it.
            If Not GetForegroundWindow() = Me.Handle Then
                Dim active As String = ctrl.GetActiveProces()
                ' The window is hidden when the foreground process name contains "explorer" or
                ' cannot be read.
                If active.ToLower.Contains("explorer") Or active = String.Empty Then
                    Me.Visible = False
                Else
                    ' The window follows the caret only while unpinned (EN_PIN False).
                    If EN_PIN = False Then
                        ctrl.EvaluateCaretPosition()
                        ctrl.AdjustUI(Me)
                    End If
                    Me.Visible = True
                End If
                If My.Settings.suggestion = True Then
                    si = Label1.Text

                    ' Blank or single-space text clears the list and restores its height, then
                    ' leaves before any lookup.
                    If si = " " Or si = "" Then
                        ListBox1.Items.Clear()
                        ListBox1.Height = suggestion.max * ListBox1.ItemHeight
                        Exit Sub
                    Else
                        If si.Length >= 1 Then
                            ListBox1.Visible = True
                            If gen_pat = True Then
                                ListBox1.Items.Clear()
                                If My.Settings.phonetic_live Then
                                    ' Text containing any of these characters is not looked up
                                    ' phonetically.
                                    If Not (si.Contains("%") Or si.Contains("&") Or si.Contains("*") Or si.Contains(",") Or si.Contains("?")) Then
                                        generate_patternNew()
                                    End If
                                ElseIf My.Settings.inscript_live Then
                                    generate_patternInsc()
                                ElseIf My.Settings.custom_live Then
                                    generate_patternCust()
                                End If
                            End If
                        End If
                    End If
                Else
                    ListBox1.Visible = False
                End If
            End If
        ElseIf My.Settings.live_window = False Then
            Timer1.Enabled = False
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Adds a matching vowel sign first, then database matches found by the soundex code of the
    ''' converted text.
    ''' </summary>
    Sub generate_patternNew()
        cmd = cons.CreateCommand()
        its_kaar = ""
        ' The F11 flag picks which of the two tables is queried.
        If phonetic_char.pressedF11 Then
            tblName = Crypto.Decrypt("F6M36Zy/iHvPxHqhsQUNiQ==", "ঋক্ষকঅ")
        Else
            tblName = Crypto.Decrypt("rt+swuPauGKqwfbzrNax5Q==", "ঋক্ষকঅ")
        End If
        ' For example, si "ii" adds "ী" at the top of the list, before any database rows.
        If si = "e" Then
            its_kaar = "ে"
        ElseIf si = "i" Then
            its_kaar = "ি"
        ElseIf si = "ii" Then
            its_kaar = "ী"
        ElseIf si = "u" Then
            its_kaar = "ু"
        ElseIf si = "uu" Then
            its_kaar = "ূ"
        ElseIf si = "aa" Then
            its_kaar = "া"
        ElseIf si = "o" Then
            its_kaar = "ো"
        ElseIf si = "ou" Then
            its_kaar = "ৌ"
        ElseIf si = "oi" Then
            its_kaar = "ৈ"
        ElseIf si = "rri" Then
            its_kaar = "ৃ"
        End If
        If Not its_kaar = "" Then
            ListBox1.Items.Add(its_kaar)
            gen_pat = False
        End If
        ' The phonetic conversion of si is turned into a soundex code with "%" appended and bound
        ' to @query. Each row is shown as column 0, a space, then column 1.
        Dim enc_sdx As String = AxomSoundex.getSoundexCode(phonetic_word.eng2assam(si)) + "%"
        cmd.CommandText = sqlt(0) + tblName + sqlt(1)
        cmd.Parameters.AddWithValue("@query", enc_sdx)
        cmd.CommandType = CommandType.Text
        reader = cmd.ExecuteReader
        If (reader.HasRows) Then
            While reader.Read()
                ListBox1.Items.Add(reader.GetString(0) + " " + reader.GetString(1))
                gen_pat = False
            End While
        End If
        reader.Close()
        cmd.Dispose()
        ' Height is capped at eight rows. For example, max 5 gives 5 × ItemHeight, while max 12
        ' gives 8 × ItemHeight.
        If suggestion.max < 8 Then
            ListBox1.Height = suggestion.max * ListBox1.ItemHeight
        Else
            ListBox1.Height = ListBox1.ItemHeight * 8
        End If
    End Sub
    ''' <summary>
    ''' Same flow as generate_patternNew, but it uses the inscript conversion, has no vowel-sign
    ''' step and takes its prefix from sqlt_ins(0).
    ''' </summary>
    Sub generate_patternInsc()
        cmd = cons.CreateCommand()
        If insc_char.pressedF11 Then
            tblName = Crypto.Decrypt("F6M36Zy/iHvPxHqhsQUNiQ==", "ঋক্ষকঅ")
        Else
            tblName = Crypto.Decrypt("rt+swuPauGKqwfbzrNax5Q==", "ঋক্ষকঅ")
        End If
        Dim enc_sdx As String = AxomSoundex.getSoundexCode(insc_word.eng2assam(si)) + "%"
        cmd.CommandText = sqlt_ins(0) + tblName + sqlt(1)
        cmd.Parameters.AddWithValue("@query", enc_sdx)
        cmd.CommandType = CommandType.Text
        reader = cmd.ExecuteReader
        If (reader.HasRows) Then
            While reader.Read()
                ListBox1.Items.Add(reader.GetString(0) + " " + reader.GetString(1))
                gen_pat = False
            End While
        End If
        reader.Close()
        cmd.Dispose()
        If suggestion.max < 8 Then
            ListBox1.Height = suggestion.max * ListBox1.ItemHeight
        Else
            ListBox1.Height = ListBox1.ItemHeight * 8
        End If
    End Sub
    ''' <summary>
    ''' Matches the converted text directly, with no soundex step, and lists only column 0 of each
    ''' row.
    ''' </summary>
    Sub generate_patternCust()
        cmd1 = cons.CreateCommand
        cmd = cons.CreateCommand()
        si = si + "%"
        If cust_char.pressedF11 Then
            tblName = Crypto.Decrypt("F6M36Zy/iHvPxHqhsQUNiQ==", "ঋক্ষকঅ")
        Else
            tblName = Crypto.Decrypt("rt+swuPauGKqwfbzrNax5Q==", "ঋক্ষকঅ")
        End If
        ' si is reassigned from Label1.Text here, so after this call the shared field carries a
        ' trailing "%".
        si = cust_word.eng2assam(Label1.Text) + "%"
        cmd.CommandText = sqlt_ins(1) + tblName + sqlt_ins(2)
        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("@er", si)
        reader = cmd.ExecuteReader
        While reader.Read()
            ListBox1.Items.Add(reader.GetString(0))
            gen_pat = False
        End While
        reader.Close()
        cmd.Dispose()
        If suggestion.max < 8 Then
            ListBox1.Height = suggestion.max * ListBox1.ItemHeight
        Else
            ListBox1.Height = ListBox1.ItemHeight * 8
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        sPosition = e.Location
    End Sub

    Private Sub PictureBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
    End Sub

    ''' <summary>
    ''' While the left button is held, the window moves by the cursor's offset from the mouse-down
    ''' point.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Left = Me.Left + (e.Location.X - sPosition.X)
            Me.Top = Me.Top + (e.Location.Y - sPosition.Y)
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
    End Sub

    ''' <summary>
    ''' Records the selected index in suggestion.max_list and shows a hint.
    ''' </summary>
    Private Sub ListBox1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseClick
        If suggestion.max > 0 Then
            suggestion.max_list = ListBox1.SelectedIndex
            ToolTip1.Show("Double Click to choose this word", PictureBox1)
        End If
    End Sub

    Private Sub ListBox1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDoubleClick
        ' Focus goes back to the target window first, so the following SendKeys reach it rather
        ' than this form.
        make_me_inactive()
        If suggestion.max > 0 AndAlso ListBox1.SelectedItem IsNot Nothing Then
            Dim ls As String
            If My.Settings.phonetic_live = True Then
                ' The backspace count is the length of the converted text, not the romanized
                ' label. For example, a label that converts to three characters sends three
                ' backspaces. The di_live flag is set before each one.
                Dim sstr As Integer = phonetic_word.eng2assam(Label1.Text).Length
                For cn As Integer = 1 To sstr
                    phonetic_char.di_live = True
                    SendKeys.Send("{BS}")
                Next
            ElseIf My.Settings.inscript_live = True Then
                Dim sstr As String = insc_word.eng2assam(Label1.Text)
                ' unblock stays set while keys are sent and is cleared at the end of the handler.
                insc_char.unblock = True
                For cn As Integer = 1 To sstr.Length
                    insc_char.di_live = True
                    SendKeys.Send("{BS}")
                Next
            ElseIf My.Settings.custom_live = True Then
                Dim sstr As String = cust_word.eng2assam(Label1.Text)
                cust_char.unblock = True
                For cn As Integer = 1 To sstr.Length
                    insc_char.di_live = True
                    SendKeys.Send("{BS}")
                Next
            End If

            ' For items with a space, only the text before the last space is sent. For example,
            ' "ABC XYZ" sends "ABC".
            If ListBox1.SelectedItem.ToString.Contains(" ") Then
                SendKeys.Send(ListBox1.SelectedItem.ToString.Substring(0, ListBox1.SelectedItem.ToString.LastIndexOf(" ")))
                ls = ListBox1.SelectedItem.ToString.Substring(0, ListBox1.SelectedItem.ToString.LastIndexOf(" "))
            Else
                SendKeys.Send(ListBox1.SelectedItem.ToString)
                ls = ListBox1.SelectedItem.ToString
            End If
            ' The phonetic mode passes the chosen word to cus_init. The other two modes clear the
            ' label and the list.
            If My.Settings.phonetic_live Then
                phonetic_char.cus_init(ls)
            ElseIf My.Settings.inscript_live = True Then
                Label1.Text = ""
                ListBox1.Items.Clear()
            ElseIf My.Settings.custom_live = True Then
                Label1.Text = ""
                ListBox1.Items.Clear()
            End If
        End If
        ' Both flags are cleared even when nothing was selected.
        insc_char.unblock = False
        cust_char.unblock = False
    End Sub

    Private Sub Label1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.TextChanged
    End Sub

    Public Sub make_me_inactive()
        ' Does nothing when no target window has been recorded.
        If Not form_controller.target_window = IntPtr.Zero Then
            SetForegroundWindow(form_controller.target_window)

        End If
    End Sub

    Private Sub ToolTip1_Popup(ByVal sender As Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup

    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click

    End Sub
    ''' <summary>
    ''' Starts pinned, so the window stays where Load placed it until the user unpins it.
    ''' </summary>
    Public EN_PIN As Boolean = True
    ''' <summary>
    ''' Each press toggles the pinned state and swaps the icon to match.
    ''' </summary>
    Private Sub PictureBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseDown
        If EN_PIN = False Then
            PictureBox2.Image = My.Resources.pin
            sPosition = e.Location
            EN_PIN = True
        Else
            PictureBox2.Image = My.Resources.Unpin
            EN_PIN = False
        End If
    End Sub

    Private Sub PictureBox2_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.MouseHover
        If EN_PIN = False Then
            ToolTip2.Show("Pin", PictureBox2)
        Else
            ToolTip2.Show("Unpin", PictureBox2)
        End If
    End Sub
    Private Sub PictureBox2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.MouseLeave
        ' Shows an empty tip when the pointer leaves.
        ToolTip2.Show("", PictureBox2)
    End Sub



    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click

    End Sub

    Private Sub PictureBox3_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.MouseHover
        ToolTip3.Show("Close", PictureBox3)
    End Sub

    Private Sub PictureBox3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.MouseLeave
        ToolTip3.Show("", PictureBox3)
    End Sub

    ''' <summary>
    ''' The window closes, which stops the timer through FormClosed, and the setting is cleared so
    ''' the live window stays off.
    ''' </summary>
    Private Sub PictureBox3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseDown
        Me.Close()
        My.Settings.live_window = False
    End Sub

End Class
