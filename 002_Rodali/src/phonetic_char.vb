Imports System.Text.RegularExpressions
''' <summary>
''' The phonetic typing engine. While an instance lives its hook (m_Hook) takes the keys typed: the
''' engine keeps the Latin keys of the word being typed, and what it has typed into the target is
''' always its converter's output for them. insc_char and cust_char inherit the key handling and
''' give their own converters.
''' </summary>
Public Class phonetic_char
    Public WithEvents m_Hook As New ax.KeyboardLowLevelHook
    ''' <summary>
    ''' Set True before each Back that the live window sends; the next Back seen passes and clears it.
    ''' </summary>
    Public Shared di_live As Boolean = False
    ''' <summary>True while the engine sends its own output; the keys seen meanwhile pass untouched.</summary>
    Shared sending As Boolean = False
    ''' <summary>Toggled by F11; the live window reads it to choose its second dictionary table.</summary>
    Public Shared pressedF11 As Boolean = False
    ''' <summary>While True every key passes unconverted.</summary>
    Public Shared unblock As Boolean = False
    ''' <summary>The Latin keys typed since the last word break.</summary>
    Public Shared word As String = ""

    ''' <summary>
    ''' Starts the phonetic engine on a new word, with the autocorrect list of atc.rdl.
    ''' </summary>
    Public Shared Sub Init()
        word = ""
        phonetic_word.init()
        auto_undo.is_empty_file()
        auto_undo.loadfile()
    End Sub

    ''' <summary>
    ''' The live window has just typed the chosen word ls in place of the current one, so the current
    ''' word ends there.
    ''' </summary>
    Public Shared Sub cus_init(ByVal ls As String)
        phonetic_word.init()
        new_word()
    End Sub

    Protected Overridable Function convert(ByVal latin As String) As String
        Return phonetic_word.eng2assam(latin)
    End Function

    ''' <summary>
    ''' The right side of the autocorrect entry ("latin=assamese") whose left side is latin, or
    ''' Nothing.
    ''' </summary>
    Protected Overridable Function corrected(ByVal latin As String) As String
        If auto_undo.ac Is Nothing Then Return Nothing
        For Each entry As String In auto_undo.ac
            If entry.Substring(0, entry.IndexOf("=")) = latin Then Return entry.Substring(entry.IndexOf("=") + 1)
        Next
        Return Nothing
    End Function

    Private Sub m_Hook_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles m_Hook.KeyDown
        If unblock Or sending Then Return
        Select Case e.KeyCode
            Case Keys.F11
                pressedF11 = Not pressedF11
                e.Handled = True
            Case Keys.Back
                If di_live Then
                    di_live = False
                ElseIf word <> "" Then
                    e.Handled = True
                    retype(word.Substring(0, word.Length - 1))
                End If
            Case Keys.Space, Keys.Enter, Keys.Tab
                ' The break key itself passes, after the autocorrected word.
                Dim right_side As String = corrected(word)
                If right_side IsNot Nothing Then send_text(convert(word).Length, right_side)
                new_word()
            Case Else
                Dim k As String = latin_key(e)
                If k <> "" And Not e.Control And Not e.Alt Then
                    e.Handled = True
                    retype(word & k)
                End If
        End Select
    End Sub

    ''' <summary>Makes latin the current word and retypes its output over the old one.</summary>
    Sub retype(ByVal latin As String)
        Dim old As Integer = convert(word).Length
        word = latin
        show_word()
        send_text(old, convert(word))
    End Sub

    ''' <summary>
    ''' Erases n characters before the caret, then types text. SendWait returns once the keys have
    ''' come through the hooks, so they are seen while sending is set.
    ''' </summary>
    Shared Sub send_text(ByVal n As Integer, ByVal text As String)
        sending = True
        Try
            For cn As Integer = 1 To n
                SendKeys.SendWait("{BS}")
            Next
            If text <> "" Then SendKeys.SendWait(Regex.Replace(text, "[+^%~(){}\[\]]", "{$0}"))
        Finally
            sending = False
        End Try
    End Sub

    Shared Sub new_word()
        word = ""
        show_word()
        If live_open() Then live_text.ListBox1.Items.Clear()
    End Sub

    ''' <summary>Shows the word in the live window, when it is open, for a new lookup.</summary>
    Shared Sub show_word()
        If live_open() Then
            live_text.Label1.Text = word
            live_text.gen_pat = True
        End If
    End Sub

    ''' <summary>Tests the form's backing field, as main does, so a closed window is not created.</summary>
    Shared Function live_open() As Boolean
        Return My.Forms.m_live_text IsNot Nothing AndAlso Not My.Forms.m_live_text.IsDisposed
    End Function

    Shared ReadOnly oem_keys As Keys() = {Keys.OemMinus, Keys.Oemplus, Keys.OemOpenBrackets, Keys.OemCloseBrackets,
        Keys.OemPipe, Keys.OemSemicolon, Keys.OemQuotes, Keys.Oemcomma, Keys.OemPeriod, Keys.OemQuestion, Keys.Oemtilde}

    ''' <summary>
    ''' The character a key types on a US keyboard, from its KeyCode and Shift; "" for a key that
    ''' types none.
    ''' </summary>
    Shared Function latin_key(ByVal e As KeyEventArgs) As String
        Select Case e.KeyCode
            Case Keys.A To Keys.Z
                Return If(e.Shift, ChrW(e.KeyCode), Char.ToLower(ChrW(e.KeyCode)))
            Case Keys.D0 To Keys.D9
                Return If(e.Shift, ")!@#$%^&*("(e.KeyCode - Keys.D0), ChrW(e.KeyCode))
        End Select
        Dim i As Integer = Array.IndexOf(oem_keys, e.KeyCode)
        If i < 0 Then Return ""
        Return If(e.Shift, "_+{}|:""<>?~", "-=[]\;',./`")(i)
    End Function
End Class
