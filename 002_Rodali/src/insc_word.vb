''' <summary>
''' Converts text typed on a Latin keyboard into Bengali-script text, one key at a time, using a
''' fixed table of key-to-character mappings. eng2assam clears the shared output, passes each input
''' character to DENAINSC, appends what comes back, and then calls init2. DENAINSC both reads and
''' rewrites the two shared fields, so calls depend on the order they come in and only one
''' conversion should run at a time. A few two-key sequences make DENAINSC trim the character it
''' just appended to ax_ord and append a combined form in its place.
''' </summary>
Public Class insc_word
    ''' <summary>
    ''' Output built so far. DENAINSC may shorten it, so it must hold everything returned for
    ''' earlier keys of the same input.
    ''' </summary>
    Public Shared ax_ord As String = ""
    ''' <summary>
    ''' Last key passed to DENAINSC. Only the "d" and "]" branches read it.
    ''' </summary>
    Public Shared previousChar As String = ""

    Public Shared Function eng2assam(ByVal input As String) As String
        ax_ord = ""
        Dim k As String = ""

        For i As Integer = 0 To input.Length - 1

            ' Keys with no branch return an empty string, so they vanish from the output.
            k = DENAINSC(input.Chars(i))
            ax_ord = ax_ord & k
        Next

        ' Without this, the first "d" or "]" of the next conversion would pair with the last key
        ' of this one.
        init2()
        Return ax_ord
    End Function
    Public Shared Function DENAINSC(ByVal key_Char As String) As String

        Dim str As String = ""


        If key_Char = "d" Then

            ' A doubled "d" swaps the lone virama for virama plus zero-width non-joiner (U+200C).
            ' For example, "kdd" goes "ক", then "ক্", then the trim gives "ক" and the append gives
            ' "ক্" followed by U+200C.
            If previousChar = "d" Then

                ' This assumes ax_ord is not empty. That holds inside eng2assam, because the
                ' previous "d" always appended a character.
                ax_ord = ax_ord.Substring(0, ax_ord.Length() - 1)


                str = "্" & ChrW(8204)

            Else
                str = "্"
            End If
        ElseIf key_Char = "]" Then

            ' "[" or "{" followed by "]" replaces the letter just written. A "]" after any other
            ' key returns an empty string and so produces nothing.
            If previousChar = "[" Then
                ax_ord = ax_ord.Substring(0, ax_ord.Length() - 1)
                str = "ড়"
            ElseIf previousChar = "{" Then
                ax_ord = ax_ord.Substring(0, ax_ord.Length() - 1)
                str = "ঢ়"
            End If
        ElseIf key_Char = "q" Then
            str = "ৌ"

        ElseIf key_Char = "w" Then
            str = "ৈ"

        ElseIf key_Char = "e" Then
            str = "া"

        ElseIf key_Char = "r" Then
            str = "ী"

        ElseIf key_Char = "t" Then
            str = "ূ"

        ElseIf key_Char = "y" Then
            str = "ব"

        ElseIf key_Char = "u" Then
            str = "হ"

        ElseIf key_Char = "i" Then
            str = "গ"

        ElseIf key_Char = "o" Then
            str = "দ"

        ElseIf key_Char = "p" Then
            str = "জ"

        ElseIf key_Char = "a" Then
            str = "ো"

        ElseIf key_Char = "s" Then
            str = "ে"

        ElseIf key_Char = "f" Then
            str = "ি"

        ElseIf key_Char = "g" Then
            str = "ু"

        ElseIf key_Char = "h" Then
            str = "প"

        ElseIf key_Char = "j" Then
            str = "ৰ"

        ElseIf key_Char = "k" Then
            str = "ক"

        ElseIf key_Char = "l" Then
            str = "ত"

        ElseIf key_Char = "x" Then
            str = "ং"

        ElseIf key_Char = "c" Then
            str = "ম"

        ElseIf key_Char = "v" Then
            str = "ন"

        ElseIf key_Char = "b" Then
            str = "ৱ"

        ElseIf key_Char = "n" Then
            str = "ল"

        ElseIf key_Char = "m" Then
            str = "স"

        ElseIf key_Char = "Q" Then
            str = "ঔ"

        ElseIf key_Char = "W" Then
            str = "ঐ"

        ElseIf key_Char = "E" Then
            str = "আ"

        ElseIf key_Char = "R" Then
            str = "ঈ"

        ElseIf key_Char = "T" Then
            str = "ঊ"

        ElseIf key_Char = "Y" Then
            str = "ভ"

        ElseIf key_Char = "U" Then
            str = "ঙ"

        ElseIf key_Char = "I" Then
            str = "ঘ"

        ElseIf key_Char = "O" Then
            str = "ধ"

        ElseIf key_Char = "P" Then
            str = "ঝ"

        ElseIf key_Char = "A" Then
            str = "ও"

        ElseIf key_Char = "S" Then
            str = "এ"

        ElseIf key_Char = "D" Then
            str = "অ"

        ElseIf key_Char = "F" Then
            str = "ই"

        ElseIf key_Char = "G" Then
            str = "উ"

        ElseIf key_Char = "H" Then
            str = "ফ"

        ElseIf key_Char = "K" Then
            str = "খ"

        ElseIf key_Char = "L" Then
            str = "থ"

        ElseIf key_Char = "X" Then
            str = "ঁ"

        ElseIf key_Char = "C" Then
            str = "ণ"

        ElseIf key_Char = "V" Then
            str = "৺"

        ElseIf key_Char = "M" Then

            str = "শ"

        ElseIf key_Char = "z" Then

            str = "ৎ"
        ElseIf key_Char = "Z" Then

            str = "°"

        ElseIf key_Char = "=" Then
            str = "ৃ"

        ElseIf key_Char = "+" Then
            str = "ঋ"

        ElseIf key_Char = "_" Then
            str = "ঃ"

        ElseIf key_Char = ">" Then

            str = "।"

        ElseIf key_Char = "<" Then
            str = "ষ"

        ElseIf key_Char = "`" Then
            str = "॥"

        ElseIf key_Char = "|" Then
            str = "৷"

        ElseIf key_Char = "[" Then
            str = "ড"

        ElseIf key_Char = "{" Then

            str = "ঢ"

        ElseIf key_Char = "}" Then

            str = "ঞ"

        ElseIf key_Char = "'" Then
            str = "ট"

        ElseIf key_Char = """" Then
            str = "ঠ"

        ElseIf key_Char = ";" Then
            str = "চ"

        ElseIf key_Char = ":" Then
            str = "ছ"

        ElseIf key_Char = "/" Then
            str = "য়"


        ElseIf key_Char = "?" Then
            str = "য"

        ElseIf key_Char = "\" Then
            ' A backslash produces a literal question mark.
            str = "?"

            'number
        ElseIf key_Char = "0" Then
            str = "০"

        ElseIf key_Char = "1" Then
            str = "১"


        ElseIf key_Char = "2" Then
            str = "২"

        ElseIf key_Char = "3" Then
            str = "৩"

        ElseIf key_Char = "4" Then
            str = "৪"

        ElseIf key_Char = "5" Then
            str = "৫"


        ElseIf key_Char = "6" Then
            str = "৬"


        ElseIf key_Char = "7" Then
            str = "৭"


        ElseIf key_Char = "8" Then
            str = "৮"


        ElseIf key_Char = "9" Then
            str = "৯"


        ElseIf key_Char = "&" Then
            ' This single key yields a three-code-point conjunct.
            str = "ক্ষ"

        ElseIf key_Char = "-" Then
            ' Hyphen passes through unchanged. Space, "." and "," are absent from the table, so
            ' they are dropped.
            str = "-"

        End If

        ' This is recorded even for unmapped keys. Because of that, "[ ]" with a space between
        ' them does not combine.
        previousChar = key_Char

        Return str
    End Function
    Public Shared Sub init2()

        ' Only previousChar is reset here. ax_ord keeps the last result until eng2assam clears it.
        previousChar = ""
    End Sub

End Class
