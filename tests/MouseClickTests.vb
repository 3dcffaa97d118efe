Imports MouseClick
Imports Xunit

Public Class MouseClickTests
    <Fact>
    Sub Opens_on_the_letters_and_Next_and_Previous_turn_the_page()
        Using f As New mouse_click()
            f.Show()
            Assert.True(f.Panel1.Visible)
            Assert.False(f.Panel2.Visible)
            Assert.NotEmpty(f.Panel1.Controls)
            f.Button1.PerformClick()
            Assert.False(f.Panel1.Visible)
            Assert.True(f.Panel2.Visible)
            Assert.Equal("<<<Previous", f.Button1.Text)
            f.Button1.PerformClick()
            Assert.True(f.Panel1.Visible)
            Assert.False(f.Panel2.Visible)
            Assert.Equal("Next>>>", f.Button1.Text)
        End Using
    End Sub

    <Fact>
    Sub Target_list_holds_what_the_desktop_reports_and_a_key_with_no_target_asks_for_one()
        Using f As New mouse_click()
            f.Show()
            CallPrivate(f.cboWindows, "OnDropDown", EventArgs.Empty)
            ' Mono reports no main window for any process, so the desktop offers no target.
            Assert.Empty(f.cboWindows.Items)
            Dim key = f.Panel1.Controls(0)
            Assert.Equal("Please select a target window", MessageOf(Sub() CallPrivate(key, "OnClick", EventArgs.Empty)))
        End Using
    End Sub
End Class
