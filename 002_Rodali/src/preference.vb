''' <summary>
''' Keyboard Settings: the layout (phonetic, inscript, or a custom layout from Rodali Layouts) and
''' the live window's options. OK saves them to My.Settings.
''' </summary>
Public Class preference

    Private Sub preference_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RadioButton1.Checked = My.Settings.phonetic_live
        RadioButton2.Checked = My.Settings.inscript_live
        RadioButton3.Checked = My.Settings.custom_live
        ComboBox1.Items.Clear()
        If IO.Directory.Exists("Rodali Layouts") Then
            For Each f As String In IO.Directory.GetFiles("Rodali Layouts", "*.kblt")
                ComboBox1.Items.Add(IO.Path.GetFileNameWithoutExtension(f))
            Next
        End If
        ComboBox1.SelectedItem = My.Settings.customlayout
        CheckBox1.Checked = My.Settings.live_window
        CheckBox2.Checked = My.Settings.suggestion
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If RadioButton3.Checked And ComboBox1.SelectedItem Is Nothing Then
            MsgBox("Please choose a custom layout", MsgBoxStyle.Exclamation)
            Return
        End If
        My.Settings.phonetic_live = RadioButton1.Checked
        My.Settings.inscript_live = RadioButton2.Checked
        My.Settings.custom_live = RadioButton3.Checked
        If RadioButton3.Checked Then My.Settings.customlayout = ComboBox1.SelectedItem
        My.Settings.live_window = CheckBox1.Checked
        My.Settings.suggestion = CheckBox2.Checked
        My.Settings.Save()
        Me.Close()
    End Sub
End Class
