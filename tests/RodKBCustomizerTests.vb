Imports System.Collections.ObjectModel
Imports System.IO
Imports Microsoft.VisualBasic.ApplicationServices
Imports RodKBCustomizer
Imports Xunit

Public Class RodKBCustomizerTests
    <Fact>
    Sub Start_makes_the_two_folders_beside_the_exe()
        Dim exeDir = Path.GetDirectoryName(GetType(welcome).Assembly.Location)
        For Each folder In {"Layout Images", "Rodali Layouts"}
            If Directory.Exists(Path.Combine(exeDir, folder)) Then Directory.Delete(Path.Combine(exeDir, folder), True)
        Next
        WorkIn()
        CallPrivate(New Global.My.MyApplication(), "OnStartup", New StartupEventArgs(New ReadOnlyCollection(Of String)({})))
        Assert.True(Directory.Exists(Path.Combine(exeDir, "Layout Images")))
        Assert.True(Directory.Exists(Path.Combine(exeDir, "Rodali Layouts")))
    End Sub

    <Fact>
    Sub A_second_start_says_the_editor_is_already_running()
        Dim args As New StartupNextInstanceEventArgs(New ReadOnlyCollection(Of String)({}), True)
        Assert.Equal("Rodali Layout Editor is already running",
                     MessageOf(Sub() CallPrivate(New Global.My.MyApplication(), "OnStartupNextInstance", args)))
    End Sub

    <Fact>
    Sub A_saved_layout_reopens_with_its_rows()
        WorkIn("Rodali Layouts")
        Using f As New welcome()
            f.Show()
            f.TextBox1.Text = "mine"
            f.DataGridView1.Rows.Add("k", "ক")
            f.DataGridView1.Rows.Add("K", "খ")
            f.Button2.PerformClick()
        End Using
        Using f As New welcome()
            f.Show()
            f.TextBox1.Text = "mine"
            f.Button1.PerformClick()
            ' The two keys, then the grid's row for a new key.
            Assert.Equal(3, f.DataGridView1.Rows.Count)
            Assert.Equal("K", f.DataGridView1.Rows(1).Cells(0).Value)
            Assert.Equal("খ", f.DataGridView1.Rows(1).Cells(1).Value)
        End Using
    End Sub

    <Fact>
    Sub A_blank_name_is_refused_and_nothing_is_written()
        Dim dir = WorkIn("Rodali Layouts")
        Using f As New welcome()
            f.Show()
            f.TextBox1.Text = "  "
            f.DataGridView1.Rows.Add("k", "ক")
            Assert.Equal("Please enter a name for the layout", MessageOf(Sub() f.Button2.PerformClick()))
        End Using
        Assert.Empty(Directory.GetFiles(Path.Combine(dir, "Rodali Layouts")))
    End Sub
End Class
