Imports System.IO
Imports System.Windows.Forms
Imports Rodali
Imports Xunit

' The rules the typing engines rest on, through each engine's hook, where no Assamese is typed.
Public Class EngineRuleTests
    Implements IDisposable

    ReadOnly engine As phonetic_char

    Sub New()
        WorkIn()
        phonetic_char.Init()
        engine = New phonetic_char()
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        engine.m_Hook.Dispose()
        phonetic_char.unblock = False
        phonetic_char.di_live = False
        phonetic_char.pressedF11 = False
        phonetic_char.word = ""
        If phonetic_char.live_open() Then Rodali.My.MyProject.Forms.m_live_text.Dispose()
    End Sub

    ''' <summary>Sends a key down to the engine's hook as the message loop would; True if swallowed.</summary>
    Shared Function Press(e As phonetic_char, key As Keys) As Boolean
        Return e.m_Hook.PreFilterMessage(Message.Create(IntPtr.Zero, &H100, New IntPtr(key), IntPtr.Zero))
    End Function

    <Fact>
    Sub F11_toggles_the_second_dictionary_and_is_swallowed()
        Assert.True(Press(engine, Keys.F11))
        Assert.True(insc_char.pressedF11)
        Assert.True(Press(engine, Keys.F11))
        Assert.False(cust_char.pressedF11)
    End Sub

    <Fact>
    Sub A_key_is_added_to_the_word_shown_in_the_live_window_and_Back_takes_it_off()
        Dim live = Rodali.My.MyProject.Forms.live_text
        live.Show()
        live.gen_pat = False
        ' Under Xvfb SendKeys has no active window to type into, so the output goes nowhere.
        Assert.True(Press(engine, Keys.OemMinus))
        Assert.Equal("-", phonetic_char.word)
        Assert.Equal("-", live.Label1.Text)
        Assert.True(live.gen_pat)
        Assert.True(Press(engine, Keys.K))
        Assert.True(Press(engine, Keys.D1))
        Assert.Equal("-k1", phonetic_char.word)
        phonetic_char.di_live = False
        Assert.True(Press(engine, Keys.Back))
        Assert.Equal("-k", phonetic_char.word)
        Assert.Equal("-k", live.Label1.Text)
    End Sub

    <Fact>
    Sub Back_passes_when_the_live_window_sent_it_or_no_word_is_typed()
        phonetic_char.word = "k"
        phonetic_char.di_live = True
        Assert.False(Press(engine, Keys.Back))
        Assert.False(phonetic_char.di_live)
        Assert.Equal("k", phonetic_char.word)
        phonetic_char.word = ""
        Assert.False(Press(engine, Keys.Back))
    End Sub

    <Fact>
    Sub Keys_pass_unconverted_while_unblocked_and_when_typing_nothing()
        phonetic_char.unblock = True
        Assert.False(Press(engine, Keys.K))
        Assert.False(Press(engine, Keys.F11))
        phonetic_char.unblock = False
        Assert.False(Press(engine, Keys.Left))
        Assert.False(Press(engine, Keys.F5))
        Assert.Equal("", phonetic_char.word)
        Assert.False(phonetic_char.pressedF11)
    End Sub

    <Fact>
    Sub Space_Enter_and_Tab_end_the_word_and_reach_the_target()
        Dim live = Rodali.My.MyProject.Forms.live_text
        live.Show()
        For Each key In {Keys.Space, Keys.Enter, Keys.Tab}
            phonetic_char.word = "ka"
            live.Label1.Text = "ka"
            Assert.False(Press(engine, key))
            Assert.Equal("", phonetic_char.word)
            Assert.Equal("", live.Label1.Text)
        Next
    End Sub

    <Fact>
    Sub A_word_chosen_in_the_live_window_ends_the_word()
        Dim live = Rodali.My.MyProject.Forms.live_text
        live.Show()
        phonetic_char.word = "kh"
        live.Label1.Text = "kh"
        live.ListBox1.Items.Add("খবৰ")
        phonetic_word.previousChar = "h"
        phonetic_char.cus_init("খবৰ")
        Assert.Equal("", phonetic_char.word)
        Assert.Equal("", live.Label1.Text)
        Assert.Empty(live.ListBox1.Items)
        Assert.Equal("", phonetic_word.previousChar)
    End Sub

    <Fact>
    Sub The_phonetic_engine_corrects_a_listed_word_at_its_end_and_keeps_an_edited_list()
        Assert.Contains("bank=বেংক", auto_undo.ac)
        ' A whole listed word is corrected; the break key passes after it.
        Assert.Equal("বেংক", CallPrivate(engine, "corrected", "bank"))
        Assert.Null(CallPrivate(engine, "corrected", "banks"))
        phonetic_char.word = "bank"
        Assert.False(Press(engine, Keys.Space))
        Assert.Equal("", phonetic_char.word)
        ' The list beside the program is read, not rewritten, at the next start.
        Dim beside = Path.Combine(Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly().Location), "atc.rdl")
        Environment.CurrentDirectory = Path.GetDirectoryName(beside)
        Try
            File.WriteAllText(beside, "tea=চাহ" & vbLf)
            phonetic_char.Init()
            Assert.Equal({"tea=চাহ"}, auto_undo.ac)
        Finally
            File.Delete(beside)
        End Try
    End Sub
End Class
